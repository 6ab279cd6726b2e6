''' <summary>Processes of the purchase orders that other documents start, and the rules of their amounts.</summary>
Public Class ProcesoPedidoCompra

    ''' <summary>
    ''' Makes the open purchase order a purchase programme is called off against: dated today, for
    ''' the programme's supplier, management centre, warehouse, currency (the supplier's when the
    ''' programme has none), payment and shipping conditions, operator and order address; numbered by
    ''' the order's default counter, or by its id when there is none. The programme keeps the order
    ''' (IDPedido). The order made (its id and number).
    ''' </summary>
    <Task()> Public Shared Function GeneraPedidoCompraAbierto(ByVal data As String, ByVal services As ServiceProvider) As CreateElement
        If Length(data) = 0 Then ApplicationService.GenerateError("El Programa es un dato obligatorio.")
        Dim dtPrg As DataTable = New ProgramaCompraCabecera().SelOnPrimaryKey(data)
        If dtPrg.Rows.Count = 0 Then ApplicationService.GenerateError("El Programa | no existe.", Quoted(data))
        Dim prg As DataRow = dtPrg.Rows(0)
        If Length(prg("IDPedido")) > 0 Then ApplicationService.GenerateError("Para este Programa ya se ha generado el Pedido de Compra.")
        If Length(prg("IDProveedor")) = 0 Then ApplicationService.GenerateError("El Proveedor es un dato obligatorio.")

        Dim dt As DataTable = CabeceraPedidoPrograma(prg, Nothing, services)
        Dim dr As DataRow = dt.Rows(0)
        AdminData.BeginTx()
        Try
            BusinessHelper.UpdateTable(dt)
            prg("IDPedido") = dr("IDPedido")
            BusinessHelper.UpdateTable(dtPrg)
            AdminData.CommitTx(True)
        Catch
            AdminData.RollBackTx(True)
            Throw
        End Try
        Return New CreateElement(dr("IDPedido"), CStr(dr("NPedido")))
    End Function

    ''' <summary>
    ''' A new, unsaved purchase order header for a programme (its supplier, centre, warehouse,
    ''' conditions, currency, operator and address), numbered by the counter given, else by the
    ''' order's default counter, else by its id.
    ''' </summary>
    Friend Shared Function CabeceraPedidoPrograma(ByVal prg As DataRow, ByVal IDContador As String, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = New PedidoCompraCabecera().AddNew()
        Dim dr As DataRow = dt.NewRow()
        dr("IDPedido") = AdminData.GetAutoNumeric
        dr("FechaPedido") = Date.Today
        dr("IDProveedor") = prg("IDProveedor")
        For Each campo As String In New String() {"IDCentroGestion", "IDAlmacen", "IDCondicionPago", "IDFormaPago", "IDFormaEnvio", "IDCondicionEnvio", "IDOperario"}
            If dt.Columns.Contains(campo) AndAlso Length(prg(campo)) > 0 Then dr(campo) = prg(campo)
        Next
        If dt.Columns.Contains("IDDireccion") AndAlso Length(prg("IDDireccionPedido")) > 0 Then dr("IDDireccion") = prg("IDDireccionPedido")
        Dim IDMoneda As String = prg("IDMoneda") & String.Empty
        If Length(IDMoneda) = 0 Then
            Dim dtProv As DataTable = New Proveedor().SelOnPrimaryKey(prg("IDProveedor"))
            If dtProv.Rows.Count > 0 AndAlso dtProv.Columns.Contains("IDMoneda") Then IDMoneda = dtProv.Rows(0)("IDMoneda") & String.Empty
        End If
        Dim monedas As MonedaCache = services.GetService(Of MonedaCache)()
        Dim moneda As MonedaInfo = If(Length(IDMoneda) > 0, monedas.GetMoneda(IDMoneda, Date.Today), monedas.MonedaA)
        dr("IDMoneda") = moneda.ID
        dr("CambioA") = moneda.CambioA
        dr("CambioB") = moneda.CambioB
        dr("Estado") = enumpclEstado.pclpedido
        If Length(IDContador) = 0 Then
            Dim predeterminado As Contador.DefaultCounter = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, GetType(PedidoCompraCabecera).Name, services)
            If Not predeterminado Is Nothing Then IDContador = predeterminado.CounterID
        End If
        If Length(IDContador) > 0 Then
            dr("IDContador") = IDContador
            dr("NPedido") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, IDContador, services)
        Else
            dr("NPedido") = CStr(dr("IDPedido"))
        End If
        dt.Rows.Add(dr)
        Return dt
    End Function

    ''' <summary>
    ''' The amount of a purchase order line: the quantity ordered (QPedida) per unit of valuation
    ''' times the price, less its three discounts, each on what the previous one left.
    ''' </summary>
    Public Shared Function ImporteLinea(ByVal QPedida As Double, ByVal Precio As Double, ByVal UdValoracion As Double, ByVal Dto1 As Double, ByVal Dto2 As Double, ByVal Dto3 As Double) As Double
        If UdValoracion = 0 Then UdValoracion = 1
        Return QPedida * Precio / UdValoracion * (1 - Dto1 / 100) * (1 - Dto2 / 100) * (1 - Dto3 / 100)
    End Function

End Class
