' Reverses the posting of purchase delivery note lines by deleting their journal entries and
' recomputing each line's posting state. Descontabilizar opens a transaction, runs
' DescontabilizarLineasAlbaran and commits. The worker first rejects the batch if any row belongs
' to a closed month or year. It then walks the not-yet-invoiced rows once per distinct year, entry
' and line. Option Compare Text makes the string comparison of year IDs case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.Financiero
Imports System.Collections.Generic
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.General.Comunes
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Financiero.ContabilizacionAlbaran
Imports Cyrinex.Expertis.Business.General.DescontabilizacionGeneral
Imports Cyrinex.Expertis.Business.Financiero.DiarioContable

Namespace Global.Cyrinex.Expertis.Business.Financiero
    Public Class ContabilizacionAlbaranCompra
        ''' <summary>
        ''' The integer returned by the worker task is discarded here. Only the deletions and line
        ''' updates it performs inside the transaction matter.
        ''' </summary>
        <Task()> Public Shared Sub Descontabilizar(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
            AdminData.BeginTx()

            Dim dataDescountabilizar As New DataDescontabilizarLineasAlbaran(data.ElementosDescontabilizar, False, enumContabilizado.Contabilizado)
            ProcessServer.ExecuteTask(Of DataDescontabilizarLineasAlbaran, Integer)(AddressOf ContabilizacionAlbaranCompra.DescontabilizarLineasAlbaran, dataDescountabilizar, services)

            AdminData.CommitTx(True)
        End Sub

        ''' <summary>
        ''' With a Nothing or empty table the If is skipped, and the function returns the Integer
        ''' default of 0.
        ''' </summary>
        <Task()> Public Shared Function DescontabilizarLineasAlbaran(ByVal data As DataDescontabilizarLineasAlbaran, ByVal services As ServiceProvider) As Integer
            If Not data.ElementosDescontabilizar Is Nothing AndAlso data.ElementosDescontabilizar.Rows.Count > 0 Then
                Dim Contabilizado As Integer
                Dim oParam As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()

                Dim cacheEjercicio As EntityInfoCache(Of EjercicioContableInfo)
                cacheEjercicio = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))

                Dim dataST As DataTable

                Dim ejercicioAnterior As String
                Dim nAsientoAnterior As Integer
                Dim idDocumento As Integer
                Dim llAlbaran As List(Of DataRow)
                ' A row counts as closed when MesCierre holds any value or EjercicioCerrado is
                ' non-zero. A row with a null MesCierre and EjercicioCerrado = 0 passes.
                llAlbaran = data.ElementosDescontabilizar.AsEnumerable().Where(Function(d) Not d.IsNull("MesCierre") OrElse CBool(d("EjercicioCerrado") <> 0)).ToList()

                If llAlbaran.Count > 0 Then
                    ' Closed-period rows stop the run in every mode.
                    ApplicationService.GenerateError("Existen Albaranes contabilizados en un Período y/o Ejercicio cerrado. No se pueden descontabilizar.")
                End If

                ' This is seeded from the input, so the caller gets its own value back when no row
                ' reaches the stock-correction branch.
                Contabilizado = data.Contabilizado

                Dim AlbaranLinea As New AlbaranCompraLinea


                ' Already-invoiced rows are skipped. The sort puts rows with the same year, entry
                ' and line next to each other, which the change check below relies on.
                For Each Descon As DataRowView In New DataView(data.ElementosDescontabilizar, _
                    "EstadoFactura = " & enumAlbaranProveedorEstadoFactura.NOFacturada, "IDEjercicio,NAsiento,IDLineaAlbaran", _
                    DataViewRowState.CurrentRows)

                    ' Each distinct year/entry/line triple is handled once. For example, the
                    ' sorted rows ("E1",5,10), ("E1",5,10), ("E1",6,10) process the first and
                    ' third rows.
                    If ejercicioAnterior <> Descon.Row("IDEjercicio") OrElse nAsientoAnterior <> Descon.Row("NAsiento") OrElse idDocumento <> Descon.Row("IDLineaAlbaran") Then

                        Dim eje As EjercicioContableInfo = cacheEjercicio.GetEntity(Descon.Row("IDEjercicio"))

                        ' Only journal rows whose IDDocumento is this line and whose NAsiento
                        ' matches are deleted, and only in this row's year.
                        Dim fDoc As New Filter
                        fDoc.Add(New NumberFilterItem("IDDocumento", Descon.Row("IDLineaAlbaran")))
                        fDoc.Add(New NumberFilterItem("NAsiento", Descon.Row("NAsiento")))

                        Dim dataDele As New DiarioContable.DataDeleteWhereFilter(Descon.Row("IDEjercicio"), fDoc)

                        ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean) _
                                  (AddressOf DiarioContable.DeleteWhereFilter, dataDele, services)

                        ' In the normal mode the line is reloaded, its Contabilizado is recomputed
                        ' with Descontabilizar = True, and it is saved. In stock-correction mode
                        ' the line is left untouched, and the recomputed state only becomes the
                        ' return value, so the last processed line wins.
                        If Not data.DescontaCorreccionesProcesoStocks Then
                            dataST = AlbaranLinea.SelOnPrimaryKey(Descon.Row("IDLineaAlbaran"))
                            If dataST.Rows.Count > 0 Then
                                Dim datat As New DataValidarEstado(CType(Descon.Row("IDLineaAlbaran"), Integer), enumDiarioTipoApunte.AlbaranCompra)
                                datat.Descontabilizar = True
                                dataST.Rows(0)("Contabilizado") = ProcessServer.ExecuteTask(Of DataValidarEstado, Integer) _
                                               (AddressOf ValidarEstado, datat, services)
                                AdminData.SetData(dataST)
                            End If
                        Else
                            Dim oData As New DataValidarEstado(CType(Descon.Row("IDLineaAlbaran"), Integer), enumDiarioTipoApunte.AlbaranCompra)
                            oData.Descontabilizar = True
                            Contabilizado = ProcessServer.ExecuteTask(Of DataValidarEstado, Integer) _
                                            (AddressOf ValidarEstado, oData, services)
                        End If
                        ' The triple is remembered only after processing, so the next row with
                        ' identical keys is skipped.
                        ejercicioAnterior = Descon.Row("IDEjercicio")
                        nAsientoAnterior = CType(Descon.Row("NAsiento"), Integer)
                        idDocumento = CType(Descon.Row("IDLineaAlbaran"), Integer)
                    End If
                Next
                Return Contabilizado
            End If
        End Function

    End Class
End Namespace
