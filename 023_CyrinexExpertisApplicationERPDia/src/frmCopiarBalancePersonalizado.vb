' Dialog that asks for a report code: Accept stores a non-empty entry in the value exposed by
' IDInforme and closes, while Cancel closes without setting it, so the caller reads IDInforme
' after the form closes.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmCopiarBalancePersonalizado
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

	Private mstrIDInforme As String

	Public ReadOnly Property IDInforme() As String
		Get
			Return mstrIDInforme
		End Get
	End Property

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click

        ' Cleared first so a rejected attempt leaves no code from an earlier acceptance.
        mstrIDInforme = String.Empty
		If Length(fwiIDInforme.Value) = 0 Then
			ExpertisApp.GenerateMessage("Es necesario introducir el código del informe.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
			' The form stays open for another entry.
			fwiIDInforme.Focus()
		Else
			mstrIDInforme = CStr(fwiIDInforme.Value)
			Me.Close()
		End If
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub

End Class
End Namespace
