' Lets the user copy accounts from another exercise into the current default exercise, either
' updating it or overwriting it. Option Compare Text makes string comparisons in this file
' case-insensitive. The constructor hides the current exercise from the source list. The accept
' handler then checks that a source is chosen and the user confirms. It also checks that a current
' exercise exists and that the source has accounts. Only then does it fill a request object with
' source, destination and mode and run PlanContable.ActualizarSobreescribirPlanContable.
Option Compare Text

Imports Cyrinex.Expertis.Business.Financiero.PlanContable
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmImportarPlanContable
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Constructor"

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        ' The current exercise is the destination, so it is excluded from the source list, using
        ' its value at construction time.
        Me.cboEjercicio.Filter = New StringFilterItem("IDEjercicio", FilterOperator.NotEqual, DiarioContableGeneral.mstrEjercicioActual)
    End Sub

#End Region

#Region "Eventos de Botones"
    ''' <summary>
    ''' Closing here leaves both exercises untouched.
    ''' </summary>
    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        Dim odtActualizarOSobreescribir As DataActualizarSobreescribirPlanContable
        Dim strMsg As String
        Dim dtCheckDatosSobreEscribir As DataTable
        Dim oFilter As Filter

        ' An empty combo has length 0, so the user must pick a source before anything else
        ' happens.
        If Length(cboEjercicio.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar el Ejercicio Origen.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The check box selects the mode: checked means update, unchecked means overwrite. The
        ' confirmation text names the chosen mode.
        If Me.chkActualizar.Checked Then
            strMsg = "Se va a llegar a cabo el proceso de Actualización del Plan Contable. ¿Desea continuar?."
        Else
            strMsg = "Se va a llegar a cabo el proceso de Sobreescritura del Plan Contable. ¿Desea continuar?."
        End If
        If ExpertisApp.GenerateMessage(strMsg, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

            ' Without a current default exercise there is no destination, so the process cannot
            ' start.
            If Length(DiarioContableGeneral.mstrEjercicioActual) > 0 Then

                oFilter = New Filter
                oFilter.Add(New StringFilterItem("IDEjercicio", Me.cboEjercicio.Value))
                ' Counts the account rows per exercise, filtered to the selected source exercise.
                ' No row, or a null or zero NumRegsOrigen, means there is nothing to copy.
                dtCheckDatosSobreEscribir = (New Cyrinex.Expertis.Engine.BE.DataEngine).Filter("SELECT IDEjercicio, COUNT(IDCContable) AS NumRegsOrigen FROM tbPlanContable GROUP BY IDEjercicio", oFilter)
                If dtCheckDatosSobreEscribir.Rows.Count = 0 Then

                    ExpertisApp.GenerateMessage("El Ejercicio seleccionado no tiene registros para poder Actualizar/Sobreescribir el ejercicio predeterminado.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ElseIf Nz(dtCheckDatosSobreEscribir.Rows(0).Item("NumRegsOrigen"), 0) = 0 Then

                    ExpertisApp.GenerateMessage("El Ejercicio seleccionado no tiene registros para poder Actualizar/Sobreescribir el ejercicio predeterminado.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Else
                    ' The request carries source and destination, with exactly one of Actualizar
                    ' or Sobreescribir set to True.
                    odtActualizarOSobreescribir = New PlanContable.DataActualizarSobreescribirPlanContable
                    odtActualizarOSobreescribir.IDEjercicioOrigen = Me.cboEjercicio.Value
                    odtActualizarOSobreescribir.IDEjercicioDestino = DiarioContableGeneral.mstrEjercicioActual

                    If Me.chkActualizar.Checked Then
                        odtActualizarOSobreescribir.Actualizar = True
                        odtActualizarOSobreescribir.Sobreescribir = False

                        Dim odtCopiarEjercicio As New DataCopiarEjercicio(Me.cboEjercicio.Value, DiarioContableGeneral.mstrEjercicioActual, "")
                        ' In update mode, a True result from ExistenCuentasComunes only shows a
                        ' notice that accounts already in the destination are skipped. The update
                        ' still runs afterwards.
                        If ExpertisApp.ExecuteTask(Of DataCopiarEjercicio, Boolean)(AddressOf ExistenCuentasComunes, odtCopiarEjercicio) Then
                            ExpertisApp.GenerateMessage("Algunas Cuentas Contables existen en el Ejercicio a actualizar. Estas cuentas no se actualizarán.", _
                                                        System.Windows.Forms.MessageBoxButtons.OK, _
                                                        System.Windows.Forms.MessageBoxIcon.Information)
                            Me.Refresh()
                        End If
                    Else
                        odtActualizarOSobreescribir.Actualizar = False
                        odtActualizarOSobreescribir.Sobreescribir = True
                    End If

                    ' The wait cursor stays up only while the process task runs and is reset
                    ' before the final message.
                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                    ExpertisApp.ExecuteTask(Of DataActualizarSobreescribirPlanContable)(AddressOf PlanContable.ActualizarSobreescribirPlanContable, odtActualizarOSobreescribir)
                    System.Windows.Forms.Cursor.Current = Cursors.Default

                    ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The form closes only after the process returns and the success message is
                    ' shown.
                    Me.Close()
                End If
            Else
                ExpertisApp.GenerateMessage("No existe un Ejercicio actual predeterminado.", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
            End If

        End If
    End Sub
#End Region

End Class
End Namespace
