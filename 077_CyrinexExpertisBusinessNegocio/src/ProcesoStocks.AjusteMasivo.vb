Partial Public Class ProcesoStocks

    ''' <summary>
    ''' An adjustment of many entries under one movement number (the winery's tanks set to the stock
    ''' they must hold): each entry's Cantidad is the stock it must have, and the movement puts into
    ''' the warehouse (and, for a lot, into the lot at its location) the difference from the stock it
    ''' had, as a positive or negative adjustment. An entry that matches its stock moves nothing and
    ''' is left out. One result per entry moved, as Entrada gives it, with the entry and the quantity asked for.
    ''' </summary>
    <Task()> Public Shared Function AjusteMasivo(ByVal data As DataTratarStocks, ByVal services As ServiceProvider) As StockUpdateData()
        Dim resultados As New List(Of StockUpdateData)
        If data Is Nothing OrElse data.Stocks Is Nothing OrElse data.Stocks.Length = 0 Then Return resultados.ToArray

        Dim numero As Integer = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf NuevoNumeroMovimiento, Nothing, services)
        For Each s As StockData In data.Stocks
            Dim diferencia As Double = s.Cantidad - StockContado(s)
            If diferencia = 0 Then Continue For
            Dim tipo As BusinessEnum.enumTipoMovimiento = IIf(diferencia > 0, BusinessEnum.enumTipoMovimiento.AjustePositivo, BusinessEnum.enumTipoMovimiento.AjusteNegativo)
            Dim mov As New StockData(s.Articulo, s.Almacen, diferencia, s.PrecioA, s.PrecioB, s.FechaDocumento, tipo, s.Documento, s.IDDocumento)
            mov.Lote = s.Lote
            mov.Ubicacion = s.Ubicacion

            Dim r As StockUpdateData = ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf Entrada, New DataNumeroMovimientoSinc(numero, mov, data.Sincronizar), services)
            r.Cantidad = s.Cantidad
            r.StockData = s
            resultados.Add(r)
        Next
        Return resultados.ToArray
    End Function

End Class
