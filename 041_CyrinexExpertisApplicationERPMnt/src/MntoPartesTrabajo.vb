' Drives a work-report form that shows one operator's material, labour, expense and
' winery-operation lines for a chosen control date, each on its own tab with its own grid. On load
' it hides record creation and deletion and registers the form and grid actions. It reads the
' default hour, margin and winery flag from parameters, and under the operator alias it pins the
' form to the current user's operator. Navigating, saving, switching tabs, changing the date and
' generating from a route all call TabPartes_Click, which requeries only the active grid by
' operator, date and line type and refreshes its column defaults. For lot-managed or
' serial-numbered articles, the Desglose cell of the materials grid opens a lot or serial dialog,
' and the picks are split into one grid row each and rebound through mDtGridLineas.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Constraints
Imports Cyrinex.Expertis.Engine.DAConstants
Imports Cyrinex.Expertis.Engine.DAHelper
Imports Cyrinex.Expertis.Engine.DADOCReplace
Imports Cyrinex.Expertis.Engine.DO
Imports Cyrinex.Expertis.Engine.Lng
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DAConstants.General
Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.[Shared]
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Compra

''' <summary>
''' Inherits the engine's single-record maintenance form; RecordsState, CurrentRow, GotoRecord,
''' ProgramInfo and the Navigated, RecordAdded and BusinessCalling events used below come from that
''' base.
''' </summary>
Public Class MntoPartesTrabajo
    Inherits Expertis.Engine.UI.SimpleMnto
    ''' <summary>
    ''' Program alias under which the form works as an operator's own report: navigation and search
    ''' commands are hidden, and the header is filtered to the logged-in user's operator both at
    ''' load and in every predefined search.
    ''' </summary>
    Private Const cnALIASPARTESOPERARIO As String = "MNTOPATRABOP"
    ''' <summary>
    ''' Default hour code and its description, read once in LoadERPData; they become defaults for
    ''' new labour lines and are passed to the route dialog. The description stays Nothing when the
    ''' code has no row in the hour table.
    ''' </summary>
    Private mstrIDHora As String
    Private mstrDescHora As String
    ''' <summary>
    ''' Table that the lot and serial splits write into and then rebind to the grid. Desglose
    ''' assigns it before each serial split. Lotes assigns it before each lot split.
    ''' </summary>
    Private mDtGridLineas As DataTable
    ''' <summary>
    ''' Winery-management parameter; it decides whether the winery-operation tab is shown.
    ''' </summary>
    Private MBlnBodegas As Boolean
    ''' <summary>
    ''' Operator of the current user, looked up the first time the operator alias needs it and then
    ''' reused by ConfigPartesOperario and by the predefined search filter.
    ''' </summary>
    Dim mIDOperario As String
    ''' <summary>
    ''' Lot picker bound to the materials grid; Desglose opens it keyed by the line's
    ''' IDMntoOTcontrol, and Lotes reads and then clears its LoteCollection.
    ''' </summary>
    Private WithEvents MLotes As LoteStockableUserDialog
    ''' <summary>
    ''' Serial picker on the same grid; Desglose rewrites its filter and counting mode on each
    ''' opening, depending on the sign of the line's quantity.
    ''' </summary>
    Private MSeries As NSerieStockableUserDialog

    ''' <summary>
    ''' Both dialogs are set up once as manual stock outputs that read quantities from the
    ''' QConsumida column of GridMateriales. The serial dialog's starting settings are the same ones
    ''' Desglose applies for a positive quantity.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        MLotes = New LoteStockableUserDialog
        MLotes.Text = "Orden de trabajo"
        MLotes.ClaseMovimiento = ClaseMovimiento.STOutMan
        MLotes.DataSource = GridMateriales
        ' QConsumida is also the column that Lotes and NumerosDeSerie rewrite when they split a
        ' line.
        MLotes.DataSchema.Cantidad = "QConsumida"
        MSeries = New NSerieStockableUserDialog
        MSeries.Text = "Orden de trabajo"
        MSeries.ClaseMovimiento = ClaseMovimiento.STOutMan
        MSeries.DataSource = GridMateriales
        MSeries.DataSchema.Cantidad = "QConsumida"
        MSeries.UsarColumnaSeleccion = True
        MSeries.ValorPorDefectoSeleccionEstado = "5"
        MSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
        MSeries.ModoRecuentoSalidas = ModoRecuentoSalidas.SalidasDeStock
    End Sub

