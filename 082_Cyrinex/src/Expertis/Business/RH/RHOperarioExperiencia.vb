' Business entity for the table named in cnEntidad, holding operator experience rows. Validation
' rejects any row without an operator. The update process gives added rows a new numeric
' IdOpHistorial when none was supplied. Both rules join the BusinessHelper pipelines through the
' two Register overrides, each registered after the base class's own tasks.
Option Explicit On
Option Strict On

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Global

Namespace Expertis.Business.RH
	Public Class RHOperarioExperiencia
		Inherits BusinessHelper

#Region "Constants"
		''' <summary>
		''' Table name handed to the base constructor; it binds every generic load, validate and
		''' update call of this helper to that table.
		''' </summary>
		Private Const cnEntidad As String = "tbRHOperarioExperiencia"
#End Region

#Region "Constructors"
		Public Sub New()
			MyBase.New(cnEntidad)
		End Sub
#End Region

#Region " Métodos Generador "

		'UE_INICIO

		'UE_FIN

#End Region

#Region " Reglas de Negocio "

#Region " Validaciones "

#Region " RegisterValidateTasks de la entidad "

		Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
			MyBase.RegisterValidateTasks(validateProcess)
			validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
		End Sub

		<Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
			' Length returning 0 means the column is empty, so a null or blank operator stops
			' validation through GenerateError.
			If Length(data("IDOperario")) = 0 Then
				ApplicationService.GenerateError("El operario es un campo obligatorio.")
			End If
		End Sub

#End Region

#End Region

#Region " Actualizar "

#Region " RegisterUpdateTasks de la entidad "

		Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
			' Actualizaciones en BD
			MyBase.RegisterUpdateTasks(updateProcess)
			updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
		End Sub

		<Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
			' Only added rows get a key: modified rows keep the key they were stored with, and a
			' key already set by the caller is left as it is.
			If data.RowState = DataRowState.Added Then
				If Length(data("IdOpHistorial")) = 0 Then
					data("IdOpHistorial") = AdminData.GetAutoNumeric
				End If
			End If
		End Sub

#End Region

#End Region

#End Region

	End Class
End Namespace
