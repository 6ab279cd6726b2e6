' Lists pending purchase order lines, lets the user tick lines, adjust received quantities and
' assign lots or serial numbers, and turns the ticked lines into purchase delivery notes. The
' constructor binds one lot dialog and one serial dialog to the grid, and both keep their
' assignments keyed by IDLineaPedido until the notes are generated or a line is unticked. On load,
' ERP parameters, the default counter, enum lists, actions and filter defaults are read in that
' order. Each query takes its criteria from the filter controls, and quantity edits are checked
' against the family and subfamily maximum reception percentage. With Option Compare Text, string
' comparisons such as column keys and unit codes ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio.CentroGestion
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Rules
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Application.ERP.EMCS
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class MntoRecepcionPedidos

#Region "Declaraciones"
    ''' <summary>
    ''' Lot assignment dialog shared by every grid row; its LoteCollection holds one entry per
    ''' IDLineaPedido and is cleared after a successful generation.
    ''' </summary>
    Protected mLotes As LoteStockableUserDialog
    ''' <summary>
    ''' Serial number dialog shared by every grid row; AbrirNSerie reconfigures it for each row, and
    ''' its SerieCollection is cleared after generation like the lot collection.
    ''' </summary>
    Private mSeries As NSerieStockableUserDialogIN
    ''' <summary>
    ''' Read from the automatic stock update parameter for purchase delivery notes; here it only
    ''' decides whether kit and subcontracting lines trigger a warning.
    ''' </summary>
    Protected mActualizacionAutomatica As Boolean
    Protected mblnTratarIDTipoClasif As Boolean
    Protected mblnTratarIDTipoCompra As Boolean
    ''' <summary>
    ''' Must be loaded before LoadGridActions runs, because it decides whether the multi-company
    ''' information action is added to the grid.
    ''' </summary>
    Protected mblnComprasEmpresasGrupo As Boolean
    ''' <summary>
    ''' Enables the second quantity column CantidadMarca2 and the second-unit recalculation in
    ''' AplicarCambioSegundaUnidad.
    ''' </summary>
    Private mblnStkDobleUnidad As Boolean
#End Region

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

        If Not Me.DesignMode Then
            ' The dialogs are created only at run time, so in design mode they stay Nothing, and
            ' the grid handlers that use them check DesignMode as well.
            mLotes = New LoteStockableUserDialog
            mLotes.Text = "RECEPCION DE PEDIDOS"
            mLotes.ClaseMovimiento = CommonClasses.Shared.ClaseMovimiento.Entrada
            mLotes.DataSource = Me.Grid
            ' Maps the dialog onto grid columns: the quantity to split into lots is read from
            ' CantidadxFactor and the second-unit quantity from CantidadMarca2.
            mLotes.DataSchema.Cantidad = "CantidadxFactor"
            mLotes.DataSchema.Cantidad2 = "CantidadMarca2"

            mSeries = New NSerieStockableUserDialogIN
            mSeries.Text = "RECEPCION DE PEDIDOS"
            ' Starts as a purchase movement; AbrirNSerie changes it to a purchase return when the
            ' row quantity is negative.
            mSeries.ClaseMovimiento = CommonClasses.Shared.ClaseMovimiento.Compra
            mSeries.DataSource = Me.Grid
            mSeries.DataSchema.Cantidad = "CantidadxFactor"

        End If

        ' The pending amount and the order-line range start empty; on load InitFilterCriteria sets
        ' the pending amount to 0.
        Me.txtPendiente.Value = DBNull.Value
        Me.txtIdOrdenLineaDesde.Value = DBNull.Value
        Me.txtIdOrdenLineaHasta.Value = DBNull.Value

        ' CellUpdated is attached here by hand rather than through a Handles clause like the other
        ' grid events.
        AddHandler Me.Grid.CellUpdated, AddressOf grid_CellUpdated
    End Sub

#Region " Eventos del mantenimiento "

