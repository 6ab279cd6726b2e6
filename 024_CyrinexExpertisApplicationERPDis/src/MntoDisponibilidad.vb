' A query form that shows the availability of the current article on each tab: stock as of a date,
' pending sales and purchase orders, manufacturing orders, raw-material and kit needs,
' availability over time, and pending delivery notes. The date picker clbFecha sets the cut-off
' date and mIDAlmacen sets the warehouse; an empty mIDAlmacen means all warehouses, and every tab
' loader reads both. Moving to another record, changing the date or changing the warehouse clears
' the cached-result flags and the tab tags, and then RefreshData loads only the selected tab. The
' other tabs load when they are selected. Option Compare Text makes string comparisons here
' case-insensitive, including the Select Case on tab keys and the duplicate check on component
' IDs.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio.Disponibilidad
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.Negocio

Public Class MntoDisponibilidad
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' Set once StockActual has bound its grid, so reselecting the tab does not run the task again;
    ''' cleared on navigation, date change and warehouse change.
    ''' </summary>
    Private mStockActualCalculado As Boolean
    ''' <summary>
    ''' Same caching role as mStockActualCalculado, for the availability-over-time tab.
    ''' </summary>
    Private mEvolucionCalculada As Boolean
    ''' <summary>
    ''' Same caching role, for the sales-order availability grid on the "pps" tab.
    ''' </summary>
    Private mDisponibilidadPVCargada As Boolean
    ''' <summary>
    ''' Selected warehouse ID; it stays empty for "all warehouses". Each loader adds a warehouse
    ''' filter or parameter only when its length is above zero.
    ''' </summary>
    Private mIDAlmacen As String
    ''' <summary>
    ''' True while ListaDeAlmacenes rebinds the combo, so cboAlmacen_ValueChanged updates the state
    ''' but does not refresh the data in the middle of a rebuild.
    ''' </summary>
    Private mCargandoListaDeAlmacenes As Boolean
    ''' <summary>
    ''' Set when Load positions on an article taken from Params; while it is true, the tab and
    ''' warehouse handlers force RecordsState to DataLoaded before refreshing.
    ''' </summary>
    Private mBlnCargandoForm As Boolean = False

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Runs only at run time. It registers the grid actions and lists, then reads optional launch
    ''' parameters from Params: Fecha, IDAlmacen, IDArticulo and EvolDisp.
    ''' </summary>
    Private Sub MntoDisponibilidad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        If Not Me.DesignMode Then
            ' Ponemos el Artículo a blanco
            ulArticulo.Text = Nothing

            LoadGridActions()
            LoadEnums()

            If Not IsNothing(Params) Then
                Dim ht As Hashtable
                ' Params must be a Hashtable here, because CType fails for any other type.
                ht = CType(Params, Hashtable)
                If ht.ContainsKey("Fecha") Then
                    ' A missing or unparseable Fecha falls back to today's date.
                    If IsDate(ht.Item("Fecha")) Then
                        clbFecha.Value = Params("Fecha")
                    Else
                        clbFecha.Value = Today()
                    End If
                Else
                    clbFecha.Value = Today()
                End If
                If ht.ContainsKey("IDAlmacen") AndAlso Length(ht.Item("IDAlmacen")) Then
                    ' Stored before the article is positioned, so the later warehouse list build
                    ' can find and select this warehouse.
                    mIDAlmacen = CStr(ht.Item("IDAlmacen"))
                End If
                If ht.ContainsKey("IDArticulo") AndAlso Length(ht.Item("IDArticulo")) Then
                    ' Positions on the first record whose IDArticulo equals the passed value.
                    Me.GotoRecord(DataProviderActions.First, New FilterItem("IDArticulo", FilterOperator.Equal, ht.Item("IDArticulo")), Nothing)
                    mBlnCargandoForm = True
                End If
                If ht.ContainsKey("EvolDisp") AndAlso Length(ht.Item("EvolDisp")) Then
                    If CBool(ht.Item("EvolDisp")) = True Then
                        ' Selecting the tab raises SelectedTabChanged, which loads the tab's data.
                        TabConsultas.TabPages.Item("edisp").Selected = True
                    End If
                End If
            Else
                clbFecha.Value = Today.Date
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Each action opens the document for the grid's current row through one of the Abrir handlers
    ''' below. Automatic filter mode lets the user filter the grid's columns.
    ''' </summary>
    Private Sub LoadGridActions()
        grxPedidoCompraPendiente.Actions.Add("Abrir Pedido de Compra", AddressOf AbrirPedidoCompraPendienteServir, ExpertisApp.GetIcon("xPedidoCompra.ico", Nothing))
        grxPedidoCompraPendiente.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic

        grxPedidoVentaPendiente.Actions.Add("Abrir Pedido de Venta", AddressOf AbrirPedidoVenta, ExpertisApp.GetIcon("xPedidosVenta.ico", Nothing))
        grxPedidoVentaPendiente.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic

        grxEntradasOf.Actions.Add("Abrir O.F.", AddressOf AbrirOfDesdeEntradas, ExpertisApp.GetIcon("xOrdenesFabricacion.ico", Nothing))
        grxEntradasOf.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic

        grxConsumosOf.Actions.Add("Abrir O.F.", AddressOf AbrirOfDesdeConsumos, ExpertisApp.GetIcon("xOrdenesFabricacion.ico", Nothing))
        grxConsumosOf.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic

        grxDispMP.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic

        grxPCMP.Actions.Add("Abrir Pedido de Compra", AddressOf AbrirPedidoCompraDesdeMP, ExpertisApp.GetIcon("xPedidoCompra.ico", Nothing))
        grxPCMP.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic

        grxAlbaranCompraPendiente.Actions.Add("Abrir Albarán de Compra", AddressOf AbrirAlbaranCompraPendiente, ExpertisApp.GetIcon("xAlbaranCompra.ico", Nothing))
        grxAlbaranVentaPendiente.Actions.Add("Abrir Albarán de Venta", AddressOf AbrirAlbaranVentaPendiente, ExpertisApp.GetIcon("xAlbaranesVenta.ico", Nothing))
    End Sub

    Private Sub LoadEnums()
        ' Cargar las listas de valores:
        ' Estado de O.F.
        EnumData.PopulateValueList("enumofEstado", grxEntradasOf.Columns.Item("Estado"))
        ' Both manufacturing-order grids show the state column through the same enumeration list.
        EnumData.PopulateValueList("enumofEstado", grxConsumosOf.Columns.Item("Estado"))
    End Sub

    ''' <summary>
    ''' Each Abrir handler does nothing when the current row has no ID. Otherwise it opens the form
    ''' under the given key, filtered on that numeric ID.
    ''' </summary>
    Private Sub AbrirPedidoVenta()
        If Length(grxPedidoVentaPendiente.Value("IDPedido")) > 0 Then
            ExpertisApp.OpenForm("MPED", New NumberFilterItem("IDPedido", grxPedidoVentaPendiente.Value("IDPedido")))
        End If
    End Sub

    Private Sub AbrirPedidoCompraDesdeMP()
        If Length(grxPCMP.Value("IDPedido")) > 0 Then
            ExpertisApp.OpenForm("MPEDC", New NumberFilterItem("IDPedido", grxPCMP.Value("IDPedido")))
        End If
    End Sub

    Private Sub AbrirPedidoCompraPendienteServir()
        If Length(grxPedidoCompraPendiente.Value("IDPedido")) > 0 Then
            ExpertisApp.OpenForm("MPEDC", New NumberFilterItem("IDPedido", grxPedidoCompraPendiente.Value("IDPedido")))
        End If
    End Sub

    Private Sub AbrirOfDesdeEntradas()
        If Length(grxEntradasOf.Value("IDOrden")) > 0 Then
            ExpertisApp.OpenForm("MORDFABR", New NumberFilterItem("IDOrden", grxEntradasOf.Value("IDOrden")))
        End If
    End Sub

    Private Sub AbrirOfDesdeConsumos()
        If Length(grxConsumosOf.Value("IDOrden")) > 0 Then
            ExpertisApp.OpenForm("MORDFABR", New NumberFilterItem("IDOrden", grxConsumosOf.Value("IDOrden")))
        End If
    End Sub

    Private Sub AbrirAlbaranVentaPendiente()
        If Length(grxAlbaranVentaPendiente.Value("IDAlbaran")) > 0 Then
            ExpertisApp.OpenForm("MALB", New NumberFilterItem("IDAlbaran", grxAlbaranVentaPendiente.Value("IDAlbaran")))
        End If
    End Sub

    Private Sub AbrirAlbaranCompraPendiente()
        If Length(grxAlbaranCompraPendiente.Value("IDAlbaran")) > 0 Then
            ExpertisApp.OpenForm("MALBC", New NumberFilterItem("IDAlbaran", grxAlbaranCompraPendiente.Value("IDAlbaran")))
        End If
    End Sub

    ''' <summary>
    ''' Rebinds the warehouse combo to the warehouses returned for the current article. It inserts
    ''' an "all warehouses" row with an empty ID and keeps mIDAlmacen only if that warehouse is in
    ''' the list. Example: with mIDAlmacen = "A1" and A1 in the list, the all row is inserted and
    ''' the combo is set to A1. If A1 is missing, mIDAlmacen is cleared, and the all row is inserted
    ''' and selected.
    ''' </summary>
    Private Sub ListaDeAlmacenes()
        Try
            Dim dt As DataTable
            Dim dv As DataView
            Dim fOrig As Filter
            Dim drNew As DataRow
            ' Raised before the DataSource changes, so the ValueChanged events fired by the
            ' rebinding skip RefreshData.
            mCargandoListaDeAlmacenes = True
            cboAlmacen.DataSource = Nothing
            ' Needs a loaded CurrentRow; otherwise the combo stays unbound.
            If RecordsState = RecordsState.DataLoaded Then
                fOrig = New Filter
                fOrig.Add(New StringFilterItem("IDArticulo", CurrentRow.Item("IDArticulo")))

                Dim dAlmacenes As New DataEngine
                dt = dAlmacenes.Filter("vDisponibilidadArticuloAlmacen", fOrig, "IDAlmacen,DescAlmacen", Nothing, False, False)

                cboAlmacen.DataSource = dt
                If Length(mIDAlmacen) > 0 Then
                    ' Si ya tenemos el Almacen En el dt comprobamos si existe:
                    dv = New DataView(dt.Copy)
                    ' Single quotes are doubled, so an ID that contains an apostrophe still gives
                    ' a valid RowFilter expression.
                    dv.RowFilter = "IDAlmacen='" & mIDAlmacen.Replace("'", "''") & "'"
                    If dv.Count = 0 Then
                        mIDAlmacen = String.Empty
                    Else
                        drNew = dt.NewRow
                        drNew.Item("IDAlmacen") = String.Empty
                        drNew.Item("DescAlmacen") = "Todos los almacenes"
                        ' The synthetic row goes at position 1, after the first warehouse row
                        ' returned by the query.
                        dt.Rows.InsertAt(drNew, 1)
                    End If
                End If
                If Length(mIDAlmacen) = 0 Then
                    drNew = dt.NewRow
                    drNew.Item("IDAlmacen") = String.Empty
                    drNew.Item("DescAlmacen") = "Todos los almacenes"
                    dt.Rows.InsertAt(drNew, 1)
                    ' Found by object identity, because the all row's empty ID does not pick it
                    ' out by value as reliably.
                    For Each drv As DataRowView In dt.DefaultView
                        If drv.Row Is drNew Then cboAlmacen.SelectedItem = drv
                    Next
                Else
                    cboAlmacen.Value = mIDAlmacen
                End If
            End If
        Catch ex As Exception
            ' Errors are shown to the user instead of being thrown; Finally always clears the
            ' rebuilding flag.
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            mCargandoListaDeAlmacenes = False
        End Try

    End Sub


#Region " Tab 1 - Stock Actual "
    ''' <summary>
    ''' Builds a parameter object from the article, the date and the optional warehouse. It runs the
    ''' analysis task and binds the returned table, and only recomputes after the flag has been
    ''' reset.
    ''' </summary>
    Private Sub StockActual()
        If Not mStockActualCalculado Then
            Dim disp As New DisponibilidadporArticuloAlmacen
            disp.IDArticulo = CStr(CurrentRow.Item("IDArticulo"))
            disp.FechaHasta = CDate(clbFecha.Value)
            If Len(mIDAlmacen) > 0 Then
                disp.IDAlmacen = mIDAlmacen
            End If
            grxStockActual.DataSource = ExpertisApp.ExecuteTask(Of DisponibilidadporArticuloAlmacen, DataTable)(AddressOf Negocio.Disponibilidad.AnalisisPorArticuloAlmacen, disp)

            mStockActualCalculado = True
        End If
    End Sub
