' A query form whose grid results are filtered by an incident, two responsible fields, an action
' type and two date ranges read from its controls. On load it adds a grid action that opens the
' "MCINCEXT" form for the selected row's incident. On each query, the current control values are
' added to the query filter. Clearing the filter resets every one of those controls.
Option Compare Text
Option Strict On
Option Explicit On 

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class CIAACCProveedor
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Private Sub AccionAbrirIncidenciaProveedor()

        ' The form opens filtered to the IDIncidencia of the grid's current row.
        ExpertisApp.OpenForm("MCINCEXT", _
           New FilterItem("IDIncidencia", Me.Grid.GetValue("IDIncidencia")), Nothing, Nothing)

    End Sub

    Private Sub LoadActions()

        Me.Grid.Actions.Add("Abrir Incidencias Proveedor", New ActionProcedure(AddressOf AccionAbrirIncidenciaProveedor))
    End Sub

    Private Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)
        e.Filter.Add("IDincidencia", FilterOperator.Equal, Me.AdvIncidencia.Value, FilterType.String)
        e.Filter.Add("IDresponsable", FilterOperator.Equal, Me.AdvResponsable.Value, FilterType.String)
        e.Filter.Add("IDresponsableCierre", FilterOperator.Equal, Me.AdvResponsableCierre.Value, FilterType.String)
        e.Filter.Add("IDTipoAccion", FilterOperator.Equal, Me.AdvTipoAccion.Value, FilterType.String)
        ' Each date pair forms an inclusive range on one field, using GreaterThanOrEqual for the
        ' start and LessThanOrEqual for the end.
        e.Filter.Add("FechaAccion", FilterOperator.GreaterThanOrEqual, Me.ClbFechaAcDesde.Value, FilterType.Date)
        e.Filter.Add("FechaAccion", FilterOperator.LessThanOrEqual, Me.ClbFechaAcHasta.Value, FilterType.Date)
        e.Filter.Add("FechaAccionCierre", FilterOperator.GreaterThanOrEqual, Me.ClbFechaCierDesde.Value, FilterType.Date)
        e.Filter.Add("FechaAccionCierre", FilterOperator.LessThanOrEqual, Me.ClbFechaCierHasta.Value, FilterType.Date)


    End Sub

    Private Sub LimpiarFiltros()
        ' AplicarFiltros reads only Value, so Value is reset as well as the displayed Text;
        ' otherwise a cleared control would keep filtering.
        Me.AdvIncidencia.Text = String.Empty
        Me.AdvIncidencia.Value = Nothing
        Me.AdvResponsable.Text = String.Empty
        Me.AdvResponsable.Value = Nothing
        Me.AdvResponsableCierre.Text = String.Empty
        Me.AdvResponsableCierre.Value = Nothing
        Me.AdvTipoAccion.Text = String.Empty
        Me.AdvTipoAccion.Value = Nothing
        Me.ClbFechaAcDesde.Value = Nothing
        Me.ClbFechaAcDesde.Text = String.Empty
        Me.ClbFechaAcHasta.Value = Nothing
        Me.ClbFechaAcHasta.Text = String.Empty
        Me.ClbFechaCierDesde.Value = Nothing
        Me.ClbFechaCierDesde.Text = String.Empty
        Me.ClbFechaCierHasta.Value = Nothing
        Me.ClbFechaCierHasta.Text = String.Empty

    End Sub


    Private Sub CIAACCProveedor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The action is added once per form load, so it is available before the user runs any
        ' query.
        LoadActions()

    End Sub

    Private Sub CIAACCProveedor_QueryExecuting( _
    ByVal sender As System.Object, _
    ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) _
    Handles MyBase.QueryExecuting

        ' The same event args are passed on, so the filters are added to the query that is about
        ' to run.
        AplicarFiltros(e)

    End Sub

    Private Sub CIAACCProveedor_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LimpiarFiltros()
    End Sub

End Class
