// Stands in for Janus.Windows.GridEX.GridEXRow (Janus WinForms controls, not served by any feed).
using System.Windows.Forms;

namespace Janus.Windows.GridEX
{
    /// <summary>
    /// One row of a GridEX, over the DataGridView row it shows.
    /// </summary>
    public class GridEXRow
    {
        private readonly DataGridViewRow _row;

        public GridEXRow(DataGridViewRow row)
        {
            _row = row;
        }

        /// <summary>
        /// The stand-in shows no group or total rows, so each row is a record.
        /// </summary>
        public RowType RowType
        {
            get { return RowType.Record; }
        }

        /// <summary>
        /// The row's cells by column key; each has its Value.
        /// </summary>
        public DataGridViewCellCollection Cells
        {
            get { return _row.Cells; }
        }
    }
}
