' A maintenance form that lists history records filtered by a counter, an operator and an optional
' date range. On load, a counter ID passed in the params hashtable fills the counter field and
' runs the query at once, and each query builds its filter from the form's fields.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class CIPrevenContHist
    Inherits CIMnto
    Private Sub LoadParams()
        If Not Me.Params Is Nothing Then
            Dim Ht As Hashtable = Me.Params
            Me.AdvContadorPrev.Text = CStr(Ht("IdContadorPrev"))
            Me.Execute()
        End If
    End Sub

    Private Sub CIPrevenContHist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadParams()
    End Sub

    Private Sub CIPrevenContHist_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDContadorPrev", FilterOperator.Equal, Me.AdvContadorPrev.Value, FilterType.Manual)
        e.Filter.Add("IDOperario", FilterOperator.Equal, Me.AdvOperario.Value, FilterType.Manual)

        If Length(Me.ClbFechaDesde.Value) > 0 Then
            e.Filter.Add("Fecha", FilterOperator.MoreThanEqual, Me.ClbFechaDesde.Value, FilterType.Date)
        End If

        If Length(Me.ClbFechaHasta.Value) > 0 Then
            ' Adding 24 hours and using a strict LessThan keeps the whole "to" day, so a limit of
            ' the 5th matches times up to 23:59:59 on the 5th.
            e.Filter.Add("Fecha", FilterOperator.LessThan, CDate(Me.ClbFechaHasta.Value).AddHours(24), FilterType.Date)
        End If
    End Sub
End Class
