''' <summary>
''' The holidays of a customer (tbClienteVacaciones: IDClienteVacaciones, IDCliente, FechaDesde,
''' FechaHasta, the alternative delivery date FechaAlternativa and a note), kept in 016's
''' MntoClientes: a period ends on or after it starts, and the alternative date falls outside it.
''' </summary>
Public Class ClienteVacaciones
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbClienteVacaciones"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarFechas)
    End Sub

    <Task()> Public Shared Sub ValidarFechas(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("FechaDesde")) = 0 OrElse Length(data("FechaHasta")) = 0 Then
            ApplicationService.GenerateError("Las fechas de las vacaciones son datos obligatorios.")
        End If
        If CDate(data("FechaHasta")) < CDate(data("FechaDesde")) Then
            ApplicationService.GenerateError("La Fecha Hasta no puede ser anterior a la Fecha Desde.")
        End If
        If Length(data("FechaAlternativa")) > 0 Then
            Dim alternativa As Date = CDate(data("FechaAlternativa"))
            If alternativa >= CDate(data("FechaDesde")) AndAlso alternativa <= CDate(data("FechaHasta")) Then
                ApplicationService.GenerateError("La Fecha Alternativa no puede estar dentro de las vacaciones.")
            End If
        End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDClienteVacaciones")) = 0 Then data("IDClienteVacaciones") = AdminData.GetAutoNumeric
    End Sub
End Class
