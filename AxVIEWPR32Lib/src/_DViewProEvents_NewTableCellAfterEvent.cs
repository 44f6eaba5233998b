/*
 * Holds the row, column and cell text of one NewTableCellAfter call; it has the same fields as the
 * NewTableCell argument type but is a separate class.
 */
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_NewTableCellAfterEvent Class

    public class _DViewProEvents_NewTableCellAfterEvent
    {
        public short row;
        public short col;
        public string cellText;

        public _DViewProEvents_NewTableCellAfterEvent(short row, short col, string cellText)
        {
            this.row = row;
            this.col = col;
            this.cellText = cellText;
        }
    }

    #endregion
}
