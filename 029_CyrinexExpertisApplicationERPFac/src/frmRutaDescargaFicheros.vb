' Asks the user for a folder to download documents into and hands it back through PathFicheros.
' The folder browser fills the text box, and OK closes the dialog only once the box is non-empty.
' Each other way of closing ends with a Cancel result, so an OK result means the path is
' non-empty.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.GD
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General

Public Class frmRutaDescargaFicheros

  ''' <summary>
  ''' Reads the text box live, so it returns whatever the box holds when called, an empty string
  ''' included, even after Cancel.
  ''' </summary>
  Public ReadOnly Property PathFicheros() As String
    Get
      Return TxtRutaFichero.Text
    End Get
  End Property

  Private Function ValidarDatos() As Boolean
    If Length(TxtRutaFichero.Text) = 0 Then
      Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Debe seleccionar una ruta de descarga de los documentos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      Return False
    Else
      Return True
    End If
  End Function

  Private Sub frmRutaDescargaFicheros_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Closing by the window button or by Escape leaves DialogResult at None; turning it into
    ' Cancel gives callers one result for every close that was not accepted.
    If Me.DialogResult = Windows.Forms.DialogResult.None Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
  End Sub

  Private Sub frmRutaDescargaFicheros_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
    If e.KeyCode = Keys.Escape Then
      Me.Close()
    End If
  End Sub

  Private Sub BtnRutaFichero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRutaFichero.Click
    ' A cancelled browser leaves any earlier path in the text box unchanged.
    If FldRutaFichero.ShowDialog = Windows.Forms.DialogResult.OK Then
      TxtRutaFichero.Text = FldRutaFichero.SelectedPath
    End If
  End Sub

  Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
    If ValidarDatos() Then
      Me.DialogResult = Windows.Forms.DialogResult.OK
    End If
  End Sub

  Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
  End Sub

End Class
