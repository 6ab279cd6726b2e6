' Grid maintenance form whose only added behaviour is letting the IDMadera cell be edited on a
' new-record row.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX

Public Class BdgMadera
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDMadera"
                ' Cancel is True for any other row type, so the key of a saved row cannot be
                ' changed.
                e.Cancel = Grid.GetRow.RowType <> RowType.NewRecord
        End Select
    End Sub

End Class
