' Business helper for the tbTablasImportacionDatos entity that adds one row check to the base
' validation. A row that names a child table must also fill at least one of the two relation
' fields, or an error is raised.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class TablasImportacionDatos
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbTablasImportacionDatos"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub


    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Added after the base call, so it follows the tasks the base registers.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarCamposRelacionadosObligatorios)
    End Sub


    <Task()> Public Shared Sub ValidarCamposRelacionadosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' TablaHija "X" with both relation fields empty raises the error. Filling either field
        ' passes, and an empty TablaHija skips the check.
        If Length(data("TablaHija")) > 0 AndAlso Length(data("CampoRelacion1")) = 0 AndAlso Length(data("CampoRelacion2")) = 0 Then
            ApplicationService.GenerateError("Debe indicar al menos una Campo que identifique la relación Cabecera - Linea del fichero de importación.")
        End If
    End Sub


End Class
