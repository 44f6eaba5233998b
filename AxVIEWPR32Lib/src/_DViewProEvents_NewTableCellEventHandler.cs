/*
 * Signature for NewTableCell listeners, taking the sender and the cell argument object.
 */
using System;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewTableCellEventHandler Delegate

    public delegate void _DViewProEvents_NewTableCellEventHandler(object sender, _DViewProEvents_NewTableCellEvent e);

    #endregion
}
