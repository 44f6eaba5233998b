/*
 * Pairs the line number and line text of one NewParagraphLine call in two public fields, set once
 * by the constructor.
 */
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewParagraphLineEvent Class

    public class _DViewProEvents_NewParagraphLineEvent
    {
        public short lineNum;
        public string lineText;

        public _DViewProEvents_NewParagraphLineEvent(short lineNum, string lineText)
        {
            this.lineNum = lineNum;
            this.lineText = lineText;
        }
    }

    #endregion
}
