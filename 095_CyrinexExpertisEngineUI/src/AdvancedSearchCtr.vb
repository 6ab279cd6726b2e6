' Advanced-search user control (a partial class) that sets up its Janus toolbar, result grid and
' filter panel and keeps the search state in private fields. The constructor runs the designer's
' InitializeComponent, gives each toolbar command its icon, hides and captions the field-list
' frame, then calls Initialize. After that it adjusts the grid's header context menu, attaches
' drag handlers to the filter panel and finally calls TraslateCommands. Dispose releases the
' designer's component container before handing off to the base UserControl.
#Region " Imports "

Imports Cyrinex.Expertis.Engine.DAConstants
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine

#End Region

Partial Public Class AdvancedSearchCtr
    Inherits System.Windows.Forms.UserControl

#Region " Constants "

    Private Const VERSPACE As Integer = 28

    Private Const VERSPACEFRAMEANDGRID As Integer = 8

    Private Const MAXNUMBEROFFILTERCRITERIA As Integer = 10

#End Region

#Region " Properties "

    ''' <summary>
    ''' Public field rather than property, so any caller can assign it directly and no change
    ''' notification is raised.
    ''' </summary>
    Public ParentAdvancedSearch As AdvancedSearchCtr

#End Region

#Region " Events "

    ''' <summary>
    ''' Declared WithEvents so Handles clauses in this class follow whichever AdvancedSearch
    ''' instance is currently assigned here.
    ''' </summary>
    Private WithEvents mobjAdvancedSearch As AdvancedSearch

#End Region

#Region " Compiler Directives "

    ' Will export to Excel format
#Const gblnEXPORT_EXCEL_FORMAT = False

#End Region

#Region " Members "

    Friend WithEvents eleExportExcelFormat1 As Janus.Windows.UI.CommandBars.UICommand

    ''' <summary>
    ''' Starts as None until a behaviour mode is assigned.
    ''' </summary>
    Private mBehaviourMode As AdvSearchBehaviourMode = AdvSearchBehaviourMode.None

    Private mFolderName As String

    Private mDFFileName As String

    Private mdtResultadoFiltro As DataTable

    Private mrstSelectedRow As DataTable

    Private mAdvSearchInfo As AdvancedSearchInfo

    Private mstrEntity As String

    Private mViewName As String

    Private mblnShowFilter As Boolean

    Private mblnAutoHideFilter As Boolean

    Private mblnIsOpen As Boolean
    ' indicates if the object is already open

    Private mblnKeepDataOnClose As Boolean

    Private mfltPredefinedFilter As IFilter

    ''' <summary>
    ''' Defaults to False, so a predefined filter is not forced unless this is set.
    ''' </summary>
    Private mForcePredefinedFilter As Boolean = False

    Private mfltFilter As Filter

    Private mSourceObject As Object

    Private mRecursiveSearchField As String

    Friend mCurrentDynamicFilter As DynamicFilter

    Private mLayoutsFile As String

#End Region ' Members

