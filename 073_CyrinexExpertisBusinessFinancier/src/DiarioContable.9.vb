' Compares accounting balances with portfolio balances at a date, runs queries for an invoice
' total and a daily journal report, and builds opening balances of equity accounts for up to three
' chained fiscal years. RecuperarSaldoFecha loads a breakdown view, finds the default fiscal years
' that contain the date, runs SaldoDiario and SaldoCarteraFecha, and writes per-account totals
' into the breakdown rows. GetEjerciciosPatrimonioInfo returns the array that
' SaldosInicialCuentasPatrimonio reads from data.EjerciciosPatrimonio. Option Compare Text makes
' the string "=" comparisons below case-insensitive, including the account matching inside the
' lambdas.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class DiarioContable
    Inherits BusinessHelper

#Region " Métodos de negocio - RecuperarSaldoFecha "
    ''' <summary>
    ''' Returns the breakdown rows with SaldoContable, SaldoCartera and Diferencia filled in per
    ''' customer or supplier account; the view is chosen by data.Origen.
    ''' </summary>
    <Task()> Public Shared Function RecuperarSaldoFecha(ByVal data As DataSaldoCarteraFecha, ByVal services As ServiceProvider) As DataTable
        Dim de As New DataEngine
        Dim dtSaldos, dtSaldosB, dtSaldosC, dtDesglose As DataTable
        Dim strDesglose As String = String.Empty
        If data.Origen = enumOrigenDetalle.Cobro Then
            strDesglose = "CtlCIComparacionSaldoCobroFecha"
        ElseIf data.Origen = enumOrigenDetalle.Pago Then
            strDesglose = "CtlCIComparacionSaldoPagoFecha"
        End If

        ' The caller's filter limits which breakdown rows are loaded; those same rows are changed
        ' in place and returned, and nothing else runs when the view yields no rows.
        dtDesglose = de.Filter(strDesglose, data.Filtro)
        If Not IsNothing(dtDesglose) AndAlso dtDesglose.Rows.Count > 0 Then
            ' Matches the default fiscal year whose FechaDesde..FechaHasta range holds data.Fecha,
            ' inclusive at both ends. It is nested into fil2 so the same date conditions can be
            ' reused for both AIva queries.
            Dim fil As New Filter
            fil.Add(New BooleanFilterItem("Predeterminado", True))
            fil.Add(New DateFilterItem("FechaDesde", FilterOperator.LessThanOrEqual, data.Fecha))
            fil.Add(New DateFilterItem("FechaHasta", FilterOperator.GreaterThanOrEqual, data.Fecha))

            Dim dr As New EjercicioContable
            Dim fil2 As New Filter
            fil2.Add(fil)
            fil2.Add(New BooleanFilterItem("AIva", True))
            Dim IDEjercicio As String = String.Empty
            ' Only the first matching year is used; if none matches, IDEjercicio stays empty and
            ' that year's SaldoDiario call is skipped.
            Dim dt As DataTable = dr.Filter(fil2)
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                IDEjercicio = CStr(dt.Rows(0)("IDEjercicio"))
            End If
            ' Clearing and re-adding keeps the default and date conditions but flips AIva to find
            ' the second year.
            fil2.Clear()
            fil2.Add(fil)
            fil2.Add(New BooleanFilterItem("AIva", False))
            Dim IDEjercicioB As String = String.Empty
            Dim dt2 As DataTable = dr.Filter(fil2)
            If Not IsNothing(dt2) AndAlso dt2.Rows.Count > 0 Then
                IDEjercicioB = CStr(dt2.Rows(0)("IDEjercicio"))
            End If
            ' The decimal count of currency A is used to round the portfolio balance written
            ' below.
            Dim mon As MonedaCache = services.GetService(Of MonedaCache)
            Dim m As MonedaInfo = mon.MonedaA

            ' Especial works as a selector: True computes only the AIva=False year, False only the
            ' AIva=True year, and any other value computes both.
            If data.Especial <> enumBoolean.True AndAlso Length(IDEjercicio) > 0 Then
                Dim data1 As New DataSaldoDiario(IDEjercicio, data.Fecha)
                dtSaldos = ProcessServer.ExecuteTask(Of DataSaldoDiario, DataTable)(AddressOf SaldoDiario, data1, services)
            End If
            If data.Especial <> enumBoolean.False AndAlso Length(IDEjercicioB) > 0 Then
                Dim data2 As New DataSaldoDiario(IDEjercicioB, data.Fecha)
                dtSaldosB = ProcessServer.ExecuteTask(Of DataSaldoDiario, DataTable)(AddressOf SaldoDiario, data2, services)
            End If

            ' Clearing Filtro makes SaldoCarteraFecha return balances for all accounts; they are
            ' matched per account in the loop. The change stays on the caller's data object.
            data.Filtro = Nothing
            dtSaldosC = ProcessServer.ExecuteTask(Of DataSaldoCarteraFecha, DataTable)(AddressOf SaldoCarteraFecha, data, services)

            ' Para cada registro, calculamos la diferencia
            For Each dr1 As DataRow In dtDesglose.Select("Not CCClienteProveedor IS NULL")
                ' Rows without CCClienteProveedor are skipped by the Select above. Matching
                ' journal rows are summed and added to the SaldoContable already in the view, e.g.
                ' 100 plus rows of 30 and -10 gives 120.
                If data.Especial <> enumBoolean.True Then
                    If Not dtSaldos Is Nothing AndAlso dtSaldos.Rows.Count > 0 Then
                        Dim iTotal As Double
                        iTotal = dtSaldos.AsEnumerable().Where(Function(dr2 As DataRow) Not dr2.IsNull("CCClienteProveedor") AndAlso CStr(dr2("CCClienteProveedor")) = CStr(dr1("CCClienteProveedor"))) _
                             .Sum(Function(dr2 As DataRow) CDbl(dr2("SumaImporte")))
                        dr1("SaldoContable") += iTotal
                    End If
                End If
                If data.Especial <> enumBoolean.False Then
                    If Not dtSaldosB Is Nothing AndAlso dtSaldosB.Rows.Count > 0 Then
                        Dim iTotalB As Double
                        iTotalB = dtSaldosB.AsEnumerable().Where(Function(dr2 As DataRow) Not dr2.IsNull("CCClienteProveedor") AndAlso CStr(dr2("CCClienteProveedor")) = CStr(dr1("CCClienteProveedor"))) _
                             .Sum(Function(dr2 As DataRow) CDbl(dr2("SumaImporte")))
                        ' The second year's total is added on top, so with both years active
                        ' SaldoContable holds the view value plus both sums.
                        dr1("SaldoContable") += iTotalB
                    End If
                End If

                ' Unlike SaldoContable, SaldoCartera is replaced, not added to, and rounded to the
                ' currency's import decimals. It is left as loaded when dtSaldosC has no rows.
                If Not dtSaldosC Is Nothing AndAlso dtSaldosC.Rows.Count > 0 Then
                    Dim iTotalC As Double
                    iTotalC = dtSaldosC.AsEnumerable().Where(Function(dr2 As DataRow) Not dr2.IsNull("CCClienteProveedor") AndAlso CStr(dr2("CCClienteProveedor")) = CStr(dr1("CCClienteProveedor"))) _
                         .Sum(Function(dr2 As DataRow) CDbl(dr2("SaldoCartera")))
                    dr1("SaldoCartera") = xRound(iTotalC, m.NDecimalesImporte)
                End If
                ' Null balances count as 0. With SaldoContable 500 and SaldoCartera 200, a
                ' collection gives 300 and a payment gives 700.
                If data.Origen = enumOrigenDetalle.Cobro Then
                    ' saldo contable - saldo cartera
                    dr1("Diferencia") = Nz(dr1("SaldoContable"), 0) - Nz(dr1("SaldoCartera"), 0)
                Else
                    ' saldo contable + saldo cartera
                    dr1("Diferencia") = Nz(dr1("SaldoContable"), 0) + Nz(dr1("SaldoCartera"), 0)
                End If
            Next
        End If
        ' Returns the breakdown table untouched when the view returned no rows.
        Return dtDesglose
    End Function
