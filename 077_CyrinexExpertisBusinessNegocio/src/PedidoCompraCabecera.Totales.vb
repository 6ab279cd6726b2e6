Partial Public Class PedidoCompraCabecera

    ''' <summary>
    ''' The totals of a purchase order (IDPedido) from its lines: ImpPedido, the sum of the lines'
    ''' amounts; BaseImponible, that less the order's discount (Dto) and its prompt payment discount
    ''' (DtoProntoPago), one on what the other left; ImpIVA, the VAT of each line's share of that base
    ''' at its VAT type's factor (tbMaestroTipoIva.Factor, a percentage); ImpTotal, base plus VAT; and
    ''' ImpPedidoA, ImpPedidoB at the order's rates. The order is saved with them.
    ''' </summary>
    <Task()> Public Shared Sub CalcularTotales(ByVal data As Integer, ByVal services As ServiceProvider)
        Dim dtCab As DataTable = New PedidoCompraCabecera().SelOnPrimaryKey(data)
        If dtCab.Rows.Count = 0 Then ApplicationService.GenerateError("El pedido | no existe.", Quoted(data))
        Dim cab As DataRow = dtCab.Rows(0)
        Dim dtLin As DataTable = New PedidoCompraLinea().Filter(New NumberFilterItem("IDPedido", data))
        Dim factorDto As Double = (1 - Nz(cab("Dto"), 0) / 100) * (1 - Nz(cab("DtoProntoPago"), 0) / 100)
        Dim importe As Double, iva As Double
        For Each lin As DataRow In dtLin.Rows
            Dim imp As Double = Nz(lin("Importe"), 0)
            importe += imp
            If Length(lin("IDTipoIva")) > 0 Then
                Dim factorIva As Double = ProcessServer.ExecuteTask(Of String, Double)(AddressOf TipoIva.GetFactorIva, CStr(lin("IDTipoIva")), services)
                iva += imp * factorDto * factorIva / 100
            End If
        Next
        Dim monedas As MonedaCache = services.GetService(Of MonedaCache)()
        Dim moneda As MonedaInfo = If(Length(cab("IDMoneda")) > 0, monedas.GetMoneda(CStr(cab("IDMoneda")), Date.Today), monedas.MonedaA)
        Dim base As Double = xRound(importe * factorDto, moneda.NDecimalesImporte)
        cab("ImpPedido") = xRound(importe, moneda.NDecimalesImporte)
        cab("BaseImponible") = base
        cab("ImpIVA") = xRound(iva, moneda.NDecimalesImporte)
        cab("ImpTotal") = base + cab("ImpIVA")
        cab("ImpPedidoA") = xRound(importe * Nz(cab("CambioA"), 1), monedas.MonedaA.NDecimalesImporte)
        cab("ImpPedidoB") = xRound(importe * Nz(cab("CambioB"), 1), monedas.MonedaB.NDecimalesImporte)
        BusinessHelper.UpdateTable(GetType(PedidoCompraCabecera).Name, dtCab)
    End Sub

End Class
