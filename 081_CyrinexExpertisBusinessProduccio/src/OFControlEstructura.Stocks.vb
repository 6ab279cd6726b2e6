Partial Public Class OFControlEstructura

    ''' <summary>
    ''' The stock movement of a control line saved on its own (data.Dr): a new line without a movement
    ''' and with a quantity (QMovimiento, below 0 a consumption of its component, above 0 an output of
    ''' its article) makes it in the line's warehouse, on the date of the line's report, and the line
    ''' keeps it (IDMovimiento, IDLineaMovimiento); a movement that fails raises its reason. A changed
    ''' line that has its movement and a new quantity corrects the movement to it. The results are left
    ''' in data.StockUpdateData.
    ''' </summary>
    <Task()> Public Shared Sub AsignarStocks(ByVal data As DataCtrlEst, ByVal services As ServiceProvider)
        Dim dr As DataRow = data.Dr
        If dr Is Nothing Then Exit Sub
        Dim q As Double = Nz(dr("QMovimiento"), 0)
        Select Case dr.RowState
            Case DataRowState.Added
                If Length(dr("IDLineaMovimiento")) > 0 OrElse q = 0 Then Exit Sub
                Dim fecha As Date = Today
                Dim norden As String = String.Empty
                Dim idorden As Integer = 0
                Dim dtCtrl As DataTable = New OFControl().SelOnPrimaryKey(dr("IDOFControl"))
                If dtCtrl.Rows.Count > 0 Then
                    fecha = Nz(dtCtrl.Rows(0)("FechaInicio"), Today)
                    norden = dtCtrl.Rows(0)("NOrden") & String.Empty
                    idorden = Nz(dtCtrl.Rows(0)("IDOrden"), 0)
                End If
                Dim tipo As enumTipoMovimiento = IIf(q < 0, enumTipoMovimiento.MovimientoConsumo, enumTipoMovimiento.MovimientoProduccion)
                Dim s As New StockData(dr("IDComponente") & String.Empty, dr("IDAlmacen") & String.Empty, Math.Abs(q), 0, 0, fecha, tipo, norden, idorden)
                Dim numero As Integer = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf ProcesoStocks.NuevoNumeroMovimiento, Nothing, services)
                Dim r As StockUpdateData
                If q < 0 Then
                    r = ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf ProcesoStocks.Salida, New DataNumeroMovimientoSinc(numero, s, True), services)
                Else
                    r = ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf ProcesoStocks.Entrada, New DataNumeroMovimientoSinc(numero, s, True), services)
                End If
                If r.Estado = EstadoStock.Erroneo Then ApplicationService.GenerateError(r.Detalle)
                If r.Estado = EstadoStock.Actualizado Then
                    dr("IDMovimiento") = numero
                    dr("IDLineaMovimiento") = r.IDLineaMovimiento
                End If
                data.StockUpdateData = New StockUpdateData() {r}
            Case DataRowState.Modified
                If Length(dr("IDLineaMovimiento")) = 0 Then Exit Sub
                If Nz(dr("QMovimiento", DataRowVersion.Original), 0) = q Then Exit Sub
                Dim r As StockUpdateData = ProcessServer.ExecuteTask(Of ProcesoStocks.DataActualizarMovimiento, StockUpdateData)(AddressOf ProcesoStocks.ActualizarMovimiento, _
                        New ProcesoStocks.DataActualizarMovimiento(enumTipoActualizacion.Corregir, CInt(dr("IDLineaMovimiento")), Math.Abs(q), True), services)
                data.StockUpdateData = New StockUpdateData() {r}
        End Select
    End Sub

End Class
