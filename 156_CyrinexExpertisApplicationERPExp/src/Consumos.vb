' Lists pending sales-order lines so the user can check them, set a quantity for each, and turn
' the checked lines into consumption delivery notes. Search filters feed QueryExecuting, and the
' grid events check and convert each quantity. An amount above a line's pending quantity can be
' spread over other lines for the same article, warehouse and client. Lot and serial breakdowns
' are kept per IDLineaPedido in the two dialogs' collections, and CrearAlbaranConsumo reads them
' when it builds the delivery notes. Option Compare Text makes string comparisons
' case-insensitive, which includes the column-key checks below.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.FilterOperator
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.[Shared]
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class Consumos
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    ''' <summary>
    ''' Lot dialog for the grid. Its LoteCollection holds each line's lot breakdown, keyed by
    ''' IDLineaPedido, and is filled either by the dialog or by ProcesarLinea. AlbaranesConsumir
    ''' reads it, and it is cleared after a successful generation. It is declared WithEvents so that
    ''' mLotes_ShowLotesDialog can preset the quantity.
    ''' </summary>
    Private WithEvents mLotes As LoteStockableUserDialog
    ''' <summary>
    ''' Serial-number dialog. AlbaranesConsumir reads its SerieCollection per IDLineaPedido for
    ''' lines where NSerieObligatorio is set.
    ''' </summary>
    Public mSeries As NSerieStockableUserDialog

    Const INIT_CMDTAG As Long = 1000
    Const SEPARADOR As Long = 5000

    ''' <summary>
    ''' Entity name that FwiContador_SetPredefinedFilter uses to limit the counter search.
    ''' </summary>
    Private Const FwEntidad As String = "AlbaranVentaCabecera"
    Private mblnAviso As Boolean
    Private mblnPreparacion As Boolean

    Private Structure udtRepartoLotes
        Public dblQRepartida As Double
        Public dtDesglose As DataTable
    End Structure

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' Both dialogs are bound to the grid and read the current row's quantity from
        ' CantidadMarca1 and its warehouse from IDAlmacenEnvio.
        mLotes = New LoteStockableUserDialog
        mLotes.Text = "CONSUMOS"
        mLotes.ClaseMovimiento = ClaseMovimiento.EntradaSalida
        mLotes.DataSource = Me.Grid
        mLotes.DataSchema.Cantidad = "CantidadMarca1"
        mLotes.DataSchema.IDAlmacen = "IDAlmacenEnvio"

        mSeries = New NSerieStockableUserDialog
        mSeries.Text = "CONSUMOS"
        mSeries.ClaseMovimiento = ClaseMovimiento.EntradaSalida

        mSeries.DataSource = Me.Grid
        mSeries.DataSchema.Cantidad = "CantidadMarca1"
        mSeries.DataSchema.IDAlmacen = "IDAlmacenEnvio"
        mSeries.UsarColumnaSeleccion = True
        ' These defaults match the positive-quantity branch in Grid_KeyDown and
        ' Grid_ColumnButtonClick, which reconfigure the dialog before each time they show it.
        mSeries.ValorPorDefectoSeleccionEstado = "4"
        mSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
        mSeries.ModoRecuentoSalidas = ModoRecuentoSalidas.LeerMovimientosPorDocumento

        ' Stays DBNull until Consumos_Load calls InitFilterCriteria, which sets it to 0.
        Me.txtPendiente.Value = DBNull.Value
    End Sub

    ''' <summary>
    ''' Picks the button shown on the CantidadMarca1 cell for the row being edited. A lot-managed
    ''' article gets image 0, a mandatory-serial article gets image 1, and any other row gets no
    ''' button. When a row has both flags, lots take precedence.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        'Visualizacion del BOTON EN LA CANTIDAD 1
        Dim blnStockPorLotes As Boolean = Me.Grid.GetValue("GestionStockPorLotes")
        If blnStockPorLotes Then
            Me.Grid.Columns("CantidadMarca1").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
            Me.Grid.Columns("CantidadMarca1").ButtonDisplayMode = Janus.Windows.GridEX.CellButtonDisplayMode.MouseOver
            Me.Grid.Columns("CantidadMarca1").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
            Me.Grid.Columns("CantidadMarca1").ButtonImage = Icons.Images(0)
        Else
            Dim blnNSerieObligatorio As Boolean = Me.Grid.GetValue("NSerieObligatorio")
            If blnNSerieObligatorio Then
                Me.Grid.Columns("CantidadMarca1").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                Me.Grid.Columns("CantidadMarca1").ButtonDisplayMode = Janus.Windows.GridEX.CellButtonDisplayMode.MouseOver
                Me.Grid.Columns("CantidadMarca1").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
                Me.Grid.Columns("CantidadMarca1").ButtonImage = Icons.Images(1)
            Else
                Me.Grid.Columns("CantidadMarca1").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            End If
        End If
    End Sub

    Public Sub CargarMantenimientoAlbaranes(ByVal strAlbaran As String)
        ' The form is closed first so that reopening it applies the new IDAlbaran filter instead
        ' of leaving the earlier record on screen.
        If ExpertisApp.IsFormOpen("MALB") Then
            ExpertisApp.CloseForm("MALB")
        End If
        ExpertisApp.OpenForm("MALB", New NumberFilterItem("IDAlbaran", FilterOperator.Equal, strAlbaran))
    End Sub

    Private Sub FwiContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiContador.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("Entidad", FilterOperator.Equal, FwEntidad))
    End Sub
    ''' <summary>
    ''' Opens the shipping-address dialog only when the click hits a cell of the IDDireccionEnvio
    ''' column on a valid row.
    ''' </summary>
    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        With Grid
            If (.Row <> -1) Then
                Dim ga As Janus.Windows.GridEX.GridArea = .HitTest()
                If (ga = Janus.Windows.GridEX.GridArea.Cell Or ga = Janus.Windows.GridEX.GridArea.RecordPlusHeader) Then
                    Dim ggc As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                    If (Not IsNothing(ggc)) Then
                        Dim strKey As String = ggc.Key
                        If (strKey = "IDDireccionEnvio") Then
                            AbrirFormDireccionEnvio()
                        End If
                    End If
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Passes the row's client and current address to the dialog, using 0 when the address is null.
    ''' The order header is updated through PedidoVentaCabecera only if the user confirms, the new
    ''' ID is positive and it differs from the grid value.
    ''' </summary>
    Private Sub AbrirFormDireccionEnvio()
        Dim frm As New frmDireccionEnvio
        With Grid
            frm.mstrIDCliente = .Value("IDCliente") & String.Empty
            frm.mlngIDDireccion = Nz(.Value("IDDireccionEnvio"), 0)
            frm.ShowDialog()
            If frm.mResultado = MsgBoxResult.Ok Then
                Dim lngIDDireccion As Integer = frm.mlngIDDireccion
                If lngIDDireccion > 0 Then
                    If .Value(.Columns("IDDireccionEnvio").Index) <> lngIDDireccion Then
                        Dim bpc As New PedidoVentaCabecera
                        Dim dt As DataTable = bpc.SelOnPrimaryKey(.Value("IDPedido"))
                        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                            dt.Rows(0)("IDDireccionEnvio") = lngIDDireccion
                            bpc.Update(dt)
                            ' Execute requeries the grid, which moves the current row, so the row
                            ' index is saved here and restored afterwards.
                            Dim intRow As Integer = Me.Grid.Row
                            Execute()
                            Me.Grid.Row = intRow
                        End If
                    End If
                End If
            End If
        End With
    End Sub
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            ' Lines that cannot be shipped are shown with the NoExpedible style, and
            ' AlbaranesConsumir still includes them if they are checked.
            If Not Nz(e.Row.Cells("Expedible").Value, False) Then
                e.Row.RowStyle = Me.Grid.FormatStyles("NoExpedible")
            End If
            ' A missing or zero FactorConversion marks both quantity cells, because
            ' Grid_CellUpdated converts between them only when the factor is nonzero.
            If Nz(e.Row.Cells("FactorConversion").Value, 0) = 0 Then
                e.Row.Cells("CantidadMarca1").FormatStyle = Me.Grid.FormatStyles("FormatoSinFactor")
                e.Row.Cells("CantidadMarca2").FormatStyle = Me.Grid.FormatStyles("FormatoSinFactor")
            End If
        End If
    End Sub

    Private Sub Grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid.KeyDown
        ' F4 without Shift on the CantidadMarca1 column opens the same dialogs as the cell button
        ' in Grid_ColumnButtonClick.
        If (Not e.Shift And e.KeyCode() = Keys.F4) Then
            If Me.Grid.Col = Me.Grid.Columns("CantidadMarca1").Position Then
                Dim blnStockPorLotes As Boolean = Me.Grid.GetValue("GestionStockPorLotes")
                If blnStockPorLotes Then
                    mLotes.ShowDialog(Me.Grid.GetValue("IDLineaPedido"))
                Else
                    Dim blnNSerieObligatorio As Boolean = Me.Grid.GetValue("NSerieObligatorio")
                    If blnNSerieObligatorio Then
                        ' The serial dialog opens only when a quantity has been entered. A
                        ' negative quantity looks for units with Baja set and drops the warehouse
                        ' filter. A positive quantity looks for available units in the line's
                        ' warehouse. A zero quantity matches neither branch, so the dialog opens
                        ' with whatever settings were used last.
                        If Length(Me.Grid.GetValue("CantidadMarca1")) > 0 Then
                            If Me.Grid.GetValue("CantidadMarca1") < 0 Then
                                mSeries.ValorPorDefectoSeleccionEstado = "0"
                                mSeries.Filtro.Clear()
                                mSeries.Filtro.Add(New BooleanFilterItem("Baja", True))
                                mSeries.ModoRecuentoSalidas = ModoRecuentoSalidas.LeerMovimientosAlbaranVentaLinea
                                mSeries.UsarColumnaSeleccion = True
                                mSeries.FiltroPorAlmacen = False
                            ElseIf Me.Grid.GetValue("CantidadMarca1") > 0 Then
                                mSeries.Filtro.Clear()
                                mSeries.ValorPorDefectoSeleccionEstado = "4"
                                mSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
                                mSeries.ModoRecuentoSalidas = ModoRecuentoSalidas.LeerMovimientosAlbaranVentaLinea
                                mSeries.UsarColumnaSeleccion = True
                                mSeries.FiltroPorAlmacen = True
                            End If
                            mSeries.ShowDialog(Me.Grid.GetValue("IDLineaPedido"))
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same decision tree as Grid_KeyDown, started by the cell button instead of F4.
    ''' </summary>
    Private Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnButtonClick
        If e.Column.Key = "CantidadMarca1" Then
            Dim blnStockPorLotes As Boolean = Me.Grid.GetValue("GestionStockPorLotes")
            If blnStockPorLotes Then
                mLotes.ShowDialog(Me.Grid.GetValue("IDLineaPedido"))
            Else
                Dim blnNSerieObligatorio As Boolean = Me.Grid.GetValue("NSerieObligatorio")
                If blnNSerieObligatorio Then
                    If Length(Me.Grid.GetValue("CantidadMarca1")) > 0 Then
                        If Me.Grid.GetValue("CantidadMarca1") < 0 Then
                            mSeries.ValorPorDefectoSeleccionEstado = "0"
                            mSeries.Filtro.Clear()
                            mSeries.Filtro.Add(New BooleanFilterItem("Baja", True))
                            mSeries.ModoRecuentoSalidas = ModoRecuentoSalidas.LeerMovimientosAlbaranVentaLinea
                            mSeries.UsarColumnaSeleccion = True
                            mSeries.FiltroPorAlmacen = False
                        ElseIf Me.Grid.GetValue("CantidadMarca1") > 0 Then
                            mSeries.Filtro.Clear()
                            mSeries.ValorPorDefectoSeleccionEstado = "4"
                            mSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
                            mSeries.ModoRecuentoSalidas = ModoRecuentoSalidas.LeerMovimientosAlbaranVentaLinea
                            mSeries.UsarColumnaSeleccion = True
                            mSeries.FiltroPorAlmacen = True
                        End If
                        mSeries.ShowDialog(Me.Grid.GetValue("IDLineaPedido"))
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Grid_CheckingRecord(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckingEventArgs) Handles Grid.CheckingRecord
        ' Checking a line copies its delivery date into CantidadMarcaFecha2 and, by default, fills
        ' both quantities with the full pending amounts.
        If e.CheckState = Cyrinex.Expertis.Engine.UI.CheckStates.Checked Then
            e.Row.Cells("CantidadMarcaFecha2").Value = e.Row.Cells("FechaEntrega").Value
            ' While RepartirCantidad is running, ProcesarLinea sets the quantity itself, so the
            ' pending amount must not overwrite it here.
            If Not Me.BlnRepartiendo Then
                e.Row.Cells("CantidadMarca1").Value = e.Row.Cells("Pendiente").Value
                e.Row.Cells("CantidadMarca2").Value = e.Row.Cells("PendienteXFactor").Value
            End If
        End If
    End Sub

    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        Select Case e.Column.Key
            Case "CantidadxFactor"
                ' Non-numeric input is silently reverted to the cell's previous value instead of
                ' being rejected.
                If Not IsNumeric(e.Value) Then
                    e.Value = e.InitialValue
                End If
            Case "CantidadMarcaFecha2"
                ' An empty date is accepted, and AlbaranesConsumir then falls back to FechaEntrega
                ' or today's date.
                If Len(e.Value & Nothing) > 0 Then
                    If Not IsDate(e.Value) Then
                        e.Cancel = True
                        ExpertisApp.GenerateMessage("La Fecha no es válida.")
                    End If
                End If
            Case "CantidadMarca1"
                If Not IsNumeric(e.Value) Then
                    e.Value = e.InitialValue
                End If
                Dim dblCantidad As Double = e.Value
                Dim dblStockFisico As Double = Nz(Grid.GetValue("StockFisico"), 0)
                Dim blnStockPorLotes As Boolean = Me.Grid.GetValue("GestionStockPorLotes")
                ' Only lot-managed articles are checked against physical stock, with a null
                ' StockFisico read as 0. For example, with stock 10 an entry of 12 is cancelled.
                ' For other articles the quantity is not checked.
                If blnStockPorLotes Then
                    If dblCantidad > dblStockFisico Then
                        e.Cancel = True
                        ExpertisApp.GenerateMessage("No hay suficiente stock físico.")
                    End If
                End If
        End Select
    End Sub

    Private Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated
        Dim dblPendienteRestante As Double
        If e.Column.Key = "CantidadMarca1" Then
            If IsNumeric(Me.Grid.GetValue("CantidadMarca1")) Then
                ' Derives the second quantity through FactorConversion. For example, 5 units with
                ' a factor of 12 gives 60.
                If Nz(Me.Grid.GetValue("FactorConversion"), 0) <> 0 Then
                    Me.Grid.Value("CantidadMarca2") = Nz(Me.Grid.GetValue("CantidadMarca1"), 0) * Me.Grid.GetValue("FactorConversion")
                End If
                ' Any excess over the pending quantity can be distributed. For example, with
                ' Pendiente 8 and an entry of 11, 3 is offered to RepartirCantidad.
                dblPendienteRestante = Me.Grid.GetValue("CantidadMarca1") - Me.Grid.GetValue("Pendiente")
                If dblPendienteRestante > 0 Then
                    If ExpertisApp.GenerateMessage("La cantidad introducida supera la cantidad pendiente. ¿Desea repartir la cantidad restante?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                        RepartirCantidad(dblPendienteRestante)
                    End If
                End If
                ' After any distribution, the date is reset to FechaEntrega. When Factor is
                ' nonzero, CantidadMarca2 is recomputed with Factor, which replaces the value set
                ' through FactorConversion above.
                Me.Grid.SetValue("CantidadMarcaFecha2", Me.Grid.GetValue("FechaEntrega"))
                If Me.Grid.GetValue("Factor") <> 0 Then
                    Me.Grid.SetValue("CantidadMarca2", Nz(Me.Grid.GetValue("CantidadMarca1"), 0) * Me.Grid.GetValue("Factor"))
                End If
            End If
        End If

        If e.Column.Key = "CantidadMarca2" Then
            If IsNumeric(Me.Grid.GetValue("CantidadMarca2")) Then
                If Nz(Me.Grid.GetValue("FactorConversion"), 0) <> 0 Then
                    ' Reverse conversion from the second quantity, for example 60 / 12 = 5.
                    Me.Grid.Value("CantidadMarca1") = Nz(Me.Grid.GetValue("CantidadMarca2"), 0) / Me.Grid.GetValue("FactorConversion")
                End If
            End If
        End If
    End Sub

    Private Sub FwiIdAlmacen_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiIdAlmacen.SetPredefinedFilter
        e.Filter.Add(New BooleanFilterItem("Activo", FilterOperator.Equal, True))
    End Sub

    Private Sub Consumos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped at design time. LoadERPSettings fills the year combo before the current year is
        ' selected in it.
        If Not DesignMode Then
            LoadERPSettings()
            LoadContadorPorDefecto()
            LoadEnums()
            LoadToolbarActions()
            LoadGridActions()
            InitFilterCriteria()
            ' The selected year limits the order-number lookups through
            ' FwiPedidoDesde_Hasta_SetPredefinedFilter.
            Me.cbxAño.Value = Date.Today.Year
        End If
    End Sub
    Private Sub LoadERPSettings()
        Dim par As New Business.General.Parametro
        mblnAviso = par.PermisoExpedicion()
        mblnPreparacion = par.PermisoAlbaran()
        RellenarComboAños(Me.cbxAño)
    End Sub
    Private Sub LoadContadorPorDefecto()
        ' The default counter comes from the user's management centre for the delivery-note
        ' expedition entity, and it is later passed to the generation process.
        Me.FwiContador.Text = ExpertisApp.ExecuteTask( _
                AddressOf Business.Negocio.CentroGestion.GetContadorPredeterminadoCGestionUsuario, _
                Business.Negocio.CentroGestion.ContadorEntidad.ExpedicionAlbaranes)
    End Sub
    Private Sub LoadToolbarActions()
        ' The toolbar entry that starts the whole generation flow in CrearAlbaranConsumo.
        Me.FormActions.Add("Generar Albarán de Consumo", New Engine.UI.ActionProcedure(AddressOf CrearAlbaranConsumo), Engine.UI.ExpertisApp.GetIcon("xAlbaranesVenta.ico"))
    End Sub
    Private Sub LoadEnums()
        Me.FwiEstado.DataSource = New Cyrinex.Expertis.Engine.UI.EnumData("enumpvlEstado")
        Me.FwiConfirmado.DataSource = New Cyrinex.Expertis.Engine.UI.EnumData("enumBoolean")
        Me.fwiArticuloPorLotes.DataSource = New Cyrinex.Expertis.Engine.UI.EnumData("enumBoolean")
        Me.fwiNSerie.DataSource = New Cyrinex.Expertis.Engine.UI.EnumData("enumBoolean")
    End Sub
    Private Sub LoadGridActions()
        With Me.Grid
            .Actions.Add("Ver Pedido", _
                New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf Me.VerPedido), _
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xPedidosVenta.ico"))
            .Actions.Add("Ver Disponibilidad", _
                New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf Me.VerDisponibilidad), _
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xDisponibilidad.ico"))
        End With
    End Sub
    Private Sub VerPedido()
        If ExpertisApp.IsFormOpen("MPED") Then
            ExpertisApp.CloseForm("MPED")
        End If
        ExpertisApp.OpenForm("MPED", New NumberFilterItem("IdPedido", FilterOperator.Equal, Me.Grid.Value(Me.Grid.Columns("IdPedido").Index)))

    End Sub
    Private Sub VerDisponibilidad()
        ' The availability form receives the current row's article, description and warehouse
        ' through a Hashtable.
        Dim hsDatosEntrada As New Hashtable
        hsDatosEntrada("IDArticulo") = Me.Grid.Value("IdArticulo")
        hsDatosEntrada("DescArticulo") = Me.Grid.Value("DescArticulo")
        hsDatosEntrada("IDAlmacen") = Me.Grid.Value("IDAlmacen")
        ExpertisApp.OpenForm("DISP", Nothing, hsDatosEntrada)
    End Sub
    Private Sub InitFilterCriteria()
        Me.FwiFechaAlbaran.Value = Date.Today
        Me.FwiConfirmado.Value = enumBoolean.Todos
        ' Pendiente 0 together with the GreaterThan filter in Consumos_QueryExecuting means that,
        ' by default, only lines with some quantity still pending are listed.
        Me.txtPendiente.Value = 0
        Me.fwiArticuloPorLotes.Value = enumBoolean.Todos
        Me.fwiNSerie.Value = enumBoolean.Todos
    End Sub
    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        ' After the base class clears the filters, the defaults are restored and the delivery date
        ' range is left empty.
        MyBase.OnFilterClearing(e)
        InitFilterCriteria()
        Me.FwiFechaDesde.TextBox.Clear()
        Me.FwiFechaHasta.TextBox.Clear()
    End Sub

    Private Sub Consumos_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        With e.Filter
            .Add("IDCliente", Equal, Me.FwiIdCliente.Text, FilterType.[String])
            .Add("IdArticulo", Equal, Me.FwiIdArticulo.Text, FilterType.[String])
            .Add("RefCliente", Equal, Me.FwiRefCliente.Text, FilterType.[String])
            .Add("IDAlmacen", Equal, Me.FwiIdAlmacen.Text, FilterType.[String])
            ' The order-number and delivery-date ranges include both ends.
            .Add("IDPedido", GreaterOrEqual, Me.FwiPedidoDesde.Value, FilterType.[Numeric])
            .Add("IDPedido", LessOrEqual, Me.fwiPedidoHasta.Value, FilterType.[Numeric])
            .Add("FechaEntrega", GreaterOrEqual, Me.FwiFechaDesde.Value, FilterType.[Date])
            .Add("FechaEntrega", LessOrEqual, Me.FwiFechaHasta.Value, FilterType.[Date])
            .Add("Pendiente", GreaterThan, Me.txtPendiente.Value, FilterType.[Numeric])
            .Add("Estado", Equal, Me.FwiEstado.Value, FilterType.[Numeric])
            If Me.FwiConfirmado.Value <> enumBoolean.Todos Then
                .Add("Confirmado", FilterOperator.Equal, Me.FwiConfirmado.Value, FilterType.[Numeric])
            End If
            If Me.fwiArticuloPorLotes.Value <> enumBoolean.Todos Then
                .Add("GestionStockPorLotes", FilterOperator.Equal, Me.fwiArticuloPorLotes.Value, FilterType.[Numeric])
            End If
            If Me.fwiNSerie.Value <> enumBoolean.Todos Then
                .Add("NSerieObligatorio", FilterOperator.Equal, Me.fwiNSerie.Value, FilterType.[Numeric])
            End If

        End With
    End Sub

    ''' <summary>
    ''' Runs these checks in order, and any failure stops the run with a message: rows exist, no
    ''' unsaved edits, a valid delivery-note date, at least one checked line, and at least one built
    ''' line. The user must then confirm before the generation process runs.
    ''' </summary>
    Private Sub CrearAlbaranConsumo()
        If Grid.RowCount > 0 Then
            If Me.Grid.DataChanged Then
                ExpertisApp.GenerateMessage("Existen actualizaciones pendientes.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            If Not IsDate(Me.FwiFechaAlbaran.Value) Then
                ExpertisApp.GenerateMessage("La fecha de albarán no es válida.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            Dim dtMarcados As DataTable = CheckedRecords
            If dtMarcados Is Nothing OrElse dtMarcados.Rows.Count = 0 Then
                ExpertisApp.GenerateMessage("No hay líneas para actualizar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            Dim lngCGestion As String = Me.FwiContador.Text
            Dim par As New Business.General.Parametro
            ' The delivery-note type used for consumption is read from the ERP parameters.
            Dim StrIDTiposAlbaran As String = par.TipoAlbaranDeConsumo()
            Dim arrAvos As CrearAlbaranVentaInfo() = AlbaranesConsumir(dtMarcados)
            If arrAvos.Length = 0 Then
                ExpertisApp.GenerateMessage("No hay pedidos para actualizar. Compruebe que las líneas seleccionadas son expedibles.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            If ExpertisApp.GenerateMessage("Se va a proceder a la Generación de Albaranes de las líneas seleccionadas. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                ' The process receives the built lines, the counter, the note date, the
                ' consumption note type and the Consumo expedition kind.
                Dim dpa As New Business.Negocio.DataPrcAlbaranar(arrAvos, Me.FwiContador.Text, Me.FwiFechaAlbaran.Value, StrIDTiposAlbaran, Business.BusinessEnum.enumTipoExpedicion.Consumo)
                Dim e As New Engine.BE.DataEngine
                Dim alg As AlbaranLogProcess = e.RunProcess(GetType(Business.Negocio.PrcAlbaranarPedidosVenta), dpa)
                Me.Cursor = Cursors.Default

                ' When a log comes back, lines are unchecked, the grid is requeried from its
                ' position and the log is shown. Lot breakdowns are then cleared so they do not
                ' carry over to the next generation.
                If Not alg Is Nothing Then
                    UnCheckAllRecords()
                    RetrieveData(Engine.DataProviderActions.RequeryFromPosition)
                    TratarLog(alg, enumTipoDocumentoCreado.Albaran, True, True)
                    Me.mLotes.LoteCollection.Clear()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds one CrearAlbaranVentaInfo per checked row, in row order. The delivery date is taken
    ''' from CantidadMarcaFecha2, then FechaEntrega, then today. Lots take precedence over serials.
    ''' With a null or empty table it returns Nothing, and CrearAlbaranConsumo only calls it after
    ''' checking for rows.
    ''' </summary>
    Private Function AlbaranesConsumir(ByVal dtMarcados As DataTable) As CrearAlbaranVentaInfo()
        If Not dtMarcados Is Nothing AndAlso dtMarcados.Rows.Count > 0 Then
            Dim AvoAcum(-1) As CrearAlbaranVentaInfo
            For Each row As DataRow In dtMarcados.Rows
                Dim iav As New CrearAlbaranVentaInfo
                iav.IDLinea = row("IDLineaPedido")
                iav.IDPedido = row("IDPedido")
                iav.Cantidad = row("CantidadMarca1")
                iav.CantidadUD = row("CantidadMarca2")
                iav.IDCliente = row("IDCliente")
                If IsDate(row("CantidadMarcaFecha2")) Then
                    iav.FechaEntregaModificado = row("CantidadMarcaFecha2")
                Else
                    If IsDate(row("FechaEntrega")) Then
                        iav.FechaEntregaModificado = row("FechaEntrega")
                    Else
                        iav.FechaEntregaModificado = Date.Today
                    End If
                End If
                If row("GestionStockPorLotes") Then
                    iav.Lotes = Me.mLotes.LoteCollection.GetDataTable(row("IDLineaPedido"))
                Else
                    If row("NSerieObligatorio") Then
                        iav.Series = mSeries.SerieCollection.GetDataTable(row("IDLineaPedido"))
                    End If
                End If
                ' The array starts empty with an upper bound of -1 and grows by one slot per row.
                ReDim Preserve AvoAcum(UBound(AvoAcum) + 1)
                AvoAcum(UBound(AvoAcum)) = iav
            Next
            Return AvoAcum
        End If
    End Function
    ''' <summary>
    ''' True only while RepartirCantidad runs, so that Grid_CheckingRecord keeps the distributed
    ''' quantities.
    ''' </summary>
    Private BlnRepartiendo As Boolean
    ''' <summary>
    ''' Spreads an excess over the other grid lines with the same article, shipping warehouse and
    ''' client, earliest delivery date first. Each line takes up to its pending amount. For example,
    ''' an excess of 3 gives 2 to a line with Pendiente 2 and 1 to the next line with Pendiente 5.
    ''' </summary>
    Private Sub RepartirCantidad(ByVal QARepartir As Double)
        BlnRepartiendo = True
        Dim dblRepartida As Double
        Dim gr0 As Janus.Windows.GridEX.GridEXRow = Me.Grid.GetRow
        If QARepartir > 0 Then
            ' SI TODAVIA HAY CANTIDAD QARepartirA RECORREMOS TODAS LAS DEMÁS LÍNEAS CON EL MISMO ARTICULO, ALMACEN DE ENVIO Y CLIENTE. 
            Dim dvFwkGrid As New DataView(Me.Grid.DataSource)
            Dim flt As New Filter
            flt.Add(New StringFilterItem("IDArticulo", gr0.Cells("IDArticulo").Value))
            flt.Add(New StringFilterItem("IDAlmacenEnvio", gr0.Cells("IDAlmacenEnvio").Value))
            flt.Add(New StringFilterItem("IDCliente", gr0.Cells("IDCliente").Value))
            ' The filter is turned into an ADO RowFilter over the grid's data source, and sorting
            ' puts the earliest delivery dates first.
            dvFwkGrid.RowFilter = flt.Compose(New AdoFilterComposer)
            dvFwkGrid.Sort = "FechaEntrega"
            For Each drw As DataRowView In dvFwkGrid
                dblRepartida = 0
                If drw.Row("IDLineaPedido") <> gr0.Cells("IDLineaPedido").Value Then
                    ' Find also moves the grid's current row to the matching line, which is why
                    ' GetRow below returns that line and not the edited one.
                    If Me.Grid.Find(Me.Grid.Columns("IDLineaPedido"), Janus.Windows.GridEX.ConditionOperator.Equal, drw.Row("IDLineaPedido"), -1, 1) Then
                        If QARepartir > drw.Row("Pendiente") Then
                            QARepartir = QARepartir - drw.Row("Pendiente")
                            dblRepartida = drw.Row("Pendiente")
                        Else
                            dblRepartida = QARepartir
                            QARepartir = 0
                        End If
                    End If
                End If
                If dblRepartida > 0 Then
                    Dim gr As Janus.Windows.GridEX.GridEXRow = Me.Grid.GetRow
                    ' Checking the record raises Grid_CheckingRecord, and BlnRepartiendo stops it
                    ' from replacing the distributed quantity with the full pending amount.
                    Grid.CheckRecord(gr)
                    ProcesarLinea(gr, dblRepartida)
                End If
            Next
            ' The edited line keeps its own pending quantity plus anything left over. In the
            ' example, 8 + 0 = 8, but if no other line absorbed the excess it keeps 8 + 3 = 11.
            ProcesarLinea(gr0, gr0.Cells("Pendiente").Value + QARepartir)
            ' Restores the edited line as the current row, because Find moved the selection.
            Me.Grid.Row = gr0.Position
        End If
        BlnRepartiendo = False
    End Sub
    ''' <summary>
    ''' Writes the quantity to the row and to its matching entry in CheckedRecords, which is sorted
    ''' by IDLineaPedido so Find can locate it. For lot-managed articles it replaces the line's lot
    ''' breakdown with one distributed automatically by Lote.RepartirCantidades.
    ''' </summary>
    Private Sub ProcesarLinea(ByVal row As Janus.Windows.GridEX.GridEXRow, ByVal cantidad As Double)
        row.BeginEdit()
        row.Cells("CantidadMarca1").Value = cantidad
        row.EndEdit()
        Dim dvDictamen As New DataView(Me.Grid.CheckedRecords)
        dvDictamen.Sort = "IDLineaPedido"
        Dim pos As Integer = dvDictamen.Find(row.Cells("IDLineaPedido").Value)
        If pos >= 0 Then
            dvDictamen(pos).Row("CantidadMarca1") = cantidad
        End If
        If CType(row.Cells("GestionStockPorLotes").Value, Boolean) Then
            Me.mLotes.LoteCollection.RemoveAt(row.Cells("IDLineaPedido").Value)
            Dim lote As New Lote(row.Cells("IDArticulo").Value, row.Cells("IDAlmacenEnvio").Value)
            lote.Cantidad = cantidad
            lote.RepartirCantidades(Me.mLotes.ClaseMovimiento)
            mLotes.LoteCollection.Add(lote, row.Cells("IDLineaPedido").Value)
        End If
    End Sub
    ''' <summary>
    ''' Presets the lot dialog's total to CantidadMarca1 × Factor, treating a non-numeric quantity
    ''' as 0. For example, 4 × 2.5 gives 10.
    ''' </summary>
    Private Sub mLotes_ShowLotesDialog(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Application.ERP.CommonClasses.ShowDialogEventArgs) Handles mLotes.ShowLotesDialog
        Dim dblFactor As Double = Grid.Value("Factor")
        Dim dblCantidad As Double
        If IsNumeric(Grid.Value("CantidadMarca1")) Then dblCantidad = Grid.Value("CantidadMarca1")
        e.Desglose.Cantidad = dblCantidad * dblFactor
    End Sub

    Private Sub FwiPedidoDesde_Hasta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiPedidoDesde.SetPredefinedFilter, fwiPedidoHasta.SetPredefinedFilter
        ' When a year is selected, the order-number lookups only offer orders dated in that year.
        If Length(Me.cbxAño.Value) > 0 Then
            e.Filter.Add("YEAR(FechaPedido)", Me.cbxAño.Value)
        End If
    End Sub

End Class
