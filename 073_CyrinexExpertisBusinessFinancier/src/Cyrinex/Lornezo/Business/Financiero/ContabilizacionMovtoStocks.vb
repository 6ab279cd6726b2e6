' Reverses the accounting of stock movement lines. Descontabilizar wraps the work in one
' transaction, and DescontabilizarLineasMovimiento does it row by row. For each movement line it
' deletes the journal entries that line produced in its fiscal year. It then recomputes the line's
' Contabilizado state and saves it to the movement history. Rows that fall in a closed period or
' fiscal year are checked for, and reported through GenerateError, before any deletion is
' attempted.
Option Compare Text

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General.Comunes
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General

Namespace Global.Cyrinex.Expertis.Business.Financiero
Public Class ContabilizacionMovtoStocks

#Region " Descontabilizar "

    ''' <summary>
    ''' The begin and commit calls bracket the whole batch, so the journal deletions and history
    ''' updates for every row run inside one transaction.
    ''' </summary>
    <Task()> Public Shared Sub Descontabilizar(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)

        AdminData.BeginTx()
        ProcessServer.ExecuteTask(Of DataTable)(AddressOf DescontabilizarLineasMovimiento, data.ElementosDescontabilizar, services)
        AdminData.CommitTx(True)

    End Sub

    <Task()> Public Shared Sub DescontabilizarLineasMovimiento(ByVal ElementosDescontabilizar As DataTable, ByVal services As ServiceProvider)

        ' A null or empty table does nothing at all, so no check, deletion or update happens.
        If Not ElementosDescontabilizar Is Nothing AndAlso Not ElementosDescontabilizar.Rows.Count <= 0 Then
            Dim oParametros As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
            Dim ejercicioActual As String
            Dim NAsientoActual As Integer
            Dim idApunteActual As Integer

            Dim oCacheEj As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

            'Primero comprobamos que ningun documento no corresponda a EjercicioContable cerrado
            Dim lista As List(Of DataRow) = (From c In ElementosDescontabilizar Where (Not c.IsNull("MesCierre") OrElse c("EjercicioCerrado") <> 0)).ToList()
            ' A row counts as closed when MesCierre holds a value or EjercicioCerrado is nonzero.
            ' The check covers the whole table before the loop touches any row.
            If lista.Count > 0 Then
                ApplicationService.GenerateError("Existen Movimientos contabilizados en un Período y/o Ejercicio cerrado. No se pueden descontabilizar.")
            End If

            For Each drDesc As DataRow In ElementosDescontabilizar.Rows

                ' A row is handled only when its fiscal year, entry number or movement line
                ' differs from the last handled row. Only adjacent duplicates are skipped, so
                ' input sorted by these three keys is needed for each line to be processed once.
                If ejercicioActual <> drDesc("IDEjercicio") OrElse NAsientoActual <> drDesc("NAsiento") OrElse idApunteActual <> drDesc("IDLineaMovimiento") Then
                    Dim ejerciIfo As EjercicioContableInfo = oCacheEj.GetEntity(drDesc("IDEjercicio"))

                    'borramos diario
                    Dim filtro As New Filter()
                    ' Journal rows are matched by the movement line id stored as IDDocumento
                    ' together with the entry number, and they are deleted only within the row's
                    ' own fiscal year.
                    filtro.Add(New NumberFilterItem("IDDocumento", drDesc("IDLineaMovimiento")))
                    filtro.Add(New NumberFilterItem("NAsiento", drDesc("NAsiento")))

                    Dim data As New DiarioContable.DataDeleteWhereFilter(drDesc("IDEjercicio"), filtro)
                    ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, data, services)

                    Dim dt As DataTable = AdminData.GetData("tbHistoricoMovimiento", New NumberFilterItem("IDLineaMovimiento", drDesc("IDLineaMovimiento")))

                    Dim dtStocks As DataTable
                    dtStocks = dt
                    ' dtStocks and dt are the same table, and it is renamed to Stock before
                    ' SetData saves it.
                    dtStocks.TableName = "Stock"

                    If dtStocks.Rows.Count > 0 Then
                        Dim mData As New DataValidarEstado(drDesc("IDLineaMovimiento"), drDesc("IDTipoApunte"))
                        mData.Descontabilizar = True
                        ' Only the first history row gets the new Contabilizado value. That value
                        ' comes from ValidarEstado, run with Descontabilizar set, using the line
                        ' id and entry type.
                        dtStocks.Rows(0)("Contabilizado") = ProcessServer.ExecuteTask(Of DataValidarEstado, Integer)(AddressOf ValidarEstado, mData, services)
                        AdminData.SetData(dtStocks)
                    End If
                    ' The trackers change only after a row is processed, so a skipped duplicate
                    ' leaves them as they were.
                    ejercicioActual = drDesc("IDEjercicio")
                    NAsientoActual = drDesc("NAsiento")
                    idApunteActual = drDesc("IDLineaMovimiento")
                End If
            Next

        End If

    End Sub

#End Region

End Class
End Namespace
