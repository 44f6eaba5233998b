/*
 * Carries the page number from one NewPrintPageAfter call in a single public short field.
 */
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewPrintPageAfterEvent Class

    public class _DViewProEvents_NewPrintPageAfterEvent
    {
        public short pageNum;

        public _DViewProEvents_NewPrintPageAfterEvent(short pageNum)
        {
            this.pageNum = pageNum;
        }
    }

    #endregion
}
