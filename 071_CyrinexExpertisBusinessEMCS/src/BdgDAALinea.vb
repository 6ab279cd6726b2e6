''' <summary>
''' A line of a DAA: the product, its quantities and its wine data (table tbDaaLinea). A row added without its key gets a new one.
''' </summary>
Public Class BdgDAALinea
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbDaaLinea"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDDaaLinea")) = 0 Then data("IDDaaLinea") = Guid.NewGuid
    End Sub

End Class
