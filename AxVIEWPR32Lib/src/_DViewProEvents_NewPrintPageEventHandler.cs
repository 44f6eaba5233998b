/*
 * Signature for NewPrintPage listeners, taking the sender and the page argument object.
 */
using System;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewPrintPageEventHandler Delegate

    public delegate void _DViewProEvents_NewPrintPageEventHandler(object sender, _DViewProEvents_NewPrintPageEvent e);

    #endregion
}
