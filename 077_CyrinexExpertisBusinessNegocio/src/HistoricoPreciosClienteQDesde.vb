''' <summary>
''' The history of a customer's price for an article from a quantity on
''' (tbHistoricoPreciosClienteQDesde: IDHistorico, IDCliente, IDArticulo, QDesde, FechaCambio and
''' the price, PVP and discounts it had until then): a change of a quantity scale
''' (ArticuloClienteLinea) keeps the old one here; 016's FrmHistoricoPreciosClieProv shows it.
''' </summary>
Public Class HistoricoPreciosClienteQDesde
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbHistoricoPreciosClienteQDesde"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf HistoricoPreciosCliente.FillDefaultValues)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf HistoricoPreciosCliente.ValidarDatosObligatorios)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf HistoricoPreciosCliente.AsignarIdentificador)
    End Sub
End Class
