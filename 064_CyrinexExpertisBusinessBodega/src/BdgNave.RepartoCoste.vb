Partial Public Class BdgNave

    ''' <summary>The building and the dates (both included) whose cost is spread over its wines.</summary>
    <Serializable()> Public Class StCrearVinosCentro
        Public IDNave As String
        Public FechaDesde, FechaHasta As Date
        Public Sub New(ByVal IDNave As String, ByVal FechaDesde As Date, ByVal FechaHasta As Date)
            Me.IDNave = IDNave : Me.FechaDesde = FechaDesde : Me.FechaHasta = FechaHasta
        End Sub
    End Class

    ''' <summary>A wine's stay in a deposit of the building within the dates: its days there and its quantity.</summary>
    <Serializable()> Public Class EstanciaVino
        Public IDVino As Guid
        Public IDDeposito As String
        Public Dias As Integer
        Public Cantidad As Double
    End Class

    ''' <summary>
    ''' The building's cost over the dates (its centre's rate, TasaEjecucionA, a day) spread over the wines that stood
    ''' in its deposits then, by their quantity and days there: a centre line (tbBdgVinoCentro) a wine, its days the
    ''' time and its share of the cost over them the rate; the run kept in the building's history (tbBdgNaveHist).
    ''' </summary>
    <Task()> Public Shared Sub CrearVinosCentro(ByVal data As StCrearVinosCentro, ByVal services As ServiceProvider)
        Dim dtNave As DataTable = New BdgNave().SelOnPrimaryKey(data.IDNave)
        If dtNave.Rows.Count = 0 Then ApplicationService.GenerateError("La nave | no existe.", data.IDNave)
        Dim IDCentro As String = dtNave.Rows(0)("IDCentro") & String.Empty
        If Length(IDCentro) = 0 Then ApplicationService.GenerateError("La nave | no tiene centro.", data.IDNave)
        Dim dtCentro As DataTable = AdminData.GetData("tbMaestroCentro", New StringFilterItem("IDCentro", IDCentro), "TasaEjecucionA")
        Dim tasa As Double = 0
        If dtCentro.Rows.Count > 0 Then tasa = CDbl(Nz(dtCentro.Rows(0)("TasaEjecucionA"), 0))
        Dim coste As Double = tasa * (data.FechaHasta.Date.AddDays(1) - data.FechaDesde.Date).Days

        Dim estancias As List(Of EstanciaVino) = EstanciasEnNave(data, services)
        Dim total As Double = estancias.Sum(Function(e) e.Cantidad * e.Dias)
        If total > 0 Then
            Dim dt As DataTable = New BdgVinoCentro().AddNew()
            For Each e As EstanciaVino In estancias
                Dim dr As DataRow = dt.NewRow
                dr("IDVinoCentro") = Guid.NewGuid
                dr("IDVino") = e.IDVino
                dr("IDCentro") = IDCentro
                dr("Fecha") = data.FechaHasta.Date
                dr("Tiempo") = e.Dias
                dr("UDTiempo") = CInt(enumstdUdTiempo.Dias)
                dr("Cantidad") = e.Cantidad
                dr("Tasa") = coste * e.Cantidad / total
                dr("ImputarCoste") = True
                dt.Rows.Add(dr)
            Next
            BusinessHelper.UpdateTable(GetType(BdgVinoCentro).Name, dt)
        End If

        Dim dtHist As DataTable = New BdgNaveHist().AddNewForm()
        dtHist.Rows(0)("IDNave") = data.IDNave
        dtHist.Rows(0)("FechaDesde") = data.FechaDesde.Date
        dtHist.Rows(0)("FechaHasta") = data.FechaHasta.Date
        dtHist.Rows(0)("IDCentro") = IDCentro
        dtHist.Rows(0)("Coste") = coste
        BusinessHelper.UpdateTable(GetType(BdgNaveHist).Name, dtHist)
    End Sub

    ''' <summary>
    ''' The wines that stood in the building's deposits within the dates. A wine stands in its deposit (tbBdgVino, or a
    ''' deposit holding it, tbBdgDepositoVino) from its date until the first wine made from it (tbBdgVinoEstructura),
    ''' or to the end of the dates; its quantity is what went into the wines made from it and what the deposit holds.
    ''' </summary>
    <Task()> Public Shared Function EstanciasEnNave(ByVal data As StCrearVinosCentro, ByVal services As ServiceProvider) As List(Of EstanciaVino)
        Dim result As New List(Of EstanciaVino)
        Dim depositos As Object() = AdminData.GetData("tbBdgDeposito", New StringFilterItem("IDNave", data.IDNave), "IDDeposito").AsEnumerable.Select(Function(r) r("IDDeposito")).ToArray
        If depositos.Length = 0 Then Return result

        ' Each wine and deposit: the wine's own deposit and the deposits that hold it.
        Dim pares As New Dictionary(Of String, EstanciaVino)
        Dim fechas As New Dictionary(Of Guid, Date)
        For Each r As DataRow In AdminData.GetData("tbBdgVino", New InListFilterItem("IDDeposito", depositos, FilterType.String), "IDVino, IDDeposito").Rows
            Dim e As New EstanciaVino
            e.IDVino = CType(r("IDVino"), Guid) : e.IDDeposito = CStr(r("IDDeposito"))
            pares(e.IDDeposito & "|" & e.IDVino.ToString) = e
        Next
        For Each r As DataRow In AdminData.GetData("tbBdgDepositoVino", New InListFilterItem("IDDeposito", depositos, FilterType.String), "IDVino, IDDeposito, Cantidad").Rows
            Dim clave As String = CStr(r("IDDeposito")) & "|" & CType(r("IDVino"), Guid).ToString
            If Not pares.ContainsKey(clave) Then
                Dim e As New EstanciaVino
                e.IDVino = CType(r("IDVino"), Guid) : e.IDDeposito = CStr(r("IDDeposito"))
                pares(clave) = e
            End If
            pares(clave).Cantidad += CDbl(Nz(r("Cantidad"), 0))
        Next
        If pares.Count = 0 Then Return result

        Dim vinos As Object() = pares.Values.Select(Function(e) CObj(e.IDVino)).Distinct.ToArray
        For Each r As DataRow In AdminData.GetData("tbBdgVino", New InListFilterItem("IDVino", vinos, FilterType.Guid), "IDVino, Fecha").Rows
            If Not IsDBNull(r("Fecha")) Then fechas(CType(r("IDVino"), Guid)) = CDate(r("Fecha")).Date
        Next
        ' The wines made from them: what went into each and the first one's date.
        Dim salidas As New Dictionary(Of Guid, Double)
        Dim finales As New Dictionary(Of Guid, Date)
        Dim hechos As DataTable = AdminData.GetData("tbBdgVinoEstructura", New InListFilterItem("IDVinoComponente", vinos, FilterType.Guid), "IDVino, IDVinoComponente, Cantidad")
        Dim fechasHechos As New Dictionary(Of Guid, Date)
        If hechos.Rows.Count > 0 Then
            Dim ids As Object() = hechos.AsEnumerable.Select(Function(r) r("IDVino")).Distinct.ToArray
            For Each r As DataRow In AdminData.GetData("tbBdgVino", New InListFilterItem("IDVino", ids, FilterType.Guid), "IDVino, Fecha").Rows
                If Not IsDBNull(r("Fecha")) Then fechasHechos(CType(r("IDVino"), Guid)) = CDate(r("Fecha")).Date
            Next
        End If
        For Each r As DataRow In hechos.Rows
            Dim comp As Guid = CType(r("IDVinoComponente"), Guid)
            Dim hecho As Guid = CType(r("IDVino"), Guid)
            If Not salidas.ContainsKey(comp) Then salidas(comp) = 0
            salidas(comp) += CDbl(Nz(r("Cantidad"), 0))
            If fechasHechos.ContainsKey(hecho) AndAlso (Not finales.ContainsKey(comp) OrElse fechasHechos(hecho) < finales(comp)) Then finales(comp) = fechasHechos(hecho)
        Next

        ' Days within the dates: from the later of its date and the start to the earlier of its end and the day after the last.
        Dim finPeriodo As Date = data.FechaHasta.Date.AddDays(1)
        For Each e As EstanciaVino In pares.Values
            Dim desde As Date = data.FechaDesde.Date
            If fechas.ContainsKey(e.IDVino) AndAlso fechas(e.IDVino) > desde Then desde = fechas(e.IDVino)
            Dim hasta As Date = finPeriodo
            If finales.ContainsKey(e.IDVino) AndAlso finales(e.IDVino) < hasta Then hasta = finales(e.IDVino)
            If salidas.ContainsKey(e.IDVino) Then e.Cantidad += salidas(e.IDVino)
            e.Dias = (hasta - desde).Days
            If e.Dias > 0 AndAlso e.Cantidad > 0 Then result.Add(e)
        Next
        Return result
    End Function

End Class
