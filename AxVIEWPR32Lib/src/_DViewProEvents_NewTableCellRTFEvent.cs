/*
 * Records one NewTableCellRTF call: row and col, the cell text, cellX, cellY, cellWidth,
 * cellHeight and the page number, all as public fields.
 */
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewTableCellRTFEvent Class

    public class _DViewProEvents_NewTableCellRTFEvent
    {
        public short row;
        public short col;
        public string cellText;
        public int cellX;
        public int cellY;
        public int cellWidth;
        public int cellHeight;
        public short pageNumRTF;

        /// <summary>
        /// The multicaster passes these eight values by position, so reordering the int parameters
        /// here would compile but swap the coordinates that handlers receive.
        /// </summary>
        public _DViewProEvents_NewTableCellRTFEvent(short row, short col, string cellText, int cellX, int cellY, int cellWidth, int cellHeight, short pageNumRTF)
        {
            this.row = row;
            this.col = col;
            this.cellText = cellText;
            this.cellX = cellX;
            this.cellY = cellY;
            this.cellWidth = cellWidth;
            this.cellHeight = cellHeight;
            this.pageNumRTF = pageNumRTF;
        }
    }

    #endregion
}
