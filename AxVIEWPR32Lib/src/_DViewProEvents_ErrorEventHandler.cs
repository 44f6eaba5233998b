/*
 * Signature for Error listeners: the sender plus the error argument object.
 */
using System;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_ErrorEventHandler Delegate

    public delegate void _DViewProEvents_ErrorEventHandler(object sender, _DViewProEvents_ErrorEvent e);

    #endregion
}
