' Dialog that asks for an alcoholic strength. Accept checks the entered number, stores it in
' GradoAlcoholico and returns OK. Cancel returns Cancel and leaves the stored value as it was, so
' callers should read the property only after an OK result.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmSeleccionarGradoAlcoholico
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Declaraciones"
    ''' <summary>
    ''' Holds 0 until Accept stores an entered value.
    ''' </summary>
    Protected mGradoAlcoholico As Double
#End Region

#Region "Propiedades"
    Public Property GradoAlcoholico() As Double
        Get
            Return mGradoAlcoholico
        End Get
        Set(ByVal value As Double)
            mGradoAlcoholico = value
        End Set
    End Property
#End Region

#Region "Eventos"
    Protected Overridable Sub cmdAceptar_Click(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) _
                                               Handles cmdAceptar.Click
        If Length(ntbGrado.Value) > 0 Then
            ' AndAlso binds tighter than OrElse, so a positive value is accepted at once, zero
            ' only after the user confirms with OK, and a negative value does nothing and leaves
            ' the dialog open.
            If ntbGrado.Value > 0 OrElse ntbGrado.Value = 0 AndAlso ExpertisApp.GenerateMessage("El Grado Alcohólico es 0. ¿Desea continuar?", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                mGradoAlcoholico = ntbGrado.Value
                ' Setting DialogResult closes a dialog shown modally.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Else
            ExpertisApp.GenerateMessage("Debe indicar un Grado Alcohólico.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Protected Overridable Sub cmdCancelar_Click(ByVal sender As System.Object, _
                                                ByVal e As System.EventArgs) _
                                                Handles cmdCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
