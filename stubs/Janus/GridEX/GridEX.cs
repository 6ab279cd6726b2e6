// Stands in for the Janus GridEX grid control (Janus.Windows.GridEX.GridEX), built on a WinForms DataGridView.
// It binds to a DataTable/DataView/list, shows and edits its rows through the columns of RootTable (kept by key),
// keeps the current row and the selection, adds and deletes records, and raises the grid's events at the moments
// their names say. Members and behaviour are written from how this program's screens and base grid use them.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace Janus.Windows.GridEX
{
    [DefaultEvent("SelectionChanged")]
    public partial class GridEX : UserControl, ISupportInitialize
    {
        internal readonly InnerGrid dgv;
        readonly Panel groupByBox;
        readonly TotalsPanel totals;
        readonly BindingSource bs = new BindingSource();
        GridEXTable rootTable;
        object dataSource;
        string dataMember = "";
        GridEXLayout designTimeLayout;
        int updating;
        bool structureDirty, formattingRow;
        bool binding;
        readonly Dictionary<object, Dictionary<GridEXColumn, object>> unbound = new Dictionary<object, Dictionary<GridEXColumn, object>>();
        readonly HashSet<object> checkedItems = new HashSet<object>();
        readonly Dictionary<int, GridEXRow> formattedRows = new Dictionary<int, GridEXRow>();

        // edit tracking
        object editInitialValue;
        object pendingValue; bool hasPendingValue, cancelledValue;
        bool inCellEdit;
        bool inBeginEdit, rebuildAfterBeginEdit, beginEditAgain;
        int editedRowIndex = -1;
        bool rowDirty;
        bool addingRow;
        bool addedRowChanged;
        bool applyingDefaults;
        bool firstChangeRaised;
        int lastRowIndex = -1;

        public GridEX()
        {
            dgv = new InnerGrid(this);
            dgv.Dock = DockStyle.Fill;
            dgv.AutoGenerateColumns = false;
            dgv.VirtualMode = true;
            dgv.AllowUserToResizeRows = false;
            // the new-record row is the grid's own (see BeginNewRecord), not the DataGridView's
            dgv.AllowUserToAddRows = false;
            dgv.RowHeadersWidth = 24;
            dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            dgv.MultiSelect = true;
            dgv.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2;
            dgv.BackgroundColor = SystemColors.Window;
            dgv.BorderStyle = System.Windows.Forms.BorderStyle.None;
            dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing;
            groupByBox = new Panel { Dock = DockStyle.Top, Height = 24, Visible = false, BackColor = SystemColors.ControlDark };
            groupByBox.Paint += GroupByBox_Paint;
            totals = new TotalsPanel(this) { Dock = DockStyle.Bottom, Height = 20, Visible = false };
            Controls.Add(dgv);
            Controls.Add(totals);
            Controls.Add(groupByBox);
            rootTable = new GridEXTable(this);
            Wire();
            bs.ListChanged += Bs_ListChanged;
            dgv.ColumnHeadersHeightChanged += (s, e) => KeepOneRowShown();
            dgv.FontChanged += (s, e) => KeepOneRowShown();
            KeepOneRowShown();
        }

        /// <summary>
        /// Mono's grid, when no whole row fits in it (a grid squeezed by a small form), fails on
        /// going to a row it must scroll to (its scrolling starts before the first row): the inner
        /// grid keeps at least the height of its headers, one row and the horizontal scroll bar,
        /// the part the control's bounds can't show being cut off, as the real control shows it.
        /// </summary>
        void KeepOneRowShown()
        {
            int h = (dgv.ColumnHeadersVisible ? dgv.ColumnHeadersHeight : 0) + dgv.RowTemplate.Height + SystemInformation.HorizontalScrollBarHeight + 2;
            dgv.MinimumSize = new Size(0, h);
        }

        /// <summary>A list that had no items to take fields from when bound (a form's own record list) gets its
        /// columns when its data comes.</summary>
        void Bs_ListChanged(object sender, ListChangedEventArgs e)
        {
            if (binding || dataSource == null || e.ListChangedType != ListChangedType.Reset) return;
            if (rootTable.Columns.Count == 0 || !AnyColumnMatchesData())
            {
                AddColumnsFromData(false);
                RebuildColumns();
            }
        }

        // ================= properties kept or applied =================

        public GridEXTable RootTable
        {
            get { return rootTable; }
            set { rootTable = value ?? new GridEXTable(); rootTable.grid = this; RebuildColumns(); }
        }
        public GridEXTableCollection Tables { get { var t = new GridEXTableCollection(); t.Add(rootTable); return t; } }
        public GridEXFormatStyleCollection FormatStyles { get; } = new GridEXFormatStyleCollection();
        public GridEXDropDownCollection DropDowns { get; } = new GridEXDropDownCollection();
        public GridEXLayoutCollection Layouts { get; } = new GridEXLayoutCollection();
        /// <summary>
        /// Setting CurrentLayout here only stores the object. The layout is not loaded, and neither
        /// CurrentLayoutChanging nor CurrentLayoutChanged is raised. In Janus, setting
        /// CurrentLayout switches the grid to that layout. Only LoadLayout applies a layout string
        /// in this stub.
        /// </summary>
        public GridEXLayout CurrentLayout { get; set; }

        public GridEXLayout DesignTimeLayout
        {
            get { return designTimeLayout; }
            set { designTimeLayout = value; if (value != null && !string.IsNullOrEmpty(value.LayoutString)) LoadLayout(value); }
        }

        InheritableBoolean allowEdit = InheritableBoolean.True, allowAddNew = InheritableBoolean.False, allowDelete = InheritableBoolean.False;
        public InheritableBoolean AllowEdit { get { return allowEdit; } set { allowEdit = value; ApplyEditFlags(); } }
        public InheritableBoolean AllowAddNew { get { return allowAddNew; } set { allowAddNew = value; ApplyEditFlags(); } }
        public InheritableBoolean AllowDelete { get { return allowDelete; } set { allowDelete = value; ApplyEditFlags(); } }
        /// <summary>
        /// The inner DataGridView's AllowUserToOrderColumns is never set, so it keeps its false
        /// default and users can't drag column headers to reorder them, whatever this value is. In
        /// Janus, AllowColumnDrag True lets the user drag columns. Columns still move when the code
        /// changes their position.
        /// </summary>
        public InheritableBoolean AllowColumnDrag { get; set; } = InheritableBoolean.True;
        public InheritableBoolean AllowRemoveColumns { get; set; } = InheritableBoolean.False;
        public bool AllowCardSizing { get; set; }
        public bool AutomaticSort { get; set; } = true;
        public bool AutoEdit { get { return dgv.EditMode == DataGridViewEditMode.EditOnEnter; } set { dgv.EditMode = value ? DataGridViewEditMode.EditOnEnter : DataGridViewEditMode.EditOnKeystrokeOrF2; } }
        public bool AcceptsEscape { get; set; } = true;
        public bool ColumnAutoResize { get { return dgv.AutoSizeColumnsMode == DataGridViewAutoSizeColumnsMode.Fill; } set { dgv.AutoSizeColumnsMode = value ? DataGridViewAutoSizeColumnsMode.Fill : DataGridViewAutoSizeColumnsMode.None; } }
        public ColumnAutoSizeMode ColumnAutoSizeMode { get; set; }
        public InheritableBoolean ColumnHeaders { get { return dgv.ColumnHeadersVisible ? InheritableBoolean.True : InheritableBoolean.False; } set { dgv.ColumnHeadersVisible = value != InheritableBoolean.False; } }
        public InheritableBoolean ColumnSetHeaders { get; set; }
        public InheritableBoolean RowHeaders { get { return dgv.RowHeadersVisible ? InheritableBoolean.True : InheritableBoolean.False; } set { dgv.RowHeadersVisible = value != InheritableBoolean.False; } }
        public InheritableBoolean TableHeaders { get; set; }
        public InheritableBoolean TotalRow { get { return totalRow; } set { totalRow = value; totals.Visible = value == InheritableBoolean.True; totals.Invalidate(); } }
        InheritableBoolean totalRow = InheritableBoolean.False;
        /// <summary>
        /// The card properties are only kept. The stub always draws a table of rows and never
        /// cards, unlike Janus, which lays records out as cards in its card view.
        /// </summary>
        public InheritableBoolean CardHeaders { get; set; }
        public bool CardBorders { get; set; }
        public int CardWidth { get; set; }
        public string CardCaptionPrefix { get; set; }
        public InheritableBoolean ExpandableCards { get; set; }
        public InheritableBoolean ExpandableGroups { get; set; }
        public InheritableBoolean HideColumnsWhenGrouped { get; set; }
        /// <summary>
        /// Hierarchical is only stored. The stub shows the root table's rows alone, without child
        /// rows, and never raises GetChildList. In Janus, a hierarchical grid shows child records
        /// under their parent rows.
        /// </summary>
        public bool Hierarchical { get; set; }
        public bool HighlightCellsOnHeader { get; set; }
        /// <summary>
        /// The stub always paints every other row a fixed light grey and never reads
        /// AlternatingRowFormatStyle, while Janus colours alternating rows with
        /// AlternatingRowFormatStyle.
        /// </summary>
        public bool AlternatingColors { get { return alternating; } set { alternating = value; dgv.AlternatingRowsDefaultCellStyle.BackColor = value ? Color.FromArgb(242, 242, 242) : Color.Empty; } }
        bool alternating;
        public bool GroupByBoxVisible { get { return groupByBox.Visible; } set { groupByBox.Visible = value; } }
        public string GroupByBoxInfoText { get; set; }
        public GroupMode GroupMode { get; set; }
        public GroupTotals GroupTotals { get { return rootTable.GroupTotals; } set { rootTable.GroupTotals = value; } }
        public GroupRowVisualStyle GroupRowVisualStyle { get; set; }
        /// <summary>
        /// RecordNavigator is only stored. No record navigator bar is drawn, unlike Janus, which
        /// shows one when this is on.
        /// </summary>
        public InheritableBoolean RecordNavigator { get; set; }
        public bool DynamicFiltering { get; set; }
        /// <summary>
        /// The setter only raises FilterModeChanged when the value changes. No filter row is shown
        /// in any mode, so the user can't type filter values in the grid, unlike Janus's automatic
        /// filter mode. Rows are hidden only through the root table's FilterCondition, in
        /// ApplyRowFilter.
        /// </summary>
        public FilterMode FilterMode { get { return filterMode; } set { if (filterMode != value) { filterMode = value; OnFilterModeChanged(EventArgs.Empty); } } }
        FilterMode filterMode;
        public FocusStyle FocusStyle { get; set; }
        public EnterKeyBehavior EnterKeyBehavior { get; set; } = EnterKeyBehavior.NextCell;
        /// <summary>
        /// FocusStyle and TabKeyBehavior are only stored. Tab always moves between cells through
        /// the DataGridView's own handling, unlike Janus, where TabKeyBehavior can make Tab leave
        /// the grid for the next control.
        /// </summary>
        public TabKeyBehavior TabKeyBehavior { get; set; }
        public UpdateMode UpdateMode { get; set; } = UpdateMode.RowUpdate;
        public ControlStyle EditorsControlStyle { get; } = new ControlStyle();
        public ControlStyle ControlStyle { get { return EditorsControlStyle; } }
        public GridEXVisualStyleAreas VisualStyleAreas { get; } = new GridEXVisualStyleAreas();
        /// <summary>
        /// VisualStyle is only stored and never changes how the stub paints. In Janus it switches
        /// the grid's whole look.
        /// </summary>
        public VisualStyle VisualStyle { get; set; } = VisualStyle.Office2003;
        public Color FlatBorderColor { get; set; }
        public Color GridLineColor { get { return dgv.GridColor; } set { dgv.GridColor = value; } }
        public GridLines GridLines
        {
            get { return gridLines; }
            set
            {
                gridLines = value;
                dgv.CellBorderStyle = value == GridLines.None ? DataGridViewCellBorderStyle.None : value == GridLines.Horizontal ? DataGridViewCellBorderStyle.SingleHorizontal : value == GridLines.Vertical ? DataGridViewCellBorderStyle.SingleVertical : DataGridViewCellBorderStyle.Single;
            }
        }
        GridLines gridLines = GridLines.Both;
        public new BorderStyle BorderStyle
        {
            get { return borderStyle; }
            set { borderStyle = value; base.BorderStyle = value == BorderStyle.None ? System.Windows.Forms.BorderStyle.None : value == BorderStyle.Flat || value == BorderStyle.FixedSingle ? System.Windows.Forms.BorderStyle.FixedSingle : System.Windows.Forms.BorderStyle.Fixed3D; }
        }
        BorderStyle borderStyle = BorderStyle.Default;
        public ScrollBars ScrollBars
        {
            get { return scrollBars; }
            set { scrollBars = value; dgv.ScrollBars = value == ScrollBars.None ? System.Windows.Forms.ScrollBars.None : value == ScrollBars.Vertical ? System.Windows.Forms.ScrollBars.Vertical : System.Windows.Forms.ScrollBars.Both; }
        }
        ScrollBars scrollBars = ScrollBars.Automatic;
        public SelectionMode SelectionMode { get { return selectionMode; } set { selectionMode = value; dgv.MultiSelect = value != SelectionMode.SingleSelection; } }
        SelectionMode selectionMode = SelectionMode.MultipleSelection;
        public CellSelectionMode CellSelectionMode { get { return cellSelectionMode; } set { cellSelectionMode = value; dgv.SelectionMode = value == CellSelectionMode.SingleCell ? DataGridViewSelectionMode.CellSelect : DataGridViewSelectionMode.FullRowSelect; } }
        CellSelectionMode cellSelectionMode = CellSelectionMode.EntireRow;
        /// <summary>
        /// View is only stored. The grid is always shown as a table, unlike Janus, whose card view
        /// shows each record as a card.
        /// </summary>
        public View View { get; set; } = View.TableView;
        public ImageList ImageList { get; set; }
        public ImageList ExternalImageList { get { return ImageList; } set { ImageList = value; } }
        public ImageSource ImageSource { get; set; }
        public int FrozenColumns { get { return frozen; } set { frozen = value; ApplyFrozen(); } }
        int frozen;
        /// <summary>
        /// The options from here to AutoSizeRows are kept and never read by the stub's painting,
        /// editing or navigation, so setting them changes nothing on screen. In Janus, each of them
        /// changes how the grid looks or behaves.
        /// </summary>
        public bool DelayEditionOnClick { get; set; }
        public int ErrorImageIndex { get; set; } = -1;
        public bool SaveSettings { get; set; }
        public string SettingsKey { get; set; }
        public bool BuiltInTextsData { get; set; }
        public bool ThemedAreas { get; set; }
        public bool UseCompatibleTextRendering { get; set; }
        public int RowHeaderWidth { get { return dgv.RowHeadersWidth; } set { if (value > 3) dgv.RowHeadersWidth = value; } }
        public int DefaultRowHeight { get; set; }
        public bool UseGroupRowSelector { get; set; }
        public bool HideSelection { get; set; }
        public bool RepeatHeaders { get; set; }
        public bool FocusCellDisplayMode { get; set; }
        public bool ShowErrors { get; set; }
        public bool AutoSizeRows { get; set; }

        /// <summary>
        /// Cells get only RowFormatStyle, the root table's RowFormatStyle, matching format
        /// conditions, and each row's and cell's own style (see Dgv_CellFormatting). Headers, the
        /// selection, the focused cell, group rows and the other areas named here keep the
        /// DataGridView's default look. Janus paints each of those areas with its own format style.
        /// </summary>
        public GridEXFormatStyle HeaderFormatStyle { get; } = new GridEXFormatStyle();
        public GridEXFormatStyle RowFormatStyle { get; } = new GridEXFormatStyle();
        public GridEXFormatStyle AlternatingRowFormatStyle { get; } = new GridEXFormatStyle();
        public GridEXFormatStyle SelectedFormatStyle { get; } = new GridEXFormatStyle();
        public GridEXFormatStyle SelectedInactiveFormatStyle { get; } = new GridEXFormatStyle();
        public GridEXFormatStyle SelectionFormatStyle { get { return SelectedFormatStyle; } }
        public GridEXFormatStyle FocusCellFormatStyle { get; } = new GridEXFormatStyle();
        public GridEXFormatStyle RowHeaderFormatStyle { get; } = new GridEXFormatStyle();
        public GridEXFormatStyle TotalRowFormatStyle { get; } = new GridEXFormatStyle();
        public GridEXFormatStyle FilterRowFormatStyle { get; } = new GridEXFormatStyle();
        public GridEXFormatStyle GroupRowFormatStyle { get; } = new GridEXFormatStyle();
        public GridEXFormatStyle GroupByBoxFormatStyle { get; } = new GridEXFormatStyle();
        public GridEXFormatStyle EditorsFormatStyle { get; } = new GridEXFormatStyle();
        public GridEXFormatStyle PreviewRowFormatStyle { get; } = new GridEXFormatStyle();
        public GridEXFormatStyle CardCaptionFormatStyle { get; } = new GridEXFormatStyle();

        public new bool Focused { get { return ContainsFocus; } }

        // ================= data binding =================

        object realSource;
        public object DataSource
        {
            get { return dataSource ?? realSource; }
            set { SetDataBinding(value, dataMember); }
        }
        public string DataMember
        {
            get { return dataMember; }
            set { dataMember = value ?? ""; if (dataSource != null) SetDataBinding(dataSource, dataMember); }
        }

        /// <summary>Binds the grid to a list; columns come from the layout and code, or from the data when none match.</summary>
        public void SetDataBinding(object dataSource, string dataMember)
        {
            EndPendingEdit(false);
            this.dataSource = dataSource;
            realSource = null;
            this.dataMember = dataMember ?? "";
            unbound.Clear();
            checkedItems.Clear();
            appliedSort = null;
            binding = true;
            try
            {
                bs.RaiseListChangedEvents = true;
                dgv.DataSource = null;
                // only lists are bound; any other object (a designer may set the form itself) shows no rows
                if (dataSource == null || !(dataSource is IList || dataSource is IListSource)) { bs.DataSource = null; this.dataSource = null; realSource = dataSource; }
                else
                {
                    bs.DataMember = "";
                    // Mono's BindingSource puts its own (empty) filter on a DataView it binds (a table's default one too); the view keeps its own, as in .NET
                    var view = dataSource as System.Data.DataView ?? (dataSource as System.Data.DataTable)?.DefaultView; string viewFilter = view?.RowFilter;
                    bs.DataSource = ItemList.Wrap(dataSource);
                    if (!string.IsNullOrEmpty(this.dataMember)) { try { bs.DataMember = this.dataMember; } catch (ArgumentException) { } }
                    if (view != null && view.RowFilter != viewFilter) view.RowFilter = viewFilter;
                    if (!AnyColumnMatchesData()) AddColumnsFromData(false);
                    else UpdateColumnTypesFromData();
                }
                RebuildColumns();
                if (dataSource != null) dgv.DataSource = bs;
                ApplySort();
                ApplyRowFilter();
            }
            finally { binding = false; }
            lastRowIndex = dgv.CurrentCell == null ? -1 : dgv.CurrentCell.RowIndex;
            totals.Invalidate();
        }

        /// <summary>Rebuilds the root table's columns from the bound data's fields.</summary>
        public void RetrieveStructure() { RetrieveStructure(false); }
        public void RetrieveStructure(bool keepLayout)
        {
            if (!keepLayout) rootTable.Columns.Clear();
            AddColumnsFromData(keepLayout);
            RebuildColumns();
        }

        public void Refetch()
        {
            EndPendingEdit(true);
            bs.ResetBindings(false);
            dgv.Invalidate();
            totals.Invalidate();
        }
        public override void Refresh() { dgv.Invalidate(); totals.Invalidate(); base.Refresh(); }
        public void ReBind() { SetDataBinding(dataSource, dataMember); }
        public CurrencyManager DataManager { get { return bs.CurrencyManager; } }

        bool AnyColumnMatchesData()
        {
            PropertyDescriptorCollection props = bs.GetItemProperties(null);
            if (props == null) return false;
            foreach (GridEXColumn c in rootTable.Columns)
                if (!string.IsNullOrEmpty(c.DataMember) && props.Find(c.DataMember, true) != null) return true;
            return false;
        }
        void AddColumnsFromData(bool onlyMissing)
        {
            PropertyDescriptorCollection props = bs.GetItemProperties(null);
            if (props == null) return;
            updating++;
            try
            {
                foreach (PropertyDescriptor p in props)
                {
                    if (typeof(IList).IsAssignableFrom(p.PropertyType) && p.PropertyType != typeof(byte[])) continue;
                    if (rootTable.Columns.Contains(p.Name)) continue;
                    var col = new GridEXColumn(p.Name) { DataMember = p.Name, Caption = p.DisplayName, DataType = p.PropertyType };
                    Type t = Nullable.GetUnderlyingType(p.PropertyType) ?? p.PropertyType;
                    if (t == typeof(bool)) { col.ColumnType = ColumnType.CheckBox; col.EditType = EditType.CheckBox; }
                    else if (t == typeof(DateTime)) col.EditType = EditType.CalendarCombo;
                    else if (t == typeof(byte[])) { col.ColumnType = ColumnType.Image; col.EditType = EditType.NoEdit; }
                    rootTable.Columns.Add(col);
                }
            }
            finally { updating--; }
        }
        void UpdateColumnTypesFromData()
        {
            PropertyDescriptorCollection props = bs.GetItemProperties(null);
            if (props == null) return;
            foreach (GridEXColumn c in rootTable.Columns)
            {
                if (string.IsNullOrEmpty(c.DataMember)) continue;
                var p = props.Find(c.DataMember, true);
                if (p != null && c.DataType == null) c.DataType = p.PropertyType;
            }
        }

        // ================= column model -> DataGridView columns =================

        internal void OnModelColumnChanged(GridEXTable t, GridEXColumn c, bool structural)
        {
            if (t != rootTable) return;
            if (updating > 0 || initializing) { structureDirty = true; return; }
            if ((structural || c == null || c.dgvColumn == null) && inBeginEdit) { rebuildAfterBeginEdit = true; return; }
            // a column changed while a row is formatted (FormattingRow, inside the grid's painting) is not rebuilt under it
            if ((structural || c == null || c.dgvColumn == null) && formattingRow) { structureDirty = true; return; }
            if (structural || c == null || c.dgvColumn == null) RebuildColumns();
            else ApplyColumnProperties(c);
            totals.Invalidate();
        }
        internal void OnModelSortChanged(GridEXTable t) { if (t == rootTable && updating == 0 && !initializing) ApplySort(); OnSortKeysChanged(EventArgs.Empty); }

        internal void RebuildColumns()
        {
            if (updating > 0 || initializing) { structureDirty = true; return; }
            structureDirty = false;
            updating++;
            try
            {
                if (dgv.IsCurrentCellInEditMode) dgv.EndEdit();
                PropertyDescriptorCollection props = dataSource == null ? null : bs.GetItemProperties(null);
                var cur = dgv.CurrentCell;
                int curRow = cur == null ? -1 : cur.RowIndex;
                string curKey = cur == null ? null : (dgv.Columns[cur.ColumnIndex].Tag as GridEXColumn)?.Key;
                dgv.Columns.Clear();
                foreach (GridEXColumn c in rootTable.Columns.Ordered)
                {
                    DataGridViewColumn dc = CreateDgvColumn(c, props);
                    c.dgvColumn = dc;
                    dc.Tag = c;
                    dgv.Columns.Add(dc);
                    ApplyColumnProperties(c);
                }
                ApplyFrozen();
                ApplyEditFlags();
                if (curRow >= 0 && curRow < dgv.Rows.Count && curKey != null)
                {
                    var c = rootTable.Columns[curKey];
                    if (c != null && c.dgvColumn != null && c.dgvColumn.Visible) { try { dgv.CurrentCell = dgv.Rows[curRow].Cells[c.dgvColumn.Index]; } catch (InvalidOperationException) { } }
                }
            }
            finally { updating--; }
        }

        DataGridViewColumn CreateDgvColumn(GridEXColumn c, PropertyDescriptorCollection props)
        {
            DataGridViewColumn dc;
            bool bound = props != null && !string.IsNullOrEmpty(c.DataMember) && props.Find(c.DataMember, true) != null;
            if (c.ActAsSelector) { dc = new DataGridViewCheckBoxColumn(); bound = false; }
            else if (c.ColumnType == ColumnType.CheckBox || c.EditType == EditType.CheckBox) dc = new DataGridViewCheckBoxColumn { ThreeState = c.CheckBoxTriState, FalseValue = c.CheckBoxFalseValue, TrueValue = c.CheckBoxTrueValue };
            else if (c.ColumnType == ColumnType.Image) dc = new DataGridViewImageColumn();
            else if (c.ColumnType == ColumnType.Button || c.ButtonStyle == ButtonStyle.ButtonCell) dc = new DataGridViewButtonColumn { Text = c.ButtonText, UseColumnTextForButtonValue = c.ButtonText != null && !bound };
            else if ((c.EditType == EditType.Combo || c.EditType == EditType.DropDownList || c.EditType == EditType.MultiColumnCombo
                     || c.EditType == EditType.MultiColumnDropDown || c.EditType == EditType.ValueList) && (c.HasValueList || c.DropDown != null))
            {
                // The drop-down shows one text per value, taken from the column's value list or
                // from its DropDown's items. Multi-column edit types get this same single-column
                // combo, unlike Janus, which drops down a list with several columns.
                var cc = new DataGridViewComboBoxColumn { DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing, FlatStyle = FlatStyle.Flat };
                var items = new List<GridEXValueListItem>();
                if (c.DropDown != null) items.AddRange(c.DropDown.GetValueListItems());
                else foreach (GridEXValueListItem i in c.ValueList) items.Add(i);
                cc.DataSource = items; cc.ValueMember = "Value"; cc.DisplayMember = "Text";
                dc = cc;
            }
            else dc = new DataGridViewTextBoxColumn();
            if (bound) dc.DataPropertyName = props.Find(c.DataMember, true).Name;
            dc.Name = c.Key;
            dc.SortMode = DataGridViewColumnSortMode.Programmatic;
            return dc;
        }

        void ApplyColumnProperties(GridEXColumn c)
        {
            var dc = c.dgvColumn;
            if (dc == null || dc.DataGridView == null) return;
            updating++;
            try
            {
                dc.HeaderText = c.Caption;
                bool vis = c.Visible;
                if (dc.Visible != vis) { if (!vis && dgv.CurrentCell != null && dgv.CurrentCell.ColumnIndex == dc.Index) MoveCurrentOffColumn(dc); dc.Visible = vis; }
                if (c.Width > 0 && dc.Width != c.Width) dc.Width = c.Width;
                dc.ReadOnly = c.ActAsSelector ? false : !IsColumnEditable(c);
                dc.Resizable = c.AllowSize ? DataGridViewTriState.True : DataGridViewTriState.False;
                var st = dc.DefaultCellStyle;
                st.Format = c.FormatString ?? "";
                st.NullValue = c.NullText ?? "";
                st.Alignment = ToAlignment(c.TextAlignment != TextAlignment.Empty ? c.TextAlignment : c.CellStyle.TextAlignment, c);
                if (!c.CellStyle.BackColor.IsEmpty) st.BackColor = c.CellStyle.BackColor;
                if (!c.CellStyle.ForeColor.IsEmpty) st.ForeColor = c.CellStyle.ForeColor;
                if (c.HeaderAlignment != TextAlignment.Empty) dc.HeaderCell.Style.Alignment = ToAlignment(c.HeaderAlignment, null);
                dc.ToolTipText = c.HeaderToolTip ?? "";
                if (dc is DataGridViewTextBoxColumn tc && c.MaxLength > 0) tc.MaxInputLength = c.MaxLength;
                int pos = rootTable.Columns.PositionOf(c);
                if (pos >= 0 && pos < dgv.Columns.Count && dc.DisplayIndex != pos) dc.DisplayIndex = pos;
            }
            finally { updating--; }
        }

        void MoveCurrentOffColumn(DataGridViewColumn dc)
        {
            foreach (DataGridViewColumn o in dgv.Columns)
                if (o != dc && o.Visible) { try { dgv.CurrentCell = dgv.Rows[dgv.CurrentCell.RowIndex].Cells[o.Index]; } catch (InvalidOperationException) { } return; }
        }

        static DataGridViewContentAlignment ToAlignment(TextAlignment a, GridEXColumn c)
        {
            switch (a)
            {
                case TextAlignment.Far: return DataGridViewContentAlignment.MiddleRight;
                case TextAlignment.Center: return DataGridViewContentAlignment.MiddleCenter;
                case TextAlignment.Near: return DataGridViewContentAlignment.MiddleLeft;
            }
            if (c != null && c.DataType != null && DataHelper.IsNumeric(DefaultOf(c.DataType))) return DataGridViewContentAlignment.MiddleRight;
            return DataGridViewContentAlignment.MiddleLeft;
        }
        static object DefaultOf(Type t) { t = Nullable.GetUnderlyingType(t) ?? t; return t.IsValueType ? Activator.CreateInstance(t) : null; }

        bool IsColumnEditable(GridEXColumn c)
        {
            if (allowEdit == InheritableBoolean.False) return false;
            if (rootTable.AllowEdit == InheritableBoolean.False) return false;
            if (!c.Selectable) return false;
            if (c.EditType == EditType.NoEdit) return false;
            return true;
        }

        void ApplyEditFlags()
        {
            canAddNew = allowAddNew == InheritableBoolean.True && rootTable.AllowAddNew != InheritableBoolean.False && bs.AllowNew;
            dgv.AllowUserToDeleteRows = allowDelete == InheritableBoolean.True && rootTable.AllowDelete != InheritableBoolean.False;
            foreach (GridEXColumn c in rootTable.Columns)
                if (c.dgvColumn != null && c.dgvColumn.DataGridView != null) c.dgvColumn.ReadOnly = c.ActAsSelector ? false : !IsColumnEditable(c);
        }

        void ApplyFrozen()
        {
            int n = 0;
            foreach (DataGridViewColumn dc in dgv.Columns) dc.Frozen = false;
            if (frozen <= 0) return;
            var ordered = new List<DataGridViewColumn>();
            foreach (DataGridViewColumn dc in dgv.Columns) ordered.Add(dc);
            ordered.Sort((a, b) => a.DisplayIndex.CompareTo(b.DisplayIndex));
            foreach (var dc in ordered) { if (n >= frozen) break; dc.Frozen = true; n++; }
        }

        // ================= sort and filter =================

        string appliedSort;
        void ApplySort()
        {
            if (dataSource == null || !bs.SupportsSorting) return;
            var parts = new List<string>();
            // Group columns only become the first sort keys, so the grouped rows end up next to
            // each other. The stub shows no group header rows and no group totals, unlike Janus,
            // which puts rows under collapsible group rows.
            foreach (GridEXGroup g in rootTable.Groups) AddSortPart(parts, g.Column, g.SortOrder);
            foreach (GridEXSortKey k in rootTable.SortKeys) AddSortPart(parts, k.Column, k.SortOrder);
            string sort = string.Join(", ", parts.ToArray());
            // the data's own sort stays until the grid sorts; keys removed later remove the grid's sort
            if (sort.Length == 0 && string.IsNullOrEmpty(appliedSort)) return;
            try
            {
                // a DataView takes bracketed names; Mono's BindingSource doesn't
                if (bs.List is DataView dv) { if (dv.Sort != sort) dv.Sort = sort; }
                else if (sort.Length == 0) bs.RemoveSort();
                else if (bs.Sort != sort.Replace("[", "").Replace("]", "")) bs.Sort = sort.Replace("[", "").Replace("]", "");
                appliedSort = sort;
            }
            catch (ArgumentException) { } catch (IndexOutOfRangeException) { } catch (NotSupportedException) { }
            foreach (DataGridViewColumn dc in dgv.Columns) dc.HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None;
            foreach (GridEXSortKey k in rootTable.SortKeys)
                if (k.Column != null && k.Column.dgvColumn != null && k.Column.dgvColumn.DataGridView != null)
                    k.Column.dgvColumn.HeaderCell.SortGlyphDirection = k.SortOrder == SortOrder.Descending ? System.Windows.Forms.SortOrder.Descending : System.Windows.Forms.SortOrder.Ascending;
        }
        static void AddSortPart(List<string> parts, GridEXColumn c, SortOrder o)
        {
            if (c == null || string.IsNullOrEmpty(c.DataMember)) return;
            parts.Add("[" + c.DataMember + "]" + (o == SortOrder.Descending ? " DESC" : " ASC"));
        }

        /// <summary>Hides the rows that do not meet the root table's filter condition.</summary>
        internal void ApplyRowFilter()
        {
            if (dataSource == null) return;
            var cond = rootTable.FilterCondition;
            var cm = bs.CurrencyManager;
            if (dgv.Rows.Count == 0) return;
            if (cond == null) { foreach (DataGridViewRow r in dgv.Rows) if (!r.Visible) { SafeSetRowVisible(r, true); } return; }
            cm.SuspendBinding();
            try
            {
                for (int i = 0; i < bs.Count; i++)
                {
                    var row = new GridEXRow(this, bs[i], i, RowType.Record);
                    if (i < dgv.Rows.Count) SafeSetRowVisible(dgv.Rows[i], cond.Evaluate(row));
                }
            }
            finally { cm.ResumeBinding(); }
        }
        void SafeSetRowVisible(DataGridViewRow r, bool v)
        {
            if (r.IsNewRow || r.Visible == v) return;
            try { r.Visible = v; } catch (InvalidOperationException) { }
        }

        public GridEXFilterCondition GetFilterCondition() { return rootTable.FilterCondition; }
        public void RemoveFilters() { rootTable.FilterCondition = null; ApplyRowFilter(); }

        // ================= rows, values and positions =================

        /// <summary>Number of rows shown (records, and the new-record row while it's being added).</summary>
        public int RowCount { get { return dataSource == null ? 0 : bs.Count; } }
        public int RecordCount { get { return dataSource == null ? 0 : CountRecords(); } }
        int CountRecords()
        {
            int n = 0;
            for (int i = 0; i < bs.Count; i++) if (!IsNewItem(bs[i])) n++;
            return n;
        }
        bool IsNewItem(object item)
        {
            return item is DataRowView drv && drv.IsNew;
        }

        /// <summary>Position of the current row in the bound list; -1 on the new-record row (also while a record
        /// is being added there, until it's committed) and when there is no current row.</summary>
        public int Row
        {
            get
            {
                int i = CurrentIndex;
                return IsNewRecordIndex(i) ? -1 : i;
            }
            set { MoveTo(value); }
        }
        /// <summary>Index of the current row among the DataGridView's rows (the new-record row included).</summary>
        int CurrentIndex
        {
            get
            {
                if (dgv.CurrentCell == null) return dataSource == null || bs.Count == 0 ? -1 : bs.Position;
                return dgv.CurrentCell.RowIndex;
            }
        }
        bool IsNewRecordIndex(int i)
        {
            if (i < 0) return false;
            if (addingRow && i == editedRowIndex) return true;
            return i < bs.Count && IsNewItem(bs[i]);
        }
        /// <summary>
        /// The new-record row: a record added to the list (AddNew) when the grid goes to it, shown after the others.
        /// It stays the new-record row (Row -1) until it's left or updated: then it's added (AddingRecord,
        /// RecordAdded) if anything was set in it, else dropped. Returns its index; -1 when records can't be added.
        /// </summary>
        int BeginNewRecord()
        {
            if (addingRow && editedRowIndex >= 0 && editedRowIndex < bs.Count) return editedRowIndex;
            if (!canAddNew || dataSource == null) return -1;
            if (!EndPendingEdit(true)) return -1;
            object item = bs.AddNew();
            int i = bs.IndexOf(item);
            if (i < 0) return -1;
            addingRow = true; addedRowChanged = false; firstChangeRaised = false;
            editedRowIndex = i;
            var row = GetRow(i);
            foreach (GridEXColumn c in rootTable.Columns)
                if (c.DefaultValue != null && !string.IsNullOrEmpty(c.DataMember)) { updating++; applyingDefaults = true; try { SetItemValue(row, c, c.DefaultValue); } finally { updating--; applyingDefaults = false; } }
            return i;
        }
        bool canAddNew;
        public int Col
        {
            get { return dgv.CurrentCell == null ? -1 : ColumnOfDgv(dgv.CurrentCell.ColumnIndex)?.Index ?? -1; }
            // a hidden column gives the current cell to the next visible one after it (007's analyses' calendar)
            set { int i = value; while (i >= 0 && i < rootTable.Columns.Count && !rootTable.Columns[i].Visible) i++; var c = i >= 0 && i < rootTable.Columns.Count ? rootTable.Columns[i] : null; if (c != null) CurrentColumn = c; }
        }
        public GridEXColumn CurrentColumn
        {
            get { return dgv.CurrentCell == null ? null : ColumnOfDgv(dgv.CurrentCell.ColumnIndex); }
            set
            {
                if (value == null || value.dgvColumn == null || value.dgvColumn.DataGridView != dgv || !value.dgvColumn.Visible) return;
                int r = dgv.CurrentCell == null ? (dgv.Rows.Count > 0 ? 0 : -1) : dgv.CurrentCell.RowIndex;
                if (r < 0) return;
                try { dgv.CurrentCell = dgv.Rows[r].Cells[value.dgvColumn.Index]; } catch (InvalidOperationException) { }
            }
        }
        public GridEXRow CurrentRow { get { return GetRow(); } }
        public GridEXRow CurrentRecord { get { return GetRow(); } }
        internal GridEXColumn ColumnOfDgv(int index) { return index < 0 || index >= dgv.Columns.Count ? null : dgv.Columns[index].Tag as GridEXColumn; }

        /// <summary>Makes a row current; position -1 is the new-record row.</summary>
        public bool MoveTo(int position)
        {
            if (position == -1) position = BeginNewRecord();
            if (position < 0 || position >= dgv.Rows.Count) return false;
            int col = dgv.CurrentCell != null ? dgv.CurrentCell.ColumnIndex : FirstVisibleColumn();
            if (col < 0) { bs.Position = Math.Min(position, bs.Count - 1); return true; }
            try { dgv.CurrentCell = dgv.Rows[position].Cells[col]; } catch (InvalidOperationException) { return false; }
            return dgv.CurrentCell != null && dgv.CurrentCell.RowIndex == position;
        }
        public bool MoveTo(GridEXRow row) { return row != null && MoveTo(row.Position); }
        public bool MoveFirst() { return MoveTo(0); }
        public bool MoveLast() { return MoveTo(RecordCount - 1); }
        public bool MoveNext() { int i = CurrentIndex + 1; return i > 0 && MoveTo(i); }
        public bool MovePrevious() { int i = CurrentIndex - 1; return i >= 0 && MoveTo(i); }
        public void MoveToNewRecord()
        {
            int col = FirstEditableColumn();
            if (col < 0) return;
            int i = BeginNewRecord();
            if (i < 0 || i >= dgv.Rows.Count) return;
            dgv.CurrentCell = dgv.Rows[i].Cells[col];
            dgv.BeginEdit(true);
        }
        int FirstVisibleColumn()
        {
            DataGridViewColumn first = null;
            foreach (DataGridViewColumn c in dgv.Columns) if (c.Visible && (first == null || c.DisplayIndex < first.DisplayIndex)) first = c;
            return first == null ? -1 : first.Index;
        }
        int LastVisibleColumn()
        {
            DataGridViewColumn last = null;
            foreach (DataGridViewColumn c in dgv.Columns) if (c.Visible && (last == null || c.DisplayIndex > last.DisplayIndex)) last = c;
            return last == null ? -1 : last.Index;
        }
        int FirstEditableColumn()
        {
            DataGridViewColumn first = null;
            foreach (DataGridViewColumn c in dgv.Columns) if (c.Visible && !c.ReadOnly && (first == null || c.DisplayIndex < first.DisplayIndex)) first = c;
            return first == null ? FirstVisibleColumn() : first.Index;
        }

        /// <summary>The current row; on an empty grid the new-record row (null when records can't be added).</summary>
        public GridEXRow GetRow()
        {
            int r = CurrentIndex;
            if (r < 0) return GetRow(-1);
            return GetRow(r);
        }
        /// <summary>The row at a position; -1 is the new-record row.</summary>
        public GridEXRow GetRow(int position)
        {
            if (dataSource == null) return null;
            if (position == -1)
            {
                // the record being added, else the empty new-record row (a value set in it starts the record)
                if (addingRow && editedRowIndex >= 0 && editedRowIndex < bs.Count) position = editedRowIndex;
                else return canAddNew ? new GridEXRow(this, null, -1, RowType.NewRecord) : null;
            }
            if (position < 0) return null;
            if (position >= bs.Count) return null;
            object item = bs[position];
            return new GridEXRow(this, item, position, IsNewItem(item) ? RowType.NewRecord : RowType.Record);
        }
        public GridEXRow GetRow(DataRow dataRow)
        {
            for (int i = 0; i < bs.Count; i++) if (bs[i] is DataRowView v && v.Row == dataRow) return GetRow(i);
            return null;
        }
        public GridEXRow[] GetRows()
        {
            var l = new List<GridEXRow>();
            for (int i = 0; i < bs.Count; i++) if (i >= dgv.Rows.Count || dgv.Rows[i].Visible) l.Add(GetRow(i));
            return l.ToArray();
        }
        public GridEXRow[] GetDataRows() { return GetRows(); }
        public int GetRowCount() { return RowCount; }
        public GridEXRow GetRow(DataRowView dataRowView) { return dataRowView == null ? null : GetRow(dataRowView.Row); }
        public GridEXRow GetRowByPosition(int position) { return GetRow(position); }

        /// <summary>Value of a column in the current row.</summary>
        public object GetValue(GridEXColumn column)
        {
            var r = GetRow();
            if (r == null || column == null) return null;
            if (IsEditingCellOf(column)) return ParseEditorValue(column);
            return GetItemValue(r.item, column);
        }
        public object GetValue(string columnKey) { return GetValue(rootTable.Columns[columnKey]); }
        public object GetValue(int columnIndex) { return GetValue(rootTable.Columns[columnIndex]); }

        /// <summary>Sets a column's value in the current row (the row enters edit until it's updated).</summary>
        public void SetValue(GridEXColumn column, object value)
        {
            if (column == null) return;
            var r = GetRow();
            if (r == null) return;
            if (IsEditingCellOf(column)) dgv.CancelEdit();
            SetItemValue(r, column, value);
        }
        public void SetValue(string columnKey, object value) { SetValue(rootTable.Columns[columnKey], value); }
        public void SetValue(int columnIndex, object value) { SetValue(rootTable.Columns[columnIndex], value); }

        bool IsEditingCellOf(GridEXColumn c)
        {
            return dgv.IsCurrentCellInEditMode && dgv.CurrentCell != null && c.dgvColumn != null && dgv.CurrentCell.ColumnIndex == c.dgvColumn.Index && dgv.CurrentCell.OwningColumn == c.dgvColumn;
        }
        object ParseEditorValue(GridEXColumn c)
        {
            object v = dgv.CurrentCell.EditedFormattedValue;
            if (dgv.CurrentCell is DataGridViewComboBoxCell || dgv.CurrentCell is DataGridViewCheckBoxCell)
            {
                try { return dgv.CurrentCell.ParseFormattedValue(v, dgv.CurrentCell.InheritedStyle, null, null); } catch (FormatException) { return v; }
            }
            return DataHelper.ConvertTo(v, c.DataType ?? typeof(string));
        }

        internal object GetItemValue(object item, GridEXColumn col)
        {
            if (col.ActAsSelector) return item != null && IsItemChecked(item);
            if (item == null) return null;
            if (!string.IsNullOrEmpty(col.DataMember))
            {
                var pd = bs.GetItemProperties(null)?.Find(col.DataMember, true);
                if (pd != null) return pd.GetValue(item);
            }
            Dictionary<GridEXColumn, object> d;
            object v;
            if (unbound.TryGetValue(KeyOf(item), out d) && d.TryGetValue(col, out v)) return v;
            return col.DefaultValue;
        }
        internal void SetItemValue(GridEXRow row, GridEXColumn col, object value)
        {
            object item = row.item;
            if (col.ActAsSelector) { SetItemChecked(item, value is bool b && b, true); return; }
            if (item == null)
            {
                if (row.RowType != RowType.NewRecord) return;
                int i = BeginNewRecord();
                if (i < 0) return;
                row = GetRow(i);
                item = row.item;
            }
            if (!string.IsNullOrEmpty(col.DataMember))
            {
                var pd = bs.GetItemProperties(null)?.Find(col.DataMember, true);
                if (pd != null)
                {
                    object v = value;
                    if (v == null && item is DataRowView) v = DBNull.Value;
                    if (item is DataRowView drv && v is string s && s.Length == 0 && pd.PropertyType != typeof(string)) v = DBNull.Value;
                    pd.SetValue(item, v == null ? null : DataHelper.ConvertTo(v, pd.PropertyType == typeof(object) ? null : pd.PropertyType));
                    if (row.position == editedRowIndex || row.position == CurrentIndex) MarkRowDirty(row.position);
                    InvalidateRowOf(row.position);
                    return;
                }
            }
            Dictionary<GridEXColumn, object> d;
            object k = KeyOf(item);
            if (!unbound.TryGetValue(k, out d)) { d = new Dictionary<GridEXColumn, object>(); unbound[k] = d; }
            d[col] = value;
            InvalidateRowOf(row.position);
        }
        static object KeyOf(object item) { return item is DataRowView drv ? (object)drv.Row : item; }
        void InvalidateRowOf(int position) { if (position >= 0 && position < dgv.Rows.Count) dgv.InvalidateRow(position); totals.Invalidate(); }

        internal string FormatCellText(GridEXColumn column, object value)
        {
            if (value == null || value is DBNull) return column.NullText ?? "";
            if (column.HasValueList)
            {
                var i = column.ValueList.GetItemByValue(value);
                if (i != null) return i.Text;
            }
            if (column.DropDown != null)
            {
                string t = column.DropDown.GetDisplayText(value);
                if (t != null) return t;
            }
            if (!string.IsNullOrEmpty(column.FormatString) && value is IFormattable f) return f.ToString(column.FormatString, CultureInfo.CurrentCulture);
            return Convert.ToString(value, CultureInfo.CurrentCulture);
        }

        /// <summary>Commits the current row's edits to its data.</summary>
        public bool UpdateData()
        {
            return EndPendingEdit(true);
        }
        /// <summary>Whether the current row has edits not yet committed to its data (a cell being edited, a row changed or being added).</summary>
        public bool DataChanged { get { return dgv.IsCurrentCellInEditMode || rowDirty || addingRow; } }
        /// <summary>Commits the current row's edits to its data, as UpdateData (the control's repaint is Refresh).</summary>
        public new bool Update() { return UpdateData(); }
        internal void CommitRowEdit(GridEXRow row)
        {
            if (row.position == CurrentIndex) { EndPendingEdit(true); return; }
            (row.item as IEditableObject)?.EndEdit();
        }
        /// <summary>Ends the cell edit and the row edit; returns false when an event handler cancelled.</summary>
        bool EndPendingEdit(bool raise)
        {
            if (dataSource == null) return true;
            if (dgv.IsCurrentCellInEditMode && !dgv.EndEdit()) return false;
            if (!raise) { bs.EndEdit(); return true; }
            if (rowDirty || addingRow)
            {
                int r = editedRowIndex >= 0 ? editedRowIndex : CurrentIndex;
                if (!FinishRow(r)) return false;
            }
            bs.EndEdit();
            return true;
        }
        public void CancelCurrentEdit()
        {
            if (dgv.IsCurrentCellInEditMode) dgv.CancelEdit();
            bs.CancelEdit();
            if (addingRow || rowDirty) { var r = GetRow(editedRowIndex); if (r != null) OnRowEditCanceled(new RowActionEventArgs(r)); }
            addingRow = false; rowDirty = false; firstChangeRaised = false; editedRowIndex = -1;
            dgv.Invalidate();
        }

        /// <summary>Raises UpdatingRecord/AddingRecord then RecordUpdated/RecordAdded for a changed row.</summary>
        bool FinishRow(int r)
        {
            if (!(rowDirty || addingRow)) return true;
            var ce = new CancelEventArgs();
            bool wasAdding = addingRow;
            object item = r >= 0 && r < bs.Count ? bs[r] : null;
            if (wasAdding && !addedRowChanged)
            {
                // a new-record row left as it came: no record
                addingRow = false; firstChangeRaised = false; editedRowIndex = -1;
                if (item is DataRowView drv) { if (drv.IsNew) drv.CancelEdit(); }
                else if (item != null) ((ICancelAddNew)bs).CancelNew(r);
                return true;
            }
            if (wasAdding) OnAddingRecord(ce); else OnUpdatingRecord(ce);
            if (ce.Cancel) return false;
            rowDirty = false; addingRow = false; firstChangeRaised = false; editedRowIndex = -1;
            if (wasAdding && item != null)
            {
                // a DataView tells of the committed row as added once more: the grid's rows are kept as they are
                bs.RaiseListChangedEvents = false;
                try { (item as IEditableObject)?.EndEdit(); if (!(item is DataRowView)) ((ICancelAddNew)bs).EndNew(r); }
                finally { bs.RaiseListChangedEvents = true; }
                if (bs.Count != dgv.Rows.Count || !string.IsNullOrEmpty(appliedSort)) bs.ResetBindings(false);
                else if (r < bs.Count) bs.ResetItem(r);
            }
            bs.EndEdit();
            if (wasAdding) OnRecordAdded(EventArgs.Empty); else OnRecordUpdated(EventArgs.Empty);
            totals.Invalidate();
            return true;
        }

        void MarkRowDirty(int r)
        {
            if (applyingDefaults) return;
            if (addingRow) addedRowChanged = true;
            if (!rowDirty && !addingRow)
            {
                editedRowIndex = r;
                rowDirty = true;
            }
            if (!firstChangeRaised)
            {
                firstChangeRaised = true;
                var row = GetRow(r);
                if (row != null) OnFirstChange(new RowActionEventArgs(row));
            }
        }

        // ================= add and delete =================

        /// <summary>Deletes the selected rows (or the current one), raising DeletingRecords, DeletingRecord and RecordsDeleted.</summary>
        public void Delete()
        {
            var rows = new List<GridEXRow>();
            foreach (DataGridViewRow r in dgv.SelectedRows) if (!r.IsNewRow) rows.Add(GetRow(r.Index));
            if (rows.Count == 0) { var cur = GetRow(); if (cur != null && cur.RowType == RowType.Record) rows.Add(cur); }
            DeleteRows(rows);
        }
        internal void DeleteRow(GridEXRow row, bool ask) { DeleteRows(new List<GridEXRow> { row }); }
        bool DeleteRows(List<GridEXRow> rows)
        {
            if (rows.Count == 0) return false;
            var ce = new CancelEventArgs();
            OnDeletingRecords(ce);
            if (ce.Cancel) return false;
            var items = new List<object>();
            foreach (var r in rows)
            {
                var re = new RowActionCancelEventArgs(r);
                OnDeletingRecord(re);
                if (!re.Cancel && r.item != null) items.Add(r.item);
            }
            if (items.Count == 0) return false;
            if (dgv.IsCurrentCellInEditMode) dgv.CancelEdit();
            addingRow = false; rowDirty = false; firstChangeRaised = false; editedRowIndex = -1;
            foreach (var it in items)
            {
                int i = bs.IndexOf(it);
                if (i >= 0) bs.RemoveAt(i);
                checkedItems.Remove(KeyOf(it));
            }
            OnRecordsDeleted(EventArgs.Empty);
            totals.Invalidate();
            return true;
        }

        /// <summary>Adds a record at the end of the list and makes it current.</summary>
        public GridEXRow AddItem()
        {
            if (dataSource == null) return null;
            var ce = new CancelEventArgs();
            object item = bs.AddNew();
            addingRow = true;
            addedRowChanged = true;
            editedRowIndex = bs.IndexOf(item);
            MoveTo(editedRowIndex);
            return GetRow(editedRowIndex);
        }

        // ================= selection and checks =================

        public GridEXSelectedItemCollection SelectedItems
        {
            get
            {
                var l = new ArrayList();
                var idx = new SortedSet<int>();
                foreach (DataGridViewRow r in dgv.SelectedRows) if (!r.IsNewRow) idx.Add(r.Index);
                foreach (DataGridViewCell c in dgv.SelectedCells) if (!dgv.Rows[c.RowIndex].IsNewRow) idx.Add(c.RowIndex);
                if (idx.Count == 0 && Row >= 0 && Row < bs.Count) idx.Add(Row);
                foreach (int i in idx) l.Add(new GridEXSelectedItem(this, i));
                return new GridEXSelectedItemCollection(this, l);
            }
        }
        internal bool IsRowSelected(int position) { return position >= 0 && position < dgv.Rows.Count && dgv.Rows[position].Selected; }
        internal void SetRowSelected(int position, bool value) { if (position >= 0 && position < dgv.Rows.Count) dgv.Rows[position].Selected = value; }
        internal void ClearSelection() { dgv.ClearSelection(); }
        public void SelectAll() { dgv.SelectAll(); }

        internal bool IsItemChecked(object item) { return item != null && checkedItems.Contains(KeyOf(item)); }
        internal void SetItemChecked(object item, bool value, bool raise)
        {
            if (item == null) return;
            object k = KeyOf(item);
            if (value == checkedItems.Contains(k)) return;
            if (value) checkedItems.Add(k); else checkedItems.Remove(k);
            dgv.Invalidate();
            if (raise) OnRowCheckStateChanged(EventArgs.Empty);
        }
        public GridEXRow[] GetCheckedRows()
        {
            var l = new List<GridEXRow>();
            for (int i = 0; i < bs.Count; i++) if (IsItemChecked(bs[i])) l.Add(GetRow(i));
            return l.ToArray();
        }
        public void CheckAllRecords() { for (int i = 0; i < bs.Count; i++) SetItemChecked(bs[i], true, false); OnRowCheckStateChanged(EventArgs.Empty); }
        public void UnCheckAllRecords() { checkedItems.Clear(); dgv.Invalidate(); OnRowCheckStateChanged(EventArgs.Empty); }

        // ================= totals =================

        /// <summary>Computes an aggregate over the rows shown.</summary>
        public object GetTotal(GridEXColumn column, AggregateFunction function) { return GetTotal(column, function, (GridEXFilterCondition)null); }
        /// <summary>Computes an aggregate over the rows shown that meet a condition (all of them when it is null).</summary>
        public object GetTotal(GridEXColumn column, AggregateFunction function, GridEXFilterCondition condition)
        {
            if (column == null || dataSource == null) return null;
            decimal sum = 0; int n = 0; decimal? min = null, max = null; var values = new List<decimal>();
            int count = 0;
            for (int i = 0; i < bs.Count; i++)
            {
                if (i < dgv.Rows.Count && !dgv.Rows[i].Visible) continue;
                if (condition != null && !condition.Evaluate(GetRow(i))) continue;
                object v = GetItemValue(bs[i], column);
                count++;
                if (v == null || v is DBNull) continue;
                n++;
                decimal d;
                if (DataHelper.IsNumeric(v)) d = Convert.ToDecimal(v, CultureInfo.InvariantCulture);
                else if (!decimal.TryParse(Convert.ToString(v, CultureInfo.CurrentCulture), NumberStyles.Any, CultureInfo.CurrentCulture, out d)) continue;
                sum += d; values.Add(d);
                min = min == null || d < min ? d : min; max = max == null || d > max ? d : max;
            }
            switch (function)
            {
                case AggregateFunction.Sum: return sum;
                case AggregateFunction.Average: return values.Count == 0 ? (object)DBNull.Value : sum / values.Count;
                case AggregateFunction.Count: return count;
                case AggregateFunction.ValueCount: return n;
                case AggregateFunction.Min: return min.HasValue ? (object)min.Value : DBNull.Value;
                case AggregateFunction.Max: return max.HasValue ? (object)max.Value : DBNull.Value;
                case AggregateFunction.StdDeviation:
                    if (values.Count < 2) return DBNull.Value;
                    double avg = (double)(sum / values.Count), acc = 0;
                    foreach (var x in values) acc += Math.Pow((double)x - avg, 2);
                    return (decimal)Math.Sqrt(acc / (values.Count - 1));
            }
            return DBNull.Value;
        }
        /// <summary>
        /// The row is ignored, and the total is taken over all rows shown. In Janus, passing a
        /// group row gives the total of that group's rows.
        /// </summary>
        public object GetTotal(GridEXColumn column, AggregateFunction function, GridEXRow row) { return GetTotal(column, function); }

        // ================= layouts =================

        /// <summary>Current columns, sorting, grouping and options as a layout.</summary>
        public GridEXLayout GetLayout()
        {
            var l = new GridEXLayout();
            l.LayoutString = LayoutSerializer.Save(this);
            return l;
        }
        public void LoadLayout(GridEXLayout layout)
        {
            if (layout == null) return;
            if (!string.IsNullOrEmpty(layout.LayoutString))
            {
                updating++;
                try { LayoutSerializer.Load(this, layout.LayoutString); }
                finally { updating--; }
                if (dataSource != null && !AnyColumnMatchesData()) AddColumnsFromData(false);
                RebuildColumns();
                ApplySort();
            }
            CurrentLayout = layout;
            // a layout loaded while the designer initializes the grid is announced at EndInit,
            // once every designer property (UseCheck, CheckFields, ...) is set
            if (initializing) layoutLoadPending = true; else OnLayoutLoad(EventArgs.Empty);
        }
        public void LoadLayout(System.IO.Stream stream)
        {
            using (var r = new System.IO.StreamReader(stream)) LoadLayout(new GridEXLayout { LayoutString = r.ReadToEnd() });
        }
        public void SaveLayout(System.IO.Stream stream)
        {
            var w = new System.IO.StreamWriter(stream);
            w.Write(LayoutSerializer.Save(this)); w.Flush();
        }
        public void SaveLayoutFile(System.IO.Stream stream) { SaveLayout(stream); }
        public void LoadLayoutFile(System.IO.Stream stream) { LoadLayout(stream); }

        // ================= hit testing =================

        public GridArea HitTest() { var p = PointToClient(Cursor.Position); return HitTest(p.X, p.Y); }
        public GridArea HitTest(int x, int y)
        {
            var p = ToDgv(x, y);
            var h = dgv.HitTest(p.X, p.Y);
            switch (h.Type)
            {
                case DataGridViewHitTestType.Cell: return GridArea.Cell;
                case DataGridViewHitTestType.ColumnHeader: return GridArea.ColumnHeader;
                case DataGridViewHitTestType.RowHeader: return GridArea.RowHeader;
                case DataGridViewHitTestType.TopLeftHeader: return GridArea.ColumnHeader;
            }
            if (groupByBox.Visible && groupByBox.Bounds.Contains(x, y)) return GridArea.GroupByBox;
            return GridArea.Data;
        }
        public GridEXColumn ColumnFromPoint() { var p = PointToClient(Cursor.Position); return ColumnFromPoint(p.X, p.Y); }
        public GridEXColumn ColumnFromPoint(int x, int y)
        {
            var p = ToDgv(x, y);
            var h = dgv.HitTest(p.X, p.Y);
            return h.ColumnIndex >= 0 ? ColumnOfDgv(h.ColumnIndex) : null;
        }
        public int RowPositionFromPoint() { var p = PointToClient(Cursor.Position); return RowPositionFromPoint(p.X, p.Y); }
        public int RowPositionFromPoint(int x, int y)
        {
            var p = ToDgv(x, y);
            return dgv.HitTest(p.X, p.Y).RowIndex;
        }
        Point ToDgv(int x, int y) { return dgv.PointToClient(PointToScreen(new Point(x, y))); }
        Point FromDgv(Point p) { return PointToClient(dgv.PointToScreen(p)); }

        // ================= misc =================

        public void CollapseGroups() { }
        /// <summary>
        /// ExpandGroups and CollapseGroups above do nothing, because the stub draws no group rows
        /// (see ApplySort). In Janus, they expand or collapse every group row.
        /// </summary>
        public void ExpandGroups() { }
        public void EnsureVisible() { if (dgv.CurrentCell != null) { try { dgv.FirstDisplayedScrollingRowIndex = dgv.CurrentCell.RowIndex; } catch (InvalidOperationException) { } } }
        public void EnsureVisible(int position) { if (position >= 0 && position < dgv.Rows.Count) { try { dgv.FirstDisplayedScrollingRowIndex = position; } catch (InvalidOperationException) { } } }
        internal void InvalidateGrid() { dgv.Invalidate(); totals.Invalidate(); }
        /// <summary>Whether the current cell is being edited; EditOff ends the edit, EditOn starts one.</summary>
        public EditMode EditMode
        {
            get { return dgv.IsCurrentCellInEditMode ? EditMode.EditOn : EditMode.EditOff; }
            set { if (value == EditMode.EditOff) { if (dgv.IsCurrentCellInEditMode) dgv.EndEdit(); } else if (dgv.CurrentCell != null) dgv.BeginEdit(true); }
        }
        /// <summary>The text box of the cell being edited, or null.</summary>
        public TextBox EditTextBox { get { return dgv.EditingControl as TextBox; } }
        /// <summary>
        /// NewRowEnterKeyBehavior is only stored. Enter on the new-record row follows
        /// EnterKeyBehavior like on any other row (see ProcessInnerDialogKey). In Janus, this
        /// property decides what Enter does on the new-record row.
        /// </summary>
        public NewRowEnterKeyBehavior NewRowEnterKeyBehavior { get; set; }

        /// <summary>Searches a column for a value from the current row on and moves to the row found.</summary>
        public bool Find(GridEXColumn column, ConditionOperator conditionOperator, object value1, int startRow, int direction)
        {
            if (column == null) return false;
            var cond = new GridEXFilterCondition(column, conditionOperator, value1);
            int step = direction < 0 ? -1 : 1;
            for (int i = Math.Max(0, startRow); i >= 0 && i < bs.Count; i += step)
                if (cond.Evaluate(GetRow(i))) return MoveTo(i);
            return false;
        }
        /// <summary>Searches a column for a value from the first row down and moves to the row found.</summary>
        public bool Find(GridEXColumn column, ConditionOperator conditionOperator, object value1) { return Find(column, conditionOperator, value1, 0, 1); }
        public bool Find(GridEXColumn column, ConditionOperator conditionOperator, object value1, object value2, int startRow, int direction)
        {
            if (column == null) return false;
            var cond = new GridEXFilterCondition(column, conditionOperator, value1, value2);
            int step = direction < 0 ? -1 : 1;
            for (int i = Math.Max(0, startRow); i >= 0 && i < bs.Count; i += step)
                if (cond.Evaluate(GetRow(i))) return MoveTo(i);
            return false;
        }
        public GridEXRow[] FindAll(GridEXColumn column, ConditionOperator conditionOperator, object value1)
        {
            var l = new List<GridEXRow>();
            if (column == null) return l.ToArray();
            var cond = new GridEXFilterCondition(column, conditionOperator, value1);
            for (int i = 0; i < bs.Count; i++) { var r = GetRow(i); if (cond.Evaluate(r)) l.Add(r); }
            return l.ToArray();
        }
        public int FindAll(GridEXColumn column, ConditionOperator conditionOperator, object value1, object value2) { return FindAll(column, conditionOperator, value1).Length; }
        // Selects every row that meets the condition (and only those); the number selected.
        public int FindAll(GridEXFilterCondition condition)
        {
            SelectedItems.Clear();
            int n = 0;
            for (int i = 0; i < bs.Count; i++) if (condition == null || condition.Evaluate(GetRow(i))) { SelectedItems.Add(i); n++; }
            return n;
        }

        internal void AutoSizeColumn(GridEXColumn c)
        {
            if (c.dgvColumn != null && c.dgvColumn.DataGridView != null) { dgv.AutoResizeColumn(c.dgvColumn.Index, DataGridViewAutoSizeColumnMode.AllCells); c.Width = c.dgvColumn.Width; }
        }
        public void AutoSizeColumns() { foreach (GridEXColumn c in rootTable.Columns) if (c.Visible) AutoSizeColumn(c); }

        // ================= ISupportInitialize =================

        bool initializing, layoutLoadPending;
        public void BeginInit() { initializing = true; }
        public void EndInit()
        {
            initializing = false;
            if (structureDirty) RebuildColumns();
            if (layoutLoadPending) { layoutLoadPending = false; OnLayoutLoad(EventArgs.Empty); }
        }

        // ================= events =================

        public event EditingCellEventHandler EditingCell;
        public event UpdatingCellEventHandler UpdatingCell;
        public event ColumnActionEventHandler CellUpdated;
        public event ColumnActionEventHandler CellValueChanged;
        public event ColumnActionEventHandler CellEdited;
        public event CancelEventHandler AddingRecord;
        public event EventHandler RecordAdded;
        public event CancelEventHandler UpdatingRecord;
        public event EventHandler RecordUpdated;
        public event CancelEventHandler DeletingRecords;
        public event RowActionCancelEventHandler DeletingRecord;
        public event EventHandler RecordsDeleted;
        public event EventHandler SelectionChanged;
        public event EventHandler CurrentCellChanged;
        public event CurrentCellChangingEventHandler CurrentCellChanging;
        public event RowLoadEventHandler FormattingRow;
        public event RowLoadEventHandler LoadingRow;
        public event ColumnActionEventHandler ColumnButtonClick;
        public event ColumnActionEventHandler ColumnHeaderClick;
        public event ColumnActionEventHandler ColumnMoved;
        public event ColumnActionCancelEventHandler ColumnVisibleChanging;
        public event ColumnActionCancelEventHandler DraggingColumn;
        public event RowActionEventHandler FirstChange;
        public event EventHandler LayoutLoad;
        public event InitCustomEditEventHandler InitCustomEdit;
        public event EndCustomEditEventHandler EndCustomEdit;
        public event GetChildListEventHandler GetChildList;
        public event DropDownHideEventHandler DropDownHide;
        // A combo cell's list drops down (the column whose list opens); handlers may refill that list.
        public event ColumnActionEventHandler DropDown;
        public event RowActionEventHandler RowDoubleClick;
        public event RowActionEventHandler RowEditCanceled;
        public event EventHandler SortKeysChanged;
        public event EventHandler FilterModeChanged;
        public event EventHandler RowCheckStateChanged;
        public event CancelEventHandler CurrentLayoutChanging;
        public event EventHandler CurrentLayoutChanged;

        protected virtual void OnEditingCell(EditingCellEventArgs e) { EditingCell?.Invoke(this, e); }
        protected virtual void OnUpdatingCell(UpdatingCellEventArgs e) { UpdatingCell?.Invoke(this, e); }
        protected virtual void OnCellUpdated(ColumnActionEventArgs e) { CellUpdated?.Invoke(this, e); }
        protected virtual void OnCellValueChanged(ColumnActionEventArgs e) { CellValueChanged?.Invoke(this, e); }
        protected virtual void OnCellEdited(ColumnActionEventArgs e) { CellEdited?.Invoke(this, e); }
        protected virtual void OnAddingRecord(CancelEventArgs e) { AddingRecord?.Invoke(this, e); }
        protected virtual void OnRecordAdded(EventArgs e) { RecordAdded?.Invoke(this, e); }
        protected virtual void OnUpdatingRecord(CancelEventArgs e) { UpdatingRecord?.Invoke(this, e); }
        protected virtual void OnRecordUpdated(EventArgs e) { RecordUpdated?.Invoke(this, e); }
        protected virtual void OnDeletingRecords(CancelEventArgs e) { DeletingRecords?.Invoke(this, e); }
        protected virtual void OnDeletingRecord(RowActionCancelEventArgs e) { DeletingRecord?.Invoke(this, e); }
        protected virtual void OnRecordsDeleted(EventArgs e) { RecordsDeleted?.Invoke(this, e); }
        protected virtual void OnSelectionChanged(EventArgs e) { SelectionChanged?.Invoke(this, e); }
        protected virtual void OnCurrentCellChanged(EventArgs e) { CurrentCellChanged?.Invoke(this, e); }
        protected virtual void OnCurrentCellChanging(CurrentCellChangingEventArgs e) { CurrentCellChanging?.Invoke(this, e); }
        protected virtual void OnFormattingRow(RowLoadEventArgs e) { FormattingRow?.Invoke(this, e); }
        protected virtual void OnLoadingRow(RowLoadEventArgs e) { LoadingRow?.Invoke(this, e); }
        protected virtual void OnColumnButtonClick(ColumnActionEventArgs e) { ColumnButtonClick?.Invoke(this, e); }
        protected virtual void OnColumnHeaderClick(ColumnActionEventArgs e) { ColumnHeaderClick?.Invoke(this, e); }
        protected virtual void OnColumnMoved(ColumnActionEventArgs e) { ColumnMoved?.Invoke(this, e); }
        protected virtual void OnColumnVisibleChanging(ColumnActionCancelEventArgs e) { ColumnVisibleChanging?.Invoke(this, e); }
        protected virtual void OnDraggingColumn(ColumnActionCancelEventArgs e) { DraggingColumn?.Invoke(this, e); }
        protected virtual void OnFirstChange(RowActionEventArgs e) { FirstChange?.Invoke(this, e); }
        protected virtual void OnLayoutLoad(EventArgs e) { LayoutLoad?.Invoke(this, e); }
        protected virtual void OnInitCustomEdit(InitCustomEditEventArgs e) { InitCustomEdit?.Invoke(this, e); }
        protected virtual void OnEndCustomEdit(EndCustomEditEventArgs e) { EndCustomEdit?.Invoke(this, e); }
        protected virtual void OnGetChildList(GetChildListEventArgs e) { GetChildList?.Invoke(this, e); }
        protected virtual void OnDropDownHide(DropDownHideEventArgs e) { DropDownHide?.Invoke(this, e); }
        protected virtual void OnDropDown(ColumnActionEventArgs e) { DropDown?.Invoke(this, e); }
        void EditCombo_DropDown(object s, EventArgs e) { if (dgv.CurrentCell != null && dgv.CurrentCell.OwningColumn.Tag is GridEXColumn c) OnDropDown(new ColumnActionEventArgs(c)); }
        protected virtual void OnRowDoubleClick(RowActionEventArgs e) { RowDoubleClick?.Invoke(this, e); }
        protected virtual void OnRowEditCanceled(RowActionEventArgs e) { RowEditCanceled?.Invoke(this, e); }
        protected virtual void OnSortKeysChanged(EventArgs e) { SortKeysChanged?.Invoke(this, e); }
        protected virtual void OnFilterModeChanged(EventArgs e) { FilterModeChanged?.Invoke(this, e); }
        protected virtual void OnRowCheckStateChanged(EventArgs e) { RowCheckStateChanged?.Invoke(this, e); }
        protected virtual void OnCurrentLayoutChanging(CancelEventArgs e) { CurrentLayoutChanging?.Invoke(this, e); }
        protected virtual void OnCurrentLayoutChanged(EventArgs e) { CurrentLayoutChanged?.Invoke(this, e); }

        internal void RaiseColumnVisibleChanging(ColumnActionCancelEventArgs e) { OnColumnVisibleChanging(e); }

        // ================= DataGridView wiring =================

        void Wire()
        {
            dgv.CellBeginEdit += Dgv_CellBeginEdit;
            dgv.EditingControlShowing += (s, e) => { if (e.Control is ComboBox cb) { cb.DropDown -= EditCombo_DropDown; cb.DropDown += EditCombo_DropDown; } };
            dgv.CellValidating += Dgv_CellValidating;
            dgv.CellParsing += Dgv_CellParsing;
            dgv.CellValueChanged += Dgv_CellValueChanged;
            dgv.CellEndEdit += Dgv_CellEndEdit;
            dgv.CurrentCellDirtyStateChanged += Dgv_CurrentCellDirtyStateChanged;
            dgv.RowValidating += Dgv_RowValidating;
            dgv.UserAddedRow += Dgv_UserAddedRow;
            dgv.UserDeletingRow += Dgv_UserDeletingRow;
            // rows dropped while the columns are rebuilt (a column's value list or edit type set) are no change of
            // selection, as in Janus;
            // while the current cell moves, the change of selection is told once the move is done (a handler may
            // change the columns, which the move still reads)
            dgv.SelectionChanged += (s, e) => { if (binding || dgv.creatingHandle || updating > 0) return; if (dgv.changingCell > 0) dgv.selectionPending = true; else OnSelectionChanged(EventArgs.Empty); };
            dgv.CurrentCellChanged += Dgv_CurrentCellChanged;
            dgv.RowPrePaint += Dgv_RowPrePaint;
            dgv.CellFormatting += Dgv_CellFormatting;
            dgv.CellValueNeeded += Dgv_CellValueNeeded;
            dgv.CellValuePushed += Dgv_CellValuePushed;
            dgv.CellPainting += Dgv_CellPainting;
            dgv.CellMouseClick += Dgv_CellMouseClick;
            dgv.CellContentClick += Dgv_CellContentClick;
            dgv.ColumnHeaderMouseClick += Dgv_ColumnHeaderMouseClick;
            dgv.ColumnWidthChanged += (s, e) => { if (updating == 0 && e.Column.Tag is GridEXColumn c) { updating++; try { c.Width = e.Column.Width; } finally { updating--; } totals.Invalidate(); } };
            dgv.ColumnDisplayIndexChanged += Dgv_ColumnDisplayIndexChanged;
            dgv.DataError += (s, e) => { e.ThrowException = false; };
            dgv.Scroll += (s, e) => totals.Invalidate();
            dgv.CellDoubleClick += (s, e) => { if (e.RowIndex >= 0) { var r = GetRow(e.RowIndex); if (r != null) OnRowDoubleClick(new RowActionEventArgs(r)); } };
            dgv.DataBindingComplete += (s, e) => { formattedRows.Clear(); if (rootTable.FilterCondition != null && !binding) ApplyRowFilter(); totals.Invalidate(); };
            dgv.MouseDown += (s, e) => OnMouseDown(Translate(e));
            dgv.MouseUp += (s, e) => OnMouseUp(Translate(e));
            dgv.MouseMove += (s, e) => OnMouseMove(Translate(e));
            dgv.MouseClick += (s, e) => OnMouseClick(Translate(e));
            dgv.MouseDoubleClick += (s, e) => OnMouseDoubleClick(Translate(e));
            dgv.Click += (s, e) => OnClick(e);
            dgv.DoubleClick += (s, e) => OnDoubleClick(e);
            dgv.KeyDown += (s, e) => OnKeyDown(e);
            dgv.KeyUp += (s, e) => OnKeyUp(e);
            dgv.KeyPress += (s, e) => OnKeyPress(e);
            dgv.GotFocus += (s, e) => OnGotFocus(e);
            dgv.LostFocus += (s, e) => OnLostFocus(e);
            dgv.DragEnter += (s, e) => OnDragEnter(e);
            dgv.DragOver += (s, e) => OnDragOver(e);
            dgv.DragDrop += (s, e) => OnDragDrop(e);
            dgv.DragLeave += (s, e) => OnDragLeave(e);
        }
        MouseEventArgs Translate(MouseEventArgs e) { var p = FromDgv(e.Location); return new MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta); }
        public override bool AllowDrop { get { return base.AllowDrop; } set { base.AllowDrop = value; dgv.AllowDrop = value; } }
        public override ContextMenu ContextMenu { get { return base.ContextMenu; } set { base.ContextMenu = value; } }
        public override ContextMenuStrip ContextMenuStrip { get { return base.ContextMenuStrip; } set { base.ContextMenuStrip = value; dgv.ContextMenuStrip = value; } }
        public override Font Font { get { return base.Font; } set { base.Font = value; } }

        void Dgv_CellBeginEdit(object sender, DataGridViewCellCancelEventArgs e)
        {
            var c = ColumnOfDgv(e.ColumnIndex);
            if (c == null) return;
            if (c.ActAsSelector) return;
            object value = e.RowIndex < bs.Count ? GetItemValue(bs[e.RowIndex], c) : null;
            if (beginEditAgain) beginEditAgain = false; // EditingCell already ran for this edit
            else
            {
                var ee = new EditingCellEventArgs(c, value);
                inBeginEdit = true; rebuildAfterBeginEdit = false;
                try { OnEditingCell(ee); } finally { inBeginEdit = false; }
                if (ee.Cancel) { e.Cancel = true; return; }
                if (rebuildAfterBeginEdit)
                {
                    // the handler changed the column's kind for this cell: the DataGridView can't rebuild
                    // its columns while it begins an edit, so rebuild once it is done and begin again
                    e.Cancel = true;
                    int row = e.RowIndex; string key = c.Key;
                    BeginInvoke((MethodInvoker)(() =>
                    {
                        dgv.Visible = false; // Mono's grid paints half-built columns while it is shown
                        try { RebuildColumns(); } finally { dgv.Visible = true; }
                        var nc = rootTable.Columns[key];
                        if (nc == null || nc.dgvColumn == null || !nc.dgvColumn.Visible || row >= dgv.Rows.Count) return;
                        dgv.CurrentCell = dgv.Rows[row].Cells[nc.dgvColumn.Index];
                        beginEditAgain = true;
                        if (!dgv.BeginEdit(true)) beginEditAgain = false;
                    }));
                    return;
                }
            }
            inCellEdit = true;
            editInitialValue = value;
            hasPendingValue = false; cancelledValue = false;
            if (c.EditType == EditType.Custom)
            {
                var ie = new InitCustomEditEventArgs(GetRow(e.RowIndex), c, value);
                OnInitCustomEdit(ie);
                if (ie.EditControl != null) { e.Cancel = true; inCellEdit = false; ShowCustomEditor(ie, e.RowIndex, e.ColumnIndex); }
            }
        }

        void ShowCustomEditor(InitCustomEditEventArgs ie, int row, int col)
        {
            var ctl = ie.EditControl;
            var rect = dgv.GetCellDisplayRectangle(col, row, false);
            ctl.Bounds = rect;
            ctl.Text = Convert.ToString(ie.Value, CultureInfo.CurrentCulture);
            dgv.Controls.Add(ctl);
            ctl.BringToFront();
            ctl.Focus();
            EventHandler leave = null;
            leave = (s, a) =>
            {
                ctl.Leave -= leave;
                var ee = new EndCustomEditEventArgs(ie.Row, ie.Column, ctl, ctl.Text);
                OnEndCustomEdit(ee);
                dgv.Controls.Remove(ctl);
                if (!ee.Cancel && ee.DataChanged && ie.Row != null) { SetItemValue(ie.Row, ie.Column, ee.Value); OnCellUpdated(new ColumnActionEventArgs(ie.Column)); }
            };
            ctl.Leave += leave;
        }

        void Dgv_CellValidating(object sender, DataGridViewCellValidatingEventArgs e)
        {
            if (!inCellEdit || !dgv.IsCurrentCellInEditMode) return;
            var c = ColumnOfDgv(e.ColumnIndex);
            if (c == null) return;
            object newValue;
            var cell = dgv.Rows[e.RowIndex].Cells[e.ColumnIndex];
            try { newValue = cell.ParseFormattedValue(e.FormattedValue, cell.InheritedStyle, null, null); }
            catch (FormatException) { newValue = DataHelper.ConvertTo(e.FormattedValue, c.DataType ?? typeof(string)); }
            catch (ArgumentException) { newValue = e.FormattedValue; }
            if (newValue is string s && s.Length == 0 && c.DataType != typeof(string)) newValue = DBNull.Value;
            if (DataHelper.ValuesEqual(newValue, editInitialValue) && !(newValue is DBNull ^ (editInitialValue == null || editInitialValue is DBNull))) { hasPendingValue = false; return; }
            var ue = new UpdatingCellEventArgs(c, editInitialValue, newValue);
            OnUpdatingCell(ue);
            if (ue.Cancel)
            {
                dgv.CancelEdit();
                hasPendingValue = false;
                cancelledValue = true;
                return;
            }
            pendingValue = ue.Value; hasPendingValue = true;
        }

        void Dgv_CellParsing(object sender, DataGridViewCellParsingEventArgs e)
        {
            if (!hasPendingValue) return;
            var c = ColumnOfDgv(e.ColumnIndex);
            object v = pendingValue;
            if (v == null) v = DBNull.Value;
            if (c != null && c.DataType != null && !(v is DBNull)) v = DataHelper.ConvertTo(v, c.DataType == typeof(object) ? null : c.DataType);
            e.Value = v;
            e.ParsingApplied = true;
        }

        void Dgv_CellValueChanged(object sender, DataGridViewCellEventArgs e)
        {
            if (binding || updating > 0 || e.RowIndex < 0) return;
            var c = ColumnOfDgv(e.ColumnIndex);
            if (c == null) return;
            if (c.ActAsSelector) return;
            // a cancelled edit keeps the value the cell had (Mono's DataGridView commits it all the same)
            if (cancelledValue && e.RowIndex < bs.Count) { cancelledValue = false; updating++; try { SetItemValue(GetRow(e.RowIndex), c, editInitialValue ?? DBNull.Value); } finally { updating--; } return; }
            if (inCellEdit || hasPendingValue)
            {
                bool changed = hasPendingValue;
                hasPendingValue = false;
                if (changed)
                {
                    // the value a handler set in UpdatingCell is the one stored
                    if (e.RowIndex < bs.Count)
                    {
                        object stored = GetItemValue(bs[e.RowIndex], c);
                        object wanted = pendingValue ?? DBNull.Value;
                        if (!DataHelper.ValuesEqual(stored, wanted) || (stored is DBNull) != (wanted is DBNull))
                        { updating++; try { SetItemValue(GetRow(e.RowIndex), c, wanted); } finally { updating--; } }
                    }
                    MarkRowDirty(e.RowIndex);
                    OnCellUpdated(new ColumnActionEventArgs(c));
                    if (UpdateMode == UpdateMode.CellUpdate && !addingRow) FinishRow(e.RowIndex);
                }
            }
            totals.Invalidate();
        }

        void Dgv_CellEndEdit(object sender, DataGridViewCellEventArgs e)
        {
            if (!inCellEdit) return;
            inCellEdit = false;
            var c = ColumnOfDgv(e.ColumnIndex);
            if (c != null) OnCellEdited(new ColumnActionEventArgs(c));
        }

        void Dgv_CurrentCellDirtyStateChanged(object sender, EventArgs e)
        {
            if (!dgv.IsCurrentCellDirty || dgv.CurrentCell == null) return;
            var c = ColumnOfDgv(dgv.CurrentCell.ColumnIndex);
            if (c == null) return;
            if (c.ActAsSelector)
            {
                dgv.CommitEdit(DataGridViewDataErrorContexts.Commit);
                return;
            }
            OnCellValueChanged(new ColumnActionEventArgs(c));
            if (dgv.CurrentCell is DataGridViewCheckBoxCell || dgv.CurrentCell is DataGridViewComboBoxCell)
                dgv.CommitEdit(DataGridViewDataErrorContexts.Commit);
        }

        void Dgv_UserAddedRow(object sender, DataGridViewRowEventArgs e)
        {
            addingRow = true;
            addedRowChanged = false;
            editedRowIndex = e.Row.Index - 1 >= 0 ? e.Row.Index - 1 : 0;
            if (dgv.CurrentCell != null) editedRowIndex = dgv.CurrentCell.RowIndex;
            firstChangeRaised = false;
            var row = GetRow(editedRowIndex);
            if (row != null && row.item != null)
            {
                foreach (GridEXColumn c in rootTable.Columns)
                    if (c.DefaultValue != null && !string.IsNullOrEmpty(c.DataMember)) { updating++; applyingDefaults = true; try { SetItemValue(row, c, c.DefaultValue); } finally { updating--; applyingDefaults = false; } }
            }
        }

        /// <summary>
        /// Called before the current cell moves: leaving a changed row ends its edit (UpdatingRecord/AddingRecord,
        /// which may keep the user on it) before the list's position moves, which would commit it as it is.
        /// </summary>
        internal bool BeforeCurrentCellChange(int fromRow, int toRow)
        {
            if (binding || updating > 0 || fromRow < 0 || toRow == fromRow) return true;
            if (dgv.IsCurrentCellInEditMode && !dgv.EndEdit()) return false;
            if (!(rowDirty || addingRow) || fromRow != editedRowIndex) return true;
            return FinishRow(fromRow);
        }

        void Dgv_RowValidating(object sender, DataGridViewCellCancelEventArgs e)
        {
            if (binding || updating > 0) return;
            if (e.RowIndex != editedRowIndex || !(rowDirty || addingRow)) return;
            if (dgv.Rows[e.RowIndex].IsNewRow && !addingRow) return;
            if (!FinishRow(e.RowIndex)) e.Cancel = true;
        }

        void Dgv_UserDeletingRow(object sender, DataGridViewRowCancelEventArgs e)
        {
            e.Cancel = true;
            if (e.Row.IsNewRow) return;
            if (deletingFromKey) return;
            deletingFromKey = true;
            try { Delete(); } finally { BeginInvoke(new MethodInvoker(() => deletingFromKey = false)); }
        }
        bool deletingFromKey;

        void Dgv_CurrentCellChanged(object sender, EventArgs e)
        {
            if (binding) return;
            int r = dgv.CurrentCell == null ? -1 : dgv.CurrentCell.RowIndex;
            // leaving a changed row ends its edit (when the row-validating step hasn't done it already)
            if (r != lastRowIndex && (rowDirty || addingRow) && editedRowIndex >= 0 && r != editedRowIndex) FinishRow(editedRowIndex);
            OnCurrentCellChanged(EventArgs.Empty);
            if (r != lastRowIndex) { lastRowIndex = r; }
        }

        void Dgv_RowPrePaint(object sender, DataGridViewRowPrePaintEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= bs.Count) return;
            var row = GetRow(e.RowIndex);
            if (row == null) return;
            var le = new RowLoadEventArgs(row);
            formattingRow = true;
            try { OnLoadingRow(le); OnFormattingRow(le); } finally { formattingRow = false; }
            formattedRows[e.RowIndex] = row;
        }

        void Dgv_CellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            if (e.RowIndex < 0) return;
            var c = ColumnOfDgv(e.ColumnIndex);
            if (c == null) return;
            // An image column over a field that holds no image (a memo's text) shows no picture of it.
            if (dgv.Columns[e.ColumnIndex] is DataGridViewImageColumn && !(e.Value is System.Drawing.Image) && !(e.Value is byte[]))
            { e.Value = null; e.FormattingApplied = true; }
            GridEXRow row;
            formattedRows.TryGetValue(e.RowIndex, out row);
            if (row == null || e.RowIndex >= bs.Count || !ReferenceEquals(row.item, bs[e.RowIndex])) row = e.RowIndex < bs.Count ? GetRow(e.RowIndex) : null;
            if (row == null) return;
            if (!(e.CellStyle is DataGridViewCellStyle)) return;
            if (c.HasValueList && !(dgv.Columns[e.ColumnIndex] is DataGridViewComboBoxColumn) && e.Value != null && !(e.Value is DBNull))
            {
                var i = c.ValueList.GetItemByValue(e.Value);
                if (i != null) { e.Value = i.Text; e.FormattingApplied = true; }
            }
            ApplyStyle(e.CellStyle, rootTable.RowFormatStyle);
            ApplyStyle(e.CellStyle, RowFormatStyle);
            foreach (GridEXFormatCondition fc in rootTable.FormatConditions)
            {
                if (fc.TargetColumn != null && fc.TargetColumn != c) continue;
                if (fc.Evaluate(row)) ApplyStyle(e.CellStyle, fc.FormatStyle);
            }
            ApplyStyle(e.CellStyle, row.RowStyle);
            var cellObj = row.Cells[c];
            ApplyStyle(e.CellStyle, cellObj.FormatStyle);
            if (cellObj.ShownText != null) { e.Value = cellObj.ShownText; e.FormattingApplied = true; }
            if (!string.IsNullOrEmpty(cellObj.ToolTipText)) dgv.Rows[e.RowIndex].Cells[e.ColumnIndex].ToolTipText = cellObj.ToolTipText;
            else if (!string.IsNullOrEmpty(c.CellToolTipText)) dgv.Rows[e.RowIndex].Cells[e.ColumnIndex].ToolTipText = c.CellToolTipText;
        }

        void ApplyStyle(DataGridViewCellStyle cs, GridEXFormatStyle st)
        {
            if (st == null || !st.HasAny()) return;
            if (!st.BackColor.IsEmpty) cs.BackColor = st.BackColor;
            if (!st.ForeColor.IsEmpty) cs.ForeColor = st.ForeColor;
            var f = st.ResolveFont(cs.Font ?? Font);
            if (f != null) cs.Font = f;
            if (st.TextAlignment != TextAlignment.Empty) cs.Alignment = ToAlignment(st.TextAlignment, null);
        }

        void Dgv_CellValueNeeded(object sender, DataGridViewCellValueEventArgs e)
        {
            var c = ColumnOfDgv(e.ColumnIndex);
            if (c == null || e.RowIndex >= bs.Count) return;
            e.Value = GetItemValue(bs[e.RowIndex], c);
        }
        void Dgv_CellValuePushed(object sender, DataGridViewCellValueEventArgs e)
        {
            var c = ColumnOfDgv(e.ColumnIndex);
            if (c == null || e.RowIndex >= bs.Count) return;
            if (c.ActAsSelector) { SetItemChecked(bs[e.RowIndex], e.Value is bool b && b, true); return; }
            object k = KeyOf(bs[e.RowIndex]);
            Dictionary<GridEXColumn, object> d;
            if (!unbound.TryGetValue(k, out d)) { d = new Dictionary<GridEXColumn, object>(); unbound[k] = d; }
            d[c] = e.Value;
        }

        static bool HasEllipsis(GridEXColumn c)
        {
            switch (c.ButtonStyle)
            {
                case ButtonStyle.Ellipsis: case ButtonStyle.EllipsisButton: case ButtonStyle.BrowseEllipsis: case ButtonStyle.BrowseEllipsisButton:
                case ButtonStyle.BrowseButton: case ButtonStyle.EditButton: case ButtonStyle.Image: case ButtonStyle.DropDown: case ButtonStyle.DropDownButton:
                case ButtonStyle.Button: case ButtonStyle.PushButton: case ButtonStyle.Custom:
                    return true;
            }
            return false;
        }
        const int ButtonWidth = 16;
        void Dgv_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            if (e.RowIndex < 0 || e.ColumnIndex < 0) return;
            var c = ColumnOfDgv(e.ColumnIndex);
            if (c == null || !HasEllipsis(c) || dgv.Columns[e.ColumnIndex] is DataGridViewButtonColumn) return;
            if (c.ButtonDisplayMode == CellButtonDisplayMode.MouseOver && (dgv.CurrentCell == null || dgv.CurrentCell.RowIndex != e.RowIndex || dgv.CurrentCell.ColumnIndex != e.ColumnIndex)) return;
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All);
            var r = new Rectangle(e.CellBounds.Right - ButtonWidth - 1, e.CellBounds.Top + 1, ButtonWidth, e.CellBounds.Height - 3);
            ControlPaint.DrawButton(e.Graphics, r, ButtonState.Normal);
            if (c.ButtonImage != null) e.Graphics.DrawImage(c.ButtonImage, new Rectangle(r.X + 1, r.Y + 1, r.Width - 2, r.Height - 2));
            else TextRenderer.DrawText(e.Graphics, c.ButtonText ?? "...", Font, r, SystemColors.ControlText, System.Windows.Forms.TextFormatFlags.HorizontalCenter | System.Windows.Forms.TextFormatFlags.VerticalCenter);
            e.Handled = true;
        }

        void Dgv_CellMouseClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            if (e.RowIndex < 0 || e.ColumnIndex < 0 || e.Button != MouseButtons.Left) return;
            var c = ColumnOfDgv(e.ColumnIndex);
            if (c == null) return;
            if (c.ActAsSelector && e.RowIndex < bs.Count)
            {
                var item = bs[e.RowIndex];
                SetItemChecked(item, !IsItemChecked(item), true);
                return;
            }
            if (!HasEllipsis(c) || dgv.Columns[e.ColumnIndex] is DataGridViewButtonColumn) return;
            var bounds = dgv.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, false);
            if (e.X >= bounds.Width - ButtonWidth - 2) RaiseColumnButtonClick(c);
        }
        void Dgv_CellContentClick(object sender, DataGridViewCellEventArgs e)
        {
            if (e.RowIndex < 0) return;
            if (dgv.Columns[e.ColumnIndex] is DataGridViewButtonColumn)
            {
                var c = ColumnOfDgv(e.ColumnIndex);
                if (c != null) RaiseColumnButtonClick(c);
            }
        }
        internal void RaiseColumnButtonClick(GridEXColumn c)
        {
            if (dgv.IsCurrentCellInEditMode) dgv.EndEdit();
            OnColumnButtonClick(new ColumnActionEventArgs(c));
        }

        void Dgv_ColumnHeaderMouseClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            var c = ColumnOfDgv(e.ColumnIndex);
            if (c == null || e.Button != MouseButtons.Left) return;
            OnColumnHeaderClick(new ColumnActionEventArgs(c));
            if (!AutomaticSort || !c.AllowSort || c.ActAsSelector) return;
            SortOrder o = SortOrder.Ascending;
            if (rootTable.SortKeys.Count == 1 && rootTable.SortKeys[0].Column == c && rootTable.SortKeys[0].SortOrder == SortOrder.Ascending) o = SortOrder.Descending;
            if (!EndPendingEdit(true)) return;
            updating++;
            try { rootTable.SortKeys.Clear(); rootTable.SortKeys.Add(new GridEXSortKey(c, o)); }
            finally { updating--; }
            ApplySort();
            OnSortKeysChanged(EventArgs.Empty);
        }

        void Dgv_ColumnDisplayIndexChanged(object sender, DataGridViewColumnEventArgs e)
        {
            if (updating > 0 || !(e.Column.Tag is GridEXColumn c)) return;
            var ce = new ColumnActionCancelEventArgs(c);
            OnDraggingColumn(ce);
            updating++;
            try
            {
                if (ce.Cancel) { e.Column.DisplayIndex = rootTable.Columns.PositionOf(c); return; }
                rootTable.Columns.MoveTo(c, e.Column.DisplayIndex);
            }
            finally { updating--; }
            OnColumnMoved(new ColumnActionEventArgs(c));
        }

        /// <summary>
        /// The box only draws the captions of the grouped columns, or its info text when there are
        /// none. A header can't be dragged into or out of it, unlike Janus, where dropping a column
        /// header on the group-by box groups the rows by that column.
        /// </summary>
        void GroupByBox_Paint(object sender, PaintEventArgs e)
        {
            string text = rootTable.Groups.Count == 0 ? (GroupByBoxInfoText ?? "") : "";
            int x = 4;
            foreach (GridEXGroup g in rootTable.Groups)
            {
                if (g.Column == null) continue;
                var sz = TextRenderer.MeasureText(g.Column.Caption, Font);
                var r = new Rectangle(x, 3, sz.Width + 8, groupByBox.Height - 6);
                e.Graphics.FillRectangle(SystemBrushes.Control, r);
                e.Graphics.DrawRectangle(SystemPens.ControlDarkDark, r);
                TextRenderer.DrawText(e.Graphics, g.Column.Caption, Font, r, SystemColors.ControlText);
                x = r.Right + 6;
            }
            if (text.Length > 0) TextRenderer.DrawText(e.Graphics, text, Font, new Point(4, 5), SystemColors.ControlLightLight);
        }

        internal bool ProcessInnerDialogKey(Keys keyData)
        {
            Keys k = keyData & Keys.KeyCode;
            if (k == Keys.Enter && (keyData & (Keys.Control | Keys.Alt)) == 0)
            {
                switch (EnterKeyBehavior)
                {
                    case EnterKeyBehavior.None: if (dgv.IsCurrentCellInEditMode) { dgv.EndEdit(); return true; } return false;
                    case EnterKeyBehavior.NextCell: case EnterKeyBehavior.TabToNextCell: case EnterKeyBehavior.MoveToNextCell:
                    case EnterKeyBehavior.NextColumn: case EnterKeyBehavior.TabToNextColumn: case EnterKeyBehavior.MoveToNextColumn:
                    case EnterKeyBehavior.NextCellOrNewRecord: case EnterKeyBehavior.MoveToNewCellOrProcessUpdate: case EnterKeyBehavior.MoveToNextField:
                        return dgv.BaseProcessDialogKey(Keys.Tab | (keyData & Keys.Shift));
                    case EnterKeyBehavior.TabToNextControl: case EnterKeyBehavior.NextControl: case EnterKeyBehavior.MoveToNextControl:
                        if (dgv.IsCurrentCellInEditMode) dgv.EndEdit();
                        return SelectNextControlFrom(this, (keyData & Keys.Shift) == 0);
                }
            }
            // tab out of the last column of the new-record row adds the record, which stays current
            if (k == Keys.Tab && (keyData & (Keys.Control | Keys.Alt | Keys.Shift)) == 0 && addingRow && dgv.CurrentCell != null
                && dgv.CurrentCell.RowIndex == editedRowIndex && dgv.CurrentCell.ColumnIndex == LastVisibleColumn())
            {
                int r = editedRowIndex;
                if (!EndPendingEdit(true) || addingRow) return true;
                int col = FirstVisibleColumn();
                if (r < dgv.Rows.Count && col >= 0) { try { dgv.CurrentCell = dgv.Rows[r].Cells[col]; } catch (InvalidOperationException) { } }
                return true;
            }
            // down from the last record goes to the new-record row
            if (k == Keys.Down && (keyData & (Keys.Control | Keys.Alt | Keys.Shift)) == 0 && canAddNew && !addingRow
                && dgv.CurrentCell != null && dgv.CurrentCell.RowIndex == bs.Count - 1)
            {
                if (dgv.IsCurrentCellInEditMode && !dgv.EndEdit()) return true;
                MoveTo(-1);
                return true;
            }
            if (k == Keys.F4 && dgv.CurrentCell != null)
            {
                var c = ColumnOfDgv(dgv.CurrentCell.ColumnIndex);
                if (c != null && HasEllipsis(c)) { RaiseColumnButtonClick(c); return true; }
            }
            if (k == Keys.Escape && dgv.IsCurrentCellInEditMode) { dgv.CancelEdit(); dgv.EndEdit(); return true; }
            if (k == Keys.Escape && (addingRow || rowDirty) && AcceptsEscape) { CancelCurrentEdit(); return true; }
            return dgv.BaseProcessDialogKey(keyData);
        }
        static bool SelectNextControlFrom(Control c, bool forward)
        {
            var f = c.FindForm();
            return f != null && f.SelectNextControl(c, forward, true, true, true);
        }

        int dialogKeyDepth;
        protected override bool ProcessDialogKey(Keys keyData)
        {
            if (dialogKeyDepth == 0 && ContainsFocus)
            {
                dialogKeyDepth++;
                try { if (ProcessInnerDialogKey(keyData)) return true; }
                finally { dialogKeyDepth--; }
                return false;
            }
            return base.ProcessDialogKey(keyData);
        }
        internal bool RouteDialogKey(Keys keyData)
        {
            if (dialogKeyDepth > 0) return dgv.BaseProcessDialogKey(keyData);
            return ProcessDialogKey(keyData);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) { try { dgv.DataSource = null; } catch (ArgumentException) { } bs.Dispose(); }
            base.Dispose(disposing);
        }

        /// <summary>
        /// A list given to the grid as it is, for lists that a BindingSource can't read alone: an IBindingList with
        /// untyped items and no ITypedList (a form that is its own record list), whose enumerator may be missing
        /// while it holds no data. Items are read by index; fields come from the first item.
        /// </summary>
        internal class ItemList : IBindingList, ITypedList, ICancelAddNew
        {
            readonly IBindingList list;
            ItemList(IBindingList list) { this.list = list; list.ListChanged += (s, e) => ListChanged?.Invoke(this, e); }
            internal static object Wrap(object source)
            {
                var l = source as IBindingList;
                if (l == null || source is ITypedList || source is IListSource) return source;
                foreach (Type i in source.GetType().GetInterfaces())
                    if (i.IsGenericType && i.GetGenericTypeDefinition() == typeof(IList<>)) return source;
                return new ItemList(l);
            }
            public PropertyDescriptorCollection GetItemProperties(PropertyDescriptor[] listAccessors)
            {
                if (list.Count == 0) return new PropertyDescriptorCollection(new PropertyDescriptor[0]);
                object first = list[0];
                return first == null ? new PropertyDescriptorCollection(new PropertyDescriptor[0]) : TypeDescriptor.GetProperties(first);
            }
            public string GetListName(PropertyDescriptor[] listAccessors) { return ""; }
            public IEnumerator GetEnumerator() { for (int i = 0; i < list.Count; i++) yield return list[i]; }
            public object this[int index] { get { return list[index]; } set { list[index] = value; } }
            public int Count { get { return list.Count; } }
            public int IndexOf(object value)
            {
                try { return list.IndexOf(value); }
                catch (NotSupportedException) { for (int i = 0; i < list.Count; i++) if (Equals(list[i], value)) return i; return -1; }
            }
            public bool Contains(object value) { return IndexOf(value) >= 0; }
            public int Add(object value) { return list.Add(value); }
            public void Insert(int index, object value) { list.Insert(index, value); }
            public void Remove(object value) { list.Remove(value); }
            public void RemoveAt(int index) { list.RemoveAt(index); }
            public void Clear() { list.Clear(); }
            public bool IsReadOnly { get { return list.IsReadOnly; } }
            public bool IsFixedSize { get { return list.IsFixedSize; } }
            public void CopyTo(Array array, int index) { for (int i = 0; i < list.Count; i++) array.SetValue(list[i], index + i); }
            public bool IsSynchronized { get { return false; } }
            public object SyncRoot { get { return this; } }
            public object AddNew() { return list.AddNew(); }
            public bool AllowNew { get { return list.AllowNew; } }
            public bool AllowEdit { get { return list.AllowEdit; } }
            public bool AllowRemove { get { return list.AllowRemove; } }
            public bool SupportsChangeNotification { get { return list.SupportsChangeNotification; } }
            public bool SupportsSearching { get { return list.SupportsSearching; } }
            public bool SupportsSorting { get { return list.SupportsSorting; } }
            public bool IsSorted { get { return list.SupportsSorting && list.IsSorted; } }
            public PropertyDescriptor SortProperty { get { return list.SupportsSorting ? list.SortProperty : null; } }
            public ListSortDirection SortDirection { get { return list.SupportsSorting ? list.SortDirection : ListSortDirection.Ascending; } }
            public void ApplySort(PropertyDescriptor property, ListSortDirection direction) { list.ApplySort(property, direction); }
            public void RemoveSort() { list.RemoveSort(); }
            public void AddIndex(PropertyDescriptor property) { list.AddIndex(property); }
            public void RemoveIndex(PropertyDescriptor property) { list.RemoveIndex(property); }
            public int Find(PropertyDescriptor property, object key) { return list.Find(property, key); }
            public void CancelNew(int itemIndex) { (list as ICancelAddNew)?.CancelNew(itemIndex); }
            public void EndNew(int itemIndex) { (list as ICancelAddNew)?.EndNew(itemIndex); }
            public event ListChangedEventHandler ListChanged;
        }

        /// <summary>The DataGridView that shows the grid; keys go first to the owning GridEX.</summary>
        internal class InnerGrid : DataGridView
        {
            readonly GridEX owner;
            public InnerGrid(GridEX owner) { this.owner = owner; DoubleBuffered = true; }
            protected override bool ProcessDialogKey(Keys keyData) { return owner.RouteDialogKey(keyData); }
            internal int changingCell;
            internal bool selectionPending;
            // Mono's grid binds its rows again when its window is made (the grid first shown): the real control's
            // current row doesn't change then, so no change of selection is told
            internal bool creatingHandle;
            protected override void OnHandleCreated(EventArgs e) { creatingHandle = true; try { base.OnHandleCreated(e); } finally { creatingHandle = false; } }
            // Mono's grid paints at once when a rebuild of its columns, adding them one by one to bound rows,
            // shows or hides its scroll bars, and reads columns not added yet: that paint waits for the rebuild's end.
            protected override void OnPaint(PaintEventArgs e) { if (owner.updating > 0) { Invalidate(); return; } base.OnPaint(e); }
            protected override bool SetCurrentCellAddressCore(int columnIndex, int rowIndex, bool setAnchorCellAddress, bool validateCurrentCell, bool throughMouseClick)
            {
                if (!owner.BeforeCurrentCellChange(CurrentCellAddress.Y, rowIndex)) return false;
                bool moved;
                changingCell++;
                try { moved = base.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick); }
                finally { changingCell--; }
                if (changingCell == 0 && selectionPending) { selectionPending = false; owner.OnSelectionChanged(EventArgs.Empty); }
                return moved;
            }
            internal bool BaseProcessDialogKey(Keys keyData) { return base.ProcessDialogKey(keyData); }
            // Mono's grid keeps in its selected rows the rows that leave it (a new data source, a
            // rebuild of the columns), and unselecting them later (ClearSelection, Dispose) throws:
            // they are dropped from the selection as they go.
            static readonly System.Reflection.FieldInfo selectedRowsField = typeof(DataGridView).GetField("selected_rows", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance);
            static readonly System.Reflection.FieldInfo listField = typeof(BaseCollection).GetField("list", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance);
            void DropRowsGoneFromSelection()
            {
                var rows = selectedRowsField == null || listField == null ? null : selectedRowsField.GetValue(this);
                var list = rows == null ? null : listField.GetValue(rows) as ArrayList;
                if (list == null) return;
                for (int i = list.Count - 1; i >= 0; i--)
                    if (!(list[i] is DataGridViewRow row) || row.DataGridView != this) list.RemoveAt(i);
            }
            protected override void OnRowsRemoved(DataGridViewRowsRemovedEventArgs e) { DropRowsGoneFromSelection(); base.OnRowsRemoved(e); }
            protected override void OnDataBindingComplete(DataGridViewBindingCompleteEventArgs e) { DropRowsGoneFromSelection(); base.OnDataBindingComplete(e); }
            protected override void OnColumnRemoved(DataGridViewColumnEventArgs e) { DropRowsGoneFromSelection(); base.OnColumnRemoved(e); }
            protected override void Dispose(bool disposing) { if (disposing) DropRowsGoneFromSelection(); base.Dispose(disposing); }
            protected override bool ProcessDataGridViewKey(KeyEventArgs e)
            {
                if (e.KeyCode == Keys.Delete && !IsCurrentCellInEditMode && owner.dgv.AllowUserToDeleteRows && CurrentRow != null && !CurrentRow.IsNewRow)
                { owner.Delete(); return true; }
                return base.ProcessDataGridViewKey(e);
            }
        }

        /// <summary>Row of totals under the grid, drawn aligned with the columns.</summary>
        class TotalsPanel : Panel
        {
            readonly GridEX g;
            public TotalsPanel(GridEX g) { this.g = g; DoubleBuffered = true; BackColor = SystemColors.Control; }
            protected override void OnPaint(PaintEventArgs e)
            {
                base.OnPaint(e);
                var dgv = g.dgv;
                int offset = dgv.RowHeadersVisible ? dgv.RowHeadersWidth : 0;
                foreach (GridEXColumn c in g.rootTable.Columns)
                {
                    if (c.AggregateFunction == AggregateFunction.None || c.dgvColumn == null || c.dgvColumn.DataGridView != dgv || !c.dgvColumn.Visible) continue;
                    var rect = dgv.GetColumnDisplayRectangle(c.dgvColumn.Index, false);
                    if (rect.Width == 0) continue;
                    object v = g.GetTotal(c, c.AggregateFunction);
                    string fmt = string.IsNullOrEmpty(c.TotalFormatString) ? c.FormatString : c.TotalFormatString;
                    string text = v is IFormattable f && !string.IsNullOrEmpty(fmt) ? f.ToString(fmt, CultureInfo.CurrentCulture) : Convert.ToString(v, CultureInfo.CurrentCulture);
                    var r = new Rectangle(rect.X, 0, rect.Width - 2, Height);
                    TextRenderer.DrawText(e.Graphics, text, g.Font, r, SystemColors.ControlText, System.Windows.Forms.TextFormatFlags.Right | System.Windows.Forms.TextFormatFlags.VerticalCenter);
                }
            }
        }
    }
}
