' Backs a query screen for internal incidents. When the form loads, it fills the Closed combo and
' registers a grid action. Each time the base form runs its query, the filter controls are turned
' into query conditions, and the base form's clear events reset those controls. The family and
' subfamily lookups are narrowed by the type and family already entered, and the grid action
' reopens the incident maintenance form on the selected row.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class CIIncidenciasInternas
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Métodos"

    Private Sub LoadEnums()
        Me.CmbCerrada.DataSource = New Cyrinex.Expertis.Engine.UI.EnumData("enumBoolean")
        Me.CmbCerrada.Value = enumBoolean.Todos
    End Sub

    ''' <summary>
    ''' Called on every query run, and each control contributes one condition to e.Filter. Both date
    ''' ranges are inclusive, using GreaterThanOrEqual for Desde and LessThanOrEqual for Hasta.
    ''' </summary>
    Private Sub AplicarFiltros(ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs)
        e.Filter.Add("IDIncidencia", FilterOperator.Equal, Me.AdvIncidencia.Value, FilterType.String)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticulo.Value, FilterType.String)
        e.Filter.Add("IDLocalizacion", FilterOperator.Equal, Me.AdvLocalizacion.Value, FilterType.String)
        e.Filter.Add("IDCausa", FilterOperator.Equal, Me.AdvCausa.Value, FilterType.String)
        e.Filter.Add("IDCuenta", FilterOperator.Equal, Me.AdvCuenta.Value, FilterType.String)
        If Me.CmbCerrada.Value <> enumBoolean.Todos Then
            Select Case Me.CmbCerrada.Value
                Case enumBoolean.Si : e.Filter.Add("cerrada", FilterOperator.Equal, True)
                Case enumBoolean.No : e.Filter.Add("cerrada", FilterOperator.Equal, False)
            End Select
        End If
        e.Filter.Add("FechaCierre", FilterOperator.GreaterThanOrEqual, Me.ClbFechaCierreDesde.Value, FilterType.Date)
        e.Filter.Add("FechaCierre", FilterOperator.LessThanOrEqual, Me.ClbFechaCierreHasta.Value, FilterType.Date)
        e.Filter.Add("FechaIncidencia", FilterOperator.GreaterThanOrEqual, Me.ClbFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaIncidencia", FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value, FilterType.Date)
        ' These four lookups pass the box text, while the lookups above pass the control value.
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.AdvCliente.Text, FilterType.String)
        e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipo.Text, FilterType.String)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.AdvFamilia.Text, FilterType.String)
        e.Filter.Add("IDSubfamilia", FilterOperator.Equal, Me.AdvSubFamilia.Text, FilterType.String)
    End Sub

    Private Sub LimpiarFiltros()
        ' Sets the combo through a raw number rather than the enum name that LoadEnums uses.
        CmbCerrada.Value = 2
    End Sub

    Private Sub LoadGridActions()
        ' Registers the handler below as a grid action, and that handler reads the grid's current
        ' row.
        Me.Grid.Actions.Add("Abrir Incidencia", AddressOf Me.AccionAbrirIncidencia)
    End Sub

    Private Sub AccionAbrirIncidencia()
        ' The maintenance form is closed first so that it opens again with the new filter instead
        ' of staying on its earlier one.
        If ExpertisApp.IsFormOpen("MCINCINT") Then
            ExpertisApp.CloseForm("MCINCINT")
        End If
        ' Filters the form to the IDIncidencia of the grid's current row, passing Nothing for the
        ' last two arguments.
        ExpertisApp.OpenForm("MCINCINT", New Expertis.Engine.FilterItem("IDIncidencia", FilterOperator.Equal, Me.grid.GetValue("IDIncidencia")), Nothing, Nothing)
    End Sub

#End Region

    ''' <summary>
    ''' Runs at load, so the combo already has its data source and value before any query reads it.
    ''' </summary>
    Private Sub CIIncidenciasInternas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadEnums()
        Me.LoadGridActions()
    End Sub

    Private Sub CIIncidenciasInternas_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Me.AplicarFiltros(e)
    End Sub

    ''' <summary>
    ''' Empties the four date pickers when clearing starts, and FilterCleared then resets the combo
    ''' once clearing is done.
    ''' </summary>
    Private Sub CIIncidenciasInternas_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        Me.ClbFechaDesde.Value = Nothing
        Me.ClbFechaHasta.Value = Nothing
        Me.ClbFechaCierreDesde.Value = Nothing
        Me.ClbFechaCierreHasta.Value = Nothing
    End Sub

    Private Sub CIIncidenciasInternas_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        Me.LimpiarFiltros()
    End Sub

    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        ' The family lookup gets a type condition only when the type box has a value; otherwise it
        ' is left unfiltered.
        If [Global].Length(Me.AdvTipo.Value) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipo.Value, FilterType.String)
        End If
    End Sub

    Private Sub AdvSubfamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvSubFamilia.SetPredefinedFilter
        ' The subfamily lookup is narrowed by family and by type, each only when its box has
        ' text.
        If [Global].Length(Me.AdvFamilia.Text) > 0 Then
            e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.AdvFamilia.Value, FilterType.String)
        End If
        If [Global].Length(Me.AdvTipo.Text) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipo.Value, FilterType.String)
        End If
    End Sub
End Class
