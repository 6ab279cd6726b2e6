''' <summary>
''' The documents a DAA was made from (table tbDaaOrigenes): a sales order (IDPedido) or delivery
''' note (IDAlbaran) of a database (IDBaseDatos). A row added without its key gets a new one.
''' </summary>
Public Class BdgDAAOrigenes
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbDaaOrigenes"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDDaaOrigen")) = 0 Then data("IDDaaOrigen") = Guid.NewGuid
    End Sub

End Class
