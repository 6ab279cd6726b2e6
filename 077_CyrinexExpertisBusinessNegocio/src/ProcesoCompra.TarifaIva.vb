Partial Public Class DataCalculoTarifaCompra
    ''' <summary>An empty request, its article, supplier and quantity set by the caller (today's tariff).</summary>
    Public Sub New()
    End Sub
End Class

''' <summary>
''' The price and discounts of a tariff as the purchase planning reads them (048): the price, the
''' three discounts, the valuation unit and the purchase unit of a supplier's tariff
''' (DataTarifaCompra converts to it).
''' </summary>
<Serializable()> Public Class DataTarifa
    Public Precio As Double
    Public Dto1 As Double
    Public Dto2 As Double
    Public Dto3 As Double
    Public UDValoracion As Double = 1
    Public IDUDCompra As String

    Public Shared Widening Operator CType(ByVal t As DataTarifaCompra) As DataTarifa
        If t Is Nothing Then Return Nothing
        Dim d As New DataTarifa
        d.Precio = t.Precio
        d.Dto1 = t.Dto1
        d.Dto2 = t.Dto2
        d.Dto3 = t.Dto3
        d.UDValoracion = t.UDValoracion
        d.IDUDCompra = t.IDUDCompra
        Return d
    End Operator
End Class

Partial Public Class ProcesoCompra

    ''' <summary>An article bought from a supplier, whose VAT type is sought.</summary>
    <Serializable()> Public Class DataObtenerIvaCompra
        Public IDArticulo As String
        Public IDProveedor As String
        Public Sub New(ByVal IDArticulo As String, ByVal IDProveedor As String)
            Me.IDArticulo = IDArticulo
            Me.IDProveedor = IDProveedor
        End Sub
    End Class

    ''' <summary>
    ''' The purchase VAT type of an article bought from a supplier: the supplier's own VAT type when
    ''' it has one (tbMaestroProveedor.IDTipoIva: a supplier exempt or under a special regime), else
    ''' the article's; an empty string when neither has one.
    ''' </summary>
    <Task()> Public Shared Function ObtenerIvaCompra(ByVal data As DataObtenerIvaCompra, ByVal services As ServiceProvider) As String
        If Length(data.IDProveedor) > 0 Then
            Dim dtProv As DataTable = New Proveedor().SelOnPrimaryKey(data.IDProveedor)
            If dtProv.Rows.Count > 0 AndAlso dtProv.Columns.Contains("IDTipoIva") AndAlso Length(dtProv.Rows(0)("IDTipoIva")) > 0 Then
                Return CStr(dtProv.Rows(0)("IDTipoIva"))
            End If
        End If
        If Length(data.IDArticulo) > 0 Then
            Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(data.IDArticulo)
            If dtArt.Rows.Count > 0 AndAlso Length(dtArt.Rows(0)("IDTipoIva")) > 0 Then Return CStr(dtArt.Rows(0)("IDTipoIva"))
        End If
        Return String.Empty
    End Function

End Class
