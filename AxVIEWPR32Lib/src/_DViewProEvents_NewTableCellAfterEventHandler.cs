/*
 * Signature for NewTableCellAfter listeners, receiving the sender and that event's cell argument
 * object.
 */
using System;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewTableCellAfterEventHandler Delegate

    public delegate void _DViewProEvents_NewTableCellAfterEventHandler(object sender, _DViewProEvents_NewTableCellAfterEvent e);

    #endregion
}
