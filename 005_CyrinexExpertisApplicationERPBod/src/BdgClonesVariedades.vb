' Grid handlers lock the IDClonVariedad cell on rows whose state is not Added, and block adding a
' record while that key is empty.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class BdgClonesVariedades

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Grid
            ' Rows without a DataRow yet stay fully editable.
            If Not .GetRow.DataRow Is Nothing AndAlso CType(.GetRow.DataRow, DataRowView).Row.RowState <> DataRowState.Added Then
                e.Cancel = e.Column.Key = "IDClonVariedad"
            End If
        End With
    End Sub

    Private Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord
        ' Cancels the add when the key's Length is zero.
        e.Cancel = Length(Me.Grid.GetValue("IDClonVariedad")) = 0
    End Sub
End Class
