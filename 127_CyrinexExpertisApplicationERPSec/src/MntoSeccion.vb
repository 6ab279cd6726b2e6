' Keeps Grid's IDSeccion column read-only except when the current row is -1; Option Compare Text
' makes the column-key match ignore case.
Option Compare Text

Partial Public Class MntoSeccion

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Grid_DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.DeletingRecords
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDSeccion"
                ' For example, editing IDSeccion while row 3 is current sets Cancel to True.
                e.Cancel = Not (Me.Grid.Row = -1)
        End Select
    End Sub

End Class
