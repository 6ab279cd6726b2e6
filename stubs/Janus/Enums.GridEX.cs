// Stands in for the enumerations of the Janus WinForms controls in Janus.Windows.GridEX: the names and values
// that this program's designers and code use, collected from those files. Values are only kept and compared.
// InheritableBoolean and TriState hold False = 0 and True = -1, so the code's Boolean assignments (.Enabled = False,
// .Visible = True) and Boolean tests keep their meaning under VB's conversions.
namespace Janus.Windows.GridEX
{
    public enum InheritableBoolean { Default = 1, True = -1, False = 0 }
    public enum UpdateMode { AtCellUpdate, BeginEndEditCell, BoundControl, Cell, CellUpdate, Continuous, Default, Exclusive, Immediate, ImmediateUpdate, Inherit, Manual, NoUpdate, None, NotApplicable, OnSave, RowUpdate, Standard, Static, WhenEditingLeaves, WhenRequired, WhenSourceControlLostFocus, WhileEditing, WithoutUpdate }
    public enum EnterKeyBehavior { AutoEdit, ControlEnter, Default, Enter, EnterInEditOnly, EnterMovesNextControlOnLastCell, Field, ImmediateUpdate, MoveToNewCellOrProcessUpdate, MoveToNextCell, MoveToNextColumn, MoveToNextControl, MoveToNextField, NextCell, NextCellOrNewRecord, NextColumn, NextControl, None, PerformActionOnSingleLine, ProcessEnterKeyInternal, TabForward, TabNavigation, TabToNextCell, TabToNextColumn, TabToNextControl }
    public enum ButtonAppearance { Button, Default, Empty, Flat, Gradient, Office2003, Regular, Standard }
    public enum AggregateFunction { None, Sum, Average, Count, Min, Max, ValueCount, StdDeviation }
    public enum ComboStyle { Combo, DropDown, DropDownList, List }
    public enum EditType { NoEdit, TextBox, AutoComplete, Calendar, CalendarCombo, CheckBox, Combo, Custom, Default, DropDownList, Editable, ImageList, MultiColumnCombo, MultiColumnDropDown, NoTextEdit, ValueList, CalendarDropDown, ComboDropDownList, MaskEdit, MaskedEdit, MemoBox, MultiLineTextBox, NumericEdit, DropDown }
    public enum ButtonStyle { AlwaysVisible, AutoEdit, Automatic, BrowseButton, BrowseEllipsis, BrowseEllipsisButton, Button, ButtonCell, ButtonEmbedded, Custom, DropDown, DropDownButton, EditButton, Ellipsis, EllipsisButton, EmbeddedControl, Image, NoBorder, NoBorders, NoButton, None, PushButton, TextBox, ButtonCombo, Default, Link }
    public enum GridArea { Address, Cards, Cell, CellButton, CellCalendarButton, CellChildren, CellDropDown, CellEditorControl, CellValue, Column, ColumnButton, ColumnButtonArea, ColumnHeader, Content, ContextMenu, Data, DropDown, ExpandableCell, FilterRow, GroupByArea, GroupRow, Header, HeaderRow, ImageCell, InsertEditCell, NewRecordRow, NewRowCell, Record, RecordArea, RecordNavigator, RecordOrColumnHeader, RecordPlusHeader, RecordPreview, RecordRow, RecordSelector, RecordSelectorArea, Records, Row, RowHeader, RowIndicator, TopBorder, AfterHeader, BeforeHeader, Caption, CardCell, GroupByBox, GroupByBoxArea, HeaderCell, RecordsField, TotalRow,
        // The row selector at the left of a row is the row header the grid reports.
        RowSelector = RowHeader,
        // A click on a record's cells (the purchase order screen, 046).
        Cells = Cell }
    public enum NumericEditNullBehavior { AllowDBNull, AllowNull, BlanksControlValueAndHasErrorSetToNothing, ClearAlways, DBNull, Empty, EmptyString, KeepNull, Null, ResetValue, SetDBNullValue, SetToDBNull, SetToMinValue, StrictNull, UseEmptyStringForNull, ValidateZeroForValidValues, Value, ValueIsNull, Zero, ZeroOrNothing, ZeroValue, Nothing = Null }
    public enum TextAlignment { Empty, Near, Center, Far }
    public enum ColumnType { Text, Button, CheckBox, Image, ImageAndText, TextBox, Link }
    public enum RowType { Record, NewRecord, GroupHeader, GroupFooter, TotalRow, TableHeader, FilterRow }
    public enum BorderStyle { Default, Flat, None, Fixed3D, FixedSingle }
    public enum VisualStyle { Standard, Office2003, Office2007, VS2005 }
    public enum GridLines { Both, Horizontal, None, Vertical }
    public enum SortOrder { None, Ascending, Descending }
    public enum ConditionOperator { Equal, NotEqual, GreaterThan, GreaterThanOrEqualTo, LessThan, LessThanOrEqualTo, Contains, NotContains, BeginsWith, EndsWith, Between, NotBetween, IsEmpty, NotIsEmpty, IsNull, NotIsNull, In, NotIn }
    public enum NumericEditFormatMask { Currency, Custom, General, ListCurrencyFormat, None, Number, Standard }
    public enum TriState { Default = 1, True = -1, False = 0 }
    public enum CellSelectionMode { EntireRow, SingleCell }
    public enum NumericEditValueType { CurrencyTextBox, Double, GeneralNumericTextBox, Int32, Int64, Integer, NullableDecimal, SByte, UByte, Currency }
    public enum GroupTotals { Default, Never, Always, ExpandedGroup, False }
    public enum GroupMode { Default, Collapsed, Expanded }
    public enum ColumnBoundMode { Bound, Unbound, UnboundFetch }
    public enum SelectionMode { SingleSelection, MultipleSelection, MultipleSelectionSameTable }
    public enum ImageSource { Disk, ImageIndex, ImageList, ImageStream, Default }
    public enum FilterMode { Automatic, Advanced, None }
    public enum ScrollBars { Automatic, Both, None, Vertical }
    public enum UpDownStyle { AllowUpDown }
    public enum CellButtonDisplayMode { Always, MouseOver }
    public enum View { CardView, SingleCard, TableView }
    public enum SelectableCells { AllRows }
    public enum GroupRowVisualStyle { Office2003, Office2007 }
    public enum CellToolTip { Column }
    public enum CellLayoutMode { UseColumnSets, UseColumns }
    public enum TabKeyBehavior { ColumnNavigation, ControlNavigation, NextControl }
    public enum RowCheckState { Unchecked, Checked, Indeterminate }
    public enum NewRowEnterKeyBehavior { AddRowAndMoveToAddedRow }
    public enum ImageHorizontalAlignment { Empty, Near, Center, Far }
    public enum FormatMode { UseIFormattable }
    public enum FocusStyle { None }
    public enum EditTarget { Cell, EditText, Value, Text }
    public enum EditMode { EditOff, EditOn }
    public enum ColumnAutoSizeMode { DisplayedCellsAndHeader }
    public enum BackgroundGradientMode { WindowsXP }
    public enum AlphaMode { UseAlpha }
    public enum ImageVerticalAlignment { Empty, Near, Center, Far }
    public enum FilterEditType { Dropdown, TextBox }
}