#Region " Carga "
    ''' <summary>
    ''' Order matters: LoadERPSettings must run first because LoadGridActions reads
    ''' mblnComprasEmpresasGrupo and SettingDobleUnidad reads mblnStkDobleUnidad.
    ''' </summary>
    Protected Overridable Sub MntoRecepcionPedidos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadERPSettings()
            LoadContadorPorDefecto()
            LoadEnums()
            LoadToolbarActions()
            LoadGridActions()

            'Cargar el criterio inicial del filtro
            Me.InitFilterCriteria()
        End If
    End Sub

    Private Sub LoadERPSettings()
        Dim ParamERP As New Parametro()
        Me.mActualizacionAutomatica = ParamERP.ActAutomaticaAlbCompra()
        Me.mblnComprasEmpresasGrupo = ParamERP.ComprasEmpresasGrupo()
        Me.mblnStkDobleUnidad = ParamERP.GestionDobleUnidad

        ' Called only after mblnStkDobleUnidad has been read, since the column's visibility is
        ' copied from it.
        SettingDobleUnidad()

        'Cargo los años en el combo
        Dim cbx As Cyrinex.Expertis.Engine.UI.ComboBox = Me.cbxAño
        ' The combo is filled through a local reference and then assigned back; it is the same
        ' control object.
        CommonMembers.RellenarComboAños(cbx)
        Me.cbxAño = cbx
    End Sub

    Private Sub SettingDobleUnidad()
        ' The check keeps a grid layout without the second quantity column from throwing on the
        ' lookup by key.
        If Me.Grid.Columns.Contains("CantidadMarca2") Then
            Me.Grid.Columns("CantidadMarca2").Visible = Me.mblnStkDobleUnidad
            If Me.Grid.Columns("CantidadMarca2").Visible Then
                Me.Grid.Columns("CantidadMarca2").CellStyle.FontBold = Janus.Windows.GridEX.TriState.True
                Me.Grid.Columns("CantidadMarca2").CellStyle.ForeColor = Color.Red
            End If
        End If
    End Sub

    Private Sub LoadContadorPorDefecto()
        ' Gets the default purchase delivery note header counter for the user's management centre;
        ' AccionGenerarAlbaran later passes this text to the process.
        Me.AdvIDContador.Text = ExpertisApp.ExecuteTask(Of ContadorEntidad, String)(AddressOf GetContadorPredeterminadoCGestionUsuario, ContadorEntidad.AlbaranCompraCabecera)
    End Sub

    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Generar Albarán", New ActionProcedure(AddressOf AccionGenerarAlbaran), ExpertisApp.GetIcon("xAlbaranCompra.ico"))
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.AddSeparator()
        Me.Grid.Actions.Add("Abrir Pedido Compra", New ActionProcedure(AddressOf CargarMantenimientoPedidoCompra), ExpertisApp.GetIcon("xPedidoCompra.ico"))
        Me.Grid.Actions.Add("Abrir Proveedor", New ActionProcedure(AddressOf CargarMantenimientoProveedor), ExpertisApp.GetIcon("xProveedores.ico"))
        Me.Grid.Actions.Add("Abrir Articulo", New ActionProcedure(AddressOf CargarMantenimientoArticulo), ExpertisApp.GetIcon("xArticulos.ico"))

        ' Added only when purchases between group companies are enabled, so the action is missing
        ' otherwise.
        If mblnComprasEmpresasGrupo Then Me.Grid.Actions.Add("Info. Compra-Venta (Multiempresa)", New ActionProcedure(AddressOf InformacionCVME))
    End Sub

    Private Sub LoadEnums()
        'cbxNSerie
        Me.cbxNSerie.DataSource = New EnumData("Enumboolean")

        'cbxEstadoPedido
        Me.cbxEstadoPedido.DataSource = New EnumData("enumpclEstado")

        'cbxEstadoPedidoDist
        Me.cbxEstadoPedidoDist.DataSource = New EnumData("enumpclEstado")

        'cbxArticuloPorLotes
        Me.cbxArticuloPorLotes.DataSource = New EnumData("enumBoolean")

        'cbxTipoLineaCompra
        Me.cbxTipoLineaCompra.DataSource = New EnumData("enumaclTipoLineaAlbaran")
        ' Loads the enum into the grid column's value list so that stored numbers are shown by
        ' name.
        EnumData.PopulateValueList("enumaclTipoLineaAlbaran", Me.Grid.Columns("TipoLineaCompra"))

        'Columna Estado
        EnumData.PopulateValueList("enumpclEstado", Me.Grid.Columns("Estado"))
    End Sub

#End Region

    ''' <summary>
    ''' With these defaults the query returns only lines with Pendiente greater than 0 whose Estado
    ''' is not Cerrado; All in the lot and serial combos means no filter on those columns.
    ''' </summary>
    Protected Overridable Sub InitFilterCriteria()
        Me.cbxFechaAlbaran.Value = Date.Today
        Me.cbxEstadoPedidoDist.Value = enumpclEstado.Cerrado
        Me.cbxArticuloPorLotes.Value = enumBoolean.All
        Me.txtPendiente.Value = 0
        Me.cbxNSerie.Value = enumBoolean.All
    End Sub

