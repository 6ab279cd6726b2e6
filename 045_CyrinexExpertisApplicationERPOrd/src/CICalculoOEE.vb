' Loads OEE calculation data into the grid once both date bounds are filled in. The optional work
' center and the date range are passed to OFControl.GetInfoCalculoOEE as a task, and the returned
' table is shown; otherwise a warning appears and the query is cancelled. The CALCOEE report reads
' whatever the grid currently holds and prints the same date bounds.
Option Compare Text

Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI

Public Class CICalculoOEE
    Inherits CIMnto

    Private Sub CICalculoOEE_QueryExecuting(sender As Object, ByRef e As QueryExecutingEventArgs) Handles Me.QueryExecuting
        If (Length(Me.ClbFechaDesde.Value) > 0 AndAlso Length(Me.ClbFechaHasta.Value) > 0) Then
            Dim di As OFControl.DataInfoCalcOEE

            ' A blank work center is passed as an empty string rather than null.
            di = New OFControl.DataInfoCalcOEE(Nz(Me.AdvCentro.Value, String.Empty), Me.ClbFechaDesde.Value, Me.ClbFechaHasta.Value)
            Dim dt As DataTable = ExpertisApp.ExecuteTask(Of OFControl.DataInfoCalcOEE, DataTable)(AddressOf OFControl.GetInfoCalculoOEE, di)
            Me.Grid.DataSource = dt

            ' Rebinds edit events to the new table, because each query replaces the grid's data
            ' source.
            BindEditEvents(dt)
        Else
            ExpertisApp.GenerateMessage("Las fechas son obligatorias.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If
    End Sub

    Private Sub CICalculoOEE_SetReportDataSource(ByVal sender As Object, ByVal e As ReportDataSourceEventArgs) Handles Me.SetReportDataSource
        Select Case e.Alias
            Case "CALCOEE"
                e.DataSource = Me.Grid.DataSource
        End Select
    End Sub

    Private Sub CICalculoOEE_SetReportDesignObjects(ByVal sender As Object, ByVal e As ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        Select Case e.Alias
            Case "CALCOEE"
                e.Formulas("FechaDesde").Text = Me.ClbFechaDesde.Value
                e.Formulas("FechaHasta").Text = Me.ClbFechaHasta.Value
        End Select
    End Sub

End Class
