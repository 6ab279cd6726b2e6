''' <summary>
''' The distributors a customer sells through (tbClienteDistribuidor: IDCliente,
''' IDClienteDistribuidor), kept by 016's MntoClienteDistribuidor: a distributor is another
''' existing customer, and a customer is not its own distributor.
''' </summary>
Public Class ClienteDistribuidor
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbClienteDistribuidor"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDistribuidor)
    End Sub

    <Task()> Public Shared Sub ValidarDistribuidor(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDCliente")) = 0 Then ApplicationService.GenerateError("El Cliente es un dato obligatorio.")
        If Length(data("IDClienteDistribuidor")) = 0 Then ApplicationService.GenerateError("El Distribuidor es un dato obligatorio.")
        If AreEquals(data("IDCliente"), data("IDClienteDistribuidor")) Then
            ApplicationService.GenerateError("Un Cliente no puede ser su propio Distribuidor.")
        End If
        If New Cliente().SelOnPrimaryKey(data("IDClienteDistribuidor")).Rows.Count = 0 Then
            ApplicationService.GenerateError("El Distribuidor | no existe.", Quoted(data("IDClienteDistribuidor")))
        End If
    End Sub
End Class
