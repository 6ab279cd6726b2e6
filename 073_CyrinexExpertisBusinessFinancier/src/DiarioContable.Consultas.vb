Partial Public Class DiarioContable

#Region " Tipos de apunte "

    ''' <summary>
    ''' Opening, closing, regularisation, balance-closing, conversion and settlement entries are
    ''' special: the processes of the year write them into its special periods, they may carry
    ''' zero lines, and the checks of closed periods and of the analytic distribution leave them
    ''' out.
    ''' </summary>
    <Task()> Public Shared Function TipoApunteEspecial(ByVal data As enumDiarioTipoApunte, ByVal services As ServiceProvider) As Boolean
        Select Case data
            Case enumDiarioTipoApunte.Apertura, enumDiarioTipoApunte.Cierre, enumDiarioTipoApunte.Regularizacion, _
                 enumDiarioTipoApunte.AsientoDeRegularizacionDeGrupos8y9, enumDiarioTipoApunte.ApteCierreBalances, _
                 enumDiarioTipoApunte.Liquidacion, enumDiarioTipoApunte.ApteConversion
                Return True
            Case Else
                Return False
        End Select
    End Function

#End Region

#Region " Notas y asientos "

    ''' <summary>
    ''' The number the next note (Texto) of the exercise's journal takes: one more than the
    ''' highest NumeroTexto of its lines, 1 when none has a note.
    ''' </summary>
    <Task()> Public Shared Function ObtenerUltimoNumeroNota(ByVal data As String, ByVal services As ServiceProvider) As Integer
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", data))
        f.Add(New IsNullFilterItem("NumeroTexto", False))
        Dim dt As DataTable = New DataEngine().Filter("tbDiarioContable", f, "NumeroTexto")
        Dim ultimo As Integer = 0
        For Each dr As DataRow In dt.Rows
            If Nz(dr("NumeroTexto"), 0) > ultimo Then ultimo = dr("NumeroTexto")
        Next
        Return ultimo + 1
    End Function

    ''' <summary>Whether the journal holds any line that the filter selects.</summary>
    <Task()> Public Shared Function ComprobarAsientosDisponibles(ByVal data As DataComprobarAsientosDisponibles, ByVal services As ServiceProvider) As Boolean
        Dim dt As DataTable = New DataEngine().Filter("tbDiarioContable", data.Filtro, "TOP 1 IDApunte", data.Orden)
        Return dt.Rows.Count > 0
    End Function

#End Region

#Region " Saldos "

    ''' <summary>
    ''' Balances of the exercise's accounts by period, between the two periods given: one row per
    ''' account (its first LongitudCta digits, column Cuenta), period (IDPeriodo) and cost centre
    ''' (IDCentroCoste, empty for lines without distribution), with the balance in currency A
    ''' (SaldoA, debit positive). A line distributed among cost centres counts once per centre
    ''' with the centre's amount, signed as its line. The management-centre range and the filter (on IDCContable,
    ''' IDCentroCoste, IDCentroGestion, IDEjercicio or Mes) narrow the lines.
    ''' </summary>
    <Task()> Public Shared Function SaldosCContablesPorPeriodo(ByVal data As DataSaldosCContablesPorPeriodo, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        f.Add(New NumberFilterItem("Mes", FilterOperator.GreaterThanOrEqual, data.IDPeriodoInicial))
        f.Add(New NumberFilterItem("Mes", FilterOperator.LessThanOrEqual, data.IDPeriodoFinal))
        If Length(data.IDCGestionDesde) > 0 Then f.Add(New StringFilterItem("IDCentroGestion", FilterOperator.GreaterThanOrEqual, data.IDCGestionDesde))
        If Length(data.IDCGestionHasta) > 0 Then f.Add(New StringFilterItem("IDCentroGestion", FilterOperator.LessThanOrEqual, data.IDCGestionHasta))
        If Not data.Filtro Is Nothing AndAlso data.Filtro.Count > 0 Then f.Add(data.Filtro)

        Dim n As Integer = IIf(data.LongitudCta > 0, data.LongitudCta, 20)
        Dim sql As String = "SELECT LEFT(s.IDCContable, " & n & ") AS Cuenta, s.Mes AS IDPeriodo, s.IDCentroCoste, SUM(s.Importe) AS SaldoA" & _
            " FROM (SELECT d.IDEjercicio, d.IDCContable, d.Mes, c.IDCentroGestion, c.IDCentroCoste," & _
            " COALESCE(ABS(c.ImporteA) * SIGN(d.ImpApunteA), d.ImpApunteA) AS Importe" & _
            " FROM tbDiarioContable d LEFT JOIN tbDiarioContableCentro c ON c.IDApunte = d.IDApunte) s" & _
            " WHERE " & AdminData.ComposeFilter(f) & _
            " GROUP BY LEFT(s.IDCContable, " & n & "), s.Mes, s.IDCentroCoste"
        Return AdminData.GetData(sql, False)
    End Function

    ''' <summary>
    ''' The balance of each account of the exercise's journal up to the date, as the comparison of
    ''' the ledger with the portfolio reads it (CCClienteProveedor, SumaImporte; debit positive).
    ''' </summary>
    <Task()> Public Shared Function SaldoDiario(ByVal data As DataSaldoDiario, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        f.Add(New DateFilterItem("FechaApunte", FilterOperator.LessThanOrEqual, data.Fecha))
        Dim sql As String = "SELECT IDCContable AS CCClienteProveedor, SUM(ImpApunteA) AS SumaImporte FROM tbDiarioContable" & _
            " WHERE " & AdminData.ComposeFilter(f) & " GROUP BY IDCContable"
        Return AdminData.GetData(sql, False)
    End Function

    ''' <summary>
    ''' The portfolio at a date, by ledger account (CCClienteProveedor, SaldoCartera): the dues of
    ''' the collections (Origen Cobro) or payments (Origen Pago) issued by then and not yet
    ''' collected or paid on that date. Especial True keeps only the dues flagged Especial, False
    ''' only the others; the filter narrows them further.
    ''' </summary>
    <Task()> Public Shared Function SaldoCarteraFecha(ByVal data As DataSaldoCarteraFecha, ByVal services As ServiceProvider) As DataTable
        Dim tabla, campoFecha As String
        If data.Origen = enumOrigenDetalle.Pago Then
            tabla = "tbPago" : campoFecha = "FechaPago"
        Else
            tabla = "tbCobro" : campoFecha = "FechaCobro"
        End If
        Dim f As New Filter
        f.Add(New DateFilterItem("FechaFactura", FilterOperator.LessThanOrEqual, data.Fecha))
        Dim pendiente As New Filter(FilterUnionOperator.Or)
        pendiente.Add(New IsNullFilterItem(campoFecha, True))
        pendiente.Add(New DateFilterItem(campoFecha, FilterOperator.GreaterThan, data.Fecha))
        f.Add(pendiente)
        If data.Especial = enumBoolean.Si Then
            f.Add(New BooleanFilterItem("Especial", True))
        ElseIf data.Especial = enumBoolean.No Then
            f.Add(New BooleanFilterItem("Especial", False))
        End If
        If Not data.Filtro Is Nothing AndAlso data.Filtro.Count > 0 Then f.Add(data.Filtro)
        Dim sql As String = "SELECT CContable AS CCClienteProveedor, SUM(ImpVencimientoA) AS SaldoCartera FROM " & tabla & _
            " WHERE " & AdminData.ComposeFilter(f) & " GROUP BY CContable"
        Return AdminData.GetData(sql, False)
    End Function

    ''' <summary>
    ''' Completes the periods of a balance query: with a date filter the periods that hold the two
    ''' dates; a period not given is the opening period (from) or the closing period (to) of the
    ''' exercise.
    ''' </summary>
    <Task()> Public Shared Sub EstablecerFechaInicio(ByVal data As DataGetSaldoContable, ByVal services As ServiceProvider)
        If data.FiltroPorFecha Then
            If data.FechaDesde <> Date.MinValue Then
                data.MesDesde = ProcessServer.ExecuteTask(Of Cierre.DataGetPeriodoFecha, Integer)(AddressOf Cierre.GetPeriodoFecha, New Cierre.DataGetPeriodoFecha(data.IDEjercicio, data.FechaDesde), services)
            End If
            If data.FechaHasta <> Date.MinValue Then
                data.MesHasta = ProcessServer.ExecuteTask(Of Cierre.DataGetPeriodoFecha, Integer)(AddressOf Cierre.GetPeriodoFecha, New Cierre.DataGetPeriodoFecha(data.IDEjercicio, data.FechaHasta), services)
            End If
        End If
        If Not data.MesDesde.HasValue OrElse Not data.MesHasta.HasValue Then
            Dim especiales As Cierre.DataGetPeriodosEspeciales = ProcessServer.ExecuteTask(Of String, Cierre.DataGetPeriodosEspeciales)(AddressOf Cierre.GetPeriodosEspeciales, data.IDEjercicio, services)
            If Not data.MesDesde.HasValue Then data.MesDesde = IIf(especiales Is Nothing, 0, especiales.PeriodoApertura)
            If Not data.MesHasta.HasValue Then data.MesHasta = IIf(especiales Is Nothing, 99, especiales.PeriodoCierre)
        End If
    End Sub

    ''' <summary>
    ''' Writes the values of the query's parameters into its text: the exercise, the periods (the
    ''' period column #Mes# is the entry's period, Mes, or with FechaApunte False its closing
    ''' period, MesCierre), the percentage (@Porcentaje@, as a factor: 100 gives 1), the account,
    ''' cost-centre, management-centre, analytic-level and work ranges. A range bound not given
    ''' leaves that end open.
    ''' </summary>
    <Task()> Public Shared Function ReemplazarParametrosConsulta(ByVal data As DataReemplazarParametrosConsulta, ByVal services As ServiceProvider) As String
        Dim p As DataGetSaldoContable = data.ParametrosConsulta
        Dim inv As System.Globalization.CultureInfo = System.Globalization.CultureInfo.InvariantCulture
        Const MAXIMO As String = "zzzzzzzzzzzzzzzzzzzzzzzzz"
        Dim sql As String = data.ConsultaSQL
        sql = Strings.Replace(sql, "@IDEjercicio@", Quoted(p.IDEjercicio))
        sql = Strings.Replace(sql, "#Mes#", IIf(p.FechaApunte, "tbDiarioContable.Mes", "tbDiarioContable.MesCierre"))
        sql = Strings.Replace(sql, "@MesDesde@", CStr(IIf(p.MesDesde.HasValue, p.MesDesde.GetValueOrDefault, 0)))
        sql = Strings.Replace(sql, "@MesHasta@", CStr(IIf(p.MesHasta.HasValue, p.MesHasta.GetValueOrDefault, 99)))
        sql = Strings.Replace(sql, "@Porcentaje@", (p.Porcentaje / 100).ToString(inv))
        sql = Strings.Replace(sql, "@CuentaDesde@", Quoted(Nz(p.IDCContableDesde, String.Empty)))
        sql = Strings.Replace(sql, "@CuentaHasta@", Quoted(IIf(Length(p.IDCContableHasta) > 0, p.IDCContableHasta, MAXIMO)))
        sql = Strings.Replace(sql, "@CCDesde@", SinComillas(p.IDCentroCosteDesde, String.Empty))
        sql = Strings.Replace(sql, "@CCHasta@", SinComillas(p.IDCentroCosteHasta, MAXIMO))
        sql = Strings.Replace(sql, "@CGDesde@", SinComillas(p.IDCentroGestionDesde, String.Empty))
        sql = Strings.Replace(sql, "@CGHasta@", SinComillas(p.IDCentroGestionHasta, MAXIMO))
        sql = Strings.Replace(sql, "@NivelAnalit1D@", SinComillas(p.NivelAnalitica1Desde, String.Empty))
        sql = Strings.Replace(sql, "@NivelAnalit1H@", SinComillas(p.NivelAnalitica1Hasta, MAXIMO))
        sql = Strings.Replace(sql, "@NivelAnalit2D@", SinComillas(p.NivelAnalitica2Desde, String.Empty))
        sql = Strings.Replace(sql, "@NivelAnalit2H@", SinComillas(p.NivelAnalitica2Hasta, MAXIMO))
        sql = Strings.Replace(sql, "@NivelAnalit3D@", SinComillas(p.NivelAnalitica3Desde, String.Empty))
        sql = Strings.Replace(sql, "@NivelAnalit3H@", SinComillas(p.NivelAnalitica3Hasta, MAXIMO))
        sql = Strings.Replace(sql, "@NivelAnalit4D@", SinComillas(p.NivelAnalitica4Desde, String.Empty))
        sql = Strings.Replace(sql, "@NivelAnalit4H@", SinComillas(p.NivelAnalitica4Hasta, MAXIMO))
        sql = Strings.Replace(sql, "@NivelAnalit5D@", SinComillas(p.NivelAnalitica5Desde, String.Empty))
        sql = Strings.Replace(sql, "@NivelAnalit5H@", SinComillas(p.NivelAnalitica5Hasta, MAXIMO))
        sql = Strings.Replace(sql, "@ObraDesde@", CStr(p.IDObraDesde.GetValueOrDefault))
        sql = Strings.Replace(sql, "@ObraHasta@", CStr(p.IDObraHasta.GetValueOrDefault))
        Return sql
    End Function

    ''' <summary>A range bound written inside quotes of the query: its quotes doubled, the default when it is not given.</summary>
    Private Shared Function SinComillas(ByVal valor As String, ByVal valorSiVacio As String) As String
        If Length(valor) = 0 Then Return valorSiVacio
        Return Strings.Replace(valor, "'", "''")
    End Function

