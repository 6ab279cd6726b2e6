' Grid maintenance for TipoAlbaran records that limits editing of the key and Facturable cells.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Primitives
Imports Cyrinex.Expertis.Engine.Global

Public Class MntoTipoAlbaran
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDTipoAlbaran"
                e.Cancel = Grid.Row <> -1
            Case "Facturable"
                ' Nz turns a null Sistema into False, so Facturable is locked only on rows flagged
                ' Sistema.
                e.Cancel = Nz(Grid.GetValue("Sistema"), False)
        End Select
    End Sub

End Class
