Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Janus.Windows.GridEX

Partial Public Class MntoExpediciones

#Region " Cantidades y lotes de las líneas "

    ''' <summary>
    ''' Writes the quantity to ship on the grid line and on its ticked record (the copy the notes are
    ''' made from), with its quantity in purchase units (CantidadMarca3, by FactorConversion), and
    ''' then gives the line its lots again.
    ''' </summary>
    Protected Overridable Sub ProcesarLinea(ByVal row As GridEXRow, ByVal cantidad As Double)
        row.BeginEdit()
        row.Cells("CantidadMarca1").Value = cantidad
        If Nz(row.Cells("FactorConversion").Value, 0) <> 0 Then row.Cells("CantidadMarca3").Value = cantidad * row.Cells("FactorConversion").Value
        row.EndEdit()
        Dim checkedRow As DataRow = RegistroMarcado(row)
        If Not checkedRow Is Nothing Then checkedRow("CantidadMarca1") = cantidad

        Dim cantidad2 As Nullable(Of Double) = Nothing
        If Not IsDBNull(row.Cells("CantidadMarca2").Value) Then cantidad2 = CDbl(row.Cells("CantidadMarca2").Value)
        ProcesarLineaLote(row, cantidad, cantidad2)
    End Sub

    ''' <summary>
    ''' The lots of a lot-managed line follow its quantities: the line's earlier breakdown is dropped;
    ''' a ticked line with a quantity, when the lots are spread automatically ("Reparto Auto. Lotes"),
    ''' gets the quantity (in stock units, times Factor; the second one as it is) spread over the
    ''' lots of its article in its warehouse, first to expire first. Otherwise the user picks them in
    ''' the lot dialog. The ticked record keeps the second quantity given.
    ''' </summary>
    Protected Overridable Sub ProcesarLineaLote(ByVal row As GridEXRow, ByVal cantidad1 As Nullable(Of Double), ByVal cantidad2 As Nullable(Of Double))
        Dim checkedRow As DataRow = RegistroMarcado(row)
        If Not checkedRow Is Nothing AndAlso checkedRow.Table.Columns.Contains("CantidadMarca2") AndAlso cantidad2.HasValue Then
            checkedRow("CantidadMarca2") = cantidad2.Value
        End If
        If Not CBool(Nz(row.Cells("GestionStockPorLotes").Value, False)) Then Exit Sub

        Dim IDLineaPedido As Object = row.Cells("IDLineaPedido").Value
        mLotes.LoteCollection.RemoveAt(IDLineaPedido)
        If checkedRow Is Nothing OrElse Not cantidad1.HasValue OrElse cantidad1.Value <= 0 Then Exit Sub
        If Not ChkRepartoLotes.Checked Then Exit Sub

        Dim factor As Double = Nz(row.Cells("Factor").Value, 1)
        If factor = 0 Then factor = 1
        Dim lote As Lote = mLotes.LoadLote(CStr(row.Cells("IDArticulo").Value), CStr(row.Cells("IDAlmacen").Value))
        lote.Cantidad = cantidad1.Value * factor
        If cantidad2.HasValue Then lote.Cantidad2 = cantidad2.Value
        lote.RepartirCantidades(mLotes.ClaseMovimiento)
        mLotes.LoteCollection.Add(lote, IDLineaPedido)
    End Sub

    ''' <summary>The ticked record of a grid line (Nothing when the line is not ticked).</summary>
    Private Function RegistroMarcado(ByVal row As GridEXRow) As DataRow
        Dim dtChecked As DataTable = Grid.CheckedRecords
        If dtChecked Is Nothing Then Return Nothing
        For Each dr As DataRow In dtChecked.Rows
            If dr.RowState <> DataRowState.Deleted AndAlso dr("IDLineaPedido") = row.Cells("IDLineaPedido").Value Then Return dr
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The order lines to ship, one per ticked line that can be shipped (Expedible) with a quantity:
    ''' its order, customer, quantity (and in the second unit), delivery date (the one marked, else
    ''' the line's, else today) and the lots or serial numbers picked for it. The service provider
    ''' (a service-type note) is asked before; the notes made keep no column for it.
    ''' </summary>
    Protected Overridable Function PedidosAlbaranar(ByVal tbCheck As DataTable, ByVal strProveedorDeServicio As String) As CrearAlbaranVentaInfo()
        Dim lst As New List(Of CrearAlbaranVentaInfo)
        If tbCheck Is Nothing Then Return lst.ToArray()
        For Each row As DataRow In tbCheck.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            If tbCheck.Columns.Contains("Expedible") AndAlso Not CBool(Nz(row("Expedible"), True)) Then Continue For
            Dim cantidad As Double = Nz(row("CantidadMarca1"), 0)
            If cantidad <= 0 Then Continue For

            Dim info As New CrearAlbaranVentaInfo
            info.IDLinea = row("IDLineaPedido")
            info.IDPedido = row("IDPedido")
            info.IDCliente = row("IDCliente") & String.Empty
            info.Cantidad = cantidad
            If tbCheck.Columns.Contains("CantidadMarca2") Then info.CantidadUD = Nz(row("CantidadMarca2"), 0)
            If tbCheck.Columns.Contains("CantidadMarcaFecha2") AndAlso IsDate(row("CantidadMarcaFecha2")) Then
                info.FechaEntregaModificado = row("CantidadMarcaFecha2")
            ElseIf IsDate(row("FechaEntrega")) Then
                info.FechaEntregaModificado = row("FechaEntrega")
            Else
                info.FechaEntregaModificado = Date.Today
            End If
            If CBool(Nz(row("GestionStockPorLotes"), False)) Then
                info.Lotes = mLotes.LoteCollection.GetDataTable(CStr(row("IDLineaPedido")))
            ElseIf CBool(Nz(row("NSerieObligatorio"), False)) Then
                info.Series = mSeries.SerieCollection.GetDataTable(CStr(row("IDLineaPedido")))
            End If
            lst.Add(info)
        Next
        Return lst.ToArray()
    End Function

#End Region

End Class
