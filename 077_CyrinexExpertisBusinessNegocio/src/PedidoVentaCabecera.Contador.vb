Partial Public Class PedidoVentaCabecera

    ''' <summary>
    ''' Gives a new order row the order's counter (the management centre's IDContadorPedidoVenta,
    ''' else the entity's default) in IDContador and the number it would give in NPedido, as a
    ''' preview: the number is taken on saving.
    ''' </summary>
    <Task()> Public Shared Sub AsignarContador(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim IDContador As String = Nothing
        If data.Table.Columns.Contains("IDCentroGestion") AndAlso Length(data("IDCentroGestion")) > 0 Then
            Dim dtCentro As DataTable = New CentroGestion().SelOnPrimaryKey(data("IDCentroGestion"))
            If Not dtCentro Is Nothing AndAlso dtCentro.Rows.Count > 0 AndAlso Length(dtCentro.Rows(0)("IDContadorPedidoVenta")) > 0 Then
                IDContador = dtCentro.Rows(0)("IDContadorPedidoVenta")
            End If
        End If
        Dim datos As New Contador.DatosDefaultCounterValue(data, GetType(PedidoVentaCabecera).Name, "NPedido", IDContador)
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, datos, services)
    End Sub

End Class
