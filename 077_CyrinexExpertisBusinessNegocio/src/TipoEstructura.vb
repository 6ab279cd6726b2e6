''' <summary>Types of structure of an item (tbTipoEstructura: IDTipoEstructura, DescTipoEstructura; 004 Articulos: MntoTipoEstructuras).</summary>
Public Class TipoEstructura
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbTipoEstructura"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDTipoEstructura")) = 0 Then ApplicationService.GenerateError("El Tipo de Estructura es un dato obligatorio.")
    End Sub
End Class
