' Runs a query form over records shown in a grid, filtered by order range, article, centre,
' incident, section, start-date range, state and rejection cause, with grid actions that open the
' related article or manufacturing order. On load, outside design mode, it binds the state combos
' and the grid's state column to one enum and registers the grid actions. Each time the base form
' runs its query, AplicarFiltros copies the current control values into the query's filter.
' Clearing the filter restores the two excluded-state defaults. The order and date handlers keep
' each "from" and "to" pair consistent by copying the "from" value forward and warning when "to"
' comes before "from".
Option Compare Text

#Region " Option Statements "

Option Strict Off
Option Explicit On

#End Region

#Region " Imports "

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

#End Region

Public Class MntoCIPartesRechazo
    Inherits CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Control General "

    ''' <summary>
    ''' Each state combo gets its own EnumData over the same enum, so the three lists are bound
    ''' independently of each other.
    ''' </summary>
    Protected Overridable Sub LoadEnums()

        Me.CmbEstadoDif1.DataSource = New EnumData("enumofEstado")
        Me.CmbEstadoDif2.DataSource = New EnumData("enumofEstado")
        Me.CmbEstado.DataSource = New EnumData("enumofEstado")

        ' These defaults match LimpiarFiltros, so states 4 and 5 are excluded from the first query
        ' and again after every filter clear unless the user changes them.
        Me.CmbEstadoDif1.Value = 4
        Me.CmbEstadoDif2.Value = 5

        ' The grid's Estado column gets the same value list, so state codes in the grid are shown
        ' with the same enum entries as the combos.
        Dim c As Janus.Windows.GridEX.GridEXColumn = Me.Grid.Columns("Estado")
        EnumData.PopulateValueList("enumofEstado", c)

    End Sub

    ''' <summary>
    ''' Runs on every query from the base form; all filters are added to the event's shared filter
    ''' object, which is passed ByRef.
    ''' </summary>
    Protected Overridable Sub AplicarFiltros(ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs)
        'filtro por Ordenes de Fabricación.
        e.Filter.Add("IDOrden", FilterOperator.GreaterThanOrEqual, AdvOrdenDesde.Value)
        e.Filter.Add("IDOrden", FilterOperator.LessThanOrEqual, AdvOrdenHasta.Value)

        'filtros por los maestros.
        e.Filter.Add("IdArticulo", FilterOperator.Equal, AdvIDArticulo.Text, FilterType.String)
        e.Filter.Add("IdCentro", FilterOperator.Equal, AdvIDCentro.Text, FilterType.String)
        e.Filter.Add("IdIncidencia", FilterOperator.Equal, AdvIDIncidencia.Text, FilterType.String)
        e.Filter.Add("IdSeccion", FilterOperator.Equal, AdvIDSeccion.Text, FilterType.String)

        'filtro de fecha entre fecha inicio y fecha fin
        e.Filter.Add("FechaInicio", FilterOperator.GreaterThanOrEqual, Me.ClbFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaInicio", FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value, FilterType.DateTime)

        'filtro por estados
        e.Filter.Add("Estado", FilterOperator.Equal, Me.CmbEstado.Value)
        e.Filter.Add("Estado", FilterOperator.NotEqual, Me.CmbEstadoDif1.Value)
        e.Filter.Add("Estado", FilterOperator.NotEqual, Me.CmbEstadoDif2.Value)

        'Filtro por la causa de rechazo
        e.Filter.Add("IDCausaRechazo", FilterOperator.Equal, Me.AdvIDCausaRechazo.Text, FilterType.String)

    End Sub

    ''' <summary>
    ''' Only the exclusion combos need resetting here; keep these values in step with LoadEnums.
    ''' </summary>
    Protected Overridable Sub LimpiarFiltros()
        Me.CmbEstadoDif1.Value = 4
        Me.CmbEstadoDif2.Value = 5
    End Sub

    Protected Overridable Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticulo)
        Me.Grid.Actions.Add("Abrir Orden", AddressOf AccionAbrirOrden)
    End Sub

    ''' <summary>
    ''' Both grid actions read the current grid row, so they act on whichever row is selected when
    ''' the action is chosen.
    ''' </summary>
    Protected Overridable Sub AccionAbrirArticulo()
        'Abre la vista de Artículos un Artículo concreto relacionado con el Parte
        ExpertisApp.OpenForm("MARTICULO", New Cyrinex.Expertis.Engine.FilterItem("IDArticulo", FilterOperator.Equal, Grid.GetValue("IDArticulo")), Nothing, Nothing)
    End Sub

    Protected Overridable Sub AccionAbrirOrden()
        'Abre la Orden de Fabricación relacionada con el Parte que está sobre el Grid
        ExpertisApp.OpenForm("MORDFABR", New Cyrinex.Expertis.Engine.FilterItem("NOrden", FilterOperator.Equal, Grid.GetValue("NOrden")), Nothing, Nothing)
    End Sub

#End Region

#Region " Eventos del Formulario "

    Protected Overridable Sub MntoCIPartesRechazo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadEnums()
            LoadGridActions()
        End If
    End Sub

    Protected Overridable Sub MntoCIPartesRechazo_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        AplicarFiltros(e)
    End Sub

    Protected Overridable Sub MntoCIPartesRechazo_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LimpiarFiltros()
    End Sub

#End Region

#Region " Orden Desde - Orden Hasta "

    ''' <summary>
    ''' Compares only when both ends are filled, as Long values. For example, Desde 120 and Hasta
    ''' 100 gives the warning and moves focus back to Hasta, but Hasta keeps the value 100.
    ''' </summary>
    Protected Overridable Sub FwIOrdenHasta_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOrdenHasta.SelectionChanged
        If Length(Me.AdvOrdenDesde.Value) > 0 And Length(Me.AdvOrdenHasta.Value) > 0 Then
            If CLng(Me.AdvOrdenDesde.Value) > CLng(Me.AdvOrdenHasta.Value) Then
                ExpertisApp.GenerateMessage("La Orden Hasta no puede ser más pequeña que la Orden Desde.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.AdvOrdenHasta.Focus()
            End If
        End If
    End Sub

    Protected Overridable Sub FwIOrdenDesde_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOrdenDesde.SelectionChanged
        If Length(Me.AdvOrdenDesde.Value) > 0 Then
            ' Choosing Desde 120 also sets Hasta to 120, which gives a single-order range until
            ' Hasta is changed.
            Me.AdvOrdenHasta.Value = Me.AdvOrdenDesde.Value
        End If
    End Sub

#End Region

#Region " Fecha desde - Fecha hasta "

    Protected Overridable Sub FwIFechaHasta_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ClbFechaHasta.Validating
        ' Skipped when either date is empty or equals "0:00:00". If Desde is later than Hasta,
        ' Hasta is cleared before the warning is shown.
        If Length(Me.ClbFechaDesde.Value) <> 0 And Length(Me.ClbFechaHasta.Value) <> 0 Then
            If Me.ClbFechaDesde.Value <> "0:00:00" And Me.ClbFechaHasta.Value <> "0:00:00" Then
                If Me.ClbFechaDesde.Value > Me.ClbFechaHasta.Value Then
                    Me.ClbFechaHasta.Value = Nothing
                    ExpertisApp.GenerateMessage("La Fecha Fin no puede ser anterior a la Fecha Inicio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End If
    End Sub

    Protected Overridable Sub FwIFechaDesde_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ClbFechaDesde.Validating
        Dim SinHora As String = "0:00:00"
        ' An empty Hasta takes the Desde value. If both are set, a later Desde only gives a
        ' warning and Hasta is kept. An empty Desde clears Hasta.
        If Length(Me.ClbFechaHasta.Value) = 0 And Length(Me.ClbFechaDesde.Value) > 0 Then
            Me.ClbFechaHasta.Value = Me.ClbFechaDesde.Value
        ElseIf Length(Me.ClbFechaDesde.Value) > 0 Then
            If Me.ClbFechaDesde.Value > Me.ClbFechaHasta.Value And Me.ClbFechaHasta.Value <> SinHora Then
                ExpertisApp.GenerateMessage("La Fecha Fin no puede ser anterior a la Fecha Inicio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            Me.ClbFechaHasta.Value = Nothing
        End If
    End Sub

#End Region

End Class
