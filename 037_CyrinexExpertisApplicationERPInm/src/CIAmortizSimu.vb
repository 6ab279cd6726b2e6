' Simulates and posts depreciation for the depreciable elements that the query loads into the
' grid, working from a proposal date and an accounting year chosen on the form. The proposal
' actions, and checking a single row, send a reduced copy of each row (built by ObtenerDatos) to
' an ElementoAmortizable task and write the results back into the CantidadMarca1 to CantidadMarca3
' columns, after which the pending total is recalculated. Posting stores the checked rows on the
' server, opens the CISIMUCont form and, when that form closes, clears the checks and re-runs the
' query. The marcandoTodos flag lets bulk unchecking bypass the per-row checking logic, and the
' Mbln flags carry column-visibility decisions from CargarDatos back to its callers. Option
' Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio

Public Class CIAmortizSimu
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region " Declaraciones "

    ''' <summary>
    ''' Rows from Moneda.ObtenerMonedaB, loaded once on form load; Grid_CellUpdated reads CambioA
    ''' and NDecimalesImp from its first row.
    ''' </summary>
    Private DtMonedaB As DataTable
    ''' <summary>
    ''' Set when the posting form is opened; the Activated handler consumes it to untick both "show"
    ''' checkboxes and then clears it.
    ''' </summary>
    Private MblnContabilizado As Boolean
    ''' <summary>
    ''' Sticky per calculation: reset to False before a proposal runs, and CargarDatos sets it once
    ''' any result row has a non-null, non-zero AjusteRevalorizacionA, which makes column
    ''' CantidadMarca2 visible.
    ''' </summary>
    Private MblnMostrarAjustes As Boolean
    ''' <summary>
    ''' Same lifecycle as MblnMostrarAjustes, but driven by AmortizacionPlusPdteA and controlling
    ''' column CantidadMarca3.
    ''' </summary>
    Private MblnMostrarPdtePlus As Boolean
    ''' <summary>
    ''' Default accounting year for today, kept so that FilterCleared can restore AdvEjContable
    ''' after the filters are cleared.
    ''' </summary>
    Private MStrEjercicio As String
    ''' <summary>
    ''' Combo values used by LoadComboBox and matched in AplicarFiltros; 0 means no PorMeses filter.
    ''' </summary>
    Private Const AMORTIZ_MESES As Integer = 1
    Private Const AMORTIZ_DIAS As Integer = 2
    ''' <summary>
    ''' True while the actions uncheck every row, so that CIAmortizSimu_CheckingRecord returns at
    ''' once instead of validating and recalculating each row.
    ''' </summary>
    Private marcandoTodos As Boolean

#End Region

