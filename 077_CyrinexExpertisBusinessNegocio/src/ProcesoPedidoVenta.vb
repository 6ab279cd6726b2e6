''' <summary>Processes of the sales orders that other documents start.</summary>
Public Class ProcesoPedidoVenta

    ''' <summary>The open order a delivery programme is called off against: its customer, warehouse,
    ''' currency, management centre, the customer's programme number, whether it is EDI and the
    ''' shipping address (0: none).</summary>
    <Serializable()> _
    Public Class DataGeneraPedidoVentaAbierto
        Public IDCliente As String
        Public IDAlmacen As String
        Public IDMoneda As String
        Public IDCentroGestion As String
        Public ProgramaCliente As String
        Public EDI As Boolean
        Public IDDireccionEnvio As Integer

        Public Sub New(ByVal IDCliente As String, ByVal IDAlmacen As String, ByVal IDMoneda As String, ByVal IDCentroGestion As String, _
                       ByVal ProgramaCliente As String, ByVal EDI As Boolean, ByVal IDDireccionEnvio As Integer)
            Me.IDCliente = IDCliente
            Me.IDAlmacen = IDAlmacen
            Me.IDMoneda = IDMoneda
            Me.IDCentroGestion = IDCentroGestion
            Me.ProgramaCliente = ProgramaCliente
            Me.EDI = EDI
            Me.IDDireccionEnvio = IDDireccionEnvio
        End Sub
    End Class

    ''' <summary>
    ''' Makes the header of an open sales order for a delivery programme: dated today, for its
    ''' customer, warehouse, centre, currency (the customer's when none is given), shipping address,
    ''' EDI mark and with the customer's programme number as its customer order number; numbered by
    ''' the order's default counter, or by its id when there is none. The order made (its id and
    ''' number).
    ''' </summary>
    <Task()> Public Shared Function GeneraPedidoVentaAbierto(ByVal data As DataGeneraPedidoVentaAbierto, ByVal services As ServiceProvider) As CreateElement
        If Length(data.IDCliente) = 0 Then ApplicationService.GenerateError("El Cliente es un dato obligatorio.")
        Dim pedidos As New PedidoVentaCabecera
        Dim dt As DataTable = pedidos.AddNew()
        Dim dr As DataRow = dt.NewRow()
        dr("IDPedido") = AdminData.GetAutoNumeric
        dr("FechaPedido") = Date.Today
        dr("IDCliente") = data.IDCliente
        dr("IDAlmacen") = IIf(Length(data.IDAlmacen) > 0, data.IDAlmacen, DBNull.Value)
        dr("IDCentroGestion") = data.IDCentroGestion
        Dim IDMoneda As String = data.IDMoneda
        If Length(IDMoneda) = 0 Then
            Dim dtCliente As DataTable = New Cliente().SelOnPrimaryKey(data.IDCliente)
            If dtCliente.Rows.Count > 0 Then IDMoneda = dtCliente.Rows(0)("IDMoneda") & String.Empty
        End If
        If Length(IDMoneda) > 0 Then dr("IDMoneda") = IDMoneda
        dr("PedidoCliente") = data.ProgramaCliente
        dr("EDI") = data.EDI
        If data.IDDireccionEnvio <> 0 Then dr("IDDireccion") = data.IDDireccionEnvio
        Dim predeterminado As Contador.DefaultCounter = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, GetType(PedidoVentaCabecera).Name, services)
        If Not predeterminado Is Nothing AndAlso Length(predeterminado.CounterID) > 0 Then
            dr("IDContador") = predeterminado.CounterID
            dr("NPedido") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, predeterminado.CounterID, services)
        Else
            dr("NPedido") = CStr(dr("IDPedido"))
        End If
        dt.Rows.Add(dr)
        BusinessHelper.UpdateTable(dt)
        Return New CreateElement(dr("IDPedido"), CStr(dr("NPedido")))
    End Function

End Class
