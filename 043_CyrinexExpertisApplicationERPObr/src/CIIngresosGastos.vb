' Limits the form's query to an inclusive IDObra range taken from two input controls, then, after
' each query, fills four total boxes with grid column sums.
Imports Cyrinex.Expertis.Engine

Public Class CIIngresosGastos
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto


    Private Sub CIEstIngresosGastos_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        ' Both bounds are inclusive, so equal Desde and Hasta values select one IDObra.
        e.Filter.Add("IDObra", FilterOperator.GreaterThanOrEqual, Me.advIDObraDesde.Value, FilterType.Numeric)
        e.Filter.Add("IDObra", FilterOperator.LessThanOrEqual, Me.advIDObraHasta.Value, FilterType.Numeric)

    End Sub

    Private Sub CIEstIngresosGastos_QueryExecuted(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted

        ' Sums are taken from the grid after each query, so the totals cover the same IDObra
        ' range.
        Me.ntxTotalGastosPrev.Value = Me.Grid.GetTotal(Me.Grid.Columns("ImpGastosPrevA"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.ntxTotalGastosReal.Value = Me.Grid.GetTotal(Me.Grid.Columns("ImpGastosRealA"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.ntxTotalContratado.Value = Me.Grid.GetTotal(Me.Grid.Columns("ImpContratadoA"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.ntxTotalFacturado.Value = Me.Grid.GetTotal(Me.Grid.Columns("ImpFacturadoA"), Janus.Windows.GridEX.AggregateFunction.Sum)

    End Sub

End Class
