' Lists purchase delivery-note lines whose stock is still not updated, and lets the user update
' stock for the checked lines or break a line down into lots or serial numbers from its "Desglose"
' cell. The Load handler reads two parameters into fields and sets up the combos, actions and
' columns, and QueryExecuting turns the filter controls into the query. A click on "Desglose" goes
' through MostrarDesglose to Lotes or Series. Series can lead to NumerosDeSerie, which splits the
' line into one line per serial, saves and checks those lines, and may call AccionActualizarStock.
' The three stock dialogs are built once in the constructor, bound to Grid, and reused on every
' click. Option Compare Text makes string comparisons such as the column key test in Grid_Click
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.[Shared]

Public Class ActAlbaranCLinea

#Region " Windows Forms Designer "

    ''' <summary>
    ''' Builds the three stock dialogs once for the life of the form. Each one uses Grid as its data
    ''' source and QInterna as its quantity column, so it works on the grid's current row.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' mLotes is opened by Lotes only when a line has no lot rows yet. Its ReturningData and
        ' CloseLotesDialog events are handled at the end of this class.
        mLotes = New LoteStockableUserDialog
        mLotes.Text = "ALBARAN DE COMPRA"
        mLotes.ClaseMovimiento = ClaseMovimiento.AlbaranCompra
        mLotes.DataSource = Grid
        mLotes.DataSchema.Cantidad = "QInterna"
        mLotes.DataSchema.Cantidad2 = "QInterna2"

        ' mSeries takes incoming serials (AlbaranCompraIN). Series opens it for positive
        ' quantities, and NumerosDeSerie reads what was entered from its SerieCollection.
        mSeries = New NSerieStockableUserDialogIN
        mSeries.Text = "ALBARAN DE COMPRA"
        mSeries.ClaseMovimiento = ClaseMovimiento.AlbaranCompraIN
        mSeries.DataSource = Grid
        mSeries.DataSchema.Cantidad = "QInterna"

        ' mSeries2 selects existing serials and uses the AlbaranVenta movement class. Series
        ' resets its default state, counting mode, selection column and filter before each
        ' opening, so these values here are only the starting point.
        mSeries2 = New NSerieStockableUserDialog
        mSeries2.ClaseMovimiento = ClaseMovimiento.AlbaranVenta
        mSeries2.ValorPorDefectoSeleccionEstado = "5"
        mSeries2.ModoRecuentoSalidas = ModoRecuentoSalidas.Normal
        mSeries2.UsarColumnaSeleccion = True
        mSeries2.DataSource = Grid
        mSeries2.DataSchema.Cantidad = "QInterna"
    End Sub

#End Region

#Region " Propiedades privadas "

    ''' <summary>
    ''' When True, lot entry and serial splitting run a stock update themselves, with no need for
    ''' the toolbar action. LoadErpData sets it from the ActAutomaticaAlbVenta parameter.
    ''' </summary>
    Private mActualizacionAutomatica As Boolean
    Private WithEvents mLotes As LoteStockableUserDialog
    ''' <summary>
    ''' Controls whether the QInterna2 column is shown (see SettingDobleUnidad).
    ''' </summary>
    Private mblnSegundaUnidad As Boolean
    Private mSeries As NSerieStockableUserDialogIN
    Private mSeries2 As NSerieStockableUserDialog

