' Shows the entries of one ledger account for a fiscal year in a grid, filtered by amount and
' value date, with debit, credit and balance totals. On load the form sets default criteria, then
' applies any values passed in Params. The framework's own query is cancelled. RefrescarGrid
' fetches every entry of the account, filters the rows locally, binds the result to the grid and
' calls CalcularTotales. Four navigation buttons move to the first, previous, next or last account
' through a TOP 1 query. mintDigitosAuxiliar, set whenever the exercise changes, feeds the account
' filter, the account field's MaxLength and PuntoPorCero.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine

Imports System.ComponentModel

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum


Public Class CIExtractos

#Region "Declaraciones"

    ''' <summary>
    ''' Each value selects the comparison and sort order that NavegarRegistros uses to pick an
    ''' account.
    ''' </summary>
    Private Enum enumBarraNavegacion
        Primero = 0
        Anterior = 1
        Siguiente = 2
        Ultimo = 3
    End Enum

    ''' <summary>
    ''' Length of auxiliary account codes for the selected exercise, or 0 when no exercise is
    ''' chosen.
    ''' </summary>
    Private mintDigitosAuxiliar As Integer
    ''' <summary>
    ''' Default exercise for today's date, restored by LoadInitFilterCriteria when the filter is
    ''' cleared.
    ''' </summary>
    Private mstrIdEjercicioPredeterminado As String
    ''' <summary>
    ''' Decimals of currency A amounts, used to round the current debit and credit totals.
    ''' </summary>
    Private mintDecimalesImpA As Integer

#End Region

   

#Region " Windows Forms Designer "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

#End Region

#Region "Programacion"

#Region " Inicializacion de los datos "

    ''' <summary>
    ''' Must run before LoadInitFilterCriteria, which copies mstrIdEjercicioPredeterminado into the
    ''' exercise field.
    ''' </summary>
    Private Sub LoadERPData()
        ' Recuperar los datos de la empresa
        mstrIdEjercicioPredeterminado = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today)

        fwiIdEjercicio.Text = mstrIdEjercicioPredeterminado

        Dim objInfo As MonedaInfo

        objInfo = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Today)
        mintDecimalesImpA = objInfo.NDecimalesImporte
    End Sub

    ''' <summary>
    ''' Runs after LoadInitFilterCriteria, so a passed exercise and account override the defaults.
    ''' </summary>
    Private Sub LoadParams()
        ' Recuperar los parametros que se pasan al formulario

        If Not Params Is Nothing Then
            Dim objParms As Hashtable = CType(Params, Hashtable)

            fwiIdEjercicio.Text = CStr(objParms("IDEjercicio"))
            fwiIdCuenta.Text = CStr(objParms("IDCContable"))
        End If
    End Sub

    Private Sub LoadInitFilterCriteria()
        fwiMoneda.Value = "A"
        fwiIdEjercicio.Text = mstrIdEjercicioPredeterminado
    End Sub

    ''' <summary>
    ''' Resets both values to 0 first, so clearing the exercise does not keep the previous
    ''' exercise's digit count.
    ''' </summary>
    Private Sub SeetingsEjecicio()
        mintDigitosAuxiliar = 0

        fwiIdCuenta.MaxLength = 0

        If Length(fwiIdEjercicio.Value) > 0 Then
            ' Reads the DigitosAuxiliar column of the row selected in the exercise lookup.
            mintDigitosAuxiliar = fwiIdEjercicio.SelectedRow()("DigitosAuxiliar")
            fwiIdCuenta.MaxLength = mintDigitosAuxiliar
        End If
    End Sub

#End Region

