/*
 * Carries the page number of one NewPageBefore call; it has the same shape as the NewPageAfter
 * type but is a distinct class.
 */
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewPageBeforeEvent Class

    public class _DViewProEvents_NewPageBeforeEvent
    {
        public short pageNum;

        public _DViewProEvents_NewPageBeforeEvent(short pageNum)
        {
            this.pageNum = pageNum;
        }
    }

    #endregion
}
