' Drives a search form whose grid rows are limited by an order-number range, article, centre,
' incidence, section, start-date range, state and rejection cause. On load, the three state combos
' get the same enumeration and the grid gets two actions that open the article or the order of the
' selected row. Each query runs AplicarFiltros to turn the current control values into filter
' conditions. Clearing filters restores the two default excluded states. The validation handlers
' keep the order and date ranges ordered, filling the upper bound from the lower one when that
' helps.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoCIPartesDudosas

#Region "Funciones Privadas"

    ''' <summary>
    ''' The state exclusions start at 4 and 5, and LimpiarFiltros must set the same values. The
    ''' grid's Estado column gets the same enumeration, so its codes show as enum entries.
    ''' </summary>
    Private Sub LoadEnums()
        Me.CmbEstadoDif1.DataSource = New EnumData("enumofEstado")
        Me.CmbEstadoDif2.DataSource = New EnumData("enumofEstado")
        Me.CmbEstado.DataSource = New EnumData("enumofEstado")
        Me.CmbEstadoDif1.Value = 4
        Me.CmbEstadoDif2.Value = 5
        EnumData.PopulateValueList("enumofEstado", Me.Grid.Columns("Estado"))
    End Sub

    ''' <summary>
    ''' The conditions are combined, so an Estado equal condition plus two not-equal conditions
    ''' apply together. With the defaults, rows in state 4 or 5 stay hidden unless the user changes
    ''' CmbEstadoDif1 or CmbEstadoDif2.
    ''' </summary>
    Private Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)
        e.Filter.Add("IDOrden", FilterOperator.GreaterOrEqualThan, Me.AdvOrdenDesde.Value)
        e.Filter.Add("IDOrden", FilterOperator.LessOrEqualThan, Me.AdvOrdenHasta.Value)
        e.Filter.Add("IdArticulo", FilterOperator.Equal, Me.AdvIDArticulo.Text, FilterType.Numeric)
        e.Filter.Add("IdCentro", FilterOperator.Equal, Me.AdvIDCentro.Text, FilterType.Numeric)
        e.Filter.Add("IdIncidencia", FilterOperator.Equal, Me.AdvIDIncidencia.Text, FilterType.Numeric)
        e.Filter.Add("IdSeccion", FilterOperator.Equal, Me.AdvIDSeccion.Text, FilterType.Numeric)
        e.Filter.Add("FechaInicio", FilterOperator.GreaterOrEqualThan, Me.ClbFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaInicio", FilterOperator.LessOrEqualThan, Me.ClbFechaHasta.Value, FilterType.DateTime)
        e.Filter.Add("Estado", FilterOperator.Equal, Me.CmbEstado.Value)
        e.Filter.Add("Estado", FilterOperator.NotEqual, Me.CmbEstadoDif1.Value)
        e.Filter.Add("Estado", FilterOperator.NotEqual, Me.CmbEstadoDif2.Value)
        e.Filter.Add("IDCausaRechazo", FilterOperator.Equal, Me.AdvIDCausaRechazo.Text, FilterType.Numeric)
    End Sub

    ''' <summary>
    ''' This runs after a filter clear and puts back the exclusions that LoadEnums set, so a cleared
    ''' form still hides states 4 and 5.
    ''' </summary>
    Private Sub LimpiarFiltros()
        Me.CmbEstadoDif1.Value = 4
        Me.CmbEstadoDif2.Value = 5
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Artículo", New ActionProcedure(AddressOf AccionAbrirArticulo))
        Me.Grid.Actions.Add("Abrir Orden", New ActionProcedure(AddressOf AccionAbrirOrden))
    End Sub

    ''' <summary>
    ''' Reads IDArticulo from the current grid row.
    ''' </summary>
    Private Sub AccionAbrirArticulo()
        ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Me.Grid.GetValue("IDArticulo")), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Matches the order form on NOrden, not on the IDOrden used by the range filter.
    ''' </summary>
    Private Sub AccionAbrirOrden()
        ExpertisApp.OpenForm("MORDFABR", New FilterItem("NOrden", FilterOperator.Equal, Me.Grid.GetValue("NOrden")), Nothing, Nothing)
    End Sub
#End Region

    Private Sub MntoCIPartesDudosas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadEnums()
        LoadGridActions()
    End Sub

    Private Sub MntoCIPartesDudosas_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        AplicarFiltros(e)
    End Sub

    Private Sub MntoCIPartesDudosas_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        LimpiarFiltros()
    End Sub

#Region "Validaciones"

    ''' <summary>
    ''' This check runs only when both bounds are set. It compares them as Long, so for example 9
    ''' and 10 are ordered numerically rather than as text. It warns and refocuses Hasta but leaves
    ''' the values unchanged.
    ''' </summary>
    Private Sub FwIOrdenHasta_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOrdenHasta.SelectionChanged
        If (Length(Me.AdvOrdenDesde.Value) > 0 And Length(Me.AdvOrdenHasta.Value) > 0) Then
            If CLng(Me.AdvOrdenDesde.Value) > CLng(Me.AdvOrdenHasta.Value) Then
                ExpertisApp.GenerateMessage("La Orden Hasta no puede ser más pequeña que la Orden Desde.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.AdvOrdenHasta.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Choosing a Desde order overwrites Hasta with the same value, so the default range is one
    ''' order.
    ''' </summary>
    Private Sub FwIOrdenDesde_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOrdenDesde.SelectionChanged
        If Length(Me.AdvOrdenDesde.Value) > 0 Then
            Me.AdvOrdenHasta.Value = Me.AdvOrdenDesde.Value
        End If
    End Sub

    ''' <summary>
    ''' "0:00:00" is treated as no date. If the start is later than the end, the end is cleared
    ''' before the warning, unlike the Desde handler, which only warns.
    ''' </summary>
    Private Sub FwIFechaHasta_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ClbFechaHasta.Validating
        If (Length(Me.ClbFechaDesde.Value) <> 0 And Length(Me.ClbFechaHasta.Value) <> 0) _
    AndAlso (Me.ClbFechaDesde.Value <> "0:00:00" And Me.ClbFechaHasta.Value <> "0:00:00") Then

            If (Me.ClbFechaDesde.Value > Me.ClbFechaHasta.Value) Then
                Me.ClbFechaHasta.Value() = Nothing
                ExpertisApp.GenerateMessage("La Fecha Fin no puede ser anterior a la Fecha Inicio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    ''' <summary>
    ''' If only the start is filled in, it is copied into the end, giving a one-day range. If the
    ''' start is emptied, the end is cleared too.
    ''' </summary>
    Private Sub FwIFechaDesde_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ClbFechaDesde.Validating
        Dim strZero As String = "0:00:00"
        If Length(Me.ClbFechaHasta.Value) = 0 And Length(Me.ClbFechaDesde.Value) > 0 Then
            Me.ClbFechaHasta.Value = Me.ClbFechaDesde.Value
        Else
            If Length(Me.ClbFechaDesde.Value) > 0 Then
                If (Me.ClbFechaDesde.Value > Me.ClbFechaHasta.Value) And (Me.ClbFechaHasta.Value <> strZero) Then
                    ExpertisApp.GenerateMessage("La Fecha Fin no puede ser anterior a la Fecha Inicio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                Me.ClbFechaHasta.Value = Nothing
            End If
        End If
    End Sub

#End Region


End Class
