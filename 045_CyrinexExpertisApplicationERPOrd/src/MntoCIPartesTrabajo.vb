' Builds the query filters for a record search form based on CIMnto, covering order, article,
' centre, incident, section, start date and state. On load it fills three state combos and adds
' two grid actions. Before each query it turns the search controls into filter conditions, and
' clearing the filter restores the defaults. The order and date range controls copy the "from"
' value into the "to" value and warn the user when a range is inverted.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Public Class MntoCIPartesTrabajo
    Inherits CIMnto

#Region " Creacion de controles "

    ''' <summary>
    ''' All three combos share one enum source. Defaults 4 and 5 feed the two NotEqual conditions in
    ''' AplicarFiltros, so those states are left out until the user changes the combos.
    ''' </summary>
    Protected Overridable Sub LoadEnums()
        Me.CmbEstadoDif1.DataSource = New EnumData("enumofEstado")
        Me.CmbEstadoDif2.DataSource = New EnumData("enumofEstado")
        Me.CmbEstado.DataSource = New EnumData("enumofEstado")
        Me.CmbEstadoDif1.Value = 4
        Me.CmbEstadoDif2.Value = 5
    End Sub

    ''' <summary>
    ''' Each pair of GreaterThanOrEqual and LessThanOrEqual conditions forms an inclusive range. For
    ''' example, order from 100 to 100 selects exactly order 100.
    ''' </summary>
    Protected Overridable Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)
        e.Filter.Add("IDOrden", FilterOperator.GreaterThanOrEqual, Me.AdvOrdenDesde.Value)
        e.Filter.Add("IDOrden", FilterOperator.LessThanOrEqual, Me.AdvOrdenHasta.Value)
        e.Filter.Add("IdArticulo", FilterOperator.Equal, Me.AdvIDArticulo.Text, FilterType.String)
        e.Filter.Add("IdCentro", FilterOperator.Equal, Me.AdvIDCentro.Text, FilterType.String)
        e.Filter.Add("IdIncidencia", FilterOperator.Equal, Me.AdvIDIncidencia.Text, FilterType.String)
        e.Filter.Add("IdSeccion", FilterOperator.Equal, Me.AdvIDSeccion.Text, FilterType.String)
        e.Filter.Add("FechaInicio", FilterOperator.GreaterThanOrEqual, Me.ClbFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaInicio", FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value, FilterType.DateTime)
        e.Filter.Add("Estado", FilterOperator.Equal, Me.CmbEstado.Value)
        e.Filter.Add("Estado", FilterOperator.NotEqual, Me.CmbEstadoDif1.Value)
        e.Filter.Add("Estado", FilterOperator.NotEqual, Me.CmbEstadoDif2.Value)
    End Sub

    ''' <summary>
    ''' Resets the excluded states to the same values LoadEnums sets. Only the label texts are
    ''' emptied here, and CmbEstado and the search boxes are not changed by this method.
    ''' </summary>
    Protected Overridable Sub LimpiarFiltros()
        Me.CmbEstadoDif1.Value = 4
        Me.CmbEstadoDif2.Value = 5
        Me.ClbFechaDesde.Value = Nothing
        Me.ClbFechaHasta.Value = Nothing
        Me.ULblIDArticulo.Text = String.Empty
        Me.ULblIDCentro.Text = String.Empty
        Me.ULblIDSeccion.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Each caption becomes a grid action. Its delegate reads a value from the current grid row
    ''' when it runs.
    ''' </summary>
    Protected Overridable Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Articulo", New ActionProcedure(AddressOf AccionAbrirArticulo))
        Me.Grid.Actions.Add("Abrir Orden", New ActionProcedure(AddressOf AccionAbrirOrden))
    End Sub

    Protected Overridable Sub AccionAbrirArticulo()
        ' Opens another form filtered to the selected row's IDArticulo. The two trailing arguments
        ' are passed as Nothing.
        ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Me.Grid.GetValue("IDArticulo")), Nothing, Nothing)
    End Sub

    Protected Overridable Sub AccionAbrirOrden()
        ExpertisApp.OpenForm("MORDFABR", New FilterItem("NOrden", FilterOperator.Equal, Me.Grid.GetValue("NOrden")), Nothing, Nothing)
    End Sub

