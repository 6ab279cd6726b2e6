''' <summary>
''' The tracking of the lots a sales note line is served from (tbAlbaranVentaSeguimiento: per lot row,
''' IDLineaLote, its pallets and numbered ranges), written by 001's line screen and 002's note screen
''' when the winery's tracking is on (GestionBodegas, BodegaSeguimiento).
''' </summary>
Public Class AlbaranVentaSeguimiento
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbAlbaranVentaSeguimiento"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    ''' <summary>A new tracking row takes its key (IDSeguimiento) from the counter.</summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Deleted Then Exit Sub
        If Length(data("IDSeguimiento")) = 0 Then data("IDSeguimiento") = AdminData.GetAutoNumeric()
    End Sub

End Class
