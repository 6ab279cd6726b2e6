''' <summary>
''' The vineyards' diagrams (tbBdgGraficoFinca, keyed by the Guid IDGrafico; DescGrafico and the drawing
''' GraficoXml: the shapes, each keyed by the vineyard it stands for) that 005's BdgDgrmFinca keeps.
''' </summary>
Public Class BdgGraficoFinca
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgGraficoFinca"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClave)
    End Sub

    ''' <summary>A new diagram takes its id.</summary>
    <Task()> Public Shared Sub AsignarClave(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDGrafico")) = 0 Then data("IDGrafico") = Guid.NewGuid
    End Sub
End Class
