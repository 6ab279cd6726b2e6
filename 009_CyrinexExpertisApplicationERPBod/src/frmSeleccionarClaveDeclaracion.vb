' Lets the user pick a declaration key and returns it to the calling form. Accept copies the
' search box value into ClaveDeclaracion and sets DialogResult to OK only when that value is
' non-empty, while Cancel sets Cancel. The caller should read ClaveDeclaracion only after an OK
' result, because Cancel leaves the field as it was.
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BodegaModelos
Imports Cyrinex.Expertis.Engine

Public Class frmSeleccionarClaveDeclaracion
    Inherits FormBase

#Region "Propiedades"

    'Clave Declaracion
    Protected mClaveDeclaracion As String
#End Region

#Region "Property Privadas"
    Public Property ClaveDeclaracion() As String
        Get
            Return mClaveDeclaracion
        End Get
        Set(ByVal Value As String)
            mClaveDeclaracion = Value
        End Set
    End Property
#End Region

    Protected Overridable Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        ' With an empty value only a message is shown and DialogResult is not set, so the dialog
        ' stays open.
        If [Global].Length(AdvClaveDeclaracion.Value) > 0 Then
            mClaveDeclaracion = CStr(AdvClaveDeclaracion.Value)
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("Debe indicar una Clave de Declaración.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If

    End Sub

    Protected Overridable Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        DialogResult = DialogResult.Cancel
    End Sub

End Class
