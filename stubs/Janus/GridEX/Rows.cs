// Stands in for the rows, cells, selected items and event arguments of the Janus GridEX grid
// (Janus.Windows.GridEX), with the members this program's handlers read and set.
using System;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Globalization;

namespace Janus.Windows.GridEX
{
    /// <summary>A row of the grid: a record of the bound list, the new-record row or a group row.</summary>
    public class GridEXRow
    {
        readonly GridEX grid;
        internal readonly object item;
        internal readonly int position;
        GridEXCellCollection cells;

        internal GridEXRow(GridEX grid, object item, int position, RowType rowType)
        {
            this.grid = grid; this.item = item; this.position = position; RowType = rowType;
        }
        public GridEX GridEX { get { return grid; } }
        public GridEXTable Table { get { return grid.RootTable; } }
        public RowType RowType { get; private set; }
        /// <summary>The bound list item (a DataRowView for DataTable/DataView sources).</summary>
        public object DataRow { get { return item; } }
        /// <summary>Position in the grid; -1 for the new-record row.</summary>
        public int Position { get { return RowType == RowType.NewRecord ? -1 : position; } }
        public int RowIndex { get { return Position; } }
        // The row's place among the grid's rows (-1: the new row).
        public int AbsolutePosition { get { return Position; } }
        public int Length { get { return Cells.Count; } }
        public GridEXFormatStyle RowStyle { get; set; }
        public GridEXCellCollection Cells { get { return cells ?? (cells = new GridEXCellCollection(this)); } }
        public object GroupValue { get; internal set; }
        public string GroupCaption { get; internal set; }
        /// <summary>
        /// Always null in this stub, so no row has a parent; in Janus, a row of a child table in a
        /// hierarchical grid returns its parent row.
        /// </summary>
        public GridEXRow Parent { get { return null; } }
        public bool Expanded { get; set; } = true;
        public bool Selected
        {
            get { return grid.IsRowSelected(position); }
            set { grid.SetRowSelected(position, value); }
        }
        public bool IsChecked
        {
            get { return grid.IsItemChecked(item); }
            set { grid.SetItemChecked(item, value, true); }
        }
        public RowCheckState CheckState
        {
            get { return IsChecked ? RowCheckState.Checked : RowCheckState.Unchecked; }
            set { IsChecked = value == RowCheckState.Checked; }
        }
        public DataRowState RowState
        {
            get { var drv = item as DataRowView; return drv == null ? DataRowState.Unchanged : drv.Row.RowState; }
        }
        public bool IsVisible { get { return true; } }

        /// <summary>Starts an edit on the row's data.</summary>
        public void BeginEdit() { (item as IEditableObject)?.BeginEdit(); }
        /// <summary>Commits the row's pending changes to its data.</summary>
        public void EndEdit() { grid.CommitRowEdit(this); }
        public void CancelEdit() { (item as IEditableObject)?.CancelEdit(); grid.InvalidateGrid(); }
        public void Delete() { grid.DeleteRow(this, false); }
        /// <summary>
        /// In this stub every row has no child records, and the count below is always 0; in Janus,
        /// a row of a hierarchical grid returns the records of its child table.
        /// </summary>
        public GridEXRow[] GetChildRecords() { return new GridEXRow[0]; }
        public int GetChildRecordCount() { return 0; }

        public object GetValue(GridEXColumn col) { return grid.GetItemValue(item, col); }
        /// <summary>The value of the row's cell in the column of this key (or position).</summary>
        public object GetValue(string columnKey) { return GetValue(grid.RootTable.Columns[columnKey]); }
        public object GetValue(int columnIndex) { return GetValue(grid.RootTable.Columns[columnIndex]); }
        internal void SetValue(GridEXColumn col, object value) { grid.SetItemValue(this, col, value); }
    }

