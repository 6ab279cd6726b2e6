''' <summary>
''' States an item may be in (tbMaestroArticuloEstado: IDEstado, DescEstado); an item names its state
''' in IDEstado (004 Articulos: MntoArticuloEstado, CIEstadoArticulos).
''' </summary>
Public Class ArticuloEstado
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbMaestroArticuloEstado"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDEstado")) = 0 Then ApplicationService.GenerateError("El Estado es un dato obligatorio.")
        If Length(data("DescEstado")) = 0 Then ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
    End Sub

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ValidarEstadoSinArticulos)
    End Sub

    ''' <summary>A state that some item is in cannot be deleted.</summary>
    <Task()> Public Shared Sub ValidarEstadoSinArticulos(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim dt As DataTable = New Articulo().Filter(New StringFilterItem("IDEstado", data("IDEstado", DataRowVersion.Original)), Nothing, "TOP 1 IDArticulo")
        If dt.Rows.Count > 0 Then ApplicationService.GenerateError("El Estado | está asignado a artículos.", Quoted(data("IDEstado", DataRowVersion.Original)))
    End Sub
End Class
