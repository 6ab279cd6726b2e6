' Undoes the last period closing from this form: it validates the input, asks for confirmation,
' builds the undo request keyed either by exercise or by year and period, runs it as a task and
' then refreshes the form.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Financiero.EjercicioContable
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class CierreIva
  Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Declaraciones privadas"
#End Region

#Region "Métodos privados"
  Private Sub DeshacerCierre1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles DeshacerCierre1.Click

    ' When mblnContabilidad is set, the undo request is keyed by the selected exercise, so an
    ' empty exercise stops here before any prompt.
    If mblnContabilidad AndAlso Length(cboIDEjercicio.Value) = 0 Then
      ExpertisApp.GenerateMessage("Es obligatorio seleccionar el Ejercicio.", _
                                   MessageBoxButtons.OK, MessageBoxIcon.Information)
      Exit Sub
    End If


    ' Both the last closed period and its year must be filled; if either is empty, nothing happens
    ' and no message appears.
    If Length(txtUltimoNDIVA.Text) > 0 AndAlso Length(txtUltimoADIVA.Text) > 0 Then
      If ExpertisApp.GenerateMessage("Se va proceder a deshacer el Cierre del Período {0} del año {1}. ¿Desea continuar? ", _
                                     MessageBoxButtons.YesNo, MessageBoxIcon.Question, txtUltimoNDIVA.Text, txtUltimoADIVA.Text) = Windows.Forms.DialogResult.Yes Then

        Dim objDataCierre As DataDeshacerUltimoCierre

        If mblnContabilidad Then
          objDataCierre = New DataDeshacerUltimoCierre(CStr(cboIDEjercicio.Value))
        Else
          ' The constructor takes the year from txtUltimoADIVA first and then the period from
          ' txtUltimoNDIVA, which is the reverse of the order shown in the prompt.
          objDataCierre = New DataDeshacerUltimoCierre(CInt(txtUltimoADIVA.Text), CInt(txtUltimoNDIVA.Text))
        End If

        ExpertisApp.ExecuteTask(Of DataDeshacerUltimoCierre)(AddressOf DeshacerUltimoCierre, objDataCierre)

        ExpertisApp.GenerateMessage("Cierre deshecho.", _
                                     MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' Re-running the exercise validation handler reloads the form so its fields show the state
        ' after the undo.
        cboIDEjercicio_Validated(cboIDEjercicio, Nothing)
      End If
    End If

  End Sub
#End Region

#Region "Eventos formulario"
  Private Sub chkListadoIVA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkListadoIVA.CheckedChanged
    ' The summary option can only be chosen while the main listing is checked.
    chkListadoIVAResumen.Enabled = chkListadoIVA.Checked
  End Sub
#End Region

End Class
