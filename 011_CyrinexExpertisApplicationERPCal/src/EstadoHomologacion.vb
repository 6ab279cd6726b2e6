Option Compare Text

Imports Cyrinex.Expertis.Engine.UI

Partial Public Class EstadoHomologacion

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Eventos"

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                Case "IDEstadoHomologacion"
                    ' The code is editable only on the new row (-1); existing states keep their
                    ' key.
                    e.Cancel = (.Row <> -1)
            End Select
        End With
    End Sub

#End Region 'Eventos

End Class
