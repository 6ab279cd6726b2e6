' Runs the work-order maintenance form: on load it fills enum lists, registers toolbar and grid
' actions and reads parameters for default margins and the default hour. On every navigation or
' save it re-applies field locking, refreshes the warranty label and recomputes the totals of the
' visible tab. The actions either open other forms, passing the current IDOT or a key from the
' selected grid line, or run the stock update as a task and show its result rows in a dialog.
' Class fields such as mstrIDHora, mstrDescHora and strIDPrevent are set here for use by other
' members. Option Compare Text makes every string comparison below, including the tab-key checks,
' case-insensitive.
Option Compare Text

Imports System
Imports Microsoft.VisualBasic
Imports System.Collections
Imports System.ComponentModel
Imports System.Windows.Forms

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Compra
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Business.Mnto.Constantes.TipoDocOT
Imports Cyrinex.Expertis.Business.Mnto.ProcesoOT
Imports Cyrinex.Expertis.Business.Mnto.ProcesoPreventivo
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Mnto.Constantes.AccionProcess
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine

Partial Public Class MntoOT
    Inherits Engine.UI.SimpleMnto

#Region "Propiedades Privadas"

#End Region

#Region "Propiedades Públicas"

#End Region

#Region "Procedimientos Privados"

#End Region

