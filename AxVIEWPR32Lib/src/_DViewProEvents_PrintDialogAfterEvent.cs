/*
 * Carries the device and info strings reported by one PrintDialogAfter call as two public fields,
 * stored as given.
 */
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_PrintDialogAfterEvent Class

    public class _DViewProEvents_PrintDialogAfterEvent
    {
        public string device;
        public string info;

        public _DViewProEvents_PrintDialogAfterEvent(string device, string info)
        {
            this.device = device;
            this.info = info;
        }
    }

    #endregion
}
