' Coding schemes of items (004 Articulos: MntoArticuloCodificacion): a scheme (tbCodificacionCabecera:
' IDCodigo, DescCodigo, IDContador) is made of parts (tbCodificacionDetalle) that build the item code
' (TipoCodigo 1) or its description (TipoCodigo 0) in their order (Orden), each from a field of the
' item (IDCampo), from a field of a related table (TablaRelacionada, CampoCodigoRel, CampoDescRel) or
' from a characteristic (IDCaracteristica). A type and its families and subfamilies name their scheme
' in IDCodigo.

Public Class CodificacionCabecera
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbCodificacionCabecera"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDCodigo")) = 0 Then ApplicationService.GenerateError("El Código es un dato obligatorio.")
    End Sub

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf BorrarDetalle)
    End Sub

    ''' <summary>A scheme's parts go with it.</summary>
    <Task()> Public Shared Sub BorrarDetalle(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim det As New CodificacionDetalle
        det.Delete(det.Filter(New StringFilterItem("IDCodigo", data("IDCodigo", DataRowVersion.Original))))
    End Sub
End Class

Public Class CodificacionDetalle
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbCodificacionDetalle"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDCodificacionDetalle")) = 0 Then data("IDCodificacionDetalle") = AdminData.GetAutoNumeric
    End Sub
End Class
