' Narrows a customer-risk maintenance form's query by turning its range boxes and customer fields
' into filter conditions before the query runs, cancelling the query if building the filter
' throws.
Imports Cyrinex.Expertis.Engine


Public Class CIRiesgoClte
    Inherits Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub CIRiesgoClte_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        Try
            ' Each risk figure (consumed, granted, pending) gets an inclusive lower and upper
            ' bound, taken as numbers from its own pair of boxes.
            e.Filter.Add("RiesgoConsumido", FilterOperator.GreaterThanOrEqual, Me.fwiConsumidoDesde.Text, FilterType.Numeric)
            e.Filter.Add("RiesgoConsumido", FilterOperator.LessThanOrEqual, Me.fwiConsumidoHasta.Text, FilterType.Numeric)

            e.Filter.Add("RiesgoConcedido", FilterOperator.GreaterThanOrEqual, Me.fwiConcedidoDesde.Text, FilterType.Numeric)
            e.Filter.Add("RiesgoConcedido", FilterOperator.LessThanOrEqual, Me.fwiConcedidoHasta.Text, FilterType.Numeric)

            e.Filter.Add("RiesgoPendiente", FilterOperator.GreaterThanOrEqual, Me.fwiPendienteDesde.Text, FilterType.Numeric)
            e.Filter.Add("RiesgoPendiente", FilterOperator.LessThanOrEqual, Me.fwiPendienteHasta.Text, FilterType.Numeric)

            e.Filter.Add("IdCliente", FilterOperator.Equal, Me.fwiCliente.Text, FilterType.String)
            ' Any nonzero length converts to True, so the pattern filter on the description is
            ' added only when that box has text.
            If Len(Me.fwiDescCliente.Text) Then
                e.Filter.Add(New LikeFilterItem("DescCliente", Me.fwiDescCliente.Text, True))
            End If
        Catch ex As Exception
            ' Cancelling stops the query from running; the error is shown instead.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
