' Grid maintenance form whose IDEstructura column accepts edits only on the new-record row; Option
' Compare Text makes the column-key match ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business

Public Class BdgEstructuraBarrica
    Inherits GridMnto
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        If e.Column.Key = "IDEstructura" Then
            ' Editing is cancelled on every existing row, so the value can only be entered while
            ' the record is being created.
            e.Cancel = Me.Grid.GetRow.RowType <> Janus.Windows.GridEX.RowType.NewRecord
        End If
    End Sub

#End Region

End Class
