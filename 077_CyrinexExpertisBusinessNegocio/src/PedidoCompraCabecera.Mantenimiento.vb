Partial Public Class PedidoCompraCabecera

#Region " Addnew / Update "

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarValoresPredeterminados)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarNumeroPedido)
    End Sub

    ''' <summary>
    ''' A new purchase order (the screen's new record): its id (so that the lines added with it take
    ''' it), today's date, pending, in the company's currency (A) at its rates, and the number its
    ''' default counter would give, as a preview (the number is taken on saving).
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDPedido")) = 0 Then data("IDPedido") = AdminData.GetAutoNumeric
        If Length(data("FechaPedido")) = 0 Then data("FechaPedido") = Date.Today
        If Length(data("Estado")) = 0 Then data("Estado") = CInt(enumpclEstado.pclpedido)
        If Length(data("IDMoneda")) = 0 Then
            Dim monedaA As MonedaInfo = services.GetService(Of MonedaCache)().MonedaA
            data("IDMoneda") = monedaA.ID
            data("CambioA") = monedaA.CambioA
            data("CambioB") = monedaA.CambioB
        End If
        Dim datos As New Contador.DatosDefaultCounterValue(data, GetType(PedidoCompraCabecera).Name, "NPedido")
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, datos, services)
    End Sub

    ''' <summary>
    ''' A purchase order saved for the first time: its id when it has none, and its number from its
    ''' counter (IDContador), else its id.
    ''' </summary>
    <Task()> Public Shared Sub AsignarNumeroPedido(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState <> DataRowState.Added Then Exit Sub
        If Length(data("IDPedido")) = 0 Then data("IDPedido") = AdminData.GetAutoNumeric
        If Length(data("IDContador")) > 0 Then
            data("NPedido") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, CStr(data("IDContador")), services)
        ElseIf Length(data("NPedido")) = 0 Then
            data("NPedido") = CStr(data("IDPedido"))
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Reprices the lines of a purchase order (IDPedido) at their supplier's best tariff: each open
    ''' line (not closed nor received in full) takes the tariff (ProcesoCompra.TarifaCompra) of the
    ''' order's supplier for the quantity of its article ordered in the whole order, on the order's
    ''' date, so that the quantity scales apply to the article's total; its amount follows, and the
    ''' order's totals (CalcularTotales).
    ''' </summary>
    <Task()> Public Shared Sub PrecioOptimo(ByVal data As Integer, ByVal services As ServiceProvider)
        Dim dtCab As DataTable = New PedidoCompraCabecera().SelOnPrimaryKey(data)
        If dtCab.Rows.Count = 0 Then ApplicationService.GenerateError("El pedido | no existe.", Quoted(data))
        Dim cab As DataRow = dtCab.Rows(0)
        Dim dtLin As DataTable = New PedidoCompraLinea().Filter(New NumberFilterItem("IDPedido", data))
        Dim totales As New Dictionary(Of String, Double)(StringComparer.OrdinalIgnoreCase)
        For Each lin As DataRow In dtLin.Rows
            Dim IDArticulo As String = lin("IDArticulo") & String.Empty
            If Length(IDArticulo) = 0 Then Continue For
            If Not totales.ContainsKey(IDArticulo) Then totales(IDArticulo) = 0
            totales(IDArticulo) += Nz(lin("QPedida"), 0)
        Next
        For Each lin As DataRow In dtLin.Rows
            Dim IDArticulo As String = lin("IDArticulo") & String.Empty
            If Length(IDArticulo) = 0 Then Continue For
            Dim estado As Integer = Nz(lin("Estado"), 0)
            If estado = enumpclEstado.pclservido OrElse estado = enumpclEstado.pclCerrado Then Continue For
            Dim datos As New DataCalculoTarifaCompra(IDArticulo, cab("IDProveedor") & String.Empty, totales(IDArticulo))
            If Length(cab("FechaPedido")) > 0 Then datos.Fecha = cab("FechaPedido")
            Dim t As DataTarifaCompra = ProcessServer.ExecuteTask(Of DataCalculoTarifaCompra, DataTarifaCompra)(AddressOf ProcesoCompra.TarifaCompra, datos, services)
            lin("Precio") = t.Precio
            lin("Dto1") = t.Dto1
            lin("Dto2") = t.Dto2
            lin("Dto3") = t.Dto3
            lin("UdValoracion") = If(t.UDValoracion > 0, t.UDValoracion, 1)
            Dim importe As Double = ProcesoPedidoCompra.ImporteLinea(Nz(lin("QPedida"), 0), lin("Precio"), lin("UdValoracion"), lin("Dto1"), lin("Dto2"), lin("Dto3"))
            lin("Importe") = importe
            lin("ImporteA") = importe * Nz(cab("CambioA"), 1)
            lin("ImporteB") = importe * Nz(cab("CambioB"), 1)
        Next
        BusinessHelper.UpdateTable(GetType(PedidoCompraLinea).Name, dtLin)
        ProcessServer.ExecuteTask(Of Integer)(AddressOf CalcularTotales, data, services)
    End Sub

    ''' <summary>
    ''' The group's sales orders a purchase order (IDPedido) is linked with (the screen's
    ''' "Seguimiento" tab): the sales order it came from in this company (NPVPrincipal, its customer)
    ''' and the one of the group's company that serves it (NPVSecundaria, IDBDSecundaria).
    ''' </summary>
    Public Function SeguimientoPedidoVenta(ByVal IDPedido As Integer) As DataTable
        Return New GRPPedidoVentaCompraLinea().TrazaPCPrincipal(IDPedido)
    End Function

End Class
