''' <summary>
''' The result of a winery cost calculation: the articles (Articulo, one row an article) and their wines
''' (ArticuloDesglose, one row a wine held in a deposit), with each wine's cost broken down by kind.
''' </summary>
<Serializable()> Public Class ArticuloVino
    Public Articulo As DataTable
    Public ArticuloDesglose As DataTable
    Public DesgloseMateriales As DataTable
    Public DesgloseMOD As DataTable
    Public DesgloseCentros As DataTable
    Public DesgloseVarios As DataTable
    Public DesgloseCompras As DataTable
    Public DesgloseElaboracion As DataTable
    Public DesgloseUva As DataTable
    Public DesgloseInicial As DataTable
    Public DesgloseEstancia As DataTable
End Class

''' <summary>
''' The winery's cost of its wines (005 BdgCICosteVino). A wine costs what the wines it was made from
''' cost in the share it took of each (tbBdgVinoEstructura), plus its own grape (the kilos of each intake put
''' into it, tbBdgEntradaDeposito, at the intake's CosteKgUva), materials (tbBdgVinoMaterial, quantity by
''' price), labour (tbBdgVinoMOD, time by rate) and centres (tbBdgVinoCentro charged to cost, time by rate)
''' dated within the calculation's dates (a material line naming its harvest is the harvest's processing
''' cost), plus its initial unit cost if it was given one (BdgVino.CrearCosteUnitarioInicial). Its unit cost is that cost over the quantity it was made of (the
''' wines that went into it, else its intakes' kilos, else what it holds now); an article's cost is that of
''' the wines it holds now. Each calculation is kept under the screen's key (IdSocket) for the breakdown
''' reads, and written to the cost history (tbBdgHistoricoCosteArticulo*) unless told not to.
''' </summary>
Public Class BdgCosteVino

    ''' <summary>The kinds of cost, the breakdown table of each and its history's concept.</summary>
    Public Shared ReadOnly Desgloses() As String = {"DesgloseUva", "DesgloseMateriales", "DesgloseMOD", "DesgloseCentros", "DesgloseVarios", "DesgloseCompras", "DesgloseElaboracion", "DesgloseInicial", "DesgloseEstancia"}
    Private Shared ReadOnly Conceptos() As String = {"UVA", "MAT", "MOD", "CEN", "VAR", "COM", "ELA", "INI", "EST"}
    Private Shared ReadOnly Historicos() As String = {"Uva", "Material", "MOD", "Centro", "Varios", "Compra", "Elaboracion", "Inicial", "Estancia"}

    Private Shared ReadOnly Calculos As New Dictionary(Of Integer, ArticuloVino)

    <Serializable()> Public Class StCalculoCosteBodegaFechas
        Public Filtro As Filter
        Public FechaDesdeImputaciones As Date
        Public FechaDesdeFabrica As Date
        Public FechaHasta As Date
        Public NoGuardarHco As Boolean
        Public IdSocket As Integer

        Public Sub New(ByVal Filtro As Filter, ByVal FechaDesdeImputaciones As Date, ByVal FechaDesdeFabrica As Date, ByVal FechaHasta As Date, ByVal NoGuardarHco As Boolean, ByVal IdSocket As Integer)
            Me.Filtro = Filtro
            Me.FechaDesdeImputaciones = FechaDesdeImputaciones
            Me.FechaDesdeFabrica = FechaDesdeFabrica
            Me.FechaHasta = FechaHasta
            Me.NoGuardarHco = NoGuardarHco
            Me.IdSocket = IdSocket
        End Sub
    End Class

    ''' <summary>The calculation and the full update's options (005 frmLimCalcCosteCompleto gives them as "True"/"False").</summary>
    <Serializable()> Public Class StCalculoCosteCompletoBodegaFechas
        Inherits StCalculoCosteBodegaFechas
        Public FechaDesdeCompleto As Date
        Public ActualizarTasaCosteCentros As Boolean
        Public ActualizarTasaCosteOperarios As Boolean
        Public ActualizarTasaCosteMateriales As Boolean
        Public ActualizarCosteEstanciaNave As Boolean
        Public SobreescribirCosteEstanciaNave As Boolean
        Public CalcularPrecioCoste As Boolean
        Public ActualizarPrecioCoste As Boolean
        Public ActualizarAlbaranesVenta As Boolean

        Public Sub New(ByVal st As StCalculoCosteBodegaFechas)
            MyBase.New(st.Filtro, st.FechaDesdeImputaciones, st.FechaDesdeFabrica, st.FechaHasta, st.NoGuardarHco, st.IdSocket)
        End Sub
    End Class

    <Serializable()> Public Class StCalculoCosteCompletoBodegaResultado
        Public AV As ArticuloVino
        Public log As DataActualizarCosteEstandarResult
    End Class

    <Serializable()> Public Class DataActualizarCosteEstandarList
        Public IDArticulos As List(Of String)
        Public FechaHasta As Date
        Public FechaDesdeFabrica As Date
        Public FechaDesdeImputaciones As Date
        Public IdSocket As Integer

        Public Sub New(ByVal IDArticulos As List(Of String), ByVal FechaHasta As Date, ByVal FechaDesdeFabrica As Date, ByVal FechaDesdeImputaciones As Date, ByVal IdSocket As Integer)
            Me.IDArticulos = IDArticulos
            Me.FechaHasta = FechaHasta
            Me.FechaDesdeFabrica = FechaDesdeFabrica
            Me.FechaDesdeImputaciones = FechaDesdeImputaciones
            Me.IdSocket = IdSocket
        End Sub
    End Class

    <Serializable()> Public Class DataActualizarCosteEstandarResult
        Public ArticulosActualizados As New List(Of String)
        Public Errores As New List(Of ClassErrors)
    End Class

#Region " Cálculo "

    ''' <summary>The wines held now by the filter's articles, costed at FechaHasta; kept under IdSocket and in the history unless NoGuardarHco.</summary>
    <Task()> Public Shared Function CalculoCosteBodegaFechas(ByVal data As StCalculoCosteBodegaFechas, ByVal services As ServiceProvider) As ArticuloVino
        Dim av As New ArticuloVino
        av.Articulo = New DataEngine().Filter("vBdgCICosteVino", data.Filtro)
        av.ArticuloDesglose = NuevaTablaVinos()
        For Each nombre As String In Desgloses
            CallByName(av, nombre, CallType.Let, NuevaTablaDesglose(nombre))
        Next

        For Each art As DataRow In av.Articulo.Rows
            Dim desde As Date = IIf(CBool(Nz(art("Fabrica"), False)), data.FechaDesdeFabrica, data.FechaDesdeImputaciones)
            Dim cantidadArt As Double = 0, costeArt As Double = 0
            Dim vinos As DataTable = New DataEngine().Filter("vBdgCosteVinoDeposito", New StringFilterItem("IDArticulo", art("IDArticulo")))
            For Each v As DataRow In vinos.Rows
                Dim IDVino As Guid = CType(v("IDVino"), Guid)
                Dim cantidad As Double = CDbl(Nz(v("Cantidad"), 0))
                Dim unit() As Double = CosteUnitarioVino(IDVino, desde, data.FechaHasta, New Dictionary(Of Guid, Double()), New List(Of Guid))
                Dim fila As DataRow = av.ArticuloDesglose.NewRow
                fila("IDArticulo") = art("IDArticulo") : fila("IDVino") = IDVino : fila("Lote") = v("Lote")
                fila("IDDeposito") = v("IDDeposito") : fila("TipoDeposito") = v("TipoDeposito") : fila("IDNave") = v("IDNave")
                fila("IDAlmacen") = v("IDAlmacen") : fila("CantidadActual") = cantidad
                Dim total As Double = 0
                For i As Integer = 0 To Desgloses.Length - 1
                    Dim coste As Double = unit(i) * cantidad
                    total += coste
                    fila("Coste" & Historicos(i)) = coste
                    If coste <> 0 Then
                        Dim dt As DataTable = CallByName(av, Desgloses(i), CallType.Get)
                        dt.Rows.Add(art("IDArticulo"), IDVino, v("Lote"), v("IDDeposito"), Conceptos(i), coste)
                    End If
                Next
                fila("CosteTotal") = total
                fila("CosteUnit") = IIf(cantidad = 0, 0, total / cantidad)
                av.ArticuloDesglose.Rows.Add(fila)
                cantidadArt += cantidad : costeArt += total
            Next
            art("CantidadActual") = cantidadArt
            art("CosteTotal") = costeArt
            art("CosteUnit") = IIf(cantidadArt = 0, 0, costeArt / cantidadArt)
            Dim estandar As Double = CDbl(Nz(art("PrecioEstandarA"), 0))
            art("PorcenDifPrecio") = IIf(estandar = 0, 0, (CDbl(art("CosteUnit")) - estandar) * 100 / estandar)
        Next

        SyncLock Calculos
            Calculos(data.IdSocket) = av
        End SyncLock
        If Not data.NoGuardarHco Then GuardarHistorico(av, data.FechaHasta)
        Return av
    End Function

    ''' <summary>
    ''' The cost of one unit of the wine by kind (the order of Desgloses): its components' unit costs by the
    ''' quantity of each that went in, plus its own costs, over the quantity it was made of.
    ''' </summary>
    Public Shared Function CosteUnitarioVino(ByVal IDVino As Guid, ByVal FechaDesde As Date, ByVal FechaHasta As Date, ByVal hechos As Dictionary(Of Guid, Double()), ByVal camino As List(Of Guid)) As Double()
        If hechos.ContainsKey(IDVino) Then Return hechos(IDVino)
        Dim total(Desgloses.Length - 1) As Double
        Dim base As Double = 0
        camino.Add(IDVino)
        For Each c As DataRow In AdminData.GetData("tbBdgVinoEstructura", New GuidFilterItem("IDVino", IDVino)).Rows
            Dim q As Double = CDbl(Nz(c("Cantidad"), 0))
            base += q
            Dim IDComp As Guid = CType(c("IDVinoComponente"), Guid)
            If camino.Contains(IDComp) Then Continue For
            Dim uc() As Double = CosteUnitarioVino(IDComp, FechaDesde, FechaHasta, hechos, camino)
            For i As Integer = 0 To total.Length - 1
                total(i) += uc(i) * q
            Next
        Next
        camino.Remove(IDVino)

        Dim kilos As Double = 0
        For Each e As DataRow In New DataEngine().Filter("vBdgCosteVinoUva", New GuidFilterItem("IDVino", IDVino)).Rows
            kilos += CDbl(Nz(e("Cantidad"), 0))
            total(0) += CDbl(Nz(e("Cantidad"), 0)) * CDbl(Nz(e("CosteKgUva"), 0))
        Next
        Dim f As Filter = FiltroFechas(IDVino, FechaDesde, FechaHasta)
        For Each m As DataRow In AdminData.GetData("tbBdgVinoMaterial", f).Rows
            ' A harvest's processing cost line (it names its harvest) is making, not material.
            total(IIf(Length(m("Vendimia")) > 0, 6, 1)) += CDbl(Nz(m("Cantidad"), 0)) * CDbl(Nz(m("Precio"), 0))
        Next
        For Each m As DataRow In AdminData.GetData("tbBdgVinoMOD", f).Rows
            total(2) += CDbl(Nz(m("Tiempo"), 0)) * CDbl(Nz(m("Tasa"), 0))
        Next
        For Each m As DataRow In AdminData.GetData("tbBdgVinoCentro", f).Rows
            If CBool(Nz(m("ImputarCoste"), True)) Then total(3) += CDbl(Nz(m("Tiempo"), 0)) * CDbl(Nz(m("Tasa"), 0))
        Next

        If base = 0 Then base = kilos
        If base = 0 Then
            For Each d As DataRow In AdminData.GetData("tbBdgDepositoVino", New GuidFilterItem("IDVino", IDVino)).Rows
                base += CDbl(Nz(d("Cantidad"), 0))
            Next
        End If
        For i As Integer = 0 To total.Length - 1
            total(i) = IIf(base = 0, 0, total(i) / base)
        Next
        ' Its initial unit cost (BdgVino.CrearCosteUnitarioInicial), the latest up to FechaHasta.
        Dim fi As New Filter
        fi.Add(New GuidFilterItem("IDVino", IDVino))
        fi.Add(New DateFilterItem("FechaCalculo", FilterOperator.LessThan, FechaHasta.Date.AddDays(1)))
        Dim ini As DataRow = New DataEngine().Filter("vBdgCosteVinoInicial", fi).AsEnumerable.OrderByDescending(Function(r) CDate(r("FechaCalculo"))).FirstOrDefault
        If ini IsNot Nothing Then total(7) += CDbl(Nz(ini("CosteUnitario"), 0))
        hechos(IDVino) = total
        Return total
    End Function

    Private Shared Function FiltroFechas(ByVal IDVino As Guid, ByVal FechaDesde As Date, ByVal FechaHasta As Date) As Filter
        Dim f As New Filter
        f.Add(New GuidFilterItem("IDVino", IDVino))
        If FechaDesde > Date.MinValue Then f.Add(New DateFilterItem("Fecha", FilterOperator.GreaterOrEqual, FechaDesde))
        f.Add(New DateFilterItem("Fecha", FilterOperator.LessThan, FechaHasta.Date.AddDays(1)))
        Return f
    End Function

    Private Shared Function NuevaTablaVinos() As DataTable
        Dim dt As New DataTable("ArticuloDesglose")
        dt.Columns.Add("IDArticulo", GetType(String))
        dt.Columns.Add("IDVino", GetType(Guid))
        dt.Columns.Add("Lote", GetType(String))
        dt.Columns.Add("IDDeposito", GetType(String))
        dt.Columns.Add("TipoDeposito", GetType(Integer))
        dt.Columns.Add("IDNave", GetType(String))
        dt.Columns.Add("IDAlmacen", GetType(String))
        dt.Columns.Add("CantidadActual", GetType(Double))
        dt.Columns.Add("CosteUnit", GetType(Double))
        dt.Columns.Add("CosteTotal", GetType(Double))
        For Each h As String In Historicos
            dt.Columns.Add("Coste" & h, GetType(Double))
        Next
        dt.Columns.Add("BotonDesglose", GetType(String))
        Return dt
    End Function

    Private Shared Function NuevaTablaDesglose(ByVal nombre As String) As DataTable
        Dim dt As New DataTable(nombre)
        dt.Columns.Add("IdArticuloVino", GetType(String))
        dt.Columns.Add("IDVino", GetType(Guid))
        dt.Columns.Add("Lote", GetType(String))
        dt.Columns.Add("IDDeposito", GetType(String))
        dt.Columns.Add("IDConceptoCoste", GetType(String))
        dt.Columns.Add("Coste", GetType(Double))
        Return dt
    End Function

    ''' <summary>The calculation written to the history at the moment it ran: each article's cost by concept, each wine's and its breakdown.</summary>
    Private Shared Sub GuardarHistorico(ByVal av As ArticuloVino, ByVal FechaHasta As Date)
        Dim fecha As DateTime = DateTime.Now
        Dim hArt As New BdgHistoricoCosteArticulo
        Dim dtArt As DataTable = hArt.AddNew
        For Each art As DataRow In av.Articulo.Rows
            Dim filas() As DataRow = av.ArticuloDesglose.Select(New StringFilterItem("IDArticulo", art("IDArticulo")).Compose(New AdoFilterComposer))
            For i As Integer = 0 To Desgloses.Length - 1
                Dim coste As Double = filas.Sum(Function(r) CDbl(r("Coste" & Historicos(i))))
                If coste = 0 Then Continue For
                Dim r2 As DataRow = dtArt.NewRow
                r2("IDCosteArticulo") = Guid.NewGuid : r2("IDArticulo") = art("IDArticulo") : r2("FechaCalculo") = fecha
                r2("IDConceptoCoste") = Conceptos(i) : r2("Cantidad") = art("CantidadActual") : r2("CosteTotal") = coste
                r2("CosteUnitario") = IIf(CDbl(art("CantidadActual")) = 0, 0, coste / CDbl(art("CantidadActual")))
                dtArt.Rows.Add(r2)
            Next
        Next
        hArt.Update(dtArt)

        Dim hVino As New BdgHistoricoCosteArticuloVino
        Dim dtVino As DataTable = hVino.AddNew
        Dim detalles(Desgloses.Length - 1) As DataTable
        Dim helpers(Desgloses.Length - 1) As BusinessHelper
        For i As Integer = 0 To Desgloses.Length - 1
            helpers(i) = Activator.CreateInstance(GetType(BdgCosteVino).Assembly.GetType(GetType(BdgCosteVino).Namespace & ".BdgHistoricoCosteArticuloVino" & Historicos(i)))
            detalles(i) = helpers(i).AddNew
        Next
        For Each v As DataRow In av.ArticuloDesglose.Rows
            Dim r As DataRow = dtVino.NewRow
            Dim id As Guid = Guid.NewGuid
            r("IDCosteArticuloVino") = id : r("FechaCalculo") = fecha : r("IDVino") = v("IDVino")
            r("IDArticulo") = v("IDArticulo") : r("Lote") = v("Lote") : r("IDDeposito") = v("IDDeposito")
            r("TipoDeposito") = v("TipoDeposito") : r("IDNave") = v("IDNave") : r("IDAlmacen") = v("IDAlmacen")
            r("Cantidad") = v("CantidadActual") : r("CosteUnitario") = v("CosteUnit") : r("CosteTotal") = v("CosteTotal")
            dtVino.Rows.Add(r)
            For i As Integer = 0 To Desgloses.Length - 1
                If CDbl(v("Coste" & Historicos(i))) = 0 Then Continue For
                Dim d As DataRow = detalles(i).NewRow
                d("IDCosteArticuloVino" & Historicos(i)) = Guid.NewGuid : d("IDCosteArticuloVino") = id
                d("IDConceptoCoste") = Conceptos(i) : d("Coste") = v("Coste" & Historicos(i))
                detalles(i).Rows.Add(d)
            Next
        Next
        hVino.Update(dtVino)
        For i As Integer = 0 To Desgloses.Length - 1
            If detalles(i).Rows.Count > 0 Then helpers(i).Update(detalles(i))
        Next
    End Sub

    ''' <summary>One breakdown of the calculation kept under IdSocket, of one article's wines when IDArticulo is given.</summary>
    Public Function GetDatos(ByVal Desglose As String, ByVal IdSocket As Integer, ByVal IDArticulo As String) As DataTable
        Dim av As ArticuloVino = Nothing
        SyncLock Calculos
            If Not Calculos.TryGetValue(IdSocket, av) Then Return Nothing
        End SyncLock
        Dim dt As DataTable = CallByName(av, Desglose, CallType.Get)
        If dt Is Nothing OrElse Length(IDArticulo) = 0 Then Return dt
        Dim copia As DataTable = dt.Clone
        For Each r As DataRow In dt.Select(New StringFilterItem("IdArticuloVino", IDArticulo).Compose(New AdoFilterComposer))
            copia.ImportRow(r)
        Next
        Return copia
    End Function

    ''' <summary>Frees the calculation kept under the screen's key.</summary>
    <Task()> Public Shared Sub FreeVOArticuloSocket(ByVal IdSocket As Integer, ByVal services As ServiceProvider)
        SyncLock Calculos
            Calculos.Remove(IdSocket)
        End SyncLock
    End Sub

#End Region

#Region " Coste estándar "

    ''' <summary>
    ''' The articles' standard price (PrecioEstandarA, dated FechaHasta) set to their unit cost: the one of
    ''' the calculation kept under IdSocket, else a calculation made now with the dates given.
    ''' </summary>
    <Task()> Public Shared Function ActualizacionCosteEstandarList(ByVal data As DataActualizarCosteEstandarList, ByVal services As ServiceProvider) As DataActualizarCosteEstandarResult
        Dim result As New DataActualizarCosteEstandarResult
        Dim av As ArticuloVino = Nothing
        SyncLock Calculos
            Calculos.TryGetValue(data.IdSocket, av)
        End SyncLock
        If av Is Nothing OrElse av.Articulo Is Nothing Then
            Dim f As New Filter
            f.Add(New InListFilterItem("IDArticulo", data.IDArticulos.ToArray, FilterType.String))
            Dim desdeImp As Date = IIf(data.FechaDesdeImputaciones = Date.MinValue, New Date(1900, 1, 1), data.FechaDesdeImputaciones)
            Dim desdeFab As Date = IIf(data.FechaDesdeFabrica = Date.MinValue, New Date(1900, 1, 1), data.FechaDesdeFabrica)
            av = CalculoCosteBodegaFechas(New StCalculoCosteBodegaFechas(f, desdeImp, desdeFab, data.FechaHasta, True, data.IdSocket), services)
        End If
        Dim art As New Articulo
        For Each IDArticulo As String In data.IDArticulos
            Try
                Dim filas() As DataRow = av.Articulo.Select(New StringFilterItem("IDArticulo", IDArticulo).Compose(New AdoFilterComposer))
                If filas.Length = 0 Then
                    result.Errores.Add(New ClassErrors(IDArticulo, "El artículo no tiene coste calculado."))
                    Continue For
                End If
                Dim dt As DataTable = art.SelOnPrimaryKey(IDArticulo)
                dt.Rows(0)("PrecioEstandarA") = Nz(filas(0)("CosteUnit"), 0)
                dt.Rows(0)("FechaPrecioEstandar") = data.FechaHasta
                art.Update(dt)
                result.ArticulosActualizados.Add(IDArticulo)
            Catch ex As Exception
                result.Errores.Add(New ClassErrors(IDArticulo, ex.Message))
            End Try
        Next
        Return result
    End Function

#End Region

#Region " Actualización completa "

    ''' <summary>
    ''' The full update from FechaDesdeCompleto to FechaHasta, each step as chosen: the prices of the wines'
    ''' materials (the material's standard price), the cost calculation, the articles' standard price and the
    ''' cost price of the sales notes' lines of those articles. The steps with nothing here to take their rate
    ''' from or to write it to (the workers' rates, the centres' rates, the buildings' stay cost) are reported
    ''' in the log.
    ''' </summary>
    <Task()> Public Shared Function CalculoCompletoCostesTasas(ByVal data As StCalculoCosteCompletoBodegaFechas, ByVal services As ServiceProvider) As StCalculoCosteCompletoBodegaResultado
        Dim res As New StCalculoCosteCompletoBodegaResultado
        res.log = New DataActualizarCosteEstandarResult
        Dim desde As Date = data.FechaDesdeCompleto
        Dim vinos As New Filter
        vinos.Add(New DateFilterItem("Fecha", FilterOperator.GreaterOrEqual, desde))
        vinos.Add(New DateFilterItem("Fecha", FilterOperator.LessThan, data.FechaHasta.Date.AddDays(1)))

        If data.ActualizarTasaCosteMateriales Then
            ActualizarTasas(New BdgVinoMaterial, "IDArticulo", "tbMaestroArticulo", "PrecioEstandarA", "Precio", vinos)
        End If
        If data.ActualizarTasaCosteCentros Then
            ' The operations' centre lines; a building's stay lines (no operation) keep their share of its cost.
            Dim fCentros As New Filter
            fCentros.Add(vinos)
            fCentros.Add(New IsNullFilterItem("NOperacion", False))
            ActualizarTasas(New BdgVinoCentro, "IDCentro", "tbMaestroCentro", "TasaEjecucionA", "Tasa", fCentros)
        End If
        If data.ActualizarTasaCosteOperarios Then
            ' Each labour line takes its category's rate for its hour kind in force on its date (tbHoraCategoria).
            Dim bm As New BdgVinoMOD
            Dim dtMOD As DataTable = bm.Filter(vinos)
            For Each r As DataRow In dtMOD.Rows
                If Length(r("IDCategoria")) = 0 OrElse Length(r("IDHora")) = 0 Then Continue For
                Dim f As New Filter
                f.Add(New StringFilterItem("IDCategoria", r("IDCategoria")))
                f.Add(New StringFilterItem("IDHora", r("IDHora")))
                f.Add(New DateFilterItem("FechaDesde", FilterOperator.LessThanOrEqual, r("Fecha")))
                Dim t As DataTable = AdminData.GetData("tbHoraCategoria", f, "PrecioHoraA", "FechaDesde DESC")
                If t.Rows.Count > 0 Then r("Tasa") = Nz(t.Rows(0)("PrecioHoraA"), 0)
            Next
            If dtMOD.Rows.Count > 0 Then bm.Update(dtMOD)
        End If
        If data.ActualizarCosteEstanciaNave Then
            ' Each building with a centre spreads its cost from the day after its last run (none: the start) to the end.
            For Each n As DataRow In AdminData.GetData("tbBdgNave", New IsNullFilterItem("IDCentro", False), "IDNave").Rows
                Dim dtHist As DataTable = AdminData.GetData("tbBdgNaveHist", New StringFilterItem("IDNave", n("IDNave")), "MAX(FechaHasta) AS FechaHasta")
                Dim inicio As Date = desde.Date
                If dtHist.Rows.Count > 0 AndAlso Not IsDBNull(dtHist.Rows(0)("FechaHasta")) Then inicio = CDate(dtHist.Rows(0)("FechaHasta")).Date.AddDays(1)
                If inicio <= data.FechaHasta.Date Then BdgNave.CrearVinosCentro(New BdgNave.StCrearVinosCentro(CStr(n("IDNave")), inicio, data.FechaHasta.Date), services)
            Next
        End If

        If data.CalcularPrecioCoste OrElse data.ActualizarPrecioCoste OrElse data.ActualizarAlbaranesVenta Then
            res.AV = CalculoCosteBodegaFechas(data, services)
        Else
            res.AV = New ArticuloVino
        End If
        If data.ActualizarPrecioCoste Then
            Dim ids As List(Of String) = (From r As DataRow In res.AV.Articulo.Rows Select CStr(r("IDArticulo"))).ToList
            Dim st As DataActualizarCosteEstandarResult = ActualizacionCosteEstandarList(New DataActualizarCosteEstandarList(ids, data.FechaHasta, data.FechaDesdeFabrica, data.FechaDesdeImputaciones, data.IdSocket), services)
            res.log.ArticulosActualizados.AddRange(st.ArticulosActualizados)
            res.log.Errores.AddRange(st.Errores)
        End If
        If data.ActualizarAlbaranesVenta Then
            Dim lineas As New AlbaranVentaLinea
            For Each art As DataRow In res.AV.Articulo.Rows
                Dim f As New Filter
                f.Add(New StringFilterItem("IDArticulo", art("IDArticulo")))
                f.Add(New DateFilterItem("FechaAlbaran", FilterOperator.GreaterOrEqual, desde))
                f.Add(New DateFilterItem("FechaAlbaran", FilterOperator.LessThan, data.FechaHasta.Date.AddDays(1)))
                Dim ids() As Object = New DataEngine().Filter("vBdgCosteVinoAlbaranVenta", f).AsEnumerable.Select(Function(r) r("IDLineaAlbaran")).ToArray
                If ids.Length = 0 Then Continue For
                Dim dt As DataTable = lineas.Filter(New InListFilterItem("IDLineaAlbaran", ids, FilterType.Numeric))
                For Each l As DataRow In dt.Rows
                    l("PrecioCosteA") = art("CosteUnit")
                Next
                lineas.Update(dt)
            Next
        End If
        Return res
    End Function

    ''' <summary>Each line of the wines dated within the filter takes the rate of its code's master row.</summary>
    Private Shared Sub ActualizarTasas(ByVal bh As BusinessHelper, ByVal campoCodigo As String, ByVal maestro As String, ByVal campoMaestro As String, ByVal campoTasa As String, ByVal f As Filter)
        Dim dt As DataTable = bh.Filter(f)
        If dt.Rows.Count = 0 Then Return
        Dim codigos() As Object = dt.AsEnumerable.Select(Function(r) r(campoCodigo)).Where(Function(c) Length(c) > 0).Distinct.ToArray
        If codigos.Length = 0 Then Return
        Dim tasas As New Dictionary(Of String, Object)
        For Each m As DataRow In AdminData.GetData(maestro, New InListFilterItem(campoCodigo, codigos, FilterType.String)).Rows
            tasas(CStr(m(campoCodigo))) = Nz(m(campoMaestro), 0)
        Next
        For Each r As DataRow In dt.Rows
            If Length(r(campoCodigo)) > 0 AndAlso tasas.ContainsKey(CStr(r(campoCodigo))) Then r(campoTasa) = tasas(CStr(r(campoCodigo)))
        Next
        bh.Update(dt)
    End Sub

#End Region

End Class
