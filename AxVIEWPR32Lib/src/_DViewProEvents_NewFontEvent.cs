/*
 * Wraps the single font name reported by a NewFont call in a public field.
 */
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewFontEvent Class

    public class _DViewProEvents_NewFontEvent
    {
        public string fontName;

        public _DViewProEvents_NewFontEvent(string fontName)
        {
            this.fontName = fontName;
        }
    }

    #endregion
}
