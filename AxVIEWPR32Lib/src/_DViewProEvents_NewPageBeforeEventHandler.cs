/*
 * Signature for NewPageBefore listeners, taking the sender and this page argument object.
 */
using System;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewPageBeforeEventHandler Delegate

    public delegate void _DViewProEvents_NewPageBeforeEventHandler(object sender, _DViewProEvents_NewPageBeforeEvent e);

    #endregion
}