    /// <summary>The cells of a row by column key, index or column.</summary>
    public class GridEXCellCollection : IEnumerable
    {
        readonly GridEXRow row;
        readonly Hashtable cells = new Hashtable();
        internal GridEXCellCollection(GridEXRow row) { this.row = row; }
        public int Count { get { return row.GridEX.RootTable.Columns.Count; } }
        public GridEXCell this[GridEXColumn column]
        {
            get
            {
                if (column == null) return null;
                var c = (GridEXCell)cells[column];
                if (c == null) { c = new GridEXCell(row, column); cells[column] = c; }
                return c;
            }
        }
        public GridEXCell this[string key] { get { return this[row.GridEX.RootTable.Columns[key]]; } }
        public GridEXCell this[int index] { get { return this[row.GridEX.RootTable.Columns[index]]; } }
        public IEnumerator GetEnumerator()
        {
            var l = new ArrayList();
            foreach (GridEXColumn c in row.GridEX.RootTable.Columns) l.Add(this[c]);
            return l.GetEnumerator();
        }
    }

    /// <summary>A cell: the value of a column in a row.</summary>
    public class GridEXCell
    {
        readonly GridEXRow row;
        readonly GridEXColumn column;
        internal GridEXCell(GridEXRow row, GridEXColumn column) { this.row = row; this.column = column; }
        public GridEXRow Row { get { return row; } }
        public GridEXColumn Column { get { return column; } }
        public object Value { get { return row.GetValue(column); } set { row.SetValue(column, value); } }
        /// <summary>The value as shown: value-list text or the value formatted with the column's format string;
        /// a text set while the row is formatted (FormattingRow) is shown instead of the value.</summary>
        public string Text { get { return ShownText ?? row.GridEX.FormatCellText(column, Value); } set { ShownText = value; } }
        internal string ShownText;
        public bool DataChanged
        {
            get
            {
                var drv = row.DataRow as DataRowView;
                if (drv == null || string.IsNullOrEmpty(column.DataMember) || !drv.Row.Table.Columns.Contains(column.DataMember)) return false;
                var r = drv.Row;
                if (r.RowState == DataRowState.Added) return true;
                if (!r.HasVersion(DataRowVersion.Original)) return false;
                return !Equals(r[column.DataMember, DataRowVersion.Original], drv[column.DataMember]);
            }
            // The screens mark a cell they filled by code as changed (so its new row is kept); here the
            // change is read from the bound row itself, which the value written already marks.
            set { }
        }
        public GridEXFormatStyle FormatStyle { get; set; }
        public string ToolTipText { get; set; }
        public System.Drawing.Image Image { get; set; }
        public int ImageIndex { get; set; } = -1;
        public override string ToString() { return Text; }
    }

    /// <summary>A selected row of the grid.</summary>
    public class GridEXSelectedItem
    {
        readonly GridEX grid; readonly int position;
        internal GridEXSelectedItem(GridEX grid, int position) { this.grid = grid; this.position = position; }
        public int Position { get { return position; } }
        public RowType RowType { get { return GetRow().RowType; } }
        public GridEXTable Table { get { return grid.RootTable; } }
        public GridEXRow GetRow() { return grid.GetRow(position); }
    }

    public class GridEXSelectedItemCollection : IEnumerable
    {
        readonly ArrayList items;
        readonly GridEX grid;
        internal GridEXSelectedItemCollection(GridEX grid, ArrayList items) { this.grid = grid; this.items = items; }
        public int Count { get { return items.Count; } }
        public GridEXSelectedItem this[int index] { get { return (GridEXSelectedItem)items[index]; } }
        public IEnumerator GetEnumerator() { return items.GetEnumerator(); }
        public void Clear() { grid.ClearSelection(); }
        public void Add(int position) { grid.SetRowSelected(position, true); }
        public void SelectAll() { grid.SelectAll(); }
    }

    // ---- event arguments ----

