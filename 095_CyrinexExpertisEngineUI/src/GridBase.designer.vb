Imports System.ComponentModel
Imports Janus.Windows.CalendarCombo
Imports Janus.Windows.EditControls
Imports Janus.Windows.ExplorerBar
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports Cyrinex.Expertis.Engine.UI.GridControls
Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.UI.Dock
Imports Janus.Windows.UI.StatusBar
Imports Janus.Windows.UI.Tab

<System.Drawing.ToolboxBitmap(GetType(GridBase), "GridBase.ico")> _
Partial Public Class GridBase
	Inherits GridEX
	Implements ICICheck, ITranslated

#Region " Código generado por el Diseñador de componentes "

	'El Diseñador de componentes requiere esta declaración
	Private components As System.ComponentModel.IContainer

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Public WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
	Friend WithEvents DesignCaracteristic As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents HiddeColumn As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents FrozenColumn2 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents GroupColumn As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents AggregateFunction As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents SelectLayout As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents SaveLayout As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents SaveLayoutAs As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents DefaultLayout As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents RemoveLayout2 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents OpenDinamycFilter As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents ShowTotalRow2 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents ShowFilterRow2 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
	Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
	Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
	Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
	Friend WithEvents FormColumns As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents HeaderContextMenu As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents FormColumns1 As Janus.Windows.UI.CommandBars.UICommand   'Formulario de Columnas
    Friend WithEvents HiddeColumn1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents FrozenColumn1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GroupColumn1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents AggregateFunction1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents SelectLayout1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents SaveLayout1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents SaveLayoutAs1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents DefaultLayout1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents RemoveLayout1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ShowTotalRow1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ShowFilterRow1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents ClearDinamycFilter As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Functions As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents GroupByBox As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents TextLineColor As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents HeaderTextColor As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents GroupByBox1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents TextLineColor1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents HeaderTextColor1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents AdminContextMenu As Janus.Windows.UI.CommandBars.UIContextMenu
	Friend WithEvents SourceMenu As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents SaveGlobalLayoutMenu As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents RemoveLayoutGlobalMenu As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents SourceMenu1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Separator3 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents SaveGlobalLayoutMenu1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents RemoveLayoutGlobalMenu1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents ActionsContextMenu As Janus.Windows.UI.CommandBars.UIContextMenu
	Friend WithEvents LinesContextMenu As Janus.Windows.UI.CommandBars.UIContextMenu
	Friend WithEvents GroupByBox2 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents DeleteRows As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents DeleteRows1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CheckSelected As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents UnCheckSelected As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents CheckAll As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents UnCheckAll As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents ShowAllCheckedItems As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents ChecksSeparator As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents DeleteSeparator As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents CheckSelected1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents UnCheckSelected1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents CheckAll1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents UnCheckAll1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents ShowAllCheckedItems1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents GroupByBox3 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents AddColumnToDynamicFilter As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents AddColumnToDynamicFilter1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents AutoResizeColumn As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents AutoResizeColumn1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents ManagerLayouts As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents ManagerLayouts1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents AdminManagerLayouts As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents AdminSaveManagerLayout As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents AdminDeleteManagerLayout As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents AdminSaveManagerLayout1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Separator6 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents AdminDeleteManagerLayout1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Separator7 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents AdminManagerLayouts1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Separator8 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents ManagerLayouts2 As Janus.Windows.UI.CommandBars.UICommand
