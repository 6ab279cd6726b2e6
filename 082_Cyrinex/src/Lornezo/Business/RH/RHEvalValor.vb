' Business entity for evaluation values. Validation requires a factor, a description and an order.
' The update process gives each new row an auto-numeric IDValor when none was supplied.
' RHEvalFactorEmpresa reads these rows by IDFactor to find the company value links to delete.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Namespace Expertis.Business.RH
  Public Class RHEvalValor
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRHEvalValor"

    Public Sub New()
      MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
      MyBase.RegisterValidateTasks(validateProcess)
      validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
      If Length(data("IDFactor")) = 0 Then ApplicationService.GenerateError("El Factor es un dato obligatorio.")
      If Length(data("DescValor")) = 0 Then ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
      If Length(data("Orden")) = 0 Then ApplicationService.GenerateError("El Orden del Valor es un dato obligatorio.")
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
      MyBase.RegisterUpdateTasks(updateProcess)
      updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    ''' <summary>
    ''' Only an empty IDValor on an added row is filled, so a key set by the caller is kept and
    ''' existing rows never receive a new one.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
      If data.RowState = DataRowState.Added Then
        If Length(data("IDValor")) = 0 Then
          data("IDValor") = AdminData.GetAutoNumeric
        End If
      End If
    End Sub


  End Class
End Namespace
