' Query form whose results are filtered by the element, cost centre and management centre typed
' into the AdvIDElemento, AdvIDCentroCoste and AdvIDCentroGestion controls. On load it adds a grid
' action that opens the "MELAMORT" form for the selected row's IDElemento.
Partial Public Class CIElemAmortSeccion
    Inherits Expertis.Engine.UI.cimnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Elemento Amortizable", New Expertis.Engine.UI.ActionProcedure(AddressOf AccionAbrirElementoAmortizable), Expertis.Engine.UI.ExpertisApp.GetIcon("xElementosAmort.ico", Nothing))
    End Sub

    Private Sub AccionAbrirElementoAmortizable()
        ' The opened form is filtered by equality on the IDElemento of the grid's current row.
        Expertis.Engine.UI.ExpertisApp.OpenForm("MELAMORT", New Engine.FilterItem("IDElemento", Engine.FilterOperator.Equal, Me.Grid.GetValue("IDElemento")), Nothing, Nothing)
    End Sub

    Private Sub CIElemAmortSeccion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Registering here means the action exists before the user works with the grid.
        Me.LoadGridActions()
    End Sub

    Private Sub CIElemAmortSeccion_QueryExecuting(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' All three conditions are added to the same filter and compared as strings.
        e.Filter.Add("IDElemento", Engine.FilterOperator.Equal, Me.AdvIDElemento.Text, Engine.FilterType.String)
        e.Filter.Add("IDCentroCoste", Engine.FilterOperator.Equal, Me.AdvIDCentroCoste.Text, Engine.FilterType.String)
        e.Filter.Add("IDCentroGestion", Engine.FilterOperator.Equal, Me.AdvIDCentroGestion.Text, Engine.FilterType.String)
    End Sub

End Class
