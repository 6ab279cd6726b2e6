Partial Public Class ProcesoComercial

    ''' <summary>
    ''' The sales account of a line whose article has none: the sales account of the document's
    ''' customer (context IDCliente; tbMaestroCliente.CCVenta), left in the line's CContable. Without
    ''' a customer, CContable is left as it is.
    ''' </summary>
    <Task()> Public Shared Sub TratarCContable(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If data.Context Is Nothing OrElse Length(data.Context("IDCliente")) = 0 Then Exit Sub
        Dim dt As DataTable = New Cliente().SelOnPrimaryKey(data.Context("IDCliente"))
        If dt.Rows.Count > 0 Then data.Current("CContable") = dt.Rows(0)("CCVenta")
    End Sub

    ''' <summary>
    ''' The price of an article in one tariff (data.IDTarifa) for a quantity: its tbTarifaArticulo
    ''' row, replaced by its quantity scale (tbTarifaArticuloLinea) with the largest QDesde not above
    ''' the quantity, left in data.DatosTarifa (price, discounts, valuation unit, the tariff's
    ''' currency). An article the tariff does not price gets price 0.
    ''' </summary>
    <Task()> Public Shared Sub RecuperarDatosTarifa(ByVal data As DataCalculoTarifaComercial, ByVal services As ServiceProvider)
        Dim t As New DataTarifaCompra
        data.DatosTarifa = t
        If Length(data.IDTarifa) = 0 OrElse Length(data.IDArticulo) = 0 Then Exit Sub

        Dim fTA As New Filter
        fTA.Add(New StringFilterItem("IDTarifa", data.IDTarifa))
        fTA.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
        Dim dtTA As DataTable = New TarifaArticulo().Filter(fTA)
        If dtTA.Rows.Count = 0 Then Exit Sub
        Dim ta As DataRow = dtTA.Rows(0)
        t.Precio = Nz(ta("Precio"), 0)
        t.UDValoracion = IIf(Nz(ta("UDValoracion"), 0) > 0, Nz(ta("UDValoracion"), 1), 1)
        t.Dto1 = Nz(ta("Dto1"), 0) : t.Dto2 = Nz(ta("Dto2"), 0) : t.Dto3 = Nz(ta("Dto3"), 0)
        t.SeguimientoTarifa = "Tarifa " & data.IDTarifa
        Dim dtCab As DataTable = New Tarifa().SelOnPrimaryKey(data.IDTarifa)
        If dtCab.Rows.Count > 0 Then t.IDMoneda = dtCab.Rows(0)("IDMoneda") & String.Empty

        Dim fEsc As New Filter
        fEsc.Add(New StringFilterItem("IDTarifa", data.IDTarifa))
        fEsc.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
        fEsc.Add(New NumberFilterItem("QDesde", FilterOperator.LessThanOrEqual, data.Cantidad))
        Dim dtEsc As DataTable = New TarifaArticuloLinea().Filter(fEsc, "QDesde DESC")
        If dtEsc.Rows.Count > 0 Then
            t.Precio = Nz(dtEsc.Rows(0)("Precio"), 0)
            t.Dto1 = Nz(dtEsc.Rows(0)("Dto1"), 0) : t.Dto2 = Nz(dtEsc.Rows(0)("Dto2"), 0) : t.Dto3 = Nz(dtEsc.Rows(0)("Dto3"), 0)
            t.SeguimientoTarifa &= " (escala desde " & dtEsc.Rows(0)("QDesde") & ")"
        End If
    End Sub

End Class

Partial Public Class DataCalculoTarifaComercial
    ''' <summary>The tariff RecuperarDatosTarifa prices the article in.</summary>
    Public IDTarifa As String

    Public Sub New()
    End Sub
End Class

Partial Public Class DataTarifaComercial
    ''' <summary>The unit the tariff's price is given in: the article's sale unit.</summary>
    Public IDUDVenta As String
End Class

Partial Public Class ProcesoCompra

    ''' <summary>
    ''' The purchase account of a line whose article has none: the purchase account of the line's
    ''' supplier (context IDProveedor; tbMaestroProveedor.CCCompra), left in the line's CContable.
    ''' Without a supplier, CContable is left as it is.
    ''' </summary>
    <Task()> Public Shared Sub TratarCContable(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If data.Context Is Nothing OrElse Length(data.Context("IDProveedor")) = 0 Then Exit Sub
        Dim dt As DataTable = New Proveedor().SelOnPrimaryKey(data.Context("IDProveedor"))
        If dt.Rows.Count > 0 Then data.Current("CContable") = dt.Rows(0)("CCCompra")
    End Sub

End Class
