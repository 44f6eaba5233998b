/*
 * Signature for ObjectPositionAfter listeners, receiving the sender and that event's position
 * argument object.
 */
using System;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_ObjectPositionAfterEventHandler Delegate

    public delegate void _DViewProEvents_ObjectPositionAfterEventHandler(object sender, _DViewProEvents_ObjectPositionAfterEvent e);

    #endregion
}
