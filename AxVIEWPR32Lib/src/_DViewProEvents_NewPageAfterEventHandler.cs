/*
 * Signature for NewPageAfter listeners, taking the sender and the page argument object.
 */
using System;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewPageAfterEventHandler Delegate

    public delegate void _DViewProEvents_NewPageAfterEventHandler(object sender, _DViewProEvents_NewPageAfterEvent e);

    #endregion
}
