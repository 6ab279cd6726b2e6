Option Compare Text

Partial Public Class PedidoCompraCabecera

    ''' <summary>
    ''' Marks as sent (PedidoEnviado) the purchase orders whose IDPedido are given: the order
    ''' printing screen (218) calls it for the orders checked in its grid once they were sent.
    ''' </summary>
    <Task()> Public Shared Sub PedidoEnviadoEmail(ByVal data As Object(), ByVal services As ServiceProvider)
        If data Is Nothing OrElse data.Length = 0 Then Exit Sub
        Dim oCab As New PedidoCompraCabecera
        Dim dt As DataTable = oCab.Filter(New InListFilterItem("IDPedido", data, FilterType.Numeric))
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
        For Each dr As DataRow In dt.Rows
            dr("PedidoEnviado") = True
        Next
        BusinessHelper.UpdateTable(GetType(PedidoCompraCabecera).Name, dt)
    End Sub

End Class
