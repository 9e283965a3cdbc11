// Stands in for Janus.Windows.GridEX's table, column, filter, style and event types (Janus WinForms controls, not served by any feed).
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace Janus.Windows.GridEX
{
    public enum ConditionOperator { Contains }

    /// <summary>
    /// The grid's records; a filter narrows the rows shown through the bound table's view.
    /// </summary>
    public class GridEXTable
    {
        private readonly GridEX _grid;

        public GridEXTable(GridEX grid)
        {
            _grid = grid;
        }

        public GridEXColumn Columns(string key)
        {
            return _grid.Columns[key] == null ? null : new GridEXColumn(key);
        }

        public void ApplyFilter(GridEXFilterCondition condition)
        {
            View.RowFilter = condition.ToRowFilter();
        }

        public void RemoveFilter()
        {
            View.RowFilter = "";
        }

        private DataView View => ((DataTable)_grid.DataSource).DefaultView;
    }

    public class GridEXColumn
    {
        public GridEXColumn(string key)
        {
            Key = key;
        }

        public string Key { get; }
    }

    public class GridEXFilterCondition
    {
        private readonly GridEXColumn _column;
        private readonly object _value;

        public GridEXFilterCondition(GridEXColumn column, ConditionOperator conditionOperator, object value1)
        {
            _column = column;
            _value = value1;
        }

        /// <summary>
        /// Contains as a DataView LIKE; quotes and the LIKE wildcards in the value are escaped.
        /// </summary>
        public string ToRowFilter()
        {
            string value = Convert.ToString(_value).Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]");
            return "[" + _column.Key + "] LIKE '%" + value + "%'";
        }
    }

    public delegate void ColumnActionEventHandler(object sender, ColumnActionEventArgs e);

    public class ColumnActionEventArgs : EventArgs
    {
        public ColumnActionEventArgs(GridEXColumn column)
        {
            Column = column;
        }

        public GridEXColumn Column { get; }
    }

    /// <summary>
    /// Colors of a part of the grid (selected row, focused cell).
    /// </summary>
    public class GridEXFormatStyle
    {
        public Color BackColor { get; set; }

        public Color ForeColor { get; set; }
    }

    public enum ButtonAppearance { Regular }

    public class GridEXEditorsControlStyle
    {
        public ButtonAppearance ButtonAppearance { get; set; }
    }
}
