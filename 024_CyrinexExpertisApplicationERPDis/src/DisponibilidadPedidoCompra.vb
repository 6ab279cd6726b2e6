' A purchase-order availability query form that builds a DisponibilidadCompraInfo from its filter
' controls and fills the grid itself, either from the server analysis task or by re-filtering in
' memory the last server result kept in mLocalData. Rows get a check column, and checked rows can
' be sent to CrearPedidoVentaEnBDSecundaria when the ComprasEmpresasGrupo parameter is on. A grid
' action opens the purchase order of the current row. Each sort change rebuilds the sort keys so
' that article and warehouse come first. A local query only has data after at least one server
' query has filled mLocalData.
Option Compare Text
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

Public Class DisponibilidadPedidoCompra

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call

        SetCIPrimaryObject(CType(Grid, ICICheck), False)
        mWarningForm = New WarningForm
    End Sub

#End Region
    Private mWarningForm As WarningForm
    ''' <summary>
    ''' Last table returned by the server analysis; LocalQuery filters it without another round
    ''' trip, and it stays Nothing until the first server query.
    ''' </summary>
    Private mLocalData As DataTable
    Private Sub DisponibilidadPedidoCompra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dvEstado As DataView

        dvEstado = EnumData.EnumView("enumpclEstado")
        ' Find searches on the sort key, so the view must be sorted by Value before the lookup.
        dvEstado.Sort = "Value"
        Dim index As Integer
        index = dvEstado.Find(enumpclEstado.Anulado)
        ' Find returns -1 when Anulado is not in the list, hence the guard; this removes Anulado
        ' only from the combo's choices.
        If index >= 0 Then dvEstado.Delete(index)

        cboEstado.DataSource = dvEstado

        ' The grid column gets the full enum list, so rows still show their state names.
        EnumData.PopulateValueList("enumpclEstado", Grid.Columns.Item("Estado"))

        Grid.Actions.Add("Abrir Pedido de Compra", AddressOf AbrirPedidoCompra)

        Dim bComprasEntreEmpresas As Boolean
        bComprasEntreEmpresas = New Cyrinex.Expertis.Business.General.Parametro().ComprasEmpresasGrupo

        ' The parameter is read once at load, so the action only appears if it was on when the
        ' form opened.
        If bComprasEntreEmpresas Then FormActions.Add("Crear pedidos de venta", AddressOf CrearPedidoVenta)

    End Sub
    Private Sub advAlmacen_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advAlmacen.SetPredefinedFilter

        e.Filter.Add(New BooleanFilterItem("Activo", True))

    End Sub
    Protected Overrides Sub OnQueryExecuting(ByVal e As QueryExecutingEventArgs)
        Dim bCancelar As Boolean
        MyBase.OnQueryExecuting(e)
        ' The query is filled here and then cancelled in Finally, so the base class never runs its
        ' own query.
        If Not e.Cancel Then

            Dim dispInfo As New Cyrinex.Expertis.Business.Negocio.DisponibilidadCompraInfo
            dispInfo.IDArticulo = advArticulo.Text
            dispInfo.IDAlmacen = advAlmacen.Text
            dispInfo.IDTipo = advTipo.Text
            dispInfo.IDFamilia = advFamilia.Text
            dispInfo.IDSubfamilia = advSubfamilia.Text
            dispInfo.Disponible = txtDisponible.Text
            dispInfo.FechaHasta = CDate(clbFecha.Value)
            dispInfo.IDProveedor = advProveedor.Text
            dispInfo.Estado = CStr(cboEstado.Value)
            dispInfo.NPedidoDesde = advPedidoDesde.Text
            dispInfo.NPedidoHasta = advPedidoHasta.Text

            Try
                ' When the local option is off, the server task runs and its result replaces
                ' mLocalData; when on, only the cached table is filtered.
                If Not chkConsultaLocal.Checked Then
                    If Not bCancelar Then
                        Me.Cursor = Cursors.WaitCursor
                        mLocalData = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.DisponibilidadCompraInfo, DataTable)(AddressOf Cyrinex.Expertis.Business.Negocio.Disponibilidad.AnalisisDesdePedidosDeCompra, dispInfo)
                        ' The check column added here is what Grid.CheckedRecords reads in
                        ' CrearPedidoVenta.
                        Grid.AddCheckColumnToDataSource(mLocalData, Nothing)
                        Grid.DataSource = mLocalData
                    End If
                Else
                    Me.Cursor = Cursors.WaitCursor
                    ' LocalQuery returns Nothing when no server query has run yet.
                    Dim table As DataTable = LocalQuery(dispInfo)
                    Grid.AddCheckColumnToDataSource(table, Nothing)
                    Grid.DataSource = table
                End If
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Me.Cursor = Cursors.Default
                ' Reached after errors too, so the form is left in a reading state whatever
                ' happened.
                RecordsState = UI.RecordsState.ReadingOk
                e.Cancel = True
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Collects the distinct IDPedido values of the checked rows and creates sales orders for them
    ''' in one task, then shows the returned result in a dialog.
    ''' </summary>
    Private Sub CrearPedidoVenta()
        If Grid.CheckedRecordsCount = 0 Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No hay líneas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        Dim idPedido As Integer
        Dim filas As DataView
        filas = New DataView(Me.Grid.CheckedRecords)
        ' Sorting makes equal order ids adjacent, so comparing with the previous id finds each new
        ' one. For example, checked ids 7, 3, 7 become 3, 7, 7 and yield {3, 7}.
        filas.Sort = "IDPedido"

        Dim vrow As DataRowView

        ' Starts as an empty array and grows by one slot for each new id.
        Dim idsPedido(-1) As Integer

        For Each vrow In filas

            If idPedido <> vrow("IDPedido") Then
                idPedido = CInt(vrow("IDPedido"))

                ReDim Preserve idsPedido(idsPedido.Length)
                idsPedido(idsPedido.Length - 1) = CInt(vrow("IDPedido"))

            End If

        Next

        Dim resultado As DataResultadoMultiempresaPC
        resultado = ExpertisApp.ExecuteTask(Of Integer(), Cyrinex.Expertis.Business.Negocio.DataResultadoMultiempresaPC)(AddressOf Cyrinex.Expertis.Business.Negocio.Disponibilidad.CrearPedidoVentaEnBDSecundaria, idsPedido)

        Dim infoForm As New PedidosGeneradosInfo
        infoForm.Text = "Ultimo Pedido de venta generado"
        infoForm.DataSource = resultado
        infoForm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Rebuilds the server criteria as an in-memory filter, turns it into an ADO RowFilter and
    ''' copies the matching rows into a new table with the same schema.
    ''' </summary>
    Private Function LocalQuery(ByVal dispInfo As Cyrinex.Expertis.Business.Negocio.DisponibilidadCompraInfo) As DataTable
        If mLocalData Is Nothing Then Exit Function

        Dim cmpFilter As New CIMntoFilter
        cmpFilter.Add("IDArticulo", FilterOperator.Equal, dispInfo.IDArticulo, FilterType.String)
        cmpFilter.Add("IDAlmacen", FilterOperator.Equal, dispInfo.IDAlmacen, FilterType.String)
        cmpFilter.Add("IDTipo", FilterOperator.Equal, dispInfo.IDTipo, FilterType.String)
        cmpFilter.Add("IDFamilia", FilterOperator.Equal, dispInfo.IDFamilia, FilterType.String)
        cmpFilter.Add("IDSubfamilia", FilterOperator.Equal, dispInfo.IDSubfamilia, FilterType.String)
        cmpFilter.Add("IDProveedor", FilterOperator.Equal, dispInfo.IDProveedor, FilterType.String)
        cmpFilter.Add("Estado", FilterOperator.Equal, dispInfo.Estado, FilterType.Numeric)
        cmpFilter.Add("NPedido", FilterOperator.MoreThanOrEqual, dispInfo.NPedidoDesde, FilterType.String)
        cmpFilter.Add("NPedido", FilterOperator.LessThanOrEqual, dispInfo.NPedidoHasta, FilterType.String)
        ' Available quantity is filtered only when numeric. For example, "5" keeps rows with
        ' QDisponibleFinal > 5, and blank text adds no condition.
        If IsNumeric(dispInfo.Disponible) Then cmpFilter.Add("QDisponibleFinal", FilterOperator.MoreThan, CDbl(dispInfo.Disponible), FilterType.Numeric)
        cmpFilter.Add("FechaEntrega", FilterOperator.LessThanOrEqual, dispInfo.FechaHasta, FilterType.DateTime)

        ' Rows are copied into a clone so mLocalData stays whole for later local queries.
        Dim table As DataTable = mLocalData.Clone

        Dim v As New DataView(mLocalData)
        v.RowFilter = cmpFilter.InnerFilter.Compose(New AdoFilterComposer)
        Dim r As DataRowView
        For Each r In v
            table.ImportRow(r.Row)
        Next

        Return table
    End Function

    Private Sub AbrirPedidoCompra()

        ' Appending "" turns a null or DBNull id into an empty string, so no order is opened when
        ' there is no id.
        If Grid.Value("IDPedido") & "" <> "" Then
            UI.ExpertisApp.OpenForm("MPEDC", New NumberFilterItem("IDPedido", Grid.Value("IDPedido")), Nothing, Nothing)
        End If

    End Sub

    Private Sub _formattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' Zero counts as negative and gets the Negativo style.
        If e.Row.Cells("QDisponibleFinal").Value <= 0 Then
            e.Row.Cells("QDisponibleFinal").FormatStyle = Grid.FormatStyles("Negativo")
        Else
            e.Row.Cells("QDisponibleFinal").FormatStyle = Grid.FormatStyles("Positivo")
        End If

    End Sub
    Private Sub DisponibilidadPedidoCompra_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        ' Only these five controls are cleared here.
        advAlmacen.Text = Nothing
        advProveedor.Text = Nothing
        cboEstado.Value = Nothing
        advPedidoDesde.Text = Nothing
        advPedidoHasta.Text = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds the sort so IDArticulo and IDAlmacen, both ascending, always lead, and keeps the
    ''' user's choice after them.
    ''' </summary>
    Private Sub sortChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SortKeysChanged

        Dim cc1 As Janus.Windows.GridEX.GridEXSortKey = New Janus.Windows.GridEX.GridEXSortKey(CType(Grid, GridEX).RootTable.Columns("IDArticulo"), Janus.Windows.GridEX.SortOrder.Ascending)
        Dim cc7 As Janus.Windows.GridEX.GridEXSortKey = New Janus.Windows.GridEX.GridEXSortKey(CType(Grid, GridEX).RootTable.Columns("IDAlmacen"), Janus.Windows.GridEX.SortOrder.Ascending)
        ' The lookups are treated as Nothing when that column is not among the current sort keys.
        ' FechaEntrega is checked before NPedido, so it wins when both are present.
        Dim cc5 As Janus.Windows.GridEX.GridEXSortKey = CType(CType(Grid, GridEX).RootTable.SortKeys("FechaEntrega"), Janus.Windows.GridEX.GridEXSortKey)
        Dim cc6 As Janus.Windows.GridEX.GridEXSortKey = CType(CType(Grid, GridEX).RootTable.SortKeys("NPedido"), Janus.Windows.GridEX.GridEXSortKey)

        If Not cc5 Is Nothing Then
            CType(Grid, GridEX).RootTable.SortKeys.Clear()
            Grid.RootTable.SortKeys.Add(cc1)
            Grid.RootTable.SortKeys.Add(cc7)


            Grid.RootTable.SortKeys.Add(cc5)
            ' IDLineaPedido and IDPedido follow FechaEntrega in its direction to break ties within
            ' a date.
            Dim cc2 As Janus.Windows.GridEX.GridEXSortKey = New Janus.Windows.GridEX.GridEXSortKey(CType(Grid, GridEX).RootTable.Columns("IDLineaPedido"), cc5.SortOrder)
            Dim cc3 As Janus.Windows.GridEX.GridEXSortKey = New Janus.Windows.GridEX.GridEXSortKey(CType(Grid, GridEX).RootTable.Columns("IDPedido"), cc5.SortOrder)

            CType(Grid, GridEX).RootTable.SortKeys.Add(cc2)
            CType(Grid, GridEX).RootTable.SortKeys.Add(cc3)
        ElseIf Not cc6 Is Nothing Then
            CType(Grid, GridEX).RootTable.SortKeys.Clear()
            CType(Grid, GridEX).RootTable.SortKeys.Add(cc1)
            Grid.RootTable.SortKeys.Add(cc7)

            ' IDPedido takes NPedido's direction, and FechaEntrega and IDLineaPedido, both
            ' ascending, order the lines within each order.
            Dim cc3 As Janus.Windows.GridEX.GridEXSortKey = New Janus.Windows.GridEX.GridEXSortKey(CType(Grid, GridEX).RootTable.Columns("IDPedido"), cc6.SortOrder)
            Dim cc2 As Janus.Windows.GridEX.GridEXSortKey = New Janus.Windows.GridEX.GridEXSortKey(CType(Grid, GridEX).RootTable.Columns("FechaEntrega"), Janus.Windows.GridEX.SortOrder.Ascending)
            Dim cc4 As Janus.Windows.GridEX.GridEXSortKey = New Janus.Windows.GridEX.GridEXSortKey(CType(Grid, GridEX).RootTable.Columns("IDLineaPedido"), Janus.Windows.GridEX.SortOrder.Ascending)
            CType(Grid, GridEX).RootTable.SortKeys.Add(cc3)
            CType(Grid, GridEX).RootTable.SortKeys.Add(cc2)
            CType(Grid, GridEX).RootTable.SortKeys.Add(cc4)
            CType(Grid, GridEX).RootTable.SortKeys.Add(cc6)
        ElseIf CType(Grid, GridEX).RootTable.SortKeys.Count > 0 Then
            ' The first existing key is saved before clearing, so a sort on any other column stays
            ' third after the two fixed keys.
            cc5 = CType(CType(Grid, GridEX).RootTable.SortKeys(0), Janus.Windows.GridEX.GridEXSortKey)
            CType(Grid, GridEX).RootTable.SortKeys.Clear()
            CType(Grid, GridEX).RootTable.SortKeys.Add(cc1)
            Grid.RootTable.SortKeys.Add(cc7)
            CType(Grid, GridEX).RootTable.SortKeys.Add(cc5)

        End If

    End Sub

End Class
