' A query form lists wine analyses in a grid, building its query filter from the search and date
' controls each time a query runs. Clearing the filter resets the four date controls. The family
' and subfamily lookups are narrowed by the type and family already entered. A grid action opens
' the selected analysis in its own form. String comparisons in this class are case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BDG
Imports Cyrinex.Expertis.Business.CAMPO
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DSO
Imports Cyrinex.Expertis.Engine.UI


Public Class BdgCIAnalisisVino

    Public Sub New()
        'Llamada requerida por el Diseñador de Windows Forms
        InitializeComponent()
        ' The action is registered after InitializeComponent, since the grid only exists once the
        ' designer code has run.
        Me.Grid.Actions.Add("Ver Análisis Vino", New ActionProcedure(AddressOf AccionAbrirAnalisisVino))
        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
    End Sub


    ''' <summary>Abre el análisis de vino seleccionado en el grid</summary>
    Private Sub AccionAbrirAnalisisVino()
        If Not IsDBNull(Me.Grid.GetValue("idAnalisis")) Then
            ' Only runs when the selected row's idAnalisis is not DBNull; the form is then opened
            ' with a Guid filter on that row's idVinoAnalisis.
            UI.ExpertisApp.OpenForm("BDGVA", New Engine.GuidFilterItem("IdVinoAnalisis", Grid.GetValue("idVinoAnalisis")), Nothing, Nothing)
        End If
    End Sub
    Private Sub BdgCIAnalisisVino_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Every control's current text is added as an equality filter on each query, so changing
        ' any search box changes the next result.
        e.Filter.Add("IdAnalisis", FilterOperator.Equal, Me.advIDAnalisis.Text)
        e.Filter.Add("IdArticulo", FilterOperator.Equal, Me.advIDArticulo.Text)
        e.Filter.Add("IdDeposito", FilterOperator.Equal, Me.advIDDeposito.Text)
        e.Filter.Add("IdEstadoVino", FilterOperator.Equal, Me.advIDEstadoVino.Text)
        e.Filter.Add("IdVariable", FilterOperator.Equal, Me.advIDVariable.Text)
        ' Each date pair gives an inclusive range: Fecha between FechaDesde and FechaHasta, with
        ' both bounds compared as dates.
        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.clbFechaDesde.Value, FilterType.Date)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, Me.clbFechaHasta.Value, FilterType.Date)
        e.Filter.Add("FechaVino", FilterOperator.GreaterThanOrEqual, Me.clbFechaVinoDesde.Value, FilterType.Date)
        e.Filter.Add("FechaVino", FilterOperator.LessThanOrEqual, Me.clbFechaVinoHasta.Value, FilterType.Date)
        e.Filter.Add("NVinoAnalisis", FilterOperator.Equal, Me.advNVinoAnalisis.Text, FilterType.String)
        e.Filter.Add("CodigoFoss", FilterOperator.Equal, Me.advCodigoFoss.Text, FilterType.String)
        e.Filter.Add("IDTipo", FilterOperator.Equal, Me.advIDTipo.Text)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.advIDFamilia.Text)
        e.Filter.Add("IDSubfamilia", FilterOperator.Equal, Me.advIDSubfamilia.Text)
    End Sub

    Private Sub BdgCIAnalisisVino_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        ' Both Value and Text are reset so that the control shows empty and the next query
        ' receives DBNull instead of the previous date.
        Me.clbFechaDesde.Value = DBNull.Value
        Me.clbFechaDesde.Text = String.Empty

        Me.clbFechaHasta.Value = DBNull.Value
        Me.clbFechaHasta.Text = String.Empty

        Me.clbFechaVinoDesde.Value = DBNull.Value
        Me.clbFechaVinoDesde.Text = String.Empty

        Me.clbFechaVinoHasta.Value = DBNull.Value
        Me.clbFechaVinoHasta.Text = String.Empty
    End Sub
    Private Sub advIDFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDFamilia.SetPredefinedFilter
        ' The family lookup is filtered by type only when a type has been entered; for example,
        ' with the type box empty, all families are offered.
        If [Global].Length(Me.advIDTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, Me.advIDTipo.Text)
        End If
    End Sub

    ''' <summary>
    ''' The subfamily lookup adds a type condition and a family condition, each only when that box
    ''' has text.
    ''' </summary>
    Private Sub advIDSubfamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDSubfamilia.SetPredefinedFilter
        If [Global].Length(Me.advIDTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, Me.advIDTipo.Text)
        End If
        If [Global].Length(Me.advIDFamilia.Text) > 0 Then
            e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.advIDFamilia.Text)
        End If
    End Sub
End Class
