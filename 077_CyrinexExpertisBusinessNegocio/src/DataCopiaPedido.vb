' Serializable holder pairing an order number with a counter identifier, filled by the
' constructor.
Imports Cyrinex.Expertis.Engine.DAL
<Serializable()> _
Public Class DataCopiaPedido

    Public IDPedido As Int32
    Public IDContador As String
    Public Sub New(ByVal IDPedido As Int32, ByVal IDContador As String)
        Me.IDPedido = IDPedido
        Me.IDContador = IDContador
    End Sub

End Class
