Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.Enumeradores
Imports Janus.Windows.GridEX

Public Class MntoCNAE

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Eventos"

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDCNAE"
                ' Only the new-record row, whose Row is -1, may set the code; once a row is saved
                ' its IDCNAE cannot be edited.
                e.Cancel = Me.Grid.Row <> -1
        End Select
    End Sub

#End Region

End Class