#End Region

#Region " Métodos de negocio - RecuperarSaldoFechaDesglose "
    ''' <summary>
    ''' Sends the five values to the stored procedure by parameter name and returns its result set.
    ''' </summary>
    <Task()> Public Shared Function RecuperarSaldoFechaDesglose(ByVal data As DataSaldoCarteraDesglose, ByVal services As ServiceProvider) As DataTable
        Dim cm As System.Data.Common.DbCommand = AdminData.GetCommand()
        cm.CommandText = "sp_RecuperarSaldoFechaDesglose"
        cm.CommandType = CommandType.StoredProcedure

        Dim p01 As System.Data.Common.DbParameter
        p01 = cm.CreateParameter
        p01.ParameterName = "@strCliente"
        p01.Value = data.IDCliente
        cm.Parameters.Add(p01)

        Dim p02 As System.Data.Common.DbParameter
        p02 = cm.CreateParameter
        p02.ParameterName = "@strCContable"
        p02.Value = data.CContable
        cm.Parameters.Add(p02)

        Dim p03 As System.Data.Common.DbParameter
        p03 = cm.CreateParameter
        p03.ParameterName = "@strTitulo"
        p03.Value = data.Titulo
        cm.Parameters.Add(p03)

        Dim p04 As System.Data.Common.DbParameter
        p04 = cm.CreateParameter
        p04.ParameterName = "@Fecha"
        p04.Value = data.Fecha
        cm.Parameters.Add(p04)

        Dim p05 As System.Data.Common.DbParameter
        p05 = cm.CreateParameter
        p05.ParameterName = "@Especial"
        p05.Value = data.Especial
        cm.Parameters.Add(p05)

        Return AdminData.Execute(cm, ExecuteCommand.ExecuteReader)
    End Function
#End Region

#Region " Métodos de negocio - GetTotalFacturasAnoClie "
    ''' <summary>
    ''' Sums ImpTotalA of the client's sales invoices dated in data.AnoFecha. The year is written
    ''' into the SQL text as a literal, while the client goes in as a parameter.
    ''' </summary>
    <Task()> Public Shared Function GetTotalFacturasAnoClie(ByVal data As DataGetFacTotalClieAno, ByVal services As ServiceProvider) As Double
        Dim Imp As Double
        Dim cm As System.Data.Common.DbCommand = AdminData.GetCommand()
        cm.CommandText = " SELECT SUM(ImpTotalA) FROM tbFacturaVentaCabecera WHERE IDCliente = @IDCliente" _
                            & " AND YEAR(FechaFactura) = " & data.AnoFecha & " AND NOT ImpTotalA IS NULL"
        cm.CommandType = CommandType.Text

        Dim p01 As System.Data.Common.DbParameter
        p01 = cm.CreateParameter
        p01.ParameterName = "@IDCliente"
        p01.Value = data.IDCliente
        cm.Parameters.Add(p01)

        ' SUM yields NULL when no invoice matches; Nz turns that into 0.
        Imp = Nz(AdminData.Execute(cm, ExecuteCommand.ExecuteScalar), 0)

        Return Imp
    End Function
#End Region

#Region " Métodos de negocio - ObtenerDatosRptExtractoDiario "
    ''' <summary>
    ''' The values go to the procedure by position, so their order must match its parameter list.
    ''' </summary>
    <Task()> Public Shared Function ObtenerDatosRptExtractoDiario(ByVal data As DataRptExtractoDiario, ByVal services As ServiceProvider) As DataTable
        Return AdminData.Execute("sp_RptExtractoDiarioContable", False, _
                                    AdminData.ComposeFilter(data.Filtro), data.OrderBy, _
                                    data.MostrarSaldoCero, data.MonedaA, data.FechaDesde, data.FechaHasta)
    End Function

