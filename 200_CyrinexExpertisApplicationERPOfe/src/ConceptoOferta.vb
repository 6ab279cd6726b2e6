' Stops edits to the grid's IDConceptoOferta key cell once it holds a value, unless the current
' row is -1.
Option Compare Text

Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Mantenimiento
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DatosGenerales
Imports Cyrinex.Expertis.Business.General

Partial Public Class ConceptoOferta

  Public Sub New()
    MyBase.New()
    Me.InitializeComponent()
  End Sub

  Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
    ' Only the key column is checked, so every other column stays editable whatever its contents.
    Select Case e.Column.Key
      Case "IDConceptoOferta"
        If Length(Me.Grid.Value("IDConceptoOferta")) > 0 Then
          e.Cancel = Not (Grid.Row = -1)
        End If
    End Select
  End Sub


End Class
