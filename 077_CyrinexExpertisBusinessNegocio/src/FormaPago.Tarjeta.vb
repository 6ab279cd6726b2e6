Partial Public Class FormaPago

    ''' <summary>Whether the payment method is a card (tbMaestroFormaPago.Tarjeta): the till gives no change on a card payment. An unknown method is not.</summary>
    <Task()> Public Shared Function EsTarjeta(ByVal IDFormaPago As String, ByVal services As ServiceProvider) As Boolean
        If Length(IDFormaPago) = 0 Then Return False
        Dim dt As DataTable = New FormaPago().SelOnPrimaryKey(IDFormaPago)
        If dt.Rows.Count = 0 Then Return False
        Return CBool(Nz(dt.Rows(0)("Tarjeta"), False))
    End Function

End Class