#End Region

#Region " Métodos de negocio - GetEjerciciosPatrimonioInfo "
    ''' <summary>
    ''' Returns the given year plus up to two earlier ones, each found through the previous entry's
    ''' IDEjercicioAnterior. An empty IDEjercicio leaves by Exit Function, so the result is Nothing
    ''' rather than an empty array.
    ''' </summary>
    <Task()> Public Shared Function GetEjerciciosPatrimonioInfo(ByVal IDEjercicio As String, ByVal services As ServiceProvider) As EjercicioPatrimonioInfo()
        ' Starts as a zero-length array; each found year is appended below.
        Dim arrDatos(-1) As EjercicioPatrimonioInfo

        If Length(IDEjercicio) = 0 Then Exit Function

        Dim Engine As New DataEngine

        Dim dtEjercicio As DataTable = Engine.Filter("vNegEjercicioPatrimonioInfo", New StringFilterItem("IDEjercicio", IDEjercicio))
        Dim EjercicioPatrimonioInfoEjercicioActual As New EjercicioPatrimonioInfo

        If dtEjercicio.Rows.Count > 0 Then

            EjercicioPatrimonioInfoEjercicioActual.IDEjercicio = IDEjercicio
            ' Missing months become -1 and a missing year 0.
            EjercicioPatrimonioInfoEjercicioActual.MesDesde = Nz(dtEjercicio.Rows(0)("MesDesde"), -1)
            EjercicioPatrimonioInfoEjercicioActual.MesHasta = Nz(dtEjercicio.Rows(0)("MesHasta"), -1)
            EjercicioPatrimonioInfoEjercicioActual.Año = Nz(dtEjercicio.Rows(0)("Año"), 0)
            If Length(dtEjercicio.Rows(0)("IDEjercicioAnterior")) > 0 Then
                EjercicioPatrimonioInfoEjercicioActual.IDEjercicioAnterior = CStr(dtEjercicio.Rows(0)("IDEjercicioAnterior"))
            End If

            ' Grows the array by one slot and fills the last one, keeping the order current,
            ' previous, before previous.
            ReDim Preserve arrDatos(arrDatos.Length)
            arrDatos(arrDatos.Length - 1) = EjercicioPatrimonioInfoEjercicioActual

        End If

        ' The lookup uses the previous year ID read from the entry just built.
        Dim IDEjercicioAnterior As String = EjercicioPatrimonioInfoEjercicioActual.IDEjercicioAnterior

        If Length(EjercicioPatrimonioInfoEjercicioActual.IDEjercicioAnterior) > 0 Then
            dtEjercicio = Engine.Filter("vNegEjercicioPatrimonioInfo", New StringFilterItem("IDEjercicio", IDEjercicioAnterior))
            EjercicioPatrimonioInfoEjercicioActual = New EjercicioPatrimonioInfo

            If dtEjercicio.Rows.Count > 0 Then
                EjercicioPatrimonioInfoEjercicioActual.IDEjercicio = IDEjercicioAnterior
                EjercicioPatrimonioInfoEjercicioActual.MesDesde = Nz(dtEjercicio.Rows(0)("MesDesde"), -1)
                EjercicioPatrimonioInfoEjercicioActual.MesHasta = Nz(dtEjercicio.Rows(0)("MesHasta"), -1)
                EjercicioPatrimonioInfoEjercicioActual.Año = Nz(dtEjercicio.Rows(0)("Año"), 0)
                If Length(dtEjercicio.Rows(0)("IDEjercicioAnterior")) > 0 Then
                    EjercicioPatrimonioInfoEjercicioActual.IDEjercicioAnterior = CStr(dtEjercicio.Rows(0)("IDEjercicioAnterior"))
                End If

                ReDim Preserve arrDatos(arrDatos.Length)
                arrDatos(arrDatos.Length - 1) = EjercicioPatrimonioInfoEjercicioActual

            End If
        End If
        Dim IDEjercicioAntesAnterior As String = EjercicioPatrimonioInfoEjercicioActual.IDEjercicioAnterior

        ' A lookup that found no row leaves its IDEjercicioAnterior unset by this code, so the
        ' chain normally stops there.
        If Length(EjercicioPatrimonioInfoEjercicioActual.IDEjercicioAnterior) > 0 Then
            dtEjercicio = Engine.Filter("vNegEjercicioPatrimonioInfo", New StringFilterItem("IDEjercicio", IDEjercicioAntesAnterior))
            EjercicioPatrimonioInfoEjercicioActual = New EjercicioPatrimonioInfo


            ' IDEjercicioAnterior is not read at this level, so the array never holds more than
            ' three entries.
            If dtEjercicio.Rows.Count > 0 Then
                EjercicioPatrimonioInfoEjercicioActual.IDEjercicio = IDEjercicioAntesAnterior
                EjercicioPatrimonioInfoEjercicioActual.MesDesde = Nz(dtEjercicio.Rows(0)("MesDesde"), -1)
                EjercicioPatrimonioInfoEjercicioActual.MesHasta = Nz(dtEjercicio.Rows(0)("MesHasta"), -1)
                EjercicioPatrimonioInfoEjercicioActual.Año = Nz(dtEjercicio.Rows(0)("Año"), 0)


                ReDim Preserve arrDatos(arrDatos.Length)
                arrDatos(arrDatos.Length - 1) = EjercicioPatrimonioInfoEjercicioActual
            End If
        End If
        Return arrDatos
    End Function

#End Region

#Region " Métodos de negocio - SaldosInicialCuentasPatrimonio "
    ''' <summary>
    ''' Builds one row per equity account with an expression for each given fiscal year, holding the
    ''' balance the balance evaluator computed for that expression. Without any years it falls
    ''' through and returns Nothing.
    ''' </summary>
    <Task()> Public Shared Function SaldosInicialCuentasPatrimonio(ByVal data As DataSaldosPatrimonio, ByVal services As ServiceProvider) As DataTable

        If Not data.EjerciciosPatrimonio Is Nothing AndAlso data.EjerciciosPatrimonio.Length > 0 Then

            Dim dtSaldos As New System.Data.DataTable
            dtSaldos.RemotingFormat = SerializationFormat.Binary

            dtSaldos.Columns.Add("IDCuentaPatrimonio", GetType(String))
            dtSaldos.Columns.Add("DescCuentaPatrimonio", GetType(String))
            dtSaldos.Columns.Add("Expresion", GetType(String))
            dtSaldos.Columns.Add("Ejercicio", GetType(String))
            dtSaldos.Columns.Add("SaldoA", GetType(String))

            ' NoRowsFilterItem yields an empty table with the template's columns, which is then
            ' filled with one line per account.
            Dim dtPlantillaBalance As DataTable = New PlantillaBalanceInforme().Filter(New NoRowsFilterItem)

            ' When the caller gives no accounts, all of them are loaded and stored back into data.
            If data.CuentasPatrimonio Is Nothing OrElse data.CuentasPatrimonio.Rows.Count = 0 Then
                data.CuentasPatrimonio = New CuentasPatrimonio().Filter
            End If

            For Each drCP As DataRow In data.CuentasPatrimonio.Rows
                ' Texto is set to the expression so each evaluated line can later be found again
                ' by the account's expression.
                If Length(drCP("Expresion")) > 0 Then
                    Dim drPlantillaBalance As DataRow
                    drPlantillaBalance = dtPlantillaBalance.NewRow
                    drPlantillaBalance("DH") = "D"
                    drPlantillaBalance("Texto") = drCP("Expresion")
                    drPlantillaBalance("Expresion") = drCP("Expresion")
                    drPlantillaBalance("Tipo") = enumtbTipo.Ninguno

                    dtPlantillaBalance.Rows.Add(drPlantillaBalance)
                End If
            Next

            ' GenerateError is raised when no account has an expression, since the template would
            ' be empty.
            If dtPlantillaBalance.Rows.Count = 0 Then
                ApplicationService.GenerateError("Debe indicar en el Mnto. de Cuentas de Patrimonio alguna cuenta y su expresión.")
            End If

            ' One single-column option set serves all years; only the year and months change
            ' inside the loop.
            Dim _Options As New BalancePersonalizadoInfoRequest
            _Options.TipoBalance = 0
            _Options.TipoFecha = 0
            _Options.TipoInforme = 1
            _Options.TipoMoneda = 0
            _Options.TipoPeriodo = 0
            _Options.OmitirNoOficial = True
            _Options.NColumnas = 1

            Dim _Evaluador As ScriptEvaluador = New ScriptEvaluador()

            For Each _EjercicioPatrimonioInfo As DiarioContable.EjercicioPatrimonioInfo In data.EjerciciosPatrimonio

                _Options.EjercicioActual = _EjercicioPatrimonioInfo.IDEjercicio
                _Options.MesDesde = 0
                _Options.MesHasta = 0

                _Options.PlantillaBalance = dtPlantillaBalance

                ' The evaluator runs once per year over the same template.
                Dim _BalancePersonalizadoInfoResult As BalancePersonalizadoInfoResult = _Evaluador.PrepararBalancePersonalizado(_Options)

                ' A year whose result template has no rows adds nothing to the output.
                If _BalancePersonalizadoInfoResult.PlantillaBalance.Rows.Count > 0 Then
                    For Each drDataCuentasPatrimonio As DataRow In data.CuentasPatrimonio.Rows
                        If Length(drDataCuentasPatrimonio("Expresion")) > 0 Then
                            Dim drSaldos As DataRow
                            drSaldos = dtSaldos.NewRow()
                            drSaldos("Ejercicio") = _EjercicioPatrimonioInfo.IDEjercicio
                            drSaldos("IDCuentaPatrimonio") = drDataCuentasPatrimonio("IDCuentaPatrimonio")
                            drSaldos("DescCuentaPatrimonio") = drDataCuentasPatrimonio("DescCuentaPatrimonio")
                            drSaldos("Expresion") = drDataCuentasPatrimonio("Expresion")
                            ' SaldoA defaults to 0 when no line matches. The column is typed
                            ' String, so balances are stored as text.
                            drSaldos("SaldoA") = 0
                            ' Lookup by quoted expression; if two accounts share an expression,
                            ' both get the first matching line's Saldo1.
                            Dim drsPlantillaBalance As DataRow() = _
                                _BalancePersonalizadoInfoResult.PlantillaBalance.Select("Texto=" + Quoted(CStr(drSaldos("Expresion"))))
                            If Not drsPlantillaBalance Is Nothing AndAlso drsPlantillaBalance.Length > 0 Then
                                drSaldos("SaldoA") = drsPlantillaBalance(0)("Saldo1")
                            End If
                            dtSaldos.Rows.Add(drSaldos)
                        End If
                    Next drDataCuentasPatrimonio
                End If
            Next

            Return dtSaldos
        End If

    End Function
#End Region

End Class
