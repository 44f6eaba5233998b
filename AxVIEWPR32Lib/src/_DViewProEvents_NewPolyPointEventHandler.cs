/*
 * Signature for NewPolyPoint listeners, taking the sender and the point argument object.
 */
using System;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewPolyPointEventHandler Delegate

    public delegate void _DViewProEvents_NewPolyPointEventHandler(object sender, _DViewProEvents_NewPolyPointEvent e);

    #endregion
}
