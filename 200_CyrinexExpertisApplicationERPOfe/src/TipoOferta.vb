' Blocks editing of the type identifier cell once it holds a value, unless the grid's Row index is
' -1.
Option Compare Text
Public Class TipoOferta

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key

            Case "IDTipoOfertaComercial"
                If Engine.[Global].Length(Me.Grid.Value("IDTipoOfertaComercial")) > 0 Then
                    e.Cancel = (Me.Grid.Row <> -1)
                End If
        End Select
    End Sub

End Class
