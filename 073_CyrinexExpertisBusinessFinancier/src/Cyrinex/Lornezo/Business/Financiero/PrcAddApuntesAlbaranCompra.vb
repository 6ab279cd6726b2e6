' Wraps delivery-note posting in a transaction and then marks the delivery note lines of
' successfully posted entries as posted. The first task registers the input and a fresh result as
' services and opens the transaction. The nested PrcAddApuntesAlbaran reads those services. After
' posting, each successful entry's rows are located by year and entry number. Their lines get a
' recomputed Contabilizado state, the entry is passed to EliminarAsientosGenerados, and a commit
' follows unless AsientoMultipleObligatorio is set.
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.General.Comunes
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Namespace Global.Cyrinex.Expertis.Business.Financiero
    Public Class PrcAddApuntesAlbaranCompra
        Inherits Process(Of DataPrcAddApuntesAlbaran, DataResultadoAddApuntes)

        Public Overrides Sub RegisterTasks()
            ' This must run before the nested process, because ValidarAsientosContables fetches
            ' both registered services.
            MyBase.AddTask(Of DataPrcAddApuntesAlbaran)(AddressOf PrepararInformacionProceso)

            MyBase.AddProcess(Of PrcAddApuntesAlbaran)()

            MyBase.AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
            MyBase.AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
        End Sub

        <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataPrcAddApuntesAlbaran, ByVal services As ServiceProvider)
            services.RegisterService(data, GetType(DataPrcAddApuntesAlbaran))

            Dim oResult As New DataResultadoAddApuntes()
            services.RegisterService(oResult, GetType(DataResultadoAddApuntes))

            AdminData.BeginTx()
        End Sub

        ''' <summary>
        ''' The rows are selected from the incoming data's Asientos, while the shared result's
        ''' Asientos is the one handed to EliminarAsientosGenerados.
        ''' </summary>
        <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)
            Dim oResult As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()

            If Not ((oResult.Estados) Is Nothing) Then
                Dim oParam As DataPrcAddApuntesAlbaran = services.GetService(Of DataPrcAddApuntesAlbaran)()

                For Each Estado As DataAsientoEstado In oResult.Estados.Items.Values
                    If Estado.Estado = ResultadoADDApuntes.ContabilizadoCorrectamente Then
                        Dim oFlt As New Filter
                        oFlt.Add(New StringFilterItem("IDEjercicio", Estado.IDEjercicio))
                        oFlt.Add(New NumberFilterItem("NAsiento", Estado.NAsiento))
                        ' The AdoFilterComposer output is a DataTable.Select expression matching
                        ' IDEjercicio and NAsiento.
                        Dim strFilter As String = oFlt.Compose(New AdoFilterComposer)

                        Dim aDataRows() As DataRow
                        ' The entry's rows are found by year and entry number. Each row's
                        ' IDDocumento is updated as a delivery note line.
                        aDataRows = data.Asientos.Apuntes.Select(strFilter)
                        If aDataRows.Length > 0 Then
                            For Each aDataRow As DataRow In aDataRows
                                Dim ID As Integer = aDataRow.Item("IDDocumento")
                                Dim oDatagird2 As New DataActualizarLineasAlbaran(ID, Estado.IDEjercicio)

                                ProcessServer.ExecuteTask(Of DataActualizarLineasAlbaran) _
                                    (AddressOf ActualizarLineasAlbaranContabilizadas, oDatagird2, services)
                            Next

                            Dim aux As New ProcesoAddApuntes.DataEliminarAsientosGenerados(aDataRows(0).Item("IDEjercicio"), Estado.NAsiento, oResult.Asientos)

                            ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados) _
                                (AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, aux, services)

                            ' With AsientoMultipleObligatorio set, no commit is issued here.
                            If Not oParam.AsientoMultipleObligatorio Then
                                ' Solo hay una llamada al proceso y por lo tanto solo se realiza un BeginTx y un Commit
                                AdminData.CommitTx(True)
                            End If
                        End If
                    End If
                Next
            End If
        End Sub

        ''' <summary>
        ''' Only lines whose Contabilizado differs from Contabilizado are loaded, so lines already
        ''' marked posted are left as they are. Each state is recomputed by ValidarEstado without
        ''' the Descontabilizar flag, unlike the reversal path.
        ''' </summary>
        <Task()> Public Shared Sub ActualizarLineasAlbaranContabilizadas(ByVal data As DataActualizarLineasAlbaran, ByVal services As ServiceProvider)
            Dim cacheEjercicio As EntityInfoCache(Of EjercicioContableInfo)
            cacheEjercicio = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))

            Dim eje As EjercicioContableInfo = cacheEjercicio.GetEntity(data.IDEjercicio)

            Dim Flt As New Filter
            Flt.Add(New NumberFilterItem("IDLineaAlbaran", data.IDLineaAlbaran))
            Flt.Add(New NumberFilterItem("Contabilizado", FilterOperator.NotEqual, enumContabilizado.Contabilizado))

            ' An empty result means there is nothing to update, and SetData is skipped.
            Dim oDataT As DataTable = New AlbaranCompraLinea().Filter(Flt)

            If oDataT.Rows.Count > 0 Then
                For Each dr As DataRow In oDataT.Rows
                    Dim oValidarEstado As New DataValidarEstado(CType(dr("IDLineaAlbaran"), Integer), enumDiarioTipoApunte.AlbaranCompra)
                    dr("Contabilizado") = ProcessServer.ExecuteTask(Of DataValidarEstado, Integer) _
                                   (AddressOf ValidarEstado, oValidarEstado, services)

                Next

                AdminData.SetData(oDataT)
            End If
        End Sub
    End Class
End Namespace
