/*
 * Signature for NewTableCellRTF listeners, taking the sender and the cell argument object.
 */
using System;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewTableCellRTFEventHandler Delegate

    public delegate void _DViewProEvents_NewTableCellRTFEventHandler(object sender, _DViewProEvents_NewTableCellRTFEvent e);

    #endregion
}
