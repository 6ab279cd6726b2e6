''' <summary>
''' The chapters of a budget (CISELCAP, opened by MGEPRE's partial budgets PRESPARSINVAL and PRESPARVAL
''' with the budget's IDPresup in a Hashtable): the user ticks some and prints the partial budget of
''' those chapters from the print command.
''' </summary>
Partial Public Class CISeleccionCapitulos
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub CISeleccionCapitulos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If TypeOf Me.Params Is Hashtable Then Me.Execute()
    End Sub

    Private Sub CISeleccionCapitulos_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Only the budget's chapters (opened from its program row alone, every budget's): the works
        ' whose line type is a chapter.
        If TypeOf Me.Params Is Hashtable Then e.Filter.Add(New NumberFilterItem("IDPresup", CType(Me.Params, Hashtable).Item("IDPresup")))
        e.Filter.Add(New NumberFilterItem("TipoLinea", enumTipoLineaTrabajo.Capitulo))
    End Sub

    Private Sub CISeleccionCapitulos_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria
        ' The budget and the ticked chapters; with none ticked nothing is printed.
        If Me.CheckedRecordsCount = 0 Then
            e.Cancel = True
        Else
            If TypeOf Me.Params Is Hashtable Then e.Filter.Add(New NumberFilterItem("IDPresup", CType(Me.Params, Hashtable).Item("IDPresup")))
            e.Filter.Add(New InListFilterItem("IDTrabajoPresup", (From r As DataRow In Me.CheckedRecords Select r("IDTrabajoPresup")).ToArray, FilterType.Numeric))
        End If
    End Sub

End Class
