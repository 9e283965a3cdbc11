// Stands in for Janus.Windows.GridEX.GridEX, the Janus grid (Janus WinForms controls, not served by any feed).
using System;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Janus.Windows.GridEX
{
    public enum VisualStyle { Default, Standard, Office2003, VS2005, Office2007 }

    public enum RowType { Record }

    public enum InheritableBoolean { Default, True, False }

    public enum FocusStyle { Solid, Dotted }

    public enum NewRowPosition { BottomRow }

    /// <summary>
    /// A DataGridView with Janus's names: rows are read through GridEXRow and values by column key.
    /// </summary>
    public class GridEX : DataGridView
    {
        public GridEX()
        {
            // Janus's defaults: no new-row line, no delete, no row headers, whole rows selected.
            AllowUserToAddRows = false;
            AllowUserToDeleteRows = false;
            RowHeadersVisible = false;
            SelectionMode = DataGridViewSelectionMode.FullRowSelect;
        }

        public VisualStyle VisualStyle { get; set; }

        public new GridEXRow CurrentRow
        {
            get { return base.CurrentRow == null ? null : new GridEXRow(base.CurrentRow); }
        }

        /// <summary>
        /// The value in the current row of the column with this key.
        /// </summary>
        public object GetValue(string columnKey)
        {
            return base.CurrentRow.Cells[columnKey].Value;
        }

        private GridEXLayout _layout;
        private DataGridViewCheckBoxColumn _checkColumn;

        /// <summary>
        /// Builds the columns from the layout (see GridEXLayout); the bound table's other columns are not shown.
        /// </summary>
        public GridEXLayout DesignTimeLayout
        {
            get { return _layout; }
            set
            {
                _layout = value;
                AutoGenerateColumns = false;
                Columns.Clear();
                foreach (string line in value.LayoutString.Split(new[] { '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries))
                {
                    string[] nameValue = line.Split(new[] { '=' }, 2);
                    string[] f = nameValue[1].Split(';');
                    if (nameValue[0] == "AllowDelete")
                        AllowUserToDeleteRows = bool.Parse(f[0]);
                    else if (nameValue[0] == "RowCheck")
                        Columns.Add(_checkColumn = new DataGridViewCheckBoxColumn { Width = 30, AutoSizeMode = DataGridViewAutoSizeColumnMode.None });
                    else
                    {
                        DataGridViewColumn column = f.Length > 2 && f[2] == "Button" ? new DataGridViewButtonColumn() : (DataGridViewColumn)new DataGridViewTextBoxColumn();
                        column.Name = column.DataPropertyName = f[0];
                        column.HeaderText = f[1];
                        Columns.Add(column);
                    }
                }
            }
        }

        public GridEXTable RootTable => new GridEXTable(this);

        /// <summary>
        /// The records shown (after the filter).
        /// </summary>
        public int RecordCount => Rows.Count;

        /// <summary>
        /// The rows whose check box is ticked, a tick still being edited included.
        /// </summary>
        public GridEXRow[] GetCheckedRows()
        {
            return Rows.Cast<DataGridViewRow>().Where(r => _checkColumn != null && true.Equals(r.Cells[_checkColumn.Index].EditedFormattedValue))
                .Select(r => new GridEXRow(r)).ToArray();
        }

        public InheritableBoolean AllowEdit
        {
            get { return ReadOnly ? InheritableBoolean.False : InheritableBoolean.True; }
            set { ReadOnly = value == InheritableBoolean.False; }
        }

        public InheritableBoolean RowHeaders
        {
            get { return RowHeadersVisible ? InheritableBoolean.True : InheritableBoolean.False; }
            set { RowHeadersVisible = value == InheritableBoolean.True; }
        }

        public bool AlternatingColors
        {
            get { return !AlternatingRowsDefaultCellStyle.BackColor.IsEmpty; }
            set { AlternatingRowsDefaultCellStyle.BackColor = value ? Color.AliceBlue : Color.Empty; }
        }

        public bool ColumnAutoResize
        {
            get { return AutoSizeColumnsMode == DataGridViewAutoSizeColumnsMode.Fill; }
            set { AutoSizeColumnsMode = value ? DataGridViewAutoSizeColumnsMode.Fill : DataGridViewAutoSizeColumnsMode.None; }
        }

        public Color GridLineColor
        {
            get { return GridColor; }
            set { GridColor = value; }
        }

        // Kept for the designer; the stand-in draws these parts as DataGridView does.
        public Color BlendColor { get; set; }
        public Color FlatBorderColor { get; set; }
        public Color TreeLineColor { get; set; }
        public FocusStyle FocusStyle { get; set; }
        public bool GroupByBoxVisible { get; set; }
        public NewRowPosition NewRowPosition { get; set; }
        public GridEXEditorsControlStyle EditorsControlStyle { get; } = new GridEXEditorsControlStyle();
        public GridEXFormatStyle FocusCellFormatStyle { get; } = new GridEXFormatStyle();
        public GridEXFormatStyle SelectedFormatStyle { get; } = new GridEXFormatStyle { BackColor = SystemColors.Highlight, ForeColor = SystemColors.HighlightText };

        public event CancelEventHandler DeletingRecords;
        public event EventHandler RecordsDeleted;
        public event ColumnActionEventHandler ColumnButtonClick;

        /// <summary>
        /// The Delete key asks DeletingRecords first; the rows go unless it cancels, then RecordsDeleted.
        /// </summary>
        protected override bool ProcessDataGridViewKey(KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Delete || !AllowUserToDeleteRows || SelectedRows.Count == 0 || IsCurrentCellInEditMode)
                return base.ProcessDataGridViewKey(e);
            CancelEventArgs deleting = new CancelEventArgs();
            DeletingRecords?.Invoke(this, deleting);
            if (deleting.Cancel)
                return true;
            bool done = base.ProcessDataGridViewKey(e);
            RecordsDeleted?.Invoke(this, EventArgs.Empty);
            return done;
        }

        protected override void OnCellContentClick(DataGridViewCellEventArgs e)
        {
            base.OnCellContentClick(e);
            if (e.RowIndex >= 0 && Columns[e.ColumnIndex] is DataGridViewButtonColumn)
                ColumnButtonClick?.Invoke(this, new ColumnActionEventArgs(new GridEXColumn(Columns[e.ColumnIndex].Name)));
        }
    }
}
