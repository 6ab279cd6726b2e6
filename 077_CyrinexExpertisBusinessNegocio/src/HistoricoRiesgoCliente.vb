''' <summary>
''' The history of a customer's insured risk (tbHistoricoRiesgoCliente, keyed by an autonumeric ID):
''' each request to an insurer for the customer (by its CIF), the kind of change, the amounts asked
''' and granted, the dates of the request and of the grant, and the reason when it was not insured.
''' The customer screen (016) reads it to know whether the customer has been refused; 131's
''' CIHistoricoRiesgoCliente lists it. A new row saved without its id gets the next value.
''' </summary>
Public Class HistoricoRiesgoCliente
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbHistoricoRiesgoCliente"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("ID")) = 0 Then data("ID") = AdminData.GetAutoNumeric
    End Sub
End Class
