''' <summary>
''' The compatible articles chosen to ship in place of an order line's article (the shipment screen's
''' codification of compatibles): the order line, the articles and quantities chosen, the deposit and
''' operation type they come from, and when they were chosen.
''' </summary>
<Serializable()> Public Class DataArtCompatiblesExp
    Public IDLineaPedido As Integer
    Public ArticulosCompatibles As DataTable
    Public IDDeposito As String
    Public IDTipoOperacion As String
    Public Fecha As Date

    Public Sub New(ByVal IDLineaPedido As Integer, ByVal ArticulosCompatibles As DataTable, ByVal IDDeposito As String, ByVal IDTipoOperacion As String, ByVal Fecha As Date)
        Me.IDLineaPedido = IDLineaPedido
        Me.ArticulosCompatibles = ArticulosCompatibles
        Me.IDDeposito = IDDeposito
        Me.IDTipoOperacion = IDTipoOperacion
        Me.Fecha = Fecha
    End Sub
End Class
