' Grid maintenance screen that blocks editing of the IDGrupoIncidencia cell whenever the current
' row index is not -1 and that cell already has a value.
Option Compare Text

Imports System.Windows.Forms
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Public Class MntoGrupoIncidencia
  Inherits Expertis.Engine.UI.GridMnto

  Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
    Select Case e.Column.Key
      Case "IDGrupoIncidencia"
        e.Cancel = Grid.Row <> -1 And Length(Grid.Value(e.Column.Key)) > 0
    End Select
  End Sub

End Class
