''' <summary>A sales order line to buy for, and the quantity to buy.</summary>
<Serializable()> Public Class DataLineaPrcPropuestaPedidoCompraDesdePedidoVenta
    Public IDLineaPedido As Integer
    Public QPedida As Double
End Class

''' <summary>A sales order to buy for: all its pending purchase lines (PedidoCompleto) or the lines given.</summary>
<Serializable()> Public Class DataPrcPropuestaPedidoCompraDesdePedidoVenta
    Public IDPedido As Integer
    Public PedidoCompleto As Boolean
    Public Lineas As New List(Of DataLineaPrcPropuestaPedidoCompraDesdePedidoVenta)
End Class

''' <summary>The proposal lines the user kept and the counter that numbers the purchase orders.</summary>
<Serializable()> Public Class DataPrcCrearPedidoCompraDesdePedidoVenta
    Public Lineas As DataTable
    Public IDContador As String
    Public Sub New(ByVal Lineas As DataTable, ByVal IDContador As String)
        Me.Lineas = Lineas
        Me.IDContador = IDContador
    End Sub
End Class

''' <summary>
''' One purchase order made: its id and number, its supplier, the sales order it came from
''' (NPedidoVenta1); for a supplier of the group, whether the supplier delivers to the customer,
''' the sales order made in its database (NPedidoVenta2, BaseDatos2) or the error that stopped it.
''' </summary>
<Serializable()> Public Class GeneracionPedidosCompraInfo
    Public IDPedidoCompra As Integer
    Public NPedidoCompra As String
    Public Proveedor As String
    Public NPedidoVenta1 As String
    Public EmpresaGrupo As Boolean
    Public EntregaProveedor As Boolean
    Public NPedidoVenta2 As String
    Public BaseDatos2 As String
    Public StrError As String
End Class

''' <summary>The purchase orders made or handled, by purchase order id.</summary>
<Serializable()> Public Class DataResultadoMultiempresaPC
    Public Items As New Dictionary(Of Integer, GeneracionPedidosCompraInfo)
End Class

''' <summary>Proposes purchase lines for sales order lines of articles that are bought.</summary>
Public Class PrcPropuestaPedidoCompraDesdePedidoVenta
    Inherits Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process
    Public Overrides Sub RegisterTasks()
        AddTask(Of List(Of DataPrcPropuestaPedidoCompraDesdePedidoVenta), DataTable)(AddressOf Disponibilidad.PropuestaPedidoCompra)
    End Sub
End Class

