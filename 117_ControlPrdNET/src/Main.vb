' Opens the Expertis session and, only when that succeeds, runs frmMain as the main form.
Imports System.Threading.Thread
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class Main

    <STAThread()> _
    Public Shared Sub Main()

        If ExpertisApp.Open(True, SessionInfo.All, True, True) Then
            Application.Run(New frmMain)
        End If

    End Sub


End Class
