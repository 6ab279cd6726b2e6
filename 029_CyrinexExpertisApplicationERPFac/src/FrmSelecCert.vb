' Lets the user pick a certificate through GaiaNetExchange.GetCertificateGaia and hands it back
' through Certificate. A caller may preset Certificate before showing the form, and Load then
' shows its Issuer. The Issuer label is what gets validated, so OK closes the dialog only while
' that label is non-empty.
Option Compare Text
Imports System.Security.Cryptography.X509Certificates
Imports Cyrinex.Expertis.Engine

Public Class FrmSelecCert
    Dim MyCert As X509Certificate2

    Public Property Certificate() As X509Certificate2
        Get
            Return MyCert
        End Get
        Set(ByVal value As X509Certificate2)
            MyCert = value
        End Set
    End Property


    Private Function ValidarDatos() As Boolean
        ' Checks the label rather than MyCert, so a certificate with an empty Issuer counts as no
        ' selection; on failure it warns and leaves the dialog open.
        If Length(ULblDescCertificado.Text) = 0 Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Se debe seleccionar un certificado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub FrmSelecCert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If MyCert IsNot Nothing Then
            ULblDescCertificado.Text = MyCert.Issuer
        End If
    End Sub

    Private Sub BtnCertificado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCertificado.Click
        ' MyCert takes the returned value even when it is Nothing. The label shows the Issuer only
        ' when it is non-empty, and is cleared otherwise.
        MyCert = GaiaNetExchange.GetCertificateGaia
        If MyCert IsNot Nothing AndAlso Length(MyCert.Issuer) > 0 Then
            ULblDescCertificado.Text = MyCert.Issuer
        Else
            ULblDescCertificado.Text = String.Empty
        End If
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If ValidarDatos() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' Cancel closes the dialog without clearing MyCert, so Certificate still returns whatever
        ' was last picked or preset.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
