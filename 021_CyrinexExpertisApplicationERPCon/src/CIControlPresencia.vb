Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class CIControlPresencia

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub CIControlPresencia_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs on every activation, so these length limits are reapplied each time the form is
        ' activated.
        MyBase.Grid.Columns("TarjetaControl").MaxLength = 13
        Me.Grid.Columns("PINControl").MaxLength = 4

    End Sub

    Private Sub CIControlPresencia_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadCaptions()
    End Sub
    Private Sub LoadCaptions()
        ' Indices 0 to 4 must match the column sets in the design-time layout, in this order.
        Me.Grid.RootTable.ColumnSets(0).Caption = ExpertisApp.Traslate("Datos Operario")
        Me.Grid.RootTable.ColumnSets(1).Caption = ExpertisApp.Traslate("Planif. Recursos")
        Me.Grid.RootTable.ColumnSets(2).Caption = ExpertisApp.Traslate("Config. Bonos")
        Me.Grid.RootTable.ColumnSets(3).Caption = ExpertisApp.Traslate("Config. TPV / CRM")
        Me.Grid.RootTable.ColumnSets(4).Caption = ExpertisApp.Traslate("Permisos")
    End Sub

    Private Sub CIControlPresencia_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Restricts the query to the operator chosen in AdvOperario.
        e.Filter.Add("IDOperario", FilterOperator.Equal, Me.AdvOperario.Value)
    End Sub

    Public Overrides Sub UpdateData(Optional ByVal endCurrentEdit As Boolean = True)
        ' Save errors reach the caller, which shows them, so the grid reloads only after a
        ' successful save.
        MyBase.UpdateData(endCurrentEdit)
        'Para que se refresque la grilla y coja otra vez los datos despues de hacer un UpdateData del dataset
        ExecuteQuery.InvokeOnClick()
    End Sub

End Class
