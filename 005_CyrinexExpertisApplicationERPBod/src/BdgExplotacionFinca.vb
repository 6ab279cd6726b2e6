' Locks the grid's key column once a row exists in the data source, so the key can only be typed
' while the row is still Added, and blocks adding a record whose key is empty.
Option Compare Text
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine
Public Class BdgExplotacionFinca

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As EditingCellEventArgs) Handles Grid.EditingCell
        With Grid
            If .GetRow.DataRow IsNot Nothing AndAlso _
            CType(.GetRow.DataRow, System.Data.DataRowView).Row.RowState <> DataRowState.Added Then
                ' Option Compare Text makes this key match case-insensitive; every other column
                ' gets Cancel set to False, so it stays editable.
                e.Cancel = e.Column.Key = "IDExplotacionFinca"
            End If
        End With
    End Sub
    Private Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord
        ' The new record is refused while Length of the key value is 0.
        e.Cancel = Length(Grid.GetValue("IDExplotacionFinca")) = 0
    End Sub
End Class
