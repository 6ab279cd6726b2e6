Option Compare Text

Partial Public Class AlbaranCompraLote

    ''' <summary>The lots (or serial numbers) a purchase note line came in, as the lot and serial dialogs give them.</summary>
    <Serializable()> Public Class DataInsertLoteLin
        Public Lotes() As StockData
        Public IDLineaAlbaran As Integer
        Public Sub New(ByVal Lotes() As StockData, ByVal IDLineaAlbaran As Integer)
            Me.Lotes = Lotes
            Me.IDLineaAlbaran = IDLineaAlbaran
        End Sub
    End Class

    ''' <summary>
    ''' Keeps the breakdown of a note line into lots (tbAlbaranCompraLote): a row per lot (or serial)
    ''' with a quantity, its location and second-unit quantity; the line's earlier breakdown goes.
    ''' The line's stock update moves the stock lot by lot.
    ''' </summary>
    <Task()> Public Shared Sub InsertarDesgloseLoteLinea(ByVal data As DataInsertLoteLin, ByVal services As ServiceProvider)
        Dim oLote As New AlbaranCompraLote
        Dim dtAnt As DataTable = oLote.Filter(New NumberFilterItem("IDLineaAlbaran", data.IDLineaAlbaran))
        For Each dr As DataRow In dtAnt.Rows
            dr.Delete()
        Next
        If dtAnt.Rows.Count > 0 Then BusinessHelper.UpdateTable(GetType(AlbaranCompraLote).Name, dtAnt)
        If data.Lotes Is Nothing Then Exit Sub

        Dim dt As DataTable = oLote.AddNew()
        For Each s As StockData In data.Lotes
            If s Is Nothing OrElse s.Cantidad = 0 Then Continue For
            Dim dr As DataRow = dt.NewRow
            dr("IDLineaLote") = AdminData.GetAutoNumeric
            dr("IDLineaAlbaran") = data.IDLineaAlbaran
            dr("Lote") = IIf(Length(s.Lote) > 0, s.Lote, s.NSerie)
            dr("Ubicacion") = s.Ubicacion
            dr("Cantidad") = s.Cantidad
            dr("Cantidad2") = s.Cantidad2
            dt.Rows.Add(dr)
        Next
        If dt.Rows.Count > 0 Then BusinessHelper.UpdateTable(GetType(AlbaranCompraLote).Name, dt)
    End Sub

End Class
