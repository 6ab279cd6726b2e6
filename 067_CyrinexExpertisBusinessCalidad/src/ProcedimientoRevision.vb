' Business rules for the tbProcedimientoRevision entity, built on BusinessHelper in the same way
' as the other entities here. Validation requires a procedure and a revision date, and the update
' step gives added or modified rows an automatic IDProcRev when that column is empty.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum.Calidad
Imports System.Timers

Public Class ProcedimientoRevision
    Inherits BusinessHelper

#Region " Constructor  "
    Private Const cnEntidad As String = "tbProcedimientoRevision"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Unlike the procedure-department entity, no duplicate check is registered, so the same
        ' procedure can carry several revisions.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDProcedimiento")) = 0 Then ApplicationService.GenerateError("El Procedimiento es un dato obligatorio.")
        ' An empty revision date is rejected here before any update task runs.
        If Length(data("FechaRevision")) = 0 Then ApplicationService.GenerateError("La Fecha Revisión es un dato obligatorio.")
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only new or edited rows are considered; Deleted and Unchanged rows keep their key
        ' untouched.
        If (data.RowState = DataRowState.Added) _
                Or (data.RowState = DataRowState.Modified) Then
            ' An existing IDProcRev is never overwritten; only an empty one receives a fresh
            ' automatic number.
            If Length(data("IDProcRev")) = 0 Then data("IDProcRev") = AdminData.GetAutoNumeric
        End If
    End Sub
#End Region

End Class
