Option Compare Text

''' <summary>
''' List of the user's alerts in the shell's search panel: newest first, unread ones in bold. A
''' double click shows the alert (AlertViewer) and marks it read; the context menu marks alerts
''' read or unread, deletes them or opens the program of the alert on its record. New alerts
''' merged in by the shell's watcher raise NewAlertWarning; every change of the counters raises
''' AlertCountersChanged.
''' </summary>
Friend Class AlertManager
    Inherits System.Windows.Forms.UserControl

    Public Event AlertCountersChanged(ByVal sender As Object, ByVal e As AlertCountersChangedEventArgs)
    Public Event NewAlertWarning(ByVal sender As Object, ByVal e As NewAlertWarningEventArgs)
    Public Event RefreshedData(ByVal sender As Object, ByVal e As RefreshedDataEventArgs)

    Private WithEvents lvwAlerts As System.Windows.Forms.ListView
    Private WithEvents mnuAlerts As System.Windows.Forms.ContextMenuStrip
    Private WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuCheck As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuUncheck As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem

    Private m_Alerts As New List(Of AlertInfo)
    Private m_DataSource As DataTable

    Public Sub New()
        MyBase.New()

        Me.lvwAlerts = New System.Windows.Forms.ListView
        Me.mnuAlerts = New System.Windows.Forms.ContextMenuStrip
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem(ExpertisApp.Traslate("Abrir programa"))
        Me.mnuCheck = New System.Windows.Forms.ToolStripMenuItem(ExpertisApp.Traslate("Marcar como leída"))
        Me.mnuUncheck = New System.Windows.Forms.ToolStripMenuItem(ExpertisApp.Traslate("Marcar como no leída"))
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem(ExpertisApp.Traslate("Eliminar"))
        Me.mnuAlerts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuCheck, Me.mnuUncheck, Me.mnuDelete})

        Me.lvwAlerts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwAlerts.View = System.Windows.Forms.View.Details
        Me.lvwAlerts.FullRowSelect = True
        Me.lvwAlerts.HideSelection = False
        Me.lvwAlerts.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwAlerts.Columns.Add("Description", 200)
        Me.lvwAlerts.Columns.Add("SendDate", 110)
        Me.lvwAlerts.ContextMenuStrip = Me.mnuAlerts
        Me.Controls.Add(Me.lvwAlerts)
    End Sub

    ''' <summary>Alerts of the session (rows of ExpertisApp.GetAlert); Nothing empties the list.</summary>
    Public Property DataSource() As DataTable
        Get
            Return Me.m_DataSource
        End Get
        Set(ByVal value As DataTable)
            Me.m_DataSource = value
            Me.m_Alerts.Clear()
            If Not value Is Nothing Then
                For Each row As DataRow In value.Rows
                    Me.m_Alerts.Add(New AlertInfo(row))
                Next
            End If
            Me.ShowAlerts()
            RaiseEvent RefreshedData(Me, New RefreshedDataEventArgs(Me.AlertCount, Me.LastDate))
        End Set
    End Property

    Public ReadOnly Property AlertCount() As Integer
        Get
            Return Me.m_Alerts.Count
        End Get
    End Property

    Public ReadOnly Property NotCheckedCount() As Integer
        Get
            Return Me.m_Alerts.FindAll(Function(a As AlertInfo) Not a.Checked).Count
        End Get
    End Property

    Private ReadOnly Property LastDate() As Date
        Get
            Dim last As Date = Date.MinValue
            For Each a As AlertInfo In Me.m_Alerts
                If a.CreationDate > last Then last = a.CreationDate
            Next
            Return last
        End Get
    End Property

    ''' <summary>
    ''' Adds the alerts of data that the list does not hold yet (rows of CheckUpNewAlert) and
    ''' warns of them.
    ''' </summary>
    Public Sub MergeData(ByVal data As DataTable)
        If data Is Nothing OrElse data.Rows.Count = 0 Then Exit Sub
        Dim added As Integer = 0
        Dim last As Date = Date.MinValue
        For Each row As DataRow In data.Rows
            Dim alert As New AlertInfo(row)
            If Not Me.m_Alerts.Exists(Function(a As AlertInfo) a.ID.Equals(alert.ID)) Then
                Me.m_Alerts.Add(alert)
                added += 1
                If alert.CreationDate > last Then last = alert.CreationDate
            End If
        Next
        If added > 0 Then
            Me.ShowAlerts()
            RaiseEvent NewAlertWarning(Me, New NewAlertWarningEventArgs(added, last))
        End If
    End Sub

    Private Sub ShowAlerts()
        Me.m_Alerts.Sort(Function(x As AlertInfo, y As AlertInfo) Date.Compare(y.CreationDate, x.CreationDate))
        Me.lvwAlerts.BeginUpdate()
        Me.lvwAlerts.Items.Clear()
        For Each a As AlertInfo In Me.m_Alerts
            Dim item As New System.Windows.Forms.ListViewItem(a.Description)
            item.SubItems.Add(Format(a.CreationDate, "dd/MM/yyyy HH:mm"))
            item.Tag = a
            If Not a.Checked Then item.Font = New Font(Me.lvwAlerts.Font, FontStyle.Bold)
            Me.lvwAlerts.Items.Add(item)
        Next
        Me.lvwAlerts.EndUpdate()
        RaiseEvent AlertCountersChanged(Me, New AlertCountersChangedEventArgs(Me.AlertCount, Me.NotCheckedCount))
    End Sub

    Private Function SelectedAlerts() As List(Of AlertInfo)
        Dim alerts As New List(Of AlertInfo)
        For Each item As System.Windows.Forms.ListViewItem In Me.lvwAlerts.SelectedItems
            alerts.Add(CType(item.Tag, AlertInfo))
        Next
        Return alerts
    End Function

    Private Sub SetChecked(ByVal alerts As List(Of AlertInfo), ByVal checkState As Boolean)
        If alerts.Count = 0 Then Exit Sub
        ExpertisApp.UpdateAlert(alerts.ConvertAll(Function(a As AlertInfo) a.ID), checkState)
        For Each a As AlertInfo In alerts
            a.Checked = checkState
        Next
        Me.ShowAlerts()
    End Sub

    Private Sub lvwAlerts_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lvwAlerts.DoubleClick
        Dim alerts As List(Of AlertInfo) = Me.SelectedAlerts()
        If alerts.Count = 0 Then Exit Sub
        Dim viewer As New AlertViewer
        viewer.Alert = alerts(0)
        viewer.Show(Me.FindForm)
        If Not alerts(0).Checked Then Me.SetChecked(alerts.GetRange(0, 1), True)
    End Sub

    Private Sub mnuAlerts_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuAlerts.Opening
        Dim alerts As List(Of AlertInfo) = Me.SelectedAlerts()
        e.Cancel = (alerts.Count = 0)
        Me.mnuOpen.Enabled = (alerts.Count = 1 AndAlso Len(alerts(0).ProgramID) > 0)
    End Sub

    Private Sub mnuCheck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCheck.Click
        Me.SetChecked(Me.SelectedAlerts(), True)
    End Sub

    Private Sub mnuUncheck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUncheck.Click
        Me.SetChecked(Me.SelectedAlerts(), False)
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDelete.Click
        Dim alerts As List(Of AlertInfo) = Me.SelectedAlerts()
        If alerts.Count = 0 Then Exit Sub
        ExpertisApp.DeleteAlert(alerts.ConvertAll(Function(a As AlertInfo) a.ID))
        For Each a As AlertInfo In alerts
            Me.m_Alerts.Remove(a)
        Next
        Me.ShowAlerts()
    End Sub

    ''' <summary>
    ''' Opens the alert's program; a maintenance screen moves to the alert's record.
    ''' </summary>
    Private Sub mnuOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpen.Click
        Dim alerts As List(Of AlertInfo) = Me.SelectedAlerts()
        If alerts.Count <> 1 OrElse Len(alerts(0).ProgramID) = 0 Then Exit Sub
        Dim form As Form = ExpertisApp.OpenForm(alerts(0).ProgramID)
        If Not form Is Nothing AndAlso TypeOf form Is SimpleMnto AndAlso Len(alerts(0).RecordID) > 0 Then
            CType(form, SimpleMnto).NavigateToPrimaryKey(New Object() {alerts(0).RecordID})
        End If
        If Not alerts(0).Checked Then Me.SetChecked(alerts, True)
    End Sub

End Class