#End Region

#Region " Analítica "

    ''' <summary>
    ''' The distribution of a new journal line among the cost centres of the rows given: one row
    ''' per centre with the line's IDApunte, its percentage of the line's amount (rounded to the
    ''' decimals of currency A) and that amount in currency B; the last row takes what the
    ''' rounding leaves, so the rows add up to the line.
    ''' </summary>
    <Task()> Public Shared Function ActualizarAnalitica(ByVal data As DataActualizarAnalitica, ByVal services As ServiceProvider) As DataTable
        Dim MC As MonedaCache = services.GetService(Of MonedaCache)()
        Dim Ma As MonedaInfo = MC.MonedaA
        Dim Mb As MonedaInfo = MC.MonedaB
        Dim resultado As DataTable = data.Analitica.Clone
        Dim totalA, totalB As Double
        Dim importeB As Double = xRound(data.ImpApunteA * Ma.CambioB, Mb.NDecimalesImporte)
        Dim ultima As DataRow = Nothing
        For Each origen As DataRow In data.Analitica.Rows
            If origen.RowState = DataRowState.Deleted Then Continue For
            Dim dr As DataRow = resultado.NewRow
            dr.ItemArray = origen.ItemArray
            dr("IDApunte") = data.IDApunte
            dr("ImporteA") = xRound(data.ImpApunteA * Nz(origen("Porcentaje"), 0) / 100, Ma.NDecimalesImporte)
            dr("ImporteB") = xRound(importeB * Nz(origen("Porcentaje"), 0) / 100, Mb.NDecimalesImporte)
            totalA += dr("ImporteA")
            totalB += dr("ImporteB")
            resultado.Rows.Add(dr)
            ultima = dr
        Next
        If Not ultima Is Nothing Then
            If data.ImpApunteA - totalA <> 0 Then ultima("ImporteA") = xRound(ultima("ImporteA") + (data.ImpApunteA - totalA), Ma.NDecimalesImporte)
            If importeB - totalB <> 0 Then ultima("ImporteB") = xRound(ultima("ImporteB") + (importeB - totalB), Mb.NDecimalesImporte)
        End If
        Return resultado
    End Function

#End Region

End Class
