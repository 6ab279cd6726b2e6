Option Compare Text
Imports Janus.Windows.GridEX

Public Class MntoRutaOT

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Dim ColumnName As String = (e.Column.Key)
        Select Case ColumnName
            Case "IDRutaOT"
                ' Row -1 is the new-record row, so IDRutaOT can be typed only while adding, never
                ' changed afterwards.
                e.Cancel = Me.Grid.Row <> -1
        End Select
    End Sub
End Class
