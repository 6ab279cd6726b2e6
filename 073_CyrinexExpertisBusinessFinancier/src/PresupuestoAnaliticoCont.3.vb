Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio


Partial Public Class PresupuestoAnaliticoCont
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    ''' <summary>
    ''' Returns a table of Criterio, Valor and DescValor rows in a fixed order: year, period,
    ''' account, grouping, cost centre, management centre, and then the budgeted-only flag. A row is
    ''' added only for a criterion that is set, so with no criteria the table has the three columns
    ''' and no rows.
    ''' </summary>
    <Task()> Public Shared Function DataSourceReportsPresupuestosCabecera(ByVal data As DataGetPresupuestosReports, ByVal services As ServiceProvider) As DataTable
        Dim dt As New DataTable
        With dt
            ' Makes the table serialize in binary form rather than XML when it is remoted.
            .RemotingFormat = SerializationFormat.Binary
            .Columns.Add("Criterio", GetType(System.String))
            .Columns.Add("Valor", GetType(System.String))
            .Columns.Add("DescValor", GetType(System.String))

            Dim Dr As DataRow

            'Begin Ejercicio
            If Length(data.IDEjercicio) > 0 Then
                Dr = .NewRow
                Dr("Criterio") = "Ejercicio Contable:"
                Dr("Valor") = data.IDEjercicio

                Dim oEjercicioCache As EntityInfoCache(Of EjercicioContableInfo)
                oEjercicioCache = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
                Dim oEjercicioInfo As EjercicioContableInfo = oEjercicioCache.GetEntity(data.IDEjercicio)

                Dr("DescValor") = oEjercicioInfo.DescEjercicio

                .Rows.Add(Dr)
            End If

            ' A period of 0 adds no header row, yet ConstruirWhereReportsPresupuestos still
            ' filters on IdPeriodo <= 0 in that case, because it tests for >= 0.
            If data.IDPeriodo > 0 Then
                Dr = .NewRow
                Dr("Criterio") = "Periodo:"
                Dr("Valor") = data.IDPeriodo

                Dim oCierreCache As EntityInfoCache(Of CierreInfo)
                oCierreCache = services.GetService(Of EntityInfoCache(Of CierreInfo))()
                ' The closing-period entry is keyed by both the fiscal year and the period, so the
                ' period description depends on data.IDEjercicio as well.
                Dim oCierreInfo As CierreInfo = oCierreCache.GetEntity(data.IDEjercicio, data.IDPeriodo)

                Dr("DescValor") = oCierreInfo.DescMesCierre

                .Rows.Add(Dr)
            End If
            'End Ejercicio

            'Begin C. Contable Desde
            If Length(data.CContableDesde) > 0 Then
                Dr = .NewRow
                Dr("Criterio") = "C. Contable Desde:"
                Dr("Valor") = data.CContableDesde

                Dim oPlanContableCache As EntityInfoCache(Of PlanContableInfo)
                oPlanContableCache = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
                ' Account entries are keyed by fiscal year and account code.
                Dim oPlanContableInfo As PlanContableInfo = oPlanContableCache.GetEntity(data.IDEjercicio, data.CContableDesde)

                ' DescValor stays DBNull unless the cached entry carries both a year and an
                ' account ID, so an account that does not resolve still gets a row that shows only
                ' its raw code.
                If Length(oPlanContableInfo.IDEjercicio) > 0 AndAlso Length(oPlanContableInfo.IDCContable) > 0 Then
                    Dr("DescValor") = oPlanContableInfo.DescCContable
                End If
                .Rows.Add(Dr)
            End If
            'End C. Contable Desde

            'Begin C. Contable Hasta
            If Length(data.CContableHasta) > 0 Then
                Dr = .NewRow
                Dr("Criterio") = "C. Contable Hasta:"
                Dr("Valor") = data.CContableHasta

                Dim oPlanContableCache As EntityInfoCache(Of PlanContableInfo)
                oPlanContableCache = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
                Dim oPlanContableInfo As PlanContableInfo = oPlanContableCache.GetEntity(data.IDEjercicio, data.CContableHasta)

                If Length(oPlanContableInfo.IDEjercicio) > 0 AndAlso Length(oPlanContableInfo.IDCContable) > 0 Then
                    Dr("DescValor") = oPlanContableInfo.DescCContable
                End If
                .Rows.Add(Dr)
            End If
            'End C. Contable Hasta

            'Begin Agrupacion Desde
            If Length(data.IDAgrupacionDesde) > 0 Then
                Dr = .NewRow
                Dr("Criterio") = "Agrupación Desde:"
                Dr("Valor") = data.IDAgrupacionDesde

                Dim oAgrupacionCache As EntityInfoCache(Of AgrupacionInfo)
                oAgrupacionCache = services.GetService(Of EntityInfoCache(Of AgrupacionInfo))()
                ' Grouping, cost-centre and management-centre lookups are keyed by the code alone,
                ' not by the year, and their description is assigned without the emptiness check
                ' used for accounts.
                Dim oAgrupacionInfo As AgrupacionInfo = oAgrupacionCache.GetEntity(data.IDAgrupacionDesde)

                Dr("DescValor") = oAgrupacionInfo.DescAgrupacion

                .Rows.Add(Dr)
            End If
            'End Agrupacion Desde

            'Begin Agrupacion Hasta
            If Length(data.IDAgrupacionHasta) > 0 Then
                Dr = .NewRow
                Dr("Criterio") = "Agrupación Hasta:"
                Dr("Valor") = data.IDAgrupacionHasta

                Dim oAgrupacionCache As EntityInfoCache(Of AgrupacionInfo)
                oAgrupacionCache = services.GetService(Of EntityInfoCache(Of AgrupacionInfo))()
                Dim oAgrupacionInfo As AgrupacionInfo = oAgrupacionCache.GetEntity(data.IDAgrupacionHasta)

                Dr("DescValor") = oAgrupacionInfo.DescAgrupacion

                .Rows.Add(Dr)
            End If
            'End Agrupacion Hasta

            'Begin C. Coste Desde
            If Length(data.CCosteDesde) > 0 Then
                Dr = .NewRow
                Dr("Criterio") = "C. Coste Desde:"
                Dr("Valor") = data.CCosteDesde

                Dim oCcosteCache As EntityInfoCache(Of CentroCosteAnaliticaInfo)
                oCcosteCache = services.GetService(Of EntityInfoCache(Of CentroCosteAnaliticaInfo))()
                Dim oCcosteInfo As CentroCosteAnaliticaInfo = oCcosteCache.GetEntity(data.CCosteDesde)

                Dr("DescValor") = oCcosteInfo.DescCentroCoste

                .Rows.Add(Dr)
            End If
            'End C. Coste Desde

            'Begin C. Coste Hasta
            If Length(data.CCosteHasta) > 0 Then
                Dr = .NewRow
                Dr("Criterio") = "C. Coste Hasta:"
                Dr("Valor") = data.CCosteHasta

                Dim oCcosteCache As EntityInfoCache(Of CentroCosteAnaliticaInfo)
                oCcosteCache = services.GetService(Of EntityInfoCache(Of CentroCosteAnaliticaInfo))()
                Dim oCcosteInfo As CentroCosteAnaliticaInfo = oCcosteCache.GetEntity(data.CCosteHasta)

                Dr("DescValor") = oCcosteInfo.DescCentroCoste

                .Rows.Add(Dr)
            End If
            'End C. Coste Hasta


            'Begin C. Gestion Desde
            If Length(data.CGestionDesde) > 0 Then
                Dr = .NewRow
                Dr("Criterio") = "C. Gestion Desde:"
                Dr("Valor") = data.CGestionDesde

                Dim oCgestionCache As EntityInfoCache(Of CentroGestionInfo)
                oCgestionCache = services.GetService(Of EntityInfoCache(Of CentroGestionInfo))()
                Dim oCgestionInfo As CentroGestionInfo = oCgestionCache.GetEntity(data.CGestionDesde)

                Dr("DescValor") = oCgestionInfo.DescCentroGestion

                .Rows.Add(Dr)
            End If
            'End C. Gestion Desde

            'Begin C. Gestion Hasta
            If Length(data.CGestionHasta) > 0 Then
                Dr = .NewRow
                Dr("Criterio") = "C. Gestion Hasta:"
                Dr("Valor") = data.CGestionHasta

                Dim oCgestionCache As EntityInfoCache(Of CentroGestionInfo)
                oCgestionCache = services.GetService(Of EntityInfoCache(Of CentroGestionInfo))()
                Dim oCgestionInfo As CentroGestionInfo = oCgestionCache.GetEntity(data.CGestionHasta)

                Dr("DescValor") = oCgestionInfo.DescCentroGestion

                .Rows.Add(Dr)
            End If
            'End C. Gestion Hasta

            'Begin Solo Presupestado
            If data.SoloPresupuestados Then
                ' This is a flag row, so the label alone says it; Valor and DescValor are both
                ' left DBNull.
                Dr = .NewRow
                Dr("Criterio") = "Sólo Presupuestado"
                Dr("Valor") = DBNull.Value
                Dr("DescValor") = DBNull.Value

                .Rows.Add(Dr)
            End If
        End With

        Return dt
    End Function

    ''' <summary>
    ''' Query and grouping happen here, and the shaping of the final table is left to
    ''' ObtenerDtInformeComparativo or ObtenerDtInformeNoComparativo, picked by data.Comparativo.
    ''' </summary>
    <Task()> Public Shared Function DataSourceReportsPresupuestosDetalle(ByVal data As DataGetPresupuestosReports, ByVal services As ServiceProvider) As DataTable

        ' Every column here except SUM(ImporteA), aliased Importe1, must also appear in the GROUP
        ' BY text appended below, or the grouped query will not match its select list.
        Dim strSelect As String = "TipoPresup, IDCContable, DescCContable, IDAgrupacion, DescAgrupacion, IdCentroCoste, DescCentroCoste, IdCentroGestion, DescCentroGestion, SUM(ImporteA) AS Importe1, IdPeriodo"
        Dim strSort As String
        Dim strWhere As String
        Dim dtResult As DataTable

        Dim fWhere As Filter = ProcessServer.ExecuteTask(Of DataGetPresupuestosReports, Filter)(AddressOf ConstruirWhereReportsPresupuestos, data, services)


        ' When both PorCContable and PorAgrupacion are set, the grouping sort wins because it is
        ' assigned last. For example, both true gives "IDAgrupacion,IDCentroGestion".
        If Not data.PorCContable AndAlso Not data.PorAgrupacion Then
            strSort = "TipoPresup,IDCContable,IDAgrupacion,IDCentroGestion"
        Else
            If data.PorCContable Then
                strSort = "IDCContable,IDCentroGestion"
            End If
            If data.PorAgrupacion Then
                strSort = "IDAgrupacion,IDCentroGestion"
            End If
        End If


        ' The GROUP BY goes onto the end of the composed WHERE text, so the single where argument
        ' passed to Filter carries both the conditions and the grouping.
        strWhere = AdminData.ComposeFilter(fWhere)
        strWhere &= "  GROUP BY TipoPresup, IDCContable, DescCContable, IDAgrupacion, DescAgrupacion, IdCentroCoste, DescCentroCoste, IdCentroGestion, DescCentroGestion,IdPeriodo"

        ' The result goes onto data, which is the only object handed on to the builder tasks
        ' below.
        data.Presupuestos = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("vMntoPresupuestoInforme", strSelect, strWhere, strSort, False, False)

        If data.Comparativo Then
            dtResult = ProcessServer.ExecuteTask(Of DataGetPresupuestosReports, DataTable)(AddressOf ObtenerDtInformeComparativo, data, services)
        Else
            dtResult = ProcessServer.ExecuteTask(Of DataGetPresupuestosReports, DataTable)(AddressOf ObtenerDtInformeNoComparativo, data, services)
        End If

        Return dtResult
    End Function

    ''' <summary>
    ''' Builds the Filter only when a fiscal year is given. With no year, the function falls through
    ''' its If and returns Nothing.
    ''' </summary>
    <Task()> Public Shared Function ConstruirWhereReportsPresupuestos(ByVal data As DataGetPresupuestosReports, ByVal services As ServiceProvider) As Filter
        If Length(data.IDEjercicio) > 0 Then

            Dim eCache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
            Dim ejercicio As EjercicioContableInfo = eCache.GetEntity(data.IDEjercicio)

            Dim tipoPresup As enumTipoPresup = ProcessServer.ExecuteTask(Of DataGetPresupuestosReports, enumTipoPresup)(AddressOf GetTipoPresupuesto, data, services)


            Dim OnCcontableDesde As String
            Dim OnCcontableHasta As String
            ' In auxiliary mode the account range is used exactly as entered. Otherwise the lower
            ' bound is cut to a digit count and the upper bound is padded with nines.
            If data.Auxiliar Then
                OnCcontableDesde = data.CContableDesde
                OnCcontableHasta = data.CContableHasta
            ElseIf Not data.Auxiliar Then
                Dim nNumDigitos As Integer
                ' The digit count is DigitosPresupuestos, or DigitosAuxiliar when that is 0. Each
                ' checked MayorN box then overrides it, and the highest checked one wins because
                ' it is tested last.
                nNumDigitos = IIf(ejercicio.DigitosPresupuestos = 0, ejercicio.DigitosAuxiliar, ejercicio.DigitosPresupuestos)
                If data.Mayor1Checked Then nNumDigitos = 1
                If data.Mayor2Checked Then nNumDigitos = 2
                If data.Mayor3Checked Then nNumDigitos = 3
                If data.Mayor4Checked Then nNumDigitos = 4
                If data.Mayor5Checked Then nNumDigitos = 5
                If data.Mayor6Checked Then nNumDigitos = 6
                If Length(data.CContableDesde) > 0 Then
                    ' The lower bound keeps the leftmost nNumDigitos characters. For example, with
                    ' Mayor3Checked, "5720001" becomes "572", which sorts before every account
                    ' that starts with 572.
                    OnCcontableDesde = Left(data.CContableDesde, nNumDigitos)
                End If
                If Length(data.CContableHasta) > 0 Then
                    ' The upper bound is padded with "9" up to DigitosAuxiliar characters, not
                    ' nNumDigitos. For example, with DigitosAuxiliar 8, "572" becomes "57299999",
                    ' so every 8-digit account under 572 falls inside the range. A code that is
                    ' already 8 long gets nothing appended.
                    OnCcontableHasta = data.CContableHasta & Replace(Space(ejercicio.DigitosAuxiliar - Length(data.CContableHasta)), Space(1), "9")
                End If
            End If


            Dim fWhere As New Filter
            ' The year condition is the only one that is always added, and the others are all
            ' ANDed onto it.
            fWhere.Add(New StringFilterItem("IdEjercicio", data.IDEjercicio))

            If tipoPresup <> enumTipoPresup.todos Then
                fWhere.Add(New NumberFilterItem("TipoPresup", tipoPresup))
            End If

            If Length(OnCcontableDesde) > 0 Then
                ' Account bounds are compared as strings, so the range is lexical. That is why the
                ' padding above is needed to reach the end of a prefix.
                fWhere.Add(New StringFilterItem("IdCContable", FilterOperator.GreaterThanOrEqual, OnCcontableDesde))
            End If
            If Length(OnCcontableHasta) > 0 Then
                fWhere.Add(New StringFilterItem("IdCContable", FilterOperator.LessThanOrEqual, OnCcontableHasta))
            End If

            ' These two checks use <> String.Empty rather than Length, and in Visual Basic a
            ' Nothing string also compares equal to String.Empty, so an unset value adds no
            ' condition.
            If data.IDAgrupacionDesde <> String.Empty Then
                fWhere.Add(New StringFilterItem("IDAgrupacion", FilterOperator.GreaterThanOrEqual, data.IDAgrupacionDesde))
            End If
            If data.IDAgrupacionHasta <> String.Empty Then
                fWhere.Add(New StringFilterItem("IDAgrupacion", FilterOperator.LessThanOrEqual, data.IDAgrupacionHasta))
            End If

            If Length(data.CCosteDesde) > 0 Then
                fWhere.Add(New StringFilterItem("IdCentroCoste", FilterOperator.GreaterThanOrEqual, data.CCosteDesde))
            End If
            If Length(data.CCosteHasta) > 0 Then
                fWhere.Add(New StringFilterItem("IdCentroCoste", FilterOperator.LessThanOrEqual, data.CCosteHasta))
            End If

            ' The five analytic levels are filtered in Desde/Hasta pairs, each bound being
            ' optional, but they get no rows in the header table.
            If Length(data.NivelAnalitica1Desde) > 0 Then
                fWhere.Add(New StringFilterItem("IDAnalitica1", FilterOperator.GreaterThanOrEqual, data.NivelAnalitica1Desde))
            End If
            If Length(data.NivelAnalitica1Hasta) > 0 Then
                fWhere.Add(New StringFilterItem("IDAnalitica1", FilterOperator.LessThanOrEqual, data.NivelAnalitica1Hasta))
            End If
            If Length(data.NivelAnalitica2Desde) > 0 Then
                fWhere.Add(New StringFilterItem("IDAnalitica2", FilterOperator.GreaterThanOrEqual, data.NivelAnalitica2Desde))
            End If
            If Length(data.NivelAnalitica2Hasta) > 0 Then
                fWhere.Add(New StringFilterItem("IDAnalitica2", FilterOperator.LessThanOrEqual, data.NivelAnalitica2Hasta))
            End If
            If Length(data.NivelAnalitica3Desde) > 0 Then
                fWhere.Add(New StringFilterItem("IDAnalitica3", FilterOperator.GreaterThanOrEqual, data.NivelAnalitica3Desde))
            End If
            If Length(data.NivelAnalitica3Hasta) > 0 Then
                fWhere.Add(New StringFilterItem("IDAnalitica3", FilterOperator.LessThanOrEqual, data.NivelAnalitica3Hasta))
            End If
            If Length(data.NivelAnalitica4Desde) > 0 Then
                fWhere.Add(New StringFilterItem("IDAnalitica4", FilterOperator.GreaterThanOrEqual, data.NivelAnalitica4Desde))
            End If
            If Length(data.NivelAnalitica4Hasta) > 0 Then
                fWhere.Add(New StringFilterItem("IDAnalitica4", FilterOperator.LessThanOrEqual, data.NivelAnalitica4Hasta))
            End If
            If Length(data.NivelAnalitica5Desde) > 0 Then
                fWhere.Add(New StringFilterItem("IDAnalitica5", FilterOperator.GreaterThanOrEqual, data.NivelAnalitica5Desde))
            End If
            If Length(data.NivelAnalitica5Hasta) > 0 Then
                fWhere.Add(New StringFilterItem("IDAnalitica5", FilterOperator.LessThanOrEqual, data.NivelAnalitica5Hasta))
            End If

            If Length(data.CGestionDesde) > 0 Then
                fWhere.Add(New StringFilterItem("IdCentroGestion", FilterOperator.GreaterThanOrEqual, data.CGestionDesde))
            End If

            If Length(data.CGestionHasta) > 0 Then
                fWhere.Add(New StringFilterItem("IdCentroGestion", FilterOperator.LessThanOrEqual, data.CGestionHasta))
            End If

            ' The period condition is cumulative. For example, IDPeriodo 3 keeps periods 0 through
            ' 3, and any negative value leaves periods unfiltered.
            If data.IDPeriodo >= 0 Then
                fWhere.Add(New NumberFilterItem("IdPeriodo", FilterOperator.LessThanOrEqual, data.IDPeriodo))
            End If

            Return fWhere
        End If
    End Function

End Class