#End Region

#Region " Tab 2 - Disp. Materias Primas "

    ''' <summary>
    ''' Has no caching flag, so the task runs on every refresh of the "dmp" tab. Nothing is passed
    ''' as the warehouse when none is selected.
    ''' </summary>
    Private Sub NecesidadesMateriasPrimas()
        Dim d As Negocio.Disponibilidad.DataCalcNecMat
        If Len(mIDAlmacen) > 0 Then
            d = New Negocio.Disponibilidad.DataCalcNecMat(CStr(CurrentRow.Item("IDArticulo")), CDate(clbFecha.Value), mIDAlmacen)
            grxDispMP.DataSource = ExpertisApp.ExecuteTask(Of Negocio.Disponibilidad.DataCalcNecMat, DataTable) _
            (AddressOf Negocio.Disponibilidad.CalcularNecesidadesMateriasPrimasDesdePedidosVenta, d)
        Else
            d = New Negocio.Disponibilidad.DataCalcNecMat(CStr(CurrentRow.Item("IDArticulo")), CDate(clbFecha.Value), Nothing)
            grxDispMP.DataSource = ExpertisApp.ExecuteTask(Of Negocio.Disponibilidad.DataCalcNecMat, DataTable) _
            (AddressOf Negocio.Disponibilidad.CalcularNecesidadesMateriasPrimasDesdePedidosVenta, d)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Same pattern as NecesidadesMateriasPrimas, for kit availability on the "dmk" tab, also
    ''' without a cache flag.
    ''' </summary>
    Private Sub DisponibilidadKitMP()
        Dim d As Negocio.Disponibilidad.DataCalcNecKit
        If Len(mIDAlmacen) > 0 Then
            d = New Negocio.Disponibilidad.DataCalcNecKit(CStr(CurrentRow("IDArticulo")), CDate(clbFecha.Value), mIDAlmacen)
            grxDispKitVenta.DataSource = ExpertisApp.ExecuteTask(Of Negocio.Disponibilidad.DataCalcNecKit, DataTable) _
                (AddressOf Negocio.Disponibilidad.CalcularDisponibilidadKitMP, d)
        Else
            d = New Negocio.Disponibilidad.DataCalcNecKit(CStr(CurrentRow("IDArticulo")), CDate(clbFecha.Value), Nothing)
            grxDispKitVenta.DataSource = ExpertisApp.ExecuteTask(Of Negocio.Disponibilidad.DataCalcNecKit, DataTable) _
                (AddressOf Negocio.Disponibilidad.CalcularDisponibilidadKitMP, d)
        End If
    End Sub

