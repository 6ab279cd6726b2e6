Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine

Public Class BdgMntoDeclaracionEstado

    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell

        Dim key As String

        key = e.Column.Key

        Select Case key
            ' Columnas que sólo pueden editarse con registro nuevos
            Case "IDDeclaracionEstado"
                ' Si no es una fila nueva ...
                If Grid.Row <> -1 Then e.Cancel = True

            Case Else
                ' On an existing row every other column is locked while Sistema is set. The new
                ' row skips this check and stays fully editable.
                If (Grid.Row <> -1 AndAlso Nz(Grid.Value("Sistema"), False)) Then e.Cancel = True
        End Select
    End Sub

End Class
