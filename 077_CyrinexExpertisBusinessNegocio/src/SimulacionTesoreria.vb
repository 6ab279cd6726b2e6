Option Compare Text

''' <summary>
''' The treasury simulation (056 CISimulacionTesoreria): what will come in and go out of the company
''' between two dates, item by item, from the own banks' balances, the pending collections and
''' payments, the invoices not yet posted, the delivery notes not yet invoiced, the orders not yet
''' served (vNegSimulacionTesoreria) and the periodic collections and payments
''' (tbCobroPeriodico, tbPagoPeriodico); and the ageing of those amounts for its reports.
''' </summary>
Public Class SimulacionTesoreria

    <Serializable()> _
    Public Class DataSimulTes
        Public FechaDesde As Date
        Public FechaHasta As Date
        Public FechaValidez As Date
        Public BancosPropios As Boolean
        Public Facturas As Boolean
        Public Albaranes As Boolean
        Public Pedidos As Boolean
        Public Constructoras As Boolean
        Public Promotoras As Boolean

        ''' <summary>
        ''' The period simulated, the date from which older pending items still count (they are
        ''' expected at the start), and what enters besides the pending collections and payments.
        ''' </summary>
        Public Sub New(ByVal FechaDesde As Date, ByVal FechaHasta As Date, ByVal FechaValidez As Date, _
                       ByVal BancosPropios As Boolean, ByVal Facturas As Boolean, ByVal Albaranes As Boolean, _
                       ByVal Pedidos As Boolean, ByVal Constructoras As Boolean, ByVal Promotoras As Boolean)
            Me.FechaDesde = FechaDesde
            Me.FechaHasta = FechaHasta
            Me.FechaValidez = FechaValidez
            Me.BancosPropios = BancosPropios
            Me.Facturas = Facturas
            Me.Albaranes = Albaranes
            Me.Pedidos = Pedidos
            Me.Constructoras = Constructoras
            Me.Promotoras = Promotoras
        End Sub
    End Class

    <Serializable()> _
    Public Class DatosInformeTes
        Inherits DataSimulTes
        Public Filtro As Filter
        Public Periodo1 As Long
        Public Periodo2 As Long
        Public Periodo3 As Long
        Public Periodo4 As Long
        ''' <summary>1: the collections (amounts coming in); -1: the payments (amounts going out).</summary>
        Public Tipo As Integer

        Public Sub New(ByVal FechaDesde As Date, ByVal FechaHasta As Date, ByVal FechaValidez As Date, _
                       ByVal BancosPropios As Boolean, ByVal Facturas As Boolean, ByVal Albaranes As Boolean, _
                       ByVal Pedidos As Boolean, ByVal Constructoras As Boolean, ByVal Promotoras As Boolean, _
                       ByVal Filtro As Filter, ByVal Periodo1 As Long, ByVal Periodo2 As Long, ByVal Periodo3 As Long, _
                       ByVal Periodo4 As Long, ByVal Tipo As Integer)
            MyBase.New(FechaDesde, FechaHasta, FechaValidez, BancosPropios, Facturas, Albaranes, Pedidos, Constructoras, Promotoras)
            Me.Filtro = Filtro
            Me.Periodo1 = Periodo1
            Me.Periodo2 = Periodo2
            Me.Periodo3 = Periodo3
            Me.Periodo4 = Periodo4
            Me.Tipo = Tipo
        End Sub
    End Class

    ''' <summary>
    ''' The simulation's items in date order: EnumTipoDocumento (enumSimulacionTesoreria), IDOrigen
    ''' and NDocumento of the document, the third party, Fecha, Importe (signed: in positive, out
    ''' negative), Acumulado (the running balance), the bank, payment method, kind and situation of
    ''' the collection or payment, Modificado (changed by the user) and, on every row, the
    ''' parameters it was made with (ParametrosSimulacion). Items due before FechaDesde (from
    ''' FechaValidez on) are dated FechaDesde; the own banks' balances, at FechaDesde, come first.
    ''' </summary>
    <Task()> Public Shared Function SimulacionTesoreria(ByVal data As DataSimulTes, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = NuevaTabla()
        Dim strParametros As String = String.Format("FechaDesde={0};FechaHasta={1};FechaValidez={2};BancosPropios={3};Facturas={4};Albaranes={5};Pedidos={6}", _
                                                    data.FechaDesde.ToShortDateString, data.FechaHasta.ToShortDateString, data.FechaValidez.ToShortDateString, _
                                                    data.BancosPropios, data.Facturas, data.Albaranes, data.Pedidos)

        If data.BancosPropios Then
            For Each dr As DataRow In BancoPropio.SaldosBancosPropiosAFecha(data.FechaDesde, services).Rows
                Dim nr As DataRow = dt.NewRow()
                nr("EnumTipoDocumento") = CInt(enumSimulacionTesoreria.BancoPropio)
                nr("NDocumento") = dr("IDBancoPropio")
                nr("DescClienteProveedor") = dr("DescBancoPropio")
                nr("IDBancoPropio") = dr("IDBancoPropio")
                nr("Fecha") = data.FechaDesde.Date
                nr("Importe") = dr("Saldo")
                dt.Rows.Add(nr)
            Next
        End If

        Dim tipos As New List(Of Integer)
        tipos.Add(enumSimulacionTesoreria.Cobro) : tipos.Add(enumSimulacionTesoreria.Pago)
        If data.Facturas Then tipos.Add(enumSimulacionTesoreria.FVNoContabilizada) : tipos.Add(enumSimulacionTesoreria.FCNoContabilizada)
        If data.Albaranes Then tipos.Add(enumSimulacionTesoreria.AVNoFacturado) : tipos.Add(enumSimulacionTesoreria.ACNoFacturado)
        If data.Pedidos Then tipos.Add(enumSimulacionTesoreria.PVPendiente) : tipos.Add(enumSimulacionTesoreria.PCPendiente)
        Dim f As New Filter
        f.Add(New InListFilterItem("EnumTipoDocumento", tipos.Select(Function(t) CObj(t)).ToArray(), FilterType.Numeric))
        If data.FechaValidez <> Date.MinValue Then f.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, data.FechaValidez.Date))
        f.Add(New DateFilterItem("Fecha", FilterOperator.LessThanOrEqual, data.FechaHasta.Date))
        For Each dr As DataRow In New DataEngine().Filter("vNegSimulacionTesoreria", f, Nothing, "Fecha").Rows
            Dim nr As DataRow = dt.NewRow()
            For Each c As String In New String() {"EnumTipoDocumento", "IDOrigen", "NDocumento", "IDClienteProveedor", "DescClienteProveedor", "Importe", "IDBancoPropio", "FormaPago", "IDTipoCobroPago", "Situacion"}
                nr(c) = dr(c)
            Next
            nr("Fecha") = If(CDate(dr("Fecha")) < data.FechaDesde.Date, data.FechaDesde.Date, CDate(dr("Fecha")).Date)
            dt.Rows.Add(nr)
        Next

        AñadirPeriodicos(dt, "tbCobroPeriodico", "IDCobroPeriodico", "IDCliente", "DescCobroPeriodico", enumSimulacionTesoreria.CobroPeriodico, 1, data)
        AñadirPeriodicos(dt, "tbPagoPeriodico", "IDPagoPeriodico", "IDProveedor", "DescPagoPeriodico", enumSimulacionTesoreria.PagoPeriodico, -1, data)

        ' The running balance in date order (the own banks' balances first on their day).
        Dim dblSaldo As Double = 0
        For Each dr As DataRow In dt.Select(Nothing, "Fecha, EnumTipoDocumento DESC")
            dblSaldo += CDbl(Nz(dr("Importe"), 0))
            dr("Acumulado") = dblSaldo
            dr("Modificado") = False
            dr("ParametrosSimulacion") = strParametros
        Next
        dt.AcceptChanges()
        Return dt
    End Function

    ''' <summary>
    ''' The ageing of the simulation's collections (Tipo 1) or payments (Tipo -1) that pass the
    ''' screen's filter, by third party: the amounts due up to Periodo1 days after FechaDesde
    ''' (Periodo1), up to Periodo2 (Periodo2), up to Periodo3 (Periodo3), up to Periodo4 (Periodo4)
    ''' and later (Periodo5), their Total; amounts as positive figures. The own banks' balances are
    ''' not part of it.
    ''' </summary>
    <Task()> Public Shared Function DatosInforme(ByVal data As DatosInformeTes, ByVal services As ServiceProvider) As DataTable
        Dim dtSimulacion As DataTable = SimulacionTesoreria(data, services)
        Dim dt As New DataTable("InformeTesoreria")
        dt.Columns.Add("IDClienteProveedor", GetType(String))
        dt.Columns.Add("DescClienteProveedor", GetType(String))
        For i As Integer = 1 To 5
            dt.Columns.Add("Periodo" & i, GetType(Double))
        Next
        dt.Columns.Add("Total", GetType(Double))

        Dim strFiltro As String = Nothing
        If Not data.Filtro Is Nothing AndAlso data.Filtro.Count > 0 Then strFiltro = data.Filtro.Compose(New AdoFilterComposer)
        Dim limites() As Long = {data.Periodo1, data.Periodo2, data.Periodo3, data.Periodo4}
        Dim filas As New Dictionary(Of String, DataRow)
        For Each dr As DataRow In dtSimulacion.Select(strFiltro, "Fecha")
            If CInt(dr("EnumTipoDocumento")) = enumSimulacionTesoreria.BancoPropio Then Continue For
            Dim dblImporte As Double = CDbl(Nz(dr("Importe"), 0)) * data.Tipo
            If dblImporte <= 0 Then Continue For
            Dim strTercero As String = dr("IDClienteProveedor") & String.Empty
            Dim fila As DataRow = Nothing
            If Not filas.TryGetValue(strTercero, fila) Then
                fila = dt.NewRow()
                fila("IDClienteProveedor") = strTercero
                fila("DescClienteProveedor") = dr("DescClienteProveedor")
                For i As Integer = 1 To 5
                    fila("Periodo" & i) = 0
                Next
                fila("Total") = 0
                dt.Rows.Add(fila)
                filas.Add(strTercero, fila)
            End If
            Dim dias As Long = CLng((CDate(dr("Fecha")).Date - data.FechaDesde.Date).TotalDays)
            Dim periodo As Integer = 5
            For i As Integer = 0 To 3
                If dias <= limites(i) Then periodo = i + 1 : Exit For
            Next
            fila("Periodo" & periodo) = CDbl(fila("Periodo" & periodo)) + dblImporte
            fila("Total") = CDbl(fila("Total")) + dblImporte
        Next
        Return dt
    End Function

#Region " Auxiliares "

    Private Shared Function NuevaTabla() As DataTable
        Dim dt As New DataTable("Simulacion")
        dt.Columns.Add("EnumTipoDocumento", GetType(Integer))
        dt.Columns.Add("IDOrigen", GetType(Integer))
        dt.Columns.Add("NDocumento", GetType(String))
        dt.Columns.Add("IDClienteProveedor", GetType(String))
        dt.Columns.Add("DescClienteProveedor", GetType(String))
        dt.Columns.Add("Fecha", GetType(Date))
        dt.Columns.Add("Importe", GetType(Double))
        dt.Columns.Add("Acumulado", GetType(Double))
        dt.Columns.Add("IDBancoPropio", GetType(String))
        dt.Columns.Add("FormaPago", GetType(String))
        dt.Columns.Add("IDTipoCobroPago", GetType(Integer))
        dt.Columns.Add("Situacion", GetType(Integer))
        dt.Columns.Add("DescSituacion", GetType(String))
        dt.Columns.Add("Modificado", GetType(Boolean))
        dt.Columns.Add("ParametrosSimulacion", GetType(String))
        Return dt
    End Function

    ''' <summary>
    ''' The occurrences in the period of the periodic collections or payments: every Periodicidad
    ''' months from FechaInicio until FechaFin (none: no end), signed by the direction given.
    ''' </summary>
    Private Shared Sub AñadirPeriodicos(ByVal dt As DataTable, ByVal tabla As String, ByVal clave As String, ByVal tercero As String, ByVal descripcion As String, _
                                        ByVal tipo As enumSimulacionTesoreria, ByVal signo As Integer, ByVal data As DataSimulTes)
        Dim f As New Filter
        f.Add(New DateFilterItem("FechaInicio", FilterOperator.LessThanOrEqual, data.FechaHasta.Date))
        For Each dr As DataRow In New DataEngine().Filter(tabla, f).Rows
            Dim meses As Integer = Math.Max(1, CInt(Nz(dr("Periodicidad"), 1)))
            Dim fin As Date = If(IsDBNull(dr("FechaFin")), data.FechaHasta.Date, CDate(dr("FechaFin")).Date)
            If fin > data.FechaHasta.Date Then fin = data.FechaHasta.Date
            Dim inicio As Date = CDate(dr("FechaInicio")).Date
            Dim n As Integer = 0
            Dim fecha As Date = inicio
            Do While fecha <= fin
                If fecha >= data.FechaDesde.Date Then
                    Dim nr As DataRow = dt.NewRow()
                    nr("EnumTipoDocumento") = CInt(tipo)
                    nr("IDOrigen") = dr(clave)
                    nr("NDocumento") = dr(descripcion)
                    nr("IDClienteProveedor") = dr(tercero)
                    nr("DescClienteProveedor") = dr(descripcion)
                    nr("Fecha") = fecha
                    nr("Importe") = signo * CDbl(Nz(dr("ImpVencimiento"), 0))
                    nr("IDBancoPropio") = dr("IDBancoPropio")
                    nr("FormaPago") = dr("IDFormaPago")
                    dt.Rows.Add(nr)
                End If
                n += 1
                fecha = inicio.AddMonths(n * meses)
            Loop
        Next
    End Sub

#End Region

End Class
