/*
 * Signature for NewObjectAfter listeners, taking the sender and that event's argument object.
 */
using System;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewObjectAfterEventHandler Delegate

    public delegate void _DViewProEvents_NewObjectAfterEventHandler(object sender, _DViewProEvents_NewObjectAfterEvent e);

    #endregion
}