#Region " Inicializacion "
    Private Sub LoadFormActions()
        ' Registers the three calculation actions and the posting action on the form toolbar, in
        ' the order the user sees them.
        Me.FormActions.Add("Propuesta de Amortización Según Elemento", New ActionProcedure(AddressOf AccionPropuestaSegunElemento), ExpertisApp.GetIcon("pin_yellow.ico"))

        ' ----------------- Separador---------------------------------------
        Me.AddSeparator()
        ' ------------------------------------------------------------------
        Me.FormActions.Add("Simulación de Amortización Por Meses", New ActionProcedure(AddressOf AccionSimulacionPropuestaPorMeses), ExpertisApp.GetIcon("pin_green.ico"))

        Me.FormActions.Add("Simulación de Amortización Por Días", New ActionProcedure(AddressOf AccionSimulacionPropuestaPorDias), ExpertisApp.GetIcon("pin_blue.ico"))
        ' ----------------- Separador---------------------------------------
        Me.AddSeparator()
        ' ------------------------------------------------------------------
        Me.FormActions.Add("Contabilización", New ActionProcedure(AddressOf AccionContabilizar))

    End Sub

    Private Sub LoadGridActions()
        ' Opens the element under the grid cursor in its own maintenance form (MELAMORT).
        Me.Grid.Actions.Add("Abrir Elemento Amortizable", New ActionProcedure(AddressOf AccionAbrirElemento), ExpertisApp.GetIcon("xElementosAmort.ico"))
    End Sub

    Private Sub LoadDatos()
        ' Select-all stays disabled until a valid proposal date exists; QueryExecuted and the date
        ' Validating handler re-enable it.
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False

        'cambio
        Me.DtMonedaB = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Moneda.ObtenerMonedaB, Nothing)

        ' The default year is looked up for today's date and shown in AdvEjContable as both value
        ' and text.
        Me.MStrEjercicio = ExpertisApp.ExecuteTask(Of DateTime, String)(AddressOf EjercicioContable.Predeterminado, Date.Today)

        Dim DtEjercicios As DataTable = New EjercicioContable().Filter(New FilterItem("IDEjercicio", FilterOperator.Equal, MStrEjercicio), Nothing)
        AdvEjContable.Value = MStrEjercicio
        AdvEjContable.Text = MStrEjercicio
    End Sub

    Private Sub LoadComboBox()
        Dim DtTipoAmortiz As New DataTable

        DtTipoAmortiz.Columns.Add("Text", GetType(String))
        DtTipoAmortiz.Columns.Add("Value", GetType(Integer))
        Dim drRowCi As DataRow = DtTipoAmortiz.NewRow
        drRowCi.Item("Text") = "Todos"
        drRowCi.Item("Value") = 0
        DtTipoAmortiz.Rows.Add(drRowCi)
        Dim drRowMe As DataRow = DtTipoAmortiz.NewRow
        drRowMe.Item("Text") = "Meses"
        drRowMe.Item("Value") = AMORTIZ_MESES
        DtTipoAmortiz.Rows.Add(drRowMe)
        Dim drRowDi As DataRow = DtTipoAmortiz.NewRow
        drRowDi.Item("Text") = "Dias"
        drRowDi.Item("Value") = AMORTIZ_DIAS
        DtTipoAmortiz.Rows.Add(drRowDi)

        CmbAmortizarPor.DataSource = DtTipoAmortiz
        CmbAmortizarPor.Value = 0
    End Sub

    Private Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)
        ' Fills the query filter from the search controls; the description is matched with LIKE
        ' and is added only when text was typed.
        e.Filter.Add("IDElemento", FilterOperator.Equal, AdvIDElemento.Text)

        If [Global].Length(TxtDescElemento.Text) > 0 Then e.Filter.Add(New LikeFilterItem("DescElemento", TxtDescElemento.Text))

        e.Filter.Add("IDGrupoAmortizacion", FilterOperator.Equal, AdvIDGAmortiz.Text)
        e.Filter.Add("IDInmovilizado", FilterOperator.Equal, AdvInmovilizado.Text)
        e.Filter.Add("IDActivo", FilterOperator.Equal, AdvIDActivo.Text)

        Select Case CInt(CmbAmortizarPor.Value)
            Case AMORTIZ_MESES
                e.Filter.Add(New BooleanFilterItem("PorMeses", True))
            Case AMORTIZ_DIAS
                e.Filter.Add(New BooleanFilterItem("PorMeses", False))
        End Select

        ' With "pending only" ticked, only rows whose CantidadMarca1 is non-zero are returned.
        If ChkPdteSi.Checked Then e.Filter.Add(New NumberFilterItem("CantidadMarca1", FilterOperator.Different, 0.0))
    End Sub

#End Region

