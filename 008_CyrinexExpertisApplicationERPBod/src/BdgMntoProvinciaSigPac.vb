Option Compare Text
Public Class BdgMntoProvinciaSigPac

    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        ' se pone alli el bucle para que no pida ayuda cuandoe stoy en usoSigPac creando
        Select Case e.Column.Key
            ' Option Compare Text makes this key match ignore case.
            Case "IDProvinciaSigPac"
                ' NO dejo editar la clave
                If CType(Grid, Janus.Windows.GridEX.GridEX).Row <> -1 Then
                    ' Only the new row (Row -1) may set the key; saved rows keep theirs.
                    e.Cancel = True
                End If
        End Select
    End Sub

End Class
