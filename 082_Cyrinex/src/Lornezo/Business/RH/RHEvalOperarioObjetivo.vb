' Business rules for review objective rows stored in tbRHEvalOperarioObjetivo. The constructor
' passes that table name to BusinessHelper. Both Register overrides call the base first and then
' add one task each. Validation rejects a row missing the review, objective or objective date
' through ApplicationService.GenerateError. The update step gives new rows a key from
' AdminData.GetAutoNumeric.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Namespace Expertis.Business.RH
  ''' <summary>
  ''' An objective recorded in an employee review, tied to it by IDEvaluacion.
  ''' </summary>
  Public Class RHEvalOperarioObjetivo
    Inherits BusinessHelper

    ''' <summary>
    ''' Table name handed to the base class by the constructor.
    ''' </summary>
    Private Const cnEntidad As String = "tbRHEvalOperarioObjetivo"

    Public Sub New()
      MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
      MyBase.RegisterValidateTasks(validateProcess)
      ' Added after the base registration call, so it joins whatever tasks the base already set
      ' up.
      validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
      ' Each field is checked on its own, and a blank or missing value has length 0.
      If Length(data("IDEvaluacion")) = 0 Then ApplicationService.GenerateError("La Evaluación es un dato obligatorio.")
      If Length(data("IDObjetivo")) = 0 Then ApplicationService.GenerateError("El Objetivo es un dato obligatorio.")
      If Length(data("FechaObjetivo")) = 0 Then ApplicationService.GenerateError("La Fecha Objetivo es un dato obligatorio.")
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
      MyBase.RegisterUpdateTasks(updateProcess)
      updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    ''' <summary>
    ''' Modified and deleted rows pass through unchanged.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
      If data.RowState = DataRowState.Added Then
        ' A key supplied by the caller is kept. Only a new row with an empty key gets an automatic
        ' number.
        If Length(data("IDEvalOperarioObjetivo")) = 0 Then
          data("IDEvalOperarioObjetivo") = AdminData.GetAutoNumeric
        End If
      End If
    End Sub

  End Class
End Namespace
