/*
 * Stores the eventType, the flag and the x, y coordinates of one MouseEvent call in public fields,
 * leaving the short codes uninterpreted.
 */
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_MouseEventEvent Class

    public class _DViewProEvents_MouseEventEvent
    {
        public short eventType;
        public short flag;
        public int x;
        public int y;

        public _DViewProEvents_MouseEventEvent(short eventType, short flag, int x, int y)
        {
            this.eventType = eventType;
            this.flag = flag;
            this.x = x;
            this.y = y;
        }
    }

    #endregion
}
