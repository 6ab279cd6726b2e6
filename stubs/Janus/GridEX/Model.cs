// Stands in for the data model of the Janus GridEX grid (Janus.Windows.GridEX): tables, columns by key,
// value lists, format styles and conditions, groups, sort keys, filter conditions and column sets.
// Written from what this program's designers and code set and read; the grid itself is in GridEX.cs.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;

namespace Janus.Windows.GridEX
{
    /// <summary>Appearance of a row, cell, header or grid area. Applied to the cells the grid paints.</summary>
    public class GridEXFormatStyle : ICloneable
    {
        public GridEXFormatStyle() { }
        public GridEXFormatStyle(string key) { Key = key; }
        public GridEXFormatStyle(GridEXFormatStyle other) { if (other != null) CopyFrom(other); }
        public string Key { get; set; }
        public string Name { get; set; }
        public Color BackColor { get; set; } = Color.Empty;
        public Color BackColorGradient { get; set; } = Color.Empty;
        public Color ForeColor { get; set; } = Color.Empty;
        public Color BorderColor { get; set; } = Color.Empty;
        public TriState FontBold { get; set; } = TriState.Default;
        public TriState FontItalic { get; set; } = TriState.Default;
        public TriState FontUnderline { get; set; } = TriState.Default;
        public TriState FontStrikeout { get; set; } = TriState.Default;
        public float FontSize { get; set; }
        public string FontName { get; set; }
        public Font Font { get; set; }
        public TextAlignment TextAlignment { get; set; } = TextAlignment.Empty;
        public TextAlignment LineAlignment { get; set; } = TextAlignment.Empty;
        public ImageHorizontalAlignment ImageHorizontalAlignment { get; set; }
        public ImageVerticalAlignment ImageVerticalAlignment { get; set; }
        public BackgroundGradientMode BackgroundGradientMode { get; set; }
        public AlphaMode BackColorAlphaMode { get; set; }
        public int Alpha { get; set; } = 255;
        public Image BackgroundImage { get; set; }
        public InheritableBoolean WordWrap { get; set; } = InheritableBoolean.Default;
        public ButtonAppearance Appearance { get; set; }
        public bool Inherit { get; set; }
        public bool ProcessInheritedAttributes { get; set; }
        public string FormatString { get; set; }
        public object Tag { get; set; }

        public void CopyFrom(GridEXFormatStyle o)
        {
            BackColor = o.BackColor; BackColorGradient = o.BackColorGradient; ForeColor = o.ForeColor; BorderColor = o.BorderColor;
            FontBold = o.FontBold; FontItalic = o.FontItalic; FontUnderline = o.FontUnderline; FontStrikeout = o.FontStrikeout;
            FontSize = o.FontSize; FontName = o.FontName; Font = o.Font; TextAlignment = o.TextAlignment; LineAlignment = o.LineAlignment;
            BackgroundGradientMode = o.BackgroundGradientMode; BackColorAlphaMode = o.BackColorAlphaMode; Alpha = o.Alpha;
            WordWrap = o.WordWrap; Appearance = o.Appearance; FormatString = o.FormatString;
        }
        public object Clone() { var s = new GridEXFormatStyle(this); s.Key = Key; s.Name = Name; s.Tag = Tag; return s; }
        public GridEXFormatStyle Copy() { return (GridEXFormatStyle)Clone(); }

        /// <summary>True when the style sets anything the grid paints.</summary>
        internal bool HasAny()
        {
            return !BackColor.IsEmpty || !ForeColor.IsEmpty || FontBold != TriState.Default || FontItalic != TriState.Default
                || FontUnderline != TriState.Default || FontStrikeout != TriState.Default || Font != null || FontSize > 0
                || !string.IsNullOrEmpty(FontName) || TextAlignment != TextAlignment.Empty;
        }

        /// <summary>Font that results from a base font and the style's font settings.</summary>
        internal Font ResolveFont(Font baseFont)
        {
            Font f = Font ?? baseFont;
            if (f == null) return null;
            FontStyle st = f.Style;
            st = Apply(st, FontStyle.Bold, FontBold); st = Apply(st, FontStyle.Italic, FontItalic);
            st = Apply(st, FontStyle.Underline, FontUnderline); st = Apply(st, FontStyle.Strikeout, FontStrikeout);
            float size = FontSize > 0 ? FontSize : f.Size;
            string name = string.IsNullOrEmpty(FontName) ? f.FontFamily.Name : FontName;
            if (st == f.Style && size == f.Size && name == f.FontFamily.Name) return f;
            try { return new Font(name, size, st); } catch (ArgumentException) { return new Font(f, st); }
        }
        static FontStyle Apply(FontStyle s, FontStyle flag, TriState t)
        {
            if (t == TriState.True) return s | flag;
            if (t == TriState.False) return s & ~flag;
            return s;
        }
    }

    /// <summary>Collection of format styles by key (GridEX.FormatStyles).</summary>
    public partial class GridEXFormatStyleCollection : Janus.Data.JanusCollectionBase
    {
        public GridEXFormatStyle this[int index] { get { return (GridEXFormatStyle)List[index]; } }
        public GridEXFormatStyle this[string key]
        {
            get
            {
                foreach (GridEXFormatStyle s in List) if (string.Equals(s.Key, key, StringComparison.OrdinalIgnoreCase)) return s;
                return null;
            }
        }
        public GridEXFormatStyle Add(GridEXFormatStyle style) { List.Add(style); return style; }
        public GridEXFormatStyle Add(string key) { return Add(new GridEXFormatStyle(key)); }
        public void AddRange(GridEXFormatStyle[] styles) { foreach (var s in styles) Add(s); }
        public bool Contains(string key) { return this[key] != null; }
        public bool Contains(GridEXFormatStyle style) { return List.Contains(style); }
        public void Remove(GridEXFormatStyle style) { List.Remove(style); }
        public void Remove(string key) { var s = this[key]; if (s != null) List.Remove(s); }
        public int IndexOf(GridEXFormatStyle style) { return List.IndexOf(style); }
    }

