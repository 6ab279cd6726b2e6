' A search form built on CIMnto that narrows its query by four lookup fields and two date ranges,
' action date and closing date. When the base form raises QueryExecuting, the handler adds one
' condition per control to the event's filter. When it raises FilterCleared, every one of those
' eight controls is reset, so the filter UI and the conditions built from it stay in step.
Imports Cyrinex.Expertis.Engine.UI.Forms
Imports Cyrinex.Expertis.Engine.UI

Public Class CIAACCCliente
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        'El Diseñador de Windows Forms requiere de esta llamada.
        InitializeComponent()
        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
    End Sub
#End Region

#Region "Filtros"

    ''' <summary>
    ''' The four lookup boxes add equality conditions taken from their displayed Text, not their
    ''' Value. The date pickers add conditions from Value.
    ''' </summary>
    Private Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)
        e.Filter.Add("IDIncidencia", Engine.FilterOperator.Equal, Me.AdvIncidencia.Text, Engine.FilterType.String)
        e.Filter.Add("IDResponsable", Engine.FilterOperator.Equal, Me.AdvResponsable.Text, Engine.FilterType.String)
        e.Filter.Add("IDResponsableCierre", Engine.FilterOperator.Equal, Me.AdvResponsableCierre.Text, Engine.FilterType.String)
        e.Filter.Add("IDTipoAccion", Engine.FilterOperator.Equal, Me.AdvTipoAccion.Text, Engine.FilterType.String)

        ' A lower and an upper bound on the same field give an inclusive range. With from 1 and to
        ' 31, actions dated on the 1st or the 31st both match.
        e.Filter.Add("FechaAccion", Engine.FilterOperator.GreaterThanOrEqual, Me.ClbFechaAcDesde.Value, Engine.FilterType.Date)
        e.Filter.Add("FechaAccion", Engine.FilterOperator.LessThanOrEqual, Me.ClbFechaAcHasta.Value, Engine.FilterType.Date)
        e.Filter.Add("FechaAccionCierre", Engine.FilterOperator.GreaterThanOrEqual, Me.ClbFechaCierDesde.Value, Engine.FilterType.Date)
        e.Filter.Add("FechaAccionCierre", Engine.FilterOperator.LessThanOrEqual, Me.ClbFechaCierHasta.Value, Engine.FilterType.Date)

    End Sub

    Private Sub LimpiarFiltros()
        ' Value and Text are both cleared, because AplicarFiltros reads Text on these boxes and
        ' Value on the date pickers.
        Me.AdvIncidencia.Value = Nothing
        Me.AdvIncidencia.Text = String.Empty

        Me.AdvResponsable.Value = Nothing
        Me.AdvResponsable.Text = String.Empty

        Me.AdvResponsableCierre.Value = Nothing
        Me.AdvResponsableCierre.Text = String.Empty

        Me.AdvTipoAccion.Value = Nothing
        Me.AdvTipoAccion.Text = String.Empty


        Me.ClbFechaAcDesde.Value = Nothing
        Me.ClbFechaAcDesde.Text = String.Empty

        Me.ClbFechaAcHasta.Value = Nothing
        Me.ClbFechaAcHasta.Text = String.Empty

        Me.ClbFechaCierDesde.Value = Nothing
        Me.ClbFechaCierDesde.Text = String.Empty

        Me.ClbFechaCierHasta.Value = Nothing
        Me.ClbFechaCierHasta.Text = String.Empty


    End Sub

#End Region

#Region " Eventos del Formulario "

    ''' <summary>
    ''' Runs just before the base query executes, adding this form's conditions to e.
    ''' </summary>
    Private Sub CIAACCCliente_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles Me.QueryExecuting
        AplicarFiltros(e)
    End Sub

    Private Sub CIAACCCliente_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        LimpiarFiltros()
    End Sub

#End Region
End Class
