' Dialog for choosing a new state: the caller sets IDEstado, the combo shows it on load, and
' accepting a non-empty choice stores it back in IDEstado and closes with OK.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmModificarEstado
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Protected mIDEstado As String

    Public Property IDEstado() As String
        Get
            Return mIDEstado
        End Get
        Set(ByVal Value As String)
            mIDEstado = Value
        End Set
    End Property

    Protected Overridable Sub frmModificarEstado_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Me.cboEstado.Value = mIDEstado
        End If
    End Sub

    Protected Overridable Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' An empty choice shows an error and keeps the dialog open, because DialogResult stays
        ' unset.
        If Length(Me.cboEstado.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar un nuevo estado.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' Only this path changes IDEstado, so after Cancel it still holds the caller's value.
            mIDEstado = CStr(Me.cboEstado.Value)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Protected Overridable Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