#Region " Acciones "

    Private Sub AccionSimulacionPropuestaPorMeses()
        ' Runs only when the grid has rows and a proposal date is set; checks are cleared first so
        ' no stale selection survives a recalculation, and the total is refreshed afterwards.
        Dim DtElementos As DataTable = CType(Me.Grid.DataSource, DataTable)
        If DtElementos IsNot Nothing AndAlso DtElementos.Rows.Count > 0 Then
            If ClbFechaPropuesta.IsNullDate Then
                ExpertisApp.GenerateMessage("La fecha de contabilización no es correcta.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                ' Suppresses CheckingRecord while every row is unchecked; it is reset below on
                ' every path, including when the grid is empty.
                marcandoTodos = True
                UnCheckAllRecords()
                Me.CalcularPropuestaAmortizacion(DtElementos)
                CalcularTotalPdte()
            End If
        End If
        marcandoTodos = False
    End Sub

    Private Sub AccionSimulacionPropuestaPorDias()
        Dim DtElementos As DataTable = CType(Me.Grid.DataSource, DataTable)
        If DtElementos IsNot Nothing AndAlso DtElementos.Rows.Count > 0 Then
            If ClbFechaPropuesta.IsNullDate Then
                ExpertisApp.GenerateMessage("La fecha de contabilización no es correcta.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                marcandoTodos = True
                UnCheckAllRecords()
                ' Same sequence as the monthly action, but passes False so the proposal task
                ' calculates by days.
                Me.CalcularPropuestaAmortizacion(DtElementos, False)
                CalcularTotalPdte()
            End If
        End If
        marcandoTodos = False
    End Sub

    ''' <summary>
    ''' Returns True only when the checked rows contain both PorMeses values (one row with 0 and
    ''' another with a non-zero value), which AccionContabilizar rejects; with no checked rows, or
    ''' with a single kind, it returns False.
    ''' </summary>
    Private Function ComprobarTiposContabilizacion() As Boolean
        Dim PorMeses As Boolean = False
        Dim PorDias As Boolean = False
        Dim DtElementos As DataTable = Grid.CheckedRecords
        If DtElementos IsNot Nothing AndAlso DtElementos.Rows.Count > 0 Then
            Dim dtvElementos As DataView = DtElementos.DefaultView
            ' Both counts reuse the same DefaultView, with the RowFilter replaced between the two
            ' checks.
            dtvElementos.RowFilter = "PorMeses = 0"
            If dtvElementos.Count > 0 Then
                PorMeses = True
            End If
            dtvElementos.RowFilter = "PorMeses <> 0"
            If dtvElementos.Count > 0 Then
                PorDias = True
            End If
        End If

        Return IIf(PorMeses And PorDias, True, False)
    End Function

    ''' <summary>
    ''' Same flow as the simulation actions, but it calls the per-element proposal task so each
    ''' element follows its own PorMeses setting.
    ''' </summary>
    Private Sub AccionPropuestaSegunElemento()
        Dim DtElementos As DataTable = CType(Me.Grid.DataSource, DataTable)
        If DtElementos IsNot Nothing AndAlso DtElementos.Rows.Count > 0 Then
            If ClbFechaPropuesta.IsNullDate Then
                ExpertisApp.GenerateMessage("La fecha de contabilización no es correcta.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                marcandoTodos = True
                UnCheckAllRecords()
                Me.CalcularPropuestaAmortizacionSegunCriterio(DtElementos)
                CalcularTotalPdte()
            End If
        End If
        marcandoTodos = False
    End Sub

    Private Sub AccionContabilizar()

        ' Posting requires at least one checked row, a single PorMeses kind among the checked
        ' rows, a proposal date and an accounting year, in that order; each failure shows a
        ' message and stops.
        If Grid.CheckedRecordsCount > 0 Then
            Dim dtElementos As DataTable = Grid.CheckedRecords

            If ComprobarTiposContabilizacion() Then
                ExpertisApp.GenerateMessage("No se pueden mezclar contabilizaciones por meses y por días. Seleccione primero el criterio a contabilizar", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                Dim FechaContabilizacion As Date
                If ClbFechaPropuesta.IsNullDate OrElse [Global].Length(ClbFechaPropuesta.Text) = 0 Then
                    ExpertisApp.GenerateMessage("La fecha de contabilización no es correcta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                Else
                    If AdvEjContable.Text.Trim.Length = 0 Then
                        ExpertisApp.GenerateMessage("Debe seleccionar un ejercicio Contable.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If

                    ' Because mixed kinds were rejected above, the first checked row stands for
                    ' all of them: rows with PorMeses False post on the proposal date itself, and
                    ' the others post on the date returned by ElementoAmortizable.FechaFinMesTask
                    ' for that date.
                    If Not dtElementos.Rows(0)("PorMeses") Then
                        FechaContabilizacion = CType(ClbFechaPropuesta.Value, Date)
                    Else
                        Dim FechaPropuesta As Date = DirectCast(ClbFechaPropuesta.Value, Date)
                        FechaContabilizacion = ExpertisApp.ExecuteTask(Of DateTime, DateTime)(AddressOf ElementoAmortizable.FechaFinMesTask, FechaPropuesta)
                    End If

                    ' The posting date must fall inside the selected year's range; otherwise
                    ' ValidarFechaPropuestaEnEjercicio shows a message and nothing is posted.
                    If ValidarFechaPropuestaEnEjercicio(AdvEjContable.Text, FechaContabilizacion) = True Then

                        Dim etInfoSim As DataSimulacionContableInfoAmortizacion = New DataSimulacionContableInfoAmortizacion("", "")
                        etInfoSim.IDEjercicio = AdvEjContable.Text
                        etInfoSim.Caption = "Simulación Contable - ELEMENTOS AMORTIZABLES -"
                        ' The checked rows are saved on the server and the returned key tells the
                        ' simulation form which rows to post; FrmActionClosed deletes them again
                        ' when that form closes.
                        etInfoSim.GuidSimulacion = Grid.SaveServerChecks
                        etInfoSim.FechaApunte = FechaContabilizacion
                        etInfoSim.BajaParcial = False
                        Dim FrmSimulacion As Form
                        FrmSimulacion = ExpertisApp.OpenForm("CISIMUCont", Nothing, etInfoSim, Me)

                        ' The Closed handler clears the checks and reloads the grid after posting;
                        ' MblnContabilizado lets Activated reset the visibility checkboxes.
                        AddHandler FrmSimulacion.Closed, AddressOf FrmActionClosed
                        MblnContabilizado = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the year with IDEjercicio where FechaDesde &lt;= date &lt;= FechaHasta; for
    ''' example, a year running 01/01 to 31/12 rejects 15/01 of the next year, and the message shows
    ''' the date formatted dd/MM/yyyy.
    ''' </summary>
    Private Function ValidarFechaPropuestaEnEjercicio(ByVal IDEjercicio As String, ByVal FechaPropuesta As Date) As Boolean
        Dim Valido As Boolean = True
        Dim DtEjercicio As DataTable
        Dim FiltroEjercicio As New Filter

        FiltroEjercicio.Add(New StringFilterItem("IDEjercicio", IDEjercicio))
        FiltroEjercicio.Add(New DateFilterItem("FechaDesde", FilterOperator.LessThanOrEqual, FechaPropuesta))
        FiltroEjercicio.Add(New DateFilterItem("FechaHasta", FilterOperator.GreaterThanOrEqual, FechaPropuesta))

        DtEjercicio = New EjercicioContable().Filter(FiltroEjercicio)
        If DtEjercicio.Rows.Count = 0 Then
            Valido = False
            ExpertisApp.GenerateMessage("La Fecha {0} no se corresponde con el Ejercicio Contable {1}. No se realizará la contabilización.", MessageBoxButtons.OK, MessageBoxIcon.Information, Format(FechaPropuesta, "dd/MM/yyyy"), Quoted(IDEjercicio))
        End If
        Return Valido
    End Function

    Private Sub FrmActionClosed(ByVal sender As Object, ByVal e As EventArgs)
        ' Unhooks itself so that each posting form calls it only once, then drops the server-side
        ' checks, unchecks the rows and re-runs the query so the grid shows the posted state.
        RemoveHandler CType(sender, Form).Closed, AddressOf Me.FrmActionClosed
        Me.DeleteServerChecks()
        UnCheckAllRecords()
        Me.Execute()
    End Sub

    Private Sub AccionAbrirElemento()
        If [Global].Length(Grid.GetValue("IDElemento")) > 0 Then ExpertisApp.OpenForm("MELAMORT", New FilterItem("IDElemento", FilterOperator.Equal, Grid.GetValue("IDElemento")), Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Sums CantidadMarca1 over rows that are not deleted, skipping nulls: 100.5, null and 49.5
    ''' give 150; an empty or missing data source shows 0.
    ''' </summary>
    Private Sub CalcularTotalPdte()
        Dim Total As Double
        Dim dtElementos As DataTable = CType(Me.Grid.DataSource, DataTable)
        If dtElementos IsNot Nothing AndAlso dtElementos.Rows.Count > 0 Then
            For Each Row As DataRow In dtElementos.Rows
                If Row.RowState <> DataRowState.Deleted Then
                    If Not Row.IsNull("CantidadMarca1") Then Total += Row.Item("CantidadMarca1")
                End If
            Next
        End If

        NtbTotalPdteA.Value = Total
    End Sub

    ''' <summary>
    ''' The flags are reset before CargarDatos sets them; AcceptChanges commits pending edits so
    ''' ObtenerDatos reads current values and rows marked deleted are gone.
    ''' </summary>
    Private Sub CalcularPropuestaAmortizacionSegunCriterio(ByVal DtElementos As DataTable)
        MblnMostrarAjustes = False
        MblnMostrarPdtePlus = False
        DtElementos.AcceptChanges()

        Dim DtDatosPropuesta As DataTable = ObtenerDatos(DtElementos)
        If DtDatosPropuesta IsNot Nothing AndAlso DtDatosPropuesta.Rows.Count > 0 Then
            ' The third argument is True here; the per-element task decides the method for each
            ' element.
            Dim DataPropuestas As New ElementoAmortizable.DataPropuestasAmort(DtDatosPropuesta, ClbFechaPropuesta.Value, True, ChkCalcularAjustes.Checked)
            Dim DtResultado As DataTable = ExpertisApp.ExecuteTask(Of ElementoAmortizable.DataPropuestasAmort, DataTable)(AddressOf ElementoAmortizable.PropuestaAmortizacionSegunElemento, DataPropuestas)

            ' The flags can only show the adjustment and surplus columns here; hiding them is left
            ' to the checkboxes.
            If DtResultado IsNot Nothing AndAlso DtResultado.Rows.Count > 0 Then
                CargarDatos(DtResultado)
                If MblnMostrarAjustes Then
                    Me.Grid.Columns("CantidadMarca2").Visible = True
                    ChkMostrarAjuste.Checked = True
                End If
                If MblnMostrarPdtePlus Then
                    Me.Grid.Columns("CantidadMarca3").Visible = True
                    ChkMostrarPlus.Checked = True
                End If
            Else
                ExpertisApp.GenerateMessage("Error en el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    ''' <summary>
    ''' blnPorMeses defaults to True (monthly), and the days action passes False; apart from the
    ''' task called, the flow matches CalcularPropuestaAmortizacionSegunCriterio.
    ''' </summary>
    Private Sub CalcularPropuestaAmortizacion(ByVal DtElementos As DataTable, Optional ByVal blnPorMeses As Boolean = True)
        MblnMostrarAjustes = False
        MblnMostrarPdtePlus = False
        DtElementos.AcceptChanges()

        Dim DtDatosPropuesta As DataTable = ObtenerDatos(DtElementos)
        If DtDatosPropuesta IsNot Nothing AndAlso DtDatosPropuesta.Rows.Count > 0 Then
            Dim DataPropuestas As New ElementoAmortizable.DataPropuestasAmort(DtDatosPropuesta, ClbFechaPropuesta.Value, blnPorMeses, ChkCalcularAjustes.Checked)
            Dim DtResultado As DataTable = ExpertisApp.ExecuteTask(Of ElementoAmortizable.DataPropuestasAmort, DataTable)(AddressOf ElementoAmortizable.PropuestaAmortizacion, DataPropuestas)
            If DtResultado IsNot Nothing AndAlso DtResultado.Rows.Count > 0 Then
                CargarDatos(DtResultado)

                If MblnMostrarAjustes Then
                    Me.Grid.Columns("CantidadMarca2").Visible = True
                    ChkMostrarAjuste.Checked = True
                End If
                If MblnMostrarPdtePlus Then
                    Me.Grid.Columns("CantidadMarca3").Visible = True
                    ChkMostrarPlus.Checked = True
                End If
            Else
                ExpertisApp.GenerateMessage("Error en el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the input table for the proposal tasks, renaming FechaCompra to FechaAltaElemento and
    ''' ValorAmortizadoElementoA to ValorRealAmortizadoA, and typing AmortizacionAutomatica as
    ''' Boolean; the other columns keep their grid names and types.
    ''' </summary>
    Private Function ObtenerDatos(ByVal DtGrid As DataTable) As DataTable
        Dim DtDatosCalculo As New DataTable
        Dim DrDatosCal As DataRow

        With DtGrid
            DtDatosCalculo.Columns.Add("IDElemento", .Columns("IDElemento").DataType)
            DtDatosCalculo.Columns.Add("PorMeses", .Columns("PorMeses").DataType)
            DtDatosCalculo.Columns.Add("FechaUltimaContabilizacion", .Columns("FechaUltimaContabilizacion").DataType)
            DtDatosCalculo.Columns.Add("FechaAltaElemento", .Columns("FechaCompra").DataType)
            DtDatosCalculo.Columns.Add("FechaInicioContabilizacion", .Columns("FechaInicioContabilizacion").DataType)
            DtDatosCalculo.Columns.Add("ValorRealAmortizadoA", .Columns("ValorAmortizadoElementoA").DataType)
            DtDatosCalculo.Columns.Add("ValorResidualA", .Columns("ValorResidualA").DataType)
            DtDatosCalculo.Columns.Add("ValorTotalRevalElementoA", .Columns("ValorTotalRevalElementoA").DataType)
            ' Column lookups in a DataTable ignore case when no two names differ only by case, so
            ' "ValorTotalPLusvaliaA" resolves to the column added as "ValorTotalPlusvaliaA".
            DtDatosCalculo.Columns.Add("ValorTotalPlusvaliaA", .Columns("ValorTotalPLusvaliaA").DataType)
            DtDatosCalculo.Columns.Add("ValorTotalRevalElementoB", .Columns("ValorTotalRevalElementoB").DataType)
            DtDatosCalculo.Columns.Add("ValorTotalPlusvaliaB", .Columns("ValorTotalPLusvaliaB").DataType)
            DtDatosCalculo.Columns.Add("AmortizacionAutomatica", GetType(Boolean))
            DtDatosCalculo.Columns.Add("ValorNetoContableElementoA", .Columns("ValorNetoContableElementoA").DataType)
            DtDatosCalculo.Columns.Add("ValorNetoContableElementoB", .Columns("ValorNetoContableElementoB").DataType)
            DtDatosCalculo.Columns.Add("ValorNetoContablePlusvaliaA", .Columns("ValorNetoContablePlusvaliaA").DataType)
            DtDatosCalculo.Columns.Add("ValorNetoContablePlusvaliaB", .Columns("ValorNetoContablePlusvaliaB").DataType)
            For Each drElemento As DataRow In DtGrid.Select
                ' Skips elements that were never posted when the proposal date is before the
                ' purchase date, and posted elements when the date is before their last posting;
                ' for example, a last posting on 31/03 with a proposal on 28/02 is left out.
                If IsDBNull(drElemento.Item("FechaUltimaContabilizacion")) And Date.Compare(CType(ClbFechaPropuesta.Value, Date), CDate(drElemento.Item("FechaCompra"))) < 0 Then
                Else
                    If (Not IsDBNull(drElemento.Item("FechaUltimaContabilizacion"))) AndAlso Date.Compare(CType(ClbFechaPropuesta.Value, Date), CDate(drElemento.Item("FechaUltimaContabilizacion"))) < 0 Then
                    Else
                        DrDatosCal = DtDatosCalculo.NewRow
                        DrDatosCal.Item("IDElemento") = drElemento.Item("IDElemento")
                        DrDatosCal.Item("PorMeses") = drElemento.Item("PorMeses")
                        DrDatosCal.Item("FechaUltimaContabilizacion") = drElemento.Item("FechaUltimaContabilizacion")
                        DrDatosCal.Item("FechaInicioContabilizacion") = drElemento.Item("FechaInicioContabilizacion")
                        DrDatosCal.Item("ValorResidualA") = drElemento.Item("ValorResidualA")
                        DrDatosCal.Item("ValorTotalRevalElementoA") = drElemento.Item("ValorTotalRevalElementoA")
                        DrDatosCal.Item("ValorTotalPLusvaliaA") = drElemento.Item("ValorTotalPLusvaliaA")
                        DrDatosCal.Item("ValorTotalRevalElementoB") = drElemento.Item("ValorTotalRevalElementoB")
                        DrDatosCal.Item("ValorTotalPLusvaliaB") = drElemento.Item("ValorTotalPLusvaliaB")
                        DrDatosCal.Item("AmortizacionAutomatica") = drElemento.Item("AmortizacionAutomatica")
                        DrDatosCal.Item("FechaAltaElemento") = drElemento.Item("FechaCompra")
                        DrDatosCal.Item("ValorRealAmortizadoA") = drElemento.Item("ValorAmortizadoElementoA")
                        DrDatosCal.Item("ValorNetoContableElementoA") = drElemento.Item("ValorNetoContableElementoA")
                        DrDatosCal.Item("ValorNetoContableElementoB") = drElemento.Item("ValorNetoContableElementoB")
                        DrDatosCal.Item("ValorNetoContablePlusvaliaA") = drElemento.Item("ValorNetoContablePlusvaliaA")
                        DrDatosCal.Item("ValorNetoContablePlusvaliaB") = drElemento.Item("ValorNetoContablePlusvaliaB")
                        DtDatosCalculo.Rows.Add(DrDatosCal)
                    End If
                End If
            Next
        End With

        Return DtDatosCalculo
    End Function

    Private Sub CargarDatos(ByVal DtValores As DataTable)
        Dim drElementos() As DataRow
        ' Writes the task results back into the grid's own table, matching each result by
        ' IDElemento and by FechaInicioContabilizacion no later than the proposal date; only the
        ' first match is updated.
        Dim dt As DataTable = Me.Grid.DataSource

        For Each drValores As DataRow In DtValores.Select
            drElementos = dt.Select("IDElemento='" & drValores.Item("IDElemento") & "' AND FechaInicioContabilizacion <= '" & CType(ClbFechaPropuesta.Value, Date) & "'")

            If drElementos.GetLength(0) > 0 Then
                ' The pending amount, revaluation adjustment and pending surplus amount land in
                ' CantidadMarca1, CantidadMarca2 and CantidadMarca3.
                drElementos(0).Item("CantidadMarca1") = drValores.Item("AmortizacionPdteA")
                drElementos(0).Item("CantidadMarca2") = drValores.Item("AjusteRevalorizacionA")
                drElementos(0).Item("CantidadMarca3") = drValores.Item("AmortizacionPlusPdteA")
                'ConsistenciaTotal: ( si es distinto de null y <> de cero para cada fila)
                If Not MblnMostrarAjustes Then MblnMostrarAjustes = IIf(Not drValores.IsNull("AjusteRevalorizacionA") AndAlso drValores.Item("AjusteRevalorizacionA") <> 0, True, False)
                If Not MblnMostrarPdtePlus Then MblnMostrarPdtePlus = IIf(Not drValores.IsNull("AmortizacionPlusPdteA") AndAlso drValores.Item("AmortizacionPlusPdteA") <> 0, True, False)
            End If
        Next
        ' Accepting changes leaves the calculated amounts looking like loaded data rather than
        ' pending edits.
        dt.AcceptChanges()
    End Sub

#End Region

#Region " Eventos Sistema "

    Private Sub CIAmortizSimu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Toolbar actions, grid actions, the default data and then the combo are set up, in that
        ' order.
        Me.LoadFormActions()
        Me.LoadGridActions()
        Me.LoadDatos()
        Me.LoadComboBox()
    End Sub

    Private Sub CIAmortizSimu_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles Me.QueryExecuting
        Me.AplicarFiltros(e)
    End Sub

    Private Sub CIAmortizSimu_QueryExecuted(ByVal sender As Object, ByRef e As QueryExecutedEventArgs) Handles Me.QueryExecuted
        ' Select-all is enabled only when the date text parses as a date, and the pending total is
        ' recalculated for the freshly loaded rows.
        If Not IsDate(ClbFechaPropuesta.Text) Then
            Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Else
            Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        End If
        CalcularTotalPdte()
    End Sub

    Private Sub CIAmortizSimu_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' After a posting, both "show" checkboxes are unticked, which through their CheckedChanged
        ' handlers hides the adjustment and surplus columns.
        If Me.MblnContabilizado Then
            ChkMostrarAjuste.Checked = False
            ChkMostrarPlus.Checked = False
            Me.MblnContabilizado = False
        End If
    End Sub

    Private Sub CIAmortizSimu_CheckingRecord(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckingEventArgs) Handles Me.CheckingRecord

        ' Bulk unchecking by the actions skips all of the validation below.
        If Me.marcandoTodos Then Exit Sub

        ' With no proposal date the check is refused and focus moves to the date field.
        If Me.ClbFechaPropuesta.IsNullDate Then
            ExpertisApp.GenerateMessage("La fecha de contabilización no es correcta.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
            Me.ClbFechaPropuesta.Focus()
        Else
            With Me.Grid

                ' Only checking triggers a calculation, and it uses the same date rules that
                ' ObtenerDatos applies; unchecking only refreshes the total.
                If e.CheckState = CheckStates.Checked Then
                    If IsDBNull(e.Row.Cells("FechaUltimaContabilizacion").Value) And DateTime.Compare(CType(ClbFechaPropuesta.Value, Date), CDate(e.Row.Cells("FechaCompra").Value)) < 0 Then
                        ' NPT:000220 FECHA DE PROPUESTA ME PUEDEN HABER PUESTO POR DEFECTO UNA FECHA ANTERIOR A LA DE COMPRA, SUPONGO QUE CORRECTAMENTE
                        'ERP
                        e.Cancel = True
                        ' NPT:000220 FECHA DE PROPUESTA ME PUEDEN HABER PUESTO POR DEFECTO UNA FECHA ANTERIOR A LA DE COMPRA, SUPONGO QUE CORRECTAMENTE
                        'ERP

                    ElseIf (Not IsDBNull(e.Row.Cells("FechaUltimaContabilizacion").Value)) AndAlso DateTime.Compare(CType(ClbFechaPropuesta.Value, Date), CDate(e.Row.Cells("FechaUltimaContabilizacion").Value)) < 0 Then
                        e.Cancel = True
                    Else
                        ' A zero net book value means nothing is left to depreciate, so the check
                        ' is refused.
                        If e.Row.Cells("ValorNetoContableElementoA").Value <> 0 Then
                            Dim DtTemp As DataTable
                            Dim DrElementos() As DataRow
                            Dim DtDatosPropuesta As DataTable
                            DtTemp = CType(.DataSource, DataTable)

                            ' Copies the one row into an empty table with the grid's schema and
                            ' accepts it, so that ObtenerDatos, which reads through Select, sees
                            ' an unchanged row and builds a single-row input.
                            Dim DtClon As DataTable = DtTemp.Clone
                            DrElementos = DtTemp.Select(String.Format("IDElemento='{0}'", e.Row.Cells("IDElemento").Value.ToString()))
                            DtClon.Rows.Add(DrElementos(0).ItemArray)
                            DtClon.AcceptChanges()

                            DtDatosPropuesta = ObtenerDatos(DtClon)

                            ' A single checked row is always calculated with the per-element task,
                            ' whichever action filled the grid before.
                            Dim DataPropuestas As New ElementoAmortizable.DataPropuestasAmort(DtDatosPropuesta, ClbFechaPropuesta.Value, True, ChkCalcularAjustes.Checked)
                            Dim DtResultado As DataTable = ExpertisApp.ExecuteTask(Of ElementoAmortizable.DataPropuestasAmort, DataTable)(AddressOf ElementoAmortizable.PropuestaAmortizacionSegunElemento, DataPropuestas)

                            If DtResultado IsNot Nothing AndAlso DtResultado.Rows.Count > 0 Then
                                e.Row.Cells("CantidadMarca1").Value = DtResultado.Rows(0).Item("AmortizacionPdteA")
                                e.Row.Cells("CantidadMarca2").Value = DtResultado.Rows(0).Item("AjusteRevalorizacionA")
                                e.Row.Cells("CantidadMarca3").Value = DtResultado.Rows(0).Item("AmortizacionPlusPdteA")

                                ' Checking a row can make the adjustment or surplus column
                                ' visible, but it never hides one.
                                If Not DtResultado.Rows(0).IsNull("AjusteRevalorizacionA") AndAlso DtResultado.Rows(0).Item("AjusteRevalorizacionA") <> 0 Then
                                    Me.Grid.Columns("CantidadMarca2").Visible = True
                                    ChkMostrarAjuste.Checked = True
                                End If
                                If Not DtResultado.Rows(0).IsNull("AmortizacionPlusPdteA") AndAlso DtResultado.Rows(0).Item("AmortizacionPlusPdteA") <> 0 Then
                                    Me.Grid.Columns("CantidadMarca3").Visible = True
                                    ChkMostrarPlus.Checked = True
                                End If
                            End If
                        Else
                            e.Cancel = True
                        End If
                    End If

                Else
                    CalcularTotalPdte()
                End If
            End With
        End If
    End Sub

    Private Sub CIAmortizSimu_RecordChecked(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckedEventArgs) Handles Me.RecordChecked
        ' Refreshes the total after the check state has changed.
        CalcularTotalPdte()
    End Sub

    Private Sub CIAmortizSimu_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        AdvEjContable.Value = Me.MStrEjercicio
        AdvEjContable.Text = Me.MStrEjercicio
        CmbAmortizarPor.Value = 0
    End Sub

#End Region

#Region " Controles "

    Private Sub fwiMostrarAjuste_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkMostrarAjuste.CheckedChanged
        ' This checkbox drives the visibility of the adjustment column CantidadMarca2, including
        ' when other code sets the checkbox.
        Me.Grid.Columns("CantidadMarca2").Visible = ChkMostrarAjuste.Checked
    End Sub

    Private Sub fwiMostrarPlus_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkMostrarPlus.CheckedChanged
        ' This checkbox drives the visibility of the surplus column CantidadMarca3.
        Me.Grid.Columns("CantidadMarca3").Visible = ChkMostrarPlus.Checked
    End Sub

    Private Sub fwiCalcularAjustes_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkCalcularAjustes.Validated
        ' Turning the adjustment calculation on or off also shows or hides the adjustment column
        ' through ChkMostrarAjuste.
        ChkMostrarAjuste.Checked = ChkCalcularAjustes.Checked
    End Sub

    Private Sub fwiFechaPropuesta_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ClbFechaPropuesta.Validating
        ' An invalid date disables select-all; a valid date enables it only while ClearFilter is
        ' enabled, and otherwise leaves it as it was.
        If Not IsDate(ClbFechaPropuesta.Text) Then
            Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        ElseIf Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True Then
            Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        End If
    End Sub

#Region "Color columnas boolean "
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' Every row gets the FrmRed style on all four amount columns.
        e.Row.Cells("CantidadMarca1").FormatStyle = Grid.FormatStyles("FrmRed")
        e.Row.Cells("CantidadMarca2").FormatStyle = Grid.FormatStyles("FrmRed")
        e.Row.Cells("CantidadMarca3").FormatStyle = Grid.FormatStyles("FrmRed")
        e.Row.Cells("CantidadMarca4").FormatStyle = Grid.FormatStyles("FrmRed")
    End Sub
#End Region

#Region "Grid"
    Private Sub Grid_ColumnsFormatted() Handles Grid.ColumnsFormatted
        ' Column visibility is re-applied from the checkboxes each time the grid formats its
        ' columns; CantidadMarca4 is always hidden.
        With Me.Grid.Columns("CantidadMarca2")
            .Visible = ChkMostrarAjuste.Checked
        End With
        With Me.Grid.Columns("CantidadMarca3")
            .Visible = ChkMostrarPlus.Checked
        End With
        With Me.Grid.Columns("CantidadMarca4")
            .Visible = False
        End With
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        ' Only the pending amount and the check column can be edited; edits to any other cell are
        ' cancelled.
        If Not (e.Column.Index = Grid.Columns("CantidadMarca1").Index OrElse e.Column.Index = Grid.Columns("Expertis.Check").Index) Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        If (e.Column.Index = Grid.Columns("CantidadMarca1").Index) Then
            ' A missing date cancels the edit, and the amount check below still runs.
            If ClbFechaPropuesta.IsNullDate Then
                ExpertisApp.GenerateMessage("La fecha de contabilización no es correcta.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
                ClbFechaPropuesta.Focus()
            End If
            ' The new amount plus the adjustment must not go past the net book value: with 1000,
            ' 200 and 900 entered, 1100 > 1000 is refused; with a negative value the bound flips,
            ' so -500, -100 and -450 entered give -550 < -500, which is refused.
            If Nz(Grid.GetValue("ValorNetoContableElementoA"), 0) >= 0 Then
                If e.Value + Nz(Grid.GetValue("CantidadMarca2"), 0) > Nz(Grid.GetValue("ValorNetoContableElementoA"), 0) Then
                    ExpertisApp.GenerateMessage("El valor introducido no es válido.|No se puede superar la cantidad de Valor Neto Contable Elemento.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, ControlChars.NewLine)
                    e.Cancel = True
                End If
            Else
                If e.Value + Nz(Grid.GetValue("CantidadMarca2"), 0) < Nz(Grid.GetValue("ValorNetoContableElementoA"), 0) Then
                    ExpertisApp.GenerateMessage("El valor introducido no es válido.|No se puede superar la cantidad de Valor Neto Contable Elemento.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, ControlChars.NewLine)
                    e.Cancel = True
                End If
            End If

        End If
    End Sub
#End Region

#Region "Grid Equivalente"
    Private Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated
        If e.Column.Index = Grid.Columns("CantidadMarca1").Index Then
            ' Commits the edit to the data source before the total is recomputed from it.
            Grid.UpdateData()

            CalcularTotalPdte()

            ' CantidadMarca4 receives CantidadMarca1 divided by CambioA and rounded to
            ' NDecimalesImp digits, so 121 with a CambioA of 1.21 and 2 decimals gives 100; a null
            ' amount or a CambioA not above zero stores 0.
            If Grid.GetValue("CantidadMarca1") IsNot System.DBNull.Value Then
                'cambio
                If DtMonedaB.Rows(0).Item("CambioA") > 0 Then
                    'ConsistenciaTotal: ( db con valor cero)
                    Grid.SetValue("CantidadMarca4", Math.Round(Grid.GetValue("CantidadMarca1") / DtMonedaB.Rows(0).Item("CambioA"), DtMonedaB.Rows(0).Item("NDecimalesImp")))
                Else
                    Grid.SetValue("CantidadMarca4", 0)
                End If
            Else
                Grid.SetValue("CantidadMarca4", 0)
            End If

        End If
    End Sub
#End Region

#End Region

End Class
