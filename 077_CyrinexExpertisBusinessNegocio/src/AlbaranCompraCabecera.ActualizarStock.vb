Option Compare Text

Partial Public Class AlbaranCompraCabecera

    ''' <summary>
    ''' The stock update of purchase delivery notes (111's header screen "Actualizar Stock"): every line
    ''' of the notes whose stock is not yet updated (see ActualizarStockLineas).
    ''' </summary>
    <Task()> Public Shared Function ActualizarStockAlbaranes(ByVal data() As Integer, ByVal services As ServiceProvider) As StockUpdateData()
        If data Is Nothing OrElse data.Length = 0 Then Return New StockUpdateData() {}
        Dim ids(data.Length - 1) As Object
        For i As Integer = 0 To data.Length - 1
            ids(i) = data(i)
        Next
        Dim f As New Filter
        f.Add(New InListFilterItem("IDAlbaran", ids, FilterType.Numeric))
        f.Add(New NumberFilterItem("EstadoStock", enumaclEstadoStock.aclNoActualizado))
        Return ProcessServer.ExecuteTask(Of DataTable, StockUpdateData())(AddressOf ActualizarStockLineas, New AlbaranCompraLinea().Filter(f, "IDAlbaran, IDLineaAlbaran"), services)
    End Function

    ''' <summary>The stock update of one note (the receipt's automatic update, the lot breakdown's).</summary>
    <Task()> Public Shared Function ActualizarStockAlbaran(ByVal data As Integer, ByVal services As ServiceProvider) As StockUpdateData()
        Return ActualizarStockAlbaranes(New Integer() {data}, services)
    End Function

    ''' <summary>
    ''' The stock update of the note lines ticked in 111's line screen, saved on the server under the
    ''' process id (xNumericCheck, IdEnlace: IDLineaAlbaran).
    ''' </summary>
    <Task()> Public Shared Function ActualizarStockLineasAlbaran(ByVal data As Guid, ByVal services As ServiceProvider) As StockUpdateData()
        Dim dtChecks As DataTable = AdminData.GetData("xNumericCheck", New GuidFilterItem("IdProcess", data))
        If dtChecks.Rows.Count = 0 Then Return New StockUpdateData() {}
        Dim ids(dtChecks.Rows.Count - 1) As Object
        For i As Integer = 0 To dtChecks.Rows.Count - 1
            ids(i) = dtChecks.Rows(i)("IdEnlace")
        Next
        Dim f As New Filter
        f.Add(New InListFilterItem("IDLineaAlbaran", ids, FilterType.Numeric))
        f.Add(New NumberFilterItem("EstadoStock", enumaclEstadoStock.aclNoActualizado))
        Return ProcessServer.ExecuteTask(Of DataTable, StockUpdateData())(AddressOf ActualizarStockLineas, New AlbaranCompraLinea().Filter(f, "IDAlbaran, IDLineaAlbaran"), services)
    End Function

    ''' <summary>
    ''' Puts the quantities of purchase note lines into their warehouses (ProcessServer's
    ''' ProcesoStocks.Entrada: the history, the warehouse's stock, the lot's): a line in its internal
    ''' quantity (QServida when it has none) at its net unit price, once per lot when it was received in
    ''' lots (tbAlbaranCompraLote); all the lines of a note under one movement number, dated as the note.
    ''' A line whose movements went through becomes updated (aclActualizado); one of an article that
    ''' keeps no stock, without stock management (aclSinGestion); kit and subcontracting lines move no
    ''' stock here. Each line is updated in its own transaction: one that fails stays as it was and its
    ''' result tells why. Returns a result per movement.
    ''' </summary>
    <Task()> Public Shared Function ActualizarStockLineas(ByVal dtLineas As DataTable, ByVal services As ServiceProvider) As StockUpdateData()
        Dim result As New List(Of StockUpdateData)
        Dim movimientos As New Hashtable
        Dim cabeceras As New Hashtable
        For Each drLin As DataRow In dtLineas.Rows
            Dim tipo As Integer = Nz(drLin("TipoLineaAlbaran"), enumaclTipoLineaAlbaran.aclNormal)
            If tipo = enumaclTipoLineaAlbaran.aclKit OrElse tipo = enumaclTipoLineaAlbaran.aclSubcontratacion Then Continue For

            If Not cabeceras.ContainsKey(drLin("IDAlbaran")) Then
                cabeceras(drLin("IDAlbaran")) = New AlbaranCompraCabecera().SelOnPrimaryKey(drLin("IDAlbaran")).Rows(0)
                movimientos(drLin("IDAlbaran")) = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf ProcesoStocks.NuevoNumeroMovimiento, Nothing, services)
            End If
            Dim drCab As DataRow = cabeceras(drLin("IDAlbaran"))

            Dim cantidad As Double = Nz(drLin("QServida"), 0)
            If dtLineas.Columns.Contains("QInterna") AndAlso Length(drLin("QInterna")) > 0 Then cantidad = drLin("QInterna")
            Dim udValoracion As Double = Nz(drLin("UdValoracion"), 1)
            If udValoracion = 0 Then udValoracion = 1
            Dim precio As Double = Nz(drLin("Precio"), 0) * (1 - Nz(drLin("Dto1"), 0) / 100) * (1 - Nz(drLin("Dto2"), 0) / 100) * (1 - Nz(drLin("Dto3"), 0) / 100) / udValoracion
            If cantidad <> 0 AndAlso Nz(drLin("QServida"), 0) <> cantidad Then precio = precio * Nz(drLin("QServida"), 0) / cantidad

            ' The movements of the line: one per lot it came in, else one of the whole quantity.
            Dim datos As New List(Of StockData)
            Dim dtLotes As DataTable = New AlbaranCompraLote().Filter(New NumberFilterItem("IDLineaAlbaran", drLin("IDLineaAlbaran")))
            If dtLotes.Rows.Count > 0 Then
                For Each drLote As DataRow In dtLotes.Rows
                    Dim s As StockData = NuevoStockData(drLin, drCab, Nz(drLote("Cantidad"), 0), precio)
                    s.Lote = drLote("Lote") & String.Empty
                    s.Ubicacion = drLote("Ubicacion") & String.Empty
                    s.Cantidad2 = Nz(drLote("Cantidad2"), 0)
                    datos.Add(s)
                Next
            Else
                Dim s As StockData = NuevoStockData(drLin, drCab, cantidad, precio)
                If dtLineas.Columns.Contains("QInterna2") Then s.Cantidad2 = Nz(drLin("QInterna2"), 0)
                datos.Add(s)
            End If

            Dim estados As New List(Of StockUpdateData)
            Try
                AdminData.BeginTx()
                For Each s As StockData In datos
                    Dim r As StockUpdateData = ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf ProcesoStocks.Entrada, New DataNumeroMovimientoSinc(movimientos(drLin("IDAlbaran")), s, False), services)
                    r.IDLineaOrigen = drLin("IDLineaAlbaran")
                    estados.Add(r)
                    If r.Estado = EstadoStock.Erroneo Then ApplicationService.GenerateError(r.Detalle)
                Next
                Dim dtUpd As DataTable = New AlbaranCompraLinea().SelOnPrimaryKey(drLin("IDLineaAlbaran"))
                If estados.TrueForAll(Function(x) x.Estado = EstadoStock.NoGestionadoStock) Then
                    dtUpd.Rows(0)("EstadoStock") = enumaclEstadoStock.aclSinGestion
                Else
                    dtUpd.Rows(0)("EstadoStock") = enumaclEstadoStock.aclActualizado
                End If
                BusinessHelper.UpdateTable(GetType(AlbaranCompraLinea).Name, dtUpd)
                AdminData.CommitTx(True)
                result.AddRange(estados)
            Catch ex As Exception
                AdminData.RollBackTx(True)
                Dim r As New StockUpdateData
                r.IDArticulo = drLin("IDArticulo") & String.Empty
                r.IDAlmacen = drLin("IDAlmacen") & String.Empty
                r.Cantidad = cantidad
                r.IDLineaOrigen = drLin("IDLineaAlbaran")
                r.Estado = EstadoStock.Erroneo
                r.Detalle = ex.Message
                result.Add(r)
            End Try
        Next
        Return result.ToArray()
    End Function

    Private Shared Function NuevoStockData(ByVal drLin As DataRow, ByVal drCab As DataRow, ByVal cantidad As Double, ByVal precio As Double) As StockData
        Dim s As New StockData
        s.Articulo = drLin("IDArticulo") & String.Empty
        s.Almacen = drLin("IDAlmacen") & String.Empty
        s.Cantidad = cantidad
        s.PrecioA = precio * Nz(drCab("CambioA"), 1)
        s.PrecioB = precio * Nz(drCab("CambioB"), 1)
        s.FechaDocumento = Nz(drCab("FechaAlbaran"), Today)
        s.TipoMovimiento = enumTipoMovimiento.tmEntAlbaranCompra
        s.Documento = drCab("NAlbaran") & String.Empty
        s.IDDocumento = drLin("IDLineaAlbaran")
        Return s
    End Function

End Class
