' Grid maintenance for TipoClasif records whose only rule is that the IDTipoClasif key cell
' accepts edits solely while Grid.Row is -1.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Primitives
Imports Cyrinex.Expertis.Engine.Global

Public Class MntoTipoClasif
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDTipoClasif"
                e.Cancel = Grid.Row <> -1
        End Select
    End Sub

End Class
