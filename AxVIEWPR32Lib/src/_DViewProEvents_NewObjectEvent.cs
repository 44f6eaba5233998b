/*
 * Holds name, objectType, x, y, w, h, data and fmt from one NewObject call, each copied unchanged
 * by the constructor into a public field of the same name. The strings are stored as given, null
 * included.
 */
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewObjectEvent Class

    public class _DViewProEvents_NewObjectEvent
    {
        public string name;
        public short objectType;
        public int x;
        public int y;
        public int w;
        public int h;
        public string data;
        public string fmt;

        public _DViewProEvents_NewObjectEvent(string name, short objectType, int x, int y, int w, int h, string data, string fmt)
        {
            this.name = name;
            this.objectType = objectType;
            this.x = x;
            this.y = y;
            this.w = w;
            this.h = h;
            this.data = data;
            this.fmt = fmt;
        }
    }

    #endregion
}
