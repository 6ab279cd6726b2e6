' Grid maintenance screen for incidences that blocks editing of an IDIncidencia cell that already
' holds a value, except at row index -1, and on load gives nine flag columns a default of False.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Janus.Windows.GridEX
Imports System.Windows.Forms

Partial Public Class MntoIncidencia
  Inherits Expertis.Engine.UI.GridMnto

  Private mIDOrdenRuta As Nullable(Of Integer)

  Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
    Select Case e.Column.Key
      Case "IDIncidencia"
        ' And does not short-circuit, so both checks are always evaluated; at row index -1 the
        ' cell stays editable.
        e.Cancel = Grid.Row <> -1 And Length(Grid.Value(e.Column.Key)) > 0
    End Select
  End Sub

  Public Sub New()

    ' Llamada necesaria para el Diseñador de Windows Forms.
    InitializeComponent()

  End Sub

  Private Sub MntoIncidencia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Each flag column gets its own default, so it starts as False rather than empty.
    Grid.Columns("Preparacion").DefaultValue = False
    Grid.Columns("ImputarCoste").DefaultValue = False
    Grid.Columns("GeneraParte").DefaultValue = False
    Grid.Columns("Mantenimiento").DefaultValue = False
    Grid.Columns("Ausencia").DefaultValue = False
    Grid.Columns("Interrupcion").DefaultValue = False
    Grid.Columns("Parada").DefaultValue = False
    Grid.Columns("AfectaHombre").DefaultValue = False
    Grid.Columns("FichajeSalida").DefaultValue = False
  End Sub

End Class
