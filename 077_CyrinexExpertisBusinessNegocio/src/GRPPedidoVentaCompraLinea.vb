''' <summary>
''' The links of purchases and sales between the group's companies (tbGRPPedidoVentaCompraLinea): a
''' purchase order line of this company (IDPCPrincipal, IDLineaPCPrincipal), the sales order it was
''' made for here (IDPVPrincipal) and the sales order of the group's company that serves it
''' (IDPVSecundaria, NPVSecundaria, in the database IDBDSecundaria).
''' </summary>
Public Class GRPPedidoVentaCompraLinea
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbGRPPedidoVentaCompraLinea"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' The trace of a purchase order (IDPedido) of this company (vNegGRPTrazaPCPrincipal): the sales
    ''' order it came from (IDPVPrincipal, NPVPrincipal, its customer IDCliente, DescCliente) and the
    ''' one that serves it in the group's company (IDPVSecundaria, NPVSecundaria, IDBDSecundaria).
    ''' </summary>
    Public Function TrazaPCPrincipal(ByVal IDPedido As Integer) As DataTable
        Return AdminData.GetData("vNegGRPTrazaPCPrincipal", New NumberFilterItem("IDPCPrincipal", IDPedido), , "IDLineaPCPrincipal")
    End Function

End Class
