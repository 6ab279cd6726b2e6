' Grid form that restricts IDCausaOT edits; text compare makes the column-key match ignore case.
Option Compare Text

Public Class MntoCausaOT

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDCausaOT"
                ' Editing is allowed only when the current row is -1.
                e.Cancel = (Me.Grid.Row <> -1)
        End Select
    End Sub

End Class
