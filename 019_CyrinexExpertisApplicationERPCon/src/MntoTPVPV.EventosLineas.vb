Partial Public Class MntoTPVPV

    ''' <summary>A quantity or price typed in a line, or a line saved or deleted: the order's totals and the pending promotion units follow the lines.</summary>
    Protected Overridable Sub GrdTPV_CellUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdTPV.CellUpdated, GrdTPV.RecordUpdated, GrdTPV.RecordsDeleted
        RefreshQuanityAmounts()
        ComprobarEstadosPromocion()
    End Sub

    ''' <summary>A promotion's gift line does not change; otherwise the cell being edited is the one the input box refers to.</summary>
    Protected Overridable Sub GrdTPV_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdTPV.EditingCell
        If Nz(GrdTPV.GetValue("Regalo"), False) Then
            e.Cancel = True
        Else
            mstrNomColGrid = e.Column.Key
        End If
    End Sub

    ''' <summary>A promotion's gift line shows in green.</summary>
    Protected Overridable Sub GrdTPV_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GrdTPV.FormattingRow
        Dim drv As DataRowView = TryCast(e.Row.DataRow, DataRowView)
        If drv IsNot Nothing AndAlso drv.Row.Table.Columns.Contains("Regalo") AndAlso Nz(drv("Regalo"), False) Then
            e.Row.RowStyle = New Janus.Windows.GridEX.GridEXFormatStyle With {.ForeColor = Color.Green}
        End If
    End Sub

    ''' <summary>
    ''' The lines take the focus, or one is clicked: the code box no longer has it (its next focus
    ''' clears the input), and the input box shows the value of the cell chosen.
    ''' </summary>
    Protected Overridable Sub GrdTPV_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdTPV.GotFocus, GrdTPV.Click
        mblnCodigoFoco = False
        If GrdTPV.RowCount > 0 AndAlso GrdTPV.Row >= 0 AndAlso GrdTPV.CurrentColumn IsNot Nothing Then
            mstrNomColGrid = GrdTPV.CurrentColumn.Key
            TxtInputData.Text = GrdTPV.GetValue(GrdTPV.CurrentColumn) & String.Empty
        End If
    End Sub

End Class