#Region "PARTES OPERARIO"

    ''' <summary>
    ''' The DesignMode check keeps the parameter and database reads below from running when the form
    ''' is opened in the designer. Defaults and value lists are loaded before ConfigPartesOperario
    ''' moves to a record.
    ''' </summary>
    Private Sub MntoPartesTrabajo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Me.DesignMode Then Exit Sub
        LoadConfigToolBar()
        LoadToolBarActions()
        LoadGridActions()
        LoadERPData()
        LoadEnums()
        ConfigPartesOperario()

    End Sub

    ''' <summary>
    ''' With these buttons hidden, header records are not created or removed from this form's
    ''' toolbar.
    ''' </summary>
    Private Sub LoadConfigToolBar()

        NewRow.Visible = Janus.Windows.UI.InheritableBoolean.False
        Delete.Visible = Janus.Windows.UI.InheritableBoolean.False

    End Sub

    ''' <summary>
    ''' Adds the route-based generation of report lines; see GenerarParteRuta.
    ''' </summary>
    Private Sub LoadToolBarActions()

        Me.FormActions.Add("Generar Parte de Trabajo de una Ruta", AddressOf GenerarParteRuta)

    End Sub

    ''' <summary>
    ''' Each line grid gets actions to open the work order or the sales invoice of the selected
    ''' line; the MouseUp handlers show each action only when the row has that reference. The winery
    ''' grid's action opens the operation for its NOperacion.
    ''' </summary>
    Private Sub LoadGridActions()
        GridMateriales.Actions.Add("Abrir Orden Trabajo", AddressOf AccionGridAbrirOTMateriales, ExpertisApp.GetIcon("xOrdenesFabricacion.ico", Nothing))
        GridMateriales.Actions.Add("Abrir Factura Venta", AddressOf AccionAbrirFacturaMateriales, ExpertisApp.GetIcon("xFacturaVenta.ico", Nothing))
        GridMOD.Actions.Add("Abrir Orden Trabajo", AddressOf AccionGridAbrirOTMOD, ExpertisApp.GetIcon("xOrdenesFabricacion.ico", Nothing))
        GridMOD.Actions.Add("Abrir Factura Venta", AddressOf AccionAbrirFacturaMOD, ExpertisApp.GetIcon("xFacturaVenta.ico", Nothing))
        GridGastos.Actions.Add("Abrir Orden Trabajo", AddressOf AccionGridAbrirOTGastos, ExpertisApp.GetIcon("xOrdenesFabricacion.ico", Nothing))
        GridGastos.Actions.Add("Abrir Factura Venta", AddressOf AccionAbrirFacturaGastos, ExpertisApp.GetIcon("xFacturaVenta.ico", Nothing))
        GrdModBodega.Actions.Add("Abrir Operación", AddressOf AccionAbrirOperacion, ExpertisApp.GetIcon("", Nothing))
    End Sub

    ''' <summary>
    ''' Runs only under the operator alias. It hides the navigation and search commands, resolves
    ''' the user's operator if it is not cached yet, moves to that operator's first report and
    ''' filters the labour grid. Under any other alias this method does nothing.
    ''' </summary>
    Private Sub ConfigPartesOperario()

        ' Option Compare Text makes this alias comparison case-insensitive.
        If Me.ProgramInfo.Alias = cnALIASPARTESOPERARIO Then
            ' Deshabilitar desplazamientos por los operarios.
            Me.UiCommandManager1.Commands("GoFirst").Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.UiCommandManager1.Commands("GoPrevious").Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.UiCommandManager1.Commands("GoNext").Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.UiCommandManager1.Commands("GoLast").Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.UiCommandManager1.Commands("FindText").Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.UiCommandManager1.Commands("Find").Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.UiCommandManager1.Commands("Search").Visible = Janus.Windows.UI.InheritableBoolean.False
            ' prefiltrar parte de trabajo
            If mIDOperario Is Nothing Then mIDOperario = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf Operario.ObtenerIDOperarioUsuario, Nothing)
            Me.GotoRecord(DataProviderActions.First, New StringFilterItem("IDOperario", mIDOperario), Nothing)
            ' FiltrarGridMOD itself does nothing when no record was found for the operator.
            FiltrarGridMOD()
        End If

    End Sub

    ''' <summary>
    ''' Loads parameter-driven state. The control date starts at today; the default hour and its
    ''' description are read; the default work-order margin becomes the Margen default of the three
    ''' line grids; and the winery flag shows or hides the winery tab.
    ''' </summary>
    Private Sub LoadERPData()
        Me.cbxFechaControl.Value = Today
        Dim oParam As New Cyrinex.Expertis.Business.General.Parametro

        Me.mstrIDHora = oParam.HoraPred
        Dim oDT As DataTable = New Cyrinex.Expertis.Business.General.Hora().SelOnPrimaryKey(Me.mstrIDHora)
        If oDT.Rows.Count > 0 Then
            ' Concatenating String.Empty turns a DBNull description into an empty string.
            Me.mstrDescHora = oDT.Rows(0)("DescHora") & String.Empty
        End If

        Dim dblMargenPredeterminadoOT As Double = oParam.MargenPredeterminadoOT
        Me.GridMOD.Columns("Margen").DefaultValue = dblMargenPredeterminadoOT
        Me.GridMateriales.Columns("Margen").DefaultValue = dblMargenPredeterminadoOT
        Me.GridGastos.Columns("Margen").DefaultValue = dblMargenPredeterminadoOT

        Me.MBlnBodegas = oParam.GestionBodegas()

        Me.TabPageModBodega.TabVisible = Me.MBlnBodegas

    End Sub

    ''' <summary>
    ''' Fills the drop-down value lists of the time-unit column in the labour grid and of the
    ''' stock-state column in the materials grid from the named enums.
    ''' </summary>
    Private Sub LoadEnums()

        EnumData.PopulateValueList("enumstdUdTiempo", Me.GridMOD.Columns("UDTiempo"))
        EnumData.PopulateValueList("enumavlEstadoStock", Me.GridMateriales.Columns("EstadoStock"))

    End Sub

    ''' <summary>
    ''' Needs an operator in the header; without one nothing happens. The route dialog receives the
    ''' date, category, default hour and operator, and returns the lines to create or Nothing on
    ''' cancel. Supplier, operator, trade and the external flag are copied from the header before
    ''' the business task ADDPartesRuta stores the lines, and the active tab is then requeried so
    ''' they appear.
    ''' </summary>
    Private Sub GenerarParteRuta()
        If Length(Me.TxtOperario.Text) > 0 Then
            Dim oFrm As New frmPartesOTRuta
            Dim oPar As AltaPartesInfo
            oPar = oFrm.AbrirPartesTrabajo(Me.cbxFechaControl.Value, Me.TxtCategoria.Text, Me.mstrIDHora, Me.mstrDescHora, Me.TxtOperario.Text)
            If Not oPar Is Nothing Then
                oPar.IDProveedor = Me.TxtProveedor.Text
                oPar.IDOperario = Me.TxtOperario.Text
                oPar.IDOficio = Me.TxtOficio.Text
                oPar.Externo = Me.ChkExterno.Checked
                ExpertisApp.ExecuteTask(Of AltaPartesInfo)(AddressOf MntoOTControlLinea.ADDPartesRuta, oPar)
                TabPartes_Click(Me.TabPartes, New System.EventArgs)
            End If
        End If
    End Sub

