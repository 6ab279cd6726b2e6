Partial Public Class ControlVentas

    ''' <summary>
    ''' A new line of the sale: refused while the sale has no seller (as the article buttons refuse
    ''' it, ProcesarArticulo) or once its ticket has been issued.
    ''' </summary>
    Private Sub GrdTPV_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GrdTPV.AddingRecord
        If Me.CurrentRow Is Nothing Then Exit Sub
        If Length(Me.CurrentRow("IDVendedor")) = 0 Then
            ExpertisApp.GenerateMessage("No se pueden agregar artículos a la venta. Establezca primero un vendedor.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        ElseIf Length(Me.CurrentRow("IDAlbaran")) > 0 AndAlso ComprobarTicketGenerado() Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' A cell of a line is edited: a promotion's gift line changes only its quantity, and the
    ''' quantity of a line with lots assigned does not change here (the lots dialog changes it).
    ''' Editing the quantity of a line under a promotion keeps its quantity before the change
    ''' (Promociones works out the gifts from the difference); the quantity button then writes in
    ''' the cell (MBlnEditandoGrid).
    ''' </summary>
    Private Sub GrdTPV_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdTPV.EditingCell
        If Nz(GrdTPV.GetValue("Regalo"), False) AndAlso e.Column.Key <> "QServida" Then
            e.Cancel = True
        ElseIf e.Column.Key = "QServida" AndAlso Nz(GrdTPV.GetValue("NumLotesAsignados"), 0) > 0 Then
            e.Cancel = True
        Else
            If e.Column.Key = "QServida" AndAlso Length(GrdTPV.GetValue("IDPromocionLinea")) > 0 Then
                MBlnEditandoPromo = True
                MDblCantidadPromo = Nz(GrdTPV.GetValue("QServida"), 0)
            End If
            MBlnEditandoGrid = True
        End If
    End Sub

    ''' <summary>A quantity, price or discount typed must be a number ("Cantidad no válida.", as ValidarUpdate says).</summary>
    Private Sub GrdTPV_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GrdTPV.UpdatingCell
        Select Case e.Column.Key
            Case "QServida", "Precio", "PVP", "Dto1"
                If Length(e.Value) > 0 AndAlso Not IsNumeric(e.Value) Then
                    ExpertisApp.GenerateMessage("Cantidad no válida.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    e.Cancel = True
                End If
        End Select
    End Sub

    ''' <summary>The line edited shows on the customer's display when the till has one.</summary>
    Private Sub GrdTPV_CellEdited(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdTPV.CellEdited, GrdTPV.SelectionChanged
        If MStTPVInfo IsNot Nothing AndAlso MStTPVInfo.OptionVisor AndAlso GrdTPV.Row >= 0 Then
            TextoAVisor(GrdTPV.GetValue("DescArticulo") & " " & GrdTPV.GetValue("QServida"))
        End If
    End Sub

    ''' <summary>A line changed, saved or deleted: the sale's totals and the pending promotion units follow the lines.</summary>
    Private Sub GrdTPV_CellUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdTPV.CellUpdated, GrdTPV.RecordUpdated, GrdTPV.RecordsDeleted
        If MStTPVInfo IsNot Nothing AndAlso Me.CurrentRow IsNot Nothing Then ActualizarImportes()
        ComprobarEstadosPromocion()
    End Sub

    ''' <summary>A return (negative quantity) shows in red, a promotion's gift line in green.</summary>
    Private Sub GrdTPV_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GrdTPV.FormattingRow
        Dim drv As DataRowView = TryCast(e.Row.DataRow, DataRowView)
        If drv Is Nothing Then Exit Sub
        If Nz(drv("QServida"), 0) < 0 Then
            e.Row.RowStyle = New Janus.Windows.GridEX.GridEXFormatStyle With {.ForeColor = Color.Red}
        ElseIf drv.Row.Table.Columns.Contains("Regalo") AndAlso Nz(drv("Regalo"), False) Then
            e.Row.RowStyle = New Janus.Windows.GridEX.GridEXFormatStyle With {.ForeColor = Color.Green}
        End If
    End Sub

    ''' <summary>The lines take the focus, or one is clicked: the quantity button writes in the line's cell, not in the next article's quantity.</summary>
    Private Sub GrdTPV_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdTPV.GotFocus, GrdTPV.Click
        MBlnEditandoGrid = GrdTPV.RowCount > 0
    End Sub

    ''' <summary>
    ''' Keys on the lines: Delete drops the line (the bin button), F11 opens the quantity dialog for
    ''' the cell (on a price cell it keeps mblnPulsarF11EnPrecio).
    ''' </summary>
    Private Sub GrdTPV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrdTPV.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                If GrdTPV.Row >= 0 AndAlso BtnPapelera.Enabled Then BtnPapelera.PerformClick()
                e.Handled = True
            Case Keys.F11
                mblnPulsarF11EnPrecio = GrdTPV.Col = GrdTPV.Columns("Precio").Index OrElse GrdTPV.Col = GrdTPV.Columns("PVP").Index
                MBlnEditandoGrid = GrdTPV.RowCount > 0
                BtnCantidad.PerformClick()
                e.Handled = True
        End Select
    End Sub

    ''' <summary>Quantities, prices and discounts take digits, the decimal comma and the minus sign only.</summary>
    Private Sub GrdTPV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GrdTPV.KeyPress
        If GrdTPV.CurrentColumn Is Nothing Then Exit Sub
        Select Case GrdTPV.CurrentColumn.Key
            Case "QServida", "Precio", "PVP", "Dto1"
                If Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = ","c OrElse e.KeyChar = "."c OrElse e.KeyChar = "-"c) Then e.Handled = True
        End Select
    End Sub

    ''' <summary>The sale saved: its state, totals and window mode are read again (as on navigating).</summary>
    Private Sub ControlVentas_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        If MStTPVInfo IsNot Nothing AndAlso Me.CurrentRow IsNot Nothing Then NavegarFormulario()
    End Sub

    ''' <summary>The sale's state shows in red once it is invoiced.</summary>
    Private Sub ULblEstado_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ULblEstado.TextChanged
        If Me.CurrentRow IsNot Nothing AndAlso Nz(Me.CurrentRow("Estado"), 0) = Business.BusinessEnum.enumavcEstadoFactura.avcFacturado Then
            ULblEstado.ForeColor = Color.Red
        Else
            ULblEstado.ForeColor = SystemColors.ControlText
        End If
    End Sub

    ''' <summary>The seller is chosen among the operators marked as till sellers (VendedorTPV), as the session dialog does.</summary>
    Private Sub advIdVendedor_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIdVendedor.SetPredefinedFilter
        e.Filter.Add("VendedorTPV", FilterOperator.Equal, 1)
    End Sub

    ''' <summary>The seller chosen is also the ticket's till seller (IDVendedorTPV).</summary>
    Private Sub advIdVendedor_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advIdVendedor.SelectionChanged
        If Me.CurrentRow Is Nothing OrElse Not Me.CurrentRow.Table.Columns.Contains("IDVendedorTPV") Then Exit Sub
        If e.Selected Is Nothing OrElse e.Selected.Rows.Count = 0 Then
            Me.CurrentRow("IDVendedorTPV") = DBNull.Value
        Else
            Me.CurrentRow("IDVendedorTPV") = e.Selected.Rows(0)("IDOperario")
        End If
    End Sub

    ''' <summary>A seller set or cleared: the window's mode follows (no articles are sold without one).</summary>
    Private Sub advIdVendedor_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIdVendedor.Validated
        If MStTPVInfo IsNot Nothing AndAlso Me.CurrentRow IsNot Nothing Then ComprobarEstadoVentana()
    End Sub

End Class
