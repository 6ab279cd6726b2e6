' Loads the latest vintage into the vintage field when the dialog opens, and accepts only when
' both date fields are filled. A failed check shows a message and sets mblnCancel so the Closing
' handler vetoes the close that setting DialogResult starts.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class frmLibrosCrearEntradasUva
    ''' <summary>
    ''' Set by the button handlers just before a close, then read and cleared by the Closing
    ''' handler.
    ''' </summary>
    Private mblnCancel As Boolean


    Private Sub frmLibrosCrearEntradasUva_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fwiVendimia.Value = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf BdgVendimia.UltimaVendimia, New Object)
    End Sub


    Private Sub CmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        mblnCancel = False
        If Length(cbxlFechaDesde.value) = 0 Or Length(cbxlFechaHasta.Value) = 0 Then
            ExpertisApp.GenerateMessage("Introduce las Fechas Desde y Hasta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            mblnCancel = True
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        mblnCancel = False
    End Sub


    Private Sub frmLibrosCrearEntradasUva_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Vetoes only the close that follows an OK click that failed the date check.
        e.Cancel = mblnCancel
        ' Clearing lets any later close, such as from the title bar, proceed.
        mblnCancel = False
    End Sub
End Class
