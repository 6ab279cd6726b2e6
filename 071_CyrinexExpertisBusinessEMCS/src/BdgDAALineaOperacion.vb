''' <summary>
''' A wine operation of a DAA line (table tbDaaLineaOperacion). A row added without its key gets a new one.
''' </summary>
Public Class BdgDAALineaOperacion
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbDaaLineaOperacion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDDaaLineaOperacion")) = 0 Then data("IDDaaLineaOperacion") = Guid.NewGuid
    End Sub

End Class
