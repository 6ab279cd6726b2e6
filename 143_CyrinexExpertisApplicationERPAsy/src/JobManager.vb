' Shows asynchronous jobs in a grid, lets the user force a job or open its history from the row
' context menu, and keeps the list current. Load fetches the jobs once, limited to the current
' user for non-admins. It keys the table by IdJob and then sets up the user list, the context
' actions and a 5-second timer. While the form is active the timer merges fresh rows into the
' bound table and reapplies a RowFilter built from the radio buttons, user combo and date pickers.
' Deactivating the form stops the timer.
Imports System.Timers

Public Class JobManager

    Private mobjTimer As Timer
    ''' <summary>
    ''' Stays Nothing for admins; for other users it holds the token's UserID and is passed to every
    ''' GetJobInfo call.
    ''' </summary>
    Private mFilterUserId As String

    Private mDttJob As DataTable

    ''' <summary>
    ''' Stays True until Load finishes, because setting rdbMyUser in Load raises CheckedChanged
    ''' before Grid has a DataSource to filter.
    ''' </summary>
    Private mIsLoading As Boolean = True

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Grid.Columns("LastUsedDate").FormatString = Engine.UI.Settings.DateTime
        Grid.Columns("CreationDate").FormatString = Engine.UI.Settings.DateTime


    End Sub

    Private Sub CreateActions()


        Dim sepCom As Janus.Windows.UI.CommandBars.UICommand = New Janus.Windows.UI.CommandBars.UICommand
        sepCom.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Grid.UiCommandManager1.ContextMenus("LinesContextMenu").Commands.Add(sepCom)

        Grid.Actions.Add("Ejecutar Tarea", AddressOf ForzeExecute)
        ' The icon lookup uses the same text passed to Grid.Actions.Add as the command key, so
        ' renaming an action means changing both strings.
        Grid.UiCommandManager1.ContextMenus("LinesContextMenu").Commands("Ejecutar Tarea").Icon = Engine.UI.Resources.GoNextIcon

        Grid.Actions.Add("Ver Historial", AddressOf ViewHistory)
        Grid.UiCommandManager1.ContextMenus("LinesContextMenu").Commands("Ver Historial").Icon = Engine.UI.Resources.GroupIcon
    End Sub

    Private Sub ForzeExecute()

        ' Acts on the grid's current row; the cast throws if that row has no IdJob.
        Dim lngIdJob As Guid = CType(Grid.GetRow.Cells("IdJob").Value, Guid)
        Engine.UI.ExpertisApp.AsynchronousJobForze(lngIdJob)
        ' Forze is set locally so the row shows the forced state before the next refresh brings
        ' server data.
        Grid.GetRow.BeginEdit()
        Grid.GetRow.Cells("Forze").Value = 1
        Grid.GetRow.EndEdit()
    End Sub

    Private Sub ViewHistory()

        Dim frmHistory As New JobInfo

        frmHistory.Open(CType(Grid.GetRow.Cells("IDJob").Value, Guid), CType(Grid.GetRow.Cells("JobDesc").Value, String), CType(Grid.GetRow.Cells("Method").Value, String), CType(Grid.GetRow.Cells("Class").Value, String))
    End Sub

    Private Sub JobManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Non-admins are fixed to their own jobs: the "my user" option is selected and the user
        ' frame is disabled so it cannot be changed.
        If Not Engine.UI.ExpertisApp.Token.Group.IsAdmin Then
            mFilterUserId = Engine.UI.ExpertisApp.Token.UserID.ToString
            Me.rdbMyUser.Checked = True
            Me.frmUser.Enabled = False
        End If
        LoadJobs()

        LoadUsers()
        CreateActions()

        mobjTimer = New Timer
        AddHandler mobjTimer.Elapsed, AddressOf OnTimeEvent
        mobjTimer.Interval = 5000
        ' SynchronizingObject makes Elapsed run on the form's UI thread, so LoadJobs can touch the
        ' grid. The timer is left disabled here; Activated enables it.
        mobjTimer.SynchronizingObject = Me

        mIsLoading = False
    End Sub

    Private Sub OnTimeEvent(ByVal sender As Object, ByVal e As ElapsedEventArgs)
        Try
            LoadJobs(True)
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Sub

    Private Sub LoadJobs(Optional ByVal Refetch As Boolean = False)
        Dim dtsJob As DataSet
        Dim dttJob As DataTable
        Dim dtrJob As DataRow

        ' The refresh path merges into the existing bound table instead of replacing DataSource.
        If Refetch Then
            Dim lngIID As Guid
            If Grid.RowCount > 0 Then
                ' A current row without an IdJob value skips the whole refresh.
                If Grid.GetRow.Cells("Idjob").Value Is Nothing Then
                    Exit Sub
                Else
                    lngIID = CType(Grid.GetRow.Cells("Idjob").Value, Guid)
                    dtsJob = Engine.UI.ExpertisApp.GetJobInfo(lngIID.ToString, mFilterUserId)
                End If
            Else
                dtsJob = Engine.UI.ExpertisApp.GetJobInfo(Nothing, mFilterUserId)
            End If
            ' LoadDataRow finds rows by the IdJob primary key set on the first load, updating
            ' matches and adding new rows. Without that key every tick would append duplicates.
            ' The loop only updates or adds rows; it never removes any.
            dttJob = Grid.DataSource
            Try

                For Each dtrJob In dtsJob.Tables("xJob").Rows
                    dttJob.LoadDataRow(dtrJob.ItemArray, True)
                Next
                ApplyLocalFilter(dttJob)
                Me.Grid.Refetch()
            Catch

                'La fila ya estaba borrada por hilo de la aplicacion
            End Try

        Else
            ' The first load sets the primary key that later LoadDataRow merges rely on.
            dtsJob = Engine.UI.ExpertisApp.GetJobInfo(, mFilterUserId)
            Dim keys(0) As DataColumn
            keys(0) = dtsJob.Tables("xJob").Columns("IdJob")
            dtsJob.Tables("xJob").PrimaryKey = keys
            Grid.DataSource = dtsJob.Tables("xJob")
        End If
    End Sub

    Private Sub LoadUsers()
        CmbUser.DataSource = New Engine.BE.DataEngine().Filter("xUser", "CUsuario", "", Nothing, False, True)
    End Sub

    ''' <summary>
    ''' Each of the three radio groups adds at most one set of conditions, and its "all" option adds
    ''' nothing. For example, Finished plus High priority gives LastUsedDate not null, JobState
    ''' &lt;&gt; 1 and Priority = 4.
    ''' </summary>
    Private Sub ApplyLocalFilter(ByRef dtt As DataTable)
        Dim fFilter As New Engine.Filter
        If Me.rdbMyUser.Checked Then
            fFilter.Add(New Engine.StringFilterItem("CUsuario", Engine.UI.ExpertisApp.Token.UserName))
        ElseIf Me.rdbUser.Checked Then
            fFilter.Add(New Engine.StringFilterItem("CUsuario", Me.CmbUser.Text))
        ElseIf Me.rdbAllUser.Checked Then
        End If
        If Me.rdbPending.Checked Then
            fFilter.Add(New Engine.IsNullFilterItem("LastUsedDate"))
        ElseIf Me.rdbFinished.Checked Then
            fFilter.Add(New Engine.IsNullFilterItem("LastUsedDate", False))
            fFilter.Add(New Engine.NumberFilterItem("JobState", Engine.FilterOperator.NotEqual, 1))
        ElseIf Me.rdbExecuting.Checked Then
            fFilter.Add(New Engine.NumberFilterItem("JobState", Engine.FilterOperator.Equal, 1))
        ElseIf Me.rdbAll.Checked Then
        End If

        If Me.rdbHighPriority.Checked Then
            fFilter.Add(New Engine.NumberFilterItem("Priority", 4))
        ElseIf Me.rdbLowPriority.Checked Then
            fFilter.Add(New Engine.NumberFilterItem("Priority", 0))
        ElseIf Me.rdbNormalPriority.Checked Then
            fFilter.Add(New Engine.NumberFilterItem("Priority", 2))
        ElseIf Me.rdbAllPriority.Checked Then
        End If

        Dim iFilter As New Engine.UI.CIMntoFilter
        iFilter.Add("LastUsedDate", Engine.FilterOperator.GreaterThanOrEqual, Me.cldFEchaEjecucionMy.BindableValue)
        iFilter.Add("LastUsedDate", Engine.FilterOperator.LessThanOrEqual, Me.cldFEchaEjecucionMm.Value)
        iFilter.Add("CreationDate", Engine.FilterOperator.GreaterThanOrEqual, Me.cldFechaCreacionMy.Value)
        iFilter.Add("CreationDate", Engine.FilterOperator.LessThanOrEqual, Me.cldFechaCreacionMn.Value)
        ' The date bounds are appended only when at least one of them ended up in InnerFilter.
        If iFilter.InnerFilter.Count > 0 Then
            fFilter.Add(iFilter.InnerFilter)
        End If
        ' With no conditions the RowFilter is cleared, so every row shows.
        If fFilter.Count > 0 Then
            dtt.DefaultView.RowFilter = fFilter.Compose(New Engine.AdoFilterComposer)
            Grid.Refetch()
        Else
            dtt.DefaultView.RowFilter = String.Empty
        End If
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow


        ' The LastUsedDate image is chosen from JobState. State 0 with no date shows no image, and
        ' state 0 with a date uses image 3. Any other state uses its own number, so state 1, the
        ' one the Executing filter selects, uses image 1.
        If CType(e.Row.Cells("JobState").Value(), Integer) = 0 And e.Row.Cells("LastUsedDate").Value Is DBNull.Value Then
            e.Row.Cells("LastUsedDate").ImageIndex = -1
        ElseIf CType(e.Row.Cells("JobState").Value(), Integer) = 0 And Not e.Row.Cells("LastUsedDate").Value Is DBNull.Value Then
            e.Row.Cells("LastUsedDate").ImageIndex = 3
        Else
            e.Row.Cells("LastUsedDate").ImageIndex = CType(e.Row.Cells("JobState").Value(), Integer)
        End If
    End Sub


    Private Sub JobManager_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Each activation refreshes the rows, reapplies the filter and starts the timer.
        LoadJobs(True)
        ApplyLocalFilter(CType(Grid.DataSource, DataTable))
        Me.Grid.Refetch()
        mobjTimer.Enabled = True
    End Sub

    Private Sub JobManager_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' The timer stops while the form is inactive, so no background refreshes run.
        mobjTimer.Enabled = False
    End Sub

    Private Sub ApplyFilter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbAll.CheckedChanged, rdbFinished.CheckedChanged, rdbPending.CheckedChanged, rdbHighPriority.CheckedChanged, rdbLowPriority.CheckedChanged, rdbNormalPriority.CheckedChanged, rdbMyUser.CheckedChanged, rdbAllUser.CheckedChanged, rdbUser.CheckedChanged, cldFEchaEjecucionMy.ValueChanged, cldFEchaEjecucionMm.ValueChanged, cldFechaCreacionMy.ValueChanged, cldFechaCreacionMn.ValueChanged, CmbUser.ValueChanged
        If Not mIsLoading Then
            ApplyLocalFilter(CType(Grid.DataSource, DataTable))
            Grid.Refetch()
        End If
    End Sub
End Class
