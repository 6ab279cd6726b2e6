' A query form over order lines: on load, outside the designer, it fills combos and grid value
' lists from enums, adds a grid action that opens the selected order, and sets default filter
' values. Before each query the filter controls become conditions on the query filter, and
' clearing the filter restores the defaults. Rows whose line type is the SubContratacion enum
' value get the matching format style. Option Compare Text makes string comparisons here
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Business

Public Class CISubcontratacion

    Private Sub CISubcontratacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Me.LoadEnums()
            Me.LoadGridActions()
            Me.LoadInitFilterCriteria()
        End If
    End Sub

    Private Sub LoadEnums()
        Me.cbArticuloPorLotes.DataSource = New UI.EnumData("enumBoolean")
        Me.cbEstadoPedido.DataSource = New UI.EnumData("enumpclEstado")
        Me.cbEstadoPedidoDist.DataSource = New UI.EnumData("enumpclEstado")
        Me.cbTipoLineaCompra.DataSource = New UI.EnumData("enumaclTipoLineaAlbaran")

        UI.EnumData.PopulateValueList("enumaclTipoLineaAlbaran", Me.Grid.Columns("TipoLineaCompra"))
        UI.EnumData.PopulateValueList("enumpclEstado", Me.Grid.Columns("Estado"))
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Ver Pedido", AddressOf AccionVerPedido, UI.ExpertisApp.GetIcon("xPedidoCompra.ico"))
    End Sub

    Private Sub LoadInitFilterCriteria()
        ' Defaults exclude orders in the EstadoEnCurso state, apply no lot condition and keep only
        ' lines whose Pendiente is above 0.
        Me.cbEstadoPedidoDist.Value = BusinessEnum.enumpclEstado.EstadoEnCurso
        Me.cbArticuloPorLotes.Value = BusinessEnum.enumBoolean.Todos
        Me.txtPendiente.Value = 0
    End Sub

    Private Sub AccionVerPedido()
        ' Nothing happens when the current row has no IDPedido.
        If Length(Me.Grid.GetValue("IDPedido")) > 0 Then
            Dim filter As Filter
            filter = New Filter
            filter.Add("IDPedido", Me.Grid.GetValue("IDPedido"))

            ' An already open MPEDC form is closed first so that it reopens with the new order
            ' filter.
            If UI.ExpertisApp.IsFormOpen("MPEDC") Then
                UI.ExpertisApp.CloseForm("MPEDC")
            End If

            UI.ExpertisApp.OpenForm("MPEDC", filter)
        End If
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If e.Row.Cells("TipoLineaCompra").Value = BusinessEnum.enumaclTipoLineaAlbaran.SubContratacion Then
            e.Row.RowStyle = Me.Grid.FormatStyles.Item("SubContratacion")
        End If
    End Sub

    Private Sub CISubcontratacion_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        Me.LoadInitFilterCriteria()
    End Sub

    Private Sub CISubcontratacion_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDProveedor", FilterOperator.Equal, Me.advIdProveedor.Value)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.advIdArticulo.Value)
        e.Filter.Add("IDAlmacen", FilterOperator.Equal, Me.advIdAlmacen.Value)
        e.Filter.Add("Pendiente", FilterOperator.GreaterThan, Me.txtPendiente.Value)
        If Length(Me.cbTipoLineaCompra.Value) > 0 Then
            ' CInt turns the combo value into the integer enum value before it is compared.
            e.Filter.Add("TipoLineaCompra", FilterOperator.Equal, CInt(Me.cbTipoLineaCompra.Value))
        End If
        ' Each Desde/Hasta pair forms an inclusive range; for example, 100 and 200 match 100
        ' through 200.
        e.Filter.Add("NPedido", FilterOperator.GreaterThanOrEqual, Me.advPedidoDesde.Value)
        e.Filter.Add("NPedido", FilterOperator.LessThanOrEqual, Me.advPedidoHasta.Value)
        e.Filter.Add("IDOrdenLinea", FilterOperator.GreaterThanOrEqual, Me.txtIdOrdenLineaDesde.Text)
        e.Filter.Add("IDOrdenLinea", FilterOperator.LessThanOrEqual, Me.txtIdOrdenLineaHasta.Text)
        e.Filter.Add("FechaEntrega", FilterOperator.GreaterThanOrEqual, Me.cFechaDesde.Value)
        e.Filter.Add("FechaEntrega", FilterOperator.LessThanOrEqual, Me.cFechaHasta.Value)
        If Length(Me.cbEstadoPedido.Value) > 0 Then
            e.Filter.Add("Estado", FilterOperator.Equal, Me.cbEstadoPedido.Value)
        End If

        ' Together with the condition above, Estado must equal the chosen state and also differ
        ' from the excluded one.
        If Length(Me.cbEstadoPedidoDist.Value) > 0 Then
            e.Filter.Add("Estado", FilterOperator.NotEqual, Me.cbEstadoPedidoDist.Value)
        End If

        If Nz(Me.cbArticuloPorLotes.Value, BusinessEnum.enumBoolean.Todos) <> BusinessEnum.enumBoolean.Todos Then
            e.Filter.Add("GestionStockPorLotes", FilterOperator.Equal, Me.cbArticuloPorLotes.Value, FilterType.[Boolean])
        End If

        e.Filter.Add("NOrden", FilterOperator.Equal, Me.advOF.Value)
        e.Filter.Add("IDOperario", FilterOperator.Equal, Me.advOperario.Value)

    End Sub

End Class
