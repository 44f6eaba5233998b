/*
 * Holds row, col and cellText from one NewTableCell call as public fields, assigned once by the
 * constructor in parameter order.
 */
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewTableCellEvent Class

    public class _DViewProEvents_NewTableCellEvent
    {
        public short row;
        public short col;
        public string cellText;

        public _DViewProEvents_NewTableCellEvent(short row, short col, string cellText)
        {
            this.row = row;
            this.col = col;
            this.cellText = cellText;
        }
    }

    #endregion
}
