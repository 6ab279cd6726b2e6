Option Compare Text

''' <summary>
''' The header of a sales order that the EDI integration makes from an EDI order header
''' (tbEDIPedidoVentaCabecera): its customer, dates, addresses and terms (ComercialCab), the EDI
''' order it comes from, the customer's order number, the sales order it adds to (IDPedido, 0 for a
''' new one) and whether the EDI order is kept after the integration (Mantener).
''' </summary>
Public Class PedCabEDI
    Inherits Negocio.ComercialCab

    Public IDPedidoEDI As Integer
    Public IDPedido As Integer
    Public IDArticulo As String
    Public Mantener As Boolean

    Sub New(ByVal data As DataRow)
        MyBase.New(New Engine.BE.DataRowPropertyAccessor(data))
        Me.IDPedidoEDI = data("IDPedidoEDI")
        Me.Edi = True
        If Length(data("IDPedido")) <> 0 Then Me.IDPedido = CInt(data("IDPedido"))
        If Length(data("IDArticulo")) <> 0 Then Me.IDArticulo = data("IDArticulo")
        Me.Mantener = Nz(data("Mantener"), False)
    End Sub
End Class
