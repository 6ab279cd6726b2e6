''' <summary>
''' A change of the price, PVP or discounts at which a customer buys an article keeps the old ones,
''' dated, in the customer's price history (HistoricoPreciosCliente).
''' </summary>
Partial Public Class ArticuloCliente

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf GuardarHistoricoPrecios)
    End Sub

    <Task()> Public Shared Sub GuardarHistoricoPrecios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If HistoricoPreciosCliente.PrecioCambiado(data) Then HistoricoPreciosCliente.GuardarPrecioAnterior(New HistoricoPreciosCliente, data)
    End Sub

End Class
