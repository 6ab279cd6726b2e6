Partial Public Class NegocioGeneral

    ''' <summary>
    ''' Recalculates the amounts of a line from its price: Importe (when the line has one) is the
    ''' quantity (Cantidad, else QEstimadaConsumo) per valuation unit (UDValoracion) times the price,
    ''' less the discounts Dto1, Dto2, Dto3 and Dto, each on what the previous one left, rounded to
    ''' the amount decimals of the document's currency (context IDMoneda); then the A and B values of
    ''' every money field of the line at the document's rates (context CambioA and CambioB, else
    ''' those of its currency on its date, context Fecha).
    ''' </summary>
    <Task()> Public Shared Sub CalcularImportes(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim cur As IPropertyAccessor = data.Current
        Dim ctx As IPropertyAccessor = data.Context
        Dim monedas As MonedaCache = services.GetService(Of MonedaCache)()

        Dim IDMoneda As String = String.Empty
        If Not ctx Is Nothing AndAlso ctx.ContainsKey("IDMoneda") Then IDMoneda = ctx("IDMoneda") & String.Empty
        If Length(IDMoneda) = 0 AndAlso cur.ContainsKey("IDMoneda") Then IDMoneda = cur("IDMoneda") & String.Empty
        Dim fecha As Date = Date.MinValue
        If Not ctx Is Nothing AndAlso ctx.ContainsKey("Fecha") AndAlso IsDate(ctx("Fecha")) Then fecha = CDate(ctx("Fecha"))
        Dim moneda As MonedaInfo
        If Length(IDMoneda) > 0 Then
            moneda = monedas.GetMoneda(IDMoneda, fecha)
        Else
            moneda = monedas.MonedaA
        End If

        If cur.ContainsKey("Importe") Then
            Dim cantidad As Double = 0
            If cur.ContainsKey("Cantidad") Then
                cantidad = Nz(cur("Cantidad"), 0)
            ElseIf cur.ContainsKey("QEstimadaConsumo") Then
                cantidad = Nz(cur("QEstimadaConsumo"), 0)
            End If
            Dim udValoracion As Double = 1
            If cur.ContainsKey("UDValoracion") AndAlso Nz(cur("UDValoracion"), 0) > 0 Then udValoracion = cur("UDValoracion")
            Dim importe As Double = cantidad / udValoracion * Nz(cur("Precio"), 0)
            For Each dto As String In New String() {"Dto1", "Dto2", "Dto3", "Dto"}
                If cur.ContainsKey(dto) Then importe -= importe * Nz(cur(dto), 0) / 100
            Next
            cur("Importe") = xRound(importe, moneda.NDecimalesImporte)
        End If

        Dim cambioA As Double = moneda.CambioA
        Dim cambioB As Double = moneda.CambioB
        If Not ctx Is Nothing AndAlso ctx.ContainsKey("CambioA") AndAlso IsNumeric(ctx("CambioA")) Then cambioA = ctx("CambioA")
        If Not ctx Is Nothing AndAlso ctx.ContainsKey("CambioB") AndAlso IsNumeric(ctx("CambioB")) Then cambioB = ctx("CambioB")
        ProcessServer.ExecuteTask(Of ValoresAyB, IPropertyAccessor)(AddressOf MantenimientoValoresAyB, New ValoresAyB(cur, IDMoneda, cambioA, cambioB), services)
    End Sub

End Class
