' Builds and runs SQL that totals journal entries into account balances for one fiscal year.
' CuentaSaldo hands a filter to a stored procedure. CuentaSaldoGeneral and GetNotasMemoria build
' their query as text: each Configurar* helper returns a DataConstruirConsulta whose SELECT, FROM,
' WHERE and GROUP BY pieces are appended only when they are not empty. The @...@ and #Mes#
' placeholders stay in the text until ReemplazarParametrosConsulta substitutes them, so that step
' must come after every fragment has been appended. Option Compare Text makes string comparisons
' in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.DAL.AdminData

Partial Public Class DiarioContable
    Inherits BusinessHelper

#Region " Saldos Contables "

#Region "Rutinas de obtención de Saldos"

    ''' <summary>
    ''' Changes the caller's data in place: it may fill IDEjercicio, create Filtro and add a date
    ''' condition to it. It then returns whatever sp_ObtenerSaldoCuenta yields for the year and the
    ''' composed filter.
    ''' </summary>
    <Task()> Public Shared Function CuentaSaldo(ByVal data As DataCuentaSaldo, ByVal services As ServiceProvider) As DataTable


        ' With no year given, the default fiscal year is looked up with Date.MinValue. Appending
        ' String.Empty turns a Nothing result into an empty string rather than leaving it null.
        If Length(data.IDEjercicio) = 0 Then
            data.IDEjercicio = ProcessServer.ExecuteTask(Of DateTime, String)(AddressOf EjercicioContable.Predeterminado, Date.MinValue, services) & String.Empty
        End If

        If data.Filtro Is Nothing Then
            data.Filtro = New Filter
        End If
        ' A Date compared with Nothing is compared with its default value. A FechaHasta holding
        ' that default therefore adds no upper date bound, just like an empty FechaHasta.
        If data.FechaHasta.HasValue AndAlso data.FechaHasta.Value <> Nothing Then
            data.Filtro.Add(New DateFilterItem("FechaApunte", FilterOperator.LessThanOrEqual, data.FechaHasta))
        End If
        Return AdminData.Execute("sp_ObtenerSaldoCuenta", False, data.IDEjercicio, AdminData.ComposeFilter(data.Filtro))
    End Function

#End Region

#Region "Rutinas para obtención de saldos que soportan diferentes agrupaciones y subdivisiones"

    <Task()> Public Shared Function CuentaSaldoGeneral(ByVal data As DataGetSaldoContable, ByVal services As ServiceProvider) As DataTable
        ProcessServer.ExecuteTask(Of DataGetSaldoContable)(AddressOf EstablecerFechaInicio, data, services)

        Dim strFROM As String = " FROM tbDiarioContable" & vbNewLine
        Dim strWHERE As String = " WHERE tbDiarioContable.IDEjercicio=@IDEjercicio@ AND (#Mes# BETWEEN @MesDesde@ AND @MesHasta@)"
        Dim strGROUPBY As String = " GROUP BY #Mayor#" & vbNewLine
        Dim strGROUPBYPorCuenta As String = " GROUP BY tbDiarioContable.IDCContable"
        Dim strSelect As String
        Dim strSelectPorCuenta As String
        Dim strSaldoD As String
        Dim strSaldoH As String
        Dim strResult As String = String.Empty

        ' With no cost center, management center or analytic range, the journal amounts are summed
        ' directly. Otherwise the per-center split amounts are summed, which needs the
        ' tbDiarioContableCentro join. ConfigurarConsultaAnalitica adds that join under exactly
        ' the opposite condition, so both must test the same fields.
        If Length(data.IDCentroCosteDesde) = 0 AndAlso Length(data.IDCentroCosteHasta) = 0 AndAlso _
          Length(data.IDCentroGestionDesde) = 0 AndAlso Length(data.IDCentroGestionHasta) = 0 AndAlso _
          Length(data.NivelAnalitica1Desde) = 0 AndAlso Length(data.NivelAnalitica1Hasta) = 0 AndAlso _
          Length(data.NivelAnalitica2Desde) = 0 AndAlso Length(data.NivelAnalitica2Hasta) = 0 AndAlso _
          Length(data.NivelAnalitica3Desde) = 0 AndAlso Length(data.NivelAnalitica3Hasta) = 0 AndAlso _
          Length(data.NivelAnalitica4Desde) = 0 AndAlso Length(data.NivelAnalitica4Hasta) = 0 AndAlso _
          Length(data.NivelAnalitica5Desde) = 0 AndAlso Length(data.NivelAnalitica5Hasta) = 0 Then
            strSelect = "SELECT #Mayor# AS Cuenta, @Porcentaje@ * SUM(tbDiarioContable.ImpApunteA) AS SaldoA, @Porcentaje@ * SUM(tbDiarioContable.ImpApunteB) AS SaldoB" & vbNewLine
            strSelectPorCuenta = "SELECT IDCContable AS Cuenta, @Porcentaje@ * SUM(tbDiarioContable.ImpApunteA) AS SaldoA, @Porcentaje@ * SUM(tbDiarioContable.ImpApunteB) AS SaldoB" & vbNewLine
            strSaldoD = ", @Porcentaje@ * SUM(tbDiarioContable.ImpDebeA) AS SaldoD"
            strSaldoH = ", @Porcentaje@ * SUM(tbDiarioContable.ImpHaberA) AS SaldoH"
        Else
            ' The center amount keeps its size but takes the sign of the journal line. For
            ' example, a split of 30 on a line whose ImpApunteA is -100 adds -30.
            strSelect = "SELECT #Mayor# AS Cuenta, @Porcentaje@ * SUM((ABS(tbDiarioContableCentro.ImporteA) * SIGN(tbDiarioContable.ImpApunteA))) AS SaldoA, @Porcentaje@ * SUM((ABS(tbDiarioContableCentro.ImporteB) * SIGN(tbDiarioContable.ImpApunteB))) AS SaldoB" & vbNewLine
            strSelectPorCuenta = "SELECT IDCContable AS Cuenta, @Porcentaje@ * SUM((ABS(tbDiarioContableCentro.ImporteA) * SIGN(tbDiarioContable.ImpApunteA))) AS SaldoA, @Porcentaje@ * SUM((ABS(tbDiarioContableCentro.ImporteB) * SIGN(tbDiarioContable.ImpApunteB))) AS SaldoB" & vbNewLine
            ' A split adds to SaldoD only when its journal line has a nonzero debit, and to SaldoH
            ' only when the line has a nonzero credit. The outer ABS makes both totals
            ' non-negative before the @Porcentaje@ scaling.
            strSaldoD = ", @Porcentaje@ * ABS(SUM(CASE tbDiarioContable.ImpDebeA WHEN 0 THEN 0 ELSE ABS(tbDiarioContableCentro.ImporteA) * SIGN(tbDiarioContable.ImpApunteA) END)) AS SaldoD"
            strSaldoH = ", @Porcentaje@ * ABS(SUM(CASE tbDiarioContable.ImpHaberA WHEN 0 THEN 0 ELSE ABS(tbDiarioContableCentro.ImporteA) * SIGN(tbDiarioContable.ImpApunteA) END)) AS SaldoH"
        End If
        ' Both queries get the same D and H columns, because every branch of a UNION must have the
        ' same column list.
        strSelect = strSelect & strSaldoD & strSaldoH
        strSelectPorCuenta = strSelectPorCuenta & strSaldoD & strSaldoH

        ' Que tablas y condiciones necesito para gestionar las agrupaciones

        Dim definicionConsultaAnalítica As DataConstruirConsulta = ProcessServer.ExecuteTask(Of DataGetSaldoContable, DataConstruirConsulta)(AddressOf ConfigurarConsultaAnalitica, data, services)
        ' Tablas
        If Length(definicionConsultaAnalítica.strFROM) > 0 Then
            ' The center and analytic joins are appended first; the official-entry join from the
            ' next helper follows them.
            strFROM &= definicionConsultaAnalítica.strFROM & vbNewLine
        End If

        ' Clausulas Where
        If Length(definicionConsultaAnalítica.strWHERE) > 0 Then
            strWHERE &= definicionConsultaAnalítica.strWHERE & vbNewLine
        End If

        ' Que tablas y condiciones necesito para gestionar el que solo sean oficiales
        Dim definicionSoloOficiales As DataConstruirConsulta = ProcessServer.ExecuteTask(Of DataGetSaldoContable, DataConstruirConsulta)(AddressOf ConfigurarSoloApuntesOficiales, data, services)
        ' Tablas
        If Length(definicionSoloOficiales.strFROM) > 0 Then
            strFROM &= definicionSoloOficiales.strFROM & vbNewLine
        End If

        ' Clausulas Where
        If Length(definicionSoloOficiales.strWHERE) > 0 Then
            strWHERE &= definicionSoloOficiales.strWHERE & vbNewLine
        End If

        ' Que tablas y condiciones necesito para gestionar el saldo por obra
        Dim definicionPorObra As DataConstruirConsulta = ProcessServer.ExecuteTask(Of DataGetSaldoContable, DataConstruirConsulta)(AddressOf ConfigurarConsultaPorObra, data, services)
        ' Clausulas Where
        If Length(definicionPorObra.strWHERE) > 0 Then
            strWHERE &= definicionPorObra.strWHERE & vbNewLine
        End If

        ' Account bounds need only WHERE conditions and no extra table, so only strWHERE is read
        ' here.
        Dim definicionPorCuenta As DataConstruirConsulta = ProcessServer.ExecuteTask(Of DataGetSaldoContable, DataConstruirConsulta)(AddressOf ConfigurarConsultaPorCuenta, data, services)
        ' Clausulas Where
        If Length(definicionPorCuenta.strWHERE) > 0 Then
            strWHERE &= definicionPorCuenta.strWHERE & vbNewLine
        End If

        ' Que tablas y condiciones necesito para gestionar la agrupacion por patrimonio sin duplicar registros

        Dim definicionCambioPatrimonio As DataConstruirConsulta = ProcessServer.ExecuteTask(Of DataGetSaldoContable, DataConstruirConsulta)(AddressOf ConfigurarConsultaPorPatrimonio, data, services)
        ' The patrimony column goes into both SELECTs and both GROUP BYs. This keeps the UNION
        ' branches aligned and every selected column grouped.
        If Length(definicionCambioPatrimonio.strSELECT) > 0 Then
            strSelect &= definicionCambioPatrimonio.strSELECT & vbNewLine
            strSelectPorCuenta &= definicionCambioPatrimonio.strSELECT & vbNewLine
        End If

        ' Clausulas Where
        If Length(definicionCambioPatrimonio.strWHERE) > 0 Then
            strWHERE &= definicionCambioPatrimonio.strWHERE & vbNewLine
        End If

        ' Clausulas Group By
        If Length(definicionCambioPatrimonio.strGROUPBY) > 0 Then
            strGROUPBY &= definicionCambioPatrimonio.strGROUPBY & vbNewLine
            strGROUPBYPorCuenta &= definicionCambioPatrimonio.strGROUPBY & vbNewLine
        End If

        ' Both variants share the same FROM and WHERE. They differ only in the account expression
        ' and the grouping.
        Dim strSQL As String = strSelect & strFROM & strWHERE & strGROUPBY
        Dim strSQLPorCuenta As String = strSelectPorCuenta & strFROM & strWHERE & strGROUPBYPorCuenta

        ' Parametrización del Ejercicio
        Dim ejercicio As EjercicioContableInfo = services.GetService(Of General.EntityInfoCache(Of EjercicioContableInfo)).GetEntity(data.IDEjercicio)

        ' Recorrido de Niveles
        For i As Integer = 1 To 6
            ' Each pass appends a fresh copy that still contains #Mayor#, then replaces the token
            ' throughout the text. Earlier copies were already replaced, so only the new copy gets
            ' prefix length i. For example, after i=2 the text holds a LEFT(...,1) query and a
            ' LEFT(...,2) query, each ending in UNION.
            strResult &= strSQL & vbCr & "UNION "

            strResult = Replace(strResult, "#Mayor#", "LEFT(tbDiarioContable.IDCContable," & CType(i, String) & ")")
        Next

        ' The per-account query closes the trailing UNION. UNION without ALL merges identical
        ' rows, so a prefix row matching a full-account row (same Cuenta, same sums) appears once.
        strResult &= strSQLPorCuenta

        Dim dataReemplazarParametros As New DataReemplazarParametrosConsulta(strResult, data)
        ' Substitution runs once over the whole assembled text, which covers the placeholders from
        ' every helper and all seven UNION branches.
        strResult = ProcessServer.ExecuteTask(Of DataReemplazarParametrosConsulta, String)(AddressOf ReemplazarParametrosConsulta, dataReemplazarParametros, services)

        Return AdminData.GetData(strResult)

    End Function

#End Region

    ''' <summary>
    ''' Lists the distinct account and note-number pairs of journal lines that have text in the
    ''' period. It uses the official-entry, project and account filters but no center or analytic
    ''' filters.
    ''' </summary>
    <Task()> Public Shared Function GetNotasMemoria(ByVal data As DataGetSaldoContable, ByVal services As ServiceProvider) As DataTable
        ProcessServer.ExecuteTask(Of DataGetSaldoContable)(AddressOf EstablecerFechaInicio, data, services)

        Dim strFROM As String = " FROM tbDiarioContable" & vbNewLine
        Dim strWHERE As String = " WHERE tbDiarioContable.IDEjercicio=@IDEjercicio@ AND (#Mes# BETWEEN @MesDesde@ AND @MesHasta@) AND tbDiarioContable.Texto IS NOT NULL "
        Dim strGROUPBY As String = " GROUP BY tbDiarioContable.IDCContable,tbDiarioContable.NumeroTexto"
        Dim strSelect As String = "SELECT DISTINCT IDCContable AS Cuenta, NumeroTexto" & vbNewLine
        Dim resultado As String = String.Empty

        ' The official-entry join and condition are appended in the same way as in
        ' CuentaSaldoGeneral.
        Dim mainData As DataConstruirConsulta = ProcessServer.ExecuteTask(Of DataGetSaldoContable, DataConstruirConsulta)(AddressOf ConfigurarSoloApuntesOficiales, data, services)
        ' Tablas
        If Length(mainData.strFROM) > 0 Then
            strFROM &= mainData.strFROM & vbNewLine
        End If

        ' Clausulas Where
        If Length(mainData.strWHERE) > 0 Then
            strWHERE &= mainData.strWHERE & vbNewLine
        End If

        Dim porObra As DataConstruirConsulta = ProcessServer.ExecuteTask(Of DataGetSaldoContable, DataConstruirConsulta)(AddressOf ConfigurarConsultaPorObra, data, services)
        ' Clausulas Where
        If Length(porObra.strWHERE) > 0 Then
            strWHERE &= porObra.strWHERE & vbNewLine
        End If

        Dim porCuenta As DataConstruirConsulta = ProcessServer.ExecuteTask(Of DataGetSaldoContable, DataConstruirConsulta)(AddressOf ConfigurarConsultaPorCuenta, data, services)
        ' Clausulas Where
        If Length(porCuenta.strWHERE) > 0 Then
            strWHERE &= porCuenta.strWHERE & vbNewLine
        End If

        ' There is no #Mayor# here, so the query is run only once, at full-account level.
        resultado = strSelect & strFROM & strWHERE & strGROUPBY

        Dim dataReemplazarParametros As New DataReemplazarParametrosConsulta(resultado, data)
        resultado = ProcessServer.ExecuteTask(Of DataReemplazarParametrosConsulta, String)(AddressOf ReemplazarParametrosConsulta, dataReemplazarParametros, services)

        Return AdminData.GetData(resultado)

    End Function

    ''' <summary>
    ''' Returns empty fragments unless OmitirNoOficial is set. When it is set, the entry-type master
    ''' is joined and only rows with Oficial = 1 are kept.
    ''' </summary>
    <Task()> Public Shared Function ConfigurarSoloApuntesOficiales(ByVal data As DataGetSaldoContable, ByVal services As ServiceProvider) As DataConstruirConsulta
        Dim resultado As New DataConstruirConsulta
        '("Considerar apuntes con Tipo de Apunte No Oficial")
        If data.OmitirNoOficial Then
            resultado.strWHERE = "AND tbMaestroTipoApunte.Oficial = 1"
            resultado.strFROM = "INNER JOIN tbMaestroTipoApunte ON tbDiarioContable.IDTipoApunte = tbMaestroTipoApunte.IDTipoApunte"
        End If

        Return resultado
    End Function

    ''' <summary>
    ''' Builds the joins and conditions for cost/management center and analytic level ranges. A
    ''' range condition is added when either of its bounds is set.
    ''' </summary>
    <Task()> Public Shared Function ConfigurarConsultaAnalitica(ByVal data As DataGetSaldoContable, ByVal services As ServiceProvider) As DataConstruirConsulta
        Dim result As New DataConstruirConsulta
        ' Gestión del centro de coste/gestión
        If (Length(data.IDCentroCosteDesde) > 0 OrElse Length(data.IDCentroCosteHasta) > 0 OrElse _
            Length(data.IDCentroGestionDesde) > 0 OrElse Length(data.IDCentroGestionHasta) > 0) Then

            If (Length(data.IDCentroGestionDesde) > 0 OrElse Length(data.IDCentroGestionHasta) > 0) Then
                ' The bounds are quoted placeholders, so they are compared as text once
                ' ReemplazarParametrosConsulta fills them.
                result.strWHERE &= " AND (IDCentroGestion BETWEEN '@CGDesde@' AND '@CGHasta@')"
            End If
            If (Length(data.IDCentroCosteDesde) > 0 OrElse Length(data.IDCentroCosteHasta) > 0) Then
                result.strWHERE &= " AND (IDCentroCoste BETWEEN '@CCDesde@' AND '@CCHasta@')"
            End If
            ' One join to the per-center split table serves both the management center and the
            ' cost center conditions.
            result.strFROM = " INNER JOIN tbDiarioContableCentro ON tbDiarioContable.IDApunte = tbDiarioContableCentro.IDApunte"
        End If

        ' Gestión de niveles analíticos
        If Length(data.NivelAnalitica1Desde) > 0 OrElse Length(data.NivelAnalitica1Hasta) > 0 OrElse _
           Length(data.NivelAnalitica2Desde) > 0 OrElse Length(data.NivelAnalitica2Hasta) > 0 OrElse _
           Length(data.NivelAnalitica3Desde) > 0 OrElse Length(data.NivelAnalitica3Hasta) > 0 OrElse _
           Length(data.NivelAnalitica4Desde) > 0 OrElse Length(data.NivelAnalitica4Hasta) > 0 OrElse _
           Length(data.NivelAnalitica5Desde) > 0 OrElse Length(data.NivelAnalitica5Hasta) > 0 Then

            If Length(data.NivelAnalitica1Desde) > 0 OrElse Length(data.NivelAnalitica1Hasta) > 0 Then
                result.strWHERE &= " AND (IDAnalitica1 BETWEEN '@NivelAnalit1D@' AND '@NivelAnalit1H@')"
            End If
            If Length(data.NivelAnalitica2Desde) > 0 OrElse Length(data.NivelAnalitica2Hasta) > 0 Then
                result.strWHERE &= " AND (IDAnalitica2 BETWEEN '@NivelAnalit2D@' AND '@NivelAnalit2H@')"
            End If
            If Length(data.NivelAnalitica3Desde) > 0 OrElse Length(data.NivelAnalitica3Hasta) > 0 Then
                result.strWHERE &= " AND (IDAnalitica3 BETWEEN '@NivelAnalit3D@' AND '@NivelAnalit3H@')"
            End If
            If Length(data.NivelAnalitica4Desde) > 0 OrElse Length(data.NivelAnalitica4Hasta) > 0 Then
                result.strWHERE &= " AND (IDAnalitica4 BETWEEN '@NivelAnalit4D@' AND '@NivelAnalit4H@')"
            End If
            If Length(data.NivelAnalitica5Desde) > 0 OrElse Length(data.NivelAnalitica5Hasta) > 0 Then
                result.strWHERE &= " AND (IDAnalitica5 BETWEEN '@NivelAnalit5D@' AND '@NivelAnalit5H@')"
            End If

            ' The analytic levels need the same split table. It is joined here only if the center
            ' block has not already joined it, because joining it twice would duplicate rows.
            If Length(result.strFROM) = 0 Then
                result.strFROM = " INNER JOIN tbDiarioContableCentro ON tbDiarioContable.IDApunte = tbDiarioContableCentro.IDApunte" & vbNewLine
            End If
            ' The analytic levels are read through the cost center of each split row.
            result.strFROM &= " INNER JOIN tbMaestroCentroCosteAnalitica ON tbDiarioContableCentro.IDCentroCoste = tbMaestroCentroCosteAnalitica.IDCentroCoste"
        End If

        Return result
    End Function

    ''' <summary>
    ''' Picks the period column that stands for #Mes#. FiltroPorFecha wins over FechaApunte; with
    ''' neither flag set, the closing month MesCierre is used.
    ''' </summary>
    <Task()> Public Shared Function ConfigurarCampoPeriodo(ByVal data As DataGetSaldoContable, ByVal services As ServiceProvider) As String
        If data.FiltroPorFecha Then
            Return "tbDiarioContable.FechaApunte"
        ElseIf data.FechaApunte Then
            Return "tbDiarioContable.Mes"
        Else
            Return "tbDiarioContable.MesCierre"
        End If
    End Function


    ''' <summary>
    ''' Realiza un filtro por obra
    ''' </summary>
    ''' <param name="data">Parámetros para la obtención del saldo contable</param>
    ''' <returns>Condiciones para incluir en el select
    ''' Las sentencias resultantes se deben incorporar a la cláusula WHERE en las dos variantes del UNION</returns>
    <Task()> Public Shared Function ConfigurarConsultaPorObra(ByVal data As DataGetSaldoContable, ByVal services As ServiceProvider) As DataConstruirConsulta
        Dim resultado As New DataConstruirConsulta

        ' A project ID of zero or less leaves that end of the range open. Each bound is added on
        ' its own, so setting only IDObraDesde filters from that project upward.
        If data.IDObraDesde > 0 Then
            resultado.strWHERE &= " AND (IDObra >= @ObraDesde@) "
        End If
        If data.IDObraHasta > 0 Then
            resultado.strWHERE &= " AND (IDObra <= @ObraHasta@) "
        End If

        Return resultado
    End Function

    ''' <summary>
    ''' Realiza un filtro de las cuentas contables
    ''' </summary>
    ''' <param name="data">Parámetros para la obtención del saldo contable</param>
    ''' <returns>Condiciones para incluir en el select
    ''' Las sentencias resultantes se deben incorporar a la cláusula WHERE en las dos variantes del UNION</returns>
    <Task()> Public Shared Function ConfigurarConsultaPorCuenta(ByVal data As DataGetSaldoContable, ByVal services As ServiceProvider) As DataConstruirConsulta
        Dim resultado As New DataConstruirConsulta

        ' An empty account code leaves that bound open. The placeholders are unquoted here, unlike
        ' the center bounds.
        If Length(data.IDCContableDesde) > 0 Then
            resultado.strWHERE &= " AND (IDCContable >= @CuentaDesde@) "
        End If
        If Length(data.IDCContableHasta) > 0 Then
            resultado.strWHERE &= " AND (IDCContable <= @CuentaHasta@) "
        End If

        Return resultado
    End Function

    ''' <summary>
    ''' Realiza un filtro de las cuentas contables
    ''' </summary>
    ''' <param name="data">Parámetros para la obtención del saldo contable</param>
    ''' <returns>Condiciones para incluir en el select</returns>
    <Task()> Public Shared Function ConfigurarConsultaPorAgrupacion(ByVal data As DataGetSaldoContable, ByVal services As ServiceProvider) As DataConstruirConsulta
        ' Produces exactly the same account-range conditions as ConfigurarConsultaPorCuenta.
        Dim resultado As New DataConstruirConsulta

        If Length(data.IDCContableDesde) > 0 Then
            resultado.strWHERE &= " AND (IDCContable >= @CuentaDesde@) "
        End If
        If Length(data.IDCContableHasta) > 0 Then
            resultado.strWHERE &= " AND (IDCContable <= @CuentaHasta@) "
        End If

        Return resultado
    End Function

    ''' <summary>
    ''' Determina las condiciones necesarias para hacer una consulta con agrupación agregando por cambio de patrimonio adicionalmente
    ''' </summary>
    ''' <param name="data">Parámetros para la obtención del saldo contable</param>
    ''' <returns>Sentencias SQL necesarias para construir una consulta</returns>
    <Task()> Public Shared Function ConfigurarConsultaPorPatrimonio(ByVal data As DataGetSaldoContable, ByVal services As ServiceProvider) As DataConstruirConsulta
        Dim resultado As New DataConstruirConsulta

        ' Rows without a patrimony are dropped, and each account or prefix total is split by
        ' IDPatrimonio. The leading commas let the fragments follow the existing column and
        ' grouping lists.
        If data.PorCambioPatrimonio Then
            resultado.strSELECT = ",tbDiarioContable.IDPatrimonio"
            resultado.strWHERE = " AND (NOT tbDiarioContable.IDPatrimonio IS NULL)"
            resultado.strGROUPBY = ", tbDiarioContable.IDPatrimonio" & vbNewLine
        End If

        Return resultado
    End Function


#End Region

End Class
