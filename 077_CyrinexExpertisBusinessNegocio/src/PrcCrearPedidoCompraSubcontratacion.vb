Option Compare Text

''' <summary>
''' A subcontracted operation of a work order to send (IDOrdenRuta): the quantity in the operation's
''' production unit and in the article's internal unit, and the date it is to come back.
''' </summary>
<Serializable()> Public Class DataSubcontratacion
    Public IDOrdenRuta As Integer
    Public Cantidad As Double
    Public IDUDProduccion As String
    Public CantidadUd As Double
    Public IDUDInterna As String
    Public FechaEntrega As Date
    Public Sub New(ByVal IDOrdenRuta As Integer, ByVal Cantidad As Double, ByVal IDUDProduccion As String, ByVal CantidadUd As Double, ByVal IDUDInterna As String, ByVal FechaEntrega As Date)
        Me.IDOrdenRuta = IDOrdenRuta
        Me.Cantidad = Cantidad
        Me.IDUDProduccion = IDUDProduccion
        Me.CantidadUd = CantidadUd
        Me.IDUDInterna = IDUDInterna
        Me.FechaEntrega = FechaEntrega
    End Sub
End Class

''' <summary>
''' The operations to send, the counter of the new purchase orders (empty: the orders' default one)
''' and whether the operations of one supplier go in one order (else one order each).
''' </summary>
<Serializable()> Public Class DataPrcCrearPedidoCompraSubcontratacion
    Public Operaciones() As DataSubcontratacion
    Public IDContador As String
    Public AgruparPorProveedor As Boolean
    Public Sub New(ByVal Operaciones() As DataSubcontratacion, ByVal IDContador As String, ByVal AgruparPorProveedor As Boolean)
        Me.Operaciones = Operaciones
        Me.IDContador = IDContador
        Me.AgruparPorProveedor = AgruparPorProveedor
    End Sub
End Class

''' <summary>
''' Purchase orders to the subcontractors of work orders' external operations (058
''' EnvioASubContratacion): the supplier of each operation (its IDProveedor), one order per
''' supplier when grouping by supplier, else one per operation; dated today, numbered by the
''' counter given (else the orders' default one), in the supplier's currency and payment terms. A
''' subcontracting line (TipoLineaCompra aclSubcontratacion) per operation: the order's article
''' and warehouse, the quantity in the operation's production unit and in the internal unit, the
''' supplier's price for the operation (its route's supplier scale, tbRutaProveedorLinea, the
''' highest QDesde up to the quantity), the VAT of the purchase and the date given; the line keeps
''' the order, the operation and its sequence, and the operation's sent quantity (QEnviada) grows
''' by it, so what is still to send falls. Each order is saved in its own transaction; one that
''' fails is rolled back and its error logged, the others go on. The log lists the orders.
''' </summary>
Public Class PrcCrearPedidoCompraSubcontratacion
    Inherits Process(Of DataPrcCrearPedidoCompraSubcontratacion, LogProcess)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of Global.Cyrinex.Expertis.Business.Negocio.DataPrcCrearPedidoCompraSubcontratacion, LogProcess)(AddressOf CrearPedidos)
    End Sub

    <Task()> Public Shared Function CrearPedidos(ByVal data As Global.Cyrinex.Expertis.Business.Negocio.DataPrcCrearPedidoCompraSubcontratacion, ByVal services As ServiceProvider) As LogProcess
        Dim log As New LogProcess
        If data.Operaciones Is Nothing OrElse data.Operaciones.Length = 0 Then Return log
        Dim ids As New List(Of Object)
        For Each d As Global.Cyrinex.Expertis.Business.Negocio.DataSubcontratacion In data.Operaciones
            If d.Cantidad > 0 AndAlso Not ids.Contains(d.IDOrdenRuta) Then ids.Add(d.IDOrdenRuta)
        Next
        If ids.Count = 0 Then Return log
        Dim dtRuta As DataTable = New DataEngine().Filter("tbOrdenRuta", New InListFilterItem("IDOrdenRuta", ids.ToArray(), FilterType.Numeric))

        ' The groups of operations that go in one order, each in the order they were given.
        Dim grupos As New List(Of List(Of Global.Cyrinex.Expertis.Business.Negocio.DataSubcontratacion))
        Dim porProveedor As New Dictionary(Of String, List(Of Global.Cyrinex.Expertis.Business.Negocio.DataSubcontratacion))
        For Each d As Global.Cyrinex.Expertis.Business.Negocio.DataSubcontratacion In data.Operaciones
            If d.Cantidad <= 0 Then Continue For
            Dim ruta() As DataRow = dtRuta.Select("IDOrdenRuta = " & d.IDOrdenRuta)
            Dim IDProveedor As String = If(ruta.Length > 0, ruta(0)("IDProveedor") & String.Empty, String.Empty)
            If data.AgruparPorProveedor AndAlso porProveedor.ContainsKey(IDProveedor) Then
                porProveedor(IDProveedor).Add(d)
            Else
                Dim grupo As New List(Of Global.Cyrinex.Expertis.Business.Negocio.DataSubcontratacion)
                grupo.Add(d)
                grupos.Add(grupo)
                If data.AgruparPorProveedor Then porProveedor(IDProveedor) = grupo
            End If
        Next

        For Each grupo As List(Of Global.Cyrinex.Expertis.Business.Negocio.DataSubcontratacion) In grupos
            Dim ruta() As DataRow = dtRuta.Select("IDOrdenRuta = " & grupo(0).IDOrdenRuta)
            Dim IDProveedor As String = If(ruta.Length > 0, ruta(0)("IDProveedor") & String.Empty, String.Empty)
            Try
                If ruta.Length = 0 Then ApplicationService.GenerateError("La operación | no existe.", grupo(0).IDOrdenRuta)
                If Length(IDProveedor) = 0 Then ApplicationService.GenerateError("La operación | de la orden | no tiene proveedor.", ruta(0)("Secuencia"), ruta(0)("NOrden"))
                AdminData.BeginTx()
                Dim dtCab As DataTable = CrearPedido(IDProveedor, grupo, dtRuta, data, services)
                AdminData.CommitTx(True)
                log.AddCreatedElement(dtCab.Rows(0)("IDPedido"), dtCab.Rows(0)("NPedido") & String.Empty)
            Catch ex As Exception
                AdminData.RollBackTx(True)
                log.AddError(" Proveedor: " & IDProveedor, ex.Message)
            End Try
        Next
        Return log
    End Function

    ''' <summary>The order of one group with its lines (inside the caller's transaction). Returns the saved header.</summary>
    Private Shared Function CrearPedido(ByVal IDProveedor As String, ByVal grupo As List(Of Global.Cyrinex.Expertis.Business.Negocio.DataSubcontratacion), ByVal dtRuta As DataTable, ByVal data As Global.Cyrinex.Expertis.Business.Negocio.DataPrcCrearPedidoCompraSubcontratacion, ByVal services As ServiceProvider) As DataTable
        Dim dtProv As DataTable = New Global.Cyrinex.Expertis.Business.Negocio.Proveedor().SelOnPrimaryKey(IDProveedor)
        If dtProv.Rows.Count = 0 Then ApplicationService.GenerateError("El proveedor | no existe.", Quoted(IDProveedor))
        Dim prov As DataRow = dtProv.Rows(0)

        Dim dtCab As DataTable = New Global.Cyrinex.Expertis.Business.Negocio.PedidoCompraCabecera().AddNew()
        Dim cab As DataRow = dtCab.NewRow()
        cab("IDPedido") = AdminData.GetAutoNumeric
        Dim IDContador As String = data.IDContador
        If Length(IDContador) = 0 Then
            Dim predeterminado As Contador.DefaultCounter = ProcessServer.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, GetType(Global.Cyrinex.Expertis.Business.Negocio.PedidoCompraCabecera).Name, services)
            If Not predeterminado Is Nothing Then IDContador = predeterminado.CounterID
        End If
        If Length(IDContador) > 0 Then
            cab("IDContador") = IDContador
            cab("NPedido") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, IDContador, services)
        Else
            cab("NPedido") = CStr(cab("IDPedido"))
        End If
        cab("FechaPedido") = Date.Today
        cab("IDProveedor") = IDProveedor
        For Each campo As String In New String() {"IDFormaPago", "IDCondicionPago", "IDFormaEnvio", "IDCondicionEnvio"}
            If dtProv.Columns.Contains(campo) AndAlso dtCab.Columns.Contains(campo) AndAlso Length(prov(campo)) > 0 Then cab(campo) = prov(campo)
        Next
        Dim IDMoneda As String = String.Empty
        If dtProv.Columns.Contains("IDMoneda") Then IDMoneda = prov("IDMoneda") & String.Empty
        Dim monedas As MonedaCache = services.GetService(Of MonedaCache)()
        Dim moneda As MonedaInfo = If(Length(IDMoneda) > 0, monedas.GetMoneda(IDMoneda, Date.Today), monedas.MonedaA)
        cab("IDMoneda") = moneda.ID
        cab("CambioA") = moneda.CambioA
        cab("CambioB") = moneda.CambioB
        cab("Estado") = enumpclEstado.pclpedido
        dtCab.Rows.Add(cab)

        Dim dtLin As DataTable = New Global.Cyrinex.Expertis.Business.Negocio.PedidoCompraLinea().AddNew()
        Dim dtEnviadas As DataTable = dtRuta.Clone()
        For Each d As Global.Cyrinex.Expertis.Business.Negocio.DataSubcontratacion In grupo
            Dim op As DataRow = dtRuta.Select("IDOrdenRuta = " & d.IDOrdenRuta)(0)
            Dim dtOrden As DataTable = New DataEngine().Filter("tbOrdenFabricacion", New NumberFilterItem("IDOrden", op("IDOrden")))
            If dtOrden.Rows.Count = 0 Then ApplicationService.GenerateError("La orden de fabricación | no existe.", op("NOrden"))
            Dim orden As DataRow = dtOrden.Rows(0)
            Dim IDArticulo As String = orden("IDArticulo") & String.Empty
            Dim dtArt As DataTable = New Global.Cyrinex.Expertis.Business.Negocio.Articulo().SelOnPrimaryKey(IDArticulo)

            Dim lin As DataRow = dtLin.NewRow()
            lin("IDLineaPedido") = AdminData.GetAutoNumeric
            lin("IDPedido") = cab("IDPedido")
            lin("IDArticulo") = IDArticulo
            lin("DescArticulo") = If(dtArt.Rows.Count > 0, dtArt.Rows(0)("DescArticulo"), op("DescOperacion"))
            lin("Texto") = op("DescOperacion")
            lin("IDAlmacen") = orden("IDAlmacen")
            lin("TipoLineaCompra") = CInt(Cyrinex.Expertis.Business.BusinessEnum.enumaclTipoLineaAlbaran.aclSubcontratacion)
            lin("IDOrden") = op("IDOrden")
            lin("IDOrdenRuta") = op("IDOrdenRuta")
            lin("Secuencia") = op("Secuencia")
            lin("IDUdMedida") = If(Length(d.IDUDProduccion) > 0, d.IDUDProduccion, op("IDUdProduccion"))
            lin("QPedida") = d.Cantidad
            lin("QServida") = 0
            lin("IDUDInterna") = d.IDUDInterna
            lin("QInterna") = d.CantidadUd
            lin("Factor") = If(d.Cantidad <> 0, d.CantidadUd / d.Cantidad, 1)
            lin("Precio") = PrecioSubcontratacion(op("IDRutaOp"), IDProveedor, d.Cantidad)
            lin("Dto1") = 0
            lin("Dto2") = 0
            lin("Dto3") = 0
            lin("UdValoracion") = 1
            lin("IDTipoIva") = ProcessServer.ExecuteTask(Of Global.Cyrinex.Expertis.Business.Negocio.ProcesoCompra.DataObtenerIvaCompra, String)(AddressOf Global.Cyrinex.Expertis.Business.Negocio.ProcesoCompra.ObtenerIvaCompra, New Global.Cyrinex.Expertis.Business.Negocio.ProcesoCompra.DataObtenerIvaCompra(IDArticulo, IDProveedor), services)
            lin("FechaEntrega") = d.FechaEntrega
            Dim importe As Double = Global.Cyrinex.Expertis.Business.Negocio.ProcesoPedidoCompra.ImporteLinea(d.Cantidad, lin("Precio"), lin("UdValoracion"), lin("Dto1"), lin("Dto2"), lin("Dto3"))
            lin("Importe") = importe
            lin("ImporteA") = importe * Nz(cab("CambioA"), 1)
            lin("ImporteB") = importe * Nz(cab("CambioB"), 1)
            lin("Estado") = enumpclEstado.pclpedido
            dtLin.Rows.Add(lin)

            op("QEnviada") = Nz(op("QEnviada"), 0) + d.Cantidad
            dtEnviadas.ImportRow(op)
        Next
        BusinessHelper.UpdateTable(GetType(Global.Cyrinex.Expertis.Business.Negocio.PedidoCompraCabecera).Name, dtCab)
        BusinessHelper.UpdateTable(GetType(Global.Cyrinex.Expertis.Business.Negocio.PedidoCompraLinea).Name, dtLin)
        ProcessServer.ExecuteTask(Of Integer)(AddressOf Global.Cyrinex.Expertis.Business.Negocio.PedidoCompraCabecera.CalcularTotales, CInt(cab("IDPedido")), services)
        BusinessHelper.UpdateTable("OrdenRuta", dtEnviadas)
        Return dtCab
    End Function

    ''' <summary>
    ''' The supplier's price for the route operation: the line of its scale (tbRutaProveedorLinea)
    ''' with the highest QDesde not above the quantity; 0 when it has none.
    ''' </summary>
    Private Shared Function PrecioSubcontratacion(ByVal IDRutaOp As Object, ByVal IDProveedor As String, ByVal cantidad As Double) As Double
        If Length(IDRutaOp) = 0 Then Return 0
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDRutaOp", IDRutaOp))
        f.Add(New StringFilterItem("IDProveedor", IDProveedor))
        f.Add(New NumberFilterItem("QDesde", FilterOperator.LessThanOrEqual, cantidad))
        Dim dt As DataTable = New DataEngine().Filter("tbRutaProveedorLinea", f, , "QDesde DESC")
        If dt.Rows.Count = 0 Then Return 0
        Return Nz(dt.Rows(0)("Precio"), 0)
    End Function

End Class
