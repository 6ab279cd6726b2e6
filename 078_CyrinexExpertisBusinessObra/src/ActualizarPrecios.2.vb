' Applies a bulk price update to the budget lines of works-center and expense records. The records
' are picked by the IDs in datosActualizacionPrecios and edited on the DocumentoObra documents
' that a DocumentInfoCache, shared through the ServiceProvider, keeps. Each edited row goes
' through the entity's business rules, and its job is queued with ConfigurarRecalculoImportes.
' Only after every row is done is each cached document refreshed with SetData and recalculated by
' ProcesoObra.RecalcularImportes. With Option Compare Text, string comparisons in this file ignore
' case.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.DataTypeConstants
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class ActualizarPrecios

#Region "Actualización de precios"

    ''' <summary>
    ''' Updates the works-center lines listed in data.IDRegistrosActualizacion. If data.TipoAccion
    ''' is neither importes nor porcentajes, it does nothing.
    ''' </summary>
    <Task()> _
    Public Shared Sub ActualizarPreciosObraCentro(ByVal data As datosActualizacionPrecios, ByVal services As ServiceProvider)

        If data.TipoAccion = enumTipoAccionMargen.importes OrElse data.TipoAccion = enumTipoAccionMargen.porcentajes Then
            ' The percentage is worked out once, before the loop, and kept on data so that each
            ' IncrementarImporte and IncrementarMargen call below uses the same value.
            data.Porcentaje = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf CalcularPorcentaje, data, services)

            Dim oCentro As New ObraCentro
            ' This database read is used only to find each line's IDObra and IDTrabajo. The values
            ' themselves are changed in the copy of the row held by the cached document, not in
            ' dtLine.
            Dim dtLine As DataTable = oCentro.Filter(New InListFilterItem("IDLineaCentro", data.IDRegistrosActualizacion))
            If Not dtLine Is Nothing AndAlso dtLine.Rows.Count > 0 Then
                ' Lines from the same work share one cached DocumentoObra. For example, three IDs
                ' spread over two works edit three rows but load only two documents.
                Dim obras As DocumentInfoCache(Of DocumentoObra) = services.GetService(Of DocumentInfoCache(Of DocumentoObra))()
                Dim rows() As DataRow = dtLine.Select

                For i As Integer = 0 To rows.Length - 1

                    Dim dr As DataRow = rows(i)
                    Dim documento As DocumentoObra = obras.GetDocument(dr("IDObra"))
                    Dim fClauFila As New NumberFilterItem("IDLineaCentro", dr("IDLineaCentro"))
                    Dim sFilterFila As String = fClauFila.Compose(New AdoFilterComposer)
                    ' The composed filter finds the matching row in the document's own table.
                    ' Later code reads drs(0), so that table must already hold the line.
                    Dim drs() As DataRow = documento.dtCentros.Select(sFilterFila)
                    If data.TipoAccion = enumTipoAccionMargen.importes Then
                        Select Case data.TipoActualizacion
                            Case BusinessEnum.enumTipoActualizacionPreciosObras.costeSinRepercutir
                                ' data.Importe is overwritten for each row before
                                ' IncrementarImporte reads it. This carries the row's current
                                ' value into the task.
                                data.Importe = CDbl(drs(0)("TasaPrevCentroA"))
                                drs(0)("TasaPrevCentroA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarImporte, data, services)
                                ' The sale price is cleared before the cost rule runs, so that
                                ' rule sees a zero price.
                                drs(0)("PrecioVentaA") = 0
                                drs(0) = oCentro.ApplyBusinessRule("TasaPrevCentroA", drs(0)("TasaPrevCentroA"), drs(0))
                            Case BusinessEnum.enumTipoActualizacionPreciosObras.coste
                                ' When the cost is zero there is nothing to increase, so only the
                                ' price is cleared. The cost rule still runs on the unchanged
                                ' cost.
                                If drs(0)("TasaPrevCentroA") = 0 Then
                                    drs(0)("PrecioVentaA") = 0
                                Else
                                    data.Importe = CDbl(drs(0)("TasaPrevCentroA"))
                                    drs(0)("TasaPrevCentroA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarImporte, data, services)
                                End If
                                drs(0) = oCentro.ApplyBusinessRule("TasaPrevCentroA", drs(0)("TasaPrevCentroA"), drs(0))
                            Case BusinessEnum.enumTipoActualizacionPreciosObras.precio
                                ' In the precio case the sale price is the value increased, and
                                ' its own rule then updates the fields that depend on it.
                                data.Importe = CDbl(drs(0)("PrecioVentaA"))
                                drs(0)("PrecioVentaA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarImporte, data, services)
                                drs(0) = oCentro.ApplyBusinessRule("PrecioVentaA", drs(0)("PrecioVentaA"), drs(0))
                            Case BusinessEnum.enumTipoActualizacionPreciosObras.margen
                                ' In the margen case the row's current margin goes in through
                                ' data.Margen, and IncrementarMargen returns the new margin.
                                data.Margen = CDbl(drs(0)("MargenPrev"))
                                drs(0)("MargenPrev") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarMargen, data, services)
                                drs(0) = oCentro.ApplyBusinessRule("MargenPrev", drs(0)("MargenPrev"), drs(0))
                        End Select
                    Else
                        ' In the porcentajes action every selected row gets the same margin,
                        ' data.Margen, with no per-row increment.
                        drs(0)("MargenPrev") = data.Margen
                        drs(0) = oCentro.ApplyBusinessRule("MargenPrev", drs(0)("MargenPrev"), drs(0))
                    End If

                    ' The recalculation is set up per row, by table name and by the IDTrabajo of
                    ' the database row, but it is not run here.
                    Dim datosRecalcularImportes As New GeneralObras.DatosRecalcularImportes(documento, documento.dtCentros.TableName, dr("IDTrabajo"))
                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datosRecalcularImportes, services)
                Next

                ' Each document in the cache is committed and recalculated once, after all its
                ' rows have been edited and configured.
                For Each idDoc As Integer In obras.Keys
                    Dim documento As DocumentoObra = obras.GetDocument(idDoc)
                    documento.SetData()
                    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ProcesoObra.RecalcularImportes, documento, services)
                Next
            End If
        End If


    End Sub

    ''' <summary>
    ''' Does the same as the works-center update, but on expense lines. It uses ImpPrevGastoA as the
    ''' cost and ImpPrevGastoVentaA as the sale amount in the document's dtGastos table.
    ''' </summary>
    <Task()> _
    Public Shared Sub ActualizarPreciosObraGasto(ByVal data As datosActualizacionPrecios, ByVal services As ServiceProvider)

        If data.TipoAccion = enumTipoAccionMargen.importes OrElse data.TipoAccion = enumTipoAccionMargen.porcentajes Then
            data.Porcentaje = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf CalcularPorcentaje, data, services)

            Dim oGasto As New ObraGasto
            Dim dtLine As DataTable = oGasto.Filter(New InListFilterItem("IDLineaGasto", data.IDRegistrosActualizacion))
            If Not dtLine Is Nothing AndAlso dtLine.Rows.Count > 0 Then
                Dim obras As DocumentInfoCache(Of DocumentoObra) = services.GetService(Of DocumentInfoCache(Of DocumentoObra))()
                Dim rows() As DataRow = dtLine.Select

                For i As Integer = 0 To rows.Length - 1

                    Dim dr As DataRow = rows(i)
                    Dim documento As DocumentoObra = obras.GetDocument(dr("IDObra"))
                    Dim fClauFila As New NumberFilterItem("IDLineaGasto", dr("IDLineaGasto"))
                    Dim sFilterFila As String = fClauFila.Compose(New AdoFilterComposer)
                    ' The line must exist in the cached document's expense table, because drs(0)
                    ' is used without a check.
                    Dim drs() As DataRow = documento.dtGastos.Select(sFilterFila)
                    If data.TipoAccion = enumTipoAccionMargen.importes Then
                        Select Case data.TipoActualizacion
                            ' Unlike the works-center case, the sale amount is left as it is
                            ' before the cost rule runs.
                            Case BusinessEnum.enumTipoActualizacionPreciosObras.costeSinRepercutir
                                data.Importe = CDbl(drs(0)("ImpPrevGastoA"))
                                drs(0)("ImpPrevGastoA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarImporte, data, services)
                                drs(0) = oGasto.ApplyBusinessRule("ImpPrevGastoA", drs(0)("ImpPrevGastoA"), drs(0))
                            Case BusinessEnum.enumTipoActualizacionPreciosObras.coste
                                If drs(0)("ImpPrevGastoA") = 0 Then
                                    drs(0)("ImpPrevGastoVentaA") = 0
                                Else
                                    data.Importe = CDbl(drs(0)("ImpPrevGastoA"))
                                    drs(0)("ImpPrevGastoA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarImporte, data, services)
                                End If
                                ' The rule runs on the cost, so values that depend on it are
                                ' recalculated.
                                drs(0) = oGasto.ApplyBusinessRule("ImpPrevGastoA", drs(0)("ImpPrevGastoA"), drs(0))
                            Case BusinessEnum.enumTipoActualizacionPreciosObras.precio
                                ' If the cost is zero, the sale amount is set to zero instead of
                                ' being increased. The sale rule still runs.
                                If drs(0)("ImpPrevGastoA") = 0 Then
                                    drs(0)("ImpPrevGastoVentaA") = 0
                                Else
                                    ' Here the sale amount, not the cost, is the input to
                                    ' IncrementarImporte.
                                    data.Importe = CDbl(drs(0)("ImpPrevGastoVentaA"))
                                    drs(0)("ImpPrevGastoVentaA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarImporte, data, services)
                                End If
                                drs(0) = oGasto.ApplyBusinessRule("ImpPrevGastoVentaA", drs(0)("ImpPrevGastoVentaA"), drs(0))
                            Case BusinessEnum.enumTipoActualizacionPreciosObras.margen
                                ' The row's margin is passed through data.Margen so that
                                ' IncrementarMargen can return the increased value.
                                data.Margen = CDbl(drs(0)("MargenPrev"))
                                drs(0)("MargenPrev") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarMargen, data, services)
                                drs(0) = oGasto.ApplyBusinessRule("MargenPrev", drs(0)("MargenPrev"), drs(0))
                        End Select
                    Else
                        ' Under porcentajes, each expense line takes data.Margen as is, and its
                        ' margin rule then recalculates the dependent amounts.
                        drs(0)("MargenPrev") = data.Margen
                        drs(0) = oGasto.ApplyBusinessRule("MargenPrev", drs(0)("MargenPrev"), drs(0))
                    End If

                    ' This queues the recalculation of the line's job in the expense table. The
                    ' actual totals are computed in the loop below.
                    Dim datosRecalcularImportes As New GeneralObras.DatosRecalcularImportes(documento, documento.dtGastos.TableName, dr("IDTrabajo"))
                    ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, datosRecalcularImportes, services)
                Next

                ' The loop runs over every document held by the shared cache. SetData must come
                ' before RecalcularImportes so that the edited rows are applied before the amounts
                ' are recalculated.
                For Each idDoc As Integer In obras.Keys
                    Dim documento As DocumentoObra = obras.GetDocument(idDoc)
                    documento.SetData()
                    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ProcesoObra.RecalcularImportes, documento, services)
                Next
            End If
        End If
    End Sub

#End Region

End Class
