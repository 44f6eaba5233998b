/*
 * Holds the eight values of one NewObjectAfter call in public fields. Its layout matches the
 * NewObject argument type, but the two classes are separate and cannot stand in for each other.
 */
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewObjectAfterEvent Class

    public class _DViewProEvents_NewObjectAfterEvent
    {
        public string name;
        public short objectType;
        public int x;
        public int y;
        public int w;
        public int h;
        public string data;
        public string fmt;

        public _DViewProEvents_NewObjectAfterEvent(string name, short objectType, int x, int y, int w, int h, string data, string fmt)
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
