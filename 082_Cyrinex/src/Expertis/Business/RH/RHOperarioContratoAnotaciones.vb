' Business object for contract annotation rows. Validation rejects a row without a contract, and
' the update step gives new rows an autonumber identifier when none was supplied. Both steps run
' after the base class's own tasks.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Namespace Expertis.Business.RH
  <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811")> _
  Public Class RHOperarioContratoAnotaciones

    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRHOperarioContratoAnotaciones"
    Public Sub New()
      MyBase.New(cnEntidad)
    End Sub

#Region "Implementación"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
      MyBase.RegisterValidateTasks(validateProcess)
      validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    ''' <summary>
    ''' Runs once per validated row. An empty IdOpContrato raises an error, which stops the save.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
      If Length(data("IdOpContrato")) = 0 Then
        ApplicationService.GenerateError("El contrato es un dato obligatorio.")
      End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
      MyBase.RegisterUpdateTasks(updateProcess)
      updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
      ' Only new rows get an identifier. A value already set by the caller is kept, and modified
      ' rows are never renumbered.
      If data.RowState = DataRowState.Added Then
        If Length(data("IdAnotacion")) = 0 Then
          data("IdAnotacion") = AdminData.GetAutoNumeric()
        End If
      End If
    End Sub

#End Region

  End Class
End Namespace
