' Shows one job's run history, upcoming schedule and parameters in a modal dialog. Open loads a
' dataset through ExpertisApp.GetJobInfo and adds readable text columns to the schedule table. It
' then binds the history, schedule and parameter tables to three grids and shows the form. History
' rows carry an end-state image, and the selected row's description appears in a text box coloured
' by its end state.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI

Public Class JobInfo
    Inherits FormBase

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        Me.grxHistory.Columns.Item("FechaIni").FormatString = Cyrinex.Expertis.Engine.UI.Settings.DateTime
        Me.grxHistory.Columns.Item("FechaFin").FormatString = Cyrinex.Expertis.Engine.UI.Settings.DateTime
        Me.grxHistory.Columns.Item("Duracion").FormatString = Cyrinex.Expertis.Engine.UI.Settings.ShortTime
        Me.grxSchedule.Columns.Item("ExecDate").FormatString = Cyrinex.Expertis.Engine.UI.Settings.DateTime
    End Sub

#Region " Métodos Públicos "
    ''' <summary>
    ''' Open should be used rather than ShowDialog directly, because it loads and binds the grids
    ''' first and appends JobDesc to the caption.
    ''' </summary>
    Public Sub Open(ByVal IdJob As Guid, ByVal JobDesc As String, ByVal Method As String, ByVal ClassName As String)
        GetInfo(IdJob)
        Me.Text &= " : " & JobDesc
        Me.UdlMetodo.Text = Method
        Me.UdlObjeto.Text = ClassName
        Me.ShowDialog()
    End Sub
#End Region

#Region " Métodos Privados "
    Private Sub GetInfo(ByVal IdJob As Guid)
        Dim dtsJobInfo As DataSet
        dtsJobInfo = ExpertisApp.GetJobInfo(IdJob.ToString, Nothing)

        ' The text columns are added and filled before the schedule table is bound, so the grid
        ' sees them when it binds.
        AddColumns(dtsJobInfo.Tables("xJobSchedule"))
        Me.grxHistory.DataSource = dtsJobInfo.Tables("xJobHistory")
        Me.grxSchedule.DataSource = dtsJobInfo.Tables("xJobSchedule")
        Me.grxParameters.DataSource = dtsJobInfo.Tables("xJobParameter")

    End Sub

    Private Sub AddColumns(ByRef dtt As DataTable)
        Dim dcl As New DataColumn
        dcl.ColumnName = "TipoProgramacion"
        dcl.DataType = GetType(String)
        dtt.Columns.Add(dcl)
        dcl = New DataColumn
        dcl.ColumnName = "Ocurre"
        dcl.DataType = GetType(String)
        dtt.Columns.Add(dcl)
        dcl = New DataColumn
        dcl.ColumnName = "Prioridad"
        dcl.DataType = GetType(String)
        dtt.Columns.Add(dcl)

        Dim EnumD As EnumData
        Dim row As DataRow
        For Each row In dtt.Rows
            ' A fresh EnumData is built for each enum on every row.
            EnumD = New EnumData("ScheduleType")
            row("TipoProgramacion") = GetText(EnumD, CInt(row("ScheduleType")))
            EnumD = New EnumData("ScheduleOccurs")
            row("Ocurre") = GetText(EnumD, CInt(row("Occurs")))
            EnumD = New EnumData("SchedulePriority")
            row("Prioridad") = GetText(EnumD, CInt(row("Priority")))
        Next
        ' AcceptChanges marks the filled-in text as original data rather than pending edits.
        dtt.AcceptChanges()
    End Sub

    Private Function GetText(ByVal EnumD As EnumData, ByVal Value As Integer) As String
        ' DataView.Find searches the sort key, so the view is sorted by Value first. An unknown
        ' code gives -1, which returns an empty string.
        EnumD.EnumView.Sort = "Value"
        Dim i As Integer = EnumD.EnumView.Find(Value)
        If i >= 0 Then
            Return CStr(EnumD.EnumView.Item(i)("Text"))
        End If
        Return String.Empty
    End Function

    Private Sub grxHistory_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grxHistory.FormattingRow
        ' The EndState value is used directly as the image index of the FechaFin cell.
        e.Row.Cells("FechaFin").ImageIndex = CInt(e.Row.Cells("EndState").Value)
        ' Appending String.Empty turns a missing description into empty text.
        e.Row.Cells("Icon").ToolTipText = e.Row.Cells("Descripcion").Value & String.Empty
    End Sub

    Private Sub grxHistory_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grxHistory.SelectionChanged
        Me.txtJobHistoryMessage.Text = Me.grxHistory.GetRow(Me.grxHistory.Row).Cells("Descripcion").Value & String.Empty
        ' An EndState of 0 shows green, and any other value shows red.
        If Me.grxHistory.GetRow(Me.grxHistory.Row).Cells("EndState").Value = 0 Then
            Me.txtJobHistoryMessage.ForeColor = Color.Green
        Else
            Me.txtJobHistoryMessage.ForeColor = Color.Red
        End If
    End Sub

#End Region

End Class
