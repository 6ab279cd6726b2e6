Partial Public Class PedidoVentaLinea

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf CalcularImporteLinea)
    End Sub

    ''' <summary>
    ''' A sales order line saved from the order's screen: its id when it is new, pending unless a
    ''' state was given, and its amount (quantity by price per valuation unit, less its three
    ''' discounts) in the order's currency and, at the order's rates, in the currencies A and B.
    ''' </summary>
    <Task()> Public Shared Sub CalcularImporteLinea(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Deleted Then Exit Sub
        If Length(data("IDLineaPedido")) = 0 Then data("IDLineaPedido") = AdminData.GetAutoNumeric
        If Length(data("Estado")) = 0 Then data("Estado") = CInt(enumpvlEstado.pvlPedido)
        If Length(data("UdValoracion")) = 0 OrElse data("UdValoracion") = 0 Then data("UdValoracion") = 1
        Dim importe As Double = ProcesoPedidoCompra.ImporteLinea(Nz(data("QPedida"), 0), Nz(data("Precio"), 0), data("UdValoracion"), Nz(data("Dto1"), 0), Nz(data("Dto2"), 0), Nz(data("Dto3"), 0))
        data("Importe") = importe
        Dim dtCab As DataTable = New PedidoVentaCabecera().SelOnPrimaryKey(data("IDPedido"))
        Dim cambioA As Double = 1, cambioB As Double = 1
        If dtCab.Rows.Count > 0 Then
            cambioA = Nz(dtCab.Rows(0)("CambioA"), 1)
            cambioB = Nz(dtCab.Rows(0)("CambioB"), 1)
        End If
        data("ImporteA") = importe * cambioA
        data("ImporteB") = importe * cambioB
    End Sub

End Class
