' Dialog that takes a source year code from advIDEjercicio and runs
' PlanContable.GenerarCopiaPlanContable with it and the destination year held in EjercicioDestino,
' then closes; Option Compare Text makes this file's string comparisons case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmMntoEjerContImpPlan
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Set by the caller through EjercicioDestino before accepting; if never set, Nothing goes to
    ''' the task.
    ''' </summary>
    Dim mstrEjercicioDestino As String

    Public Property EjercicioDestino() As String
        Get
            Return mstrEjercicioDestino
        End Get
        Set(ByVal Value As String)
            mstrEjercicioDestino = Value
        End Set
    End Property

    Private Sub cmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        ' Appending String.Empty turns a Nothing text into "", so it counts as length 0.
        If Length(Me.advIDEjercicio.Text & String.Empty) = 0 Then
            ExpertisApp.GenerateMessage("Introduzca un código de ejercicio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.advIDEjercicio.Focus()
        Else

            Dim oParameters As New DataCopiarEjercicio(Me.advIDEjercicio.Text, Me.mstrEjercicioDestino, String.Empty)
            ' The form closes right after this call returns.
            ExpertisApp.ExecuteTask(Of DataCopiarEjercicio)(AddressOf PlanContable.GenerarCopiaPlanContable, oParameters)
            Me.Close()
        End If

    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub
End Class
End Namespace
