Partial Public Class OrdenEstructura

    ''' <summary>
    ''' Posts a material voucher (045 MntoValeMateriales): each ticked component line (IDOrdenEstructura,
    ''' its order IDOrden/NOrden, IDComponente, IDAlmacen) with its quantity to issue (QDescontar) leaves
    ''' stock at the voucher's date under one movement number per line, split by the lots or serial
    ''' numbers chosen for it (Desglose: the StockData() the breakdown dialog gave) or whole from the
    ''' line's warehouse, as a material imputed to the order; what left stock is added to the line's
    ''' consumed quantity (QConsumida). Lines with nothing to issue are skipped. Returns the result of
    ''' each movement (an article not in the warehouse comes back Erroneo and adds nothing).
    ''' </summary>
    <Task()> Public Shared Function ActualizarValeMaterial(ByVal data As DatosActuaValeMaterial, ByVal services As ServiceProvider) As StockUpdateData()
        Dim resultados As New List(Of StockUpdateData)
        If data Is Nothing OrElse data.Data Is Nothing Then Return resultados.ToArray
        Dim ser As New Xml.Serialization.XmlSerializer(GetType(StockData()))
        For Each row As DataRow In data.Data.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            Dim cantidad As Double = Nz(row("QDescontar"), 0)
            If cantidad = 0 Then Continue For
            Dim salidas() As StockData = Nothing
            If data.Data.Columns.Contains("Desglose") AndAlso Length(row("Desglose")) > 0 Then
                Using sr As New IO.StringReader(CStr(row("Desglose")))
                    salidas = CType(ser.Deserialize(sr), StockData())
                End Using
            End If
            If salidas Is Nothing OrElse salidas.Length = 0 Then
                Dim cantidad2 As Double = 0
                If data.Data.Columns.Contains("QDescontar2") Then cantidad2 = Nz(row("QDescontar2"), 0)
                Dim s As New StockData(row("IDComponente") & String.Empty, row("IDAlmacen") & String.Empty, cantidad, 0, 0, data.Fecha, enumTipoMovimiento.ImputarOrden, row("NOrden") & String.Empty, CInt(row("IDOrden")))
                If cantidad2 <> 0 Then s.Cantidad2 = cantidad2
                salidas = New StockData() {s}
            End If

            Dim numero As Integer = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf ProcesoStocks.NuevoNumeroMovimiento, Nothing, services)
            Dim movido As Double = 0
            For Each s As StockData In salidas
                s.FechaDocumento = data.Fecha
                Dim r As StockUpdateData = ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf ProcesoStocks.Salida, New DataNumeroMovimientoSinc(numero, s, True), services)
                resultados.Add(r)
                If r.Estado <> EstadoStock.Erroneo Then movido += s.Cantidad
            Next
            If movido <> 0 Then
                Dim dt As DataTable = New OrdenEstructura().SelOnPrimaryKey(row("IDOrdenEstructura"))
                If dt.Rows.Count > 0 Then
                    dt.Rows(0)("QConsumida") = Nz(dt.Rows(0)("QConsumida"), 0) + movido
                    BusinessHelper.UpdateTable(dt)
                End If
            End If
        Next
        Return resultados.ToArray
    End Function

End Class
