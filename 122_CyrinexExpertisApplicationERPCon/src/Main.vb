' Starts the application: once the engine session opens, it closes the splash screen and runs
' FrmMain as the main message loop.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Public Class Main

    <STAThread()> _
    Public Shared Sub Main()
        If Not ExpertisApp.Open(True, SessionInfo.All, True, True) Then Exit Sub
        ExpertisApp.CloseSplash()

        Dim frm As New FrmMain

        System.Windows.Forms.Application.Run(frm)
    End Sub

End Class
