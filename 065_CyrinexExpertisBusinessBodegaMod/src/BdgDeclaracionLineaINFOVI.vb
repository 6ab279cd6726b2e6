''' <summary>
''' The lines of a model INFOVI declaration (tbBdgDeclaracionLineaINFOVI, keyed by IDDeclaracionLineaINFOVI): the
''' declaration, model and movement type each comes from, with the class of that type.
''' </summary>
Public Class BdgDeclaracionLineaINFOVI
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgDeclaracionLineaINFOVI"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso (IsDBNull(data("IDDeclaracionLineaINFOVI")) OrElse data("IDDeclaracionLineaINFOVI").Equals(Guid.Empty)) Then
            data("IDDeclaracionLineaINFOVI") = Guid.NewGuid()
        End If
    End Sub

End Class
