' Grid form that restricts IDAccionOT edits; text compare makes the column-key match ignore case.
Option Compare Text

Public Class MntoAccionOT

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDAccionOT"
                ' Editing is allowed only when the current row is -1.
                e.Cancel = (Me.Grid.Row <> -1)
        End Select
    End Sub

End Class
