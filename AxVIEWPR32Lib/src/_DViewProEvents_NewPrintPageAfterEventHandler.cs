/*
 * Signature for NewPrintPageAfter listeners, taking the sender and the matching page argument
 * object.
 */
using System;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewPrintPageAfterEventHandler Delegate

    public delegate void _DViewProEvents_NewPrintPageAfterEventHandler(object sender, _DViewProEvents_NewPrintPageAfterEvent e);

    #endregion
}