#End Region

	Private mUseCheck As Boolean
	Private mAllowUpdate As Boolean
	Private mCheckTable As DataTable
	Private mCheckFields As CheckFields = New CheckFields
	Private mstrKeyField As String
	Private mIsChecking As Boolean = False
	Private mLastSaveServerChecks As Guid
	Private mKeyFieldType As FilterType

	Public Event CheckFieldsAdding As CheckFieldsAddingEventHandler
	Public Event CheckFieldsAdded As CheckFieldsAddedEventHandler

	Private Const GRIDLAYOUTSEXTENSION As String = ".gxl"
	Private Const SHOW_TOTALROW As String = "Mostrar Fila Totales"
	Private Const HIDE_TOTALROW As String = "Ocultar Fila Totales"
	Private Const SHOW_FILTERROW As String = "Mostrar Fila Filtro"
	Private Const HIDE_FILTERROW As String = "Ocultar Fila Filtro"
	Private Const HIDE_COLUMN As String = "Ocultar "
	Private Const FROZEN_COLUMN As String = "Fijar "
	Private Const FREE_COLUMN As String = "Liberar "
	Private Const GROUPBY_COLUMN As String = "Agrupar por "
	Private Const DONTGROUPBY_COLUMN As String = "Desagrupar "
	Private mInitialLayoutTraslation As String
	Private Const Space As String = " "
	Private Const NOVIEWMENUTEXT As String = "No hay vista asociada"
	Private mFilter As Object
	Private mRequeryManually As Boolean
	Private mrsAggregateFCons As DataView
	Private mjsColContextMenu As GridEXColumn
	Private mSourceMenuText As String
	Private mAdvSearchColumns As AdvSearchColumns = New AdvSearchColumns
	Private mAdvOpenSearchColumn As AdvSearchColumn
	Private mNotInitialColumns As Hashtable
	Public mLayout As LayoutXml
	Protected m_Restriction As EntityRestriction
	Protected m_FieldSecurity As Hashtable

	Public Event FormattingColumns As FormattingColumnsEventHandler
	Public Event ColumnsFormatted As ColumnsFormattedEventHandler
	Public Event RecordsLoaded As RecordsLoadedEventHandler
	Public Event AdvSearchSelectionChanged As AdvSearchSelectionChangedEventHandler
	Public Event AdvSearchSetPredefinedFilter As AdvSearchSetPredefinedFilterEventHandler
	Public Event AdvSearchNotInList As AdvSearchNotInListEventHandler
	Public Event FilterModeChanged As FilterModeChangedEventHandler

	Private Const FILEEXTENSION As String = ".xml"
	Public Const INITIAL_LAYOUT As String = "Diseño Inicial"
	Private mLayoutsFile As String
	Private mGlobalLayout As GridLayout
	Private GLGridName As String
	Private mhstNoVisibleColumnsWithoutPropertisInLayout As Hashtable = New Hashtable
	Private mblnSetAdvSearchButton As Boolean = False
	Private advancedSearchObjects As Dictionary(Of String, AdvancedSearch)

	Public Event RecordChecked As ICICheck.RecordCheckedEventHandler Implements ICICheck.RecordChecked
	Public Event CheckingRecord As ICICheck.CheckingRecordEventHandler Implements ICICheck.CheckingRecord
	Public Event DataRowCountChanged As ICICheck.DataRowCountChangedEventHandler Implements ICICheck.DataRowCountChanged
	Public Event CheckedRecordsCountChanged As ICICheck.CheckedRecordsCountChangedEventHandler Implements ICICheck.CheckedRecordsCountChanged
	Public Event DraggingColumnToFilter As ICICheck.DraggingColumnToFilterEventHandler Implements ICICheck.DraggingColumnToFilter
	Public Event CheckingAllRecord As ICICheck.CheckingAllRecordEventHandler Implements ICICheck.CheckingAllRecord
	Public Event AllRecordChecked As ICICheck.AllRecordCheckedEventHandler Implements ICICheck.AllRecordChecked
	Public Event AddingColumnToDFilter As ICICheck.AddingColumnToDFilterEventHandler Implements ICICheck.AddingColumnToDFilter

	Private mShowAllCheckedRecords As Boolean = False
	Private mHiddeLayoutsContextMenu As Boolean = False
	Private _translations As TranslationEntry()
	Private ReadOnly _translationsBackingDict As Dictionary(Of String, TranslationEntry) = New Dictionary(Of String, TranslationEntry)

	Public Sub New()
		MyBase.New()

		InitializeComponent()

		DesignCaracteristic.Icon = Resources.ExchangeIcon
		GroupByBox.Icon = Resources.HideSelectionIcon
		TextLineColor.Icon = Resources.FontIcon
		HeaderTextColor.Icon = Resources.FontIcon
		FormColumns.Icon = Resources.ColumnsIcon
		HiddeColumn.Icon = Resources.HideFieldIcon
		FrozenColumn1.Icon = Resources.FixFieldIcon
		AggregateFunction.Icon = Resources.Underlined
		Functions.Icon = Resources.ReplaceIcon
		SelectLayout.Icon = Resources.DesignIcon
		SaveLayout.Icon = Resources.SaveIcon
		SaveLayoutAs.Icon = Resources.SaveAs2Icon
		RemoveLayout1.Icon = Resources.UnCheckAllIcon
		OpenDinamycFilter.Icon = Resources.FilterIcon
		ClearDinamycFilter.Icon = Resources.RedoIcon
		GroupColumn.Icon = Resources.HideSelectionIcon
		ShowTotalRow1.Icon = Resources.TotalRowIcon
		ShowFilterRow1.Icon = Resources.FilterRowIcon
		GroupByBoxVisible = False
		BackColor = Settings.TabsBackColor
		HeaderFormatStyle.BackColor = Settings.FormBackColor
		HeaderFormatStyle.ForeColor = Settings.LabelForeColor
		RowFormatStyle.BackColor = Settings.TabsBackColor
		FlatBorderColor = Settings.FlatBorderColor
		FilterRowFormatStyle.BackColor = Color.FromArgb(224, 224, 224)
		MyBase.TotalRowFormatStyle.BackColor = SystemColors.Info
		MyBase.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True
		SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
		VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
		VisualStyleAreas.CardsStyle = Janus.Windows.GridEX.VisualStyle.VS2005
		VisualStyleAreas.CheckBoxStyle = Janus.Windows.GridEX.VisualStyle.VS2005
		VisualStyleAreas.ControlBorderStyle = Janus.Windows.GridEX.VisualStyle.VS2005
		VisualStyleAreas.EditControlsStyle = Janus.Windows.GridEX.VisualStyle.VS2005
		VisualStyleAreas.GroupByBoxStyle = Janus.Windows.GridEX.VisualStyle.VS2005
		VisualStyleAreas.GroupRowsStyle = Janus.Windows.GridEX.VisualStyle.VS2005
		VisualStyleAreas.HeadersStyle = Janus.Windows.GridEX.VisualStyle.VS2005
		VisualStyleAreas.ScrollBarsStyle = Janus.Windows.GridEX.VisualStyle.VS2005
		VisualStyleAreas.TreeGliphsStyle = Janus.Windows.GridEX.VisualStyle.VS2005
		AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
		AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
		AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
		CheckSelected.Icon = Resources.Check2Icon
		UnCheckSelected.Icon = Resources.ChecksIcon
		CheckAll.Icon = Resources.CheckAllIcon
		UnCheckAll.Icon = Resources.UnCheckAllIcon
		ShowAllCheckedItems.Icon = Resources.ShowAllCheckedIcon
		RemoveLayoutGlobalMenu.Icon = Resources.CancelIcon
		SaveGlobalLayoutMenu.Icon = Resources.CheckIcon
		SourceMenu.Icon = Resources.Filter2Icon
		mSourceMenuText = NOVIEWMENUTEXT
		AutoResizeColumn.Text = ExpertisApp.Traslate("Ajustar Columnas")
		Dim advSearchIcon As System.Drawing.Icon = New System.Drawing.Icon(Resources.AdvSearchIcon, 16, 16)
		AddColumnToDynamicFilter.Image = advSearchIcon.ToBitmap()
		DefaultLayout.Icon = Resources.DefaultDesignIcon
		ManagerLayouts.Icon = Resources.GeneralDesignIcon
		AdminManagerLayouts.Icon = Resources.GeneralDesignIcon
		AdminSaveManagerLayout.Icon = Resources.SaveAs2Icon
		AdminDeleteManagerLayout.Icon = Resources.DeleteIcon
		mInitialLayoutTraslation = ExpertisApp.Traslate(INITIAL_LAYOUT)
		EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
		TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ColumnNavigation
		NewRowEnterKeyBehavior = Janus.Windows.GridEX.NewRowEnterKeyBehavior.AddRowAndMoveToAddedRow
	End Sub
End Class
