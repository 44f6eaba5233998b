/*
 * Holds the name and the x, y, w, h values of one ObjectPositionAfter call. The four ints share
 * one type, so only their position in the constructor call keeps them apart.
 */
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_ObjectPositionAfterEvent Class

    public class _DViewProEvents_ObjectPositionAfterEvent
    {
        public string name;
        public int x;
        public int y;
        public int w;
        public int h;

        public _DViewProEvents_ObjectPositionAfterEvent(string name, int x, int y, int w, int h)
        {
            this.name = name;
            this.x = x;
            this.y = y;
            this.w = w;
            this.h = h;
        }
    }

    #endregion
}