#Region " Grids Acciones"
    ''' <summary>
    ''' Each of these actions passes the selected row's IDOT or IDFactura, with null mapped to
    ''' Nothing through Nz, to the shared opener in General.
    ''' </summary>
    Private Sub AccionGridAbrirOTMateriales()
        General.AccionAbrirOT(Nz(Me.GridMateriales.GetValue("IDOT"), Nothing))
    End Sub

    Private Sub AccionAbrirFacturaMateriales()
        General.AccionAbrirFacturaVenta(Nz(Me.GridMateriales.GetValue("IDFactura"), Nothing))
    End Sub

    Private Sub AccionGridAbrirOTMOD()
        General.AccionAbrirOT(Nz(Me.GridMOD.GetValue("IDOT"), Nothing))
    End Sub

    Private Sub AccionAbrirFacturaMOD()
        General.AccionAbrirFacturaVenta(Nz(Me.GridMOD.GetValue("IDFactura"), Nothing))
    End Sub

    Private Sub AccionGridAbrirOTGastos()
        General.AccionAbrirOT(Nz(Me.GridGastos.GetValue("IDOT"), Nothing))
    End Sub

    Private Sub AccionAbrirFacturaGastos()
        General.AccionAbrirFacturaVenta(Nz(Me.GridGastos.GetValue("IDFactura"), Nothing))
    End Sub

    ''' <summary>
    ''' Opens the winery operations program filtered on the selected row's operation number, but
    ''' only when the row has one.
    ''' </summary>
    Private Sub AccionAbrirOperacion()
        If Length(Me.GrdModBodega.GetValue("NOperacion")) > 0 Then
            ExpertisApp.OpenForm("BDGOPERCN", New FilterItem("NOperacion", FilterOperator.Equal, Me.GrdModBodega.GetValue("NOperacion")), Nothing, Nothing)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' A new date requeries the active tab, but only while a record is loaded and the date is not
    ''' empty.
    ''' </summary>
    Private Sub cbxFechaControl_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFechaControl.ValueChanged
        If RecordsState <> RecordsState.NoData AndAlso _
            Length(Me.cbxFechaControl.Value) > 0 Then
            TabPartes_Click(TabPartes, New System.EventArgs)
        End If

    End Sub

    ''' <summary>
    ''' The supplier fields are visible only for external work. The labour grid's Tipo default
    ''' becomes 2 when the box is checked and 1 otherwise; LoadDefaultValuesMOD later sets the same
    ''' column from the enum members.
    ''' </summary>
    Private Sub ChkExterno_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkExterno.CheckedChanged

        Me.LblProveedor.Visible = Me.ChkExterno.Checked
        Me.TxtProveedor.Visible = Me.ChkExterno.Checked
        Me.ULblDescProveedor.Visible = Me.ChkExterno.Checked

        Me.GridMOD.Columns("Tipo").DefaultValue = IIf(Me.ChkExterno.Checked, 2, 1)

    End Sub

    ''' <summary>
    ''' This is the central refresh point, called by navigation, save, date change and route
    ''' generation. Only the selected tab's grid is requeried and given defaults; the other tabs
    ''' reload when they are selected. Nothing happens while there is no record.
    ''' </summary>
    Private Sub TabPartes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPartes.Click

        If Not RecordsState = RecordsState.NoData Then

            ' Tab keys are compared case-insensitively because of Option Compare Text.
            Dim strTabActive As String = Me.TabPartes.SelectedTab.Key
            If strTabActive = "Materiales" Then

                FiltrarGridMaterial()
                LoadDefaultValuesMaterial()

            ElseIf strTabActive = "MOD" Then

                FiltrarGridMOD()
                LoadDefaultValuesMOD()

            ElseIf strTabActive = "Gastos" Then

                FiltrarGridGastos()
                LoadDefaultValuesGastos()

            ElseIf strTabActive = "ModBodega" Then
                ' The winery grid takes its category and operator defaults from the current header
                ' row rather than from the text boxes. It is filtered by operator and date only,
                ' with no type filter.
                Me.GrdModBodega.Columns("IDCategoria").DefaultValue = Me.CurrentRow("IDCategoria")
                Me.GrdModBodega.Columns("IDOperario").DefaultValue = Me.CurrentRow("IDOperario")
                Me.GrdModBodega.Columns("Fecha").DefaultValue = Me.cbxFechaControl.Value
                Dim oFilter As New Cyrinex.Expertis.Engine.Filter
                oFilter.Add("IDOperario", FilterOperator.Equal, Me.CurrentRow("IDOperario"))
                oFilter.Add("Fecha", FilterOperator.Equal, Me.cbxFechaControl.Value)
                Me.GrdModBodega.ReQuery(oFilter)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Labour lines for this operator and date are requeried. Their type is ControlTiempoProveedor
    ''' when the header is external and ControlTiempoPopia otherwise.
    ''' </summary>
    Private Sub FiltrarGridMOD()

        If Not RecordsState = RecordsState.NoData Then
            Dim Filtro As New Filter
            ' A null Externo counts as not external.
            If CBool(Nz(Me.CurrentRow("Externo"), False)) Then
                Filtro.Add(New NumberFilterItem("Tipo", enumOTTipoLineasControl.ControlTiempoProveedor))
            Else
                Filtro.Add(New NumberFilterItem("Tipo", enumOTTipoLineasControl.ControlTiempoPopia))
            End If
            Filtro.Add(New StringFilterItem("IDOperario", Me.CurrentRow("IDOperario")))
            Filtro.Add(New DateFilterItem("Fecha", Me.cbxFechaControl.Value))
            ' CancelData discards pending grid edits before the requery replaces the rows.
            Me.GridMOD.CancelData()
            Me.GridMOD.ReQuery(Filtro)
        End If

    End Sub

    ''' <summary>
    ''' Material lines are Tipo 0, and LoadDefaultValuesMaterial gives new rows the same Tipo, so
    ''' added lines still match this filter on the next requery.
    ''' </summary>
    Private Sub FiltrarGridMaterial()

        If Not RecordsState = RecordsState.NoData Then
            Dim Filtro As New Filter
            Filtro.Add(New NumberFilterItem("Tipo", 0))
            Filtro.Add(New StringFilterItem("IDOperario", Me.CurrentRow("IDOperario")))
            Filtro.Add(New DateFilterItem("Fecha", Me.cbxFechaControl.Value))
            Me.GridMateriales.ReQuery(Filtro)
        End If

    End Sub

    ''' <summary>
    ''' Expense lines are Tipo 3, the same value LoadDefaultValuesGastos gives new rows.
    ''' </summary>
    Private Sub FiltrarGridGastos()

        If Not RecordsState = RecordsState.NoData Then
            Dim Filtro As New Filter
            Filtro.Add(New NumberFilterItem("Tipo", 3))
            Filtro.Add(New StringFilterItem("IDOperario", Me.CurrentRow("IDOperario")))
            Filtro.Add(New DateFilterItem("Fecha", Me.cbxFechaControl.Value))
            Me.GridGastos.ReQuery(Filtro)
        End If

    End Sub

    ''' <summary>
    ''' Sets the defaults for a new labour line from the header fields and the default hour. It then
    ''' derives the rate and contract: the grid's current values go into a detached row, the
    ''' IDOperario business rule runs on it with the same context the form sends on save, and the
    ''' resulting TasaModA and IDContrata become column defaults.
    ''' </summary>
    Private Sub LoadDefaultValuesMOD()

        With Me.GridMOD
            .Columns("Fecha").DefaultValue = Me.cbxFechaControl.Value
            .Columns("FechaFin").DefaultValue = Me.cbxFechaControl.Value
            .Columns("Tipo").DefaultValue = IIf(Me.ChkExterno.Checked, _
                    enumOTTipoLineasControl.ControlTiempoProveedor, enumOTTipoLineasControl.ControlTiempoPopia)
            .Columns("IDOficio").DefaultValue = Me.TxtOficio.Text
            .Columns("IDCategoria").DefaultValue = Me.TxtCategoria.Text
            ' Hour defaults are set only when the parameters gave a value; an empty parameter
            ' leaves whatever default the column already had.
            If Length(Me.mstrIDHora) > 0 Then
                .Columns("IDHora").DefaultValue = Me.mstrIDHora
            End If
            If Length(Me.mstrDescHora) > 0 Then
                .Columns("DescHora").DefaultValue = Me.mstrDescHora
            End If
            .Columns("UDTiempo").DefaultValue = enumstdUdTiempo.enumUDTiempoHora
            .Columns("IDOperario").DefaultValue = Me.TxtOperario.Text

            ' DataSource may be a DataView or a DataTable. If it is neither, oBDCurrentRow stays
            ' Nothing and the business-rule step is skipped.
            Dim oBDCurrentRow As BusinessData
            If TypeOf .DataSource Is DataView Then
                ' NewRow gives a row with the table's schema without adding it to the table, so
                ' the rule runs without touching the grid's data.
                oBDCurrentRow = New BusinessData(DirectCast(.DataSource, DataView).Table.NewRow)
                For Each oColumn As DataColumn In (DirectCast(.DataSource, DataView).Table.Columns)
                    If .Columns.Contains(oColumn.ColumnName) Then
                        oBDCurrentRow(oColumn.ColumnName) = .Value(oColumn.ColumnName)
                    End If
                Next

            ElseIf TypeOf .DataSource Is DataTable Then
                oBDCurrentRow = New BusinessData(DirectCast(.DataSource, DataTable).NewRow)
                For Each oColumn As DataColumn In (DirectCast(.DataSource, DataTable).Columns)
                    If .Columns.Contains(oColumn.ColumnName) Then
                        oBDCurrentRow(oColumn.ColumnName) = .Value(oColumn.ColumnName)
                    End If
                Next
            End If

            If Not oBDCurrentRow Is Nothing Then
                Dim boContext As New BusinessData
                CreateContext(boContext)
                ' The rule receives the operator default as the new value, so the rate comes from
                ' the header operator, not from the current row's operator.
                oBDCurrentRow = New MntoOTControlLinea().ApplyBusinessRule("IDOperario", .Columns("IDOperario").DefaultValue, oBDCurrentRow, boContext)
                .Columns("TasaModA").DefaultValue = oBDCurrentRow("TasaModA")
                .Columns("IDContrata").DefaultValue = oBDCurrentRow("IDContrata")
            End If
        End With

    End Sub

    ''' <summary>
    ''' New material lines start with zero quantity, valuation unit 1, stock state 0 and Tipo 0,
    ''' matching FiltrarGridMaterial.
    ''' </summary>
    Private Sub LoadDefaultValuesMaterial()

        With Me.GridMateriales

            .Columns("QConsumida").DefaultValue = 0
            .Columns("UdValoracion").DefaultValue = 1
            .Columns("EstadoStock").DefaultValue = 0
            .Columns("Fecha").DefaultValue = Me.cbxFechaControl.Value
            .Columns("Tipo").DefaultValue = 0
            .Columns("IDOperario").DefaultValue = Me.TxtOperario.Text

        End With

    End Sub

    Private Sub LoadDefaultValuesGastos()

        With Me.GridGastos

            .Columns("Fecha").DefaultValue = Me.cbxFechaControl.Value
            .Columns("Tipo").DefaultValue = 3
            .Columns("IDOperario").DefaultValue = Me.TxtOperario.Text

        End With

    End Sub

    ''' <summary>
    ''' Moving to another header record requeries the active tab for the new operator.
    ''' </summary>
    Private Sub MntoPartesTrabajo_Navigated(ByVal sender As System.Object, ByVal e As Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated

        TabPartes_Click(TabPartes, New System.EventArgs)

    End Sub
    ''' <summary>
    ''' After the header is added or saved, the active tab is refreshed.
    ''' </summary>
    Private Sub MntoPartesTrabajo_RecordAdded_Updated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordAdded, MyBase.RecordUpdated
        TabPartes_Click(Me.TabPartes, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' The control date can be changed only while a record is being edited.
    ''' </summary>
    Private Sub MntoPartesTrabajo_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordStateChanged
        Me.cbxFechaControl.Enabled = (RecordsState = RecordsState.EditingRecord)
    End Sub


    ''' <summary>
    ''' Before every business call the context is cleared and rebuilt from the header fields. For
    ''' the three line grids, the current row's FechaSolicitud is added as well; calls for any other
    ''' entity get only the header context.
    ''' </summary>
    Private Sub MntoPartesTrabajo_BusinessCalling(ByVal sender As Object, ByVal e As Expertis.Engine.UI.BusinessCallingEventArgs) Handles MyBase.BusinessCalling
        e.Data.Context.Clear()
        CreateContext(e.Data.Context)
        Select Case e.EntityName
            Case Me.GridMOD.EntityName
                e.Data.Context.Add("FechaSolicitud", Me.GridMOD.Value("FechaSolicitud"))
            Case Me.GridMateriales.EntityName
                e.Data.Context.Add("FechaSolicitud", Me.GridMateriales.Value("FechaSolicitud"))
            Case Me.GridGastos.EntityName
                e.Data.Context.Add("FechaSolicitud", Me.GridGastos.Value("FechaSolicitud"))
        End Select
    End Sub

    ''' <summary>
    ''' LoadDefaultValuesMOD builds its rule context with the same three keys, so its rule call sees
    ''' the same header values a save would.
    ''' </summary>
    Private Sub CreateContext(ByRef context As BusinessData)
        context.Add("Externo", Me.ChkExterno.Checked)
        context.Add("IDCategoria", Me.TxtCategoria.Text)
        context.Add("IDOperario", Me.TxtOperario.Text)
    End Sub

#End Region

#Region " ACCIONES GRID "

    ''' <summary>
    ''' Shared click handler for the three line grids; it acts only on clicks in the filter row or
    ''' the new-record row. A Texto click opens an editable text dialog. A Desglose click starts the
    ''' lot or serial split, which always works on GridMateriales, whichever grid was clicked.
    ''' </summary>
    Private Sub GridManoObra_Materiales_Gastos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridGastos.Click, GridMOD.Click, GridMateriales.Click

        Dim Grd As Expertis.Engine.UI.Grid = CType(sender, Expertis.Engine.UI.Grid)
        Select Case Grd.HitTest()

            Case Janus.Windows.GridEX.GridArea.FilterRow, Janus.Windows.GridEX.GridArea.NewRecordRow

                Dim StrColumn As String
                Dim Column As Janus.Windows.GridEX.GridEXColumn = Grd.ColumnFromPoint()
                If Not Column Is Nothing Then
                    StrColumn = Column.Key
                    Select Case StrColumn
                        Case "Texto"
                            Dim FrmReadOnly As New FormularioTexto
                            FrmReadOnly.Text = "Observaciones Línea Parte de Trabajo (" & Me.TabPartes.SelectedTab.Text & ")"
                            FrmReadOnly.SoloLectura = False
                            FrmReadOnly.Texto = Grd.Value("Texto") & String.Empty
                            If FrmReadOnly.ShowDialog() = DialogResult.OK Then
                                Dim objTextoNuevo As String = FrmReadOnly.Texto

                                ' The comparison is ordinal and case-sensitive, unaffected by
                                ' Option Compare Text, so a change of case alone is still written
                                ' back. Text that is exactly the same is not set again.
                                If Not String.Equals(Grd.GetValue("Texto") & String.Empty, objTextoNuevo, System.StringComparison.Ordinal) Then
                                    Grd.SetValue("Texto", objTextoNuevo)
                                End If
                            End If
                            ' The dialog is disposed whatever its result.
                            FrmReadOnly.Dispose()
                        Case "Desglose"

                            Desglose()

                    End Select
                End If

        End Select

    End Sub

#Region "Grid Materiales"


    ''' <summary>
    ''' Predefined filters for the advanced search buttons. NROT lists only work orders that are not
    ''' closed, Lote is limited to the row's article and warehouse, and Ubicacion to the row's
    ''' warehouse.
    ''' </summary>
    Private Sub GridMateriales_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridMateriales.AdvSearchSetPredefinedFilter
        With Me.GridMateriales
            Select Case e.Key
                Case "NROT"
                    e.Filter.Add(New BooleanFilterItem("Cierre", False))
                Case "Lote"
                    e.Filter.Add(New StringFilterItem("IDArticulo", FilterOperator.Equal, _
                                        .GetValue("IDArticulo")))
                    e.Filter.Add(New StringFilterItem("IDAlmacen", FilterOperator.Equal, _
                                        .GetValue("IDAlmacen")))
                Case "Ubicacion"
                    e.Filter.Add(New StringFilterItem("IDAlmacen", FilterOperator.Equal, _
                                        .GetValue("IDAlmacen")))
            End Select
        End With
    End Sub


    ''' <summary>
    ''' Liberar las casillas de lote y ubicación
    ''' en caso de que sea un articulo que no tiene 
    ''' gestión por lotes
    ''' </summary>
    ''' <remarks>Liberar los campos de lote y ubicación</remarks>
    Private Sub GridMateriales_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridMateriales.EditingCell
        With Me.GridMateriales
            Select Case e.Column.Key
                ' On a line that is not closed, not sold and not invoiced, in-cell editing of
                ' these columns is cancelled and the ellipsis button is shown. Otherwise the
                ' drop-down style is used and editing goes ahead.
                Case "IDArticulo", "IDAlmacen", "Lote", "Ubicacion"
                    If Not Nz(.Value("Cierre"), False) _
                        AndAlso Not CBool(.Value("EstadoStock") = EstadoStock.Vendido) _
                        AndAlso Not Nz(.Value("Facturado"), False) Then
                        e.Cancel = True
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    Else
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDown
                    End If
                ' Stock state is never edited in the cell.
                Case "EstadoStock"
                    e.Cancel = True
                ' Quantity can be edited only when the line is returned (Devuelto) or invoiced,
                ' and even then not once a lot is set.
                Case "QConsumida"
                    If Not Nz(.Value("EstadoStock"), False) = EstadoStock.Devuelto AndAlso _
                        Not Nz(.Value("Facturado"), False) Then
                        e.Cancel = True
                    ElseIf Length(.Value("Lote")) > 0 Then
                        e.Cancel = True
                    End If
                Case "Lote"
                    If Not (.Value("EstadoStock") = enumavlEstadoStock.Recibido OrElse .Value("EstadoStock") = enumavlEstadoStock.Devuelto) _
                        OrElse Not CBool(Me.GridMateriales.Value("NSerieObligatorio")) Then
                        e.Cancel = True
                    End If
                ' Any other cell is blocked while the line is open, returned and not invoiced.
                Case Else
                    e.Cancel = (Not Nz(.Value("Cierre"), False) AndAlso .Value("EstadoStock") = EstadoStock.Devuelto) _
                        AndAlso Not Nz(.Value("Facturado"), False)
            End Select
        End With
    End Sub

    Private Sub GridMateriales_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMateriales.RecordAdded
        ' Ocultar la columna de Desglose cuando no se usen lotes.
        VisibilidadColumnaDesglose()
    End Sub

    ''' <summary>
    ''' On right-click, both line actions are hidden and then shown again only when the current row
    ''' has a work order or an invoice. With no rows, their visibility is left as it was.
    ''' </summary>
    Private Sub GridMateriales_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridMateriales.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If GridMateriales.RowCount > 0 Then
                Me.GridMateriales.UiCommandManager1.Commands("Abrir Orden Trabajo").Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.GridMateriales.UiCommandManager1.Commands("Abrir Factura Venta").Visible = Janus.Windows.UI.InheritableBoolean.False
                If Length(Me.GridMateriales.Value("IDOT")) > 0 Then
                    Me.GridMateriales.UiCommandManager1.Commands("Abrir Orden Trabajo").Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                If Length(Me.GridMateriales.Value("IDFactura")) > 0 Then
                    Me.GridMateriales.UiCommandManager1.Commands("Abrir Factura Venta").Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Desglose icon: image 2 for serial-numbered articles and 3 for lot-managed ones, with serial
    ''' taking precedence. Other rows get no ImageIndex here.
    ''' </summary>
    Private Sub GridMateriales_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridMateriales.FormattingRow
        If Nz(e.Row.Cells("NSerieObligatorio").Value, False) Then
            e.Row.Cells("Desglose").ImageIndex = 2
        ElseIf Nz(e.Row.Cells("GestionStockPorLotes").Value, False) Then
            e.Row.Cells("Desglose").ImageIndex = 3
        End If
    End Sub

    ''' <summary>
    ''' When the article changes on a line tied to a work order, the price and the three discounts
    ''' are copied from that order's planned lines if the article is planned there. A planned price
    ''' of zero or less keeps the current price, while the discounts are copied in every case.
    ''' </summary>
    Private Sub GridMateriales_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridMateriales.CellUpdated
        Dim Grid As Grid = Me.GridMateriales

        Select Case e.Column.Key
            Case "IDArticulo"
                'si el articulo ya existe en previstos copiamos el precio
                If Length(Grid.Value("IDOT")) > 0 Then
                    Dim PrecioA As Double = 0
                    Dim Dto1 As Double = 0
                    Dim Dto2 As Double = 0
                    Dim Dto3 As Double = 0
                    If ExisteArticuloEnPrevistos(CInt(Grid.Value("IDOT")), CStr(Grid.Value("IDArticulo")), PrecioA, Dto1, Dto2, Dto3) Then
                        If PrecioA > 0 Then Grid.Value("PrecioMatA") = PrecioA

                        Grid.Value("Dto1") = Dto1
                        Grid.Value("Dto2") = Dto2
                        Grid.Value("Dto3") = Dto3
                    End If
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Looks up the order's planned lines in tbMntoOTPrevLinea by order and article. On a match it
    ''' returns True and fills the ByRef outputs from the first matching row; otherwise it returns
    ''' False and leaves them untouched.
    ''' </summary>
    Private Function ExisteArticuloEnPrevistos(ByVal IDOT As Integer, ByVal IDArticulo As String, _
                                               ByRef PrecioA As Double, ByRef Dto1 As Double, ByRef Dto2 As Double, _
                                               ByRef Dto3 As Double, Optional ByVal Cantidad As Double = 0) As Boolean

        Dim bExiste As Boolean = False
        Dim oFilter As New Filter
        oFilter.Add(New NumberFilterItem("IDOT", IDOT))
        oFilter.Add(New StringFilterItem("IDArticulo", IDArticulo))

        Dim oDt As DataTable = New DataEngine().Filter("tbMntoOTPrevLinea", oFilter, Nothing, Nothing, False, False)

        If oDt.Rows.Count > 0 Then
            bExiste = True
            ' These four columns must be non-null in the matching row, since CType of DBNull to
            ' Double throws.
            PrecioA = CType(oDt.Rows(0)("TasaPrevMatA"), Double)
            Dto1 = CType(oDt.Rows(0)("Dto1"), Double)
            Dto2 = CType(oDt.Rows(0)("Dto2"), Double)
            Dto3 = CType(oDt.Rows(0)("Dto3"), Double)
        End If
        Return bExiste
    End Function


#End Region

#Region "Grid MOD"


    ''' <summary>
    ''' For trade, category, hour and operator on an open, uninvoiced line, in-cell editing is
    ''' cancelled and the ellipsis style is set. On a closed or invoiced line the button style is
    ''' left unchanged.
    ''' </summary>
    Private Sub GridMOD_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridMOD.EditingCell
        With Me.GridMOD
            Select Case e.Column.Key
                Case "IDOficio", "IDCategoria", "IDHora", "IDOperario"
                    'Forzar el botón de diálogo avanzado en IDOperario e IDHora.
                    If Not Nz(.Value("Cierre"), False) _
                        AndAlso Not Nz(.Value("Facturado"), False) Then
                        e.Cancel = True
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    End If
                ' Every other cell cancels in-cell editing while the line is closed or invoiced.
                Case Else
                    e.Cancel = Nz(.Value("Cierre"), False) _
                        OrElse Nz(.Value("Facturado"), False)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' NROT searches in the labour and expense grids also list only work orders that are not
    ''' closed.
    ''' </summary>
    Private Sub GridMOD_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridMOD.AdvSearchSetPredefinedFilter
        With Me.GridMOD
            Select Case e.Key
                Case "NROT"
                    e.Filter.Add(New BooleanFilterItem("Cierre", False))
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Same right-click rule as the materials grid.
    ''' </summary>
    Private Sub GridMOD_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridMOD.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If GridMOD.RowCount > 0 Then
                Me.GridMOD.UiCommandManager1.Commands("Abrir Orden Trabajo").Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.GridMOD.UiCommandManager1.Commands("Abrir Factura Venta").Visible = Janus.Windows.UI.InheritableBoolean.False
                If Length(Me.GridMOD.Value("IDOT")) > 0 Then
                    Me.GridMOD.UiCommandManager1.Commands("Abrir Orden Trabajo").Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                If Length(Me.GridMOD.Value("IDFactura")) > 0 Then
                    Me.GridMOD.UiCommandManager1.Commands("Abrir Factura Venta").Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
            End If
        End If
    End Sub


#End Region

#Region "Grid Gastos"

    ''' <summary>
    ''' IDGasto on an open, uninvoiced line gets the ellipsis button and no in-cell editing;
    ''' otherwise it gets the drop-down style.
    ''' </summary>
    Private Sub GridGastos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridGastos.EditingCell
        With Me.GridGastos
            Select Case e.Column.Key
                Case "IDGasto"
                    If Not Nz(.Value("Cierre"), False) _
                        AndAlso Not Nz(.Value("Facturado"), False) Then
                        e.Cancel = True
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    Else
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDown
                    End If
                ' The other expense cells are blocked while the line is open and not invoiced, and
                ' can be edited once it is closed or invoiced.
                Case Else
                    e.Cancel = Not Nz(.Value("Cierre"), False) _
                        AndAlso Not Nz(.Value("Facturado"), False)
            End Select
        End With
    End Sub

    Private Sub GridGastos_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridGastos.AdvSearchSetPredefinedFilter
        With Me.GridGastos
            Select Case e.Key
                Case "NROT"
                    e.Filter.Add(New BooleanFilterItem("Cierre", False))
            End Select
        End With
    End Sub

    ''' <summary>
    ''' An expense line cannot be added or saved without IDGasto; the message is shown and the grid
    ''' operation is cancelled.
    ''' </summary>
    Private Sub GridGastos_AddingUpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridGastos.AddingRecord, GridGastos.UpdatingRecord
        If Length(Me.GridGastos.GetValue("IDGasto")) = 0 Then
            ExpertisApp.GenerateMessage("El Campo de Gasto es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Same right-click rule as the materials grid.
    ''' </summary>
    Private Sub GridGastos_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridGastos.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If GridGastos.RowCount > 0 Then
                Me.GridGastos.UiCommandManager1.Commands("Abrir Orden Trabajo").Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.GridGastos.UiCommandManager1.Commands("Abrir Factura Venta").Visible = Janus.Windows.UI.InheritableBoolean.False
                If Length(Me.GridGastos.Value("IDOT")) > 0 Then
                    Me.GridGastos.UiCommandManager1.Commands("Abrir Orden Trabajo").Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                If Length(Me.GridGastos.Value("IDFactura")) > 0 Then
                    Me.GridGastos.UiCommandManager1.Commands("Abrir Factura Venta").Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
            End If
        End If
    End Sub

#End Region

#Region "Grid Mod Bodega"

    ''' <summary>
    ''' Only additions are checked: a new winery row needs an operation number.
    ''' </summary>
    Private Sub GrdModBodega_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GrdModBodega.AddingRecord
        If Length(Me.GrdModBodega.GetValue("NOperacion")) = 0 Then
            ExpertisApp.GenerateMessage("La Operación es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' After a change to the operation, category or hour, the category's default hour, if it has
    ''' one, replaces IDHora. With an hour present, the hourly price for the category, hour, row
    ''' date and operator is stored as Tasa. Without a category nothing is computed. For example,
    ''' editing IDHora by hand on a category with a default hour puts the default back.
    ''' </summary>
    Private Sub GrdModBodega_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdModBodega.CellUpdated
        Dim strIdHoraPredeterminada As String
        Select Case e.Column.Key
            Case "NOperacion", "IDCategoria", "IDHora"

                If Length(Me.GrdModBodega.GetValue("IDCategoria")) > 0 Then
                    strIdHoraPredeterminada = ExpertisApp.ExecuteTask(Of String, String)(AddressOf HoraCategoria.GetHoraPredeterminada, CStr(Me.GrdModBodega.GetValue("IDCategoria")))
                    If Length(strIdHoraPredeterminada) > 0 Then
                        Me.GrdModBodega.SetValue("IDHora", strIdHoraPredeterminada)
                    End If
                    If Length(Me.GrdModBodega.GetValue("IDHora")) > 0 Then
                        Dim oDatosPrecioHoraCatOper As New HoraCategoria.DatosPrecioHoraCatOper(CStr(Me.GrdModBodega.GetValue("IDCategoria")), _
                            CStr(Me.GrdModBodega.GetValue("IDHora")), _
                            CDate(Me.GrdModBodega.GetValue("Fecha")), _
                            CStr(Me.GrdModBodega.GetValue("IDOperario")))
                        Dim dblPrecioHora As Double = ExpertisApp.ExecuteTask(Of HoraCategoria.DatosPrecioHoraCatOper, Double)(AddressOf HoraCategoria.ObtenerPrecioHora, oDatosPrecioHoraCatOper)
                        Me.GrdModBodega.SetValue("Tasa", dblPrecioHora)
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' NOperacion on a row whose index is not -1 gets the ellipsis button and no in-cell editing;
    ''' index -1 gets a drop-down. The ArticuloVino drop-down is rebound on each edit to the
    ''' destination wines of the row's operation, or emptied when no operation is set.
    ''' </summary>
    Private Sub GrdModBodega_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdModBodega.EditingCell

        Select Case e.Column.Key

            Case "NOperacion"
                If Not Me.GrdModBodega.Row = -1 Then
                    e.Cancel = True
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDown
                End If
            Case "ArticuloVino"
                If Length(Me.GrdModBodega.GetValue("NOperacion")) > 0 Then
                    Dim oFilter As New Cyrinex.Expertis.Engine.Filter
                    oFilter.Add("NOperacion", FilterOperator.Equal, Me.GrdModBodega.GetValue("NOperacion"))
                    oFilter.Add("Destino", FilterOperator.Equal, True)
                    Dim dtDatosOperacion As DataTable = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("frmBdgOperacionVinoDestino", oFilter, Nothing, Nothing, False, False)
                    DirectCast(Me.GrdModBodega.Columns("ArticuloVino").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(dtDatosOperacion, Nothing)
                Else
                    DirectCast(Me.GrdModBodega.Columns("ArticuloVino").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(Nothing, Nothing)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The chosen wine's Guid is moved into IDVino and ArticuloVino is cleared, so that column
    ''' serves only as a picker. The cast needs the selected value to be a Guid.
    ''' </summary>
    Private Sub GrdModBodega_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdModBodega.CellValueChanged
        Select Case e.Column.Key
            Case "ArticuloVino"
                If Length(Me.GrdModBodega.GetValue("ArticuloVino")) > 0 Then
                    Dim IDVino As Guid = Me.GrdModBodega.GetValue("ArticuloVino")
                    Me.GrdModBodega.SetValue("IDVino", IDVino)
                    Me.GrdModBodega.SetValue("ArticuloVino", Nothing)
                End If
        End Select
    End Sub


#End Region

#Region " Desglose "

    ''' <summary>
    ''' Shows the Desglose column only when at least one loaded material line is lot-managed or
    ''' serial-numbered. The Or filter is composed into an ADO expression for DataTable.Select; for
    ''' example, three lines with neither flag hide the column. The grid must be bound to a
    ''' DataTable for the cast to work.
    ''' </summary>
    Private Sub VisibilidadColumnaDesglose()
        Dim DtGridLineas As DataTable = DirectCast(GridMateriales.DataSource, DataTable)
        Dim oFilter As New Filter(FilterUnionOperator.Or_)
        oFilter.Add(New BooleanFilterItem("GestionStockPorLotes", FilterOperator.Equal, True))
        oFilter.Add(New BooleanFilterItem("NSerieObligatorio", FilterOperator.Equal, True))
        Dim rowsLineas As DataRow() = DtGridLineas.Select(oFilter.Compose(New AdoFilterComposer))
        With GridMateriales
            .Columns("Desglose").Visible = Not (rowsLineas.Length = 0)
        End With
    End Sub

#Region "Trazabilidad / Series / Lotes / Lortes"

    ''' <summary>
    ''' Returns False when the grid's current quantity is negative and any row of the bound table
    ''' has a positive quantity; otherwise it returns True, including for a missing or empty table.
    ''' Example: a current row at -2 with another row at 3 gives False, while a current row at 1
    ''' gives True whatever the other rows hold.
    ''' </summary>
    Public Function ValidarNumerosSerie(ByVal GridMateriales As Expertis.Engine.UI.Grid) As Boolean
        Dim DtGridLineas As DataTable = DirectCast(GridMateriales.DataSource, DataTable)
        If Not DtGridLineas Is Nothing AndAlso DtGridLineas.Rows.Count > 0 Then
            Dim rwLinea As DataRow
            For Each rwLinea In DtGridLineas.Select
                'en gridcontrolLinea tenemos el total y en rwLinea tenemos el de leído 
                If GridMateriales.GetValue("QConsumida") < 0 _
                        AndAlso rwLinea.Item("QConsumida") > 0 Then Return False
            Next
            Return True
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Lot management takes precedence over serials. For a lot-managed line, while a record is
    ''' being edited, the lot dialog opens only if the line has an article and no lot, and OK hands
    ''' over to Lotes. When the form is not editing, a pending-updates message is shown instead.
    ''' </summary>
    Private Sub Desglose()
        With Me.GridMateriales

            If CBool(.GetValue("GestionStockPorLotes")) Then
                If .Row <> -1 Then
                    If RecordsState = Expertis.Engine.UI.RecordsState.EditingRecord Then
                        If Length(GridMateriales.GetValue("IDArticulo")) > 0 _
                                AndAlso Length(.GetValue("Lote")) = 0 Then
                            If MLotes.ShowDialog(CStr(.GetValue("IDMntoOTcontrol"))) = DialogResult.OK Then Lotes()
                        End If
                    Else
                        ExpertisApp.GenerateMessage("Existen actualizaciones pendientes.")
                    End If
                End If
            ElseIf CBool(.GetValue("NSerieObligatorio")) Then

                ' A serial line that already has a lot shows the article's serial situation. A
                ' line with an article, a warehouse, no lot and own stock opens the serial dialog,
                ' and OK hands over to NumerosDeSerie.
                If .Row <> -1 Then
                    If Length(GridMateriales.GetValue("IDArticulo")) > 0 AndAlso Length(.GetValue("Lote")) > 0 Then
                        Dim oFrmNSerieSituacion As New NSerieSituacion(CStr(.GetValue("IDArticulo")))
                        oFrmNSerieSituacion.ShowDialog()
                    ElseIf Length(.GetValue("IDArticulo")) > 0 _
                            AndAlso Length(.GetValue("IDAlmacen")) > 0 _
                                AndAlso Length(.GetValue("Lote")) = 0 Then
                        If .GetValue("EstadoStock") = enumavlEstadoStock.Propio Then
                            ' A negative quantity offers the serials marked Baja from any
                            ' warehouse, counted against total consumption. A positive quantity
                            ' offers the available serials of the line's warehouse, counted as
                            ' stock outputs. At zero neither branch runs and the dialog keeps its
                            ' previous settings.
                            If GridMateriales.GetValue("QConsumida") < 0 Then
                                ' Series en STOCK Propio 
                                MSeries.ValorPorDefectoSeleccionEstado = "0"
                                MSeries.Filtro.Clear()
                                MSeries.Filtro.Add(New BooleanFilterItem("Baja", True))
                                MSeries.ModoRecuentoSalidas = ModoRecuentoSalidas.TotalConsumido
                                MSeries.FiltroPorAlmacen = False
                                MSeries.UsarColumnaSeleccion = True
                            ElseIf GridMateriales.GetValue("QConsumida") > 0 Then
                                ' Series NOT IN(Vendido, Reciborecibido)
                                MSeries.Filtro.Clear()
                                MSeries.ValorPorDefectoSeleccionEstado = "5"
                                MSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
                                MSeries.ModoRecuentoSalidas = ModoRecuentoSalidas.SalidasDeStock
                                MSeries.FiltroPorAlmacen = True
                                MSeries.UsarColumnaSeleccion = True
                            End If
                            ' Sets the table that NumerosDeSerie merges the split rows into.
                            mDtGridLineas = CType(GridMateriales.DataSource, DataTable)
                            If Length(.GetValue("IDMntoOTcontrol")) > 0 Then
                                If MSeries.ShowDialog(CStr(.GetValue("IDMntoOTcontrol"))) = DialogResult.OK Then NumerosDeSerie()
                            End If
                        End If
                    End If
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Splits the current material line by the lots picked in MLotes. The lot rule is applied once,
    ''' with the first lot, and its result is written onto the current row. Each lot with a non-zero
    ''' quantity then becomes a row in a schema copy of the grid table: the first is the current row
    ''' itself, the rest are copies of it.
    ''' </summary>
    Private Sub Lotes()
        If CBool(Nz(Me.GridMateriales.GetValue("GestionStockPorLotes"), False)) _
        AndAlso Length(Me.GridMateriales.GetValue("IDMntoOTcontrol")) > 0 Then

            ' Clone copies only the schema, so dtLinea starts empty.
            Dim dtLinea As DataTable = CType(Me.GridMateriales.DataSource, DataTable).Clone
            Dim lineasview As DataRowView = CType(Me.GridMateriales.GetRow.DataRow, DataRowView)

            Dim dtLote As DataTable = MLotes.LoteCollection.GetDataTable(CStr(Me.GridMateriales.GetValue("IDMntoOTcontrol")))
            Dim boContext As New BusinessData
            boContext("GestionStockPorLotes") = True

            If Not dtLote Is Nothing AndAlso dtLote.Rows.Count > 0 Then

                Dim oLinea As New MntoOTControlLinea
                Dim bdLinea As New BusinessData(lineasview.Row)
                bdLinea = oLinea.ApplyBusinessRule("Lote", dtLote.Rows(0).Item("lote"), bdLinea, boContext)
                For Each oDataColumn As DataColumn In lineasview.Row.Table.Columns
                    lineasview.Row(oDataColumn.ColumnName) = bdLinea(oDataColumn.ColumnName)
                Next

                ' The amount and quantity are read before the loop rewrites the current row, so
                ' every lot is prorated against the line's full quantity. With ImporteA 100 and
                ' QConsumida 10, lots of 4 and 6 get 40 and 60.
                Dim impA As Double = CDbl(lineasview.Item("ImporteA"))
                Dim Cant As Double = CDbl(lineasview.Item("QConsumida"))
                Dim nrwRow As DataRow

                For i As Integer = 0 To dtLote.Rows.Count - 1
                    ' Lots with zero quantity are skipped; if the first lot is zero, the current
                    ' row is not imported into dtLinea.
                    If dtLote.Rows(i).Item("Cantidad") <> 0 Then
                        If i > 0 Then
                            nrwRow = dtLinea.NewRow
                            nrwRow.ItemArray = lineasview.Row.ItemArray
                            ' Copies are taken from the already updated current row, with the key
                            ' cleared so no copy carries the original line's IDMntoOTcontrol.
                            nrwRow("IDMntoOTcontrol") = DBNull.Value
                            Dim bdRow As New BusinessData(nrwRow)

                            For Each oDataColumn As DataColumn In nrwRow.Table.Columns
                                nrwRow(oDataColumn.ColumnName) = bdRow(oDataColumn.ColumnName)
                            Next
                        Else
                            nrwRow = lineasview.Row
                        End If

                        nrwRow("Lote") = dtLote.Rows(i).Item("Lote")

                        If dtLote.Columns.Contains("Ubicacion") Then
                            nrwRow("Ubicacion") = dtLote.Rows(i).Item("Ubicacion")
                        End If

                        nrwRow("QConsumida") = dtLote.Rows(i).Item("Cantidad")
                        nrwRow("ImporteA") = (impA * dtLote.Rows(i).Item("Cantidad")) / Cant

                        If i > 0 Then
                            dtLinea.Rows.Add(nrwRow.ItemArray)
                        Else
                            ' BeginEdit and EndEdit commit the current row's pending edit before
                            ' ImportRow copies it, row state included, into dtLinea.
                            nrwRow.BeginEdit()
                            nrwRow.EndEdit()
                            dtLinea.ImportRow(nrwRow)
                        End If
                    End If
                Next

                mDtGridLineas = CType(Me.GridMateriales.DataSource, DataTable)
                'Eliminamos del dt final todas aquellas lineas queex articulo q se va a gestionar mediante lotes
                If Not mDtGridLineas Is Nothing AndAlso mDtGridLineas.Rows.Count > 0 Then
                    For Each rwLoteActual As DataRow In dtLinea.Select
                        ' Every added or modified row of the same article is removed from the grid
                        ' table, including the current row just edited. Added rows disappear and
                        ' modified ones are marked deleted, while unchanged rows of that article
                        ' stay.
                        For Each rwLinea As DataRow In mDtGridLineas.Select("IDArticulo = '" & rwLoteActual.Item("IDArticulo") & "'", "", DataViewRowState.Added Or DataViewRowState.ModifiedCurrent)
                            rwLinea.Delete()
                        Next
                    Next
                End If

                'Añadimos todas las lineas generadas por el usuario que 
                'que son articulos gestionados mediante lote
                For Each rwSerie As DataRow In dtLinea.Select
                    ' Rows.Add with an ItemArray appends each split row as a newly added row.
                    mDtGridLineas.Rows.Add(rwSerie.ItemArray)
                Next

                'Refrescamos el grid
                Me.GridMateriales.DataSource = mDtGridLineas

            End If
            ' The collection is emptied even when nothing was picked, so the next split starts
            ' without earlier picks.
            MLotes.LoteCollection.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Splits the current line by serial number, one row per serial. Positive lines take the
    ''' serials marked for removal in the dialog, and other lines take the selected serials. The
    ''' rule is applied for every serial, the first one rewriting the current row.
    ''' </summary>
    Private Sub NumerosDeSerie()
        If CBool(Nz(Me.GridMateriales.GetValue("NSerieObligatorio"), False)) AndAlso Length(Me.GridMateriales.GetValue("IDMntoOTcontrol")) > 0 Then

            Dim dtLinea As DataTable = CType(Me.GridMateriales.DataSource, DataTable).Clone
            Dim lineasview As DataRowView = CType(Me.GridMateriales.GetRow.DataRow, DataRowView)

            Dim dtLote As DataTable
            If Me.GridMateriales.GetValue("QConsumida") > 0 Then
                dtLote = MSeries.SerieCollection.SeriesDeBajaFormatoDataTable(CStr(Me.GridMateriales.GetValue("IDMntoOTcontrol")))
            Else
                dtLote = MSeries.SerieCollection.SeriesSeleccionadasFormatoDataTable(CStr(Me.GridMateriales.GetValue("IDMntoOTcontrol")))
            End If

            Dim boContext As New BusinessData
            boContext("NSerieObligatorio") = True

            If Not dtLote Is Nothing AndAlso dtLote.Rows.Count > 0 Then

                Dim oLinea As New MntoOTControlLinea
                Dim bdLinea As New BusinessData(lineasview.Row)
                bdLinea = oLinea.ApplyBusinessRule("Lote", dtLote.Rows(0).Item("NSerie"), bdLinea, boContext)
                For Each oDataColumn As DataColumn In lineasview.Row.Table.Columns
                    lineasview.Row(oDataColumn.ColumnName) = bdLinea(oDataColumn.ColumnName)
                Next

                ' The amount is divided evenly before the copies are made, so 90 over three
                ' serials gives 30 on each row unless the rule changes it.
                lineasview("ImporteA") = lineasview.Item("ImporteA") / dtLote.Rows.Count
                lineasview("Lote") = dtLote.Rows(0).Item("NSerie")

                Dim nrwRow As DataRow
                For i As Integer = 0 To dtLote.Rows.Count - 1
                    If i > 0 Then
                        nrwRow = dtLinea.NewRow
                        nrwRow.ItemArray = lineasview.Row.ItemArray
                        nrwRow("IDMntoOTcontrol") = DBNull.Value
                        Dim bdRow As New BusinessData(nrwRow)
                        bdRow = oLinea.ApplyBusinessRule("Lote", dtLote.Rows(i).Item("NSerie"), bdRow, boContext)
                        For Each oDataColumn As DataColumn In nrwRow.Table.Columns
                            nrwRow(oDataColumn.ColumnName) = bdRow(oDataColumn.ColumnName)
                        Next
                    Else
                        nrwRow = lineasview.Row
                    End If
                    nrwRow("Lote") = dtLote.Rows(i).Item("NSerie")
                    If dtLote.Columns.Contains("Ubicacion") Then
                        nrwRow("Ubicacion") = dtLote.Rows(i).Item("Ubicacion")
                    End If
                    nrwRow("IDEstadoActivo") = dtLote.Rows(i).Item("IDEstadoActivo")
                    ' The sign is read from the current row on each pass; its own quantity becomes
                    ' ±1 on the first pass, so the sign does not change. For example, -3 gives -1
                    ' on every row.
                    nrwRow("QConsumida") = IIf(lineasview("QConsumida") > 0, 1, -1)
                    If i > 0 Then
                        dtLinea.Rows.Add(nrwRow.ItemArray)
                    Else
                        nrwRow.BeginEdit()
                        nrwRow.EndEdit()
                        dtLinea.ImportRow(nrwRow)
                    End If
                Next

                ' Desglose normally sets this table just before opening the dialog; here it is
                ' filled only if it is still unset.
                If mDtGridLineas Is Nothing Then mDtGridLineas = CType(Me.GridMateriales.DataSource, DataTable)

                'Eliminamos del dt final todas aquellas lineas que el articulo tiene numero 
                'de serie y que por cambios en las lineas han sido eliminadas
                If Not mDtGridLineas Is Nothing AndAlso mDtGridLineas.Rows.Count > 0 Then

                    For Each rwSerieActual As DataRow In dtLinea.Select
                        ' Same merge as in Lotes: added or modified rows of the article are
                        ' removed before the split rows are appended.
                        For Each rwLinea As DataRow In mDtGridLineas.Select("IDArticulo = '" & rwSerieActual.Item("IDArticulo") & "'", "", DataViewRowState.Added Or DataViewRowState.ModifiedCurrent)
                            rwLinea.Delete()
                        Next
                    Next

                End If

                'Añadimos todas las lineas generadas por el usuario que 
                'que son articulos gestionados mediante lote
                For Each rwSerie As DataRow In dtLinea.Select
                    mDtGridLineas.Rows.Add(rwSerie.ItemArray)
                Next

                'REfrescar grid 
                Me.GridMateriales.DataSource = mDtGridLineas

            End If
            ' Cleared whether or not serials were returned.
            MSeries.SerieCollection.Clear()
        End If


    End Sub

    ''' <summary>
    ''' Under the operator alias, every predefined search is restricted to the current user's
    ''' operator, which is resolved and cached on first use.
    ''' </summary>
    Private Sub MntoPartesTrabajo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles MyBase.SetPredefinedFilter
        If Me.ProgramInfo.Alias = cnALIASPARTESOPERARIO Then
            If mIDOperario Is Nothing Then mIDOperario = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf Operario.ObtenerIDOperarioUsuario, Nothing)
            e.Filter.Add(New StringFilterItem("IDOperario", mIDOperario))
        End If
    End Sub

#End Region


#End Region


#End Region

End Class
