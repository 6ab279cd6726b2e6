''' <summary>
''' The zones a representative works in and the commission percentage of each (tbZonaRepresentante,
''' keyed by an autonumeric IDZonaRepresentante): for the whole zone, or for one article type (and
''' family) in it. A new row saved without its id gets the next value.
''' </summary>
Public Class ZonaRepresentante
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbZonaRepresentante"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDZonaRepresentante")) = 0 Then data("IDZonaRepresentante") = AdminData.GetAutoNumeric
    End Sub
End Class
