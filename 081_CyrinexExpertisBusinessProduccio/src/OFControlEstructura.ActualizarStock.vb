Partial Public Class OFControlEstructura

    ''' <summary>
    ''' The stock update of the structure control query (045 CIOFCtrlEstructura): each ticked control
    ''' line (data.Data: IDOFControlEstructura, CantidadMarca1 the signed quantity to move, below 0 a
    ''' consumption of its component and above 0 an entry, CantidadMarca2 its second unit) that has no
    ''' movement yet makes it in the line's warehouse on the date of its report, under one movement
    ''' number per line, split by the lots or serial numbers chosen for it (data.HtDesglose, keyed by
    ''' IDOFControlEstructura: the StockData() of its breakdown) or whole; the line keeps the movement
    ''' (IDMovimiento, IDLineaMovimiento, QMovimiento), a second lot of the breakdown gets a line of its
    ''' own in the same report. A line that has its movement and a new quantity corrects it. The order's
    ''' structure line (IDOrdenEstructura) consumes what moved (QConsumida grows by an exit, falls by an
    ''' entry). A movement that fails raises its reason and nothing of that update stays. Returns the
    ''' result of each movement.
    ''' </summary>
    <Task()> Public Shared Function ActualizarStock(ByVal data As DatosActuaStock, ByVal services As ServiceProvider) As StockUpdateData()
        Dim resultados As New List(Of StockUpdateData)
        If data Is Nothing OrElse data.Data Is Nothing Then Return resultados.ToArray

        AdminData.BeginTx()
        For Each row As DataRow In data.Data.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            Dim dtCtrl As DataTable = New OFControlEstructura().SelOnPrimaryKey(row("IDOFControlEstructura"))
            If dtCtrl.Rows.Count = 0 Then Continue For
            Dim ctrl As DataRow = dtCtrl.Rows(0)
            Dim q As Double = 0
            If IsNumeric(row("CantidadMarca1")) Then q = CDbl(row("CantidadMarca1"))
            Dim q2 As Double = 0
            If data.Data.Columns.Contains("CantidadMarca2") AndAlso IsNumeric(row("CantidadMarca2")) Then q2 = CDbl(row("CantidadMarca2"))
            Dim movido As Double = 0

            If Length(ctrl("IDLineaMovimiento")) = 0 Then
                If q = 0 Then Continue For
                Dim fecha As Date = Today
                Dim norden As String = String.Empty
                Dim idorden As Integer = 0
                Dim dtOF As DataTable = New OFControl().SelOnPrimaryKey(ctrl("IDOFControl"))
                If dtOF.Rows.Count > 0 Then
                    fecha = Nz(dtOF.Rows(0)("FechaInicio"), Today)
                    norden = dtOF.Rows(0)("NOrden") & String.Empty
                    idorden = Nz(dtOF.Rows(0)("IDOrden"), 0)
                End If
                Dim tipo As enumTipoMovimiento = IIf(q < 0, enumTipoMovimiento.MovimientoConsumo, enumTipoMovimiento.MovimientoProduccion)
                Dim movimientos() As StockData = Nothing
                If Not data.HtDesglose Is Nothing AndAlso data.HtDesglose.ContainsKey(CStr(ctrl("IDOFControlEstructura"))) Then
                    movimientos = CType(data.HtDesglose(CStr(ctrl("IDOFControlEstructura"))), StockData())
                End If
                If movimientos Is Nothing OrElse movimientos.Length = 0 Then
                    Dim s As New StockData(ctrl("IDComponente") & String.Empty, ctrl("IDAlmacen") & String.Empty, Math.Abs(q), 0, 0, fecha, tipo, norden, idorden)
                    If q2 <> 0 Then s.Cantidad2 = Math.Abs(q2)
                    movimientos = New StockData() {s}
                End If

                Dim numero As Integer = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf ProcesoStocks.NuevoNumeroMovimiento, Nothing, services)
                Dim fila As DataRow = ctrl
                For Each s As StockData In movimientos
                    s.FechaDocumento = fecha
                    s.TipoMovimiento = tipo
                    s.Documento = norden
                    s.IDDocumento = idorden
                    If Length(s.Almacen) = 0 Then s.Almacen = ctrl("IDAlmacen") & String.Empty
                    Dim r As StockUpdateData
                    If q < 0 Then
                        r = ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf ProcesoStocks.Salida, New DataNumeroMovimientoSinc(numero, s, True), services)
                    Else
                        r = ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf ProcesoStocks.Entrada, New DataNumeroMovimientoSinc(numero, s, True), services)
                    End If
                    If r.Estado = EstadoStock.Erroneo Then ApplicationService.GenerateError(r.Detalle)
                    resultados.Add(r)
                    If r.Estado <> EstadoStock.Actualizado Then Continue For
                    If fila Is Nothing Then
                        fila = dtCtrl.NewRow
                        fila("IDOFControlEstructura") = AdminData.GetAutoNumeric
                        fila("IDOFControl") = ctrl("IDOFControl")
                        fila("IDOrdenEstructura") = ctrl("IDOrdenEstructura")
                        fila("IDComponente") = ctrl("IDComponente")
                        dtCtrl.Rows.Add(fila)
                    End If
                    fila("IDAlmacen") = s.Almacen
                    fila("QMovimiento") = Math.Sign(q) * s.Cantidad
                    If s.Cantidad2 <> 0 Then fila("QMovimiento2") = Math.Sign(q) * s.Cantidad2
                    fila("IDMovimiento") = numero
                    fila("IDLineaMovimiento") = r.IDLineaMovimiento
                    movido += Math.Sign(q) * s.Cantidad
                    fila = Nothing
                Next
            Else
                Dim anterior As Double = Nz(ctrl("QMovimiento"), 0)
                If q = anterior Then Continue For
                Dim r As StockUpdateData = ProcessServer.ExecuteTask(Of ProcesoStocks.DataActualizarMovimiento, StockUpdateData)(AddressOf ProcesoStocks.ActualizarMovimiento, _
                        New ProcesoStocks.DataActualizarMovimiento(enumTipoActualizacion.Corregir, CInt(ctrl("IDLineaMovimiento")), Math.Abs(q), True), services)
                If r.Estado = EstadoStock.Erroneo Then ApplicationService.GenerateError(r.Detalle)
                resultados.Add(r)
                If r.Estado <> EstadoStock.Actualizado Then Continue For
                ctrl("QMovimiento") = q
                If q2 <> 0 Then ctrl("QMovimiento2") = q2
                movido = q - anterior
            End If

            BusinessHelper.UpdateTable(dtCtrl)
            If movido <> 0 AndAlso Length(ctrl("IDOrdenEstructura")) > 0 Then
                Dim dtEst As DataTable = New OrdenEstructura().SelOnPrimaryKey(ctrl("IDOrdenEstructura"))
                If dtEst.Rows.Count > 0 Then
                    ' A consumption moves a negative quantity, so what left stock adds to QConsumida.
                    dtEst.Rows(0)("QConsumida") = Nz(dtEst.Rows(0)("QConsumida"), 0) - movido
                    BusinessHelper.UpdateTable(dtEst)
                End If
            End If
        Next
        AdminData.CommitTx(True)
        Return resultados.ToArray
    End Function

End Class
