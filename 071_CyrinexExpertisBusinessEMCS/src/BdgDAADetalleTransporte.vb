''' <summary>
''' A transport unit of a DAA (table tbDaaDetalleTransporte). A row added without its key gets a new one.
''' </summary>
Public Class BdgDAADetalleTransporte
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbDaaDetalleTransporte"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDDaaDetalleTransporte")) = 0 Then data("IDDaaDetalleTransporte") = Guid.NewGuid
    End Sub

End Class
