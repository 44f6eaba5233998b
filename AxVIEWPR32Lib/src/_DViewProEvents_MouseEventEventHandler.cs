/*
 * Signature for MouseEvent listeners, receiving the sender and the mouse argument object.
 */
using System;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_MouseEventEventHandler Delegate

    public delegate void _DViewProEvents_MouseEventEventHandler(object sender, _DViewProEvents_MouseEventEvent e);

    #endregion
}
