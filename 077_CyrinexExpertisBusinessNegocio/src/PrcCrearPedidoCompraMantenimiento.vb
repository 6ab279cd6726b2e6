Option Compare Text

''' <summary>A planned material line of a work order (IDMntoOTPrev) and the quantity of it to order.</summary>
<Serializable()> Public Class DataOrigenPC
    Public IDOrigen As Integer
    Public Cantidad As Double
    Public Sub New(ByVal IDOrigen As Integer, ByVal Cantidad As Double)
        Me.IDOrigen = IDOrigen
        Me.Cantidad = Cantidad
    End Sub
End Class

''' <summary>The work orders' planned lines to order, the counter of the new orders (empty: the entity's default) and the operator who orders (empty: none).</summary>
<Serializable()> Public Class DataPrcCrearPedidoCompraMantenimiento
    Public Preventivos() As DataOrigenPC
    Public IDContador As String
    Public IDOperario As String
    Public Sub New(ByVal Preventivos() As DataOrigenPC, ByVal IDContador As String, ByVal IDOperario As String)
        Me.Preventivos = Preventivos
        Me.IDContador = IDContador
        Me.IDOperario = IDOperario
    End Sub
End Class

''' <summary>
''' Purchase orders from the planned material lines of maintenance work orders (041
''' CIGeneraPedidoCompra, view vFrmMntoOTGeneraCompra): one order per supplier of the lines, dated
''' today, numbered by the counter given (else the order's default one), in the supplier's currency
''' and payment conditions, for the operator given; a line per planned line with its article and
''' description, the quantity given in the line's unit, the planned price (PrecioPrevMatA) or, when
''' it has none, the supplier's tariff for that quantity, the planned line's discounts when it has a
''' planned price (else the tariff's), the VAT of the purchase (ProcesoCompra.ObtenerIvaCompra), the
''' line's delivery date and the article's default warehouse; the order line keeps the planned line
''' and its work order (IDMntoOTPrev, IDOT), so what is still to order falls. Each order is saved in
''' its own transaction; one that fails is rolled back and its error logged, the others go on. The
''' log lists the orders (IDElement IDPedido, NElement NPedido).
''' </summary>
Public Class PrcCrearPedidoCompraMantenimiento
    Inherits Process(Of DataPrcCrearPedidoCompraMantenimiento, LogProcess)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcCrearPedidoCompraMantenimiento, LogProcess)(AddressOf CrearPedidos)
    End Sub

    <Task()> Public Shared Function CrearPedidos(ByVal data As DataPrcCrearPedidoCompraMantenimiento, ByVal services As ServiceProvider) As LogProcess
        Dim log As New LogProcess
        If data.Preventivos Is Nothing OrElse data.Preventivos.Length = 0 Then Return log
        Dim cantidades As New Hashtable
        Dim ids As New List(Of Object)
        For Each d As DataOrigenPC In data.Preventivos
            If d.Cantidad <= 0 Then Continue For
            cantidades(d.IDOrigen) = d.Cantidad
            If Not ids.Contains(d.IDOrigen) Then ids.Add(d.IDOrigen)
        Next
        If ids.Count = 0 Then Return log
        Dim dtOrigen As DataTable = New DataEngine().Filter("vFrmMntoOTGeneraCompra", New InListFilterItem("IDMntoOTPrev", ids.ToArray(), FilterType.Numeric), , "IDProveedor, IDOT, IDMntoOTPrev")
        Dim proveedores As New List(Of String)
        For Each dr As DataRow In dtOrigen.Rows
            Dim IDProveedor As String = dr("IDProveedor") & String.Empty
            If Not proveedores.Contains(IDProveedor) Then proveedores.Add(IDProveedor)
        Next
        For Each IDProveedor As String In proveedores
            Dim filas() As DataRow = dtOrigen.Select("IDProveedor = '" & IDProveedor.Replace("'", "''") & "'", "IDOT, IDMntoOTPrev")
            If Length(IDProveedor) = 0 Then filas = dtOrigen.Select("IDProveedor IS NULL OR IDProveedor = ''", "IDOT, IDMntoOTPrev")
            Try
                If Length(IDProveedor) = 0 Then ApplicationService.GenerateError("Hay pedidos para los que no se ha seleccionado un proveedor.")
                AdminData.BeginTx()
                Dim dtCab As DataTable = CrearPedido(IDProveedor, filas, cantidades, data, services)
                AdminData.CommitTx(True)
                log.AddCreatedElement(dtCab.Rows(0)("IDPedido"), dtCab.Rows(0)("NPedido") & String.Empty)
            Catch ex As Exception
                AdminData.RollBackTx(True)
                log.AddError(" Proveedor: " & IDProveedor, ex.Message)
            End Try
        Next
        Return log
    End Function

    ''' <summary>The order of one supplier with its lines (inside the caller's transaction). Returns the saved header.</summary>
    Private Shared Function CrearPedido(ByVal IDProveedor As String, ByVal filas() As DataRow, ByVal cantidades As Hashtable, ByVal data As DataPrcCrearPedidoCompraMantenimiento, ByVal services As ServiceProvider) As DataTable
        Dim dtProv As DataTable = New Proveedor().SelOnPrimaryKey(IDProveedor)
        If dtProv.Rows.Count = 0 Then ApplicationService.GenerateError("El proveedor | no existe.", Quoted(IDProveedor))
        Dim prov As DataRow = dtProv.Rows(0)

        Dim dtCab As DataTable = New PedidoCompraCabecera().AddNew()
        Dim cab As DataRow = dtCab.NewRow()
        cab("IDPedido") = AdminData.GetAutoNumeric
        Dim IDContador As String = data.IDContador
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
            If dtProv.Columns.Contains(campo) AndAlso dtCab.Columns.Contains(campo) AndAlso Length(prov(campo)) > 0 Then cab(campo) = prov(campo)
        Next
        If Length(data.IDOperario) > 0 AndAlso dtCab.Columns.Contains("IDOperario") Then cab("IDOperario") = data.IDOperario
        Dim IDMoneda As String = String.Empty
        If dtProv.Columns.Contains("IDMoneda") Then IDMoneda = prov("IDMoneda") & String.Empty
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
            Dim cantidad As Double = cantidades(CInt(dr("IDMntoOTPrev")))
            Dim lin As DataRow = dtLin.NewRow()
            lin("IDLineaPedido") = AdminData.GetAutoNumeric
            lin("IDPedido") = cab("IDPedido")
            lin("IDArticulo") = IDArticulo
            lin("DescArticulo") = dr("DescArticulo")
            lin("IDMntoOTPrev") = dr("IDMntoOTPrev")
            lin("IDOT") = dr("IDOT")
            Dim f As New Filter
            f.Add(New StringFilterItem("IDArticulo", IDArticulo))
            Dim dtAlm As DataTable = New ArticuloAlmacen().Filter(f, "Predeterminado DESC")
            If dtAlm.Rows.Count > 0 Then lin("IDAlmacen") = dtAlm.Rows(0)("IDAlmacen")
            lin("IDUdMedida") = dr("IDUDCompra")
            lin("QPedida") = cantidad
            lin("QServida") = 0
            If Nz(dr("PrecioPrevMatA"), 0) <> 0 Then
                lin("Precio") = dr("PrecioPrevMatA")
                lin("Dto1") = Nz(dr("Dto1"), 0)
                lin("Dto2") = Nz(dr("Dto2"), 0)
                lin("Dto3") = Nz(dr("Dto3"), 0)
                lin("UdValoracion") = IIf(Nz(dr("UDValoracion"), 0) > 0, dr("UDValoracion"), 1)
            Else
                Dim t As DataTarifaCompra = ProcessServer.ExecuteTask(Of DataCalculoTarifaCompra, DataTarifaCompra)(AddressOf ProcesoCompra.TarifaCompra, New DataCalculoTarifaCompra(IDArticulo, IDProveedor, cantidad), services)
                lin("Precio") = t.Precio
                lin("Dto1") = t.Dto1
                lin("Dto2") = t.Dto2
                lin("Dto3") = t.Dto3
                lin("UdValoracion") = If(t.UDValoracion > 0, t.UDValoracion, 1)
            End If
            lin("IDTipoIva") = ProcessServer.ExecuteTask(Of ProcesoCompra.DataObtenerIvaCompra, String)(AddressOf ProcesoCompra.ObtenerIvaCompra, New ProcesoCompra.DataObtenerIvaCompra(IDArticulo, IDProveedor), services)
            lin("FechaEntrega") = dr("FechaEntrega")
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
