' Stops the year cell of a row from being edited once that row already holds a year.
Option Compare Text

Partial Public Class MntoElementoPlusvalia

#Region "Grid"
  Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
    Dim objGrid As Expertis.Engine.UI.Grid
    objGrid = Me.Grid
    Select Case e.Column.Key
      Case "Año"
        ' Cancels only when the grid's row position is not -1 and the year value is non-empty, so
        ' an empty year stays editable.
        e.Cancel = (objGrid.Row <> -1) And (Expertis.Engine.Global.Length(objGrid.Value(e.Column.Key)) > 0)
    End Select
  End Sub
#End Region

End Class
