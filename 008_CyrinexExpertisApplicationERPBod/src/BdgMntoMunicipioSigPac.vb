Option Compare Text
Public Class BdgMntoMunicipioSigPac

    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        ' se pone alli el bucle para que no pida ayuda cuandoe stoy en usoSigPac creando
        Select Case e.Column.Key
            Case "IDProvinciaSigPac"
                ' NO dejo editar la clave
                If CType(Grid, Janus.Windows.GridEX.GridEX).Row <> -1 Then
                    ' Only the new row (Row -1) may set the key; every saved row keeps its own.
                    e.Cancel = True
                End If
                ' en la de creación, si compruebo el cancel, no salta la ayuda
                If e.Cancel Then
                    ' The column is shared by all rows, so its button is reset on every edit: none
                    ' on saved rows, so the province lookup cannot open there.
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                End If
            Case "IDMunicipioSigPac"
                ' NO dejo editar la clave
                If CType(Grid, Janus.Windows.GridEX.GridEX).Row <> -1 Then
                    e.Cancel = True
                End If

        End Select
    End Sub

End Class
