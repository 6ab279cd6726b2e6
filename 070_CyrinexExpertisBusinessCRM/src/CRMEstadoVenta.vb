''' <summary>
''' The states of a sale in the CRM (tbCRMEstadoVenta): code, description and the group the state
''' belongs to (Grupo; group 0 holds the states an opportunity starts in).
''' </summary>
Public Class CRMEstadoVenta
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbCRMEstadoVenta"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDEstadoVenta")) = 0 Then ApplicationService.GenerateError("El código es un dato obligatorio.")
        If Length(data("DescEstadoVenta")) = 0 Then ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable = New CRMEstadoVenta().SelOnPrimaryKey(data("IDEstadoVenta"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then ApplicationService.GenerateError("El Código introducido ya existe.")
        End If
    End Sub

End Class
