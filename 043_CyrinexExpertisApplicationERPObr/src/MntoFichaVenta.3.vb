' Supplies data to this sales maintenance form and its reports. It totals the cadence grid, shows
' the bank description that a business call returns, adds record filters for the "OBRAPRLSCL"
' report, and builds the receipts table for "vFichaVentaRecibos" with each amount in words and a
' receipt number.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class MntoFichaVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " InnerControls "

#End Region

    ''' <summary>
    ''' Sums ImporteA × NumEfectos over every grid row, treating nulls as 0; rows (100, 3) and (50,
    ''' null) give 300, and an empty grid gives 0.
    ''' </summary>
    Private Function TotalCadencia() As Double

        Dim total As Double = 0
        If Me.GridCadencia.RecordCount > 0 Then
            For Each oRow As DataRow In DirectCast(Me.GridCadencia.DataSource, DataTable).Rows
                total += Nz(oRow("ImporteA"), 0) * Nz(oRow("NumEfectos"), 0)
            Next
        End If
        Return total
    End Function

    Private Sub MntoFichaVenta_BusinessCalled(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCalledEventArgs) Handles Me.BusinessCalled

        If Not e.Data Is Nothing AndAlso e.Data.ContainsKey("DescBanco") Then
            ' Appending String.Empty turns a null value into an empty string before CStr.
            Me.ulDescClienteBanco.Text = CStr(e.Data.Item("DescBanco") & String.Empty)
        End If

    End Sub
    Private Sub MntoFichaVenta_SetReportSelectionCriteria(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria
        ' Under Option Compare Text this alias match ignores case.
        If e.Alias = "OBRAPRLSCL" Then
            e.Filter.Add(New Cyrinex.Expertis.Engine.NumberFilterItem("IDObra", Me.CurrentRow("IDObra")))
            e.Filter.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IDCliente", Me.AdvIdCliente.Text))
            e.Filter.Add(New Cyrinex.Expertis.Engine.NumberFilterItem("IDLocal", Me.CurrentRow("IDLocal")))
        End If

    End Sub

    Private Sub MntoFichaVenta_SetReportDataSource(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDataSourceEventArgs) Handles Me.SetReportDataSource
        If e.Alias = "vFichaVentaRecibos" Then
            ' Receipts are filtered only by the current record's IDLocal.
            Dim olDt As DataTable = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("VFichaVentaRecibos", New Cyrinex.Expertis.Engine.NumberFilterItem("IDLocal", Me.CurrentRow("IDLocal")), Nothing, Nothing, False, False)
            If Not IsNothing(olDt) AndAlso olDt.Rows.Count > 0 Then
                Dim ixRec As Integer = 1
                For Each oRow As DataRow In olDt.Select()
                    oRow("ImporteLetras") = NumberToString.ImporteTexto(CDbl(Nz(oRow("ImpTotalA"), 0))) & " EUROS"
                    ' Numbers rows in Select() order, so the third of five rows gets "3/5".
                    oRow("Recibo") = CStr(ixRec) & "/" & olDt.Rows.Count
                    ixRec += 1
                Next
            End If
            ' Assigned even when the query returns nothing or no rows.
            e.DataSource = olDt
        End If
    End Sub
End Class
