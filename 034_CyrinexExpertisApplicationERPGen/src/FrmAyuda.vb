' A help form whose two link labels each open a fixed web address in a maximized window through
' AbrirLink, and whose button closes the form.
Option Compare Text

Public Class FrmAyuda
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub AbrirLink(ByVal Strlink As String)
        ' The link text becomes the file name, so whatever handles that address is what gets
        ' started.
        Dim psi As New ProcessStartInfo
        psi.FileName = Strlink
        psi.WindowStyle = ProcessWindowStyle.Maximized
        Process.Start(psi)
    End Sub

    Private Sub LinkAEAT_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkAEAT.LinkClicked
        Call AbrirLink("www.aeat.es")
    End Sub

    Private Sub LinkAEATDES_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkAEATDES.LinkClicked
        Call AbrirLink("www.aeat.es/padres/eedd/index.htm")
    End Sub

    ''' <summary>
    ''' Closing only this form leaves the launched pages open.
    ''' </summary>
    Private Sub BtnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCerrar.Click
        Close()
    End Sub

End Class
