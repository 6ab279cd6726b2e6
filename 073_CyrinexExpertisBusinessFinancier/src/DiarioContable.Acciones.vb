Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General

''' <summary>
''' The journal's own actions that the journal screens (023) run: the analytic split of an account,
''' renumbering, replacing an account, reassigning a cost centre, closing periods, the result
''' regularisation entry, an account's running balance and the export of entries.
''' </summary>
Partial Public Class DiarioContable

    ''' <summary>
    ''' The cost-centre lines a new journal line of the account takes: one per centre of the account's
    ''' split (tbPlanContableAnalitica) with its percentage of both amounts; the last centre takes the
    ''' rounding rest. No split gives an empty table of the journal's cost-centre shape.
    ''' </summary>
    <Task()> Public Shared Function ObtenerAnaliticaCuenta(ByVal data As DataObtenerAnaliticaCuenta, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = New DataEngine().Filter("tbDiarioContableCentro", New NoRowsFilterItem)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        f.Add(New StringFilterItem("IDCContable", data.IDCContable))
        Dim dtReparto As DataTable = New DataEngine().Filter("tbPlanContableAnalitica", f, , "IDCentroCoste")
        Dim totalA, totalB As Double
        Dim ultima As DataRow = Nothing
        For Each r As DataRow In dtReparto.Rows
            Dim dr As DataRow = dt.NewRow
            dr("IDCentroCoste") = r("IDCentroCoste")
            dr("Porcentaje") = Nz(r("Porcentaje"), 0)
            dr("ImporteA") = Math.Round(data.ImporteA * Nz(r("Porcentaje"), 0) / 100, 2)
            dr("ImporteB") = Math.Round(data.ImporteB * Nz(r("Porcentaje"), 0) / 100, 2)
            totalA += dr("ImporteA") : totalB += dr("ImporteB")
            dt.Rows.Add(dr)
            ultima = dr
        Next
        If Not ultima Is Nothing Then
            Dim pct As Double = 0
            For Each r As DataRow In dtReparto.Rows : pct += Nz(r("Porcentaje"), 0) : Next
            If pct = 100 Then
                ultima("ImporteA") = Math.Round(ultima("ImporteA") + data.ImporteA - totalA, 2)
                ultima("ImporteB") = Math.Round(ultima("ImporteB") + data.ImporteB - totalB, 2)
            End If
        End If
        Return dt
    End Function

    ''' <summary>True when some journal line matches the filter (an entry number already taken).</summary>
    <Task()> Public Shared Function ComprobarNumeroAsiento(ByVal data As DataComprobarNumeroAsiento, ByVal services As ServiceProvider) As Boolean
        Return New DataEngine().Filter("tbDiarioContable", data.Filtro, "IDApunte").Rows.Count > 0
    End Function

    ''' <summary>
    ''' Gives the entries of the year numbered from NAsientoDesde on consecutive numbers starting at
    ''' NAsientoNuevo, taken in the order asked (by number, or by date then number). Returns the
    ''' number of entries renumbered.
    ''' </summary>
    <Task()> Public Shared Function RenumerarAsientos(ByVal data As DataRenumerarAsientos, ByVal services As ServiceProvider) As Integer
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        f.Add(New NumberFilterItem("NAsiento", FilterOperator.GreaterThanOrEqual, data.NAsientoDesde))
        Dim dt As DataTable = New DiarioContable().Filter(f, data.Orden & ",IDApunte")
        Dim nuevos As New Dictionary(Of Integer, Integer)
        Dim siguiente As Integer = data.NAsientoNuevo
        For Each dr As DataRow In dt.Rows
            Dim viejo As Integer = dr("NAsiento")
            If Not nuevos.ContainsKey(viejo) Then
                nuevos(viejo) = siguiente
                siguiente += 1
            End If
        Next
        For Each dr As DataRow In dt.Rows
            dr("NAsiento") = nuevos(CInt(dr("NAsiento")))
        Next
        BusinessHelper.UpdateTable(dt)
        ' The year's counter follows the last number given.
        If nuevos.Count > 0 Then
            Dim dtEj As DataTable = New EjercicioContable().SelOnPrimaryKey(data.IDEjercicio)
            If dtEj.Rows.Count > 0 AndAlso Nz(dtEj.Rows(0)("NAsiento"), 0) < siguiente - 1 Then
                dtEj.Rows(0)("NAsiento") = siguiente - 1
                BusinessHelper.UpdateTable(dtEj)
            End If
        End If
        Return nuevos.Count
    End Function

    ''' <summary>The lines the filter selects that are posted to CuentaVieja go to CuentaNueva.</summary>
    <Task()> Public Shared Sub ReemplazarCuenta(ByVal data As DataReemplazarCuenta, ByVal services As ServiceProvider)
        Dim f As New Filter
        f.Add(data.Filtro)
        f.Add(New StringFilterItem("IDCContable", data.CuentaVieja))
        Dim dt As DataTable = New DiarioContable().Filter(f)
        For Each dr As DataRow In dt.Rows
            dr("IDCContable") = data.CuentaNueva
            For i As Integer = 1 To 6
                If dt.Columns.Contains("Mayor" & i) Then dr("Mayor" & i) = Left(data.CuentaNueva, i)
            Next
        Next
        BusinessHelper.UpdateTable(dt)
    End Sub

    ''' <summary>
    ''' The year's lines of the periods IDMesCierreDesde..Hasta that carry the origin cost centre
    ''' have that centre's share split among the target centres by their percentages (the last one
    ''' takes the rounding rest). Returns the number of lines changed.
    ''' </summary>
    <Task()> Public Shared Function ReasignarAnalitica(ByVal data As DataReasignarAnalitica, ByVal services As ServiceProvider) As Integer
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        f.Add(New NumberFilterItem("Mes", FilterOperator.GreaterThanOrEqual, data.IDMesCierreDesde))
        f.Add(New NumberFilterItem("Mes", FilterOperator.LessThanOrEqual, data.IDMesCierreHasta))
        Dim dtLineas As DataTable = New DataEngine().Filter("tbDiarioContable", f, "IDApunte")
        If dtLineas.Rows.Count = 0 OrElse data.CentrosDestino Is Nothing OrElse data.CentrosDestino.Count = 0 Then Return 0
        Dim ids As New List(Of Object)
        For Each r As DataRow In dtLineas.Rows : ids.Add(r("IDApunte")) : Next
        Dim fc As New Filter
        fc.Add(New StringFilterItem("IDCentroCoste", data.IDCentroOrigen))
        fc.Add(New InListFilterItem("IDApunte", ids.ToArray, FilterType.Numeric))
        Dim dtCentros As DataTable = New DiarioContableCentro().Filter(fc)
        Dim n As Integer = 0
        For Each origen As DataRow In dtCentros.Select()
            Dim pct As Double = Nz(origen("Porcentaje"), 0), impA As Double = Nz(origen("ImporteA"), 0), impB As Double = Nz(origen("ImporteB"), 0)
            Dim restoA As Double = impA, restoB As Double = impB, restoP As Double = pct
            For i As Integer = 0 To data.CentrosDestino.Count - 1
                Dim destino As DataCentroDestino = data.CentrosDestino(i)
                Dim ultimo As Boolean = (i = data.CentrosDestino.Count - 1)
                Dim dr As DataRow = dtCentros.Select("IDApunte=" & origen("IDApunte") & " AND IDCentroCoste='" & destino.IDCentro.Replace("'", "''") & "'").FirstOrDefault
                If dr Is Nothing Then
                    dr = dtCentros.NewRow
                    dr("IDApunte") = origen("IDApunte")
                    dr("IDCentroCoste") = destino.IDCentro
                    If dtCentros.Columns.Contains("IDCentroGestion") Then dr("IDCentroGestion") = origen("IDCentroGestion")
                    dr("Porcentaje") = 0 : dr("ImporteA") = 0 : dr("ImporteB") = 0
                    dtCentros.Rows.Add(dr)
                End If
                Dim a As Double = IIf(ultimo, restoA, Math.Round(impA * destino.Porcentaje / 100, 2))
                Dim b As Double = IIf(ultimo, restoB, Math.Round(impB * destino.Porcentaje / 100, 2))
                Dim p As Double = IIf(ultimo, restoP, pct * destino.Porcentaje / 100)
                dr("ImporteA") = Nz(dr("ImporteA"), 0) + a : dr("ImporteB") = Nz(dr("ImporteB"), 0) + b
                dr("Porcentaje") = Nz(dr("Porcentaje"), 0) + p
                restoA -= a : restoB -= b : restoP -= p
            Next
            origen.Delete()
            n += 1
        Next
        BusinessHelper.UpdateTable(dtCentros)
        Return n
    End Function

    ''' <summary>
    ''' Closes the year's periods up to PeriodoCierre: their lines not closed yet take it as
    ''' MesCierre, and the year keeps it as its last closed period.
    ''' </summary>
    <Task()> Public Shared Sub CierrePeriodo(ByVal data As DataCierrePeriodo, ByVal services As ServiceProvider)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        f.Add(New NumberFilterItem("Mes", FilterOperator.LessThanOrEqual, data.PeriodoCierre))
        Dim dt As DataTable = New DiarioContable().Filter(f)
        For Each dr As DataRow In dt.Rows
            If Nz(dr("MesCierre"), 0) = 0 Then dr("MesCierre") = data.PeriodoCierre
        Next
        AdminData.BeginTx()
        BusinessHelper.UpdateTable(dt)
        Dim dtEj As DataTable = New EjercicioContable().SelOnPrimaryKey(data.IDEjercicio)
        If dtEj.Rows.Count > 0 Then
            dtEj.Rows(0)("UltimoMesCerrado") = data.PeriodoCierre
            BusinessHelper.UpdateTable(dtEj)
        End If
    End Sub

    ''' <summary>
    ''' Undoes the closing of PeriodoCierre: the lines closed in it are open again and the year's last
    ''' closed period is the one closed before it (none gives 0).
    ''' </summary>
    <Task()> Public Shared Sub DeshacerCierrePeriodo(ByVal data As DataCierrePeriodo, ByVal services As ServiceProvider)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        f.Add(New NumberFilterItem("MesCierre", data.PeriodoCierre))
        Dim dt As DataTable = New DiarioContable().Filter(f)
        For Each dr As DataRow In dt.Rows
            dr("MesCierre") = DBNull.Value
        Next
        Dim fAnt As New Filter
        fAnt.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        fAnt.Add(New NumberFilterItem("MesCierre", FilterOperator.LessThan, data.PeriodoCierre))
        Dim dtAnt As DataTable = New DataEngine().Filter("tbDiarioContable", fAnt, "MesCierre", "MesCierre DESC")
        AdminData.BeginTx()
        BusinessHelper.UpdateTable(dt)
        Dim dtEj As DataTable = New EjercicioContable().SelOnPrimaryKey(data.IDEjercicio)
        If dtEj.Rows.Count > 0 Then
            dtEj.Rows(0)("UltimoMesCerrado") = IIf(dtAnt.Rows.Count > 0, dtAnt.Rows(0)("MesCierre"), 0)
            BusinessHelper.UpdateTable(dtEj)
        End If
    End Sub

    ''' <summary>
    ''' The result regularisation entry (entry NAsiento on FechaAsiento): every account of groups 6
    ''' and 7 with a balance in the year gets a line that leaves it at zero, and the total goes to
    ''' the result account IDCContable. Returns the number of lines made (0: nothing to regularise).
    ''' </summary>
    <Task()> Public Shared Function AsientoRegularizacion(ByVal data As DataAsientoRegularizacion, ByVal services As ServiceProvider) As Integer
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        Dim fg As New Filter(FilterUnionOperator.Or)
        fg.Add(New LikeFilterItem("IDCContable", "6%"))
        fg.Add(New LikeFilterItem("IDCContable", "7%"))
        f.Add(fg)
        Dim dtMov As DataTable = New DataEngine().Filter("tbDiarioContable", f, "IDCContable,ImpApunteA,ImpApunteB", "IDCContable")
        Dim saldos As New SortedDictionary(Of String, Double())
        For Each r As DataRow In dtMov.Rows
            Dim cta As String = r("IDCContable") & String.Empty
            If Not saldos.ContainsKey(cta) Then saldos(cta) = New Double() {0, 0}
            saldos(cta)(0) += Nz(r("ImpApunteA"), 0)
            saldos(cta)(1) += Nz(r("ImpApunteB"), 0)
        Next
        Dim dc As New DiarioContable
        Dim dt As DataTable = dc.AddNew
        Dim totalA, totalB As Double
        For Each kv As KeyValuePair(Of String, Double()) In saldos
            If Math.Round(kv.Value(0), 2) = 0 AndAlso Math.Round(kv.Value(1), 2) = 0 Then Continue For
            NuevaLineaRegularizacion(dt, data, kv.Key, -kv.Value(0), -kv.Value(1))
            totalA += kv.Value(0) : totalB += kv.Value(1)
        Next
        If dt.Rows.Count = 0 Then Return 0
        NuevaLineaRegularizacion(dt, data, data.IDCContable, totalA, totalB)
        dc.Update(dt)
        Return dt.Rows.Count
    End Function

    Private Shared Sub NuevaLineaRegularizacion(ByVal dt As DataTable, ByVal data As DataAsientoRegularizacion, ByVal IDCContable As String, ByVal ImporteA As Double, ByVal ImporteB As Double)
        Dim dr As DataRow = dt.NewRow
        dr("IDApunte") = AdminData.GetAutoNumeric
        dr("IDEjercicio") = data.IDEjercicio
        dr("NAsiento") = data.NAsiento
        dr("FechaApunte") = data.FechaAsiento
        dr("IDTipoApunte") = BusinessEnum.enumDiarioTipoApunte.Regularizacion
        dr("IDCContable") = IDCContable
        dr("DescApunte") = "Regularización"
        ImporteA = Math.Round(ImporteA, 2) : ImporteB = Math.Round(ImporteB, 2)
        dr("DH") = IIf(ImporteA >= 0, "D", "H")
        dr("ImpApunteA") = ImporteA
        dr("ImpApunteB") = ImporteB
        dr("ImpDebeA") = IIf(ImporteA >= 0, ImporteA, 0) : dr("ImpHaberA") = IIf(ImporteA < 0, -ImporteA, 0)
        dr("ImpDebeB") = IIf(ImporteB >= 0, ImporteB, 0) : dr("ImpHaberB") = IIf(ImporteB < 0, -ImporteB, 0)
        For i As Integer = 1 To 6
            dr("Mayor" & i) = Left(IDCContable, i)
        Next
        dt.Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' The account's lines in the year in date order (by entry date, or by the date of its closing
    ''' period), each with the running balance (SaldoAcumuladoA/B) up to it; OmitirNoOficial leaves
    ''' out the non-official entries.
    ''' </summary>
    <Task()> Public Shared Function CuentaAcumulado(ByVal data As DataCuentaAcumulado, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        f.Add(New StringFilterItem("IDCContable", data.IDCContable))
        If data.OmitirNoOficial Then f.Add(New BooleanFilterItem("Oficial", True))
        Dim dt As DataTable = New DataEngine().Filter("tbDiarioContable", f, , IIf(data.FechaApunte, "FechaApunte,NAsiento,IDApunte", "MesCierre,FechaApunte,NAsiento,IDApunte"))
        dt.Columns.Add("SaldoAcumuladoA", GetType(Double))
        dt.Columns.Add("SaldoAcumuladoB", GetType(Double))
        Dim a, b As Double
        For Each dr As DataRow In dt.Rows
            a += Nz(dr("ImpApunteA"), 0) : b += Nz(dr("ImpApunteB"), 0)
            dr("SaldoAcumuladoA") = Math.Round(a, 2)
            dr("SaldoAcumuladoB") = Math.Round(b, 2)
        Next
        Return dt
    End Function

    ''' <summary>
    ''' Copies the marked lines (Apuntes) to the export journal of the target company (BBDDDestino)
    ''' and marks them exported in the journal.
    ''' </summary>
    <Task()> Public Shared Sub ExportarDiarioContable(ByVal data As DataExportacion, ByVal services As ServiceProvider)
        If data.Apuntes Is Nothing OrElse data.Apuntes.Rows.Count = 0 Then Exit Sub
        Dim ids As New List(Of Object)
        For Each r As DataRow In data.Apuntes.Rows
            If r.RowState <> DataRowState.Deleted Then ids.Add(r("IDApunte"))
        Next
        Dim f As New Filter
        f.Add(New InListFilterItem("IDApunte", ids.ToArray, FilterType.Numeric))
        Dim dtLineas As DataTable = New DiarioContable().Filter(f)
        Dim dtExp As DataTable = New DataEngine().Filter("tbDiarioContableExportado", New NoRowsFilterItem)
        For Each linea As DataRow In dtLineas.Rows
            Dim dr As DataRow = dtExp.NewRow
            For Each c As DataColumn In dtExp.Columns
                If dtLineas.Columns.Contains(c.ColumnName) Then dr(c) = linea(c.ColumnName)
            Next
            dr("BBDDDestino") = data.BBDDDestino
            dr("IDEjercicio") = data.IDEjercicio
            dtExp.Rows.Add(dr)
            linea("Exportado") = True
        Next
        AdminData.BeginTx()
        AdminData.SetData(dtExp)
        BusinessHelper.UpdateTable(dtLineas)
    End Sub

    ''' <summary>Deletes what was exported before for the year to the target company.</summary>
    <Task()> Public Shared Sub BorrarDiarioContableExportado(ByVal data As DataExportacion, ByVal services As ServiceProvider)
        Dim f As New Filter
        f.Add(New StringFilterItem("BBDDDestino", data.BBDDDestino))
        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        Dim dt As DataTable = New DataEngine().Filter("tbDiarioContableExportado", f)
        For Each dr As DataRow In dt.Select() : dr.Delete() : Next
        AdminData.SetData(dt)
    End Sub

    ''' <summary>
    ''' The accounts whose balance the year-end regularisation entries close (groups 6 and 7 by
    ''' AsientoRegularizacion, 8 and 9 by the groups 8 and 9 regularisation), as the prefixes the
    ''' balance reports leave out of an opening comparison.
    ''' </summary>
    <Task()> Public Shared Function GetCuentasRegularizacion(ByVal data As Object, ByVal services As ServiceProvider) As String
        Return "6,7,8,9"
    End Function

    ''' <summary>
    ''' The trial balance of the year (sums and balances, debit and credit): the journal lines of the
    ''' periods MesDesde..MesHasta (or the dates FechaDesde..FechaHasta), of the works range and,
    ''' with OmitirNoOficial, only official ones, added up per account at each level asked (the
    ''' first 1..6 digits, Mayor1..6, and the full account, Auxiliar); PorCentroCoste splits them by
    ''' the cost centres of the lines within the centre ranges given. Columns: Cuenta, Nivel,
    ''' DescCContable, IDCentroCoste, ImpDebeA, ImpHaberA, SaldoA, ImpDebeB, ImpHaberB, SaldoB.
    ''' Filtro (a condition on Cuenta) and Orden (Cuenta by default) apply to the result.
    ''' </summary>
    <Task()> Public Shared Function CuentaDebeHaber(ByVal data As DataCuentaDebeHaber, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        If data.FechaDesde.HasValue Then f.Add(New DateFilterItem("FechaApunte", FilterOperator.GreaterThanOrEqual, data.FechaDesde.Value))
        If data.FechaHasta.HasValue Then f.Add(New DateFilterItem("FechaApunte", FilterOperator.LessThanOrEqual, data.FechaHasta.Value))
        If Not data.FechaDesde.HasValue AndAlso Not data.FechaHasta.HasValue Then
            Dim campoMes As String = IIf(data.FechaApunte, "Mes", "MesCierre")
            If data.MesDesde >= 0 Then f.Add(New NumberFilterItem(campoMes, FilterOperator.GreaterThanOrEqual, data.MesDesde))
            If data.MesHasta >= 0 Then f.Add(New NumberFilterItem(campoMes, FilterOperator.LessThanOrEqual, data.MesHasta))
        End If
        If data.IDObraDesde.HasValue AndAlso data.IDObraDesde.Value >= 0 Then f.Add(New NumberFilterItem("IDObra", FilterOperator.GreaterThanOrEqual, data.IDObraDesde.Value))
        If data.IDObraHasta.HasValue AndAlso data.IDObraHasta.Value >= 0 Then f.Add(New NumberFilterItem("IDObra", FilterOperator.LessThanOrEqual, data.IDObraHasta.Value))
        If data.OmitirNoOficial Then f.Add(New BooleanFilterItem("Oficial", True))
        Dim lineas As DataTable = New DataEngine().Filter("tbDiarioContable", f, "IDApunte,IDCContable,ImpApunteA,ImpApunteB")

        Dim centros As DataTable = Nothing
        If data.PorCentroCoste AndAlso lineas.Rows.Count > 0 Then
            Dim ids As New List(Of Object)
            For Each r As DataRow In lineas.Rows : ids.Add(r("IDApunte")) : Next
            Dim fc As New Filter
            fc.Add(New InListFilterItem("IDApunte", ids.ToArray, FilterType.Numeric))
            If Length(data.IDCCosteDesde) > 0 Then fc.Add(New StringFilterItem("IDCentroCoste", FilterOperator.GreaterThanOrEqual, data.IDCCosteDesde))
            If Length(data.IDCCosteHasta) > 0 Then fc.Add(New StringFilterItem("IDCentroCoste", FilterOperator.LessThanOrEqual, data.IDCCosteHasta))
            If Length(data.IDCGestionDesde) > 0 Then fc.Add(New StringFilterItem("IDCentroGestion", FilterOperator.GreaterThanOrEqual, data.IDCGestionDesde))
            If Length(data.IDCGestionHasta) > 0 Then fc.Add(New StringFilterItem("IDCentroGestion", FilterOperator.LessThanOrEqual, data.IDCGestionHasta))
            centros = New DataEngine().Filter("tbDiarioContableCentro", fc)
        End If

        Dim niveles As New List(Of Integer)
        Dim mayores() As Boolean = {data.Mayor1, data.Mayor2, data.Mayor3, data.Mayor4, data.Mayor5, data.Mayor6}
        For i As Integer = 0 To 5
            If mayores(i) Then niveles.Add(i + 1)
        Next
        If data.Auxiliar OrElse niveles.Count = 0 Then niveles.Add(0)

        Dim importes() As String = {"ImpDebeA", "ImpHaberA", "SaldoA", "ImpDebeB", "ImpHaberB", "SaldoB"}
        Dim dt As New DataTable
        dt.Columns.Add("Cuenta", GetType(String))
        dt.Columns.Add("Nivel", GetType(Integer))
        dt.Columns.Add("DescCContable", GetType(String))
        dt.Columns.Add("IDCentroCoste", GetType(String))
        For Each c As String In importes
            dt.Columns.Add(c, GetType(Double))
        Next
        Dim filas As New Dictionary(Of String, DataRow)
        For Each linea As DataRow In lineas.Rows
            Dim cuenta As String = linea("IDCContable") & String.Empty
            Dim partes As New List(Of Object())
            If centros Is Nothing Then
                partes.Add(New Object() {String.Empty, Nz(linea("ImpApunteA"), 0), Nz(linea("ImpApunteB"), 0)})
            Else
                For Each c As DataRow In centros.Select("IDApunte=" & linea("IDApunte"))
                    partes.Add(New Object() {c("IDCentroCoste") & String.Empty, Nz(c("ImporteA"), 0), Nz(c("ImporteB"), 0)})
                Next
            End If
            For Each nivel As Integer In niveles
                If nivel > 0 AndAlso cuenta.Length < nivel Then Continue For
                Dim clave As String = IIf(nivel = 0, cuenta, Left(cuenta, nivel))
                For Each parte As Object() In partes
                    Dim k As String = clave & "|" & parte(0)
                    Dim dr As DataRow = Nothing
                    If Not filas.TryGetValue(k, dr) Then
                        dr = dt.NewRow
                        dr("Cuenta") = clave
                        dr("Nivel") = IIf(nivel = 0, cuenta.Length, nivel)
                        dr("IDCentroCoste") = parte(0)
                        For Each c As String In importes : dr(c) = 0 : Next
                        dt.Rows.Add(dr)
                        filas(k) = dr
                    End If
                    Dim a As Double = parte(1), b As Double = parte(2)
                    If a >= 0 Then dr("ImpDebeA") += a Else dr("ImpHaberA") += -a
                    If b >= 0 Then dr("ImpDebeB") += b Else dr("ImpHaberB") += -b
                    dr("SaldoA") += a
                    dr("SaldoB") += b
                Next
            Next
        Next

        If dt.Rows.Count > 0 Then
            Dim fp As New Filter
            fp.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
            Dim plan As DataTable = New DataEngine().Filter("tbPlanContable", fp, "IDCContable,DescCContable")
            Dim desc As New Dictionary(Of String, String)
            For Each p As DataRow In plan.Rows : desc(p("IDCContable") & String.Empty) = p("DescCContable") & String.Empty : Next
            For Each dr As DataRow In dt.Rows
                Dim d As String = Nothing
                If desc.TryGetValue(dr("Cuenta"), d) Then dr("DescCContable") = d
            Next
        End If

        Dim vista As New DataView(dt)
        If Length(data.Filtro) > 0 Then
            Dim condicion As String = System.Text.RegularExpressions.Regex.Replace(data.Filtro, "LEFT\(\s*Cuenta\s*,\s*(\d+)\s*\)", "SUBSTRING(Cuenta,1,$1)", System.Text.RegularExpressions.RegexOptions.IgnoreCase).Trim
            If condicion.StartsWith("and ", StringComparison.OrdinalIgnoreCase) Then condicion = condicion.Substring(4)
            vista.RowFilter = condicion
        End If
        vista.Sort = IIf(Length(data.Orden) > 0, data.Orden, "Cuenta")
        Return vista.ToTable
    End Function

End Class
