''' <summary>
''' The costs of a purchase order line (tbPedidoCompraLineaGasto: IDLineaGasto, IDLineaPedido, DescGasto,
''' Importe and its value in the currencies A and B), kept by 046's frmGastos.
''' </summary>
Public Class PedidoCompraLineaGasto
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbPedidoCompraLineaGasto"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    ''' <summary>A new cost takes its id.</summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDLineaGasto")) = 0 Then data("IDLineaGasto") = AdminData.GetAutoNumeric
    End Sub
End Class
