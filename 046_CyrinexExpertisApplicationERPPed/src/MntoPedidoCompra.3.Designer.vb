Partial Public Class MntoPedidoCompra
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column5.ButtonImage")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPedidoCompra))
        Dim JanusLayoutReference2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column7.ButtonImage")
        Dim JanusLayoutReference8 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column8.ButtonImage")
        Dim JanusLayoutReference9 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column13.ButtonImage")
        Dim JanusLayoutReference10 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column26.ButtonImage")
        Dim JanusLayoutReference11 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column27.ButtonImage")
        Dim JanusLayoutReference12 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column29.ButtonImage")
        Dim JanusLayoutReference13 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column31.ButtonImage")
        Dim JanusLayoutReference14 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column34.ButtonImage")
        Dim JanusLayoutReference15 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column41.ButtonImage")
        Dim JanusLayoutReference3 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column47.ButtonImage")
        Dim JanusLayoutReference5 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column50.ButtonImage")
        Dim JanusLayoutReference6 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column51.ButtonImage")
        Dim JanusLayoutReference7 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Line4 = New Janus.Windows.EditControls.UIGroupBox
        Me.lblfwiCif = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCif = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiIdProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiIdProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIdProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiRazonSocial = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiTel = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTel = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiFax = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFax = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiDireccionProv = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDireccionProv = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiProvinciaProv = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiCodPostalProv = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiPoblacionProv = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiIdPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiNPedido = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.lblfwiFechaPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaPedido = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFechaEntrega = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaEntrega = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiTipoCompra = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiTipoCompra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiTipoCompra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FwiIDDireccionPedido = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblIDDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDDireccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.pnlLineas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TabPedidos = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPagePicLineas = New Janus.Windows.UI.Tab.UITabPage
        Me.jngLineaPedido = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlTotal = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblImpIva = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbImpIva = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblImpLineas = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbImpLineas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblImporteTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbImporteTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblDescMonedaA = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPagePicCentroRecepcion = New Janus.Windows.UI.Tab.UITabPage
        Me.WLFrame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblfwiIdCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiIdCentroGestion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIdCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiDirCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDirCentroGestion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiIdAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiIdAlmacen = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIdAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiTelefonoCG = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTelefonoCG = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiProvinciaCG = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiProvinciaCG = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiPoblacionCG = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiPoblacionCG = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiCodPostalCG = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCodPostalCG = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiFaxCG = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFaxCG = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiCorreoCG = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCorreoCG = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabPagePicDatosEconomicos = New Janus.Windows.UI.Tab.UITabPage
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmResEcon = New Cyrinex.Expertis.Engine.UI.Frame
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.LineDescuentos = New Janus.Windows.EditControls.UIGroupBox
        Me.LblImpTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPorcenRecFinan = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPorcenDtoAlb = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPorcenProntoPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDtoAlb = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblRecFinan = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbRecFinan = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblIVA = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbIVA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblRE = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbRE = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbImporteAlbaran = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblImpLineasSeg = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbImpTotalLineasRes = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblBaseImponible = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbBaseImponible = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblProntoPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbDtoProntoPago = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.WLFrame5 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ULblCentroCoste = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCentroCoste = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDDiaPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIDDiaPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiIDDiaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiCondPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiCondPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiCondPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFormaPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiFormaPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiFormaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiIdMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiIdMoneda = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIdMoneda = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiDescMonedaA = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiDescMonedaB = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwImpPedidoA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FwImpPedidoB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiCambioA = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCambioA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiCambioB = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCambioB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.WLFrame6 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblfwiCondicionEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiCondicionEnvio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiCondicionEnvio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFormaEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiFormaEnvio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiFormaEnvio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TabPagePicAnotaciones = New Janus.Windows.UI.Tab.UITabPage
        Me.WLFrame10 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiTextoPedido = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabPagePicSeguimiento = New Janus.Windows.UI.Tab.UITabPage
        Me.WLFrame3 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TreGenerados = New System.Windows.Forms.TreeView
        Me.FrmValidaciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ChkDepartamentoSolicitante = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkResponsableCalidad = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkResponsableCompras = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.TabPageSeguimiento2 = New Janus.Windows.UI.Tab.UITabPage
        Me.ullPedidoVentaBDSecundaria = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ullPedidoVentaOrigen = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.chkEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkEntregaProveedor = New Cyrinex.Expertis.Engine.UI.CheckBox
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.PicCabecera.SuspendLayout()
        CType(Me.Line4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLineas.SuspendLayout()
        CType(Me.TabPedidos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPedidos.SuspendLayout()
        Me.TabPagePicLineas.SuspendLayout()
        CType(Me.jngLineaPedido, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTotal.SuspendLayout()
        Me.TabPagePicCentroRecepcion.SuspendLayout()
        Me.WLFrame2.SuspendLayout()
        Me.TabPagePicDatosEconomicos.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.FrmResEcon.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LineDescuentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.WLFrame5.SuspendLayout()
        Me.WLFrame1.SuspendLayout()
        Me.WLFrame6.SuspendLayout()
        Me.TabPagePicAnotaciones.SuspendLayout()
        Me.WLFrame10.SuspendLayout()
        Me.TabPagePicSeguimiento.SuspendLayout()
        Me.WLFrame3.SuspendLayout()
        Me.FrmValidaciones.SuspendLayout()
        Me.TabPageSeguimiento2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Duplicate
        '
        Me.Duplicate.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'GoFirst
        '
        Me.GoFirst.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoPrevious
        '
        Me.GoPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoNext
        '
        Me.GoNext.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Ok
        '
        Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Cancel
        '
        Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Print
        '
        Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Search
        '
        Me.Search.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoLast
        '
        Me.GoLast.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'FindText
        '
        Me.FindText.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Find
        '
        Me.Find.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Requery
        '
        Me.Requery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.pnlLineas)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Controls.Add(Me.lblIDDireccion)
        Me.MainPanel.Controls.Add(Me.advIDDireccion)
        Me.MainPanel.Size = New System.Drawing.Size(824, 506)
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.Line4)
        Me.PicCabecera.Controls.Add(Me.lblfwiCif)
        Me.PicCabecera.Controls.Add(Me.fwiCif)
        Me.PicCabecera.Controls.Add(Me.lblfwiIdProveedor)
        Me.PicCabecera.Controls.Add(Me.lblcfwiIdProveedor)
        Me.PicCabecera.Controls.Add(Me.fwiIdProveedor)
        Me.PicCabecera.Controls.Add(Me.lblfwiRazonSocial)
        Me.PicCabecera.Controls.Add(Me.fwiRazonSocial)
        Me.PicCabecera.Controls.Add(Me.lblfwiTel)
        Me.PicCabecera.Controls.Add(Me.fwiTel)
        Me.PicCabecera.Controls.Add(Me.lblfwiFax)
        Me.PicCabecera.Controls.Add(Me.fwiFax)
        Me.PicCabecera.Controls.Add(Me.lblfwiDireccionProv)
        Me.PicCabecera.Controls.Add(Me.fwiDireccionProv)
        Me.PicCabecera.Controls.Add(Me.fwiProvinciaProv)
        Me.PicCabecera.Controls.Add(Me.fwiCodPostalProv)
        Me.PicCabecera.Controls.Add(Me.fwiPoblacionProv)
        Me.PicCabecera.Controls.Add(Me.lblfwiIdPedido)
        Me.PicCabecera.Controls.Add(Me.fwiNPedido)
        Me.PicCabecera.Controls.Add(Me.lblfwiFechaPedido)
        Me.PicCabecera.Controls.Add(Me.fwiFechaPedido)
        Me.PicCabecera.Controls.Add(Me.lblFwOperario)
        Me.PicCabecera.Controls.Add(Me.lblcFwOperario)
        Me.PicCabecera.Controls.Add(Me.FwOperario)
        Me.PicCabecera.Controls.Add(Me.lblfwiFechaEntrega)
        Me.PicCabecera.Controls.Add(Me.fwiFechaEntrega)
        Me.PicCabecera.Controls.Add(Me.lblfwiTipoCompra)
        Me.PicCabecera.Controls.Add(Me.lblcfwiTipoCompra)
        Me.PicCabecera.Controls.Add(Me.fwiTipoCompra)
        Me.PicCabecera.Controls.Add(Me.FwiIDDireccionPedido)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(824, 136)
        Me.PicCabecera.TabIndex = 2
        '
        'Line4
        '
        Me.Line4.BackColor = System.Drawing.Color.Gainsboro
        Me.Line4.Location = New System.Drawing.Point(120, -7)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(1, 160)
        Me.Line4.TabIndex = 57
        '
        'lblfwiCif
        '
        Me.lblfwiCif.Location = New System.Drawing.Point(128, 39)
        Me.lblfwiCif.Name = "lblfwiCif"
        Me.lblfwiCif.Size = New System.Drawing.Size(39, 13)
        Me.lblfwiCif.TabIndex = 61
        Me.lblfwiCif.Tag = ""
        Me.lblfwiCif.Text = "C.I.F."
        '
        'fwiCif
        '
        Me.TryDataBinding(Me.fwiCif, New System.Windows.Forms.Binding("Text", Me.fwiIdProveedor, "CifProveedor", True))
        Me.fwiCif.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCif.Enabled = False
        Me.fwiCif.Location = New System.Drawing.Point(214, 35)
        Me.fwiCif.Name = "fwiCif"
        Me.fwiCif.Size = New System.Drawing.Size(120, 21)
        Me.fwiCif.TabIndex = 54
        '
        'lblfwiIdProveedor
        '
        Me.lblfwiIdProveedor.Location = New System.Drawing.Point(128, 14)
        Me.lblfwiIdProveedor.Name = "lblfwiIdProveedor"
        Me.lblfwiIdProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblfwiIdProveedor.TabIndex = 62
        Me.lblfwiIdProveedor.Tag = "IdRec=4352;"
        Me.lblfwiIdProveedor.Text = "Proveedor"
        '
        'lblcfwiIdProveedor
        '
        Me.TryDataBinding(Me.lblcfwiIdProveedor, New System.Windows.Forms.Binding("Text", Me.fwiIdProveedor, "DescProveedor", True))
        Me.lblcfwiIdProveedor.Location = New System.Drawing.Point(339, 10)
        Me.lblcfwiIdProveedor.Name = "lblcfwiIdProveedor"
        Me.lblcfwiIdProveedor.Size = New System.Drawing.Size(477, 21)
        Me.lblcfwiIdProveedor.TabIndex = 63
        '
        'fwiIdProveedor
        '
        Me.TryDataBinding(Me.fwiIdProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedor", True))
        Me.fwiIdProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdProveedor.EntityName = "Proveedor"
        Me.fwiIdProveedor.Location = New System.Drawing.Point(214, 9)
        Me.fwiIdProveedor.Name = "fwiIdProveedor"
        Me.fwiIdProveedor.PrimaryDataFields = "IDProveedor"
        Me.fwiIdProveedor.SecondaryDataFields = "IDProveedor"
        Me.fwiIdProveedor.Size = New System.Drawing.Size(120, 23)
        Me.fwiIdProveedor.TabIndex = 3
        Me.fwiIdProveedor.ViewName = "tbMaestroProveedor"
        '
        'lblfwiRazonSocial
        '
        Me.lblfwiRazonSocial.Location = New System.Drawing.Point(339, 39)
        Me.lblfwiRazonSocial.Name = "lblfwiRazonSocial"
        Me.lblfwiRazonSocial.Size = New System.Drawing.Size(80, 13)
        Me.lblfwiRazonSocial.TabIndex = 64
        Me.lblfwiRazonSocial.Tag = "IdRec=4426;"
        Me.lblfwiRazonSocial.Text = "Razón Social"
        '
        'fwiRazonSocial
        '
        Me.TryDataBinding(Me.fwiRazonSocial, New System.Windows.Forms.Binding("Text", Me.advIDDireccion, "RazonSocial", True))
        Me.fwiRazonSocial.DisabledBackColor = System.Drawing.Color.White
        Me.fwiRazonSocial.Enabled = False
        Me.fwiRazonSocial.Location = New System.Drawing.Point(423, 35)
        Me.fwiRazonSocial.Name = "fwiRazonSocial"
        Me.fwiRazonSocial.Size = New System.Drawing.Size(393, 21)
        Me.fwiRazonSocial.TabIndex = 53
        '
        'lblfwiTel
        '
        Me.lblfwiTel.Location = New System.Drawing.Point(651, 63)
        Me.lblfwiTel.Name = "lblfwiTel"
        Me.lblfwiTel.Size = New System.Drawing.Size(56, 13)
        Me.lblfwiTel.TabIndex = 65
        Me.lblfwiTel.Tag = "IdRec=4411;"
        Me.lblfwiTel.Text = "Teléfono"
        '
        'fwiTel
        '
        Me.TryDataBinding(Me.fwiTel, New System.Windows.Forms.Binding("Text", Me.advIDDireccion, "Telefono", True))
        Me.fwiTel.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTel.Enabled = False
        Me.fwiTel.Location = New System.Drawing.Point(710, 59)
        Me.fwiTel.Name = "fwiTel"
        Me.fwiTel.Size = New System.Drawing.Size(106, 21)
        Me.fwiTel.TabIndex = 52
        '
        'lblfwiFax
        '
        Me.lblfwiFax.Location = New System.Drawing.Point(651, 87)
        Me.lblfwiFax.Name = "lblfwiFax"
        Me.lblfwiFax.Size = New System.Drawing.Size(27, 13)
        Me.lblfwiFax.TabIndex = 66
        Me.lblfwiFax.Tag = "IdRec=4415;"
        Me.lblfwiFax.Text = "Fax"
        '
        'fwiFax
        '
        Me.TryDataBinding(Me.fwiFax, New System.Windows.Forms.Binding("Text", Me.advIDDireccion, "Fax", True))
        Me.fwiFax.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFax.Enabled = False
        Me.fwiFax.Location = New System.Drawing.Point(710, 83)
        Me.fwiFax.Name = "fwiFax"
        Me.fwiFax.Size = New System.Drawing.Size(106, 21)
        Me.fwiFax.TabIndex = 51
        '
        'lblfwiDireccionProv
        '
        Me.lblfwiDireccionProv.Location = New System.Drawing.Point(128, 63)
        Me.lblfwiDireccionProv.Name = "lblfwiDireccionProv"
        Me.lblfwiDireccionProv.Size = New System.Drawing.Size(60, 13)
        Me.lblfwiDireccionProv.TabIndex = 67
        Me.lblfwiDireccionProv.Tag = "IdRec=4410;"
        Me.lblfwiDireccionProv.Text = "Dirección"
        '
        'fwiDireccionProv
        '
        Me.TryDataBinding(Me.fwiDireccionProv, New System.Windows.Forms.Binding("Text", Me.advIDDireccion, "Direccion", True))
        Me.fwiDireccionProv.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDireccionProv.Enabled = False
        Me.fwiDireccionProv.Location = New System.Drawing.Point(214, 59)
        Me.fwiDireccionProv.Name = "fwiDireccionProv"
        Me.fwiDireccionProv.Size = New System.Drawing.Size(431, 21)
        Me.fwiDireccionProv.TabIndex = 50
        '
        'fwiProvinciaProv
        '
        Me.TryDataBinding(Me.fwiProvinciaProv, New System.Windows.Forms.Binding("Text", Me.advIDDireccion, "Provincia", True))
        Me.fwiProvinciaProv.DisabledBackColor = System.Drawing.Color.White
        Me.fwiProvinciaProv.Enabled = False
        Me.fwiProvinciaProv.Location = New System.Drawing.Point(499, 83)
        Me.fwiProvinciaProv.Name = "fwiProvinciaProv"
        Me.fwiProvinciaProv.Size = New System.Drawing.Size(145, 21)
        Me.fwiProvinciaProv.TabIndex = 49
        '
        'fwiCodPostalProv
        '
        Me.TryDataBinding(Me.fwiCodPostalProv, New System.Windows.Forms.Binding("Text", Me.advIDDireccion, "CodPostal", True))
        Me.fwiCodPostalProv.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCodPostalProv.Enabled = False
        Me.fwiCodPostalProv.Location = New System.Drawing.Point(130, 83)
        Me.fwiCodPostalProv.Name = "fwiCodPostalProv"
        Me.fwiCodPostalProv.Size = New System.Drawing.Size(79, 21)
        Me.fwiCodPostalProv.TabIndex = 48
        '
        'fwiPoblacionProv
        '
        Me.TryDataBinding(Me.fwiPoblacionProv, New System.Windows.Forms.Binding("Text", Me.advIDDireccion, "Poblacion", True))
        Me.fwiPoblacionProv.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPoblacionProv.Enabled = False
        Me.fwiPoblacionProv.Location = New System.Drawing.Point(214, 83)
        Me.fwiPoblacionProv.Name = "fwiPoblacionProv"
        Me.fwiPoblacionProv.Size = New System.Drawing.Size(279, 21)
        Me.fwiPoblacionProv.TabIndex = 47
        '
        'lblfwiIdPedido
        '
        Me.lblfwiIdPedido.Location = New System.Drawing.Point(9, 2)
        Me.lblfwiIdPedido.Name = "lblfwiIdPedido"
        Me.lblfwiIdPedido.Size = New System.Drawing.Size(45, 13)
        Me.lblfwiIdPedido.TabIndex = 71
        Me.lblfwiIdPedido.Tag = "IdRec=4657;"
        Me.lblfwiIdPedido.Text = "Pedido"
        '
        'fwiNPedido
        '
        Me.TryDataBinding(Me.fwiNPedido, New System.Windows.Forms.Binding("Text", Me, "NPedido", True))
        Me.fwiNPedido.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNPedido.Location = New System.Drawing.Point(9, 20)
        Me.fwiNPedido.Name = "fwiNPedido"
        Me.fwiNPedido.ReadOnly = True
        Me.fwiNPedido.Size = New System.Drawing.Size(103, 23)
        Me.fwiNPedido.TabIndex = 0
        '
        'lblfwiFechaPedido
        '
        Me.lblfwiFechaPedido.Location = New System.Drawing.Point(9, 43)
        Me.lblfwiFechaPedido.Name = "lblfwiFechaPedido"
        Me.lblfwiFechaPedido.Size = New System.Drawing.Size(82, 13)
        Me.lblfwiFechaPedido.TabIndex = 72
        Me.lblfwiFechaPedido.Tag = "IdRec=5352;"
        Me.lblfwiFechaPedido.Text = "Fecha Pedido"
        '
        'fwiFechaPedido
        '
        Me.TryDataBinding(Me.fwiFechaPedido, New System.Windows.Forms.Binding("BindableValue", Me, "FechaPedido", True))
        Me.fwiFechaPedido.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaPedido.Location = New System.Drawing.Point(9, 62)
        Me.fwiFechaPedido.Name = "fwiFechaPedido"
        Me.fwiFechaPedido.Size = New System.Drawing.Size(103, 21)
        Me.fwiFechaPedido.TabIndex = 1
        '
        'lblFwOperario
        '
        Me.lblFwOperario.Location = New System.Drawing.Point(443, 112)
        Me.lblFwOperario.Name = "lblFwOperario"
        Me.lblFwOperario.Size = New System.Drawing.Size(85, 13)
        Me.lblFwOperario.TabIndex = 73
        Me.lblFwOperario.Text = "Solicitado por"
        '
        'lblcFwOperario
        '
        Me.TryDataBinding(Me.lblcFwOperario, New System.Windows.Forms.Binding("Text", Me.FwOperario, "DescOperario", True))
        Me.lblcFwOperario.Location = New System.Drawing.Point(620, 107)
        Me.lblcFwOperario.Name = "lblcFwOperario"
        Me.lblcFwOperario.Size = New System.Drawing.Size(196, 23)
        Me.lblcFwOperario.TabIndex = 74
        '
        'FwOperario
        '
        Me.TryDataBinding(Me.FwOperario, New System.Windows.Forms.Binding("Text", Me, "IDOperario", True))
        Me.FwOperario.DisabledBackColor = System.Drawing.Color.White
        Me.FwOperario.EntityName = "Operario"
        Me.FwOperario.Location = New System.Drawing.Point(529, 107)
        Me.FwOperario.Name = "FwOperario"
        Me.FwOperario.PrimaryDataFields = "IDOperario"
        Me.FwOperario.SecondaryDataFields = "IDOperario"
        Me.FwOperario.Size = New System.Drawing.Size(85, 23)
        Me.FwOperario.TabIndex = 5
        Me.FwOperario.ViewName = "tbMaestroOperario"
        '
        'lblfwiFechaEntrega
        '
        Me.lblfwiFechaEntrega.Location = New System.Drawing.Point(9, 87)
        Me.lblfwiFechaEntrega.Name = "lblfwiFechaEntrega"
        Me.lblfwiFechaEntrega.Size = New System.Drawing.Size(88, 13)
        Me.lblfwiFechaEntrega.TabIndex = 75
        Me.lblfwiFechaEntrega.Tag = "IdRec=5010;"
        Me.lblfwiFechaEntrega.Text = "Fecha Entrega"
        '
        'fwiFechaEntrega
        '
        Me.TryDataBinding(Me.fwiFechaEntrega, New System.Windows.Forms.Binding("BindableValue", Me, "FechaEntrega", True))
        Me.fwiFechaEntrega.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaEntrega.Location = New System.Drawing.Point(9, 105)
        Me.fwiFechaEntrega.Name = "fwiFechaEntrega"
        Me.fwiFechaEntrega.Size = New System.Drawing.Size(103, 21)
        Me.fwiFechaEntrega.TabIndex = 2
        '
        'lblfwiTipoCompra
        '
        Me.lblfwiTipoCompra.Location = New System.Drawing.Point(128, 112)
        Me.lblfwiTipoCompra.Name = "lblfwiTipoCompra"
        Me.lblfwiTipoCompra.Size = New System.Drawing.Size(81, 13)
        Me.lblfwiTipoCompra.TabIndex = 76
        Me.lblfwiTipoCompra.Text = "Tipo Compra"
        '
        'lblcfwiTipoCompra
        '
        Me.TryDataBinding(Me.lblcfwiTipoCompra, New System.Windows.Forms.Binding("Text", Me.fwiTipoCompra, "DescTipoCompra", True))
        Me.lblcfwiTipoCompra.Location = New System.Drawing.Point(275, 107)
        Me.lblcfwiTipoCompra.Name = "lblcfwiTipoCompra"
        Me.lblcfwiTipoCompra.Size = New System.Drawing.Size(159, 23)
        Me.lblcfwiTipoCompra.TabIndex = 77
        '
        'fwiTipoCompra
        '
        Me.fwiTipoCompra.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescTipoCompra", Me.lblcfwiTipoCompra)})
        Me.TryDataBinding(Me.fwiTipoCompra, New System.Windows.Forms.Binding("Text", Me, "IDTipoCompra", True))
        Me.fwiTipoCompra.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTipoCompra.EntityName = "TipoCompra"
        Me.fwiTipoCompra.Location = New System.Drawing.Point(214, 107)
        Me.fwiTipoCompra.Name = "fwiTipoCompra"
        Me.fwiTipoCompra.PrimaryDataFields = "IDTipoCompra"
        Me.fwiTipoCompra.SecondaryDataFields = "IDTipoCompra"
        Me.fwiTipoCompra.Size = New System.Drawing.Size(57, 23)
        Me.fwiTipoCompra.TabIndex = 4
        '
        'FwiIDDireccionPedido
        '
        Me.TryDataBinding(Me.FwiIDDireccionPedido, New System.Windows.Forms.Binding("Text", Me, "IDDireccion", True))
        Me.FwiIDDireccionPedido.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDDireccionPedido.Location = New System.Drawing.Point(280, 147)
        Me.FwiIDDireccionPedido.Name = "FwiIDDireccionPedido"
        Me.FwiIDDireccionPedido.Size = New System.Drawing.Size(80, 21)
        Me.FwiIDDireccionPedido.TabIndex = 56
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "note_edit.ico")
        Me.ImageList1.Images.SetKeyName(3, "folders.ico")
        Me.ImageList1.Images.SetKeyName(4, "briefcase_out.ico")
        Me.ImageList1.Images.SetKeyName(5, "find_again.ico")
        '
        'lblIDDireccion
        '
        Me.lblIDDireccion.Location = New System.Drawing.Point(384, 82)
        Me.lblIDDireccion.Name = "lblIDDireccion"
        Me.lblIDDireccion.Size = New System.Drawing.Size(74, 13)
        Me.lblIDDireccion.TabIndex = 3
        Me.lblIDDireccion.Text = "IDDireccion"
        '
        'advIDDireccion
        '
        Me.TryDataBinding(Me.advIDDireccion, New System.Windows.Forms.Binding("Text", Me, "IDDireccion", True))
        Me.advIDDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.advIDDireccion.EntityName = "ProveedorDireccion"
        Me.advIDDireccion.Location = New System.Drawing.Point(454, 82)
        Me.advIDDireccion.Name = "advIDDireccion"
        Me.advIDDireccion.PrimaryDataFields = "IDDireccion"
        Me.advIDDireccion.SecondaryDataFields = "IDDireccion"
        Me.advIDDireccion.Size = New System.Drawing.Size(121, 23)
        Me.advIDDireccion.TabIndex = 4
        '
        'pnlLineas
        '
        Me.pnlLineas.Controls.Add(Me.TabPedidos)
        Me.pnlLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLineas.Location = New System.Drawing.Point(0, 136)
        Me.pnlLineas.Name = "pnlLineas"
        Me.pnlLineas.Size = New System.Drawing.Size(824, 370)
        Me.pnlLineas.TabIndex = 5
        '
        'TabPedidos
        '
        Me.TabPedidos.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabPedidos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPedidos.Location = New System.Drawing.Point(0, 0)
        Me.TabPedidos.Name = "TabPedidos"
        Me.TabPedidos.Size = New System.Drawing.Size(824, 370)
        Me.TabPedidos.TabIndex = 6
        Me.TabPedidos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagePicLineas, Me.TabPagePicCentroRecepcion, Me.TabPagePicDatosEconomicos, Me.TabPagePicAnotaciones, Me.TabPagePicSeguimiento, Me.TabPageSeguimiento2})
        Me.TabPedidos.Text = "Seguimiento"
        Me.TabPedidos.UseThemes = True
        '
        'TabPagePicLineas
        '
        Me.TabPagePicLineas.AccessibleDescription = "v"
        Me.TabPagePicLineas.Controls.Add(Me.jngLineaPedido)
        Me.TabPagePicLineas.Controls.Add(Me.pnlTotal)
        Me.TabPagePicLineas.Key = "Lineas"
        Me.TabPagePicLineas.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicLineas.Name = "TabPagePicLineas"
        Me.TabPagePicLineas.Size = New System.Drawing.Size(822, 348)
        Me.TabPagePicLineas.TabStop = True
        Me.TabPagePicLineas.Text = "Líneas"
        '
        'jngLineaPedido
        '
        Me.jngLineaPedido.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}), "advArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("RefProveedor", "ArticuloProveedor", "RefProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescRefProveedor", "DescRefProveedor"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDArticulo", "IDArticulo")}), ""), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CContable", "PlanContable", "IDCContable"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdContrato", "ContratoLinea", "IdContrato", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IdLineaContrato", "IdLineaContrato"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDUdCompra", "IDUdMedida"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("UdValoracion", "UdValoracion"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Precio", "Precio")}), "vFrmPedidoCompraContratosArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUdMedida", "UdMedida", "IDUdMedida"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAlmacen", "Almacen", "IDAlmacen", "advAlmacen"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoIva", "TipoIva", "IDTipoIva"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentroGestion", "CentroGestion", "IDCentroGestion"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDActivoAImputar", "Activo", "IDActivo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NROT", "MntoOTPrevLinea", "NROT", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOT", "IDOT"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDMntoOTPrev", "IDMntoOTPrev")}), "vFrmMntoOTGeneraCompra"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NOrden", "OrdenRuta", "NOrden", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOrden", "IDOrden"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOrdenRuta", "IDOrdenRuta"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Secuencia", "Secuencia")}), "vFrmSearchArticuloOrdenRuta"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NObra", "ObraCabecera", "NObra", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDObra", "IdObra")}), "tbObraCabecera"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CodTrabajo", "ObraTrabajo", "CodTrabajo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDTrabajo", "IDTrabajo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDObra", "IdObra"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("NObra", "NObra")}), "advObraTrabajo")})
        JanusLayoutReference1.Instance = CType(resources.GetObject("jngLineaPedido_DesignTimeLayout_Reference_0.Instance"), Object)
        JanusLayoutReference2.Instance = CType(resources.GetObject("jngLineaPedido_DesignTimeLayout_Reference_1.Instance"), Object)
        JanusLayoutReference8.Instance = CType(resources.GetObject("jngLineaPedido_DesignTimeLayout_Reference_2.Instance"), Object)
        JanusLayoutReference9.Instance = CType(resources.GetObject("jngLineaPedido_DesignTimeLayout_Reference_3.Instance"), Object)
        JanusLayoutReference10.Instance = CType(resources.GetObject("jngLineaPedido_DesignTimeLayout_Reference_4.Instance"), Object)
        JanusLayoutReference11.Instance = CType(resources.GetObject("jngLineaPedido_DesignTimeLayout_Reference_5.Instance"), Object)
        JanusLayoutReference12.Instance = CType(resources.GetObject("jngLineaPedido_DesignTimeLayout_Reference_6.Instance"), Object)
        JanusLayoutReference13.Instance = CType(resources.GetObject("jngLineaPedido_DesignTimeLayout_Reference_7.Instance"), Object)
        JanusLayoutReference14.Instance = CType(resources.GetObject("jngLineaPedido_DesignTimeLayout_Reference_8.Instance"), Object)
        JanusLayoutReference15.Instance = CType(resources.GetObject("jngLineaPedido_DesignTimeLayout_Reference_9.Instance"), Object)
        JanusLayoutReference3.Instance = CType(resources.GetObject("jngLineaPedido_DesignTimeLayout_Reference_10.Instance"), Object)
        JanusLayoutReference5.Instance = CType(resources.GetObject("jngLineaPedido_DesignTimeLayout_Reference_11.Instance"), Object)
        JanusLayoutReference6.Instance = CType(resources.GetObject("jngLineaPedido_DesignTimeLayout_Reference_12.Instance"), Object)
        JanusLayoutReference7.Instance = CType(resources.GetObject("jngLineaPedido_DesignTimeLayout_Reference_13.Instance"), Object)
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1, JanusLayoutReference2, JanusLayoutReference8, JanusLayoutReference9, JanusLayoutReference10, JanusLayoutReference11, JanusLayoutReference12, JanusLayoutReference13, JanusLayoutReference14, JanusLayoutReference15, JanusLayoutReference3, JanusLayoutReference5, JanusLayoutReference6, JanusLayoutReference7})
        GridEXLayout1.LayoutString = resources.GetString("jngLineaPedido_DesignTimeLayout.LayoutString")
        Me.jngLineaPedido.DesignTimeLayout = GridEXLayout1
        Me.jngLineaPedido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngLineaPedido.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngLineaPedido.EntityName = "PedidoCompraLinea"
        Me.jngLineaPedido.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngLineaPedido.FrozenColumns = 5
        Me.jngLineaPedido.ImageList = Me.ImageList1
        Me.jngLineaPedido.Location = New System.Drawing.Point(0, 0)
        Me.jngLineaPedido.Name = "jngLineaPedido"
        Me.jngLineaPedido.PrimaryDataFields = "IDPedido"
        Me.jngLineaPedido.SecondaryDataFields = "IDPedido"
        Me.jngLineaPedido.Size = New System.Drawing.Size(822, 308)
        Me.jngLineaPedido.TabIndex = 44
        Me.jngLineaPedido.ViewName = "vfrmMntoPedidoCompraLinea"
        '
        'pnlTotal
        '
        Me.pnlTotal.Controls.Add(Me.LblImpIva)
        Me.pnlTotal.Controls.Add(Me.NtbImpIva)
        Me.pnlTotal.Controls.Add(Me.LblImpLineas)
        Me.pnlTotal.Controls.Add(Me.NtbImpLineas)
        Me.pnlTotal.Controls.Add(Me.LblImporteTotal)
        Me.pnlTotal.Controls.Add(Me.NtbImporteTotal)
        Me.pnlTotal.Controls.Add(Me.lblDescMonedaA)
        Me.pnlTotal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotal.Location = New System.Drawing.Point(0, 308)
        Me.pnlTotal.Name = "pnlTotal"
        Me.pnlTotal.Size = New System.Drawing.Size(822, 40)
        Me.pnlTotal.TabIndex = 43
        '
        'LblImpIva
        '
        Me.LblImpIva.Location = New System.Drawing.Point(410, 14)
        Me.LblImpIva.Name = "LblImpIva"
        Me.LblImpIva.Size = New System.Drawing.Size(78, 13)
        Me.LblImpIva.TabIndex = 115
        Me.LblImpIva.Tag = "IdRec=5766;"
        Me.LblImpIva.Text = "Importe IVA"
        '
        'NtbImpIva
        '
        Me.TryDataBinding(Me.NtbImpIva, New System.Windows.Forms.Binding("Value", Me, "ImpIVA", True))
        Me.NtbImpIva.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImpIva.Enabled = False
        Me.NtbImpIva.Location = New System.Drawing.Point(493, 10)
        Me.NtbImpIva.Name = "NtbImpIva"
        Me.NtbImpIva.Size = New System.Drawing.Size(100, 21)
        Me.NtbImpIva.TabIndex = 114
        '
        'LblImpLineas
        '
        Me.LblImpLineas.Location = New System.Drawing.Point(189, 14)
        Me.LblImpLineas.Name = "LblImpLineas"
        Me.LblImpLineas.Size = New System.Drawing.Size(93, 13)
        Me.LblImpLineas.TabIndex = 116
        Me.LblImpLineas.Tag = "IdRec=9324;"
        Me.LblImpLineas.Text = "Importe Lineas"
        '
        'NtbImpLineas
        '
        Me.TryDataBinding(Me.NtbImpLineas, New System.Windows.Forms.Binding("Value", Me, "ImpPedido", True))
        Me.NtbImpLineas.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImpLineas.Enabled = False
        Me.NtbImpLineas.Location = New System.Drawing.Point(286, 10)
        Me.NtbImpLineas.Name = "NtbImpLineas"
        Me.NtbImpLineas.Size = New System.Drawing.Size(102, 21)
        Me.NtbImpLineas.TabIndex = 113
        '
        'LblImporteTotal
        '
        Me.LblImporteTotal.Location = New System.Drawing.Point(624, 14)
        Me.LblImporteTotal.Name = "LblImporteTotal"
        Me.LblImporteTotal.Size = New System.Drawing.Size(82, 13)
        Me.LblImporteTotal.TabIndex = 117
        Me.LblImporteTotal.Tag = "IdRec=5767;"
        Me.LblImporteTotal.Text = "Importe total"
        '
        'NtbImporteTotal
        '
        Me.TryDataBinding(Me.NtbImporteTotal, New System.Windows.Forms.Binding("Value", Me, "ImpTotal", True))
        Me.NtbImporteTotal.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImporteTotal.Enabled = False
        Me.NtbImporteTotal.Location = New System.Drawing.Point(710, 10)
        Me.NtbImporteTotal.Name = "NtbImporteTotal"
        Me.NtbImporteTotal.Size = New System.Drawing.Size(100, 21)
        Me.NtbImporteTotal.TabIndex = 112
        '
        'lblDescMonedaA
        '
        Me.lblDescMonedaA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDescMonedaA.Location = New System.Drawing.Point(144, 10)
        Me.lblDescMonedaA.Name = "lblDescMonedaA"
        Me.lblDescMonedaA.Size = New System.Drawing.Size(0, 13)
        Me.lblDescMonedaA.TabIndex = 43
        '
        'TabPagePicCentroRecepcion
        '
        Me.TabPagePicCentroRecepcion.Controls.Add(Me.WLFrame2)
        Me.TabPagePicCentroRecepcion.Key = "CentroRecepcion"
        Me.TabPagePicCentroRecepcion.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicCentroRecepcion.Name = "TabPagePicCentroRecepcion"
        Me.TabPagePicCentroRecepcion.Size = New System.Drawing.Size(822, 348)
        Me.TabPagePicCentroRecepcion.TabStop = True
        Me.TabPagePicCentroRecepcion.Text = "Centro Recepción"
        Me.TabPagePicCentroRecepcion.Visible = False
        '
        'WLFrame2
        '
        Me.WLFrame2.Controls.Add(Me.lblfwiIdCentroGestion)
        Me.WLFrame2.Controls.Add(Me.lblcfwiIdCentroGestion)
        Me.WLFrame2.Controls.Add(Me.fwiIdCentroGestion)
        Me.WLFrame2.Controls.Add(Me.lblfwiDirCentroGestion)
        Me.WLFrame2.Controls.Add(Me.fwiDirCentroGestion)
        Me.WLFrame2.Controls.Add(Me.lblfwiIdAlmacen)
        Me.WLFrame2.Controls.Add(Me.lblcfwiIdAlmacen)
        Me.WLFrame2.Controls.Add(Me.fwiIdAlmacen)
        Me.WLFrame2.Controls.Add(Me.lblfwiTelefonoCG)
        Me.WLFrame2.Controls.Add(Me.fwiTelefonoCG)
        Me.WLFrame2.Controls.Add(Me.lblfwiProvinciaCG)
        Me.WLFrame2.Controls.Add(Me.fwiProvinciaCG)
        Me.WLFrame2.Controls.Add(Me.lblfwiPoblacionCG)
        Me.WLFrame2.Controls.Add(Me.fwiPoblacionCG)
        Me.WLFrame2.Controls.Add(Me.lblfwiCodPostalCG)
        Me.WLFrame2.Controls.Add(Me.fwiCodPostalCG)
        Me.WLFrame2.Controls.Add(Me.lblfwiFaxCG)
        Me.WLFrame2.Controls.Add(Me.fwiFaxCG)
        Me.WLFrame2.Controls.Add(Me.lblfwiCorreoCG)
        Me.WLFrame2.Controls.Add(Me.fwiCorreoCG)
        Me.WLFrame2.Location = New System.Drawing.Point(21, 10)
        Me.WLFrame2.Name = "WLFrame2"
        Me.WLFrame2.Size = New System.Drawing.Size(783, 226)
        Me.WLFrame2.TabIndex = 17
        Me.WLFrame2.TabStop = False
        Me.WLFrame2.Tag = "IdRec=0;"
        '
        'lblfwiIdCentroGestion
        '
        Me.lblfwiIdCentroGestion.Location = New System.Drawing.Point(8, 16)
        Me.lblfwiIdCentroGestion.Name = "lblfwiIdCentroGestion"
        Me.lblfwiIdCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.lblfwiIdCentroGestion.TabIndex = 45
        Me.lblfwiIdCentroGestion.Tag = "IdRec=4409;"
        Me.lblfwiIdCentroGestion.Text = "Centro Gestión"
        '
        'lblcfwiIdCentroGestion
        '
        Me.TryDataBinding(Me.lblcfwiIdCentroGestion, New System.Windows.Forms.Binding("Text", Me.fwiIdCentroGestion, "DescCentroGestion", True))
        Me.lblcfwiIdCentroGestion.Location = New System.Drawing.Point(208, 16)
        Me.lblcfwiIdCentroGestion.Name = "lblcfwiIdCentroGestion"
        Me.lblcfwiIdCentroGestion.Size = New System.Drawing.Size(558, 21)
        Me.lblcfwiIdCentroGestion.TabIndex = 46
        '
        'fwiIdCentroGestion
        '
        Me.TryDataBinding(Me.fwiIdCentroGestion, New System.Windows.Forms.Binding("Text", Me, "IDCentroGestion", True))
        Me.fwiIdCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdCentroGestion.EntityName = "CentroGestion"
        Me.fwiIdCentroGestion.Location = New System.Drawing.Point(106, 16)
        Me.fwiIdCentroGestion.Name = "fwiIdCentroGestion"
        Me.fwiIdCentroGestion.PrimaryDataFields = "IDCentroGestion"
        Me.fwiIdCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.fwiIdCentroGestion.Size = New System.Drawing.Size(96, 23)
        Me.fwiIdCentroGestion.TabIndex = 10
        Me.fwiIdCentroGestion.ViewName = "tbMaestroCentroGestion"
        '
        'lblfwiDirCentroGestion
        '
        Me.lblfwiDirCentroGestion.Location = New System.Drawing.Point(8, 77)
        Me.lblfwiDirCentroGestion.Name = "lblfwiDirCentroGestion"
        Me.lblfwiDirCentroGestion.Size = New System.Drawing.Size(60, 13)
        Me.lblfwiDirCentroGestion.TabIndex = 0
        Me.lblfwiDirCentroGestion.Tag = "IdRec=4410;"
        Me.lblfwiDirCentroGestion.Text = "Dirección"
        '
        'fwiDirCentroGestion
        '
        Me.TryDataBinding(Me.fwiDirCentroGestion, New System.Windows.Forms.Binding("Text", Me, "DireccionCG", True))
        Me.fwiDirCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDirCentroGestion.Enabled = False
        Me.fwiDirCentroGestion.Location = New System.Drawing.Point(106, 77)
        Me.fwiDirCentroGestion.Name = "fwiDirCentroGestion"
        Me.fwiDirCentroGestion.Size = New System.Drawing.Size(660, 21)
        Me.fwiDirCentroGestion.TabIndex = 16
        '
        'lblfwiIdAlmacen
        '
        Me.lblfwiIdAlmacen.Location = New System.Drawing.Point(8, 46)
        Me.lblfwiIdAlmacen.Name = "lblfwiIdAlmacen"
        Me.lblfwiIdAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.lblfwiIdAlmacen.TabIndex = 17
        Me.lblfwiIdAlmacen.Tag = "IdRec=4408;"
        Me.lblfwiIdAlmacen.Text = "Almacén"
        '
        'lblcfwiIdAlmacen
        '
        Me.TryDataBinding(Me.lblcfwiIdAlmacen, New System.Windows.Forms.Binding("Text", Me.fwiIdAlmacen, "DescAlmacen", True))
        Me.lblcfwiIdAlmacen.Location = New System.Drawing.Point(208, 46)
        Me.lblcfwiIdAlmacen.Name = "lblcfwiIdAlmacen"
        Me.lblcfwiIdAlmacen.Size = New System.Drawing.Size(557, 21)
        Me.lblcfwiIdAlmacen.TabIndex = 18
        '
        'fwiIdAlmacen
        '
        Me.TryDataBinding(Me.fwiIdAlmacen, New System.Windows.Forms.Binding("Text", Me, "IDAlmacen", True))
        Me.fwiIdAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdAlmacen.EntityName = "Almacen"
        Me.fwiIdAlmacen.Location = New System.Drawing.Point(106, 46)
        Me.fwiIdAlmacen.Name = "fwiIdAlmacen"
        Me.fwiIdAlmacen.PrimaryDataFields = "IDAlmacen"
        Me.fwiIdAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.fwiIdAlmacen.Size = New System.Drawing.Size(96, 23)
        Me.fwiIdAlmacen.TabIndex = 11
        Me.fwiIdAlmacen.ViewName = "tbMaestroAlmacen"
        '
        'lblfwiTelefonoCG
        '
        Me.lblfwiTelefonoCG.Location = New System.Drawing.Point(8, 138)
        Me.lblfwiTelefonoCG.Name = "lblfwiTelefonoCG"
        Me.lblfwiTelefonoCG.Size = New System.Drawing.Size(56, 13)
        Me.lblfwiTelefonoCG.TabIndex = 19
        Me.lblfwiTelefonoCG.Tag = "IdRec=4411;"
        Me.lblfwiTelefonoCG.Text = "Teléfono"
        '
        'fwiTelefonoCG
        '
        Me.TryDataBinding(Me.fwiTelefonoCG, New System.Windows.Forms.Binding("Text", Me, "TelefonoCG", True))
        Me.fwiTelefonoCG.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTelefonoCG.Enabled = False
        Me.fwiTelefonoCG.Location = New System.Drawing.Point(106, 138)
        Me.fwiTelefonoCG.Name = "fwiTelefonoCG"
        Me.fwiTelefonoCG.Size = New System.Drawing.Size(109, 21)
        Me.fwiTelefonoCG.TabIndex = 15
        '
        'lblfwiProvinciaCG
        '
        Me.lblfwiProvinciaCG.Location = New System.Drawing.Point(470, 107)
        Me.lblfwiProvinciaCG.Name = "lblfwiProvinciaCG"
        Me.lblfwiProvinciaCG.Size = New System.Drawing.Size(59, 13)
        Me.lblfwiProvinciaCG.TabIndex = 21
        Me.lblfwiProvinciaCG.Tag = "IdRec=4412;"
        Me.lblfwiProvinciaCG.Text = "Provincia"
        '
        'fwiProvinciaCG
        '
        Me.TryDataBinding(Me.fwiProvinciaCG, New System.Windows.Forms.Binding("Text", Me, "ProvinciaCG", True))
        Me.fwiProvinciaCG.DisabledBackColor = System.Drawing.Color.White
        Me.fwiProvinciaCG.Enabled = False
        Me.fwiProvinciaCG.Location = New System.Drawing.Point(557, 107)
        Me.fwiProvinciaCG.Name = "fwiProvinciaCG"
        Me.fwiProvinciaCG.Size = New System.Drawing.Size(209, 21)
        Me.fwiProvinciaCG.TabIndex = 14
        '
        'lblfwiPoblacionCG
        '
        Me.lblfwiPoblacionCG.Location = New System.Drawing.Point(233, 107)
        Me.lblfwiPoblacionCG.Name = "lblfwiPoblacionCG"
        Me.lblfwiPoblacionCG.Size = New System.Drawing.Size(61, 13)
        Me.lblfwiPoblacionCG.TabIndex = 22
        Me.lblfwiPoblacionCG.Tag = "IdRec=4413;"
        Me.lblfwiPoblacionCG.Text = "Población"
        '
        'fwiPoblacionCG
        '
        Me.TryDataBinding(Me.fwiPoblacionCG, New System.Windows.Forms.Binding("Text", Me, "PoblacionCG", True))
        Me.fwiPoblacionCG.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPoblacionCG.Enabled = False
        Me.fwiPoblacionCG.Location = New System.Drawing.Point(320, 107)
        Me.fwiPoblacionCG.Name = "fwiPoblacionCG"
        Me.fwiPoblacionCG.Size = New System.Drawing.Size(143, 21)
        Me.fwiPoblacionCG.TabIndex = 13
        '
        'lblfwiCodPostalCG
        '
        Me.lblfwiCodPostalCG.Location = New System.Drawing.Point(8, 107)
        Me.lblfwiCodPostalCG.Name = "lblfwiCodPostalCG"
        Me.lblfwiCodPostalCG.Size = New System.Drawing.Size(31, 13)
        Me.lblfwiCodPostalCG.TabIndex = 23
        Me.lblfwiCodPostalCG.Tag = "IdRec=4414;"
        Me.lblfwiCodPostalCG.Text = "C.P."
        '
        'fwiCodPostalCG
        '
        Me.TryDataBinding(Me.fwiCodPostalCG, New System.Windows.Forms.Binding("Text", Me, "CodPostalCG", True))
        Me.fwiCodPostalCG.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCodPostalCG.Enabled = False
        Me.fwiCodPostalCG.Location = New System.Drawing.Point(106, 107)
        Me.fwiCodPostalCG.Name = "fwiCodPostalCG"
        Me.fwiCodPostalCG.Size = New System.Drawing.Size(109, 21)
        Me.fwiCodPostalCG.TabIndex = 12
        '
        'lblfwiFaxCG
        '
        Me.lblfwiFaxCG.Location = New System.Drawing.Point(233, 138)
        Me.lblfwiFaxCG.Name = "lblfwiFaxCG"
        Me.lblfwiFaxCG.Size = New System.Drawing.Size(27, 13)
        Me.lblfwiFaxCG.TabIndex = 24
        Me.lblfwiFaxCG.Tag = "IdRec=4415;"
        Me.lblfwiFaxCG.Text = "Fax"
        '
        'fwiFaxCG
        '
        Me.TryDataBinding(Me.fwiFaxCG, New System.Windows.Forms.Binding("Text", Me, "FaxCG", True))
        Me.fwiFaxCG.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFaxCG.Enabled = False
        Me.fwiFaxCG.Location = New System.Drawing.Point(320, 138)
        Me.fwiFaxCG.Name = "fwiFaxCG"
        Me.fwiFaxCG.Size = New System.Drawing.Size(109, 21)
        Me.fwiFaxCG.TabIndex = 10
        '
        'lblfwiCorreoCG
        '
        Me.lblfwiCorreoCG.Location = New System.Drawing.Point(8, 168)
        Me.lblfwiCorreoCG.Name = "lblfwiCorreoCG"
        Me.lblfwiCorreoCG.Size = New System.Drawing.Size(41, 13)
        Me.lblfwiCorreoCG.TabIndex = 25
        Me.lblfwiCorreoCG.Tag = "IdRec=4416;"
        Me.lblfwiCorreoCG.Text = "e-Mail"
        '
        'fwiCorreoCG
        '
        Me.TryDataBinding(Me.fwiCorreoCG, New System.Windows.Forms.Binding("Text", Me, "EmailCG", True))
        Me.fwiCorreoCG.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCorreoCG.Enabled = False
        Me.fwiCorreoCG.Location = New System.Drawing.Point(106, 168)
        Me.fwiCorreoCG.Name = "fwiCorreoCG"
        Me.fwiCorreoCG.Size = New System.Drawing.Size(323, 21)
        Me.fwiCorreoCG.TabIndex = 9
        '
        'TabPagePicDatosEconomicos
        '
        Me.TabPagePicDatosEconomicos.Controls.Add(Me.Panel2)
        Me.TabPagePicDatosEconomicos.Controls.Add(Me.Panel1)
        Me.TabPagePicDatosEconomicos.Key = "DatosEconomicos"
        Me.TabPagePicDatosEconomicos.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicDatosEconomicos.Name = "TabPagePicDatosEconomicos"
        Me.TabPagePicDatosEconomicos.Size = New System.Drawing.Size(822, 348)
        Me.TabPagePicDatosEconomicos.TabStop = True
        Me.TabPagePicDatosEconomicos.Text = "Datos Económicos"
        Me.TabPagePicDatosEconomicos.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.FrmResEcon)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(392, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(430, 348)
        Me.Panel2.TabIndex = 1
        '
        'FrmResEcon
        '
        Me.FrmResEcon.Controls.Add(Me.UiGroupBox1)
        Me.FrmResEcon.Controls.Add(Me.LineDescuentos)
        Me.FrmResEcon.Controls.Add(Me.LblImpTotal)
        Me.FrmResEcon.Controls.Add(Me.LblPorcenRecFinan)
        Me.FrmResEcon.Controls.Add(Me.LblPorcenDtoAlb)
        Me.FrmResEcon.Controls.Add(Me.LblPorcenProntoPago)
        Me.FrmResEcon.Controls.Add(Me.LblDtoAlb)
        Me.FrmResEcon.Controls.Add(Me.fwiDto)
        Me.FrmResEcon.Controls.Add(Me.LblRecFinan)
        Me.FrmResEcon.Controls.Add(Me.NtbRecFinan)
        Me.FrmResEcon.Controls.Add(Me.LblIVA)
        Me.FrmResEcon.Controls.Add(Me.NtbIVA)
        Me.FrmResEcon.Controls.Add(Me.LblRE)
        Me.FrmResEcon.Controls.Add(Me.NtbRE)
        Me.FrmResEcon.Controls.Add(Me.NtbImporteAlbaran)
        Me.FrmResEcon.Controls.Add(Me.LblImpLineasSeg)
        Me.FrmResEcon.Controls.Add(Me.NtbImpTotalLineasRes)
        Me.FrmResEcon.Controls.Add(Me.LblBaseImponible)
        Me.FrmResEcon.Controls.Add(Me.NtbBaseImponible)
        Me.FrmResEcon.Controls.Add(Me.LblProntoPago)
        Me.FrmResEcon.Controls.Add(Me.NtbDtoProntoPago)
        Me.FrmResEcon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmResEcon.Location = New System.Drawing.Point(0, 0)
        Me.FrmResEcon.Name = "FrmResEcon"
        Me.FrmResEcon.Size = New System.Drawing.Size(430, 348)
        Me.FrmResEcon.TabIndex = 99
        Me.FrmResEcon.TabStop = False
        Me.FrmResEcon.Text = "Resumen económico"
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Location = New System.Drawing.Point(183, 162)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(240, 3)
        Me.UiGroupBox1.TabIndex = 136
        '
        'LineDescuentos
        '
        Me.LineDescuentos.Location = New System.Drawing.Point(183, 85)
        Me.LineDescuentos.Name = "LineDescuentos"
        Me.LineDescuentos.Size = New System.Drawing.Size(240, 3)
        Me.LineDescuentos.TabIndex = 135
        '
        'LblImpTotal
        '
        Me.LblImpTotal.Location = New System.Drawing.Point(183, 170)
        Me.LblImpTotal.Name = "LblImpTotal"
        Me.LblImpTotal.Size = New System.Drawing.Size(85, 13)
        Me.LblImpTotal.TabIndex = 133
        Me.LblImpTotal.Tag = ""
        Me.LblImpTotal.Text = "Importe Total"
        Me.LblImpTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPorcenRecFinan
        '
        Me.LblPorcenRecFinan.Location = New System.Drawing.Point(155, 138)
        Me.LblPorcenRecFinan.Name = "LblPorcenRecFinan"
        Me.LblPorcenRecFinan.Size = New System.Drawing.Size(19, 13)
        Me.LblPorcenRecFinan.TabIndex = 130
        Me.LblPorcenRecFinan.Text = "%"
        Me.LblPorcenRecFinan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPorcenDtoAlb
        '
        Me.LblPorcenDtoAlb.Location = New System.Drawing.Point(155, 86)
        Me.LblPorcenDtoAlb.Name = "LblPorcenDtoAlb"
        Me.LblPorcenDtoAlb.Size = New System.Drawing.Size(19, 13)
        Me.LblPorcenDtoAlb.TabIndex = 131
        Me.LblPorcenDtoAlb.Text = "%"
        Me.LblPorcenDtoAlb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPorcenProntoPago
        '
        Me.LblPorcenProntoPago.Location = New System.Drawing.Point(155, 110)
        Me.LblPorcenProntoPago.Name = "LblPorcenProntoPago"
        Me.LblPorcenProntoPago.Size = New System.Drawing.Size(19, 13)
        Me.LblPorcenProntoPago.TabIndex = 132
        Me.LblPorcenProntoPago.Text = "%"
        Me.LblPorcenProntoPago.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDtoAlb
        '
        Me.LblDtoAlb.Location = New System.Drawing.Point(6, 86)
        Me.LblDtoAlb.Name = "LblDtoAlb"
        Me.LblDtoAlb.Size = New System.Drawing.Size(73, 13)
        Me.LblDtoAlb.TabIndex = 119
        Me.LblDtoAlb.Tag = ""
        Me.LblDtoAlb.Text = "Dto. Pedido"
        Me.LblDtoAlb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fwiDto
        '
        Me.fwiDto.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.TryDataBinding(Me.fwiDto, New System.Windows.Forms.Binding("Value", Me, "Dto", True))
        Me.fwiDto.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDto.Enabled = False
        Me.fwiDto.Location = New System.Drawing.Point(88, 86)
        Me.fwiDto.Name = "fwiDto"
        Me.fwiDto.Size = New System.Drawing.Size(64, 19)
        Me.fwiDto.TabIndex = 46
        '
        'LblRecFinan
        '
        Me.LblRecFinan.Location = New System.Drawing.Point(6, 169)
        Me.LblRecFinan.Name = "LblRecFinan"
        Me.LblRecFinan.Size = New System.Drawing.Size(70, 13)
        Me.LblRecFinan.TabIndex = 123
        Me.LblRecFinan.Tag = "IdRec=10600;"
        Me.LblRecFinan.Text = "Rec. Finan."
        Me.LblRecFinan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbRecFinan
        '
        Me.NtbRecFinan.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.TryDataBinding(Me.NtbRecFinan, New System.Windows.Forms.Binding("Value", Me, "RecFinan", True))
        Me.NtbRecFinan.DisabledBackColor = System.Drawing.Color.White
        Me.NtbRecFinan.Enabled = False
        Me.NtbRecFinan.Location = New System.Drawing.Point(88, 169)
        Me.NtbRecFinan.Name = "NtbRecFinan"
        Me.NtbRecFinan.Size = New System.Drawing.Size(64, 19)
        Me.NtbRecFinan.TabIndex = 48
        '
        'LblIVA
        '
        Me.LblIVA.Location = New System.Drawing.Point(204, 117)
        Me.LblIVA.Name = "LblIVA"
        Me.LblIVA.Size = New System.Drawing.Size(40, 13)
        Me.LblIVA.TabIndex = 124
        Me.LblIVA.Tag = "IdRec=5045;"
        Me.LblIVA.Text = "I.V.A."
        Me.LblIVA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbIVA
        '
        Me.NtbIVA.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.TryDataBinding(Me.NtbIVA, New System.Windows.Forms.Binding("Value", Me, "ImpIVA", True))
        Me.NtbIVA.DisabledBackColor = System.Drawing.Color.White
        Me.NtbIVA.Enabled = False
        Me.NtbIVA.Location = New System.Drawing.Point(303, 117)
        Me.NtbIVA.Name = "NtbIVA"
        Me.NtbIVA.Size = New System.Drawing.Size(100, 19)
        Me.NtbIVA.TabIndex = 85
        '
        'LblRE
        '
        Me.LblRE.Location = New System.Drawing.Point(204, 141)
        Me.LblRE.Name = "LblRE"
        Me.LblRE.Size = New System.Drawing.Size(30, 13)
        Me.LblRE.TabIndex = 125
        Me.LblRE.Tag = "IdRec=5062;"
        Me.LblRE.Text = "R.E."
        Me.LblRE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbRE
        '
        Me.NtbRE.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.TryDataBinding(Me.NtbRE, New System.Windows.Forms.Binding("Value", Me, "ImpRE", True))
        Me.NtbRE.DisabledBackColor = System.Drawing.Color.White
        Me.NtbRE.Enabled = False
        Me.NtbRE.Location = New System.Drawing.Point(303, 141)
        Me.NtbRE.Name = "NtbRE"
        Me.NtbRE.Size = New System.Drawing.Size(100, 19)
        Me.NtbRE.TabIndex = 86
        '
        'NtbImporteAlbaran
        '
        Me.NtbImporteAlbaran.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.TryDataBinding(Me.NtbImporteAlbaran, New System.Windows.Forms.Binding("Value", Me, "ImpTotal", True))
        Me.NtbImporteAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImporteAlbaran.Enabled = False
        Me.NtbImporteAlbaran.Location = New System.Drawing.Point(303, 170)
        Me.NtbImporteAlbaran.Name = "NtbImporteAlbaran"
        Me.NtbImporteAlbaran.Size = New System.Drawing.Size(116, 19)
        Me.NtbImporteAlbaran.TabIndex = 87
        '
        'LblImpLineasSeg
        '
        Me.LblImpLineasSeg.Location = New System.Drawing.Point(183, 62)
        Me.LblImpLineasSeg.Name = "LblImpLineasSeg"
        Me.LblImpLineasSeg.Size = New System.Drawing.Size(93, 13)
        Me.LblImpLineasSeg.TabIndex = 127
        Me.LblImpLineasSeg.Tag = "IdRec=5067;"
        Me.LblImpLineasSeg.Text = "Importe Líneas"
        Me.LblImpLineasSeg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbImpTotalLineasRes
        '
        Me.NtbImpTotalLineasRes.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.TryDataBinding(Me.NtbImpTotalLineasRes, New System.Windows.Forms.Binding("Value", Me, "ImpPedido", True))
        Me.NtbImpTotalLineasRes.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImpTotalLineasRes.Enabled = False
        Me.NtbImpTotalLineasRes.Location = New System.Drawing.Point(303, 62)
        Me.NtbImpTotalLineasRes.Name = "NtbImpTotalLineasRes"
        Me.NtbImpTotalLineasRes.Size = New System.Drawing.Size(116, 19)
        Me.NtbImpTotalLineasRes.TabIndex = 88
        '
        'LblBaseImponible
        '
        Me.LblBaseImponible.Location = New System.Drawing.Point(183, 93)
        Me.LblBaseImponible.Name = "LblBaseImponible"
        Me.LblBaseImponible.Size = New System.Drawing.Size(96, 13)
        Me.LblBaseImponible.TabIndex = 128
        Me.LblBaseImponible.Tag = "IdRec=5044;"
        Me.LblBaseImponible.Text = "Base Imponible"
        Me.LblBaseImponible.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbBaseImponible
        '
        Me.NtbBaseImponible.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.TryDataBinding(Me.NtbBaseImponible, New System.Windows.Forms.Binding("Value", Me, "BaseImponible", True))
        Me.NtbBaseImponible.DisabledBackColor = System.Drawing.Color.White
        Me.NtbBaseImponible.Enabled = False
        Me.NtbBaseImponible.Location = New System.Drawing.Point(303, 93)
        Me.NtbBaseImponible.Name = "NtbBaseImponible"
        Me.NtbBaseImponible.Size = New System.Drawing.Size(116, 19)
        Me.NtbBaseImponible.TabIndex = 89
        '
        'LblProntoPago
        '
        Me.LblProntoPago.Location = New System.Drawing.Point(6, 110)
        Me.LblProntoPago.Name = "LblProntoPago"
        Me.LblProntoPago.Size = New System.Drawing.Size(76, 13)
        Me.LblProntoPago.TabIndex = 129
        Me.LblProntoPago.Tag = "IdRec=5068;"
        Me.LblProntoPago.Text = "Pronto Pago"
        Me.LblProntoPago.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbDtoProntoPago
        '
        Me.NtbDtoProntoPago.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.TryDataBinding(Me.NtbDtoProntoPago, New System.Windows.Forms.Binding("Value", Me, "DtoProntoPago", True))
        Me.NtbDtoProntoPago.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDtoProntoPago.Enabled = False
        Me.NtbDtoProntoPago.Location = New System.Drawing.Point(88, 110)
        Me.NtbDtoProntoPago.Name = "NtbDtoProntoPago"
        Me.NtbDtoProntoPago.Size = New System.Drawing.Size(64, 19)
        Me.NtbDtoProntoPago.TabIndex = 47
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.WLFrame5)
        Me.Panel1.Controls.Add(Me.WLFrame1)
        Me.Panel1.Controls.Add(Me.WLFrame6)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(392, 348)
        Me.Panel1.TabIndex = 0
        '
        'WLFrame5
        '
        Me.WLFrame5.Controls.Add(Me.ULblCentroCoste)
        Me.WLFrame5.Controls.Add(Me.AdvCentroCoste)
        Me.WLFrame5.Controls.Add(Me.Label1)
        Me.WLFrame5.Controls.Add(Me.lblFwiIDDiaPago)
        Me.WLFrame5.Controls.Add(Me.lblcFwiIDDiaPago)
        Me.WLFrame5.Controls.Add(Me.FwiIDDiaPago)
        Me.WLFrame5.Controls.Add(Me.lblfwiCondPago)
        Me.WLFrame5.Controls.Add(Me.lblcfwiCondPago)
        Me.WLFrame5.Controls.Add(Me.fwiCondPago)
        Me.WLFrame5.Controls.Add(Me.lblfwiFormaPago)
        Me.WLFrame5.Controls.Add(Me.lblcfwiFormaPago)
        Me.WLFrame5.Controls.Add(Me.fwiFormaPago)
        Me.WLFrame5.Controls.Add(Me.lblfwiIdMoneda)
        Me.WLFrame5.Controls.Add(Me.lblcfwiIdMoneda)
        Me.WLFrame5.Controls.Add(Me.fwiIdMoneda)
        Me.WLFrame5.Location = New System.Drawing.Point(3, 2)
        Me.WLFrame5.Name = "WLFrame5"
        Me.WLFrame5.Size = New System.Drawing.Size(383, 143)
        Me.WLFrame5.TabIndex = 37
        Me.WLFrame5.TabStop = False
        Me.WLFrame5.Tag = "IdRec=4420;"
        Me.WLFrame5.Text = "Condiciones económicas"
        '
        'ULblCentroCoste
        '
        Me.TryDataBinding(Me.ULblCentroCoste, New System.Windows.Forms.Binding("Text", Me.AdvCentroCoste, "DescCentroCoste", True))
        Me.ULblCentroCoste.Location = New System.Drawing.Point(156, 117)
        Me.ULblCentroCoste.Name = "ULblCentroCoste"
        Me.ULblCentroCoste.Size = New System.Drawing.Size(210, 23)
        Me.ULblCentroCoste.TabIndex = 66
        '
        'AdvCentroCoste
        '
        Me.TryDataBinding(Me.AdvCentroCoste, New System.Windows.Forms.Binding("Text", Me, "IDCentroCoste", True))
        Me.AdvCentroCoste.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentroCoste.DisplayField = "IDCentroCoste"
        Me.AdvCentroCoste.EntityName = "CentroCosteAnalitica"
        Me.AdvCentroCoste.Location = New System.Drawing.Point(96, 117)
        Me.AdvCentroCoste.Name = "AdvCentroCoste"
        Me.AdvCentroCoste.PrimaryDataFields = "IDCentroCoste"
        Me.AdvCentroCoste.SecondaryDataFields = "IDCentroCoste"
        Me.AdvCentroCoste.Size = New System.Drawing.Size(56, 23)
        Me.AdvCentroCoste.TabIndex = 29
        Me.AdvCentroCoste.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 117)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "Centro Coste"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFwiIDDiaPago
        '
        Me.lblFwiIDDiaPago.Location = New System.Drawing.Point(9, 67)
        Me.lblFwiIDDiaPago.Name = "lblFwiIDDiaPago"
        Me.lblFwiIDDiaPago.Size = New System.Drawing.Size(58, 13)
        Me.lblFwiIDDiaPago.TabIndex = 0
        Me.lblFwiIDDiaPago.Tag = "IdRec=8087;"
        Me.lblFwiIDDiaPago.Text = "Dia Pago"
        '
        'lblcFwiIDDiaPago
        '
        Me.TryDataBinding(Me.lblcFwiIDDiaPago, New System.Windows.Forms.Binding("Text", Me.FwiIDDiaPago, "DescDiaPago", True))
        Me.lblcFwiIDDiaPago.Location = New System.Drawing.Point(156, 67)
        Me.lblcFwiIDDiaPago.Name = "lblcFwiIDDiaPago"
        Me.lblcFwiIDDiaPago.Size = New System.Drawing.Size(208, 23)
        Me.lblcFwiIDDiaPago.TabIndex = 1
        '
        'FwiIDDiaPago
        '
        Me.TryDataBinding(Me.FwiIDDiaPago, New System.Windows.Forms.Binding("Text", Me, "IDDiaPago", True))
        Me.FwiIDDiaPago.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDDiaPago.EntityName = "DiaPago"
        Me.FwiIDDiaPago.Location = New System.Drawing.Point(96, 67)
        Me.FwiIDDiaPago.Name = "FwiIDDiaPago"
        Me.FwiIDDiaPago.PrimaryDataFields = "IDDiaPago"
        Me.FwiIDDiaPago.SecondaryDataFields = "IDDiaPago"
        Me.FwiIDDiaPago.Size = New System.Drawing.Size(56, 23)
        Me.FwiIDDiaPago.TabIndex = 27
        Me.FwiIDDiaPago.ViewName = "tbMaestroDiaPago"
        '
        'lblfwiCondPago
        '
        Me.lblfwiCondPago.Location = New System.Drawing.Point(9, 42)
        Me.lblfwiCondPago.Name = "lblfwiCondPago"
        Me.lblfwiCondPago.Size = New System.Drawing.Size(52, 13)
        Me.lblfwiCondPago.TabIndex = 58
        Me.lblfwiCondPago.Tag = "IdRec=4396;"
        Me.lblfwiCondPago.Text = "C. Pago"
        '
        'lblcfwiCondPago
        '
        Me.TryDataBinding(Me.lblcfwiCondPago, New System.Windows.Forms.Binding("Text", Me.fwiCondPago, "DescCondicionPago", True))
        Me.lblcfwiCondPago.Location = New System.Drawing.Point(156, 42)
        Me.lblcfwiCondPago.Name = "lblcfwiCondPago"
        Me.lblcfwiCondPago.Size = New System.Drawing.Size(210, 23)
        Me.lblcfwiCondPago.TabIndex = 59
        '
        'fwiCondPago
        '
        Me.TryDataBinding(Me.fwiCondPago, New System.Windows.Forms.Binding("Text", Me, "IDCondicionPago", True))
        Me.fwiCondPago.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCondPago.EntityName = "CondicionPago"
        Me.fwiCondPago.Location = New System.Drawing.Point(96, 42)
        Me.fwiCondPago.Name = "fwiCondPago"
        Me.fwiCondPago.PrimaryDataFields = "IDCondicionPago"
        Me.fwiCondPago.SecondaryDataFields = "IDCondicionPago"
        Me.fwiCondPago.Size = New System.Drawing.Size(56, 23)
        Me.fwiCondPago.TabIndex = 26
        Me.fwiCondPago.ViewName = "tbMaestroCondicionPago"
        '
        'lblfwiFormaPago
        '
        Me.lblfwiFormaPago.Location = New System.Drawing.Point(9, 17)
        Me.lblfwiFormaPago.Name = "lblfwiFormaPago"
        Me.lblfwiFormaPago.Size = New System.Drawing.Size(49, 13)
        Me.lblfwiFormaPago.TabIndex = 60
        Me.lblfwiFormaPago.Tag = "IdRec=4397;"
        Me.lblfwiFormaPago.Text = "F. Pago"
        '
        'lblcfwiFormaPago
        '
        Me.TryDataBinding(Me.lblcfwiFormaPago, New System.Windows.Forms.Binding("Text", Me.fwiFormaPago, "DescFormaPago", True))
        Me.lblcfwiFormaPago.Location = New System.Drawing.Point(156, 17)
        Me.lblcfwiFormaPago.Name = "lblcfwiFormaPago"
        Me.lblcfwiFormaPago.Size = New System.Drawing.Size(210, 23)
        Me.lblcfwiFormaPago.TabIndex = 61
        '
        'fwiFormaPago
        '
        Me.TryDataBinding(Me.fwiFormaPago, New System.Windows.Forms.Binding("Text", Me, "IDFormaPago", True))
        Me.fwiFormaPago.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFormaPago.EntityName = "FormaPago"
        Me.fwiFormaPago.Location = New System.Drawing.Point(96, 17)
        Me.fwiFormaPago.Name = "fwiFormaPago"
        Me.fwiFormaPago.PrimaryDataFields = "IDFormaPago"
        Me.fwiFormaPago.SecondaryDataFields = "IDFormaPago"
        Me.fwiFormaPago.Size = New System.Drawing.Size(56, 23)
        Me.fwiFormaPago.TabIndex = 25
        Me.fwiFormaPago.ViewName = "tbMaestroFormaPago"
        '
        'lblfwiIdMoneda
        '
        Me.lblfwiIdMoneda.Location = New System.Drawing.Point(9, 92)
        Me.lblfwiIdMoneda.Name = "lblfwiIdMoneda"
        Me.lblfwiIdMoneda.Size = New System.Drawing.Size(51, 13)
        Me.lblfwiIdMoneda.TabIndex = 62
        Me.lblfwiIdMoneda.Tag = "IdRec=4398;"
        Me.lblfwiIdMoneda.Text = "Moneda"
        '
        'lblcfwiIdMoneda
        '
        Me.TryDataBinding(Me.lblcfwiIdMoneda, New System.Windows.Forms.Binding("Text", Me.fwiIdMoneda, "DescMoneda", True))
        Me.lblcfwiIdMoneda.Location = New System.Drawing.Point(156, 94)
        Me.lblcfwiIdMoneda.Name = "lblcfwiIdMoneda"
        Me.lblcfwiIdMoneda.Size = New System.Drawing.Size(210, 23)
        Me.lblcfwiIdMoneda.TabIndex = 63
        '
        'fwiIdMoneda
        '
        Me.TryDataBinding(Me.fwiIdMoneda, New System.Windows.Forms.Binding("Text", Me, "IDMoneda", True))
        Me.fwiIdMoneda.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdMoneda.EntityName = "Moneda"
        Me.fwiIdMoneda.Location = New System.Drawing.Point(96, 92)
        Me.fwiIdMoneda.Name = "fwiIdMoneda"
        Me.fwiIdMoneda.PrimaryDataFields = "IDMoneda"
        Me.fwiIdMoneda.SecondaryDataFields = "IDMoneda"
        Me.fwiIdMoneda.Size = New System.Drawing.Size(56, 23)
        Me.fwiIdMoneda.TabIndex = 28
        Me.fwiIdMoneda.ViewName = "tbMaestroMoneda"
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.fwiDescMonedaA)
        Me.WLFrame1.Controls.Add(Me.fwiDescMonedaB)
        Me.WLFrame1.Controls.Add(Me.FwImpPedidoA)
        Me.WLFrame1.Controls.Add(Me.FwImpPedidoB)
        Me.WLFrame1.Controls.Add(Me.lblfwiCambioA)
        Me.WLFrame1.Controls.Add(Me.fwiCambioA)
        Me.WLFrame1.Controls.Add(Me.lblfwiCambioB)
        Me.WLFrame1.Controls.Add(Me.fwiCambioB)
        Me.WLFrame1.Location = New System.Drawing.Point(3, 215)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(383, 126)
        Me.WLFrame1.TabIndex = 36
        Me.WLFrame1.TabStop = False
        Me.WLFrame1.Tag = "IdRec=5357;"
        Me.WLFrame1.Text = "Valoración Pedido"
        '
        'fwiDescMonedaA
        '
        Me.fwiDescMonedaA.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescMonedaA.Enabled = False
        Me.fwiDescMonedaA.Location = New System.Drawing.Point(20, 43)
        Me.fwiDescMonedaA.Name = "fwiDescMonedaA"
        Me.fwiDescMonedaA.Size = New System.Drawing.Size(113, 21)
        Me.fwiDescMonedaA.TabIndex = 29
        '
        'fwiDescMonedaB
        '
        Me.fwiDescMonedaB.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescMonedaB.Enabled = False
        Me.fwiDescMonedaB.Location = New System.Drawing.Point(20, 84)
        Me.fwiDescMonedaB.Name = "fwiDescMonedaB"
        Me.fwiDescMonedaB.Size = New System.Drawing.Size(113, 21)
        Me.fwiDescMonedaB.TabIndex = 27
        '
        'FwImpPedidoA
        '
        Me.TryDataBinding(Me.FwImpPedidoA, New System.Windows.Forms.Binding("Value", Me, "ImpPedidoA", True))
        Me.FwImpPedidoA.DisabledBackColor = System.Drawing.Color.White
        Me.FwImpPedidoA.Enabled = False
        Me.FwImpPedidoA.Location = New System.Drawing.Point(146, 43)
        Me.FwImpPedidoA.Name = "FwImpPedidoA"
        Me.FwImpPedidoA.Size = New System.Drawing.Size(105, 21)
        Me.FwImpPedidoA.TabIndex = 23
        '
        'FwImpPedidoB
        '
        Me.TryDataBinding(Me.FwImpPedidoB, New System.Windows.Forms.Binding("Value", Me, "ImpPedidoB", True))
        Me.FwImpPedidoB.DisabledBackColor = System.Drawing.Color.White
        Me.FwImpPedidoB.Enabled = False
        Me.FwImpPedidoB.Location = New System.Drawing.Point(146, 84)
        Me.FwImpPedidoB.Name = "FwImpPedidoB"
        Me.FwImpPedidoB.Size = New System.Drawing.Size(105, 21)
        Me.FwImpPedidoB.TabIndex = 22
        '
        'lblfwiCambioA
        '
        Me.lblfwiCambioA.AutoSize = False
        Me.lblfwiCambioA.Location = New System.Drawing.Point(261, 26)
        Me.lblfwiCambioA.Name = "lblfwiCambioA"
        Me.lblfwiCambioA.Size = New System.Drawing.Size(105, 13)
        Me.lblfwiCambioA.TabIndex = 35
        Me.lblfwiCambioA.Tag = ""
        Me.lblfwiCambioA.Text = "Cambio"
        Me.lblfwiCambioA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fwiCambioA
        '
        Me.TryDataBinding(Me.fwiCambioA, New System.Windows.Forms.Binding("Value", Me, "CambioA", True))
        Me.fwiCambioA.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCambioA.Enabled = False
        Me.fwiCambioA.Location = New System.Drawing.Point(262, 43)
        Me.fwiCambioA.Name = "fwiCambioA"
        Me.fwiCambioA.Size = New System.Drawing.Size(105, 21)
        Me.fwiCambioA.TabIndex = 21
        '
        'lblfwiCambioB
        '
        Me.lblfwiCambioB.AutoSize = False
        Me.lblfwiCambioB.Location = New System.Drawing.Point(261, 69)
        Me.lblfwiCambioB.Name = "lblfwiCambioB"
        Me.lblfwiCambioB.Size = New System.Drawing.Size(105, 13)
        Me.lblfwiCambioB.TabIndex = 36
        Me.lblfwiCambioB.Tag = ""
        Me.lblfwiCambioB.Text = "Cambio"
        Me.lblfwiCambioB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fwiCambioB
        '
        Me.TryDataBinding(Me.fwiCambioB, New System.Windows.Forms.Binding("Value", Me, "CambioB", True))
        Me.fwiCambioB.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCambioB.Enabled = False
        Me.fwiCambioB.Location = New System.Drawing.Point(262, 84)
        Me.fwiCambioB.Name = "fwiCambioB"
        Me.fwiCambioB.Size = New System.Drawing.Size(105, 21)
        Me.fwiCambioB.TabIndex = 20
        '
        'WLFrame6
        '
        Me.WLFrame6.Controls.Add(Me.lblfwiCondicionEnvio)
        Me.WLFrame6.Controls.Add(Me.lblcfwiCondicionEnvio)
        Me.WLFrame6.Controls.Add(Me.fwiCondicionEnvio)
        Me.WLFrame6.Controls.Add(Me.lblfwiFormaEnvio)
        Me.WLFrame6.Controls.Add(Me.lblcfwiFormaEnvio)
        Me.WLFrame6.Controls.Add(Me.fwiFormaEnvio)
        Me.WLFrame6.Location = New System.Drawing.Point(3, 145)
        Me.WLFrame6.Name = "WLFrame6"
        Me.WLFrame6.Size = New System.Drawing.Size(383, 69)
        Me.WLFrame6.TabIndex = 38
        Me.WLFrame6.TabStop = False
        Me.WLFrame6.Tag = "IdRec=4419;"
        Me.WLFrame6.Text = "Condiciones de envío"
        '
        'lblfwiCondicionEnvio
        '
        Me.lblfwiCondicionEnvio.Location = New System.Drawing.Point(7, 41)
        Me.lblfwiCondicionEnvio.Name = "lblfwiCondicionEnvio"
        Me.lblfwiCondicionEnvio.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiCondicionEnvio.TabIndex = 0
        Me.lblfwiCondicionEnvio.Tag = "IdRec=4403;"
        Me.lblfwiCondicionEnvio.Text = "C. Envío"
        '
        'lblcfwiCondicionEnvio
        '
        Me.TryDataBinding(Me.lblcfwiCondicionEnvio, New System.Windows.Forms.Binding("Text", Me.fwiCondicionEnvio, "DescCondicionEnvio", True))
        Me.lblcfwiCondicionEnvio.Location = New System.Drawing.Point(156, 41)
        Me.lblcfwiCondicionEnvio.Name = "lblcfwiCondicionEnvio"
        Me.lblcfwiCondicionEnvio.Size = New System.Drawing.Size(212, 23)
        Me.lblcfwiCondicionEnvio.TabIndex = 1
        '
        'fwiCondicionEnvio
        '
        Me.TryDataBinding(Me.fwiCondicionEnvio, New System.Windows.Forms.Binding("Text", Me, "IDCondicionEnvio", True))
        Me.fwiCondicionEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCondicionEnvio.EntityName = "CondicionEnvio"
        Me.fwiCondicionEnvio.Location = New System.Drawing.Point(96, 41)
        Me.fwiCondicionEnvio.Name = "fwiCondicionEnvio"
        Me.fwiCondicionEnvio.PrimaryDataFields = "IDCondicionEnvio"
        Me.fwiCondicionEnvio.SecondaryDataFields = "IDCondicionEnvio"
        Me.fwiCondicionEnvio.Size = New System.Drawing.Size(56, 23)
        Me.fwiCondicionEnvio.TabIndex = 31
        Me.fwiCondicionEnvio.ViewName = "tbMaestroCondicionEnvio"
        '
        'lblfwiFormaEnvio
        '
        Me.lblfwiFormaEnvio.Location = New System.Drawing.Point(7, 16)
        Me.lblfwiFormaEnvio.Name = "lblfwiFormaEnvio"
        Me.lblfwiFormaEnvio.Size = New System.Drawing.Size(52, 13)
        Me.lblfwiFormaEnvio.TabIndex = 33
        Me.lblfwiFormaEnvio.Tag = "IdRec=4404;"
        Me.lblfwiFormaEnvio.Text = "F. Envío"
        '
        'lblcfwiFormaEnvio
        '
        Me.TryDataBinding(Me.lblcfwiFormaEnvio, New System.Windows.Forms.Binding("Text", Me.fwiFormaEnvio, "DescFormaEnvio", True))
        Me.lblcfwiFormaEnvio.Location = New System.Drawing.Point(156, 16)
        Me.lblcfwiFormaEnvio.Name = "lblcfwiFormaEnvio"
        Me.lblcfwiFormaEnvio.Size = New System.Drawing.Size(212, 23)
        Me.lblcfwiFormaEnvio.TabIndex = 34
        '
        'fwiFormaEnvio
        '
        Me.TryDataBinding(Me.fwiFormaEnvio, New System.Windows.Forms.Binding("Text", Me, "IDFormaEnvio", True))
        Me.fwiFormaEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFormaEnvio.EntityName = "FormaEnvio"
        Me.fwiFormaEnvio.Location = New System.Drawing.Point(96, 16)
        Me.fwiFormaEnvio.Name = "fwiFormaEnvio"
        Me.fwiFormaEnvio.PrimaryDataFields = "IDFormaEnvio"
        Me.fwiFormaEnvio.SecondaryDataFields = "IDFormaEnvio"
        Me.fwiFormaEnvio.Size = New System.Drawing.Size(56, 23)
        Me.fwiFormaEnvio.TabIndex = 30
        Me.fwiFormaEnvio.ViewName = "tbMaestroFormaEnvio"
        '
        'TabPagePicAnotaciones
        '
        Me.TabPagePicAnotaciones.Controls.Add(Me.WLFrame10)
        Me.TabPagePicAnotaciones.Key = "Anotaciones"
        Me.TabPagePicAnotaciones.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicAnotaciones.Name = "TabPagePicAnotaciones"
        Me.TabPagePicAnotaciones.Size = New System.Drawing.Size(822, 348)
        Me.TabPagePicAnotaciones.TabStop = True
        Me.TabPagePicAnotaciones.Text = "Anotaciones"
        Me.TabPagePicAnotaciones.Visible = False
        '
        'WLFrame10
        '
        Me.WLFrame10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WLFrame10.Controls.Add(Me.fwiTextoPedido)
        Me.WLFrame10.Location = New System.Drawing.Point(24, 24)
        Me.WLFrame10.Name = "WLFrame10"
        Me.WLFrame10.Size = New System.Drawing.Size(776, 300)
        Me.WLFrame10.TabIndex = 38
        Me.WLFrame10.TabStop = False
        Me.WLFrame10.Tag = "IdRec=4421;"
        Me.WLFrame10.Text = "Comentarios"
        '
        'fwiTextoPedido
        '
        Me.fwiTextoPedido.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.fwiTextoPedido, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.fwiTextoPedido.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTextoPedido.Location = New System.Drawing.Point(25, 29)
        Me.fwiTextoPedido.Multiline = True
        Me.fwiTextoPedido.Name = "fwiTextoPedido"
        Me.fwiTextoPedido.Size = New System.Drawing.Size(723, 245)
        Me.fwiTextoPedido.TabIndex = 37
        '
        'TabPagePicSeguimiento
        '
        Me.TabPagePicSeguimiento.Controls.Add(Me.WLFrame3)
        Me.TabPagePicSeguimiento.Controls.Add(Me.FrmValidaciones)
        Me.TabPagePicSeguimiento.Key = "Seguimiento"
        Me.TabPagePicSeguimiento.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicSeguimiento.Name = "TabPagePicSeguimiento"
        Me.TabPagePicSeguimiento.Size = New System.Drawing.Size(822, 348)
        Me.TabPagePicSeguimiento.TabStop = True
        Me.TabPagePicSeguimiento.Text = "Seguimiento"
        Me.TabPagePicSeguimiento.Visible = False
        '
        'WLFrame3
        '
        Me.WLFrame3.Controls.Add(Me.TreGenerados)
        Me.WLFrame3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WLFrame3.Location = New System.Drawing.Point(0, 0)
        Me.WLFrame3.Name = "WLFrame3"
        Me.WLFrame3.Size = New System.Drawing.Size(622, 348)
        Me.WLFrame3.TabIndex = 41
        Me.WLFrame3.TabStop = False
        Me.WLFrame3.Text = "Albaranes y Facturas Generados"
        '
        'TreGenerados
        '
        Me.TreGenerados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreGenerados.Location = New System.Drawing.Point(8, 24)
        Me.TreGenerados.Name = "TreGenerados"
        Me.TreGenerados.Size = New System.Drawing.Size(605, 315)
        Me.TreGenerados.TabIndex = 0
        '
        'FrmValidaciones
        '
        Me.FrmValidaciones.Controls.Add(Me.ChkDepartamentoSolicitante)
        Me.FrmValidaciones.Controls.Add(Me.ChkResponsableCalidad)
        Me.FrmValidaciones.Controls.Add(Me.ChkResponsableCompras)
        Me.FrmValidaciones.Dock = System.Windows.Forms.DockStyle.Right
        Me.FrmValidaciones.Location = New System.Drawing.Point(622, 0)
        Me.FrmValidaciones.Name = "FrmValidaciones"
        Me.FrmValidaciones.Size = New System.Drawing.Size(200, 348)
        Me.FrmValidaciones.TabIndex = 42
        Me.FrmValidaciones.TabStop = False
        Me.FrmValidaciones.Text = "Validaciones"
        '
        'ChkDepartamentoSolicitante
        '
        Me.ChkDepartamentoSolicitante.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkDepartamentoSolicitante, New System.Windows.Forms.Binding("BindableValue", Me, "DepartamentoSolicitante", True))
        Me.ChkDepartamentoSolicitante.Location = New System.Drawing.Point(12, 100)
        Me.ChkDepartamentoSolicitante.Name = "ChkDepartamentoSolicitante"
        Me.ChkDepartamentoSolicitante.Size = New System.Drawing.Size(176, 23)
        Me.ChkDepartamentoSolicitante.TabIndex = 2
        Me.ChkDepartamentoSolicitante.Text = "Departamento Solicitante"
        '
        'ChkResponsableCalidad
        '
        Me.ChkResponsableCalidad.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkResponsableCalidad, New System.Windows.Forms.Binding("BindableValue", Me, "ResponsableCalidad", True))
        Me.ChkResponsableCalidad.Location = New System.Drawing.Point(12, 62)
        Me.ChkResponsableCalidad.Name = "ChkResponsableCalidad"
        Me.ChkResponsableCalidad.Size = New System.Drawing.Size(176, 23)
        Me.ChkResponsableCalidad.TabIndex = 1
        Me.ChkResponsableCalidad.Text = "Responsable Calidad"
        '
        'ChkResponsableCompras
        '
        Me.ChkResponsableCompras.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkResponsableCompras, New System.Windows.Forms.Binding("BindableValue", Me, "ResponsableCompras", True))
        Me.ChkResponsableCompras.Location = New System.Drawing.Point(12, 24)
        Me.ChkResponsableCompras.Name = "ChkResponsableCompras"
        Me.ChkResponsableCompras.Size = New System.Drawing.Size(176, 23)
        Me.ChkResponsableCompras.TabIndex = 0
        Me.ChkResponsableCompras.Text = "Responsable Compras"
        '
        'TabPageSeguimiento2
        '
        Me.TabPageSeguimiento2.Controls.Add(Me.ullPedidoVentaBDSecundaria)
        Me.TabPageSeguimiento2.Controls.Add(Me.Label3)
        Me.TabPageSeguimiento2.Controls.Add(Me.ullPedidoVentaOrigen)
        Me.TabPageSeguimiento2.Controls.Add(Me.Label2)
        Me.TabPageSeguimiento2.Controls.Add(Me.chkEmpresaGrupo)
        Me.TabPageSeguimiento2.Controls.Add(Me.chkEntregaProveedor)
        Me.TabPageSeguimiento2.Key = "Seguimiento2"
        Me.TabPageSeguimiento2.Location = New System.Drawing.Point(1, 21)
        Me.TabPageSeguimiento2.Name = "TabPageSeguimiento2"
        Me.TabPageSeguimiento2.Size = New System.Drawing.Size(822, 348)
        Me.TabPageSeguimiento2.TabStop = True
        Me.TabPageSeguimiento2.Text = "Seg. Compra-Venta"
        Me.TabPageSeguimiento2.Visible = False
        '
        'ullPedidoVentaBDSecundaria
        '
        Me.ullPedidoVentaBDSecundaria.Location = New System.Drawing.Point(23, 176)
        Me.ullPedidoVentaBDSecundaria.Name = "ullPedidoVentaBDSecundaria"
        Me.ullPedidoVentaBDSecundaria.Size = New System.Drawing.Size(664, 23)
        Me.ullPedidoVentaBDSecundaria.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(23, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(233, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Pedido de venta a empresas del grupo:"
        '
        'ullPedidoVentaOrigen
        '
        Me.ullPedidoVentaOrigen.Location = New System.Drawing.Point(23, 120)
        Me.ullPedidoVentaOrigen.Name = "ullPedidoVentaOrigen"
        Me.ullPedidoVentaOrigen.Size = New System.Drawing.Size(664, 23)
        Me.ullPedidoVentaOrigen.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(23, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Pedido de venta origen:"
        '
        'chkEmpresaGrupo
        '
        Me.chkEmpresaGrupo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.chkEmpresaGrupo, New System.Windows.Forms.Binding("BindableValue", Me, "EmpresaGrupo", True))
        Me.chkEmpresaGrupo.Enabled = False
        Me.chkEmpresaGrupo.Location = New System.Drawing.Point(23, 16)
        Me.chkEmpresaGrupo.Name = "chkEmpresaGrupo"
        Me.chkEmpresaGrupo.Size = New System.Drawing.Size(136, 23)
        Me.chkEmpresaGrupo.TabIndex = 7
        Me.chkEmpresaGrupo.Text = "Empresa grupo"
        '
        'chkEntregaProveedor
        '
        Me.chkEntregaProveedor.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.chkEntregaProveedor, New System.Windows.Forms.Binding("BindableValue", Me, "EntregaProveedor", True))
        Me.chkEntregaProveedor.Enabled = False
        Me.chkEntregaProveedor.Location = New System.Drawing.Point(23, 40)
        Me.chkEntregaProveedor.Name = "chkEntregaProveedor"
        Me.chkEntregaProveedor.Size = New System.Drawing.Size(136, 24)
        Me.chkEntregaProveedor.TabIndex = 6
        Me.chkEntregaProveedor.Text = "Entrega proveedor"
        '
        'MntoPedidoCompra
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(832, 579)
        Me.EntityName = "PedidoCompraCabecera"
        Me.FindTextField = "NPedido"
        Me.LastUsedDescFields = "NPedido"
        Me.Name = "MntoPedidoCompra"
        Me.NavigationFields = "FechaPedido;NPedido"
        Me.ViewName = "frmMntoPedidoCompra"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        Me.PicCabecera.ResumeLayout(False)
        Me.PicCabecera.PerformLayout()
        CType(Me.Line4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLineas.ResumeLayout(False)
        CType(Me.TabPedidos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPedidos.ResumeLayout(False)
        Me.TabPagePicLineas.ResumeLayout(False)
        CType(Me.jngLineaPedido, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTotal.ResumeLayout(False)
        Me.pnlTotal.PerformLayout()
        Me.TabPagePicCentroRecepcion.ResumeLayout(False)
        Me.WLFrame2.ResumeLayout(False)
        Me.WLFrame2.PerformLayout()
        Me.TabPagePicDatosEconomicos.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.FrmResEcon.ResumeLayout(False)
        Me.FrmResEcon.PerformLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LineDescuentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.WLFrame5.ResumeLayout(False)
        Me.WLFrame5.PerformLayout()
        Me.WLFrame1.ResumeLayout(False)
        Me.WLFrame1.PerformLayout()
        Me.WLFrame6.ResumeLayout(False)
        Me.WLFrame6.PerformLayout()
        Me.TabPagePicAnotaciones.ResumeLayout(False)
        Me.WLFrame10.ResumeLayout(False)
        Me.WLFrame10.PerformLayout()
        Me.TabPagePicSeguimiento.ResumeLayout(False)
        Me.WLFrame3.ResumeLayout(False)
        Me.FrmValidaciones.ResumeLayout(False)
        Me.TabPageSeguimiento2.ResumeLayout(False)
        Me.TabPageSeguimiento2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
