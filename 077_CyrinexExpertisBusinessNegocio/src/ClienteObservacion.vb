''' <summary>
''' The observations of a customer (tbClienteObservacion: IDLineaObservacion, IDCliente, the
''' document entity they go on, Entidad, a predefined observation IDObservacion and its text,
''' Observacion), kept in 016's MntoClientes: the sales documents of the customer take them.
''' </summary>
Public Class ClienteObservacion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbClienteObservacion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("Entidad")) = 0 Then ApplicationService.GenerateError("La Entidad es un dato obligatorio.")
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDLineaObservacion")) = 0 Then data("IDLineaObservacion") = AdminData.GetAutoNumeric
    End Sub

    ''' <summary>The customer's observation's rule: a predefined observation brings its text.</summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim reglas As New BusinessRules
        reglas.Add("IDObservacion", AddressOf CambioObservacion)
        Return reglas
    End Function

    <Task()> Public Shared Sub CambioObservacion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current("IDObservacion") = data.Value
        If Length(data.Value) = 0 Then Exit Sub
        Dim dt As DataTable = New Observacion().SelOnPrimaryKey(data.Value)
        If dt.Rows.Count > 0 Then
            data.Current("DescObservacion") = dt.Rows(0)("DescObservacion")
            If Length(data.Current("Observacion")) = 0 Then data.Current("Observacion") = dt.Rows(0)("DescObservacion")
            If Length(data.Current("Entidad")) = 0 AndAlso Length(dt.Rows(0)("Entidad")) > 0 Then data.Current("Entidad") = dt.Rows(0)("Entidad")
        End If
    End Sub

    ''' <summary>The documents a customer's observation may go on (column Entidad): its sales documents.</summary>
    <Task()> Public Shared Function ObtenerEntidades(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim dt As New DataTable("Entidades")
        dt.Columns.Add("Entidad", GetType(String))
        For Each entidad As String In New String() {"OfertaComercial", "PedidoVentaCabecera", "AlbaranVentaCabecera", "FacturaVentaCabecera"}
            dt.Rows.Add(entidad)
        Next
        Return dt
    End Function
End Class
