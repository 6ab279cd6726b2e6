' Checks rows of the task-type master table before they are saved: the task-type key is required,
' the description is required, and a newly added row must not reuse a key that is already stored.
' The constructor hands the entity name to the base business helper. The validation setup adds
' three shared tasks after the base class's tasks, and each task calls the application service to
' generate an error when its rule fails.
Imports Cyrinex.Expertis.Engine

Public Class TipoTarea
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    ''' <summary>
    ''' Entity name for the base helper; the duplicate check creates a fresh instance, so its lookup
    ''' reads this same table.
    ''' </summary>
    Private Const cnEntidad As String = "tbMaestroTipoTarea"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        ' The base class's validation tasks are registered before this class's three.
        MyBase.RegisterValidateTasks(validateProcess)

        ' The required-field checks run before the duplicate check, so the lookup never runs with
        ' an empty key.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarTipoTarea)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDescTipoTarea)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)
    End Sub

    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
        Public Shared Sub ValidarTipoTarea(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        ' A key value of zero length fails the check.
        If Length(data("IDTipoTarea")) = 0 Then _
            Engine.BE.ApplicationService.GenerateError("El Tipo Tarea es obligatorio.")
    End Sub
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
           Public Shared Sub ValidarDescTipoTarea(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If Length(data("DescTipoTarea")) = 0 Then _
            Engine.BE.ApplicationService.GenerateError("La descripción es obligatoria.")
    End Sub
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
        Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        ' The key is entered by the user, so only new rows are checked against stored ones. Edited
        ' rows are not rechecked.
        If data.RowState = DataRowState.Added Then
            ' The added row is not yet stored, so any row this primary-key lookup returns is a
            ' different record with the same key.
            Dim dtClave As DataTable = (New TipoTarea).SelOnPrimaryKey(data("IDTipoTarea"))
            ' A Nothing result and an empty table are both treated as no duplicate.
            If Not dtClave Is Nothing AndAlso dtClave.Rows.Count > 0 Then
                Engine.BE.ApplicationService.GenerateError("El Tipo Tarea está duplicado.")
            End If
        End If
    End Sub
End Class