#End Region

    ''' <summary>
    ''' Reads both parameters once per form load. It must run before SettingDobleUnidad, which reads
    ''' mblnSegundaUnidad.
    ''' </summary>
    Protected Overridable Sub LoadErpData()
        Dim p As New Parametro
        mblnSegundaUnidad = p.GestionDobleUnidad()
        mActualizacionAutomatica = p.ActAutomaticaAlbVenta()
    End Sub

    Protected Overridable Sub LoadEnums()
        cboLotes.DataSource = New EnumData("enumBoolean")
        cboNSerie.DataSource = New EnumData("enumBoolean")
    End Sub

    Protected Overridable Sub LoadToolbarActions()
        Me.FormActions.Add("Actualizar Stock", AddressOf AccionActualizarStock)
    End Sub

    ''' <summary>
    ''' Sends the checked lines to the server for a stock update and shows the per-line results. The
    ''' server task receives only the process ID from SaveServerChecks, so the checks must be saved
    ''' first. Afterwards the server checks are deleted, the grid is unchecked and the query runs
    ''' again. Because the query only returns SinActualizar lines, the lines just updated drop out
    ''' of the list. With nothing checked it only shows a message.
    ''' </summary>
    Private Sub AccionActualizarStock()
        Dim dt As DataTable
        Dim IDProcess As Guid
        Dim frm As DetalleActualizacionStock
        Dim StkUpdData() As StockUpdateData
        If Me.CheckedRecordsCount = 0 Then
            ExpertisApp.GenerateMessage("No hay líneas seleccionadas.")
        Else
            IDProcess = Grid.SaveServerChecks()
            dt = Me.CheckedRecords
            If dt.Rows.Count <> 0 Then
                StkUpdData = ExpertisApp.ExecuteTask(Of Guid, StockUpdateData())(AddressOf AlbaranCompraCabecera.ActualizarStockLineasAlbaran, IDProcess)
                frm = New DetalleActualizacionStock
                frm.DataSource = StkUpdData
                frm.ShowDialog()
                Grid.DeleteServerChecks()
                Me.UnCheckAllRecords()
                Me.ExecuteQuery.InvokeOnClick()
            End If
        End If
    End Sub

    Protected Overridable Sub LoadGridActions()
        Grid.Actions.Add("Ver Albarán", AddressOf VerAlbaran, ExpertisApp.GetIcon("xAlbaranCompra.ico", Nothing))
        Grid.Actions.Add("Ver Proveedor", AddressOf VerProveedor, ExpertisApp.GetIcon("xProveedores.ico", Nothing))
    End Sub

    ''' <summary>
    ''' Closes an already open MALBC form first, so the form opens again filtered on the current
    ''' row's IDAlbaran rather than staying on an earlier filter.
    ''' </summary>
    Public Sub VerAlbaran()
        If ExpertisApp.IsFormOpen("MALBC") Then ExpertisApp.CloseForm("MALBC")
        ExpertisApp.OpenForm("MALBC", New NumberFilterItem("IDAlbaran", FilterOperator.Equal, Grid.GetValue("IDAlbaran")), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same close-then-open pattern for the supplier of the current row.
    ''' </summary>
    Public Sub VerProveedor()
        If ExpertisApp.IsFormOpen("MPROV") Then ExpertisApp.CloseForm("MPROV")
        ExpertisApp.OpenForm("MPROV", New StringFilterItem("IDProveedor", FilterOperator.Equal, Grid.GetValue("IDProveedor")), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Does nothing if the query has no QInterna2 column. Otherwise the column is shown only under
    ''' double-unit management and is placed right after QInterna.
    ''' </summary>
    Protected Overridable Sub SettingDobleUnidad()
        If Grid.Columns.Contains("QInterna2") Then
            Grid.Columns("QInterna2").Visible = mblnSegundaUnidad
            Grid.Columns("QInterna2").Position = Grid.Columns("QInterna").Position + 1
        End If
    End Sub

    Protected Overridable Sub LoadInitFilterCriteria()
        cboLotes.Value = enumBoolean.Todos
        cboNSerie.Value = enumBoolean.Todos
    End Sub

    ''' <summary>
    ''' Subcontracting lines tied to a route order get no breakdown. For the rest, lot management
    ''' takes priority: a line with both flags set goes to Lotes. This matches the icon choice in
    ''' Grid_FormattingRow.
    ''' </summary>
    Protected Overridable Sub MostrarDesglose()
        If Not EsSubcontratacion() Then
            If CBool(Grid.GetValue("GestionStockPorLotes")) Then
                Lotes()
            ElseIf CBool(Grid.GetValue("NSerieObligatorio")) Then
                Series()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only for a Subcontratacion line with a numeric, nonzero IDOrdenRuta. Any other
    ''' case leaves the implicit default False. For example, a subcontracting line with a null
    ''' IDOrdenRuta fails IsNumeric and returns False, so its breakdown is allowed.
    ''' </summary>
    Protected Overridable Function EsSubcontratacion() As Boolean
        If Grid.Value("TipoLineaAlbaran") = enumaclTipoLineaAlbaran.Subcontratacion Then
            EsSubcontratacion = IsNumeric(Grid.GetValue("IDOrdenRuta")) AndAlso Grid.GetValue("IDOrdenRuta") <> 0
        End If
    End Function

    ''' <summary>
    ''' If lot rows already exist for the line, they are shown in AlbaranCompraLoteUserDialog.
    ''' Otherwise, lots can be entered through mLotes only while the line's stock is not updated;
    ''' after an update only a message is shown.
    ''' </summary>
    Private Sub Lotes()
        Dim dt As DataTable = New DataEngine().Filter("vFrmAlbaranCompraLote", New NumberFilterItem("IDLineaAlbaran", Grid.GetValue("IDLineaAlbaran")), Nothing, Nothing, False, False)
        Dim frm As AlbaranCompraLoteUserDialog
        Dim Result As System.Windows.Forms.DialogResult
        Dim datArtAlm As DataArticuloAlmacen
        Dim StkUpdData() As StockUpdateData
        Dim frmDetalle As DetalleActualizacionStock
        If dt.Rows.Count > 0 Then
            dt.TableName = GetType(AlbaranCompraLote).Name
            frm = New AlbaranCompraLoteUserDialog
            frm.mArticulo = Grid.GetValue("IDArticulo") & String.Empty
            frm.mAlmacen = Grid.GetValue("IDAlmacen") & String.Empty
            frm.mDocumento = Grid.GetValue("NAlbaran") & String.Empty
            frm.mTextoDocumento = "Albarán Nº. "
            frm.Grid.DataSource = dt
            ' The handler is attached only while the modal dialog is open. Deleting lots refreshes
            ' this form so the line's state is shown again.
            AddHandler frm.RecordsDeleted, AddressOf AlbaranLoteUserDialogRecordsDeletedHandler
            frm.ShowDialog()
            RemoveHandler frm.RecordsDeleted, AddressOf AlbaranLoteUserDialogRecordsDeletedHandler
        Else
            ' Nz turns a null EstadoStock into 0 before the comparison.
            If Nz(Grid.GetValue("EstadoStock"), 0) = EstadoStock.SinActualizar Then
                datArtAlm = New DataArticuloAlmacen(CStr(Grid.GetValue("IDArticulo")), CStr(Grid.GetValue("IDAlmacen")))
                ' The article and warehouse pair is registered before the lot dialog opens.
                ExpertisApp.ExecuteTask(Of DataArticuloAlmacen)(AddressOf ArticuloAlmacen.AltaArticuloAlmacen, datArtAlm)
                mLotes.Width = Me.Width
                ' On OK, mLotes_ReturningData has already inserted the lot breakdown. The optional
                ' stock update then covers the whole delivery note (by IDAlbaran), not just this
                ' line, and the detail dialog and re-query appear only if the result is non-empty.
                Result = mLotes.ShowDialog(Grid.GetValue("IDLineaAlbaran"))
                If Result = System.Windows.Forms.DialogResult.OK Then
                    If mActualizacionAutomatica Then
                        StkUpdData = ExpertisApp.ExecuteTask(Of Integer, StockUpdateData())(AddressOf AlbaranCompraCabecera.ActualizarStockAlbaran, CInt(Grid.GetValue("IDAlbaran")))
                        If Not StkUpdData Is Nothing AndAlso StkUpdData.Length > 0 Then
                            frmDetalle = New DetalleActualizacionStock
                            frmDetalle.DataSource = StkUpdData
                            frmDetalle.ShowDialog()
                            Me.ExecuteQuery.InvokeOnClick()
                        End If
                    End If
                End If
            Else
                ExpertisApp.GenerateMessage("No es posible acceder a los Lotes. El Artículo no se gestionaba por lotes cuando se produjo la actualización de stock.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Has three cases. If the line already has a serial in Lote, it only shows that article's
    ''' serial status. If it has a warehouse but no Lote, and its stock is not updated and
    ''' ComprobarDesglose passes, it opens a serial dialog. In any other case it does nothing.
    ''' </summary>
    Private Sub Series()
        Dim blnPadreSubcontratacion As Boolean
        Dim frmSituacion As NSerieSituacion
        Dim dt As DataTable
        Dim f As Filter
        Dim IDLineaPadre As Integer
        If Length(Grid.GetValue("IDArticulo")) > 0 And Length(Grid.GetValue("Lote")) > 0 Then
            frmSituacion = New NSerieSituacion(CStr(Grid.GetValue("IDArticulo")))
            frmSituacion.ShowDialog()
        ElseIf Length(Grid.GetValue("IDArticulo")) > 0 And Length(Grid.GetValue("IDAlmacen")) > 0 And Length(Grid.GetValue("Lote")) = 0 Then
            If Grid.GetValue("EstadoStock") = enumavlEstadoStock.SinActualizar AndAlso ComprobarDesglose() Then
                ' For a component line, a database query checks whether its parent line is a
                ' subcontracting line.
                If Grid.GetValue("TipoLineaAlbaran") = enumaclTipoLineaAlbaran.Componente Then
                    IDLineaPadre = Grid.GetValue("IDLineaPadre")
                    f = New Filter
                    f.Add("IDLineaAlbaran", FilterOperator.Equal, IDLineaPadre, FilterType.Numeric)
                    f.Add("TipoLineaAlbaran", FilterOperator.Equal, enumaclTipoLineaAlbaran.Subcontratacion, FilterType.Numeric)
                    dt = New AlbaranCompraLinea().Filter(f, Nothing, "IDLineaAlbaran, TipoLineaAlbaran")
                    If dt.Rows.Count > 0 Then blnPadreSubcontratacion = True
                End If
                ' A negative quantity, or a positive one under a subcontracting parent, picks
                ' existing available serials through mSeries2. Any other positive quantity enters
                ' new serials through mSeries, and zero opens nothing. For example, QInterna = -2
                ' goes to mSeries2; QInterna = 3 with a non-subcontracting parent goes to mSeries.
                If Grid.GetValue("QInterna") < 0 OrElse (Grid.GetValue("QInterna") > 0 And blnPadreSubcontratacion) Then
                    mSeries2.ValorPorDefectoSeleccionEstado = "5"
                    ' The filter is cleared first, so only available serials (Disponible = True)
                    ' are offered each time.
                    mSeries2.Filtro.Clear()
                    mSeries2.Filtro.Add(New BooleanFilterItem("Disponible", True))
                    mSeries2.ModoRecuentoSalidas = ModoRecuentoSalidas.Normal
                    mSeries2.UsarColumnaSeleccion = True
                    If mSeries2.ShowDialog(New String() {CStr(Grid.GetValue("IDLineaAlbaran"))}) = System.Windows.Forms.DialogResult.OK Then NumerosDeSerie()
                Else
                    If Length(Grid.GetValue("IDLineaAlbaran")) > 0 AndAlso Grid.GetValue("QInterna") > 0 Then
                        If mSeries.ShowDialog(New String() {CStr(Grid.GetValue("IDLineaAlbaran"))}) = System.Windows.Forms.DialogResult.OK Then NumerosDeSerie()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A component line may be broken down only after its parent: the parent needs EstadoStock &gt;
    ''' 0 or a non-empty Lote. The parent is searched only among the grid's loaded rows. If it is
    ''' not among them, the result stays False and no message is shown. Lines that are not
    ''' components always pass.
    ''' </summary>
    Protected Overridable Function ComprobarDesglose() As Boolean
        Dim drPadre() As DataRow
        Dim dt As DataTable
        Dim IDLineaPadre As Integer
        If Grid.GetValue("TipoLineaAlbaran") = enumaclTipoLineaAlbaran.Componente Then
            IDLineaPadre = Grid.GetValue("IDLineaPadre")
            dt = CType(Grid.DataSource, DataTable)
            drPadre = dt.Select("IDLineaAlbaran = " & IDLineaPadre)
            If drPadre.Length > 0 Then
                If drPadre(0)("EstadoStock") > 0 OrElse Length(drPadre(0)("Lote")) > 0 Then
                    ComprobarDesglose = True
                Else
                    ExpertisApp.GenerateMessage("Debe desglosar primero las líneas padre antes que las lineas de componente.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ComprobarDesglose = False
                End If
            End If
        Else
            ComprobarDesglose = True
        End If
    End Function

    ''' <summary>
    ''' Splits the current line into one line per serial. The first serial reuses the existing line;
    ''' each further serial gets a copied line with a new ID. Every line gets quantity 1 and the
    ''' serial in Lote. All of them are saved in one Update, then the form refreshes and re-checks
    ''' them. For example, a line with 3 serials becomes the original line plus 2 new ones, each
    ''' with Qservida = 1.
    ''' </summary>
    Protected Overridable Sub NumerosDeSerie()
        Dim dtSeries As DataTable
        Dim blnPadreKit As Boolean
        Dim drPadre() As DataRow
        Dim dtGrid As DataTable
        Dim IDLineaPadre As Integer
        Dim ACL As AlbaranCompraLinea
        Dim dtLinea As DataTable
        Dim IDLineas() As Integer
        Dim context As BusinessData
        Dim data As BusinessData
        Dim drLinea As DataRow
        Dim IDNuevaLinea As Integer
        Dim dtNueva As DataTable
        Dim dataNueva As BusinessData
        Dim drNueva As DataRow

        ' The ID is taken before the refresh moves the current row. It is used at the end to clear
        ' this line's entry from mSeries.
        Dim strIDLineaActual As String = CStr(Grid.Value("IDLineaAlbaran"))
            Grid.UnCheckRecord(Grid.GetRow().Position)
            blnPadreKit = False
            ' A component whose parent row in the grid is a Kit is treated like a non-component
            ' line when choosing the serial source below.
            If Grid.GetValue("TipoLineaAlbaran") = enumaclTipoLineaAlbaran.Componente Then
                IDLineaPadre = Grid.GetValue("IDLineaPadre")
                dtGrid = CType(Grid.DataSource, DataTable)
                drPadre = dtGrid.Select("IDLineaAlbaran = " & IDLineaPadre)
                If drPadre.Length > 0 Then
                    If drPadre(0)("TipoLineaAlbaran") = enumaclTipoLineaAlbaran.Kit Then blnPadreKit = True
                End If
            End If
            ' With QServida > 0, non-component and kit-component lines take the serials entered in
            ' mSeries, and other components take mSeries2's serials. With QServida <= 0, only
            ' non-component and kit-component lines take mSeries2's serials; other components
            ' leave dtSeries as Nothing and nothing is split.
            If Grid.GetValue("QServida") > 0 Then
                If Grid.GetValue("TipoLineaAlbaran") <> enumaclTipoLineaAlbaran.Componente OrElse (Grid.GetValue("TipoLineaAlbaran") = enumaclTipoLineaAlbaran.Componente And blnPadreKit) Then
                    dtSeries = mSeries.SerieCollection.GetDataTable(New String() {CStr(Grid.GetValue("IDLineaAlbaran"))})
                Else
                    dtSeries = mSeries2.SerieCollection.SeriesDeBajaFormatoDataTable(New String() {CStr(Grid.GetValue("IDLineaAlbaran"))})
                End If
            Else
                If Grid.GetValue("TipoLineaAlbaran") <> enumaclTipoLineaAlbaran.Componente OrElse (Grid.GetValue("TipoLineaAlbaran") = enumaclTipoLineaAlbaran.Componente And blnPadreKit) Then
                    dtSeries = mSeries2.SerieCollection.SeriesDeBajaFormatoDataTable(New String() {CStr(Grid.GetValue("IDLineaAlbaran"))})
                End If
            End If

            If Not dtSeries Is Nothing AndAlso dtSeries.Rows.Count > 0 Then
                ' Starts an empty array (UBound = -1), so the first ReDim Preserve below creates
                ' index 0.
                ReDim IDLineas(-1)
                ACL = New AlbaranCompraLinea
                dtLinea = ACL.SelOnPrimaryKey(New Object() {Grid.Value("IDLineaAlbaran")})
                If dtLinea.Rows.Count > 0 Then
                    drLinea = dtLinea.Rows(0)
                    context = New BusinessData
                    context("NSerieObligatorio") = True
                    data = New BusinessData(drLinea)
                    ' The Lote business rule is applied with context NSerieObligatorio = True, and
                    ' its output is copied back only into columns the row has. The fixed
                    ' assignments that follow come after it, so they override anything the rule
                    ' set for those columns.
                    data = ACL.ApplyBusinessRule("Lote", dtSeries.Rows(0)("NSerie"), data, context)
                    For Each dc As DataColumn In dtLinea.Columns
                        If data.ContainsKey(dc.ColumnName) Then drLinea(dc.ColumnName) = data(dc.ColumnName)
                    Next
                    drLinea("Qservida") = 1
                    drLinea("QInterna") = 1
                    drLinea("Lote") = dtSeries.Rows(0)("NSerie")
                    drLinea("IDOperario") = dtSeries.Rows(0)("IDOperario")
                    drLinea("IDEstadoActivo") = dtSeries.Rows(0)("IDEstadoActivo")
                    ReDim Preserve IDLineas(UBound(IDLineas) + 1)
                    IDLineas(UBound(IDLineas)) = drLinea("IDLineaAlbaran")

                    ' Starts at 1 because row 0's serial went to the existing line.
                    For i As Integer = 1 To dtSeries.Rows.Count - 1
                        dtNueva = ACL.AddNewForm()
                        drNueva = dtNueva.Rows(0)
                        IDNuevaLinea = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf AlbaranCompraLinea.GetIDAlbaranLinea, Nothing)
                        ReDim Preserve IDLineas(UBound(IDLineas) + 1)
                        IDLineas(UBound(IDLineas)) = IDNuevaLinea
                        ' Copies the already updated first line, so each new line inherits its
                        ' values and rule output. The new ID is then written over the copied one.
                        drNueva.ItemArray = drLinea.ItemArray
                        drNueva("IDLineaAlbaran") = IDNuevaLinea
                        dataNueva = New BusinessData(drNueva)
                        dataNueva = ACL.ApplyBusinessRule("Lote", dtSeries.Rows(i)("NSerie"), dataNueva, context)
                        For Each dc As DataColumn In drNueva.Table.Columns
                            If dataNueva.Contains(dc.ColumnName) Then drNueva(dc.ColumnName) = dataNueva(dc.ColumnName)
                        Next
                        drNueva("Qservida") = 1
                        drNueva("QInterna") = 1
                        drNueva("Lote") = dtSeries.Rows(i)("NSerie")
                        drNueva("IDOperario") = dtSeries.Rows(i)("IDOperario")
                        drNueva("IDEstadoActivo") = dtSeries.Rows(i)("IDEstadoActivo")
                        ' The values are added as a new row of dtLinea, so the single Update below
                        ' inserts the new lines and saves the changes to the existing one
                        ' together.
                        dtLinea.Rows.Add(drNueva.ItemArray)
                    Next

                    ACL.Update(dtLinea)
                    Me.RetrieveData(DataProviderActions.Refresh, Nothing, Nothing)
                    ' Each saved line is found again in the refreshed grid and checked. That
                    ' checked set is what AccionActualizarStock then works on when the automatic
                    ' update is on.
                    For Each IDLinea As Integer In IDLineas
                        If Grid.Find(Grid.Columns("IDLineaAlbaran"), Janus.Windows.GridEX.ConditionOperator.Equal, IDLinea, -1, 1) Then Grid.CheckRecord(Grid.GetRow().Position)
                    Next
                    If mActualizacionAutomatica Then AccionActualizarStock()
                End If
            End If
            ' Runs whether or not anything was split, so the entered serials for this line are
            ' removed from mSeries.
            mSeries.SerieCollection.RemoveAt(New String() {strIDLineaActual})
    End Sub

    ''' <summary>
    ''' LoadErpData comes first because SettingDobleUnidad depends on the field it sets. Nothing
    ''' runs in design mode.
    ''' </summary>
    Private Sub ActAlbaranCLinea_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadErpData()
            LoadEnums()
            LoadToolbarActions()
            LoadGridActions()
            SettingDobleUnidad()
            LoadInitFilterCriteria()
        End If
    End Sub

    Private Sub ActAlbaranCLinea_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("NAlbaran", FilterOperator.GreaterThanOrEqual, advAlbaranDesde.Text, FilterType.String)
        e.Filter.Add("NAlbaran", FilterOperator.LessThanOrEqual, advAlbaranHasta.Text, FilterType.String)
        e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, cbxFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, cbxFechaHasta.Value, FilterType.DateTime)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, advArticulo.Text, FilterType.String)
        e.Filter.Add("IDProveedor", FilterOperator.Equal, advProveedor.Text, FilterType.String)
        e.Filter.Add("IDAlmacen", FilterOperator.Equal, advAlmacen.Text, FilterType.String)
        e.Filter.Add("EstadoStock", FilterOperator.Equal, enumaclEstadoStock.SinActualizar, FilterType.Numeric)
        If Nz(cboLotes.Value, enumBoolean.Todos) <> enumBoolean.Todos Then e.Filter.Add("GestionStockPorLotes", FilterOperator.Equal, cboLotes.Value, FilterType.Boolean)
        If Nz(cboNSerie.Value, enumBoolean.Todos) <> enumBoolean.Todos Then e.Filter.Add("NSerieObligatorio", FilterOperator.Equal, cboNSerie.Value, FilterType.Boolean)
    End Sub

    Private Sub ActAlbaranCLinea_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LoadInitFilterCriteria()
    End Sub

    ''' <summary>
    ''' Chooses the "Desglose" icon with the same rules as MostrarDesglose: image 0 for lot-managed
    ''' lines, except subcontracting lines with a route order; image 1 for serial-required lines
    ''' that are not lot-managed.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If CBool(Nz(e.Row.Cells("GestionStockPorLotes").Value, False)) Then
            If e.Row.Cells("TipoLineaAlbaran").Value <> enumaclTipoLineaAlbaran.Subcontratacion OrElse (e.Row.Cells("TipoLineaAlbaran").Value = enumaclTipoLineaAlbaran.Subcontratacion AndAlso Nz(e.Row.Cells("IDOrdenRuta").Value, 0) = 0) Then
                e.Row.Cells("Desglose").Image = Icons.Images(0)
            End If
        Else
            If CBool(e.Row.Cells("NSerieObligatorio").Value) Then e.Row.Cells("Desglose").Image = Icons.Images(1)
        End If
    End Sub

    ''' <summary>
    ''' Acts only when a cell is clicked, and only in the "Desglose" column. Clicks on headers or
    ''' empty areas are ignored.
    ''' </summary>
    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        Dim col As Janus.Windows.GridEX.GridEXColumn = Grid.ColumnFromPoint()
        Dim area As Janus.Windows.GridEX.GridArea
        If Not col Is Nothing Then
            area = Grid.HitTest()
            If area = Janus.Windows.GridEX.GridArea.Cell Then
                If col.Key = "Desglose" Then MostrarDesglose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' When the lot dialog closes, removes the current line's entry from mLotes.LoteCollection.
    ''' </summary>
    Private Sub mLotes_CloseLotesDialog(ByVal sender As Object, ByVal e As System.EventArgs) Handles mLotes.CloseLotesDialog
        mLotes.LoteCollection.RemoveAt(Grid.GetValue("IDLineaAlbaran"))
    End Sub

    Private Sub AlbaranLoteUserDialogRecordsDeletedHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.RetrieveData(DataProviderActions.Refresh, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' On OK, inserts the lots chosen in the dialog as the current line's breakdown, using the
    ''' dialog's StockData and the line ID. The lookup result only has to be non-Nothing; its rows
    ''' are not used.
    ''' </summary>
    Private Sub mLotes_ReturningData(ByVal sender As Object, ByVal e As ReturningLoteDataEventArgs) Handles mLotes.ReturningData
        Dim dt As DataTable
        Dim datInsert As AlbaranCompraLote.DataInsertLoteLin
        If e.DialogResult = System.Windows.Forms.DialogResult.OK Then
            dt = New AlbaranCompraLote().Filter(New NumberFilterItem("IDLineaAlbaran", Grid.GetValue("IDLineaAlbaran")), Nothing, Nothing)
            If Not dt Is Nothing Then
                datInsert = New AlbaranCompraLote.DataInsertLoteLin(e.Lote.StockData, CInt(Grid.GetValue("IDLineaAlbaran")))
                ExpertisApp.ExecuteTask(Of AlbaranCompraLote.DataInsertLoteLin)(AddressOf AlbaranCompraLote.InsertarDesgloseLoteLinea, datInsert)
            End If
        End If
    End Sub

End Class
