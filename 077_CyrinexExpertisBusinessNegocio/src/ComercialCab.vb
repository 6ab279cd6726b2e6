''' <summary>
''' The header data of a sales document (an order, a delivery programme) that a process builds from a
''' row of its origin (an EDI order header, ...): the customer, the dates, the shipping and billing
''' addresses, the payment terms and whether it comes through EDI. DocumentoComercial takes it into
''' the new document's header row.
''' </summary>
<Serializable()> Public Class ComercialCab
    Inherits Cabecera

    Public IDCliente As String
    Public Fecha As Date
    Public FechaEntrega As Date
    Public IDDireccionEnvio As Integer
    Public IDDireccionFactura As Integer
    Public IDFormaPago As String
    Public IDCondicionPago As String
    Public IDCondicionEnvio As String
    Public IDMoneda As String
    Public PedidoCliente As String
    Public Muelle As String
    Public PuntoDescarga As String
    Public Texto As String
    Public Edi As Boolean

    Public Sub New()
    End Sub

    ''' <summary>The values of the origin row (its columns of these names; a missing or empty one stays unset).</summary>
    Public Sub New(ByVal data As IPropertyAccessor)
        IDCliente = Texto_(data, "IDCliente")
        If Length(Valor(data, "FechaPedido")) > 0 Then Fecha = CDate(Valor(data, "FechaPedido"))
        If Length(Valor(data, "FechaEntrega")) > 0 Then FechaEntrega = CDate(Valor(data, "FechaEntrega"))
        If Length(Valor(data, "IDDireccionEnvio")) > 0 Then IDDireccionEnvio = CInt(Valor(data, "IDDireccionEnvio"))
        If Length(Valor(data, "IDDireccionFactura")) > 0 Then IDDireccionFactura = CInt(Valor(data, "IDDireccionFactura"))
        IDFormaPago = Texto_(data, "IDFormaPago")
        IDCondicionPago = Texto_(data, "IDCondicionPago")
        IDCondicionEnvio = Texto_(data, "IDCondicionEnvio")
        IDMoneda = Texto_(data, "IDMoneda")
        PedidoCliente = Texto_(data, "PedidoCliente")
        Muelle = Texto_(data, "Muelle")
        PuntoDescarga = Texto_(data, "PuntoDescarga")
        Texto = Texto_(data, "Texto")
    End Sub

    Private Shared Function Valor(ByVal data As IPropertyAccessor, ByVal campo As String) As Object
        If data.ContainsKey(campo) Then Return data(campo)
        Return Nothing
    End Function

    Private Shared Function Texto_(ByVal data As IPropertyAccessor, ByVal campo As String) As String
        Dim v As Object = Valor(data, campo)
        If Length(v) = 0 Then Return Nothing
        Return CStr(v)
    End Function
End Class
