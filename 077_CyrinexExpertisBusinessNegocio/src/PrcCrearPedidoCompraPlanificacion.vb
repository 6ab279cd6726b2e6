Option Compare Text

''' <summary>The purchase planning's proposals to order (048 CIGenerarCompra's rows), the orders' counter and whether the rows of a supplier share one order.</summary>
<Serializable()> Public Class DataPrcCrearPedidoCompraPlanificacion
    Public Datos As DataTable
    Public IDContador As String
    Public AgruparProveedor As Boolean
    Public Sub New(ByVal Datos As DataTable, ByVal IDContador As String, ByVal AgruparProveedor As Boolean)
        Me.Datos = Datos
        Me.IDContador = IDContador
        Me.AgruparProveedor = AgruparProveedor
    End Sub
End Class

''' <summary>
''' Purchase orders from the purchase planning's proposals: one order per supplier (or per row when
''' they are not grouped), dated today, numbered by the counter given, in the currency and payment
''' conditions the row carries, else the supplier's; a line per row with its article, the quantity
''' to buy (Cantidad) in its purchase unit and, by its factor, in the internal unit, its price, the
''' discounts and valuation unit of the supplier's tariff for that quantity, its VAT type
''' (ProcesoCompra.ObtenerIvaCompra), delivery date, warehouse (the row's, else the article's
''' default one) and project. Each order is saved in its own transaction; one that fails is rolled
''' back and its error logged, the others go on. The log lists the orders (IDElement IDPedido,
''' NElement NPedido).
''' </summary>
Public Class PrcCrearPedidoCompraPlanificacion
    Inherits Process(Of DataPrcCrearPedidoCompraPlanificacion, LogProcess)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcCrearPedidoCompraPlanificacion, LogProcess)(AddressOf CrearPedidos)
    End Sub

    <Task()> Public Shared Function CrearPedidos(ByVal data As DataPrcCrearPedidoCompraPlanificacion, ByVal services As ServiceProvider) As LogProcess
        Dim log As New LogProcess
        If data.Datos Is Nothing OrElse data.Datos.Rows.Count = 0 Then Return log
        Dim grupos As New List(Of List(Of DataRow))
        Dim porProveedor As New Dictionary(Of String, List(Of DataRow))
        For Each dr As DataRow In data.Datos.Select(Nothing, "IDProveedor")
            Dim IDProveedor As String = dr("IDProveedor") & String.Empty
            Dim g As List(Of DataRow) = Nothing
            If Not data.AgruparProveedor OrElse Not porProveedor.TryGetValue(IDProveedor, g) Then
                g = New List(Of DataRow)
                grupos.Add(g)
                porProveedor(IDProveedor) = g
            End If
            g.Add(dr)
        Next
        For Each g As List(Of DataRow) In grupos
            Dim IDProveedor As String = g(0)("IDProveedor") & String.Empty
            Try
                If Length(IDProveedor) = 0 Then ApplicationService.GenerateError("Hay pedidos para los que no se ha seleccionado un proveedor.")
                AdminData.BeginTx()
                Dim dtCab As DataTable = CrearPedido(IDProveedor, g, data.IDContador, services)
                AdminData.CommitTx(True)
                log.AddCreatedElement(dtCab.Rows(0)("IDPedido"), dtCab.Rows(0)("NPedido") & String.Empty)
            Catch ex As Exception
                AdminData.RollBackTx(True)
                log.AddError(" Proveedor: " & IDProveedor & " Artículo: " & String.Join(", ", g.Select(Function(r) r("IDArticulo") & String.Empty).ToArray()), ex.Message)
            End Try
        Next
        Return log
    End Function

    ''' <summary>The order of one supplier with its lines (inside the caller's transaction). Returns the saved header.</summary>
    Private Shared Function CrearPedido(ByVal IDProveedor As String, ByVal filas As List(Of DataRow), ByVal IDContador As String, ByVal services As ServiceProvider) As DataTable
        Dim dtProv As DataTable = New Proveedor().SelOnPrimaryKey(IDProveedor)
        If dtProv.Rows.Count = 0 Then ApplicationService.GenerateError("El proveedor | no existe.", Quoted(IDProveedor))
        Dim prov As DataRow = dtProv.Rows(0)
        Dim primera As DataRow = filas(0)

        Dim dtCab As DataTable = New PedidoCompraCabecera().AddNew()
        Dim cab As DataRow = dtCab.NewRow()
        cab("IDPedido") = AdminData.GetAutoNumeric
        If Length(IDContador) = 0 Then
            Dim predeterminado As Contador.DefaultCounter = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, GetType(PedidoCompraCabecera).Name, services)
            If Not predeterminado Is Nothing Then IDContador = predeterminado.CounterID
        End If
        If Length(IDContador) > 0 Then
            cab("IDContador") = IDContador
            cab("NPedido") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, IDContador, services)
        Else
            cab("NPedido") = CStr(cab("IDPedido"))
        End If
        cab("FechaPedido") = Date.Today
        cab("IDProveedor") = IDProveedor
        For Each campo As String In New String() {"IDFormaPago", "IDCondicionPago", "IDFormaEnvio", "IDCondicionEnvio"}
            If primera.Table.Columns.Contains(campo) AndAlso Length(primera(campo)) > 0 Then
                cab(campo) = primera(campo)
            ElseIf dtProv.Columns.Contains(campo) AndAlso Length(prov(campo)) > 0 Then
                cab(campo) = prov(campo)
            End If
        Next
        If primera.Table.Columns.Contains("IDCentroGestion") AndAlso Length(primera("IDCentroGestion")) > 0 Then cab("IDCentroGestion") = primera("IDCentroGestion")
        Dim IDMoneda As String = String.Empty
        If primera.Table.Columns.Contains("IDMoneda") Then IDMoneda = primera("IDMoneda") & String.Empty
        If Length(IDMoneda) = 0 AndAlso dtProv.Columns.Contains("IDMoneda") Then IDMoneda = prov("IDMoneda") & String.Empty
        Dim monedas As MonedaCache = services.GetService(Of MonedaCache)()
        Dim moneda As MonedaInfo = If(Length(IDMoneda) > 0, monedas.GetMoneda(IDMoneda, Date.Today), monedas.MonedaA)
        cab("IDMoneda") = moneda.ID
        cab("CambioA") = moneda.CambioA
        cab("CambioB") = moneda.CambioB
        cab("Estado") = enumpclEstado.pclpedido
        dtCab.Rows.Add(cab)

        Dim dtLin As DataTable = New PedidoCompraLinea().AddNew()
        For Each dr As DataRow In filas
            Dim IDArticulo As String = dr("IDArticulo") & String.Empty
            Dim cantidad As Double = Nz(dr("Cantidad"), 0)
            Dim lin As DataRow = dtLin.NewRow()
            lin("IDLineaPedido") = AdminData.GetAutoNumeric
            lin("IDPedido") = cab("IDPedido")
            lin("IDArticulo") = IDArticulo
            lin("DescArticulo") = dr("DescArticulo")
            If dr.Table.Columns.Contains("RefProveedor") Then lin("RefProveedor") = dr("RefProveedor")
            Dim IDAlmacen As String = String.Empty
            If dr.Table.Columns.Contains("IDAlmacen") Then IDAlmacen = dr("IDAlmacen") & String.Empty
            If Length(IDAlmacen) = 0 Then
                Dim f As New Filter
                f.Add(New StringFilterItem("IDArticulo", IDArticulo))
                Dim dtAlm As DataTable = New ArticuloAlmacen().Filter(f, "Predeterminado DESC")
                If dtAlm.Rows.Count > 0 Then IDAlmacen = dtAlm.Rows(0)("IDAlmacen") & String.Empty
            End If
            If Length(IDAlmacen) > 0 Then lin("IDAlmacen") = IDAlmacen
            lin("IDUdMedida") = dr("IDUdCompra")
            lin("IDUdInterna") = dr("IDUdInterna")
            lin("Factor") = Nz(dr("Factor"), 1)
            lin("QPedida") = cantidad
            lin("QInterna") = Nz(dr("QInterna"), 0)
            lin("QServida") = 0
            Dim d As New DataCalculoTarifaCompra(IDArticulo, IDProveedor, cantidad)
            Dim t As DataTarifaCompra = ProcessServer.ExecuteTask(Of DataCalculoTarifaCompra, DataTarifaCompra)(AddressOf ProcesoCompra.TarifaCompra, d, services)
            lin("Precio") = If(dr.Table.Columns.Contains("Precio") AndAlso Length(dr("Precio")) > 0, Nz(dr("Precio"), 0), t.Precio)
            lin("Dto1") = t.Dto1
            lin("Dto2") = t.Dto2
            lin("Dto3") = t.Dto3
            lin("UdValoracion") = If(t.UDValoracion > 0, t.UDValoracion, 1)
            lin("IDTipoIva") = ProcessServer.ExecuteTask(Of ProcesoCompra.DataObtenerIvaCompra, String)(AddressOf ProcesoCompra.ObtenerIvaCompra, New ProcesoCompra.DataObtenerIvaCompra(IDArticulo, IDProveedor), services)
            If dr.Table.Columns.Contains("FechaEntrega") Then lin("FechaEntrega") = dr("FechaEntrega")
            Dim importe As Double = ProcesoPedidoCompra.ImporteLinea(cantidad, lin("Precio"), lin("UdValoracion"), lin("Dto1"), lin("Dto2"), lin("Dto3"))
            lin("Importe") = importe
            lin("ImporteA") = importe * Nz(cab("CambioA"), 1)
            lin("ImporteB") = importe * Nz(cab("CambioB"), 1)
            lin("Estado") = enumpclEstado.pclpedido
            dtLin.Rows.Add(lin)
        Next
        BusinessHelper.UpdateTable(GetType(PedidoCompraCabecera).Name, dtCab)
        BusinessHelper.UpdateTable(GetType(PedidoCompraLinea).Name, dtLin)
        ProcessServer.ExecuteTask(Of Integer)(AddressOf PedidoCompraCabecera.CalcularTotales, CInt(cab("IDPedido")), services)
        Return dtCab
    End Function

End Class
