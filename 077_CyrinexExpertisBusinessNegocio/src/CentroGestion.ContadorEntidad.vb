Partial Public Class CentroGestion

    ''' <summary>The documents whose counter the screens offer by default (their entity's default counter).</summary>
    Public Enum ContadorEntidad
        PedidoCompra
        AlbaranCompraCabecera
        FacturaCompra
        PedidoVenta
        Albaranes
        Facturas
        ' The promotions' invoicing (043): the sales invoices of the projects, counted as Facturas.
        Obra
        Contratos
        ' The shipments' deposit consumptions (156): delivery notes, counted as Albaranes.
        ExpedicionAlbaranes = Albaranes
    End Enum

    ''' <summary>
    ''' The counter a user's screen offers for a kind of document: the default counter of its entity
    ''' (tbEntidadContador, Predeterminado); empty when the entity has none.
    ''' </summary>
    <Task()> Public Shared Function GetContadorPredeterminadoCGestionUsuario(ByVal data As ContadorEntidad, ByVal services As ServiceProvider) As String
        Dim entidad As String
        Select Case data
            Case ContadorEntidad.PedidoCompra
                entidad = GetType(PedidoCompraCabecera).Name
            Case ContadorEntidad.AlbaranCompraCabecera
                entidad = GetType(AlbaranCompraCabecera).Name
            Case ContadorEntidad.FacturaCompra
                entidad = GetType(FacturaCompraCabecera).Name
            Case ContadorEntidad.PedidoVenta
                entidad = GetType(PedidoVentaCabecera).Name
            Case ContadorEntidad.Albaranes
                entidad = GetType(AlbaranVentaCabecera).Name
            Case Else
                entidad = GetType(FacturaVentaCabecera).Name
        End Select
        Dim dc As Contador.DefaultCounter = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, entidad, services)
        If dc Is Nothing Then Return String.Empty
        Return dc.CounterID & String.Empty
    End Function

End Class
