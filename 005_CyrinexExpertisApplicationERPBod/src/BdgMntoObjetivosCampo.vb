' Sets zero defaults for four grid columns on load and locks the IDObjetivoCampo cell once it
' holds a value.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Public Class BdgMntoObjetivosCampo

    Private Sub BdgMntoObjetivosCampo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid.Columns("ObjetivoDia").DefaultValue = 0
        Grid.Columns("PremioUnidad").DefaultValue = 0
        Grid.Columns("HorasJornada").DefaultValue = 0
        Grid.Columns("Vigencia").DefaultValue = 0
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDObjetivoCampo"
                ' Editing is cancelled only when the current row is not -1 and the cell already
                ' has a value.
                e.Cancel = (Not (Me.Grid.Row = -1) AndAlso Length(Me.Grid.Value(e.Column.Key)) > 0)
        End Select
    End Sub
End Class