#End Region

#Region " Comportamiento del formulario "

    Protected Overridable Sub MntoCIPartesTrabajo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipping this in design mode keeps the designer from running the enum and grid setup.
        If Not Me.DesignMode Then
            LoadEnums()
            LoadGridActions()
        End If
    End Sub

    Protected Overridable Sub MntoCIPartesTrabajo_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        AplicarFiltros(e)
    End Sub

    Protected Overridable Sub MntoCIPartesTrabajo_FilterCleared(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LimpiarFiltros()
    End Sub

#End Region

#Region " Eventos PropertyPages "

    Protected Overridable Sub FwIOrdenHasta_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOrdenHasta.SelectionChanged
        If Length(Me.AdvOrdenDesde.Value) > 0 And Length(Me.AdvOrdenHasta.Value) > 0 Then
            ' Converting to Long makes the comparison numeric, so "9" against "10" compares 9 > 10
            ' and does not warn. The value is kept, and only focus returns to the "to" box.
            If CType(Me.AdvOrdenDesde.Value, Long) > CType(Me.AdvOrdenHasta.Value, Long) Then
                ExpertisApp.GenerateMessage("La Orden Hasta no puede ser más pequeña que la Orden Desde.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.AdvOrdenHasta.Focus()
            End If
        End If
    End Sub

    Protected Overridable Sub FwIOrdenDesde_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOrdenDesde.SelectionChanged
        If Length(Me.AdvOrdenDesde.Value) > 0 Then
            ' Every new "from" selection overwrites the "to" value, so the range becomes that
            ' single order until "to" is changed.
            Me.AdvOrdenHasta.Value = Me.AdvOrdenDesde.Value
        End If
    End Sub

    Protected Overridable Sub FwIFechaHasta_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ClbFechaHasta.Validating
        If Not Length(Me.ClbFechaDesde.Value) = 0 And Not Length(Me.ClbFechaHasta.Value) = 0 Then
            ' A value of "0:00:00" is treated like an empty date, so the comparison is skipped.
            If Me.ClbFechaDesde.Value <> "0:00:00" And Me.ClbFechaHasta.Value <> "0:00:00" Then
                If Me.ClbFechaDesde.Value > Me.ClbFechaHasta.Value Then
                    ' Clears the end date instead of cancelling the event, so focus still leaves
                    ' the control.
                    Me.ClbFechaHasta.Value = Nothing
                    ExpertisApp.GenerateMessage("La Fecha Fin no puede ser anterior a la Fecha Inicio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        End If
    End Sub

    Protected Overridable Sub FwIFechaDesde_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ClbFechaDesde.Validating
        Dim Fecha As String = "0:00:00"
        ' Fills an empty end date from the start date. For example, a start of 5 March with no end
        ' also sets the end to 5 March.
        If Length(Me.ClbFechaHasta.Value) = 0 And Length(Me.ClbFechaDesde.Value) > 0 Then
            Me.ClbFechaHasta.Value = Me.ClbFechaDesde.Value
        Else
            If Length(Me.ClbFechaDesde.Value) > 0 Then
                ' Here an inverted range only produces a warning and the end date is kept, unlike
                ' the end-date handler, which clears it.
                If Me.ClbFechaDesde.Value > Me.ClbFechaHasta.Value And Me.ClbFechaHasta.Value <> Fecha Then
                    ExpertisApp.GenerateMessage("La Fecha Fin no puede ser anterior a la Fecha Inicio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                ' Emptying the start date also empties the end date.
                Me.ClbFechaHasta.Value = Nothing
            End If
        End If
    End Sub

#End Region

End Class
