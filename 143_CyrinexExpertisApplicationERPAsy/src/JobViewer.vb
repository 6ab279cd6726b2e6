' A form that lists asynchronous jobs with their run history and schedules in three grids and
' refreshes them every five seconds. On load it limits the list to the current user's jobs unless
' the user's group is admin, then fills the grids from one DataSet returned by
' ExpertisApp.GetJobInfo. It also adds a grid action that forces a job to run, and starts a timer
' that works on the form's own thread. Timer ticks merge fresh job rows into the bound table
' instead of rebinding it. Deactivating the form stops the timer, and activating it reloads the
' data and restarts the timer.
Imports System.Timers
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows

Public Class JobViewer

    ''' <summary>
    ''' Created in Load and switched on and off by Activated and Deactivate, so Deactivate relies on
    ''' Load having run first.
    ''' </summary>
    Private mobjTimer As Timers.Timer
    ''' <summary>
    ''' Stays Nothing for admins, so GetJobInfo gets no user filter; otherwise it holds the current
    ''' UserID as text.
    ''' </summary>
    Private mFilterUserID As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        'tpgJob
        grxJob.Columns("LastUsedDate").FormatString = Cyrinex.Expertis.Engine.UI.Settings.DateTime
        grxJob.Columns("CreationDate").FormatString = Cyrinex.Expertis.Engine.UI.Settings.DateTime

        'tpgJobHistory
        grxHistory.Columns("FechaIni").FormatString = Cyrinex.Expertis.Engine.UI.Settings.DateTime
        grxHistory.Columns("FechaFin").FormatString = Cyrinex.Expertis.Engine.UI.Settings.DateTime
        grxHistory.Columns("Duracion").FormatString = Cyrinex.Expertis.Engine.UI.Settings.ShortTime
        'tpgJobSchedule
        grxSchedule.Columns("ExecDate").FormatString = Cyrinex.Expertis.Engine.UI.Settings.DateTime
    End Sub

    Private Sub CreateActions()
        Dim cm As New Janus.Windows.UI.CommandBars.UICommand
        With cm
            .CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        End With
        ' The separator goes into the grid's "LinesContextMenu" just before the action added next.
        Me.grxJob.UiCommandManager1.ContextMenus("LinesContextMenu").Commands.Add(cm)
        Me.grxJob.Actions.Add("Ejecutar Tarea", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf ForzeExecute))
    End Sub
    ''' <summary>
    ''' Works on grxJob's current row and sets Forze to 1 locally, so the grid shows the request
    ''' before the next refresh brings server values.
    ''' </summary>
    Private Sub ForzeExecute()
        Dim oId As Object = Me.grxJob.GetRow.Cells("IdJob").Value
        ExpertisApp.AsynchronousJobForze(CType(oId, Guid))
        Me.grxJob.GetRow.BeginEdit()
        Me.grxJob.GetRow.Cells("Forze").Value = 1
        Me.grxJob.GetRow.EndEdit()
    End Sub

    Private Sub JobViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not ExpertisApp.Token.Group.IsAdmin Then mFilterUserID = ExpertisApp.Token.UserID.ToString
        Me.LoadJobs(False)
        Me.CreateActions()
        '
        mobjTimer = New System.Timers.Timer
        ' Raises Elapsed on the form's thread, so OnTimeEvent can change grid data sources
        ' directly.
        mobjTimer.SynchronizingObject = Me
        AddHandler mobjTimer.Elapsed, AddressOf OnTimeEvent
        mobjTimer.Interval = 5000
        mobjTimer.Enabled = True
        '
    End Sub
    ''' <summary>
    ''' False rebinds all three grids to a new DataSet; True keeps grxJob's table, merges fresh rows
    ''' into it, and asks for the selected job's history and schedule.
    ''' </summary>
    Private Sub LoadJobs(Optional ByVal Refetch As Boolean = False)
        Dim ds As DataSet
        Dim IdJob As Guid
        If Refetch Then
            Dim dtt As DataTable
            Dim rowSource As DataRow, rowDestino As DataRow
            Dim sColumn As DataColumn
            Dim row As Integer
            If Me.grxJob.RowCount > 0 Then
                IdJob = Me.grxJob.GetRow.Cells("Idjob").Value
                ds = ExpertisApp.GetJobInfo(IdJob.ToString, Me.mFilterUserID)
            Else
                ds = ExpertisApp.GetJobInfo(Nothing, Me.mFilterUserID)
            End If
            '
            dtt = CType(Me.grxJob.DataSource, DataTable)
            ' Find needs the view sorted on IdJob, and it returns a position in that sorted view,
            ' which indexes DefaultView rather than Rows; for example, a result of 2 is the third
            ' row in IdJob order.
            dtt.DefaultView.Sort = "IdJob"
            For Each rowSource In ds.Tables("xJob").Rows
                row = dtt.DefaultView.Find(rowSource("IdJob"))
                If row >= 0 Then
                    For Each sColumn In ds.Tables("xJob").Columns
                        ' Read-only columns are skipped, and rows missing from the new result are
                        ' never removed locally.
                        If Not sColumn.ReadOnly Then dtt.DefaultView(row)(sColumn.ColumnName) = rowSource(sColumn.ColumnName)
                    Next
                Else
                    rowDestino = dtt.NewRow
                    For Each sColumn In ds.Tables("xJob").Columns
                        If Not sColumn.ReadOnly Then rowDestino(sColumn.ColumnName) = rowSource(sColumn.ColumnName)
                    Next
                    dtt.Rows.Add(rowDestino)
                End If
            Next
            Me.grxJob.Refetch()
            ' AddColumns runs before binding so the text columns exist when grxSchedule shows
            ' them.
            Me.AddColumns(ds.Tables("xJobSchedule"))
            Me.grxHistory.DataSource = ds.Tables("xJobHistory")
            Me.grxSchedule.DataSource = ds.Tables("xJobSchedule")
        Else
            ds = ExpertisApp.GetJobInfo(Nothing, Me.mFilterUserID)
            Me.AddColumns(ds.Tables("xJobSchedule"))
            Me.grxJob.DataSource = ds.Tables("xJob")
            Me.grxHistory.DataSource = ds.Tables("xJobHistory")
            Me.grxSchedule.DataSource = ds.Tables("xJobSchedule")
        End If
    End Sub
    ''' <summary>
    ''' Reloads history and schedule for one job with no user filter; the Refetch branch does
    ''' nothing.
    ''' </summary>
    Private Sub LoadJobs(ByVal IdJob As Guid, Optional ByVal Refetch As Boolean = False)
        Dim ds As DataSet = ExpertisApp.GetJobInfo(IdJob.ToString, Nothing)
        If Refetch Then
        Else
            Me.AddColumns(ds.Tables("xJobSchedule"))
            Me.grxHistory.DataSource = ds.Tables("xJobHistory")
            Me.grxSchedule.DataSource = ds.Tables("xJobSchedule")
        End If
    End Sub
    ''' <summary>
    ''' Adds three text columns holding display text for the integer ScheduleType, Occurs and
    ''' Priority codes, then AcceptChanges marks the rows unchanged. Adding a column name that
    ''' already exists throws, so each call needs a table that lacks these columns.
    ''' </summary>
    Private Sub AddColumns(ByRef dtt As DataTable)

        Dim col As New DataColumn
        col.ColumnName = "TipoProgramacion"
        col.DataType = GetType(System.String)
        dtt.Columns.Add(col)

        col = New DataColumn
        col.ColumnName = "Ocurre"
        col.DataType = GetType(System.String)
        dtt.Columns.Add(col)

        col = New DataColumn
        col.ColumnName = "Prioridad"
        col.DataType = GetType(System.String)
        dtt.Columns.Add(col)

        Dim EnumD As EnumData
        For Each row As DataRow In dtt.Rows
            '
            EnumD = New EnumData("ScheduleType")
            row("TipoProgramacion") = GetText(EnumD, CType(row("ScheduleType"), Integer))
            '
            EnumD = New EnumData("ScheduleOccurs")
            row("Ocurre") = GetText(EnumD, CType(row("Occurs"), Integer))
            '
            EnumD = New EnumData("SchedulePriority")
            row("Prioridad") = GetText(EnumD, CType(row("Priority"), Integer))

        Next
        '
        dtt.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Sorts the enum view on Value and looks up the code; a code not in the list gives an empty
    ''' string, leaving the column blank.
    ''' </summary>
    Private Function GetText(ByVal EnumD As EnumData, ByVal Value As Integer) As String
        EnumD.EnumView.Sort = "Value"
        Dim row As Integer = EnumD.EnumView.Find(Value)
        If row >= 0 Then Return CType(EnumD.EnumView.Item(row)("Text"), String)
        Return String.Empty
    End Function

    Private Sub OnTimeEvent(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        ' A failed refresh is written to the Windows event log under this source instead of
        ' reaching the user, and the timer keeps running.
        Try
            LoadJobs(True)
        Catch ex As Exception
            Dim evtl As New System.Diagnostics.EventLog
            evtl.Source = "Expertis.Agent: ReadJobs"
            evtl.WriteEntry(ex.Message)
        Finally
        End Try
    End Sub

    Private Sub grxJob_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grxJob.FormattingRow
        ' JobState 0 with no LastUsedDate shows no image, and JobState 0 with a date shows image
        ' 3. Any other state uses itself as the image index, so state 2 shows image 2.
        If CInt(e.Row.Cells("JobState").Value) = 0 And e.Row.Cells("LastUsedDate").Value Is System.DBNull.Value Then _
            e.Row.Cells("LastUsedDate").ImageIndex = -1 _
        Else _
            If CInt(e.Row.Cells("JobState").Value) = 0 And Not e.Row.Cells("LastUsedDate").Value Is System.DBNull.Value Then _
                e.Row.Cells("LastUsedDate").ImageIndex = 3 _
            Else _
                e.Row.Cells("LastUsedDate").ImageIndex = e.Row.Cells("JobState").Value
    End Sub

    Private Sub grxJob_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grxJob.SelectionChanged
        ' Shows the chosen job's Method and Class and narrows history and schedule to that job
        ' alone.
        If Not CType(sender, Grid).GetRow.Cells("IdJob").Value Is Nothing Then
            Me.LoadJobs(CType(CType(sender, Grid).GetRow.Cells("IdJob").Value, Guid))
            UdlMetodo.Text = CType(sender, Grid).GetRow.Cells("Method").Value
            UdlObjeto.Text = CType(sender, Grid).GetRow.Cells("Class").Value
        End If
    End Sub
    Private Sub JobViewer_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        mobjTimer.Enabled = False
    End Sub

    Private Sub JobViewer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Called without Refetch, so grxJob is rebound to a new table.
        Me.LoadJobs()
        mobjTimer.Enabled = True
    End Sub
    Private Sub grxHistory_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grxHistory.FormattingRow
        e.Row.Cells("FechaFin").ImageIndex = e.Row.Cells("EndState").Value
        ' Joining with String.Empty turns a DBNull description into an empty tooltip.
        e.Row.Cells("Icon").ToolTipText = e.Row.Cells("Descripcion").Value & String.Empty
    End Sub

    Private Sub grxHistory_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grxHistory.SelectionChanged
        Me.txtJobHistoryMessage.Text = Me.grxHistory.GetRow(Me.grxHistory.Row).Cells("Descripcion").Value & String.Empty
    End Sub
End Class
