''' <summary>
''' The deposits' diagram designs (tbBdgDiagramaConfiguracion, keyed by the Guid IDConfiguracion; Abreviatura,
''' DescConfiguracion) that 005's BdgMntoDisenos keeps, each with the analysis variables it shows
''' (BdgDiagramaConfiguracionVariable).
''' </summary>
Public Class BdgDiagramaConfiguracion
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgDiagramaConfiguracion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarClave)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClave)
    End Sub

    ''' <summary>A new design takes its id.</summary>
    <Task()> Public Shared Sub AsignarClave(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDConfiguracion")) = 0 Then data("IDConfiguracion") = Guid.NewGuid
    End Sub
End Class

''' <summary>
''' A variable a diagram design shows (tbBdgDiagramaConfiguracionVariable: IDConfiguracionVariable,
''' IDConfiguracion, IDVariable, Orden).
''' </summary>
Public Class BdgDiagramaConfiguracionVariable
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgDiagramaConfiguracionVariable"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClave)
    End Sub

    ''' <summary>A new line takes its id.</summary>
    <Task()> Public Shared Sub AsignarClave(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDConfiguracionVariable")) = 0 Then data("IDConfiguracionVariable") = Guid.NewGuid
    End Sub
End Class
