' Cancels edits to the IDDestinatarioModelo key column whenever the current grid row is not -1,
' the new-row position, so the key can only be entered on new records.
Option Compare Text

Public Class BdgMntoDestinatarioModelo

    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Dim key As String

        key = e.Column.Key

        Select Case key
            ' No other column has a case, so every other column stays editable on existing rows.
            Case "IDDestinatarioModelo"
                ' Si no es una fila nueva ...
                If Grid.Row <> -1 Then e.Cancel = True
        End Select

    End Sub
End Class
