' Runs the entry-posting process inside a transaction, then marks as posted the cobros and pagos
' tied to every entry the result reports as generated. RegisterTasks fixes the order: open the
' transaction, run PrcAddApuntes, process the generated entries, then build the result.
' TratarElementosContabilizadosCorrectamente reads the shared result from the ServiceProvider and
' collects the document ids of each generated entry's lines. It passes them to
' ActualizarPagosCobros, which saves both tables in one package. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports NegocioEnum = Cyrinex.Expertis.Business.BusinessEnum

Public Class PrcAddApuntesCompensacion
    Inherits Process(Of DataPrcAddApuntes, DataResultadoAddApuntes)

    ''' <summary>
    ''' TratarElementosContabilizadosCorrectamente reads the DataResultadoAddApuntes held in the
    ''' services, so it must run after PrcAddApuntes and before GetResultadoAddApuntes builds the
    ''' final result.
    ''' </summary>
    Public Overrides Sub RegisterTasks()

        Me.AddTask(Of DataPrcAddApuntes)(AddressOf Comunes.BeginTransaction)

        Me.AddProcess(Of PrcAddApuntes)()

        Me.AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)

        Me.AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)

    End Sub

    ''' <summary>
    ''' Acts only on estados marked Generado; an empty Estados or an entry with no matching lines is
    ''' skipped.
    ''' </summary>
    <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)

        ' Estados and Asientos come from the instance in the services, while the apunte rows are
        ' searched in the data argument.
        Dim dataResultado As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()

        If Not dataResultado.Estados Is Nothing Then

            For Each estado As DataAsientoEstado In dataResultado.Estados.Items.Values
                If estado.Estado = ProcesoAddApuntes.EstadoApuntes.Generado Then

                    Dim objF As New Filter
                    objF.Add(New StringFilterItem("IDEjercicio", estado.IDEjercicio))
                    objF.Add(New NumberFilterItem("NAsiento", CDbl(estado.NAsiento)))
                    ' The filter on exercise and entry number is composed into a string that
                    ' DataTable.Select accepts, so only that entry's lines are returned.
                    Dim strF As String = objF.Compose(New AdoFilterComposer)
                    Dim Apuntes() As DataRow = data.Asientos.Apuntes.Select(strF)

                    If Apuntes.Length > 0 Then
                        ' Both arrays start empty and grow by one slot per line with a document
                        ' id: on a length-0 array, ReDim Preserve X(X.Length) gives length 1 and
                        ' the id goes into index 0. Lines without IDDocumento are left out.
                        Dim IDCobros() As Integer = {}
                        Dim IDPagos() As Integer = {}
                        For Each rw As DataRow In Apuntes
                            If Length(rw("IDDocumento")) > 0 Then
                                ' The same id goes into both arrays, so each document is looked up
                                ' both as a cobro and as a pago, and whichever table holds it is
                                ' updated.
                                ReDim Preserve IDPagos(IDPagos.Length)
                                IDPagos(IDPagos.Length - 1) = CType(rw("IDDocumento"), Integer)
                                ReDim Preserve IDCobros(IDCobros.Length)
                                IDCobros(IDCobros.Length - 1) = CType(rw("IDDocumento"), Integer)
                            End If
                        Next
                        ' The exercise and date of the entry's first line are used for every
                        ' document of that entry.
                        Dim paramActCobPag As New DataActualizarPagosCobros(CStr(Apuntes(0).Item("IDEjercicio")), CType(Apuntes(0).Item("FechaApunte"), Date), IDPagos, IDCobros)
                        ProcessServer.ExecuteTask(Of DataActualizarPagosCobros)(AddressOf ActualizarPagosCobros, paramActCobPag, services)

                        Dim data1 As New ProcesoAddApuntes.DataEliminarAsientosGenerados(CStr(Apuntes(0).Item("IDEjercicio")), estado.NAsiento, dataResultado.Asientos)
                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, data1, services)
                        ' The commit runs once per generated entry inside the loop, after the
                        ' cobros and pagos update and EliminarAsientosGenerados.
                        ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
                    End If

                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Cobros and pagos follow the same steps: each not-yet-posted row takes its posting state from
    ''' ValidarEstado and gets the exercise, dates, situation and group updated. An already-posted
    ''' row raises an error unless multiple accounting already recorded it.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarPagosCobros(ByVal data As DataActualizarPagosCobros, ByVal services As ServiceProvider)

        ' The transaction is opened before any row is read or changed, so the final UpdatePackage
        ' writes inside it.
        AdminData.BeginTx()

        ' The integer ids are copied into Object arrays for InListFilterItem; an empty input gives
        ' Dim x(-1), which is an empty array.
        Dim IDCobros(data.IDCobros.Length - 1) As Object
        data.IDCobros.CopyTo(IDCobros, 0)

        Dim IDPagos(data.IDPagos.Length - 1) As Object
        data.IDPagos.CopyTo(IDPagos, 0)

        'Controlar las contabilizaciones parciales
        Dim cachContEj As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))
        ' These services are shared with the rest of the process, so posting marks recorded in
        ' contDobles persist across calls in the same run.
        Dim paramCont As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)
        Dim contDobles As ContabilizacionesDobles = services.GetService(Of ContabilizacionesDobles)
        Dim cachEstado As EntityInfoCache(Of Negocio.EstadoCobroInfo) = services.GetService(Of EntityInfoCache(Of Negocio.EstadoCobroInfo))

        Dim bCob As New Negocio.Cobro
        Dim dtCob As DataTable = bCob.Filter(New InListFilterItem("IDCobro", IDCobros))

        For Each drCobro As DataRow In dtCob.Rows
            ' Se contabiliza si no se ha contabilizado el cobro
            If drCobro("Contabilizado") <> enumContabilizado.Contabilizado Then
                ' ValidarEstado's result becomes the new Contabilizado value; it may still not be
                ' Contabilizado, which is why the later steps test it again.
                drCobro("Contabilizado") = _
                    ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer) _
                    (AddressOf Comunes.ValidarEstado, _
                     New Comunes.DataValidarEstado(CInt(drCobro("IDCobro")), _
                                                   NegocioEnum.enumDiarioTipoApunte.CobrosPagos), services)

                'Controlar las contabilizaciones parciales
                If paramCont.ContabilidadMultiple Then
                    ' Recording the posted cobro lets a later pass that finds it already posted
                    ' skip the error at the else branch.
                    If drCobro("Contabilizado") = enumContabilizado.Contabilizado Then
                        contDobles.AddElement(drCobro("IDCobro"), NegocioEnum.enumDiarioTipoApunte.CobrosPagos)
                    End If
                    ' For a tax exercise the row takes the first accounting exercise linked to it;
                    ' if none is found, IDEjercicio keeps its old value.
                    Dim infoEj As EjercicioContableInfo = cachContEj.GetEntity(data.IDEjercicio)
                    If Not infoEj.EjercicioTributario Then
                        drCobro("IDEjercicio") = data.IDEjercicio
                    Else
                        If infoEj.EjercicioTributario Then
                            Dim dtCobs As DataTable = (New EjercicioContable).Filter(New StringFilterItem("IDEjercicioTributario", data.IDEjercicio), , "TOP 1 IDEjercicio")
                            If dtCobs.Rows.Count > 0 AndAlso Length(dtCobs.Rows(0).Item("IDEjercicio")) > 0 Then
                                drCobro("IDEjercicio") = dtCobs.Rows(0).Item("IDEjercicio")
                            End If
                        End If
                    End If
                Else
                    drCobro("IDEjercicio") = data.IDEjercicio
                End If

                ' FechaContabilizacion is the run date, while FechaCobro is the entry date.
                drCobro("FechaContabilizacion") = Today()
                drCobro("FechaCobro") = data.FechaApunte
                ' Situacion changes only when ValidarEstado returned fully posted; otherwise it
                ' keeps its value for the state lookup below.
                If drCobro("Contabilizado") = enumContabilizado.Contabilizado Then
                    drCobro("Situacion") = NegocioEnum.enumCobroSituacion.Contabilizado
                End If

                ' IDAgrupacion is copied only when the situation maps to a state with both an
                ' IDEstado and an IDAgrupacion.
                Dim infoEstadoCobro As Negocio.EstadoCobroInfo = cachEstado.GetEntity(drCobro("Situacion"))
                If Not IsNothing(infoEstadoCobro) AndAlso Length(infoEstadoCobro.IDEstado) > 0 Then
                    If Length(infoEstadoCobro.IDAgrupacion) > 0 Then
                        drCobro("IDAgrupacion") = infoEstadoCobro.IDAgrupacion
                    End If
                End If

                ' These run after all fields are set so they see the new dates and situation.
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Negocio.Cobro.ActualizarFechaParaDeclaracionFactura, New DataRowPropertyAccessor(drCobro), services)
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Negocio.Pago.ActualizarFechaPagoDesdeCobro, New DataRowPropertyAccessor(drCobro), services)
            Else
                ' An already-posted cobro is an error, except under multiple accounting when
                ' contDobles already holds this id.
                If Not paramCont.ContabilidadMultiple OrElse Not contDobles.ExistElement(drCobro("IDCobro"), NegocioEnum.enumDiarioTipoApunte.CobrosPagos) Then
                    ApplicationService.GenerateError("El cobro ya está contabilizado.")
                End If
            End If
        Next

        Dim cachEstadoP As EntityInfoCache(Of Negocio.EstadoPagoInfo) = services.GetService(Of EntityInfoCache(Of Negocio.EstadoPagoInfo))

        Dim bPagos As New Negocio.Pago
        Dim dtpag As DataTable = bPagos.Filter(New InListFilterItem("IDPago", IDPagos))

        ' Pagos follow the cobro steps, with FechaPago and the cross-update going to the cobro
        ' side.
        For Each drPago As DataRow In dtpag.Rows

            ' Se contabiliza si no se ha contabilizado el pago
            If drPago("Contabilizado") <> enumContabilizado.Contabilizado Then
                drPago("Contabilizado") = _
                    ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer) _
                    (AddressOf Comunes.ValidarEstado, _
                     New Comunes.DataValidarEstado(CInt(drPago("IDPago")), _
                                                   NegocioEnum.enumDiarioTipoApunte.CobrosPagos), services)

                'Controlar las contabilizaciones parciales
                If paramCont.ContabilidadMultiple Then
                    ' As with cobros, registering the posted pago prevents the duplicate-posting
                    ' error on a later pass.
                    If drPago("Contabilizado") = enumContabilizado.Contabilizado Then
                        contDobles.AddElement(drPago("IDPago"), NegocioEnum.enumDiarioTipoApunte.CobrosPagos)
                    End If
                    ' The same tax-exercise rule as for cobros decides which exercise the pago is
                    ' assigned to.
                    Dim infoEj As EjercicioContableInfo = cachContEj.GetEntity(data.IDEjercicio)
                    If Not infoEj.EjercicioTributario Then
                        drPago("IDEjercicio") = data.IDEjercicio
                    Else
                        If infoEj.EjercicioTributario Then
                            Dim dtPagos As DataTable
                            dtPagos = (New EjercicioContable).Filter(New StringFilterItem("IDEjercicioTributario", data.IDEjercicio), , "TOP 1 IDEjercicio")
                            If dtPagos.Rows.Count > 0 AndAlso Length(dtPagos.Rows(0).Item("IDEjercicio")) > 0 Then
                                drPago("IDEjercicio") = dtPagos.Rows(0).Item("IDEjercicio")
                            End If
                        End If
                    End If
                Else
                    drPago("IDEjercicio") = data.IDEjercicio
                End If

                drPago("FechaContabilizacion") = Today()
                drPago("FechaPago") = data.FechaApunte
                If drPago("Contabilizado") = enumContabilizado.Contabilizado Then
                    drPago("Situacion") = NegocioEnum.enumPagoSituacion.Contabilizado
                End If

                ' The group comes from the pago's situation state, under the same conditions as
                ' for cobros.
                Dim infoEstadoPago As Negocio.EstadoPagoInfo = cachEstadoP.GetEntity(drPago("Situacion"))
                If Not IsNothing(infoEstadoPago) AndAlso Length(infoEstadoPago.IDEstado) > 0 Then
                    If Length(infoEstadoPago.IDAgrupacion) > 0 Then
                        drPago("IDAgrupacion") = infoEstadoPago.IDAgrupacion
                    End If
                End If

                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Negocio.Pago.ActualizarFechaParaDeclaracionFactura, New DataRowPropertyAccessor(drPago), services)
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Negocio.Cobro.ActualizarFechaCobroDesdePago, New DataRowPropertyAccessor(drPago), services)

            Else
                ' An already-posted pago is an error, except under multiple accounting when
                ' contDobles already holds this id.
                If Not paramCont.ContabilidadMultiple OrElse Not contDobles.ExistElement(drPago("IDPago"), NegocioEnum.enumDiarioTipoApunte.CobrosPagos) Then
                    ApplicationService.GenerateError("El pago ya está contabilizado.")
                End If
            End If

        Next

        ' Both tables go into one package so the cobro and pago changes are saved together.
        Dim up As New UpdatePackage
        up.Add(dtCob)
        up.Add(dtpag)
        BusinessHelper.UpdatePackage(up)

    End Sub

    ''' <summary>
    ''' Carries the exercise, entry date and document ids from the entry lines into
    ''' ActualizarPagosCobros.
    ''' </summary>
    <Serializable()> _
    Public Class DataActualizarPagosCobros
        Public IDEjercicio As String
        Public FechaApunte As Date
        ''' <summary>
        ''' The empty defaults keep Length usable; the constructor replaces them with the arrays it
        ''' is given.
        ''' </summary>
        Public IDCobros() As Integer = {}
        Public IDPagos() As Integer = {}

        Public Sub New(ByVal IDEjercicio As String, ByVal FechaApunte As Date, ByVal IDCobros() As Integer, ByVal IDPagos() As Integer)
            MyBase.New()
            Me.IDEjercicio = IDEjercicio
            Me.FechaApunte = FechaApunte
            Me.IDCobros = IDCobros
            Me.IDPagos = IDPagos
        End Sub
    End Class
End Class
