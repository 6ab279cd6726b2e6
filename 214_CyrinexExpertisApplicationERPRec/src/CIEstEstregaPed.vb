' A grid query form whose load handler registers three row actions that open the order, supplier
' or item form filtered by the selected row's key. Before each query, the handler turns the date,
' supplier, item range, family and type controls into filter conditions. The family lookup is
' narrowed by the type currently entered. Clearing the filter also resets both date controls.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Public Class CIEstEstregaPed

    Private Sub CIEstEstregaPed_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each action reads its key from the grid's current row at the moment it is invoked, not
        ' when it is registered.
        Me.Grid.Actions.Add("Abrir Pedido Compra", AddressOf AbrirPedidoCompra)
        Me.Grid.Actions.Add("Abrir Proveedor", AddressOf AbrirProveedor)
        Me.Grid.Actions.Add("Abrir Articulo", AddressOf AbrirArticulo)
    End Sub

    Private Sub AbrirPedidoCompra()
        ' The row's "Id" column is sent as a numeric IdPedido filter, so the key must be numeric.
        ExpertisApp.OpenForm("MPEDC", New NumberFilterItem("IdPedido", Me.Grid.GetValue("Id")), Nothing, Nothing)
    End Sub

    Private Sub AbrirProveedor()
        ExpertisApp.OpenForm("MPROV", New FilterItem("IDProveedor", FilterOperator.Equal, Me.Grid.GetValue("IDProveedor")), Nothing, Nothing)
    End Sub

    Private Sub AbrirArticulo()
        ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Me.Grid.GetValue("IDArticulo")), Nothing, Nothing)
    End Sub

    Private Sub CIEstEstregaPed_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        'Filtros avanzados
        e.Filter.Add("FechaPedido", FilterOperator.GreaterThanOrEqual, Me.fwiFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaPedido", FilterOperator.LessThanOrEqual, Me.fwiFechaHasta.Value, FilterType.DateTime)

        e.Filter.Add("IDProveedor", FilterOperator.Equal, Me.fwiProveedor.Text, FilterType.String)

        ' Item codes are compared as strings, so the range is lexical: "10" lies between "1" and
        ' "2".
        e.Filter.Add("IdArticulo", FilterOperator.GreaterThanOrEqual, Me.fwiArticuloDesde.Text, FilterType.String)
        e.Filter.Add("IdArticulo", FilterOperator.LessThanOrEqual, Me.fwiArticuloHasta.Text, FilterType.String)

        e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.FwiFamilia.Text, FilterType.String)
        e.Filter.Add("IdTipo", FilterOperator.Equal, Me.fwiTipo.Text, FilterType.String)

    End Sub

    Private Sub FwiFamilia_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiFamilia.SetPredefinedFilter
        ' The lookup is narrowed only when a type is typed in, and an empty type lists every
        ' family.
        If Length(fwiTipo.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, fwiTipo.Text))
        End If
    End Sub

    Private Sub CIEstEstregaPed_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared

        'Limpiar los campos fecha
        Me.fwiFechaDesde.TextBox.Clear()
        ' The text and the bound value are both cleared, so no stale date reaches the next
        ' QueryExecuting.
        Me.fwiFechaDesde.Value = Nothing

        Me.fwiFechaHasta.TextBox.Clear()
        Me.fwiFechaHasta.Value = Nothing

    End Sub

End Class
