' Restricts the records this maintenance form loads to the operator, date range, category and
' trade chosen in its controls, adding one filter condition per control each time a query runs.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.ControlPresencia

Public Class CIPartesPresencia
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Private Sub CIPartesPresencia_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        e.Filter.Add("IDOperario", FilterOperator.Equal, Me.advOperario.Value, FilterType.String)

        ' Both bounds use inclusive comparisons on the same Fecha field, so together the two
        ' conditions form a closed range.
        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.clbFechaDesde.Value, FilterType.Date)

        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, Me.clbFechaHasta.Value, FilterType.Date)

        e.Filter.Add("IDCategoria", FilterOperator.Equal, Me.advCategoria.Value, FilterType.String)

        e.Filter.Add("IDOficio", FilterOperator.Equal, Me.advOficio.Value, FilterType.String)

    End Sub


End Class
