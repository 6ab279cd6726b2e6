''' <summary>A stock movement to make under a movement number (several lines of a document share one).</summary>
<Serializable()> Public Class DataNumeroMovimientoSinc
    Public NumeroMovimiento As Integer
    Public Datos As StockData
    ''' <summary>The movement is made now, in the caller's transaction.</summary>
    Public Sincronizar As Boolean

    Public Sub New(ByVal NumeroMovimiento As Integer, ByVal Datos As StockData, ByVal Sincronizar As Boolean)
        Me.NumeroMovimiento = NumeroMovimiento
        Me.Datos = Datos
        Me.Sincronizar = Sincronizar
    End Sub
End Class

''' <summary>The unit prices (A and B) a valuation gives.</summary>
<Serializable()> Public Class ValoracionPreciosInfo
    Public PrecioA As Double
    Public PrecioB As Double
End Class

Partial Public Class ProcesoStocks

    ''' <summary>A new movement number, which the movements of one document line share.</summary>
    <Task()> Public Shared Function NuevoNumeroMovimiento(ByVal data As Object, ByVal services As ServiceProvider) As Integer
        Return AdminData.GetAutoNumeric
    End Function

    ''' <summary>
    ''' Takes a quantity of an article out of a warehouse: the stock history gets the movement (its
    ''' quantity below 0, under the movement number, with its prices, date, kind, document, lot and
    ''' location; a serial number as its lot) and the warehouse's physical stock and the stock the
    ''' lot holds at its location go down; a serial number leaves (its unit no longer available, a
    ''' negative quantity bringing it back) with the state the movement gives it. An article whose
    ''' type keeps no stock moves nothing
    ''' (Info); an article not in the warehouse is an error (Erroneo, with the reason).
    ''' </summary>
    <Task()> Public Shared Function Salida(ByVal data As DataNumeroMovimientoSinc, ByVal services As ServiceProvider) As StockUpdateData
        Dim s As StockData = data.Datos
        Dim r As New StockUpdateData
        r.IDArticulo = s.Articulo
        r.IDAlmacen = s.Almacen
        r.Cantidad = s.Cantidad
        r.IDLineaOrigen = s.IDDocumento

        If Not GestionaStock(s.Articulo) Then
            r.Estado = EstadoStock.Info
            Return r
        End If
        Dim dtAA As DataTable = Nothing
        If Length(s.Almacen) > 0 Then dtAA = New ArticuloAlmacen().SelOnPrimaryKey(s.Articulo, s.Almacen)
        If dtAA Is Nothing OrElse dtAA.Rows.Count = 0 Then
            r.Estado = EstadoStock.Erroneo
            r.Detalle = String.Format("El artículo {0} no está en el almacén {1}.", s.Articulo, s.Almacen)
            Return r
        End If

        MoverStockAlmacen(s.Articulo, s.Almacen, -s.Cantidad)
        If Length(s.Lote) > 0 Then
            Dim f As New Filter
            f.Add(New StringFilterItem("IDArticulo", s.Articulo))
            f.Add(New StringFilterItem("IDAlmacen", s.Almacen))
            f.Add(New StringFilterItem("Lote", s.Lote))
            f.Add(New StringFilterItem("Ubicacion", s.Ubicacion & String.Empty))
            Dim dtLote As DataTable = New ArticuloAlmacenLote().Filter(f)
            For Each drLote As DataRow In dtLote.Rows
                drLote("StockFisico") = Nz(drLote("StockFisico"), 0) - s.Cantidad
                drLote("StockFisico2") = Nz(drLote("StockFisico2"), 0) - s.Cantidad2
            Next
            BusinessHelper.UpdateTable(dtLote)
        End If
        If Length(s.NSerie) > 0 Then
            Dim dtSerie As DataTable = New ArticuloNSerie().SelOnPrimaryKey(s.Articulo, s.NSerie)
            If dtSerie.Rows.Count > 0 Then
                dtSerie.Rows(0)("Disponible") = s.Cantidad < 0
                If Length(s.EstadoNSerie) > 0 Then dtSerie.Rows(0)("IDEstadoActivo") = s.EstadoNSerie
                BusinessHelper.UpdateTable(dtSerie)
            End If
        End If
        Valorar(s, True, Nz(dtAA.Rows(0)("StockFisico"), 0))
        Dim dtMov As DataTable = New HistoricoMovimiento().AddNew
        Dim drMov As DataRow = dtMov.NewRow
        drMov("IDLineaMovimiento") = AdminData.GetAutoNumeric
        drMov("IDMovimiento") = data.NumeroMovimiento
        drMov("IDArticulo") = s.Articulo
        drMov("IDAlmacen") = s.Almacen
        drMov("FechaDocumento") = IIf(s.FechaDocumento = Date.MinValue, Date.Today, s.FechaDocumento)
        drMov("IDTipoMovimiento") = s.TipoMovimiento
        drMov("Cantidad") = -s.Cantidad
        drMov("PrecioA") = s.PrecioA
        drMov("PrecioB") = s.PrecioB
        drMov("Documento") = s.Documento
        If Length(s.Lote & s.NSerie) > 0 Then drMov("Lote") = s.Lote & s.NSerie
        If Length(s.Ubicacion) > 0 Then drMov("Ubicacion") = s.Ubicacion
        dtMov.Rows.Add(drMov)
        BusinessHelper.UpdateTable(dtMov)

        r.IDLineaMovimiento = drMov("IDLineaMovimiento")
        r.CantidadMovimiento = -s.Cantidad
        r.Estado = EstadoStock.Ok
        Return r
    End Function

    ''' <summary>A change to a movement already made: its new quantity (Corregir) or its removal (Eliminar).</summary>
    <Serializable()> Public Class DataActualizarMovimiento
        Public TipoActualizacion As BusinessEnum.enumTipoActualizacion
        Public IDLineaMovimiento As Integer
        Public Cantidad As Double
        Public Sincronizar As Boolean

        Public Sub New(ByVal TipoActualizacion As BusinessEnum.enumTipoActualizacion, ByVal IDLineaMovimiento As Integer, ByVal Sincronizar As Boolean)
            Me.TipoActualizacion = TipoActualizacion
            Me.IDLineaMovimiento = IDLineaMovimiento
            Me.Sincronizar = Sincronizar
        End Sub

        Public Sub New(ByVal TipoActualizacion As BusinessEnum.enumTipoActualizacion, ByVal IDLineaMovimiento As Integer, ByVal Cantidad As Double, ByVal Sincronizar As Boolean)
            Me.New(TipoActualizacion, IDLineaMovimiento, Sincronizar)
            Me.Cantidad = Cantidad
        End Sub
    End Class

    ''' <summary>
    ''' Corrects or removes a movement of the stock history. Corregir gives the movement the new
    ''' quantity (keeping its direction: an output stays below 0) and moves the warehouse's stock by
    ''' the difference; Eliminar gives its quantity back to the warehouse and deletes it. A movement
    ''' that is not in the history is reported as not updated.
    ''' </summary>
    <Task()> Public Shared Function ActualizarMovimiento(ByVal data As DataActualizarMovimiento, ByVal services As ServiceProvider) As StockUpdateData
        Dim r As New StockUpdateData
        r.IDLineaMovimiento = data.IDLineaMovimiento
        Dim dtMov As DataTable = New HistoricoMovimiento().SelOnPrimaryKey(data.IDLineaMovimiento)
        If dtMov Is Nothing OrElse dtMov.Rows.Count = 0 Then
            r.Estado = EstadoStock.NoActualizado
            Return r
        End If
        Dim drMov As DataRow = dtMov.Rows(0)
        r.IDArticulo = drMov("IDArticulo") & String.Empty
        r.IDAlmacen = drMov("IDAlmacen") & String.Empty
        Dim anterior As Double = Nz(drMov("Cantidad"), 0)

        Select Case data.TipoActualizacion
            Case BusinessEnum.enumTipoActualizacion.Corregir
                Dim nueva As Double = IIf(anterior < 0, -data.Cantidad, data.Cantidad)
                MoverStockAlmacen(r.IDArticulo, r.IDAlmacen, nueva - anterior)
                drMov("Cantidad") = nueva
                r.Cantidad = data.Cantidad
            Case BusinessEnum.enumTipoActualizacion.ValidarMovimiento
                drMov("FechaDocumento") = data.FechaDocumento
                drMov("Documento") = data.Documento
                r.Cantidad = Math.Abs(anterior)
            Case Else
                MoverStockAlmacen(r.IDArticulo, r.IDAlmacen, -anterior)
                drMov.Delete()
                r.Cantidad = 0
        End Select
        BusinessHelper.UpdateTable(dtMov)
        r.Estado = EstadoStock.Ok
        Return r
    End Function

    ''' <summary>An article in a warehouse whose average price is sought between two dates (MinValue: no limit).</summary>
    <Serializable()> Public Class DataValoracionPrecioMedio
        Public IDArticulo As String
        Public IDAlmacen As String
        Public FechaHasta As Date
        Public FechaDesde As Date

        Public Sub New(ByVal IDArticulo As String, ByVal IDAlmacen As String, ByVal FechaHasta As Date, ByVal FechaDesde As Date)
            Me.IDArticulo = IDArticulo
            Me.IDAlmacen = IDAlmacen
            Me.FechaHasta = FechaHasta
            Me.FechaDesde = FechaDesde
        End Sub
    End Class

    ''' <summary>
    ''' The average price of an article in a warehouse: the prices of its entries (movements above
    ''' 0) between the dates, weighted by their quantities. Without entries, the article's standard
    ''' prices.
    ''' </summary>
    <Task()> Public Shared Function ValoracionPrecioMedio(ByVal data As DataValoracionPrecioMedio, ByVal services As ServiceProvider) As ValoracionPreciosInfo
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
        If Length(data.IDAlmacen) > 0 Then f.Add(New StringFilterItem("IDAlmacen", data.IDAlmacen))
        f.Add(New NumberFilterItem("Cantidad", FilterOperator.GreaterThan, 0))
        If data.FechaHasta <> Date.MinValue Then f.Add(New DateFilterItem("FechaDocumento", FilterOperator.LessThanOrEqual, data.FechaHasta))
        If data.FechaDesde <> Date.MinValue Then f.Add(New DateFilterItem("FechaDocumento", FilterOperator.GreaterThanOrEqual, data.FechaDesde))
        Dim dt As DataTable = New HistoricoMovimiento().Filter(f)
        Return PrecioPonderado(dt.Select(), data.IDArticulo)
    End Function

    ''' <summary>An article in a warehouse whose stock is valued first in, first out, and the order of its entries.</summary>
    <Serializable()> Public Class DataValoracionFIFO
        Public IDArticulo As String
        Public IDAlmacen As String
        Public Stock As Double
        Public Criterio As BusinessEnum.enumstkValoracionFIFO

        Public Sub New(ByVal IDArticulo As String, ByVal IDAlmacen As String, ByVal Stock As Double, ByVal Criterio As BusinessEnum.enumstkValoracionFIFO)
            Me.IDArticulo = IDArticulo
            Me.IDAlmacen = IDAlmacen
            Me.Stock = Stock
            Me.Criterio = Criterio
        End Sub
    End Class

    ''' <summary>
    ''' The price of the stock first in, first out: what is left in the warehouse is the last entries
    ''' taken (newest first, by date or by movement as the criterion says) until they cover the stock;
    ''' their prices are weighted by the part of each that is left. A stock of 0 or less is valued at
    ''' the last entry's price; without entries, at the article's standard prices.
    ''' </summary>
    <Task()> Public Shared Function ValoracionFIFO(ByVal data As DataValoracionFIFO, ByVal services As ServiceProvider) As ValoracionPreciosInfo
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
        If Length(data.IDAlmacen) > 0 Then f.Add(New StringFilterItem("IDAlmacen", data.IDAlmacen))
        f.Add(New NumberFilterItem("Cantidad", FilterOperator.GreaterThan, 0))
        Dim orden As String = IIf(data.Criterio = BusinessEnum.enumstkValoracionFIFO.stkVFOrdenarPorMvto, "IDLineaMovimiento DESC", "FechaDocumento DESC, IDLineaMovimiento DESC")
        Dim dt As DataTable = New HistoricoMovimiento().Filter(f, orden)
        If dt.Rows.Count = 0 Then Return PrecioPonderado(New DataRow() {}, data.IDArticulo)
        If data.Stock <= 0 Then Return PrecioPonderado(New DataRow() {dt.Rows(0)}, data.IDArticulo)

        Dim resto As Double = data.Stock
        Dim cantidad As Double, importeA As Double, importeB As Double
        For Each dr As DataRow In dt.Rows
            Dim q As Double = Math.Min(resto, CDbl(Nz(dr("Cantidad"), 0)))
            cantidad += q
            importeA += q * Nz(dr("PrecioA"), 0)
            importeB += q * Nz(dr("PrecioB"), 0)
            resto -= q
            If resto <= 0 Then Exit For
        Next
        Dim info As New ValoracionPreciosInfo
        info.PrecioA = importeA / cantidad
        info.PrecioB = importeB / cantidad
        Return info
    End Function

    ''' <summary>The prices of some entries weighted by their quantities; none: the article's standard prices.</summary>
    Private Shared Function PrecioPonderado(ByVal entradas() As DataRow, ByVal IDArticulo As String) As ValoracionPreciosInfo
        Dim info As New ValoracionPreciosInfo
        Dim cantidad As Double, importeA As Double, importeB As Double
        For Each dr As DataRow In entradas
            cantidad += Nz(dr("Cantidad"), 0)
            importeA += Nz(dr("Cantidad"), 0) * Nz(dr("PrecioA"), 0)
            importeB += Nz(dr("Cantidad"), 0) * Nz(dr("PrecioB"), 0)
        Next
        If cantidad > 0 Then
            info.PrecioA = importeA / cantidad
            info.PrecioB = importeB / cantidad
        Else
            Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(IDArticulo)
            If dtArt.Rows.Count > 0 Then
                info.PrecioA = Nz(dtArt.Rows(0)("PrecioEstandarA"), 0)
                info.PrecioB = Nz(dtArt.Rows(0)("PrecioEstandarB"), 0)
            End If
        End If
        Return info
    End Function

    ''' <summary>
    ''' A movement handed no price (A and B at 0) takes the article's value in the warehouse: an exit
    ''' the value of the stock it had by the article's criterion (enumtaValoracion: the average of its
    ''' entries up to the movement's date, first in first out by date or by movement, the last entry's),
    ''' an entry, and an exit of an article valued at standard, the article's standard prices, which
    ''' also stand where the valuation gives none.
    ''' </summary>
    Private Shared Sub Valorar(ByVal s As StockData, ByVal EsSalida As Boolean, ByVal Stock As Double)
        If s.PrecioA <> 0 OrElse s.PrecioB <> 0 Then Exit Sub
        Dim criterio As Integer = enumtaValoracion.taPrecioEstandar
        If EsSalida Then criterio = Nz(New Articulo().SelOnPrimaryKey(s.Articulo).Rows(0)("CriterioValoracion"), criterio)
        Dim v As ValoracionPreciosInfo = Nothing
        Select Case criterio
            Case enumtaValoracion.taPrecioMedio
                v = ValoracionPrecioMedio(New DataValoracionPrecioMedio(s.Articulo, s.Almacen, s.FechaDocumento, Date.MinValue), Nothing)
            Case enumtaValoracion.taPrecioFIFOFecha, enumtaValoracion.taPrecioFIFOMvto, enumtaValoracion.taPrecioUltCompra
                v = ValoracionFIFO(New DataValoracionFIFO(s.Articulo, s.Almacen, IIf(criterio = enumtaValoracion.taPrecioUltCompra, 0, Stock), _
                                   IIf(criterio = enumtaValoracion.taPrecioFIFOMvto, BusinessEnum.enumstkValoracionFIFO.stkVFOrdenarPorMvto, BusinessEnum.enumstkValoracionFIFO.stkVFOrdenarPorFecha)), Nothing)
        End Select
        If v Is Nothing OrElse (v.PrecioA = 0 AndAlso v.PrecioB = 0) Then v = PrecioPonderado(New DataRow() {}, s.Articulo)
        s.PrecioA = v.PrecioA
        s.PrecioB = v.PrecioB
    End Sub

    ''' <summary>Whether the article's type keeps stock (TipoArticulo.GestionStock); an article of no known type does.</summary>
    Private Shared Function GestionaStock(ByVal IDArticulo As String) As Boolean
        Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(IDArticulo)
        If dtArt.Rows.Count = 0 OrElse Length(dtArt.Rows(0)("IDTipo")) = 0 Then Return True
        Dim dtTipo As DataTable = New TipoArticulo().SelOnPrimaryKey(dtArt.Rows(0)("IDTipo"))
        If dtTipo.Rows.Count = 0 Then Return True
        Return CBool(Nz(dtTipo.Rows(0)("GestionStock"), True))
    End Function

    ''' <summary>Adds the quantity (below 0 to take out) to the physical stock of the article in the warehouse.</summary>
    Private Shared Sub MoverStockAlmacen(ByVal IDArticulo As String, ByVal IDAlmacen As String, ByVal Cantidad As Double)
        Dim dtAA As DataTable = New ArticuloAlmacen().SelOnPrimaryKey(IDArticulo, IDAlmacen)
        If dtAA.Rows.Count = 0 Then Exit Sub
        dtAA.Rows(0)("StockFisico") = Nz(dtAA.Rows(0)("StockFisico"), 0) + Cantidad
        BusinessHelper.UpdateTable(dtAA)
    End Sub

End Class
