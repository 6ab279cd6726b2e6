' Grid form in which the IDDefecto column can be edited only on the new-record row.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoDefectos

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Row -1 is the new row; on any other row the edit is cancelled, so saved codes stay fixed.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDDefecto"
                ' Solo permitimos modificar si es un nuevo registro
                If Me.Grid.Row = -1 Then e.Cancel = False Else e.Cancel = True
        End Select
    End Sub
End Class
