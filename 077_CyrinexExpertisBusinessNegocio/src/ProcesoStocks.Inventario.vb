''' <summary>
''' A set of stock entries to treat together (the warehouse terminal's count, a tank's adjustment):
''' each StockData names the article, warehouse and, for a lot, its lot and location, and carries in
''' Cantidad the stock it must have. Sincronizar: the movements are made now, in the caller's
''' transaction (it goes on to each movement).
''' </summary>
<Serializable()> Public Class DataTratarStocks
    Public Stocks() As StockData
    Public Sincronizar As Boolean

    Public Sub New(ByVal Stocks() As StockData, ByVal Sincronizar As Boolean)
        Me.Stocks = Stocks
        Me.Sincronizar = Sincronizar
    End Sub
End Class

Partial Public Class ProcesoStocks

    ''' <summary>
    ''' A count of stock (inventory) made of many entries under one movement number. Each entry's
    ''' Cantidad is the stock counted: the movement puts into the warehouse (and, for a lot, into the
    ''' lot at its location) the difference between the count and the stock it had, so that it holds
    ''' what was counted; an entry that matches its stock still leaves its movement (of quantity 0) as
    ''' the record of the count. The movement is of the entry's kind, or Inventario when the entry
    ''' leaves it undefined (NoIndefinido). A counted article in a warehouse is marked as inventoried
    ''' on the entry's date. One result per entry, in order: Actualizado with the quantity counted
    ''' and the difference moved (CantidadMovimiento), or Entrada's reason why not (an unknown
    ''' article or no warehouse: Erroneo; an article that keeps no stock: NoGestionadoStock).
    ''' </summary>
    <Task()> Public Shared Function InventarioMasivo(ByVal data As DataTratarStocks, ByVal services As ServiceProvider) As StockUpdateData()
        Dim resultados As New List(Of StockUpdateData)
        If data Is Nothing OrElse data.Stocks Is Nothing OrElse data.Stocks.Length = 0 Then Return resultados.ToArray

        Dim numero As Integer = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf NuevoNumeroMovimiento, Nothing, services)
        For Each s As StockData In data.Stocks
            Dim mov As New StockData(s.Articulo, s.Almacen, s.Cantidad - StockContado(s), s.PrecioA, s.PrecioB, s.FechaDocumento, s.TipoMovimiento, s.Documento, s.IDDocumento)
            If mov.TipoMovimiento = BusinessEnum.enumTipoMovimiento.NoIndefinido Then mov.TipoMovimiento = BusinessEnum.enumTipoMovimiento.Inventario
            mov.Cantidad2 = s.Cantidad2
            mov.Lote = s.Lote
            mov.Ubicacion = s.Ubicacion

            Dim r As StockUpdateData = ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf Entrada, New DataNumeroMovimientoSinc(numero, mov, data.Sincronizar), services)
            r.Cantidad = s.Cantidad
            If r.Estado = EstadoStock.Actualizado Then
                Dim dtAA As DataTable = New ArticuloAlmacen().SelOnPrimaryKey(s.Articulo, s.Almacen)
                If dtAA.Rows.Count > 0 Then
                    dtAA.Rows(0)("Inventariado") = True
                    dtAA.Rows(0)("FechaUltimoInventario") = IIf(s.FechaDocumento = Date.MinValue, Date.Today, s.FechaDocumento)
                    BusinessHelper.UpdateTable(dtAA)
                End If
            End If
            resultados.Add(r)
        Next
        Return resultados.ToArray
    End Function

    ''' <summary>
    ''' The stock the entry had before the count: for a lot, the lot's stock at its location
    ''' (tbArticuloAlmacenLote); otherwise the article's physical stock in the warehouse. 0 when
    ''' there is none yet.
    ''' </summary>
    Private Shared Function StockContado(ByVal s As StockData) As Double
        If Length(s.Lote) > 0 Then
            Dim f As New Filter
            f.Add(New StringFilterItem("IDArticulo", s.Articulo))
            f.Add(New StringFilterItem("IDAlmacen", s.Almacen))
            f.Add(New StringFilterItem("Lote", s.Lote))
            f.Add(New StringFilterItem("Ubicacion", s.Ubicacion & String.Empty))
            Dim dtLote As DataTable = New ArticuloAlmacenLote().Filter(f)
            If dtLote.Rows.Count = 0 Then Return 0
            Return Nz(dtLote.Rows(0)("StockFisico"), 0)
        End If
        If Length(s.Articulo) = 0 OrElse Length(s.Almacen) = 0 Then Return 0
        Dim dtAA As DataTable = New ArticuloAlmacen().SelOnPrimaryKey(s.Articulo, s.Almacen)
        If dtAA.Rows.Count = 0 Then Return 0
        Return Nz(dtAA.Rows(0)("StockFisico"), 0)
    End Function

End Class