#Region " Tab 3 Disp. Pedidos de Compra "

    ''' <summary>
    ''' Explodes the article's structure and collects each distinct component marked Compra. It then
    ''' shows purchase orders for those components with FechaEntrega on or before the chosen date,
    ''' filtered by warehouse if one is set. With no structure or no purchased component, the grid
    ''' is cleared.
    ''' </summary>
    Private Sub PedidosCompraMateriasPrimas()
        Dim dt As DataTable
        Dim strIDComponente As String
        ' Starts as an empty array with upper bound -1, so Length stays 0 when no purchased
        ' component is found.
        Dim strIDComponenteList(-1) As Object
        dt = ExpertisApp.ExecuteTask(Of String, DataTable) _
            (AddressOf ArticuloEstructura.CalcularEstructuraExplosion, CStr(CurrentRow("IDArticulo")))
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            ' Ahora vamos a obtener los componentes de compra, para ello recorremos
            ' la tabla con un bucle ordenado y descartando los que están duplicados
            For Each dr As DataRow In dt.Select(Nothing, "IDComponente")
                If CBool(dr("Compra")) Then
                    If Nz(strIDComponente, Nothing) <> Nz(dr.Item("IDComponente"), Nothing) Then
                        strIDComponente = CStr(dr.Item("IDComponente"))
                        ' Grows the array by one slot per new component.
                        ReDim Preserve strIDComponenteList(UBound(strIDComponenteList) + 1)
                        strIDComponenteList(UBound(strIDComponenteList)) = strIDComponente
                    End If
                End If
            Next

            ' Tenemos todos los componentes en el Array; si no tiene elementos,
            ' no cargará datos, en caso contrario mostrará los pedidos pendientes
            If strIDComponenteList.Length > 0 Then
                Dim f As New Filter
                f.Add(New InListFilterItem("IDArticulo", strIDComponenteList, FilterType.String))
                If Len(mIDAlmacen) > 0 Then
                    f.Add(New StringFilterItem("IDAlmacen", mIDAlmacen))
                End If
                f.Add(New DateFilterItem("FechaEntrega", FilterOperator.LessThanOrEqual, clbFecha.Value))
                Dim DE As New DataEngine
                grxPCMP.DataSource = DE.Filter("vFrmMntoDispPedidosCompra", f, Nothing, Nothing, False, False)
            Else
                grxPCMP.DataSource = Nothing
            End If
        Else
            grxPCMP.DataSource = Nothing
        End If
    End Sub

