Partial Public Class OfertaComercialDetalle

    ''' <summary>
    ''' A new margin of a detail line: the margin is checked against the line's cost amount, the
    ''' sale amount (ImpOfertaVenta) becomes the cost amount with that margin, the price the one
    ''' that gives that sale amount for the line's quantity per valuation unit with its discounts
    ''' (Dto1, Dto2, Dto3 and Dto, each on what the previous left), and the A and B amounts follow.
    ''' A value that is not a number is refused; an empty one changes nothing.
    ''' </summary>
    <Task()> Public Shared Sub CambioMargen(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) = 0 Then Exit Sub
        If Not IsNumeric(data.Value) Then ApplicationService.GenerateError("Campo no numérico.")
        data.Current(data.ColumnName) = data.Value

        Dim coste As Double = Nz(data.Current("ImpCosteOferta"), 0)
        Dim datosVM As New Comunes.DatosValidarMargen(CDbl(data.Value), coste)
        ProcessServer.ExecuteTask(Of Comunes.DatosValidarMargen)(AddressOf Comunes.ValidarMargen, datosVM, services)
        Dim params As New Comunes.datosAplicarMargen(coste, CDbl(data.Value))
        ProcessServer.ExecuteTask(Of Comunes.datosAplicarMargen)(AddressOf Comunes.AplicarMargen, params, services)
        If params.Cancel Then Exit Sub

        data.Current("ImpOfertaVenta") = params.Venta
        Dim linea As New Calculos.datosCalculoPrecioVenta(data.Current)
        Dim factor As Double = linea.Cantidad / IIf(linea.UDValoracion <> 0, linea.UDValoracion, 1)
        For Each dto As Double In New Double() {linea.Dto1, linea.Dto2, linea.Dto3, linea.Dto}
            factor *= (1 - dto / 100)
        Next
        If factor <> 0 Then data.Current("Precio") = params.Venta / factor

        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf Datos.CalcularImportesAyB, data, services)
    End Sub

End Class
