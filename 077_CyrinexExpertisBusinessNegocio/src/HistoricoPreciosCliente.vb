''' <summary>
''' The history of the price a customer was sold an article at (tbHistoricoPreciosCliente:
''' IDHistorico, IDCliente, IDArticulo, the date of the change FechaCambio and the price, PVP and
''' discounts it had until then). A change of a customer's article price (ArticuloCliente) keeps
''' the old one here; 016's FrmHistoricoPreciosClieProv shows and edits it.
''' </summary>
Public Class HistoricoPreciosCliente
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbHistoricoPreciosCliente"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("FechaCambio") = Date.Today
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDArticulo")) = 0 Then ApplicationService.GenerateError("El Artículo es un dato obligatorio.")
        If Length(data("FechaCambio")) = 0 Then ApplicationService.GenerateError("La Fecha es un dato obligatorio.")
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDHistorico")) = 0 Then data("IDHistorico") = AdminData.GetAutoNumeric
    End Sub

    ''' <summary>A price row (of ArticuloCliente or ArticuloClienteLinea) whose price, PVP or discounts changed.</summary>
    Friend Shared Function PrecioCambiado(ByVal data As DataRow) As Boolean
        If data.RowState <> DataRowState.Modified Then Return False
        For Each campo As String In New String() {"Precio", "PVP", "Dto1", "Dto2", "Dto3"}
            If data.Table.Columns.Contains(campo) AndAlso AreDifferents(data(campo, DataRowVersion.Original), data(campo)) Then Return True
        Next
        Return False
    End Function

    ''' <summary>Keeps the price the row had before the change, dated today, in the history entity given.</summary>
    Friend Shared Sub GuardarPrecioAnterior(ByVal historico As BusinessHelper, ByVal data As DataRow)
        Dim dt As DataTable = historico.AddNewForm()
        Dim dr As DataRow = dt.Rows(0)
        For Each campo As String In New String() {"IDCliente", "IDArticulo", "QDesde", "Precio", "PVP", "Dto1", "Dto2", "Dto3"}
            If dt.Columns.Contains(campo) AndAlso data.Table.Columns.Contains(campo) Then dr(campo) = data(campo, DataRowVersion.Original)
        Next
        dr("FechaCambio") = Date.Today
        historico.Update(dt)
    End Sub
End Class
