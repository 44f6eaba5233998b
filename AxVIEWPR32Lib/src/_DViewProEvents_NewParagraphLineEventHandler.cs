/*
 * Signature for NewParagraphLine listeners: the sender plus the line argument object.
 */
using System;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewParagraphLineEventHandler Delegate

    public delegate void _DViewProEvents_NewParagraphLineEventHandler(object sender, _DViewProEvents_NewParagraphLineEvent e);

    #endregion
}
