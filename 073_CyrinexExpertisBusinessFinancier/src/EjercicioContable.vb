' Maintains accounting-year records in the tbMaestroEjercicio entity through the BusinessHelper
' task pipeline. On addnew it fills defaults, on delete it removes the year's journal and chart
' entries, on validate it checks codes, dates, flags and links, and on update it spreads the AIva
' and Predeterminado flags to overlapping open years. Shared tasks, mostly run through
' ProcessServer.ExecuteTask with a ServiceProvider that supplies cached parameters and entity
' info, also find the default year for a date, hand out entry numbers, compute and record VAT
' closings, and undo the last closing. A further task clones a year into a following, tax,
' consolidation or elimination year. With Option Compare Text, string comparisons in this file,
' such as matching IDEjercicio values, ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports System.Data.Common

Partial Public Class EjercicioContable : Inherits BusinessHelper
#Region "Declaraciones"
    ''' <summary>
    ''' Entity name handed to the base constructor, which binds instance calls such as
    ''' SelOnPrimaryKey, Filter and Update on this class to that entity.
    ''' </summary>
    Private Const cnEntidad As String = "tbMaestroEjercicio"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region
#Region " Addnew "
    ''' <summary>
    ''' FillDefaultValues is appended after the base addnew tasks, so its defaults are written on
    ''' top of whatever the base tasks set.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub
    ''' <summary>
    ''' Runs the four default tasks in a fixed order: currencies, year dates, boolean flags, then
    ''' the SAAS digit count. DigitosAuxiliar is touched only by the last task and only under SAAS,
    ''' so outside SAAS it keeps whatever value the row already had.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarMonedasAyB, data, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarFechasEjercicio, data, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf DigitosCContableSAAS, data, services)

    End Sub
    ''' <summary>
    ''' Copies the IDs of the cached A and B currencies into the new row. Each assignment is guarded
    ''' by a column check, so a table without MonedaA or MonedaB is left alone instead of throwing.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub AsignarMonedasAyB(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim monCache As MonedaCache
        monCache = services.GetService(Of MonedaCache)()
        If data.Table.Columns.Contains("MonedaA") Then data.Item("MonedaA") = monCache.MonedaA.ID
        If data.Table.Columns.Contains("MonedaB") Then data.Item("MonedaB") = monCache.MonedaB.ID
    End Sub

    ''' <summary>
    ''' Proposes the calendar year of the server's current day. A day in year Y gives FechaDesde 1
    ''' January Y and FechaHasta 31 December Y.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub AsignarFechasEjercicio(ByVal data As DataRow, ByVal services As ServiceProvider)
        data!FechaDesde = New Date(Year(Date.Today), 1, 1)
        data!FechaHasta = New Date(Year(Date.Today), 12, 31)
    End Sub

    ''' <summary>
    ''' Starts the year as an A (AIva) year with every other listed flag off. EjercicioTributario is
    ''' the one flag guarded by a column check, because the table may lack that column.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        data!AIva = True
        data!Consolidacion = False
        data!Predeterminado = False
        data!EjercicioCerrado = False
        data!Eliminacion = False
        data!VisibleDiario = False
        data!DigitosMayor1 = False
        data!DigitosMayor2 = False
        data!DigitosMayor3 = False
        data!DigitosMayor4 = False
        data!DigitosMayor5 = False
        data!DigitosMayor6 = False
        If data.Table.Columns.Contains("EjercicioTributario") Then _
            data!EjercicioTributario = False

    End Sub

    ''' <summary>
    ''' Under SAAS the auxiliary account length is fixed at 10, the upper bound accepted by
    ''' ValidarDigitosCuentaAuxiliar.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub DigitosCContableSAAS(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim PGen As ParametroGeneral = services.GetService(Of ParametroGeneral)()
        If PGen.SAAS Then
            data.Item("DigitosAuxiliar") = 10
        End If
    End Sub
#End Region

#Region " Delete "
    ''' <summary>
    ''' Cascade tasks run after the base delete tasks: journal entries of the year are removed
    ''' first, then its chart of accounts entries.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf DeleteDiarioContable)
        deleteProcess.AddTask(Of DataRow)(AddressOf DeletePlanContable)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub DeleteDiarioContable(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The filter is built from the year code alone, so every journal line of that year is
        ' targeted.
        Dim FilterData As New DiarioContable.DataDeleteWhereFilter(data!IDEjercicio)
        ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, FilterData, services)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub DeletePlanContable(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Same pattern for the chart of accounts: a delete filter keyed only on the year code.
        Dim dfpc As New PlanContable.DataDeleteWhere(data!IDEjercicio)
        ProcessServer.ExecuteTask(Of PlanContable.DataDeleteWhere)(AddressOf PlanContable.DeleteWhere, dfpc, services)
    End Sub
#End Region

#Region " Validate "
    ''' <summary>
    ''' Validation order puts the plain field checks first and the checks that query the database
    ''' (duplicate key, journal entries, elimination links) last.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarEjercicioContableObligatorio)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarFechaDesdeObligatoria)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarFechaHastaObligatoria)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarNAsiento)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDigitosAuxiliar)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarMarcaConsolidacionPredet)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarMarcaEliminacionPredet)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarEjercicioContable)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarMarcaConsolidacion)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarMarcaEliminacion)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarEjercicioEliminacionAsociado)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarEjercicioContableObligatorio(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' A zero Length counts as a missing year code.
        If Length(data!IDEjercicio) = 0 Then
            ApplicationService.GenerateError("Debe indicar un código de Ejercicio Contable.")
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarFechaDesdeObligatoria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Same missing-value rule for the start date; AsignarFechasEjercicio normally fills it on
        ' addnew.
        If Length(data!FechaDesde) = 0 Then
            ApplicationService.GenerateError("El valor del campo Fecha Desde debe tener algún valor.")
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarFechaHastaObligatoria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Same missing-value rule for the end date.
        If Length(data!FechaHasta) = 0 Then
            ApplicationService.GenerateError("El valor del campo Fecha Hasta debe tener algún valor.")
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarNAsiento(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Nz turns a null NAsiento into 0, so null and 0 both fail and 1 is the lowest accepted
        ' value. CrearNuevoEjercicio and IncNAsiento rely on numbering starting at 1.
        If Nz(data!NAsiento, 0) < 1 Then
            ApplicationService.GenerateError("El número de asiento debe ser mayor que cero.")
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarDigitosAuxiliar(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Wraps the row in DataRowPropertyAccessor so the same range check serves both this
        ' save-time validation and the CambioDigitosAuxiliar business rule, which passes
        ' data.Current instead.
        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf ValidarDigitosCuentaAuxiliar, New DataRowPropertyAccessor(data), services)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarMarcaConsolidacionPredet(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Null flags count as False, so only a row with both Consolidacion and Predeterminado set
        ' fails.
        If Nz(data!Consolidacion, False) AndAlso Nz(data!Predeterminado, False) Then
            ApplicationService.GenerateError("Un Ejercicio Contable de Consolidación no puede ser Predeterminado.")
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarMarcaEliminacionPredet(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Same rule for elimination years: Eliminacion and Predeterminado may not both be set.
        If Nz(data!Eliminacion, False) AndAlso Nz(data!Predeterminado, False) Then
            ApplicationService.GenerateError("Un Ejercicio Contable de Eliminación no puede ser Predeterminado.")
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarEjercicioContable(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The duplicate lookup runs only for new rows or rows whose key was edited. An unchanged
        ' modified row would find its own stored record and fail wrongly.
        If data.RowState = DataRowState.Added OrElse (data.RowState = DataRowState.Modified AndAlso AreDifferents(data.Item("IDEjercicio"), data.Item("IDEjercicio", DataRowVersion.Original))) Then
            Dim bc As New EjercicioContable
            Dim dt As DataTable = bc.SelOnPrimaryKey(data.Item("IDEjercicio"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El código de Ejercicio Contable ya existe.")
            End If
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarMarcaConsolidacion(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Applies only to existing rows whose Consolidacion value differs from the original; the
        ' current value is Nz-defaulted to False before the comparison.
        If data.RowState = DataRowState.Modified AndAlso AreDifferents(Nz(data!Consolidacion, False), data("Consolidacion", DataRowVersion.Original)) Then
            ' Asks EjercicioConApuntesEnDiario whether the year has at least one journal line; if
            ' so the flag change is refused in either direction.
            Dim bEjercInMM As Boolean = ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf EjercicioConApuntesEnDiario, data!IDEjercicio, services)
            If bEjercInMM Then ApplicationService.GenerateError("Un Ejercicio Contable con asientos contables no puede cambiar la marca de Consolidación.")
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarMarcaEliminacion(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Same guard for the Eliminacion flag: once the year has journal lines the flag cannot
        ' change.
        If data.RowState = DataRowState.Modified AndAlso AreDifferents(Nz(data!Eliminacion, False), data("Eliminacion", DataRowVersion.Original)) Then
            Dim bEjercInMM As Boolean = ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf EjercicioConApuntesEnDiario, data!IDEjercicio, services)
            If bEjercInMM Then ApplicationService.GenerateError("Un Ejercicio Contable con asientos contables no puede cambiar la marca de Eliminación.")
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarEjercicioEliminacionAsociado(ByVal data As DataRow _
                                                        , ByVal services As ServiceProvider)
        ' Runs when an elimination year is set on a new row, or when it was changed on an existing
        ' one. For a changed row the stored record still holds the old link, so it does not match
        ' itself below.
        If Length(data!IDEjercicioEliminacion) > 0 _
            AndAlso (data.RowState = DataRowState.Added _
                    OrElse (data.RowState = DataRowState.Modified _
                            AndAlso AreDifferents(data!IDEjercicioEliminacion _
                                                 , data("IDEjercicioEliminacion", DataRowVersion.Original)))) Then
            Dim objFltr As Filter
            objFltr = New Filter
            ' Looks for any stored year already pointing at the same elimination year. For
            ' example, if year X stores IDEjercicioEliminacion E, then assigning E to year Y
            ' fails, so each elimination year is linked from one consolidation year.
            objFltr.Add(New StringFilterItem("IDEjercicioEliminacion", _
                                             data!IDEjercicioEliminacion))
            ' Only the IDEjercicio column is requested, since the check needs just the row count.
            Dim objDtPC As DataTable = New EjercicioContable().Filter(objFltr, , "IDEjercicio")
            If objDtPC.Rows.Count > 0 _
                Then ApplicationService.GenerateError("El Ejercicio de Eliminación | ya está asociado al Ejercicio de Consolidación |.", _
             Quoted(data!IDEjercicioEliminacion), Quoted(data!IDEjercicio))
        End If
    End Sub
#End Region

#Region " Update "
    ''' <summary>
    ''' ActualizarEjercicioTributario is placed before Comunes.UpdateEntityRow so the link it clears
    ''' is in the row that task receives. The flag-propagation tasks and CrearCierres come after
    ''' Comunes.MarcarComoActualizado.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf ActualizarEjercicioTributario)
        updateProcess.AddTask(Of DataRow)(AddressOf Comunes.UpdateEntityRow)
        updateProcess.AddTask(Of DataRow)(AddressOf Comunes.MarcarComoActualizado)
        updateProcess.AddTask(Of DataRow)(AddressOf ActualizarMayores)
        updateProcess.AddTask(Of DataRow)(AddressOf ActualizarAIVA)
        updateProcess.AddTask(Of DataRow)(AddressOf ActualizarPredeterminado)
        updateProcess.AddTask(Of DataRow)(AddressOf CrearCierres)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ActualizarEjercicioTributario(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim ParamConta As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
        ' Acts only with multiple accounting, and only on new rows or when EjercicioTributario
        ' changed.
        If ParamConta.ContabilidadMultiple AndAlso _
            (data.RowState = DataRowState.Added OrElse _
              (data.RowState = DataRowState.Modified AndAlso _
               data.Item("EjercicioTributario") <> data.Item("EjercicioTributario", DataRowVersion.Original))) Then
            ' A row marked as a tax year loses its own IDEjercicioTributario link. Unmarking the
            ' flag leaves the link field untouched.
            If CBool(data.Item("EjercicioTributario")) Then _
                data.Item("IDEjercicioTributario") = DBNull.Value
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ActualizarMayores(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Acts only on modified rows where at least one of the six DigitosMayor flags differs from
        ' its original value.
        If data.RowState = DataRowState.Modified AndAlso _
            (data("DigitosMayor1") <> data("DigitosMayor1", DataRowVersion.Original) _
            OrElse data("DigitosMayor2") <> data("DigitosMayor2", DataRowVersion.Original) _
            OrElse data("DigitosMayor3") <> data("DigitosMayor3", DataRowVersion.Original) _
            OrElse data("DigitosMayor4") <> data("DigitosMayor4", DataRowVersion.Original) _
            OrElse data("DigitosMayor5") <> data("DigitosMayor5", DataRowVersion.Original) _
            OrElse data("DigitosMayor6") <> data("DigitosMayor6", DataRowVersion.Original)) Then
            ' Levels 1 to 6 are checked one by one. The stored procedure runs for each level that
            ' was switched on in this save; switching a level off calls nothing. For example,
            ' DigitosMayor3 going from False to True runs sp_ActualizarMayoresEjercicioContable
            ' with the year code and 3.
            For i As Integer = 1 To 6
                If CBool(data.Item("DigitosMayor" & i)) AndAlso CBool(data("DigitosMayor" & i) <> data("DigitosMayor" & i, DataRowVersion.Original)) Then _
                    AdminData.Execute("sp_ActualizarMayoresEjercicioContable", False, data!IDEjercicio, i)
            Next
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ActualizarAIVA(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Closed years never push their AIva state to other years.
        If CBool(Nz(data!EjercicioCerrado, False)) Then Exit Sub
        ' Propagation happens only for new rows or when AIva itself changed.
        If Not (data.RowState = DataRowState.Added OrElse (data.RowState = DataRowState.Modified AndAlso CBool(data.Item("AIva") <> data.Item("AIva", DataRowVersion.Original)))) Then Exit Sub
        If Length(data.Item("FechaDesde")) > 0 AndAlso Length(data.Item("FechaHasta")) > 0 Then
            ' Builds an OR of two ranges: another year matches when its FechaDesde falls inside
            ' this year's range, or its FechaHasta does. For example, this year 1 Jan to 31 Dec
            ' and another from 1 Jul to 30 Jun of the next year match through FechaDesde. A year
            ' that starts before this one and ends after it matches neither branch.
            Dim ListaFiltros As New Filter(FilterUnionOperator.Or)
            Dim FiltroDesde As New Filter
            FiltroDesde.Add(New DateFilterItem("FechaDesde", FilterOperator.GreaterThanOrEqual, data.Item("FechaDesde")))
            FiltroDesde.Add(New DateFilterItem("FechaDesde", FilterOperator.LessThanOrEqual, data.Item("FechaHasta")))
            ListaFiltros.Add(FiltroDesde)
            Dim FiltroHasta As New Filter
            FiltroHasta.Add(New DateFilterItem("FechaHasta", FilterOperator.GreaterThanOrEqual, data.Item("FechaDesde")))
            FiltroHasta.Add(New DateFilterItem("FechaHasta", FilterOperator.LessThanOrEqual, data.Item("FechaHasta")))
            ListaFiltros.Add(FiltroHasta)
            Dim Filtro As New Filter
            ' Excludes this year itself and any closed year from the overlap search.
            Filtro.Add(New StringFilterItem("IDEjercicio", FilterOperator.Distinct, data.Item("IDEjercicio")))
            Filtro.Add(New BooleanFilterItem("EjercicioCerrado", False))
            Filtro.Add(ListaFiltros)
            Dim Contable As New EjercicioContable
            Dim dt As DataTable = Contable.Filter(Filtro)
            ' Overlapping open years are set to AIva True whatever value this row holds, then
            ' saved in one batch.
            For Each Fila As DataRow In dt.Rows
                Fila!AIva = True
            Next
            Contable.Update(dt)
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ActualizarPredeterminado(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Closed years never clear the default mark on other years.
        If CBool(Nz(data!EjercicioCerrado, False)) Then Exit Sub
        ' Acts only on new rows or when Predeterminado changed.
        If Not (data.RowState = DataRowState.Added OrElse (data.RowState = DataRowState.Modified AndAlso CBool(data.Item("Predeterminado") <> data.Item("Predeterminado", DataRowVersion.Original)))) Then Exit Sub
        ' Nothing is cleared unless this row ends up default and has both dates.
        If Length(data.Item("FechaDesde")) > 0 AndAlso Length(data.Item("FechaHasta")) > 0 AndAlso CBool(Nz(data.Item("Predeterminado"), False)) Then
            ' Same date-overlap OR filter as in ActualizarAIVA.
            Dim ListaFiltros As New Filter(FilterUnionOperator.Or)
            Dim FiltroDesde As New Filter
            FiltroDesde.Add(New DateFilterItem("FechaDesde", FilterOperator.GreaterThanOrEqual, data.Item("FechaDesde")))
            FiltroDesde.Add(New DateFilterItem("FechaDesde", FilterOperator.LessThanOrEqual, data.Item("FechaHasta")))
            ListaFiltros.Add(FiltroDesde)
            Dim FiltroHasta As New Filter
            FiltroHasta.Add(New DateFilterItem("FechaHasta", FilterOperator.GreaterThanOrEqual, data.Item("FechaDesde")))
            FiltroHasta.Add(New DateFilterItem("FechaHasta", FilterOperator.LessThanOrEqual, data.Item("FechaHasta")))
            ListaFiltros.Add(FiltroHasta)
            Dim Filtro As New Filter
            Filtro.Add(New StringFilterItem("IDEjercicio", FilterOperator.Distinct, data.Item("IDEjercicio")))
            Filtro.Add(New BooleanFilterItem("EjercicioCerrado", False))
            ' Limits the search to years of the same AIva kind as this row, so a default A year
            ' clears only overlapping A defaults and a B year only B defaults.
            Filtro.Add(New BooleanFilterItem("AIva", data!AIva))
            Filtro.Add(ListaFiltros)
            Dim Contable As New EjercicioContable
            Dim dt As DataTable = Contable.Filter(Filtro)
            ' Every matching year drops its default mark, leaving this row as the default across
            ' the overlapping range of its kind.
            For Each Fila As DataRow In dt.Rows
                Fila!Predeterminado = False
            Next
            Contable.Update(dt)
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub CrearCierres(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Closing periods are created once, when the year is first inserted, with 1 passed as the
        ' second argument; later edits to the dates do not recreate them.
        If data.RowState = DataRowState.Added Then
            Dim FilterData As New Cierre.DataCrearPeriodosCierre(data!IDEjercicio, 1)
            ProcessServer.ExecuteTask(Of Cierre.DataCrearPeriodosCierre)(AddressOf Cierre.CrearPeriodosCierreEjercicio, FilterData, services)
        End If
    End Sub
#End Region

#Region " Business Rules "
    ''' <summary>
    ''' FechaDesde and FechaHasta share the CambioFecha rule; the other three columns each have
    ''' their own handler.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim ruleList As New BusinessRules
        ruleList.Add("IDEjercicio", AddressOf CambioEjercicio)
        ruleList.Add("FechaDesde", AddressOf CambioFecha)
        ruleList.Add("FechaHasta", AddressOf CambioFecha)
        ruleList.Add("DigitosAuxiliar", AddressOf CambioDigitosAuxiliar)
        ruleList.Add("Consolidacion", AddressOf CambioConsolidacion)
        Return ruleList
    End Function

    <TaskAttribute()> _
    Public Shared Sub CambioEjercicio(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' The proposed value is written into Current first, so the duplicate lookup below reads
        ' the new code.
        data.Current(data.ColumnName) = data.Value
        ' An empty code raises the missing-code error. A non-empty code already stored as a
        ' primary key raises the duplicate error.
        If Length(data.Current("IDEjercicio")) > 0 Then
            Dim bc As New EjercicioContable
            Dim dt As DataTable = bc.SelOnPrimaryKey(data.Current("IDEjercicio"))
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El código de Ejercicio Contable ya existe.")
            End If
        Else
            ApplicationService.GenerateError("Debe indicar un codigo de Ejercicio Contable.")
        End If
    End Sub
    <TaskAttribute()> _
    Public Shared Sub CambioFecha(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' An empty date is rejected with the column name in the message. Otherwise the whole rule
        ' data, including the proposed value, goes to Cierre.ValidarFechasPeriodoCierre.
        If Length(data.Value) = 0 Then
            ApplicationService.GenerateError("El valor del campo {0} debe tener algún valor.", data.ColumnName)
        Else
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf Cierre.ValidarFechasPeriodoCierre, data, services)
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub CambioDigitosAuxiliar(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' The value is stored before validating because ValidarDigitosCuentaAuxiliar reads
        ' DigitosAuxiliar from the accessor, not from data.Value.
        data.Current(data.ColumnName) = data.Value
        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf ValidarDigitosCuentaAuxiliar, data.Current, services)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidarDigitosCuentaAuxiliar(ByVal data As IPropertyAccessor, ByVal services As ServiceProvider)
        ' Checks run in order: missing, then not numeric, then outside 7 to 10 inclusive. For
        ' example, an empty value gives the first message, "abc" the second, 6 or 11 the third,
        ' and 7 or 10 pass.
        If Length(data.Item("DigitosAuxiliar")) = 0 Then
            ApplicationService.GenerateError("Debe indicar un valor para el tamaño de las cuentas auxiliares.")
        ElseIf Not IsNumeric(data.Item("DigitosAuxiliar")) Then
            ApplicationService.GenerateError("Debe ser un valor numérico.")
        ElseIf data("DigitosAuxiliar") < 7 OrElse data("DigitosAuxiliar") > 10 Then
            ApplicationService.GenerateError("Debe indicar un valor entre {0} y {1} para el tamaño de las cuentas auxiliares.", 7, 10)
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub CambioConsolidacion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Checked only when the row already has a year code. The error fires only when the flag is
        ' being switched on and the year has journal lines, while ValidarMarcaConsolidacion blocks
        ' any change at save time.
        If Length(data.Current("IDEjercicio")) > 0 Then
            Dim bEjercInMM As Boolean = ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf EjercicioConApuntesEnDiario, data.Current("IDEjercicio"), services)
            If Nz(data.Value, False) AndAlso bEjercInMM Then
                ApplicationService.GenerateError("Un Ejercicio Contable con asientos contables no puede ser de Consolidación.")
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' An empty code returns False without querying. The select expression limits the query to the
    ''' first IDCContable, and a single returned row is enough to mean that entries exist.
    ''' </summary>
    <Task()> Public Shared Function EjercicioConApuntesEnDiario(ByVal IDEjercicio As String, ByVal services As ServiceProvider) As Boolean
        If Length(IDEjercicio) = 0 Then Exit Function
        Dim dtDiario As DataTable = New DataEngine().Filter("tbDiarioContable", New StringFilterItem("IDEjercicio", IDEjercicio), "top 1 IDCContable")
        Return (dtDiario.Rows.Count > 0)
    End Function

    ''' <summary>
    ''' The default Date value skips the lookup and returns Nothing. Otherwise the code from
    ''' Predeterminado, which raises an error when none is found, is resolved to cached
    ''' EjercicioContableInfo.
    ''' </summary>
    <Task()> Public Shared Function PredeterminadoInfo(ByVal dtFecha As Date, ByVal services As ServiceProvider) As EjercicioContableInfo
        If dtFecha <> Nothing Then
            Dim strIDEjercicio As String = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, dtFecha, services)
            If Length(strIDEjercicio) > 0 Then
                Dim EnCache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
                Return EnCache.GetEntity(strIDEjercicio)
            End If
        End If
        Return Nothing
    End Function

    <Task()> Public Shared Function Predeterminado(ByVal dtFecha As Date, ByVal services As ServiceProvider) As String
        ' A caller passing the default Date value gets today's date sent to sp_MEPredeterminado,
        ' and the fallback below is allowed.
        Dim dtMEFecha As Date = IIf(dtFecha <> Nothing, dtFecha, Today)
        Dim dbCom As DbCommand
        dbCom = AdminData.GetCommand()
        dbCom.CommandText = "sp_MEPredeterminado"
        dbCom.CommandType = CommandType.StoredProcedure

        Dim dbParam0 As DbParameter = dbCom.CreateParameter()
        dbCom.Parameters.Add(dbParam0)
        dbParam0.ParameterName = "@dtFecha"
        dbParam0.Value = dtMEFecha

        ' Output parameter sized for a year code of up to 10 characters.
        Dim dbParam1 As DbParameter = dbCom.CreateParameter()
        dbCom.Parameters.Add(dbParam1)
        dbParam1.ParameterName = "@strEjercicio"
        dbParam1.Direction = ParameterDirection.Output
        dbParam1.Size = 10

        AdminData.Execute(dbCom)
        ' Concatenating String.Empty turns a null or DBNull output into an empty string, so the
        ' Length checks below work.
        Dim strEjercicio As String = dbParam1.Value & String.Empty

        ' The fallback applies only when the caller supplied no date: the latest AIva year by
        ' FechaHasta is used when the procedure finds no default for today.
        If Length(strEjercicio) = 0 AndAlso dtFecha = Nothing Then
            strEjercicio = ProcessServer.ExecuteTask(Of Boolean, String)(AddressOf BuscarUltimoEjercicio, True, services)
        End If

        ' An empty result raises an error, whether a date was given or the fallback also found
        ' nothing.
        If Length(strEjercicio) = 0 Then
            ApplicationService.GenerateError("No hay un Ejercicio Predeterminado para la Fecha {0}.", dtMEFecha)
        End If

        Return strEjercicio
    End Function

    ''' <summary>
    ''' Runs the same procedure as Predeterminado with no fallback and no error, returning an empty
    ''' string when no default exists.
    ''' </summary>
    <Task()> Public Shared Function PredeterminadoSiExiste(ByVal dtFecha As Date, ByVal services As ServiceProvider) As String
        Dim dtMEFecha As Date = IIf(dtFecha <> Nothing, dtFecha, Today)
        Dim dbCom As DbCommand
        dbCom = AdminData.GetCommand()
        dbCom.CommandText = "sp_MEPredeterminado"
        dbCom.CommandType = CommandType.StoredProcedure

        Dim dbParam0 As DbParameter = dbCom.CreateParameter()
        dbCom.Parameters.Add(dbParam0)
        dbParam0.ParameterName = "@dtFecha"
        dbParam0.Value = dtMEFecha

        Dim dbParam1 As DbParameter = dbCom.CreateParameter()
        dbCom.Parameters.Add(dbParam1)
        dbParam1.ParameterName = "@strEjercicio"
        dbParam1.Direction = ParameterDirection.Output
        dbParam1.Size = 10

        AdminData.Execute(dbCom)
        Dim strEjercicio As String = dbParam1.Value & String.Empty
        Return strEjercicio
    End Function

    ''' <summary>
    ''' B-side counterpart that calls sp_MEPredeterminadoB. With no date, its fallback picks the
    ''' latest year with AIva False.
    ''' </summary>
    <Task()> Public Shared Function PredeterminadoB(ByVal dtFecha As Date, ByVal services As ServiceProvider) As String
        Dim dtMEFecha As Date = IIf(dtFecha <> Nothing, dtFecha, Today)
        Dim dbCom As DbCommand
        dbCom = AdminData.GetCommand()
        dbCom.CommandText = "sp_MEPredeterminadoB"
        dbCom.CommandType = CommandType.StoredProcedure

        Dim dbParam0 As DbParameter = dbCom.CreateParameter()
        dbCom.Parameters.Add(dbParam0)
        dbParam0.ParameterName = "@dtFecha"
        dbParam0.Value = dtMEFecha

        Dim dbParam1 As DbParameter = dbCom.CreateParameter()
        dbCom.Parameters.Add(dbParam1)
        dbParam1.ParameterName = "@strEjercicio"
        dbParam1.Direction = ParameterDirection.Output
        dbParam1.Size = 10

        AdminData.Execute(dbCom)
        Dim strEjercicio As String = dbParam1.Value & String.Empty

        If Length(strEjercicio) = 0 AndAlso dtFecha = Nothing Then
            strEjercicio = ProcessServer.ExecuteTask(Of Boolean, String)(AddressOf BuscarUltimoEjercicio, False, services)
        End If

        ' The error is raised only when a date was given, so with no date and no B year the result
        ' is an empty string.
        If Length(strEjercicio) = 0 AndAlso dtFecha <> Nothing Then
            ApplicationService.GenerateError("No hay un Ejercicio B Predeterminado para la Fecha {0}.", dtMEFecha)
        End If

        Return strEjercicio
    End Function

    ''' <summary>
    ''' Resolves the default year for the date and returns that year's IDEjercicioTributario link.
    ''' If the default year is itself a tax year or is not found, the function returns Nothing.
    ''' </summary>
    <Task()> Public Shared Function PredeterminadoTributario(ByVal dtFecha As Date, ByVal services As ServiceProvider) As String
        Dim strIDEjercicio As String = ProcessServer.ExecuteTask(Of Date, String)(AddressOf Predeterminado, dtFecha, services)
        If Length(strIDEjercicio) > 0 Then
            Dim dt As DataTable = New EjercicioContable().SelOnPrimaryKey(strIDEjercicio)
            If dt.Rows.Count > 0 AndAlso Not Nz(dt.Rows(0).Item("EjercicioTributario"), False) Then
                Return dt.Rows(0).Item("IDEjercicioTributario") & String.Empty
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns the code of the year with the latest FechaHasta among those with the requested AIva
    ''' value, or Nothing when there is none.
    ''' </summary>
    <Task()> Public Shared Function BuscarUltimoEjercicio(ByVal blnAIva As Boolean, ByVal services As ServiceProvider) As String
        Dim objFltr As New Filter
        objFltr.Add(New BooleanFilterItem("AIva", blnAIva))
        Dim dt As DataTable = New EjercicioContable().Filter(objFltr, "FechaHasta desc")
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            BuscarUltimoEjercicio = dt.Rows(0).Item("IDEjercicio")
        End If
    End Function

    ''' <summary>
    ''' Hands out the next entry number: it returns the stored NAsiento and saves that value plus
    ''' one. For example, a stored 57 returns 57 and leaves 58. A missing year returns 0 and saves
    ''' nothing.
    ''' </summary>
    <Task()> Public Shared Function IncNAsiento(ByVal strIDEjercicio As String, ByVal services As ServiceProvider) As Integer
        Dim bc As New EjercicioContable
        Dim dt As DataTable = bc.SelOnPrimaryKey(strIDEjercicio)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            IncNAsiento = dt.Rows(0).Item("NAsiento")
            dt.Rows(0).Item("NAsiento") = dt.Rows(0).Item("NAsiento") + 1
            BusinessHelper.UpdateTable(dt)
        End If
    End Function

#Region "Validadores"
    ''' <summary>
    ''' Carries the year and account codes that ValidaCuentaAuxiliar turns into a PlanContableInfo.
    ''' </summary>
    <Serializable()> _
    Public Class DataValidaCuentaAuxiliar
        Public idEjercicio As String
        Public idCuenta As String
        'El constructor recibe el codigo de ejercicio y el codigo de la cuenta
        Public Sub New(ByVal idEjercicio As String, ByVal idCuenta As String)
            Me.idEjercicio = idEjercicio
            Me.idCuenta = idCuenta
        End Sub
    End Class
#End Region

#Region "Validaciones de Cuentas y del Plan Contable"
    ''' <summary>
    ''' Valida si una cuenta es auxiliar
    ''' </summary>
    ''' <param name="data">Recibe un objeto DataValidaCuentaAuxiliar con datos de Ejercicio y Cuenta</param>
    ''' <param name="services"></param>
    ''' <returns>Devuelve la constante del proceso de validación</returns>
    <Task()> Public Shared Function ValidaCuentaAuxiliar(ByVal data As DataValidaCuentaAuxiliar _
                                                                , ByVal services As ServiceProvider) As BusinessEnum.enumCuenta
        ' Loads the chart entry for the year and account pair, then classifies it with
        ' ValidaCContableAuxiliar.
        Dim PCInfo As New PlanContableInfo
        PCInfo.Fill(data.idEjercicio, data.idCuenta)
        Dim EstadoCuenta As enumCuenta
        EstadoCuenta = ProcessServer.ExecuteTask(Of PlanContableInfo, enumCuenta) _
                                               (AddressOf ValidaCContableAuxiliar, PCInfo, services)
        Return EstadoCuenta
    End Function

    ''' <summary>
    ''' Valida si una cuenta es auxiliar o bien es una cuenta válida como auxiliar
    ''' </summary>
    ''' <param name="PCInfo">Recibe una instancia de PlanContableInfo</param>
    ''' <param name="services"></param>
    ''' <returns>Devuelve la constante del proceso de validación</returns>
    <Task()> Public Shared Function ValidaCContableAuxiliar(ByVal PCInfo As PlanContableInfo _
                                                          , ByVal services As ServiceProvider) As enumCuenta
        ' Mapping: SinCC when the year or account code is empty, EsAuxiliar when the account is
        ' flagged auxiliary or passes ValidaCContable, ErrorCC when ValidaCContable returns False.
        If Length(PCInfo.IDEjercicio) <> 0 AndAlso Length(PCInfo.IDCContable) <> 0 Then
            If PCInfo.Auxiliar Then
                Return enumCuenta.EsAuxiliar
            Else
                If ProcessServer.ExecuteTask(Of PlanContableInfo, Boolean) _
                                            (AddressOf ValidaCContable, PCInfo, services) Then
                    Return enumCuenta.EsAuxiliar
                Else
                    Return enumCuenta.ErrorCC
                End If
            End If
        Else
            Return enumCuenta.SinCC
        End If
    End Function

    ''' <summary>
    ''' Valida una cuenta, esta ha de ser una cuenta de DigitosAuxiliares del Ejercicio o bien ha de 
    ''' poder ser auxiliar
    ''' </summary>
    ''' <param name="PCInfo">Recibe una instancia de PlanContableInfo</param>
    ''' <returns>Devuelve True si la cuenta es correcta</returns>
    <Task()> Public Shared Function ValidaCContable(ByVal PCInfo As PlanContableInfo _
                                                  , ByVal services As ServiceProvider) As Boolean
        ' An account passes when it is empty, flagged auxiliary, or exactly DigitosAuxiliar
        ' characters long. For example, with DigitosAuxiliar 8, an unflagged "4300001" (7
        ' characters) raises the error and "43000001" returns True.
        If Length(PCInfo.IDCContable) > 0 AndAlso Not PCInfo.Auxiliar _
            AndAlso Length(PCInfo.IDCContable) <> PCInfo.DigitosAuxiliar Then
            ApplicationService.GenerateError("La cuenta {0} ha de ser de {1} dígitos o estar marcada como auxiliar.", _
                                             Quoted(PCInfo.IDCContable), PCInfo.DigitosAuxiliar)
        Else
            Return True
        End If
    End Function
#End Region

    ''' <summary>
    ''' The whole copy of the year record runs inside sp_CopiaEjercicioContable with origin,
    ''' destination and new description.
    ''' </summary>
    <Task()> Public Shared Sub GenerarCopiaEjercicioContable(ByVal data As DataCopiarEjercicio, ByVal services As ServiceProvider)
        AdminData.ExecuteNonQuery("sp_CopiaEjercicioContable" _
            , False, data.IDEjercicioOrigen, data.IDEjercicioDestino, data.NuevaDescripcion)
    End Sub

    ''' <summary>
    ''' The copy proceeds only when DiarioContable.ComprobarAsientosDisponibles returns True for the
    ''' origin year's journal (filtered by IDEjercicio, with "NAsiento" as the second argument). The
    ''' three copies then run inside a transaction in the order year record, chart of accounts,
    ''' journal.
    ''' </summary>
    <Task()> Public Shared Sub GenerarCopiaEjercPlanDiario(ByVal data As DataCopiarEjercicio, ByVal services As ServiceProvider)
        Dim f As Filter
        'Filter
        f = New Filter
        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicioOrigen))
        Dim objData As DiarioContable.DataComprobarAsientosDisponibles
        'Filtro pasa objeto
        objData = New DiarioContable.DataComprobarAsientosDisponibles(f, "NAsiento")
        Dim bContinuar As Boolean = ProcessServer.ExecuteTask(Of DiarioContable.DataComprobarAsientosDisponibles, Boolean) _
                (AddressOf DiarioContable.ComprobarAsientosDisponibles, objData, services)
        If bContinuar Then
            'Inicio Transacción
            AdminData.BeginTx()
            ProcessServer.ExecuteTask(Of DataCopiarEjercicio)(AddressOf EjercicioContable.GenerarCopiaEjercicioContable, data, services)
            ProcessServer.ExecuteTask(Of DataCopiarEjercicio)(AddressOf PlanContable.GenerarCopiaPlanContable, data, services)
            ProcessServer.ExecuteTask(Of DataCopiarEjercicio)(AddressOf DiarioContable.GenerarCopiaDiarioContable, data, services)
        Else
            'No hay datos en el Diario Contable, se cancela la operación
            ApplicationService.GenerateError("El Diario Contable no tiene datos para ese Ejercicio.")
        End If
    End Sub

#Region "Historial Cierre del IVA"

    ''' <summary>
    ''' Input to CierreIVA_CalcularIVASaldoDiferencia. SoloEjercicioIndicado limits the invoice sums
    ''' to one year instead of all years.
    ''' </summary>
    <Serializable()> _
    Public Class DataCierreIVA
        Public IDEjercicio As String
        Public IDEjercicioTributario As String
        Public FechaHastaIVA As Date
        Public SoloEjercicioIndicado As Boolean
    End Class

    ''' <summary>
    ''' Returns Nothing when no end date is given. Otherwise it fills a CierreIVAInfo with invoice
    ''' VAT totals and, when accounting is enabled, account balances. Under multiple accounting with
    ''' a tax year, it also fills the tax-year balances.
    ''' </summary>
    <Task()> Public Shared Function CierreIVA_CalcularIVASaldoDiferencia(ByVal data As DataCierreIVA _
                                                                       , ByVal services As ServiceProvider) As CierreIVAInfo
        If Length(data.FechaHastaIVA) > 0 AndAlso data.FechaHastaIVA <> Nothing Then
            'Calculamos los saldos
            Dim objCiva As New CierreIVAInfo
            objCiva.IDEjercicio = data.IDEjercicio
            objCiva.FechaHastaIVA = data.FechaHastaIVA
            objCiva.SoloEjercicioIndicado = data.SoloEjercicioIndicado
            ' IvaSoportado must run before IvaRepercutido, because IvaRepercutido adds the
            ' SumaIvaSinRepercutir and SumaIvaIntrastat amounts that IvaSoportado stores.
            ProcessServer.ExecuteTask(Of CierreIVAInfo)(AddressOf IvaSoportado, objCiva, services)
            ProcessServer.ExecuteTask(Of CierreIVAInfo)(AddressOf IvaRepercutido, objCiva, services)

            Dim PConta As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
            If PConta.Contabilidad Then
                ProcessServer.ExecuteTask(Of CierreIVAInfo)(AddressOf SaldoCuentasIvaRepercutido, objCiva, services)
                ProcessServer.ExecuteTask(Of CierreIVAInfo)(AddressOf SaldoCuentasIvaSoportado, objCiva, services)

                If PConta.ContabilidadMultiple AndAlso Length(data.IDEjercicioTributario) > 0 Then
                    ' The main year's balances are kept aside and cleared. The same two balance
                    ' tasks then run again with IDEjercicio set to the tax year, so what they
                    ' leave in SaldoSoportado and SaldoRepercutido belongs to the tax year.
                    Dim strIDEjercicio As String = data.IDEjercicio
                    Dim dblBase, dblCuota As Double
                    dblBase = objCiva.SaldoSoportado
                    dblCuota = objCiva.SaldoRepercutido
                    objCiva.SaldoSoportado = 0
                    objCiva.SaldoRepercutido = 0
                    objCiva.IDEjercicio = data.IDEjercicioTributario
                    ProcessServer.ExecuteTask(Of CierreIVAInfo)(AddressOf SaldoCuentasIvaRepercutido, objCiva, services)
                    ProcessServer.ExecuteTask(Of CierreIVAInfo)(AddressOf SaldoCuentasIvaSoportado, objCiva, services)

                    ' The second-pass results are moved into the tributario fields before the main
                    ' year's code and balances are put back.
                    objCiva.IDEjercicioTributario = data.IDEjercicioTributario
                    objCiva.SaldoSoportadoTributario = objCiva.SaldoSoportado
                    objCiva.SaldoRepercutidoTributario = objCiva.SaldoRepercutido

                    objCiva.IDEjercicio = strIDEjercicio
                    objCiva.SaldoSoportado = dblBase
                    objCiva.SaldoRepercutido = dblCuota
                End If
            End If

            Return objCiva
        End If
    End Function

    ''' <summary>
    ''' Sums input VAT from vNegIvaSoportado for invoices not yet declared, with
    ''' FechaParaDeclaracion up to FechaHastaIVA. When SoloEjercicioIndicado is set and accounting
    ''' is on, it also restricts to one year. For a tax year under multiple accounting, that year is
    ''' the first one linking to it through IDEjercicioTributario; if none links, no year
    ''' restriction is added.
    ''' </summary>
    <Task()> Public Shared Sub IvaSoportado(ByVal data As CierreIVAInfo, ByVal services As ServiceProvider)
        ' An undeclared invoice has NDeclaracionIVA equal to 0 or null; the OR filter accepts
        ' both.
        Dim fltIVA As New Filter(FilterUnionOperator.Or)
        fltIVA.Add(New NumberFilterItem("NDeclaracionIVA", 0))
        fltIVA.Add(New IsNullFilterItem("NDeclaracionIVA", True))

        Dim fltFecha As New Filter
        fltFecha.Add(New DateFilterItem("FechaParaDeclaracion", FilterOperator.LessThanOrEqual, data.FechaHastaIVA))

        Dim PConta As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
        If PConta.Contabilidad Then
            Dim objPContab As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
            If objPContab.ContabilidadMultiple Then
                Dim objEjInfoCache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
                Dim objEjIVAInfo As EjercicioContableInfo = objEjInfoCache.GetEntity(data.IDEjercicio)
                If objEjIVAInfo.EjercicioTributario Then
                    Dim dtEjTributario As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", data.IDEjercicio), , "TOP 1 IDEjercicio")
                    If dtEjTributario.Rows.Count > 0 AndAlso Length(dtEjTributario.Rows(0).Item("IDEjercicio")) > 0 Then
                        If (data.SoloEjercicioIndicado) Then fltFecha.Add(New StringFilterItem("IDEjercicio", dtEjTributario.Rows(0).Item("IDEjercicio")))
                    End If
                Else
                    If (data.SoloEjercicioIndicado) Then fltFecha.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
                End If
            Else
                If (data.SoloEjercicioIndicado) Then fltFecha.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
            End If
        End If

        fltFecha.Add(fltIVA)
        ' The aggregate select returns one summary row; the Nz calls below cover the null sums a
        ' query with no matching invoices produces.
        Dim dtIVA As DataTable = New DataEngine().Filter("vNegIvaSoportado", fltFecha, "SUM(ImpIvaA) as SumaIva, SUM(ImpSinRepercutirA) as SumaIvaSinRepercutir,SUM(ImpREA) as SumaIvaRE, SUM(ImpIntrastatA) as SumaIvaIntrastat")
        If Not IsNothing(dtIVA) AndAlso dtIVA.Rows.Count > 0 Then
            Dim objMonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim nDecimalesImporte As Integer = objMonedaCache.MonedaA.NDecimalesImporte
            ' Each sum is rounded to the A currency's importe decimals before adding, so the total
            ' can differ from rounding the raw sum. With 2 decimals, 0.004 + 0.004 gives 0.00
            ' here, whereas rounding the sum gives 0.01.
            data.IvaSoportado = (xRound(Nz(dtIVA.Rows(0).Item("SumaIva"), 0), nDecimalesImporte) + xRound(Nz(dtIVA.Rows(0).Item("SumaIvaSinRepercutir"), 0), nDecimalesImporte) + xRound(Nz(dtIVA.Rows(0).Item("SumaIvaRE"), 0), nDecimalesImporte) + xRound(Nz(dtIVA.Rows(0).Item("SumaIvaIntrastat"), 0), nDecimalesImporte))
            ' Kept separately because IvaRepercutido adds both amounts to the output VAT total.
            data.SumaIvaIntrastat = xRound(Nz(dtIVA.Rows(0).Item("SumaIvaIntrastat"), 0), nDecimalesImporte)
            data.SumaIvaSinRepercutir = xRound(Nz(dtIVA.Rows(0).Item("SumaIvaSinRepercutir"), 0), nDecimalesImporte)
        End If

    End Sub

    ''' <summary>
    ''' Output VAT counterpart of IvaSoportado, using the same undeclared and date filter and the
    ''' same year restriction, read from vNegIvaRepercutido.
    ''' </summary>
    <Task()> Public Shared Sub IvaRepercutido(ByVal data As CierreIVAInfo, ByVal services As ServiceProvider)
        Dim fltIVA As New Filter(FilterUnionOperator.Or)
        fltIVA.Add(New NumberFilterItem("NDeclaracionIVA", 0))
        fltIVA.Add(New IsNullFilterItem("NDeclaracionIVA", True))

        Dim fltFecha As New Filter
        fltFecha.Add(New DateFilterItem("FechaParaDeclaracion", FilterOperator.LessThanOrEqual, data.FechaHastaIVA))

        Dim PConta As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
        If PConta.Contabilidad Then
            'Si es contabilidad múltiple lo que sumo en el ejercicio j es lo que está contabilizado en el 
            'ejercicio contable de IVA i
            Dim objPContab As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
            If objPContab.ContabilidadMultiple Then
                Dim objEjInfoCache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
                Dim objEjIVAInfo As EjercicioContableInfo = objEjInfoCache.GetEntity(data.IDEjercicio)
                If objEjIVAInfo.EjercicioTributario Then
                    Dim dtEjTributario As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", data.IDEjercicio), , "TOP 1 IDEjercicio")
                    If dtEjTributario.Rows.Count > 0 AndAlso Length(dtEjTributario.Rows(0).Item("IDEjercicio")) > 0 Then
                        If (data.SoloEjercicioIndicado) Then fltFecha.Add(New StringFilterItem("IDEjercicio", dtEjTributario.Rows(0).Item("IDEjercicio")))
                    End If
                Else
                    If (data.SoloEjercicioIndicado) Then fltFecha.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
                End If
            Else
                If (data.SoloEjercicioIndicado) Then fltFecha.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
            End If
        End If

        fltFecha.Add(fltIVA)
        Dim dtIVA As DataTable = New DataEngine().Filter("vNegIvaRepercutido", fltFecha, "SUM(ImpIvaA) as SumaIva, SUM(ImpREA) as SumaIvaRE")
        If Not IsNothing(dtIVA) AndAlso dtIVA.Rows.Count > 0 Then
            Dim objMonedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim nDecimalesImporte As Integer = objMonedaCache.MonedaA.NDecimalesImporte
            ' Besides the sales VAT and RE sums, the total adds the SumaIvaSinRepercutir and
            ' SumaIvaIntrastat amounts from IvaSoportado, so those amounts count on both the input
            ' and output sides.
            data.IvaRepercutido = (xRound(Nz(dtIVA.Rows(0).Item("SumaIva"), 0), nDecimalesImporte) + xRound(Nz(dtIVA.Rows(0).Item("SumaIvaRE"), 0), nDecimalesImporte) + xRound(Nz(data.SumaIvaSinRepercutir, 0), nDecimalesImporte) + xRound(Nz(data.SumaIvaIntrastat, 0), nDecimalesImporte))
        End If
    End Sub

    ''' <summary>
    ''' Input to ActualizarCierre: the declaration number, year and date to record.
    ''' SoloEjercicioIndicado decides whether the later steps are limited to IDEjercicio.
    ''' </summary>
    <Serializable()> _
    Public Class DataActualizarCierre
        Public IDEjercicio As String
        Public SoloEjercicioIndicado As Boolean
        Public FechaDeclaracionIVA As Date
        Public NDeclaracionIVA As Integer
        Public AñoDeclaracionIVA As Integer
    End Class

    ''' <summary>
    ''' Opens a transaction. When accounting is on, it requires the year, stores the declaration
    ''' number, year and date on its record, and raises an error if the year is not found. It then
    ''' checks that no closing entry exists for the period and runs the invoice-update procedure.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarCierre(ByVal data As DataActualizarCierre, ByVal services As ServiceProvider)
        AdminData.BeginTx()
        Dim Pcont As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
        If Pcont.Contabilidad Then
            If Length(data.IDEjercicio) = 0 Then
                ApplicationService.GenerateError("Debe introducir el Ejercicio Contable.")
            End If
            Dim dt As DataTable = New EjercicioContable().SelOnPrimaryKey(data.IDEjercicio)
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                dt.Rows(0).Item("UltimoNDeclaracion") = data.NDeclaracionIVA
                dt.Rows(0).Item("UltimoAñoDeclaracion") = data.AñoDeclaracionIVA
                dt.Rows(0).Item("UltimaFechaDeclaracion") = data.FechaDeclaracionIVA
                UpdateTable(dt)
            Else
                ApplicationService.GenerateError("El Ejercicio introducido no existe en la Base de Datos.")
            End If
        End If

        ' Clearing the code after the year's record was updated means the record itself is stamped
        ' with the declaration, while ValidarCierreRealizado and the procedure receive an empty
        ' year.
        If Not data.SoloEjercicioIndicado Then
            data.IDEjercicio = String.Empty
        End If

        'Primer proceso ValidarCierreRealizado
        Dim DataValidarCierreRealizado As New EjercicioContable.DataValidarCierreRealizado(data.IDEjercicio, data.FechaDeclaracionIVA)
        ProcessServer.ExecuteTask(Of EjercicioContable.DataValidarCierreRealizado) _
            (AddressOf ValidarCierreRealizado, DataValidarCierreRealizado, services)
        'Segundo proceso ActualizarFacturas
        Dim dbCmd As DbCommand = AdminData.GetCommand
        ' The procedure depends on whether accounting is enabled; only the accounting variant
        ' receives @strIDEjercicio.
        If Pcont.Contabilidad Then
            dbCmd.CommandText = "sp_ActualizarFacturasCierre"
        Else
            dbCmd.CommandText = "sp_ActualizarFacturasCierreSinConta"
        End If
        dbCmd.CommandType = CommandType.StoredProcedure

        Dim dbParam As DbParameter = dbCmd.CreateParameter
        dbCmd.Parameters.Add(dbParam)
        dbParam.ParameterName = "@dtmFechaDeclIVA"
        dbParam.Value = data.FechaDeclaracionIVA

        ' Under multiple accounting, when the given year is a tax year, the procedure is sent the
        ' first year that links to it through IDEjercicioTributario instead.
        If Pcont.Contabilidad Then
            Dim strIDEjercicio As String = data.IDEjercicio
            Dim objPContab As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
            If objPContab.ContabilidadMultiple Then
                Dim objEjInfoCache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
                Dim objEjIVAInfo As EjercicioContableInfo = objEjInfoCache.GetEntity(data.IDEjercicio)
                If objEjIVAInfo.EjercicioTributario Then
                    Dim dtEjTributario As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", data.IDEjercicio), , "TOP 1 IDEjercicio")
                    If dtEjTributario.Rows.Count > 0 AndAlso Length(dtEjTributario.Rows(0).Item("IDEjercicio")) > 0 Then
                        strIDEjercicio = dtEjTributario.Rows(0).Item("IDEjercicio") & String.Empty
                        If Length(strIDEjercicio) = 0 Then ApplicationService.GenerateError("Debe indicar un NIIF para su Ejercicio Tributario.")
                    End If
                End If
            End If

            Dim dbParameter6 As DbParameter = dbCmd.CreateParameter
            dbCmd.Parameters.Add(dbParameter6)
            dbParameter6.ParameterName = "@strIDEjercicio"
            dbParameter6.Value = strIDEjercicio
        End If
        ' The new declaration year and number are sent to both procedure variants.
        Dim dbParameter7 As DbParameter = dbCmd.CreateParameter
        dbCmd.Parameters.Add(dbParameter7)
        dbParameter7.ParameterName = "@intNuevoAñoDecllVA"
        dbParameter7.Value = data.AñoDeclaracionIVA

        Dim dbParameter8 As DbParameter = dbCmd.CreateParameter
        dbCmd.Parameters.Add(dbParameter8)
        dbParameter8.ParameterName = "@intNuevoNDeclIVA"
        dbParameter8.Value = data.NDeclaracionIVA


        AdminData.Execute(dbCmd)
    End Sub

    ''' <summary>
    ''' Year and date pair that ValidarCierreRealizado uses to find the closing period to check.
    ''' </summary>
    <Serializable()> _
    Public Class DataValidarCierreRealizado
        Public IDEjercicio As String
        Public FechaApunte As Date
        Public Sub New(ByVal IDEjercicio As String, ByVal FechaApunte As Date)
            Me.IDEjercicio = IDEjercicio
            Me.FechaApunte = FechaApunte
        End Sub
    End Class

    ''' <summary>
    ''' Decides which years to check. If the given year is a tax year, it is the tax side and the
    ''' first year linking to it is the main side. Otherwise the given year is the main side and its
    ''' IDEjercicioTributario link, if any, is the tax side. Without multiple accounting only the
    ''' given year is checked. For example, a date in period 3 checks month 3 of each side for
    ''' enumConFAsiento entries.
    ''' </summary>
    <Task()> Public Shared Sub ValidarCierreRealizado(ByVal data As DataValidarCierreRealizado, ByVal services As ServiceProvider)
        Dim PConta As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
        If PConta.Contabilidad Then
            Dim strIDEjercicio As String = data.IDEjercicio, strEjercicioTributario As String = String.Empty
            Dim objPContab As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()

            If objPContab.ContabilidadMultiple Then
                Dim objEjInfoCache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
                Dim objEjIVAInfo As EjercicioContableInfo = objEjInfoCache.GetEntity(data.IDEjercicio)
                If objEjIVAInfo.EjercicioTributario Then
                    strEjercicioTributario = data.IDEjercicio
                    Dim dtEjTributario As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", data.IDEjercicio), , "TOP 1 IDEjercicio")
                    If dtEjTributario.Rows.Count > 0 AndAlso Length(dtEjTributario.Rows(0).Item("IDEjercicio")) > 0 Then
                        strIDEjercicio = dtEjTributario.Rows(0).Item("IDEjercicio") & String.Empty
                        If Length(strIDEjercicio) = 0 Then ApplicationService.GenerateError("Debe indicar un NIIF para su Ejercicio Tributario.")
                    End If
                Else
                    strEjercicioTributario = objEjIVAInfo.IDEjercicioTributario
                End If
            End If

            Dim objDE As DataEngine = New DataEngine
            Dim nPeriodo As Integer
            Dim Result As DataTable
            Dim ObjFilter As Filter
            'Comprobamos si esta realizado el CierreDiaro.
            If Length(strIDEjercicio) > 0 Then
                Dim fechaHeader As New Cierre.DataGetPeriodoFecha(strIDEjercicio, data.FechaApunte)
                nPeriodo = ProcessServer.ExecuteTask(Of Cierre.DataGetPeriodoFecha, Integer)(AddressOf Cierre.GetPeriodoFecha, fechaHeader, services)
                ObjFilter = New Filter
                ObjFilter.Add(New StringFilterItem("IDEjercicio", strIDEjercicio))
                ObjFilter.Add(New NumberFilterItem("Mes", nPeriodo))
                ObjFilter.Add(New NumberFilterItem("IDTipoApunte", enumConEntryType.enumConFAsiento))
                Result = objDE.Filter("tbDiarioContable", ObjFilter)
                If Result.Rows.Count > 0 Then
                    ApplicationService.GenerateError("El Cierre ya está realizado para el Ejercicio {0} y período {1}. Debe deshacerlo.", strIDEjercicio, nPeriodo)
                End If
            End If
            ' Same period check for the tax-side year, when one was found.
            If Length(strEjercicioTributario) > 0 Then
                Dim fechaHeader As New Cierre.DataGetPeriodoFecha(strEjercicioTributario, data.FechaApunte)
                nPeriodo = ProcessServer.ExecuteTask(Of Cierre.DataGetPeriodoFecha, Integer)(AddressOf Cierre.GetPeriodoFecha, fechaHeader, services)
                ObjFilter = New Filter
                ObjFilter.Add(New StringFilterItem("IDEjercicio", strEjercicioTributario))
                ObjFilter.Add(New NumberFilterItem("Mes", nPeriodo))
                ObjFilter.Add(New NumberFilterItem("IDTipoApunte", enumConEntryType.enumConFAsiento))
                Result = objDE.Filter("tbDiarioContable", ObjFilter)
                If Result.Rows.Count > 0 Then
                    ApplicationService.GenerateError("El Cierre ya está realizado para el Ejercicio {0} y período {1}. Debe deshacerlo.", strEjercicioTributario, nPeriodo)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The year-code constructor serves the accounting path of DeshacerUltimoCierre. The
    ''' number-and-year constructor serves the path without accounting, which reads only
    ''' NDeclaracionIVA and AñoDeclaracionIVA.
    ''' </summary>
    <Serializable()> _
    Public Class DataDeshacerUltimoCierre
        Public Sub New(ByVal IDEjercicio As String)
            Me.IDEjercicio = IDEjercicio
        End Sub
        Public Sub New(ByVal AñoDeclaracionIVA As Integer, ByVal NDeclaracionIVA As Integer)
            Me.AñoDeclaracionIVA = AñoDeclaracionIVA
            Me.NDeclaracionIVA = NDeclaracionIVA
        End Sub

        Public IDEjercicio As String
        Public AñoDeclaracionIVA As Integer
        Public NDeclaracionIVA As Integer
    End Class

    ''' <summary>
    ''' Opens a transaction. With accounting, it undoes the last declaration stored on the year:
    ''' invoices are un-declared, the year and its tax year get the previous declaration's data
    ''' back, and the current closing entries are deleted. Without accounting, it only un-declares
    ''' the invoices for the given number and year.
    ''' </summary>
    <Task()> Public Shared Sub DeshacerUltimoCierre(ByVal data As DataDeshacerUltimoCierre, ByVal services As ServiceProvider)
        AdminData.BeginTx()
        Dim PConta As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
        If PConta.Contabilidad Then
            Dim dt As DataTable = New EjercicioContable().SelOnPrimaryKey(data.IDEjercicio)
            If dt.Rows.Count > 0 Then
                Dim strEjercicioTributario As String
                Dim dtEjContTrib As DataTable
                Dim fechaApunteProv, fechaApunteCli As Date
                Dim strIDEjercicioProv, strIDEjercicioCli As String
                Dim nAsientoProv, nAsientoCli As Integer

                ' A closed year cannot have its closing undone.
                If CBool(Nz(dt.Rows(0).Item("EjercicioCerrado"), False)) Then
                    ApplicationService.GenerateError("No se puede deshacer el Cierre el Ejercicio {0} está cerrado.", Quoted(data.IDEjercicio))
                End If

                ' Null stored fields become -1 (or Date.MinValue), and a -1 declaration number
                ' means there is nothing to undo.
                Dim intNDeclaracionIVA As Integer = Nz(dt.Rows(0).Item("UltimoNDeclaracion"), -1)
                Dim intAñoDeclaracionIVA As Integer = Nz(dt.Rows(0).Item("UltimoAñoDeclaracion"), -1)
                Dim dtmUltimaFechaDeclaracion As Date = Nz(dt.Rows(0).Item("UltimaFechaDeclaracion"), Date.MinValue)

                If intNDeclaracionIVA = -1 Then
                    ApplicationService.GenerateError("No existe una declaración para deshacer en el Ejercicio {0}.", data.IDEjercicio)
                End If

                ' The linked tax year is loaded only under multiple accounting and only when the
                ' link is set; its record is updated later in the same way as the main year's.
                If PConta.ContabilidadMultiple Then
                    strEjercicioTributario = dt.Rows(0).Item("IDEjercicioTributario") & String.Empty
                    If Length(strEjercicioTributario) > 0 Then
                        dtEjContTrib = New EjercicioContable().SelOnPrimaryKey(strEjercicioTributario)
                    End If
                End If

                ' Closing entries carry NDocumento as number and year joined by a semicolon; for
                ' example, declaration 4 of year Y is "4;Y".
                Dim strNDocumento As String = String.Concat(intNDeclaracionIVA, ";", intAñoDeclaracionIVA)

                Dim dataDesdec As New DataDesdeclararFacturas(intNDeclaracionIVA, intAñoDeclaracionIVA)
                ' Invoices of the declaration being undone are released before the previous
                ' declaration is searched.
                ProcessServer.ExecuteTask(Of DataDesdeclararFacturas)(AddressOf DesdeclararFacturas, dataDesdec, services)

                Dim dataBusc As New EjercicioContable.DataBuscarDeclAnterior(intNDeclaracionIVA, intAñoDeclaracionIVA)
                dataBusc = ProcessServer.ExecuteTask(Of DataBuscarDeclAnterior, DataBuscarDeclAnterior)(AddressOf BuscarDeclaracionAnterior, dataBusc, services)

                Dim strNDocumentoAnterior As String = String.Empty
                ' When BuscarDeclaracionAnterior finds no earlier declaration, the key stays
                ' empty, so the search for earlier entries below filters on an empty NDocumento.
                If dataBusc.NDeclaracionIVAAnt > -1 AndAlso dataBusc.AñoDeclaracionIVAAnt > -1 Then strNDocumentoAnterior = String.Concat(dataBusc.NDeclaracionIVAAnt, ";", dataBusc.AñoDeclaracionIVAAnt)

                'Eliminar el Apunte en el Diario Contable.
                Dim fltP As New Filter(FilterUnionOperator.Or)
                ' fltP ORs the main year with the tax year, so one query finds closing entries of
                ' both.
                fltP.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
                If PConta.ContabilidadMultiple AndAlso Length(strEjercicioTributario) > 0 _
                    Then fltP.Add(New StringFilterItem("IDEjercicio", strEjercicioTributario))
                Dim fltDC As New Filter
                fltDC.Add(fltP)
                fltDC.Add(New NumberFilterItem("IDTipoApunte", enumConEntryType.enumConFAsiento))
                fltDC.Add(New StringFilterItem("NDocumento", strNDocumentoAnterior))
                ' Entries of the previous declaration supply the FechaApunte restored as
                ' UltimaFechaDeclaracion, taking the first row found for each year.
                Dim dtDC As DataTable = New DataEngine().Filter("tbDiarioContable", fltDC)
                If dtDC.Rows.Count > 0 Then
                    'Buscamos las fechas.
                    Dim lstProv As List(Of DataRow) = dtDC.AsEnumerable.Where(Function(x) x("IDEjercicio") = data.IDEjercicio).ToList
                    If lstProv.Count > 0 Then fechaApunteProv = lstProv(0)("FechaApunte")
                    If PConta.ContabilidadMultiple AndAlso Length(strEjercicioTributario) > 0 Then
                        Dim lstCli As List(Of DataRow) = dtDC.AsEnumerable.Where(Function(x) x("IDEjercicio") = strEjercicioTributario).ToList
                        If lstCli.Count > 0 Then fechaApunteCli = lstCli(0)("FechaApunte")
                    End If
                End If

                Dim fltDC2 As New Filter
                fltDC2.Add(fltP)
                fltDC2.Add(New NumberFilterItem("IDTipoApunte", enumConEntryType.enumConFAsiento))
                fltDC2.Add(New StringFilterItem("NDocumento", strNDocumento))
                ' Entries of the declaration being undone supply the NAsiento to delete, one per
                ' year.
                Dim dtDC2 As DataTable = New DataEngine().Filter("tbDiarioContable", fltDC2)
                If dtDC2.Rows.Count > 0 Then
                    'Buscamos los asientos
                    Dim lstProv As List(Of DataRow) = dtDC2.AsEnumerable.Where(Function(x) x("IDEjercicio") = data.IDEjercicio).ToList
                    If lstProv.Count > 0 Then
                        strIDEjercicioProv = data.IDEjercicio
                        nAsientoProv = lstProv(0)("NAsiento")
                    End If
                    If PConta.ContabilidadMultiple AndAlso Length(strEjercicioTributario) > 0 Then
                        Dim lstCli As List(Of DataRow) = dtDC2.AsEnumerable.Where(Function(x) x("IDEjercicio") = strEjercicioTributario).ToList
                        If lstCli.Count > 0 Then
                            strIDEjercicioCli = strEjercicioTributario
                            nAsientoCli = lstCli(0)("NAsiento")
                        End If
                    End If
                End If

                'Actualizar el Ejercicio a deshacer.
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    ' With no previous entry the date field is cleared, and the -1 sentinels from
                    ' BuscarDeclaracionAnterior clear the number and year fields.
                    If fechaApunteProv = Nothing Then
                        dt.Rows(0).Item("UltimaFechaDeclaracion") = DBNull.Value
                    Else
                        dt.Rows(0).Item("UltimaFechaDeclaracion") = fechaApunteProv
                    End If
                    If dataBusc.NDeclaracionIVAAnt <> -1 Then
                        dt.Rows(0).Item("UltimoNDeclaracion") = dataBusc.NDeclaracionIVAAnt
                    Else
                        dt.Rows(0).Item("UltimoNDeclaracion") = DBNull.Value
                    End If
                    If dataBusc.AñoDeclaracionIVAAnt <> -1 Then
                        dt.Rows(0).Item("UltimoAñoDeclaracion") = dataBusc.AñoDeclaracionIVAAnt
                    Else
                        dt.Rows(0).Item("UltimoAñoDeclaracion") = DBNull.Value
                    End If
                    ' The year's record is saved before its closing entry is removed by NAsiento
                    ' through DiarioContable.DeleteWhereFilter.
                    UpdateTable(dt)
                    If Length(strIDEjercicioProv) > 0 AndAlso nAsientoProv > 0 Then
                        'Eliminamos los asientos.
                        Dim fltDelProv As New Filter
                        fltDelProv.Add(New NumberFilterItem("NAsiento", nAsientoProv))
                        Dim dataDelProv As New DiarioContable.DataDeleteWhereFilter(strIDEjercicioProv, fltDelProv)
                        ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean) _
                        (AddressOf DiarioContable.DeleteWhereFilter, dataDelProv, services)
                    End If
                End If

                ' The tax year gets the same restored declaration data and its own closing entry
                ' removed.
                If Not dtEjContTrib Is Nothing AndAlso dtEjContTrib.Rows.Count > 0 Then
                    If fechaApunteCli = Nothing Then
                        dtEjContTrib.Rows(0).Item("UltimaFechaDeclaracion") = DBNull.Value
                    Else
                        dtEjContTrib.Rows(0).Item("UltimaFechaDeclaracion") = fechaApunteCli
                    End If
                    If dataBusc.NDeclaracionIVAAnt <> -1 Then
                        dtEjContTrib.Rows(0).Item("UltimoNDeclaracion") = dataBusc.NDeclaracionIVAAnt
                    Else
                        dtEjContTrib.Rows(0).Item("UltimoNDeclaracion") = DBNull.Value
                    End If
                    If dataBusc.AñoDeclaracionIVAAnt <> -1 Then
                        dtEjContTrib.Rows(0).Item("UltimoAñoDeclaracion") = dataBusc.AñoDeclaracionIVAAnt
                    Else
                        dtEjContTrib.Rows(0).Item("UltimoAñoDeclaracion") = DBNull.Value
                    End If
                    UpdateTable(dtEjContTrib)
                    If Length(strIDEjercicioCli) > 0 AndAlso nAsientoCli > 0 Then
                        ' Eliminamos los asientos
                        Dim fltDelCli As New Filter
                        fltDelCli.Add(New NumberFilterItem("NAsiento", nAsientoCli))
                        Dim dataDelCli As New DiarioContable.DataDeleteWhereFilter(strIDEjercicioCli, fltDelCli)
                        ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean) _
                        (AddressOf DiarioContable.DeleteWhereFilter, dataDelCli, services)
                    End If
                End If
            Else
                ApplicationService.GenerateError("El Ejercicio introducido no existe en la Base de Datos.")
            End If
        Else
            ' Without accounting there are no closing entries to remove, so only the invoices are
            ' un-declared.
            Dim dataDesdec As New DataDesdeclararFacturas(data.NDeclaracionIVA, data.AñoDeclaracionIVA)
            ProcessServer.ExecuteTask(Of DataDesdeclararFacturas)(AddressOf DesdeclararFacturas, dataDesdec, services)
        End If
    End Sub

    <Serializable()> _
    Public Class DataDesdeclararFacturas
        Public Sub New(ByVal NDeclaracionIVA As Integer, ByVal AñoDeclaracionIVA As Integer)
            Me.NDeclaracionIVA = NDeclaracionIVA
            Me.AñoDeclaracionIVA = AñoDeclaracionIVA
        End Sub
        Public NDeclaracionIVA As Integer
        Public AñoDeclaracionIVA As Integer
    End Class

    ''' <summary>
    ''' Finds purchase and sales invoice headers carrying the declaration number and year. The
    ''' distinct IDFactura values of each side go as an InList filter in DataDeclaraciones, with its
    ''' first two arguments left at their defaults, to DeclararIVACompra or DeclararIVAVenta.
    ''' </summary>
    <Task()> Public Shared Sub DesdeclararFacturas(ByVal data As DataDesdeclararFacturas, ByVal services As ServiceProvider)
        Dim f As New Filter
        f.Add(New NumberFilterItem("NDeclaracionIVA", data.NDeclaracionIVA))
        f.Add(New NumberFilterItem("AñoDeclaracionIVA", data.AñoDeclaracionIVA))

        Dim dtc As DataTable = New FacturaCompraCabecera().Filter(f)
        If dtc.Rows.Count > 0 Then
            Dim lstc As List(Of Object) = dtc.AsEnumerable.Select(Function(x) x("IDFactura")).Distinct.ToList
            Dim fltDec As New Filter
            fltDec.Add(New InListFilterItem("IDFactura", lstc.ToArray))
            Dim Dec As New DataDeclaraciones(, , fltDec)
            ProcessServer.ExecuteTask(Of DataDeclaraciones)(AddressOf FacturaCompraCabecera.DeclararIVACompra, Dec, services)
        End If
        Dim dtv As DataTable = New FacturaVentaCabecera().Filter(f)
        If dtv.Rows.Count > 0 Then
            Dim lstv As List(Of Object) = dtv.AsEnumerable.Select(Function(x) x("IDFactura")).Distinct.ToList
            Dim fltDec As New Filter
            fltDec.Add(New InListFilterItem("IDFactura", lstv.ToArray))
            Dim Dec As New DataDeclaraciones(, , fltDec)
            ProcessServer.ExecuteTask(Of DataDeclaraciones)(AddressOf FacturaVentaCabecera.DeclararIVAVenta, Dec, services)
        End If
    End Sub

    ''' <summary>
    ''' The two Ant fields are filled by BuscarDeclaracionAnterior, with -1 meaning no earlier
    ''' declaration.
    ''' </summary>
    <Serializable()> _
    Public Class DataBuscarDeclAnterior
        Public Sub New(ByVal NDeclaracionIVA As Integer, ByVal AñoDeclaracionIVA As Integer)
            Me.NDeclaracionIVA = NDeclaracionIVA
            Me.AñoDeclaracionIVA = AñoDeclaracionIVA
        End Sub

        Public NDeclaracionIVA As Integer
        Public AñoDeclaracionIVA As Integer
        Public NDeclaracionIVAAnt As Integer?
        Public AñoDeclaracionIVAAnt As Integer?
    End Class

    ''' <summary>
    ''' Finds the highest declaration number below the given one within the same declaration year,
    ''' across both purchase and sales invoices, and takes the larger of the two. For example, given
    ''' 5, a purchase maximum of 3 and a sales maximum of 4 give 4. With none on either side the
    ''' result is -1, and the year becomes -1 too. Earlier years are not searched.
    ''' </summary>
    <Task()> Public Shared Function BuscarDeclaracionAnterior(ByVal data As DataBuscarDeclAnterior, ByVal services As ServiceProvider) As DataBuscarDeclAnterior
        Dim IVAAnteriorC As Integer = -1
        Dim IVAAnteriorV As Integer = -1

        'Local filter for facturasCompra.
        Dim fltC As New Filter
        fltC.Add(New NumberFilterItem("NDeclaracionIVA", FilterOperator.LessThan, data.NDeclaracionIVA))
        fltC.Add(New NumberFilterItem("AñoDeclaracionIVA", data.AñoDeclaracionIVA))
        fltC.Add(New IsNullFilterItem("NDeclaracionIVA", False))

        Dim dtC As DataTable = New FacturaCompraCabecera().Filter(fltC, "NDeclaracionIVA DESC")
        If dtC.Rows.Count > 0 Then
            IVAAnteriorC = dtC.Rows(0).Item("NDeclaracionIVA")
        End If

        'Local filter for facturasVenta.
        Dim dtV As DataTable = New FacturaVentaCabecera().Filter(fltC, "NDeclaracionIVA DESC")
        If dtV.Rows.Count > 0 Then
            IVAAnteriorV = dtV.Rows(0).Item("NDeclaracionIVA")
        End If
        If IVAAnteriorC > IVAAnteriorV Then
            data.NDeclaracionIVAAnt = IVAAnteriorC
        Else
            data.NDeclaracionIVAAnt = IVAAnteriorV
        End If
        If data.NDeclaracionIVAAnt = -1 Then data.AñoDeclaracionIVAAnt = -1 Else data.AñoDeclaracionIVAAnt = data.AñoDeclaracionIVA
        Return data
    End Function

#End Region

    ''' <summary>
    ''' Returns the distinct year codes from vfrmEjerciciosSaldosContables for the filter, or
    ''' Nothing rather than an empty list when nothing matches.
    ''' </summary>
    <Task()> Public Shared Function GetEjerciciosSaldosContables(ByVal f As Filter, ByVal services As ServiceProvider) As List(Of String)
        Dim dt As DataTable = New DataEngine().Filter("vfrmEjerciciosSaldosContables", f)
        If dt.Rows.Count > 0 Then
            Return dt.AsEnumerable.Select(Function(x) CStr(x("IDEjercicio"))).Distinct.ToList
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Overwrites the stored entry counter with the given value. UpdateTable is called even when
    ''' the year was not found.
    ''' </summary>
    Public Sub SetNAsiento(ByVal IDEjercicio As String, ByVal NAsiento As Integer)
        Dim dt As DataTable = Me.SelOnPrimaryKey(IDEjercicio)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            dt.Rows(0).Item("NAsiento") = NAsiento
        End If
        BusinessHelper.UpdateTable(dt)
    End Sub

    ''' <summary>
    ''' obtiene del cache el número de dígitos de las cuentas auxiliares de un ejercicio
    ''' </summary>
    ''' <param name="idEjercicio">ejercicio que queremos consultar</param>    
    <Task()> Public Shared Function GetNDigitosAuxiliar(ByVal idEjercicio As String, ByVal services As ServiceProvider) As Integer
        ' An empty code returns 0, the default Integer value, without touching the cache.
        If Length(idEjercicio) > 0 Then
            Dim objInfoCache As EntityInfoCache(Of EjercicioContableInfo) _
                    = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
            Dim ejerInfo As EjercicioContableInfo = objInfoCache.GetEntity(idEjercicio)
            Return ejerInfo.DigitosAuxiliar
        End If
    End Function

    ''' <summary>
    ''' Returns the stored EjercicioCerrado flag, or False when the year is not found.
    ''' </summary>
    <Task()> Public Shared Function EjercicioCerrado(ByVal idEjercicio As String, ByVal services As ServiceProvider) As Boolean
        Dim bc As New EjercicioContable
        Dim dt As DataTable = bc.SelOnPrimaryKey(idEjercicio)
        If dt.Rows.Count > 0 Then
            Return dt.Rows(0).Item("EjercicioCerrado")
        End If
    End Function

    ''' <summary>
    ''' Summary of one year built by GetInfoEjercicio: its dates, auxiliary length, last closed
    ''' month and the A and B currency info.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetInfoEjercicio
        Public Sub New(ByVal IDEjercicio As String)
            Me.IDEjercicio = IDEjercicio
        End Sub
        Public IDEjercicio As String
        Public MonInfoA As MonedaInfo
        Public MonInfoB As MonedaInfo
        Public FechaDesde As Date
        Public FechaHasta As Date
        Public DigitosAuxiliar As Integer
        Public UltimoMesCerrado As Integer
    End Class

    ''' <summary>
    ''' Returns Nothing for an empty or unknown code. A null UltimoMesCerrado becomes 0, and both
    ''' currencies are resolved as of the year's FechaHasta through Moneda.ObtenerMoneda.
    ''' </summary>
    <Task()> Public Shared Function GetInfoEjercicio(ByVal IDEjercicio As String, ByVal services As ServiceProvider) As DataGetInfoEjercicio
        If Length(IDEjercicio) > 0 Then
            Dim dt As DataTable = New EjercicioContable().SelOnPrimaryKey(IDEjercicio)
            If dt.Rows.Count > 0 Then
                Dim data As New DataGetInfoEjercicio(IDEjercicio)
                data.FechaDesde = dt.Rows(0).Item("FechaDesde")
                data.FechaHasta = dt.Rows(0).Item("FechaHasta")
                data.DigitosAuxiliar = dt.Rows(0).Item("DigitosAuxiliar")
                data.UltimoMesCerrado = Nz(dt.Rows(0).Item("UltimoMesCerrado"), Nothing)
                Dim objData As New Moneda.DatosObtenerMoneda

                objData.IDMoneda = dt.Rows(0).Item("MonedaA")
                objData.Fecha = dt.Rows(0).Item("FechaHasta")
                data.MonInfoA = ProcessServer.ExecuteTask(Of Moneda.DatosObtenerMoneda, MonedaInfo)(AddressOf Moneda.ObtenerMoneda, objData, services)

                objData.IDMoneda = dt.Rows(0).Item("MonedaB")
                objData.Fecha = dt.Rows(0).Item("FechaHasta")
                data.MonInfoB = ProcessServer.ExecuteTask(Of Moneda.DatosObtenerMoneda, MonedaInfo)(AddressOf Moneda.ObtenerMoneda, objData, services)

                Return data
            End If
        End If
    End Function

    ''' <summary>
    ''' Adds the choice of year type to DataCopiarEjercicio. The dates and CadenciaPeriodoCierre are
    ''' required only when CrearSiguiente is set.
    ''' </summary>
    <Serializable()> _
    Public Class DataCrearNuevoEjercicio
        Inherits DataCopiarEjercicio
        Public Sub New(ByVal IDEjercicioOrigen As String _
                       , ByVal IDEjercicioDestino As String _
                       , ByVal DescEjercicioDestino As String _
                       , ByVal CrearSiguiente As Boolean _
                       , ByVal CrearTributario As Boolean _
                       , ByVal CrearConsolidacion As Boolean _
                       , ByVal CrearEliminacion As Boolean)
            MyBase.New(IDEjercicioOrigen, IDEjercicioDestino, DescEjercicioDestino)
            Me.CrearSiguiente = CrearSiguiente
            Me.CrearTributario = CrearTributario
            Me.CrearConsolidacion = CrearConsolidacion
            Me.CrearEliminacion = CrearEliminacion
        End Sub
        Public FechaDesde As Date?
        Public FechaHasta As Date?
        Public CadenciaPeriodoCierre As Integer?
        Public CrearTributario As Boolean
        Public CrearConsolidacion As Boolean
        Public CrearEliminacion As Boolean
        Public CrearSiguiente As Boolean
    End Class

    ''' <summary>
    ''' Validates the request, clones the origin row under the new code, and adjusts it by type.
    ''' Inside a transaction it saves the new and origin rows, sets up closing periods, copies the
    ''' chart of accounts and returns the new code. When several type flags are set, the ElseIf
    ''' chain picks the first of Siguiente, Tributario, Consolidacion, Eliminacion.
    ''' </summary>
    <Task()> Public Shared Function CrearNuevoEjercicio(ByVal data As DataCrearNuevoEjercicio, ByVal services As ServiceProvider) As String
        If Length(data.IDEjercicioOrigen) = 0 Then ApplicationService.GenerateError("Debe indicar el Ejercicio Origen")
        If Length(data.IDEjercicioDestino) = 0 Then ApplicationService.GenerateError("Debe indicar el identificador del nuevo Ejercicio")
        If Length(data.NuevaDescripcion) = 0 Then ApplicationService.GenerateError("Debe indicar la descripción del nuevo Ejercicio")
        If Not data.CrearSiguiente AndAlso Not data.CrearTributario AndAlso Not data.CrearConsolidacion AndAlso Not data.CrearEliminacion _
            Then ApplicationService.GenerateError("Debe indicar si qué Tipo de Ejercicio quiere crear: Siguiente, Tributario, Consolidación o Eliminación.")

        If data.CrearSiguiente Then
            If Not data.FechaDesde.HasValue Then ApplicationService.GenerateError("Debe indicar la Fecha Desde")
            If Not data.FechaHasta.HasValue Then ApplicationService.GenerateError("Debe indicar la Fecha Hasta")
            If Not data.CadenciaPeriodoCierre.HasValue Then ApplicationService.GenerateError("Debe indicar Cadencia para crear los Periodos")
        End If

        Dim bc As New EjercicioContable
        Dim dt As DataTable = bc.SelOnPrimaryKey(data.IDEjercicioDestino)
        If dt.Rows.Count > 0 Then ApplicationService.GenerateError("El nuevo Ejercicio ya existe en el sistema.")
        Dim dtOrig As DataTable = bc.SelOnPrimaryKey(data.IDEjercicioOrigen)
        If dtOrig.Rows.Count = 0 Then ApplicationService.GenerateError("El Ejercicio introducido no existe en la Base de Datos.")
        ' Copy keeps a separate origin table, so the origin can receive back-links
        ' (IDEjercicioTributario, IDEjercicioEliminacion) while the copy becomes the new row.
        dt = dtOrig.Copy
        If dtOrig.Rows.Count > 0 Then
            ' SetAdded marks the copied row, which the copy keeps in the state it was loaded in,
            ' for insertion; without it Update would treat it as an edit of an existing key.
            dt.Rows(0).SetAdded()
            dt.Rows(0).Item("IDEjercicio") = data.IDEjercicioDestino
            dt.Rows(0).Item("DescEjercicio") = data.NuevaDescripcion
            ' The counter restarts at 1, the lowest value ValidarNAsiento accepts, and the
            ' declaration and closing fields are cleared.
            dt.Rows(0).Item("NAsiento") = 1
            dt.Rows(0).Item("UltimoMesCerrado") = DBNull.Value
            dt.Rows(0).Item("EjercicioCerrado") = False
            dt.Rows(0).Item("UltimoNDeclaracion") = DBNull.Value
            dt.Rows(0).Item("UltimoAñoDeclaracion") = DBNull.Value
            dt.Rows(0).Item("UltimaFechaDeclaracion") = DBNull.Value
            ' A following year takes the new dates, points back to the origin, and starts with no
            ' tax or elimination links.
            If data.CrearSiguiente Then
                dt.Rows(0).Item("FechaDesde") = data.FechaDesde
                dt.Rows(0).Item("FechaHasta") = data.FechaHasta
                dt.Rows(0).Item("IDEjercicioAnterior") = data.IDEjercicioOrigen
                dt.Rows(0).Item("IDEjercicioTributario") = DBNull.Value
                dt.Rows(0).Item("IDEjercicioEliminacion") = DBNull.Value
            ElseIf data.CrearTributario Then
                dt.Rows(0).Item("Predeterminado") = False
                dt.Rows(0).Item("IDEjercicioAnterior") = DBNull.Value
                dt.Rows(0).Item("EjercicioTributario") = True
                dt.Rows(0).Item("IDEjercicioTributario") = DBNull.Value
                ' The origin can be linked to one tax year only; the check runs before the origin
                ' row is given the new link.
                If Length(dtOrig.Rows(0).Item("IDEjercicioTributario")) > 0 Then ApplicationService.GenerateError("El Ejercicio Origen ya está vinculado a un Ejercicio Tributario, no es posible crear el nuevo Ejercicio")
                dtOrig.Rows(0).Item("IDEjercicioTributario") = data.IDEjercicioDestino
                dt.Rows(0).Item("Consolidacion") = False
                dt.Rows(0).Item("Eliminacion") = False
                dt.Rows(0).Item("IDEjercicioEliminacion") = DBNull.Value
            ElseIf data.CrearConsolidacion Then
                dt.Rows(0).Item("Predeterminado") = False
                dt.Rows(0).Item("IDEjercicioAnterior") = DBNull.Value
                dt.Rows(0).Item("EjercicioTributario") = False
                dt.Rows(0).Item("IDEjercicioTributario") = DBNull.Value
                dt.Rows(0).Item("Consolidacion") = True
                dt.Rows(0).Item("Eliminacion") = False
                dt.Rows(0).Item("IDEjercicioEliminacion") = DBNull.Value
            ElseIf data.CrearEliminacion Then
                dt.Rows(0).Item("Predeterminado") = False
                dt.Rows(0).Item("IDEjercicioAnterior") = DBNull.Value
                dt.Rows(0).Item("EjercicioTributario") = False
                dt.Rows(0).Item("IDEjercicioTributario") = DBNull.Value
                dt.Rows(0).Item("Consolidacion") = False
                dt.Rows(0).Item("Eliminacion") = True
                dt.Rows(0).Item("IDEjercicioEliminacion") = DBNull.Value
                ' The origin is marked as linked to the new elimination year, the link that
                ' ValidarEjercicioEliminacionAsociado checks on later saves.
                dtOrig.Rows(0).Item("IDEjercicioEliminacion") = data.IDEjercicioDestino
            End If
        End If
        AdminData.BeginTx()
        bc.Update(dt)
        ' The origin is saved for every type, though it changes only for tax and elimination
        ' years.
        BusinessHelper.UpdateTable(dtOrig)
        ' A following year gets fresh closing periods, with NumPeriodos taken from the cadence (1
        ' if unset). Other types drop any period rows already stored for the new code and copy the
        ' origin's periods.
        If data.CrearSiguiente Then
            Dim dataCierreNuevo As New Cierre.DataCrearPeriodosCierre(data.IDEjercicioDestino, 1)
            dataCierreNuevo.NumPeriodos = Nz(data.CadenciaPeriodoCierre, 1)
            ProcessServer.ExecuteTask(Of Cierre.DataCrearPeriodosCierre)(AddressOf Cierre.CrearPeriodosCierre, dataCierreNuevo, services)
        Else
            Dim bCer As New Cierre
            Dim dtCierreSobra As DataTable = bCer.Filter(New StringFilterItem("IDEjercicio", data.IDEjercicioDestino))
            bCer.Delete(dtCierreSobra)
            Dim dtCer As DataTable = bCer.Filter(New StringFilterItem("IDEjercicio", data.IDEjercicioOrigen))
            If dtCer.Rows.Count > 0 Then
                For Each dr As DataRow In dtCer.Rows
                    ' Each origin period row is marked as added before its key is changed, so
                    ' saving inserts copies under the new year and leaves the origin's periods in
                    ' place.
                    dr.SetAdded()
                    dr.Item("IDEjercicio") = data.IDEjercicioDestino
                Next
            End If
            BusinessHelper.UpdateTable(dtCer)
        End If

        ' The chart of accounts is copied from origin to destination for every year type.
        ProcessServer.ExecuteTask(Of DataCopiarEjercicio)(AddressOf PlanContable.GenerarCopiaPlanContable, data, services)

        Return data.IDEjercicioDestino

    End Function

End Class
