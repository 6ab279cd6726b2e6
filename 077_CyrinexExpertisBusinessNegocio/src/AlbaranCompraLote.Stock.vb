Partial Public Class AlbaranCompraLote

    ''' <summary>
    ''' Adds to the stock of each lot the rows name (IDArticulo, IDAlmacen, Lote, Ubicacion) the
    ''' quantity of the row (Cantidad), the lot's stock row made when it has none yet.
    ''' </summary>
    <Task()> Public Shared Sub AjustarStockLote(ByVal data As DataTable, ByVal services As ServiceProvider)
        If data Is Nothing Then Exit Sub
        For Each dr As DataRow In data.Rows
            Dim f As New Filter
            f.Add(New StringFilterItem("IDArticulo", dr("IDArticulo")))
            f.Add(New StringFilterItem("IDAlmacen", dr("IDAlmacen")))
            f.Add(New StringFilterItem("Lote", dr("Lote")))
            f.Add(New StringFilterItem("Ubicacion", dr("Ubicacion") & String.Empty))
            Dim dtLote As DataTable = New ArticuloAlmacenLote().Filter(f)
            If dtLote.Rows.Count = 0 Then
                Dim nl As DataRow = dtLote.NewRow
                nl("IDArticulo") = dr("IDArticulo")
                nl("IDAlmacen") = dr("IDAlmacen")
                nl("Lote") = dr("Lote")
                nl("Ubicacion") = dr("Ubicacion") & String.Empty
                nl("StockFisico") = 0
                dtLote.Rows.Add(nl)
            End If
            dtLote.Rows(0)("StockFisico") = Nz(dtLote.Rows(0)("StockFisico"), 0) + Nz(dr("Cantidad"), 0)
            BusinessHelper.UpdateTable(dtLote)
        Next
    End Sub

End Class
