''' <summary>
''' The deposits' diagrams (tbBdgDiagrama: IDDiagrama, DescDiagrama and the path of its background image,
''' Imagen; its default design, IDConfiguracion) that 005's BdgDiagramaDeposito shows, each with its deposits (BdgDiagramaDeposito).
''' </summary>
Public Class BdgDiagrama
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgDiagrama"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClave)
    End Sub

    ''' <summary>A new diagram takes its code (the screen does not let it be typed).</summary>
    <Task()> Public Shared Sub AsignarClave(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDDiagrama")) = 0 Then data("IDDiagrama") = Cyrinex.Expertis.Engine.DAL.AdminData.GetAutoNumeric
    End Sub
End Class
