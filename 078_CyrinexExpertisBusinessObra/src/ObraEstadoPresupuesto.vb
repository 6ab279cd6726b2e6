' Protects the tbObraEstadoPresupuesto entity on delete and on validation. Deletion runs
' ValidarSistema after the base delete tasks and blocks rows flagged as Sistema. Validation
' requires IDEstado and DescEstado on every row. For new rows it also looks up IDEstado and
' rejects a duplicate.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports BusinessProcesses = Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Global

Public Class ObraEstadoPresupuesto
	Inherits BusinessHelper

#Region "Constantes"

  Private Const cnEntidad As String = "tbObraEstadoPresupuesto"

#End Region

	Public Sub New()
		MyBase.New(cnEntidad)
	End Sub


	Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Engine.BE.BusinessProcesses.Process)
		MyBase.RegisterDeleteTasks(deleteProcess)
		' Added after the base delete tasks, so those run before the Sistema check.
		deleteProcess.AddTask(Of DataRow)(AddressOf ValidarSistema)
	End Sub

  <TaskAttribute()> Public Shared Sub ValidarSistema(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    ' CBool converts the stored flag. A Sistema value of True raises the error, and False lets the
    ' delete continue.
    If CBool(data("Sistema")) = True Then ApplicationService.GenerateError("No se permite la eliminación de un registro del sistema.")
  End Sub

	Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
		MyBase.RegisterValidateTasks(validateProcess)
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
		validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)
	End Sub

  <TaskAttribute()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    ' Both fields are checked on every validation, not only on inserts. The identifier message is
    ' raised before the description one.
    If Length(data("IDEstado")) = 0 Then ApplicationService.GenerateError("El Estado es un dato obligatorio.")
    If Length(data("DescEstado")) = 0 Then ApplicationService.GenerateError("La descripción del Estado es un dato obligatorio.")
  End Sub

  <TaskAttribute()> Public Shared Sub ValidarClaveDuplicada(ByVal data As Data.DataRow, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
    ' Only new rows are looked up, because a modified row would find its own stored key.
    If data.RowState = DataRowState.Added Then
      Dim obraEstadoPresupuesto As New ObraEstadoPresupuesto
      ' Any row returned for this IDEstado means the state exists, so the insert is rejected.
      Dim dt As DataTable = obraEstadoPresupuesto.SelOnPrimaryKey(data("IDEstado"))
      If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
        ApplicationService.GenerateError("El Estado introducido ya existe")
      End If
    End If
  End Sub

End Class