#Region " Filtros "

    ''' <summary>
    ''' Matches accounts of the current exercise that are flagged Auxiliar or whose code length
    ''' equals mintDigitosAuxiliar. With 8 digits, a code of 8 characters passes even without the
    ''' flag. Shared by navigation and the account lookup.
    ''' </summary>
    Private Function ConstruirFiltroCuenta() As Filter
        Dim flt As Filter
        Dim fltAux As Filter

        flt = New Filter
        flt.Add(New StringFilterItem("IDEjercicio", fwiIdEjercicio.Text))

        fltAux = New Filter(FilterUnionOperator.Or)
        fltAux.Add(New BooleanFilterItem("Auxiliar", FilterOperator.Equal, True))
        fltAux.Add(New NumberFilterItem("LEN(IDCContable)", FilterOperator.Equal, mintDigitosAuxiliar))
        flt.Add(fltAux)

        Return flt
    End Function

    ''' <summary>
    ''' Builds the row filter that RefrescarGrid applies locally to the fetched entries.
    ''' </summary>
    Private Function ConstruirFiltroConsulta() As Filter
        Dim flt As Filter
        Dim fltImporte, fltD, fltH As Filter
        Dim strCampoImporte As String

        flt = New Filter
        flt.Add(New StringFilterItem("IdEjercicio", FilterOperator.Equal, fwiIdEjercicio.Text))
        flt.Add(New StringFilterItem("Idccontable", FilterOperator.Equal, fwiIdCuenta.Text))

        ' Currency "A" filters on ImpApunteA and any other currency on ImpApunteB; Option Compare
        ' Text makes this comparison case-insensitive.
        strCampoImporte = "ImpApunteA"
        If fwiMoneda.Value <> "A" Then
            strCampoImporte = "ImpApunteB"
        End If

        ' Matches by absolute value: fltD holds the positive range and fltH the mirrored negative
        ' range, ORed together. With Desde 100 and Hasta 500, fltD is 100..500 and fltH is
        ' -500..-100. With only Hasta 500, fltD is -500..500 and fltH stays empty, so it is not
        ' added. A bound of 0 counts as unset.
        If Nz(fwiImporteDesde.Value, 0) <> 0 OrElse Nz(fwiImporteHasta.Value, 0) <> 0 Then
            fltImporte = New Filter(FilterUnionOperator.Or)
            fltD = New Filter
            fltH = New Filter

            If Nz(fwiImporteDesde.Value, 0) <> 0 Then
                fltD.Add(New NumberFilterItem(strCampoImporte, FilterOperator.GreaterThanOrEqual, fwiImporteDesde.Value))
                fltH.Add(New NumberFilterItem(strCampoImporte, FilterOperator.LessThanOrEqual, fwiImporteDesde.Value * -1))
            End If

            If Nz(fwiImporteHasta.Value, 0) <> 0 Then
                If Nz(fwiImporteDesde.Value, 0) <> 0 Then
                    fltH.Add(New NumberFilterItem(strCampoImporte, FilterOperator.GreaterThanOrEqual, fwiImporteHasta.Value * -1))
                Else
                    fltD.Add(New NumberFilterItem(strCampoImporte, FilterOperator.GreaterThanOrEqual, fwiImporteHasta.Value * -1))
                End If
                fltD.Add(New NumberFilterItem(strCampoImporte, FilterOperator.LessThanOrEqual, fwiImporteHasta.Value))
            End If

            If fltD.Count > 0 Then fltImporte.Add(fltD)
            If fltH.Count > 0 Then fltImporte.Add(fltH)
            flt.Add(fltImporte)
        End If

        ' Inclusive bounds on FechaValor, each applied only when filled in.
        If Length(fwiFechaDesde.Value) > 0 Then _
            flt.Add(New DateFilterItem("FechaValor", FilterOperator.GreaterThanOrEqual, fwiFechaDesde.Value))

        If Length(fwiFechaHasta.Value) > 0 Then _
            flt.Add(New DateFilterItem("FechaValor", FilterOperator.LessThanOrEqual, fwiFechaHasta.Value))

        Return flt
    End Function

