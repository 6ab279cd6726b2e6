Partial Public Class StockControlProduccion

    ''' <summary>
    ''' The materials a report consumes: each component line of the order (tbOrdenEstructura) that is
    ''' to be discounted (NoDescontar off) takes, for the pieces the report adds (its good and rejected
    ''' increments), its quantity per piece (Cantidad) with its waste (Merma %). A quantity above 0
    ''' leaves the component's warehouse (that of the line, else the order's) as the order's
    ''' consumption, on the report's date; when the component has lots assigned to the order
    ''' (OrdenEstructuraLote.GetLotes) it leaves them in their order, each lot its own movement. A
    ''' quantity below 0 (a report lowered or deleted) gives material back by reducing the movements the
    ''' report made for that line, the last first. QConsumida of the line follows what moved; the lines
    ''' are saved with the report (Grabar).
    ''' </summary>
    <Task()> Public Shared Sub DescuentoMateriales(ByVal data As DataControlProduccion, ByVal services As ServiceProvider)
        Dim piezas As Double = data.IncQBuena + data.IncQRechazada
        If piezas = 0 Then Exit Sub
        If data.OrdenEstructura Is Nothing Then
            data.OrdenEstructura = New OrdenEstructura().Filter(New NumberFilterItem("IDOrden", data.IDOrden))
        End If
        For Each componente As DataRow In data.OrdenEstructura.Rows
            If componente.RowState = DataRowState.Deleted Then Continue For
            If componente.Table.Columns.Contains("NoDescontar") AndAlso CBool(Nz(componente("NoDescontar"), False)) Then Continue For
            Dim cantidad As Double = Nz(componente("Cantidad"), 0) * piezas * (1 + Nz(componente("Merma"), 0) / 100)
            If cantidad = 0 Then Continue For
            If cantidad > 0 Then
                DescontarComponente(data, componente, cantidad, services)
            Else
                DevolverComponente(data, componente, -cantidad, services)
            End If
        Next
    End Sub

    Private Shared Sub DescontarComponente(ByVal data As DataControlProduccion, ByVal componente As DataRow, ByVal cantidad As Double, ByVal services As ServiceProvider)
        Dim almacen As String = componente("IDAlmacen") & String.Empty
        If Length(almacen) = 0 Then almacen = data.OrdenHeaderRow("IDAlmacen") & String.Empty
        Dim salidas As New List(Of StockData)
        Dim dtLotes As DataTable = ProcessServer.ExecuteTask(Of OrdenEstructuraLote.dataGetLotes, DataTable)(AddressOf OrdenEstructuraLote.GetLotes, _
                                        New OrdenEstructuraLote.dataGetLotes(componente("IDOrdenEstructura"), cantidad), services)
        If dtLotes Is Nothing OrElse dtLotes.Rows.Count = 0 Then
            salidas.Add(Salida(data, componente, almacen, cantidad, String.Empty, String.Empty))
        Else
            For Each lote As DataRow In dtLotes.Rows
                Dim q As Double = Nz(lote("QDescontar"), 0)
                If q = 0 Then Continue For
                Dim alm As String = IIf(Length(lote("IDAlmacen")) > 0, lote("IDAlmacen") & String.Empty, almacen)
                salidas.Add(Salida(data, componente, alm, q, lote("Lote") & String.Empty, lote("Ubicacion") & String.Empty))
            Next
            data.LotesComponentes(componente("IDOrdenEstructura")) = dtLotes
        End If

        Dim previas As Integer = data.SalidaLog.Length
        ProcessServer.ExecuteTask(Of DataActualizarStockOF)(AddressOf ActualizarStockSalidaMP, New DataActualizarStockOF(Nothing, salidas.ToArray, data, componente), services)
        Dim movido As Double = 0
        For i As Integer = previas To data.SalidaLog.Length - 1
            If data.SalidaLog(i).Estado <> EstadoStock.Erroneo Then movido += data.SalidaLog(i).Cantidad
        Next
        componente("QConsumida") = Nz(componente("QConsumida"), 0) + movido
        If dtLotes IsNot Nothing AndAlso dtLotes.Rows.Count > 0 AndAlso dtLotes.Columns.Contains("IDOrden") Then
            ProcessServer.ExecuteTask(Of DataTable)(AddressOf OrdenEstructuraLote.ActualizarQConsumidaLotes, dtLotes, services)
        End If
    End Sub

    Private Shared Function Salida(ByVal data As DataControlProduccion, ByVal componente As DataRow, ByVal almacen As String, ByVal cantidad As Double, ByVal lote As String, ByVal ubicacion As String) As StockData
        Dim s As New StockData(componente("IDComponente") & String.Empty, almacen, cantidad, 0, 0, data.FechaProduccion, data.TipoMovimientoSalida, data.NOrden, data.IDOrden)
        s.Lote = lote
        s.Ubicacion = ubicacion
        Return s
    End Function

    Private Shared Sub DevolverComponente(ByVal data As DataControlProduccion, ByVal componente As DataRow, ByVal cantidad As Double, ByVal services As ServiceProvider)
        If data.ControlEstructura Is Nothing Then Exit Sub
        Dim filas As New List(Of DataRow)
        For Each ctrl As DataRow In data.ControlEstructura.Rows
            If ctrl.RowState = DataRowState.Deleted Then Continue For
            If Length(ctrl("IDOrdenEstructura")) = 0 OrElse Length(ctrl("IDLineaMovimiento")) = 0 Then Continue For
            If CInt(ctrl("IDOrdenEstructura")) = CInt(componente("IDOrdenEstructura")) Then filas.Add(ctrl)
        Next
        Dim devuelto As Double = 0
        For i As Integer = filas.Count - 1 To 0 Step -1
            If cantidad <= 0 Then Exit For
            Dim ctrl As DataRow = filas(i)
            Dim movida As Double = Math.Abs(Nz(ctrl("QMovimiento"), 0))
            Dim q As Double = Math.Min(movida, cantidad)
            Dim tipo As enumTipoActualizacion = IIf(q >= movida, enumTipoActualizacion.Eliminar, enumTipoActualizacion.Corregir)
            Dim r As StockUpdateData = ProcessServer.ExecuteTask(Of ProcesoStocks.DataActualizarMovimiento, StockUpdateData)(AddressOf ProcesoStocks.ActualizarMovimiento, _
                                            New ProcesoStocks.DataActualizarMovimiento(tipo, CInt(ctrl("IDLineaMovimiento")), movida - q, True), services)
            ArrayManager.Copy(r, data.SalidaLog)
            If r.Estado = EstadoStock.NoActualizado Then Continue For
            If tipo = enumTipoActualizacion.Eliminar Then
                ctrl.Delete()
            Else
                ctrl("QMovimiento") = -(movida - q)
            End If
            cantidad -= q
            devuelto += q
        Next
        componente("QConsumida") = Nz(componente("QConsumida"), 0) - devuelto
    End Sub

    ''' <summary>
    ''' The finished goods of the report enter the order's warehouse: the good increment (IncQBuena,
    ''' and IncQBuena2 in the second unit) of the order's article as the order's output, on the report's
    ''' date; into the lots of LoteProductoTerminado (Lote, Ubicacion, Cantidad) when the report brings
    ''' them, else into the order's lot (Lote of the order) when it has one. The report's control row of
    ''' the article (made when it has none) records the movement.
    ''' </summary>
    <Task()> Public Shared Sub EntradaPT(ByVal data As DataControlProduccion, ByVal services As ServiceProvider)
        Dim almacen As String = data.OrdenHeaderRow("IDAlmacen") & String.Empty
        Dim entradas As New List(Of StockData)
        If Not data.LoteProductoTerminado Is Nothing AndAlso data.LoteProductoTerminado.Rows.Count > 0 Then
            For Each lote As DataRow In data.LoteProductoTerminado.Rows
                Dim s As New StockData(data.IDArticulo, almacen, Nz(lote("Cantidad"), 0), 0, 0, data.FechaProduccion, data.TipoMovimientoEntrada, data.NOrden, data.IDOrden)
                s.Lote = lote("Lote") & String.Empty
                If lote.Table.Columns.Contains("Ubicacion") Then s.Ubicacion = lote("Ubicacion") & String.Empty
                entradas.Add(s)
            Next
        Else
            Dim s As New StockData(data.IDArticulo, almacen, data.IncQBuena, 0, 0, data.FechaProduccion, data.TipoMovimientoEntrada, data.NOrden, data.IDOrden)
            If data.IncQBuena2.HasValue Then s.Cantidad2 = data.IncQBuena2.Value
            If data.OrdenHeaderRow.Table.Columns.Contains("Lote") Then s.Lote = data.OrdenHeaderRow("Lote") & String.Empty
            entradas.Add(s)
        End If

        Dim fila As DataRow = Nothing
        For Each ctrl As DataRow In data.ControlEstructura.Rows
            If ctrl.RowState = DataRowState.Deleted Then Continue For
            If Length(ctrl("IDOrdenEstructura")) = 0 AndAlso ctrl("IDComponente") & String.Empty = data.IDArticulo Then fila = ctrl
        Next
        If fila Is Nothing Then
            fila = data.ControlEstructura.NewRow
            fila("IDOFControlEstructura") = AdminData.GetAutoNumeric
            fila("IDOFControl") = data.OFControl("IDOFControl")
            fila("IDComponente") = data.IDArticulo
            fila("IDAlmacen") = almacen
            fila("QMovimiento") = 0
            data.ControlEstructura.Rows.Add(fila)
        End If
        ProcessServer.ExecuteTask(Of DataActualizarStockOF)(AddressOf ActualizarStockEntradaPT, _
                New DataActualizarStockOF(fila, entradas.ToArray, data, data.ControlEstructura.Rows.Count), services)
    End Sub

End Class
