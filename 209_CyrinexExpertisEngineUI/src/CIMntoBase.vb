' Places a check-capable primary grid, an ICICheck held in mCIPrimaryObject, inside a maintenance
' form and passes check, filter, export, print, report and action commands on to it.
' SetCIPrimaryObject wires that object in: it copies view, entity and check settings, points
' AdvancedSearchCtr1 at the same entity, hooks the grid's FilterModeChanged, applies security and
' runs a first query. Every query goes through ExecuteCI, which raises QueryExecuting, merges the
' handler's filter with the dynamic filter on the primary object, fetches data through GotoRecord
' and then raises QueryExecuted. Each RecordsState assignment reruns SetNavigationCommandsState,
' and the enabled commands it leaves behind also gate the function-key shortcuts. Events from the
' primary object refresh the panel's info text and are raised again by the form, and OpenReport
' builds report data and relays ReportManager events.
Option Compare Text

Imports Janus.Windows.GridEX
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine.BE

''' <summary>
''' The form implements ICICheck itself by handing most members to mCIPrimaryObject, so callers can
''' treat the form like its grid. While no primary object is set, most getters return Nothing, which
''' gives False, 0 or Guid.Empty for value types, and most setters do nothing.
''' </summary>
Public Class CIMntoBase
    Implements ICICheck

    ''' <summary>
    ''' This event and the four below are raised only by the private handlers at the end of the
    ''' class. OpenReport attaches those handlers to each ReportManager it creates, and they raise
    ''' the event again with the form as sender.
    ''' </summary>
    Public Event SetReportDesignObjects( _
       ByVal sender As System.Object, _
       ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs)

    Public Event SetReportExportOptions( _
       ByVal sender As System.Object, _
       ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportOptionsEventArgs)

    Public Event SetReportSelectionCriteria( _
       ByVal sender As System.Object, _
       ByVal e As Cyrinex.Expertis.Engine.UI.ReportSelectionCriteriaEventArgs)

    Public Event SetReportDataSource( _
       ByVal sender As System.Object, _
       ByVal e As Cyrinex.Expertis.Engine.UI.ReportDataSourceEventArgs)

    Public Event ReportExported( _
       ByVal sender As System.Object, _
       ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportedEventArgs)

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        ' The commands these icons go on are created by InitializeComponent, so the icons can only
        ' be assigned after that call.
        Me.CheckSelected.Icon = Resources.Check2Icon
        Me.UnCheckSelected.Icon = Resources.ChecksIcon

        ' The toolbar shows command text and the menu bar keeps the default style. The block below
        ' then switches most toolbar commands to image-only.
        Toolbar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.Text

        Menubar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.Default

        Me.CheckAll.Icon = Resources.CheckAllIcon
        Me.UncheckAll.Icon = Resources.UnCheckAllIcon
        Me.ShowAllCheckedItems.Icon = Resources.ShowAllCheckedIcon
        Me.ExecuteQuery.Icon = Resources.FilterIcon
        Me.ClearFilter.Icon = Resources.EraseIcon
        Me.ExecuteActions.Icon = Resources.PlayIcon
        Me.Export.Icon = Resources.ExportIcon
        Me.Excel.Icon = Resources.ExportToExcelIcon
        Me.ExcelFormat.Icon = Resources.ExportToExcelFormatIcon
        Me.Print.Icon = Resources.PrintIcon
        Me.Ok.Icon = Resources.CheckIcon
        Me.Cancel.Icon = Resources.CancelIcon

        Me.uiMainPanelCIMnto.InfoTextFormatStyle.FontBold = Janus.Windows.UI.TriState.True
        Me.uiMainPanelCIMnto.InfoTextFormatStyle.FontUnderline = Janus.Windows.UI.TriState.False

        Me.uiMainPanelCIMnto.InfoTextFormatStyle.FontSize = 10

        ' Each of these commands is shown as an image only, and its designer text is replaced with
        ' two spaces.
        Me.CheckAll.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.CheckAll.Text = "  "
        Me.CheckSelected.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.CheckSelected.Text = "  "
        Me.ClearFilter.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.ClearFilter.Text = "  "
        Me.ExecuteActions.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.ExecuteActions.Text = "  "
        Me.ExecuteQuery.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.ExecuteQuery.Text = "  "
        Me.Export.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.Export.Text = "  "
        Me.Ok.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.Ok.Text = "  "
        Me.Print.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.Print.Text = "  "
        Me.ShowAllCheckedItems.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.ShowAllCheckedItems.Text = "  "
        Me.UncheckAll.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.UncheckAll.Text = "  "
        Me.UnCheckSelected.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.UnCheckSelected.Text = "  "
        Me.Search.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.Search.Text = "  "
        Dim objIcon As System.Drawing.Icon
        ' The string from ExpertisApp.Traslate is fetched once and used as both the Search tooltip
        ' and the text of the uiDynamicSearch panel.
        Dim sToolTipText As String = ExpertisApp.Traslate("Filtro Dinámico")
        Me.Search.ToolTipText = sToolTipText
        Me.Search.Icon = Resources.AdvSearchIcon

        ' The dynamic filter panel starts closed with no Outlook buttons. Search_Click is what
        ' opens it.
        Me.uiAdditionalPanel.Closed = True

        Me.uiAdditionalPanel.VisibleOutlookButtons = 0

        ' The search icon is rebuilt at 16x16 before it is turned into the bitmap the panel shows.
        objIcon = New Icon(Resources.AdvSearchIcon, 16, 16)

        Me.uiDynamicSearch.Image = objIcon.ToBitmap
        Me.uiDynamicSearch.Text = sToolTipText

        ' The Report mode is set here and again in OnLoad.
        Me.AdvancedSearchCtr1.BehaviourMode = AdvSearchBehaviourMode.Report

    End Sub

#Region "Propiedades Privadas Expertis"
    'Objeto de trabajo principal del CIMnto
    Private WithEvents mCIPrimaryObject As ICICheck
    ''' <summary>
    ''' Backing field of AllowUpdate. OnControlChangedHandler switches to Edit only while it is
    ''' True.
    ''' </summary>
    Private mAllowUpdate As Boolean
#End Region

#Region "Eventos"
    ''' <summary>
    ''' The arguments are passed ByRef so a handler can set Cancel or supply a Filter. ExecuteCI and
    ''' OpenReport read both after raising the event.
    ''' </summary>
    Public Event QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs)
    Public Event QueryExecuted(ByVal sender As Object, ByRef e As QueryExecutedEventArgs)
    Public Event FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Holds the AutoHide and Closed values that uiAdditionalPanel had when its DockChanged event
    ''' fired.
    ''' </summary>
    Public Class DynamicFilterDockStateEventArgs
        Inherits EventArgs

        Private _AutoHide As Boolean
        Private _Closed As Boolean

        Public Sub New(ByVal AutoHide As Boolean, ByVal Closed As Boolean)
            _AutoHide = AutoHide
            _Closed = Closed
        End Sub

        Public ReadOnly Property AutoHide() As Boolean
            Get
                Return _AutoHide
            End Get
        End Property

        Public ReadOnly Property Closed() As Boolean
            Get
                Return _Closed
            End Get
        End Property

    End Class
    Public Event DynamicFilterDockStateChanged(ByVal sender As Object, ByVal e As DynamicFilterDockStateEventArgs)

