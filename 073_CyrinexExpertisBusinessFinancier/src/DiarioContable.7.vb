' Builds and runs SQL that returns account balances for one fiscal year from the accounting
' journal, each sum scaled by a percentage. CuentaSaldoGeneralPorMeses and
' AgrupacionCuentaSaldoGeneral build query text with @...@ and #...# placeholders. They add filter
' fragments from Configurar... tasks run through ExecuteTask, then pass the text and the same
' DataGetSaldoContable to ReemplazarParametrosConsulta before GetData runs it.
' CuentaSaldoCentroGestion fills its own placeholders instead. In the first two, whether any cost
' centre, management centre or analytic level bound is set decides which columns and sources are
' used.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer
Imports Cyrinex.Expertis.Engine.DAL.AdminData
Imports Cyrinex.Expertis.Engine
Imports System.Data

Partial Public Class DiarioContable
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Shared Function CuentaSaldoGeneralPorMeses(ByVal data As DataGetSaldoContable, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As System.Data.DataTable

        ' Proceso central del apartado de saldos. Hay establecido un proceso condicional para consultas analíticas esperado y una construcción de una consulta por obra

        ' Obtiene el filtro por obra que se va a incluir dentro de la consulta general
        Dim dataObra As DataConstruirConsulta = ExecuteTask(Of DataGetSaldoContable, DataConstruirConsulta)(AddressOf ConfigurarConsultaPorObra, data, services)
        ' Obtiene el filtro por analitica solo de las dimensiones transversales
        Dim dataAnalitico As DataConstruirConsulta = ExecuteTask(Of DataGetSaldoContable, DataConstruirConsulta)(AddressOf ConfigurarConsultaAnalitica, data, services)

        Dim sqlCreacionTablaCuentaSaldoGeneralPorMeses As String = String.Empty

        Dim sqlSelect, sqlFrom As String

        sqlFrom = String.Empty
        sqlSelect = String.Empty

        Dim sqlWhere As String
        Dim sqlGroupBy As String
        sqlGroupBy = String.Empty
        Dim sqlCampos As String

        ' Levels 1 to 6 group by the first i characters of the account; level 7 groups by the full
        ' account.
        For i As Integer = 1 To 7
            If i = 7 Then
                sqlSelect = "SELECT @strViewSource@.Cuenta," & vbNewLine
            Else
                sqlSelect = "SELECT left(@strViewSource@.Cuenta,@i@) as Cuenta,"
            End If
            sqlCampos = String.Empty
            ' Emits one column per month, [0] through [12], plus [kD] and [kH] debit and credit
            ' columns when no centre or analytic bound is set.
            For k As Integer = 0 To 12
                sqlCampos = sqlCampos & "@Porcentaje@ * SUM(@strViewSource@.[@j@]) AS [@j@]," & vbNewLine

                ' Añadimos el debe y el haber
                If Length(data.IDCentroCosteDesde) = 0 AndAlso _
                    Length(data.IDCentroCosteHasta) = 0 AndAlso _
                    Length(data.IDCentroGestionDesde) = 0 AndAlso Length(data.IDCentroGestionHasta) = 0 AndAlso _
                    Length(data.NivelAnalitica1Desde) = 0 AndAlso Length(data.NivelAnalitica1Hasta) = 0 AndAlso _
                    Length(data.NivelAnalitica2Desde) = 0 AndAlso Length(data.NivelAnalitica2Hasta) = 0 AndAlso _
                    Length(data.NivelAnalitica3Desde) = 0 AndAlso Length(data.NivelAnalitica3Hasta) = 0 AndAlso _
                    Length(data.NivelAnalitica4Desde) = 0 AndAlso Length(data.NivelAnalitica4Hasta) = 0 AndAlso _
                    Length(data.NivelAnalitica5Desde) = 0 AndAlso Length(data.NivelAnalitica5Hasta) = 0 Then
                    ' These columns appear only when every centre and analytic bound is empty.
                    ' That is the same case in which GetViewNameCuentaSaldoGeneralPorMeses adds
                    ' neither CC nor NivelAnalitica to the view name.
                    sqlCampos = sqlCampos & "@Porcentaje@ * SUM(@strViewSource@.[@j@D]) AS [@j@D]," & vbNewLine
                    sqlCampos = sqlCampos & "@Porcentaje@ * SUM(@strViewSource@.[@j@H]) AS [@j@H]," & vbNewLine
                End If
                ' Runs on each pass, so only the columns just appended still hold @j@. Earlier
                ' months already carry their own number, e.g. pass k=3 turns only "[@j@]" into
                ' "[3]".
                sqlCampos = Strings.Replace(sqlCampos, "@j@", k)
            Next
            ' Saldo has no trailing comma, so the optional SaldoD and SaldoH columns below carry a
            ' leading comma instead.
            sqlCampos = sqlCampos & "@Porcentaje@ * SUM(@strViewSource@.[Saldo]) AS [Saldo]" & vbNewLine
            If Length(data.IDCentroCosteDesde) = 0 AndAlso _
            Length(data.IDCentroCosteHasta) = 0 AndAlso _
            Length(data.IDCentroGestionDesde) = 0 AndAlso Length(data.IDCentroGestionHasta) = 0 AndAlso _
            Length(data.NivelAnalitica1Desde) = 0 AndAlso Length(data.NivelAnalitica1Hasta) = 0 AndAlso _
            Length(data.NivelAnalitica2Desde) = 0 AndAlso Length(data.NivelAnalitica2Hasta) = 0 AndAlso _
            Length(data.NivelAnalitica3Desde) = 0 AndAlso Length(data.NivelAnalitica3Hasta) = 0 AndAlso _
            Length(data.NivelAnalitica4Desde) = 0 AndAlso Length(data.NivelAnalitica4Hasta) = 0 AndAlso _
            Length(data.NivelAnalitica5Desde) = 0 AndAlso Length(data.NivelAnalitica5Hasta) = 0 Then
                sqlCampos = sqlCampos & ", @Porcentaje@ * SUM(@strViewSource@.[SaldoD]) AS [SaldoD]" & vbNewLine
                sqlCampos = sqlCampos & ", @Porcentaje@ * SUM(@strViewSource@.[SaldoH]) AS [SaldoH]" & vbNewLine
            End If

            sqlSelect = sqlSelect & sqlCampos
            sqlFrom = " FROM @strViewSource@"
            sqlWhere = " WHERE @strViewSource@.IdEjercicio=@IDEjercicio@"
            ' The obra and analytic fragments are appended unchanged after the exercise condition,
            ' so each one must begin with its own AND. Their FROM parts are not used here.
            If Length(dataObra.strWHERE) > 0 Then sqlWhere = sqlWhere & dataObra.strWHERE & vbNewLine
            If Length(dataAnalitico.strWHERE) > 0 Then sqlWhere = sqlWhere & dataAnalitico.strWHERE & vbNewLine

            If i = 7 Then
                sqlGroupBy = " GROUP BY @strViewSource@.Cuenta" & vbNewLine
            Else
                sqlGroupBy = " GROUP BY left(@strViewSource@.Cuenta,@i@)" & vbNewLine
            End If

            ' UNION, unlike UNION ALL, drops identical rows. For an account such as "43", levels 2
            ' to 7 all yield Cuenta "43" with the same sums, so only one row survives.
            sqlCreacionTablaCuentaSaldoGeneralPorMeses = sqlCreacionTablaCuentaSaldoGeneralPorMeses & sqlSelect & sqlFrom & sqlWhere & sqlGroupBy & _
            IIf(i = 7, "", "UNION ") & vbNewLine

            ' @i@ is replaced across the accumulated text after each level. This is only correct
            ' because earlier levels already had their own number substituted on earlier passes.
            sqlCreacionTablaCuentaSaldoGeneralPorMeses = Strings.Replace(sqlCreacionTablaCuentaSaldoGeneralPorMeses, "@i@", i)
        Next

        ' Elige la vista que se va a emplear para ejecutar los saldos
        Dim strViewSource As String = _
            ExecuteTask(Of DataGetSaldoContable, String)(AddressOf GetViewNameCuentaSaldoGeneralPorMeses, data, services)

        ' The view name is substituted only after all seven SELECTs exist, since every block
        ' refers to it.
        sqlCreacionTablaCuentaSaldoGeneralPorMeses = Strings.Replace(sqlCreacionTablaCuentaSaldoGeneralPorMeses, "@strViewSource@", strViewSource)

        Dim dataReemplazo As New DataReemplazarParametrosConsulta(sqlCreacionTablaCuentaSaldoGeneralPorMeses, data)
        ' @Porcentaje@ and @IDEjercicio@ are still present at this point and are handed, with
        ' data, to ReemplazarParametrosConsulta.
        sqlCreacionTablaCuentaSaldoGeneralPorMeses = ExecuteTask(Of DataReemplazarParametrosConsulta, String)(AddressOf ReemplazarParametrosConsulta, dataReemplazo, services)

        Return GetData(sqlCreacionTablaCuentaSaldoGeneralPorMeses)

    End Function

    ''' <summary>
    ''' Composes the view name from a fixed base plus suffixes: "Cierre" when FechaApunte is False,
    ''' then a centre or analytic suffix when any bound is set, then "A" or "B" from MonedaA.
    ''' Example: FechaApunte False, NivelAnalitica2Desde set and MonedaA True give
    ''' "vFrmBalancePreImpresionPorMesCierreNivelAnaliticaA". No bounds, FechaApunte True and
    ''' MonedaA False give "vFrmBalancePreImpresionPorMesB".
    ''' </summary>
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Shared Function GetViewNameCuentaSaldoGeneralPorMeses(ByVal data As DataGetSaldoContable, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As String
        Dim strTablaSaldo As String = "vFrmBalancePreImpresionPorMes"

        ' Primero Fecha apunte, Fecha cierre
        If Not data.FechaApunte Then strTablaSaldo = strTablaSaldo & "Cierre"

        ' Segundo CC o AL1 a AL5
        If (Length(data.IDCentroCosteDesde) > 0 OrElse _
            Length(data.IDCentroCosteHasta) > 0 OrElse _
            Length(data.IDCentroGestionDesde) > 0 OrElse Length(data.IDCentroGestionHasta) > 0 OrElse _
            Length(data.NivelAnalitica1Desde) > 0 OrElse Length(data.NivelAnalitica1Hasta) > 0 OrElse _
            Length(data.NivelAnalitica2Desde) > 0 OrElse Length(data.NivelAnalitica2Hasta) > 0 OrElse _
            Length(data.NivelAnalitica3Desde) > 0 OrElse Length(data.NivelAnalitica3Hasta) > 0 OrElse _
            Length(data.NivelAnalitica4Desde) > 0 OrElse Length(data.NivelAnalitica4Hasta) > 0 OrElse _
            Length(data.NivelAnalitica5Desde) > 0 OrElse Length(data.NivelAnalitica5Hasta) > 0) Then

            ' A cost centre bound wins over analytic levels. If only management centre bounds are
            ' set, the Else branch also yields "CC".
            If (Length(data.IDCentroCosteDesde) > 0 OrElse _
                Length(data.IDCentroCosteHasta) > 0) Then
                strTablaSaldo = strTablaSaldo & "CC"
            ElseIf (Length(data.NivelAnalitica1Desde) > 0 OrElse Length(data.NivelAnalitica1Hasta) > 0 OrElse _
            Length(data.NivelAnalitica2Desde) > 0 OrElse Length(data.NivelAnalitica2Hasta) > 0 OrElse _
            Length(data.NivelAnalitica3Desde) > 0 OrElse Length(data.NivelAnalitica3Hasta) > 0 OrElse _
            Length(data.NivelAnalitica4Desde) > 0 OrElse Length(data.NivelAnalitica4Hasta) > 0 OrElse _
            Length(data.NivelAnalitica5Desde) > 0 OrElse Length(data.NivelAnalitica5Hasta) > 0) Then
                strTablaSaldo = strTablaSaldo & "NivelAnalitica"
            Else
                strTablaSaldo = strTablaSaldo & "CC"
            End If
        End If


        If data.MonedaA Then
            strTablaSaldo = strTablaSaldo & "A"
        Else
            strTablaSaldo = strTablaSaldo & "B"
        End If
        Return strTablaSaldo
    End Function


    ''' <summary>
    ''' Returns balances grouped by #Agrupacion#, restricted to plan rows with an IDAgrupacion. It
    ''' uses journal amounts directly when no centre or analytic bound is set, and centre
    ''' distributions otherwise.
    ''' </summary>
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Shared Function AgrupacionCuentaSaldoGeneral(ByVal data As DataGetSaldoContable, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As System.Data.DataTable

        Dim sqlFromSaldo As String = _
        " FROM tbDiarioContable RIGHT OUTER JOIN tbPlanContable ON tbDiarioContable.IDEjercicio = tbPlanContable.IDEjercicio AND tbDiarioContable.IDCContable = tbPlanContable.IDCContable" & vbNewLine
        ' #Mes#, #Agrupacion# and the @...@ markers stay in the text until
        ' ReemplazarParametrosConsulta receives the finished query.
        Dim sqlWhereSaldo As String = _
        " WHERE tbDiarioContable.IDEjercicio=@IDEjercicio@ AND (#Mes# BETWEEN @MesDesde@ AND @MesHasta@) AND NOT IDAgrupacion IS NULL" & vbNewLine
        Dim sqlGroupBySaldo As String = _
        " GROUP BY #Agrupacion#" & vbNewLine


        Dim dataObra As DataConstruirConsulta
        Dim dataAnalitico As DataConstruirConsulta
        Dim dataReemplazo As DataReemplazarParametrosConsulta

        Dim sqlSelect, sqlSaldoDebe, sqlSaldoHaber As String

        If Length(data.IDCentroCosteDesde) = 0 AndAlso _
        Length(data.IDCentroCosteHasta) = 0 AndAlso _
        Length(data.IDCentroGestionDesde) = 0 AndAlso Length(data.IDCentroGestionHasta) = 0 AndAlso _
        Length(data.NivelAnalitica1Desde) = 0 AndAlso Length(data.NivelAnalitica1Hasta) = 0 AndAlso _
        Length(data.NivelAnalitica2Desde) = 0 AndAlso Length(data.NivelAnalitica2Hasta) = 0 AndAlso _
        Length(data.NivelAnalitica3Desde) = 0 AndAlso Length(data.NivelAnalitica3Hasta) = 0 AndAlso _
        Length(data.NivelAnalitica4Desde) = 0 AndAlso Length(data.NivelAnalitica4Hasta) = 0 AndAlso _
        Length(data.NivelAnalitica5Desde) = 0 AndAlso Length(data.NivelAnalitica5Hasta) = 0 Then
            ' Es consulta directa
            sqlSelect = "SELECT #Agrupacion# AS Cuenta, @Porcentaje@ * SUM(tbDiarioContable.ImpApunteA) AS SaldoA, @Porcentaje@ * SUM(tbDiarioContable.ImpApunteB) AS SaldoB" & vbNewLine
            ' In this branch debit and credit come from the currency A columns, as they do in the
            ' analytic branch.
            sqlSaldoDebe = ", @Porcentaje@ * SUM(tbDiarioContable.ImpDebeA) AS SaldoD"
            sqlSaldoHaber = ", @Porcentaje@ * SUM(tbDiarioContable.ImpHaberA) AS SaldoH"
        Else
            ' Es consulta analitica
            sqlSelect = "SELECT #Agrupacion# AS Cuenta, @Porcentaje@ * SUM((ABS(tbDiarioContableCentro.ImporteA) * SIGN(tbDiarioContable.ImpApunteA))) AS SaldoA, @Porcentaje@ * SUM((ABS(tbDiarioContableCentro.ImporteB) * SIGN(tbDiarioContable.ImpApunteB))) AS SaldoB" & vbNewLine

            ' El saldo debe y el saldo haber se calculan según el importe en el debe y el haber de la linea
            sqlSaldoDebe = ", @Porcentaje@ * ABS(SUM(CASE tbDiarioContable.ImpDebeA WHEN 0 THEN 0 ELSE ABS(tbDiarioContableCentro.ImporteA) * SIGN(tbDiarioContable.ImpApunteA) END)) AS SaldoD"
            ' A distribution amount takes the sign of its journal entry, and CASE keeps only lines
            ' with a non-zero debit (or credit). Example: debit lines distributed as 30 and 20 on
            ' positive entries give SaldoD = ABS(50) = 50.
            sqlSaldoHaber = ", @Porcentaje@ * ABS(SUM(CASE tbDiarioContable.ImpHaberA WHEN 0 THEN 0 ELSE ABS(tbDiarioContableCentro.ImporteA) * SIGN(tbDiarioContable.ImpApunteA) END)) AS SaldoH"
        End If

        sqlSelect = sqlSelect & sqlSaldoDebe & sqlSaldoHaber

        ' Tanto para las consultas analiticas como para las directas se empleara esta construcción
        dataObra = ExecuteTask(Of DataGetSaldoContable, DataConstruirConsulta) _
            (AddressOf ConfigurarSoloApuntesOficiales, data, services)


        ' The analytic SELECT reads tbDiarioContableCentro, which is absent from the base FROM, so
        ' that table can only come from the FROM fragments appended here and below.
        If Length(dataObra.strFROM) > 0 Then
            sqlFromSaldo = sqlFromSaldo & dataObra.strFROM & vbNewLine
        End If
        If Length(dataObra.strWHERE) > 0 Then
            sqlWhereSaldo = sqlWhereSaldo & dataObra.strWHERE & vbNewLine
        End If

        dataAnalitico = ExecuteTask(Of DataGetSaldoContable, DataConstruirConsulta) _
                (AddressOf ConfigurarConsultaAnalitica, data, services)

        ' Si la consulta que se está ejecutando no es analítico, el resultado del dataAnalitico.strWHERE será Nothing.
        ' Sólo se configura si el filtro por analítico lo requiere

        If Length(dataAnalitico.strFROM) > 0 Then
            sqlFromSaldo = sqlFromSaldo & dataAnalitico.strFROM & vbNewLine
        End If
        If Length(dataAnalitico.strWHERE) > 0 Then
            sqlWhereSaldo = sqlWhereSaldo & dataAnalitico.strWHERE & vbNewLine
        End If

        ' Only the WHERE part of the obra filter is used. It is appended after the
        ' official-entries and analytic fragments.
        Dim dataObraAnalitica As DataConstruirConsulta = ExecuteTask(Of DataGetSaldoContable, DataConstruirConsulta)(AddressOf ConfigurarConsultaPorObra, data, services)

        If Length(dataObraAnalitica.strWHERE) > 0 Then
            sqlWhereSaldo = sqlWhereSaldo & dataObraAnalitica.strWHERE & vbNewLine
        End If

        ' Obtenemos los saldos de las cuentas que filtren por las obras.
        Dim sqlCuentaSaldoGeneral As String = sqlSelect & sqlFromSaldo & sqlWhereSaldo & sqlGroupBySaldo

        ' Formateamos la consulta
        dataReemplazo = New DataReemplazarParametrosConsulta(sqlCuentaSaldoGeneral, data)
        ' The query is finished here, so the placeholder replacement runs once over all the
        ' appended fragments.
        sqlCuentaSaldoGeneral = ExecuteTask(Of DataReemplazarParametrosConsulta, String)(AddressOf ReemplazarParametrosConsulta, dataReemplazo, services)

        Return GetData(sqlCuentaSaldoGeneral)

    End Function


    ''' <summary>
    ''' Returns balances per cost centre, split by management centre when a management centre bound
    ''' is given. Unlike the other builders, it fills every placeholder itself and passes the sort
    ''' order to GetData.
    ''' </summary>
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Shared Function CuentaSaldoCentroGestion(ByVal data As DataGetSaldoContable, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As System.Data.DataTable
        Dim dtCuentaSaldoCentroGestion As DataTable

        Dim strMesApunte As String = String.Empty
        If data.FechaApunte Then
            strMesApunte = "tbDiarioContable.Mes"
        Else
            strMesApunte = "tbDiarioContable.MesCierre"
        End If

        ' Converts the percentage to a factor and then to text in the current culture. The comma
        ' swap gives SQL a decimal point, e.g. 50 becomes 0.5, which may render as "0,5" and is
        ' written as "0.5".
        Dim strPorcentaje As String = data.Porcentaje / 100
        strPorcentaje = Strings.Replace(strPorcentaje, ",", ".")

        Dim strFiltroCC As String = String.Empty
        If Length(data.IDCentroGestionDesde) > 0 Then
            ' Doubling single quotes keeps a bound containing a quote inside its SQL string
            ' literal.
            strFiltroCC = " AND IdCentroGestion>='" & Strings.Replace(data.IDCentroGestionDesde, "'", "''") & "'" & vbNewLine
        End If
        If Length(data.IDCentroGestionHasta) > 0 Then
            strFiltroCC = strFiltroCC & " AND IdCentroGestion<='" & Strings.Replace(data.IDCentroGestionHasta, "'", "''") & "'" & vbNewLine
        End If

        Dim strSQL As String = String.Empty
        Dim strOrderBy As String = String.Empty

        ' The same condition decides the SELECT columns here and the GROUP BY and order below, so
        ' the grouped columns always match the selected ones.
        If Length(data.IDCentroGestionDesde) > 0 OrElse Length(data.IDCentroGestionHasta) > 0 Then
            strSQL = "SELECT IDCentroGestion AS IDCentroGestion, IDCentroCoste AS Cuenta," & vbNewLine
        Else
            strSQL = "SELECT IDCentroCoste AS Cuenta," & vbNewLine
        End If

        ' The balance is negated. Example: an entry with positive ImpApunteA and a centre amount
        ' of 40 contributes -40 to SaldoA.
        strSQL = strSQL & " @Porcentaje@ * SUM(- (ABS(tbDiarioContableCentro.ImporteA) * SIGN(tbDiarioContable.ImpApunteA))) AS SaldoA," & vbNewLine
        strSQL = strSQL & " @Porcentaje@ * SUM(- (ABS(tbDiarioContableCentro.ImporteB) * SIGN(tbDiarioContable.ImpApunteB))) AS SaldoB," & vbNewLine
        strSQL = strSQL & " @Porcentaje@ * ABS(SUM(CASE tbDiarioContable.ImpDebeA WHEN 0 THEN 0 ELSE ABS(tbDiarioContableCentro.ImporteA) * SIGN(tbDiarioContable.ImpApunteA) END)) AS SaldoD," & vbNewLine
        strSQL = strSQL & " @Porcentaje@ * ABS(SUM(CASE tbDiarioContable.ImpHaberA WHEN 0 THEN 0 ELSE ABS(tbDiarioContableCentro.ImporteA) * SIGN(tbDiarioContable.ImpApunteA) END)) AS SaldoH" & vbNewLine
        strSQL = strSQL & " FROM tbDiarioContable INNER JOIN tbDiarioContableCentro ON tbDiarioContable.IDApunte = tbDiarioContableCentro.IDApunte" & vbNewLine
        strSQL = strSQL & " WHERE tbDiarioContable.IDEjercicio=@IDEjercicio@ AND (#Mes# BETWEEN @MesDesde@ AND @MesHasta@)" & vbNewLine
        ' The obra range is applied only when IDObraDesde is positive. @ObraHasta@ is replaced
        ' either way but only appears in this clause.
        If data.IDObraDesde > 0 Then
            strSQL = strSQL & " AND (IDObra BETWEEN @ObraDesde@ AND @ObraHasta@)"
        End If


        ' strFiltroCC goes before GROUP BY and is empty when no management centre bound is set.
        If Length(data.IDCentroGestionDesde) > 0 OrElse Length(data.IDCentroGestionHasta) > 0 Then
            strSQL = strSQL & strFiltroCC & " GROUP BY IDCentroGestion,IDCentroCoste"
            strOrderBy = "IDCentroGestion,Cuenta"
        Else
            strSQL = strSQL & " GROUP BY IDCentroCoste"
            strOrderBy = "Cuenta"
        End If


        ' The month column depends on FechaApunte: Mes for the entry date, MesCierre otherwise.
        ' The month bounds and obra ids are inserted as plain values, while the exercise id goes
        ' through Quoted.
        strSQL = Strings.Replace(strSQL, "@Porcentaje@", strPorcentaje)
        strSQL = Strings.Replace(strSQL, "@IDEjercicio@", Quoted(data.IDEjercicio))
        strSQL = Strings.Replace(strSQL, "#Mes#", strMesApunte)
        strSQL = Strings.Replace(strSQL, "@MesDesde@", data.MesDesde)
        strSQL = Strings.Replace(strSQL, "@MesHasta@", data.MesHasta)
        strSQL = Strings.Replace(strSQL, "@ObraDesde@", data.IDObraDesde)
        strSQL = Strings.Replace(strSQL, "@ObraHasta@", data.IDObraHasta)
        ' strOrderBy matches the grouping chosen above: IDCentroGestion then Cuenta, or Cuenta
        ' alone.
        dtCuentaSaldoCentroGestion = GetData(strSQL, , "", strOrderBy)

        Return dtCuentaSaldoCentroGestion
    End Function


End Class
