' Blocks editing of the IDTostado column except on the grid's new-record row, so existing rows
' keep their id.
Option Compare Text

Public Class BdgTostado

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        If e.Column.Key = "IDTostado" Then e.Cancel = Not Grid.GetRow.RowType = Janus.Windows.GridEX.RowType.NewRecord
    End Sub

End Class
