' Business entity for the table named in cnEntidad, recording an operator contract's job history:
' trade, category, salary and date. Validation requires a contract (IdOpContrato) on each row. For
' added rows, the update process fills a missing IdHistorial with a new numeric key and a null
' Salario with 0. ADDOperarioHistorico builds a complete history row from a dataAddHistorico
' payload and saves it in one call, using a fresh instance of this class to obtain the empty row.
Option Explicit On
Option Strict On

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Global

Namespace Expertis.Business.RH
	Public Class RHOperarioHistorial
		Inherits BusinessHelper

#Region "Constants"
		''' <summary>
		''' Table name given to the base constructor; AddNewForm and the validate and update
		''' pipelines all work against it.
		''' </summary>
		Private Const cnEntidad As String = "tbRHOperarioHistorial"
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
			' Every history row must point to a contract; an empty IdOpContrato raises the error.
			If Length(data("IdOpContrato")) = 0 Then
				ApplicationService.GenerateError("El contrato es un dato obligatorio.")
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
			If data.RowState = DataRowState.Added Then
				If data.RowState = DataRowState.Added Then
					' A new row arriving without IdHistorial receives the next value from
					' AdminData.GetAutoNumeric.
					If Length(data("IdHistorial")) = 0 Then
						data("IdHistorial") = AdminData.GetAutoNumeric
					End If
					' A null salary on a new row becomes 0, so the stored row always carries a
					' number.
					If data.IsNull("Salario") Then
						data("Salario") = 0
					End If
				Else
					If data.IsNull("Salario") Then
						data("Salario") = Nz(data("Salario", DataRowVersion.Original), 0)
					End If
				End If
			End If
		End Sub
		''' <summary>
		''' Serializable payload carrying everything ADDOperarioHistorico writes into one history
		''' row; the constructor copies each argument into the field of the same name.
		''' </summary>
		<Serializable()> _
		Public Class dataAddHistorico
			Public IdOpContrato As Integer
			Public IDOficio As String
			Public IDCategoria As String
			Public DescCategoria As String
			Public Salario As Double
			Public Fecha As Date

			Public Sub New(ByVal IdOpContrato As Integer, ByVal IDOficio As String, ByVal IDCategoria As String, ByVal DescCategoria As String, ByVal Salario As Double, ByVal Fecha As Date)
				Me.IdOpContrato = IdOpContrato
				Me.IDOficio = IDOficio
				Me.IDCategoria = IDCategoria
				Me.DescCategoria = DescCategoria
				Me.Salario = Salario
				Me.Fecha = Fecha
			End Sub
		End Class

		''' <summary>
		''' Creates and saves one history row, for example contract 5 with salary 1200 dated on a
		''' given day, and assigns its IDHistorial here instead of leaving it to
		''' AsignarValoresVacios.
		''' </summary>
		<Task()> Public Shared Sub ADDOperarioHistorico(ByVal data As dataAddHistorico, ByVal services As ServiceProvider)
			Dim adt As DataTable
			Dim objConta As New RHOperarioHistorial
			Dim dr As DataRow

			' AddNewForm returns a table whose first row is the new record; every column below is
			' written into that row.
			adt = objConta.AddNewForm
			dr = adt.Rows(0)

			dr("IDHistorial") = AdminData.GetAutoNumeric
			dr("Fecha") = data.Fecha
			dr("IDOpContrato") = data.IdOpContrato
			dr("IDOficio") = data.IDOficio
			dr("IDCategoria") = data.IDCategoria
			dr("DescCategoria") = data.DescCategoria
			dr("Salario") = data.Salario
			' Persists the table through the shared BusinessHelper.UpdateTable.
			BusinessHelper.UpdateTable(adt)
		End Sub

#End Region

#End Region

#End Region

	End Class
End Namespace
