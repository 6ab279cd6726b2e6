' Filters and lists subsidies together with their amortizable elements, and lets the user jump
' from a grid row to its element. On load the form registers one grid action, and before each
' query it adds one condition per search control to the query's filter. Subsidy and element
' criteria are combined in the same filter. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text

Public Class CIElemSubvencion

#Region " Methods "
    ''' <summary>
    ''' Registers the action with its label, its handler and the icon fetched from the application.
    ''' </summary>
    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Elemento Amortizable", AddressOf Me.AccionAbrirElemento, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xElementosAmort.ico", Nothing))
    End Sub
    Private Sub AccionAbrirElemento()
        ' The form filtered on the selected row's element ID opens only when that ID is non-empty,
        ' so a row with no element opens nothing.
        If Cyrinex.Expertis.Engine.Global.Length(Me.Grid.GetValue("IDElemento")) > 0 Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm("MELAMORT", New Cyrinex.Expertis.Engine.FilterItem("IDElemento", Engine.FilterOperator.Equal, Me.Grid.GetValue("IDElemento")), Nothing, Nothing)
        End If
    End Sub
#End Region

#Region " Events "
    ''' <summary>
    ''' The action is registered on load so it is available before the user interacts with the grid.
    ''' </summary>
    Private Sub CIElemSubvencion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadGridActions()
    End Sub

    ''' <summary>
    ''' Each range is two conditions on one field, &gt;= for the Desde control and &lt;= for the
    ''' Hasta one, so both bounds are inclusive: Desde 100 and Hasta 500 keep values 100 through
    ''' 500.
    ''' </summary>
    Private Sub CIElemSubvencion_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IDSubvencion", Engine.FilterOperator.Equal, Me.AdvIDSubvencion.Text, Engine.FilterType.String)
        e.Filter.Add("FechaSubvencion", Engine.FilterOperator.GreaterThanOrEqual, Me.ClbFechaAltaSubDesde.Value, Engine.FilterType.DateTime)
        e.Filter.Add("FechaSubvencion", Engine.FilterOperator.LessThanOrEqual, Me.ClbFechaAltaSubHasta.Value, Engine.FilterType.DateTime)
        e.Filter.Add("ValorAmortizadoSubvencion", Engine.FilterOperator.GreaterThanOrEqual, Me.TxtValorAmortizadoElementoSubDesde.Text, Engine.FilterType.Numeric)
        e.Filter.Add("ValorAmortizadoSubvencion", Engine.FilterOperator.LessThanOrEqual, Me.TxtValorAmortizadoElementoSubHasta.Text, Engine.FilterType.Numeric)
        e.Filter.Add("ValorNetoSubvencion", Engine.FilterOperator.GreaterThanOrEqual, Me.TxtValorNetoContableElementoSubDesde.Text, Engine.FilterType.Numeric)
        e.Filter.Add("ValorNetoSubvencion", Engine.FilterOperator.LessThanOrEqual, Me.TxtValorNetoContableElementoSubHasta.Text, Engine.FilterType.Numeric)

        ' These conditions apply to the element's own columns: purchase date and the values with
        ' the A suffix.
        e.Filter.Add("IDElemento", Engine.FilterOperator.Equal, Me.AdvIDElemento.Text, Engine.FilterType.String)
        e.Filter.Add("FechaCompra", Engine.FilterOperator.GreaterThanOrEqual, Me.ClbFechaAltaDesde.Value, Engine.FilterType.DateTime)
        e.Filter.Add("FechaCompra", Engine.FilterOperator.LessThanOrEqual, Me.ClbFechaAltaHasta.Value, Engine.FilterType.DateTime)
        e.Filter.Add("ValorAmortizadoElementoA", Engine.FilterOperator.GreaterThanOrEqual, Me.TxtValorAmortizadoElementoDesde.Text, Engine.FilterType.Numeric)
        e.Filter.Add("ValorAmortizadoElementoA", Engine.FilterOperator.LessThanOrEqual, Me.TxtValorAmortizadoElementoHasta.Text, Engine.FilterType.Numeric)
        e.Filter.Add("ValorNetoContableElementoA", Engine.FilterOperator.GreaterThanOrEqual, Me.TxtValorNetoContableElementoDesde.Text, Engine.FilterType.Numeric)
        e.Filter.Add("ValorNetoContableElementoA", Engine.FilterOperator.LessThanOrEqual, Me.TxtValorNetoContableElementoHasta.Text, Engine.FilterType.Numeric)
    End Sub
#End Region

End Class
