' Builds and fills the month-by-month accounting budget grid, validates edits to its cells,
' spreads an amount over cost centres, and assembles the budget report data.
' ObtenerDataSourceDetallePresupuestos has CrearDataTableDetallePresupuestos put an empty table in
' data.Presupuestos, with one Double column per closing month after the Presupuesto column.
' CargarDataTableDetallePresupuestos then fills that table from a view chosen by budget type.
' DistribuirPresupuestoPorCentroGestion edits the same shared table in place and hands it to
' ActualizarPresupuesto. Option Compare Text makes the string = and <> comparisons here
' case-insensitive, so "IdCContable" and "IDCContable" compare as equal.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Engine.Enumeradores
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class PresupuestoAnaliticoCont
    Inherits BusinessHelper

#Region "DataGetPresupuestos"

    ''' <summary>
    ''' Validates one edited cell of the grid. Only columns outside the listed key and description
    ''' columns reach the check, and their names are then read as period numbers with CInt. If the
    ''' period is not the fiscal year's opening, regularization or closing period, an empty value is
    ''' written back as 0 and a non-numeric value raises an error. With no IDEjercicio on the row,
    ''' nothing is checked.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarPresupuestos(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If data.ColumnName <> "IDCContable" AndAlso data.ColumnName <> "IDAgrupacion" _
            AndAlso data.ColumnName <> "IDCentroGestion" AndAlso data.ColumnName <> "IDCentroCoste" _
            AndAlso data.ColumnName <> "Presupuesto" AndAlso data.ColumnName <> "MesAAnular" _
            AndAlso data.ColumnName <> "TipoPresupuesto" AndAlso data.ColumnName <> "IDEjercicio" _
            AndAlso data.ColumnName <> "DescCContable" AndAlso data.ColumnName <> "DescCentroGestion" _
            AndAlso data.ColumnName <> "DescCentroCoste" AndAlso data.ColumnName <> "DescMesAAnular" Then
            If Length(data.Current("IDEjercicio")) > 0 Then
                ' The special periods are looked up on each call from the row's own fiscal year,
                ' so changing IDEjercicio changes which month columns are exempt.
                Dim CierreInfo As Cierre.DataGetPeriodosEspeciales = ProcessServer.ExecuteTask(Of String, Cierre.DataGetPeriodosEspeciales)(AddressOf Cierre.GetPeriodosEspeciales, CStr(data.Current("IDEjercicio")), services)
                If CierreInfo.PeriodoApertura <> CInt(data.ColumnName) _
                    AndAlso CierreInfo.PeriodoRegularizacion <> CInt(data.ColumnName) _
                    AndAlso CierreInfo.PeriodoCierre <> CInt(data.ColumnName) Then
                    If IsNothing(data.Value) Then
                        ' The 0 is written into the row rather than into data.Value, so a cleared
                        ' month cell stores zero.
                        data.Current(data.ColumnName) = 0
                    ElseIf Not IsNumeric(data.Value) Then
                        ApplicationService.GenerateError("En ese campo el valor ha de ser numérico.")
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The order matters: the load step writes into the table that the create step places in
    ''' data.Presupuestos, and that same table is returned.
    ''' </summary>
    <Task()> Public Shared Function ObtenerDataSourceDetallePresupuestos(ByVal data As DataGetPresupuestos, ByVal services As ServiceProvider) As DataTable
        ProcessServer.ExecuteTask(Of DataGetPresupuestos)(AddressOf CrearDataTableDetallePresupuestos, data, services)
        ProcessServer.ExecuteTask(Of DataGetPresupuestos)(AddressOf CargarDataTableDetallePresupuestos, data, services)
        Return data.Presupuestos
    End Function

    ''' <summary>
    ''' Month columns come after Presupuesto. The loader and the distribution both scan from
    ''' Presupuesto's ordinal plus one and keep only numerically named columns, so the IDAnalitica
    ''' columns added last are passed over by that scan.
    ''' </summary>
    <Task()> Public Shared Sub CrearDataTableDetallePresupuestos(ByVal data As DataGetPresupuestos, ByVal services As ServiceProvider)
        Dim tbPresupuestosDetalle As New DataTable
        ' The table is serialized in binary form rather than as XML when it is sent across a
        ' remoting or serialization boundary.
        tbPresupuestosDetalle.RemotingFormat = SerializationFormat.Binary

        With tbPresupuestosDetalle.Columns
            .Add("IDEjercicio", GetType(String))
            ' Grouping budgets have no account columns and plan budgets have no grouping
            ' columns, so only the matching columns may be written for each type.
            If (data.TipoPresupuesto <> enumTipoPresup.Agrupacion) Then
                .Add("IdCContable", GetType(String))
                .Add("DescCContable", GetType(String))
            End If
            If (data.TipoPresupuesto <> enumTipoPresup.PlanContable) Then
                .Add("IDAgrupacion", GetType(String))
                .Add("DescAgrupacion", GetType(String))
            End If
            .Add("IdCentroCoste", GetType(String))
            .Add("DescCentroCoste", GetType(String))
            .Add("IdCentroGestion", GetType(String))
            .Add("DescCentroGestion", GetType(String))
            .Add("TipoPresupuesto", GetType(Integer))
            .Add("MesAAnular", GetType(String))
            .Add("DescMesAAnular", GetType(String))
            .Add("Presupuesto", GetType(Double))

            Dim oFilter As New Filter
            oFilter.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
            oFilter.Add(New IsNullFilterItem("FechaDesde", False))
            ' Month columns come from the fiscal year's closing periods that have a FechaDesde, in
            ' Secuencia order, each named by its IDMesCierre. A year with no such rows gets no
            ' month columns.
            Dim dt As DataTable = New Cierre().Filter(oFilter, "Secuencia")
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                Dim r As DataRow
                For Each r In dt.Rows
                    .Add(CStr(r("IDMesCierre")), GetType(Double))
                Next
            End If

            Dim Par As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()
            ' With one analytic level or fewer, no IDAnalitica columns are added. With 3 levels,
            ' the columns are IDAnalitica1, IDAnalitica2 and IDAnalitica3.
            If Par.NivelesDeAnalitica > 1 Then
                For n As Integer = 1 To Par.NivelesDeAnalitica
                    .Add("IDAnalitica" & CStr(n), GetType(String))
                Next
            End If
        End With

        data.Presupuestos = tbPresupuestosDetalle
    End Sub

    ''' <summary>
    ''' Merges the source rows, which hold one month each, into one grid row per key. The key is
    ''' account and/or grouping, depending on type, plus cost centre and management centre. Each
    ''' month lands in its column, and Presupuesto carries the running sum of the months.
    ''' </summary>
    <Task()> Public Shared Sub CargarDataTableDetallePresupuestos(ByVal data As DataGetPresupuestos, ByVal services As ServiceProvider)
        Dim oMonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim oMonedaAInfo As MonedaInfo = oMonedaCache.MonedaA

        Dim de As New BE.DataEngine
        Dim strTabla As String
        Dim strCampos As String
        ' The view and its extra filter items depend on budget type. The items are added to
        ' data.Filtro itself, so the caller's filter object keeps them after this call.
        Select Case data.TipoPresupuesto
            Case enumTipoPresup.CentroCosteYAgrupacion
                strTabla = "vMntoPresupuestoContCentroCoste"
                strCampos = "IDEjercicio,IDCContable,IDAgrupacion,IDCentroCoste,IDCentroGestion"
                data.Filtro.Add(New IsNullFilterItem("IDCentroGestion", False))
                ' A row passes this group when either of its two null tests holds, rather than
                ' both, so rows keyed by account and rows keyed by grouping load together.
                Dim vOri As New Filter(FilterUnionOperator.Or)
                vOri.Clear()
                vOri.Add(New IsNullFilterItem("IDCContable", False))
                vOri.Add(New IsNullFilterItem("IDAgrupacion", False))
                data.Filtro.Add(vOri)

            Case enumTipoPresup.PlanContable
                strTabla = "vMntoPresupuestoCont"
                strCampos = "IDEjercicio,IDCContable,IDCentroCoste,IDCentroGestion"
                data.Filtro.Add(New IsNullFilterItem("IDCentroCoste", False))
                data.Filtro.Add(New IsNullFilterItem("IDCentroGestion", False))

            Case enumTipoPresup.Agrupacion
                strTabla = "vMntoPresupuestoContAgrupacion"
                strCampos = "IDEjercicio,IDAgrupacion,IDCentroCoste,IDCentroGestion"
                data.Filtro.Add(New IsNullFilterItem("IDCentroCoste", False))
                data.Filtro.Add(New IsNullFilterItem("IDCentroGestion", False))
        End Select

        Dim idActual As String = String.Empty
        ' The grouping below needs the rows of one key to arrive one after another. A key that
        ' reappears after a different key starts a second grid row.
        Dim tbPresupuestosDetalle As DataTable = de.Filter(strTabla, data.Filtro, , strCampos)
        If Not tbPresupuestosDetalle Is Nothing AndAlso tbPresupuestosDetalle.Rows.Count > 0 Then
            Dim IDCContable As String = String.Empty
            Dim IDAgrupacion As String = String.Empty
            Dim IDCentroCoste As String = String.Empty
            Dim IdCentroGestion As String = String.Empty
            Dim bCorrecto As Boolean
            Dim dr As DataRow
            Dim Total As Double
            For Each r As DataRow In tbPresupuestosDetalle.Rows
                Select Case data.TipoPresupuesto
                    Case enumTipoPresup.PlanContable
                        ' Concatenating String.Empty turns a null ID into an empty string for the
                        ' comparison. bCorrecto is True when any part of the key differs from the
                        ' last key kept.
                        bCorrecto = IIf(IDCContable <> r("IDCContable") & String.Empty OrElse _
                                    IDCentroCoste <> r("IdCentroCoste") & String.Empty OrElse _
                                    IdCentroGestion <> r("IdCentroGestion") & String.Empty, True, False)
                    Case enumTipoPresup.CentroCosteYAgrupacion
                        bCorrecto = IIf(IDCContable <> r("IDCContable") & String.Empty OrElse _
                                    IDAgrupacion <> r("IDAgrupacion") & String.Empty OrElse _
                                    IDCentroCoste <> r("IdCentroCoste") & String.Empty OrElse _
                                    IdCentroGestion <> r("IdCentroGestion") & String.Empty, True, False)
                    Case enumTipoPresup.Agrupacion
                        bCorrecto = IIf(IDAgrupacion <> r("IDAgrupacion") & String.Empty OrElse _
                                    IDCentroCoste <> r("IdCentroCoste") & String.Empty OrElse _
                                    IdCentroGestion <> r("IdCentroGestion") & String.Empty, True, False)
                End Select

                If bCorrecto Then
                    dr = data.Presupuestos.NewRow
                    dr("IDEjercicio") = r("IDEjercicio")

                    Select Case data.TipoPresupuesto
                        Case enumTipoPresup.CentroCosteYAgrupacion
                            dr("IDCContable") = r("IDCContable")
                            dr("DescCContable") = r("DescCContable")
                            dr("IDAgrupacion") = r("IDAgrupacion")
                            dr("DescAgrupacion") = r("DescAgrupacion")

                        Case enumTipoPresup.PlanContable
                            dr("IDCContable") = r("IDCContable")
                            dr("DescCContable") = r("DescCContable")

                        Case enumTipoPresup.Agrupacion
                            dr("IDAgrupacion") = r("IDAgrupacion")
                            dr("DescAgrupacion") = r("DescAgrupacion")
                    End Select
                    ' A null TipoPresup defaults to PlanContable.
                    dr("TipoPresupuesto") = Nz(r("TipoPresup"), enumTipoPresup.PlanContable)
                    dr("IdCentroCoste") = r("IdCentroCoste")
                    dr("DescCentroCoste") = r("DescCentroCoste")
                    dr("IdCentroGestion") = r("IdCentroGestion")
                    dr("DescCentroGestion") = r("DescCentroGestion")

                    Total = 0
                End If

                ' The source row's IDMesCierre picks the month column it fills, and the value
                ' rounded to the decimals of currency A is added to Total.
                For j As Integer = data.Presupuestos.Columns("Presupuesto").Ordinal + 1 To data.Presupuestos.Columns.Count - 1
                    If (IsNumeric(data.Presupuestos.Columns(j).ColumnName)) Then
                        If r("IDMesCierre") = data.Presupuestos.Columns(j).ColumnName Then
                            dr(data.Presupuestos.Columns(j).ColumnName) = xRound(CDbl(Nz(r("ImporteA"), 0)), oMonedaAInfo.NDecimalesImporte)
                            Total += dr(j)
                        End If
                    End If
                Next

                ' This is set on every source row, not only on new ones, because dr is already in
                ' the table after its first row and the total updates in place. Example: two rows
                ' for one key, with month 1 = 100 and month 2 = 50, give one grid row whose
                ' Presupuesto goes from 100 to 150.
                dr("Presupuesto") = Total

                If bCorrecto Then
                    ' The key is recorded only when a grid row starts, which is what makes later
                    ' rows of the same key merge into it.
                    data.Presupuestos.Rows.Add(dr)
                    Select Case data.TipoPresupuesto
                        Case enumTipoPresup.PlanContable
                            IDCContable = r("IDCContable") & String.Empty
                        Case enumTipoPresup.Agrupacion
                            IDAgrupacion = r("IDAgrupacion") & String.Empty
                        Case enumTipoPresup.CentroCosteYAgrupacion
                            IDCContable = r("IDCContable") & String.Empty
                            IDAgrupacion = r("IDAgrupacion") & String.Empty
                    End Select
                    IDCentroCoste = r("IdCentroCoste") & String.Empty
                    IdCentroGestion = r("IdCentroGestion") & String.Empty
                End If
            Next
        End If
    End Sub

#End Region

#Region "DistribuirPresupuesto"
    ''' <summary>
    ''' Replaces the grid rows of one account and management centre with one row per cost centre of
    ''' the account's analytic plan. The amount is split by each centre's Porcentaje and spread
    ''' evenly over the month columns, then saved through ActualizarPresupuesto. Nothing happens
    ''' unless year, account and centre are set and Importe is not zero.
    ''' </summary>
    <Task()> Public Shared Sub DistribuirPresupuestoPorCentroGestion(ByVal data As DataDistribuirPresupuesto, ByVal services As ServiceProvider)
        If Length(data.IDEjercicio) > 0 AndAlso Length(data.IDCContable) > 0 AndAlso Length(data.IDCentroGestion) > 0 AndAlso data.Importe <> 0 Then
            Dim fDistribuir As Filter
            fDistribuir = New Filter
            fDistribuir.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
            fDistribuir.Add(New StringFilterItem("IDCContable", data.IDCContable))
            fDistribuir.Add(New StringFilterItem("IDCentroGestion", data.IDCentroGestion))

            ' The view applies the ADO filter text composed from the same items, over current rows
            ' only.
            Dim dvDistribuir As New DataView(data.Presupuestos, fDistribuir.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
            Dim i As Integer
            ' Deletes from the end, because each delete drops the row out of a CurrentRows view
            ' and counting upward would skip rows.
            For i = dvDistribuir.Count - 1 To 0 Step -1
                dvDistribuir.Delete(i)
            Next

            fDistribuir.Clear()
            fDistribuir.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
            fDistribuir.Add(New StringFilterItem("IDCContable", data.IDCContable))
            ' This is the account's analytic distribution for the year: one row per cost centre
            ' with its Porcentaje.
            Dim dsPlanContableAnalit As DataTable = New PlanContableAnalitico().Filter(fDistribuir, , "IdCentroCoste, Porcentaje")
            If Not IsNothing(dsPlanContableAnalit) AndAlso dsPlanContableAnalit.Rows.Count > 0 Then
                Dim EntityCtroGestion As EntityInfoCache(Of CentroGestionInfo) = services.GetService(Of EntityInfoCache(Of CentroGestionInfo))()
                Dim CtroGestion As CentroGestionInfo = EntityCtroGestion.GetEntity(data.IDCentroGestion)

                Dim ServicePlanContableInf As EntityInfoCache(Of PlanContableInfo) = services.GetService(Of EntityInfoCache(Of PlanContableInfo))
                Dim PlanContableInf As PlanContableInfo = ServicePlanContableInf.GetEntity(data.IDEjercicio, data.IDCContable)
                ' An account that is not found leaves here after the old rows were already
                ' deleted, with no new rows and no update call.
                If Length(PlanContableInf.IDEjercicio) = 0 OrElse Length(PlanContableInf.IDCContable) = 0 Then Exit Sub
                Dim DescCContable As String = PlanContableInf.DescCContable

                Dim oMonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
                Dim oMonedaAInfo As MonedaInfo = oMonedaCache.MonedaA
                Dim EntityCtroCoste As EntityInfoCache(Of CentroCosteAnaliticaInfo) = services.GetService(Of EntityInfoCache(Of CentroCosteAnaliticaInfo))

                For Each drPlanCont As DataRow In dsPlanContableAnalit.Rows
                    With data.Presupuestos

                        Dim drNew As DataRow = data.Presupuestos.NewRow
                        drNew("IDEjercicio") = data.IDEjercicio
                        drNew("IDCContable") = data.IDCContable
                        drNew("DescCContable") = DescCContable
                        drNew("IdCentroGestion") = data.IDCentroGestion
                        drNew("DescCentroGestion") = CtroGestion.DescCentroGestion
                        drNew("IdCentroCoste") = drPlanCont("IdCentroCoste")
                        Dim CtroCoste As CentroCosteAnaliticaInfo = EntityCtroCoste.GetEntity(drNew("IdCentroCoste"))
                        drNew("DescCentroCoste") = CtroCoste.DescCentroCoste

                        drNew("TipoPresupuesto") = enumTipoPresup.PlanContable

                        ' The share keeps its fractional part: 1001 at 50% gives 500.5.
                        Dim ImporteDistribuido As Double = data.Importe * (drPlanCont("Porcentaje") / 100)
                        Dim NumMeses As Integer = 0
                        For j As Integer = .Columns("Presupuesto").Ordinal + 1 To .Columns.Count - 1
                            If IsNumeric(.Columns(j).ColumnName) Then NumMeses += 1
                        Next
                        ' ImportePorColumna divided by Rows.Count gives NumMeses back, so each
                        ' month receives ImporteDistribuido / NumMeses. Example: 1200 at 25% is
                        ' 300, which over 12 months gives 25 per month.
                        Dim ImportePorColumna As Integer = NumMeses * dsPlanContableAnalit.Rows.Count

                        For j As Integer = .Columns("Presupuesto").Ordinal + 1 To .Columns.Count - 1
                            ' Zero only when there are no month columns; every month then
                            ' gets 0.
                            If IsNumeric(.Columns(j).ColumnName) Then
                                If ImportePorColumna <> 0 Then
                                    drNew(.Columns(j).ColumnName) = xRound((ImporteDistribuido / (ImportePorColumna / dsPlanContableAnalit.Rows.Count)), oMonedaAInfo.NDecimalesImporte)
                                Else
                                    drNew(.Columns(j).ColumnName) = 0
                                End If
                            End If
                        Next

                        data.Presupuestos.Rows.Add(drNew)
                    End With
                Next
            Else
                ' Raised when the account has no analytic distribution rows for the year.
                ApplicationService.GenerateError("La Cuenta Contable, no es analítica.")
            End If

            ' Runs after the rebuild with the whole table, typed as PlanContable and keyed by year
            ' and account.
            Dim dataPresup As New DataActualizarPresupuesto(enumTipoPresup.PlanContable, data.Presupuestos, data.IDEjercicio, data.IDCContable)
            ProcessServer.ExecuteTask(Of DataActualizarPresupuesto)(AddressOf ActualizarPresupuesto, dataPresup, services)
        End If
    End Sub
#End Region

#Region "Reports"

    ''' <summary>
    ''' Combines the header and detail report tables in one DataSet. The tables are named by
    ''' position, so Cabecera has to be added first and DetalleReport second.
    ''' </summary>
    <Task()> Public Shared Function DataSourceReportsPresupuestos(ByVal data As DataGetPresupuestosReports, ByVal services As ServiceProvider) As DataSet
        Dim dt As DataTable = ProcessServer.ExecuteTask(Of DataGetPresupuestosReports, DataTable)(AddressOf DataSourceReportsPresupuestosCabecera, data, services)
        Dim dt2 As DataTable = ProcessServer.ExecuteTask(Of DataGetPresupuestosReports, DataTable)(AddressOf DataSourceReportsPresupuestosDetalle, data, services)
        Dim ds As New DataSet
        ds.Tables.Add(dt)
        ds.Tables(0).TableName = "Cabecera"
        ds.Tables.Add(dt2)
        ds.Tables(1).TableName = "DetalleReport"
        Return ds
    End Function


#End Region
End Class
