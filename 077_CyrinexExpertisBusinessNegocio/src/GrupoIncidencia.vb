' Business entity over the tbMaestroGrupoIncidencia table. It adds two validation tasks to the
' base class's validate process: one rejects a new row whose IDGrupoIncidencia already exists, and
' one requires a non-empty DescGrupoIncidencia.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine

Public Class GrupoIncidencia
	Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper


	Private Const cnEntidad As String = "tbMaestroGrupoIncidencia"

	Public Sub New()
		MyBase.New(cnEntidad)
	End Sub

	Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
		MyBase.RegisterValidateTasks(validateProcess)
		' Both checks are registered after the base class's own validate tasks, with the
		' duplicate-key check first.
		validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)
		validateProcess.AddTask(Of DataRow)(AddressOf ValidarDescripcionObligatoria)
	End Sub

	<Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)
		' Only added rows are looked up by IDGrupoIncidencia; modified rows skip the duplicate
		' check.
		If data.RowState = DataRowState.Added Then
			Dim gi As New GrupoIncidencia
			Dim dt As DataTable = gi.SelOnPrimaryKey(data("IDGrupoIncidencia"))
			If dt.Rows.Count > 0 Then
				ApplicationService.GenerateError("El Grupo Incidencia ya existe.")
			End If
		End If
	End Sub

	<Task()> Public Shared Sub ValidarDescripcionObligatoria(ByVal data As DataRow, ByVal services As ServiceProvider)
		If Length(data("DescGrupoIncidencia")) = 0 Then
			ApplicationService.GenerateError("La descripción del Grupo de Incidencia es un dato obligatorio.")
		End If
	End Sub

End Class
