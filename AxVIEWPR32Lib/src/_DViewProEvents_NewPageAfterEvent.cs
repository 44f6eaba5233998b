/*
 * Carries the page number of one NewPageAfter call in a single public short field.
 */
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewPageAfterEvent Class

    public class _DViewProEvents_NewPageAfterEvent
    {
        public short pageNum;

        public _DViewProEvents_NewPageAfterEvent(short pageNum)
        {
            this.pageNum = pageNum;
        }
    }

    #endregion
}
