' Computes per-year balances for equity accounts, copies an existing journal entry into a new
' proposal entry with its analytic lines, and builds the SQL for currency regularization. The two
' balance functions follow the same path: they load the equity accounts if none were passed, turn
' each account expression into a template row, run the template through ScriptEvaluador once per
' year, and find each account's figure in the result by matching the template text. The copy
' function reads the source entry and its analytic rows, gives up if the destination year is
' closed, and re-keys the copied lines with negative IDs. The SQL function works out which year
' IDs to query, normalises the exchange rate and composes a grouped query. Option Compare Text
' makes VB string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.Runtime.CompilerServices
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports System.Linq


Partial Public Class DiarioContable
    Inherits BusinessHelper

    ''' <summary>
    ''' Returns one row per year and per equity account that has an ExpresionTotIngresoGasto,
    ''' holding that expression's balance for the year.
    ''' </summary>
    <Task()> Public Shared Function SaldosTotalIngresoGastoCuentasPatrimonio(ByVal data As DataSaldosPatrimonio, ByVal services As ServiceProvider) As DataTable
        ' When no years are given, execution reaches End Function without a Return, so the caller
        ' receives Nothing.
        If Not data.EjerciciosPatrimonio Is Nothing AndAlso data.EjerciciosPatrimonio.Length > 0 Then
            Dim dt As New DataTable
            dt.RemotingFormat = SerializationFormat.Binary
            dt.Columns.Add("IDCuentaPatrimonio", GetType(String))
            dt.Columns.Add("DescCuentaPatrimonio", GetType(String))
            dt.Columns.Add("Expresion", GetType(String))
            dt.Columns.Add("Ejercicio", GetType(String))
            ' SaldoA is a String column, so the numeric balances are stored as text.
            dt.Columns.Add("SaldoA", GetType(String))

            ' The template table is used for its columns only. Every row it gets is added below.
            Dim plt As DataTable = New PlantillaBalanceInforme().Filter(New NoRowsFilterItem, , )

            If data.CuentasPatrimonio Is Nothing OrElse data.CuentasPatrimonio.Rows.Count = 0 Then
                ' The loaded table is written back into data, so the caller's object keeps the
                ' accounts that were used.
                data.CuentasPatrimonio = New CuentasPatrimonio().Filter
            End If

            Dim dr As DataRow
            For Each dr In data.CuentasPatrimonio.Rows
                ' The expression goes into both Texto and Expresion. Texto is the key used later
                ' to find the evaluated row. If two accounts share an expression, both get the
                ' first matching row's balance.
                If Length(dr("ExpresionTotIngresoGasto")) > 0 Then
                    Dim drP As DataRow = plt.NewRow
                    drP("DH") = "D"
                    drP("Texto") = dr("ExpresionTotIngresoGasto")
                    drP("Expresion") = dr("ExpresionTotIngresoGasto")
                    drP("Tipo") = enumtbTipo.Cabecera
                    plt.Rows.Add(drP)
                End If
            Next

            ' This runs when no account has an expression, before any evaluation is attempted.
            If plt.Rows.Count = 0 Then ApplicationService.GenerateError("Debe indicar en el Mnto. de Cuentas de Patrimonio alguna cuenta y su expresión.")

            ' The request is built once and reused for every year. Only the year, month range and
            ' template change inside the loop.
            Dim req As New BalancePersonalizadoInfoRequest
            req.TipoBalance = enumbpTipoBalance.Trial
            req.TipoFecha = enumbpTipoFecha.FechaApunte
            req.TipoInforme = enumbpTipoInforme.EstadoBalance
            req.TipoMoneda = enumbpTipoMoneda.MonedaA
            req.TipoPeriodo = enumbpTipoPeriodo.Anual
            req.OmitirNoOficial = True
            ' With one column requested, the balance is read from Saldo1 below.
            req.NColumnas = 1

            Dim sce As New ScriptEvaluador
            For Each ejer As EjercicioPatrimonioInfo In data.EjerciciosPatrimonio
                req.EjercicioActual = ejer.IDEjercicio
                ' MesDesde is fixed at 0 here, while SaldosPorCambioPatrimonio uses the year's own
                ' MesDesde.
                req.MesDesde = 0
                req.MesHasta = ejer.MesHasta
                req.PlantillaBalance = plt
                Dim bilb As BalancePersonalizadoInfoResult = sce.PrepararBalancePersonalizado(req)

                ' A year whose evaluation returns an empty template adds no rows at all, not rows
                ' with zero balances.
                If bilb.PlantillaBalance.Rows.Count > 0 Then
                    Dim r As DataRow
                    For Each r In data.CuentasPatrimonio.Rows
                        If Length(r("ExpresionTotIngresoGasto")) > 0 Then

                            Dim dr2 As DataRow = dt.NewRow

                            dr2("Ejercicio") = ejer.IDEjercicio
                            dr2("IDCuentaPatrimonio") = r("IDCuentaPatrimonio")
                            dr2("DescCuentaPatrimonio") = r("DescCuentaPatrimonio")
                            dr2("Expresion") = r("ExpresionTotIngresoGasto")
                            ' Stays 0 when the evaluated template has no row whose Texto equals
                            ' this expression.
                            dr2("SaldoA") = 0

                            Dim filtro() As DataRow = bilb.PlantillaBalance.Select("Texto=" & Quoted(dr2("Expresion")))
                            If Not filtro Is Nothing AndAlso filtro.Length > 0 Then
                                dr2("SaldoA") = filtro(0)("Saldo1")
                            End If

                            dt.Rows.Add(dr2)
                        End If
                    Next
                End If
            Next
            Return dt
        End If
    End Function

    'Este Saldo es el que podemos obtener en el informe "Saldo por cambio en el Patrimonio"
    <Task()> Public Shared Function SaldosPorCambioPatrimonio(ByVal data As DataSaldosPatrimonio, ByVal services As ServiceProvider) As DataTable
        ' As in the function above, a missing or empty year list ends without a Return and yields
        ' Nothing.
        If Not data.EjerciciosPatrimonio Is Nothing AndAlso data.EjerciciosPatrimonio.Length > 0 Then
            Dim dt As New DataTable
            dt.RemotingFormat = SerializationFormat.Binary
            dt.Columns.Add("IDCuentaPatrimonio", GetType(String))
            dt.Columns.Add("DescCuentaPatrimonio", GetType(String))
            dt.Columns.Add("Expresion", GetType(String))
            dt.Columns.Add("IDCambioPatrimonio", GetType(String))
            dt.Columns.Add("Ejercicio", GetType(String))
            dt.Columns.Add("SaldoA", GetType(String))

            Dim plt As DataTable = New PlantillaBalanceInforme().Filter(New NoRowsFilterItem, , )

            If data.CuentasPatrimonio Is Nothing OrElse data.CuentasPatrimonio.Rows.Count = 0 Then
                data.CuentasPatrimonio = New CuentasPatrimonio().Filter
            End If

            Dim dr As DataRow
            For Each dr In data.CuentasPatrimonio.Rows
                If Length(dr("Expresion")) > 0 Then
                    Dim drP As DataRow = plt.NewRow
                    drP("DH") = "D"
                    drP("Texto") = dr("Expresion")
                    drP("Expresion") = dr("Expresion")
                    drP("Tipo") = enumtbTipo.Cabecera

                    plt.Rows.Add(drP)
                End If
            Next

            If plt.Rows.Count = 0 Then ApplicationService.GenerateError("Debe indicar en el Mnto. de Cuentas de Patrimonio alguna cuenta y su expresión.")

            Dim req As New BalancePersonalizadoInfoRequest
            req.TipoBalance = enumbpTipoBalance.Trial
            req.TipoFecha = enumbpTipoFecha.FechaApunte
            req.TipoInforme = enumbpTipoInforme.EstadoBalance
            req.TipoMoneda = enumbpTipoMoneda.MonedaA
            req.TipoPeriodo = enumbpTipoPeriodo.Anual
            req.OmitirNoOficial = True
            ' One result column is requested per equity-change row. The columns are read back by
            ' position through contador.
            req.NColumnas = data.CambiosPatrimonio.Rows.Count
            ' This flag is what makes the evaluator split balances by equity change; the previous
            ' function does not set it.
            req.PorCambioPatrimonio = True

            Dim sce As New ScriptEvaluador
            For Each ejer As EjercicioPatrimonioInfo In data.EjerciciosPatrimonio
                req.EjercicioActual = ejer.IDEjercicio
                req.MesDesde = ejer.MesDesde
                req.MesHasta = ejer.MesHasta
                req.PlantillaBalance = plt

                Dim bilb As BalancePersonalizadoInfoResult = sce.PrepararBalancePersonalizado(req)
                If bilb.PlantillaBalance.Rows.Count > 0 Then
                    Dim filaCP As DataRow
                    For Each filaCP In data.CuentasPatrimonio.Rows
                        ' contador restarts for each account so that it tracks the position of the
                        ' change row within CambiosPatrimonio.
                        Dim contador As Integer = 0
                        Dim filaCAP As DataRow
                        For Each filaCAP In data.CambiosPatrimonio.Rows
                            ' Accounts without an Expresion produce nothing. contador still
                            ' advances, so positions stay aligned.
                            If Length(filaCP("Expresion")) > 0 Then
                                Dim dr2 As DataRow = dt.NewRow

                                dr2("Ejercicio") = ejer.IDEjercicio
                                dr2("IDCuentaPatrimonio") = filaCP("IDCuentaPatrimonio")
                                dr2("DescCuentaPatrimonio") = filaCP("DescCuentaPatrimonio")
                                dr2("Expresion") = filaCP("Expresion")
                                dr2("IDCambioPatrimonio") = filaCAP("IDCambioPatrimonio")
                                dr2("SaldoA") = 0

                                Dim filtro() As DataRow = bilb.PlantillaBalance.Select("Texto=" & Quoted(dr2("Expresion")))
                                If Not filtro Is Nothing AndAlso filtro.Length > 0 Then
                                    ' The column name is Saldo plus the zero-based change
                                    ' position. For example, with three change rows the values
                                    ' come from Saldo0, Saldo1 and Saldo2. Nz turns a null cell
                                    ' into 0.
                                    dr2("SaldoA") = Nz(filtro(0)("Saldo" & contador), 0)
                                End If

                                dt.Rows.Add(dr2)
                            End If
                            contador += 1
                        Next
                    Next
                End If
            Next
            Return dt
        End If
    End Function

    ''' <summary>
    ''' Builds a copy of an existing entry in memory for the destination year. Nothing is saved
    ''' here. Returns Nothing when the origin year or entry number is missing, or when the
    ''' destination year is closed.
    ''' </summary>
    <Task()> Public Shared Function PropuestaCopiaAsiento(ByVal data As DataPropuestaCopiaAsiento, ByVal services As ServiceProvider) As DataPropuestaCopiaAsiento
        If Not data Is Nothing AndAlso Length(data.IDEjercicioOrigen) > 0 AndAlso data.NAsientoOrigen > 0 Then
            ' With no destination given, the copy goes into the same year as the origin.
            If Length(data.IDEjercicioDestino) = 0 Then data.IDEjercicioDestino = data.IDEjercicioOrigen

            ' Obtiene el asiento de origen
            Dim f As New Filter
            f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicioOrigen))
            f.Add(New NumberFilterItem("NAsiento", data.NAsientoOrigen))


            ' These are the origin entry's lines, read from the vFrmAsientoNuevo view by year and
            ' entry number.
            Dim oDs As DataTable = New DataEngine().Filter("vFrmAsientoNuevo", f)
            Dim parConta As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()
            Dim oTableAna As DataTable
            If parConta.AplicarAnalitica Then
                ' The OR filter collects the analytic rows of every origin line in one query. If
                ' no line has an IDApunte, oTableAna stays Nothing and no analytic rows are
                ' copied.
                Dim oFilt As Filter = New Filter(FilterUnionOperator.Or)
                For Each oDr As DataRow In oDs.Rows
                    If Length(oDr("IDApunte")) > 0 Then
                        oFilt.Add(New NumberFilterItem("IDApunte", oDr("IDApunte")))
                    End If
                Next
                If oFilt.Count > 0 Then oTableAna = New DiarioContableCentro().Filter(oFilt)
            End If
            ' Verifica si el ejercicio de destino
            ' esta cerrado
            If ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf EjercicioContable.EjercicioCerrado, data.IDEjercicioDestino, services) Then Return Nothing

            ' Clone copies only the table structure, so data.Asiento and data.Analitica start
            ' empty with the source schemas.
            data.Asiento = oDs.Clone
            If parConta.AplicarAnalitica AndAlso Not oTableAna Is Nothing Then data.Analitica = oTableAna.Clone()

            ' The destination entry number is obtained once, so every copied line shares the same
            ' NAsiento.
            Dim NAsiento As Integer = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.IncNAsiento, data.IDEjercicioDestino, services)

            If oDs.Rows.Count > 0 Then
                Dim Rows As List(Of DataRow) = (From DataRow In oDs Select DataRow).ToList()

                ' Copied lines get temporary negative IDApunte values -1, -2, -3 and so on, in
                ' order. The analytic rows of the second origin line, for example, are re-keyed to
                ' -2, which keeps them linked to their new line.
                Dim contador As Integer = -1

                Dim oBDC As New Cyrinex.Expertis.Business.Financiero.DiarioContable
                For Each oDr As DataRow In Rows

                    Dim drNew As DataRow = data.Asiento.NewRow
                    ' All source values are copied first, and the key, status and origin fields
                    ' are then overwritten.
                    drNew.ItemArray = oDr.ItemArray
                    drNew("MesCierre") = DBNull.Value
                    drNew("IDEjercicio") = data.IDEjercicioDestino
                    drNew("IDApunte") = contador
                    drNew("IDTipoApunte") = enumDiarioTipoApunte.tbAsiento
                    ' The account business rule is run on the new row, and the row it returns
                    ' replaces drNew, so later assignments apply to that row.
                    drNew = oBDC.ApplyBusinessRule("IDCContable", oDr("IDCContable"), drNew)

                    If Length(data.FechaApunte) = 0 Then
                        ' Without a requested date, the copy is dated today through the same
                        ' FechaApunte business rule.
                        drNew = oBDC.ApplyBusinessRule("FechaApunte", Today, drNew)
                    Else
                        drNew = oBDC.ApplyBusinessRule("FechaApunte", data.FechaApunte, drNew)
                    End If
                    drNew("NAsiento") = NAsiento
                    drNew("IDDocumento") = DBNull.Value
                    drNew("NDocumento") = DBNull.Value
                    drNew("TipoGeneracion") = enumTipoGeneracionApunte.Manual
                    data.Asiento.Rows.Add(drNew)

                    ' Si la la cuenta Lleva Analítica Obtiene el apunte de analítica asociado
                    If (parConta.AplicarAnalitica AndAlso Not oTableAna Is Nothing AndAlso _
                        (Nz(drNew("CuentaAnalitica"), False) OrElse parConta.AnaliticaTipo = enumGestionAnalitica.gaCentroCoste)) Then
                        ' The lookup uses the origin line's IDApunte, because drNew already holds
                        ' the negative temporary ID.
                        Dim NApunte As Integer = CInt(oDr("IDApunte"))
                        Dim rowsAnalitica As List(Of DataRow) = (From DataRowRow In oTableAna Where DataRowRow("IDApunte") = NApunte _
                                                                 Select DataRowRow).ToList()
                        If Not rowsAnalitica Is Nothing AndAlso rowsAnalitica.Count > 0 Then
                            For Each odrAnalitica As DataRow In rowsAnalitica
                                Dim drAnalitica As DataRow = data.Analitica.NewRow
                                drAnalitica.ItemArray = odrAnalitica.ItemArray
                                drAnalitica("IDApunte") = contador
                                data.Analitica.Rows.Add(drAnalitica)
                            Next
                        End If
                    End If

                    contador -= 1
                Next

            End If

            Return data

        End If

    End Function

    ''' <summary>
    ''' Returns, without running it, a SQL query of foreign-currency balances per year and account
    ''' up to data.Fecha whose rounded book amount differs from the foreign amount revalued at
    ''' data.CambioDivisa.
    ''' </summary>
    <Task()> Public Shared Function GetSqlRegularizacionDivisas(ByVal data As DataGetSqlRegularizacionDivisas, ByVal services As ServiceProvider) As String
        Dim sql As String
        Dim IDEjercicioDiv As String = String.Empty
        Dim IDEjercicioA As String = String.Empty

        Dim parConta As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
        ' Under multiple accounting, two years are queried. If the given year is not tributary, it
        ' is paired with its IDEjercicioTributario. If it is tributary, it is paired with the
        ' first year that points to it.
        If parConta.ContabilidadMultiple Then
            Dim ecService As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
            Dim eci As EjercicioContableInfo = ecService.GetEntity(data.IDEjercicio)
            If Not eci.EjercicioTributario Then
                IDEjercicioDiv = data.IDEjercicio
                IDEjercicioA = eci.IDEjercicioTributario
            Else
                IDEjercicioA = data.IDEjercicio
                Dim dt As DataTable = AdminData.GetData("tbMaestroEjercicio", New StringFilterItem("IDEjercicioTributario", data.IDEjercicio))
                If dt.Rows.Count > 0 Then
                    IDEjercicioDiv = dt.Rows(0)("IDEjercicio")
                End If
            End If
        Else
            ' With single accounting, IDEjercicioA is left as String.Empty and only IDEjercicioDiv
            ' comes from the data.
            IDEjercicioDiv = data.IDEjercicio
        End If

        ' monedainfo is used only for NDecimalesImporte, the rounding precision in the HAVING
        ' clause.
        Dim monedainfo As MonedaInfo = ProcessServer.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, data.Fecha, services)
        ' The string returned by GetEsquemaBD becomes the prefix of the fCContableDobleAsiento
        ' call in the SELECT.
        Dim MonedaA As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Comunes.GetEsquemaBD, Nothing, services)
        Dim cambioDivisa As String = data.CambioDivisa
        cambioDivisa = Replace(cambioDivisa, ",", ".")
        ' The rate is normalised to an invariant literal before being put into the SQL. For
        ' example, "1,25" becomes "1.25". A value that cannot be parsed makes Decimal.Parse throw.
        cambioDivisa = Decimal.Parse(cambioDivisa, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
        ' Marca joins year and account with '@'. The inner join's Divisa <> MonedaA condition
        ' drops lines booked in the year's own currency.
        sql = "SELECT (vCtlCIDiarioCont.IDEjercicio + '@' + vCtlCIDiarioCont.IDCContable) AS Marca, " & _
            "vCtlCIDiarioCont.IDEjercicio, vCtlCIDiarioCont.IDCContable, " & _
            "SUM(vCtlCIDiarioCont.ImpApunteA) AS ImpApunteA, " & _
            "tbMaestroEjercicio.MonedaA, " & _
            " MIN(MonedaA.Abreviatura) AS AbreviaturaA, " & _
            "SUM(vCtlCIDiarioCont.ImpDivisa) AS ImpDivisa, vCtlCIDiarioCont.Divisa, " & _
            "MIN(MonedaDivisa.Abreviatura) AS AbreviaturaDivisa, " & _
            "  CAST(" & cambioDivisa & " AS NUMERIC(23,8)) AS CambioA, " & _
            " SUM(vCtlCIDiarioCont.ImpDivisa) * CAST(" & cambioDivisa & " AS NUMERIC(23,8)) AS ImpCambioA,  " & _
             MonedaA & ".fCContableDobleAsiento(vCtlCIDiarioCont.IDCContable) AS DobleAsiento " & _
            "FROM " & _
            "        vCtlCIDiarioCont INNER JOIN " & _
            "                      tbMaestroEjercicio ON vCtlCIDiarioCont.IDEjercicio = tbMaestroEjercicio.IDEjercicio AND  " & _
            "                      vCtlCIDiarioCont.Divisa <> tbMaestroEjercicio.MonedaA LEFT OUTER JOIN  " & _
            "                       tbPlanContable ON vCtlCIDiarioCont.IDEjercicio = tbPlanContable.IDEjercicio AND  " & _
            "                       vCtlCIDiarioCont.IDCContable = tbPlanContable.IDCContable LEFT OUTER JOIN  " & _
            "                      tbMaestroMoneda AS MonedaDivisa ON vCtlCIDiarioCont.Divisa = MonedaDivisa.IDMoneda LEFT OUTER JOIN  " & _
            "                      tbMaestroMoneda AS MonedaA ON tbMaestroEjercicio.MonedaA = MonedaA.IDMoneda  " & _
            "WHERE (vCtlCIDiarioCont.IDEjercicio = " & Quoted(IDEjercicioDiv) & " OR vCtlCIDiarioCont.IDEjercicio = " & Quoted(IDEjercicioA) & ")"

        ' The date is inserted as yyyyMMdd and the comparison is inclusive, so lines on data.Fecha
        ' are counted.
        sql = sql & " AND vCtlCIDiarioCont.FechaApunte <= " & Quoted(Format(data.Fecha, "yyyyMMdd")) & " "
        sql = sql & " AND vCtlCIDiarioCont.Divisa = " & Quoted(data.IDDivisa)

        If Not data.Filtro Is Nothing AndAlso data.Filtro.Count > 0 Then
            ' Extra caller criteria are appended through AdminData.ComposeFilter after the fixed
            ' conditions.
            sql = sql & " AND " & AdminData.ComposeFilter(data.Filtro)
        End If

        sql = sql & " GROUP BY vCtlCIDiarioCont.IDEjercicio, vCtlCIDiarioCont.IDCContable, vCtlCIDiarioCont.Divisa, tbMaestroEjercicio.MonedaA"
        ' Only accounts needing regularization are kept. For example, with 2 decimals, an
        ' ImpApunteA sum of 100.00 against ImpDivisa 80 at 1.25 gives 100.00 and is dropped. At a
        ' rate of 1.3 the revalued amount is 104.00, so the account is returned.
        sql = sql & " HAVING Round(SUM(vCtlCIDiarioCont.ImpApunteA), " & monedainfo.NDecimalesImporte & ") <> Round(SUM(vCtlCIDiarioCont.ImpDivisa) * CAST(" & cambioDivisa & " AS NUMERIC(23,8)), " & monedainfo.NDecimalesImporte & ")"
        Return sql
    End Function

End Class
