Partial Public Class GRPPedidoVentaCompraLinea

    ''' <summary>
    ''' The purchase order of a group's company a sales order (IDPedido) of this company was made
    ''' from (vNegGRPTrazaPVSecundaria: NPCPrincipal, in the database IDBDPrincipal); no rows when the
    ''' order was entered here.
    ''' </summary>
    <Task()> Public Shared Function TrazaPVSecundaria(ByVal data As Integer, ByVal services As ServiceProvider) As DataTable
        Return AdminData.GetData("vNegGRPTrazaPVSecundaria", New NumberFilterItem("IDPVSecundaria", data), , "IDLineaPCPrincipal")
    End Function

    ''' <summary>
    ''' The purchase orders made from a sales order (IDPedido) of this company (vNegGRPTrazaPVPrincipal:
    ''' IDPCPrincipal, NPCPrincipal) and, when a group's company serves them, its sales order
    ''' (IDPVSecundaria, NPVSecundaria, in the database IDBDSecundaria).
    ''' </summary>
    <Task()> Public Shared Function TrazaPVPrincipal(ByVal data As Integer, ByVal services As ServiceProvider) As DataTable
        Return AdminData.GetData("vNegGRPTrazaPVPrincipal", New NumberFilterItem("IDPVPrincipal", data), , "IDLineaPCPrincipal")
    End Function

End Class