#End Region

    ''' <summary>
    ''' Zeroes every total first, so nothing stale is left when there is no exercise or no rows.
    ''' </summary>
    Private Sub CalcularTotales()
        Dim dblDebeActualEjercicio As Double
        Dim dblHaberActualEjercicio As Double
        Dim odtbEstadoCuentas As DataTable

        fwiDebeActual.Value = 0
        fwiHaberActual.Value = 0
        fwiSaldoActual.Value = 0
        fwiDebeAnterior.Value = 0
        fwiHaberAnterior.Value = 0
        fwiSaldoAnterior.Value = 0
        fwiSumaSaldos.Value = 0

        If Length(fwiIdEjercicio.Value) > 0 Then
            ' Obtener el saldo de la cuenta en el ejercicio anterior
            Dim ofltEjercicio As New Filter
            ofltEjercicio.Add(New StringFilterItem("IDEjercicio", fwiIdEjercicio.Text))
            Dim strIDEjercicioAnt As String = CStr(fwiIdEjercicio.SelectedRow()("IDEjercicioAnterior") & String.Empty)
            ' An empty date goes as Date.MinValue.
            Dim objDataSumas As New DiarioContable.DataRecuperarSaldoCuentaEnEjercicio(strIDEjercicioAnt, fwiIdCuenta.Text & String.Empty, CDate(Nz(fwiFechaDesde.Value, Date.MinValue)), CDate(Nz(fwiFechaHasta.Value, Date.MinValue)), enumBoolean.siBool, enumTipoConciliacionBancaria.Todos)
            Dim dtblSumas As DataTable = ExpertisApp.ExecuteTask(Of DiarioContable.DataRecuperarSaldoCuentaEnEjercicio, DataTable)(AddressOf DiarioContable.RecuperarSaldoCuentaEnEjercicio, objDataSumas)
            If (Not dtblSumas Is Nothing) AndAlso dtblSumas.Rows.Count > 0 Then
                ' The "anterior" totals come from the account's balance in the previous exercise,
                ' queried with the same date range.
                fwiDebeAnterior.Value = Nz(dtblSumas.Rows(0)("DebeA"), 0)
                fwiHaberAnterior.Value = Nz(dtblSumas.Rows(0)("HaberA"), 0)
                fwiSaldoAnterior.Value = Nz(dtblSumas.Rows(0)("SaldoA"), 0)
            End If


            ' The current debit and credit are grid column sums, rounded to currency A decimals.
            dblDebeActualEjercicio = Grid.GetTotal(Grid.Columns("ImpDebeA"), Janus.Windows.GridEX.AggregateFunction.Sum)
            fwiDebeActual.Value = xRound(dblDebeActualEjercicio, mintDecimalesImpA)

            dblHaberActualEjercicio = Grid.GetTotal(Grid.Columns("ImpHaberA"), Janus.Windows.GridEX.AggregateFunction.Sum)
            fwiHaberActual.Value = xRound(dblHaberActualEjercicio, mintDecimalesImpA)

            odtbEstadoCuentas = Grid.DataSource
            If (Not odtbEstadoCuentas Is Nothing) AndAlso odtbEstadoCuentas.Rows.Count > 0 Then
                ' The current balance is not summed; it is the SaldoA of the last row of the bound
                ' table.
                fwiSaldoActual.Value = Nz((odtbEstadoCuentas.Rows(odtbEstadoCuentas.Rows.Count - 1))("SaldoA"), 0)
            End If
            ' For example, a current 150 plus a previous 50 gives 200.
            fwiSumaSaldos.Value = fwiSaldoActual.Value + fwiSaldoAnterior.Value

        End If
    End Sub

#End Region

#Region " Eventos "

#Region " Ciclo de vida del control "

    Private Sub ConsultaExtractos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters here: defaults first, then passed parameters, then the digit settings for
        ' whichever exercise ended up selected.
        If Not Me.DesignMode Then
            LoadERPData()
            LoadInitFilterCriteria()
            LoadParams()
            SeetingsEjecicio()
        End If
    End Sub

    ''' <summary>
    ''' The grid is filled by RefrescarGrid instead of the framework query.
    ''' </summary>
    Private Sub ConsultaExtractos_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Cancela la ejecucion del Query
        e.Cancel = True

        RefrescarGrid()

        ' Evita que se esperen cambios en la version
        Me.RecordsState = RecordsState.CommitedChanges
    End Sub

    ''' <summary>
    ''' Recomputes the totals once the framework finishes the cancelled query cycle.
    ''' </summary>
    Private Sub ConsultaExtractos_QueryExecuted(ByVal sender As Object, ByRef e As QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        CalcularTotales()
    End Sub

    ''' <summary>
    ''' Restores currency A and the default exercise, then reloads the grid with them.
    ''' </summary>
    Private Sub ConsultaExtractos_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LoadInitFilterCriteria()
        RefrescarGrid()
    End Sub

