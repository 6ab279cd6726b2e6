' Writes generated journal entries for bank movements inside a transaction and then links the
' movements to them. The transaction is opened first, and the PrcAddApuntes process then adds the
' entries. Next, TratarElementosContabilizadosCorrectamente takes each entry that reached the
' journal, marks its source movements as processed with the new IDApunte, removes that entry's
' generated records and commits. GetResultadoAddApuntes runs last and returns the result.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Data
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General

Public Class PrcAddApuntesMovimiento
    Inherits Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process(Of DataPrcAddApuntes, DataResultadoAddApuntes)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcAddApuntes)(AddressOf PrepararInformacionProceso)
        Me.AddProcess(Of PrcAddApuntes)()
        Me.AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
        Me.AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
    End Sub
    <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataPrcAddApuntes, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        ' Abrimos la transacción de modificación de de apuntes
        AdminData.BeginTx()
    End Sub
    ''' <summary>
    ''' Entry states are read from the DataResultadoAddApuntes registered in services, while the
    ''' apunte rows come from the Asientos of the data argument.
    ''' </summary>
    <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        Dim des As DataResultadoAddApuntes
        des = services.GetService(Of DataResultadoAddApuntes)()
        If Not des.Estados Is Nothing Then
            Dim flt As Filter, str As String
            Dim da As DataActualizarMovimientos
            Dim dea As ProcesoAddApuntes.DataEliminarAsientosGenerados
            Dim IDMovimientos() As Integer
            For Each datae As DataAsientoEstado In des.Estados.Items.Values
                If datae.Estado = ContabilizadoraEnum.Diario Then
                    flt = New Filter
                    flt.Add(New StringFilterItem("IDEjercicio", datae.IDEjercicio))
                    flt.Add(New NumberFilterItem("NAsiento", datae.NAsiento))
                    ' The exercise and entry-number filter is composed into an ADO expression so
                    ' that DataTable.Select can pick out this entry's apuntes.
                    str = flt.Compose(New AdoFilterComposer)
                    Dim filtroApuntesGenerados() As DataRow = data.Asientos.Apuntes.Select(str)
                    If filtroApuntesGenerados.Length > 0 Then
                        IDMovimientos = New Integer() {}
                        For Each dra As DataRow In filtroApuntesGenerados
                            ' Each apunte's IDDocumento holds its source movement ID, and apuntes
                            ' without one are skipped. For IDDocumento values 7, empty and 9, the
                            ' array grows one slot at a time to {7, 9}.
                            If Length(dra("IDDocumento")) > 0 Then
                                ReDim Preserve IDMovimientos(IDMovimientos.Length)
                                IDMovimientos(IDMovimientos.Length - 1) = dra("IDDocumento")
                            End If
                        Next
                        ' Actualizamos los movimientos en contabilidad
                        da = New DataActualizarMovimientos(IDMovimientos, CInt(filtroApuntesGenerados(0).Item("IDApunte")))
                        ' Every collected movement gets the IDApunte of the first matching apunte,
                        ' even when the entry has several apuntes.
                        ProcessServer.ExecuteTask(Of DataActualizarMovimientos)(AddressOf ActualizarMovimientos, da, services)
                        ' Eliminamos los registros de AsientoCab y AsientoDet para los movimientos que hayan sido actualizados
                        dea = New ProcesoAddApuntes.DataEliminarAsientosGenerados(CStr(filtroApuntesGenerados(0).Item("IDEjercicio")), datae.NAsiento, des.Asientos)
                        ' The commit after this runs inside the loop, once for every Diario-state
                        ' entry that has apuntes.
                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, dea, services)
                        ' En caso de ir bién todo confirmamos la transacción
                        ProcessServer.ExecuteTask(Of Boolean)(AddressOf General.Comunes.CommitTransaction, True, services)
                    End If
                End If
            Next
        End If
    End Sub
    <Task()> Public Shared Sub ActualizarMovimientos(ByVal data As DataActualizarMovimientos, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        ' Integer IDs are copied into an Object array for InListFilterItem. The selected movements
        ' are flagged Procesado, given the IDApunte and saved with one UpdateTable call.
        Dim arMovimientos() As Object = New Object(data.IDMovimientos.Length - 1) {}
        data.IDMovimientos.CopyTo(arMovimientos, 0)
        Dim process As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)()
        Dim flt As New Filter
        flt.Add(New InListFilterItem("IDMovimiento", arMovimientos))
        Dim dtMovimientos As DataTable = New CSB43Movimientos().Filter(flt)
        For Each drMovimiento As DataRow In dtMovimientos.Rows
            drMovimiento("Procesado") = True
            drMovimiento("IDApunte") = data.IDApunte
        Next
        'Actualizamos la información
        Cyrinex.Expertis.Engine.BE.BusinessHelper.UpdateTable(dtMovimientos)
    End Sub
End Class
