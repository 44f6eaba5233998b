/*
 * Signature for DragAndDropMouseUp listeners, taking the sender and that event's argument object.
 */
using System;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_DragAndDropMouseUpEventHandler Delegate

    public delegate void _DViewProEvents_DragAndDropMouseUpEventHandler(object sender, _DViewProEvents_DragAndDropMouseUpEvent e);

    #endregion
}
