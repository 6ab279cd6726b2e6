' Serves as a search form over treatment records. Before each query it turns the depot and date
' ranges, wine, component, operation type, classification, lot and series controls into filter
' clauses, plus a precinta-number range test when one is typed. A grid action opens the operation
' form for the selected row, and clearing the filter resets the dates and precinta number.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Public Class BdgCITratamientos

    Private Sub BdgCITratamientos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Grid.Actions.Add("Ver Operación", AddressOf VerOperacion)
        ntxtNPrecinta.Text = String.Empty
    End Sub

    Private Sub VerOperacion()
        ' Reads NOperacion from the grid's current row, so it relies on a row being selected.
        ExpertisApp.OpenForm("BDGOPERCN", New StringFilterItem("NOperacion", FilterOperator.Equal, Grid.Value("NOperacion")), Nothing, Nothing)
    End Sub

    Private Sub BdgCITratamientos_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IdDeposito", FilterOperator.GreaterOrEqualThan, Me.AdvIdDepositoD.Text, FilterType.String)
        e.Filter.Add("IdDeposito", FilterOperator.LessOrEqualThan, Me.AdvIdDepositoH.Text, FilterType.String)
        e.Filter.Add("Fecha", FilterOperator.GreaterOrEqualThan, Me.dttFechaDesde.Text, FilterType.DateTime)
        e.Filter.Add("Fecha", FilterOperator.LessOrEqualThan, Me.dttFechaHasta.Text, FilterType.DateTime)
        e.Filter.Add("Vino", FilterOperator.Equal, Me.AdvIdArticuloP.Text, FilterType.String)
        e.Filter.Add("Componente", FilterOperator.Equal, Me.AdvIdArticuloComp.Text, FilterType.String)
        e.Filter.Add("IDTipoOperacion", FilterOperator.Equal, Me.AdvIdTipoOp.Text, FilterType.String)
        e.Filter.Add("IdClasificacion", FilterOperator.Equal, Me.AdvIdClasifOp.Text, FilterType.Numeric)
        e.Filter.Add("Lote", FilterOperator.Equal, Me.txtLote.Text, FilterType.String)
        e.Filter.Add("SeriePrecinta", FilterOperator.Equal, Me.txtSerie.Text, FilterType.String)

        ' The number must fall inside each row's range: a row covering 100 to 200 matches 150
        ' because NDesde ≤ 150 and NHasta ≥ 150.
        If Length(ntxtNPrecinta.Text) > 0 Then
            e.Filter.Add("NDesde", FilterOperator.LessOrEqualThan, ntxtNPrecinta.Text)
            e.Filter.Add("NHasta", FilterOperator.GreaterOrEqualThan, ntxtNPrecinta.Text)
        End If
    End Sub

    Private Sub BdgCITratamientos_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        ' The date controls are cleared through their inner text boxes.
        Me.dttFechaDesde.TextBox.Clear()
        Me.dttFechaHasta.TextBox.Clear()
        ntxtNPrecinta.Text = String.Empty
    End Sub

End Class
