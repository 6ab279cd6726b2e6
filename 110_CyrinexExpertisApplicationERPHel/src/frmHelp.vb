' Points the form's wbsHelp control at ProgramInfo.Url once the form loads.
Imports Cyrinex.Expertis.Engine.UI

Public Class frmHelp
    inherits FormBase

  Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    wbsHelp.Url = New Uri(ProgramInfo.Url)
  End Sub
End Class
