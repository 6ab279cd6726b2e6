' Modal dialog that collects an operator and a management centre and exposes both as read-only
' properties read straight from the input controls. The caller should read them after an OK
' result. Accept gives OK only when both fields have nonzero length, and Cancel always gives
' Cancel.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class FrmGeneraSolicitudCompra
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public ReadOnly Property StrIdOperario() As String
        Get
            Return Me.AdvOperario.Text
        End Get
    End Property

    Public ReadOnly Property StrIDCentroGestion() As String
        Get
            Return Me.AdvCentroGestion.Text
        End Get
    End Property

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        If Length(Me.AdvOperario.Text) > 0 _
            AndAlso Length(Me.AdvCentroGestion.Text) > 0 Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("El Operario y el Centro Gestión son datos obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub CmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub

End Class