''' <summary>Makes the purchase orders of the proposal lines kept (and the group companies' sales orders).</summary>
Public Class PrcCrearPedidoCompraDesdePedidoVenta
    Inherits Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process
    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcCrearPedidoCompraDesdePedidoVenta, DataResultadoMultiempresaPC)(AddressOf Disponibilidad.CrearPedidosCompra)
    End Sub
End Class

Partial Public Class Disponibilidad

    ''' <summary>
    ''' The proposal: one row per pending sales line of a purchased article (Compra) that has no
    ''' purchase line yet (IDLineaPCPrincipal empty), with the quantity asked (the whole pending
    ''' quantity for a complete order), the sales price (PrecioPedidoVenta), its delivery date and the
    ''' article's default supplier (tbArticuloProveedor.Predeterminado, else the first) with its
    ''' price and discounts and its group company data (EmpresaGrupo, BaseDatos); EntregaProveedor
    ''' starts off.
    ''' </summary>
    <Task()> Public Shared Function PropuestaPedidoCompra(ByVal data As List(Of DataPrcPropuestaPedidoCompraDesdePedidoVenta), ByVal services As ServiceProvider) As DataTable
        Dim res As DataTable = Nothing
        For Each pedido As DataPrcPropuestaPedidoCompraDesdePedidoVenta In data
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDPedido", pedido.IDPedido))
            Dim lineas As DataTable = New BE.DataEngine().Filter(cnVistaVenta, f, Nothing, "IDLineaPedido")
            If res Is Nothing Then
                res = lineas.Clone
                For Each c As String In New String() {"IDProveedor", "DescProveedor", "BaseDatos", "IDUDInterna2"}
                    If Not res.Columns.Contains(c) Then res.Columns.Add(c, GetType(String))
                Next
                AñadirColumnas(res, "PrecioPedidoVenta", "Dto1", "Dto2", "Dto3", "QInterna2")
                For Each c As String In New String() {"EmpresaGrupo", "EntregaProveedor"}
                    res.Columns.Add(c, GetType(Boolean))
                Next
                res.Columns("Precio").ReadOnly = False
            End If
            For Each dr As DataRow In lineas.Rows
                If Not Nz(dr("Compra"), False) OrElse Not IsDBNull(dr("IDLineaPCPrincipal")) Then Continue For
                Dim q As Double
                If pedido.PedidoCompleto Then
                    q = Nz(dr("QPendiente"), 0)
                Else
                    Dim linea As DataLineaPrcPropuestaPedidoCompraDesdePedidoVenta = pedido.Lineas.Find(Function(l) l.IDLineaPedido = dr("IDLineaPedido"))
                    If linea Is Nothing Then Continue For
                    q = linea.QPedida
                End If
                Dim nueva As DataRow = res.NewRow
                For Each c As DataColumn In lineas.Columns
                    nueva(c.ColumnName) = dr(c)
                Next
                nueva("QPedida") = q
                nueva("PrecioPedidoVenta") = Nz(dr("Precio"), 0)
                nueva("Precio") = 0
                nueva("Dto1") = 0 : nueva("Dto2") = 0 : nueva("Dto3") = 0
                nueva("QInterna2") = 0
                nueva("EmpresaGrupo") = False
                nueva("EntregaProveedor") = False
                Dim prov As DataTable = New BE.DataEngine().Filter("vDisponibilidadArticuloProveedor", New StringFilterItem("IDArticulo", dr("IDArticulo")), Nothing, "Predeterminado DESC, IDProveedor")
                If prov.Rows.Count > 0 Then
                    Dim p As DataRow = prov.Rows(0)
                    For Each c As String In New String() {"IDProveedor", "DescProveedor", "BaseDatos", "Precio", "Dto1", "Dto2", "Dto3"}
                        nueva(c) = p(c)
                    Next
                    nueva("EmpresaGrupo") = Nz(p("EmpresaGrupo"), False)
                End If
                res.Rows.Add(nueva)
            Next
        Next
        If res Is Nothing Then res = New DataTable("PedidoCompraLinea")
        res.AcceptChanges()
        Return res
    End Function

    ''' <summary>
    ''' Makes one purchase order per supplier and sales order of the lines kept, numbered by the
    ''' counter given, dated today; each line takes the sales line's article, warehouse, unit and
    ''' delivery date with the proposal's quantity, price and discounts, and the sales line is marked
    ''' with the purchase line made (IDLineaPCPrincipal). Lines without supplier are left out. An
    ''' order to a supplier of the group also gets its sales order in the supplier's database
    ''' (CrearPedidoVentaGrupo).
    ''' </summary>
    <Task()> Public Shared Function CrearPedidosCompra(ByVal data As DataPrcCrearPedidoCompraDesdePedidoVenta, ByVal services As ServiceProvider) As DataResultadoMultiempresaPC
        Dim res As New DataResultadoMultiempresaPC
        If data.Lineas Is Nothing OrElse data.Lineas.Rows.Count = 0 Then Return res
        If Length(data.IDContador) = 0 Then ApplicationService.GenerateError("El contador es obligatorio.")
        Dim grupos As New Dictionary(Of String, List(Of DataRow))
        For Each dr As DataRow In data.Lineas.Rows
            If Length(dr("IDProveedor")) = 0 Then Continue For
            Dim k As String = dr("IDProveedor") & ChrW(1) & dr("IDPedido")
            If Not grupos.ContainsKey(k) Then grupos(k) = New List(Of DataRow)
            grupos(k).Add(dr)
        Next
        For Each grupo As List(Of DataRow) In grupos.Values
            Dim primera As DataRow = grupo(0)
            Dim cab As New PedidoCompraCabecera
            Dim dtCab As DataTable = cab.AddNew()
            Dim drCab As DataRow = dtCab.NewRow
            drCab("IDPedido") = AdminData.GetAutoNumeric
            drCab("IDContador") = data.IDContador
            drCab("NPedido") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data.IDContador, services)
            drCab("FechaPedido") = Date.Today
            drCab("IDProveedor") = primera("IDProveedor")
            Dim dtProv As DataTable = New Proveedor().SelOnPrimaryKey(primera("IDProveedor"))
            If dtProv.Rows.Count > 0 AndAlso Length(dtProv.Rows(0)("IDMoneda")) > 0 Then drCab("IDMoneda") = dtProv.Rows(0)("IDMoneda")
            drCab("Estado") = enumpclEstado.pclpedido
            dtCab.Rows.Add(drCab)

            Dim lin As New PedidoCompraLinea
            Dim dtLin As DataTable = lin.AddNew()
            Dim ventas As New PedidoVentaLinea
            Dim dtVentas As DataTable = ventas.Filter(New InListFilterItem("IDLineaPedido", (From r In grupo Select CObj(r("IDLineaPedido"))).ToArray(), FilterType.Numeric))
            For Each dr As DataRow In grupo
                Dim drLin As DataRow = dtLin.NewRow
                drLin("IDLineaPedido") = AdminData.GetAutoNumeric
                drLin("IDPedido") = drCab("IDPedido")
                For Each c As String In New String() {"IDArticulo", "DescArticulo", "IDAlmacen", "IDUdMedida", "QPedida", "Precio", "Dto1", "Dto2", "Dto3", "FechaEntrega"}
                    If dtLin.Columns.Contains(c) AndAlso data.Lineas.Columns.Contains(c) Then drLin(c) = dr(c)
                Next
                drLin("QServida") = 0
                drLin("UdValoracion") = 1
                Dim importe As Double = Nz(dr("QPedida"), 0) * Nz(dr("Precio"), 0) * (1 - Nz(dr("Dto1"), 0) / 100) * (1 - Nz(dr("Dto2"), 0) / 100) * (1 - Nz(dr("Dto3"), 0) / 100)
                drLin("Importe") = importe
                drLin("ImporteA") = importe
                drLin("ImporteB") = importe
                drLin("Estado") = enumpclEstado.pclpedido
                dtLin.Rows.Add(drLin)
                For Each v As DataRow In dtVentas.Select("IDLineaPedido = " & CInt(dr("IDLineaPedido")))
                    v("IDLineaPCPrincipal") = drLin("IDLineaPedido")
                Next
            Next
            BusinessHelper.UpdateTable(dtCab)
            BusinessHelper.UpdateTable(dtLin)
            BusinessHelper.UpdateTable(dtVentas)

            Dim info As New GeneracionPedidosCompraInfo
            info.IDPedidoCompra = drCab("IDPedido")
            info.NPedidoCompra = drCab("NPedido") & String.Empty
            info.Proveedor = primera("IDProveedor") & " " & Nz(primera("DescProveedor"), String.Empty)
            info.NPedidoVenta1 = primera("NPedido") & String.Empty
            info.EntregaProveedor = Nz(primera("EntregaProveedor"), False)
            res.Items(info.IDPedidoCompra) = info
            CrearPedidoVentaGrupo(info, services)
        Next
        Return res
    End Function

    ''' <summary>
    ''' For purchase orders already made (by id): the sales orders in the databases of the group
    ''' companies they are bought from (CrearPedidoVentaGrupo); an order to another supplier is
    ''' listed with no group data.
    ''' </summary>
    <Task()> Public Shared Function CrearPedidoVentaEnBDSecundaria(ByVal data As Integer(), ByVal services As ServiceProvider) As DataResultadoMultiempresaPC
        Dim res As New DataResultadoMultiempresaPC
        If data Is Nothing Then Return res
        For Each IDPedido As Integer In data
            Dim dtCab As DataTable = New PedidoCompraCabecera().SelOnPrimaryKey(IDPedido)
            If dtCab.Rows.Count = 0 Then Continue For
            Dim info As New GeneracionPedidosCompraInfo
            info.IDPedidoCompra = IDPedido
            info.NPedidoCompra = dtCab.Rows(0)("NPedido") & String.Empty
            info.Proveedor = dtCab.Rows(0)("IDProveedor") & String.Empty
            res.Items(IDPedido) = info
            CrearPedidoVentaGrupo(info, services)
        Next
        Return res
    End Function

    ''' <summary>
    ''' When the purchase order's supplier is a company of the group (tbMaestroProveedor.EmpresaGrupo,
    ''' its database BaseDatos and the customer this company is there, IDClienteEmpresaGrupo): makes
    ''' in that database a sales order for that customer (ProcesoPedidoVenta.GeneraPedidoVentaAbierto,
    ''' with the purchase order number as the customer's order number) with the purchase lines'
    ''' articles, quantities, prices and dates, and notes its number; a failure is noted in StrError.
    ''' The connection in use is restored afterwards.
    ''' </summary>
    Private Shared Sub CrearPedidoVentaGrupo(ByVal info As GeneracionPedidosCompraInfo, ByVal services As ServiceProvider)
        Dim dtCab As DataTable = New PedidoCompraCabecera().SelOnPrimaryKey(info.IDPedidoCompra)
        If dtCab.Rows.Count = 0 Then Exit Sub
        Dim dtProv As DataTable = New Proveedor().SelOnPrimaryKey(dtCab.Rows(0)("IDProveedor"))
        If dtProv.Rows.Count = 0 OrElse Not Nz(dtProv.Rows(0)("EmpresaGrupo"), False) Then Exit Sub
        info.EmpresaGrupo = True
        info.BaseDatos2 = dtProv.Rows(0)("BaseDatos") & String.Empty
        Dim IDCliente As String = dtProv.Rows(0)("IDClienteEmpresaGrupo") & String.Empty
        Dim lineas As DataTable = New PedidoCompraLinea().Filter(New NumberFilterItem("IDPedido", info.IDPedidoCompra))
        If Length(info.BaseDatos2) = 0 OrElse Length(IDCliente) = 0 Then
            info.StrError = "El proveedor no tiene base de datos o cliente de la empresa del grupo."
            Exit Sub
        End If
        Dim actual As String = AdminData.GetConnectionInfo().DataBase
        Try
            AdminData.SetCurrentConnection(info.BaseDatos2)
            Dim pedido As CreateElement = ProcessServer.ExecuteTask(Of ProcesoPedidoVenta.DataGeneraPedidoVentaAbierto, CreateElement)( _
                AddressOf ProcesoPedidoVenta.GeneraPedidoVentaAbierto, _
                New ProcesoPedidoVenta.DataGeneraPedidoVentaAbierto(IDCliente, Nothing, Nothing, Nothing, info.NPedidoCompra, False, 0), services)
            Dim pvl As New PedidoVentaLinea
            Dim dtPvl As DataTable = pvl.AddNew()
            For Each l As DataRow In lineas.Rows
                Dim dr As DataRow = dtPvl.NewRow
                dr("IDLineaPedido") = AdminData.GetAutoNumeric
                dr("IDPedido") = pedido.IDElement
                For Each c As String In New String() {"IDArticulo", "DescArticulo", "IDUdMedida", "QPedida", "Precio", "Dto1", "Dto2", "Dto3", "Importe", "ImporteA", "ImporteB", "FechaEntrega"}
                    If dtPvl.Columns.Contains(c) AndAlso lineas.Columns.Contains(c) Then dr(c) = l(c)
                Next
                dr("QServida") = 0
                dr("Estado") = enumpvlEstado.pvlPedido
                dtPvl.Rows.Add(dr)
            Next
            BusinessHelper.UpdateTable(dtPvl)
            info.NPedidoVenta2 = pedido.NElement
        Catch ex As Exception
            info.NPedidoVenta2 = Nothing
            info.StrError = ex.Message
        Finally
            AdminData.SetCurrentConnection(actual)
        End Try
    End Sub

End Class
