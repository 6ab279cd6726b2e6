Option Compare Text

''' <summary>An article bought from a supplier in a quantity, on a date (today when none), whose purchase tariff is sought.</summary>
<Serializable()> Public Class DataCalculoTarifaCompra
    Public IDArticulo As String
    Public IDProveedor As String
    Public Cantidad As Double
    Public Fecha As Date = Today
    ''' <summary>The tariff found, also returned by ProcesoCompra.TarifaCompra.</summary>
    Public DatosTarifa As New DataTarifaCompra

    Public Sub New(ByVal IDArticulo As String, ByVal IDProveedor As String, ByVal Cantidad As Double)
        Me.IDArticulo = IDArticulo
        Me.IDProveedor = IDProveedor
        Me.Cantidad = Cantidad
    End Sub
End Class

<Serializable()> Public Class DataTarifaCompra
    Public Precio As Double
    Public Dto1 As Double
    Public Dto2 As Double
    Public Dto3 As Double
    Public UDValoracion As Double = 1
    Public IDUDCompra As String
    Public IDMoneda As String
    Public PrecioCosteA As Double
    ''' <summary>Where the price came from, shown to the user.</summary>
    Public SeguimientoTarifa As String
End Class

''' <summary>Rules of the purchase lines (requests, offers, contracts): article, supplier, quantity and the supplier's tariff.</summary>
Public Class ProcesoCompra

    ''' <summary>
    ''' The supplier's tariff for the article: price, discounts and units of its tbArticuloProveedor
    ''' row, the price and discounts replaced by those of its quantity scale (tbArticuloProveedorLinea)
    ''' with the largest QDesde not above the quantity; the supplier's currency; the article's
    ''' standard price (A) as cost. No row: price 0, nothing followed.
    ''' </summary>
    <Task()> Public Shared Function TarifaCompra(ByVal data As DataCalculoTarifaCompra, ByVal services As ServiceProvider) As DataTarifaCompra
        Dim t As New DataTarifaCompra
        data.DatosTarifa = t
        If Length(data.IDArticulo) = 0 OrElse Length(data.IDProveedor) = 0 Then Return t
        Dim art As ArticuloInfo = services.GetService(Of EntityInfoCache(Of ArticuloInfo))().GetEntity(data.IDArticulo)
        t.PrecioCosteA = art.PrecioEstandarA
        t.IDUDCompra = art.IDUDCompra
        Dim ap As ArticuloProveedorInfo = services.GetService(Of EntityInfoCache(Of ArticuloProveedorInfo))().GetEntity(data.IDProveedor, data.IDArticulo)
        If Length(ap.IDArticulo) = 0 Then Return t
        t.Precio = ap.Precio
        t.Dto1 = ap.Dto1
        t.Dto2 = ap.Dto2
        t.Dto3 = ap.Dto3
        If ap.UdValoracion <> 0 Then t.UDValoracion = ap.UdValoracion
        If Length(ap.IDUDCompra) > 0 Then t.IDUDCompra = ap.IDUDCompra
        t.SeguimientoTarifa = "Artículo-Proveedor"
        Dim f As New Filter
        f.Add(New StringFilterItem("IDProveedor", data.IDProveedor))
        f.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
        f.Add(New NumberFilterItem("QDesde", FilterOperator.LessThanOrEqual, data.Cantidad))
        Dim dt As DataTable = New ArticuloProveedorLinea().Filter(f, "QDesde DESC")
        If dt.Rows.Count > 0 Then
            t.Precio = Nz(dt.Rows(0)("Precio"), 0)
            t.Dto1 = Nz(dt.Rows(0)("Dto1"), 0)
            t.Dto2 = Nz(dt.Rows(0)("Dto2"), 0)
            t.Dto3 = Nz(dt.Rows(0)("Dto3"), 0)
            t.SeguimientoTarifa = "Artículo-Proveedor, desde " & dt.Rows(0)("QDesde")
        End If
        Dim prv As DataTable = New Proveedor().SelOnPrimaryKey(data.IDProveedor)
        If prv.Rows.Count > 0 AndAlso prv.Columns.Contains("IDMoneda") Then t.IDMoneda = prv.Rows(0)("IDMoneda") & String.Empty
        Return t
    End Function

    ''' <summary>The rules of a purchase line: article and quantity reprice it (the line adds its own supplier rule).</summary>
    <Task()> Public Shared Function DetailBusinessRulesLin(ByVal data As BusinessRules, ByVal services As ServiceProvider) As BusinessRules
        data("IDArticulo") = AddressOf CambioArticulo
        data("Cantidad") = AddressOf CambioCantidad
        Return data
    End Function

    ''' <summary>The article's description and purchase units, then the tariff.</summary>
    <Task()> Public Shared Sub CambioArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        If Length(data.Value) = 0 Then Exit Sub
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecuperarInformacionArticulo, data, services)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AplicarTarifaCompra, data, services)
    End Sub

    <Task()> Public Shared Sub CambioCantidad(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AplicarTarifaCompra, data, services)
    End Sub

    ''' <summary>
    ''' Prices the line with the tariff of its supplier (of the line, else of the context) for its
    ''' quantity (the changed column's when it is a quantity), on the context's date.
    ''' </summary>
    <Task()> Public Shared Sub AplicarTarifaCompra(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If data.ColumnName = "IDProveedor" Then data.Current(data.ColumnName) = data.Value
        Dim IDArticulo As String = data.Current("IDArticulo") & String.Empty
        Dim IDProveedor As String = data.Current("IDProveedor") & String.Empty
        If Length(IDProveedor) = 0 AndAlso Not data.Context Is Nothing Then IDProveedor = data.Context("IDProveedor") & String.Empty
        If Length(IDArticulo) = 0 OrElse Length(IDProveedor) = 0 Then Exit Sub
        Dim cantidad As Double
        If data.Current.ContainsKey("Cantidad") Then cantidad = Nz(data.Current("Cantidad"), 0)
        If data.ColumnName <> "IDArticulo" AndAlso data.ColumnName <> "IDProveedor" AndAlso IsNumeric(data.Value) Then cantidad = data.Value
        Dim d As New DataCalculoTarifaCompra(IDArticulo, IDProveedor, cantidad)
        If Not data.Context Is Nothing AndAlso Length(data.Context("Fecha")) > 0 Then d.Fecha = data.Context("Fecha")
        Dim t As DataTarifaCompra = ProcessServer.ExecuteTask(Of DataCalculoTarifaCompra, DataTarifaCompra)(AddressOf TarifaCompra, d, services)
        data.Current("Precio") = t.Precio
        data.Current("Dto1") = t.Dto1
        data.Current("Dto2") = t.Dto2
        data.Current("Dto3") = t.Dto3
        If data.Current.ContainsKey("UDValoracion") Then data.Current("UDValoracion") = t.UDValoracion
        If data.Current.ContainsKey("IDUDCompra") AndAlso Length(t.IDUDCompra) > 0 Then data.Current("IDUDCompra") = t.IDUDCompra
        If data.Current.ContainsKey("SeguimientoTarifa") Then data.Current("SeguimientoTarifa") = t.SeguimientoTarifa
    End Sub

    ''' <summary>A line's article needs the document's supplier first.</summary>
    <Task()> Public Shared Sub ValidarProveedorCabecera(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim IDProveedor As Object = Nothing
        If Not data.Context Is Nothing AndAlso data.Context.ContainsKey("IDProveedor") Then IDProveedor = data.Context("IDProveedor")
        If Length(IDProveedor) = 0 AndAlso data.Current.ContainsKey("IDProveedor") Then IDProveedor = data.Current("IDProveedor")
        If Length(IDProveedor) = 0 Then ApplicationService.GenerateError("Debe indicar el proveedor.")
    End Sub

    ''' <summary>The article's description, purchase unit and valuation unit; an inactive or not purchasable article is refused.</summary>
    <Task()> Public Shared Sub RecuperarInformacionArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        If Length(data.Value) = 0 Then Exit Sub
        Dim art As ArticuloInfo = services.GetService(Of EntityInfoCache(Of ArticuloInfo))().GetEntity(data.Value)
        If Not art.Activo Then ApplicationService.GenerateError("El artículo | no está activo.", Quoted(data.Value))
        If Not art.Compra Then ApplicationService.GenerateError("El artículo | no es de tipo compra.", Quoted(data.Value))
        If data.Current.ContainsKey("DescArticulo") Then data.Current("DescArticulo") = art.DescArticulo
        If data.Current.ContainsKey("IDUDCompra") Then data.Current("IDUDCompra") = art.IDUDCompra
        If data.Current.ContainsKey("IDUDInterna") Then data.Current("IDUDInterna") = art.IDUDInterna
        If data.Current.ContainsKey("UDValoracion") AndAlso art.UDValoracion <> 0 Then data.Current("UDValoracion") = art.UDValoracion
    End Sub

    ''' <summary>The supplier's reference, purchase unit and valuation unit for the article, when the supplier sells it.</summary>
    <Task()> Public Shared Sub RecuperarInformacionArticuloProveedor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim IDProveedor As String = data.Current("IDProveedor") & String.Empty
        If Length(IDProveedor) = 0 AndAlso Not data.Context Is Nothing Then IDProveedor = data.Context("IDProveedor") & String.Empty
        Dim IDArticulo As String = data.Current("IDArticulo") & String.Empty
        If Length(IDProveedor) = 0 OrElse Length(IDArticulo) = 0 Then Exit Sub
        Dim ap As ArticuloProveedorInfo = services.GetService(Of EntityInfoCache(Of ArticuloProveedorInfo))().GetEntity(IDProveedor, IDArticulo)
        If Length(ap.IDArticulo) = 0 Then Exit Sub
        If data.Current.ContainsKey("RefProveedor") Then data.Current("RefProveedor") = ap.RefProveedor
        If Length(ap.IDUDCompra) > 0 AndAlso data.Current.ContainsKey("IDUDCompra") Then data.Current("IDUDCompra") = ap.IDUDCompra
        If ap.UdValoracion <> 0 AndAlso data.Current.ContainsKey("UDValoracion") Then data.Current("UDValoracion") = ap.UdValoracion
    End Sub

End Class