#End Region

#Region " Tab Evolucion de la disponibilidad "
    ''' <summary>
    ''' Runs the availability-over-time task with the optional warehouse and binds ed.Datos. The
    ''' flag is set even when the result is Nothing, so no retry happens until navigation, the date
    ''' or the warehouse resets it.
    ''' </summary>
    Private Sub EvolucionDisponibilidad()
        If Not mEvolucionCalculada Then
            Dim ed As EvolucionDisponibilidadInfo
            If Len(mIDAlmacen) > 0 Then
                Dim DD As DataEvolDisp
                DD = New DataEvolDisp(CStr(CurrentRow("IDArticulo")), CDate(clbFecha.Value), mIDAlmacen)
                ed = ExpertisApp.ExecuteTask(Of DataEvolDisp, EvolucionDisponibilidadInfo) _
                (AddressOf Negocio.Disponibilidad.EvolucionDisponibilidad, DD)
            Else
                Dim DD As DataEvolDisp
                DD = New DataEvolDisp(CStr(CurrentRow("IDArticulo")), CDate(clbFecha.Value), Nothing)
                ed = ExpertisApp.ExecuteTask(Of DataEvolDisp, EvolucionDisponibilidadInfo) _
                (AddressOf Negocio.Disponibilidad.EvolucionDisponibilidad, DD)
            End If

            If Not (ed Is Nothing) Then
                grxEvolucionDisp.DataSource = ed.Datos
            End If

            mEvolucionCalculada = True

        End If
    End Sub
#End Region

#Region " Tab Disp Pedido Venta "
    ''' <summary>
    ''' Builds the parameters with no warehouse and then sets IDAlmacen only when one is selected.
    ''' The grid keeps its previous source if the task returns Nothing, and the flag is set either
    ''' way.
    ''' </summary>
    Private Sub DisponibilidadPedidoVenta()
        Dim drDatos As DataTable
        If Not mDisponibilidadPVCargada Then
            Dim drd As DataDispArtPedVta
            drd = New DataDispArtPedVta(CStr(CurrentRow("IDArticulo")), CDate(clbFecha.Value), Nothing)
            If Length(mIDAlmacen) > 0 Then
                drd.IDAlmacen = mIDAlmacen
            End If
            drDatos = ExpertisApp.ExecuteTask(Of DataDispArtPedVta, DataTable) _
            (AddressOf Negocio.Disponibilidad.DatosDisponibilidadArticuloPedidoVenta, drd)
            If Not drDatos Is Nothing Then
                grxPedidoVentaPendiente.DataSource = drDatos
            End If

            mDisponibilidadPVCargada = True
        End If

    End Sub
