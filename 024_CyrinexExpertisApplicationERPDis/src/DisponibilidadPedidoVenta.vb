' Form that shows stock availability against pending sales order lines and lets the user open an
' order or turn checked lines into purchase order proposals. OnQueryExecuting gathers the filter
' controls into a DisponibilidadVentaInfo. It then either runs the server analysis and caches the
' table in mLocalData, or hands the filter to LocalQuery, which refilters that cache. A local
' query can therefore only return rows from the latest server query. The form fills the grid
' itself and cancels the base query, and an accepted purchase proposal re-runs the query.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.CIMntoBase
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class DisponibilidadPedidoVenta
    Inherits DisponibilidadBase

    Dim mWarningForm As WarningForm
    ''' <summary>
    ''' Result of the last server query; LocalQuery filters it when the local-query box is checked,
    ''' and it stays Nothing until a server query has run.
    ''' </summary>
    Dim mLocalData As DataTable

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        Me.SetCIPrimaryObject(Me.Grid, False)

        Me.mWarningForm = New WarningForm
    End Sub

#End Region

    Private Sub DisponibilidadPedidoVenta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The state combo gets every state except Servido, so that state cannot be picked as a
        ' filter; the grid column's value list is filled separately.
        Dim dv As DataView = EnumData.EnumView("enumpvlEstado")
        ' DataView.Find searches on the sort key, so the view must be sorted by Value before Find
        ' can locate the Servido entry.
        dv.Sort = "Value"
        Dim i As Integer = dv.Find(enumpvlEstado.Servido)
        If i >= 0 Then
            dv.Delete(i)
        End If
        Me.cboEstado.DataSource = dv

        Me.cboPrioridad.DataSource = New EnumData("enumpvcPrioridad")

        EnumData.PopulateValueList("enumpvlEstado", Me.Grid.Columns("Estado"))
        EnumData.PopulateValueList("enumpvcPrioridad", Me.Grid.Columns("Prioridad"))
        Me.Grid.Actions.Add("Abrir Pedido de Venta", AddressOf Me.AbrirPedidoVenta)

        ' Estado and Prioridad only display the names from their value lists and cannot be edited
        ' in the grid.
        Me.Grid.Columns("Estado").EditType = EditType.NoEdit
        Me.Grid.Columns("Prioridad").EditType = EditType.NoEdit

        ' The purchase-order action exists only when the group-companies purchasing parameter is
        ' on, so CrearPedidoCompra cannot be reached otherwise.
        Dim Compras As Boolean = New Parametro().ComprasEmpresasGrupo()
        If Compras Then
            Me.FormActions.Add("Crear Pedidos de Compra", AddressOf Me.CrearPedidoCompra)
        End If

    End Sub

    Private Sub advAlmacen_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advAlmacen.SetPredefinedFilter
        e.Filter.Add(New BooleanFilterItem("Activo", True))
    End Sub

    ''' <summary>
    ''' Runs only if the base handler did not cancel. The Finally block always sets e.Cancel, so the
    ''' base never runs its own query and the grid holds only what this method put there.
    ''' </summary>
    Protected Overloads Overrides Sub OnQueryExecuting(ByVal e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs)
        MyBase.OnQueryExecuting(e)
        If Not e.Cancel Then
            Dim dispInfo As New DisponibilidadVentaInfo
            dispInfo.IDArticulo = Me.advArticulo.Text
            dispInfo.IDAlmacen = Me.advAlmacen.Text
            dispInfo.IDTipo = Me.advTipo.Text
            dispInfo.IDFamilia = Me.advFamilia.Text
            dispInfo.IDSubfamilia = Me.advSubfamilia.Text
            dispInfo.Disponible = Me.txtDisponible.Text
            dispInfo.FechaHasta = CDate(Me.clbFecha.Value)
            dispInfo.IDCliente = Me.advCliente.Text
            dispInfo.Estado = Me.cboEstado.Value
            dispInfo.Prioridad = Me.cboPrioridad.Value
            dispInfo.NPedidoDesde = Me.advPedidoDesde.Text
            dispInfo.NPedidoHasta = Me.advPedidoHasta.Text

            Try
                ' With the box unchecked the server analysis runs and replaces the cache; with it
                ' checked no server call is made and the cache is filtered instead.
                If Not Me.chkConsultaLocal.Checked Then
                    Me.Cursor = Cursors.WaitCursor
                    Me.mLocalData = ExpertisApp.ExecuteTask(Of DisponibilidadVentaInfo, DataTable)( _
                                        AddressOf Cyrinex.Expertis.Business.Negocio.Disponibilidad.AnalisisDesdePedidosDeVenta, _
                                        dispInfo)
                    Me.Grid.SetData(DataProviderActions.Query, Me.mLocalData)
                Else
                    Me.Cursor = Cursors.WaitCursor
                    Dim data As DataTable = Me.LocalQuery(dispInfo)
                    Me.Grid.DataSource = data
                End If
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Finally
                Me.Cursor = Cursors.Default
                MyBase.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Locking
                e.Cancel = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing when no server query has run yet. Otherwise it returns a copy of the cached
    ''' table's structure holding only the rows that match the filter.
    ''' </summary>
    Private Function LocalQuery(ByVal dispInfo As DisponibilidadVentaInfo) As DataTable
        If Not Me.mLocalData Is Nothing Then
            Dim filterDataView As CIMntoFilter
            filterDataView = New CIMntoFilter
            filterDataView.Add("IDArticulo", FilterOperator.Equal, dispInfo.IDArticulo, FilterType.String)
            filterDataView.Add("IDAlmacen", FilterOperator.Equal, dispInfo.IDAlmacen, FilterType.String)
            filterDataView.Add("IDTipo", FilterOperator.Equal, dispInfo.IDTipo, FilterType.String)
            filterDataView.Add("IDFamilia", FilterOperator.Equal, dispInfo.IDFamilia, FilterType.String)
            filterDataView.Add("IDSubfamilia", FilterOperator.Equal, dispInfo.IDSubfamilia, FilterType.String)
            filterDataView.Add("IDCliente", FilterOperator.Equal, dispInfo.IDCliente, FilterType.String)
            filterDataView.Add("Estado", FilterOperator.Equal, dispInfo.Estado, FilterType.Numeric)
            filterDataView.Add("Prioridad", FilterOperator.Equal, dispInfo.Prioridad, FilterType.Numeric)
            filterDataView.Add("NPedido", FilterOperator.GreaterThanOrEqual, dispInfo.NPedidoDesde, FilterType.String)
            filterDataView.Add("NPedido", FilterOperator.LessThanOrEqual, dispInfo.NPedidoHasta, FilterType.String)
            ' Available quantity is filtered only when the text is numeric, and the test is
            ' strictly less than: entering 0 keeps rows whose QDisponibleFinal is negative and
            ' drops rows at exactly 0.
            If IsNumeric(dispInfo.Disponible) Then filterDataView.Add("QDisponibleFinal", FilterOperator.LessThan, CDbl(dispInfo.Disponible), FilterType.Numeric)
            filterDataView.Add("FechaEntrega", FilterOperator.LessThanOrEqual, dispInfo.FechaHasta, FilterType.DateTime)

            Dim data As DataTable
            ' Clone copies the columns without rows, so the result has the cache's schema and the
            ' matching rows are imported one by one; the cache itself is never changed.
            data = Me.mLocalData.Clone

            Dim dv As New DataView(Me.mLocalData)
            ' The filter items are turned into an ADO.NET RowFilter expression, so the filtering
            ' happens in memory over mLocalData.
            dv.RowFilter = filterDataView.InnerFilter.Compose(New AdoFilterComposer)
            For Each row As DataRowView In dv

                data.ImportRow(row.Row)

            Next

            Return data
        End If

    End Function

    ''' <summary>
    ''' Builds one purchase proposal per checked line, skipping lines whose Compra is not 1, then
    ''' shows the proposal form. Accepting it refreshes the query.
    ''' </summary>
    Private Sub CrearPedidoCompra()
        If (Me.Grid.CheckedRecordsCount = 0) Then
            ExpertisApp.GenerateMessage("No hay líneas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        ExpertisApp.GenerateMessage("No se generarán las líneas de pedido de artículos que no sean de compra.", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Dim colInfo As New List(Of DataPrcPropuestaPedidoCompraDesdePedidoVenta)
        ' Each checked line becomes its own entry with a single line and PedidoCompleto False. Two
        ' checked lines of the same order therefore produce two entries, not one entry with two
        ' lines.
        For Each pedido As DataRow In Me.Grid.CheckedRecords.Select("Compra = 1")
            Dim fila As New DataPrcPropuestaPedidoCompraDesdePedidoVenta
            fila.IDPedido = pedido("IDPedido")
            Dim linea As New DataLineaPrcPropuestaPedidoCompraDesdePedidoVenta
            linea.IDLineaPedido = pedido("IDLineaPedido")
            linea.QPedida = pedido("QPedida")
            fila.Lineas.Add(linea)
            fila.PedidoCompleto = False

            colInfo.Add(fila)
        Next
        ' colInfo is never Nothing here, so this only tests whether any checked line was a
        ' purchase item.
        If Not (colInfo Is Nothing OrElse colInfo.Count <= 0) Then
            Dim dataExecute As DataTable = CType(New DataEngine().RunProcess(GetType(PrcPropuestaPedidoCompraDesdePedidoVenta), colInfo), DataTable)
            Dim frmPedido As New PropuestaPedido()
            frmPedido.DataSource = dataExecute
            ' Only an accepted dialog clears the checks and re-runs Execute, so the grid shows
            ' availability after the new purchase orders; a cancelled dialog leaves the selection
            ' as it was.
            If frmPedido.ShowDialog() = DialogResult.OK Then
                Me.Grid.UnCheckAllRecords()
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("Las lineas de pedido de seleccionadas no son de artículos de compra.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub AbrirPedidoVenta()
        ' Opens the sales order form filtered to the current row's order, and does nothing when
        ' that row has no IDPedido.
        If Length(Me.Grid.Value("IDPedido")) > 0 Then
            ExpertisApp.OpenForm("MPED", New NumberFilterItem("IDPedido", Me.Grid.Value("IDPedido")), Nothing, Nothing)
        End If
    End Sub

    Private Sub _formattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' A numeric IDLineaPCPrincipal marks a line that already has a linked purchase line, and
        ' the whole row gets the TieneCompra style.
        If IsNumeric(e.Row.Cells("IDLineaPCPrincipal").Value) Then
            e.Row.RowStyle = Me.Grid.FormatStyles("TieneCompra")
        End If

        ' Zero counts as not available: a final quantity of 0 gets the Negativo style, and only
        ' values above 0 get Positivo.
        If e.Row.Cells("QDisponibleFinal").Value <= 0 Then
            e.Row.Cells("QDisponibleFinal").FormatStyle = Me.Grid.FormatStyles("Negativo")
        Else
            e.Row.Cells("QDisponibleFinal").FormatStyle = Me.Grid.FormatStyles("Positivo")
        End If
    End Sub

    Private Sub DisponibilidadPedidoVenta_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        Me.advAlmacen.Text = Nothing
        Me.advCliente.Text = Nothing
        Me.cboEstado.Value = Nothing
        Me.cboPrioridad.Value = Nothing
        Me.advPedidoDesde.Text = Nothing
        Me.advPedidoHasta.Text = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds the sort keys whenever they change, so IDArticulo and IDAlmacen always lead in
    ''' ascending order and the user's column comes after them. FechaEntrega is checked first, then
    ''' Prioridad, then NPedido, so the first of these present decides the layout.
    ''' </summary>
    Private Sub sortChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.SortKeysChanged

        Dim SortArticulo As New GridEXSortKey(CType(Me.Grid, GridEX).RootTable.Columns("IDArticulo"), Janus.Windows.GridEX.SortOrder.Ascending)
        Dim SortAlmacen As New GridEXSortKey(CType(Me.Grid, GridEX).RootTable.Columns("IDAlmacen"), Janus.Windows.GridEX.SortOrder.Ascending)
        Dim SortFecha As GridEXSortKey = CType(Me.Grid, GridEX).RootTable.SortKeys("FechaEntrega")
        Dim SortPrioridad As GridEXSortKey = CType(Me.Grid, GridEX).RootTable.SortKeys("Prioridad")
        Dim SortPedido As GridEXSortKey = CType(Me.Grid, GridEX).RootTable.SortKeys("NPedido")

        ' Delivery-date case: priority runs opposite to the date, and the line and order IDs
        ' follow the date. Example: date ascending gives Articulo asc, Almacen asc, Fecha asc,
        ' Prioridad desc, IDLineaPedido asc, IDPedido asc.
        If Not SortFecha Is Nothing Then
            CType(Me.Grid, GridEX).RootTable.SortKeys.Clear()
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortArticulo)
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortAlmacen)
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortFecha)

            Dim SortPrioridadOrdenado As GridEXSortKey

            If SortFecha.SortOrder = Janus.Windows.GridEX.SortOrder.Ascending Then

                SortPrioridadOrdenado = New GridEXSortKey(CType(Me.Grid, GridEX).RootTable.Columns("Prioridad"), Janus.Windows.GridEX.SortOrder.Descending)


            ElseIf SortFecha.SortOrder = Janus.Windows.GridEX.SortOrder.Descending Then

                SortPrioridadOrdenado = New GridEXSortKey(CType(Me.Grid, GridEX).RootTable.Columns("Prioridad"), Janus.Windows.GridEX.SortOrder.Ascending)

            End If

            Dim SortIDLineaPedido As New GridEXSortKey(CType(Me.Grid, GridEX).RootTable.Columns("IDLineaPedido"), SortFecha.SortOrder)
            Dim SortIdPedido As New GridEXSortKey(CType(Me.Grid, GridEX).RootTable.Columns("IDPedido"), SortFecha.SortOrder)
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortPrioridadOrdenado)
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortIDLineaPedido)
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortIdPedido)

        ElseIf Not SortPrioridad Is Nothing Then
            CType(Me.Grid, GridEX).RootTable.SortKeys.Clear()
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortArticulo)
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortAlmacen)
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortPrioridad)


            Dim SortFechaOrdenado As New GridEXSortKey(CType(Me.Grid, GridEX).RootTable.Columns("FechaEntrega"), Janus.Windows.GridEX.SortOrder.Ascending)
            Dim SortIdPedidoOrdenado As New GridEXSortKey(CType(Me.Grid, GridEX).RootTable.Columns("IDPedido"), Janus.Windows.GridEX.SortOrder.Ascending)

            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortFechaOrdenado)
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortIdPedidoOrdenado)

        ElseIf Not SortPedido Is Nothing Then

            CType(Me.Grid, GridEX).RootTable.SortKeys.Clear()
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortArticulo)
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortAlmacen)
            Dim SortPedidoOrdenado As New GridEXSortKey(CType(Me.Grid, GridEX).RootTable.Columns("IDPedido"), SortPedido.SortOrder)
            Dim SortFechaOrdenado As New GridEXSortKey(CType(Me.Grid, GridEX).RootTable.Columns("FechaEntrega"), Janus.Windows.GridEX.SortOrder.Ascending)
            Dim SortPrioridadOrdenado As New GridEXSortKey(CType(Me.Grid, GridEX).RootTable.Columns("Prioridad"), Janus.Windows.GridEX.SortOrder.Descending)
            Dim SortLineaOrdenado As New GridEXSortKey(CType(Me.Grid, GridEX).RootTable.Columns("IDLineaPedido"), Janus.Windows.GridEX.SortOrder.Ascending)
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortPedidoOrdenado)
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortFechaOrdenado)
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortPrioridadOrdenado)
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortLineaOrdenado)
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortPedido)

        ElseIf CType(Me.Grid, GridEX).RootTable.SortKeys.Count > 0 Then
            Dim SortPrimero As GridEXSortKey = CType(Me.Grid, GridEX).RootTable.SortKeys(0)
            CType(Me.Grid, GridEX).RootTable.SortKeys.Clear()
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortArticulo)
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortAlmacen)
            CType(Me.Grid, GridEX).RootTable.SortKeys.Add(SortPrimero)

        End If


    End Sub

End Class
