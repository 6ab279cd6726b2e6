' Runs the generic journal-posting process for cheques and then marks the posted payments.
' RegisterTasks chains four steps in order: register the requested situation and open a
' transaction, run PrcAddApuntes, update payments for each successfully posted entry, and build
' the result. ActualizarPagosTalon reads back the situation registered in the first step. The
' posting result is taken from the service provider rather than from the task argument.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.[Global]

Public Class PrcAddApuntesTalon
    Inherits Engine.BE.BusinessProcesses.Process(Of DataPrcAddApuntesSituacion, DataResultadoAddApuntes)

    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcAddApuntesSituacion)(AddressOf PrepararInformacionProceso)
        AddProcess(Of PrcAddApuntes)()

        AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
        AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
    End Sub

    <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataPrcAddApuntesSituacion, ByVal services As ServiceProvider)

        ' Recuperamos la informacion de proceso para ver si afecta al uso de situaciones
        Dim nSituacion As Integer = Nz(data.NuevaSituacion, -1)
        services.RegisterService(New ProcessInfoContabilizacion(nSituacion))

        '' Iniciamos transacción
        ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)

    End Sub

    <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)

        ' The per-entry states come from the service provider, while data supplies the posted
        ' lines searched below.
        Dim resultado As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()

        ' Nothing is done when the process produced no per-entry states.
        If resultado.Estados Is Nothing Then Exit Sub

        For Each element As DataAsientoEstado In resultado.Estados.Items.Values

            ' Only entries whose state is Success update their payments.
            If element.Estado = enumContabilizacionResultado.Success Then

                'Hay que eliminar los asientos generados
                Dim filter As New Filter
                filter.Add(New StringFilterItem("IDEjercicio", element.IDEjercicio))
                filter.Add(New NumberFilterItem("NAsiento", element.NAsiento))
                Dim strFilter As String = filter.Compose(New AdoFilterComposer)

                ' This entry's lines are found by fiscal year and entry number among the in-memory
                ' posted lines.
                Dim aDiario() As DataRow = data.Asientos.Apuntes.Select(strFilter)

                If aDiario.Length > 0 Then
                    'Actualizamos el talon asociado.
                    Dim aIDDocumento(-1) As Integer
                    For Each oDR As DataRow In aDiario
                        ' Lines without IDDocumento are skipped, and the rest become payment IDs.
                        ' A repeated ID only repeats a value in the IN list.
                        If Length(oDR.Item("IDDocumento")) > 0 Then
                            ReDim Preserve aIDDocumento(aIDDocumento.Length)
                            aIDDocumento(aIDDocumento.Length - 1) = oDR.Item("IDDocumento")
                        End If
                    Next

                    ' The year and entry date are taken from the first matching line.
                    Dim dataActualizar As New DataActualizarPagosTalon(aIDDocumento, CType(aDiario(0).Item("IDEjercicio"), String), CType(aDiario(0).Item("FechaApunte"), Date))
                    ProcessServer.ExecuteTask(Of DataActualizarPagosTalon)(AddressOf ActualizarPagosTalon, dataActualizar, services)

                    ' After the payments are updated, EliminarAsientosGenerados gets the year,
                    ' entry number and the result's entries. The transaction is then committed for
                    ' this entry.
                    Dim oData As New ProcesoAddApuntes.DataEliminarAsientosGenerados(CType(aDiario(0).Item("IDEjercicio"), String), element.NAsiento, resultado.Asientos)
                    ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, oData, services)

                    ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)

                End If

            End If

        Next

    End Sub

    <Task()> Public Shared Sub ActualizarPagosTalon(ByVal data As DataActualizarPagosTalon, ByVal services As ServiceProvider)

        ' The integer IDs are copied into an Object array for the IN-list filter.
        Dim IDPagos(data.IDPagos.Length - 1) As Object
        data.IDPagos.CopyTo(IDPagos, 0)

        ' Recuperamos la informacion de proceso para ver si afecta al uso de situaciones
        Dim procInfo As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)()
        Dim oParam As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim dtbCli As DataTable
        Dim oCacheEjercicio As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        Dim oFilPago As New Filter

        oFilPago.Add(New InListFilterItem("IDPago", IDPagos, FilterType.Numeric))
        dtbCli = New Pago().Filter(oFilPago)

        For Each oDRCli As DataRow In dtbCli.Rows
            ' With multiple accounting, a non-tax posting year is written as is. For a tax year,
            ' only payments with no year get the first accounting year linked to it; other
            ' payments keep their year.
            If oParam.ContabilidadMultiple Then
                Dim oEjer As EjercicioContableInfo = oCacheEjercicio.GetEntity(data.IDEjercicio)

                If Not oEjer.EjercicioTributario Then
                    oDRCli("IDEjercicio") = data.IDEjercicio
                ElseIf (oEjer.EjercicioTributario AndAlso Length(oDRCli.Item("IDEjercicio")) = 0) Then

                    'Por norma general, el talón se conta por encima, por tanto buscamos el ejercicio contable para tener aquí el que nos interesa.
                    Dim dtEjerCont As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", data.IDEjercicio), , "TOP 1 IDEjercicio")
                    ' If no linked accounting year is found, IDEjercicio stays empty.
                    If dtEjerCont.Rows.Count > 0 AndAlso Length(dtEjerCont.Rows(0).Item("IDEjercicio")) > 0 Then
                        oDRCli("IDEjercicio") = dtEjerCont.Rows(0).Item("IDEjercicio")
                    End If
                End If
            Else
                oDRCli("IDEjercicio") = data.IDEjercicio
            End If

            Dim oDataEstado As New Comunes.DataValidarEstado(oDRCli("IDPago"), enumDiarioTipoApunte.Pagos)
            ' ValidarEstado computes the payment's new state, and the result is stored in
            ' GeneradoAsientoTalon.
            oDRCli("GeneradoAsientoTalon") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, oDataEstado, services)
            ' A null state counts as not posted. So FechaPago is set, and the invoice and
            ' collection dates refreshed, only when the state reports some posting.
            If Nz(oDRCli("GeneradoAsientoTalon"), enumContabilizado.sinContabilizar) <> enumContabilizado.sinContabilizar Then
                oDRCli("FechaPago") = data.FechaApunte

                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Pago.ActualizarFechaParaDeclaracionFactura, New DataRowPropertyAccessor(oDRCli), services)
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cobro.ActualizarFechaCobroDesdePago, New DataRowPropertyAccessor(oDRCli), services)
            End If

            ' Guardamos la situacion a la que pasamos
            If procInfo.NuevaSituacion.HasValue AndAlso procInfo.NuevaSituacion >= 0 Then oDRCli("Situacion") = procInfo.NuevaSituacion
        Next

        ' All edited payment rows are saved in one package.
        BusinessHelper.UpdatePackage(New UpdatePackage(dtbCli))

    End Sub

    ''' <summary>
    ''' Carries the payment IDs, year and entry date from TratarElementosContabilizadosCorrectamente
    ''' to ActualizarPagosTalon.
    ''' </summary>
    <Serializable()> _
    Public Class DataActualizarPagosTalon

        Public IDPagos() As Integer
        Public IDEjercicio As String
        Public FechaApunte As Date

        Public Sub New(ByVal IDPagos() As Integer, ByVal IDEjercicio As String, ByVal FechaApunte As Date)
            Me.IDPagos = IDPagos
            Me.IDEjercicio = IDEjercicio
            Me.FechaApunte = FechaApunte
        End Sub

    End Class

End Class
