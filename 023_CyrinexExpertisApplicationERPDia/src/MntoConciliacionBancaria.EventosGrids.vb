Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class MntoConciliacionBancaria

    ''' <summary>
    ''' The state of a statement movement as its Status cell shows it (see FormattingRow): processed
    ''' with its journal entry, reconciled automatically with a collection or payment, reconciled
    ''' with a doubtful one, or pending.
    ''' </summary>
    Private Function Status(ByVal row As DataRow) As String
        Dim procesado As Boolean = CBool(Nz(row("Procesado"), False))
        Dim apunte As String = row("IDApunte") & String.Empty
        If Length(apunte) > 0 AndAlso procesado Then
            Return ExpertisApp.Traslate("Procesado y conciliado con el apunte") & " " & apunte
        ElseIf Length(apunte) > 0 Then
            Return ExpertisApp.Traslate("Procesado: contabilizado en el apunte") & " " & apunte
        ElseIf procesado Then
            If Length(row("IDCobro")) > 0 Then
                Return ExpertisApp.Traslate("Conciliado automáticamente con el cobro") & " " & row("IDCobro")
            ElseIf Length(row("IDPago")) > 0 Then
                Return ExpertisApp.Traslate("Conciliado automáticamente con el pago") & " " & row("IDPago")
            ElseIf Length(row("IDCobrosDudosos")) > 0 OrElse Length(row("IDPagosDudosos")) > 0 OrElse Length(row("IDApuntesDudosos")) > 0 Then
                Return ExpertisApp.Traslate("Conciliado con un cobro, pago o apunte dudoso")
            End If
            Return ExpertisApp.Traslate("Conciliado")
        End If
        Return ExpertisApp.Traslate("Pendiente")
    End Function

    ''' <summary>
    ''' The row style that marks, in the detail grids, the row the selected movement is reconciled
    ''' with or may be (its doubtful candidates).
    ''' </summary>
    Private Shared Function EstiloVinculado() As Janus.Windows.GridEX.GridEXFormatStyle
        Dim estilo As New Janus.Windows.GridEX.GridEXFormatStyle
        estilo.FontBold = Janus.Windows.GridEX.TriState.True
        Return estilo
    End Function

    ''' <summary>
    ''' Whether a comma-separated list of ids (the movement's doubtful candidates) holds this id.
    ''' </summary>
    Private Shared Function EnLista(ByVal lista As Object, ByVal id As Object) As Boolean
        If Length(lista) = 0 OrElse Length(id) = 0 Then Return False
        Return Split(CStr(lista), ",").Any(Function(x) Trim(x) = CStr(id))
    End Function

    Private Shared Function Habilitado(ByVal valor As Boolean) As Janus.Windows.UI.InheritableBoolean
        Return If(valor, Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False)
    End Function

    ''' <summary>
    ''' Another movement chosen: the detail tab shows what it is reconciled with.
    ''' </summary>
    Private Sub GridMovimientos_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMovimientos.SelectionChanged
        TabProcesados_SelectedTabChanged(TabProcesados, Nothing)
    End Sub

    ''' <summary>
    ''' The Status button shows the movement's state in words, as editing the cell does.
    ''' </summary>
    Private Sub GridMovimientos_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridMovimientos.ColumnButtonClick
        If e.Column.Key = "Status" AndAlso Not Me.GridMovimientos.SelectedRows Is Nothing AndAlso _
           Me.GridMovimientos.SelectedRows.Rows.Count > 0 Then
            Dim vFormulario As New Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto
            vFormulario.Texto = Status(Me.GridMovimientos.SelectedRows.Rows(0))
            vFormulario.SoloLectura = True
            vFormulario.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' A processed movement can't be deleted (as with the delete action); for another one the user
    ''' is asked.
    ''' </summary>
    Private Sub GridMovimientos_DeletingRecord(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionCancelEventArgs) Handles GridMovimientos.DeletingRecord
        If CBool(Nz(e.Row.Cells("Procesado").Value, False)) Then
            ExpertisApp.GenerateMessage("No se pueden eliminar registros procesados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
        ElseIf ExpertisApp.GenerateMessage("Se van a eliminar los registros seleccionados. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' After a deletion the detail follows the movement now selected.
    ''' </summary>
    Private Sub GridMovimientos_RecordsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMovimientos.RecordsDeleted
        TabProcesados_SelectedTabChanged(TabProcesados, Nothing)
    End Sub

    ''' <summary>
    ''' The right-click menu offers what the movement under it allows: posting only an unprocessed
    ''' movement or a processed one with nothing linked (AccionContabilizarMovimiento's rule),
    ''' undoing only a reconciled one, marking as processed only one that is not.
    ''' </summary>
    Private Sub GridMovimientos_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridMovimientos.MouseUp
        If e.Button <> MouseButtons.Right OrElse Me.GridMovimientos.RowCount = 0 Then Exit Sub
        With Me.GridMovimientos
            Dim procesado As Boolean = CBool(Nz(.Value("Procesado"), False))
            Dim conciliado As Boolean = Length(.Value("IDApunte")) > 0
            Dim vinculado As Boolean = conciliado OrElse Length(.Value("IDApuntesDudosos")) > 0 OrElse Length(.Value("IDCobro")) > 0 OrElse _
                                       Length(.Value("IDCobrosDudosos")) > 0 OrElse Length(.Value("IDPago")) > 0 OrElse Length(.Value("IDPagosDudosos")) > 0
            .UiCommandManager1.Commands("Contabilizar Movimiento").Enabled = Habilitado(Not procesado OrElse Not vinculado)
            .UiCommandManager1.Commands("Deshacer Conciliación").Enabled = Habilitado(conciliado)
            .UiCommandManager1.Commands("Marcar Como Procesado ").Enabled = Habilitado(Not procesado)
        End With
    End Sub

    ''' <summary>
    ''' A doubtful entry line can be reconciled only with a movement not reconciled yet.
    ''' </summary>
    Private Sub GridApuntesDudosos_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridApuntesDudosos.MouseUp
        If e.Button <> MouseButtons.Right OrElse Me.GridApuntesDudosos.RowCount = 0 Then Exit Sub
        Me.GridApuntesDudosos.UiCommandManager1.Commands("Conciliar").Enabled = _
            Habilitado(Length(Me.GridApuntesDudosos.Value("IDApunte")) > 0 AndAlso Length(Me.GridMovimientos.Value("IDApunte")) = 0)
    End Sub

    ''' <summary>
    ''' The entry's line reconciled with the movement stands out among the entry's lines.
    ''' </summary>
    Private Sub GridDiarioContable_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridDiarioContable.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record AndAlso Length(Me.GridMovimientos.Value("IDApunte")) > 0 _
           AndAlso CStr(e.Row.Cells("IDApunte").Value & String.Empty) = CStr(Me.GridMovimientos.Value("IDApunte")) Then
            e.Row.RowStyle = EstiloVinculado()
        End If
    End Sub

    ''' <summary>
    ''' The doubtful lines (the movement's candidates) stand out among their entries' lines.
    ''' </summary>
    Private Sub GridApuntesDudosos_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridApuntesDudosos.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record AndAlso EnLista(Me.GridMovimientos.Value("IDApuntesDudosos"), e.Row.Cells("IDApunte").Value) Then
            e.Row.RowStyle = EstiloVinculado()
        End If
    End Sub

    ''' <summary>
    ''' The collection reconciled with the movement stands out; one already posted is greyed (it
    ''' can't be posted again).
    ''' </summary>
    Private Sub GridCobros_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridCobros.FormattingRow
        FormatoDocumento(e, "IDCobro")
    End Sub

    ''' <summary>
    ''' The payment reconciled with the movement stands out; one already posted is greyed.
    ''' </summary>
    Private Sub GridPagos_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridPagos.FormattingRow
        FormatoDocumento(e, "IDPago")
    End Sub

    ''' <summary>
    ''' The remittance's collections: those already posted are greyed.
    ''' </summary>
    Private Sub GridCobrosRemesas_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridCobrosRemesas.FormattingRow
        FormatoDocumento(e, Nothing)
    End Sub

    Private Sub FormatoDocumento(ByVal e As Janus.Windows.GridEX.RowLoadEventArgs, ByVal clave As String)
        If e.Row.RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub
        Dim estilo As Janus.Windows.GridEX.GridEXFormatStyle = Nothing
        If clave IsNot Nothing AndAlso Length(Me.GridMovimientos.Value(clave)) > 0 _
           AndAlso CStr(e.Row.Cells(clave).Value & String.Empty) = CStr(Me.GridMovimientos.Value(clave)) Then
            estilo = EstiloVinculado()
        End If
        If CInt(Nz(e.Row.Cells("Contabilizado").Value, 0)) <> enumContabilizado.NoContabilizado Then
            If estilo Is Nothing Then estilo = New Janus.Windows.GridEX.GridEXFormatStyle
            estilo.ForeColor = System.Drawing.Color.Gray
        End If
        If estilo IsNot Nothing Then e.Row.RowStyle = estilo
    End Sub

    ''' <summary>
    ''' The remittance of the collection chosen: its number, own bank, kind and date.
    ''' </summary>
    Private Sub GridCobrosRemesas_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCobrosRemesas.SelectionChanged
        txtRemesa.Text = String.Empty
        txtBancoPropio.Text = String.Empty
        txtTipoNegociacion.Text = String.Empty
        txtRuta.Text = String.Empty
        cbxFechaNegociacion.Value = DBNull.Value
        cbxFechaCargo.Value = DBNull.Value
        If Me.GridCobrosRemesas.RowCount = 0 OrElse Length(Me.GridCobrosRemesas.Value("IDRemesa")) = 0 Then Exit Sub
        Dim remesa As DataTable = New Cyrinex.Expertis.Business.Negocio.Remesa().SelOnPrimaryKey(Me.GridCobrosRemesas.Value("IDRemesa"))
        If remesa.Rows.Count = 0 Then Exit Sub
        Dim r As DataRow = remesa.Rows(0)
        txtRemesa.Text = CStr(r("IDRemesa"))
        txtBancoPropio.Text = r("IDBancoPropio") & String.Empty
        If mTiposRemesas IsNot Nothing AndAlso Length(r("TipoRemesa")) > 0 Then
            For Each tipo As DataRowView In mTiposRemesas
                If CStr(tipo("Value")) = CStr(r("TipoRemesa")) Then txtTipoNegociacion.Text = tipo("Text") & String.Empty
            Next
        End If
        cbxFechaNegociacion.Value = r("FechaRemesa")
    End Sub

End Class
End Namespace
