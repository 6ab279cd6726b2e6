' Keeps tbRHOperarioPatologia rows that link an operario to an IDPatologia. Validation requires
' both IDOperario and IDPatologia. The update process gives new rows an IDOperarioPatologia key
' when the caller supplied none.
Option Compare Text

Imports System.Math

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum

Namespace Expertis.Business.RH
Public Class RHOperarioPatologia
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRHOperarioPatologia"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Métodos de Validate"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        ' The base validation tasks are registered first, so they run before the required-field
        ' check.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)

    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Each empty field is reported with its own message through
        ' ApplicationService.GenerateError. A field counts as empty when Length gives 0.
        If Length(data("IDOperario")) = 0 Then
            ApplicationService.GenerateError("El Operario es un dato obligatorio.")
        End If

        If Length(data("IDPatologia")) = 0 Then
            ApplicationService.GenerateError("La patología es un dato obligatorio.")
        End If

    End Sub

#End Region

#Region "Métodos de actualización"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)

    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The key comes from AdminData.GetAutoNumeric only for added rows that lack one, so a key
        ' supplied by the caller is kept and edited rows keep theirs.
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOperarioPatologia")) = 0 Then data("IDOperarioPatologia") = AdminData.GetAutoNumeric()
        End If
    End Sub

#End Region

End Class
End Namespace