    /// <summary>A value/text pair of a column's value list.</summary>
    public class GridEXValueListItem
    {
        public GridEXValueListItem() { }
        public GridEXValueListItem(object value, string text) { Value = value; Text = text; }
        public GridEXValueListItem(object value, string text, int imageIndex) : this(value, text) { ImageIndex = imageIndex; }
        public object Value { get; set; }
        public string Text { get; set; }
        public int ImageIndex { get; set; } = -1;
        public Image Image { get; set; }
        public object Tag { get; set; }
        public override string ToString() { return Text; }
    }

    /// <summary>A column's list of values shown by their texts (combo columns and value-to-text display).</summary>
    public class GridEXValueListItemCollection : CollectionBase
    {
        internal event EventHandler Changed;
        public GridEXValueListItem this[int index] { get { return (GridEXValueListItem)List[index]; } }
        public GridEXValueListItem Add(object value, string text) { return Add(new GridEXValueListItem(value, text)); }
        public GridEXValueListItem Add(object value, string text, int imageIndex) { return Add(new GridEXValueListItem(value, text, imageIndex)); }
        public GridEXValueListItem Add(GridEXValueListItem item) { List.Add(item); return item; }
        public void AddRange(GridEXValueListItem[] items) { foreach (var i in items) List.Add(i); }
        public void Remove(GridEXValueListItem item) { List.Remove(item); }
        public int IndexOf(GridEXValueListItem item) { return List.IndexOf(item); }

        /// <summary>Fills the list from a data source (DataTable, DataView or list), reading the value and text members.</summary>
        public void PopulateValueList(object dataSource, string valueMember, string displayMember)
        {
            Clear();
            IList list = DataHelper.GetList(dataSource, null);
            if (list == null) return;
            PropertyDescriptorCollection props = DataHelper.GetItemProperties(list);
            PropertyDescriptor vp = props == null ? null : props.Find(valueMember, true);
            PropertyDescriptor dp = props == null ? null : props.Find(displayMember, true);
            foreach (object item in list)
            {
                object v = vp != null ? vp.GetValue(item) : item;
                object d = dp != null ? dp.GetValue(item) : v;
                List.Add(new GridEXValueListItem(v, Convert.ToString(d, CultureInfo.CurrentCulture)));
            }
        }
        public void PopulateValueList(IList list, string valueMember, string displayMember)
        {
            PopulateValueList((object)list, valueMember, displayMember);
        }

        public GridEXValueListItem GetItemByValue(object value)
        {
            foreach (GridEXValueListItem i in List) if (DataHelper.ValuesEqual(i.Value, value)) return i;
            return null;
        }
        public GridEXValueListItem GetItemByText(string text)
        {
            foreach (GridEXValueListItem i in List) if (string.Equals(i.Text, text, StringComparison.CurrentCultureIgnoreCase)) return i;
            return null;
        }
        protected override void OnInsertComplete(int index, object value) { Changed?.Invoke(this, EventArgs.Empty); }
        protected override void OnRemoveComplete(int index, object value) { Changed?.Invoke(this, EventArgs.Empty); }
        protected override void OnClearComplete() { Changed?.Invoke(this, EventArgs.Empty); }
    }

    /// <summary>A column of a grid table, found by key (a column added with none has the key "", found by none).</summary>
    public partial class GridEXColumn : ICloneable
    {
        internal GridEXTable table;
        internal System.Windows.Forms.DataGridViewColumn dgvColumn;
        string key, caption, dataMember;
        bool visible = true;
        int width = 100;
        EditType editType = EditType.TextBox;
        ColumnType columnType = ColumnType.Text;
        GridEXValueListItemCollection valueList;
        internal int position = -1;
        AggregateFunction aggregate = AggregateFunction.None;
        string formatString = "";
        TextAlignment textAlignment = TextAlignment.Empty;
        ButtonStyle buttonStyle = ButtonStyle.NoButton;
        bool actAsSelector;

        public GridEXColumn() { }
        public GridEXColumn(string key) { this.key = key; dataMember = key; caption = key; }
        public GridEXColumn(string key, ColumnType columnType) : this(key) { this.columnType = columnType; if (columnType == ColumnType.CheckBox) editType = EditType.CheckBox; }
        public GridEXColumn(string key, ColumnType columnType, EditType editType) : this(key, columnType) { this.editType = editType; }
        public GridEXColumn(string key, ColumnType columnType, EditType editType, string dataMember) : this(key, columnType, editType) { this.dataMember = dataMember; }

        void Changed(bool structural) { if (table != null) table.OnColumnChanged(this, structural); }

