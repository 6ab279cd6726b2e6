' Grid maintenance for TipoCompra records: Facturable defaults to True, and the IDTipoCompra key
' is locked once it holds a value.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global

Public Class MntoTipoCompra
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub MntoTipoCompra_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Grid.Columns("Facturable").DefaultValue = True
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Dim ColKey As String = e.Column.Key
        If ColKey = "IDTipoCompra" Then
            ' Cancels only when the row position is not -1 and the cell already has an ID, so an
            ' existing row with an empty ID can still be filled in.
            e.Cancel = (Me.Grid.Row <> -1) And Length(Me.Grid.Value("IDTipoCompra")) > 0
        End If
    End Sub
End Class
