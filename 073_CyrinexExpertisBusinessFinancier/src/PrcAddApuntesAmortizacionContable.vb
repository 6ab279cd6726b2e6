' Posts the accounting entries for an asset depreciation run and then brings each depreciated
' element's running totals up to date. RegisterTasks fixes the order: the run parameters are
' registered as a ProcessInfoContaAmortizacion service, the PrcAddApuntes sub-process posts the
' entries, each entry that finished without errors is applied to its elements, and the final task
' returns the result. ActualizarAmortizacion reads the service registered by the first task, so it
' only works after PrepararInformacionProceso has run in the same ServiceProvider. Each updated
' element gets a new AmortizacionRegistro row, and a partial disposal also gets an
' ElementoRevalorizacion snapshot row.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL

Public Class PrcAddApuntesAmortizacionContable
    Inherits Process(Of DataPrcAddApuntesAmortizacionContable, DataResultadoAddApuntes)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The tasks run in the order they are added. PrepararInformacionProceso must come before any
    ''' task that reads ProcessInfoContaAmortizacion. TratarElementosContabilizadosCorrectamente
    ''' needs the DataResultadoAddApuntes that the PrcAddApuntes step leaves behind.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcAddApuntesAmortizacionContable)(AddressOf PrepararInformacionProceso)
        AddProcess(Of PrcAddApuntes)()
        AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
        AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)

    End Sub

    ''' <summary>
    ''' Registers the disposal values and the partial-disposal flag as a service.
    ''' ActualizarAmortizacion later uses them to choose its filter and its arithmetic.
    ''' </summary>
    <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataPrcAddApuntesAmortizacionContable, ByVal services As ServiceProvider)
        services.RegisterService(New ProcessInfoContaAmortizacion(data.IDProcess, data.VRCBaja, data.VABaja, data.BajaParcial, ""))
    End Sub

    ''' <summary>
    ''' The per-entry states come from the DataResultadoAddApuntes service, while the entry rows
    ''' come from the data parameter's Asientos.Apuntes table. Both must describe the same posting
    ''' run.
    ''' </summary>
    <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)
        Dim oInfoApuntes As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)

        ' When no states were produced, no element is touched and nothing is committed.
        If Not oInfoApuntes.Estados Is Nothing Then
            For Each oDatoEstado As DataAsientoEstado In oInfoApuntes.Estados.Items.Values
                ' Entries in any other state are skipped, so their elements keep their previous
                ' depreciation totals.
                If oDatoEstado.Estado = Estado.SinErrores Then
                    Dim drApuntes() As DataRow

                    ' Builds an ADO filter on exercise and entry number, so DataTable.Select can
                    ' find this entry's lines in memory.
                    Dim filApuntes As New Filter
                    filApuntes.Add(New StringFilterItem("IDEjercicio", oDatoEstado.IDEjercicio))
                    filApuntes.Add(New NumberFilterItem("NAsiento", oDatoEstado.NAsiento))
                    Dim sFiltro As String = filApuntes.Compose(New AdoFilterComposer)
                    drApuntes = data.Asientos.Apuntes.Select(sFiltro)
                    ' Only the first matching line is used. Its date and IDConcepto stand for the
                    ' whole entry, so IDConcepto decides which element or group is updated.
                    If drApuntes.Length > 0 Then
                        ProcessServer.ExecuteTask(Of DataActualizarAmortizacion)(AddressOf ActualizarAmortizacion, New DataActualizarAmortizacion(drApuntes(0)("IDEjercicio"), drApuntes(0)("NAsiento"), drApuntes(0)("FechaApunte"), drApuntes(0)("IDConcepto")), services)
                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, New ProcesoAddApuntes.DataEliminarAsientosGenerados(drApuntes(0)("IDEjercicio"), oDatoEstado.NAsiento, oInfoApuntes.Asientos), services)
                        ' The commit is called once per entry, right after its elements are
                        ' updated and the generated-entries task runs.
                        ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Updates the depreciable elements behind one posted entry. It adds (or, for a partial
    ''' disposal, subtracts) the pending depreciation to each element's accumulated totals, then
    ''' saves the elements, a register row per element and any revaluation rows in one update
    ''' package.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarAmortizacion(ByVal data As DataActualizarAmortizacion, ByVal services As ServiceProvider)
        Dim iteElemento As ProcessInfoContaAmortizacion = services.GetService(Of ProcessInfoContaAmortizacion)
        Dim iPrcContabilidad As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
        Dim oEngine As New DataEngine
        Dim dtElementos As DataTable
        Dim fil As New Filter
        ' The Or union keeps only view rows that have something to post: either a nonzero pending
        ' depreciation or a nonzero adjustment in currency A.
        Dim filFecha As New Filter(FilterUnionOperator.Or)

        filFecha.Add(New NumberFilterItem("AmortizacionPendienteA", FilterOperator.NotEqual, 0))
        filFecha.Add(New NumberFilterItem("AjusteAmortizacionA", FilterOperator.NotEqual, 0))

        Dim nTipoFiltro As Integer
        ' The concept is read as a depreciation group only when group depreciation is configured
        ' and this is not a partial disposal. Otherwise it is a single element ID.
        If Not iteElemento.BajaParcial AndAlso iPrcContabilidad.AmortizacionPorGrupo Then
            nTipoFiltro = 1
        Else
            nTipoFiltro = 0
        End If
        If nTipoFiltro = 1 Then
            fil.Add(New StringFilterItem("IDGrupoAmortizacion", data.IDConcepto))
        Else
            fil.Add(New StringFilterItem("IDElemento", data.IDConcepto))
        End If
        ' An empty Guid means no process restriction, so rows from any process match.
        If Not iteElemento.IDProcess.Equals(Guid.Empty) Then
            fil.Add(New GuidFilterItem("IDProcess", iteElemento.IDProcess))
        End If
        fil.Add(filFecha)

        dtElementos = oEngine.Filter("vNegContActualizarElemento", fil, Nothing, Nothing, False, False)

        If Not IsNothing(dtElementos) AndAlso dtElementos.Rows.Count > 0 Then

            ' Collects the element IDs from the view. The array grows by one slot per row, so 3
            ' view rows give a 3-item list for the IN filter.
            Dim arrElementos() As Object = {}

            For Each dr As DataRow In dtElementos.Rows
                ReDim Preserve arrElementos(arrElementos.Length)
                arrElementos(arrElementos.Length - 1) = dr("IDElemento")
            Next

            Dim oBusinessHelper As ElementoAmortizable
            Dim oDtElementos As DataTable

            oBusinessHelper = New ElementoAmortizable
            ' Loads the element master rows that will be modified in place and saved back.
            oDtElementos = oBusinessHelper.Filter(New InListFilterItem("IDElemento", arrElementos, FilterType.String), "IdElemento", Nothing)


            If Not IsNothing(oDtElementos) AndAlso oDtElementos.Rows.Count > 0 Then

                ' AddNew gives empty tables with the register and revaluation schemas. They are
                ' filled below and saved together with the elements.
                Dim aRegbe As New AmortizacionRegistro
                Dim dtAmortizacion As DataTable = aRegbe.AddNew
                Dim revBE As New ElementoRevalorizacion
                Dim dtRevalorizacion As DataTable = revBE.AddNew
                Dim monedasCache As MonedaCache = services.GetService(Of MonedaCache)()
                ' Currency B values in a partial disposal are derived from A through this
                ' currency's CambioA and its decimal count.
                Dim miMoneda As MonedaInfo = monedasCache.MonedaB

                Dim toWorkData As Data.DataRow

                For Each wData As DataRow In oDtElementos.Rows
                    Dim fieldDataView As New DataView(dtElementos)
                    ' Only the first view row for the element is used for its pending, adjustment
                    ' and plusvalía amounts.
                    fieldDataView.RowFilter = "IDElemento='" & wData("IDElemento") & "'"

                    If fieldDataView.Count > 0 Then

                        ' Partial disposal: the revalued total drops by the disposed amount,
                        ' accumulated depreciation drops by |pending| + adjustment, and net =
                        ' total − (depreciated − residual). Example: total 1000, VCRBaja 200 →
                        ' 800; depreciated 300, pending −50, adjustment 0 → 250; residual 0 → net
                        ' 550.
                        If iteElemento.BajaParcial Then
                            wData("ValorTotalRevalElementoA") = Nz(wData("ValorTotalRevalElementoA"), 0) - iteElemento.VCRBaja
                            wData("ValorAmortizadoElementoA") = Nz(wData("ValorAmortizadoElementoA"), 0) - (Math.Abs(Nz(fieldDataView(0).Row("AmortizacionPendienteA"), 0)) + Nz(fieldDataView(0).Row("AjusteAmortizacionA"), 0))
                            wData("ValorNetoContableElementoA") = Nz(wData("ValorTotalRevalElementoA"), 0) - (Nz(wData("ValorAmortizadoElementoA"), 0) - Nz(wData("ValorResidualA"), 0))
                        Else
                            wData("ValorAmortizadoElementoA") = Nz(wData("ValorAmortizadoElementoA"), 0) + Nz(fieldDataView(0).Row("AmortizacionPendienteA"), 0) + Nz(fieldDataView(0).Row("AjusteAmortizacionA"), 0)
                            wData("ValorNetoContableElementoA") = Nz(wData("ValorNetoContableElementoA"), 0) - (Nz(fieldDataView(0).Row("AmortizacionPendienteA"), 0) + Nz(fieldDataView(0).Row("AjusteAmortizacionA"), 0))
                        End If
                        wData("ValorAmortizadoPlusvaliaA") = Nz(wData("ValorAmortizadoPlusvaliaA"), 0) + Nz(fieldDataView(0).Row("PlusvaliaA"), 0)
                        wData("ValorNetoContablePlusvaliaA") = Nz(wData("ValorNetoContablePlusvaliaA"), 0) - Nz(fieldDataView(0).Row("PlusvaliaA"), 0)
                        wData("ValorUltimoContabilizadoA") = Nz(fieldDataView(0).Row("AmortizacionPendienteA"), 0) + Nz(fieldDataView(0).Row("AjusteAmortizacionA"), 0)

                        If iteElemento.BajaParcial Then
                            ' A zero or null exchange rate is treated as 1 to avoid dividing by
                            ' zero. Example: 800 at CambioA 2 gives 400, rounded to
                            ' NDecimalesImporte. Depreciated B, however, uses the view's own B
                            ' amounts rather than a conversion.
                            wData("ValorTotalRevalElementoB") = xRound(Nz(wData("ValorTotalRevalElementoA"), 0) / IIf(Nz(miMoneda.CambioA, 0) = 0, 1, miMoneda.CambioA) _
                                                                      , miMoneda.NDecimalesImporte)
                            wData("ValorAmortizadoElementoB") = Nz(wData("ValorAmortizadoElementoB"), 0) - (Math.Abs(Nz(fieldDataView(0).Row("AmortizacionPendienteB"), 0)) + Nz(fieldDataView(0).Row("AjusteAmortizacionB"), 0))
                            wData("ValorNetoContableElementoB") = xRound(Nz(wData("ValorNetoContableElementoA"), 0) / IIf(Nz(miMoneda.CambioA, 0) = 0, 1, miMoneda.CambioA) _
                                                            , miMoneda.NDecimalesImporte)
                        Else
                            wData("ValorAmortizadoElementoB") = Nz(wData("ValorAmortizadoElementoB"), 0) + Nz(fieldDataView(0).Row("AmortizacionPendienteB"), 0) + Nz(fieldDataView(0).Row("AjusteAmortizacionB"), 0)
                            wData("ValorNetoContableElementoB") = Nz(wData("ValorNetoContableElementoB"), 0) - (Nz(fieldDataView(0).Row("AmortizacionPendienteB"), 0) + Nz(fieldDataView(0).Row("AjusteAmortizacionB"), 0))
                        End If
                        wData("ValorAmortizadoPlusvaliaB") = Nz(wData("ValorAmortizadoPlusvaliaB"), 0) + Nz(fieldDataView(0).Row("PlusvaliaB"), 0)
                        wData("ValorNetoContablePlusvaliaB") = Nz(wData("ValorNetoContablePlusvaliaB"), 0) - Nz(fieldDataView(0).Row("PlusvaliaB"), 0)
                        wData("ValorUltimoContabilizadoB") = Nz(fieldDataView(0).Row("AmortizacionPendienteB"), 0) + Nz(fieldDataView(0).Row("AjusteAmortizacionB"), 0)

                        ' Stamps the element with the entry's date, exercise and number, so the
                        ' element points at the posting that last moved it.
                        wData("MesUltimoContabilizado") = Month(data.FechaApunte)
                        wData("AñoUltimoContabilizado") = Year(data.FechaApunte)
                        wData("FechaUltimaContabilizacion") = data.FechaApunte
                        wData("AmortizacionAutomatica") = True
                        wData("IDEjercicio") = data.IDEjercicio
                        wData("NAsiento") = data.NAsiento

                        ' One register row per updated element records the amount depreciated in
                        ' this posting, with a fresh auto-numeric key.
                        toWorkData = dtAmortizacion.NewRow
                        toWorkData("IDAmortizacionRegistro") = AdminData.GetAutoNumeric()
                        toWorkData("IdElemento") = fieldDataView(0).Row("IdElemento")
                        toWorkData("IDGrupoAmortizacion") = wData("IDGrupoAmortizacion")
                        toWorkData("FechaContabilizacion") = data.FechaApunte
                        toWorkData("MesContabilizacion") = Month(data.FechaApunte)
                        toWorkData("AñoContabilizacion") = Year(data.FechaApunte)
                        toWorkData("ValorAmortizadoA") = Nz(fieldDataView(0).Row("AmortizacionPendienteA"), 0) + Nz(fieldDataView(0).Row("AjusteAmortizacionA"), 0)
                        toWorkData("ValorAmortizadoB") = Nz(fieldDataView(0).Row("AmortizacionPendienteB"), 0) + Nz(fieldDataView(0).Row("AjusteAmortizacionB"), 0)
                        ' The plusvalía amounts are copied as they come from the view, without the
                        ' Nz defaulting used elsewhere.
                        toWorkData("ValorAmortizadoPlusvaliaA") = fieldDataView(0).Row("PlusvaliaA")
                        toWorkData("ValorAmortizadoPlusvaliaB") = fieldDataView(0).Row("PlusvaliaB")
                        toWorkData("IDEjercicio") = data.IDEjercicio
                        toWorkData("NAsiento") = data.NAsiento
                        dtAmortizacion.Rows.Add(toWorkData)

                        ' Only a partial disposal writes a revaluation row. It captures the
                        ' element's values after the reduction above, along with its useful life,
                        ' allowance, depreciation type and percentage.
                        If iteElemento.BajaParcial Then
                            Dim toWork As DataRow = dtRevalorizacion.NewRow()

                            toWork("IdLineaRevalorizacion") = AdminData.GetAutoNumeric()
                            toWork("IdElemento") = wData("IdElemento")
                            toWork("ValorCompraFechaA") = wData("ValorTotalRevalElementoA")
                            toWork("ValorNetoFechaA") = wData("ValorNetoContableElementoA")
                            toWork("ValorAmortizadoFechaA") = wData("ValorAmortizadoElementoA")
                            toWork("ValorResidualFechaA") = wData("ValorResidualA")
                            toWork("ValorCompraFechaB") = wData("ValorTotalRevalElementoB")
                            toWork("ValorNetoFechaB") = wData("ValorNetoContableElementoB")
                            toWork("ValorAmortizadoFechaB") = wData("ValorAmortizadoElementoB")
                            toWork("ValorResidualFechaB") = wData("ValorResidualB")
                            toWork("ValorPlusvaliaFechaA") = wData("ValorTotalPlusvaliaA")
                            toWork("ValorAmortizadoPlusvaliaFechaA") = wData("ValorAmortizadoPlusvaliaA")
                            toWork("ValorNetoContablePlusvaliaFechaA") = wData("ValorNetoContablePlusvaliaA")
                            toWork("ValorPlusvaliaFechaB") = wData("ValorTotalPlusvaliaB")
                            toWork("ValorAmortizadoPlusvaliaFechaB") = wData("ValorAmortizadoPlusvaliaB")
                            toWork("ValorNetoContablePlusvaliaFechaB") = wData("ValorNetoContablePlusvaliaB")
                            toWork("MesRevalorizacion") = Month(data.FechaApunte)
                            toWork("AñoRevalorizacion") = Year(data.FechaApunte)
                            toWork("FechaRevalorizacion") = data.FechaApunte
                            toWork("VidaUtilFecha") = wData("VidaContableElemento")
                            toWork("DotacionFechaA") = wData("DotacionContableElementoA")
                            toWork("DotacionFechaB") = wData("DotacionContableElementoB")
                            toWork("IDTipoAmortizacionFecha") = wData("IDCodigoAmortizacionContable")
                            toWork("PorcentajeFecha") = wData("PorcentajeAnualContable")
                            toWork("NFactura") = wData("NFactura")
                            ' The disposal link is set to the row's own new revaluation line ID.
                            toWork("IDLineaRevalBaja") = toWork("IDLineaRevalorizacion")

                            toWorkData("IDEjercicio") = data.IDEjercicio
                            toWorkData("NAsiento") = data.NAsiento

                            dtRevalorizacion.Rows.Add(toWork)
                        End If
                    End If
                Next
                ' All three tables go into one UpdatePackage, so elements, register rows and
                ' revaluation rows are saved in a single call.
                Dim updPackage As New UpdatePackage
                updPackage.Add(oDtElementos)
                updPackage.Add(dtAmortizacion)
                updPackage.Add(dtRevalorizacion)
                BusinessHelper.UpdatePackage(updPackage)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Carries the entry data that ActualizarAmortizacion needs. IDConcepto is used either as an
    ''' element ID or as a depreciation group ID, depending on the run's settings.
    ''' </summary>
    <Serializable()> Public Class DataActualizarAmortizacion
        Public IDEjercicio As String
        Public NAsiento As Integer
        Public FechaApunte As Date
        Public IDConcepto As String

        Public Sub New(ByVal IDEjercicio As String, ByVal NAsiento As Integer, ByVal FechaApunte As Date, ByVal IDConcepto As String)
            Me.IDEjercicio = IDEjercicio
            Me.NAsiento = NAsiento
            Me.IDConcepto = IDConcepto
            Me.FechaApunte = FechaApunte
        End Sub
    End Class

End Class
