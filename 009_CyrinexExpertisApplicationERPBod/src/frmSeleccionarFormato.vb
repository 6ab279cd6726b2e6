' Lets the user pick a format identifier and returns it through IDFormato: Aceptar copies
' AdvIDFormato's value and closes with OK only when it is non-empty, otherwise a message keeps the
' dialog open. Cancelar closes without changing IDFormato.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmSeleccionarFormato

    Protected mIDFormato As String
    Public Property IDFormato() As String
        Get
            Return mIDFormato
        End Get
        Set(ByVal Value As String)
            mIDFormato = Value
        End Set
    End Property

    Protected Overridable Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        ' An empty selection keeps the previous IDFormato and leaves the form open.
        If [Global].Length(AdvIDFormato.Value) > 0 Then
            mIDFormato = AdvIDFormato.Value
            Me.DialogResult = DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("Debe indicar un Formato.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If
    End Sub

    Protected Overridable Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' Cancel closes the dialog.
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
