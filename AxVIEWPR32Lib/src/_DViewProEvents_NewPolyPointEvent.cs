/*
 * Stores the point number and the x, y values of one NewPolyPoint call, unchanged, in public
 * fields set by the constructor.
 */
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewPolyPointEvent Class

    public class _DViewProEvents_NewPolyPointEvent
    {
        public short pointNum;
        public int x;
        public int y;

        public _DViewProEvents_NewPolyPointEvent(short pointNum, int x, int y)
        {
            this.pointNum = pointNum;
            this.x = x;
            this.y = y;
        }
    }

    #endregion
}