        public string Key { get { return key ?? ""; } set { key = value; if (dataMember == null) dataMember = value; Changed(true); } }
        public string Caption { get { return caption ?? key; } set { caption = value; Changed(false); } }
        public string DataMember { get { return dataMember; } set { dataMember = value; Changed(true); } }
        public string Name { get { return key; } set { Key = value; } }
        // Whether the column's table is grouped by this column (a group whose Column it is).
        public bool IsGrouped { get { if (table == null) return false; foreach (GridEXGroup g in table.Groups) if (g.Column == this) return true; return false; } }
        public bool Visible
        {
            get { return visible; }
            set
            {
                if (visible == value) return;
                if (table != null && table.GridEX != null)
                {
                    // raised before the change: handlers see the column's visibility as it still is
                    var e = new ColumnActionCancelEventArgs(this);
                    table.GridEX.RaiseColumnVisibleChanging(e);
                    if (e.Cancel) return;
                }
                visible = value; Changed(false);
            }
        }
        public int Width { get { return width; } set { width = value; Changed(false); } }
        public EditType EditType { get { return editType; } set { if (editType == value) return; editType = value; Changed(true); } }
        public EditType EditTypeResolved { get { return editType == EditType.Default ? EditType.TextBox : editType; } set { EditType = value; } }
        public ColumnType ColumnType { get { return columnType; } set { columnType = value; Changed(true); } }
        public ButtonStyle ButtonStyle { get { return buttonStyle; } set { buttonStyle = value; Changed(false); } }
        public CellButtonDisplayMode ButtonDisplayMode { get; set; }
        public string ButtonText { get; set; }
        public Image ButtonImage { get; set; }
        public ColumnBoundMode BoundMode { get; set; } = ColumnBoundMode.Bound;
        /// <summary>Display order among the table's columns.</summary>
        public int Position
        {
            get { return table == null ? position : table.Columns.PositionOf(this); }
            set { position = value; if (table != null) table.Columns.MoveTo(this, value); }
        }
        public int Index { get { return table == null ? -1 : table.Columns.IndexOf(this); } }
        public string FormatString { get { return formatString; } set { formatString = value ?? ""; Changed(false); } }
        public string TotalFormatString { get; set; }
        public string DefaultGroupFormatString { get; set; }
        public FormatMode DefaultGroupFormatMode { get; set; }
        public TextAlignment TextAlignment { get { return textAlignment; } set { textAlignment = value; Changed(false); } }
        public TextAlignment HeaderAlignment { get; set; }
        public TextAlignment TotalRowAlignment { get; set; }
        public object DefaultValue { get; set; }
        public bool HasValueList
        {
            get { return valueList != null && valueList.Count > 0 || hasValueList; }
            set { hasValueList = value; if (value && valueList == null) ValueList.ToString(); Changed(true); }
        }
        bool hasValueList;
        public GridEXValueListItemCollection ValueList
        {
            get
            {
                if (valueList == null) { valueList = new GridEXValueListItemCollection(); valueList.Changed += (s, e) => Changed(true); }
                return valueList;
            }
        }
        // the list the cell's editor offers: the column's value list
        public GridEXValueListItemCollection EditValueList { get { return ValueList; } set { valueList = value; if (value != null) value.Changed += (s, e) => Changed(true); Changed(true); } }
        public bool LimitToList { get; set; }
        public ComboStyle CompareTarget { get; set; }
        public bool Selectable { get; set; } = true;
        readonly GridEXFormatStyle cellStyle = new GridEXFormatStyle();
        // setting a format style takes its values into the column's own style (the grid's styles stay apart)
        public GridEXFormatStyle CellStyle { get { return cellStyle; } set { cellStyle.CopyFrom(value ?? new GridEXFormatStyle()); Changed(false); } }
        public GridEXFormatStyle HeaderStyle { get; } = new GridEXFormatStyle();
        public GridEXFormatStyle FilterRowStyle { get; } = new GridEXFormatStyle();
        public GridEXFormatStyle TotalRowStyle { get; } = new GridEXFormatStyle();
        public int MaxLength { get; set; }
        public bool AllowDrag { get; set; } = true;
        public InheritableBoolean AllowRemove { get; set; } = InheritableBoolean.Default;
        public bool AllowSize { get; set; } = true;
        public bool AllowSort { get; set; } = true;
        public bool AllowGroup { get; set; } = true;
        public bool CheckBoxTriState { get; set; }
        public object Tag { get; set; }
        public string TagString { get; set; }
        public bool ActAsSelector { get { return actAsSelector; } set { actAsSelector = value; Changed(true); } }
        public bool UseHeaderSelector { get; set; }
        public EditTarget EditTarget { get; set; }
        public AggregateFunction AggregateFunction { get { return aggregate; } set { aggregate = value; Changed(false); } }
        public GridEXDropDown DropDown { get; set; }
        public bool Bound { get { return BoundMode == ColumnBoundMode.Bound; } set { BoundMode = value ? ColumnBoundMode.Bound : ColumnBoundMode.Unbound; } }
        public Type DataType { get; set; }
        public TypeCode DataTypeCode { get; set; }
        public Type Type { get { return DataType; } set { DataType = value; } }
        public string HeaderToolTip { get; set; }
        public string ToolTipText { get; set; }
        // The tooltip of the column's cells (a cell's own ToolTipText comes first) and how it is shown.
        public string CellToolTipText { get; set; }
        public CellToolTip CellToolTip { get; set; }
        public string InputMask { get; set; }
        public bool Frozen { get; set; }
        public int ImageIndex { get; set; } = -1;
        public string ImageKey { get; set; }
        public Image HeaderImage { get; set; }
        public int HeaderImageIndex { get; set; } = -1;
        public Image Image { get; set; }
        public int ColumnSetIndex { get; set; }
        public int ColumnSetRow { get; set; }
        public int ColumnSetColumn { get; set; }
        public int RowSpan { get; set; } = 1;
        public bool WordWrap { get; set; }
        public int MaxLines { get; set; }
        public SortOrder SortOrder { get; set; }
        public FilterEditType FilterEditType { get; set; }
        public bool ShowInFieldChooser { get; set; } = true;
        public bool ShowRowSelector { get; set; }
        public GridEXTable Table { get { return table; } }
        public GridEX GridEX { get { return table == null ? null : table.GridEX; } }
        public int MinWidth { get; set; }

