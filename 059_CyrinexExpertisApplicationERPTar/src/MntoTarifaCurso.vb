' Restricts cell editing in the maintenance form's grid, for the Orden column only.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoTarifaCurso

  Public Sub New()
    InitializeComponent()
  End Sub

  Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
    Select Case e.Column.Key
      Case "Orden"
        ' Setting Cancel to true rejects the edit when Grid.Row is -1.
        e.Cancel = (Grid.Row = -1)
    End Select
  End Sub

End Class