#Region "Procedimientos Públicos"
    ''' <summary>
    ''' Shows the warranty label only when there is a current record, a request date and a selected
    ''' asset with a FechaGarantia strictly later than that date. A warranty ending on the very day
    ''' of the request therefore leaves the label hidden, because the comparison is "&gt;".
    ''' </summary>
    Public Sub SetTieneGarantíaVigente()
        Dim blnTieneGarantia As Boolean
        ' With no data or no rows, blnTieneGarantia keeps its default False, so the label is
        ' hidden.
        If Not (CurrentData() Is Nothing OrElse CurrentData().Rows.Count = 0) Then
            ' AndAlso short-circuits, so SelectedRow is only indexed once it is known not to be
            ' Nothing, and the date comparison only runs when FechaGarantia has a value.
            If Length(ClbFechaSolicitud.Value) > 0 _
            AndAlso Me.AdvActivo.SelectedRow IsNot Nothing _
            AndAlso Length(AdvActivo.SelectedRow("FechaGarantia")) <> 0 _
            AndAlso AdvActivo.SelectedRow("FechaGarantia") > ClbFechaSolicitud.Value Then
                blnTieneGarantia = True
            End If
        End If

        ' Colour and font are set on every call, whether or not the label ends up visible.
        lblGarantia.Visible = blnTieneGarantia
        lblGarantia.ForeColor = Color.Blue
        lblGarantia.Font = New Font("Verdana", 10, FontStyle.Bold)
    End Sub
#End Region

#Region "UserForm"

    ''' <summary>
    ''' Skipped in design mode so the designer never runs the business-layer calls made by these
    ''' loaders.
    ''' </summary>
    Private Sub MntoOT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadEnums()
            LoadToolbarActions()
            LoadGridActions()
            LoadValoresDefecto()
        End If
    End Sub

    ''' <summary>
    ''' Reads parameters once per form load. The margin becomes the default only for the four
    ''' control grids; the planned grids get no margin default here.
    ''' </summary>
    Private Sub LoadValoresDefecto()

        ' Setting the value can raise ClbFechaControl_ValueChanged, which copies the date into the
        ' control grids' date defaults.
        ClbFechaControl.Value = Today.Date
        Dim dtmMargen As Double
        Dim oPar As New Business.General.Parametro
        mstrIDTipoProv = oPar.TipoProvContrata()
        mstrIDHora = oPar.HoraPred()
        Dim oHr As New Business.General.Hora
        Dim dtTiempo As DataTable = oHr.SelOnPrimaryKey(mstrIDHora)
        ' If the default hour is not found, mstrDescHora keeps its previous value; concatenating
        ' String.Empty turns a DBNull description into an empty string.
        If dtTiempo.Rows.Count > 0 Then mstrDescHora = dtTiempo.Rows(0)("DescHora") & String.Empty
        dtmMargen = oPar.MargenPredeterminadoOT()

        GridManoObraCtrl.Columns("Margen").DefaultValue = dtmMargen
        GridMaterialesCtrl.Columns("Margen").DefaultValue = dtmMargen
        GridContratasCtrl.Columns("Margen").DefaultValue = dtmMargen
        GridGastosCtrl.Columns("Margen").DefaultValue = dtmMargen

    End Sub
    ''' <summary>
    ''' The enumorTiempo list feeds the UDTiempo column of both planned and control grids.
    ''' EstadoStock is filled only on the control materials grid, the column AccionActualizarStocks
    ''' filters on.
    ''' </summary>
    Private Sub LoadEnums()
        cboEstadoFactura.DataSource = New Engine.UI.EnumData("enumOtEstadoFact")

        EnumData.PopulateValueList("enumorTiempo", GridManoObra.Columns("UDTiempo"))
        EnumData.PopulateValueList("enumorTiempo", GridContratas.Columns("UDTiempo"))
        EnumData.PopulateValueList("enumorTiempo", GridContratasCtrl.Columns("UDTiempo"))
        EnumData.PopulateValueList("enumorTiempo", GridManoObraCtrl.Columns("UDTiempo"))
        EnumData.PopulateValueList("enumavlEstadoStock", GridMaterialesCtrl.Columns("EstadoStock"))

    End Sub

    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Actualizar Stocks", AddressOf AccionActualizarStocks, ExpertisApp.GetIcon("xMovimStock.ico"))
        AddSeparator()
        Me.FormActions.Add("Generar Compras", AddressOf AccionGenerarCompras, ExpertisApp.GetIcon("xPrepExpediciones.ico"))
        AddSeparator()
        Me.FormActions.Add("Generar Factura de Venta", AddressOf AccionFacturar, ExpertisApp.GetIcon("xFacturaVenta.ico"))
    End Sub

    ''' <summary>
    ''' The four control grids share one sales-invoice handler that picks its grid from the inner
    ''' tab. The purchase invoice action exists only on the control materials grid, and the article
    ''' action on both materials grids.
    ''' </summary>
    Private Sub LoadGridActions()
        GridManoObraCtrl.Actions.Add("Abrir Factura Venta", AddressOf AccionAbrirFactura, ExpertisApp.GetIcon("xFacturaVenta.ico"))
        GridMaterialesCtrl.Actions.Add("Abrir Factura Venta", AddressOf AccionAbrirFactura, ExpertisApp.GetIcon("xFacturaVenta.ico"))
        GridContratasCtrl.Actions.Add("Abrir Factura Venta", AddressOf AccionAbrirFactura, ExpertisApp.GetIcon("xFacturaVenta.ico"))
        GridGastosCtrl.Actions.Add("Abrir Factura Venta", AddressOf AccionAbrirFactura, ExpertisApp.GetIcon("xFacturaVenta.ico"))

        GridMaterialesCtrl.Actions.Add(cnABRIRFACTURACompra, AddressOf AccionAbrirFacturaCompra, ExpertisApp.GetIcon("xFacturaVenta.ico"))

        GridMateriales.Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
        GridMaterialesCtrl.Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
    End Sub

    ''' <summary>
    ''' The target form receives the current work order through the "IDOT" key of the hashtable.
    ''' </summary>
    Private Sub AccionFacturar()
        Dim ht As New Hashtable
        ht.Add("IDOT", Me.CurrentRow("IDOT"))
        ExpertisApp.OpenForm("CIGENFV", , ht)
    End Sub


    ''' <summary>
    ''' The task is given only the IDOT, not the grid rows. That is why the record must be in
    ''' Edition state with no unsaved material changes: edits still in the grid would not reach it,
    ''' and new unsaved records are rejected by the same test.
    ''' </summary>
    Private Sub AccionActualizarStocks()

        If Me.RecordsState <> Engine.UI.RecordsState.Edition OrElse Me.GridMaterialesCtrl.DataChanged Then
            ExpertisApp.GenerateMessage("Guarde la OT antes de realizar la Actualización de Stocks.")
            Exit Sub
        End If

        ' OR filter: lines whose EstadoStock is 0 or null are the candidates; a line with any
        ' other state is ignored.
        Dim fEstado As New Filter(FilterUnionOperator.Or)
        fEstado.Add(New NumberFilterItem("EstadoStock", 0))
        fEstado.Add(New IsNullFilterItem("EstadoStock"))
        ' The filter is composed into ADO syntax so DataTable.Select can evaluate it against the
        ' grid's table.
        Dim aryMateriales() As DataRow = DirectCast(GridMaterialesCtrl.DataSource, DataTable) _
           .Select(fEstado.Compose(New AdoFilterComposer))

        If aryMateriales Is Nothing OrElse aryMateriales.Length = 0 Then
            ExpertisApp.GenerateMessage("No hay líneas para actualizar.")
            Exit Sub
        End If

        Dim dat As New DatosActualizarStock
        dat.IDOT = CurrentRow.Item("IDOT")

        ' After the task, RetrieveData with Sync reloads the record, so the grid shows the new
        ' stock states before the result dialog opens.
        Dim aryRslt() As StockUpdateData = ExpertisApp.ExecuteTask(Of DatosActualizarStock, StockUpdateData())(AddressOf ActualizarStocks, dat)
        RetrieveData(DataProviderActions.Sync)

        ' The detail dialog opens only when the task returned at least one row; Using disposes the
        ' form after it closes.
        If aryRslt IsNot Nothing AndAlso aryRslt.Length > 0 Then
            Using frmDetalle As New DetalleActualizacionStock
                frmDetalle.DataSource = aryRslt
                frmDetalle.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Passes the current IDOT to the purchase generation form in the same way AccionFacturar does.
    ''' </summary>
    Private Sub AccionGenerarCompras()
        Dim ht As New Hashtable
        ht.Add("IDOT", Me.CurrentRow("IDOT"))
        ExpertisApp.OpenForm("MNTOGENPED", , ht)
    End Sub

    ''' <summary>
    ''' The grid is chosen from the key of the inner control tab. Nz turns a null IDFacturaVenta
    ''' into Nothing before it is handed to the shared opener.
    ''' </summary>
    Private Sub AccionAbrirFactura()
        Dim grid As Cyrinex.Expertis.Engine.UI.Grid
        Dim strTab As String = Me.TabControl.SelectedTab.Key
        If strTab = "ControlMOD" Then
            grid = Me.GridManoObraCtrl
        ElseIf strTab = "ControlMateriales" Then
            grid = Me.GridMaterialesCtrl
        ElseIf strTab = "ControlContrata" Then
            grid = Me.GridContratasCtrl
        ElseIf strTab = "ControlGasto" Then
            grid = Me.GridGastosCtrl
        End If
        General.AccionAbrirFacturaVenta(Nz(grid.GetValue("IDFacturaVenta"), Nothing))
    End Sub

    ''' <summary>
    ''' Acts only on the control materials tab, and opens the purchase invoice form filtered by
    ''' IDFactura only when the selected line has an IDFacturaCompra.
    ''' </summary>
    Private Sub AccionAbrirFacturaCompra()
        Dim grid As Engine.UI.Grid
        Dim strTab As String = Me.TabControl.SelectedTab.Key
        If strTab = "ControlMateriales" Then
            grid = Me.GridMaterialesCtrl
            If Length(grid.GetValue("IDFacturaCompra")) > 0 Then
                ExpertisApp.OpenForm("MFACC", New Engine.FilterItem("IDFactura", FilterOperator.Equal, grid.GetValue("IDFacturaCompra")))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the invoice handlers, this one chooses by the outer TabOT key: "Previstos" uses the
    ''' planned materials grid and "Control" the control materials grid.
    ''' </summary>
    Private Sub AccionAbrirArticulo()
        Dim grid As Engine.UI.Grid
        Select Case Me.TabOT.SelectedTab.Key
            Case "Previstos"
                grid = GridMateriales
            Case "Control"
                grid = GridMaterialesCtrl
        End Select

        If Length(grid.GetValue("IDArticulo")) > 0 Then
            ExpertisApp.OpenForm("MARTICULO", New Engine.FilterItem("IDArticulo", FilterOperator.Equal, grid.GetValue("IDArticulo")))
        End If
    End Sub
    ''' <summary>
    ''' Nothing is refreshed in LimitToNavigate state. Otherwise, re-raising the TabOT click
    ''' recomputes the totals of the visible tab, and strIDPrevent records the current preventive,
    ''' or an empty string when none is set.
    ''' </summary>
    Private Sub MntoOT_Navigated(ByVal sender As Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        If Me.RecordsState <> UI.RecordsState.LimitToNavigate Then
            BloqueoInfo()
            SetTieneGarantíaVigente()
            TabOT_Click(TabOT, New System.EventArgs)
            strIDPrevent = Nz(AdvPreventivo.Value, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' After a save, the warranty and locking are re-evaluated against the saved row, and any stock
    ''' update log left by the save is shown. The rows of mDtGridLineas are cleared, while the table
    ''' itself is kept.
    ''' </summary>
    Private Sub MntoOT_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        SetTieneGarantíaVigente()
        MostrarDetalleActualizacionStocks()
        BloqueoInfo()
        If mDtGridLineas IsNot Nothing Then mDtGridLineas.Rows.Clear()
    End Sub
    ''' <summary>
    ''' The log is read from the call context under the type name and its slot is freed at once. A
    ''' later save therefore cannot show the same log again, and a save that left no log shows
    ''' nothing.
    ''' </summary>
    Private Sub MostrarDetalleActualizacionStocks()
        Dim objLog As MntoOTLogProcess = CType(System.Runtime.Remoting.Messaging.CallContext.GetData(GetType(MntoOTLogProcess).Name), MntoOTLogProcess)
        System.Runtime.Remoting.Messaging.CallContext.FreeNamedDataSlot(GetType(MntoOTLogProcess).Name)
        If Not objLog Is Nothing AndAlso objLog.StockUpdateData IsNot Nothing AndAlso objLog.StockUpdateData.Length > 0 Then
            Using frmDetalle As New DetalleActualizacionStock
                frmDetalle.DataSource = objLog.StockUpdateData
                frmDetalle.ShowDialog()
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Without a current row there is nothing to lock. Cierre decides the locked state; a null
    ''' value counts as not closed.
    ''' </summary>
    Private Sub BloqueoInfo()

        If Me.CurrentRow Is Nothing Then Exit Sub

        Dim blnCerrado As Boolean
        blnCerrado = Nz(CurrentRow("Cierre"), False)
        CommonMembers.BloquearInformacion(Me.MainPanel, blnCerrado, _
                       Me.CntNROT, _
                       Me.nbxGridMODHoras, _
                       Me.nbxGridMODParada, _
                       Me.nbxGridMODImpParada, _
                       Me.nbxGridMODImp, _
                       Me.nbxGridMOD, _
                       Me.nbxGridMat, _
                       Me.nbxGridContratasHoras, _
                       Me.nbxGridContratasParadas, _
                       Me.nbxGridContratasImpParadas, _
                       Me.nbxGridContratasMOD, _
                       Me.nbxGridContratasMat, _
                       Me.nbxGridContratasGastos, _
                       Me.nbxGridContratas, _
                       Me.nbxGridGastos, _
                       Me.nbxGridMODCtlHoras, _
                       Me.nbxGridMODCtlParada, _
                       Me.nbxGridMODCtlImpParada, _
                       Me.nbxGridMODCtlImp, _
                       Me.nbxGridMODCtl, _
                       Me.nbxGridMatCtl, _
                       Me.nbxGridContratasCtlHoras, _
                       Me.nbxGridContratasCtlParadas, _
                       Me.nbxGridContratasCtlImpParadas, _
                       Me.nbxGridContratasCtlMOD, _
                       Me.nbxGridContratasCtlMat, _
                       Me.nbxGridContratasCtlGastos, _
                       Me.nbxGridContratasCtl, _
                       Me.nbxGridGastosCtl, _
                       Me.txtDireccion, Me.txtPoblacion, Me.txtProvincia, _
                       Me.CmbEstado, _
                       Me.nbxTotalMODPrev, _
                       Me.nbxTotalContrataPrev, Me.nbxTotalMatPrev, Me.nbxTotalGastosPrev, _
                       Me.nbxTotalParadaPrev, Me.nbxTotalPrev, Me.nbxTotalMODHorasPrev, _
                       Me.nbxTotalContrataHorasPrev, Me.nbxTotalParadaHorasPrev, Me.nbxTotalHorasPrev, _
                       Me.nbxTotalMODReal, Me.nbxTotalContrataReal, Me.nbxTotalMatReal, _
                       Me.nbxTotalGastosReal, Me.nbxTotalParadaReal, Me.nbxTotalReal, _
                       Me.nbxTotalMODHorasReal, Me.nbxTotalContrataHorasReal, _
                       Me.nbxTotalParadaHorasReal, Me.nbxTotalHorasReal)
        ' The currency can be changed only while the row is new and unsaved, that is, while its
        ' RowState is Added.
        AdvMoneda.Enabled = Me.CurrentRow.RowState = DataRowState.Added
    End Sub

    'Tratan los defaultvalues de las columnas del grid con Fecha y dtp.
    Private Sub ClbFechaControl_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaControl.ValueChanged
        ' New control lines take the control date as their default start date and, where the grid
        ' has one, end date.
        GridManoObraCtrl.Columns("Fecha").DefaultValue = Me.ClbFechaControl.Value
        GridManoObraCtrl.Columns("FechaFin").DefaultValue = Me.ClbFechaControl.Value

        GridMaterialesCtrl.Columns("Fecha").DefaultValue = Me.ClbFechaControl.Value

        GridContratasCtrl.Columns("Fecha").DefaultValue = Me.ClbFechaControl.Value
        GridContratasCtrl.Columns("FechaFin").DefaultValue = Me.ClbFechaControl.Value

        GridGastosCtrl.Columns("Fecha").DefaultValue = Me.ClbFechaControl.Value

    End Sub

    ''' <summary>
    ''' Hides the control date on every tab change. "Resumen" recomputes the summary totals, and the
    ''' other two tabs forward to their inner tab's click handler.
    ''' </summary>
    Private Sub TabOT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabOT.Click
        ClbFechaControl.Visible = False
        Select Case TabOT.SelectedTab.Key
            Case "Resumen"
                CalculaTotalesResumen()
            Case "Previstos"
                TabPrevistos_Click(TabPrevistos, New EventArgs())
            Case "Control"
                TabControl_Click(TabControl, New EventArgs)
        End Select
    End Sub
    ''' <summary>
    ''' For existing records, the per-grid total routines are called first, before their nbxGrid
    ''' boxes are read into the summary. New records get all summary boxes set to zero instead.
    ''' </summary>
    Private Sub CalculaTotalesResumen()
        Dim ctrl As System.Windows.Forms.Control

        If Me.RecordsState <> Engine.UI.RecordsState.AddNew Then

            TotalesManoObraPrevisto(GridManoObra, New System.EventArgs)
            TotalesMaterialesPrevisto(GridMateriales, New System.EventArgs)
            TotalesContratasPrevisto(GridContratas, New System.EventArgs)
            TotalesGastosPrevisto(GridGastos, New System.EventArgs)

            TotalesManoObraControl(GridManoObraCtrl, New System.EventArgs)
            TotalesMaterialesControl(GridMaterialesCtrl, New System.EventArgs)
            TotalesContratasControl(GridContratasCtrl, New System.EventArgs)
            TotalesGastosControl(GridGastosCtrl, New System.EventArgs)

            'Pestaña Resumen Previsto
            nbxTotalMODPrev.Value = nbxGridMODImp.Value
            nbxTotalMODHorasPrev.Value = nbxGridMODHoras.Value

            ' The contract amount is summed directly from the ImporteA column of the grid rather
            ' than read from a total box.
            nbxTotalContrataPrev.Value = GridContratas.GetTotal(GridContratas.Columns("ImporteA"), Janus.Windows.GridEX.AggregateFunction.Sum)
            nbxTotalContrataHorasPrev.Value = nbxGridContratasHoras.Value

            nbxTotalMatPrev.Value = nbxGridMat.Value
            nbxTotalGastosPrev.Value = nbxGridGastos.Value

            ' Stoppage totals join labour and contract stoppages. For example, 100 from labour and
            ' 50 from contracts give 150; the hours are added the same way.
            nbxTotalParadaPrev.Value = CDbl(nbxGridMODImpParada.Value) + CDbl(nbxGridContratasImpParadas.Value)
            nbxTotalParadaHorasPrev.Value = CDbl(nbxGridMODParada.Value) + CDbl(nbxGridContratasParadas.Value)

            '-----Pestaña Resumen Control-------------------------------------------------------------------------------------------------
            nbxTotalMODReal.Value = nbxGridMODCtlImp.Value
            nbxTotalMODHorasReal.Value = nbxGridMODCtlHoras.Value

            nbxTotalContrataReal.Value = GridContratasCtrl.GetTotal(GridContratasCtrl.Columns("ImporteA"), Janus.Windows.GridEX.AggregateFunction.Sum)
            nbxTotalContrataHorasReal.Value = nbxGridContratasCtlHoras.Value

            nbxTotalMatReal.Value = nbxGridMatCtl.Value
            nbxTotalGastosReal.Value = nbxGridGastosCtl.Value

            nbxTotalParadaReal.Value = CDbl(nbxGridMODCtlImpParada.Value) + CDbl(nbxGridContratasCtlImpParadas.Value)
            nbxTotalParadaHorasReal.Value = CDbl(nbxGridMODCtlParada.Value) + CDbl(nbxGridContratasCtlParadas.Value)

            'Pestaña Resumen general
            nbxTotalPrev.Value = CDbl(nbxTotalMODPrev.Value) + CDbl(nbxTotalContrataPrev.Value) + CDbl(nbxTotalMatPrev.Value) + CDbl(nbxTotalGastosPrev.Value) + CDbl(nbxTotalParadaPrev.Value)
            ' Hours total adds labour, contract and stoppage hours only, since materials and
            ' expenses carry no hours. For example, 8 + 4 + 1 gives 13.
            nbxTotalHorasPrev.Value = CDbl(nbxTotalMODHorasPrev.Value) + CDbl(nbxTotalContrataHorasPrev.Value) + CDbl(nbxTotalParadaHorasPrev.Value)

            ' The real grand total adds the same five amounts as the planned one, so the two stay
            ' comparable.
            nbxTotalReal.Value = CDbl(nbxTotalMODReal.Value) + CDbl(nbxTotalContrataReal.Value) + CDbl(nbxTotalMatReal.Value) + CDbl(nbxTotalGastosReal.Value) + CDbl(nbxTotalParadaReal.Value)
            nbxTotalHorasReal.Value = CDbl(nbxTotalMODHorasReal.Value) + CDbl(nbxTotalContrataHorasReal.Value) + CDbl(nbxTotalParadaHorasReal.Value)
        Else
            ' Type matching uses the exact full name, so a control of a type derived from
            ' NumericTextBox is not reset.
            For Each ctrl In TabPageResumen.Controls
                If ctrl.GetType().FullName = "Cyrinex.Expertis.Engine.UI.NumericTextBox" Then CType(ctrl, Engine.UI.NumericTextBox).Value = 0
            Next
        End If
    End Sub

    Private Sub AdvActivo_SetPredefinedFilter(ByVal sender As Object, ByVal e As UI.AdvSearchFilterEventArgs) Handles AdvActivo.SetPredefinedFilter
        ' The asset search offers only assets with Padre set to True.
        e.Filter.Add("Padre", FilterOperator.Equal, True, FilterType.Boolean)
    End Sub

    Private Sub AdvActivoComp_SetPredefinedFilter(ByVal sender As Object, ByVal e As UI.AdvSearchFilterEventArgs) Handles AdvActivoComp.SetPredefinedFilter
        ' Component search is limited to the chosen asset; with no asset entered, no filter is
        ' added.
        If Length(AdvActivo.Text) > 0 Then e.Filter.Add("IDActivo", FilterOperator.Equal, Me.AdvActivo.Text, FilterType.String)
    End Sub

    Private Sub AdvPreventivo_SetPredefinedFilter(ByVal sender As Object, ByVal e As UI.AdvSearchFilterEventArgs) Handles AdvPreventivo.SetPredefinedFilter
        ' Preventive search follows the same rule: limited to the chosen asset when one is
        ' entered, unfiltered otherwise.
        If Length(AdvActivo.Text) > 0 Then e.Filter.Add("IDActivo", FilterOperator.Equal, Me.AdvActivo.Text, FilterType.String)
    End Sub


#End Region

End Class
