Partial Public Class FacturaVentaCabecera

#Region " Addnew / Update "

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresPredeterminados)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarNumeroFactura)
    End Sub

    ''' <summary>
    ''' A new sales invoice (the screen's new record): its id (so that the lines added with it take
    ''' it), today's date, not posted, in the company's currency (A) at its rates, and its default
    ''' counter; the number is taken from the counter on saving.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDFactura")) = 0 Then data("IDFactura") = AdminData.GetAutoNumeric
        If Length(data("FechaFactura")) = 0 Then data("FechaFactura") = Date.Today
        If Length(data("Estado")) = 0 Then data("Estado") = CInt(enumContabilizado.NoContabilizado)
        If Length(data("IDMoneda")) = 0 Then
            Dim monedaA As MonedaInfo = services.GetService(Of MonedaCache)().MonedaA
            data("IDMoneda") = monedaA.ID
            data("CambioA") = monedaA.CambioA
            data("CambioB") = monedaA.CambioB
        End If
        Dim datos As New Contador.DatosDefaultCounterValue(data, GetType(FacturaVentaCabecera).Name, "NFactura")
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, datos, services)
        data("NFactura") = DBNull.Value
    End Sub

    ''' <summary>
    ''' An invoice saved for the first time without a number (the screen's new invoice; the invoicing
    ''' processes number theirs themselves): its number from its counter (IDContador), else its id;
    ''' and its accounting year, when it has none, the default year of its date.
    ''' </summary>
    <Task()> Public Shared Sub AsignarNumeroFactura(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Deleted Then Exit Sub
        If data.RowState = DataRowState.Added Then
            If Length(data("IDFactura")) = 0 Then data("IDFactura") = AdminData.GetAutoNumeric
            If Length(data("NFactura")) = 0 Then
                If Length(data("IDContador")) > 0 Then
                    data("NFactura") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, CStr(data("IDContador")), services)
                Else
                    data("NFactura") = CStr(data("IDFactura"))
                End If
            End If
        End If
        If Length(data("IDEjercicio")) = 0 AndAlso Length(data("FechaFactura")) > 0 Then
            Dim f As New Filter
            f.Add(New DateFilterItem("FechaDesde", FilterOperator.LessThanOrEqual, CDate(data("FechaFactura")).Date))
            f.Add(New DateFilterItem("FechaHasta", FilterOperator.GreaterThanOrEqual, CDate(data("FechaFactura")).Date))
            Dim dt As DataTable = New DataEngine().Filter("tbMaestroEjercicio", f, "IDEjercicio", "IDEjercicio")
            If dt.Rows.Count > 0 Then data("IDEjercicio") = dt.Rows(0)("IDEjercicio")
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Whether the invoice has been reported to the tax agency's SII and accepted there: its SII
    ''' situation is Valido (enumSIISituacion: Erroneo 0, Valido 1). A changed key field then needs
    ''' the user's confirmation.
    ''' </summary>
    <Task()> Public Shared Function FVEnviadaSII(ByVal IDFactura As Integer, ByVal services As ServiceProvider) As Boolean
        Dim dt As DataTable = New FacturaVentaCabecera().SelOnPrimaryKey(IDFactura)
        If dt.Rows.Count = 0 OrElse Not dt.Columns.Contains("Situacion") Then Return False
        Return Nz(dt.Rows(0)("Situacion"), -1) = 1
    End Function

    ''' <summary>
    ''' Reprices the lines of a sales invoice (IDFactura) at its customer's best tariff: each line
    ''' with an article takes the customer's tariff (ProcesoComercial.TarifaComercial) for the quantity
    ''' of its article in the whole invoice, on the invoice's date, so that the quantity scales apply
    ''' to the article's total; its amount follows (FacturaVentaLinea.CalcularImporte). A posted
    ''' invoice is not changed.
    ''' </summary>
    <Task()> Public Shared Sub PrecioOptimo(ByVal data As Integer, ByVal services As ServiceProvider)
        Dim dtCab As DataTable = New FacturaVentaCabecera().SelOnPrimaryKey(data)
        If dtCab.Rows.Count = 0 Then ApplicationService.GenerateError("La factura | no existe.", Quoted(data))
        Dim cab As DataRow = dtCab.Rows(0)
        If Nz(cab("Estado"), 0) <> enumContabilizado.NoContabilizado Then ApplicationService.GenerateError("La factura | está contabilizada.", Quoted(cab("NFactura")))
        Dim dtLin As DataTable = New FacturaVentaLinea().Filter(New NumberFilterItem("IDFactura", data))
        Dim totales As New Dictionary(Of String, Double)(StringComparer.OrdinalIgnoreCase)
        For Each lin As DataRow In dtLin.Rows
            Dim IDArticulo As String = lin("IDArticulo") & String.Empty
            If Length(IDArticulo) = 0 Then Continue For
            If Not totales.ContainsKey(IDArticulo) Then totales(IDArticulo) = 0
            totales(IDArticulo) += Nz(lin("Cantidad"), 0)
        Next
        Dim fecha As Date = Date.Today
        If Length(cab("FechaFactura")) > 0 Then fecha = CDate(cab("FechaFactura"))
        For Each lin As DataRow In dtLin.Rows
            Dim IDArticulo As String = lin("IDArticulo") & String.Empty
            If Length(IDArticulo) = 0 Then Continue For
            Dim t As DataTarifaComercial = ProcessServer.ExecuteTask(Of DataCalculoTarifaComercial, DataTarifaComercial)(AddressOf ProcesoComercial.TarifaComercial, _
                        New DataCalculoTarifaComercial(IDArticulo, cab("IDCliente") & String.Empty, totales(IDArticulo), fecha), services)
            lin("Precio") = t.Precio
            If lin.Table.Columns.Contains("UdValoracion") Then lin("UdValoracion") = t.UDValoracion
            lin("Dto1") = t.Dto1
            lin("Dto2") = t.Dto2
            lin("Dto3") = t.Dto3
            FacturaVentaLinea.CalcularImporte(lin, cab)
        Next
        BusinessHelper.UpdateTable(GetType(FacturaVentaLinea).Name, dtLin)
    End Sub

#Region " Estadísticas (142) "

    ''' <summary>An invoiced-sales statistic by months (142 EstadisticaFVAnos): its select, field totalled, filters, the year and the year compared (0: none), grouping and order.</summary>
    <Serializable()> Public Class DataEstadisticaCantidadesMeses
        Public CampoSelect As String
        Public CampoATotalizar As String
        Public IDTipo As String
        Public IDFamilia As String
        Public IDSubfamilia As String
        Public IDArticulo As String
        Public IDCliente As String
        Public IDGrupoCliente As String
        Public IDMercado As String
        Public Provincia As String
        Public IDZona As String
        Public IDCentroGestion As String
        Public IDPais As String
        Public CEE As Integer
        Public Extranjero As Integer
        Public Año1 As Integer
        Public Año2 As Integer
        Public EmpresaGrupo As Integer
        Public GroupBy As String
        Public OrderBy As String

        Public Sub New(ByVal CampoSelect As String, ByVal CampoATotalizar As String, ByVal IDTipo As String, ByVal IDFamilia As String, ByVal IDSubfamilia As String, _
                       ByVal IDArticulo As String, ByVal IDCliente As String, ByVal IDGrupoCliente As String, ByVal IDMercado As String, ByVal Provincia As String, _
                       ByVal IDZona As String, ByVal IDCentroGestion As String, ByVal IDPais As String, ByVal CEE As Integer, ByVal Extranjero As enumBoolean, _
                       ByVal Año1 As Integer, ByVal Año2 As Integer, ByVal EmpresaGrupo As Integer, ByVal GroupBy As String, ByVal OrderBy As String)
            Me.CampoSelect = CampoSelect
            Me.CampoATotalizar = CampoATotalizar
            Me.IDTipo = IDTipo
            Me.IDFamilia = IDFamilia
            Me.IDSubfamilia = IDSubfamilia
            Me.IDArticulo = IDArticulo
            Me.IDCliente = IDCliente
            Me.IDGrupoCliente = IDGrupoCliente
            Me.IDMercado = IDMercado
            Me.Provincia = Provincia
            Me.IDZona = IDZona
            Me.IDCentroGestion = IDCentroGestion
            Me.IDPais = IDPais
            Me.CEE = CEE
            Me.Extranjero = Extranjero
            Me.Año1 = Año1
            Me.Año2 = Año2
            Me.EmpresaGrupo = EmpresaGrupo
            Me.GroupBy = GroupBy
            Me.OrderBy = OrderBy
        End Sub
    End Class

    ''' <summary>What was invoiced in a year (and in the year compared, in the columns ending in 2), by month, on the sales invoices' lines (dated by FechaFactura); the invoice's management centre narrows it.</summary>
    <Task()> Public Shared Function ObtenerEstadisticaCantidadesMeses(ByVal data As DataEstadisticaCantidadesMeses, ByVal services As ServiceProvider) As DataTable
        Dim f As Filter = EstadisticaVenta.Filtros(data.IDTipo, data.IDFamilia, data.IDSubfamilia, data.IDArticulo, data.IDCliente, data.IDGrupoCliente, data.IDMercado, data.Provincia, data.IDZona, data.IDPais, data.CEE, data.Extranjero, data.EmpresaGrupo)
        If Length(data.IDCentroGestion) > 0 Then f.Add(New StringFilterItem("tbFacturaVentaCabecera.IDCentroGestion", data.IDCentroGestion))
        Dim años() As Integer = If(data.Año2 > 0, New Integer() {data.Año1, data.Año2}, New Integer() {data.Año1})
        Return EstadisticaVenta.PorMeses("tbFacturaVentaLinea", "tbFacturaVentaCabecera", "IDFactura", "FechaFactura", data.CampoSelect, data.CampoATotalizar, f, años, data.GroupBy, data.OrderBy)
    End Function

    ''' <summary>Turns the 347 declaration mark (Enviar347) of the invoices given (IDFactura) to the opposite of what each has (142 ActFacVen).</summary>
    <Task()> Public Shared Sub ActualizarMarcasEnviar347(ByVal data As DataTable, ByVal services As ServiceProvider)
        CambiarMarca(data, "Enviar347")
    End Sub

    ''' <summary>Turns the 349 declaration mark (Enviar349) of the invoices given to the opposite of what each has.</summary>
    <Task()> Public Shared Sub ActualizarMarcasEnviar349(ByVal data As DataTable, ByVal services As ServiceProvider)
        CambiarMarca(data, "Enviar349")
    End Sub

    ''' <summary>Turns the 349 services mark (the invoice's SectorServicios) of the invoices given to the opposite of what each has.</summary>
    <Task()> Public Shared Sub ActualizarMarcasServicios349(ByVal data As DataTable, ByVal services As ServiceProvider)
        CambiarMarca(data, "SectorServicios")
    End Sub

    ''' <summary>Turns the triangular operation mark (the invoice's OperacionTriangular) of the invoices given to the opposite of what each has.</summary>
    <Task()> Public Shared Sub ActualizarMarcasOpeTriangular(ByVal data As DataTable, ByVal services As ServiceProvider)
        CambiarMarca(data, "OperacionTriangular")
    End Sub

    Private Shared Sub CambiarMarca(ByVal data As DataTable, ByVal campo As String)
        If data Is Nothing OrElse data.Rows.Count = 0 Then Exit Sub
        Dim ids As New List(Of Object)
        For Each dr As DataRow In data.Rows
            ids.Add(dr("IDFactura"))
        Next
        Dim dt As DataTable = New FacturaVentaCabecera().Filter(New InListFilterItem("IDFactura", ids.ToArray(), FilterType.Numeric))
        For Each dr As DataRow In dt.Rows
            dr(campo) = Not CBool(Nz(dr(campo), False))
        Next
        BusinessHelper.UpdateTable(GetType(FacturaVentaCabecera).Name, dt)
    End Sub

    ''' <summary>
    ''' The invoiced lines measured in a unit (142 EFVUnidad): each sales invoice line whose
    ''' article converts to the unit asked (IDUDMedidaB, tbArticuloUnidadAB) with its quantity in
    ''' that unit (CantidadU) and its amount, under the screen's filter (vCtlCIFVUnidad).
    ''' </summary>
    <Task()> Public Shared Function CargarMedidasAB(ByVal data As Filter, ByVal services As ServiceProvider) As DataTable
        Return New DataEngine().Filter("vCtlCIFVUnidad", data, Nothing, "FechaFactura, NFactura")
    End Function

#End Region

End Class
