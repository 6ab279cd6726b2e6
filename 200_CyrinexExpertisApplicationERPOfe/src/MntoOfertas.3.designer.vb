Partial Public Class MntoOfertas
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim cboIDUsuario_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoOfertas))
        Dim grxConcepto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxConcepto_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim grxDto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxTarifa_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxPresupPrecio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxPresupuesto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxPresupuesto_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim grxArticuloPrecio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxArticulo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxArticulo_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim grxDesglose_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxDoc_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxDoc_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim cboTipoOferta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.tabOferta = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageDatosCabecera = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlDatosCabeceraTexto = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTexto = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlDatosCabeceraTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblFechaValidez = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaOferta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboIDUsuario = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxFechaValidez = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblPlazoEntrega = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPlazoEntrega = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescCentroGestion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblUsuario = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaOferta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FraResumenOferta = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblAbreviatura2Moneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAbreviatura1Moneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMargen = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxMargen = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImporteCoste = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxImpCoste = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImporteOferta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxImpOferta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FraCondEconomicas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblCambioB = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCambioA = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxCambioB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntxCambioA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblMTransporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.advModoTransporte = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCondicionEnvio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.advFormaEnvio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.advMoneda = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCondicionPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.advFormaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FraVigencia = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkVigenciaQConsumida = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblFechaFin = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaFin = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.chkIndefinida = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FraEmpresaCliente = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblEmail = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtEmail = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCodPostal = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCodPostal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FraLinea = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TabPageConcepto = New Janus.Windows.UI.Tab.UITabPage
        Me.grxConcepto = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPageDtos = New Janus.Windows.UI.Tab.UITabPage
        Me.grxDto = New Cyrinex.Expertis.Application.ERP.OfertaComercial.DetalleOferta
        Me.TabPageTarifa = New Janus.Windows.UI.Tab.UITabPage
        Me.grxTarifa = New Cyrinex.Expertis.Application.ERP.OfertaComercial.DetalleOferta
        Me.TabPageSimulaciones = New Janus.Windows.UI.Tab.UITabPage
        Me.grxPresupPrecio = New Cyrinex.Expertis.Application.ERP.OfertaComercial.DetallePrecio
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.grxPresupuesto = New Cyrinex.Expertis.Application.ERP.OfertaComercial.DetalleOferta
        Me.TabPageArticulo = New Janus.Windows.UI.Tab.UITabPage
        Me.grxArticuloPrecio = New Cyrinex.Expertis.Application.ERP.OfertaComercial.DetallePrecio
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.grxArticulo = New Cyrinex.Expertis.Application.ERP.OfertaComercial.DetalleOferta
        Me.TabPageDatosEconomicos = New Janus.Windows.UI.Tab.UITabPage
        Me.grxDesglose = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageDocumentos = New Janus.Windows.UI.Tab.UITabPage
        Me.grxDoc = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageSeguimiento = New Janus.Windows.UI.Tab.UITabPage
        Me.tabSeguimiento = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageSeguimientoVentas = New Janus.Windows.UI.Tab.UITabPage
        Me.TreeVentas = New Cyrinex.Expertis.Application.ERP.OfertaComercial.Seguimiento(Me.components)
        Me.IconosSeguimientoVentas = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPageSeguimientoCompras = New Janus.Windows.UI.Tab.UITabPage
        Me.TreeCompras = New Cyrinex.Expertis.Application.ERP.OfertaComercial.Seguimiento(Me.components)
        Me.IconosSeguimientoCompras = New System.Windows.Forms.ImageList(Me.components)
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
        Me.TreeProyectos = New Cyrinex.Expertis.Application.ERP.OfertaComercial.Seguimiento(Me.components)
        Me.IconosSeguimientoProyectos = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cbxFechaEstado = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblTipoOferta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescTipoOferta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cboTipoOferta = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ulDescEstado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtDescOferta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblBarra = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtRevOferta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ctbNumOferta = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.lblNumOferta = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.tabOferta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOferta.SuspendLayout()
        Me.TabPageDatosCabecera.SuspendLayout()
        Me.pnlDatosCabeceraTexto.suspendlayout()
        Me.pnlDatosCabeceraTop.suspendlayout()
        CType(Me.cboIDUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraResumenOferta.SuspendLayout()
        Me.FraCondEconomicas.SuspendLayout()
        Me.FraVigencia.SuspendLayout()
        Me.FraEmpresaCliente.SuspendLayout()
        Me.TabPageConcepto.SuspendLayout()
        CType(Me.grxConcepto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDtos.SuspendLayout()
        CType(Me.grxDto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageTarifa.SuspendLayout()
        CType(Me.grxTarifa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageSimulaciones.SuspendLayout()
        CType(Me.grxPresupPrecio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grxPresupuesto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageArticulo.SuspendLayout()
        CType(Me.grxArticuloPrecio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grxArticulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDatosEconomicos.SuspendLayout()
        CType(Me.grxDesglose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDocumentos.SuspendLayout()
        CType(Me.grxDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageSeguimiento.SuspendLayout()
        CType(Me.tabSeguimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSeguimiento.SuspendLayout()
        Me.TabPageSeguimientoVentas.SuspendLayout()
        Me.TabPageSeguimientoCompras.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        Me.pnlCabecera.suspendlayout()
        CType(Me.cboTipoOferta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.tabOferta)
        Me.MainPanel.Controls.Add(Me.pnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(784, 460)
        '
        'tabOferta
        '
        Me.tabOferta.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.tabOferta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabOferta.Location = New System.Drawing.Point(0, 56)
        Me.tabOferta.Name = "tabOferta"
        Me.tabOferta.Size = New System.Drawing.Size(784, 404)
        Me.tabOferta.TabIndex = 6
        Me.tabOferta.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageDatosCabecera, Me.TabPageConcepto, Me.TabPageDtos, Me.TabPageTarifa, Me.TabPageSimulaciones, Me.TabPageArticulo, Me.TabPageDatosEconomicos, Me.TabPageDocumentos, Me.TabPageSeguimiento})
        Me.tabOferta.Text = "Seguimiento"
        Me.tabOferta.UseThemes = True
        '
        'TabPageDatosCabecera
        '
        Me.TabPageDatosCabecera.Controls.Add(Me.pnlDatosCabeceraTexto)
        Me.TabPageDatosCabecera.Controls.Add(Me.pnlDatosCabeceraTop)
        Me.TabPageDatosCabecera.Key = "Datos"
        Me.TabPageDatosCabecera.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDatosCabecera.Name = "TabPageDatosCabecera"
        Me.TabPageDatosCabecera.Size = New System.Drawing.Size(782, 382)
        Me.TabPageDatosCabecera.TabStop = True
        Me.TabPageDatosCabecera.Text = "Datos de la Oferta"
        '
        'pnlDatosCabeceraTexto
        '
        Me.pnlDatosCabeceraTexto.Controls.Add(Me.lblTexto)
        Me.pnlDatosCabeceraTexto.Controls.Add(Me.txtTexto)
        Me.pnlDatosCabeceraTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDatosCabeceraTexto.Location = New System.Drawing.Point(0, 333)
        Me.pnlDatosCabeceraTexto.Name = "pnlDatosCabeceraTexto"
        Me.pnlDatosCabeceraTexto.Size = New System.Drawing.Size(782, 49)
        Me.pnlDatosCabeceraTexto.TabIndex = 46
        '
        'lblTexto
        '
        Me.lblTexto.Location = New System.Drawing.Point(4, 0)
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Size = New System.Drawing.Size(80, 13)
        Me.lblTexto.TabIndex = 61
        Me.lblTexto.Text = "Comentarios"
        '
        'txtTexto
        '
        Me.txtTexto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.txtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.txtTexto.DisabledBackColor = System.Drawing.Color.White
        Me.txtTexto.Location = New System.Drawing.Point(72, 2)
        Me.txtTexto.Multiline = True
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Size = New System.Drawing.Size(704, 47)
        Me.txtTexto.TabIndex = 35
        '
        'pnlDatosCabeceraTop
        '
        Me.pnlDatosCabeceraTop.Controls.Add(Me.lblFechaValidez)
        Me.pnlDatosCabeceraTop.Controls.Add(Me.lblFechaOferta)
        Me.pnlDatosCabeceraTop.Controls.Add(Me.cboIDUsuario)
        Me.pnlDatosCabeceraTop.Controls.Add(Me.cbxFechaValidez)
        Me.pnlDatosCabeceraTop.Controls.Add(Me.lblPlazoEntrega)
        Me.pnlDatosCabeceraTop.Controls.Add(Me.txtPlazoEntrega)
        Me.pnlDatosCabeceraTop.Controls.Add(Me.lblCentroGestion)
        Me.pnlDatosCabeceraTop.Controls.Add(Me.ulDescCentroGestion)
        Me.pnlDatosCabeceraTop.Controls.Add(Me.advCentroGestion)
        Me.pnlDatosCabeceraTop.Controls.Add(Me.lblUsuario)
        Me.pnlDatosCabeceraTop.Controls.Add(Me.cbxFechaOferta)
        Me.pnlDatosCabeceraTop.Controls.Add(Me.FraResumenOferta)
        Me.pnlDatosCabeceraTop.Controls.Add(Me.FraCondEconomicas)
        Me.pnlDatosCabeceraTop.Controls.Add(Me.FraVigencia)
        Me.pnlDatosCabeceraTop.Controls.Add(Me.FraEmpresaCliente)
        Me.pnlDatosCabeceraTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDatosCabeceraTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlDatosCabeceraTop.Name = "pnlDatosCabeceraTop"
        Me.pnlDatosCabeceraTop.Size = New System.Drawing.Size(782, 333)
        Me.pnlDatosCabeceraTop.TabIndex = 45
        '
        'lblFechaValidez
        '
        Me.lblFechaValidez.Location = New System.Drawing.Point(7, 35)
        Me.lblFechaValidez.Name = "lblFechaValidez"
        Me.lblFechaValidez.Size = New System.Drawing.Size(84, 13)
        Me.lblFechaValidez.TabIndex = 59
        Me.lblFechaValidez.Text = "Fecha Validez"
        '
        'lblFechaOferta
        '
        Me.lblFechaOferta.Location = New System.Drawing.Point(7, 9)
        Me.lblFechaOferta.Name = "lblFechaOferta"
        Me.lblFechaOferta.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaOferta.TabIndex = 58
        Me.lblFechaOferta.Text = "Fecha Oferta"
        '
        'cboIDUsuario
        '
        Me.TryDataBinding(Me.cboIDUsuario, New System.Windows.Forms.Binding("Value", Me, "IDUsuario", True))
        cboIDUsuario_DesignTimeLayout.LayoutString = resources.GetString("cboIDUsuario_DesignTimeLayout.LayoutString")
        Me.cboIDUsuario.DesignTimeLayout = cboIDUsuario_DesignTimeLayout
        Me.cboIDUsuario.DisabledBackColor = System.Drawing.Color.White
        Me.cboIDUsuario.DisplayMember = "CUsuario"
        Me.cboIDUsuario.Location = New System.Drawing.Point(333, 5)
        Me.cboIDUsuario.Name = "cboIDUsuario"
        Me.cboIDUsuario.SelectedIndex = -1
        Me.cboIDUsuario.SelectedItem = Nothing
        Me.cboIDUsuario.Size = New System.Drawing.Size(244, 21)
        Me.cboIDUsuario.TabIndex = 9
        Me.cboIDUsuario.ValueMember = "IDUsuario"
        '
        'cbxFechaValidez
        '
        Me.TryDataBinding(Me.cbxFechaValidez, New System.Windows.Forms.Binding("BindableValue", Me, "FechaValidez", True))
        Me.cbxFechaValidez.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaValidez.Location = New System.Drawing.Point(97, 31)
        Me.cbxFechaValidez.Name = "cbxFechaValidez"
        Me.cbxFechaValidez.Size = New System.Drawing.Size(116, 21)
        Me.cbxFechaValidez.TabIndex = 8
        '
        'lblPlazoEntrega
        '
        Me.lblPlazoEntrega.Location = New System.Drawing.Point(237, 59)
        Me.lblPlazoEntrega.Name = "lblPlazoEntrega"
        Me.lblPlazoEntrega.Size = New System.Drawing.Size(85, 13)
        Me.lblPlazoEntrega.TabIndex = 53
        Me.lblPlazoEntrega.Tag = ""
        Me.lblPlazoEntrega.Text = "Plazo Entrega"
        '
        'txtPlazoEntrega
        '
        Me.TryDataBinding(Me.txtPlazoEntrega, New System.Windows.Forms.Binding("Text", Me, "PlazoEntrega", True))
        Me.txtPlazoEntrega.DisabledBackColor = System.Drawing.Color.White
        Me.txtPlazoEntrega.Location = New System.Drawing.Point(333, 55)
        Me.txtPlazoEntrega.Name = "txtPlazoEntrega"
        Me.txtPlazoEntrega.Size = New System.Drawing.Size(443, 21)
        Me.txtPlazoEntrega.TabIndex = 11
        '
        'lblCentroGestion
        '
        Me.lblCentroGestion.Location = New System.Drawing.Point(237, 34)
        Me.lblCentroGestion.Name = "lblCentroGestion"
        Me.lblCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.lblCentroGestion.TabIndex = 54
        Me.lblCentroGestion.Tag = ""
        Me.lblCentroGestion.Text = "Centro Gestión"
        '
        'ulDescCentroGestion
        '
        Me.TryDataBinding(Me.ulDescCentroGestion, New System.Windows.Forms.Binding("Text", Me.advCentroGestion, "DescCentroGestion", True))
        Me.ulDescCentroGestion.Location = New System.Drawing.Point(426, 29)
        Me.ulDescCentroGestion.Name = "ulDescCentroGestion"
        Me.ulDescCentroGestion.Size = New System.Drawing.Size(348, 23)
        Me.ulDescCentroGestion.TabIndex = 55
        '
        'advCentroGestion
        '
        Me.TryDataBinding(Me.advCentroGestion, New System.Windows.Forms.Binding("Text", Me, "IDCentroGestion", True))
        Me.advCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.advCentroGestion.EntityName = "CentroGestion"
        Me.advCentroGestion.Location = New System.Drawing.Point(333, 29)
        Me.advCentroGestion.Name = "advCentroGestion"
        Me.advCentroGestion.PrimaryDataFields = "IDCentroGestion"
        Me.advCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.advCentroGestion.Size = New System.Drawing.Size(88, 23)
        Me.advCentroGestion.TabIndex = 10
        Me.advCentroGestion.ViewName = "tbMaestroCentroGestion"
        '
        'lblUsuario
        '
        Me.lblUsuario.Location = New System.Drawing.Point(237, 9)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(50, 13)
        Me.lblUsuario.TabIndex = 56
        Me.lblUsuario.Tag = ""
        Me.lblUsuario.Text = "Usuario"
        '
        'cbxFechaOferta
        '
        Me.TryDataBinding(Me.cbxFechaOferta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaOferta", True))
        Me.cbxFechaOferta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaOferta.Location = New System.Drawing.Point(97, 5)
        Me.cbxFechaOferta.Name = "cbxFechaOferta"
        Me.cbxFechaOferta.Size = New System.Drawing.Size(116, 21)
        Me.cbxFechaOferta.TabIndex = 7
        '
        'FraResumenOferta
        '
        Me.FraResumenOferta.Controls.Add(Me.lblAbreviatura2Moneda)
        Me.FraResumenOferta.Controls.Add(Me.lblAbreviatura1Moneda)
        Me.FraResumenOferta.Controls.Add(Me.lblMargen)
        Me.FraResumenOferta.Controls.Add(Me.ntxMargen)
        Me.FraResumenOferta.Controls.Add(Me.lblImporteCoste)
        Me.FraResumenOferta.Controls.Add(Me.ntxImpCoste)
        Me.FraResumenOferta.Controls.Add(Me.lblImporteOferta)
        Me.FraResumenOferta.Controls.Add(Me.ntxImpOferta)
        Me.FraResumenOferta.Location = New System.Drawing.Point(498, 233)
        Me.FraResumenOferta.Name = "FraResumenOferta"
        Me.FraResumenOferta.Size = New System.Drawing.Size(276, 96)
        Me.FraResumenOferta.TabIndex = 31
        Me.FraResumenOferta.TabStop = False
        Me.FraResumenOferta.Tag = ""
        Me.FraResumenOferta.Text = "Resumen Oferta (sin IVA)"
        '
        'lblAbreviatura2Moneda
        '
        Me.lblAbreviatura2Moneda.Location = New System.Drawing.Point(212, 50)
        Me.lblAbreviatura2Moneda.Name = "lblAbreviatura2Moneda"
        Me.lblAbreviatura2Moneda.Size = New System.Drawing.Size(54, 13)
        Me.lblAbreviatura2Moneda.TabIndex = 41
        Me.lblAbreviatura2Moneda.Text = "<abrv.>"
        '
        'lblAbreviatura1Moneda
        '
        Me.lblAbreviatura1Moneda.Location = New System.Drawing.Point(212, 26)
        Me.lblAbreviatura1Moneda.Name = "lblAbreviatura1Moneda"
        Me.lblAbreviatura1Moneda.Size = New System.Drawing.Size(54, 13)
        Me.lblAbreviatura1Moneda.TabIndex = 40
        Me.lblAbreviatura1Moneda.Text = "<abrv.>"
        '
        'lblMargen
        '
        Me.lblMargen.Location = New System.Drawing.Point(10, 74)
        Me.lblMargen.Name = "lblMargen"
        Me.lblMargen.Size = New System.Drawing.Size(75, 13)
        Me.lblMargen.TabIndex = 0
        Me.lblMargen.Tag = ""
        Me.lblMargen.Text = "Margen (%)"
        '
        'ntxMargen
        '
        Me.TryDataBinding(Me.ntxMargen, New System.Windows.Forms.Binding("Value", Me, "MargenOfertaTrabajo", True))
        Me.ntxMargen.DisabledBackColor = System.Drawing.Color.White
        Me.ntxMargen.Enabled = False
        Me.ntxMargen.Location = New System.Drawing.Point(92, 70)
        Me.ntxMargen.Name = "ntxMargen"
        Me.ntxMargen.Size = New System.Drawing.Size(116, 21)
        Me.ntxMargen.TabIndex = 34
        '
        'lblImporteCoste
        '
        Me.lblImporteCoste.Location = New System.Drawing.Point(10, 50)
        Me.lblImporteCoste.Name = "lblImporteCoste"
        Me.lblImporteCoste.Size = New System.Drawing.Size(40, 13)
        Me.lblImporteCoste.TabIndex = 38
        Me.lblImporteCoste.Tag = ""
        Me.lblImporteCoste.Text = "Coste"
        '
        'ntxImpCoste
        '
        Me.TryDataBinding(Me.ntxImpCoste, New System.Windows.Forms.Binding("Value", Me, "ImpCosteOferta", True))
        Me.ntxImpCoste.DisabledBackColor = System.Drawing.Color.White
        Me.ntxImpCoste.Enabled = False
        Me.ntxImpCoste.Location = New System.Drawing.Point(92, 46)
        Me.ntxImpCoste.Name = "ntxImpCoste"
        Me.ntxImpCoste.Size = New System.Drawing.Size(116, 21)
        Me.ntxImpCoste.TabIndex = 33
        '
        'lblImporteOferta
        '
        Me.lblImporteOferta.Location = New System.Drawing.Point(10, 26)
        Me.lblImporteOferta.Name = "lblImporteOferta"
        Me.lblImporteOferta.Size = New System.Drawing.Size(74, 13)
        Me.lblImporteOferta.TabIndex = 39
        Me.lblImporteOferta.Tag = ""
        Me.lblImporteOferta.Text = "Total Oferta"
        '
        'ntxImpOferta
        '
        Me.TryDataBinding(Me.ntxImpOferta, New System.Windows.Forms.Binding("Value", Me, "ImpOfertaVenta", True))
        Me.ntxImpOferta.DisabledBackColor = System.Drawing.Color.White
        Me.ntxImpOferta.Enabled = False
        Me.ntxImpOferta.Location = New System.Drawing.Point(92, 22)
        Me.ntxImpOferta.Name = "ntxImpOferta"
        Me.ntxImpOferta.Size = New System.Drawing.Size(116, 21)
        Me.ntxImpOferta.TabIndex = 32
        '
        'FraCondEconomicas
        '
        Me.FraCondEconomicas.Controls.Add(Me.lblCambioB)
        Me.FraCondEconomicas.Controls.Add(Me.lblCambioA)
        Me.FraCondEconomicas.Controls.Add(Me.ntxCambioB)
        Me.FraCondEconomicas.Controls.Add(Me.ntxCambioA)
        Me.FraCondEconomicas.Controls.Add(Me.lblMTransporte)
        Me.FraCondEconomicas.Controls.Add(Me.advModoTransporte)
        Me.FraCondEconomicas.Controls.Add(Me.lblCEnvio)
        Me.FraCondEconomicas.Controls.Add(Me.advCondicionEnvio)
        Me.FraCondEconomicas.Controls.Add(Me.lblFEnvio)
        Me.FraCondEconomicas.Controls.Add(Me.advFormaEnvio)
        Me.FraCondEconomicas.Controls.Add(Me.lblMoneda)
        Me.FraCondEconomicas.Controls.Add(Me.advMoneda)
        Me.FraCondEconomicas.Controls.Add(Me.lblCPago)
        Me.FraCondEconomicas.Controls.Add(Me.advCondicionPago)
        Me.FraCondEconomicas.Controls.Add(Me.lblFPago)
        Me.FraCondEconomicas.Controls.Add(Me.advFormaPago)
        Me.FraCondEconomicas.Location = New System.Drawing.Point(0, 233)
        Me.FraCondEconomicas.Name = "FraCondEconomicas"
        Me.FraCondEconomicas.Size = New System.Drawing.Size(492, 96)
        Me.FraCondEconomicas.TabIndex = 24
        Me.FraCondEconomicas.TabStop = False
        Me.FraCondEconomicas.Tag = ""
        Me.FraCondEconomicas.Text = "Condiciones Financieras"
        '
        'lblCambioB
        '
        Me.lblCambioB.Location = New System.Drawing.Point(167, 49)
        Me.lblCambioB.Name = "lblCambioB"
        Me.lblCambioB.Size = New System.Drawing.Size(63, 13)
        Me.lblCambioB.TabIndex = 50
        Me.lblCambioB.Tag = ""
        Me.lblCambioB.Text = "Cambio B"
        '
        'lblCambioA
        '
        Me.lblCambioA.Location = New System.Drawing.Point(167, 27)
        Me.lblCambioA.Name = "lblCambioA"
        Me.lblCambioA.Size = New System.Drawing.Size(63, 13)
        Me.lblCambioA.TabIndex = 49
        Me.lblCambioA.Tag = ""
        Me.lblCambioA.Text = "Cambio A"
        '
        'ntxCambioB
        '
        Me.TryDataBinding(Me.ntxCambioB, New System.Windows.Forms.Binding("Value", Me, "CambioB", True))
        Me.ntxCambioB.DisabledBackColor = System.Drawing.Color.White
        Me.ntxCambioB.Enabled = False
        Me.ntxCambioB.Location = New System.Drawing.Point(234, 45)
        Me.ntxCambioB.Name = "ntxCambioB"
        Me.ntxCambioB.Size = New System.Drawing.Size(70, 21)
        Me.ntxCambioB.TabIndex = 48
        Me.ntxCambioB.TabStop = False
        '
        'ntxCambioA
        '
        Me.TryDataBinding(Me.ntxCambioA, New System.Windows.Forms.Binding("Value", Me, "CambioA", True))
        Me.ntxCambioA.DisabledBackColor = System.Drawing.Color.White
        Me.ntxCambioA.Enabled = False
        Me.ntxCambioA.Location = New System.Drawing.Point(234, 22)
        Me.ntxCambioA.Name = "ntxCambioA"
        Me.ntxCambioA.Size = New System.Drawing.Size(70, 21)
        Me.ntxCambioA.TabIndex = 47
        Me.ntxCambioA.TabStop = False
        '
        'lblMTransporte
        '
        Me.lblMTransporte.Location = New System.Drawing.Point(315, 75)
        Me.lblMTransporte.Name = "lblMTransporte"
        Me.lblMTransporte.Size = New System.Drawing.Size(85, 13)
        Me.lblMTransporte.TabIndex = 41
        Me.lblMTransporte.Tag = ""
        Me.lblMTransporte.Text = "M. Transporte"
        '
        'advModoTransporte
        '
        Me.TryDataBinding(Me.advModoTransporte, New System.Windows.Forms.Binding("Text", Me, "IDModoTransporte", True))
        Me.advModoTransporte.DisabledBackColor = System.Drawing.Color.White
        Me.advModoTransporte.EntityName = "ModoTrasporte"
        Me.advModoTransporte.Location = New System.Drawing.Point(404, 70)
        Me.advModoTransporte.Name = "advModoTransporte"
        Me.advModoTransporte.PrimaryDataFields = "IDModoTransporte"
        Me.advModoTransporte.SecondaryDataFields = "IDModoTransporte"
        Me.advModoTransporte.Size = New System.Drawing.Size(82, 23)
        Me.advModoTransporte.TabIndex = 5
        Me.advModoTransporte.ViewName = "tbMaestroModoTrasporte"
        '
        'lblCEnvio
        '
        Me.lblCEnvio.Location = New System.Drawing.Point(315, 51)
        Me.lblCEnvio.Name = "lblCEnvio"
        Me.lblCEnvio.Size = New System.Drawing.Size(55, 13)
        Me.lblCEnvio.TabIndex = 45
        Me.lblCEnvio.Tag = ""
        Me.lblCEnvio.Text = "C. Envío"
        '
        'advCondicionEnvio
        '
        Me.TryDataBinding(Me.advCondicionEnvio, New System.Windows.Forms.Binding("Text", Me, "IDCondicionEnvio", True))
        Me.advCondicionEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.advCondicionEnvio.EntityName = "CondicionEnvio"
        Me.advCondicionEnvio.Location = New System.Drawing.Point(404, 46)
        Me.advCondicionEnvio.Name = "advCondicionEnvio"
        Me.advCondicionEnvio.PrimaryDataFields = "IDCondicionEnvio"
        Me.advCondicionEnvio.SecondaryDataFields = "IDCondicionEnvio"
        Me.advCondicionEnvio.Size = New System.Drawing.Size(82, 23)
        Me.advCondicionEnvio.TabIndex = 4
        Me.advCondicionEnvio.ViewName = "tbMaestroCondicionEnvio"
        '
        'lblFEnvio
        '
        Me.lblFEnvio.Location = New System.Drawing.Point(315, 27)
        Me.lblFEnvio.Name = "lblFEnvio"
        Me.lblFEnvio.Size = New System.Drawing.Size(50, 13)
        Me.lblFEnvio.TabIndex = 46
        Me.lblFEnvio.Tag = ""
        Me.lblFEnvio.Text = "F. Envío"
        '
        'advFormaEnvio
        '
        Me.TryDataBinding(Me.advFormaEnvio, New System.Windows.Forms.Binding("Text", Me, "IDFormaEnvio", True))
        Me.advFormaEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.advFormaEnvio.EntityName = "FormaEnvio"
        Me.advFormaEnvio.Location = New System.Drawing.Point(404, 22)
        Me.advFormaEnvio.Name = "advFormaEnvio"
        Me.advFormaEnvio.PrimaryDataFields = "IDFormaEnvio"
        Me.advFormaEnvio.SecondaryDataFields = "IDFormaEnvio"
        Me.advFormaEnvio.Size = New System.Drawing.Size(82, 23)
        Me.advFormaEnvio.TabIndex = 3
        Me.advFormaEnvio.ViewName = "tbMaestroFormaEnvio"
        '
        'lblMoneda
        '
        Me.lblMoneda.Location = New System.Drawing.Point(4, 27)
        Me.lblMoneda.Name = "lblMoneda"
        Me.lblMoneda.Size = New System.Drawing.Size(51, 13)
        Me.lblMoneda.TabIndex = 36
        Me.lblMoneda.Tag = ""
        Me.lblMoneda.Text = "Moneda"
        '
        'advMoneda
        '
        Me.TryDataBinding(Me.advMoneda, New System.Windows.Forms.Binding("Text", Me, "IDMoneda", True))
        Me.advMoneda.DisabledBackColor = System.Drawing.Color.White
        Me.advMoneda.EntityName = "Moneda"
        Me.advMoneda.Location = New System.Drawing.Point(72, 22)
        Me.advMoneda.Name = "advMoneda"
        Me.advMoneda.PrimaryDataFields = "IDMoneda"
        Me.advMoneda.SecondaryDataFields = "IDMoneda"
        Me.advMoneda.Size = New System.Drawing.Size(85, 23)
        Me.advMoneda.TabIndex = 0
        Me.advMoneda.ViewName = "tbMaestroMoneda"
        '
        'lblCPago
        '
        Me.lblCPago.Location = New System.Drawing.Point(4, 75)
        Me.lblCPago.Name = "lblCPago"
        Me.lblCPago.Size = New System.Drawing.Size(52, 13)
        Me.lblCPago.TabIndex = 38
        Me.lblCPago.Tag = ""
        Me.lblCPago.Text = "C. Pago"
        '
        'advCondicionPago
        '
        Me.TryDataBinding(Me.advCondicionPago, New System.Windows.Forms.Binding("Text", Me, "IDCondicionPago", True))
        Me.advCondicionPago.DisabledBackColor = System.Drawing.Color.White
        Me.advCondicionPago.EntityName = "CondicionPago"
        Me.advCondicionPago.Location = New System.Drawing.Point(72, 70)
        Me.advCondicionPago.Name = "advCondicionPago"
        Me.advCondicionPago.PrimaryDataFields = "IDCondicionPago"
        Me.advCondicionPago.SecondaryDataFields = "IDCondicionPago"
        Me.advCondicionPago.Size = New System.Drawing.Size(85, 23)
        Me.advCondicionPago.TabIndex = 2
        Me.advCondicionPago.ViewName = "tbMaestroCondicionPago"
        '
        'lblFPago
        '
        Me.lblFPago.Location = New System.Drawing.Point(4, 51)
        Me.lblFPago.Name = "lblFPago"
        Me.lblFPago.Size = New System.Drawing.Size(47, 13)
        Me.lblFPago.TabIndex = 40
        Me.lblFPago.Tag = ""
        Me.lblFPago.Text = "F. Pago"
        '
        'advFormaPago
        '
        Me.TryDataBinding(Me.advFormaPago, New System.Windows.Forms.Binding("Text", Me, "IDFormaPago", True))
        Me.advFormaPago.DisabledBackColor = System.Drawing.Color.White
        Me.advFormaPago.EntityName = "FormaPago"
        Me.advFormaPago.Location = New System.Drawing.Point(72, 46)
        Me.advFormaPago.Name = "advFormaPago"
        Me.advFormaPago.PrimaryDataFields = "IDFormaPago"
        Me.advFormaPago.SecondaryDataFields = "IDFormaPago"
        Me.advFormaPago.Size = New System.Drawing.Size(85, 23)
        Me.advFormaPago.TabIndex = 1
        Me.advFormaPago.ViewName = "tbMaestroFormaPago"
        '
        'FraVigencia
        '
        Me.FraVigencia.Controls.Add(Me.chkVigenciaQConsumida)
        Me.FraVigencia.Controls.Add(Me.lblFechaFin)
        Me.FraVigencia.Controls.Add(Me.cbxFechaFin)
        Me.FraVigencia.Controls.Add(Me.lblFechaInicio)
        Me.FraVigencia.Controls.Add(Me.cbxFechaInicio)
        Me.FraVigencia.Controls.Add(Me.chkIndefinida)
        Me.FraVigencia.Location = New System.Drawing.Point(498, 77)
        Me.FraVigencia.Name = "FraVigencia"
        Me.FraVigencia.Size = New System.Drawing.Size(276, 154)
        Me.FraVigencia.TabIndex = 19
        Me.FraVigencia.TabStop = False
        Me.FraVigencia.Tag = ""
        Me.FraVigencia.Text = "Vigencia"
        '
        'chkVigenciaQConsumida
        '
        Me.TryDataBinding(Me.chkVigenciaQConsumida, New System.Windows.Forms.Binding("BindableValue", Me, "VigenciaQConsumida", True))
        Me.chkVigenciaQConsumida.Location = New System.Drawing.Point(10, 116)
        Me.chkVigenciaQConsumida.Name = "chkVigenciaQConsumida"
        Me.chkVigenciaQConsumida.Size = New System.Drawing.Size(184, 21)
        Me.chkVigenciaQConsumida.TabIndex = 23
        Me.chkVigenciaQConsumida.Text = "Por Cantidad Consumida"
        Me.chkVigenciaQConsumida.Visible = False
        '
        'lblFechaFin
        '
        Me.lblFechaFin.Location = New System.Drawing.Point(8, 88)
        Me.lblFechaFin.Name = "lblFechaFin"
        Me.lblFechaFin.Size = New System.Drawing.Size(130, 13)
        Me.lblFechaFin.TabIndex = 14
        Me.lblFechaFin.Tag = ""
        Me.lblFechaFin.Text = "Fecha Fin de Vigencia"
        '
        'cbxFechaFin
        '
        Me.TryDataBinding(Me.cbxFechaFin, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFinOferta", True))
        Me.cbxFechaFin.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFin.Location = New System.Drawing.Point(151, 84)
        Me.cbxFechaFin.Name = "cbxFechaFin"
        Me.cbxFechaFin.Size = New System.Drawing.Size(116, 21)
        Me.cbxFechaFin.TabIndex = 22
        '
        'lblFechaInicio
        '
        Me.lblFechaInicio.Location = New System.Drawing.Point(8, 65)
        Me.lblFechaInicio.Name = "lblFechaInicio"
        Me.lblFechaInicio.Size = New System.Drawing.Size(140, 13)
        Me.lblFechaInicio.TabIndex = 15
        Me.lblFechaInicio.Tag = ""
        Me.lblFechaInicio.Text = "Fecha Entrada en Vigor"
        '
        'cbxFechaInicio
        '
        Me.TryDataBinding(Me.cbxFechaInicio, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicioOferta", True))
        Me.cbxFechaInicio.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicio.Location = New System.Drawing.Point(151, 60)
        Me.cbxFechaInicio.Name = "cbxFechaInicio"
        Me.cbxFechaInicio.Size = New System.Drawing.Size(116, 21)
        Me.cbxFechaInicio.TabIndex = 21
        '
        'chkIndefinida
        '
        Me.chkIndefinida.Location = New System.Drawing.Point(10, 28)
        Me.chkIndefinida.Name = "chkIndefinida"
        Me.chkIndefinida.Size = New System.Drawing.Size(80, 21)
        Me.chkIndefinida.TabIndex = 20
        Me.chkIndefinida.Text = "Indefinida"
        '
        'FraEmpresaCliente
        '
        Me.FraEmpresaCliente.Controls.Add(Me.lblEmail)
        Me.FraEmpresaCliente.Controls.Add(Me.txtEmail)
        Me.FraEmpresaCliente.Controls.Add(Me.lblProvincia)
        Me.FraEmpresaCliente.Controls.Add(Me.txtProvincia)
        Me.FraEmpresaCliente.Controls.Add(Me.lblDireccion)
        Me.FraEmpresaCliente.Controls.Add(Me.txtDireccion)
        Me.FraEmpresaCliente.Controls.Add(Me.lblPoblacion)
        Me.FraEmpresaCliente.Controls.Add(Me.txtPoblacion)
        Me.FraEmpresaCliente.Controls.Add(Me.lblCodPostal)
        Me.FraEmpresaCliente.Controls.Add(Me.txtCodPostal)
        Me.FraEmpresaCliente.Controls.Add(Me.FraLinea)
        Me.FraEmpresaCliente.Controls.Add(Me.lblCliente)
        Me.FraEmpresaCliente.Controls.Add(Me.ulDescCliente)
        Me.FraEmpresaCliente.Controls.Add(Me.advCliente)
        Me.FraEmpresaCliente.Controls.Add(Me.lblEmpresa)
        Me.FraEmpresaCliente.Controls.Add(Me.ulDescEmpresa)
        Me.FraEmpresaCliente.Controls.Add(Me.advEmpresa)
        Me.FraEmpresaCliente.Location = New System.Drawing.Point(0, 77)
        Me.FraEmpresaCliente.Name = "FraEmpresaCliente"
        Me.FraEmpresaCliente.Size = New System.Drawing.Size(492, 154)
        Me.FraEmpresaCliente.TabIndex = 12
        Me.FraEmpresaCliente.TabStop = False
        Me.FraEmpresaCliente.Tag = ""
        Me.FraEmpresaCliente.Text = "Datos Cuenta/Cliente"
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(4, 82)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(43, 13)
        Me.lblEmail.TabIndex = 73
        Me.lblEmail.Tag = ""
        Me.lblEmail.Text = "e-mail"
        '
        'txtEmail
        '
        Me.TryDataBinding(Me.txtEmail, New System.Windows.Forms.Binding("Text", Me, "Email", True))
        Me.txtEmail.DisabledBackColor = System.Drawing.Color.White
        Me.txtEmail.Enabled = False
        Me.txtEmail.Location = New System.Drawing.Point(72, 78)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(414, 21)
        Me.txtEmail.TabIndex = 14
        '
        'lblProvincia
        '
        Me.lblProvincia.Location = New System.Drawing.Point(312, 130)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(59, 13)
        Me.lblProvincia.TabIndex = 67
        Me.lblProvincia.Tag = ""
        Me.lblProvincia.Text = "Provincia"
        '
        'txtProvincia
        '
        Me.TryDataBinding(Me.txtProvincia, New System.Windows.Forms.Binding("Text", Me, "Provincia", True))
        Me.txtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.txtProvincia.Enabled = False
        Me.txtProvincia.Location = New System.Drawing.Point(376, 126)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(110, 21)
        Me.txtProvincia.TabIndex = 18
        '
        'lblDireccion
        '
        Me.lblDireccion.Location = New System.Drawing.Point(4, 106)
        Me.lblDireccion.Name = "lblDireccion"
        Me.lblDireccion.Size = New System.Drawing.Size(60, 13)
        Me.lblDireccion.TabIndex = 68
        Me.lblDireccion.Tag = ""
        Me.lblDireccion.Text = "Dirección"
        '
        'txtDireccion
        '
        Me.TryDataBinding(Me.txtDireccion, New System.Windows.Forms.Binding("Text", Me, "Direccion", True))
        Me.txtDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.txtDireccion.Enabled = False
        Me.txtDireccion.Location = New System.Drawing.Point(72, 102)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(414, 21)
        Me.txtDireccion.TabIndex = 15
        '
        'lblPoblacion
        '
        Me.lblPoblacion.Location = New System.Drawing.Point(127, 130)
        Me.lblPoblacion.Name = "lblPoblacion"
        Me.lblPoblacion.Size = New System.Drawing.Size(61, 13)
        Me.lblPoblacion.TabIndex = 69
        Me.lblPoblacion.Tag = ""
        Me.lblPoblacion.Text = "Población"
        '
        'txtPoblacion
        '
        Me.TryDataBinding(Me.txtPoblacion, New System.Windows.Forms.Binding("Text", Me, "Poblacion", True))
        Me.txtPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacion.Enabled = False
        Me.txtPoblacion.Location = New System.Drawing.Point(191, 126)
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.Size = New System.Drawing.Size(121, 21)
        Me.txtPoblacion.TabIndex = 17
        '
        'lblCodPostal
        '
        Me.lblCodPostal.Location = New System.Drawing.Point(4, 130)
        Me.lblCodPostal.Name = "lblCodPostal"
        Me.lblCodPostal.Size = New System.Drawing.Size(29, 13)
        Me.lblCodPostal.TabIndex = 70
        Me.lblCodPostal.Tag = ""
        Me.lblCodPostal.Text = "C.P."
        '
        'txtCodPostal
        '
        Me.TryDataBinding(Me.txtCodPostal, New System.Windows.Forms.Binding("Text", Me, "CodPostal", True))
        Me.txtCodPostal.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodPostal.Enabled = False
        Me.txtCodPostal.Location = New System.Drawing.Point(72, 126)
        Me.txtCodPostal.Name = "txtCodPostal"
        Me.txtCodPostal.Size = New System.Drawing.Size(48, 21)
        Me.txtCodPostal.TabIndex = 16
        Me.txtCodPostal.Tag = ""
        '
        'FraLinea
        '
        Me.FraLinea.Location = New System.Drawing.Point(-3, 71)
        Me.FraLinea.Name = "FraLinea"
        Me.FraLinea.Size = New System.Drawing.Size(513, 3)
        Me.FraLinea.TabIndex = 62
        Me.FraLinea.TabStop = False
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(4, 49)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 48
        Me.lblCliente.Tag = ""
        Me.lblCliente.Text = "Cliente"
        '
        'ulDescCliente
        '
        Me.TryDataBinding(Me.ulDescCliente, New System.Windows.Forms.Binding("Text", Me.advCliente, "DescCliente", True))
        Me.ulDescCliente.Location = New System.Drawing.Point(177, 44)
        Me.ulDescCliente.Name = "ulDescCliente"
        Me.ulDescCliente.Size = New System.Drawing.Size(309, 23)
        Me.ulDescCliente.TabIndex = 49
        '
        'advCliente
        '
        Me.TryDataBinding(Me.advCliente, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        Me.advCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advCliente.EntityName = "Cliente"
        Me.advCliente.Location = New System.Drawing.Point(72, 44)
        Me.advCliente.Name = "advCliente"
        Me.advCliente.PrimaryDataFields = "IDCliente"
        Me.advCliente.SecondaryDataFields = "IDCliente"
        Me.advCliente.Size = New System.Drawing.Size(100, 23)
        Me.advCliente.TabIndex = 13
        Me.advCliente.ViewName = "tbMaestroCliente"
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(4, 23)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(48, 13)
        Me.lblEmpresa.TabIndex = 50
        Me.lblEmpresa.Tag = ""
        Me.lblEmpresa.Text = "Cuenta"
        '
        'ulDescEmpresa
        '
        Me.TryDataBinding(Me.ulDescEmpresa, New System.Windows.Forms.Binding("Text", Me.advEmpresa, "DescEmpresa", True))
        Me.ulDescEmpresa.Location = New System.Drawing.Point(177, 18)
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescEmpresa.Size = New System.Drawing.Size(309, 23)
        Me.ulDescEmpresa.TabIndex = 51
        '
        'advEmpresa
        '
        Me.TryDataBinding(Me.advEmpresa, New System.Windows.Forms.Binding("Text", Me, "IDEmpresa", True))
        Me.advEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advEmpresa.EntityName = "Empresa"
        Me.advEmpresa.Location = New System.Drawing.Point(72, 18)
        Me.advEmpresa.Name = "advEmpresa"
        Me.advEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advEmpresa.Size = New System.Drawing.Size(100, 23)
        Me.advEmpresa.TabIndex = 13
        Me.advEmpresa.ViewName = "tbMaestroEmpresa"
        '
        'TabPageConcepto
        '
        Me.TabPageConcepto.Controls.Add(Me.grxConcepto)
        Me.TabPageConcepto.Key = "Conceptos"
        Me.TabPageConcepto.Location = New System.Drawing.Point(1, 21)
        Me.TabPageConcepto.Name = "TabPageConcepto"
        Me.TabPageConcepto.Size = New System.Drawing.Size(782, 382)
        Me.TabPageConcepto.TabStop = True
        Me.TabPageConcepto.Text = "Conceptos"
        '
        'grxConcepto
        '
        Me.grxConcepto.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDConcepto", "OfertaComercialConcepto", "IDConceptoOferta", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescConceptoOferta", "DescConcepto")}))})
        grxConcepto_DesignTimeLayout_Reference_0.Instance = resources.GetObject("grxConcepto_DesignTimeLayout_Reference_0.Instance")
        grxConcepto_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {grxConcepto_DesignTimeLayout_Reference_0})
        grxConcepto_DesignTimeLayout.LayoutString = resources.GetString("grxConcepto_DesignTimeLayout.LayoutString")
        Me.grxConcepto.DesignTimeLayout = grxConcepto_DesignTimeLayout
        Me.grxConcepto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxConcepto.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grxConcepto.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.grxConcepto.EntityName = "OfertaComercialLinea"
        Me.grxConcepto.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxConcepto.ImageList = Me.ImageList1
        Me.grxConcepto.Location = New System.Drawing.Point(0, 0)
        Me.grxConcepto.Name = "grxConcepto"
        Me.grxConcepto.PrimaryDataFields = "IDOfertaComercial"
        Me.grxConcepto.SecondaryDataFields = "IDOfertaComercial"
        Me.grxConcepto.Size = New System.Drawing.Size(782, 382)
        Me.grxConcepto.TabIndex = 39
        Me.grxConcepto.Tag = ""
        Me.grxConcepto.ViewName = "vFrmMntoOfertaComercialConcepto"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Lock.ico")
        Me.ImageList1.Images.SetKeyName(1, "folder_information.ico")
        Me.ImageList1.Images.SetKeyName(2, "xArticulos.ico")
        Me.ImageList1.Images.SetKeyName(3, "document_attachment.ico")
        '
        'TabPageDtos
        '
        Me.TabPageDtos.Controls.Add(Me.grxDto)
        Me.TabPageDtos.Key = "Descuentos"
        Me.TabPageDtos.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDtos.Name = "TabPageDtos"
        Me.TabPageDtos.Size = New System.Drawing.Size(782, 382)
        Me.TabPageDtos.TabStop = True
        Me.TabPageDtos.Text = "Descuentos"
        '
        'grxDto
        '
        Me.grxDto.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipo", "TipoArticulo", "IDTipo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipo", "DescDetalle")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFamilia", "Familia", "IDFamilia", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDTipo", "IDTipo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFamilia", "DescDetalle")}))})
        Me.grxDto.Desglose = Nothing
        grxDto_DesignTimeLayout.LayoutString = resources.GetString("grxDto_DesignTimeLayout.LayoutString")
        Me.grxDto.DesignTimeLayout = grxDto_DesignTimeLayout
        Me.grxDto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxDto.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.grxDto.EntityName = "OfertaComercialDetalle"
        Me.grxDto.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxDto.Location = New System.Drawing.Point(0, 0)
        Me.grxDto.Name = "grxDto"
        Me.grxDto.PrimaryDataFields = "IDOfertaComercial"
        Me.grxDto.SecondaryDataFields = "IDOfertaComercial"
        Me.grxDto.Size = New System.Drawing.Size(782, 382)
        Me.grxDto.TabIndex = 50
        Me.grxDto.Tag = ""
        Me.grxDto.ViewName = "vFrmMntoOfertaComercialDescuento"
        '
        'TabPageTarifa
        '
        Me.TabPageTarifa.Controls.Add(Me.grxTarifa)
        Me.TabPageTarifa.Key = "Tarifa"
        Me.TabPageTarifa.Location = New System.Drawing.Point(1, 21)
        Me.TabPageTarifa.Name = "TabPageTarifa"
        Me.TabPageTarifa.Size = New System.Drawing.Size(782, 382)
        Me.TabPageTarifa.TabStop = True
        Me.TabPageTarifa.Text = "Tarifas"
        '
        'grxTarifa
        '
        Me.grxTarifa.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTarifa", "Tarifa", "IDTarifa", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTarifa", "DescDetalle")}))})
        Me.grxTarifa.Desglose = Nothing
        grxTarifa_DesignTimeLayout.LayoutString = resources.GetString("grxTarifa_DesignTimeLayout.LayoutString")
        Me.grxTarifa.DesignTimeLayout = grxTarifa_DesignTimeLayout
        Me.grxTarifa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxTarifa.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.grxTarifa.EntityName = "OfertaComercialDetalle"
        Me.grxTarifa.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxTarifa.Location = New System.Drawing.Point(0, 0)
        Me.grxTarifa.Name = "grxTarifa"
        Me.grxTarifa.PrimaryDataFields = "IDOfertaComercial"
        Me.grxTarifa.SecondaryDataFields = "IDOfertaComercial"
        Me.grxTarifa.Size = New System.Drawing.Size(782, 382)
        Me.grxTarifa.TabIndex = 49
        Me.grxTarifa.Tag = ""
        Me.grxTarifa.ViewName = "vFrmMntoOfertaComercialTarifa"
        '
        'TabPageSimulaciones
        '
        Me.TabPageSimulaciones.Controls.Add(Me.grxPresupPrecio)
        Me.TabPageSimulaciones.Controls.Add(Me.Splitter1)
        Me.TabPageSimulaciones.Controls.Add(Me.grxPresupuesto)
        Me.TabPageSimulaciones.Key = "Simulaciones"
        Me.TabPageSimulaciones.Location = New System.Drawing.Point(1, 21)
        Me.TabPageSimulaciones.Name = "TabPageSimulaciones"
        Me.TabPageSimulaciones.Size = New System.Drawing.Size(782, 382)
        Me.TabPageSimulaciones.TabStop = True
        Me.TabPageSimulaciones.Text = "Presupuestos"
        '
        'grxPresupPrecio
        '
        Me.grxPresupPrecio.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxPresupPrecio.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grxPresupPrecio_DesignTimeLayout.LayoutString = resources.GetString("grxPresupPrecio_DesignTimeLayout.LayoutString")
        Me.grxPresupPrecio.DesignTimeLayout = grxPresupPrecio_DesignTimeLayout
        Me.grxPresupPrecio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxPresupPrecio.Enable = False
        Me.grxPresupPrecio.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.grxPresupPrecio.EntityName = "OfertaComercialDetallePrecio"
        Me.grxPresupPrecio.Location = New System.Drawing.Point(0, 213)
        Me.grxPresupPrecio.Name = "grxPresupPrecio"
        Me.grxPresupPrecio.PrimaryDataFields = ""
        Me.grxPresupPrecio.RequeryManually = True
        Me.grxPresupPrecio.SecondaryDataFields = ""
        Me.grxPresupPrecio.Size = New System.Drawing.Size(782, 169)
        Me.grxPresupPrecio.TabIndex = 55
        Me.grxPresupPrecio.Tag = ""
        Me.grxPresupPrecio.ViewName = "vFrmMntoOfertaComercialPrecio"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 208)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(782, 5)
        Me.Splitter1.TabIndex = 54
        Me.Splitter1.TabStop = False
        '
        'grxPresupuesto
        '
        Me.grxPresupuesto.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NPresupuesto", "PresupuestoCosteEstandar", "NPresupuesto", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDPresupuesto", "IDPresupuesto")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedor", "Proveedor", "IDProveedor"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDMonedaProveedor", "Moneda", "IDMoneda"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoIVA", "TipoIVA", "IDTipoIVA")})
        Me.grxPresupuesto.Desglose = Nothing
        grxPresupuesto_DesignTimeLayout_Reference_0.Instance = resources.GetObject("grxPresupuesto_DesignTimeLayout_Reference_0.Instance")
        grxPresupuesto_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {grxPresupuesto_DesignTimeLayout_Reference_0})
        grxPresupuesto_DesignTimeLayout.LayoutString = resources.GetString("grxPresupuesto_DesignTimeLayout.LayoutString")
        Me.grxPresupuesto.DesignTimeLayout = grxPresupuesto_DesignTimeLayout
        Me.grxPresupuesto.Dock = System.Windows.Forms.DockStyle.Top
        Me.grxPresupuesto.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.grxPresupuesto.EntityName = "OfertaComercialDetalle"
        Me.grxPresupuesto.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxPresupuesto.ImageList = Me.ImageList1
        Me.grxPresupuesto.Location = New System.Drawing.Point(0, 0)
        Me.grxPresupuesto.Name = "grxPresupuesto"
        Me.grxPresupuesto.PrimaryDataFields = "IDOfertaComercial"
        Me.grxPresupuesto.SecondaryDataFields = "IDOfertaComercial"
        Me.grxPresupuesto.Size = New System.Drawing.Size(782, 208)
        Me.grxPresupuesto.TabIndex = 52
        Me.grxPresupuesto.ViewName = "vFrmMntoOfertaComercialPresupuesto"
        '
        'TabPageArticulo
        '
        Me.TabPageArticulo.Controls.Add(Me.grxArticuloPrecio)
        Me.TabPageArticulo.Controls.Add(Me.Splitter2)
        Me.TabPageArticulo.Controls.Add(Me.grxArticulo)
        Me.TabPageArticulo.Key = "Articulo"
        Me.TabPageArticulo.Location = New System.Drawing.Point(1, 21)
        Me.TabPageArticulo.Name = "TabPageArticulo"
        Me.TabPageArticulo.Size = New System.Drawing.Size(782, 382)
        Me.TabPageArticulo.TabStop = True
        Me.TabPageArticulo.Text = "Artículos"
        '
        'grxArticuloPrecio
        '
        Me.grxArticuloPrecio.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxArticuloPrecio.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grxArticuloPrecio_DesignTimeLayout.LayoutString = resources.GetString("grxArticuloPrecio_DesignTimeLayout.LayoutString")
        Me.grxArticuloPrecio.DesignTimeLayout = grxArticuloPrecio_DesignTimeLayout
        Me.grxArticuloPrecio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxArticuloPrecio.Enable = False
        Me.grxArticuloPrecio.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.grxArticuloPrecio.EntityName = "OfertaComercialDetallePrecio"
        Me.grxArticuloPrecio.Location = New System.Drawing.Point(0, 213)
        Me.grxArticuloPrecio.Name = "grxArticuloPrecio"
        Me.grxArticuloPrecio.PrimaryDataFields = ""
        Me.grxArticuloPrecio.RequeryManually = True
        Me.grxArticuloPrecio.SecondaryDataFields = ""
        Me.grxArticuloPrecio.Size = New System.Drawing.Size(782, 169)
        Me.grxArticuloPrecio.TabIndex = 58
        Me.grxArticuloPrecio.Tag = ""
        Me.grxArticuloPrecio.ViewName = "vFrmMntoOfertaComercialPrecio"
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(0, 208)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(782, 5)
        Me.Splitter2.TabIndex = 57
        Me.Splitter2.TabStop = False
        '
        'grxArticulo
        '
        Me.grxArticulo.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUDVenta", "UdMedida", "IDUdMedida"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedor", "Proveedor", "IDProveedor"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDMonedaProveedor", "Moneda", "IDMoneda"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoIVA", "TipoIVA", "IDTipoIVA")})
        Me.grxArticulo.Desglose = Nothing
        grxArticulo_DesignTimeLayout_Reference_0.Instance = resources.GetObject("grxArticulo_DesignTimeLayout_Reference_0.Instance")
        grxArticulo_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {grxArticulo_DesignTimeLayout_Reference_0})
        grxArticulo_DesignTimeLayout.LayoutString = resources.GetString("grxArticulo_DesignTimeLayout.LayoutString")
        Me.grxArticulo.DesignTimeLayout = grxArticulo_DesignTimeLayout
        Me.grxArticulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.grxArticulo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.grxArticulo.EntityName = "OfertaComercialDetalle"
        Me.grxArticulo.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxArticulo.ImageList = Me.ImageList1
        Me.grxArticulo.Location = New System.Drawing.Point(0, 0)
        Me.grxArticulo.Name = "grxArticulo"
        Me.grxArticulo.PrimaryDataFields = "IDOfertaComercial"
        Me.grxArticulo.SecondaryDataFields = "IDOfertaComercial"
        Me.grxArticulo.Size = New System.Drawing.Size(782, 208)
        Me.grxArticulo.TabIndex = 56
        Me.grxArticulo.ViewName = "vFrmMntoOfertaComercialArticulo"
        '
        'TabPageDatosEconomicos
        '
        Me.TabPageDatosEconomicos.Controls.Add(Me.grxDesglose)
        Me.TabPageDatosEconomicos.Key = "DatosEconomicos"
        Me.TabPageDatosEconomicos.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDatosEconomicos.Name = "TabPageDatosEconomicos"
        Me.TabPageDatosEconomicos.Size = New System.Drawing.Size(782, 382)
        Me.TabPageDatosEconomicos.TabStop = True
        Me.TabPageDatosEconomicos.Text = "Seguimiento Económico"
        '
        'grxDesglose
        '
        Me.grxDesglose.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxDesglose.AllowColumnDrag = False
        Me.grxDesglose.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxDesglose.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grxDesglose_DesignTimeLayout.LayoutString = resources.GetString("grxDesglose_DesignTimeLayout.LayoutString")
        Me.grxDesglose.DesignTimeLayout = grxDesglose_DesignTimeLayout
        Me.grxDesglose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxDesglose.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.grxDesglose.EntityName = Nothing
        Me.grxDesglose.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxDesglose.FrozenColumns = 1
        Me.grxDesglose.Location = New System.Drawing.Point(0, 0)
        Me.grxDesglose.Name = "grxDesglose"
        Me.grxDesglose.PrimaryDataFields = Nothing
        Me.grxDesglose.RelationMode = Cyrinex.Expertis.Engine.RelationMode.NM
        Me.grxDesglose.RequeryManually = True
        Me.grxDesglose.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxDesglose.SecondaryDataFields = Nothing
        Me.grxDesglose.Size = New System.Drawing.Size(782, 382)
        Me.grxDesglose.TabIndex = 67
        Me.grxDesglose.Tag = ""
        Me.grxDesglose.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxDesglose.ViewName = Nothing
        '
        'TabPageDocumentos
        '
        Me.TabPageDocumentos.Controls.Add(Me.grxDoc)
        Me.TabPageDocumentos.Key = "Documentos"
        Me.TabPageDocumentos.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDocumentos.Name = "TabPageDocumentos"
        Me.TabPageDocumentos.Size = New System.Drawing.Size(782, 382)
        Me.TabPageDocumentos.TabStop = True
        Me.TabPageDocumentos.Text = "Documentos"
        '
        'grxDoc
        '
        grxDoc_DesignTimeLayout_Reference_0.Instance = resources.GetObject("grxDoc_DesignTimeLayout_Reference_0.Instance")
        grxDoc_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {grxDoc_DesignTimeLayout_Reference_0})
        grxDoc_DesignTimeLayout.LayoutString = resources.GetString("grxDoc_DesignTimeLayout.LayoutString")
        Me.grxDoc.DesignTimeLayout = grxDoc_DesignTimeLayout
        Me.grxDoc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxDoc.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.grxDoc.EntityName = "OfertaComercialDocumento"
        Me.grxDoc.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxDoc.ImageList = Me.ImageList1
        Me.grxDoc.Location = New System.Drawing.Point(0, 0)
        Me.grxDoc.Name = "grxDoc"
        Me.grxDoc.PrimaryDataFields = "IDOfertaComercial"
        Me.grxDoc.SecondaryDataFields = "IDOfertaComercial"
        Me.grxDoc.Size = New System.Drawing.Size(782, 382)
        Me.grxDoc.TabIndex = 62
        Me.grxDoc.Tag = ""
        Me.grxDoc.ViewName = "vFrmMntoOfertaComercialDocumento"
        '
        'TabPageSeguimiento
        '
        Me.TabPageSeguimiento.Controls.Add(Me.tabSeguimiento)
        Me.TabPageSeguimiento.Key = "Seguimiento"
        Me.TabPageSeguimiento.Location = New System.Drawing.Point(1, 21)
        Me.TabPageSeguimiento.Name = "TabPageSeguimiento"
        Me.TabPageSeguimiento.Size = New System.Drawing.Size(782, 382)
        Me.TabPageSeguimiento.TabStop = True
        Me.TabPageSeguimiento.Text = "Seguimiento"
        '
        'tabSeguimiento
        '
        Me.tabSeguimiento.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.tabSeguimiento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSeguimiento.Location = New System.Drawing.Point(0, 0)
        Me.tabSeguimiento.Name = "tabSeguimiento"
        Me.tabSeguimiento.Size = New System.Drawing.Size(782, 382)
        Me.tabSeguimiento.TabIndex = 0
        Me.tabSeguimiento.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageSeguimientoVentas, Me.TabPageSeguimientoCompras, Me.UiTabPage1})
        Me.tabSeguimiento.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Right
        Me.tabSeguimiento.Text = "Compras"
        Me.tabSeguimiento.UseThemes = True
        '
        'TabPageSeguimientoVentas
        '
        Me.TabPageSeguimientoVentas.Controls.Add(Me.TreeVentas)
        Me.TabPageSeguimientoVentas.Key = "SeguimientoVentas"
        Me.TabPageSeguimientoVentas.Location = New System.Drawing.Point(1, 1)
        Me.TabPageSeguimientoVentas.Name = "TabPageSeguimientoVentas"
        Me.TabPageSeguimientoVentas.Size = New System.Drawing.Size(759, 380)
        Me.TabPageSeguimientoVentas.TabStop = True
        Me.TabPageSeguimientoVentas.Text = "Ventas"
        '
        'TreeVentas
        '
        Me.TreeVentas.DataSource = Nothing
        Me.TreeVentas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeVentas.ImageIndex = 0
        Me.TreeVentas.ImageList = Me.IconosSeguimientoVentas
        Me.TreeVentas.Location = New System.Drawing.Point(0, 0)
        Me.TreeVentas.Name = "TreeVentas"
        Me.TreeVentas.NeedUpdate = False
        Me.TreeVentas.SelectedImageIndex = 0
        Me.TreeVentas.Size = New System.Drawing.Size(759, 380)
        Me.TreeVentas.TabIndex = 0
        Me.TreeVentas.Type = Cyrinex.Expertis.Application.ERP.OfertaComercial.treeViewType.Venta
        '
        'IconosSeguimientoVentas
        '
        Me.IconosSeguimientoVentas.ImageStream = CType(resources.GetObject("IconosSeguimientoVentas.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconosSeguimientoVentas.TransparentColor = System.Drawing.Color.Transparent
        Me.IconosSeguimientoVentas.Images.SetKeyName(0, "")
        Me.IconosSeguimientoVentas.Images.SetKeyName(1, "")
        Me.IconosSeguimientoVentas.Images.SetKeyName(2, "")
        '
        'TabPageSeguimientoCompras
        '
        Me.TabPageSeguimientoCompras.Controls.Add(Me.TreeCompras)
        Me.TabPageSeguimientoCompras.Key = "SeguimientoCompras"
        Me.TabPageSeguimientoCompras.Location = New System.Drawing.Point(1, 1)
        Me.TabPageSeguimientoCompras.Name = "TabPageSeguimientoCompras"
        Me.TabPageSeguimientoCompras.Size = New System.Drawing.Size(759, 380)
        Me.TabPageSeguimientoCompras.TabStop = True
        Me.TabPageSeguimientoCompras.Text = "Compras"
        '
        'TreeCompras
        '
        Me.TreeCompras.DataSource = Nothing
        Me.TreeCompras.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeCompras.ImageIndex = 0
        Me.TreeCompras.ImageList = Me.IconosSeguimientoCompras
        Me.TreeCompras.Location = New System.Drawing.Point(0, 0)
        Me.TreeCompras.Name = "TreeCompras"
        Me.TreeCompras.NeedUpdate = False
        Me.TreeCompras.SelectedImageIndex = 0
        Me.TreeCompras.Size = New System.Drawing.Size(759, 380)
        Me.TreeCompras.TabIndex = 1
        Me.TreeCompras.Type = Cyrinex.Expertis.Application.ERP.OfertaComercial.treeViewType.Venta
        '
        'IconosSeguimientoCompras
        '
        Me.IconosSeguimientoCompras.ImageStream = CType(resources.GetObject("IconosSeguimientoCompras.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconosSeguimientoCompras.TransparentColor = System.Drawing.Color.Transparent
        Me.IconosSeguimientoCompras.Images.SetKeyName(0, "")
        Me.IconosSeguimientoCompras.Images.SetKeyName(1, "")
        Me.IconosSeguimientoCompras.Images.SetKeyName(2, "")
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.TreeProyectos)
        Me.UiTabPage1.Key = "SeguimientoProyectos"
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 1)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(759, 380)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "Proyectos"
        '
        'TreeProyectos
        '
        Me.TreeProyectos.DataSource = Nothing
        Me.TreeProyectos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeProyectos.ImageIndex = 0
        Me.TreeProyectos.ImageList = Me.IconosSeguimientoProyectos
        Me.TreeProyectos.Location = New System.Drawing.Point(0, 0)
        Me.TreeProyectos.Name = "TreeProyectos"
        Me.TreeProyectos.NeedUpdate = False
        Me.TreeProyectos.SelectedImageIndex = 0
        Me.TreeProyectos.Size = New System.Drawing.Size(759, 380)
        Me.TreeProyectos.TabIndex = 0
        Me.TreeProyectos.Type = Cyrinex.Expertis.Application.ERP.OfertaComercial.treeViewType.Venta
        '
        'IconosSeguimientoProyectos
        '
        Me.IconosSeguimientoProyectos.ImageStream = CType(resources.GetObject("IconosSeguimientoProyectos.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconosSeguimientoProyectos.TransparentColor = System.Drawing.Color.Transparent
        Me.IconosSeguimientoProyectos.Images.SetKeyName(0, "xProyectos.ico")
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.cbxFechaEstado)
        Me.pnlCabecera.Controls.Add(Me.lblTipoOferta)
        Me.pnlCabecera.Controls.Add(Me.ulDescTipoOferta)
        Me.pnlCabecera.Controls.Add(Me.cboTipoOferta)
        Me.pnlCabecera.Controls.Add(Me.ulDescEstado)
        Me.pnlCabecera.Controls.Add(Me.lblEstado)
        Me.pnlCabecera.Controls.Add(Me.cboEstado)
        Me.pnlCabecera.Controls.Add(Me.txtDescOferta)
        Me.pnlCabecera.Controls.Add(Me.lblBarra)
        Me.pnlCabecera.Controls.Add(Me.txtRevOferta)
        Me.pnlCabecera.Controls.Add(Me.ctbNumOferta)
        Me.pnlCabecera.Controls.Add(Me.lblNumOferta)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(784, 56)
        Me.pnlCabecera.TabIndex = 1
        '
        'cbxFechaEstado
        '
        Me.TryDataBinding(Me.cbxFechaEstado, New System.Windows.Forms.Binding("BindableValue", Me, "FechaEstado", True))
        Me.cbxFechaEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaEstado.Enabled = False
        Me.cbxFechaEstado.Location = New System.Drawing.Point(327, 29)
        Me.cbxFechaEstado.Name = "cbxFechaEstado"
        Me.cbxFechaEstado.Size = New System.Drawing.Size(108, 21)
        Me.cbxFechaEstado.TabIndex = 5
        '
        'lblTipoOferta
        '
        Me.lblTipoOferta.Location = New System.Drawing.Point(441, 33)
        Me.lblTipoOferta.Name = "lblTipoOferta"
        Me.lblTipoOferta.Size = New System.Drawing.Size(31, 13)
        Me.lblTipoOferta.TabIndex = 90
        Me.lblTipoOferta.Tag = ""
        Me.lblTipoOferta.Text = "Tipo"
        '
        'ulDescTipoOferta
        '
        Me.TryDataBinding(Me.ulDescTipoOferta, New System.Windows.Forms.Binding("Text", Me.cboTipoOferta, "DescTipoOferta", True))
        Me.ulDescTipoOferta.Location = New System.Drawing.Point(549, 29)
        Me.ulDescTipoOferta.Name = "ulDescTipoOferta"
        Me.ulDescTipoOferta.Size = New System.Drawing.Size(232, 21)
        Me.ulDescTipoOferta.TabIndex = 91
        '
        'cboTipoOferta
        '
        Me.TryDataBinding(Me.cboTipoOferta, New System.Windows.Forms.Binding("Value", Me, "IDTipoOferta", True))
        cboTipoOferta_DesignTimeLayout.LayoutString = resources.GetString("cboTipoOferta_DesignTimeLayout.LayoutString")
        Me.cboTipoOferta.DesignTimeLayout = cboTipoOferta_DesignTimeLayout
        Me.cboTipoOferta.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoOferta.DisplayMember = "IDTipoOfertaComercial"
        Me.cboTipoOferta.EntityName = "OfertaComercialTipo"
        Me.cboTipoOferta.Location = New System.Drawing.Point(477, 29)
        Me.cboTipoOferta.Name = "cboTipoOferta"
        Me.cboTipoOferta.PrimaryDataFields = "IDTipoOferta"
        Me.cboTipoOferta.SecondaryDataFields = "IDTipoOfertaComercial"
        Me.cboTipoOferta.SelectedIndex = -1
        Me.cboTipoOferta.SelectedItem = Nothing
        Me.cboTipoOferta.Size = New System.Drawing.Size(67, 21)
        Me.cboTipoOferta.TabIndex = 3
        Me.cboTipoOferta.ViewName = "tbOfertaComercialTipo"
        '
        'ulDescEstado
        '
        Me.TryDataBinding(Me.ulDescEstado, New System.Windows.Forms.Binding("Text", Me.cboEstado, "DescEstado", True))
        Me.ulDescEstado.Location = New System.Drawing.Point(132, 29)
        Me.ulDescEstado.Name = "ulDescEstado"
        Me.ulDescEstado.Size = New System.Drawing.Size(191, 21)
        Me.ulDescEstado.TabIndex = 87
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(7, 33)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 85
        Me.lblEstado.Tag = ""
        Me.lblEstado.Text = "Estado"
        '
        'cboEstado
        '
        Me.TryDataBinding(Me.cboEstado, New System.Windows.Forms.Binding("Value", Me, "IDEstadoOferta", True))
        cboEstado_DesignTimeLayout.LayoutString = resources.GetString("cboEstado_DesignTimeLayout.LayoutString")
        Me.cboEstado.DesignTimeLayout = cboEstado_DesignTimeLayout
        Me.cboEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cboEstado.DisplayMember = "IDEstado"
        Me.cboEstado.EntityName = "OfertaComercialEstado"
        Me.cboEstado.Location = New System.Drawing.Point(73, 29)
        Me.cboEstado.Name = "cboEstado"
        Me.cboEstado.PrimaryDataFields = "IDEstadoOferta"
        Me.cboEstado.SecondaryDataFields = "IDEstado"
        Me.cboEstado.SelectedIndex = -1
        Me.cboEstado.SelectedItem = Nothing
        Me.cboEstado.Size = New System.Drawing.Size(56, 21)
        Me.cboEstado.TabIndex = 4
        Me.cboEstado.ViewName = "tbOfertaComercialEstado"
        '
        'txtDescOferta
        '
        Me.TryDataBinding(Me.txtDescOferta, New System.Windows.Forms.Binding("Text", Me, "DescOfertaComercial", True))
        Me.txtDescOferta.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescOferta.Location = New System.Drawing.Point(247, 4)
        Me.txtDescOferta.Name = "txtDescOferta"
        Me.txtDescOferta.Size = New System.Drawing.Size(534, 21)
        Me.txtDescOferta.TabIndex = 2
        '
        'lblBarra
        '
        Me.lblBarra.Location = New System.Drawing.Point(200, 8)
        Me.lblBarra.Name = "lblBarra"
        Me.lblBarra.Size = New System.Drawing.Size(12, 13)
        Me.lblBarra.TabIndex = 83
        Me.lblBarra.Text = "/"
        '
        'txtRevOferta
        '
        Me.TryDataBinding(Me.txtRevOferta, New System.Windows.Forms.Binding("Text", Me, "RevOferta", True))
        Me.txtRevOferta.DisabledBackColor = System.Drawing.Color.White
        Me.txtRevOferta.Enabled = False
        Me.txtRevOferta.Location = New System.Drawing.Point(212, 4)
        Me.txtRevOferta.Name = "txtRevOferta"
        Me.txtRevOferta.Size = New System.Drawing.Size(31, 21)
        Me.txtRevOferta.TabIndex = 1
        '
        'ctbNumOferta
        '
        Me.TryDataBinding(Me.ctbNumOferta, New System.Windows.Forms.Binding("Text", Me, "NumOferta", True))
        Me.ctbNumOferta.DisabledBackColor = System.Drawing.Color.White
        Me.ctbNumOferta.Location = New System.Drawing.Point(72, 2)
        Me.ctbNumOferta.Name = "ctbNumOferta"
        Me.ctbNumOferta.ReadOnly = True
        Me.ctbNumOferta.Size = New System.Drawing.Size(126, 23)
        Me.ctbNumOferta.TabIndex = 0
        '
        'lblNumOferta
        '
        Me.lblNumOferta.Location = New System.Drawing.Point(7, 7)
        Me.lblNumOferta.Name = "lblNumOferta"
        Me.lblNumOferta.Size = New System.Drawing.Size(61, 13)
        Me.lblNumOferta.TabIndex = 80
        Me.lblNumOferta.Tag = ""
        Me.lblNumOferta.Text = "Nº Oferta"
        '
        'MntoOfertas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 533)
        Me.CreateTransaction = True
        Me.EntityName = "OfertaComercialCabecera"
        Me.Name = "MntoOfertas"
        Me.NavigationFields = "NumOferta;RevOferta"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.ctbNumOferta})
        Me.ViewName = "frmOfertaContrato"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.tabOferta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabOferta.ResumeLayout(False)
        Me.TabPageDatosCabecera.ResumeLayout(False)
        Me.pnlDatosCabeceraTexto.ResumeLayout(False)
        Me.pnlDatosCabeceraTexto.PerformLayout()
        Me.pnlDatosCabeceraTop.ResumeLayout(False)
        Me.pnlDatosCabeceraTop.PerformLayout()
        CType(Me.cboIDUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraResumenOferta.ResumeLayout(False)
        Me.FraResumenOferta.PerformLayout()
        Me.FraCondEconomicas.ResumeLayout(False)
        Me.FraCondEconomicas.PerformLayout()
        Me.FraVigencia.ResumeLayout(False)
        Me.FraVigencia.PerformLayout()
        Me.FraEmpresaCliente.ResumeLayout(False)
        Me.FraEmpresaCliente.PerformLayout()
        Me.TabPageConcepto.ResumeLayout(False)
        CType(Me.grxConcepto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDtos.ResumeLayout(False)
        CType(Me.grxDto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageTarifa.ResumeLayout(False)
        CType(Me.grxTarifa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageSimulaciones.ResumeLayout(False)
        CType(Me.grxPresupPrecio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grxPresupuesto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageArticulo.ResumeLayout(False)
        CType(Me.grxArticuloPrecio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grxArticulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDatosEconomicos.ResumeLayout(False)
        CType(Me.grxDesglose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDocumentos.ResumeLayout(False)
        CType(Me.grxDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageSeguimiento.ResumeLayout(False)
        CType(Me.tabSeguimiento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSeguimiento.ResumeLayout(False)
        Me.TabPageSeguimientoVentas.ResumeLayout(False)
        Me.TabPageSeguimientoCompras.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlCabecera.PerformLayout()
        CType(Me.cboTipoOferta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
