Option Compare Text
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI.Resources

''' <summary>
''' Formulario base para el mantenimiento de un registro de una entidad: navegación (primero,
''' anterior, siguiente, último, búsqueda), alta, duplicado, baja, aceptar y cancelar cambios,
''' informes, acciones y últimos registros usados. Los controles del formulario derivado se
''' enlazan a él (TryDataBinding) y se cargan con el registro actual.
''' </summary>
Partial Public Class SimpleMnto
    Inherits FormBase

    Private mAdvSearchPostion As AdvancedSearchCtr.AdvancedSearchPosition
    Private mSearchClick As Boolean = False
    Private mNoEditableControls As New NoEditableControls
    Private mAllowNewCommand As Boolean = True
    Private mAllowDeleteCommand As Boolean = True
    Private mHideAdditionalPanel As Boolean
    Private mLastUsedDescFields As String
    Private mLastUsed As LastUsedRecords

    Public Event SetReportDesignObjects(ByVal sender As Object, ByVal e As ReportDesignObjectsEventArgs)
    Public Event SetReportExportOptions(ByVal sender As Object, ByVal e As ReportExportOptionsEventArgs)
    Public Event SetReportSelectionCriteria(ByVal sender As Object, ByVal e As ReportSelectionCriteriaEventArgs)
    Public Event SetReportDataSource(ByVal sender As Object, ByVal e As ReportDataSourceEventArgs)
    Public Event ReportExported(ByVal sender As Object, ByVal e As ReportExportedEventArgs)

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        GoFirst.Icon = GoFirstIcon
        GoPrevious.Icon = GoPreviousIcon
        GoNext.Icon = GoNextIcon
        GoLast.Icon = GoLastIcon
        Find.Icon = AdvSearchIcon
        [Search].Icon = FilterIcon
        LastUsed.Icon = LastUsedRecordIcon
        NewRow.Icon = AddIcon
        Duplicate.Icon = CopyIcon
        Delete.Icon = DeleteIcon
        Ok.Icon = CheckIcon
        Cancel.Icon = CancelIcon
        Requery.Icon = RefreshIcon
        Print.Icon = PrintIcon
        ExecuteActions.Icon = PlayIcon

        ' Only the icons show on the toolbar; the texts stay for the tooltips and the menu.
        Me.ToolBar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.MenuBar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.Default

        AddHandler FindText1.GetTextBox.KeyDown, AddressOf FindTextKeyDown

        Dim searchIcon As New System.Drawing.Icon(AdvSearchIcon, 16, 16)
        uiSearch.Image = searchIcon.ToBitmap()

        SetNavigationCommandsState()
    End Sub

#Region " Propiedades "

    ''' <summary>Controles que sólo se pueden editar en un registro nuevo (p.ej. el código).</summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Content), Category("Expertis")> _
    Public Property NoEditableControls() As NoEditableControls
        Get
            Return mNoEditableControls
        End Get
        ' The designer sets the whole list (New NoEditableControls(controls)).
        Set(ByVal value As NoEditableControls)
            mNoEditableControls = value
        End Set
    End Property

    ''' <summary>Permite o no dar de alta registros desde el formulario.</summary>
    <DefaultValue(True), Category("Expertis")> _
    Public Property AllowNewCommand() As Boolean
        Get
            Return mAllowNewCommand
        End Get
        Set(ByVal value As Boolean)
            mAllowNewCommand = value
            SetNavigationCommandsState()
        End Set
    End Property

    ''' <summary>Permite o no eliminar registros desde el formulario.</summary>
    <DefaultValue(True), Category("Expertis")> _
    Public Property AllowDeleteCommand() As Boolean
        Get
            Return mAllowDeleteCommand
        End Get
        Set(ByVal value As Boolean)
            mAllowDeleteCommand = value
            SetNavigationCommandsState()
        End Set
    End Property

    ''' <summary>
    ''' Campos (separados por ';') cuyo valor describe el registro en la lista de últimos
    ''' usados. Sin ellos se muestra el primer campo de la clave primaria.
    ''' </summary>
    <Category("Expertis")> _
    Public Property LastUsedDescFields() As String
        Get
            Return mLastUsedDescFields
        End Get
        Set(ByVal value As String)
            mLastUsedDescFields = value
        End Set
    End Property

    ''' <summary>Mostrar u ocultar el panel de búsqueda avanzada al cargar el formulario.</summary>
    <Category("Expertis"), DefaultValue(False)> _
    Public Property HideAdditionalPanel() As Boolean
        Get
            Return mHideAdditionalPanel
        End Get
        Set(ByVal value As Boolean)
            mHideAdditionalPanel = value
        End Set
    End Property

    ''' <summary>Panel adicional donde se aloja la búsqueda avanzada.</summary>
    <Browsable(False)> _
    Public ReadOnly Property AdditionalPanel() As Janus.Windows.UI.Dock.UIPanelGroup
        Get
            Return uiAdditionalPanel
        End Get
    End Property

    ''' <summary>Fila del registro actual, o Nothing si no hay ninguno.</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property CurrentRow() As DataRow
        Get
            Dim dt As DataTable = CurrentData()
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return Nothing
            Dim position As Integer = Me.BindingContext(Me).Position
            If position < 0 OrElse position >= dt.Rows.Count Then position = 0
            Return dt.Rows(position)
        End Get
    End Property

    Public Overrides Property RecordsState() As RecordsState
        Get
            Return MyBase.RecordsState
        End Get
        Set(ByVal Value As RecordsState)
            ' Every state change updates the commands and the controls that are editable only
            ' in a new record.
            MyBase.RecordsState = Value
            Me.SetNavigationCommandsState()
            Me.SetNoEditableControlsState()
        End Set
    End Property

    Public Overrides ReadOnly Property RequeryRecords() As RequeryMode
        Get
            Return RequeryMode.None
        End Get
    End Property

    Public Overrides Overloads Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            MyBase.Text = Value
        End Set
    End Property

#End Region

#Region " Carga "

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        If Not DesignMode Then
            ' The form starts without a record: the empty structure binds the controls.
            Me.RetrieveData(DataProviderActions.Initialize)
            Me.RecordsState = RecordsState.Initialize
            SetNavigationCommandsState()
            ApplySecurity()

            Try
                Dim cmd As Janus.Windows.UI.CommandBars.UICommand
                ExpertisApp.TraslateCommandBars(UiCommandManager1.CommandBars)
                If Not ProgramInfo Is Nothing Then
                    Text = ProgramInfo.FormCaption
                End If
                If Not Descriptor Is Nothing Then
                    For Each rInfo As ReportInfo In Descriptor.Reports
                        cmd = New Janus.Windows.UI.CommandBars.UICommand
                        ' OpenReport reads the ReportInfo back from Tag.
                        cmd.Key = rInfo.ReportId.ToString
                        cmd.Text = rInfo.Caption
                        cmd.Tag = rInfo
                        AddHandler cmd.Click, AddressOf OpenReport
                        Print.Commands.Add(cmd)
                    Next
                End If
            Catch ex As Exception
                ExpertisApp.GenerateMessage(ex.Message)
            End Try

            ' The advanced search and the last used records belong to the form's entity.
            If Len(Me.EntityName) > 0 Then
                InitAdvancedSearch()
                LoadLastUsed()
            End If
        End If
        ' The base OnLoad runs last; it translates the title and loads the descriptor actions.
        MyBase.OnLoad(e)
    End Sub

    Private Sub InitAdvancedSearch()
        With Me.AdvancedSearchUtility1.ActiveAdvancedSearch
            .BehaviourMode = AdvSearchBehaviourMode.AdvancedSearch
            .EntityName = Me.EntityName
            .LayoutsFile = IO.Path.Combine(ExpertisApp.AdvancedSearchFolder, String.Concat(Me.EntityName, ".Layouts.xml"))
            .GetLayoutXml()
            .PredefinedFilter = Me.FilterCriteria
            .InitFilterControls()
            .LoadFilterCriteria()
            mAdvSearchPostion = .ReadAdvSearchPosition
        End With
        ' With no stored position, the search panel starts docked.
        If mAdvSearchPostion Is Nothing Then
            mAdvSearchPostion = New AdvancedSearchCtr.AdvancedSearchPosition(Janus.Windows.UI.Dock.PanelDockState.Docked)
        End If
        If mHideAdditionalPanel Then
            uiAdditionalPanel.Closed = True
        ElseIf mAdvSearchPostion.DockState = Janus.Windows.UI.Dock.PanelDockState.Docked Then
            uiAdditionalPanel.Closed = False
            uiAdditionalPanel.AutoHide = True
        End If
        uiSearch.Text = ExpertisApp.Traslate("B.Avanzada") & " " & ExpertisApp.Traslate(Me.EntityName)
    End Sub

    Private Sub ApplySecurity()
        ' An entity denied insert or delete keeps the matching commands disabled; updates are
        ' refused by UpdateData itself.
        If (Me.Restriction And EntityRestriction.DenyInsert) <> 0 Then mAllowNewCommand = False
        If (Me.Restriction And EntityRestriction.DenyDelete) <> 0 Then mAllowDeleteCommand = False
        SetNavigationCommandsState()
    End Sub

#End Region

#Region " Estado de los comandos "

    Private Sub SetNavigationCommandsState()
        If Ok Is Nothing Then Exit Sub

        Dim editing As Boolean = (Me.RecordsState = RecordsState.Modified OrElse Me.RecordsState = RecordsState.[New] OrElse Me.RecordsState = RecordsState.Search)
        Dim hasRecord As Boolean = (Me.RecordsState = RecordsState.Saved)

        ' Navigation and searching only while no edit is pending.
        SetEnabled(GoFirst, Not editing)
        SetEnabled(GoPrevious, hasRecord)
        SetEnabled(GoNext, hasRecord)
        SetEnabled(GoLast, Not editing)
        SetEnabled(FindText, Not editing)
        SetEnabled(Find, Not editing)
        SetEnabled([Search], Not editing)
        SetEnabled(LastUsed, Not editing)
        SetEnabled(NewRow, Not editing AndAlso mAllowNewCommand)
        SetEnabled(Duplicate, hasRecord AndAlso mAllowNewCommand)
        SetEnabled(Delete, hasRecord AndAlso mAllowDeleteCommand)
        SetEnabled(Ok, editing)
        SetEnabled(Cancel, editing)
        SetEnabled(Requery, hasRecord)
        SetEnabled(Print, hasRecord)
        SetEnabled(ExecuteActions, hasRecord)
    End Sub

    Private Shared Sub SetEnabled(ByVal cmd As Janus.Windows.UI.CommandBars.UICommand, ByVal enabled As Boolean)
        If enabled Then
            cmd.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Else
            cmd.Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' The controls in NoEditableControls (usually the key fields) can be edited only while a
    ''' new record is being entered.
    ''' </summary>
    Private Sub SetNoEditableControlsState()
        Dim editable As Boolean = (Me.RecordsState = RecordsState.[New] OrElse Me.RecordsState = RecordsState.Initialize)
        For Each ctl As Control In mNoEditableControls
            ctl.Enabled = editable
        Next
    End Sub

#End Region

#Region " Comandos "

    Private Sub GoFirst_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles GoFirst.Click
        If Not DesignMode Then GotoRecord(DataProviderActions.First)
    End Sub

    Private Sub GoPrevious_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles GoPrevious.Click
        If Not DesignMode Then GotoRecord(DataProviderActions.Previous)
    End Sub

    Private Sub GoNext_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles GoNext.Click
        If Not DesignMode Then GotoRecord(DataProviderActions.Next)
    End Sub

    Private Sub GoLast_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles GoLast.Click
        If Not DesignMode Then GotoRecord(DataProviderActions.Last)
    End Sub

    Private Sub NewRow_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles NewRow.Click
        If Not DesignMode Then AddNewRecord()
    End Sub

    Private Sub Duplicate_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Duplicate.Click
        If Not DesignMode Then DuplicateRecord()
    End Sub

    Private Sub Delete_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Delete.Click
        If Not DesignMode Then DeleteRecord()
    End Sub

    Private Sub Ok_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Ok.Click
        If Not DesignMode Then UpdateChanges()
    End Sub

    Private Sub Cancel_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Cancel.Click
        If Not DesignMode Then CancelEdit()
    End Sub

    Private Sub Requery_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Requery.Click
        If Not DesignMode Then RequeryData()
    End Sub

    Private Sub Search_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles [Search].Click
        If Not DesignMode Then OpenAdvancedSearch()
    End Sub

    Private Sub Find_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Find.Click
        If Not DesignMode Then FindRecord(FindText1.GetTextBox.Text)
    End Sub

    ''' <summary>Vuelve a leer el registro actual.</summary>
    Public Sub RequeryData()
        If Me.RecordsState = RecordsState.Saved Then
            GotoRecord(DataProviderActions.Refresh)
        End If
    End Sub

    ''' <summary>
    ''' Alta de un registro: RecordAdding puede cancelarla; después el formulario queda en estado
    ''' New con los valores por defecto y se lanza RecordAdded.
    ''' </summary>
    Protected Overridable Sub AddNewRecord()
        Dim args As New CancelEventArgs()
        OnRecordAdding(args)
        If args.Cancel Then Exit Sub

        Me.AddNew()
        If Me.RecordsState = RecordsState.[New] Then
            OnRecordAdded(EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Alta de un registro con los valores del actual, salvo los de la clave primaria.
    ''' </summary>
    Protected Overridable Sub DuplicateRecord()
        Dim source As DataRow = Me.CurrentRow
        If source Is Nothing Then Exit Sub
        Dim values As New Dictionary(Of String, Object)
        For Each dc As DataColumn In source.Table.Columns
            values(dc.ColumnName) = source(dc)
        Next

        Dim keys As DataTable = Nothing
        If Len(Me.EntityName) > 0 Then
            keys = New DataEngine().GetPrimaryKey(Me.EntityName)
        End If

        AddNewRecord()
        If Me.RecordsState <> RecordsState.[New] Then Exit Sub

        Dim target As DataRow = Me.CurrentRow
        If target Is Nothing Then Exit Sub
        For Each dc As DataColumn In target.Table.Columns
            If dc.ReadOnly OrElse Not values.ContainsKey(dc.ColumnName) Then Continue For
            If Not keys Is Nothing AndAlso keys.Columns.Contains(dc.ColumnName) Then Continue For
            target(dc) = values(dc.ColumnName)
        Next
        OnListChanged(New ListChangedEventArgs(ListChangedType.Reset, -1))
    End Sub

    ''' <summary>
    ''' Baja del registro actual tras confirmación: RecordDeleting puede cancelarla; el borrado
    ''' se envía con UpdateData, que se sitúa después en el primer registro.
    ''' </summary>
    Protected Overridable Sub DeleteRecord()
        Dim row As DataRow = Me.CurrentRow
        If row Is Nothing Then Exit Sub

        If ExpertisApp.GenerateMessage("¿Desea eliminar el registro actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
            Exit Sub
        End If

        Dim args As New CancelEventArgs()
        OnRecordDeleting(args)
        If args.Cancel Then Exit Sub

        Me.BindingContext(Me).EndCurrentEdit()
        row.Delete()
        Try
            UpdateData(False)
        Catch
            ' The record stays as it was when the service refuses the delete.
            row.RejectChanges()
            Throw
        End Try
        OnRecordDeleted(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Cancela los cambios: RecordCanceling puede impedirlo. Un registro nuevo se descarta y el
    ''' formulario vuelve a Initialize; un registro modificado recupera sus valores.
    ''' </summary>
    Public Overridable Sub CancelEdit()
        Dim args As New CancelEventArgs()
        OnRecordCanceling(args)
        If args.Cancel Then Exit Sub

        Me.BindingContext(Me).CancelCurrentEdit()
        Dim dt As DataTable = CurrentData()
        If Not dt Is Nothing Then dt.RejectChanges()
        CancelData()

        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            Me.RecordsState = RecordsState.Initialize
        Else
            Me.RecordsState = RecordsState.Saved
        End If
        OnListChanged(New ListChangedEventArgs(ListChangedType.Reset, -1))
        OnRecordCanceled(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Se sitúa en el registro cuya clave primaria tiene los valores dados, en el orden de las
    ''' columnas de la clave de la entidad.
    ''' </summary>
    Public Sub NavigateToPrimaryKey(ByVal pkValues() As Object)
        If Len(Me.EntityName) = 0 OrElse pkValues Is Nothing Then Exit Sub
        Dim keys As DataTable = New DataEngine().GetPrimaryKey(Me.EntityName)
        If keys Is Nothing OrElse keys.Columns.Count = 0 Then Exit Sub

        Dim f As New Filter
        For i As Integer = 0 To Math.Min(keys.Columns.Count, pkValues.Length) - 1
            f.Add(keys.Columns(i).ColumnName, FilterOperator.Equal, pkValues(i), keys.Columns(i).DataType)
        Next
        GotoRecord(DataProviderActions.Navigate, f)
    End Sub

    Private Sub FindRecord(ByVal value As String)
        If Len(FindTextField) = 0 Then
            ExpertisApp.GenerateMessage("No se ha especificado un campo de búsqueda.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf Len(value) > 0 Then
            GotoRecord(value)
            If Me.RecordsState = RecordsState.Initialize Then
                ExpertisApp.GenerateMessage("No existe el registro", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    Private Sub FindTextKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            FindRecord(FindText1.GetTextBox.Text)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' F2 búsqueda avanzada, F5 refrescar, F6 nuevo, F8 eliminar, F9 aceptar, F10 cancelar y
    ''' F12 cerrar; cada tecla actúa sólo con su comando habilitado.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.F2
                If [Search].Enabled = Janus.Windows.UI.InheritableBoolean.True Then OpenAdvancedSearch()
                Return True
            Case Keys.F5
                If Requery.Enabled = Janus.Windows.UI.InheritableBoolean.True Then RequeryData()
                Return True
            Case Keys.F6
                If NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.True Then AddNewRecord()
                Return True
            Case Keys.F8
                If Delete.Enabled = Janus.Windows.UI.InheritableBoolean.True Then DeleteRecord()
                Return True
            Case Keys.F9
                If Ok.Enabled = Janus.Windows.UI.InheritableBoolean.True Then UpdateChanges()
                Return True
            Case Keys.F10
                If Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.True Then CancelEdit()
                Return True
            Case Keys.F12
                Me.Close()
                Return True
        End Select
        Return MyBase.ProcessDialogKey(keyData)
    End Function

#End Region

#Region " Navegación y últimos usados "

    Protected Overrides Sub OnNavigated(ByVal e As NavigatedEventArgs)
        If Me.RecordsState = RecordsState.Saved Then AddToLastUsed()
        MyBase.OnNavigated(e)
    End Sub

    Private Sub LoadLastUsed()
        mLastUsed = LastUsedRecords.Deserialize(Me.Name, Me.EntityName, FirstDescField())
        RefreshLastUsedCommands()
    End Sub

    Private Function FirstDescField() As String
        If Len(mLastUsedDescFields) = 0 Then Return Nothing
        Return mLastUsedDescFields.Split(";"c)(0)
    End Function

    Private Sub AddToLastUsed()
        If mLastUsed Is Nothing Then Exit Sub
        Dim dt As DataTable = CurrentData()
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
        For Each pk As stPrimaryKey In mLastUsed.PrimaryKey
            If Not dt.Columns.Contains(pk.Field) Then Exit Sub
        Next
        If Not dt.Columns.Contains(mLastUsed.LastUsedField) Then Exit Sub
        mLastUsed.AddRecord(dt)
        mLastUsed.Serialize()
        RefreshLastUsedCommands()
    End Sub

    Private Sub RefreshLastUsedCommands()
        LastUsed.Commands.Clear()
        If mLastUsed Is Nothing OrElse mLastUsed.LastUsed Is Nothing Then Exit Sub
        For Each record As LastUsedRecord In mLastUsed.LastUsed
            Dim cmd As New Janus.Windows.UI.CommandBars.UICommand
            cmd.Key = Guid.NewGuid.ToString
            cmd.Text = record.DescFieldValue
            cmd.Tag = record
            AddHandler cmd.Click, AddressOf LastUsedRecord_Click
            LastUsed.Commands.Add(cmd)
        Next
    End Sub

    Private Sub LastUsedRecord_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        Dim record As LastUsedRecord = CType(e.Command.Tag, LastUsedRecord)
        NavigateToPrimaryKey(record.PkValues)
    End Sub

#End Region

#Region " Búsqueda avanzada "

    ''' <summary>Muestra el panel de búsqueda avanzada donde quedó la última vez.</summary>
    Public Shadows Sub OpenAdvancedSearch()
        If (Restriction And EntityRestriction.DeniedRead) <> 0 Then Exit Sub
        If mAdvSearchPostion Is Nothing Then Exit Sub
        ' mSearchClick stays True while the panel is reopened, so SavePosition ignores the
        ' location and size changes this block causes.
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
    End Sub

    Private Sub AdvancedSearchUtility1_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvancedSearchUtility1.SelectionChanged
        ' Only a non-empty selection navigates; the selected rows are the position to move to.
        If e.Selected IsNot Nothing AndAlso e.Selected.Rows.Count > 0 Then
            OnSelectionChanged(e)
            GotoRecord(DataProviderActions.Navigate, Nothing, e.Selected)
            If uiAdditionalPanel.DockState = Janus.Windows.UI.Dock.PanelDockState.Floating Then
                uiAdditionalPanel.Closed = True
            End If
            MainPanel.Focus()
        End If
    End Sub

    Private Sub AdvancedSearchUtility1_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvancedSearchUtility1.SetPredefinedFilter
        OnSetPredefinedFilter(e)
    End Sub

    Private Sub uiAdditionalPanel_DockChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiAdditionalPanel.DockChanged
        If Not mAdvSearchPostion Is Nothing Then
            mAdvSearchPostion.DockState = uiAdditionalPanel.DockState
            AdvancedSearchUtility1.ActiveAdvancedSearch.SaveAdvSearchPosition(mAdvSearchPostion)
        End If
    End Sub

    Private Sub SavePosition(ByVal sender As Object, ByVal e As EventArgs) Handles uiAdditionalPanel.LocationChanged, uiAdditionalPanel.SizeChanged
        If Not mAdvSearchPostion Is Nothing AndAlso Not mSearchClick AndAlso uiAdditionalPanel.DockState = Janus.Windows.UI.Dock.PanelDockState.Floating Then
            mAdvSearchPostion.FloatingSize = uiAdditionalPanel.FloatingSize
            mAdvSearchPostion.FloatingLocation = uiAdditionalPanel.FloatingLocation
            AdvancedSearchUtility1.ActiveAdvancedSearch.SaveAdvSearchPosition(mAdvSearchPostion)
        End If
    End Sub

#End Region

#Region " Acciones "

    Protected Overrides Sub OnCommandBarActionAdding(ByVal act As ActionBase, ByVal index As Integer)
        Dim cmd As New Janus.Windows.UI.CommandBars.UICommand
        cmd.Text = act.ActionName
        ' Tag is the index into FormActions that Action_Click uses to find the action.
        cmd.Tag = index
        If act.GetType Is GetType(Action) Then
            Dim a As Action = CType(act, Action)
            cmd.Text = ExpertisApp.Traslate(act.ActionName)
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
        If action.GetType Is GetType(Action) Then
            commandKey = action.ActionName
        Else
            commandKey = action.IDAction.ToString
        End If
        UiCommandManager1.Commands("ExecuteActions").Commands.Remove(UiCommandManager1.Commands.Item("ExecuteActions").Commands.Item(commandKey))
    End Sub

    Private Sub Action_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        If Not Me.DesignMode Then
            Dim formAction As Object = FormActions(CInt(e.Command.Tag))
            If TypeOf formAction Is Action Then
                CType(formAction, Action).ActionSub.Invoke()
            ElseIf TypeOf formAction Is ActionInfo Then
                ' The action runs against the current record.
                ExecuteAction(CType(formAction, ActionInfo), CurrentData())
            End If
        End If
    End Sub

    Public Overrides Sub AddSeparator()
        Dim cmd As New Janus.Windows.UI.CommandBars.UICommand
        cmd.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        cmd.Key = System.Guid.NewGuid.ToString
        UiCommandManager1.Commands("ExecuteActions").Commands.Add(cmd)
    End Sub

#End Region

#Region " Informes "

    Private Sub OpenReport(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        Dim rInfo As ReportInfo = CType(e.Command.Tag, ReportInfo)
        If Len(rInfo.Entity) = 0 Then
            rInfo.Entity = Me.EntityName
        End If
        Dim report As UI.Report = New UI.Report(rInfo)

        If rInfo.ReporType = ReportType.RecordReport OrElse rInfo.ReporType = ReportType.ListReport Then
            ' The report is filtered by the primary key of the current record.
            If Len(EntityName) = 0 Then
                ExpertisApp.GenerateMessage("No se ha establecido la entidad del mantenimiento.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim row As DataRow = Me.CurrentRow
            If row Is Nothing Then Exit Sub
            Dim pk As DataTable = New DataEngine().GetPrimaryKey(Me.EntityName)
            For Each pkCol As DataColumn In pk.Columns
                If row.Table.Columns.Contains(pkCol.ColumnName) Then
                    report.Filter.Add(pkCol.ColumnName, FilterOperator.Equal, row(pkCol.ColumnName))
                End If
            Next
        ElseIf rInfo.ReporType = ReportType.AuxiliarTable Then
            ' The current record is the auxiliary table's data, linked by the entity's key.
            If Me.CurrentRow Is Nothing Then Exit Sub
            Dim objReportAux As New ReportAuxiliarTable(Me.EntityName)
            objReportAux.DataSource = New DataRow() {Me.CurrentRow}
            report.DataSource = objReportAux
        End If

        ' Report manager events are re-raised with this form as sender.
        Dim rm As New ReportManager(report)
        AddHandler rm.ReportExported, AddressOf ReportExportedHandler
        AddHandler rm.SetReportDataSource, AddressOf SetReportDataSourceHandler
        AddHandler rm.SetReportDesignObjects, AddressOf SetReportDesignObjectsHandler
        AddHandler rm.SetReportOptions, AddressOf SetReportExportOptionsHandler
        AddHandler rm.SetReportSelectionCriteria, AddressOf SetReportSelectionCriteriaHandler
        rm.OpenReportApplication()
    End Sub

    Private Sub SetReportDesignObjectsHandler(ByVal sender As Object, ByVal e As ReportDesignObjectsEventArgs)
        RaiseEvent SetReportDesignObjects(Me, e)
    End Sub

    Private Sub SetReportDataSourceHandler(ByVal sender As Object, ByVal e As ReportDataSourceEventArgs)
        RaiseEvent SetReportDataSource(Me, e)
    End Sub

    Private Sub SetReportExportOptionsHandler(ByVal sender As Object, ByVal e As ReportExportOptionsEventArgs)
        RaiseEvent SetReportExportOptions(Me, e)
    End Sub

    Private Sub SetReportSelectionCriteriaHandler(ByVal sender As Object, ByVal e As ReportSelectionCriteriaEventArgs)
        RaiseEvent SetReportSelectionCriteria(Me, e)
    End Sub

    Private Sub ReportExportedHandler(ByVal sender As Object, ByVal e As ReportExportedEventArgs)
        RaiseEvent ReportExported(Me, e)
    End Sub

#End Region

End Class
