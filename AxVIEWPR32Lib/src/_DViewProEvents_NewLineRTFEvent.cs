/*
 * Records one NewLineRTF call: the line number and text, lineWidth, lineHeight, y and the page
 * number. Each is held in a public field that the constructor fills in parameter order.
 */
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewLineRTFEvent Class

    public class _DViewProEvents_NewLineRTFEvent
    {
        public short lineNum;
        public string lineText;
        public int lineWidth;
        public int lineHeight;
        public int y;
        public short pageNumRTF;

        public _DViewProEvents_NewLineRTFEvent(short lineNum, string lineText, int lineWidth, int lineHeight, int y, short pageNumRTF)
        {
            this.lineNum = lineNum;
            this.lineText = lineText;
            this.lineWidth = lineWidth;
            this.lineHeight = lineHeight;
            this.y = y;
            this.pageNumRTF = pageNumRTF;
        }
    }

    #endregion
}
