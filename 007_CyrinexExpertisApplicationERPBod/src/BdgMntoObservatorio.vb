' Enables TxtIDObservatorio only for a new record, so existing records' identifier stays locked
' after each navigation.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Public Class BdgMntoObservatorio

    Private Sub BdgMntoObservatorio_Navigated(ByVal sender As Object, _
                        ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) _
                        Handles Me.Navigated
        ' Any other records state falls to the Else branch and disables the box.
        If Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.NewRecord Then
            Me.TxtIDObservatorio.Enabled = True
        Else
            Me.TxtIDObservatorio.Enabled = False
        End If
    End Sub

End Class