#Region " Acciones del formulario "
    ''' <summary>
    ''' Checks the note date and the ticked lines, warns about lines excluded from automatic stock
    ''' update, asks for confirmation, runs the process, then refreshes the grid, links documents if
    ''' needed and shows the log.
    ''' </summary>
    Protected Overridable Sub AccionGenerarAlbaran()
        If Not IsDate(Me.cbxFechaAlbaran.Value) Then ExpertisApp.GenerateMessage("La fecha de albarán no es válida.") : Return

        Dim dtChecked As DataTable = Me.CheckedRecords
        If dtChecked Is Nothing OrElse dtChecked.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("No hay líneas para actualizar.")
            Exit Sub
        End If

        ' Only a notice: kit and subcontracting lines stay in the selection and are still
        ' delivered, just without automatic stock movement.
        If Me.mActualizacionAutomatica Then
            Dim view As New DataView(dtChecked)
            Dim NoStockKit As New Filter(FilterUnionOperator.Or)
            NoStockKit.Add(New NumberFilterItem("TipoLineaCompra", enumaclTipoLineaAlbaran.Kit))
            NoStockKit.Add(New NumberFilterItem("TipoLineaCompra", enumaclTipoLineaAlbaran.Subcontratacion))
            ' The OR filter becomes an ADO RowFilter string, so view.Count is the number of ticked
            ' lines whose type is kit or subcontracting.
            view.RowFilter = NoStockKit.Compose(New AdoFilterComposer)
            If view.Count > 0 Then ExpertisApp.GenerateMessage("La actualización automática de stock está activada.|Dicha actualización no se realizará para las líneas de albarán de tipo kit y subcontratación.", MessageBoxButtons.OK, MessageBoxIcon.Information, Chr(13) & Chr(10))
        End If

        ' If the ticked rows give no entries, the method ends without any message.
        Dim listPrcRecepcion As CrearAlbaranCompraInfo() = Me.PedidosAlbaranar(dtChecked)
        If listPrcRecepcion.Length > 0 Then
            If ExpertisApp.GenerateMessage("Se va a proceder a la Generación de Albaranes de las líneas seleccionadas. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor

                ' CDate cannot fail here because the date was checked with IsDate at the top of
                ' the method.
                Dim infoProc As New DataPrcAlbaranarPedCompra(listPrcRecepcion, Me.AdvIDContador.Text, CDate(Me.cbxFechaAlbaran.Value), Nothing)

                'Control de errores para procesos
                Dim eng As New Cyrinex.Expertis.Engine.BE.DataEngine
                ' The process returns a log of created documents and errors; when it is Nothing,
                ' the grid is not refreshed and the dialogs are not cleared.
                Dim LogAlbaranCompra As AlbaranLogProcess = eng.RunProcess(GetType(PrcAlbaranarPedCompra), infoProc)
                Me.Cursor = Cursors.Default

                If Not LogAlbaranCompra Is Nothing Then

                    ' [GestionDeBodegasCV]
                    Me.UnCheckAllRecords()

                    ' Checks are removed before the query runs again, so lines that were delivered
                    ' or changed do not stay selected after the reload.
                    Me.Execute()
                    Dim blnGestionBodegas As Boolean = New Parametro().GestionBodegas
                    ' The linking form opens only when warehouse management is on and the process
                    ' actually created at least one header.
                    If blnGestionBodegas AndAlso Not LogAlbaranCompra.CreateData Is Nothing AndAlso
                       Not LogAlbaranCompra.CreateData.CreatedElements Is Nothing AndAlso LogAlbaranCompra.CreateData.CreatedElements.Length > 0 Then
                        Dim IDAlbaranesCabecera As New List(Of Integer)
                        Dim ObjVincularDAA As frmVincularDAAAlbaran
                        For Each elementoCreado As CreateElement In LogAlbaranCompra.CreateData.CreatedElements
                            ' Each created element's IDElement is taken as a delivery note header
                            ' ID for the linking form.
                            IDAlbaranesCabecera.Add(elementoCreado.IDElement)
                        Next
                        ObjVincularDAA = New frmVincularDAAAlbaran
                        ObjVincularDAA.AbrirFormulario(IDAlbaranesCabecera, True, Me.Width)
                    End If

                    ' Shows the created delivery notes and any errors from the process log.
                    CommonMembers.TratarLog(LogAlbaranCompra, enumTipoDocumentoCreado.AlbaranCompra, True, True)
                    ' The lot and serial assignments were used by this run, so they are removed
                    ' and cannot attach to lines in the next one.
                    Me.mLotes.LoteCollection.Clear()
                    Me.mSeries.SerieCollection.Clear()
                End If
            End If
        End If
    End Sub

    Private Sub CargarMantenimientoPedidoCompra()
        ' Length returns 0 for both null and empty values, so a line without an order gets a
        ' message instead of opening an unfiltered form.
        If Length(Me.Grid.GetValue("IDPedido")) = 0 Then ExpertisApp.GenerateMessage("La línea no tiene asociado ningún pedido.") : Exit Sub
        ExpertisApp.OpenForm("MPEDC", New NumberFilterItem("IdPedido", FilterOperator.Equal, Me.Grid.Value("IdPedido")))
    End Sub

    Private Sub CargarMantenimientoProveedor()
        If Length(Me.Grid.GetValue("IDProveedor")) = 0 Then ExpertisApp.GenerateMessage("La línea no tiene asociado ningún proveedor.") : Exit Sub
        ExpertisApp.OpenForm("MPROV", New FilterItem("IDProveedor", FilterOperator.Equal, Me.Grid.Value("IDProveedor")))
    End Sub

    Private Sub CargarMantenimientoArticulo()
        If Length(Me.Grid.GetValue("IDArticulo")) = 0 Then ExpertisApp.GenerateMessage("La línea no tiene asociado ningún Articulo.") : Exit Sub
        ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Me.Grid.Value("IDArticulo")))
    End Sub

    Private Sub InformacionCVME()
        Dim Info As New InfoCVME()
        ' Opens the multi-company purchase and sales information for the current order line as a
        ' modal dialog.
        Info.IDLineaPedido = CType(Me.Grid.Value("IDLineaPedido"), Integer)
        Info.ShowDialog()
        ' The dialog can ask for the current line to be ticked when it closes.
        If Info.SeleccionarAlCerrar Then Me.Grid.CheckRecord()
    End Sub

#End Region

    ''' <summary>
    ''' Builds the query filter from the controls each time the form runs its query; optional combos
    ''' add a condition only when they have a value.
    ''' </summary>
    Private Sub MntoRecepcionPedidos_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        With e.Filter
            .Add("IDProveedor", FilterOperator.Equal, Me.AdvIDProveedor.Text, FilterType.String)
            .Add("IDArticulo", FilterOperator.Equal, Me.AdvIDArticulo.Text, FilterType.String)
            .Add("IDAlmacen", FilterOperator.Equal, Me.AdvIDAlmacen.Text, FilterType.String)
            ' With the default of 0 this becomes Pendiente > 0, which hides fully received lines.
            .Add("Pendiente", FilterOperator.GreaterThan, Me.txtPendiente.Text, FilterType.Numeric)
            If Length(Me.cbxTipoCompra.Value) > 0 Then
                .Add("IDTipoCompra", FilterOperator.Equal, Me.cbxTipoCompra.Value, FilterType.String)
            End If
            If Length(Me.cbxTipoLineaCompra.Value) > 0 Then
                .Add("TipoLineaCompra", FilterOperator.Equal, Me.cbxTipoLineaCompra.Value, FilterType.String)
            End If

            '11/08/2011: WERP_88111 - Filtrar de numero pedido a numero pedido
            .Add("NPedido", FilterOperator.MoreThanOrEqual, Me.AdvIDPedidoDesde.Text, FilterType.String)
            .Add("NPedido", FilterOperator.LessThanOrEqual, Me.AdvIDPedidoHasta.Text, FilterType.String)
            .Add("IDOrdenLinea", FilterOperator.MoreThanOrEqual, Me.txtIdOrdenLineaDesde.Text, FilterType.Numeric)
            .Add("IDOrdenLinea", FilterOperator.LessThanOrEqual, Me.txtIdOrdenLineaHasta.Text, FilterType.Numeric)
            .Add("FechaEntrega", FilterOperator.MoreThanOrEqual, Me.cbxFechaDesde.Value, FilterType.DateTime)
            .Add("FechaEntrega", FilterOperator.LessThanOrEqual, Me.cbxFechaHasta.Value, FilterType.DateTime)
            If Length(Me.cbxEstadoPedido.Value) > 0 Then
                .Add("Estado", FilterOperator.Equal, Me.cbxEstadoPedido.Value, FilterType.Numeric)
            End If
            ' Excludes the state chosen in the second state combo, Cerrado by default, while the
            ' first combo can require one exact state.
            .Add("Estado", FilterOperator.Distinct, Me.cbxEstadoPedidoDist.Value, FilterType.Numeric)
            '10/08/2011: WERP_88111 - Filtramos por IDObra a no ser que no se haya seleccionado codigo de obra
            If Length(Me.AdvIDObra.Value) > 0 Then
                ' A chosen search result gives a Value, and the ID is used; otherwise the typed
                ' text is matched against the work number.
                .Add("IDObra", FilterOperator.Equal, Me.AdvIDObra.Value, FilterType.Numeric)
            Else
                .Add("NObra", FilterOperator.Equal, Me.AdvIDObra.Text, FilterType.String)
            End If
            'FIN WERP_88111

            If Me.cbxArticuloPorLotes.Value <> enumBoolean.All Then
                ' Yes and No map through CBool to a boolean condition; All adds no condition.
                .Add("GestionStockPorLotes", FilterOperator.Equal, CBool(Me.cbxArticuloPorLotes.Value), FilterType.Boolean)
            End If
            If Me.cbxNSerie.Value <> enumBoolean.All Then
                .Add("NSerieObligatorio", FilterOperator.Equal, CBool(Me.cbxNSerie.Value), FilterType.Boolean)
            End If
            '04/08/2011: WERP_88111 - Filtramos por IDOrden a no ser que no se haya seleccionado ninguna Orden
            If Length(Me.AdvIDOF.Value) > 0 Then
                ' Same rule as the work filter: the selected order ID when there is one, otherwise
                ' the typed order number.
                .Add("IDOrden", FilterOperator.Equal, Me.AdvIDOF.Value, FilterType.Numeric)
            Else
                .Add("NOrden", FilterOperator.Equal, Me.AdvIDOF.Text, FilterType.String)
            End If
            '04/08/2011: WERP_88111 - Cambio para Filtrar por IDOrden a no ser que no se haya seleccionado ninguna Orden

            .Add("IDCentroGestion", FilterOperator.Equal, Me.AdvCentroGestion.Value)
        End With
    End Sub

    ''' <summary>
    ''' Restores the default criteria and then empties the delivery date range; both the text box
    ''' and the value are cleared so that no old date stays visible.
    ''' </summary>
    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        Me.InitFilterCriteria()
        Me.cbxFechaDesde.TextBox.Clear()
        Me.cbxFechaDesde.Value = Nothing
        Me.cbxFechaHasta.TextBox.Clear()
        Me.cbxFechaHasta.Value = Nothing
    End Sub

    ''' <summary>
    ''' When a line is unticked, its lot or serial assignment is dropped; lots are checked first,
    ''' the same precedence the dialogs use when they open.
    ''' </summary>
    Protected Overridable Sub MntoRecepcionPedidos_RecordChecked(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckedEventArgs) Handles Me.RecordChecked
        If e.CheckState = False Then
            If CBool(e.RowData("GestionStockPorLotes")) Then
                Me.mLotes.LoteCollection.RemoveAt(e.RowData("IDLineaPedido"))
            ElseIf CBool(e.RowData("NSerieObligatorio")) Then
                Me.mSeries.SerieCollection.RemoveAt(e.RowData("IDLineaPedido"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recalculates CantidadMarca2 for the current row, only for stock-managed lines without lots
    ''' or serials when double units are on. A stated QInterna2 is copied while the row is unticked
    ''' and CantidadMarca equals QPedida; equal units copy CantidadxFactor; different units look up
    ''' a conversion factor.
    ''' </summary>
    Private Sub AplicarCambioSegundaUnidad(ByVal Checking As Boolean, ByVal ColumnName As String)
        If Not (Me.mblnStkDobleUnidad AndAlso Me.Grid.Value("GestionStock") AndAlso Not Me.Grid.Value("GestionStockPorLotes") AndAlso Not Me.Grid.Value("NSerieObligatorio")) Then Exit Sub

        Dim ArticuloCL As Articulo.DataFactorDobleUnidad
        Dim valor As Double
        Dim ArticuloCL2 As Articulo.DataFactorDobleUnidad
        Dim valor2 As Double

        If Me.Grid.DataSource.Columns.Contains("IDUdInterna2") AndAlso Length(Me.Grid.Value("IDUdInterna2")) > 0 Then
            If Length(Me.Grid.Value("QInterna2")) > 0 Then
                ' For example, QPedida 10, CantidadMarca 10 and QInterna2 4 on an unticked row
                ' give CantidadMarca2 = 4, whatever the unit factor is.
                If Not Nz(Me.Grid.Value("Expertis.CheckValue")) AndAlso Nz(Me.Grid.Value("CantidadMarca"), 0) = Me.Grid.Value("QPedida") Then
                    'Se ha informado el campo QInterna2, moveremos esta cantidad sin tener encuenta el factor de doble unidad del articulo 
                    Me.Grid.Value("CantidadMarca2") = Me.Grid.Value("QInterna2")
                ElseIf Me.Grid.Value("IDUdInterna") = Me.Grid.Value("IDUdInterna2") Then
                    Me.Grid.Value("CantidadMarca2") = Me.Grid.Value("Cantidadxfactor")
                ElseIf Me.Grid.Value("IDUdInterna") <> Me.Grid.Value("IDUdInterna2") Then
                    ' The two boolean arguments tell the factor lookup which column was edited,
                    ' CantidadMarca for the first unit or CantidadMarca2 for the second.
                    ArticuloCL = New Articulo.DataFactorDobleUnidad(Me.Grid.Value("IDArticulo"), ColumnName = "CantidadMarca", ColumnName = "CantidadMarca2", Me.Grid.Value("IDUDInterna"))
                    valor = ExpertisApp.ExecuteTask(Of Articulo.DataFactorDobleUnidad, Double)(AddressOf Articulo.FactorDobleUnidad, ArticuloCL)

                    ' For example, Cantidadxfactor 10 with factor 2.5, after a change in the
                    ' second unit, gives CantidadMarca2 = 25; a change in the first unit leaves it
                    ' as it is.
                    If valor <> 0 Then
                        ' He encontrado un factor, actualizo cantidadxfactor 2
                        If ArticuloCL.CambioIDUDInterna Then
                            'Cambio en la segunda unidad, cantidad2 = Cantidad * factor
                            Me.Grid.Value("CantidadMarca2") = Me.Grid.Value("Cantidadxfactor") * valor
                        ElseIf ArticuloCL.CambioIDUDInterna2 Then
                            'Cambio en la primera unidad
                        End If
                    Else
                        'No tenemos factor, limpiamos la cantidad cuando hayan cambiado el valor de la primera unidad
                        If ColumnName <> "CantidadMarca2" Then Me.Grid.Value("CantidadMarca2") = DBNull.Value
                    End If
                End If

            ElseIf Length(Me.Grid.Value("QInterna2")) = 0 Then
                'Valors en Ud2 = 0 y Ud Interna = Ud Interna2, entonces cantidad gestion 2 = cantidad Exgina
                If Me.Grid.Value("IDUdInterna") = Me.Grid.Value("IDUdInterna2") Then
                    Me.Grid.Value("CantidadMarca2") = Me.Grid.Value("Cantidadxfactor")
                ElseIf Me.Grid.Value("IDUdInterna") <> Me.Grid.Value("IDUdInterna2") Then
                    ' Same lookup as above for rows without QInterna2, but with no factor the
                    ' second quantity is left unchanged instead of being cleared.
                    ArticuloCL2 = New Articulo.DataFactorDobleUnidad(Me.Grid.Value("IDArticulo"), ColumnName = "CantidadMarca", ColumnName = "CantidadMarca2", Me.Grid.Value("IDUDInterna"))
                    valor2 = ExpertisApp.ExecuteTask(Of Articulo.DataFactorDobleUnidad, Double)(AddressOf Articulo.FactorDobleUnidad, ArticuloCL2)

                    If valor2 <> 0 Then
                        If ArticuloCL2.CambioIDUDInterna Then
                            'Cambio en la segunda unidad, cantidad2 = Cantidad * factor
                            Me.Grid.Value("CantidadMarca2") = Me.Grid.Value("Cantidadxfactor") * valor2
                        ElseIf ArticuloCL2.CambioIDUDInterna2 Then
                            'Cambio en la primera unidad
                        End If
                    End If
                End If
            End If
        End If

        ' Commits the row edit so the recalculated second quantity is written to the data source.
        Me.Grid.GetRow.EndEdit()
    End Sub

    ''' <summary>
    ''' Cancels editing unless the order is Emitido, Enviado or Recibido. For editable rows, it sets
    ''' the CantidadxFactor button: lot lines get the lot icon, except subcontracting lines with a
    ''' numeric IDOrdenRuta, and serial-mandatory lines without NSerie get the serial icon.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        If Me.Grid.GetValue("Estado") = enumpclEstado.Emitido Or Me.Grid.GetValue("Estado") = enumpclEstado.Enviado Or Me.Grid.GetValue("Estado") = enumpclEstado.Recibido Then
            Dim MostrarIcono As Boolean
            If CBool(Me.Grid.GetValue("GestionStockPorLotes")) Then
                MostrarIcono = True
                If Me.Grid.GetValue("TipoLineaCompra") = enumaclTipoLineaAlbaran.Subcontratacion And IsNumeric(Me.Grid.GetValue("IDOrdenRuta")) Then
                    MostrarIcono = False
                End If
                If MostrarIcono Then
                    Me.Grid.Columns("CantidadxFactor").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    Me.Grid.Columns("CantidadxFactor").ButtonDisplayMode = CellButtonDisplayMode.MouseOver
                    Me.Grid.Columns("CantidadxFactor").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Custom
                    ' Icons image 0 stands for lots and image 1 for serials; the button appears
                    ' only on mouse-over.
                    Me.Grid.Columns("CantidadxFactor").ButtonImage = Me.Icons.Images(0)
                Else
                    Me.Grid.Columns("CantidadxFactor").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
            Else
                If Me.Grid.GetValue("NSerieObligatorio") And Length(Me.Grid.GetValue("NSerie")) = 0 Then
                    Me.Grid.Columns("CantidadxFactor").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    Me.Grid.Columns("CantidadxFactor").ButtonDisplayMode = CellButtonDisplayMode.MouseOver
                    Me.Grid.Columns("CantidadxFactor").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Custom
                    Me.Grid.Columns("CantidadxFactor").ButtonImage = Me.Icons.Images(1)
                Else
                    Me.Grid.Columns("CantidadxFactor").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
            End If
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub Grid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grid.KeyDown
        If Not Me.DesignMode Then
            ' F4 without Shift on the CantidadxFactor column opens the same dialog as the column
            ' button.
            If e.KeyCode = Keys.F4 And Not e.Shift = True Then
                If Me.Grid.Col = Me.Grid.Columns("CantidadxFactor").Position Then
                    If CBool(Me.Grid.GetValue("GestionStockPorLotes")) Then
                        Me.mLotes.ShowDialog(Me.Grid.GetValue("IDLineaPedido"))
                    ElseIf CBool(Me.Grid.GetValue("NSerieObligatorio")) Then
                        AbrirNSerie()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' A null delivery date becomes Date.MinValue, so it never counts as later than today.
        If Nz(e.Row.Cells("FechaEntrega").Value, Date.MinValue) > Today Then
            e.Row.RowStyle = Me.Grid.FormatStyles("FechaEntregaMayorQueHoy")
        End If
        ' Set after the date style, so lines linked to a sales order show the multi-company style
        ' even when their delivery date is in the future.
        If Nz(e.Row.Cells("TienePedidoVenta1").Value, False) Or Nz(e.Row.Cells("TienePedidoVenta3").Value, False) Then
            e.Row.RowStyle = Me.Grid.FormatStyles("InfoCVME")
        End If
        ' Lines with a factor of 0 have all three quantity cells highlighted with the no-factor
        ' style.
        If e.Row.Cells("Factor").Value = 0 Then
            e.Row.Cells("CantidadMarca").FormatStyle = Me.Grid.FormatStyles("FormatoSinFactor")
            e.Row.Cells("CantidadxFactor").FormatStyle = Me.Grid.FormatStyles("FormatoSinFactor")
            e.Row.Cells("CantidadMarca2").FormatStyle = Me.Grid.FormatStyles("FormatoSinFactor")
        End If

    End Sub

    ''' <summary>
    ''' Opens the lot dialog for lot lines, or the serial dialog for serial-mandatory lines, when
    ''' the CantidadxFactor button is clicked.
    ''' </summary>
    Private Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnButtonClick
        If Not Me.DesignMode Then
            If e.Column.Key = "CantidadxFactor" Then
                If CBool(Me.Grid.GetValue("GestionStockPorLotes")) Then
                    Me.mLotes.ShowDialog(Me.Grid.GetValue("IDLineaPedido"))
                ElseIf CBool(Me.Grid.GetValue("NSerieObligatorio")) Then
                    AbrirNSerie()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The sign of the quantity sets the serial dialog mode: 0 or more is a purchase receipt
    ''' filtered on Baja, and a negative amount is a purchase return with a selection column,
    ''' filtered on available serials. For example, -2 opens it as DevCompra.
    ''' </summary>
    Protected Overridable Sub AbrirNSerie()
        If Me.Grid.GetValue("CantidadXFactor") >= 0 Then
            Me.mSeries.ClaseMovimiento = CommonClasses.Shared.ClaseMovimiento.Compra
            Me.mSeries.ValorPorDefectoSeleccionEstado = "0"
            Me.mSeries.UsarColumnaSeleccion = False
            ' The filter is cleared before each opening so that the criteria from the previous
            ' row's mode are not combined with this one.
            Me.mSeries.Filtro.Clear()
            Me.mSeries.Filtro.Add(New BooleanFilterItem("Baja", True))
        Else
            Me.mSeries.ClaseMovimiento = CommonClasses.Shared.ClaseMovimiento.DevCompra
            Me.mSeries.ValorPorDefectoSeleccionEstado = "5"
            Me.mSeries.UsarColumnaSeleccion = True
            Me.mSeries.Filtro.Clear()
            Me.mSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
        End If
        Me.mSeries.ShowDialog(Me.Grid.GetValue("IDLineaPedido"))
    End Sub

    ''' <summary>
    ''' Checks quantity edits against the reception limits and reverts empty values; any exception
    ''' during the checks cancels the edit.
    ''' </summary>
    Private Sub grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        Try
            Select Case e.Column.Index
                Case Me.Grid.Columns("CantidadMarca").Index, Me.Grid.Columns("CantidadxFactor").Index
                    ' An emptied quantity goes back to its value before the edit instead of being
                    ' checked as zero.
                    If Length(e.Value) = 0 Then e.Value = e.InitialValue
                    ' The subfamily limit is checked first; if it rejects the value, the family
                    ' limit is not checked.
                    If Not ValidarPorcenRecepcionSubFamilia(e.Value) Then
                        e.Cancel = True
                        Exit Sub
                    ElseIf Not ValidarPorcenRecepcionFamilia(e.Value) Then
                        e.Cancel = True
                        Exit Sub
                    End If
                Case Me.Grid.Columns("FechaEntregaModificado").Index
                    ' A delivery date that does not parse is reverted to its previous value rather
                    ' than rejected.
                    If Not IsDate(e.Value) Then e.Value = e.InitialValue
            End Select
        Catch ex As Exception
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' Allows the quantity unless it exceeds Pendiente by more than the family's
    ''' PorcRecepcionMaximo percent, and users with manager permission may exceed it anyway. For
    ''' example, with Pendiente 100 and a limit of 10, 105 passes, while 115 goes over by 15 against
    ''' an allowance of 10 and needs permission.
    ''' </summary>
    Protected Overridable Function ValidarPorcenRecepcionFamilia(ByVal CantidadActual As Double) As Boolean
        Dim blnValidoPorcen As Boolean
        Dim dtFamilia As DataTable
        Dim dtArticulo As DataTable = CType(New Cyrinex.Expertis.Business.Negocio.Articulo, Engine.BE.BusinessHelper). _
                                    SelOnPrimaryKey(Me.Grid.GetValue("IDArticulo"))
        Dim difCantidad As Double

        Dim fil As New Filter
        ' The family is looked up from the article's type and family, because the filter uses both
        ' key parts.
        fil.Add("IDTipo", FilterOperator.Equal, dtArticulo.Rows(0).Item("IDTipo"))
        fil.Add("IDFamilia", FilterOperator.Equal, dtArticulo.Rows(0).Item("IDFamilia"))
        dtFamilia = New Cyrinex.Expertis.Business.Negocio.Familia().Filter(fil)
        ' With no family row, no limit column, or a null or zero limit, the quantity is accepted.
        If Not (dtFamilia Is Nothing OrElse dtFamilia.Rows.Count <= 0 OrElse Not dtFamilia.Columns.Contains("PorcRecepcionMaximo")) Then
            If Length(dtFamilia.Rows(0).Item("PorcRecepcionMaximo")) > 0 AndAlso dtFamilia.Rows(0).Item("PorcRecepcionMaximo") > 0 Then
                difCantidad = Me.Grid.GetValue("Pendiente") - CantidadActual
                If difCantidad < 0 AndAlso Length(dtFamilia.Rows(0).Item("PorcRecepcionMaximo")) > 0 Then
                    If (Me.Grid.GetValue("Pendiente") * CDbl(dtFamilia.Rows(0).Item("PorcRecepcionMaximo"))) / 100 < Math.Abs(difCantidad) Then
                        ' When a manager goes over the limit, the check passes without any
                        ' message; other users see the limit and the family in the message.
                        blnValidoPorcen = ExpertisApp.ExecuteTask(Of Integer, Boolean)(AddressOf Rules.TienePermisos, AccessKey.Manager)
                        If Not blnValidoPorcen Then ExpertisApp.GenerateMessage("La cantidad supera el porcentaje máximo permitido | % por familia |.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Format(dtFamilia.Rows(0).Item("PorcRecepcionMaximo"), "#,#0.00"), dtArticulo.Rows(0).Item("IDFamilia"))
                        Return blnValidoPorcen
                    End If
                End If
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Same rule as the family check, using the article's subfamily limit; it applies only when the
    ''' article has a subfamily. When this check passes, the family check in grid_UpdatingCell still
    ''' runs.
    ''' </summary>
    Protected Overridable Function ValidarPorcenRecepcionSubFamilia(ByVal CantidadActual As Double) As Boolean
        Dim blnValidoPorcen As Boolean
        Dim dtSubFamilia As DataTable
        Dim dtArticulo As DataTable = CType(New Cyrinex.Expertis.Business.Negocio.Articulo, Engine.BE.BusinessHelper). _
                                    SelOnPrimaryKey(Me.Grid.GetValue("IDArticulo"))
        Dim difCantidad As Double

        If Length(dtArticulo.Rows(0).Item("IDSubFamilia")) > 0 Then
            Dim fil As New Filter
            fil.Add("IDTipo", FilterOperator.Equal, dtArticulo.Rows(0).Item("IDTipo"))
            fil.Add("IDFamilia", FilterOperator.Equal, dtArticulo.Rows(0).Item("IDFamilia"))
            fil.Add("IDSubFamilia", FilterOperator.Equal, dtArticulo.Rows(0).Item("IDSubFamilia"))
            dtSubFamilia = New Cyrinex.Expertis.Business.Negocio.Subfamilia().Filter(fil)
            If Not (dtSubFamilia Is Nothing OrElse dtSubFamilia.Rows.Count <= 0 OrElse Not dtSubFamilia.Columns.Contains("PorcRecepcionMaximo")) Then
                If Length(dtSubFamilia.Rows(0).Item("PorcRecepcionMaximo")) > 0 AndAlso dtSubFamilia.Rows(0).Item("PorcRecepcionMaximo") > 0 Then
                    difCantidad = Me.Grid.GetValue("Pendiente") - CantidadActual
                    If difCantidad < 0 AndAlso Length(dtSubFamilia.Rows(0).Item("PorcRecepcionMaximo")) > 0 Then
                        If (Me.Grid.GetValue("Pendiente") * CDbl(dtSubFamilia.Rows(0).Item("PorcRecepcionMaximo"))) / 100 < Math.Abs(difCantidad) Then
                            blnValidoPorcen = ExpertisApp.ExecuteTask(Of Integer, Boolean)(AddressOf Rules.TienePermisos, AccessKey.Manager)
                            If Not blnValidoPorcen Then ExpertisApp.GenerateMessage("La cantidad supera el porcentaje máximo permitido | % por subfamilia |.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Format(dtSubFamilia.Rows(0).Item("PorcRecepcionMaximo"), "#,#0.00"), dtArticulo.Rows(0).Item("IDSubFamilia"))
                            Return blnValidoPorcen
                        End If
                    End If
                End If
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Removes the row's lot assignment when the line is lot-managed; the quantity arguments do not
    ''' change this.
    ''' </summary>
    Public Overridable Sub ProcesarLineaLote(ByVal row As Janus.Windows.GridEX.GridEXRow, ByVal cantidad As Double, ByVal Cantidad2 As Nullable(Of Double))
        If CBool(row.Cells("GestionStockPorLotes").Value) Then
            Me.mLotes.LoteCollection.RemoveAt(row.Cells("IDLineaPedido").Value)
        End If
    End Sub

    Private Sub AdvIDAlmacen_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDAlmacen.SetPredefinedFilter
        ' Limits the warehouse search to active warehouses.
        e.Filter.Add(New BooleanFilterItem("Activo", True))
    End Sub

    Private Sub AdvIDContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDContador.SetPredefinedFilter
        ' Limits the counter search to delivery note header counters, the same entity as the
        ' default counter loaded on start.
        e.Filter.Add(New StringFilterItem("Entidad", "AlbaranCompraCabecera"))
    End Sub

    Private Sub cbxAño_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxAño.ValueChanged
        ' Choosing a year limits both order-number searches to orders dated in that year; clearing
        ' the combo removes the limit from both.
        If Length(Me.cbxAño.Value) > 0 Then
            Dim filtro As New Filter
            filtro.Add("YEAR(FechaPedido)", Me.cbxAño.Value)
            Me.AdvIDPedidoDesde.PredefinedFilter = filtro
            Me.AdvIDPedidoHasta.PredefinedFilter = filtro
        Else
            Me.AdvIDPedidoDesde.PredefinedFilter = Nothing
            Me.AdvIDPedidoHasta.PredefinedFilter = Nothing
        End If
    End Sub

#End Region

End Class
