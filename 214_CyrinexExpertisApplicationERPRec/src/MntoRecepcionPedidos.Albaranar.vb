Partial Public Class MntoRecepcionPedidos

    ''' <summary>
    ''' The receipt of the checked order lines: for each, the quantity marked in the order's unit
    ''' (CantidadMarca), in the article's internal unit (CantidadxFactor) and in its second unit
    ''' (CantidadMarca2, when the double unit is managed), the delivery date typed on the line
    ''' (FechaEntregaModificado) and the lots or serial numbers entered in the line's dialogs. A line
    ''' whose article is managed by lots (or serial numbers) and has none entered is left out, and the
    ''' user told which.
    ''' </summary>
    Protected Overridable Function PedidosAlbaranar(ByVal dtChecked As DataTable) As Business.Negocio.CrearAlbaranCompraInfo()
        Dim lista As New List(Of Business.Negocio.CrearAlbaranCompraInfo)
        Dim sinDesglose As New List(Of String)
        For Each dr As DataRow In dtChecked.Rows
            Dim info As New Business.Negocio.CrearAlbaranCompraInfo(CInt(dr("IDLineaPedido")), CDbl(Nz(dr("CantidadMarca"), 0)))
            info.CantidadInterna = CDbl(Nz(dr("CantidadxFactor"), info.Cantidad))
            If dtChecked.Columns.Contains("CantidadMarca2") AndAlso Length(dr("CantidadMarca2")) > 0 Then info.Cantidad2 = CDbl(dr("CantidadMarca2"))
            If dtChecked.Columns.Contains("FechaEntregaModificado") AndAlso IsDate(dr("FechaEntregaModificado")) Then info.FechaEntrega = dr("FechaEntregaModificado")
            Dim esSubcontratacion As Boolean = Nz(dr("TipoLineaCompra"), 0) = Business.BusinessEnum.enumaclTipoLineaAlbaran.Subcontratacion AndAlso IsNumeric(dr("IDOrdenRuta"))
            If CBool(Nz(dr("GestionStockPorLotes"), False)) AndAlso Not esSubcontratacion Then
                info.Lotes = Me.mLotes.LoteCollection.GetStockData(dr("IDLineaPedido"))
                If info.Lotes Is Nothing Then sinDesglose.Add(dr("NPedido") & " / " & dr("IDArticulo")) : Continue For
            ElseIf CBool(Nz(dr("NSerieObligatorio"), False)) Then
                info.Lotes = Me.mSeries.SerieCollection.GetStockData(dr("IDLineaPedido"))
                If info.Lotes Is Nothing Then sinDesglose.Add(dr("NPedido") & " / " & dr("IDArticulo")) : Continue For
            End If
            lista.Add(info)
        Next
        If sinDesglose.Count > 0 Then
            ExpertisApp.GenerateMessage("No se recibirán las líneas sin lotes o números de serie: |", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, String.Join(", ", sinDesglose.ToArray()))
        End If
        Return lista.ToArray()
    End Function

    ''' <summary>
    ''' A quantity typed on a line: the one in the order's unit and the one in the internal unit follow
    ''' each other through the line's factor (CantidadxFactor = CantidadMarca x Factor); then the second
    ''' unit's quantity follows (AplicarCambioSegundaUnidad). A line whose quantity changes is checked.
    ''' </summary>
    Private Sub grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs)
        Dim factor As Double = CDbl(Nz(Me.Grid.Value("Factor"), 0))
        Select Case e.Column.Key
            Case "CantidadMarca"
                If factor <> 0 Then Me.Grid.Value("CantidadxFactor") = CDbl(Nz(Me.Grid.Value("CantidadMarca"), 0)) * factor
            Case "CantidadxFactor"
                If factor <> 0 Then Me.Grid.Value("CantidadMarca") = CDbl(Nz(Me.Grid.Value("CantidadxFactor"), 0)) / factor
            Case "CantidadMarca2"
            Case Else
                Exit Sub
        End Select
        AplicarCambioSegundaUnidad(True, e.Column.Key)
        If Me.Grid.Row >= 0 Then Me.Grid.CheckRecord(Me.Grid.Row)
    End Sub

End Class
