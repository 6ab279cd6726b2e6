' Dialog that creates one Inmovilizado record from the two text boxes: OK fills the first row of
' the table AddNewForm returns, saves it and sets DialogResult to OK, while Cancel only sets
' DialogResult.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessEnum

Public Class frmNuevoInmovilizado
	Inherits Cyrinex.Expertis.Engine.UI.FormBase


	''' <summary>
	''' Reads the text box live, so it returns whatever was typed even after Cancel.
	''' </summary>
	Public ReadOnly Property IDInmovilizadoNuevo() As String
		Get
			Return TxtIDInmovilizado.Text
		End Get
	End Property

	Private Sub cmbOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
		Dim objsoc As New Cyrinex.Expertis.Business.Negocio.Inmovilizado()
		Dim dt As DataTable = objsoc.AddNewForm

		' Writes into row 0, so an empty table from AddNewForm would throw here.
		dt.Rows(0).Item("IDInmovilizado") = TxtIDInmovilizado.Text
		dt.Rows(0).Item("DescInmovilizado") = TxtDescInmovilizado.Text

		objsoc.Update(dt)
		' Reached only if Update returns without throwing, so a failed save leaves the dialog
		' open.
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
	End Sub

	Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
		Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
	End Sub
End Class