#End Region

    ''' <summary>
    ''' The export runs only at run time, with a Grid or GridBase primary object whose DataSource is
    ''' not Nothing. Both type tests lead to a cast to GridBase.
    ''' </summary>
    Private Sub Excel_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Excel.Click
        If Not Me.DesignMode AndAlso Not Me.CIPrimaryObject Is Nothing Then
            If TypeOf Me.CIPrimaryObject Is Grid OrElse TypeOf Me.CIPrimaryObject Is GridBase Then
                Dim objData As Object = DirectCast(Me.CIPrimaryObject, GridBase).DataSource
                If Not objData Is Nothing Then
                    DirectCast(Me.CIPrimaryObject, GridBase).ExportToExcel()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same checks as Excel_Click, but this calls ExportToExcelFormat.
    ''' </summary>
    Private Sub ExcelFormat_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ExcelFormat.Click
        If Not Me.DesignMode AndAlso Not Me.CIPrimaryObject Is Nothing Then
            If TypeOf Me.CIPrimaryObject Is Grid OrElse TypeOf Me.CIPrimaryObject Is GridBase Then
                Dim objData As Object = DirectCast(Me.CIPrimaryObject, GridBase).DataSource
                If Not objData Is Nothing Then
                    DirectCast(Me.CIPrimaryObject, GridBase).ExportToExcelFormat()
                End If
            End If
        End If
    End Sub

#Region "Propiedades Públicas Expertis"
    ''' <summary>
    ''' Hidden from the designer and its serialization. Assigning the property goes through
    ''' SetCIPrimaryObject with executeQuery left True, so every assignment also runs a query.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property CIPrimaryObject() As ICICheck
        Get
            Return mCIPrimaryObject
        End Get
        Set(ByVal Value As ICICheck)
            SetCIPrimaryObject(Value)
        End Set
    End Property


    ''' <summary>
    ''' The field starts as True, matching the DefaultValue attribute below.
    ''' </summary>
    Private m_allowDynamicFilter As Boolean = True
    <System.ComponentModel.DefaultValue(True)> _
    <System.ComponentModel.Category("Expertis")> _
    Public Property AllowDynamicFilter() As Boolean
        Get
            Return m_allowDynamicFilter
        End Get
        Set(ByVal value As Boolean)
            ' Toggles the Search command and forwards the flag to AddToDFilterCommandVisible. That
            ' forward is ignored while no primary object exists, so SetCIPrimaryObject sets the
            ' flag again when the object arrives.
            m_allowDynamicFilter = value
            If value Then
                Search.Visible = Janus.Windows.UI.InheritableBoolean.True
            Else
                Search.Visible = Janus.Windows.UI.InheritableBoolean.False
            End If
            AddToDFilterCommandVisible = value
        End Set
    End Property

    <System.ComponentModel.Category("Expertis"), System.ComponentModel.DefaultValue(False)> _
    Public Property AllowUpdate() As Boolean
        Get
            Return mAllowUpdate
        End Get
        Set(ByVal Value As Boolean)
            ' ShowUpdateCommands shows or hides Ok, Cancel and the UpdateSeparator together.
            mAllowUpdate = Value
            ShowUpdateCommands(mAllowUpdate)
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing for a Nothing value, or when the type has no interface whose simple name
    ''' matches IProviderControl. GetInterface(String) compares by that name.
    ''' </summary>
    Private Function GetIProviderControl(ByRef value As Object) As IProviderControl
        If value Is Nothing Then Return Nothing
        If Not value.GetType().GetInterface(GetType(IProviderControl).Name) Is Nothing Then
            Return DirectCast(value, IProviderControl)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' The previous object is released before the new one is configured. Check commands and
    ''' security are then applied, and a query runs only when executeQuery is True.
    ''' </summary>
    Public Overloads Sub SetCIPrimaryObject(ByVal primaryObject As ICICheck, Optional ByVal executeQuery As Boolean = True)
        ' The outgoing object is set back to manual requery and loses its FilterModeChanged
        ' handler, so its events no longer reach this form.
        If Not mCIPrimaryObject Is Nothing Then mCIPrimaryObject.RequeryManually = True
        If TypeOf mCIPrimaryObject Is Grid Then RemoveHandler CType(mCIPrimaryObject, Grid).FilterModeChanged, AddressOf Grid_FilterModeChanged
        mCIPrimaryObject = primaryObject
        If Not mCIPrimaryObject Is Nothing Then
            ' The cast on the next line requires the primary object to implement INeedData.
            mCIPrimaryObject.RequeryManually = False
            If Not DirectCast(mCIPrimaryObject, INeedData).NeededData(DataProviderActions.Qualified) Is Nothing Then
                DirectCast(mCIPrimaryObject, INeedData).NeededData(DataProviderActions.Qualified).RelationMode = RelationMode.All
            End If
            Dim provider As IProviderControl = Me.GetIProviderControl(primaryObject)
            ' Both names must be non-empty, because comparing a String with Nothing in this
            ' language also matches "". Assigning ViewName and EntityName on the form writes them
            ' to both the primary object and the base class. The UseCheck line also refreshes the
            ' check commands.
            If Not provider Is Nothing AndAlso provider.ViewName <> Nothing AndAlso provider.EntityName <> Nothing Then
                ViewName = provider.ViewName
                EntityName = provider.EntityName
                UseCheck = primaryObject.UseCheck
                Me.CheckFields = primaryObject.CheckFields
                KeyField = primaryObject.KeyField

                AdvancedSearchCtr1.EntityName = provider.EntityName
                AdvancedSearchCtr1.ViewName = provider.ViewName

            Else
                ' Without usable provider names, the advanced search control gets no entity or
                ' view.
                AdvancedSearchCtr1.EntityName = Nothing
                AdvancedSearchCtr1.ViewName = Nothing

            End If

            ' Only the True case is pushed here. A False AllowDynamicFilter leaves the object's
            ' own setting untouched.
            If AllowDynamicFilter Then mCIPrimaryObject.AddToDFilterCommandVisible = True

            ' The saved-filter name joins the form name and the provider's Name, so a form "frmA"
            ' with a grid "grd1" gives "frmA-grd1". LoadFilterCriteria runs after this name and
            ' the entity and view are assigned.
            AdvancedSearchCtr1.DFFILENAME = Me.Name & "-" & CType(provider, INeedData).Name

            AdvancedSearchCtr1.LoadFilterCriteria()

        End If

        ' This runs even when primaryObject is Nothing. In that case UseCheck falls back to the
        ' remembered mUseCheck.
        ShowCheckCommands(UseCheck)
        If TypeOf mCIPrimaryObject Is Grid Then
            Dim dgCIPrimaryObject As Grid = CType(mCIPrimaryObject, Grid)
            ' The handler is removed before it is added, so setting the same grid twice does not
            ' subscribe it twice.
            RemoveHandler dgCIPrimaryObject.FilterModeChanged, AddressOf Grid_FilterModeChanged
            AddHandler dgCIPrimaryObject.FilterModeChanged, AddressOf Grid_FilterModeChanged
        End If
        ApplySecurity()
        If executeQuery Then
            ' The first query uses whatever dynamic filter the search control currently holds.
            Execute(AdvancedSearchCtr1.GetDynamicFilter())
        End If
    End Sub

    ''' <summary>
    ''' Looks the primary grid's EntityName up in the session security table. When there is no
    ''' object, no name or no entry, the getter ends without a Return and yields the enum's default
    ''' 0, meaning no flags, to ApplySecurity and Search_Click.
    ''' </summary>
    Public Overrides ReadOnly Property Restriction() As Cyrinex.Expertis.Engine.EntityRestriction
        Get
            If Not CIPrimaryObject Is Nothing Then
                Dim EntName As String = DirectCast(CIPrimaryObject, Grid).EntityName
                If Not EntName Is Nothing Then
                    If Not ExpertisApp.SessionDescriptor Is Nothing AndAlso ExpertisApp.SessionDescriptor.Security.ContainsKey(EntName) Then
                        Return DirectCast(ExpertisApp.SessionDescriptor.Security.Item(EntName), EntitySecurity).Restriction
                    End If
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Ok is disabled when either the AllowSelect or the AllowUpdate flag is set, and is otherwise
    ''' left as it is. A later RecordsState change to Edit or AddNew enables Ok again through
    ''' SetNavigationCommandsState.
    ''' </summary>
    Private Sub ApplySecurity()
        If (Me.Restriction And Engine.EntityRestriction.AllowSelect) <> 0 Then
            Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.False
        ElseIf (Me.Restriction And Engine.EntityRestriction.AllowUpdate) <> 0 Then
            Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    'Sin filtros
    Overloads Function Execute() As DataTable
        ' Despite the comment above, this overload applies the search control's current dynamic
        ' filter.
        Return ExecuteCI(AdvancedSearchCtr1.GetDynamicFilter)
    End Function

    'Con filtros
    Overloads Function Execute(ByVal filter As Filter) As DataTable
        Return ExecuteCI(filter)
    End Function

    ''' <summary>
    ''' A failed Validate makes the function return Nothing before any event is raised. dt is never
    ''' assigned here, so both the return value and the table in QueryExecutedEventArgs are Nothing.
    ''' The fetched rows end up in the primary object through GotoRecord.
    ''' </summary>
    Private Function ExecuteCI(Optional ByVal filter As Filter = Nothing) As DataTable

        If Not Me.Validate() Then Exit Function

        Dim dt As DataTable = Nothing

        'Lanza el evento QueryExecuting
        Dim qea As New Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs
        ' Handlers may cancel the query or put their own criteria in qea.Filter.
        OnQueryExecuting(qea)
        If Not qea.Cancel Then
            If Not CIPrimaryObject Is Nothing Then
                CIPrimaryObject.RequeryManually = False
                ' The handler's inner filter replaces the object's filter on every run, so
                ' criteria from earlier queries do not pile up.
                CIPrimaryObject.Filter = qea.Filter.InnerFilter
            End If

            ' The explicit filter is combined with the handler's. With handler filter A and
            ' dynamic filter B, the object ends up with A plus B added; if the handler left no
            ' filter, B is assigned on its own.
            If Not filter Is Nothing AndAlso Not CIPrimaryObject Is Nothing Then
                If CIPrimaryObject.Filter Is Nothing Then
                    CIPrimaryObject.Filter = filter
                Else
                    CIPrimaryObject.Filter.Add(filter)
                End If
            End If

            ' RetrieveData goes through BuildRetrieveDataInfo, which this class overrides to blank
            ' the entity and view names.
            GotoRecord(DataProviderActions.RetrieveData)

            'Lanza el evento QueryExecuted
            Dim qed As New Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs(dt)
            OnQueryExecuted(qed)
        End If
        ' Focus returns to the main panel whether or not a handler cancelled the query.
        Me.uiMainPanelCIMnto.Focus()

        Return dt
    End Function

    Private Sub ExecuteQuery_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ExecuteQuery.Click
        If Not Me.DesignMode Then
            Me.Execute()
        End If
    End Sub

    ''' <summary>
    ''' Works as a toggle. From unchecked it becomes checked and shows only the checked records.
    ''' From checked it becomes unchecked and reruns the normal query through ExecuteQuery_Click.
    ''' </summary>
    Private Sub ShowAllCheckedItems_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ShowAllCheckedItems.Click
        If Not Me.DesignMode Then
            If CType(sender, Janus.Windows.UI.CommandBars.UICommand).Checked = Janus.Windows.UI.InheritableBoolean.False Then
                CType(sender, Janus.Windows.UI.CommandBars.UICommand).Checked = Janus.Windows.UI.InheritableBoolean.True
                CIPrimaryObject.ShowAllCheckedRecords()
            Else
                CType(sender, Janus.Windows.UI.CommandBars.UICommand).Checked = Janus.Windows.UI.InheritableBoolean.False
                Me.ExecuteQuery_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub CheckAll_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CheckAll.Click
        If Not Me.DesignMode Then
            ' Does nothing when no primary object is set.
            If Not Me.CIPrimaryObject Is Nothing Then Me.CIPrimaryObject.CheckAllRecords()
        End If
    End Sub

    Private Sub UncheckAll_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles UncheckAll.Click
        If Not Me.DesignMode Then
            If Not Me.CIPrimaryObject Is Nothing Then Me.CIPrimaryObject.UnCheckAllRecords()
        End If
    End Sub

    ''' <summary>
    ''' At run time, each report in Descriptor.Reports becomes a submenu command under Print. The
    ''' command is keyed by ReportId and carries its ReportInfo in Tag, which OpenReport reads back.
    ''' An exception while listing reports is swallowed, leaving only the commands added before it.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        If Not Me.DesignMode Then
            Try
                Dim cmd As Janus.Windows.UI.CommandBars.UICommand
                For Each RInfo As ReportInfo In Me.Descriptor.Reports
                    cmd = New Janus.Windows.UI.CommandBars.UICommand
                    cmd.Key = RInfo.ReportId.ToString()
                    cmd.Text = RInfo.Caption
                    cmd.Tag = RInfo
                    AddHandler cmd.Click, AddressOf OpenReport
                    Me.Print.Commands.Add(cmd)
                Next
            Catch ex As Exception

            End Try

            ' Setting None runs SetNavigationCommandsState, which leaves ExecuteQuery as the only
            ' enabled command.
            Me.RecordsState = RecordsState.None

            If Not Me.CIPrimaryObject Is Nothing Then
                CIPrimaryObject.SourceMenuText = MyBase.ViewName
                ' The panel shows zero checked and zero rows until the primary object reports its
                ' counts.
                Me.SetInfoText(0, 0)
            End If

            If Not Me.ProgramInfo Is Nothing Then
                ' The Text override also copies this caption onto uiMainPanelCIMnto.
                Text = Me.ProgramInfo.FormCaption
                Me.uiMainPanelCIMnto.Image = ExpertisApp.GetPicture(Me.ProgramInfo.Icon, ExpertisApp.DefaultImagePath)
            End If

            Me.uiMainPanelCIMnto.ImageAlignment = Janus.Windows.UI.Dock.PanelImageAlignment.Near


            Me.AdvancedSearchCtr1.BehaviourMode = AdvSearchBehaviourMode.Report
        End If
        ' The base OnLoad runs after this setup, in design mode too.
        MyBase.OnLoad(e)
    End Sub

    ''' <summary>
    ''' None enables only ExecuteQuery. Navigation enables everything except Ok and Cancel. Edit and
    ''' AddNew enable everything. Any other state leaves the commands unchanged.
    ''' </summary>
    Private Sub SetNavigationCommandsState()
        Select Case Me.RecordsState
            Case RecordsState.None
                Me.ExecuteQuery.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
            Case RecordsState.Navigation
                Me.ExecuteQuery.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
            Case RecordsState.Edit, RecordsState.AddNew
                Me.ExecuteQuery.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        End Select

        ' The grid's current FilterMode is applied again afterwards, so the IsEnabled of CheckAll
        ' and UncheckAll follows the grid rather than only the state table.
        If TypeOf Me.CIPrimaryObject Is Grid Then
            Me.Grid_FilterModeChanged(CType(Me.CIPrimaryObject, Grid), EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' The form itself clears nothing; ClearFilterCriteria raises this event and FilterCleared back
    ''' to back, and any clearing is left to handlers.
    ''' </summary>
    Protected Overridable Sub OnFilterClearing(ByVal e As System.EventArgs)
        RaiseEvent FilterClearing(Me, e)
    End Sub

    Protected Overridable Sub OnFilterCleared(ByVal e As System.EventArgs)
        RaiseEvent FilterCleared(Me, e)
    End Sub

    ''' <summary>
    ''' Each action becomes a command under ExecuteActions. Tag holds its index in FormActions,
    ''' which Action_Click uses to find it again. The type tests compare exact types, so a subclass
    ''' of either class gets only its raw ActionName as text, with no key and no image.
    ''' </summary>
    Protected Overrides Sub OnCommandBarActionAdding(ByVal act As Cyrinex.Expertis.Engine.ActionBase, ByVal index As Integer)
        Dim cmd As New Janus.Windows.UI.CommandBars.UICommand
        cmd.Text = act.ActionName
        cmd.Tag = index
        If act.GetType() Is GetType(Cyrinex.Expertis.Engine.UI.Action) Then
            cmd.Key = act.ActionName
            ' UI actions are keyed by their raw ActionName but display the Traslate result.
            ' Without an icon they fall back to a 32x32 default image.
            cmd.Text = ExpertisApp.Traslate(act.ActionName)
            Dim pct As Action = CType(act, Action)
            If pct.Icon Is Nothing Then
                cmd.Image = New Icon(Resources.ActionIcon, 32, 32).ToBitmap
            Else
                cmd.Icon = pct.Icon
            End If
        ElseIf act.GetType() Is GetType(Cyrinex.Expertis.Engine.ActionInfo) Then
            ' ActionInfo commands are keyed by IDAction. An empty ImageName gives a 16x16 default
            ' icon; otherwise the image is loaded from the application image path.
            cmd.Key = act.IDAction.ToString()
            Dim pcti As ActionInfo = CType(act, ActionInfo)
            If Len(pcti.ImageName) = 0 Then
                cmd.Icon = New Icon(Resources.ActionInfoIcon, 16, 16)
            Else
                cmd.Image = ExpertisApp.GetPicture(pcti.ImageName, ExpertisApp.DefaultImagePath)
            End If
        End If

        AddHandler cmd.Click, AddressOf Action_Click
        Me.UiCommandManager1.Commands("ExecuteActions").Commands.Add(cmd)
    End Sub

    ''' <summary>
    ''' The key is chosen by the same rule as in OnCommandBarActionAdding, so the lookup finds the
    ''' command that was added. Any type other than a UI Action is keyed by IDAction.
    ''' </summary>
    Protected Overrides Sub OnCommandBarActionDeleting(ByVal action As Cyrinex.Expertis.Engine.ActionBase)
        Dim key As String
        If action.GetType() Is GetType(Cyrinex.Expertis.Engine.UI.Action) Then
            key = action.ActionName
        Else
            key = action.IDAction.ToString()
        End If
        Me.UiCommandManager1.Commands("ExecuteActions").Commands.Remove(Me.UiCommandManager1.Commands("ExecuteActions").Commands(key))
    End Sub

    ''' <summary>
    ''' Uses the Tag index set in OnCommandBarActionAdding. TypeOf also matches subclasses, unlike
    ''' the exact type tests made when the command was added.
    ''' </summary>
    Private Sub Action_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        If Not Me.DesignMode Then
            Dim object1 As Object = Me.FormActions(CInt(e.Command.Tag))
            If TypeOf object1 Is Action Then
                DirectCast(object1, Action).ActionSub.Invoke()
            ElseIf TypeOf object1 Is ActionInfo Then
                Me.ExecuteAction(DirectCast(object1, ActionInfo))
            End If
        End If
    End Sub

    ''' <summary>
    ''' With checks in use, the action gets the checked records. Otherwise it gets the grid's
    ''' selected rows. Either table is passed to the two-argument ExecuteAction.
    ''' </summary>
    Private Overloads Sub ExecuteAction(ByVal action As ActionInfo)
        Dim dtRows As DataTable
        If Me.CIPrimaryObject.UseCheck Then
            dtRows = Me.CIPrimaryObject.CheckedRecords
        Else
            dtRows = DirectCast(Me.CIPrimaryObject, Grid).SelectedRows()
        End If
        Me.ExecuteAction(action, dtRows)
    End Sub

    Public Overrides Sub AddSeparator()
        Dim cmd As New Janus.Windows.UI.CommandBars.UICommand
        cmd.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        ' Separators get a fresh GUID key so each one is unique in the command collection.
        cmd.Key = System.Guid.NewGuid.ToString()
        Me.UiCommandManager1.Commands("ExecuteActions").Commands.Add(cmd)
    End Sub
#End Region

#Region "Implements ICICheck"
    Public Event DraggingColumnToFilter(ByVal sender As Object, ByVal obj As Janus.Windows.GridEX.ColumnActionCancelEventArgs) Implements ICICheck.DraggingColumnToFilter
    ''' <summary>
    ''' The ICICheck members in this region pass calls on to the primary object and do nothing while
    ''' it is Nothing.
    ''' </summary>
    Public Sub CheckAllRecords() Implements ICICheck.CheckAllRecords
        If Me.CIPrimaryObject IsNot Nothing Then
            Me.CIPrimaryObject.CheckAllRecords()
        End If
    End Sub

    Public ReadOnly Property CheckedRecords() As System.Data.DataTable Implements ICICheck.CheckedRecords
        Get
            If Me.CIPrimaryObject Is Nothing Then Return Nothing
            Return Me.CIPrimaryObject.CheckedRecords
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 without a primary object. OpenReport relies on this count for selected-rows
    ''' reports.
    ''' </summary>
    <Obsolete("Usar CantidadMarcada instead")> _
    Public ReadOnly Property CheckedRecordsCount() As Integer Implements ICICheck.CheckedRecordsCount
        Get
            If Me.CIPrimaryObject Is Nothing Then Return Nothing
            Return Me.CIPrimaryObject.CheckedRecordsCount
        End Get
    End Property

    Public Event CheckedRecordsCountChanged(ByVal sender As Object, ByVal e As CheckedRecordsCountEventArgs) Implements ICICheck.CheckedRecordsCountChanged
    Public Sub OnCheckedRecordsCountChanged(ByVal e As CheckedRecordsCountEventArgs) Implements ICICheck.OnCheckedRecordsCountChanged
        ' The event is raised with the primary object as sender, not the form. The other relayed
        ' check events below do the same.
        RaiseEvent CheckedRecordsCountChanged(Me.mCIPrimaryObject, e)
    End Sub

    Public Property CheckFields() As CheckFields Implements ICICheck.CheckFields
        Get
            If Me.CIPrimaryObject Is Nothing Then Return Nothing

            Return Me.CIPrimaryObject.CheckFields
        End Get
        Set(ByVal Value As CheckFields)
            If Me.CIPrimaryObject Is Nothing Then Return
            Me.CIPrimaryObject.CheckFields = Value
        End Set
    End Property

    ''' <summary>
    ''' CheckingRecord and RecordChecked are declared only to satisfy the interface. Their On
    ''' methods have empty bodies, and the form never raises them.
    ''' </summary>
    Private Event CheckingRecord(ByVal sender As Object, ByVal e As CheckingEventArgs) Implements ICICheck.CheckingRecord
    Public Event AllRecordChecked(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AllCheckedEventArgs) Implements ICICheck.AllRecordChecked
    Public Event CheckingAllRecord(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckingAllEventArgs) Implements ICICheck.CheckingAllRecord

    Public Sub CheckRecord() Implements ICICheck.CheckRecord
        If Me.CIPrimaryObject IsNot Nothing Then
            Me.CIPrimaryObject.CheckRecord()
        End If
    End Sub
    Public Sub CheckRecord(ByVal rowPosition As Integer) Implements ICICheck.CheckRecord
        If Me.CIPrimaryObject IsNot Nothing Then
            Me.CIPrimaryObject.CheckRecord(rowPosition)
        End If
    End Sub
    Public Sub CheckRecord(ByVal row As Janus.Windows.GridEX.GridEXRow) Implements ICICheck.CheckRecord
        If Me.CIPrimaryObject IsNot Nothing Then
            Me.CIPrimaryObject.CheckRecord(row)
        End If
    End Sub

    Public Sub DeleteServerChecks() Implements ICICheck.DeleteServerChecks
        If Me.CIPrimaryObject IsNot Nothing Then
            Me.CIPrimaryObject.DeleteServerChecks()
        End If
    End Sub

    Public ReadOnly Property IsChecking() As Boolean Implements ICICheck.IsChecking
        Get
            ' Nothing here becomes False.
            If Me.CIPrimaryObject Is Nothing Then Return Nothing
            Return Me.CIPrimaryObject.IsChecking
        End Get
    End Property

    Public Property KeyField() As String Implements ICICheck.KeyField
        Get
            If Me.CIPrimaryObject Is Nothing Then Return Nothing
            Return Me.CIPrimaryObject.KeyField
        End Get
        Set(ByVal Value As String)
            If Me.CIPrimaryObject Is Nothing Then Return
            Me.CIPrimaryObject.KeyField = Value
        End Set
    End Property

    Private Sub OnCheckingRecord(ByVal e As CheckingEventArgs) Implements ICICheck.OnCheckingRecord
    End Sub

    Public Event AddingColumnToDFilter(ByVal sender As Object, ByVal addingColumnToDFilter As AddingColumnToDFilter) Implements ICICheck.AddingColumnToDFilter
    Public Sub OnAddingColumnToDFilter(ByVal e As AddingColumnToDFilter) Implements ICICheck.OnAddingColumnToDFilter
        RaiseEvent AddingColumnToDFilter(Me.mCIPrimaryObject, e)
    End Sub

    Private Sub OnRecordChecked(ByVal e As CheckedEventArgs) Implements ICICheck.OnRecordChecked
    End Sub

    Private Event RecordChecked(ByVal sender As Object, ByVal e As CheckedEventArgs) Implements ICICheck.RecordChecked
    ''' <summary>
    ''' With no primary object the function ends without a Return and yields Guid.Empty.
    ''' </summary>
    Public Function SaveServerChecks() As System.Guid Implements ICICheck.SaveServerChecks
        If Me.CIPrimaryObject IsNot Nothing Then
            Return Me.CIPrimaryObject.SaveServerChecks()
        End If
    End Function

    Public Sub ShowAllCheckedRecords() Implements ICICheck.ShowAllCheckedRecords
        If Me.CIPrimaryObject IsNot Nothing Then
            Me.CIPrimaryObject.ShowAllCheckedRecords()
        End If
    End Sub
    Public Property SourceMenuText() As String Implements ICICheck.SourceMenuText
        Get
            If Me.CIPrimaryObject Is Nothing Then Return Nothing
            Return Me.CIPrimaryObject.SourceMenuText
        End Get
        Set(ByVal Value As String)
            If Me.CIPrimaryObject Is Nothing Then Return
            Me.CIPrimaryObject.SourceMenuText = Value
        End Set
    End Property

    Public Sub UnCheckAllRecords() Implements ICICheck.UnCheckAllRecords
        If Me.CIPrimaryObject IsNot Nothing Then
            Me.CIPrimaryObject.UnCheckAllRecords()
        End If
    End Sub

    Public Sub UnCheckRecord() Implements ICICheck.UnCheckRecord
        If Me.CIPrimaryObject IsNot Nothing Then
            Me.CIPrimaryObject.UnCheckRecord()
        End If
    End Sub

    Public Sub UnCheckRecord(ByVal rowPosition As Integer) Implements ICICheck.UnCheckRecord
        If Not Me.CIPrimaryObject Is Nothing Then
            Me.CIPrimaryObject.UnCheckRecord(rowPosition)
        End If
    End Sub

    Public Sub UnCheckRecord(ByVal row As Janus.Windows.GridEX.GridEXRow) Implements ICICheck.UnCheckRecord
        If Not Me.CIPrimaryObject Is Nothing Then
            Me.CIPrimaryObject.UnCheckRecord(row)
        End If
    End Sub

    Public Property AddToDFilterCommandVisible() As Boolean Implements ICICheck.AddToDFilterCommandVisible
        Get
            If Me.CIPrimaryObject Is Nothing Then Return Nothing
            Return Me.CIPrimaryObject.AddToDFilterCommandVisible
        End Get
        Set(ByVal Value As Boolean)
            If Me.CIPrimaryObject Is Nothing Then Return
            Me.CIPrimaryObject.AddToDFilterCommandVisible = Value
        End Set
    End Property

    Public Property AutoResizeColumnsCommandVisible() As Boolean Implements ICICheck.AutoResizeColumnsCommandVisible
        Get
            If Me.CIPrimaryObject Is Nothing Then Return Nothing
            Return Me.CIPrimaryObject.AutoResizeColumnsCommandVisible
        End Get
        Set(ByVal Value As Boolean)
            If Me.CIPrimaryObject Is Nothing Then Return
            Me.CIPrimaryObject.AutoResizeColumnsCommandVisible = Value
        End Set
    End Property

    ''' <summary>
    ''' Remembers a UseCheck value set before any primary object exists. The getter prefers the
    ''' primary object's value, and in design mode it also refreshes the check commands' visibility.
    ''' </summary>
    Private mUseCheck As Boolean
    Public Overridable Property UseCheck() As Boolean Implements ICICheck.UseCheck
        Get
            If Not Me.CIPrimaryObject Is Nothing Then
                If Me.DesignMode Then ShowCheckCommands(CIPrimaryObject.UseCheck)
                Return Me.CIPrimaryObject.UseCheck
            End If
            Return mUseCheck
        End Get
        Set(ByVal Value As Boolean)
            ' "Is Nothing = False" is true when a primary object exists. Only then are the
            ' commands and the object updated, but mUseCheck is always stored.
            If Me.CIPrimaryObject Is Nothing = False Then
                ShowCheckCommands(Value)
                Me.CIPrimaryObject.UseCheck = Value
            End If
            mUseCheck = Value
        End Set
    End Property

    ''' <summary>
    ''' This property and RequeryManually below are private and empty: Get returns Nothing or False
    ''' and Set discards the value. ExecuteCI works on CIPrimaryObject.Filter instead.
    ''' </summary>
    Private Property Filter() As Cyrinex.Expertis.Engine.Filter Implements ICICheck.Filter
        Get

        End Get
        Set(ByVal Value As Cyrinex.Expertis.Engine.Filter)

        End Set
    End Property

    Private Property RequeryManually() As Boolean Implements ICICheck.RequeryManually
        Get

        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    Public Event DataRowCountChanged(ByVal sender As Object, ByVal e As Engine.UI.DataRowCountEventArgs) Implements ICICheck.DataRowCountChanged

    Public ReadOnly Property DataRowCount() As Integer Implements ICICheck.DataRowCount
        Get
            ' Without a primary object, Nothing becomes 0.
            If Not Me.CIPrimaryObject Is Nothing Then
                Return Me.CIPrimaryObject.DataRowCount
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Sub OnDataRowCountChanged(ByVal e As DataRowCountEventArgs) Implements ICICheck.OnDataRowCountChanged
        ' Raised with the primary object as sender.
        RaiseEvent DataRowCountChanged(Me.mCIPrimaryObject, e)
    End Sub

#End Region

    ''' <summary>
    ''' Ok, Cancel and the toolbar's UpdateSeparator share one visibility value taken from show.
    ''' </summary>
    <DesignOnly(True)> _
    Protected Sub ShowUpdateCommands(ByVal show As Boolean)
        Dim visibility As Janus.Windows.UI.InheritableBoolean
        If show Then visibility = Janus.Windows.UI.InheritableBoolean.True _
        Else visibility = Janus.Windows.UI.InheritableBoolean.False
        Me.Ok.Visible = visibility
        Me.Cancel.Visible = visibility
        Me.UiCommandManager1.CommandBars("Toolbar").Commands("UpdateSeparator").Visible = visibility
    End Sub

    Private Sub Cancel_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Cancel.Click
        If Not Me.DesignMode Then
            Me.CancelEdit()
        End If
    End Sub

    ''' <summary>
    ''' OnRecordCanceling can veto the cancel. Pending edits on the form and nested SubFormBase
    ''' managers are cancelled before LastRetriveData rejects its changes. The managers are then
    ''' refreshed so bound controls reread the restored values, and the state returns to Navigation.
    ''' </summary>
    Private Sub CancelEdit()
        Dim cea As New System.ComponentModel.CancelEventArgs

        OnRecordCanceling(cea)
        If Not cea.Cancel Then
            CancelData()

            Dim cm As System.Windows.Forms.CurrencyManager
            cm = CType(Me.BindingContext(Me), System.Windows.Forms.CurrencyManager)
            cm.CancelCurrentEdit()
            ChildCancelEdit(Me)

            Me.LastRetriveData.RejectChanges()
            cm = CType(Me.BindingContext(Me), System.Windows.Forms.CurrencyManager)


            cm.Refresh()
            ChildRefreshEdit(Me)


            Me.RecordsState = RecordsState.Navigation
            OnRecordCanceled(New System.EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Walks the control tree recursively and cancels the current edit for every SubFormBase,
    ''' looked up in BindingContext with the control as key. Any exception ends the walk silently.
    ''' </summary>
    Private Sub ChildCancelEdit(ByVal parentControl As System.Windows.Forms.Control)
        Dim cm As System.Windows.Forms.CurrencyManager
        Try
            For Each ctl As System.Windows.Forms.Control In parentControl.Controls
                If TypeOf ctl Is SubFormBase Then
                    cm = CType(Me.BindingContext(ctl), System.Windows.Forms.CurrencyManager)
                    If Not cm Is Nothing Then
                        cm.CancelCurrentEdit()
                    End If
                End If
                If ctl.Controls.Count > 0 Then Me.ChildCancelEdit(ctl)
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors ChildCancelEdit but refreshes the managers. It has the same recursion and the same
    ''' silent handling of exceptions.
    ''' </summary>
    Private Sub ChildRefreshEdit(ByVal parentControl As System.Windows.Forms.Control)
        Dim cm As System.Windows.Forms.CurrencyManager
        Try
            For Each ctl As System.Windows.Forms.Control In parentControl.Controls
                If TypeOf ctl Is SubFormBase Then
                    cm = CType(Me.BindingContext(ctl), System.Windows.Forms.CurrencyManager)
                    If Not cm Is Nothing Then
                        cm.Refresh()
                    End If
                End If
                If ctl.Controls.Count > 0 Then Me.ChildRefreshEdit(ctl)
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The server-side checks are deleted only when no handler in the base closing logic cancelled
    ''' the close.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        If Not e.Cancel Then
            If Not Me.CIPrimaryObject Is Nothing Then
                Me.CIPrimaryObject.DeleteServerChecks()
            End If
        End If
    End Sub

    Private Sub Ok_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Ok.Click
        If Not Me.DesignMode Then
            ' UpdateChanges runs at run time only. F9 reaches the same method when Ok is enabled.
            Me.UpdateChanges()
        End If
    End Sub

#Region "Implements IProviderControl"
    ''' <summary>
    ''' Reads from the primary object when one exists. A write goes to the primary object, if any,
    ''' and always to the base, so both hold the same name.
    ''' </summary>
    <System.ComponentModel.Category("Expertis")> _
    Public Shadows Property ViewName() As String
        Get
            If CIPrimaryObject Is Nothing Then
                Return MyBase.ViewName
            Else
                Return DirectCast(CIPrimaryObject, IProviderControl).ViewName
            End If
        End Get
        Set(ByVal Value As String)
            If CIPrimaryObject Is Nothing Then
                MyBase.ViewName = Value
            Else
                DirectCast(CIPrimaryObject, IProviderControl).ViewName = Value
            End If
            MyBase.ViewName = Value
        End Set
    End Property

    ''' <summary>
    ''' Same rule as ViewName: a write reaches the primary object and always the base as well.
    ''' </summary>
    <System.ComponentModel.Category("Expertis")> _
    Public Shadows Property EntityName() As String
        Get
            If CIPrimaryObject Is Nothing Then
                Return MyBase.EntityName
            Else
                Return DirectCast(CIPrimaryObject, IProviderControl).EntityName
            End If
        End Get
        Set(ByVal Value As String)
            If CIPrimaryObject Is Nothing Then
                MyBase.EntityName = Value
            Else
                DirectCast(CIPrimaryObject, IProviderControl).EntityName = Value
            End If
            MyBase.EntityName = Value
        End Set
    End Property

    ''' <summary>
    ''' Always returns Nothing, and the setter ignores its value.
    ''' </summary>
    Public Overloads Property NavigationFields() As String
        Get
            Return Nothing
        End Get
        Set(ByVal Value As String)

        End Set
    End Property

    Public Overrides ReadOnly Property RequeryRecords() As Cyrinex.Expertis.Engine.RequeryMode
        Get
            Return RequeryMode.AfterDelete
        End Get
    End Property

    ''' <summary>
    ''' Runs the base build first and then overwrites its entity and view names. The next two lines
    ''' apply to every action, not only UpdateData.
    ''' </summary>
    Protected Overrides Sub BuildRetrieveDataInfo(ByVal action As DataProviderActions, Optional ByVal endEdit As Boolean = False)
        MyBase.BuildRetrieveDataInfo(action, endEdit)
        Me.RetrieveDataInfo.EntityName = String.Empty
        Me.RetrieveDataInfo.ViewName = String.Empty

        'Si es un UpdateData, es poss que es superar el limit de la clausula IN i que no s'hagi de actualitzar res.
        'Per evitar que es torni a actualitzar de nou les dades del client, anulem l'UpdateDataInfo.
        If action = DataProviderActions.UpdateData Then
            Me.UpdateDataInfo.EntityName = String.Empty
            Me.UpdateDataInfo.Data = Nothing
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The handler is empty, so dragging a column toward the filter has no effect here.
    ''' </summary>
    Private Sub mCIPrimaryObject_DraggingColumnToFilter(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionCancelEventArgs) Handles mCIPrimaryObject.DraggingColumnToFilter
    End Sub


    ''' <summary>
    ''' The advanced search needs the .NET type of column e.Field. The grid's DataSource must be a
    ''' DataTable containing that column.
    ''' </summary>
    Private Sub AdvancedSearchCtr1_CreatingNewControl(ByVal sender As Object, ByRef e As ControlCreateEventArgs) Handles AdvancedSearchCtr1.CreatingNewControl
        If CType(Me.CIPrimaryObject, Grid).DataSource IsNot Nothing Then
            e.Type = CType(CType(Me.CIPrimaryObject, Grid).DataSource, DataTable).Columns(e.Field).DataType
        Else
            ' With no data loaded, a query with a NoRowsFilterItem filter brings back the column
            ' schema. It leaves that no-rows filter on the primary object until the next ExecuteCI
            ' replaces it.
            Dim objFilter As New Filter
            objFilter.Add(New NoRowsFilterItem)
            Me.CIPrimaryObject.Filter = objFilter
            Me.GotoRecord(DataProviderActions.RetrieveData)

            e.Type = CType(CType(Me.CIPrimaryObject, Grid).DataSource, DataTable).Columns(e.Field).DataType

        End If


    End Sub

    Private Sub AdvancedSearchCtr1_FilterComposing(ByVal sender As Object, ByRef e As FilterExecutingEventArgs) Handles AdvancedSearchCtr1.FilterComposing
        ' The filter composed in the search panel is passed through Execute, so it is merged with
        ' any QueryExecuting handler filter in ExecuteCI.
        Execute(CType(e.Filter, Filter))
    End Sub

    Private Sub AdvancedSearchCtr1_CurrentFilterChanged(ByVal Sender As Object, ByRef e As CurrentFilterChangeEventArgs) Handles AdvancedSearchCtr1.CurrentFilterChanged
        ' Appending String.Empty turns a Nothing filter name into "" for the panel's info text.
        Me.uiDynamicSearch.InfoText = e.Name & String.Empty
    End Sub

    Private Sub ClearFilter_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ClearFilter.Click
        If Not Me.DesignMode Then ClearFilterCriteria()
    End Sub

    ''' <summary>
    ''' ClearFilter3 and ClearFilter run the same clearing.
    ''' </summary>
    Private Sub ClearFilter3_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ClearFilter3.Click
        If Not Me.DesignMode Then ClearFilterCriteria()
    End Sub

    Private Sub ClearFilterCriteria()
        OnFilterClearing(New System.EventArgs)
        OnFilterCleared(New System.EventArgs)
    End Sub

    Protected Overridable Sub OnQueryExecuting(ByVal e As QueryExecutingEventArgs)
        RaiseEvent QueryExecuting(Me, e)
    End Sub

    Protected Overridable Sub OnQueryExecuted(ByVal e As QueryExecutedEventArgs)
        RaiseEvent QueryExecuted(Me, e)
    End Sub

    ''' <summary>
    ''' Relayed with the primary object as sender, as is OnAllRecordChecked.
    ''' </summary>
    Protected Overridable Sub OnCheckingAllRecord(ByVal e As CheckingAllEventArgs)
        RaiseEvent CheckingAllRecord(mCIPrimaryObject, e)
    End Sub

    Protected Overridable Sub OnAllRecordChecked(ByVal e As AllCheckedEventArgs)
        RaiseEvent AllRecordChecked(mCIPrimaryObject, e)
    End Sub

    ''' <summary>
    ''' CheckAll, UncheckAll and ShowAllCheckedItems share one visibility value. The CheckSeparator
    ''' is touched only when a Toolbar bar exists.
    ''' </summary>
    <DesignOnly(True)> _
    Protected Sub ShowCheckCommands(ByVal show As Boolean)
        Dim visibility As Janus.Windows.UI.InheritableBoolean
        If show = True Then visibility = Janus.Windows.UI.InheritableBoolean.True _
        Else visibility = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Visible = visibility
        Me.UncheckAll.Visible = visibility
        Me.ShowAllCheckedItems.Visible = visibility
        If Me.UiCommandManager1.CommandBars.Contains("Toolbar") Then
            Me.UiCommandManager1.CommandBars("Toolbar").Commands("CheckSeparator").Visible = visibility
        End If
    End Sub

    ''' <summary>
    ''' Returns True without a primary object. If the cast or the read throws, the exception is
    ''' swallowed and the property ends without a Return, yielding False.
    ''' </summary>
    Public Overrides ReadOnly Property BusinessRulesByDataManager() As Boolean
        Get
            Try
                If Me.CIPrimaryObject Is Nothing Then Return True
                Return DirectCast(Me.CIPrimaryObject, INeedData).BusinessRulesByDataManager
            Catch
            End Try
        End Get
    End Property

    Private Sub Print_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Print.Click
        If Not Me.DesignMode Then
            ' IsSubclassOf is false for GridEX itself, so only derived grid types get a preview.
            ' The dialog opens without blocking, takes the form's caption and icon, and shares its
            ' MDI parent.
            If Not Me.mCIPrimaryObject Is Nothing AndAlso mCIPrimaryObject.GetType().IsSubclassOf(GetType(Janus.Windows.GridEX.GridEX)) Then
                Dim grdPvw As New GridPrintPreviewDialog()
                grdPvw.Grid = CType(mCIPrimaryObject, Janus.Windows.GridEX.GridEX)
                grdPvw.Text = Me.Text
                grdPvw.Icon = Me.Icon
                grdPvw.MdiParent = Me.MdiParent
                grdPvw.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' With 3 checked and 10 rows, the text is the Traslate result for "Marcados:", then " 3 - ",
    ''' then the Traslate result for "Seleccionados:", two spaces, and "10".
    ''' </summary>
    Private Sub SetInfoText(ByVal dataRowCount As Integer, ByVal checkedRecordsCount As Integer)
        Me.uiMainPanelCIMnto.InfoText = ExpertisApp.Traslate("Marcados:") & " " & checkedRecordsCount & " - " & _
                            ExpertisApp.Traslate("Seleccionados:") & "  " & dataRowCount
    End Sub

    ''' <summary>
    ''' Only the changed count comes from the event; the other count is read from the primary
    ''' object.
    ''' </summary>
    Private Sub mCIPrimaryObject_DataRowCountChanged(ByVal sender As Object, ByVal e As DataRowCountEventArgs) Handles mCIPrimaryObject.DataRowCountChanged
        SetInfoText(e.DataRowCount, Me.CIPrimaryObject.CheckedRecordsCount)
    End Sub

    ''' <summary>
    ''' The checked-count change also updates the info text and is raised again for the form's
    ''' listeners.
    ''' </summary>
    Private Sub mCIPrimaryObject_CheckedRecordsCountChanged(ByVal sender As Object, ByVal e As CheckedRecordsCountEventArgs) Handles mCIPrimaryObject.CheckedRecordsCountChanged
        SetInfoText(Me.CIPrimaryObject.DataRowCount, e.CheckedRecordsCount)
        Me.OnCheckedRecordsCountChanged(e)
    End Sub

    Public Overrides Property RecordsState() As RecordsState
        Set(ByVal Value As RecordsState)
            ' Every assignment, even one with an unchanged value, reapplies the command states.
            MyBase.RecordsState = Value
            SetNavigationCommandsState()
        End Set
        Get
            Return MyBase.RecordsState
        End Get
    End Property

    ''' <summary>
    ''' Every shortcut is gated on the Enabled state of the matching command, so keys follow the
    ''' same rules as the toolbar. F1 to F4 do nothing here and are reported as unhandled, so the
    ''' focused control still gets them.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.F1, Keys.F2, Keys.F3, Keys.F4
                Return False
            Case Keys.F5
                ' F5 queries with the current dynamic filter, just like the parameterless Execute.
                If Me.ExecuteQuery.Enabled = Janus.Windows.UI.InheritableBoolean.True Then Me.Execute(Me.AdvancedSearchCtr1.GetDynamicFilter)
            Case System.Windows.Forms.Keys.F6
                If Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True Then Me.ClearFilterCriteria()
            Case System.Windows.Forms.Keys.F7
                If Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True Then Me.CheckAllRecords()
            Case System.Windows.Forms.Keys.F8
                If Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True Then Me.UnCheckAllRecords()
            Case System.Windows.Forms.Keys.F9
                If Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.True Then Me.UpdateChanges()
            Case System.Windows.Forms.Keys.F10
                If Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.True Then Me.CancelEdit()
            Case System.Windows.Forms.Keys.F11
                ' Unlike the ShowAllCheckedItems command, F11 does not toggle that command's
                ' checked state.
                If Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True Then Me.ShowAllCheckedRecords()
            Case System.Windows.Forms.Keys.F12
                ' F12 closes the form with no Enabled check.
                Me.Close()
            Case Else
                Return MyBase.ProcessDialogKey(keyData)
        End Select
        ' Every handled key reports True, so the key is used up even when the matching command was
        ' disabled.
        Return True
    End Function

    ''' <summary>
    ''' Only Navigation can switch to Edit, and only when AllowUpdate is True. A change with no
    ''' column information always switches. A change to "Expertis.CheckValue" or to a column such as
    ''' "CantidadMarcada" is ignored, so checking rows never starts an edit, while a change to any
    ''' other column does.
    ''' </summary>
    Protected Overrides Sub OnControlChangedHandler(ByVal sender As Object, Optional ByVal e As System.Data.DataColumnChangeEventArgs = Nothing)
        If RecordsState = RecordsState.Navigation AndAlso Me.AllowUpdate Then
            If e Is Nothing OrElse e.Column Is Nothing Then
                RecordsState = RecordsState.Edit
            ElseIf e.Column.ColumnName <> "Expertis.CheckValue" AndAlso Not e.Column.ColumnName.StartsWith("CantidadMarca") Then
                RecordsState = RecordsState.Edit
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty report entity is filled from the primary grid. ReportBuilder leaves bCancel True,
    ''' so no report opens. Report types not tested here keep bCancel False and open with the report
    ''' as built.
    ''' </summary>
    Private Sub OpenReport(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        Dim bCancel As Boolean
        Dim ri As ReportInfo = CType(e.Command.Tag, ReportInfo)
        If Len(ri.Entity) = 0 Then ri.Entity = CType(Me.CIPrimaryObject, Grid).EntityName
        Dim r As New Report(ri)

        If ri.ReporType = ReportType.ReportBuilder Then
            bCancel = True
        ElseIf ri.ReporType = ReportType.ReportActualRecord Or ri.ReporType = ReportType.ReportSelectedRows Or _
               ri.ReporType = ReportType.ReportAnyData Then
            bCancel = True

            Dim objDs As Object

            ' Current-record reports pass the grid's data as is, unless more than one row is
            ' selected. A non-grid primary object gives a Nothing data source. This branch always
            ' clears bCancel.
            If ri.ReporType = ReportType.ReportActualRecord Then
                Dim grd As Janus.Windows.GridEX.GridEX
                Dim objCTR As ICICheck = Me.CIPrimaryObject
                Dim objSelTable As DataTable
                Dim objRow As DataRowView

                objDs = Nothing

                If TypeOf objCTR Is Grid Or TypeOf objCTR Is GridBase Or _
                            TypeOf objCTR Is Janus.Windows.GridEX.GridEX Then

                    grd = objCTR

                    If grd.SelectedItems.Count > 1 Then

                        objSelTable = Nothing
                        ' A source that is neither a DataTable nor a DataView leaves objSelTable
                        ' Nothing, and the report then gets no data.
                        If TypeOf grd.DataSource Is DataTable Then
                            objSelTable = CType(grd.DataSource, DataTable)
                        ElseIf grd.DataSource.GetType() Is GetType(DataView) Then
                            objSelTable = CType(grd.DataSource, DataView).Table
                        End If

                        If Not objSelTable Is Nothing Then

                            objDs = New DataSet

                            ' Clone copies only the schema. The selected rows are added from their
                            ' ItemArray values, so the report's table is separate from the grid's
                            ' table.
                            objDs.Tables.Add(objSelTable.Clone)

                            For Each item As GridEXSelectedItem In grd.SelectedItems
                                objRow = CType(item.GetRow().DataRow(), DataRowView)
                                objDs.Tables(0).Rows.Add(objRow.Row.ItemArray)
                            Next

                        End If
                    Else
                        objDs = grd.DataSource
                    End If
                End If

                r.DataSource = objDs

                bCancel = False

            ElseIf ri.ReporType = ReportType.ReportAnyData Then
                'we can launch a event to build a filter 
                Dim qea As New QueryExecutingEventArgs
                ' Raises QueryExecuting as ExecuteCI does, so a handler can cancel the report or
                ' add criteria. The dynamic filter is then added to the report's filter.
                OnQueryExecuting(qea)
                bCancel = qea.Cancel
                If Not bCancel Then
                    If Not qea.Filter Is Nothing Then r.Filter.Add(qea.Filter.InnerFilter)
                    Dim filter As Filter = Me.AdvancedSearchCtr1.GetDynamicFilter()
                    If Not filter Is Nothing Then
                        r.Filter.Add(filter)
                    End If
                End If
            ElseIf ri.ReporType = ReportType.ReportSelectedRows Then
                ' Needs at least one checked record. A copy of the checked table goes into a
                ' ReportAuxiliarTable, named by EntityName when that is set. With no checked
                ' records, or with Nothing returned, bCancel stays True and only the message
                ' appears.
                If Me.CheckedRecordsCount > 0 Then
                    Dim dt As DataTable = Me.CheckedRecords
                    If Not IsNothing(dt) Then
                        Dim objReportAux As ReportAuxiliarTable
                        If Len(EntityName) > 0 Then
                            objReportAux = New ReportAuxiliarTable(EntityName)
                        Else
                            objReportAux = New ReportAuxiliarTable
                        End If
                        objReportAux.DataSource = dt.Copy
                        r.DataSource = objReportAux
                        bCancel = False
                    End If
                Else
                    ExpertisApp.GenerateMessage("No hay líneas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            End If
        End If

        If Not bCancel Then
            ' Each report gets its own ReportManager. The handlers attached here raise its events
            ' again from the form.
            Dim rm As New ReportManager(r)
            AddHandler rm.ReportExported, AddressOf ReportExportedHandler
            AddHandler rm.SetReportDataSource, AddressOf SetReportDataSourceHandler
            AddHandler rm.SetReportDesignObjects, AddressOf SetReportDesignObjectsHandler
            AddHandler rm.SetReportOptions, AddressOf SetReportExportOptionsHandler
            AddHandler rm.SetReportSelectionCriteria, _
                       AddressOf SetReportSelectionCriteriaHandler
            rm.OpenReportApplication()
        End If
    End Sub

    Private Sub SetReportDesignObjectsHandler( _
        ByVal sender As System.Object, _
        ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs)

        ' Sent out again with the form as sender. The four handlers below do the same.
        RaiseEvent SetReportDesignObjects(Me, e)

    End Sub

    Private Sub SetReportDataSourceHandler( _
        ByVal sender As System.Object, _
        ByVal e As Cyrinex.Expertis.Engine.UI.ReportDataSourceEventArgs)

        RaiseEvent SetReportDataSource(Me, e)

    End Sub

    Private Sub SetReportExportOptionsHandler( _
        ByVal sender As System.Object, _
        ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportOptionsEventArgs)

        RaiseEvent SetReportExportOptions(Me, e)

    End Sub

    Private Sub SetReportSelectionCriteriaHandler( _
        ByVal sender As System.Object, _
        ByVal e As Cyrinex.Expertis.Engine.UI.ReportSelectionCriteriaEventArgs)

        RaiseEvent SetReportSelectionCriteria(Me, e)

    End Sub

    Private Sub ReportExportedHandler( _
        ByVal sender As System.Object, _
        ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportedEventArgs)

        RaiseEvent ReportExported(Me, e)

    End Sub

    Private Sub mCIPrimaryObject_AddingColumnToDFilter(ByVal sender As Object, ByVal e As AddingColumnToDFilter) Handles mCIPrimaryObject.AddingColumnToDFilter
        ' A column the grid offers for the dynamic filter is passed to the search control.
        Me.AdvancedSearchCtr1.AddColumnToDynamicFilter(e.Column)
    End Sub


    Private Sub mCIPrimaryObject_AllRecordChecked(ByVal sender As Object, ByVal e As Engine.UI.AllCheckedEventArgs) Handles mCIPrimaryObject.AllRecordChecked
        OnAllRecordChecked(e)
    End Sub

    Private Sub mCIPrimaryObject_CheckingAllRecord(ByVal sender As Object, ByVal e As Engine.UI.CheckingAllEventArgs) Handles mCIPrimaryObject.CheckingAllRecord
        OnCheckingAllRecord(e)
    End Sub

    Private Sub Search_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Search.Click
        ' The panel opens, auto-hidden and active, only when the AllowSelect flag is clear.
        ' ApplySecurity tests the same flag to disable Ok.
        If (Me.Restriction And EntityRestriction.AllowSelect) = 0 Then
            Me.uiAdditionalPanel.Closed = False
            Me.uiAdditionalPanel.AutoHide = True
            Me.uiAdditionalPanel.AutoHideActive = True
        End If
    End Sub

    Protected Overrides Sub OnDeactivate(ByVal e As System.EventArgs)
        MyBase.OnDeactivate(e)
        ' A floating dynamic filter panel is docked again when the form loses activation.
        If Not Me.uiAdditionalPanel.Closed AndAlso Me.uiAdditionalPanel.DockState = Janus.Windows.UI.Dock.PanelDockState.Floating Then _
             Me.uiAdditionalPanel.DockState = Janus.Windows.UI.Dock.PanelDockState.Dock
    End Sub

    Private Sub uiAdditionalPanel_DockChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uiAdditionalPanel.DockChanged
        ' Reports the panel's AutoHide and Closed values at the moment its docking changed.
        Me.OnDynamicFilterDockStateChanged(New DynamicFilterDockStateEventArgs(Me.uiAdditionalPanel.AutoHide, Me.uiAdditionalPanel.Closed))
    End Sub

    Protected Sub OnDynamicFilterDockStateChanged(ByVal e As DynamicFilterDockStateEventArgs)
        RaiseEvent DynamicFilterDockStateChanged(Me, e)
    End Sub

    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            ' The panel stays Nothing until InitializeComponent creates it, so the caption is
            ' copied to it only once it exists.
            MyBase.Text = value
            If Not uiMainPanelCIMnto Is Nothing Then
                Me.uiMainPanelCIMnto.Text = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' CheckAll and UncheckAll are enabled only while the grid's FilterMode is None. The sender
    ''' must be a Grid, which both the handler wiring and SetNavigationCommandsState ensure.
    ''' </summary>
    Private Sub Grid_FilterModeChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim dg As Grid = DirectCast(sender, Grid)
        Dim bEnabled As Boolean = (dg.FilterMode = FilterMode.None)
        Me.CheckAll.IsEnabled = bEnabled
        Me.UncheckAll.IsEnabled = bEnabled
    End Sub
End Class
