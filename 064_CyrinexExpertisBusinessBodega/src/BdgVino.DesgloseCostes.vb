''' <summary>
''' A wine's cost broken down line by line (005 frmDesgloseCostes, BDGCOSTE): the rules of 064 BdgCosteVino
''' followed through the wine's origin tree. The wine's quantity (what its deposits hold now) takes from each
''' wine of its tree the share that reached it: a wine's own lines (grapes, undated as BdgCosteVino takes them;
''' materials, processing, labour and centres within the dates) count by that quantity over the quantity it was
''' made of, its initial unit cost by that quantity, and each wine it was made from gets the quantity that went
''' in by the same share. The wine bought into it (its wine entries' lines at the entry's price) and its other
''' costs count the same way.
''' </summary>
Partial Public Class BdgVino

    <Serializable()> Public Class StCoste
        Public IDVino As Guid
        Public FDesde As Date
        Public FHasta As Date

        Public Sub New(ByVal IDVino As Guid, ByVal FDesde As Date, ByVal FHasta As Date)
            Me.IDVino = IDVino
            Me.FDesde = FDesde
            Me.FHasta = FHasta
        End Sub
    End Class

    ''' <summary>
    ''' The wine's cost up to FHasta (none given: today, written back to data) from FDesde (none: from the
    ''' start). Its unit cost is BdgCosteVino.CosteUnitarioVino's with the bought wine and other costs, which that
    ''' one leaves out; the lists hold the lines it is made of.
    ''' </summary>
    <Task()> Public Shared Function Coste(ByVal data As StCoste, ByVal services As ServiceProvider) As CosteVino
        If data.FHasta = Date.MinValue Then data.FHasta = Date.Today
        Dim cv As New CosteVino
        Dim dtVino As DataTable = AdminData.GetData("tbBdgVino", New GuidFilterItem("IDVino", data.IDVino))
        cv.Cantidad = CantidadEnDepositos(data.IDVino)
        If dtVino.Rows.Count > 0 AndAlso Not IsDBNull(dtVino.Rows(0)("Fecha")) AndAlso CDate(dtVino.Rows(0)("Fecha")).Date > data.FHasta.Date Then
            cv.QFechaCalculo = 0
        Else
            cv.QFechaCalculo = cv.Cantidad
        End If
        DesglosarVino(cv, data.IDVino, cv.Cantidad, data.FDesde, data.FHasta, New List(Of Guid))

        cv.CosteUvas = cv.Uvas.Sum(Function(l) l.Importe)
        cv.CosteMateriales = cv.Materiales.Sum(Function(l) l.Importe)
        cv.CosteElaboracion = cv.Elaboracion.Sum(Function(l) l.Importe)
        cv.CosteMod = cv.ManoDeObra.Sum(Function(l) l.Importe)
        cv.CosteCentros = cv.Centros.Sum(Function(l) l.Importe)
        cv.CosteEstanciaNave = cv.EstanciaNave.Sum(Function(l) l.Importe)
        cv.CosteInicial = cv.CostesIniciales.Sum(Function(l) l.Importe)
        cv.CosteCompraVino = cv.ComprasDeVino.Sum(Function(l) l.Importe)
        cv.CosteVarios = cv.Varios.Sum(Function(l) l.Importe)
        ' Goods (grapes, bought wine, materials, processing, initial cost) are direct and fixed; time (labour,
        ' centres, stays) indirect and variable; the other costs by their kind (TipoCosteFV 0: direct and fixed).
        Dim bienes As Double = cv.CosteUvas + cv.CosteCompraVino + cv.CosteMateriales + cv.CosteElaboracion + cv.CosteInicial
        Dim tiempos As Double = cv.CosteMod + cv.CosteCentros + cv.CosteEstanciaNave
        Dim variosFijos As Double = cv.Varios.Where(Function(l) l.TipoCosteFV = 0).Sum(Function(l) l.Importe)
        cv.CosteDirecto = bienes + variosFijos
        cv.CosteFijo = cv.CosteDirecto
        cv.CosteIndirecto = tiempos + cv.CosteVarios - variosFijos
        cv.CosteVariable = cv.CosteIndirecto
        cv.CosteFiscal = bienes + tiempos + cv.Varios.Where(Function(l) l.Fiscal).Sum(Function(l) l.Importe)
        ' BdgCosteVino's unit cost, plus the bought wine and other costs, which it does not take.
        cv.CosteUnitario = BdgCosteVino.CosteUnitarioVino(data.IDVino, data.FDesde, data.FHasta, New Dictionary(Of Guid, Double()), New List(Of Guid)).Sum
        If cv.Cantidad <> 0 Then cv.CosteUnitario += (cv.CosteCompraVino + cv.CosteVarios) / cv.Cantidad
        Return cv
    End Function

    Private Shared Function CantidadEnDepositos(ByVal IDVino As Guid) As Double
        Return AdminData.GetData("tbBdgDepositoVino", New GuidFilterItem("IDVino", IDVino)).AsEnumerable.Sum(Function(r) CDbl(Nz(r("Cantidad"), 0)))
    End Function

    ''' <summary>The lines of the wine, counted for the quantity Q of it, and those of the wines it was made from.</summary>
    Private Shared Sub DesglosarVino(ByVal cv As CosteVino, ByVal IDVino As Guid, ByVal Q As Double, ByVal FechaDesde As Date, ByVal FechaHasta As Date, ByVal camino As List(Of Guid))
        camino.Add(IDVino)
        ' Its total with its origins' (the wine itself first, then each it was made from).
        Dim tot As New CosteVinoTotal With {.IDVino = IDVino, .Cantidad = Q}
        cv.Totales.Add(tot)
        Dim antes As Double = cv.Total
        Dim componentes As DataTable = AdminData.GetData("tbBdgVinoEstructura", New GuidFilterItem("IDVino", IDVino))
        Dim uvas As DataTable = New DataEngine().Filter("frmBdgOperacionUva", New GuidFilterItem("IDVino", IDVino))
        ' The quantity it was made of, as BdgCosteVino takes it: the wines that went in, else its kilos, else what it holds.
        Dim base As Double = componentes.AsEnumerable.Sum(Function(r) CDbl(Nz(r("Cantidad"), 0)))
        If base = 0 Then base = uvas.AsEnumerable.Sum(Function(r) CDbl(Nz(r("Cantidad"), 0)))
        If base = 0 Then base = CantidadEnDepositos(IDVino)
        Dim f As Double = IIf(base = 0, 0, Q / base)

        Dim filtro As New Filter
        filtro.Add(New GuidFilterItem("IDVino", IDVino))
        If FechaDesde > Date.MinValue Then filtro.Add(New DateFilterItem("Fecha", FilterOperator.GreaterOrEqual, FechaDesde))
        filtro.Add(New DateFilterItem("Fecha", FilterOperator.LessThan, FechaHasta.Date.AddDays(1)))

        For Each r As DataRow In uvas.Rows
            cv.Uvas.Add(New CosteVinoUva With {.IDVino = IDVino, .NEntrada = r("NEntrada") & String.Empty, .Fecha = Nz(r("Fecha"), Nothing), _
                .Cantidad = CDbl(Nz(r("Cantidad"), 0)), .CosteKgUva = CDbl(Nz(r("CosteKgUva"), 0)), .Importe = CDbl(Nz(r("Cantidad"), 0)) * CDbl(Nz(r("CosteKgUva"), 0)) * f})
        Next
        For Each r As DataRow In New DataEngine().Filter("frmBdgOperacionMaterial", filtro).Rows
            Dim importe As Double = CDbl(Nz(r("Cantidad"), 0)) * CDbl(Nz(r("Precio"), 0)) * f
            If Length(r("Vendimia")) > 0 Then
                ' A harvest's processing cost line: DifQElab, the litres the wine holds now that it was not charged for.
                cv.Elaboracion.Add(New CosteVinoElaboracion With {.IDVino = IDVino, .Vendimia = r("Vendimia") & String.Empty, .Fecha = Nz(r("Fecha"), Nothing), _
                    .IDArticulo = r("IDArticulo") & String.Empty, .Cantidad = CDbl(Nz(r("Cantidad"), 0)), .Precio = CDbl(Nz(r("Precio"), 0)), .Importe = importe, _
                    .DifQElab = CantidadEnDepositos(IDVino) - CDbl(Nz(r("Cantidad"), 0))})
            Else
                cv.Materiales.Add(New CosteVinoMaterial With {.IDVino = IDVino, .NOperacion = r("NOperacion") & String.Empty, .Fecha = Nz(r("Fecha"), Nothing), _
                    .IDArticulo = r("IDArticulo") & String.Empty, .DescArticulo = r("DescArticulo") & String.Empty, .Cantidad = CDbl(Nz(r("Cantidad"), 0)), _
                    .Precio = CDbl(Nz(r("Precio"), 0)), .Importe = importe})
            End If
        Next
        For Each r As DataRow In New DataEngine().Filter("frmBdgOperacionMOD", filtro).Rows
            cv.ManoDeObra.Add(New CosteVinoMOD With {.IDVino = IDVino, .NOperacion = r("NOperacion") & String.Empty, .Fecha = Nz(r("Fecha"), Nothing), _
                .IDOperario = r("IDOperario") & String.Empty, .IDCategoria = r("IDCategoria") & String.Empty, .Tiempo = CDbl(Nz(r("Tiempo"), 0)), _
                .Tasa = CDbl(Nz(r("Tasa"), 0)), .Importe = CDbl(Nz(r("Tiempo"), 0)) * CDbl(Nz(r("Tasa"), 0)) * f})
        Next
        For Each r As DataRow In New DataEngine().Filter("frmBdgOperacionCentro", filtro).Rows
            If Not CBool(Nz(r("ImputarCoste"), True)) Then Continue For
            Dim l As New CosteVinoCentro With {.IDVino = IDVino, .NOperacion = r("NOperacion") & String.Empty, .Fecha = Nz(r("Fecha"), Nothing), _
                .IDCentro = r("IDCentro") & String.Empty, .DescCentro = r("DescCentro") & String.Empty, .Tiempo = CDbl(Nz(r("Tiempo"), 0)), _
                .Tasa = CDbl(Nz(r("Tasa"), 0)), .Importe = CDbl(Nz(r("Tiempo"), 0)) * CDbl(Nz(r("Tasa"), 0)) * f}
            cv.Tasas.Add(l)
            If Length(r("NOperacion")) > 0 Then
                cv.Centros.Add(l)
            Else
                ' A line of no operation is a building's stay (BdgNave.CrearVinosCentro), from its run's first day.
                cv.EstanciaNave.Add(New CosteVinoEstancia With {.IDVino = IDVino, .IDNave = r("IDNave") & String.Empty, .IDCentro = l.IDCentro, _
                    .FechaInicioCosteNave = Nz(r("FechaInicioCosteNave"), Nothing), .Fecha = l.Fecha, .Tiempo = l.Tiempo, .Tasa = l.Tasa, .Importe = l.Importe})
            End If
        Next
        For Each r As DataRow In New DataEngine().Filter("NegBdgCosteCompraVino", filtro).Rows
            cv.ComprasDeVino.Add(New CosteVinoCompra With {.IDVino = IDVino, .NEntrada = r("NEntrada") & String.Empty, .Fecha = Nz(r("Fecha"), Nothing), _
                .Cantidad = CDbl(Nz(r("Cantidad"), 0)), .Importe = CDbl(Nz(r("Importe"), 0)) * f})
        Next
        For Each r As DataRow In New DataEngine().Filter("frmBdgOperacionVarios", filtro).Rows
            cv.Varios.Add(New CosteVinoVarios With {.IDVino = IDVino, .NOperacion = r("NOperacion") & String.Empty, _
                .TipoCosteFV = CInt(Nz(r("TipoCosteFV"), 0)), .Fiscal = CBool(Nz(r("Fiscal"), True)), .Importe = CDbl(Nz(r("Importe"), 0)) * f})
        Next
        ' Its initial unit cost, the latest up to FechaHasta, for the quantity Q.
        Dim fi As New Filter
        fi.Add(New GuidFilterItem("IDVino", IDVino))
        fi.Add(New DateFilterItem("FechaCalculo", FilterOperator.LessThan, FechaHasta.Date.AddDays(1)))
        Dim ini As DataRow = New DataEngine().Filter("vBdgCosteVinoInicial", fi).AsEnumerable.OrderByDescending(Function(r) CDate(r("FechaCalculo"))).FirstOrDefault
        If ini IsNot Nothing Then
            cv.CostesIniciales.Add(New CosteVinoInicial With {.IDVino = IDVino, .FechaCalculo = CDate(ini("FechaCalculo")), _
                .CosteUnitario = CDbl(Nz(ini("CosteUnitario"), 0)), .Cantidad = Q, .Importe = CDbl(Nz(ini("CosteUnitario"), 0)) * Q})
        End If

        For Each c As DataRow In componentes.Rows
            Dim IDComp As Guid = CType(c("IDVinoComponente"), Guid)
            If camino.Contains(IDComp) Then Continue For
            DesglosarVino(cv, IDComp, CDbl(Nz(c("Cantidad"), 0)) * f, FechaDesde, FechaHasta, camino)
        Next
        camino.Remove(IDVino)
        tot.CosteTotalAcum = cv.Total - antes
    End Sub

End Class
