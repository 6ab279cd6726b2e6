' Checks run when a purchase or sales invoice is deleted, against the SII send-control lines that
' refer to it. Each check finds lines whose invoice columns match the row's IDFactura and reports
' an error if any line is Aceptado. When a second count equals the total number of lines, it
' deletes their detail rows and then the lines themselves with raw SQL.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas

Public Class IntegracionExpertis

#Region "ControlEnvio"

    ''' <summary>
    ''' Purchase side: IDFactura is matched against the purchase, payment, investment-goods and
    ''' intra-community columns joined with Or, so one invoice ID can hit lines of several services.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDelFCompraControlSII(ByVal data As DataRow, ByVal services As ServiceProvider)
       
        Dim dtControlEnvioLineas As DataTable
        Dim fSIIControlEnvioLineas As New Filter(FilterUnionOperator.Or)
        fSIIControlEnvioLineas.Add(New NumberFilterItem("IDFacturaCompra", data("IDFactura")))
        fSIIControlEnvioLineas.Add(New NumberFilterItem("IDFacturaPago", data("IDFactura")))
        fSIIControlEnvioLineas.Add(New NumberFilterItem("IDFacturaInversion", data("IDFactura")))
        fSIIControlEnvioLineas.Add(New NumberFilterItem("IDFacturaIntracomunitaria", data("IDFactura")))


        ' If the query throws, the table stays Nothing and the method ends with no check and no
        ' deletion.
        Try
            dtControlEnvioLineas = New DataEngine().Filter("tbSIIControlEnvioLinea", fSIIControlEnvioLineas)
        Catch ex As Exception
        End Try

        If Not dtControlEnvioLineas Is Nothing AndAlso dtControlEnvioLineas.Rows.Count > 0 Then
            Dim selRegsAceptadosEnvioSII = From row In dtControlEnvioLineas _
                                    Where Not row.IsNull("EstadoRegistro") AndAlso row("EstadoRegistro") = EstadoRegistroType.Aceptado _
                                    Select row
            Dim selRegsCanceladosEnvioSII = From row In dtControlEnvioLineas _
                                    Where CInt(row.IsNull("EstadoRegistro")) = EstadoRegistroType.Cancelado _
                                    Select row

            ' Example: three lines with one Aceptado give a count of 1, so the error is reported.
            If Not selRegsAceptadosEnvioSII Is Nothing AndAlso selRegsAceptadosEnvioSII.Count > 0 Then ApplicationService.GenerateError("No se puede eliminar la Factura. Ha sido enviada y Aceptada en Hacienda. (SII)")
            ' The history is removed only when this count equals the number of lines loaded.
            If dtControlEnvioLineas.Rows.Count = selRegsCanceladosEnvioSII.Count Then
                'Eliminamos todo el histórico de SII
                Dim fDelSIIControlEnvioLinea As New Filter(FilterUnionOperator.Or)
                For Each row As DataRow In dtControlEnvioLineas.Rows
                    fDelSIIControlEnvioLinea.Add(New FilterItem("IDSIIControlEnvioLinea", row("IDSIIControlEnvioLinea")))
                Next
                If fDelSIIControlEnvioLinea.Count > 0 Then
                    Dim strFilter As String = AdminData.ComposeFilter(fDelSIIControlEnvioLinea)

                    ' Details go first: they carry the IDSIIControlEnvioLinea of the lines about
                    ' to be deleted and would otherwise be left pointing at missing lines.
                    Dim strDelDetail As String = "DELETE FROM tbSIIControlEnvioLineaDetalle WHERE " & strFilter
                    AdminData.Execute(strDelDetail, ExecuteCommand.Execute, False)

                    Dim strDel As String = "DELETE FROM tbSIIControlEnvioLinea WHERE " & strFilter
                    AdminData.Execute(strDel, ExecuteCommand.Execute, False)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sales side: same steps, matching the sales, collection and intra-community columns; the
    ''' payment and investment-goods columns are not checked.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDelFVentaControlSII(ByVal data As DataRow, ByVal services As ServiceProvider)

        Dim dtControlEnvioLineas As DataTable
        Dim fSIIControlEnvioLineas As New Filter(FilterUnionOperator.Or)
        fSIIControlEnvioLineas.Add(New NumberFilterItem("IDFacturaVenta", data("IDFactura")))
        fSIIControlEnvioLineas.Add(New NumberFilterItem("IDFacturaCobro", data("IDFactura")))
        fSIIControlEnvioLineas.Add(New NumberFilterItem("IDFacturaIntracomunitaria", data("IDFactura")))
        ' As on the purchase side, a failed query skips every check and deletion.
        Try
            dtControlEnvioLineas = New DataEngine().Filter("tbSIIControlEnvioLinea", fSIIControlEnvioLineas)
        Catch ex As Exception
        End Try

        If Not dtControlEnvioLineas Is Nothing AndAlso dtControlEnvioLineas.Rows.Count > 0 Then
            Dim selRegsAceptadosEnvioSII = From row In dtControlEnvioLineas _
                                    Where Not row.IsNull("EstadoRegistro") AndAlso row("EstadoRegistro") = EstadoRegistroType.Aceptado _
                                    Select row
            Dim selRegsCanceladosEnvioSII = From row In dtControlEnvioLineas _
                                    Where CInt(row.IsNull("EstadoRegistro")) = EstadoRegistroType.Cancelado _
                                    Select row

            If Not selRegsAceptadosEnvioSII Is Nothing AndAlso selRegsAceptadosEnvioSII.Count > 0 Then ApplicationService.GenerateError("No se puede eliminar la Factura. Ha sido enviada y Aceptada en Hacienda. (SII)")
            If dtControlEnvioLineas.Rows.Count = selRegsCanceladosEnvioSII.Count Then
                'Eliminamos todo el histórico de SII
                Dim fDelSIIControlEnvioLinea As New Filter(FilterUnionOperator.Or)
                For Each row As DataRow In dtControlEnvioLineas.Rows
                    fDelSIIControlEnvioLinea.Add(New FilterItem("IDSIIControlEnvioLinea", row("IDSIIControlEnvioLinea")))
                Next
                If fDelSIIControlEnvioLinea.Count > 0 Then
                    Dim strFilter As String = AdminData.ComposeFilter(fDelSIIControlEnvioLinea)

                    ' Same order as the purchase check, details before lines, using the same
                    ' composed key filter.
                    Dim strDelDetail As String = "DELETE FROM tbSIIControlEnvioLineaDetalle WHERE " & strFilter
                    AdminData.Execute(strDelDetail, ExecuteCommand.Execute, False)

                    Dim strDel As String = "DELETE FROM tbSIIControlEnvioLinea WHERE " & strFilter
                    AdminData.Execute(strDel, ExecuteCommand.Execute, False)
                End If
            End If
        End If
    End Sub

#End Region

End Class
