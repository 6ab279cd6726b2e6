Partial Public Class MntoTPV

    ''' <summary>
    ''' A quantity or price typed in a line of the sale: the ticket's totals and units are worked
    ''' out again and the line is shown on the customer's display.
    ''' </summary>
    Protected Overridable Sub GrdTPV_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdTPV.CellUpdated
        RefreshQuanityAmounts()
        MostrarTextoDisplay(GrdTPV.GetValue("DescArticulo") & " " & GrdTPV.GetValue("QServida"))
    End Sub

    ''' <summary>A line saved or deleted: totals, the pending promotion units and the park button follow the lines.</summary>
    Protected Overridable Sub GrdTPV_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdTPV.RecordUpdated, GrdTPV.RecordsDeleted
        RefreshQuanityAmounts()
        ComprobarEstadosPromocion()
        If Me.CurrentRow IsNot Nothing Then CheckAparcarButton()
    End Sub

    ''' <summary>The lines of a sale already paid or invoiced, and the gift lines of a promotion, do not change.</summary>
    Protected Overridable Sub GrdTPV_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdTPV.EditingCell
        If EstaCobradoFacturado() OrElse Nz(GrdTPV.GetValue("Regalo"), False) Then e.Cancel = True
    End Sub

    ''' <summary>A return (negative quantity) shows in red, a promotion's gift line in green.</summary>
    Protected Overridable Sub GrdTPV_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GrdTPV.FormattingRow
        Dim drv As DataRowView = TryCast(e.Row.DataRow, DataRowView)
        If drv Is Nothing Then Exit Sub
        If Nz(drv("QServida"), 0) < 0 Then
            e.Row.RowStyle = New Janus.Windows.GridEX.GridEXFormatStyle With {.ForeColor = Color.Red}
        ElseIf drv.Row.Table.Columns.Contains("Regalo") AndAlso Nz(drv("Regalo"), False) Then
            e.Row.RowStyle = New Janus.Windows.GridEX.GridEXFormatStyle With {.ForeColor = Color.Green}
        End If
    End Sub

    ''' <summary>The lines take the focus: the keypad no longer writes in the code box; the line chosen shows on the display.</summary>
    Protected Overridable Sub GrdTPV_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdTPV.GotFocus, GrdTPV.Click
        BlnCodigoFoco = False
        If GrdTPV.RowCount > 0 AndAlso GrdTPV.Row >= 0 Then MostrarTextoDisplay(GrdTPV.GetValue("DescArticulo") & " " & GrdTPV.GetValue("QServida"))
    End Sub

    ''' <summary>The main buttons share the height of their panel.</summary>
    Protected Overridable Sub FlowMainButtons_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlowMainButtons.SizeChanged
        If MyDataTPV IsNot Nothing AndAlso MyDataTPV.TotalMainButtons > 0 Then ResizeMainButtons()
    End Sub

    ''' <summary>
    ''' The logo opens the plan of the shop's resources (tables, stands) for the till; the resource
    ''' chosen there brings its parked ticket, or starts a sale for it, when the plan closes
    ''' (FrmRecursoClosed).
    ''' </summary>
    Protected Overridable Sub PicLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicLogo.Click
        Dim htParams As New Hashtable
        htParams("ModoTPV") = True
        htParams("IDCentroGestion") = MyDataTPV.IDCentroGestion
        If Me.CurrentRow IsNot Nothing Then htParams("IDRecurso") = Nz(Me.CurrentRow("IDRecurso"), String.Empty)
        Dim frm As Form = ExpertisApp.OpenForm("TPVRECURSOS", Nothing, htParams)
        If frm IsNot Nothing Then AddHandler frm.Disposed, AddressOf FrmRecursoClosed
    End Sub

End Class
