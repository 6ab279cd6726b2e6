' Posts journal entries for payments, then reconciles the payments with the result. After a
' preparation task, the PrcAddApuntes subprocess generates the entries. For each entry whose state
' is -1, the IDs of the payments behind it are collected from its lines. ActualizarPagos then
' updates those payments, the generated entry is deleted, and a commit is issued. ActualizarPagos
' sets the posted state, year, own bank, dates and situation on each payment and saves all rows in
' one package.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


Partial Public Class PrcAddApuntesPago
    Inherits Process(Of DataPrcAddApuntesSituacionConBanco, DataResultadoAddApuntes)

    ''' <summary>
    ''' Holds the payment IDs of one entry, together with the year and entry date taken from that
    ''' entry's first line.
    ''' </summary>
    <Serializable()> _
    Public Class DataActualizarPagos
        Public IDPagos() As Integer
        Public IDEjercicio As String
        Public FechaApunte As Date

        Public Sub New(ByVal IDPagos() As Integer, ByVal IDEjercicio As String, ByVal FechaApunte As Date)
            Me.IDPagos = IDPagos
            Me.IDEjercicio = IDEjercicio
            Me.FechaApunte = FechaApunte
        End Sub
    End Class

    ''' <summary>
    ''' Order matters: preparation feeds the subprocess, the subprocess produces the states read
    ''' afterwards, and the result is built last.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcAddApuntesSituacionConBanco)(AddressOf PrepararInformacionProceso)

        AddProcess(Of PrcAddApuntes)()

        AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)

        AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)

    End Sub

    ''' <summary>
    ''' States and entry headers come from the result registered in services, while the entry lines
    ''' are read from the data argument.
    ''' </summary>
    <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)
        Dim f As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
        If Not f.Estados Is Nothing Then
            Dim objEjercicio As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
            For Each dataestado As DataAsientoEstado In f.Estados.Items.Values
                ' Only entries with state -1 are handled; every other state is skipped.
                If CType(dataestado.Estado, Integer) = -1 Then

                    Dim flt As New Filter
                    flt.Add(New StringFilterItem("IDEjercicio", dataestado.IDEjercicio))
                    flt.Add(New NumberFilterItem("NAsiento", dataestado.NAsiento))
                    ' The filter is turned into an ADO where string, so the entry's lines can be
                    ' selected from the in-memory Apuntes table.
                    Dim where As String = flt.Compose(New AdoFilterComposer)

                    Dim rowsApuntes() As DataRow = data.Asientos.Apuntes.Select(where)
                    If rowsApuntes.Length > 0 Then
                        Dim nPagos() As Integer = {}
                        For Each row As DataRow In rowsApuntes
                            ' The array grows by one slot on each pass. For example, three lines
                            ' give a length of 3 holding their IDDocumento values, and repeated
                            ' IDs are kept.
                            ReDim Preserve nPagos(nPagos.Length)
                            nPagos(nPagos.Length - 1) = row("IDDocumento")
                        Next
                        Dim dataactualizar As New DataActualizarPagos(nPagos, CType(rowsApuntes(0)("IDEjercicio"), String), CType(rowsApuntes(0)("FechaApunte"), Date))
                        ProcessServer.ExecuteTask(Of DataActualizarPagos)(AddressOf ActualizarPagos, dataactualizar, services)

                        Dim dataeliminar As New ProcesoAddApuntes.DataEliminarAsientosGenerados(CType(rowsApuntes(0)("IDEjercicio"), String), dataestado.NAsiento, f.Asientos)
                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, dataeliminar, services)

                        ' The commit is issued once per handled entry, inside the loop.
                        ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
                    End If
                End If
            Next
        End If
    End Sub

    <Task()> Public Shared Sub ActualizarPagos(ByVal data As DataActualizarPagos, ByVal services As ServiceProvider)
        Dim objProcessInfo As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)()

        ' The integer IDs are copied into an Object array for the in-list filter. An empty ID list
        ' gives an empty array.
        Dim id(data.IDPagos.Length - 1) As Object
        data.IDPagos.CopyTo(id, 0)

        Dim flt As New Filter
        flt.Add(New InListFilterItem("IDPago", id, FilterType.Numeric))

        Dim objEjercicio As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        Dim param As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim objEstados As EntityInfoCache(Of EstadoPagoInfo) = services.GetService(Of EntityInfoCache(Of EstadoPagoInfo))()
        Dim dblDoble As ContabilizacionesDobles = services.GetService(Of ContabilizacionesDobles)()
        Dim oPago As New Pago
        Dim dtPago As DataTable = oPago.Filter(flt, Nothing, Nothing)
        Dim dTmp As DataTable
        For Each drPago As DataRow In dtPago.Rows
            ' Payments already posted skip all updates and go to the Else branch.
            If drPago("Contabilizado") <> enumContabilizado.SiContabilizado Then
                Dim dataValidarEstado As New Comunes.DataValidarEstado(CType(drPago("IDPago"), Integer), enumDiarioTipoApunte.contaTipoApunteTesoreria)
                drPago("Contabilizado") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, dataValidarEstado, services)
                If param.ContabilidadMultiple Then
                    ' Successful postings are recorded so that a later pass over the same payment
                    ' skips the error below instead of raising it.
                    If drPago("Contabilizado") = enumContabilizado.SiContabilizado Then
                        dblDoble.AddElement(drPago("IDPago"), enumDiarioTipoApunte.contaTipoApunteTesoreria)
                    End If

                    Dim oEjercicio As EjercicioContableInfo = objEjercicio.GetEntity(data.IDEjercicio)
                    ' A normal year is stored directly. For a tax year, the first accounting year
                    ' linked to it is stored instead, and if none is found, IDEjercicio is left
                    ' unchanged.
                    If Not oEjercicio.EjercicioTributario Then
                        drPago("IDEjercicio") = data.IDEjercicio
                    Else
                        If oEjercicio.EjercicioTributario Then
                            dTmp = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", data.IDEjercicio), Nothing, "TOP 1 IDEjercicio")
                            If dTmp.Rows.Count > 0 AndAlso Not Length(dTmp.Rows(0)("IDEjercicio")) <= 0 Then
                                drPago("IDEjercicio") = dTmp.Rows(0)("IDEjercicio")
                            End If
                        End If
                    End If
                Else
                    drPago("IDEjercicio") = data.IDEjercicio
                End If
                drPago("IdBancoPropio") = objProcessInfo.BancoPropio
                ' This stamps the processing date, not the entry date.
                drPago("FechaContabilizacion") = Today

                ' The payment date and the dates derived from it change only when neither a cheque
                ' entry nor a remittance entry exists. Nz treats a null as not posted.
                If (Nz(drPago("GeneradoAsientoTalon"), enumContabilizado.NoContabilizado) = enumContabilizado.NoContabilizado AndAlso _
                    Nz(drPago("GeneradoAsientoRemesa"), enumContabilizado.NoContabilizado) = enumContabilizado.NoContabilizado) Then

                    drPago("FechaPago") = data.FechaApunte

                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Pago.ActualizarFechaParaDeclaracionFactura, New DataRowPropertyAccessor(drPago), services)
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cobro.ActualizarFechaCobroDesdePago, New DataRowPropertyAccessor(drPago), services)

                End If

                ' A negative new situation leaves Situacion unchanged.
                If objProcessInfo.NuevaSituacion >= 0 Then
                    drPago("Situacion") = objProcessInfo.NuevaSituacion

                    Dim objEstadoPago As EstadoPagoInfo = objEstados.GetEntity(drPago("Situacion"))
                    ' The grouping is only overwritten when the new state defines one.
                    If Length(objEstadoPago.IDAgrupacion) > 0 Then drPago("IDAgrupacion") = objEstadoPago.IDAgrupacion
                End If
            Else
                If param.ContabilidadMultiple AndAlso dblDoble.ExistElement(drPago("IDPago"), enumDiarioTipoApunte.contaTipoApunteTesoreria) Then Continue For
                ApplicationService.GenerateError("El Pago ya está contabilizado.")
            End If
        Next
        ' All rows, changed or not, are saved together after the loop.
        BusinessHelper.UpdatePackage(New UpdatePackage(dtPago))
    End Sub

End Class
