Imports Cyrinex.Expertis.Engine.UI

Public Class MntoCalibrFamilia
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Try
            Select Case e.Column.Key
                Case "IDCalibracionFamilia"
                    ' The code column can be edited only while Grid.Row is -1; on any other row
                    ' the edit is refused.
                    e.Cancel = Not (Grid.Row = -1)

            End Select
        Catch ex As Exception
            ' Any error refuses the edit before its message is shown.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