        /// <summary>Fits the column width to its caption and the text of the rows shown.</summary>
        public void AutoSize() { if (GridEX != null) GridEX.AutoSizeColumn(this); }

        public object Clone()
        {
            var c = (GridEXColumn)MemberwiseClone();
            c.table = null; c.dgvColumn = null;
            return c;
        }
        public override string ToString() { return Caption; }
    }


    /// <summary>The columns of a table by key and index; positions give the display order.</summary>
    public class GridEXColumnCollection : IEnumerable, ICollection
    {
        readonly List<GridEXColumn> items = new List<GridEXColumn>();
        readonly List<GridEXColumn> order = new List<GridEXColumn>();
        readonly GridEXTable table;
        internal GridEXColumnCollection(GridEXTable table) { this.table = table; }
        public GridEXColumnCollection() { }

        public int Count { get { return items.Count; } }
        public GridEXColumn this[int index] { get { return items[index]; } }
        public GridEXColumn this[string key]
        {
            get
            {
                if (string.IsNullOrEmpty(key)) return null;
                foreach (var c in items) if (string.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase)) return c;
                return null;
            }
        }
        public GridEXColumn Add(GridEXColumn column)
        {
            if (column.Key != null && this[column.Key] != null) throw new ArgumentException("A column with key '" + column.Key + "' already exists.");
            column.table = table;
            items.Add(column);
            int pos = column.position;
            if (pos >= 0 && pos < order.Count) order.Insert(pos, column); else order.Add(column);
            if (table != null) table.OnColumnChanged(column, true);
            return column;
        }
        public GridEXColumn Add() { return Add(new GridEXColumn("Column" + items.Count)); }
        public GridEXColumn Add(string key) { return Add(new GridEXColumn(key)); }
        public GridEXColumn Add(string key, ColumnType columnType) { return Add(new GridEXColumn(key, columnType)); }
        public GridEXColumn Add(string key, ColumnType columnType, EditType editType) { return Add(new GridEXColumn(key, columnType, editType)); }
        public GridEXColumn Add(string key, ColumnType columnType, EditType editType, string dataMember) { return Add(new GridEXColumn(key, columnType, editType, dataMember)); }
        public void AddRange(GridEXColumn[] columns) { foreach (var c in columns) Add(c); }
        public bool Contains(string key) { return this[key] != null; }
        public bool Contains(GridEXColumn column) { return items.Contains(column); }
        public int IndexOf(GridEXColumn column) { return items.IndexOf(column); }
        public int IndexOf(string key) { var c = this[key]; return c == null ? -1 : items.IndexOf(c); }
        public void Remove(GridEXColumn column)
        {
            if (column == null || !items.Remove(column)) return;
            order.Remove(column);
            column.table = null;
            if (table != null) table.OnColumnChanged(column, true);
        }
        public void Remove(string key) { Remove(this[key]); }
        public void RemoveAt(int index) { Remove(items[index]); }
        public void Clear()
        {
            foreach (var c in items) c.table = null;
            items.Clear(); order.Clear();
            if (table != null) table.OnColumnChanged(null, true);
        }
        internal int PositionOf(GridEXColumn c) { return order.IndexOf(c); }
        internal void MoveTo(GridEXColumn c, int pos)
        {
            if (!order.Remove(c)) return;
            if (pos < 0) pos = 0;
            if (pos > order.Count) pos = order.Count;
            order.Insert(pos, c);
            if (table != null) table.OnColumnChanged(c, false);
        }
        /// <summary>The column shown at a display position, or null.</summary>
        public GridEXColumn GetColumnInPosition(int position) { return position >= 0 && position < order.Count ? order[position] : null; }
        /// <summary>Columns in display order.</summary>
        public GridEXColumn[] GetColumnsInPositionOrder() { return order.ToArray(); }
        internal List<GridEXColumn> Ordered { get { return order; } }
        public GridEXColumn[] ToArray() { return items.ToArray(); }
        public IEnumerator GetEnumerator() { return items.ToArray().GetEnumerator(); }
        public void CopyTo(Array array, int index) { ((ICollection)items).CopyTo(array, index); }
        public bool IsSynchronized { get { return false; } }
        public object SyncRoot { get { return this; } }
    }

    /// <summary>A band of columns shown under a common caption.</summary>
    public class GridEXColumnSet
    {
        readonly List<GridEXColumn> columns = new List<GridEXColumn>();
        public GridEXColumnSet() { }
        public string Key { get; set; }
        public string Caption { get; set; }
        public int Width { get; set; }
        public int ColumnCount { get; set; } = 1;
        public int RowCount { get; set; } = 1;
        public TextAlignment HeaderAlignment { get; set; }
        public string HeaderToolTip { get; set; }
        public bool Visible { get; set; } = true;
        public GridEXFormatStyle HeaderStyle { get; } = new GridEXFormatStyle();
        public GridEXFormatStyle CellStyle { get; } = new GridEXFormatStyle();
        public object Tag { get; set; }
        public void Add(GridEXColumn column, int row, int col) { column.ColumnSetRow = row; column.ColumnSetColumn = col; columns.Add(column); }
        public void Add(GridEXColumn column) { columns.Add(column); }
        public GridEXColumn[] Columns { get { return columns.ToArray(); } }
        public void Remove(GridEXColumn column) { columns.Remove(column); }
    }

    public class GridEXColumnSetCollection : CollectionBase
    {
        public GridEXColumnSet this[int index] { get { return (GridEXColumnSet)List[index]; } }
        public GridEXColumnSet this[string key]
        {
            get { foreach (GridEXColumnSet s in List) if (string.Equals(s.Key, key, StringComparison.OrdinalIgnoreCase)) return s; return null; }
        }
        public GridEXColumnSet Add(GridEXColumnSet set) { List.Add(set); return set; }
        public GridEXColumnSet Add() { return Add(new GridEXColumnSet()); }
        public GridEXColumnSet Add(string key) { return Add(new GridEXColumnSet { Key = key, Caption = key }); }
        public void AddRange(GridEXColumnSet[] sets) { foreach (var s in sets) Add(s); }
        public void Remove(GridEXColumnSet set) { List.Remove(set); }
    }

    /// <summary>A grouping of the rows by a column.</summary>
    public class GridEXGroup
    {
        public GridEXGroup() { }
        public GridEXGroup(GridEXColumn column) { Column = column; }
        public GridEXGroup(GridEXColumn column, SortOrder sortOrder) { Column = column; SortOrder = sortOrder; }
        public GridEXColumn Column { get; set; }
        public SortOrder SortOrder { get; set; } = SortOrder.Ascending;
        public string GroupPrefix { get; set; }
        public string HeaderCaption { get; set; }
        public object Tag { get; set; }
    }

    public class GridEXGroupCollection : Janus.Data.JanusCollectionBase
    {
        internal GridEXTable table;
        public GridEXGroup this[int index] { get { return (GridEXGroup)List[index]; } }
        /// <summary>The group on a column, or null.</summary>
        public GridEXGroup this[GridEXColumn column] { get { foreach (GridEXGroup g in List) if (g.Column == column) return g; return null; } }
        public GridEXGroup Add(GridEXGroup group) { List.Add(group); return group; }
        public GridEXGroup Add(GridEXColumn column) { return Add(new GridEXGroup(column)); }
        public GridEXGroup Add(GridEXColumn column, SortOrder order) { return Add(new GridEXGroup(column, order)); }
        public void AddRange(GridEXGroup[] groups) { foreach (var g in groups) Add(g); }
        public void Remove(GridEXGroup group) { List.Remove(group); }
        public void Insert(int index, GridEXGroup group) { List.Insert(index, group); }
        public bool Contains(GridEXColumn column) { foreach (GridEXGroup g in List) if (g.Column == column) return true; return false; }
        public int IndexOf(GridEXGroup group) { return List.IndexOf(group); }
        protected override void OnInsertComplete(int i, object v) { table?.OnSortChanged(); }
        protected override void OnRemoveComplete(int i, object v) { table?.OnSortChanged(); }
        protected override void OnClearComplete() { table?.OnSortChanged(); }
    }

    /// <summary>A sort order on a column.</summary>
    public class GridEXSortKey
    {
        public GridEXSortKey() { }
        public GridEXSortKey(GridEXColumn column) { Column = column; }
        public GridEXSortKey(GridEXColumn column, SortOrder sortOrder) { Column = column; SortOrder = sortOrder; }
        public GridEXColumn Column { get; set; }
        public SortOrder SortOrder { get; set; } = SortOrder.Ascending;
    }

    public class GridEXSortKeyCollection : Janus.Data.JanusCollectionBase
    {
        internal GridEXTable table;
        public GridEXSortKey this[int index] { get { return (GridEXSortKey)List[index]; } }
        public GridEXSortKey Add(GridEXSortKey key) { List.Add(key); return key; }
        public GridEXSortKey Add(GridEXColumn column) { return Add(new GridEXSortKey(column)); }
        public GridEXSortKey Add(GridEXColumn column, SortOrder order) { return Add(new GridEXSortKey(column, order)); }
        /// <summary>Sorts by the table's column with this key.</summary>
        public GridEXSortKey Add(string columnKey, SortOrder order) { return Add(new GridEXSortKey(table.Columns[columnKey], order)); }
        public void AddRange(GridEXSortKey[] keys) { foreach (var k in keys) Add(k); }
        public void Remove(GridEXSortKey key) { List.Remove(key); }
        public void Insert(int index, GridEXSortKey key) { List.Insert(index, key); }
        public int IndexOf(GridEXSortKey key) { return List.IndexOf(key); }
        protected override void OnInsertComplete(int i, object v) { table?.OnSortChanged(); }
        protected override void OnRemoveComplete(int i, object v) { table?.OnSortChanged(); }
        protected override void OnClearComplete() { table?.OnSortChanged(); }
    }

    /// <summary>A condition on a column's value, possibly joined with others (AND/OR).</summary>
    public class GridEXFilterCondition
    {
        readonly GridEXFilterConditionCollection conditions;
        public GridEXFilterCondition() { conditions = new GridEXFilterConditionCollection(); }
        public GridEXFilterCondition(GridEXColumn column, ConditionOperator conditionOperator, object value1) : this()
        { Column = column; ConditionOperator = conditionOperator; Value1 = value1; }
        public GridEXFilterCondition(GridEXColumn column, ConditionOperator conditionOperator, object value1, object value2) : this(column, conditionOperator, value1)
        { Value2 = value2; }
        public GridEXColumn Column { get; set; }
        public ConditionOperator ConditionOperator { get; set; }
        public object Value1 { get; set; }
        public object Value2 { get; set; }
        internal LogicalOperator LogicalOperator { get; set; } = LogicalOperator.And;
        public bool Negated { get; set; }
        public object Tag { get; set; }
        public string Key { get; set; }
        public GridEXFilterConditionCollection Conditions { get { return conditions; } }
        public void AddCondition(GridEXFilterCondition condition) { conditions.Add(condition); }
        // A new empty condition at the end of Conditions, set through Conditions(i) afterwards.
        public void AddCondition() { conditions.Add(new GridEXFilterCondition()); }
        public void Clear() { conditions.Clear(); Column = null; Value1 = null; Value2 = null; }

        /// <summary>True when the row's values meet this condition and its nested ones.</summary>
        public bool Evaluate(GridEXRow row)
        {
            bool? result = null;
            if (Column != null) result = EvaluateSelf(row);
            foreach (GridEXFilterCondition c in conditions)
            {
                bool r = c.Evaluate(row);
                if (result == null) result = r;
                else if (c.LogicalOperator == LogicalOperator.Or) result = result.Value || r;
                else result = result.Value && r;
            }
            bool v = result ?? true;
            return Negated ? !v : v;
        }

        bool EvaluateSelf(GridEXRow row)
        {
            object v = row.Cells[Column].Value;
            bool isNull = v == null || v is DBNull;
            switch (ConditionOperator)
            {
                case ConditionOperator.IsNull: return isNull;
                case ConditionOperator.NotIsNull: return !isNull;
                case ConditionOperator.IsEmpty: return isNull || Convert.ToString(v).Length == 0;
                case ConditionOperator.NotIsEmpty: return !(isNull || Convert.ToString(v).Length == 0);
            }
            if (isNull) return ConditionOperator == ConditionOperator.NotEqual && !(Value1 == null || Value1 is DBNull);
            int c = DataHelper.Compare(v, Value1);
            string sv = Convert.ToString(v, CultureInfo.CurrentCulture), s1 = Convert.ToString(Value1, CultureInfo.CurrentCulture);
            switch (ConditionOperator)
            {
                case ConditionOperator.Equal: return c == 0;
                case ConditionOperator.NotEqual: return c != 0;
                case ConditionOperator.GreaterThan: return c > 0;
                case ConditionOperator.GreaterThanOrEqualTo: return c >= 0;
                case ConditionOperator.LessThan: return c < 0;
                case ConditionOperator.LessThanOrEqualTo: return c <= 0;
                case ConditionOperator.Contains: return sv.IndexOf(s1, StringComparison.CurrentCultureIgnoreCase) >= 0;
                case ConditionOperator.NotContains: return sv.IndexOf(s1, StringComparison.CurrentCultureIgnoreCase) < 0;
                case ConditionOperator.BeginsWith: return sv.StartsWith(s1, StringComparison.CurrentCultureIgnoreCase);
                case ConditionOperator.EndsWith: return sv.EndsWith(s1, StringComparison.CurrentCultureIgnoreCase);
                case ConditionOperator.Between: return c >= 0 && DataHelper.Compare(v, Value2) <= 0;
                case ConditionOperator.NotBetween: return !(c >= 0 && DataHelper.Compare(v, Value2) <= 0);
                case ConditionOperator.In:
                case ConditionOperator.NotIn:
                    bool found = false;
                    if (Value1 is IEnumerable && !(Value1 is string)) { foreach (object o in (IEnumerable)Value1) if (DataHelper.Compare(v, o) == 0) { found = true; break; } }
                    else found = c == 0;
                    return ConditionOperator == ConditionOperator.In ? found : !found;
            }
            return true;
        }
    }
    internal enum LogicalOperator { And, Or }

    public class GridEXFilterConditionCollection : CollectionBase
    {
        public GridEXFilterCondition this[int index] { get { return (GridEXFilterCondition)List[index]; } }
        public GridEXFilterCondition Add(GridEXFilterCondition c) { List.Add(c); return c; }
        public void AddRange(GridEXFilterCondition[] cs) { foreach (var c in cs) Add(c); }
        public void Remove(GridEXFilterCondition c) { List.Remove(c); }
        public int IndexOf(GridEXFilterCondition c) { return List.IndexOf(c); }
    }

    /// <summary>A format style applied to the rows (or one column's cells) whose values meet a condition.</summary>
    public class GridEXFormatCondition
    {
        GridEXFilterCondition filter;
        public GridEXFormatCondition() { }
        public GridEXFormatCondition(GridEXColumn column, ConditionOperator conditionOperator, object value1)
        { Column = column; ConditionOperator = conditionOperator; Value1 = value1; }
        public GridEXFormatCondition(GridEXColumn column, ConditionOperator conditionOperator, object value1, object value2)
            : this(column, conditionOperator, value1) { Value2 = value2; }
        public string Key { get; set; }
        public GridEXColumn Column { get; set; }
        public GridEXColumn TargetColumn { get; set; }
        public ConditionOperator ConditionOperator { get; set; }
        public object Value1 { get; set; }
        public object Value2 { get; set; }
        public bool Enabled { get; set; } = true;
        public bool AllowMerge { get; set; } = true;
        public object Tag { get; set; }
        public GridEXFormatStyle FormatStyle { get; set; } = new GridEXFormatStyle();
        public GridEXFilterCondition FilterCondition { get { return filter; } set { filter = value; } }

        public GridEXFormatCondition Clone()
        {
            var c = (GridEXFormatCondition)MemberwiseClone();
            c.FormatStyle = FormatStyle == null ? null : FormatStyle.Copy();
            return c;
        }

        public bool Evaluate(GridEXRow row)
        {
            if (!Enabled) return false;
            if (filter != null) return filter.Evaluate(row);
            if (Column == null) return false;
            return new GridEXFilterCondition(Column, ConditionOperator, Value1, Value2).Evaluate(row);
        }
    }

    public class GridEXFormatConditionCollection : Janus.Data.JanusCollectionBase
    {
        internal GridEXTable table;
        public GridEXFormatCondition this[int index] { get { return (GridEXFormatCondition)List[index]; } }
        public GridEXFormatCondition this[string key]
        {
            get { foreach (GridEXFormatCondition c in List) if (string.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase)) return c; return null; }
        }
        public GridEXFormatCondition Add(GridEXFormatCondition c) { List.Add(c); return c; }
        public void AddRange(GridEXFormatCondition[] cs) { foreach (var c in cs) Add(c); }
        public void Remove(GridEXFormatCondition c) { List.Remove(c); }
        public bool Contains(GridEXFormatCondition c) { return List.Contains(c); }
        public int IndexOf(GridEXFormatCondition c) { return List.IndexOf(c); }
        protected override void OnInsertComplete(int i, object v) { table?.GridEX?.InvalidateGrid(); }
        protected override void OnRemoveComplete(int i, object v) { table?.GridEX?.InvalidateGrid(); }
    }

    /// <summary>A table of the grid (the root table and its child tables).</summary>
    public class GridEXTable
    {
        internal GridEX grid;
        public GridEXTable()
        {
            Columns = new GridEXColumnCollection(this);
            Groups = new GridEXGroupCollection { table = this };
            SortKeys = new GridEXSortKeyCollection { table = this };
            FormatConditions = new GridEXFormatConditionCollection { table = this };
        }
        public GridEXTable(GridEX grid) : this() { this.grid = grid; }
        public GridEX GridEX { get { return grid; } }
        public string Key { get; set; }
        public string Caption { get; set; }
        public string DataMember { get; set; }
        public GridEXColumnCollection Columns { get; private set; }
        public GridEXGroupCollection Groups { get; private set; }
        public GridEXSortKeyCollection SortKeys { get; private set; }
        public GridEXFormatConditionCollection FormatConditions { get; private set; }
        public GridEXColumnSetCollection ColumnSets { get; } = new GridEXColumnSetCollection();
        public GridEXTableCollection ChildTables { get; } = new GridEXTableCollection();
        public GridEXTable Parent { get; internal set; }
        public GroupTotals GroupTotals { get; set; } = GroupTotals.Default;
        public GroupMode GroupMode { get; set; }
        public InheritableBoolean AllowEdit { get; set; } = InheritableBoolean.Default;
        public InheritableBoolean AllowAddNew { get; set; } = InheritableBoolean.Default;
        public InheritableBoolean AllowDelete { get; set; } = InheritableBoolean.Default;
        public InheritableBoolean AllowGroup { get; set; } = InheritableBoolean.Default;
        public InheritableBoolean RowHeaders { get; set; } = InheritableBoolean.Default;
        public InheritableBoolean HideColumnsWhenGrouped { get; set; } = InheritableBoolean.Default;
        public CellLayoutMode CellLayoutMode { get; set; }
        public GridEXFormatStyle RowFormatStyle { get; } = new GridEXFormatStyle();
        public GridEXFormatStyle GroupRowFormatStyle { get; } = new GridEXFormatStyle();
        public GridEXFormatStyle PreviewRowFormatStyle { get; } = new GridEXFormatStyle();
        public GridEXFilterCondition FilterCondition { get; set; }
        public GridEXFilterCondition GroupCondition { get; set; }
        public string PreviewRowMember { get; set; }
        public bool PreviewRow { get; set; }
        public int PreviewRowLines { get; set; }
        public int RowHeight { get; set; }
        public int RowHeaderWidth { get; set; }
        public int HeaderLines { get; set; } = 1;
        public int ColumnSetRowCount { get; set; } = 1;
        public int ColumnSetHeaderLines { get; set; } = 1;
        public bool TableHeader { get; set; }
        public string ChildRelationName { get; set; }
        public object Tag { get; set; }
        public string TagString { get; set; }
        public bool Visible { get; set; } = true;
        public int ColumnCount { get { return Columns.Count; } }

        internal void OnColumnChanged(GridEXColumn c, bool structural) { grid?.OnModelColumnChanged(this, c, structural); }
        internal void OnSortChanged() { grid?.OnModelSortChanged(this); }

        /// <summary>Applies a filter to the rows shown.</summary>
        public void ApplyFilter(GridEXFilterCondition condition) { FilterCondition = condition; grid?.ApplyRowFilter(); }
        public void RemoveFilter() { FilterCondition = null; grid?.ApplyRowFilter(); }
    }

    public class GridEXTableCollection : CollectionBase
    {
        public GridEXTable this[int index] { get { return (GridEXTable)List[index]; } }
        public GridEXTable this[string key]
        {
            get { foreach (GridEXTable t in List) if (string.Equals(t.Key, key, StringComparison.OrdinalIgnoreCase)) return t; return null; }
        }
        public GridEXTable Add(GridEXTable t) { List.Add(t); return t; }
        public GridEXTable Add(string key) { return Add(new GridEXTable { Key = key, DataMember = key }); }
        public void Remove(GridEXTable t) { List.Remove(t); }
        public void AddRange(GridEXTable[] ts) { foreach (var t in ts) Add(t); }
    }

    /// <summary>Look and feel of the grid's embedded editors; values are kept.</summary>
    public class ControlStyle
    {
        public ButtonAppearance ButtonAppearance { get; set; }
        public Color ButtonBackColor { get; set; }
        public Color ButtonForeColor { get; set; }
        public Color ControlBorderColor { get; set; }
        public Color WindowColor { get; set; }
        public Color ControlColor { get; set; }
        public Color ControlTextColor { get; set; }
        public Color HoverBaseColor { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public GridEXFormatStyle FormatStyle { get; } = new GridEXFormatStyle();
    }

    /// <summary>Areas of the grid that follow the visual style; values are kept.</summary>
    public class GridEXVisualStyleAreas
    {
        public bool CheckBoxVisualStyle { get; set; } = true;
        public bool ColumnHeadersVisualStyle { get; set; } = true;
        public bool ControlBorderVisualStyle { get; set; } = true;
        public bool RowHeadersVisualStyle { get; set; } = true;
        public bool GroupRowsVisualStyle { get; set; } = true;
        public bool ScrollBarsVisualStyle { get; set; } = true;
        public VisualStyle CardsStyle { get; set; }
        public VisualStyle CheckBoxStyle { get; set; }
        public VisualStyle ControlBorderStyle { get; set; }
        public VisualStyle EditControlsStyle { get; set; }
        public VisualStyle GroupByBoxStyle { get; set; }
        public VisualStyle GroupRowsStyle { get; set; }
        public VisualStyle HeadersStyle { get; set; }
        public VisualStyle ScrollBarsStyle { get; set; }
        public VisualStyle TreeGliphsStyle { get; set; }
        public bool FilterRowVisualStyle { get; set; } = true;
        public bool GroupByBoxVisualStyle { get; set; } = true;
    }

    /// <summary>Helpers to reach the items of bound data.</summary>
    internal static class DataHelper
    {
        public static IList GetList(object dataSource, string dataMember)
        {
            if (dataSource == null) return null;
            object src = dataSource;
            if (src is IListSource ls)
            {
                if (!string.IsNullOrEmpty(dataMember) && src is System.Data.DataSet ds && ds.Tables.Contains(dataMember))
                    return ((IListSource)ds.Tables[dataMember]).GetList();
                IList l = ls.GetList();
                if (!string.IsNullOrEmpty(dataMember) && l is ITypedList tl)
                {
                    var pd = tl.GetItemProperties(null).Find(dataMember, true);
                    if (pd != null && l.Count > 0) return pd.GetValue(l[0]) as IList;
                }
                return l;
            }
            return src as IList;
        }
        public static PropertyDescriptorCollection GetItemProperties(IList list)
        {
            if (list is ITypedList tl) return tl.GetItemProperties(null);
            if (list.Count > 0 && list[0] != null) return TypeDescriptor.GetProperties(list[0]);
            return null;
        }
        public static bool ValuesEqual(object a, object b) { return Compare(a, b) == 0; }
        public static int Compare(object a, object b)
        {
            bool an = a == null || a is DBNull, bn = b == null || b is DBNull;
            if (an && bn) return 0;
            if (an) return -1;
            if (bn) return 1;
            if (a.GetType() == b.GetType() && a is IComparable ca) return ca.CompareTo(b);
            if (IsNumeric(a) && IsNumeric(b))
                return Convert.ToDecimal(a, CultureInfo.InvariantCulture).CompareTo(Convert.ToDecimal(b, CultureInfo.InvariantCulture));
            if (a is DateTime da) { DateTime db; if (b is DateTime) db = (DateTime)b; else if (!DateTime.TryParse(Convert.ToString(b), out db)) return 1; return da.CompareTo(db); }
            if (a is bool ba) { try { return ba.CompareTo(Convert.ToBoolean(b)); } catch (FormatException) { return 1; } }
            if (IsNumeric(a)) { decimal d; if (decimal.TryParse(Convert.ToString(b, CultureInfo.CurrentCulture), NumberStyles.Any, CultureInfo.CurrentCulture, out d)) return Convert.ToDecimal(a).CompareTo(d); }
            return string.Compare(Convert.ToString(a, CultureInfo.CurrentCulture), Convert.ToString(b, CultureInfo.CurrentCulture), StringComparison.CurrentCultureIgnoreCase);
        }
        public static bool IsNumeric(object o)
        {
            // An enum member matches its number (a combo's Value set to enumBoolean.Todos finds the row -1).
            return o is byte || o is sbyte || o is short || o is ushort || o is int || o is uint || o is long || o is ulong || o is float || o is double || o is decimal || o is Enum;
        }
        public static object ConvertTo(object value, Type type)
        {
            if (value == null || value is DBNull || type == null) return value;
            if (type.IsInstanceOfType(value)) return value;
            Type t = Nullable.GetUnderlyingType(type) ?? type;
            if (value is string s)
            {
                if (s.Length == 0 && t != typeof(string)) return DBNull.Value;
                if (t == typeof(bool)) { if (s == "1") return true; if (s == "0") return false; }
            }
            try { return Convert.ChangeType(value, t, CultureInfo.CurrentCulture); }
            catch (FormatException) { return value; }
            catch (InvalidCastException) { return value; }
        }
    }
}
