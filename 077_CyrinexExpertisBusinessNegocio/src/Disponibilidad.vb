''' <summary>
''' The filters of an availability analysis (024 Disponibilidad's screens): the article and its
''' type, family and subfamily, the date up to which pending orders count, and the pending and
''' available quantities typed as text (empty or not numeric: no filter).
''' </summary>
<Serializable()> Public Class DisponibilidadInfo
    Public IDArticulo As String
    Public IDTipo As String
    Public IDFamilia As String
    Public IDSubfamilia As String
    Public Pendiente As String
    Public Disponible As String
    Public FechaHasta As Date
End Class

''' <summary>The analysis per article and warehouse: a warehouse and the gaps to the order point and safety stock.</summary>
<Serializable()> Public Class DisponibilidadporArticuloAlmacen
    Inherits DisponibilidadInfo
    Public IDAlmacen As String
    Public DifPtoPedido As String
    Public DifStockSeg As String
End Class

''' <summary>The analysis over pending sales order lines.</summary>
<Serializable()> Public Class DisponibilidadVentaInfo
    Inherits DisponibilidadInfo
    Public IDAlmacen As String
    Public IDCliente As String
    Public Estado As Object
    Public Prioridad As Object
    Public NPedidoDesde As String
    Public NPedidoHasta As String
End Class

''' <summary>The analysis over pending purchase order lines.</summary>
<Serializable()> Public Class DisponibilidadCompraInfo
    Inherits DisponibilidadInfo
    Public IDAlmacen As String
    Public IDProveedor As String
    Public Estado As String
    Public NPedidoDesde As String
    Public NPedidoHasta As String
End Class

''' <summary>The analysis over project materials still to be shipped.</summary>
<Serializable()> Public Class DisponibilidadExpObraInfo
    Inherits DisponibilidadInfo
    Public IDAlmacen As String
    Public IDCliente As String
    Public NObra As String
End Class

''' <summary>How the availability of an article evolves: its physical stock and one row per date with movements.</summary>
<Serializable()> Public Class EvolucionDisponibilidadInfo
    Public StockFisico As Double
    Public Datos As DataTable
End Class

''' <summary>
''' Availability of articles: physical stock (tbArticuloAlmacen) less what pending sales orders
''' and project shipments take, plus what pending purchase orders bring, up to a date. The pending
''' lines come from the views vDisponibilidadPedidoVenta, vDisponibilidadPedidoCompra and
''' vDisponibilidadObraMaterial (QPendiente per line, FechaEntrega), the stock from
''' vDisponibilidadArticuloAlmacen.
''' </summary>
Partial Public Class Disponibilidad

    Private Const cnVistaStock As String = "vDisponibilidadArticuloAlmacen"
    Private Const cnVistaVenta As String = "vDisponibilidadPedidoVenta"
    Private Const cnVistaCompra As String = "vDisponibilidadPedidoCompra"
    Private Const cnVistaObra As String = "vDisponibilidadObraMaterial"

#Region " Datos de las tareas "

    ''' <summary>An article, a date and a warehouse (Nothing: every warehouse).</summary>
    <Serializable()> Public Class DataArticuloFecha
        Public IDArticulo As String
        Public Fecha As Date
        Public IDAlmacen As String
        Public Sub New()
        End Sub
        Public Sub New(ByVal IDArticulo As String, ByVal Fecha As Date, ByVal IDAlmacen As String)
            Me.IDArticulo = IDArticulo
            Me.Fecha = Fecha
            Me.IDAlmacen = IDAlmacen
        End Sub
    End Class

    ''' <summary>Raw material needs of an article's pending sales orders.</summary>
    <Serializable()> Public Class DataCalcNecMat
        Inherits DataArticuloFecha
        Public Sub New(ByVal IDArticulo As String, ByVal Fecha As Date, ByVal IDAlmacen As String)
            MyBase.New(IDArticulo, Fecha, IDAlmacen)
        End Sub
    End Class

    ''' <summary>Kits an article's components allow.</summary>
    <Serializable()> Public Class DataCalcNecKit
        Inherits DataArticuloFecha
        Public Sub New(ByVal IDArticulo As String, ByVal Fecha As Date, ByVal IDAlmacen As String)
            MyBase.New(IDArticulo, Fecha, IDAlmacen)
        End Sub
    End Class

    ''' <summary>Evolution of an article's availability up to a date.</summary>
    <Serializable()> Public Class DataEvolDisp
        Inherits DataArticuloFecha
        Public Sub New(ByVal IDArticulo As String, ByVal Fecha As Date, ByVal IDAlmacen As String)
            MyBase.New(IDArticulo, Fecha, IDAlmacen)
        End Sub
    End Class

    ''' <summary>An article's pending sales order lines with the availability left after each.</summary>
    <Serializable()> Public Class DataDispArtPedVta
        Inherits DataArticuloFecha
        Public Sub New(ByVal IDArticulo As String, ByVal Fecha As Date, ByVal IDAlmacen As String)
            MyBase.New(IDArticulo, Fecha, IDAlmacen)
        End Sub
    End Class

#End Region

#Region " Ayudas "

    Private Shared Function Clave(ByVal IDArticulo As Object, ByVal IDAlmacen As Object) As String
        Return Nz(IDArticulo, String.Empty) & ChrW(1) & Nz(IDAlmacen, String.Empty)
    End Function

    ''' <summary>The article filters (article, type, family, subfamily) and a warehouse, each only when given.</summary>
    Private Shared Function FiltroArticulo(ByVal info As DisponibilidadInfo, ByVal IDAlmacen As String) As Filter
        Dim f As New Filter
        If Length(info.IDArticulo) > 0 Then f.Add(New StringFilterItem("IDArticulo", info.IDArticulo))
        If Length(info.IDTipo) > 0 Then f.Add(New StringFilterItem("IDTipo", info.IDTipo))
        If Length(info.IDFamilia) > 0 Then f.Add(New StringFilterItem("IDFamilia", info.IDFamilia))
        If Length(info.IDSubfamilia) > 0 Then f.Add(New StringFilterItem("IDSubfamilia", info.IDSubfamilia))
        If Length(IDAlmacen) > 0 Then f.Add(New StringFilterItem("IDAlmacen", IDAlmacen))
        Return f
    End Function

    Private Shared Function FiltroArticulo(ByVal IDArticulo As String, ByVal IDAlmacen As String) As Filter
        Dim info As New DisponibilidadInfo
        info.IDArticulo = IDArticulo
        Return FiltroArticulo(info, IDAlmacen)
    End Function

    ''' <summary>The filter with the delivery date up to the given one.</summary>
    Private Shared Function HastaFecha(ByVal f As Filter, ByVal Fecha As Date) As Filter
        Dim fFecha As New Filter
        For Each item As Object In f
            fFecha.Add(item)
        Next
        fFecha.Add(New DateFilterItem("FechaEntrega", FilterOperator.LessThanOrEqual, Fecha))
        Return fFecha
    End Function

    ''' <summary>Pending quantity per article and warehouse of a view of pending lines.</summary>
    Private Shared Function PendientePorClave(ByVal Vista As String, ByVal f As Filter) As Dictionary(Of String, Double)
        Dim res As New Dictionary(Of String, Double)
        Dim dt As DataTable = New BE.DataEngine().Filter(Vista, f, "IDArticulo, IDAlmacen, QPendiente")
        For Each dr As DataRow In dt.Rows
            Dim k As String = Clave(dr("IDArticulo"), dr("IDAlmacen"))
            Dim q As Double = Nz(dr("QPendiente"), 0)
            If res.ContainsKey(k) Then res(k) += q Else res(k) = q
        Next
        Return res
    End Function

    Private Shared Function Valor(ByVal d As Dictionary(Of String, Double), ByVal k As String) As Double
        Dim q As Double
        If d.TryGetValue(k, q) Then Return q
        Return 0
    End Function

    ''' <summary>The number typed in a filter box, or Nothing when it is empty or not a number.</summary>
    Private Shared Function Numero(ByVal texto As String) As Nullable(Of Double)
        If Length(texto) > 0 AndAlso IsNumeric(texto) Then Return CDbl(texto)
        Return Nothing
    End Function

    Private Shared Sub AñadirColumnas(ByVal dt As DataTable, ByVal ParamArray columnas() As String)
        For Each c As String In columnas
            If Not dt.Columns.Contains(c) Then dt.Columns.Add(c, GetType(Double))
        Next
    End Sub

    ''' <summary>Removes the rows a condition rejects.</summary>
    Private Shared Sub Quitar(ByVal dt As DataTable, ByVal conservar As Func(Of DataRow, Boolean))
        For i As Integer = dt.Rows.Count - 1 To 0 Step -1
            If Not conservar(dt.Rows(i)) Then dt.Rows.RemoveAt(i)
        Next
        dt.AcceptChanges()
    End Sub

    ''' <summary>Physical stock per article and warehouse.</summary>
    Private Shared Function StockPorClave(ByVal f As Filter) As Dictionary(Of String, Double)
        Dim res As New Dictionary(Of String, Double)
        Dim dt As DataTable = New BE.DataEngine().Filter(cnVistaStock, f, "IDArticulo, IDAlmacen, StockFisico")
        For Each dr As DataRow In dt.Rows
            Dim k As String = Clave(dr("IDArticulo"), dr("IDAlmacen"))
            Dim q As Double = Nz(dr("StockFisico"), 0)
            If res.ContainsKey(k) Then res(k) += q Else res(k) = q
        Next
        Return res
    End Function

    ''' <summary>
    ''' Lines of a view of pending lines up to a date, in delivery order per article and warehouse,
    ''' with the stock each article and warehouse starts from (StockFisico), what was available before
    ''' the line (QDisponibleInicial) and after it (QDisponibleFinal). Signo -1: the lines take stock
    ''' (sales, shipments) and pending purchases arriving by each line's date are added first;
    ''' Signo +1: the lines bring stock (purchases) and the sales due by each line's date are taken first.
    ''' </summary>
    Private Shared Function LineasConDisponibilidad(ByVal Vista As String, ByVal f As Filter, ByVal Fecha As Date, _
                                                    ByVal Signo As Integer, ByVal Orden As String) As DataTable
        Dim fFecha As Filter = HastaFecha(f, Fecha)
        Dim stock As Dictionary(Of String, Double) = StockPorClave(f)
        Dim lineas As DataTable = New BE.DataEngine().Filter(Vista, fFecha, Nothing, Orden)
        ' The other side's movements: purchases for lines that take stock, sales for lines that bring it.
        Dim otras As DataTable = New BE.DataEngine().Filter(IIf(Signo < 0, cnVistaCompra, cnVistaVenta), fFecha, "IDArticulo, IDAlmacen, FechaEntrega, QPendiente", "IDArticulo, IDAlmacen, FechaEntrega")
        AñadirColumnas(lineas, "StockFisico", "QDisponibleInicial", "QDisponibleFinal")

        Dim claveActual As String = Nothing
        Dim disp As Double
        Dim otrasClave As New List(Of DataRow)
        Dim usadas As Integer
        For Each dr As DataRow In lineas.Rows
            Dim k As String = Clave(dr("IDArticulo"), dr("IDAlmacen"))
            If k <> claveActual Then
                claveActual = k
                disp = Valor(stock, k)
                otrasClave = (From o As DataRow In otras.Rows Where Clave(o("IDArticulo"), o("IDAlmacen")) = k).ToList()
                usadas = 0
            End If
            ' The other side's lines due by this line's date count first.
            While usadas < otrasClave.Count AndAlso (IsDBNull(otrasClave(usadas)("FechaEntrega")) OrElse IsDBNull(dr("FechaEntrega")) OrElse CDate(otrasClave(usadas)("FechaEntrega")) <= CDate(dr("FechaEntrega")))
                disp -= Signo * Nz(otrasClave(usadas)("QPendiente"), 0)
                usadas += 1
            End While
            dr("StockFisico") = Valor(stock, k)
            dr("QDisponibleInicial") = disp
            disp += Signo * Nz(dr("QPendiente"), 0)
            dr("QDisponibleFinal") = disp
        Next
        lineas.AcceptChanges()
        Return lineas
    End Function

    Private Shared Function EnRango(ByVal valor As Object, ByVal desde As String, ByVal hasta As String) As Boolean
        Dim s As String = Nz(valor, String.Empty)
        If Length(desde) > 0 AndAlso String.Compare(s, desde, StringComparison.OrdinalIgnoreCase) < 0 Then Return False
        If Length(hasta) > 0 AndAlso String.Compare(s, hasta, StringComparison.OrdinalIgnoreCase) > 0 Then Return False
        Return True
    End Function

    Private Shared Function Igual(ByVal valor As Object, ByVal filtro As Object) As Boolean
        If filtro Is Nothing OrElse IsDBNull(filtro) OrElse Length(filtro) = 0 Then Return True
        Return String.Compare(CStr(Nz(valor, String.Empty)), CStr(filtro), StringComparison.OrdinalIgnoreCase) = 0
    End Function

#End Region

#Region " Análisis "

    ''' <summary>
    ''' Availability per article and warehouse at data.FechaHasta: StockFisico, QPendienteServir
    ''' (sales and project shipments due), QPendienteRecibir (purchases due), QDisponible = stock -
    ''' servir + recibir, and its gaps to the order point (DifPtoPedido) and safety stock
    ''' (DifStockSeg). Typed numbers keep the rows whose pending to serve is at least Pendiente and
    ''' whose available quantity and gaps are at most Disponible, DifPtoPedido and DifStockSeg.
    ''' </summary>
    <Task()> Public Shared Function AnalisisPorArticuloAlmacen(ByVal data As DisponibilidadporArticuloAlmacen, ByVal services As ServiceProvider) As DataTable
        Dim f As Filter = FiltroArticulo(data, data.IDAlmacen)
        Dim dt As DataTable = New BE.DataEngine().Filter(cnVistaStock, f, Nothing, "IDArticulo, IDAlmacen")
        Dim fFecha As Filter = HastaFecha(f, data.FechaHasta)
        Dim ventas As Dictionary(Of String, Double) = PendientePorClave(cnVistaVenta, fFecha)
        Dim obras As Dictionary(Of String, Double) = PendientePorClave(cnVistaObra, fFecha)
        Dim compras As Dictionary(Of String, Double) = PendientePorClave(cnVistaCompra, fFecha)
        AñadirColumnas(dt, "QPendienteServir", "QPendienteRecibir", "QDisponible", "DifPtoPedido", "DifStockSeg")
        For Each dr As DataRow In dt.Rows
            Dim k As String = Clave(dr("IDArticulo"), dr("IDAlmacen"))
            dr("QPendienteServir") = Valor(ventas, k) + Valor(obras, k)
            dr("QPendienteRecibir") = Valor(compras, k)
            dr("QDisponible") = Nz(dr("StockFisico"), 0) - dr("QPendienteServir") + dr("QPendienteRecibir")
            dr("DifPtoPedido") = dr("QDisponible") - Nz(dr("PuntoPedido"), 0)
            dr("DifStockSeg") = dr("QDisponible") - Nz(dr("StockSeguridad"), 0)
        Next
        Dim pendiente As Nullable(Of Double) = Numero(data.Pendiente)
        Dim disponible As Nullable(Of Double) = Numero(data.Disponible)
        Dim difPto As Nullable(Of Double) = Numero(data.DifPtoPedido)
        Dim difSeg As Nullable(Of Double) = Numero(data.DifStockSeg)
        Quitar(dt, Function(r As DataRow) _
            (Not pendiente.HasValue OrElse r("QPendienteServir") >= pendiente.Value) AndAlso _
            (Not disponible.HasValue OrElse r("QDisponible") <= disponible.Value) AndAlso _
            (Not difPto.HasValue OrElse r("DifPtoPedido") <= difPto.Value) AndAlso _
            (Not difSeg.HasValue OrElse r("DifStockSeg") <= difSeg.Value))
        Return dt
    End Function

    ''' <summary>
    ''' Availability per article at data.FechaHasta: the warehouses' figures of
    ''' AnalisisPorArticuloAlmacen added up (StockFisico, QPendienteServir, QPendienteRecibir,
    ''' QDisponible), with the same Pendiente and Disponible filters on the totals.
    ''' </summary>
    <Task()> Public Shared Function AnalisisPorArticulo(ByVal data As DisponibilidadInfo, ByVal services As ServiceProvider) As DataTable
        Dim porAlmacen As New DisponibilidadporArticuloAlmacen
        porAlmacen.IDArticulo = data.IDArticulo
        porAlmacen.IDTipo = data.IDTipo
        porAlmacen.IDFamilia = data.IDFamilia
        porAlmacen.IDSubfamilia = data.IDSubfamilia
        porAlmacen.FechaHasta = data.FechaHasta
        Dim dtAlm As DataTable = AnalisisPorArticuloAlmacen(porAlmacen, services)

        Dim dt As New DataTable("Disponibilidad")
        For Each c As String In New String() {"IDArticulo", "DescArticulo", "IDTipo", "IDFamilia", "IDSubfamilia"}
            dt.Columns.Add(c, GetType(String))
        Next
        AñadirColumnas(dt, "StockFisico", "QPendienteServir", "QPendienteRecibir", "QDisponible")
        dt.PrimaryKey = New DataColumn() {dt.Columns("IDArticulo")}
        For Each dr As DataRow In dtAlm.Rows
            Dim art As DataRow = dt.Rows.Find(dr("IDArticulo"))
            If art Is Nothing Then
                art = dt.NewRow
                For Each c As String In New String() {"IDArticulo", "DescArticulo", "IDTipo", "IDFamilia", "IDSubfamilia"}
                    art(c) = dr(c)
                Next
                For Each c As String In New String() {"StockFisico", "QPendienteServir", "QPendienteRecibir", "QDisponible"}
                    art(c) = 0
                Next
                dt.Rows.Add(art)
            End If
            For Each c As String In New String() {"StockFisico", "QPendienteServir", "QPendienteRecibir", "QDisponible"}
                art(c) += Nz(dr(c), 0)
            Next
        Next
        Dim pendiente As Nullable(Of Double) = Numero(data.Pendiente)
        Dim disponible As Nullable(Of Double) = Numero(data.Disponible)
        Quitar(dt, Function(r As DataRow) _
            (Not pendiente.HasValue OrElse r("QPendienteServir") >= pendiente.Value) AndAlso _
            (Not disponible.HasValue OrElse r("QDisponible") <= disponible.Value))
        Return dt
    End Function

    ''' <summary>
    ''' Pending sales order lines up to data.FechaHasta, per article and warehouse in delivery order
    ''' (then priority, highest first), each with the availability left after serving it
    ''' (QDisponibleFinal): stock plus the purchases due by its date less the earlier lines. The
    ''' customer, state, priority and order number range pick lines after the running figure is
    ''' worked out; a typed Disponible keeps the lines left below it.
    ''' </summary>
    <Task()> Public Shared Function AnalisisDesdePedidosDeVenta(ByVal data As DisponibilidadVentaInfo, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = LineasConDisponibilidad(cnVistaVenta, FiltroArticulo(data, data.IDAlmacen), data.FechaHasta, -1, _
                                                      "IDArticulo, IDAlmacen, FechaEntrega, Prioridad DESC, IDPedido, IDLineaPedido")
        Dim disponible As Nullable(Of Double) = Numero(data.Disponible)
        Quitar(dt, Function(r As DataRow) _
            Igual(r("IDCliente"), data.IDCliente) AndAlso Igual(r("Estado"), data.Estado) AndAlso Igual(r("Prioridad"), data.Prioridad) AndAlso _
            EnRango(r("NPedido"), data.NPedidoDesde, data.NPedidoHasta) AndAlso _
            (Not disponible.HasValue OrElse r("QDisponibleFinal") < disponible.Value))
        Return dt
    End Function

    ''' <summary>
    ''' Pending purchase order lines up to data.FechaHasta, per article and warehouse in delivery
    ''' order, each with the availability after receiving it (QDisponibleFinal): stock less the sales
    ''' due by its date plus the earlier lines. Supplier, state and order range pick lines; a typed
    ''' Disponible keeps the lines left above it.
    ''' </summary>
    <Task()> Public Shared Function AnalisisDesdePedidosDeCompra(ByVal data As DisponibilidadCompraInfo, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = LineasConDisponibilidad(cnVistaCompra, FiltroArticulo(data, data.IDAlmacen), data.FechaHasta, 1, _
                                                      "IDArticulo, IDAlmacen, FechaEntrega, IDPedido, IDLineaPedido")
        Dim disponible As Nullable(Of Double) = Numero(data.Disponible)
        Quitar(dt, Function(r As DataRow) _
            Igual(r("IDProveedor"), data.IDProveedor) AndAlso Igual(r("Estado"), data.Estado) AndAlso _
            EnRango(r("NPedido"), data.NPedidoDesde, data.NPedidoHasta) AndAlso _
            (Not disponible.HasValue OrElse r("QDisponibleFinal") > disponible.Value))
        Return dt
    End Function

    ''' <summary>
    ''' Project materials still to ship up to data.FechaHasta, per article and warehouse in date
    ''' order, each with the availability left after shipping it (as the sales lines). Customer and
    ''' project number pick lines; a typed Disponible keeps the lines left below it.
    ''' </summary>
    <Task()> Public Shared Function AnalisisDesdeExpedicionesDeObra(ByVal data As DisponibilidadExpObraInfo, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = LineasConDisponibilidad(cnVistaObra, FiltroArticulo(data, data.IDAlmacen), data.FechaHasta, -1, _
                                                      "IDArticulo, IDAlmacen, FechaEntrega, IDObra, IDLineaMaterial")
        Dim disponible As Nullable(Of Double) = Numero(data.Disponible)
        Quitar(dt, Function(r As DataRow) _
            Igual(r("IDCliente"), data.IDCliente) AndAlso Igual(r("NObra"), data.NObra) AndAlso _
            (Not disponible.HasValue OrElse r("QDisponibleFinal") < disponible.Value))
        Return dt
    End Function

    ''' <summary>An article's pending sales order lines (in a warehouse or all) with the availability after each.</summary>
    <Task()> Public Shared Function DatosDisponibilidadArticuloPedidoVenta(ByVal data As DataDispArtPedVta, ByVal services As ServiceProvider) As DataTable
        Dim info As New DisponibilidadVentaInfo
        info.IDArticulo = data.IDArticulo
        info.IDAlmacen = data.IDAlmacen
        info.FechaHasta = data.Fecha
        Dim dt As DataTable = AnalisisDesdePedidosDeVenta(info, services)
        dt.TableName = "PedidoVentaLinea"
        Return dt
    End Function

    ''' <summary>
    ''' How an article's availability evolves up to data.Fecha: its physical stock and one row per
    ''' delivery date with what comes in (QEntrada: purchases), what goes out (QSalida: sales and
    ''' project shipments), the change (QIncremento) and the availability after that date (QDisponible).
    ''' </summary>
    <Task()> Public Shared Function EvolucionDisponibilidad(ByVal data As DataEvolDisp, ByVal services As ServiceProvider) As EvolucionDisponibilidadInfo
        Dim f As Filter = FiltroArticulo(data.IDArticulo, data.IDAlmacen)
        Dim fFecha As Filter = HastaFecha(f, data.Fecha)
        Dim info As New EvolucionDisponibilidadInfo
        For Each q As Double In StockPorClave(f).Values
            info.StockFisico += q
        Next
        Dim movs As New SortedDictionary(Of Date, Double())
        For Each vista As String In New String() {cnVistaCompra, cnVistaVenta, cnVistaObra}
            Dim dt As DataTable = New BE.DataEngine().Filter(vista, fFecha, "FechaEntrega, QPendiente")
            For Each dr As DataRow In dt.Rows
                Dim fecha As Date = IIf(IsDBNull(dr("FechaEntrega")), Date.Today, dr("FechaEntrega"))
                fecha = fecha.Date
                If Not movs.ContainsKey(fecha) Then movs(fecha) = New Double() {0, 0}
                If vista = cnVistaCompra Then movs(fecha)(0) += Nz(dr("QPendiente"), 0) Else movs(fecha)(1) += Nz(dr("QPendiente"), 0)
            Next
        Next
        Dim res As New DataTable("EvolucionDisponibilidad")
        res.Columns.Add("Fecha", GetType(Date))
        AñadirColumnas(res, "QEntrada", "QSalida", "QIncremento", "QDisponible")
        Dim disp As Double = info.StockFisico
        For Each m As KeyValuePair(Of Date, Double()) In movs
            disp += m.Value(0) - m.Value(1)
            res.Rows.Add(m.Key, m.Value(0), m.Value(1), m.Value(0) - m.Value(1), disp)
        Next
        info.Datos = res
        Return info
    End Function

    ''' <summary>
    ''' What the pending sales orders of an article (up to data.Fecha, in a warehouse or all) need
    ''' of its purchased and made components through its exploded structure: per component the
    ''' quantity per unit (Cantidad), the need (QNecesaria), its stock, its pending receipts and what
    ''' is left (QDisponible = stock + recibir - necesaria).
    ''' </summary>
    <Task()> Public Shared Function CalcularNecesidadesMateriasPrimasDesdePedidosVenta(ByVal data As DataCalcNecMat, ByVal services As ServiceProvider) As DataTable
        Dim fFecha As Filter = HastaFecha(FiltroArticulo(data.IDArticulo, data.IDAlmacen), data.Fecha)
        Dim pendiente As Double
        For Each q As Double In PendientePorClave(cnVistaVenta, fFecha).Values
            pendiente += q
        Next
        Return Componentes(data, pendiente, False)
    End Function

    ''' <summary>
    ''' How many kits of an article its components allow at data.Fecha: per component the quantity
    ''' per kit, its availability (stock - servir + recibir) and the kits it covers (QKits); the
    ''' article's kits are the smallest of those.
    ''' </summary>
    <Task()> Public Shared Function CalcularDisponibilidadKitMP(ByVal data As DataCalcNecKit, ByVal services As ServiceProvider) As DataTable
        Return Componentes(data, 0, True)
    End Function

    ''' <summary>The components of an article (one level for kits, exploded otherwise) with their availability.</summary>
    Private Shared Function Componentes(ByVal data As DataArticuloFecha, ByVal pendiente As Double, ByVal kit As Boolean) As DataTable
        Dim res As New DataTable("Componentes")
        For Each c As String In New String() {"IDArticulo", "IDComponente", "DescArticulo"}
            res.Columns.Add(c, GetType(String))
        Next
        AñadirColumnas(res, "Cantidad", "QNecesaria", "StockFisico", "QPendienteServir", "QPendienteRecibir", "QDisponible", "QKits")
        Dim comps As New Dictionary(Of String, Double)
        Dim descs As New Dictionary(Of String, Object)
        If kit Then
            Dim dtE As DataTable = New BE.DataEngine().Filter("vNegEstructuraComponente", New StringFilterItem("IDArticulo", data.IDArticulo), "IDComponente, DescComponente, Cantidad", "IDComponente")
            For Each dr As DataRow In dtE.Rows
                comps(dr("IDComponente")) = Nz(dr("Cantidad"), 0)
                descs(dr("IDComponente")) = dr("DescComponente")
            Next
        Else
            ' Only the leaves of the exploded structure are raw materials; their quantities per unit
            ' of the article are added up where a component appears more than once.
            Dim dtX As DataTable = ArticuloEstructura.CalcularEstructuraExplosion(data.IDArticulo, Nothing)
            For Each dr As DataRow In dtX.Rows
                If dtX.Select("IDPadre = " & dr("ID")).Length = 0 Then
                    Dim k As String = dr("IDComponente")
                    comps(k) = Valor(comps, k) + Nz(dr("Cantidad"), 0)
                    descs(k) = dr("DescArticulo")
                End If
            Next
        End If
        If comps.Count = 0 Then Return res

        Dim f As New Filter
        f.Add(New InListFilterItem("IDArticulo", comps.Keys.ToArray(), FilterType.String))
        If Length(data.IDAlmacen) > 0 Then f.Add(New StringFilterItem("IDAlmacen", data.IDAlmacen))
        Dim fFecha As Filter = HastaFecha(f, data.Fecha)
        Dim stock As Dictionary(Of String, Double) = SumaPorArticulo(StockPorClave(f))
        Dim servir As Dictionary(Of String, Double) = SumaPorArticulo(PendientePorClave(cnVistaVenta, fFecha))
        Dim obras As Dictionary(Of String, Double) = SumaPorArticulo(PendientePorClave(cnVistaObra, fFecha))
        Dim recibir As Dictionary(Of String, Double) = SumaPorArticulo(PendientePorClave(cnVistaCompra, fFecha))
        For Each c As KeyValuePair(Of String, Double) In comps
            Dim dr As DataRow = res.NewRow
            dr("IDArticulo") = data.IDArticulo
            dr("IDComponente") = c.Key
            dr("DescArticulo") = descs(c.Key)
            dr("Cantidad") = c.Value
            dr("StockFisico") = Valor(stock, c.Key)
            dr("QPendienteServir") = Valor(servir, c.Key) + Valor(obras, c.Key)
            dr("QPendienteRecibir") = Valor(recibir, c.Key)
            If kit Then
                dr("QNecesaria") = 0
                dr("QDisponible") = dr("StockFisico") - dr("QPendienteServir") + dr("QPendienteRecibir")
                dr("QKits") = IIf(c.Value > 0, Math.Floor(Math.Max(dr("QDisponible"), 0) / c.Value), 0)
            Else
                dr("QNecesaria") = pendiente * c.Value
                dr("QDisponible") = dr("StockFisico") + dr("QPendienteRecibir") - dr("QNecesaria")
                dr("QKits") = 0
            End If
            res.Rows.Add(dr)
        Next
        res.AcceptChanges()
        Return res
    End Function

    Private Shared Function SumaPorArticulo(ByVal d As Dictionary(Of String, Double)) As Dictionary(Of String, Double)
        Dim res As New Dictionary(Of String, Double)
        For Each kv As KeyValuePair(Of String, Double) In d
            Dim art As String = kv.Key.Split(ChrW(1))(0)
            res(art) = Valor(res, art) + kv.Value
        Next
        Return res
    End Function

#End Region

End Class
