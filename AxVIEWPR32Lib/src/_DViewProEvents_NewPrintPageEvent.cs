/*
 * Carries the page number from one NewPrintPage call in a single public field.
 */
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewPrintPageEvent Class

    public class _DViewProEvents_NewPrintPageEvent
    {
        public short pageNum;

        public _DViewProEvents_NewPrintPageEvent(short pageNum)
        {
            this.pageNum = pageNum;
        }
    }

    #endregion
}
