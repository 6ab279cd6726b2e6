''' <summary>
''' A package of a DAA line (table tbDaaLineaPaquete). A row added without its key gets a new one.
''' </summary>
Public Class BdgDAALineaPaquete
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbDaaLineaPaquete"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDDaaLineaPaquete")) = 0 Then data("IDDaaLineaPaquete") = Guid.NewGuid
    End Sub

End Class