#End Region

#Region " Misc "

    ''' <summary>
    ''' Fetches every entry of the account in the exercise, passing Date.MinValue, then narrows the
    ''' rows in memory rather than on the server.
    ''' </summary>
    Private Sub RefrescarGrid()
        Dim ofltConsulta As Filter
        Dim objDataExtractos As DataEjercicioPlan
        Dim dtblExtractos, dtblExtractosAux As DataTable
        Dim dvExtractos As DataView
        Dim drvExtracto As DataRowView

        objDataExtractos = New DataEjercicioPlan(fwiIdEjercicio.Text, fwiIdCuenta.Text, Date.MinValue)
        dtblExtractos = ExpertisApp.ExecuteTask(Of DataEjercicioPlan, DataTable)(AddressOf DiarioContableProvisional.ExtractoCuenta, objDataExtractos)

        ofltConsulta = ConstruirFiltroConsulta()
        If ofltConsulta.Count > 0 Then
            dvExtractos = New DataView(dtblExtractos)
            ' Turns the filter into an ADO RowFilter expression for the DataView.
            dvExtractos.RowFilter = ofltConsulta.Compose(New AdoFilterComposer())

            ' Clone copies only the schema; the visible rows are copied in so the grid binds to a
            ' DataTable, which CalcularTotales reads back from Grid.DataSource.
            dtblExtractosAux = dtblExtractos.Clone()
            For Each drvExtracto In dvExtractos
                dtblExtractosAux.Rows.Add(drvExtracto.Row.ItemArray)
            Next drvExtracto

            If Not dvExtractos Is Nothing Then Grid.DataSource = dtblExtractosAux
        Else
            Grid.DataSource = dtblExtractos
        End If

        CalcularTotales()
    End Sub

    ''' <summary>
    ''' Needs an exercise. It builds the account filter, adds a comparison against the current
    ''' account where relevant, and reads one code with TOP 1 in the chosen order.
    ''' </summary>
    Private Sub NavegarRegistros(ByVal intBotonNavegacion As enumBarraNavegacion)
        Dim strClave As String
        Dim strOrderBy As String
        Dim odtbDataTable As DataTable
        Dim oflt As Filter

        If Length(fwiIdEjercicio.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar un Ejercicio.", MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title())
            Exit Sub
        End If

        oflt = ConstruirFiltroCuenta()

        Select Case intBotonNavegacion
            Case enumBarraNavegacion.Primero
                strOrderBy = "IDEjercicio, IDCContable"
            Case enumBarraNavegacion.Anterior
                ' Descending order makes the nearest lower code come first; with no current
                ' account, Anterior behaves like Primero.
                If Length(fwiIdCuenta.Text) > 0 Then
                    strClave = fwiIdCuenta.Text
                    oflt.Add(New StringFilterItem("IDCContable", FilterOperator.LessThan, fwiIdCuenta.Text))
                    strOrderBy = "IDEjercicio, IDCContable DESC"
                Else
                    strOrderBy = "IDEjercicio, IDCContable"
                End If
            Case enumBarraNavegacion.Siguiente
                ' With no current account, Siguiente behaves like Ultimo and jumps to the highest
                ' code.
                If Length(fwiIdCuenta.Text) > 0 Then
                    strClave = fwiIdCuenta.Text
                    oflt.Add(New StringFilterItem("IDCContable", FilterOperator.GreaterThan, fwiIdCuenta.Text))
                    strOrderBy = "IDEjercicio, IDCContable"
                Else
                    strOrderBy = "IDEjercicio, IDCContable DESC"
                End If
            Case enumBarraNavegacion.Ultimo
                strOrderBy = "IDEjercicio, IDCContable DESC"
        End Select

        ' If no row comes back, for example when pressing Siguiente on the last account, the
        ' account stays unchanged and the grid is still refreshed.
        odtbDataTable = New DataEngine().Filter("tbPlanContable", oflt, "TOP 1 IDCContable", strOrderBy, False, False)

        If Not odtbDataTable Is Nothing AndAlso odtbDataTable.Rows.Count > 0 Then
            fwiIdCuenta.Text = CStr(odtbDataTable.Rows(0)("IDCContable"))
        End If

        RefrescarGrid()
    End Sub

    ''' <summary>
    ''' Turns all four navigation buttons on or off together.
    ''' </summary>
    Private Sub ActivaDesactivaBotones(ByVal blnEnabled As Boolean)
        cmbAnterior.Enabled = blnEnabled
        cmbPrimero.Enabled = blnEnabled
        cmbSiguiente.Enabled = blnEnabled
        cmbUltimo.Enabled = blnEnabled
    End Sub

#End Region

#Region " Controles "

#Region " Barra de navegación "

    Private Sub cmbPrimero_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPrimero.Click
        NavegarRegistros(enumBarraNavegacion.Primero)
    End Sub

    Private Sub cmbAnterior_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmbAnterior.Click
        NavegarRegistros(enumBarraNavegacion.Anterior)
    End Sub

    Private Sub cmbSiguiente_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSiguiente.Click
        NavegarRegistros(enumBarraNavegacion.Siguiente)
    End Sub

    Private Sub cmbUltimo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmbUltimo.Click
        NavegarRegistros(enumBarraNavegacion.Ultimo)
    End Sub

#End Region

    ''' <summary>
    ''' A new exercise changes the digit count and MaxLength, and makes navigation possible.
    ''' </summary>
    Private Sub fwiIdEjercicio_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles fwiIdEjercicio.SelectionChanged
        SeetingsEjecicio()
        ActivaDesactivaBotones(True)
    End Sub

    ''' <summary>
    ''' An emptied exercise disables navigation, which would otherwise only show a message.
    ''' </summary>
    Private Sub fwiIdEjercicio_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles fwiIdEjercicio.Validated
        If Length(fwiIdEjercicio.Value) = 0 Then ActivaDesactivaBotones(False)
    End Sub

    ''' <summary>
    ''' Restricts the account lookup to the same accounts that navigation can reach, once an
    ''' exercise is chosen.
    ''' </summary>
    Private Sub fwiIdCuenta_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles fwiIdCuenta.SetPredefinedFilter
        If Length(fwiIdEjercicio.Value) > 0 Then
            e.Filter.Add(ConstruirFiltroCuenta())
        End If
    End Sub

    ''' <summary>
    ''' PuntoPorCero rewrites the typed code using the exercise's digit count; it runs only when
    ''' both account and exercise hold text.
    ''' </summary>
    Private Sub fwiIdCuenta_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles fwiIdCuenta.Validating
        If Me.fwiIdCuenta.TextLength > 0 AndAlso Me.fwiIdEjercicio.TextLength > 0 Then
            fwiIdCuenta.Text = PuntoPorCero(fwiIdCuenta.Text, mintDigitosAuxiliar, fwiIdEjercicio.Text)
        End If
    End Sub

    ''' <summary>
    ''' Copies the lower amount into the upper one, so a single amount searches exactly: 100 matches
    ''' entries of 100 and -100. The upper amount can still be edited afterwards.
    ''' </summary>
    Private Sub fwiImporteDesde_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles fwiImporteDesde.Validated
        If fwiImporteDesde.Value.GetType().ToString.Length > 0 Then
            fwiImporteHasta.Value = fwiImporteDesde.Value
        End If
    End Sub

    ''' <summary>
    ''' Copies the start date into the end date, so a single date filters to that one value date.
    ''' </summary>
    Private Sub fwiFechaDesde_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles fwiFechaDesde.Validated
        If fwiFechaDesde.Value.ToString.Length > 0 Then
            fwiFechaHasta.Value = fwiFechaDesde.Value
        End If
    End Sub

#End Region

#End Region

End Class
