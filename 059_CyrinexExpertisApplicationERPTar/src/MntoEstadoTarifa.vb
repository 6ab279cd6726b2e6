Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoEstadoTarifa

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Global.Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDEstado"
                ' IDEstado stays editable only while Grid.Row is -1, so an existing state's
                ' identifier cannot be changed.
                e.Cancel = (Me.Grid.Row <> -1)
        End Select
    End Sub
End Class
