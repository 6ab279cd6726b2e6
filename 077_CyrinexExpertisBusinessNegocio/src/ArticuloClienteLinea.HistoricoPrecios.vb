''' <summary>
''' A change of a customer's price scale for an article (from QDesde units on) keeps the old price,
''' PVP and discounts, dated, in the history of the scales (HistoricoPreciosClienteQDesde).
''' </summary>
Partial Public Class ArticuloClienteLinea

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf GuardarHistoricoPrecios)
    End Sub

    <Task()> Public Shared Sub GuardarHistoricoPrecios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If HistoricoPreciosCliente.PrecioCambiado(data) Then HistoricoPreciosCliente.GuardarPrecioAnterior(New HistoricoPreciosClienteQDesde, data)
    End Sub

End Class
