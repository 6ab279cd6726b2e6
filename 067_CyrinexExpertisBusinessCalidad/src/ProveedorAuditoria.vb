' Business rules for the tbProveedorAuditoria entity, layered on BusinessHelper. Validation
' requires a supplier and an audit date, and on update an added or modified row whose IDAuditoria
' is empty is given an automatic number from AdminData.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum.Calidad
Imports System.Timers

Public Class ProveedorAuditoria
    Inherits BusinessHelper

#Region " Constructor  "
    Private Const cnEntidad As String = "tbProveedorAuditoria"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Only the mandatory-field check is added after the base tasks, so repeated audits for the
        ' same supplier are accepted.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Both checks run on every validated row, and Length of zero marks the field as missing.
        If Length(data("IDProveedor")) = 0 Then ApplicationService.GenerateError("El proveedor es un dato obligatorio.")
        If Length(data("FechaAuditoria")) = 0 Then ApplicationService.GenerateError("La Fecha Auditoria es un dato obligatorio.")
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The key is filled for Added or Modified rows only.
        If (data.RowState = DataRowState.Added) _
                Or (data.RowState = DataRowState.Modified) Then
            ' A row saved without an IDAuditoria gets AdminData.GetAutoNumeric, while a key that
            ' is already present stays as it is.
            If Length(data("IDAuditoria")) = 0 Then data("IDAuditoria") = AdminData.GetAutoNumeric
        End If
    End Sub
#End Region

End Class
