Option Compare Text

''' <summary>A purchase request line (IDLineaSolicitud) and the quantity of it to order.</summary>
<Serializable()> Public Class DataSolicitudCompra
    Public IDLineaSolicitud As Integer
    Public Cantidad As Double
    Public Sub New(ByVal IDLineaSolicitud As Integer, ByVal Cantidad As Double)
        Me.IDLineaSolicitud = IDLineaSolicitud
        Me.Cantidad = Cantidad
    End Sub
End Class

''' <summary>The request lines to order and the counter of the orders (empty: the entity's default).</summary>
<Serializable()> Public Class DataPrcCrearPedidoCompraSolicitudCompra
    Public Solicitudes() As DataSolicitudCompra
    Public IDContador As String
    Public Sub New(ByVal Solicitudes() As DataSolicitudCompra, ByVal IDContador As String)
        Me.Solicitudes = Solicitudes
        Me.IDContador = IDContador
    End Sub
End Class

''' <summary>
''' Purchase orders from purchase request lines (the request management query's "Pedido de compra"):
''' one order per supplier of the lines, each line ordered in the quantity marked on it, at the
''' price and discounts the request line carries, in its purchase unit and warehouse. Each order is
''' saved in its own transaction together with its request lines, which add the ordered quantity to
''' QTramitada and pass to the ordered state (scPedido). An order that fails is rolled back and its
''' error logged; the others go on. The log lists the orders made (IDElement IDPedido, NElement NPedido).
''' </summary>
Public Class PrcCrearPedidoCompraSolicitudCompra
    Inherits Process(Of DataPrcCrearPedidoCompraSolicitudCompra, LogProcess)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcCrearPedidoCompraSolicitudCompra, LogProcess)(AddressOf CrearPedidos)
    End Sub

    <Task()> Public Shared Function CrearPedidos(ByVal data As DataPrcCrearPedidoCompraSolicitudCompra, ByVal services As ServiceProvider) As LogProcess
        Dim log As New LogProcess
        If data.Solicitudes Is Nothing OrElse data.Solicitudes.Length = 0 Then Return log

        Dim htCantidad As New Hashtable
        Dim ids(data.Solicitudes.Length - 1) As Object
        For i As Integer = 0 To data.Solicitudes.Length - 1
            ids(i) = data.Solicitudes(i).IDLineaSolicitud
            htCantidad(data.Solicitudes(i).IDLineaSolicitud) = data.Solicitudes(i).Cantidad
        Next
        Dim oSolLinea As BusinessHelper = BusinessHelper.CreateBusinessObject("SolicitudCompraLinea")
        Dim dtSol As DataTable = oSolLinea.Filter(New InListFilterItem("IDLineaSolicitud", ids, FilterType.Numeric))
        If dtSol Is Nothing OrElse dtSol.Rows.Count = 0 Then Return log

        ' One order per supplier, in the order of the suppliers' codes.
        Dim proveedores As New List(Of String)
        For Each dr As DataRow In dtSol.Select(Nothing, "IDProveedor, IDLineaSolicitud")
            Dim IDProveedor As String = dr("IDProveedor") & String.Empty
            If Not proveedores.Contains(IDProveedor) Then proveedores.Add(IDProveedor)
        Next

        For Each IDProveedor As String In proveedores
            Dim drLineas() As DataRow = dtSol.Select(If(Length(IDProveedor) = 0, "IDProveedor IS NULL OR IDProveedor = ''", "IDProveedor = '" & IDProveedor.Replace("'", "''") & "'"), "IDLineaSolicitud")
            Try
                If Length(IDProveedor) = 0 Then ApplicationService.GenerateError("La línea de solicitud no tiene proveedor.")
                AdminData.BeginTx()
                Dim dtCab As DataTable = ProcessServer.ExecuteTask(Of DataCrearPedidoSolicitud, DataTable)(AddressOf CrearPedido, New DataCrearPedidoSolicitud(IDProveedor, drLineas, htCantidad, data.IDContador), services)
                AdminData.CommitTx(True)
                log.AddCreatedElement(dtCab.Rows(0)("IDPedido"), dtCab.Rows(0)("NPedido") & String.Empty)
            Catch ex As Exception
                AdminData.RollBackTx(True)
                Dim lineas As New List(Of String)
                For Each dr As DataRow In drLineas
                    lineas.Add(dr("IDSolicitud") & "/" & dr("IDLineaSolicitud"))
                Next
                log.AddError(" Solicitud: " & String.Join(", ", lineas.ToArray()), ex.Message)
            End Try
        Next
        Return log
    End Function

    Public Class DataCrearPedidoSolicitud
        Public IDProveedor As String
        Public Lineas() As DataRow
        Public Cantidades As Hashtable
        Public IDContador As String
        Public Sub New(ByVal IDProveedor As String, ByVal Lineas() As DataRow, ByVal Cantidades As Hashtable, ByVal IDContador As String)
            Me.IDProveedor = IDProveedor
            Me.Lineas = Lineas
            Me.Cantidades = Cantidades
            Me.IDContador = IDContador
        End Sub
    End Class

    ''' <summary>
    ''' The order of one supplier, numbered by the counter (the one given, else the default of
    ''' PedidoCompraCabecera), in the supplier's currency, dated today; its lines and the request
    ''' lines are saved with it (inside the caller's transaction). Returns the saved header.
    ''' </summary>
    <Task()> Public Shared Function CrearPedido(ByVal data As DataCrearPedidoSolicitud, ByVal services As ServiceProvider) As DataTable
        Dim oCab As New PedidoCompraCabecera
        Dim dtCab As DataTable = oCab.AddNew()
        Dim drCab As DataRow = dtCab.NewRow
        drCab("IDPedido") = AdminData.GetAutoNumeric
        Dim d As New Contador.DatosDefaultCounterValue(drCab, GetType(PedidoCompraCabecera).Name, "NPedido", IIf(Length(data.IDContador) > 0, data.IDContador, Nothing))
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, d, services)
        If Length(drCab("IDContador")) = 0 Then ApplicationService.GenerateError("No se ha configurado contador predeterminado para el pedido de compra.")
        drCab("NPedido") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, drCab("IDContador"), services)
        drCab("FechaPedido") = Today
        drCab("IDProveedor") = data.IDProveedor
        Dim dtProv As DataTable = New Proveedor().SelOnPrimaryKey(data.IDProveedor)
        If dtProv Is Nothing OrElse dtProv.Rows.Count = 0 Then ApplicationService.GenerateError("El proveedor | no existe.", Quoted(data.IDProveedor))
        If dtProv.Columns.Contains("IDMoneda") Then drCab("IDMoneda") = dtProv.Rows(0)("IDMoneda")
        drCab("CambioA") = 1
        drCab("CambioB") = 1
        drCab("Estado") = enumpclEstado.pclpedido
        dtCab.Rows.Add(drCab)

        Dim oLin As New PedidoCompraLinea
        Dim dtLin As DataTable = oLin.AddNew()
        For Each drSol As DataRow In data.Lineas
            Dim cantidad As Double = data.Cantidades(CInt(drSol("IDLineaSolicitud")))
            Dim drLin As DataRow = dtLin.NewRow
            drLin("IDLineaPedido") = AdminData.GetAutoNumeric
            drLin("IDPedido") = drCab("IDPedido")
            drLin("IDLineaSolicitud") = drSol("IDLineaSolicitud")
            drLin("IDArticulo") = drSol("IDArticulo")
            drLin("DescArticulo") = drSol("DescArticulo")
            drLin("IDAlmacen") = drSol("IDAlmacen")
            drLin("IDUdMedida") = drSol("IDUdCompra")
            drLin("QPedida") = cantidad
            drLin("QServida") = 0
            drLin("Precio") = Nz(drSol("Precio"), 0)
            drLin("Dto1") = Nz(drSol("Dto1"), 0)
            drLin("Dto2") = Nz(drSol("Dto2"), 0)
            drLin("Dto3") = Nz(drSol("Dto3"), 0)
            Dim udValoracion As Double = Nz(drSol("UDValoracion"), 1)
            If udValoracion = 0 Then udValoracion = 1
            drLin("UdValoracion") = udValoracion
            Dim importe As Double = cantidad * drLin("Precio") * (1 - drLin("Dto1") / 100) * (1 - drLin("Dto2") / 100) * (1 - drLin("Dto3") / 100) / udValoracion
            drLin("Importe") = importe
            drLin("ImporteA") = importe * drCab("CambioA")
            drLin("ImporteB") = importe * drCab("CambioB")
            drLin("Estado") = enumpclEstado.pclpedido
            dtLin.Rows.Add(drLin)

            drSol("QTramitada") = Nz(drSol("QTramitada"), 0) + cantidad
            If drSol.Table.Columns.Contains("QPendiente") Then drSol("QPendiente") = Nz(drSol("QSolicitada"), 0) - drSol("QTramitada")
            drSol("Estado") = enumscEstado.scPedido
            drSol("FechaEstado") = Today
        Next

        BusinessHelper.UpdateTable(GetType(PedidoCompraCabecera).Name, dtCab)
        BusinessHelper.UpdateTable(GetType(PedidoCompraLinea).Name, dtLin)
        Dim dtSol As DataTable = data.Lineas(0).Table.Clone
        For Each drSol As DataRow In data.Lineas
            dtSol.ImportRow(drSol)
        Next
        BusinessHelper.UpdateTable("SolicitudCompraLinea", dtSol)
        Return dtCab
    End Function

End Class
