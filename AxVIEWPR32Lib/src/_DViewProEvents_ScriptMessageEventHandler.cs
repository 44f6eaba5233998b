/*
 * Signature for ScriptMessage listeners, taking the sender and the message argument object.
 */
using System;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_ScriptMessageEventHandler Delegate

    public delegate void _DViewProEvents_ScriptMessageEventHandler(object sender, _DViewProEvents_ScriptMessageEvent e);

    #endregion
}