#Region " Events "

    ''' <summary>
    ''' Public events that host forms subscribe to, through AddHandler or a WithEvents field.
    ''' </summary>
    Public Event SelectionChanged As SelectionChangedEventHandler


    Public Event SetPredefinedFilter As SetPredefinedFilterEventHandler

    Public Event NotInList As NotInListEventHandler
    'Se usara en el form de respuesta para poder añadir los parámetros necesarios y enviar los datos a la BD externa(ICSE)
    Public Event CreatingNewAdvSearch As CreatingNewAdvSearchEventHandler

    Public Event ClosingNewAdvSearch As ClosingNewAdvSearchEventHandler

    Public Event FilterComposing As FilterComposingEventHandler

    Public Event CreatingNewControl As CreatingNewControlEventHandler

    'PlaN DE PRUEBAS SJ-2008-244
    Public Event CurrentFilterChanged As CurrentFilterChangedEventHandler

#End Region

#Region " Initialize "

    ''' <summary>
    ''' The call order matters: the command, frame and grid objects used below are created by
    ''' InitializeComponent, so touching them before it would throw a NullReferenceException.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        Me.Toolbar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.Office2007

        Me.eleAlwaysOnTop.Icon = Resources.OnTopIcon
        Me.eleShowFilter.Icon = Resources.ShowSelectionIcon
        Me.eleAutoHide.Icon = Resources.HideSelectionIcon
        Me.eleGroup.Icon = Resources.GroupIcon
        Me.eleCard.Icon = Resources.CardsIcon
        Me.eleProperties.Icon = Resources.PropertiesIcon
        Me.eleFilter.Icon = Resources.FilterIcon
        Me.eleErase.Icon = Resources.EraseIcon
        Me.elePrint.Icon = Resources.Print2Icon
        Me.eleExport.Icon = Resources.Export2Icon
        Me.eleExportExcel.Icon = Resources.ExportToExcelIcon
        Me.eleExportExcelFormat.Icon = Resources.ExportToExcelFormatIcon
        Me.eleClose.Icon = Resources.CancelIcon
        Me.eleViewFields.Icon = Resources.ColumnsIcon
        Me.eleFilterLayout.Icon = Resources.FiltersSavedIcon
        Me.eleRemoveFilterField.Icon = Resources.DeleteIcon
        Me.eleRemoveResultField.Icon = Resources.DeleteIcon


        Me.eleNewDynamicFilter.Icon = Resources.FilterNewIcon
        Me.eleSaveCurrentDynamicFilter.Icon = Resources.SaveIcon
        Me.eleSaveCurrentDynamicFilterAS.Icon = Resources.SaveAs2Icon
        Me.eleRemoveDynamicFilter.Icon = Resources.DeleteIcon

        ' The field-list frame starts hidden, and its caption is passed through
        ' ExpertisApp.Traslate.
        Me.fraFields.Visible = False
        Me.fraFields.Text = ExpertisApp.Traslate("Lista de Campos")
        Me.BackColor = Settings.FormBackColor

        ' Initialize runs after the icons, frame and back colour are set but before the grid and
        ' drag-drop setup.
        Me.Initialize()

        GridAdvSearch.HiddenLayoutsContextMenu(True)
        ' EnterKeyBehavior.None makes the result grid take no action of its own when Enter is
        ' pressed.
        GridAdvSearch.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None

        GridAdvSearch.AutoResizeColumnsCommandVisible = True


        ' Extends the grid's existing "HeaderContextMenu" with a separator and then this control's
        ' remove-result-field command, so the command shows up on column headers.
        Me.GridAdvSearch.UiCommandManager1.ContextMenus("HeaderContextMenu").Commands.AddSeparator()
        Me.GridAdvSearch.UiCommandManager1.ContextMenus("HeaderContextMenu").Commands.Add(Me.eleRemoveResultField)

        ' Hides the grid's own "HiddeColumn" header command, leaving the added remove command in
        ' its place.
        Me.GridAdvSearch.UiCommandManager1.ContextMenus("HeaderContextMenu").Commands("HiddeColumn").Visible = Janus.Windows.UI.InheritableBoolean.False

        ' These handlers are attached at runtime with AddHandler rather than through Handles
        ' clauses, so pnlFilter accepts drag-enter, drag-over and drop.
        AddHandler pnlFilter.DragEnter, AddressOf LabelDragEnter
        AddHandler pnlFilter.DragOver, AddressOf LabelDragOver
        AddHandler pnlFilter.DragDrop, AddressOf LabelDragDrop


        ' Runs last, after every command above has been configured.
        TraslateCommands()
    End Sub

#End Region

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, as in finalization, managed components are left alone; the base
        ' Dispose is called in both cases.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Designer-created toolbar commands, declared WithEvents so their click handlers can be bound
    ''' with Handles.
    ''' </summary>
    Friend WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents eleAlwaysOnTop As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleShowFilter As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleAutoHide As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleGroup As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleCard As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleProperties As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleFilter As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleErase As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents elePrint As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleExport As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleExportXML As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleExportExcel As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleExportExcelFormat As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleExportCSV As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Toolbar As Janus.Windows.UI.CommandBars.UICommandBar
    Private btnDragDrop As Button

End Class
