/*
 * Signature for NewFont listeners: the sender plus the font argument object.
 */
using System;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewFontEventHandler Delegate

    public delegate void _DViewProEvents_NewFontEventHandler(object sender, _DViewProEvents_NewFontEvent e);

    #endregion
}
