Option Compare Text

Imports Cyrinex.Expertis.Engine.UI

Public Class MntoAseguradora

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Try
            With Me.Grid
                Select Case e.Column.Key
                    Case "IDAseguradora"
                        ' Row -1 is the new row, so IDAseguradora can be typed only there and
                        ' never on saved rows.
                        e.Cancel = Not (.Row = -1)
                End Select
            End With
        Catch ex As Exception
            ' Any error refuses the edit rather than allowing it.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
