' Grid maintenance for TipoComprobante records that fills the ClaveOperacion value list on load
' and restricts editing: the key column is locked outside row -1, and every column is locked on
' rows marked Sistema.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global
Public Class MntoTipoComprobante
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Private Sub MntoTipoComprobante_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadEnums()
        End If
    End Sub

    Private Sub LoadEnums()
        EnumData.PopulateValueList("ClaveOperacion", Me.Grid.Columns("ClaveOperacion"))
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDTipoComprobante"
                If Grid.Row <> -1 Then e.Cancel = True
        End Select
        ' Runs after the column check for every column, so a true Sistema flag cancels any edit;
        ' it only sets Cancel and never clears it.
        If Nz(Me.Grid.Value("Sistema"), False) Then
            e.Cancel = True
        End If
    End Sub

End Class
