''' <summary>
''' The commission of a representative on an article type or family (tbComisionRepresentante, keyed
''' by an autonumeric IDComisionRepresentante), with its quantity tiers (ComisionCantidad). A new
''' row saved without its id gets the next value.
''' </summary>
Public Class ComisionRepresentante
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbComisionRepresentante"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDComisionRepresentante")) = 0 Then data("IDComisionRepresentante") = AdminData.GetAutoNumeric
    End Sub
End Class
