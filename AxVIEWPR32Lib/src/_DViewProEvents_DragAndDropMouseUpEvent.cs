/*
 * Holds the flag and the x, y values of one DragAndDropMouseUp call in public fields, set once by
 * the constructor.
 */
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_DragAndDropMouseUpEvent Class

    public class _DViewProEvents_DragAndDropMouseUpEvent
    {
        public short flag;
        public int x;
        public int y;

        public _DViewProEvents_DragAndDropMouseUpEvent(short flag, int x, int y)
        {
            this.flag = flag;
            this.x = x;
            this.y = y;
        }
    }

    #endregion
}
