' Validates rows of the tbMaestroGasto entity, to which the constructor binds the BusinessHelper
' base. After the base validation tasks, three checks are registered in order: every row needs a
' description, and added rows also need an IDGasto that no stored row already uses.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports BusinessProcesses = Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Global

Public Class Gasto
	Inherits BusinessHelper

#Region "Constantes"

  Private Const cnEntidad As String = "tbMaestroGasto"

#End Region

	Public Sub New()
		MyBase.New(cnEntidad)
	End Sub


	Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
		MyBase.RegisterValidateTasks(validateProcess)
		' No row-state filter here, so the description is required on edits as well as inserts.
		validateProcess.AddTask(Of DataRow)(AddressOf ValidarDescGasto)
		validateProcess.AddTask(Of DataRow)(AddressOf ValidarGasto)
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)
	End Sub

  <TaskAttribute()> Public Shared Sub ValidarDescGasto(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    If Length(data("DescGasto")) = 0 Then ApplicationService.GenerateError("La descripción es un dato obligatorio.")
  End Sub

  <TaskAttribute()> Public Shared Sub ValidarGasto(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    ' The identifier is only checked when the row is new.
    If data.RowState = DataRowState.Added Then
      If Length(data("IDGasto")) = 0 Then ApplicationService.GenerateError("El gasto es un dato obligatorio")
    End If
  End Sub

  <TaskAttribute()> Public Shared Sub ValidarClaveDuplicada(ByVal data As Data.DataRow, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
    ' Existing rows are skipped, since their own stored key would otherwise be reported as a
    ' duplicate.
    If data.RowState = DataRowState.Added Then
      Dim Gasto As New Gasto
      ' Lookup through a separate helper instance. A non-empty table means a stored row already
      ' has this IDGasto.
      Dim dt As DataTable = Gasto.SelOnPrimaryKey(data("IDGasto"))
      If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
        ApplicationService.GenerateError("El Gasto introducido ya existe.")
      End If
    End If
  End Sub

End Class
