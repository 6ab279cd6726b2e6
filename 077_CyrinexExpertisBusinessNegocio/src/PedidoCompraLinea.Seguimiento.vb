Partial Public Class PedidoCompraLinea

    ''' <summary>
    ''' What became of a purchase order line in the group's company that sells it (the order receipt
    ''' screen's multi-company information): the sales order lines made from it
    ''' (vNegSeguimientoPedidoVentaCompra: the purchase order NPCPrincipal, the customer, whether it is
    ''' a group company and whether the supplier delivers it straight to the customer).
    ''' </summary>
    <Task()> Public Shared Function SeguimientoPedidoVenta(ByVal data As Integer, ByVal services As ServiceProvider) As DataTable
        Return AdminData.GetData("vNegSeguimientoPedidoVentaCompra", New NumberFilterItem("IDLineaPedidoCompra", data), , "IDLineaPedido")
    End Function

End Class
