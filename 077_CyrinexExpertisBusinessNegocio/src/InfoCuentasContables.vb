Partial Public Class ClienteInfo
    ''' <summary>The customer's ledger accounts (tbMaestroCliente): customer, bills, collection management, advances, deposits and withholdings.</summary>
    Public CCCliente As String
    Public CCEfectosCliente As String
    Public CCEfectosGestionCobros As String
    Public CCAnticipo As String
    Public CCFianza As String
    Public CCRetencion As String
End Class

Partial Public Class ProveedorInfo
    ''' <summary>The supplier's ledger accounts (tbMaestroProveedor): supplier, bills, advances, deposits and withholdings.</summary>
    Public CCProveedor As String
    Public CCEfectos As String
    Public CCAnticipo As String
    Public CCFianza As String
    Public CCRetencion As String
End Class

Partial Public Class ArticuloInfo
    ''' <summary>The article's sales and purchase ledger accounts (tbMaestroArticulo).</summary>
    Public CCVenta As String
    Public CCCompra As String
End Class
