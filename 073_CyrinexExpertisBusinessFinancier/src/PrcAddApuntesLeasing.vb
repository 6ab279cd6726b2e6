' Runs the generic journal-posting process for leasing payments inside a transaction, then marks
' the payments behind selected entries as posted. PrepararInformacionProceso registers the target
' Situacion and opens the transaction. PrcAddApuntes posts the entries.
' TratarElementosContabilizadosCorrectamente passes the payments of entries whose state is -1 to
' ActualizarPagos, and GetResultadoAddApuntes builds the result.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum


Public Class PrcAddApuntesLeasing
    Inherits Process(Of DataPrcAddApuntesSituacion, DataResultadoAddApuntes)
    ''' <summary>
    ''' Tasks are registered in run order, so the transaction and ProcessInfoContabilizacion exist
    ''' before PrcAddApuntes and ActualizarPagos need them.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcAddApuntesSituacion)(AddressOf PrepararInformacionProceso)
        Me.AddProcess(Of PrcAddApuntes)()
        Me.AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)

        Me.AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
    End Sub
    <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataPrcAddApuntesSituacion, ByVal services As ServiceProvider)
        ' A missing NuevaSituacion is stored as -1; ActualizarPagos writes Situacion only for
        ' values of 0 or more, so -1 leaves it unchanged.
        Dim ContabilizacionCorrectaSituacion As Integer = CType(Nz(data.NuevaSituacion, -1), Integer)
        services.RegisterService(New ProcessInfoContabilizacion(ContabilizacionCorrectaSituacion))
        BusinessProcesses.ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
    End Sub
    <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)
        ' Estados are read from the DataResultadoAddApuntes registered in services, while the
        ' apunte rows come from the data parameter.
        Dim dtdata As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
        If dtdata.Estados Is Nothing = False Then
            Dim dataAsientoEstado As DataAsientoEstado
            For Each dataAsientoEstado In dtdata.Estados.Items.Values()
                If dataAsientoEstado.Estado = -1 Then
                    Dim strFiltro As String
                    Dim fil As New Filter
                    fil.Add(New StringFilterItem("IDEjercicio", dataAsientoEstado.IDEjercicio))
                    fil.Add(New NumberFilterItem("NAsiento", dataAsientoEstado.NAsiento))
                    ' Composed as an ADO expression so DataTable.Select can find the apuntes with
                    ' this exercise and entry number.
                    strFiltro = fil.Compose(New AdoFilterComposer)

                    Dim rowsFiltradas As DataRow() = data.Asientos.Apuntes.Select(strFiltro)
                    If rowsFiltradas.Length > 0 Then
                        ' Grows by one per row with a non-empty IDDocumento; three apuntes, one
                        ' without a document, give two IDs, and duplicates are kept.
                        Dim IdDocumentos() As Integer = New Integer() {}
                        For Each dr As DataRow In rowsFiltradas
                            If Length(dr("IDDocumento")) > 0 Then
                                ReDim Preserve IdDocumentos(IdDocumentos.Length)
                                IdDocumentos(IdDocumentos.Length - 1) = CType(dr("IDDocumento"), Integer)
                            End If
                        Next
                        Dim dataActPagos As New DataActualizarPagos(IdDocumentos, CStr(rowsFiltradas(0)("IDEjercicio")))
                        BusinessProcesses.ProcessServer.ExecuteTask(Of DataActualizarPagos)(AddressOf ActualizarPagos, dataActPagos, services)
                        Dim dataEliminar As New ProcesoAddApuntes.DataEliminarAsientosGenerados(CStr(rowsFiltradas(0)("IDEjercicio")), dataAsientoEstado.NAsiento, dtdata.Asientos)
                        BusinessProcesses.ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, dataEliminar, services)
                        ' Commit is called once for each entry handled in this loop, after its
                        ' payments are updated and its generated entries eliminated.
                        BusinessProcesses.ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Marks the given payments as posted and saves them in one package. A payment not yet
    ''' yacontabilizado gets a recomputed Contabilizado, an exercise, today's date and, when
    ''' ProcessInfoContabilizacion holds 0 or more, that Situacion. An already posted payment raises
    ''' the error unless multiple accounting is on and ContabilizacionesDobles already holds it.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarPagos(ByVal data As DataActualizarPagos, ByVal services As ServiceProvider)
        Dim IDPagos(data.IDPagos.Length - 1) As Object
        data.IDPagos.CopyTo(IDPagos, 0)
        Dim processCont As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)()
        Dim pDoblesService As ContabilizacionesDobles = services.GetService(Of ContabilizacionesDobles)()
        Dim serviceContabilizacion As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()

        Dim EjerService As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

        Dim fil As New Filter
        fil.Add(New InListFilterItem("IDPago", IDPagos, FilterType.Numeric))
        Dim dtPago As DataTable = BusinessHelper.CreateBusinessObject("Pago").Filter(fil)
        Dim drPago As DataRow
        Dim estado As DataValidarEstado
        For Each drPago In dtPago.Rows
            If drPago("Contabilizado") <> enumContabilizado.yacontabilizado Then
                estado = New DataValidarEstado(CType(drPago("IDPago"), Integer), enumDiarioTipoApunte.Pago)
                drPago("Contabilizado") = BusinessProcesses.ProcessServer.ExecuteTask(Of DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, estado, services)

                If serviceContabilizacion.ContabilidadMultiple Then
                    ' Recording the payment here is what lets it pass the already-posted check
                    ' when it comes through this method again.
                    If drPago("Contabilizado") = enumContabilizado.yacontabilizado Then pDoblesService.AddElement(drPago("IDPago"), enumDiarioTipoApunte.Pago)
                    Dim EjerInfo As EjercicioContableInfo = EjerService.GetEntity(data.IDEjercicio)
                    ' A non-tax exercise is stored as given; for a tax exercise T the payment gets
                    ' the first exercise whose IDEjercicioTributario is T, keeping its current
                    ' IDEjercicio if none exists.
                    If EjerInfo.EjercicioTributario = False Then
                        drPago("IDEjercicio") = data.IDEjercicio
                    ElseIf EjerInfo.EjercicioTributario Then
                        Dim dtEjec As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", data.IDEjercicio), , "TOP 1 IDEjercicio")
                        If dtEjec.Rows.Count > 0 AndAlso Length(dtEjec.Rows(0)("IDEjercicio")) > 0 Then
                            drPago("IDEjercicio") = dtEjec.Rows(0)("IDEjercicio")
                        End If
                    End If
                Else
                    drPago("IDEjercicio") = data.IDEjercicio
                End If

                drPago("FechaContabilizacion") = Today

                If processCont.NuevaSituacion.HasValue AndAlso _
                    processCont.NuevaSituacion >= 0 Then
                    drPago("Situacion") = processCont.NuevaSituacion
                End If
            Else
                If Not (serviceContabilizacion.ContabilidadMultiple AndAlso pDoblesService.ExistElement(drPago("IDPago"), enumDiarioTipoApunte.Pago)) Then ApplicationService.GenerateError("Los Pagos ya están contabilizados.")
            End If
        Next

        BusinessHelper.UpdatePackage(New UpdatePackage(dtPago))
    End Sub
    ''' <summary>
    ''' Payment IDs and the exercise whose entries were posted, built by
    ''' TratarElementosContabilizadosCorrectamente.
    ''' </summary>
    <Serializable()> Public Class DataActualizarPagos
        Public IDPagos() As Integer
        Public IDEjercicio As String
        Public Sub New(ByVal IDPagos() As Integer, ByVal IDEjercicio As String)
            Me.IDPagos = IDPagos
            Me.IDEjercicio = IDEjercicio
        End Sub
    End Class

End Class
