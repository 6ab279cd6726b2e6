' Runs its query as soon as the form loads, and whenever a query is about to execute it adds
' filters for the current user, the chosen center, a date range and a positive Carga value;
' clearing the filter empties those three input controls.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Partial Public Class CIResumenPlan

    Public Sub New()
        MyBase.New()

        'Esta llamada es exigida por el diseñador de Windows Forms.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Items are appended to e.Filter rather than replacing it, so any filter items already there
    ''' stay in place.
    ''' </summary>
    Private Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)

        e.Filter.Add(New GuidFilterItem("IDUsuario", ExpertisApp.Token.UserID))

        e.Filter.Add("IDCentro", FilterOperator.Equal, Me.AdvCentro.Value, FilterType.String)
        e.Filter.Add("FechaI", FilterOperator.MoreThanOrEqual, Me.ClbFechaMayorIgual.Value, FilterType.Date)
        e.Filter.Add("FechaF", FilterOperator.LessThanOrEqual, Me.ClbFechaMenorIgual.Value, FilterType.Date)
        e.Filter.Add("Carga", FilterOperator.GreaterThan, 0, FilterType.Numeric)

    End Sub

    ''' <summary>
    ''' Both Value and Text are reset for each control, so none of the three keeps a selected value
    ''' or shows leftover text.
    ''' </summary>
    Private Sub LimpiarFiltros()
        Me.AdvCentro.Value = Nothing
        Me.AdvCentro.Text = String.Empty

        Me.ClbFechaMayorIgual.Value = Nothing
        Me.ClbFechaMayorIgual.Text = String.Empty

        Me.ClbFechaMenorIgual.Value = Nothing
        Me.ClbFechaMenorIgual.Text = String.Empty

    End Sub


    Private Sub CIResumenPlan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Execute()

    End Sub

    Private Sub CIResumenPlan_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        Me.AplicarFiltros(e)
    End Sub

    Private Sub CIResumenPlan_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        Me.LimpiarFiltros()
    End Sub

End Class