    public class ColumnActionEventArgs : EventArgs
    {
        public ColumnActionEventArgs(GridEXColumn column) { Column = column; }
        public GridEXColumn Column { get; private set; }
    }
    public class ColumnActionCancelEventArgs : CancelEventArgs
    {
        public ColumnActionCancelEventArgs(GridEXColumn column) { Column = column; }
        public GridEXColumn Column { get; private set; }
    }
    public class EditingCellEventArgs : CancelEventArgs
    {
        public EditingCellEventArgs(GridEXColumn column, object value) { Column = column; Value = value; }
        public GridEXColumn Column { get; private set; }
        public object Value { get; private set; }
        public Type EditControl { get; set; }
    }
    public class UpdatingCellEventArgs : CancelEventArgs
    {
        public UpdatingCellEventArgs(GridEXColumn column, object initialValue, object value) { Column = column; InitialValue = initialValue; Value = value; }
        public GridEXColumn Column { get; private set; }
        public object InitialValue { get; private set; }
        public object Value { get; set; }
    }
    public class RowLoadEventArgs : EventArgs
    {
        public RowLoadEventArgs(GridEXRow row) { Row = row; }
        public GridEXRow Row { get; private set; }
    }
    public class RowActionEventArgs : EventArgs
    {
        public RowActionEventArgs(GridEXRow row) { Row = row; }
        public GridEXRow Row { get; private set; }
    }
    public class RowActionCancelEventArgs : CancelEventArgs
    {
        public RowActionCancelEventArgs(GridEXRow row) { Row = row; }
        public GridEXRow Row { get; private set; }
    }
    public class CurrentCellChangingEventArgs : CancelEventArgs
    {
        public CurrentCellChangingEventArgs(GridEXRow row, GridEXColumn column) { Row = row; Column = column; }
        public GridEXRow Row { get; private set; }
        public GridEXColumn Column { get; private set; }
    }
    public class InitCustomEditEventArgs : EventArgs
    {
        public InitCustomEditEventArgs(GridEXRow row, GridEXColumn column, object value) { Row = row; Column = column; Value = value; }
        public GridEXRow Row { get; private set; }
        public GridEXColumn Column { get; private set; }
        public object Value { get; set; }
        public System.Windows.Forms.Control EditControl { get; set; }
    }
    public class EndCustomEditEventArgs : EventArgs
    {
        public EndCustomEditEventArgs(GridEXRow row, GridEXColumn column, System.Windows.Forms.Control editControl, object value)
        { Row = row; Column = column; EditControl = editControl; Value = value; }
        public GridEXRow Row { get; private set; }
        public GridEXColumn Column { get; private set; }
        public System.Windows.Forms.Control EditControl { get; private set; }
        public object Value { get; set; }
        public bool DataChanged { get; set; } = true;
        public bool Cancel { get; set; }
    }
    public class GetChildListEventArgs : EventArgs
    {
        public GetChildListEventArgs(GridEXRow parentRow, GridEXTable childTable) { ParentRow = parentRow; ChildTable = childTable; }
        public GridEXRow ParentRow { get; private set; }
        public GridEXTable ChildTable { get; private set; }
        public object ChildList { get; set; }
    }
    public class DropDownHideEventArgs : EventArgs
    {
        public DropDownHideEventArgs(bool valueSelected) { ValueSelected = valueSelected; }
        public bool ValueSelected { get; private set; }
    }
    public class ComboDropDownHideEventArgs : DropDownHideEventArgs
    {
        public ComboDropDownHideEventArgs(bool valueSelected) : base(valueSelected) { }
    }

    public delegate void ColumnActionEventHandler(object sender, ColumnActionEventArgs e);
    public delegate void ColumnActionCancelEventHandler(object sender, ColumnActionCancelEventArgs e);
    public delegate void EditingCellEventHandler(object sender, EditingCellEventArgs e);
    public delegate void UpdatingCellEventHandler(object sender, UpdatingCellEventArgs e);
    public delegate void RowLoadEventHandler(object sender, RowLoadEventArgs e);
    public delegate void RowActionEventHandler(object sender, RowActionEventArgs e);
    public delegate void RowActionCancelEventHandler(object sender, RowActionCancelEventArgs e);
    public delegate void CurrentCellChangingEventHandler(object sender, CurrentCellChangingEventArgs e);
    public delegate void InitCustomEditEventHandler(object sender, InitCustomEditEventArgs e);
    public delegate void EndCustomEditEventHandler(object sender, EndCustomEditEventArgs e);
    public delegate void GetChildListEventHandler(object sender, GetChildListEventArgs e);
    public delegate void DropDownHideEventHandler(object sender, DropDownHideEventArgs e);
    public delegate void ComboDropDownHideEventHandler(object sender, ComboDropDownHideEventArgs e);
}
