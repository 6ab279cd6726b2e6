''' <summary>Kinds of customer (tbMaestroTipoCliente: IDTipoCliente, DescTipoCliente), kept by 016's MntoTiposCliente; a kind some customer is of cannot be deleted.</summary>
Public Class TipoCliente
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroTipoCliente"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDTipoCliente")) = 0 Then ApplicationService.GenerateError("El Tipo de Cliente es un dato obligatorio.")
        If Length(data("DescTipoCliente")) = 0 Then ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
    End Sub

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ValidarTipoSinClientes)
    End Sub

    <Task()> Public Shared Sub ValidarTipoSinClientes(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim id As Object = data("IDTipoCliente", DataRowVersion.Original)
        If New Cliente().Filter(New StringFilterItem("IDTipoCliente", id), Nothing, "TOP 1 IDCliente").Rows.Count > 0 Then
            ApplicationService.GenerateError("El Tipo de Cliente | está asignado a clientes.", Quoted(id))
        End If
    End Sub
End Class
