' Option Compare Text makes string comparisons in this file case-insensitive. The form is a
' filtered query screen over sales invoice data for one chosen unit of measure. Before each query
' it checks the filters and builds a Filter from the search controls. It then runs
' FacturaVentaCabecera.CargarMedidasAB with that filter and binds the returned table to Grid.
' After the query it sums quantity and amount into two total boxes. The same filter values are
' passed to the report as formula texts.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio

Public Class EFVUnidad

#Region "Constructor"

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

#Region "Procedimientos Auxiliares"

    ''' <summary>
    ''' Sums the CantidadU and Importe columns over all grid rows, so two rows with Importe 10 and
    ''' 15 show 25. With no rows, GetTotal is skipped and both totals are set to 0.
    ''' </summary>
    Private Sub CalcularImportes()
        If Grid.RowCount > 0 Then
            NtbTotalCantidad.Value = Grid.GetTotal(Grid.Columns("CantidadU"), Janus.Windows.GridEX.AggregateFunction.Sum)
            NtbTotalImporte.Value = Grid.GetTotal(Grid.Columns("Importe"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Else
            NtbTotalCantidad.Value = 0
            NtbTotalImporte.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Setting e.Cancel stops the query. Both checks run before any filter item is added, so a
    ''' cancelled query leaves the filter untouched.
    ''' </summary>
    Private Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)

        'Validaciones

        If Length(Me.CmbUnidad.Value) = 0 Then
            ExpertisApp.GenerateMessage("Es necesario filtrar por unidad.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
            Exit Sub
        End If

        ' The date order is checked only when both ends are filled, so one open end is allowed. A
        ' Desde later than Hasta cancels the query with an error message.
        If Length(Me.ClbFechaDesde.Value) > 0 AndAlso Length(Me.ClbFechaHasta.Value) > 0 Then
            If Me.ClbFechaDesde.Value > Me.ClbFechaHasta.Value Then
                ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' Each Desde/Hasta pair uses GreaterThanOrEqual and LessThanOrEqual, so both range ends
        ' are inclusive. The same pattern is used for invoices and dates below.
        e.Filter.Add("IdArticulo", FilterOperator.GreaterThanOrEqual, Me.AdvArticuloDesde.Value, FilterType.String)
        e.Filter.Add("IdArticulo", FilterOperator.LessThanOrEqual, Me.AdvArticuloHasta.Value, FilterType.String)

        ' The description is added as a LikeFilterItem only when text was typed.
        If Len(Me.TxtDescArticulo.Text) > 0 Then
            e.Filter.Add(New LikeFilterItem("DescArticulo", Me.TxtDescArticulo.Text))
        End If

        e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.AdvFamilia.Value, FilterType.String)
        e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipo.Value, FilterType.String)
        e.Filter.Add("IdCliente", FilterOperator.Equal, Me.AdvCliente.Value, FilterType.String)
        e.Filter.Add("IdGrupoCliente", FilterOperator.Equal, Me.advsGrupoCliente.Value, FilterType.String)
        e.Filter.Add("IDCentroGestion", FilterOperator.Equal, Me.AdvCentrogestion.Value, FilterType.String)
        e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, Me.AdvFacturaDesde.Value, FilterType.String)
        e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, Me.AdvFacturaHasta.Value, FilterType.String)
        ' This unit filter always has a value, because the check above cancels the query when
        ' CmbUnidad is empty.
        e.Filter.Add("IDUDMedidaB", FilterOperator.Equal, Me.CmbUnidad.Value, FilterType.String)
        e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, Me.ClbFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value, FilterType.DateTime)

        ' The task gets the built InnerFilter and returns a DataTable. When rows come back, edit
        ' events are bound before the table becomes the grid's data source.
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of Filter, DataTable) _
                (AddressOf FacturaVentaCabecera.CargarMedidasAB, e.Filter.InnerFilter)

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Me.BindEditEvents(dt)
            Grid.DataSource = dt
        Else
            ' With no result the grid is cleared and the totals are recomputed here, which resets
            ' them to 0.
            Grid.DataSource = Nothing
            CalcularImportes()
        End If

    End Sub

    ''' <summary>
    ''' While a type is chosen, the family search only offers families of that IDTipo.
    ''' </summary>
    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter

        If Length(Me.AdvTipo.Value) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipo.Value, FilterType.String)
        End If

    End Sub

#End Region

#Region "Eventos"

    Private Sub EFVUnidad_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        AplicarFiltros(e)
    End Sub

    Private Sub EFVUnidad_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        ' The totals are refreshed after each query so they match the rows now in the grid.
        CalcularImportes()
    End Sub

    Private Sub EFVUnidad_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        ' The date controls are reset explicitly when the filter is cleared.
        ClbFechaDesde.Value = Nothing
        ClbFechaHasta.Value = Nothing
    End Sub


    ''' <summary>
    ''' Each formula is set only when its control has a value. Familia and Tipo send the control's
    ''' Text, while the others send Value.
    ''' </summary>
    Private Sub EFVUnidad_SetReportDesignObjects(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        If Length(Me.AdvCliente.Value) > 0 Then
            e.Formulas.Item("Cliente").Text = Me.AdvCliente.Value
        End If
        If Length(Me.AdvArticuloDesde.Value) > 0 Then
            e.Formulas.Item("ArticuloDesde").Text = Me.AdvArticuloDesde.Value
        End If
        If Length(Me.AdvArticuloHasta.Value) > 0 Then
            e.Formulas.Item("ArticuloHasta").Text = Me.AdvArticuloHasta.Value
        End If
        If Len(Me.TxtDescArticulo.Text) > 0 Then
            e.Formulas.Item("DescArticulo").Text = Me.TxtDescArticulo.Text
        End If
        If Length(Me.AdvFamilia.Value) > 0 Then
            e.Formulas.Item("Familia").Text = Me.AdvFamilia.Text
        End If
        If Length(Me.AdvTipo.Value) > 0 Then
            e.Formulas.Item("Tipo").Text = Me.AdvTipo.Text
        End If
        If Length(Me.ClbFechaDesde.Value) > 0 Then
            ' The date is converted with CDate before it is assigned to the formula text.
            e.Formulas.Item("F.Desde").Text = CDate(Me.ClbFechaDesde.Value)
        End If
        If Length(Me.ClbFechaHasta.Value) > 0 Then
            e.Formulas.Item("F.Hasta").Text = CDate(Me.ClbFechaHasta.Value)
        End If
        If Length(Me.AdvFacturaDesde.Value) > 0 Then
            e.Formulas.Item("FacturaDesde").Text = Me.AdvFacturaDesde.Value
        End If
        If Length(Me.AdvFacturaHasta.Value) > 0 Then
            e.Formulas.Item("FacturaHasta").Text = Me.AdvFacturaHasta.Value
        End If
        If Length(Me.CmbUnidad.Value) > 0 Then
            e.Formulas.Item("Unidad").Text = CmbUnidad.Value
        End If
    End Sub

    Private Sub EFVUnidad_SetReportOptions(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportOptionsEventArgs) Handles Me.SetReportExportOptions
        ' The user is asked for export options each time a report is exported.
        e.Options.PromptUser = True
    End Sub


#End Region


End Class
