Partial Public Class MntoRecepcionesTrans

    ''' <summary>
    ''' The lot breakdown of the current transfer line (an article kept by lots): first the lots it
    ''' leaves from the origin warehouse, then the lots it enters in the destination one, each keyed
    ''' by the line and its article. True only when both are accepted.
    ''' </summary>
    Private Function Lotes() As Boolean
        If jngGenerarTrans.GetRow Is Nothing OrElse jngGenerarTrans.GetRow.RowType <> Janus.Windows.GridEX.RowType.Record Then Return False
        Dim linea As Integer = CInt(Nz(jngGenerarTrans.GetValue("IDAlbaranTransferenciaLinea"), 0))
        Dim articulo As String = CStr(Nz(jngGenerarTrans.GetValue("IDArticulo"), String.Empty))
        If Len(articulo) = 0 Then
            ExpertisApp.GenerateMessage("El artículo es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        If mLotesOrigen.ShowDialog(linea, articulo) <> DialogResult.OK Then Return False
        Return mLotesDestino.ShowDialog(linea, articulo) = DialogResult.OK
    End Function

    ''' <summary>The form action: breaks the current line's transferred quantity down in lots (origin and destination); a line of an article not kept by lots has none.</summary>
    Private Sub RepartirCantidadLotes()
        If jngGenerarTrans.GetRow Is Nothing OrElse jngGenerarTrans.GetRow.RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub
        If Not CBool(Nz(jngGenerarTrans.GetValue("GestionStockPorLotes"), False)) Then
            ExpertisApp.GenerateMessage("El artículo no se gestiona por lotes.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If jngGenerarTrans.DataChanged Then
            ExpertisApp.GenerateMessage("Existen actualizaciones pendientes.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Lotes()
    End Sub

    ''' <summary>
    ''' The form action: posts the stock of the receipt shown (its lines waiting to be posted move
    ''' out of the origin warehouse and into the destination one) and reads it again.
    ''' </summary>
    Private Sub ActualizarStock()
        If Me.CurrentRow Is Nothing OrElse Length(Me.CurrentRow("IDAlbaranTransferencia")) = 0 Then Exit Sub
        If Me.CurrentRow.RowState <> DataRowState.Unchanged Then
            ExpertisApp.GenerateMessage("Existen actualizaciones pendientes.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ExpertisApp.ExecuteTask(Of Integer, Business.Negocio.StockUpdateData())(AddressOf Business.TPV.RecepcionTransferenciaCabecera.ActualizarStock, CInt(Me.CurrentRow("IDAlbaranTransferencia")))
        Me.RefreshData()
    End Sub

End Class
