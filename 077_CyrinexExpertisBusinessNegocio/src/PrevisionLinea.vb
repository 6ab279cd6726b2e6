''' <summary>
''' The lines of a forecast (tbPrevisionLinea): the quantity of an item forecast for a date
''' (QPrevista, FechaPrevision), numbered by IDLineaPrevision.
''' </summary>
Public Class PrevisionLinea
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbPrevisionLinea"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDLineaPrevision")) = 0 Then data("IDLineaPrevision") = AdminData.GetAutoNumeric
    End Sub

End Class
