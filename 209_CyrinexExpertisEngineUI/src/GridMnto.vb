' Shows an entity's records in a grid and adds a dockable advanced-search panel, report and export
' commands, per-entity actions and function-key shortcuts. The constructor only styles the
' commands. OnLoad loads the data with a Requery, applies the restriction flags, builds the report
' submenu from Descriptor, and then configures the advanced search and its title stack. Every
' assignment to RecordsState runs SetNavigationCommandsState, and the function keys check those
' same enabled flags before they act. A row chosen in the advanced search goes through
' SelectionChanged to FindRecord, and the ReportManager events are raised again with this form as
' the sender.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI.Resources

 ''' <summary>
''' Formulario base para el manenimiento de una Entidad
 ''' </summary>
 ''' <remarks></remarks>
Partial Public Class GridMnto
   Inherits FormBase

   ''' <summary>
   ''' Saved placement of the search panel, read in OnLoad and set to Docked when nothing was saved.
   ''' It stays Nothing until OnLoad, so OpenAdvancedSearch, DockChanged and SavePosition do nothing
   ''' before the form loads.
   ''' </summary>
   Private mAdvSearchPostion As AdvancedSearchCtr.AdvancedSearchPosition
   ''' <summary>
   ''' True only while OpenAdvancedSearch moves the panel, so that SavePosition ignores the
   ''' LocationChanged and SizeChanged events that this code itself raises.
   ''' </summary>
   Private mSearchClick As Boolean = False
   ''' <summary>
   ''' Stack of entity names for the open advanced searches. Element 0 is the form's entity, set in
   ''' OnLoad, and every nested search pushes one more name. While it is Nothing the create and
   ''' close handlers skip their work.
   ''' </summary>
   Private mTitle As String()
   ''' <summary>
   ''' Translated prefix that SetTitle puts before the first entity name.
   ''' </summary>
   Private mAdvSearchTitle As String

   ''' <summary>
   ''' These events are raised again from the ReportManager handlers below with the form as sender,
   ''' so code using this form can adjust the reports that OpenReport opens.
   ''' </summary>
   Public Event SetReportDesignObjects(ByVal sender As Object, ByVal e As ReportDesignObjectsEventArgs)
   Public Event SetReportExportOptions(ByVal sender As Object, ByVal e As ReportExportOptionsEventArgs)
   Public Event SetReportSelectionCriteria(ByVal sender As Object, ByVal e As ReportSelectionCriteriaEventArgs)
   Public Event SetReportDataSource(ByVal sender As Object, ByVal e As ReportDataSourceEventArgs)
   Public Event ReportExported(ByVal sender As Object, ByVal e As ReportExportedEventArgs)

   Public Sub New()
     MyBase.New()

     'El Diseñador de Windows Forms requiere esta llamada.
     InitializeComponent()

     ' The bars keep these styles, but the commands set further down override them to show only an
     ' image.
     Me.Toolbar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.Text
     Me.MenuBar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.Default

     'Добавляем иконки
     Find.Icon = AdvSearchIcon
     [Search].Icon = FilterIcon
     Requery.Icon = RefreshIcon
     Print.Icon = PrintIcon
     Export.Icon = ExportIcon
     Excel.Icon = ExportToExcelIcon
     ExcelFormat.Icon = ExportToExcelFormatIcon
     Ok.Icon = CheckIcon
     Cancel.Icon = CancelIcon
     ExecuteActions.Icon = PlayIcon
     ' Modificamos el comportamiento del Grid por Defecto
     Me.Grid.RelationMode = RelationMode.Master
     ' Each of these commands shows only its image, and its text is replaced with two spaces
     ' instead of keeping the design-time caption.
     Cancel.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
     Cancel.Text = "  "

     Export.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
     Export.Text = "  "

     Find.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
     Find.Text = "  "

     FindText.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
     FindText.Text = "  "

     Ok.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
     Ok.Text = "  "

     Print.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
     Print.Text = "  "

     Requery.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
     Requery.Text = "  "

     [Search].CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
     [Search].Text = "  "

     ' The text box inside FindText1 is hooked so that Enter runs FindRecord and the
     ' numeric-keypad decimal key types the culture's separator.
     AddHandler FindText1.GetTextBox.KeyDown, AddressOf FindTextKeyDown
     AddHandler FindText1.GetTextBox.KeyPress, AddressOf FindTextKeyPress

     Me.Grid.ColumnAutoResize = True
     ' The icon is taken at 16x16 before it is converted into the search panel's bitmap.
     Dim searchIcon As New System.Drawing.Icon(AdvSearchIcon, 16, 16)
     uiSearch.Image = searchIcon.ToBitmap()
   End Sub

#Region "Búsqueda Avanzada"

   ''' <summary>
   ''' Builds the panel caption from the prefix, the first name, and each further name after a
   ''' backslash, all translated. For example, a stack {"Cliente","Pedido"} gives "&lt;prefix&gt;
   ''' Cliente\Pedido" after translation. When mTitle is Nothing the caption is left unchanged.
   ''' </summary>
   Private Sub SetTitle()
     Dim title As String = Nothing
     If Not mTitle Is Nothing Then
       For Each tit As String In mTitle
         If title Is Nothing Then
           title = mAdvSearchTitle & " " & ExpertisApp.Traslate(tit)
         Else
           title &= "\" & ExpertisApp.Traslate(tit)
         End If
       Next
       uiSearch.Text = title
     End If
   End Sub

   Private Sub AdvancedSearchUtility1_CreatingNewAdvSearch(ByVal sender As Object, ByRef e As AdvSearchCreateEventArgs) Handles AdvancedSearchUtility1.CreatingNewAdvSearch
     If Not mTitle Is Nothing Then
       ' ReDim Preserve to the current Length adds one slot, so 2 names become 3 and the new
       ' entity takes the last slot.
       ReDim Preserve mTitle(mTitle.Length)
       mTitle(mTitle.Length - 1) = e.CreatedDynamicSearch.EntityName
       SetTitle()
     End If
   End Sub

   Private Sub AdvancedSearchUtility1_ClosingNewAdvSearch(ByVal sender As Object, ByRef e As AdvSearchCreateEventArgs) Handles AdvancedSearchUtility1.ClosingNewAdvSearch
     If Not mTitle Is Nothing Then
       ' The new array has Length-1 elements and receives every name except the last, so 3 names
       ' become 2. This assumes each close follows a matching create.
       Dim newT(mTitle.Length - 2) As String
       Array.Copy(mTitle, newT, mTitle.Length - 1)
       mTitle = newT
       SetTitle()
     End If
   End Sub

   Private Sub Search_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles [Search].Click
     If Not DesignMode Then
       OpenAdvancedSearch()
     End If
   End Sub

   ''' <summary>
   ''' A docked panel is shown as auto-hide and slid out. A floating panel gets its saved location
   ''' and size back. mSearchClick covers these assignments so that SavePosition does not save the
   ''' intermediate values.
   ''' </summary>
   Public Sub OpenAdvancedSearch()
     If Not mAdvSearchPostion Is Nothing Then
       mSearchClick = True
       uiAdditionalPanel.Closed = False
       uiAdditionalPanel.DockState = mAdvSearchPostion.DockState
       If mAdvSearchPostion.DockState = Janus.Windows.UI.Dock.PanelDockState.Docked Then
         uiAdditionalPanel.AutoHide = True
         uiAdditionalPanel.AutoHideActive = True
       Else
         uiAdditionalPanel.AutoHide = False
         uiAdditionalPanel.AutoHideActive = False
         uiAdditionalPanel.FloatingLocation = mAdvSearchPostion.FloatingLocation
         uiAdditionalPanel.FloatingSize = mAdvSearchPostion.FloatingSize
       End If
       mSearchClick = False
     End If
   End Sub

   Private Sub AdvancedSearchUtility1_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvancedSearchUtility1.SelectionChanged
     ' An empty or missing selection is ignored. Otherwise listeners are told first, then the grid
     ' row is found, a floating panel closes so the grid can be seen, and focus goes back to the
     ' main panel.
     If e.Selected IsNot Nothing AndAlso e.Selected.Rows.Count > 0 Then
       OnSelectionChanged(e)
       FindRecord(e.Selected)
       If uiAdditionalPanel.DockState = Janus.Windows.UI.Dock.PanelDockState.Floating Then
         uiAdditionalPanel.Closed = True
       End If
       MainPanel.Focus()
     End If
   End Sub

#End Region

   ''' <summary>
   ''' Called with the text typed in the find box. Only the first entry of NavigationFields is used,
   ''' because the loop exits on its first pass, so "IDCliente;Nombre" searches IDCliente.
   ''' </summary>
   Private Sub FindRecord(ByVal findValue As Object)
     If Len(NavigationFields) = 0 Then
       ExpertisApp.GenerateMessage("No se ha especificado un campo de búsqueda.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
     Else
       Dim fld() As String
       Dim fldName As String = Nothing
       fld = NavigationFields.Split(";"c)
       ' Posicionamos el foco en el registro
       Dim i As Integer
       For i = 0 To fld.GetLength(0) - 1
         fldName = CStr(fld.GetValue(i))
         Exit For
       Next
       ' The second Find, with a different start row and direction, runs only when the first finds
       ' nothing, and the warning appears only when both fail.
       If Not Grid.Find(Grid.RootTable.Columns(fldName), Janus.Windows.GridEX.ConditionOperator.Equal, findValue, -1, 1) Then
         If Not Grid.Find(Grid.RootTable.Columns(fldName), Janus.Windows.GridEX.ConditionOperator.Equal, findValue, 0, -1) Then
           ExpertisApp.GenerateMessage("No existe el registro", MessageBoxButtons.OK, MessageBoxIcon.Warning)
         End If
       End If
     End If
   End Sub

   ''' <summary>
   ''' Takes the value of the first navigation field from row 0 of the selection; SelectionChanged
   ''' calls it only when Rows.Count &gt; 0. A miss shows a critical MsgBox instead of
   ''' GenerateMessage.
   ''' </summary>
   Private Sub FindRecord(ByRef findValue As DataTable)
     Dim value As Object = Nothing
     If Len(NavigationFields) = 0 Then
       ExpertisApp.GenerateMessage("No se ha especificado un campo de búsqueda.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
     Else
       Dim fld() As String
       Dim fldName As String = Nothing
       fld = NavigationFields.Split(";"c)
       ' Posicionamos el foco en el registro
       Dim i As Integer
       For i = 0 To fld.GetLength(0) - 1
         fldName = CStr(fld.GetValue(i))
         value = findValue.Rows(0).Item(fldName)
         Exit For
       Next
       ' Same two-step Find as the Object overload, using the value taken from the selected row.
       If Not Grid.Find(Grid.RootTable.Columns(fldName), Janus.Windows.GridEX.ConditionOperator.Equal, value, -1, 1) Then
         If Not Grid.Find(Grid.RootTable.Columns(fldName), Janus.Windows.GridEX.ConditionOperator.Equal, value, 0, -1) Then
           MsgBox("No existe el registro", MsgBoxStyle.Critical, ExpertisApp.Title())
         End If
       End If
     End If
   End Sub

   Private Sub AdvancedSearchUtility1_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvancedSearchUtility1.SetPredefinedFilter
     ' Passes the predefined-filter request on to the form's own handler so that subclasses can
     ' supply it.
     OnSetPredefinedFilter(e)
   End Sub

   Private Sub uiAdditionalPanel_DockChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiAdditionalPanel.DockChanged
     ' Every dock change is saved through the active search. Location and size are saved
     ' separately in SavePosition.
     If Not mAdvSearchPostion Is Nothing Then
       mAdvSearchPostion.DockState = uiAdditionalPanel.DockState
       AdvancedSearchUtility1.ActiveAdvancedSearch.SaveAdvSearchPosition(mAdvSearchPostion)
     End If
   End Sub

   Private Sub SavePosition(ByVal sender As Object, ByVal e As EventArgs) Handles uiAdditionalPanel.LocationChanged, uiAdditionalPanel.SizeChanged
     ' Only a floating panel's size and location are saved, and never while OpenAdvancedSearch is
     ' applying them.
     If Not mAdvSearchPostion Is Nothing AndAlso Not mSearchClick AndAlso uiAdditionalPanel.DockState = Janus.Windows.UI.Dock.PanelDockState.Floating Then
       mAdvSearchPostion.FloatingSize = uiAdditionalPanel.FloatingSize
       mAdvSearchPostion.FloatingLocation = uiAdditionalPanel.FloatingLocation
       AdvancedSearchUtility1.ActiveAdvancedSearch.SaveAdvSearchPosition(mAdvSearchPostion)
     End If
   End Sub

   Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
     If Not DesignMode Then
       ' The data source is cleared and the state set to Initialize before the first Requery,
       ' which leaves only the search commands enabled during loading.
       Me.Grid.DataSource = Nothing
       Me.RecordsState = RecordsState.Initialize
       GotoRecord(Cyrinex.Expertis.Engine.DataProviderActions.Requery)
       ' Runs after the Initialize state has set the command flags, so the flags it clears are not
       ' re-enabled by that step.
       ApplySecurity()
       ' Vamos a por los report
       Try
         Me.AdvancedSearchUtility1.ActiveAdvancedSearch.BehaviourMode = Cyrinex.Expertis.Engine.AdvSearchBehaviourMode.AdvancedSearch
         Dim cmd As Janus.Windows.UI.CommandBars.UICommand
         Dim rInfo As ReportInfo
         ExpertisApp.TraslateCommandBars(UiCommandManager1.CommandBars)
         If Not ProgramInfo Is Nothing Then
           Text = ProgramInfo.FormCaption
           Me.uiMainPanelGrid.Image = ExpertisApp.GetPicture(ProgramInfo.Icon, ExpertisApp.DefaultImagePath)
         End If
         Me.uiMainPanelGrid.ImageAlignment = Janus.Windows.UI.Dock.PanelImageAlignment.Near
         If Not Descriptor Is Nothing Then
           ' Each report becomes a Print submenu item keyed by ReportId, with its ReportInfo in
           ' Tag for OpenReport to read.
           For Each rInfo In Descriptor.Reports
             cmd = New Janus.Windows.UI.CommandBars.UICommand
             cmd.Key = rInfo.ReportId.ToString
             cmd.Text = rInfo.Caption
             cmd.Tag = rInfo
             AddHandler cmd.Click, AddressOf OpenReport
             Print.Commands.Add(cmd)
           Next
         End If
       Catch
       End Try
       ' The order matters: the entity and its layouts file (for example Articulo.Layouts.xml in
       ' AdvancedSearchFolder) must be set before the layout is read, then the filter is set
       ' before the controls are initialised and the criteria are loaded.
       Me.AdvancedSearchUtility1.ActiveAdvancedSearch.EntityName = Me.EntityName
       Me.AdvancedSearchUtility1.ActiveAdvancedSearch.LayoutsFile = IO.Path.Combine(ExpertisApp.AdvancedSearchFolder, String.Concat(Me.EntityName, ".Layouts.xml"))
       Me.AdvancedSearchUtility1.ActiveAdvancedSearch.GetLayoutXml()
       Me.AdvancedSearchUtility1.ActiveAdvancedSearch.PredefinedFilter = Me.FilterCriteria
       Me.AdvancedSearchUtility1.ActiveAdvancedSearch.InitFilterControls()
       Me.AdvancedSearchUtility1.ActiveAdvancedSearch.LoadFilterCriteria()

       ' The saved placement is read only after the search knows its entity; when nothing is saved
       ' it falls back to Docked.
       mAdvSearchPostion = AdvancedSearchUtility1.ActiveAdvancedSearch.ReadAdvSearchPosition
       If mAdvSearchPostion Is Nothing Then
         mAdvSearchPostion = New AdvancedSearchCtr.AdvancedSearchPosition(Janus.Windows.UI.Dock.PanelDockState.Docked)
       End If

       ' HideAdditionalPanel takes precedence. A saved floating state leaves the panel's Closed
       ' flag as designed.
       If mHideAdditionalPanel Then
         uiAdditionalPanel.Closed = True
       ElseIf mAdvSearchPostion.DockState = Janus.Windows.UI.Dock.PanelDockState.Docked Then
         uiAdditionalPanel.Closed = False
         uiAdditionalPanel.AutoHide = True
       End If
       ' Each load resets the title stack to the form's entity alone.
       ReDim mTitle(0)
       mAdvSearchTitle = ExpertisApp.Traslate("B.Avanzada")
       mTitle(0) = Me.EntityName
       SetTitle()
     End If
     ' The filter is kept here so that a reference comparison after the base OnLoad can tell
     ' whether a handler replaced it.
     Dim filtro As IFilter = Me.FilterCriteria
     MyBase.OnLoad(e)
     ' A Load handler that sets the form's filter asks for the data under it.
     If Not DesignMode AndAlso Not Object.ReferenceEquals(filtro, Me.FilterCriteria) Then GotoRecord(Cyrinex.Expertis.Engine.DataProviderActions.Requery)
   End Sub

   Private Sub ApplySecurity()
     ' Denied update disables editing, deleting and commands as well as inserting. Denied insert
     ' and delete are checked only when update is allowed.
     If CInt(Me.Restriction And Cyrinex.Expertis.Engine.EntityRestriction.DenyUpdate) <> 0 Then
       grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
       grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
       grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
       [Search].Enabled = Janus.Windows.UI.InheritableBoolean.False
       Print.Enabled = Janus.Windows.UI.InheritableBoolean.False
       Requery.Enabled = Janus.Windows.UI.InheritableBoolean.False
       Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
     Else
       If CInt(Me.Restriction And Cyrinex.Expertis.Engine.EntityRestriction.DenyInsert) <> 0 Then
         grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
       End If
       If CInt(Me.Restriction And Cyrinex.Expertis.Engine.EntityRestriction.DenyDelete) <> 0 Then
         grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
       End If
     End If
   End Sub

   ''' <summary>Entidad Base del mantenimiento</summary>
   <System.ComponentModel.Category("Expertis")> _
   Public Overrides Property EntityName() As String
     Get
       ' The grid holds the value. The setter writes both the base and the grid so that the two
       ' stay the same.
       Return Grid.EntityName
     End Get
     Set(ByVal Value As String)
       MyBase.EntityName = Value
       Grid.EntityName = Value
     End Set
   End Property

   <System.ComponentModel.Category("Expertis")> _
   Public Overrides Property ViewName() As String
     Get
       ' Read from the grid and written to both the base and the grid, in the same way as
       ' EntityName.
       Return Grid.ViewName
     End Get
     Set(ByVal Value As String)
       MyBase.ViewName = Value
       Grid.ViewName = Value
     End Set
   End Property

   ''' <summary>Cadena de Busqueda</summary>
   <System.ComponentModel.Category("Expertis")> _
   Public Overrides Property NavigationFields() As String
     Get
       ' Semicolon-separated list of fields. FindRecord uses only its first entry.
       Return MyBase.NavigationFields
     End Get
     Set(ByVal Value As String)
       MyBase.NavigationFields = Value
     End Set
   End Property

   ''' <summary>Establece un criterio de selección de datos al formulario</summary>
   Public Overrides Property FilterCriteria() As Cyrinex.Expertis.Engine.IFilter
     Get
       Return MyBase.FilterCriteria
     End Get
     Set(ByVal Value As Cyrinex.Expertis.Engine.IFilter)
       MyBase.FilterCriteria = Value
       ' A non-null filter is wrapped as the only child of a new Filter before it goes to the
       ' grid, and Nothing clears the grid filter.
       If Not Value Is Nothing Then
         Dim f As New Cyrinex.Expertis.Engine.Filter
         f.Add(Value)
         grid.Filter = f
       Else
         grid.Filter = Nothing
       End If
     End Set
   End Property

   Private Sub Ok_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Ok.Click
     If Not DesignMode Then
       ' Same action as F9, which also runs only while Ok is enabled.
       UpdateChanges()
     End If
   End Sub
   Private Sub Cancel_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Cancel.Click
     If Not DesignMode Then
       CancelEdit()
     End If
   End Sub

   ''' <summary>
   ''' Cancels pending edits only when no OnRecordCanceling handler sets Cancel. The order matters:
   ''' first the form binding, the grid and the sub-forms drop their current edits, then
   ''' LastRetriveData.RejectChanges restores the rows, then the bindings are refreshed so controls
   ''' show the restored values. Finally the state returns to Saved, which re-enables the
   ''' navigation commands.
   ''' </summary>
   Private Sub CancelEdit()
     Dim cancelArgs As New System.ComponentModel.CancelEventArgs
     Me.OnRecordCanceling(cancelArgs)
     If Not cancelArgs.Cancel Then
       Me.CancelData()
       Dim cmgr As CurrencyManager
       ' Currency manager for the bindings of the form itself, as opposed to its sub-forms.
       cmgr = CType(Me.BindingContext(Me), CurrencyManager)
       cmgr.CancelCurrentEdit()
       Me.Grid.CancelCurrentEdit()
       Me.ChildCancelEdit(Me)
       LastRetriveData.RejectChanges()
       ' Fetched again after RejectChanges so that Refresh shows the restored rows.
       cmgr = CType(Me.BindingContext(Me), CurrencyManager)
       cmgr.Refresh()
       Me.ChildRefreshEdit(Me)
       Me.RecordsState = RecordsState.Saved
       Me.OnRecordCanceled(New EventArgs)
     End If
   End Sub

   ''' <summary>
   ''' Walks the whole control tree and cancels the current edit of every SubFormBase it finds,
   ''' including sub-forms nested inside others. An exception ends the walk silently at that point.
   ''' </summary>
   Private Sub ChildCancelEdit(ByVal parentControl As Windows.Forms.Control)
     Try
       Dim ctrl As Control
       For Each ctrl In parentControl.Controls
         If TypeOf ctrl Is SubFormBase Then
           Dim cmg As CurrencyManager
           cmg = CType(Me.BindingContext(ctrl), CurrencyManager)
           If cmg IsNot Nothing Then
             cmg.CancelCurrentEdit()
           End If
         End If
         If ctrl.Controls.Count > 0 Then
           ChildCancelEdit(ctrl)
         End If
       Next
     Catch ex As Exception

     End Try
   End Sub

   ''' <summary>
   ''' Same walk as ChildCancelEdit but calls Refresh instead. CancelEdit runs it only after
   ''' RejectChanges.
   ''' </summary>
   Private Sub ChildRefreshEdit(ByVal parentControl As Windows.Forms.Control)
     Try
       Dim ctrl As Control
       For Each ctrl In parentControl.Controls
         If TypeOf ctrl Is SubFormBase Then
           Dim cmg As CurrencyManager
           cmg = CType(Me.BindingContext(ctrl), CurrencyManager)
           If cmg IsNot Nothing Then
             cmg.Refresh()
           End If
         End If
         If ctrl.Controls.Count > 0 Then
           ChildRefreshEdit(ctrl)
         End If
       Next
     Catch ex As Exception

     End Try
   End Sub

   Private Sub Excel_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Excel.Click
     If Not DesignMode Then
       Dim source As Object = Grid.DataSource
       ' Both exports run only when the grid has a data source.
       If Not source Is Nothing Then
         Grid.ExportToExcel()
       End If
     End If
   End Sub
   Private Sub ExcelFormat_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ExcelFormat.Click
     If Not DesignMode Then
       Dim source As Object = Grid.DataSource
       If Not source Is Nothing Then
         Grid.ExportToExcelFormat()
       End If
     End If
   End Sub

   Private Sub Print_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Print.Click
     ' The preview opens without blocking, needs a RootTable, and becomes an MDI child of the same
     ' parent as this form.
     If Not DesignMode AndAlso grid.RootTable IsNot Nothing Then
       Dim pgrid As New UI.GridPrintPreviewDialog
       pgrid.Grid = grid
       pgrid.Text = Me.Text
       pgrid.Icon = Me.Icon
       pgrid.MdiParent = Me.MdiParent
       pgrid.Show()
     End If
   End Sub
   Private Sub Requery_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Requery.Click
     If Not DesignMode Then
       RequeryData()
     End If
   End Sub

   ''' <summary>
   ''' Public entry point for a refresh, doing the same as the Requery button and F5.
   ''' </summary>
   Public Sub RequeryData()
     Me.GotoRecord(Cyrinex.Expertis.Engine.DataProviderActions.Requery)
   End Sub

   ''' <summary>
   ''' Initialize enables only the search commands. Saved enables everything except Ok and Cancel.
   ''' The editing states (Modified, New, Search) enable only Ok and Cancel. Any other state leaves
   ''' the flags as they were. The Excel and Export commands are not touched here.
   ''' </summary>
   Private Sub SetNavigationCommandsState()
     Select Case Me.RecordsState
       Case RecordsState.Initialize
         FindText.Enabled = Janus.Windows.UI.InheritableBoolean.True
         Find.Enabled = Janus.Windows.UI.InheritableBoolean.True
         [Search].Enabled = Janus.Windows.UI.InheritableBoolean.True
         Requery.Enabled = Janus.Windows.UI.InheritableBoolean.False
         Print.Enabled = Janus.Windows.UI.InheritableBoolean.False
         Ok.Enabled = Janus.Windows.UI.InheritableBoolean.False
         Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.False
         ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
       Case RecordsState.Saved
         FindText.Enabled = Janus.Windows.UI.InheritableBoolean.True
         Find.Enabled = Janus.Windows.UI.InheritableBoolean.True
         [Search].Enabled = Janus.Windows.UI.InheritableBoolean.True
         Requery.Enabled = Janus.Windows.UI.InheritableBoolean.True
         Print.Enabled = Janus.Windows.UI.InheritableBoolean.True
         Ok.Enabled = Janus.Windows.UI.InheritableBoolean.False
         Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.False
         ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True

       Case RecordsState.Modified, RecordsState.[New], RecordsState.Search
         FindText.Enabled = Janus.Windows.UI.InheritableBoolean.False
         Find.Enabled = Janus.Windows.UI.InheritableBoolean.False
         [Search].Enabled = Janus.Windows.UI.InheritableBoolean.False
         Requery.Enabled = Janus.Windows.UI.InheritableBoolean.False
         Print.Enabled = Janus.Windows.UI.InheritableBoolean.False
         Ok.Enabled = Janus.Windows.UI.InheritableBoolean.True
         Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.True
         ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
     End Select
   End Sub

   Public Overrides ReadOnly Property RequeryRecords() As Cyrinex.Expertis.Engine.RequeryMode
     Get
       ' Always Requery, whatever the data or state.
       Return RequeryMode.Requery
     End Get
   End Property

   ''' <summary>
   ''' Adds the Descriptor actions to FormActions and puts a separator wherever GroupIndex changes.
   ''' With one form action already present and groups 1,1,2, the menu gets: separator, a, b,
   ''' separator, c. With no form actions, lastGroupIndex starts at 0, so a first group other than 0
   ''' also gets a leading separator.
   ''' </summary>
   Private Sub LoadDescriptorActions()
     If Not Descriptor Is Nothing Then
       Dim lastGroupIndex As Integer = 0
       If Descriptor.Actions.Length > 0 AndAlso FormActions.Count > 0 Then
         AddSeparator()
         lastGroupIndex = Descriptor.Actions(0).GroupIndex
       End If
       For Each actInfo As ActionInfo In Descriptor.Actions
         If lastGroupIndex <> actInfo.GroupIndex Then
           Me.AddSeparator()
           lastGroupIndex = actInfo.GroupIndex
         End If
         FormActions.Add(actInfo)
       Next
     End If
   End Sub

   Protected Overrides Sub OnCommandBarActionAdding(ByVal act As ActionBase, ByVal index As Integer)
     ' Tag holds the position in FormActions that Action_Click reads back.
     Dim cmd As New Janus.Windows.UI.CommandBars.UICommand
     cmd.Text = act.ActionName
     cmd.Tag = index
     ' The exact type is compared, so only Action and ActionInfo get a key and an icon. Any other
     ' ActionBase keeps its untranslated name and has no key.
     If act.GetType Is GetType(Action) Then
       Dim a As Action = CType(act, Action)
       cmd.Text = ExpertisApp.Traslate(act.ActionName)
       ' Keys are ActionName for Action and IDAction for ActionInfo, and
       ' OnCommandBarActionDeleting must build the same key to find the command.
       cmd.Key = act.ActionName
       If a.Icon Is Nothing Then
         cmd.Image = (New System.Drawing.Icon(ActionIcon, 32, 32)).ToBitmap
       Else
         cmd.Icon = a.Icon
       End If
     ElseIf act.GetType Is GetType(ActionInfo) Then
       cmd.Key = act.IDAction.ToString
       Dim ai As ActionInfo = CType(act, ActionInfo)
       If Len(ai.ImageName) = 0 Then
         cmd.Icon = New System.Drawing.Icon(ActionInfoIcon, 16, 16)
       Else
         cmd.Image = ExpertisApp.GetPicture(ai.ImageName, ExpertisApp.DefaultImagePath)
       End If
     End If
     AddHandler cmd.Click, AddressOf Action_Click
     UiCommandManager1.Commands("ExecuteActions").Commands.Add(cmd)
   End Sub

   Protected Overrides Sub OnCommandBarActionDeleting(ByVal action As ActionBase)
     Dim commandKey As String
     ' Builds the key the same way OnCommandBarActionDeleting's counterpart,
     ' OnCommandBarActionAdding, did; any action that is not exactly Action is looked up by
     ' IDAction.
     If action.GetType Is GetType(Action) Then
       commandKey = action.ActionName
     Else
       commandKey = action.IDAction.ToString
     End If
     UiCommandManager1.Commands("ExecuteActions").Commands.Remove(UiCommandManager1.Commands.Item("ExecuteActions").Commands.Item(commandKey))
   End Sub

   Private Sub Action_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
     If Not Me.DesignMode Then
       ' The Tag index set in OnCommandBarActionAdding picks the action. An Action runs its
       ' delegate directly, and an ActionInfo runs through the base with the grid's selected rows.
       Dim formAction As Object = FormActions(CInt(e.Command.Tag))
       If TypeOf formAction Is Action Then
         CType(formAction, Action).ActionSub.Invoke()
       ElseIf TypeOf formAction Is ActionInfo Then
         ExecuteAction(CType(formAction, ActionInfo))
       End If
     End If
   End Sub

   Private Sub ExecuteAction(ByVal actInfo As ActionInfo)
     MyBase.ExecuteAction(actInfo, grid.SelectedRows)
   End Sub

   Public Overrides Sub AddSeparator()
     Dim cmd As New Janus.Windows.UI.CommandBars.UICommand
     cmd.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
     ' A new GUID gives every separator its own key in the keyed command collection.
     cmd.Key = System.Guid.NewGuid.ToString
     UiCommandManager1.Commands("ExecuteActions").Commands.Add(cmd)
   End Sub

   Public Overrides ReadOnly Property BusinessRulesByDataManager() As Boolean
     Get
       Return False
     End Get
   End Property

   ''' <summary>
   ''' The base is always called with endEdit False, whatever the caller passed. The retrieve info
   ''' then loses its entity and view names, and on AddNew the update info loses its entity and
   ''' data.
   ''' </summary>
   Protected Overrides Sub BuildRetrieveDataInfo(ByVal action As Cyrinex.Expertis.Engine.DataProviderActions, Optional ByVal endEdit As Boolean = False)
     MyBase.BuildRetrieveDataInfo(action, False)
     Me.RetrieveDataInfo.EntityName = String.Empty
     Me.RetrieveDataInfo.ViewName = String.Empty
     If action = Cyrinex.Expertis.Engine.DataProviderActions.AddNew Then
       Me.UpdateDataInfo.EntityName = String.Empty
       Me.UpdateDataInfo.Data = Nothing
     End If
   End Sub

   Private Sub OpenReport(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
     Dim mustExport As Boolean
     Dim rInfo As ReportInfo = CType(e.Command.Tag, ReportInfo)
     ' An empty Entity defaults to the form's entity. This changes the ReportInfo held in the menu
     ' Tag, so later clicks see it too.
     If Len(rInfo.Entity) = 0 Then
       rInfo.Entity = Me.EntityName
     End If
     Dim report As UI.Report = New UI.Report(rInfo)

     ' A Crystal report leaves mustExport True, so this method does not open it. A list report
     ' uses the grid's data source. A record report is filtered to the current row.
     If rInfo.ReporType = ReportType.CrystalReport Then
       mustExport = True
     ElseIf rInfo.ReporType = ReportType.ListReport Or rInfo.ReporType = ReportType.RecordReport Then
       mustExport = True
       If rInfo.ReporType = ReportType.ListReport Then
         report.DataSource = Me.Grid.DataSource
         mustExport = False
       ElseIf rInfo.ReporType = ReportType.RecordReport Then
         Dim pk As DataTable
         Dim be As Cyrinex.Expertis.Engine.BE.DataEngine
         ' A record report with no entity shows a warning and opens nothing.
         If Len(EntityName) = 0 Then
           ExpertisApp.GenerateMessage("No se ha establecido la entidad del mantenimiento.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
           Exit Sub
         End If

         ' When Grid.Row is -3, mustExport stays True and no report is opened.
         If Me.Grid.Row <> -3 Then
           be = New Cyrinex.Expertis.Engine.BE.DataEngine
           pk = be.GetPrimaryKey(Me.EntityName)
           Dim pkCol As DataColumn
           For Each pkCol In pk.Columns
             ' Only the key columns that the grid also has are added as Equal conditions. For a
             ' key IDEmpresa+IDPedido with both in the grid, the filter gets two conditions with
             ' the current row's values.
             If Me.Grid.Columns.Contains(pkCol.ColumnName) Then
               report.Filter.Add(pkCol.ColumnName, Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.Grid.GetRow.Cells(pkCol.ColumnName).Value)
             End If
           Next
           mustExport = False
         End If
       End If
     End If

     If Not mustExport Then
       ' Each ReportManager event is routed through a handler below, which raises the matching
       ' event of this form.
       Dim rm As New ReportManager(report)
       AddHandler rm.ReportExported, AddressOf ReportExportedHandler
       AddHandler rm.SetReportDataSource, AddressOf SetReportDataSourceHandler
       AddHandler rm.SetReportDesignObjects, AddressOf SetReportDesignObjectsHandler
       AddHandler rm.SetReportOptions, AddressOf SetReportExportOptionsHandler
       AddHandler rm.SetReportSelectionCriteria, AddressOf SetReportSelectionCriteriaHandler
       rm.OpenReportApplication()
     End If
   End Sub

   Private Sub SetReportDesignObjectsHandler( _
   ByVal sender As Object, _
   ByVal e As ReportDesignObjectsEventArgs)
     ' The ReportManager's sender is replaced with this form.
     RaiseEvent SetReportDesignObjects(Me, e)
   End Sub

   Private Sub SetReportDataSourceHandler( _
   ByVal sender As Object, _
   ByVal e As ReportDataSourceEventArgs)
     RaiseEvent SetReportDataSource(Me, e)
   End Sub

   Private Sub SetReportExportOptionsHandler( _
   ByVal sender As Object, _
   ByVal e As ReportExportOptionsEventArgs)


     RaiseEvent SetReportExportOptions(Me, e)

   End Sub

   Private Sub SetReportSelectionCriteriaHandler( _
   ByVal sender As Object, _
   ByVal e As ReportSelectionCriteriaEventArgs)

     RaiseEvent SetReportSelectionCriteria(Me, e)

   End Sub

   Private Sub ReportExportedHandler( _
   ByVal sender As Object, _
   ByVal e As ReportExportedEventArgs)

     RaiseEvent ReportExported(Me, e)

   End Sub

   Public Overrides Property RecordsState() As RecordsState
     Get
       Return MyBase.RecordsState
     End Get
     Set(ByVal Value As RecordsState)
       MyBase.RecordsState = Value
       ' Every assignment updates the command flags, even when the state does not change.
       Me.SetNavigationCommandsState()
     End Set
   End Property

   ''' <summary>
   ''' Set in KeyDown when the numeric-keypad decimal key is pressed, and cleared by the next
   ''' KeyPress.
   ''' </summary>
   Private mKeyDecimal As Boolean = False

   Private Sub FindTextKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
     ' Enter searches with the current text and is marked handled. Any other key only updates
     ' mKeyDecimal.
     If e.KeyCode = Keys.Enter Then
       FindRecord(FindText1.GetTextBox.Text)
       e.Handled = True
     Else
       mKeyDecimal = (e.KeyCode = Keys.Decimal)
     End If
   End Sub

   Private Sub FindTextKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
     If mKeyDecimal Then
       mKeyDecimal = False
       ' The typed character is replaced with the current culture's decimal separator, for example
       ' "," in a comma culture. Setting Handled keeps the original character out of the text box.
       DirectCast(sender, TextBoxBase).SelectedText = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
       e.Handled = True
     End If
   End Sub

   ''' <summary>
   ''' Function keys follow the command state: F2, F5, F9 and F10 act only while Search, Requery,
   ''' Ok or Cancel is enabled. F12 always closes the form. F1, F3, F4, F6, F7, F8 and F11 are
   ''' consumed here and never reach the base class. Those keys stay unhandled; the keys acted on
   ''' here are reported as handled, and the others get the base class's result.
   ''' </summary>
   Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
     Select Case keyData
       Case Keys.F1
       Case Keys.F2
         If [Search].Enabled = Janus.Windows.UI.InheritableBoolean.True Then
           OpenAdvancedSearch()
         End If
         Return True
       Case Keys.F3
       Case Keys.F4
       Case Keys.F5
         If Requery.Enabled = Janus.Windows.UI.InheritableBoolean.True Then
           Me.GotoRecord(Cyrinex.Expertis.Engine.DataProviderActions.Requery)
         End If
         Return True
       Case Keys.F6
       Case Keys.F7
       Case Keys.F8
       Case Keys.F9
         If Ok.Enabled = Janus.Windows.UI.InheritableBoolean.True Then
           UpdateChanges()
         End If
         Return True
       Case Keys.F10
         If Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.True Then
           CancelEdit()
         End If
         Return True
       Case Keys.F11
       Case Keys.F12
         Me.Close()
         Return True
       Case Else
         Return MyBase.ProcessDialogKey(keyData)
     End Select
   End Function


   Public Overrides Overloads Property Text() As String
     Get
       Return MyBase.Text
     End Get
     Set(ByVal Value As String)
       ' When uiMainPanelGrid is Nothing, only the form caption changes; otherwise the grid panel
       ' shows the same text.
       MyBase.Text = Value
       If Not uiMainPanelGrid Is Nothing Then
         uiMainPanelGrid.Text = Value
       End If
     End Set
   End Property

   ''' <summary>
   ''' Read only in OnLoad, so changing it after the form has loaded does not close or open the
   ''' panel.
   ''' </summary>
   Private mHideAdditionalPanel As Boolean
   ''' <summary>Mostrar u ocultar el panel de búsqueda avanzada al cargar el formulario.</summary>
   <System.ComponentModel.Category("Expertis")> _
   <System.ComponentModel.DefaultValue(False)> _
   Public Property HideAdditionalPanel() As Boolean
     Get
       Return mHideAdditionalPanel
     End Get
     Set(ByVal value As Boolean)
       mHideAdditionalPanel = value
     End Set
   End Property

   ''' <summary>Permite acceder al panel adicional donde se encuentra alojado el grid </summary>
   <System.ComponentModel.Browsable(False)> _
   Public ReadOnly Property AdditionalPanel() As Janus.Windows.UI.Dock.UIPanelGroup
     Get
       ' Gives outside code direct access to the search panel group, which is hidden from the
       ' property grid.
       Return uiAdditionalPanel
     End Get
   End Property


 End Class
