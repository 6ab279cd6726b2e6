''' <summary>
''' The lines of a model 548 declaration (tbBdgDeclaracionLinea548, keyed by IDDeclaracionLinea548): the
''' declaration, model and movement type each comes from, with the class of that type.
''' </summary>
Public Class BdgDeclaracionLinea548
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbBdgDeclaracionLinea548"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso (IsDBNull(data("IDDeclaracionLinea548")) OrElse data("IDDeclaracionLinea548").Equals(Guid.Empty)) Then
            data("IDDeclaracionLinea548") = Guid.NewGuid()
        End If
    End Sub

End Class
