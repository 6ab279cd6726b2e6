' Business helper bound to the tbMntoOTAccionOT entity that checks IDAccionOT with one shared
' task. The task is registered both as the rule for that field and as a step of the validate
' process. It builds a DataValidateEntity naming the field and a MntoAccionOT entity, then runs
' Comunes.ValidarExisteCampoObligatorio through the process server.
Option Strict Off

Public Class MntoOTAccionOT
    Inherits Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbMntoOTAccionOT"

#Region "Business"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Public Overrides Function GetBusinessRules() As Engine.BE.BusinessRules
        Dim oBrs As Engine.BE.BusinessRules = New Engine.BE.BusinessRules

        oBrs.Add("IDAccionOT", AddressOf ValidarAccionOT)

        Return oBrs
    End Function

    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub ValidarAccionOT(ByVal data As Object, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        Dim odve As Comunes.DataValidateEntity
        odve = New Comunes.DataValidateEntity
        ' ReDim sizes Campos to one element, index 0, so IDAccionOT is the only field passed to
        ' the check.
        ReDim odve.Campos(0)
        odve.Campos(0) = "IDAccionOT"
        odve.Entidad = New MntoAccionOT
        odve.Data = data
        Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of Comunes.DataValidateEntity)(AddressOf Comunes.ValidarExisteCampoObligatorio, odve, services)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarAccionOT)
    End Sub

#End Region
End Class
