''' <summary>A management centre and a kind of document whose counter is asked for (CentroGestion.GetContadorPredeterminado).</summary>
<Serializable()> Public Class CentroEntidad
    Public CentroGestion As String
    Public ContadorEntidad As CentroGestion.ContadorEntidad
End Class

Partial Public Class CentroGestion

    ''' <summary>
    ''' The counter a management centre gives a kind of document: the centre's own counter of that
    ''' document (tbMaestroCentroGestion: IDContadorPedidoVenta, IDContadorAlbaranVenta,
    ''' IDContadorFacturaVenta, IdContadorPedidoCompra, IdContadorAlbaranCompra,
    ''' IdContadorFacturaCompra; the contracts' invoices take the sales invoices' one), else the
    ''' default counter of the document's entity (GetContadorPredeterminadoCGestionUsuario).
    ''' </summary>
    <Task()> Public Shared Function GetContadorPredeterminado(ByVal data As CentroEntidad, ByVal services As ServiceProvider) As String
        Dim campo As String
        Select Case data.ContadorEntidad
            Case ContadorEntidad.PedidoCompra
                campo = "IdContadorPedidoCompra"
            Case ContadorEntidad.AlbaranCompraCabecera
                campo = "IdContadorAlbaranCompra"
            Case ContadorEntidad.FacturaCompra
                campo = "IdContadorFacturaCompra"
            Case ContadorEntidad.PedidoVenta
                campo = "IDContadorPedidoVenta"
            Case ContadorEntidad.Albaranes
                campo = "IDContadorAlbaranVenta"
            Case Else
                campo = "IDContadorFacturaVenta"
        End Select
        If Length(data.CentroGestion) > 0 Then
            Dim dt As DataTable = New CentroGestion().SelOnPrimaryKey(data.CentroGestion)
            If dt.Rows.Count > 0 AndAlso dt.Columns.Contains(campo) AndAlso Length(dt.Rows(0)(campo)) > 0 Then
                Return dt.Rows(0)(campo) & String.Empty
            End If
        End If
        Return ProcessServer.ExecuteTask(Of ContadorEntidad, String)(AddressOf GetContadorPredeterminadoCGestionUsuario, data.ContadorEntidad, services)
    End Function

End Class
