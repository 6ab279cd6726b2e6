Partial Public Class PedidoVentaLinea

    ''' <summary>
    ''' The group's purchase-sale trace of a sales order line (the shipments' "Info. compra-venta
    ''' (multiempresa)", 156 InfoCVME): the purchase orders made from the line here, their supplier
    ''' and the group company's sales order serving them (vNegGRPTrazaPVLinea), by purchase order.
    ''' </summary>
    <Task()> Public Shared Function SeguimientoPedidoCompra(ByVal data As Integer, ByVal services As ServiceProvider) As DataTable
        Return AdminData.GetData("vNegGRPTrazaPVLinea", New NumberFilterItem("IDLineaPVPrincipal", data), , "IDPCPrincipal, IDLineaPCPrincipal")
    End Function

End Class
