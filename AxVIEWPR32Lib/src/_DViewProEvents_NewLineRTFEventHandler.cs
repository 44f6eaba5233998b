/*
 * Signature for NewLineRTF listeners, taking the sender and the line argument object.
 */
using System;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewLineRTFEventHandler Delegate

    public delegate void _DViewProEvents_NewLineRTFEventHandler(object sender, _DViewProEvents_NewLineRTFEvent e);

    #endregion
}
