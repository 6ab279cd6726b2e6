' On load, fills the TipoTransporte column's choices from the BdgTipoTransporte enumeration and
' gives new rows a Tara of zero, while editing blocks changes to an IDTransporte that already
' holds a value.
Option Compare Text

Public Class BdgTransporte

    Private Sub BdgTransporte_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Engine.UI.EnumData.PopulateValueList("BdgTipoTransporte", Grid.Columns("TipoTransporte"))
        DefaultValues()
    End Sub

    Private Sub DefaultValues()
        Grid.Columns("Tara").DefaultValue = 0
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            ' Editing is cancelled only when a row is positioned (Row is not -1) and the current
            ' IDTransporte has a non-empty value, so a blank id can still be typed.
            Case "IDTransporte"
                'El id de la entidad no se puede modificar
                e.Cancel = (Not (Grid.Row = -1)) And (Engine.Global.Length((Grid.Value(e.Column.Key))) > 0)
        End Select
    End Sub

End Class
