' Manages rows of the tbObraPresupCaracteristica entity on top of BusinessHelper. When a row is
' added, the base add-new tasks run first and then the row's IDCaracteristica is set from
' AdminData.GetAutoNumeric. When a row is validated, the base validation runs first and then
' GeneralObras.ValidarIDPresup.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Enums

Public Class ObraPresupCaracteristica
    Inherits BusinessHelper

#Region " Constructor "

    ''' <summary>
    ''' Entity name passed to the base constructor.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraPresupCaracteristica"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region


    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        ' Registered after the base tasks, so the ID is set after any base defaults.
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)

    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Routes through ProcessServer.ExecuteTask rather than a direct call.
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDCaracteristica") = AdminData.GetAutoNumeric
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)

        MyBase.RegisterValidateTasks(validateProcess)

        ' Registered after the base validation tasks, so it runs after them.
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDPresup)
    End Sub

End Class
