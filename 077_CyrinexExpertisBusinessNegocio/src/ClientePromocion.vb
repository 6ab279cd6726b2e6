''' <summary>
''' The promotions a customer takes part in (tbClientePromocion: IDClientePromocion, IDCliente,
''' IDPromocion), kept in 016's MntoClientes; a promotion is given to a customer once.
''' </summary>
Public Class ClientePromocion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbClientePromocion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarPromocion)
    End Sub

    <Task()> Public Shared Sub ValidarPromocion(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDPromocion")) = 0 Then ApplicationService.GenerateError("La Promoción es un dato obligatorio.")
        If data.RowState = DataRowState.Added Then
            Dim f As New Filter
            f.Add(New StringFilterItem("IDCliente", data("IDCliente")))
            f.Add(New StringFilterItem("IDPromocion", data("IDPromocion")))
            If New ClientePromocion().Filter(f).Rows.Count > 0 Then
                ApplicationService.GenerateError("El Cliente ya tiene la Promoción |.", Quoted(data("IDPromocion")))
            End If
        End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDClientePromocion")) = 0 Then data("IDClientePromocion") = AdminData.GetAutoNumeric
    End Sub
End Class
