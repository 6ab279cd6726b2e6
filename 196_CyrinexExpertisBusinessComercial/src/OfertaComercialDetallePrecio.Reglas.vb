Partial Public Class OfertaComercialDetallePrecio

    ''' <summary>
    ''' A new margin or discount of a quantity scale recalculates its sale price: its unit cost
    ''' less the discounts with the margin applied (Calculos.CalcularPrecioVenta), then its A and B
    ''' amounts. A value that is not a number is refused; an empty one changes nothing.
    ''' </summary>
    <Task()> Public Shared Sub CalcularPrecioVenta(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) = 0 Then Exit Sub
        If Not IsNumeric(data.Value) Then ApplicationService.GenerateError("Campo no numérico.")
        data.Current(data.ColumnName) = data.Value
        Dim oDato As New Calculos.datosCalculoPrecioVenta(data.Current)
        ProcessServer.ExecuteTask(Of Calculos.datosCalculoPrecioVenta)(AddressOf Calculos.CalcularPrecioVenta, oDato, services)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf Datos.CalcularImportesAyB, data, services)
    End Sub

End Class
