/*
 * Signature for NewObject listeners: the sender plus the object argument.
 */
using System;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewObjectEventHandler Delegate

    public delegate void _DViewProEvents_NewObjectEventHandler(object sender, _DViewProEvents_NewObjectEvent e);

    #endregion
}
