' Grid form whose only rule keeps the IDMotivo column editable just while Grid.Row is -1.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Public Class MntoMotivosNoAsegurado

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Try
            Select Case e.Column.Key
                Case "IDMotivo"
                    ' Any other row cancels the edit; columns other than IDMotivo are left
                    ' untouched.
                    e.Cancel = Not (Me.Grid.Row = -1)
            End Select
        Catch ex As Exception
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