#End Region

    ''' <summary>
    ''' The order matters. Flags and tags are cleared first, the warehouse list is rebuilt for the
    ''' new article (which may clear mIDAlmacen), and only then is the selected tab refreshed with
    ''' the validated warehouse.
    ''' </summary>
    Private Sub MntoDisponibilidad_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) _
        Handles MyBase.Navigated
        mStockActualCalculado = False
        mEvolucionCalculada = False
        mDisponibilidadPVCargada = False

        TabsNeedData()
        ulArticulo.Text = CurrentRow("IDArticulo") & " - " & CurrentRow("DescArticulo")
        ListaDeAlmacenes()
        RefreshData()
    End Sub

    ''' <summary>
    ''' Tag False marks the tabs whose grids are filled through the form's RetrieveData. These are
    ''' "pps", "of" and "apa", and RefreshData retrieves each of them once per reset.
    ''' </summary>
    Private Sub TabsNeedData()
        TabConsultas.TabPages("pps").Tag = False
        TabConsultas.TabPages("of").Tag = False
        TabConsultas.TabPages("apa").Tag = False
    End Sub

    ''' <summary>
    ''' Covers the case where Load jumped to an article and left RecordsState not yet at DataLoaded,
    ''' so that switching tabs still loads data.
    ''' </summary>
    Private Sub TabConsultas_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabConsultas.SelectedTabChanged
        If mBlnCargandoForm Then
            RecordsState = RecordsState.DataLoaded
        End If
        RefreshData()
    End Sub

#Region " Refrescar Datos "

    ''' <summary>
    ''' Does nothing until the form has a loaded record. It then dispatches on the selected tab key
    ''' and loads only that tab.
    ''' </summary>
    Private Sub RefreshData()
        If RecordsState = RecordsState.DataLoaded Then
            Select Case TabConsultas.SelectedTab.Key
                Case "stk"
                    StockActual()
                Case "pps"
                    Dim f As Filter

                    ' Cargamos las consultas
                    DisponibilidadPedidoVenta()
                    ' Rellenamos el 1º Grid
                    f = New Filter()
                    If Len(mIDAlmacen) > 0 Then
                        f.Add(New StringFilterItem("IDAlmacen", mIDAlmacen))
                    End If
                    f.Add(New DateFilterItem("FechaEntrega", FilterOperator.LessThanOrEqual, clbFecha.Value))
                    ' The filter is reassigned on every refresh, so the grid always has the
                    ' current date and warehouse, but rows are retrieved only while the tab's Tag
                    ' is False.
                    grxPedidoCompraPendiente.Filter = f

                    If TabConsultas.TabPages("pps").Tag = False Then
                        Me.RetrieveData(DataProviderActions.Last, Nothing, Nothing)
                        TabConsultas.TabPages("pps").Tag = True
                    End If
                Case "dmp"
                    NecesidadesMateriasPrimas()
                Case "pcmp"
                    PedidosCompraMateriasPrimas()
                Case "edisp"
                    EvolucionDisponibilidad()
                ' No loader runs for this tab.
                Case "as" ' Albaranes Servidos
                Case "of" ' O.F. en curso
                    Dim fOf1 As New Filter
                    Dim fOf2 As New Filter

                    If Len(mIDAlmacen) > 0 Then
                        fOf1.Add(New StringFilterItem("IDAlmacen", mIDAlmacen))
                    End If
                    ' Manufacturing-order entries are cut off by FechaFin and consumptions by
                    ' FechaInicio, each on or before the chosen date.
                    fOf1.Add(New DateFilterItem("FechaFin", FilterOperator.LessThanOrEqual, clbFecha.Value))
                    Me.grxEntradasOf.Filter = fOf1

                    If Len(mIDAlmacen) > 0 Then
                        fOf2.Add(New StringFilterItem("IDAlmacen", mIDAlmacen))
                    End If
                    fOf2.Add(New DateFilterItem("FechaInicio", FilterOperator.LessThanOrEqual, clbFecha.Value))
                    Me.grxConsumosOf.Filter = fOf2

                    If TabConsultas.TabPages("of").Tag = False Then
                        Me.RetrieveData(DataProviderActions.Last, Nothing, Nothing)
                        TabConsultas.TabPages("of").Tag = True
                    End If
                Case "apa" ' Albaranes pendientes de actualizar
                    Dim f As New Filter
                    If Len(mIDAlmacen) > 0 Then
                        f.Add(New StringFilterItem("IDAlmacen", mIDAlmacen))
                    End If

                    f.Add(New DateFilterItem("FechaAlbaran", FilterOperator.LessThanOrEqual, clbFecha.Value))
                    grxAlbaranCompraPendiente.Filter = f
                    ' Both delivery-note grids share one filter on FechaAlbaran and the optional
                    ' warehouse.
                    grxAlbaranVentaPendiente.Filter = f
                    If TabConsultas.TabPages("apa").Tag = False Then
                        Me.RetrieveData(DataProviderActions.Last, Nothing, Nothing)
                        TabConsultas.TabPages("apa").Tag = True
                    End If
                Case "dmk"
                    DisponibilidadKitMP()
            End Select
        End If
    End Sub

#Region " Formatos DE GRID "
    Private Sub grxStockActual_FormattingRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grxStockActual.FormattingRow
        ' Quantities of zero or less get the NoDisponible style; other rows keep the grid's
        ' default.
        If e.Row.Cells("QDisponible").Value <= 0 Then
            e.Row.Cells("QDisponible").FormatStyle = Me.grxStockActual.FormatStyles("NoDisponible")
        End If
    End Sub

    Private Sub grxEvolucionDisp_FormattingRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grxEvolucionDisp.FormattingRow
        ' Every row gets one of the two styles: above zero is Disponible, zero or below is
        ' NoDisponible.
        If e.Row.Cells("QDisponible").Value > 0 Then
            e.Row.Cells("QDisponible").FormatStyle = Me.grxEvolucionDisp.FormatStyles("Disponible")
        Else
            e.Row.Cells("QDisponible").FormatStyle = Me.grxEvolucionDisp.FormatStyles("NoDisponible")
        End If
    End Sub

    ''' <summary>
    ''' Supplies the child rows for a sales-order line from the TransporteVentaLinea table in the
    ''' same DataSet as the bound table. The rows are narrowed to the parent's IDLineaPedido through
    ''' a RowFilter built by AdoFilterComposer. If there is no DataSet, or the table is missing or
    ''' empty, ChildList is left unset.
    ''' </summary>
    Private Sub grxPedidoVentaPendiente_GetChildList(sender As Object, e As Janus.Windows.GridEX.GetChildListEventArgs) _
        Handles grxPedidoVentaPendiente.GetChildList
        If Not grxPedidoVentaPendiente.DataSource Is Nothing Then
            Dim ds As DataSet = CType(grxPedidoVentaPendiente.DataSource, DataTable).DataSet
            Dim dt As DataTable = Nothing
            If ds IsNot Nothing Then dt = ds.Tables.Item("TransporteVentaLinea")
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                ' Vamos a aplicar un filtro para que no muestre todos los transportes
                Dim dv As New DataView(dt)
                dv.RowFilter = New NumberFilterItem("IDLineaPedido", e.ParentRow.Cells("IDLineaPedido").Value).Compose(New AdoFilterComposer)
                e.ChildList = dv
            End If
        End If
    End Sub

#End Region

#End Region

#Region " Propiedades del formulario "
    ''' <summary>
    ''' Ignored until a record is loaded. Otherwise it invalidates every cached tab and reloads only
    ''' the selected one.
    ''' </summary>
    Private Sub clbFecha_ValueChanged(sender As Object, e As EventArgs) Handles clbFecha.ValueChanged
        If RecordsState = RecordsState.DataLoaded Then
            mStockActualCalculado = False
            mEvolucionCalculada = False
            mDisponibilidadPVCargada = False

            TabsNeedData()
            RefreshData()
        End If
    End Sub

    Private Sub clbFecha_Validating(sender As Object, e As CancelEventArgs) Handles clbFecha.Validating
        If Not IsDate(clbFecha.Value) Then
            ' Cancelling keeps the focus on the date control until a valid date is entered.
            e.Cancel = True
            ExpertisApp.GenerateMessage("La fecha no es válida.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Picking the "all warehouses" row sets mIDAlmacen to an empty string, which removes the
    ''' warehouse filter from every loader. During a list rebuild the state is updated, but the
    ''' refresh is left to the caller.
    ''' </summary>
    Private Sub cboAlmacen_ValueChanged(sender As Object, e As EventArgs) Handles cboAlmacen.ValueChanged
        Dim drv As DataRowView
        If mBlnCargandoForm Then
            RecordsState = RecordsState.DataLoaded
        End If
        If RecordsState = RecordsState.DataLoaded Then
            If cboAlmacen.SelectedIndex >= 0 Then
                ' Obtenemos el IDAlmacen y la Descripción
                drv = CType(cboAlmacen.SelectedItem, DataRowView)
                ' CStr on the selected row's value; the synthetic all row holds an empty string
                ' here.
                mIDAlmacen = CStr(drv.Item("IDAlmacen"))
                ulAlmacen.Text = CStr(drv.Item("DescAlmacen"))

                mStockActualCalculado = False
                mEvolucionCalculada = False
                mDisponibilidadPVCargada = False

                TabsNeedData()

                If Not mCargandoListaDeAlmacenes Then
                    RefreshData()
                End If
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Each upper frame gets half of the tab control's height, rounded by CInt, whenever the tab
    ''' control is resized.
    ''' </summary>
    Private Sub TabConsultas_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabConsultas.Resize
        ' Redimensionamos los marcos superiores a la mitad de la altura
        fraOFPendienteFabricar.Height = CInt(TabConsultas.Height / 2)
        fraPedidoVenta.Height = CInt(TabConsultas.Height / 2)
        fraAlbaranCompra.Height = CInt(TabConsultas.Height / 2)
    End Sub
End Class
