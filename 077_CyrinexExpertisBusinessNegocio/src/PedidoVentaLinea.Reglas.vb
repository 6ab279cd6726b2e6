''' <summary>
''' The rules of a sales order line (the till's order line, 086 BusinessRulesNewArticuloTPV from
''' 019 MntoTPVPV): choosing the article takes its description, VAT type and the price and discounts
''' its customer pays for it (ProcesoComercial.TarifaComercial, the customer and date coming from the
''' header); the quantity (Cantidad, the line's QPedida), price or a discount works the amount out
''' again, as the line is saved (ReglasLineaVenta).
''' </summary>
Partial Public Class PedidoVentaLinea

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("IDArticulo", AddressOf CambioArticulo)
        rules.Add("Cantidad", AddressOf CambioCantidad)
        For Each c As String In New String() {"QPedida", "Precio", "Dto1", "Dto2", "Dto3", "UdValoracion"}
            rules.Add(c, AddressOf CambioImporte)
        Next
        Return rules
    End Function

    <Task()> Public Shared Sub CambioArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ReglasLineaVenta.CambioArticulo(data, services, "QPedida")
    End Sub

    ''' <summary>The quantity set on the line is the quantity ordered (QPedida).</summary>
    <Task()> Public Shared Sub CambioCantidad(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current("QPedida") = data.Value
        ReglasLineaVenta.CalcularImporte(data.Current, data.Context, "QPedida")
    End Sub

    <Task()> Public Shared Sub CambioImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        ReglasLineaVenta.CalcularImporte(data.Current, data.Context, "QPedida")
    End Sub

End Class
