' Posts accounting entries for periodic concession payments and then marks those payments as
' accounted. PrcContabilizacionPagoConcesion reads the simulated payments of a process and builds
' one AsientoCab per payment and fiscal year. When multiple accounting is on, it also builds a
' second AsientoCab for the tax year. Each header goes through PrcCrearAsientoPagoConcesion, which
' adds up to three template-driven apuntes per payment. PrcAddApuntesPagoConcesion opens a
' transaction and runs PrcAddApuntes, then re-validates and saves the payments of every asiento
' reported OK and commits once per such asiento. ParametroContabilizacion, ContabilizacionesDobles
' and the caches are shared through the ServiceProvider passed to every task.
Option Compare Text
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine

''' <summary>
''' Runs PrcAddApuntes inside a transaction and then settles the payments behind each asiento posted
''' correctly. The post-processing task needs the result produced by PrcAddApuntes, so it must stay
''' after it.
''' </summary>
Public Class PrcAddApuntesPagoConcesion
    Inherits Process(Of DataPrcAddApuntes, DataResultadoAddApuntes)

    Public Overloads Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcAddApuntes)(AddressOf Comunes.BeginTransaction)
        Me.AddProcess(Of PrcAddApuntes)()
        Me.AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
        Me.AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
    End Sub
    ''' <summary>
    ''' Two results are used: the passed data supplies the apunte rows to search, and the one from
    ''' services supplies the per-asiento states. Only asientos with state Resultado_OK and at least
    ''' one matching apunte are processed, and each of them gets its own CommitTransaction call
    ''' inside the loop.
    ''' </summary>
    <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)
        Dim ResContabilizacion As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
        If Not ResContabilizacion.Estados Is Nothing Then
            For Each estado As DataAsientoEstado In ResContabilizacion.Estados.Items.Values
                If estado.Estado = enumCSResultado.Resultado_OK Then
                    Dim fFiltro As New Filter
                    fFiltro.Add(New StringFilterItem("IDEjercicio", estado.IDEjercicio))
                    fFiltro.Add(New NumberFilterItem("NAsiento", estado.NAsiento))
                    Dim sFiltro As String = fFiltro.Compose(New AdoFilterComposer)
                    ' Picks out the apunte rows of this asiento by fiscal year and entry number,
                    ' using the ADO filter syntax that DataTable.Select reads.
                    Dim rwApuntesAsiento As DataRow() = data.Asientos.Apuntes.Select(sFiltro)
                    If rwApuntesAsiento.Length > 0 Then
                        Dim IDPagos() As Integer = {}
                        For Each rwApunte As DataRow In rwApuntesAsiento
                            ' Apuntes without a document ID are left out, so a payment is updated
                            ' only when some apunte of the asiento points to it.
                            If Length(rwApunte("IDDocumento")) > 0 Then
                                ' Grows the array by one: with 2 IDs the upper bound becomes 2,
                                ' giving length 3, and the new ID goes into index 2.
                                ReDim Preserve IDPagos(IDPagos.Length)
                                IDPagos(IDPagos.Length - 1) = rwApunte("IDDocumento")
                            End If
                        Next
                        ' The fiscal year comes from the first selected row; every selected row
                        ' shares it because the filter included IDEjercicio.
                        Dim dataActualizarPagos As New DataActualizarPagos(IDPagos, rwApuntesAsiento(0).Item("IDEjercicio"))
                        ProcessServer.ExecuteTask(Of DataActualizarPagos)(AddressOf ActualizarPagos, dataActualizarPagos, services)

                        ' Hands this asiento's year and number, together with every asiento of the
                        ' services result, to EliminarAsientosGenerados before the commit.
                        Dim dataEliminar As New ProcesoAddApuntes.DataEliminarAsientosGenerados(rwApuntesAsiento(0).Item("IDEjercicio"), estado.NAsiento, ResContabilizacion.Asientos)
                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, dataEliminar, services)
                        ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)

                    End If
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Loads the PagoPeriodico rows whose ID is in the list, re-validates each one not yet
    ''' accounted and writes the whole table back in one UpdatePackage. A payment that was already
    ''' accounted raises an error unless the multiple-accounting register exempts it.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarPagos(ByVal data As DataActualizarPagos, ByVal services As ServiceProvider)
        Dim IDPagos() As Object
        ' The Integer IDs are copied into an Object array for InListFilterItem; an empty ID list
        ' gives ReDim(-1), which is a zero-length array.
        ReDim IDPagos(data.IDPagos.Length - 1)
        data.IDPagos.CopyTo(IDPagos, 0)

        Dim cd As ContabilizacionesDobles = services.GetService(Of ContabilizacionesDobles)()
        Dim ParamCont As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim f As New Filter

        f.Add(New InListFilterItem("ID", IDPagos, FilterType.Numeric))
        Dim dtPagos As DataTable
        Dim BO As BE.BusinessHelper = BE.BusinessHelper.CreateBusinessObject("PagoPeriodico")
        dtPagos = BO.Filter(f)
        For Each drPago As DataRow In dtPagos.Rows
            ' Under Option Compare Text and late binding, the stored field value is compared with
            ' the enum value.
            If drPago("Contabilizado") <> enumContabilizado.Contabilizado Then ''no está contabilizado

                Dim dvEstad As New Comunes.DataValidarEstado(drPago("ID"), enumDiarioTipoApunte.Concesiones)
                ' The payment's new state is whatever ValidarEstado returns for this ID and the
                ' Concesiones apunte type, not a fixed Contabilizado value.
                drPago("Contabilizado") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, dvEstad, services)
                ' With multiple accounting, a payment that became Contabilizado is recorded in
                ' ContabilizacionesDobles. A later asiento for the same payment, such as its
                ' tax-year header, then finds it Contabilizado and can pass the check below.
                If ParamCont.ContabilidadMultiple Then
                    If drPago("Contabilizado") = enumContabilizado.Contabilizado Then
                        cd.AddElement(drPago("ID"), enumDiarioTipoApunte.Concesiones)
                    End If
                End If
            Else ''ya está contabilizado
                ' An already-accounted payment raises an error unless multiple accounting is on
                ' and cd already holds this ID for Concesiones.
                If Not (ParamCont.ContabilidadMultiple AndAlso _
                    cd.ExistElement(drPago("ID"), enumDiarioTipoApunte.Concesiones)) Then
                    BE.ApplicationService.GenerateError("El Pago ya está contabilizado.")
                End If

            End If
        Next
        ' Every loaded row is sent, including those whose state did not change.
        BE.BusinessHelper.UpdatePackage(New BE.UpdatePackage(dtPagos))
    End Sub


    ''' <summary>
    ''' Carries the payment IDs gathered from one asiento's apuntes and that asiento's fiscal year
    ''' into ActualizarPagos.
    ''' </summary>
    <Serializable()> _
    Public Class DataActualizarPagos
        Public IDPagos() As Integer
        Public IDEjercicio As String
        Public Sub New(ByVal IDPagos() As Integer, ByVal IDEjercicio As String)
            Me.IDPagos = IDPagos
            Me.IDEjercicio = IDEjercicio
        End Sub
    End Class
End Class


''' <summary>
''' Builds the asiento headers for concession payments. The initial data step runs first,
''' PrepararDatosContabilizar turns simulated payments into AsientoCab entries, and
''' ValidarExistenDatosContabilizar checks there is something to post. Each header then runs through
''' PrcCrearAsientoPagoConcesion before the result is gathered.
''' </summary>
Public Class PrcContabilizacionPagoConcesion
    Inherits Process(Of DataPrcContabilizacion, ResultContabilizacion)

    Public Overloads Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcContabilizacion)(AddressOf ProcesoContabilizacion.DatosIniciales)
        Me.AddTask(Of DataPrcContabilizacion, AsientoCab())(AddressOf PrepararDatosContabilizar)
        Me.AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)
        Me.AddForEachTask(Of PrcCrearAsientoPagoConcesion)()
        Me.AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
    End Sub
    ''' <summary>
    ''' Returns one AsientoCab per payment and year, each holding a single ElementoContabilizar.
    ''' Main-year headers come first and the tax-year headers are appended after all of them.
    ''' </summary>
    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacion, ByVal services As ServiceProvider) As AsientoCab()
        Dim fPagos As New Filter
        fPagos.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        ' Only simulation rows of this process whose Contabilizado equals 1 are read.
        fPagos.Add(New NumberFilterItem("Contabilizado", FilterOperator.Equal, 1))
        Dim dtPagos As DataTable = New BE.DataEngine().Filter("NegSimulacionContablePagoPer", fPagos, , , False, False)
        Dim ParamCont As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim AsientoCabPagos() As AsientoCab = {}
        Dim AsieOtrasCuentas() As AsientoCab = {}

        Dim cacheEjercicio As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

        ' In multiple accounting, the tax year is taken from the EjercicioContableInfo of
        ' data.IDEjercicio and overwrites data.IDEjercicioTributario before the loop reads it.
        If ParamCont.ContabilidadMultiple Then

            Dim EjeTriAApl As EjercicioContableInfo = cacheEjercicio.GetEntity(data.IDEjercicio)

            data.IDEjercicioTributario = EjeTriAApl.IDEjercicioTributario

        End If

        For Each dRwPago As DataRow In dtPagos.Select
            Dim IDEjercicioTributario As String = data.IDEjercicioTributario
            Dim IDEjercicio As String = data.IDEjercicio
            ' A payment marked Ing_OtraCuenta skips the tax-year header, and one marked
            ' Tri_OtraCuenta skips the main-year header.
            If dRwPago("Contabilizado") = enumContabilizado.Ing_OtraCuenta Then
                IDEjercicioTributario = String.Empty
            End If
            If dRwPago("Contabilizado") = enumContabilizado.Tri_OtraCuenta Then
                IDEjercicio = String.Empty
            End If

            Dim dtDatosPago As DataTable
            ' When the view has no row for this payment, the element keeps no Row and the Cuenta
            ' tasks later create no apuntes for it.
            dtDatosPago = New BE.DataEngine().Filter("vNegEnlaceContablePagoPeriodico", New NumberFilterItem("ID", dRwPago("ID")), , , False, False)

            If Length(IDEjercicio) > 0 Then
                ReDim Preserve AsientoCabPagos(AsientoCabPagos.Length)
                AsientoCabPagos(AsientoCabPagos.Length - 1) = New AsientoCab(IDEjercicio, data.FechaApunte, enumDiarioTipoApunte.Concesiones)

                Dim elementoPago As New ElementoContabilizar
                elementoPago.IDDocumento = dRwPago("ID")

                If dtDatosPago.Rows.Count > 0 Then
                    elementoPago.Row = dtDatosPago.Rows(0)
                End If
                AsientoCabPagos(AsientoCabPagos.Length - 1).Add(elementoPago)
            End If

            ' Example: with multiple accounting and three payments without an OtraCuenta mark,
            ' three main-year and three tax-year headers are built, six in all; without multiple
            ' accounting only the first three are built.
            If ParamCont.ContabilidadMultiple Then
                If Length(IDEjercicioTributario) > 0 Then
                    ReDim Preserve AsieOtrasCuentas(AsieOtrasCuentas.Length)
                    AsieOtrasCuentas(AsieOtrasCuentas.Length - 1) = New AsientoCab(IDEjercicioTributario, data.FechaApunte, enumDiarioTipoApunte.Concesiones)
                    Dim elementPagO As New ElementoContabilizar
                    elementPagO.IDDocumento = dRwPago("ID")
                    If dtDatosPago.Rows.Count > 0 Then
                        elementPagO.Row = dtDatosPago.Rows(0)
                    End If
                    AsieOtrasCuentas(AsieOtrasCuentas.Length - 1).Add(elementPagO)
                End If
            End If

        Next

        ' Appends the tax-year headers one by one, keeping their order after the main-year ones.
        If Not AsieOtrasCuentas Is Nothing AndAlso AsieOtrasCuentas.Length > 0 Then
            For i As Integer = 0 To AsieOtrasCuentas.Length - 1
                ReDim Preserve AsientoCabPagos(AsientoCabPagos.Length)
                AsientoCabPagos(AsientoCabPagos.Length - 1) = AsieOtrasCuentas(i)
            Next
        End If

        Return AsientoCabPagos
    End Function
End Class

''' <summary>
''' Turns one AsientoCab into a DocumentoAsientoContable, adds the concession apuntes to it and then
''' adds it to the result, in that order.
''' </summary>
Public Class PrcCrearAsientoPagoConcesion
    Inherits Process(Of AsientoCab)

    Public Overloads Overrides Sub RegisterTasks()
        Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf TratarPagosConcesion)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub
    ''' <summary>
    ''' Each element gets up to three apuntes in a fixed order: nominal, short-term and long-term.
    ''' Each step skips itself when its template is missing or the element has no Row.
    ''' </summary>
    <Task()> Public Shared Sub TratarPagosConcesion(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each pago As ElementoContabilizar In Doc.AsientoCabecera.Items
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf CuentaNominal, pago, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf CuentaProvInmovCP, pago, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf CuentaProvInmovLP, pago, services)
        Next
    End Sub
    ''' <summary>
    ''' Builds the nominal apunte from the CuentaNominal template of PagoConcesion. The description
    ''' and DH side come from the template, the account comes from the row or else the template, and
    ''' the amount is ImpRecuperacionCoste converted for currencies A and B.
    ''' </summary>
    <Task()> Public Shared Sub CuentaNominal(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        Dim data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaNominal", "PagoConcesion")
        Dim Plantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If Not Plantilla Is Nothing Then
            Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MonedaA As MonedaInfo = MonedaCache.MonedaA
            If Not item Is Nothing AndAlso Not item.Row Is Nothing Then
                ' A null CCNominal falls back to the template's account.
                item.IDCContable = Nz(item.Row("CCNominal"), Plantilla.IDCContable)
                item.DescApunte = Plantilla.DescApunte
                ' DescApunte must be assigned before this call, which works on the description
                ' just set.
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)

                ' A null ImpRecuperacionCoste is posted as 0. MantenimientoValoresImporteAyB
                ' receives MonedaA's ID and both of its exchange rates and returns the A and B
                ' amounts.
                Dim VAyB As New ValoresAyB(Nz(item.Row("ImpRecuperacionCoste"), 0), MonedaA.ID, MonedaA.CambioA, MonedaA.CambioB)
                Dim ImpApunteAyB As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, VAyB, services)

                Dim Apunte As New Apunte(item)
                Apunte.ImporteApunteA = ImpApunteAyB.ImporteA
                Apunte.ImporteApunteB = ImpApunteAyB.ImporteB
                Apunte.DH = Plantilla.DH
                ' The apunte is added to the document held by the element's own asiento header.
                Dim data2 As New ProcesoContabilizacion.DataCrearApunteEnDocumento(item.AsientoCabecera.Doc, Apunte)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same steps as CuentaNominal, using the CuentaProvInmovCP template, the
    ''' CCInmovilizadoCortoPlazo account and the ImpCortoPlazoDeuda amount.
    ''' </summary>
    <Task()> Public Shared Sub CuentaProvInmovCP(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        Dim data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaProvInmovCP", "PagoConcesion")
        Dim Plantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If Not Plantilla Is Nothing Then
            Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MonedaA As MonedaInfo = MonedaCache.MonedaA
            If Not item Is Nothing AndAlso Not item.Row Is Nothing Then
                item.IDCContable = Nz(item.Row("CCInmovilizadoCortoPlazo"), Plantilla.IDCContable)
                item.DescApunte = Plantilla.DescApunte
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)

                ' A null ImpCortoPlazoDeuda is posted as 0.
                Dim VAyB As New ValoresAyB(Nz(item.Row("ImpCortoPlazoDeuda"), 0), MonedaA.ID, MonedaA.CambioA, MonedaA.CambioB)
                Dim ImpApunteAyB As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, VAyB, services)

                Dim Apunte As New Apunte(item)
                Apunte.ImporteApunteA = ImpApunteAyB.ImporteA
                Apunte.ImporteApunteB = ImpApunteAyB.ImporteB
                Apunte.DH = Plantilla.DH
                Dim data2 As New ProcesoContabilizacion.DataCrearApunteEnDocumento(item.AsientoCabecera.Doc, Apunte)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same steps as CuentaNominal, using the CuentaProvInmovLP template, the
    ''' CCInmovilizadoLargoPlazo account and the ImpLargoPlazo amount.
    ''' </summary>
    <Task()> Public Shared Sub CuentaProvInmovLP(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        Dim data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaProvInmovLP", "PagoConcesion")
        Dim Plantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)
        If Not Plantilla Is Nothing Then
            Dim MonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MonedaA As MonedaInfo = MonedaCache.MonedaA
            If Not item Is Nothing AndAlso Not item.Row Is Nothing Then
                item.IDCContable = Nz(item.Row("CCInmovilizadoLargoPlazo"), Plantilla.IDCContable)
                item.DescApunte = Plantilla.DescApunte
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)

                ' A null ImpLargoPlazo is posted as 0.
                Dim VAyB As New ValoresAyB(Nz(item.Row("ImpLargoPlazo"), 0), MonedaA.ID, MonedaA.CambioA, MonedaA.CambioB)
                Dim ImpApunteAyB As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, VAyB, services)

                Dim Apunte As New Apunte(item)
                Apunte.ImporteApunteA = ImpApunteAyB.ImporteA
                Apunte.ImporteApunteB = ImpApunteAyB.ImporteB
                Apunte.DH = Plantilla.DH
                Dim data2 As New ProcesoContabilizacion.DataCrearApunteEnDocumento(item.AsientoCabecera.Doc, Apunte)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, data2, services)
            End If
        End If
    End Sub

End Class
