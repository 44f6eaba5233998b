/*
 * Signature for PrintDialogAfter listeners, taking the sender and the dialog argument object.
 */
using System;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_PrintDialogAfterEventHandler Delegate

    public delegate void _DViewProEvents_PrintDialogAfterEventHandler(object sender, _DViewProEvents_PrintDialogAfterEvent e);

    #endregion
}
