Partial Class CIConsultasSII
    Inherits Engine.UI.CIMntoBase

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim cmbPais_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbTipoDocumentoID_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEstadoCuadre_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEjercicio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbPeriodo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEstadosSIIFE_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIConsultasSII))
        Dim GridCobrosEmitidas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEstadosSIIFR_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridPagosRecibidas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEstadosSIIFI_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEstadosSIIOI_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEstadosSIICM_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEstadosClientes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEstadoRegistro_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FraDatosProceso = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraDatosContraparte = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblNOTA = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbPais = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cmbTipoDocumentoID = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoDocumentoID = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDocumentoID = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDocumentoID = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCodISO = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtContraNombreRazon = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblContraNombreRazon = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraDatosFactura = New Cyrinex.Expertis.Engine.UI.Frame
        Me.clbFechaCuadreH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.chkFacturaModificada = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblFechaCuadreH = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbEstadoCuadre = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstadoCuadre = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaCuadreD = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaExpedicionFra = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaCuadreD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaExpedicionFra = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.txtNSerieNFactura = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNSerieNFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlFiltrosTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbEjercicio = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaPresentacionH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cmbPeriodo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFechaPresentacionH = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPeriodo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaPresentacionD = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaPresentacionD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.TabLibrosRegistro = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageFacturasEmitidas = New Janus.Windows.UI.Tab.UITabPage
        Me.SplitFrasEmitidas = New System.Windows.Forms.SplitContainer
        Me.GridEstadosSIIFE = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GridCobrosEmitidas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageFacturasRecibidas = New Janus.Windows.UI.Tab.UITabPage
        Me.SplitFrasRecibidas = New System.Windows.Forms.SplitContainer
        Me.GridEstadosSIIFR = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridPagosRecibidas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageFacturasInversion = New Janus.Windows.UI.Tab.UITabPage
        Me.GridEstadosSIIFI = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FraBienInversion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtIdentificacionBien = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIdentificacionBien = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageFacturasIntracomunitarias = New Janus.Windows.UI.Tab.UITabPage
        Me.GridEstadosSIIOI = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageCobrosMetalico = New Janus.Windows.UI.Tab.UITabPage
        Me.GridEstadosSIICM = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FraCobroMetalico = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkCobroModificado = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.TabPageClientes = New Janus.Windows.UI.Tab.UITabPage
        Me.GridEstadosClientes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblNIF = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNIF = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNombreRazon = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNombreRazon = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabPageProveedores = New Janus.Windows.UI.Tab.UITabPage
        Me.FraCriteriosSeleccion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmbEstadoRegistro = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstadoRegistro = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaExpedicion = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaExpedicionH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaExpedicionD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaExpedicionH = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblRazonSocial = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlModoPruebas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblModoPruebas = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FraDatosProceso.SuspendLayout()
        Me.FraDatosContraparte.SuspendLayout()
        CType(Me.cmbPais, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoDocumentoID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraDatosFactura.SuspendLayout()
        CType(Me.cmbEstadoCuadre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFiltrosTop.suspendlayout()
        CType(Me.cmbEjercicio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPeriodo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabLibrosRegistro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabLibrosRegistro.SuspendLayout()
        Me.TabPageFacturasEmitidas.SuspendLayout()
        Me.SplitFrasEmitidas.Panel1.SuspendLayout()
        Me.SplitFrasEmitidas.Panel2.SuspendLayout()
        Me.SplitFrasEmitidas.SuspendLayout()
        CType(Me.GridEstadosSIIFE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridCobrosEmitidas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageFacturasRecibidas.SuspendLayout()
        Me.SplitFrasRecibidas.Panel1.SuspendLayout()
        Me.SplitFrasRecibidas.Panel2.SuspendLayout()
        Me.SplitFrasRecibidas.SuspendLayout()
        CType(Me.GridEstadosSIIFR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridPagosRecibidas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageFacturasInversion.SuspendLayout()
        CType(Me.GridEstadosSIIFI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraBienInversion.SuspendLayout()
        Me.TabPageFacturasIntracomunitarias.SuspendLayout()
        CType(Me.GridEstadosSIIOI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageCobrosMetalico.SuspendLayout()
        CType(Me.GridEstadosSIICM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraCobroMetalico.SuspendLayout()
        Me.TabPageClientes.SuspendLayout()
        CType(Me.GridEstadosClientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        Me.FraCriteriosSeleccion.SuspendLayout()
        CType(Me.cmbEstadoRegistro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlModoPruebas.suspendlayout()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(298, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabLibrosRegistro)
        Me.MainPanel.Controls.Add(Me.FraDatosProceso)
        Me.MainPanel.Controls.Add(Me.pnlModoPruebas)
        Me.MainPanel.Controls.Add(Me.FraCriteriosSeleccion)
        Me.MainPanel.Size = New System.Drawing.Size(1109, 585)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(1109, 585)
        '
        'FraDatosProceso
        '
        Me.FraDatosProceso.Controls.Add(Me.FraDatosContraparte)
        Me.FraDatosProceso.Controls.Add(Me.FraDatosFactura)
        Me.FraDatosProceso.Controls.Add(Me.pnlFiltrosTop)
        Me.FraDatosProceso.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDatosProceso.Location = New System.Drawing.Point(0, 27)
        Me.FraDatosProceso.Name = "FraDatosProceso"
        Me.FraDatosProceso.Size = New System.Drawing.Size(1109, 174)
        Me.FraDatosProceso.TabIndex = 0
        Me.FraDatosProceso.TabStop = False
        '
        'FraDatosContraparte
        '
        Me.FraDatosContraparte.Controls.Add(Me.lblNOTA)
        Me.FraDatosContraparte.Controls.Add(Me.cmbPais)
        Me.FraDatosContraparte.Controls.Add(Me.cmbTipoDocumentoID)
        Me.FraDatosContraparte.Controls.Add(Me.lblTipoDocumentoID)
        Me.FraDatosContraparte.Controls.Add(Me.txtDocumentoID)
        Me.FraDatosContraparte.Controls.Add(Me.lblDocumentoID)
        Me.FraDatosContraparte.Controls.Add(Me.lblCodISO)
        Me.FraDatosContraparte.Controls.Add(Me.txtContraNombreRazon)
        Me.FraDatosContraparte.Controls.Add(Me.lblContraNombreRazon)
        Me.FraDatosContraparte.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDatosContraparte.Location = New System.Drawing.Point(3, 108)
        Me.FraDatosContraparte.Name = "FraDatosContraparte"
        Me.FraDatosContraparte.Size = New System.Drawing.Size(1103, 60)
        Me.FraDatosContraparte.TabIndex = 1
        Me.FraDatosContraparte.TabStop = False
        Me.FraDatosContraparte.Text = "Contraparte"
        '
        'lblNOTA
        '
        Me.lblNOTA.Location = New System.Drawing.Point(10, 43)
        Me.lblNOTA.Name = "lblNOTA"
        Me.lblNOTA.Size = New System.Drawing.Size(450, 13)
        Me.lblNOTA.TabIndex = 31
        Me.lblNOTA.Text = "* Debe introducir sólo el NIF o completar todos los campos de la Contraparte"
        '
        'cmbPais
        '
        cmbPais_DesignTimeLayout.LayoutString = resources.GetString("cmbPais_DesignTimeLayout.LayoutString")
        Me.cmbPais.DesignTimeLayout = cmbPais_DesignTimeLayout
        Me.cmbPais.DisabledBackColor = System.Drawing.Color.White
        Me.cmbPais.DisplayMember = "DescCodigo"
        Me.cmbPais.Location = New System.Drawing.Point(569, 18)
        Me.cmbPais.Name = "cmbPais"
        Me.cmbPais.SelectedIndex = -1
        Me.cmbPais.SelectedItem = Nothing
        Me.cmbPais.Size = New System.Drawing.Size(172, 21)
        Me.cmbPais.TabIndex = 2
        Me.cmbPais.ValueMember = "IDCodigo"
        '
        'cmbTipoDocumentoID
        '
        cmbTipoDocumentoID_DesignTimeLayout.LayoutString = resources.GetString("cmbTipoDocumentoID_DesignTimeLayout.LayoutString")
        Me.cmbTipoDocumentoID.DesignTimeLayout = cmbTipoDocumentoID_DesignTimeLayout
        Me.cmbTipoDocumentoID.DisabledBackColor = System.Drawing.Color.White
        Me.cmbTipoDocumentoID.DisplayMember = "DescCodigo"
        Me.cmbTipoDocumentoID.Location = New System.Drawing.Point(405, 18)
        Me.cmbTipoDocumentoID.Name = "cmbTipoDocumentoID"
        Me.cmbTipoDocumentoID.SelectedIndex = -1
        Me.cmbTipoDocumentoID.SelectedItem = Nothing
        Me.cmbTipoDocumentoID.Size = New System.Drawing.Size(121, 21)
        Me.cmbTipoDocumentoID.TabIndex = 1
        Me.cmbTipoDocumentoID.ValueMember = "IDCodigo"
        '
        'lblTipoDocumentoID
        '
        Me.lblTipoDocumentoID.Location = New System.Drawing.Point(328, 22)
        Me.lblTipoDocumentoID.Name = "lblTipoDocumentoID"
        Me.lblTipoDocumentoID.Size = New System.Drawing.Size(61, 13)
        Me.lblTipoDocumentoID.TabIndex = 29
        Me.lblTipoDocumentoID.Text = "Tipo Doc."
        '
        'txtDocumentoID
        '
        Me.txtDocumentoID.DisabledBackColor = System.Drawing.Color.White
        Me.txtDocumentoID.Location = New System.Drawing.Point(135, 18)
        Me.txtDocumentoID.Name = "txtDocumentoID"
        Me.txtDocumentoID.Size = New System.Drawing.Size(190, 21)
        Me.txtDocumentoID.TabIndex = 0
        '
        'lblDocumentoID
        '
        Me.lblDocumentoID.Location = New System.Drawing.Point(5, 22)
        Me.lblDocumentoID.Name = "lblDocumentoID"
        Me.lblDocumentoID.Size = New System.Drawing.Size(96, 13)
        Me.lblDocumentoID.TabIndex = 27
        Me.lblDocumentoID.Text = "NIF/Documento"
        '
        'lblCodISO
        '
        Me.lblCodISO.Location = New System.Drawing.Point(533, 22)
        Me.lblCodISO.Name = "lblCodISO"
        Me.lblCodISO.Size = New System.Drawing.Size(30, 13)
        Me.lblCodISO.TabIndex = 25
        Me.lblCodISO.Text = "Pais"
        '
        'txtContraNombreRazon
        '
        Me.txtContraNombreRazon.DisabledBackColor = System.Drawing.Color.White
        Me.txtContraNombreRazon.Location = New System.Drawing.Point(871, 18)
        Me.txtContraNombreRazon.Name = "txtContraNombreRazon"
        Me.txtContraNombreRazon.Size = New System.Drawing.Size(224, 21)
        Me.txtContraNombreRazon.TabIndex = 3
        '
        'lblContraNombreRazon
        '
        Me.lblContraNombreRazon.Location = New System.Drawing.Point(758, 22)
        Me.lblContraNombreRazon.Name = "lblContraNombreRazon"
        Me.lblContraNombreRazon.Size = New System.Drawing.Size(92, 13)
        Me.lblContraNombreRazon.TabIndex = 23
        Me.lblContraNombreRazon.Text = "Nombre/Razón"
        '
        'FraDatosFactura
        '
        Me.FraDatosFactura.Controls.Add(Me.clbFechaCuadreH)
        Me.FraDatosFactura.Controls.Add(Me.chkFacturaModificada)
        Me.FraDatosFactura.Controls.Add(Me.lblFechaCuadreH)
        Me.FraDatosFactura.Controls.Add(Me.cmbEstadoCuadre)
        Me.FraDatosFactura.Controls.Add(Me.lblEstadoCuadre)
        Me.FraDatosFactura.Controls.Add(Me.lblFechaCuadreD)
        Me.FraDatosFactura.Controls.Add(Me.lblFechaExpedicionFra)
        Me.FraDatosFactura.Controls.Add(Me.clbFechaCuadreD)
        Me.FraDatosFactura.Controls.Add(Me.clbFechaExpedicionFra)
        Me.FraDatosFactura.Controls.Add(Me.txtNSerieNFactura)
        Me.FraDatosFactura.Controls.Add(Me.lblNSerieNFactura)
        Me.FraDatosFactura.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDatosFactura.Location = New System.Drawing.Point(3, 50)
        Me.FraDatosFactura.Name = "FraDatosFactura"
        Me.FraDatosFactura.Size = New System.Drawing.Size(1103, 58)
        Me.FraDatosFactura.TabIndex = 0
        Me.FraDatosFactura.TabStop = False
        Me.FraDatosFactura.Text = "Factura"
        '
        'clbFechaCuadreH
        '
        Me.clbFechaCuadreH.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaCuadreH.Location = New System.Drawing.Point(995, 35)
        Me.clbFechaCuadreH.Name = "clbFechaCuadreH"
        Me.clbFechaCuadreH.Size = New System.Drawing.Size(100, 21)
        Me.clbFechaCuadreH.TabIndex = 32
        '
        'chkFacturaModificada
        '
        Me.chkFacturaModificada.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkFacturaModificada.Location = New System.Drawing.Point(569, 18)
        Me.chkFacturaModificada.Name = "chkFacturaModificada"
        Me.chkFacturaModificada.Size = New System.Drawing.Size(143, 21)
        Me.chkFacturaModificada.TabIndex = 2
        Me.chkFacturaModificada.Text = "Factura Modificada"
        Me.chkFacturaModificada.ThreeState = True
        '
        'lblFechaCuadreH
        '
        Me.lblFechaCuadreH.Location = New System.Drawing.Point(977, 39)
        Me.lblFechaCuadreH.Name = "lblFechaCuadreH"
        Me.lblFechaCuadreH.Size = New System.Drawing.Size(12, 13)
        Me.lblFechaCuadreH.TabIndex = 34
        Me.lblFechaCuadreH.Text = "-"
        '
        'cmbEstadoCuadre
        '
        cmbEstadoCuadre_DesignTimeLayout.LayoutString = resources.GetString("cmbEstadoCuadre_DesignTimeLayout.LayoutString")
        Me.cmbEstadoCuadre.DesignTimeLayout = cmbEstadoCuadre_DesignTimeLayout
        Me.cmbEstadoCuadre.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEstadoCuadre.DisplayMember = "DescCodigo"
        Me.cmbEstadoCuadre.Location = New System.Drawing.Point(871, 12)
        Me.cmbEstadoCuadre.Name = "cmbEstadoCuadre"
        Me.cmbEstadoCuadre.SelectedIndex = -1
        Me.cmbEstadoCuadre.SelectedItem = Nothing
        Me.cmbEstadoCuadre.Size = New System.Drawing.Size(224, 21)
        Me.cmbEstadoCuadre.TabIndex = 3
        Me.cmbEstadoCuadre.ValueMember = "SIIValorEnum"
        '
        'lblEstadoCuadre
        '
        Me.lblEstadoCuadre.Location = New System.Drawing.Point(758, 16)
        Me.lblEstadoCuadre.Name = "lblEstadoCuadre"
        Me.lblEstadoCuadre.Size = New System.Drawing.Size(91, 13)
        Me.lblEstadoCuadre.TabIndex = 30
        Me.lblEstadoCuadre.Text = "Estado Cuadre"
        '
        'lblFechaCuadreD
        '
        Me.lblFechaCuadreD.Location = New System.Drawing.Point(758, 39)
        Me.lblFechaCuadreD.Name = "lblFechaCuadreD"
        Me.lblFechaCuadreD.Size = New System.Drawing.Size(86, 13)
        Me.lblFechaCuadreD.TabIndex = 33
        Me.lblFechaCuadreD.Text = "Fecha Cuadre"
        '
        'lblFechaExpedicionFra
        '
        Me.lblFechaExpedicionFra.Location = New System.Drawing.Point(328, 22)
        Me.lblFechaExpedicionFra.Name = "lblFechaExpedicionFra"
        Me.lblFechaExpedicionFra.Size = New System.Drawing.Size(105, 13)
        Me.lblFechaExpedicionFra.TabIndex = 28
        Me.lblFechaExpedicionFra.Text = "Fecha Expedición"
        '
        'clbFechaCuadreD
        '
        Me.clbFechaCuadreD.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaCuadreD.Location = New System.Drawing.Point(871, 35)
        Me.clbFechaCuadreD.Name = "clbFechaCuadreD"
        Me.clbFechaCuadreD.Size = New System.Drawing.Size(100, 21)
        Me.clbFechaCuadreD.TabIndex = 31
        '
        'clbFechaExpedicionFra
        '
        Me.clbFechaExpedicionFra.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaExpedicionFra.Location = New System.Drawing.Point(405, 18)
        Me.clbFechaExpedicionFra.Name = "clbFechaExpedicionFra"
        Me.clbFechaExpedicionFra.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaExpedicionFra.TabIndex = 1
        '
        'txtNSerieNFactura
        '
        Me.txtNSerieNFactura.DisabledBackColor = System.Drawing.Color.White
        Me.txtNSerieNFactura.Location = New System.Drawing.Point(135, 18)
        Me.txtNSerieNFactura.Name = "txtNSerieNFactura"
        Me.txtNSerieNFactura.Size = New System.Drawing.Size(190, 21)
        Me.txtNSerieNFactura.TabIndex = 0
        '
        'lblNSerieNFactura
        '
        Me.lblNSerieNFactura.Location = New System.Drawing.Point(5, 22)
        Me.lblNSerieNFactura.Name = "lblNSerieNFactura"
        Me.lblNSerieNFactura.Size = New System.Drawing.Size(131, 13)
        Me.lblNSerieNFactura.TabIndex = 25
        Me.lblNSerieNFactura.Text = "Nº Serie + Nº Factura"
        '
        'pnlFiltrosTop
        '
        Me.pnlFiltrosTop.Controls.Add(Me.cmbEjercicio)
        Me.pnlFiltrosTop.Controls.Add(Me.lblEjercicio)
        Me.pnlFiltrosTop.Controls.Add(Me.clbFechaPresentacionH)
        Me.pnlFiltrosTop.Controls.Add(Me.cmbPeriodo)
        Me.pnlFiltrosTop.Controls.Add(Me.lblFechaPresentacionH)
        Me.pnlFiltrosTop.Controls.Add(Me.lblPeriodo)
        Me.pnlFiltrosTop.Controls.Add(Me.lblFechaPresentacionD)
        Me.pnlFiltrosTop.Controls.Add(Me.clbFechaPresentacionD)
        Me.pnlFiltrosTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFiltrosTop.Location = New System.Drawing.Point(3, 17)
        Me.pnlFiltrosTop.Name = "pnlFiltrosTop"
        Me.pnlFiltrosTop.Size = New System.Drawing.Size(1103, 33)
        Me.pnlFiltrosTop.TabIndex = 29
        '
        'cmbEjercicio
        '
        cmbEjercicio_DesignTimeLayout.LayoutString = resources.GetString("cmbEjercicio_DesignTimeLayout.LayoutString")
        Me.cmbEjercicio.DesignTimeLayout = cmbEjercicio_DesignTimeLayout
        Me.cmbEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEjercicio.Location = New System.Drawing.Point(83, 5)
        Me.cmbEjercicio.Name = "cmbEjercicio"
        Me.cmbEjercicio.SelectedIndex = -1
        Me.cmbEjercicio.SelectedItem = Nothing
        Me.cmbEjercicio.Size = New System.Drawing.Size(121, 21)
        Me.cmbEjercicio.TabIndex = 0
        '
        'lblEjercicio
        '
        Me.lblEjercicio.Location = New System.Drawing.Point(10, 9)
        Me.lblEjercicio.Name = "lblEjercicio"
        Me.lblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblEjercicio.TabIndex = 5
        Me.lblEjercicio.Text = "Ejercicio"
        '
        'clbFechaPresentacionH
        '
        Me.clbFechaPresentacionH.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaPresentacionH.Location = New System.Drawing.Point(995, 5)
        Me.clbFechaPresentacionH.Name = "clbFechaPresentacionH"
        Me.clbFechaPresentacionH.Size = New System.Drawing.Size(100, 21)
        Me.clbFechaPresentacionH.TabIndex = 3
        '
        'cmbPeriodo
        '
        cmbPeriodo_DesignTimeLayout.LayoutString = resources.GetString("cmbPeriodo_DesignTimeLayout.LayoutString")
        Me.cmbPeriodo.DesignTimeLayout = cmbPeriodo_DesignTimeLayout
        Me.cmbPeriodo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbPeriodo.DisplayMember = "DescCodigo"
        Me.cmbPeriodo.Location = New System.Drawing.Point(303, 5)
        Me.cmbPeriodo.Name = "cmbPeriodo"
        Me.cmbPeriodo.SelectedIndex = -1
        Me.cmbPeriodo.SelectedItem = Nothing
        Me.cmbPeriodo.Size = New System.Drawing.Size(121, 21)
        Me.cmbPeriodo.TabIndex = 1
        Me.cmbPeriodo.ValueMember = "IDCodigo"
        '
        'lblFechaPresentacionH
        '
        Me.lblFechaPresentacionH.Location = New System.Drawing.Point(977, 9)
        Me.lblFechaPresentacionH.Name = "lblFechaPresentacionH"
        Me.lblFechaPresentacionH.Size = New System.Drawing.Size(12, 13)
        Me.lblFechaPresentacionH.TabIndex = 28
        Me.lblFechaPresentacionH.Text = "-"
        '
        'lblPeriodo
        '
        Me.lblPeriodo.Location = New System.Drawing.Point(221, 9)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(50, 13)
        Me.lblPeriodo.TabIndex = 7
        Me.lblPeriodo.Text = "Período"
        '
        'lblFechaPresentacionD
        '
        Me.lblFechaPresentacionD.Location = New System.Drawing.Point(758, 9)
        Me.lblFechaPresentacionD.Name = "lblFechaPresentacionD"
        Me.lblFechaPresentacionD.Size = New System.Drawing.Size(117, 13)
        Me.lblFechaPresentacionD.TabIndex = 26
        Me.lblFechaPresentacionD.Text = "Fecha Presentación"
        '
        'clbFechaPresentacionD
        '
        Me.clbFechaPresentacionD.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaPresentacionD.Location = New System.Drawing.Point(871, 5)
        Me.clbFechaPresentacionD.Name = "clbFechaPresentacionD"
        Me.clbFechaPresentacionD.Size = New System.Drawing.Size(100, 21)
        Me.clbFechaPresentacionD.TabIndex = 2
        '
        'TabLibrosRegistro
        '
        Me.TabLibrosRegistro.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabLibrosRegistro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabLibrosRegistro.Location = New System.Drawing.Point(0, 201)
        Me.TabLibrosRegistro.Name = "TabLibrosRegistro"
        Me.TabLibrosRegistro.Size = New System.Drawing.Size(1109, 321)
        Me.TabLibrosRegistro.TabIndex = 1
        Me.TabLibrosRegistro.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageFacturasEmitidas, Me.TabPageFacturasRecibidas, Me.TabPageFacturasInversion, Me.TabPageFacturasIntracomunitarias, Me.TabPageCobrosMetalico, Me.TabPageClientes, Me.TabPageProveedores})
        Me.TabLibrosRegistro.UseThemes = True
        '
        'TabPageFacturasEmitidas
        '
        Me.TabPageFacturasEmitidas.Controls.Add(Me.SplitFrasEmitidas)
        Me.TabPageFacturasEmitidas.Key = "TabPageFacturasEmitidas"
        Me.TabPageFacturasEmitidas.Location = New System.Drawing.Point(1, 21)
        Me.TabPageFacturasEmitidas.Name = "TabPageFacturasEmitidas"
        Me.TabPageFacturasEmitidas.Size = New System.Drawing.Size(1107, 299)
        Me.TabPageFacturasEmitidas.TabStop = True
        Me.TabPageFacturasEmitidas.Text = "Facturas Emitidas"
        '
        'SplitFrasEmitidas
        '
        Me.SplitFrasEmitidas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitFrasEmitidas.Location = New System.Drawing.Point(0, 0)
        Me.SplitFrasEmitidas.Name = "SplitFrasEmitidas"
        Me.SplitFrasEmitidas.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitFrasEmitidas.Panel1
        '
        Me.SplitFrasEmitidas.Panel1.Controls.Add(Me.GridEstadosSIIFE)
        '
        'SplitFrasEmitidas.Panel2
        '
        Me.SplitFrasEmitidas.Panel2.Controls.Add(Me.GridCobrosEmitidas)
        Me.SplitFrasEmitidas.Size = New System.Drawing.Size(1107, 299)
        Me.SplitFrasEmitidas.SplitterDistance = 146
        Me.SplitFrasEmitidas.TabIndex = 2
        '
        'GridEstadosSIIFE
        '
        Me.GridEstadosSIIFE.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstadosSIIFE.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstadosSIIFE.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEstadosSIIFE_DesignTimeLayout.LayoutString = resources.GetString("GridEstadosSIIFE_DesignTimeLayout.LayoutString")
        Me.GridEstadosSIIFE.DesignTimeLayout = GridEstadosSIIFE_DesignTimeLayout
        Me.GridEstadosSIIFE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEstadosSIIFE.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GridEstadosSIIFE.EntityName = "FacturaVentaCabecera"
        Me.GridEstadosSIIFE.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEstadosSIIFE.ImageList = Me.ImageList1
        Me.GridEstadosSIIFE.KeyField = "ID"
        Me.GridEstadosSIIFE.Location = New System.Drawing.Point(0, 0)
        Me.GridEstadosSIIFE.Name = "GridEstadosSIIFE"
        Me.GridEstadosSIIFE.PrimaryDataFields = ""
        Me.GridEstadosSIIFE.RelationMode = Cyrinex.Expertis.Engine.RelationMode.NoRelation
        Me.GridEstadosSIIFE.RequeryManually = True
        Me.GridEstadosSIIFE.SecondaryDataFields = ""
        Me.GridEstadosSIIFE.Size = New System.Drawing.Size(1107, 146)
        Me.GridEstadosSIIFE.TabIndex = 1
        Me.GridEstadosSIIFE.UseCheck = True
        Me.GridEstadosSIIFE.ViewName = "vSIIFECIExpertis"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "error.ico")
        '
        'GridCobrosEmitidas
        '
        Me.GridCobrosEmitidas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridCobrosEmitidas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridCobrosEmitidas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridCobrosEmitidas_DesignTimeLayout.LayoutString = resources.GetString("GridCobrosEmitidas_DesignTimeLayout.LayoutString")
        Me.GridCobrosEmitidas.DesignTimeLayout = GridCobrosEmitidas_DesignTimeLayout
        Me.GridCobrosEmitidas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCobrosEmitidas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GridCobrosEmitidas.EntityName = Nothing
        Me.GridCobrosEmitidas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridCobrosEmitidas.Location = New System.Drawing.Point(0, 0)
        Me.GridCobrosEmitidas.Name = "GridCobrosEmitidas"
        Me.GridCobrosEmitidas.PrimaryDataFields = Nothing
        Me.GridCobrosEmitidas.SecondaryDataFields = Nothing
        Me.GridCobrosEmitidas.Size = New System.Drawing.Size(1107, 149)
        Me.GridCobrosEmitidas.TabIndex = 0
        Me.GridCobrosEmitidas.ViewName = Nothing
        '
        'TabPageFacturasRecibidas
        '
        Me.TabPageFacturasRecibidas.Controls.Add(Me.SplitFrasRecibidas)
        Me.TabPageFacturasRecibidas.Key = "TabPageFacturasRecibidas"
        Me.TabPageFacturasRecibidas.Location = New System.Drawing.Point(1, 21)
        Me.TabPageFacturasRecibidas.Name = "TabPageFacturasRecibidas"
        Me.TabPageFacturasRecibidas.Size = New System.Drawing.Size(1107, 299)
        Me.TabPageFacturasRecibidas.TabStop = True
        Me.TabPageFacturasRecibidas.Text = "Facturas Recibidas"
        '
        'SplitFrasRecibidas
        '
        Me.SplitFrasRecibidas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitFrasRecibidas.Location = New System.Drawing.Point(0, 0)
        Me.SplitFrasRecibidas.Name = "SplitFrasRecibidas"
        Me.SplitFrasRecibidas.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitFrasRecibidas.Panel1
        '
        Me.SplitFrasRecibidas.Panel1.Controls.Add(Me.GridEstadosSIIFR)
        '
        'SplitFrasRecibidas.Panel2
        '
        Me.SplitFrasRecibidas.Panel2.Controls.Add(Me.GridPagosRecibidas)
        Me.SplitFrasRecibidas.Size = New System.Drawing.Size(1107, 299)
        Me.SplitFrasRecibidas.SplitterDistance = 148
        Me.SplitFrasRecibidas.TabIndex = 3
        '
        'GridEstadosSIIFR
        '
        Me.GridEstadosSIIFR.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstadosSIIFR.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstadosSIIFR.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEstadosSIIFR_DesignTimeLayout.LayoutString = resources.GetString("GridEstadosSIIFR_DesignTimeLayout.LayoutString")
        Me.GridEstadosSIIFR.DesignTimeLayout = GridEstadosSIIFR_DesignTimeLayout
        Me.GridEstadosSIIFR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEstadosSIIFR.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GridEstadosSIIFR.EntityName = "FacturaCompraCabecera"
        Me.GridEstadosSIIFR.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEstadosSIIFR.ImageList = Me.ImageList1
        Me.GridEstadosSIIFR.KeyField = "ID"
        Me.GridEstadosSIIFR.Location = New System.Drawing.Point(0, 0)
        Me.GridEstadosSIIFR.Name = "GridEstadosSIIFR"
        Me.GridEstadosSIIFR.PrimaryDataFields = ""
        Me.GridEstadosSIIFR.RelationMode = Cyrinex.Expertis.Engine.RelationMode.NoRelation
        Me.GridEstadosSIIFR.RequeryManually = True
        Me.GridEstadosSIIFR.SecondaryDataFields = ""
        Me.GridEstadosSIIFR.Size = New System.Drawing.Size(1107, 148)
        Me.GridEstadosSIIFR.TabIndex = 2
        Me.GridEstadosSIIFR.UseCheck = True
        Me.GridEstadosSIIFR.ViewName = "vSIIFRCIExpertis"
        '
        'GridPagosRecibidas
        '
        Me.GridPagosRecibidas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridPagosRecibidas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridPagosRecibidas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridPagosRecibidas_DesignTimeLayout.LayoutString = resources.GetString("GridPagosRecibidas_DesignTimeLayout.LayoutString")
        Me.GridPagosRecibidas.DesignTimeLayout = GridPagosRecibidas_DesignTimeLayout
        Me.GridPagosRecibidas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPagosRecibidas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GridPagosRecibidas.EntityName = Nothing
        Me.GridPagosRecibidas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridPagosRecibidas.Location = New System.Drawing.Point(0, 0)
        Me.GridPagosRecibidas.Name = "GridPagosRecibidas"
        Me.GridPagosRecibidas.PrimaryDataFields = Nothing
        Me.GridPagosRecibidas.SecondaryDataFields = Nothing
        Me.GridPagosRecibidas.Size = New System.Drawing.Size(1107, 147)
        Me.GridPagosRecibidas.TabIndex = 1
        Me.GridPagosRecibidas.ViewName = Nothing
        '
        'TabPageFacturasInversion
        '
        Me.TabPageFacturasInversion.Controls.Add(Me.GridEstadosSIIFI)
        Me.TabPageFacturasInversion.Controls.Add(Me.FraBienInversion)
        Me.TabPageFacturasInversion.Key = "TabPageFacturasInversion"
        Me.TabPageFacturasInversion.Location = New System.Drawing.Point(1, 21)
        Me.TabPageFacturasInversion.Name = "TabPageFacturasInversion"
        Me.TabPageFacturasInversion.Size = New System.Drawing.Size(1107, 299)
        Me.TabPageFacturasInversion.TabStop = True
        Me.TabPageFacturasInversion.Text = "Facturas Inversión"
        '
        'GridEstadosSIIFI
        '
        Me.GridEstadosSIIFI.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstadosSIIFI.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstadosSIIFI.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEstadosSIIFI_DesignTimeLayout.LayoutString = resources.GetString("GridEstadosSIIFI_DesignTimeLayout.LayoutString")
        Me.GridEstadosSIIFI.DesignTimeLayout = GridEstadosSIIFI_DesignTimeLayout
        Me.GridEstadosSIIFI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEstadosSIIFI.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GridEstadosSIIFI.EntityName = "FacturaCompraCabecera"
        Me.GridEstadosSIIFI.ImageList = Me.ImageList1
        Me.GridEstadosSIIFI.KeyField = "IDFactura"
        Me.GridEstadosSIIFI.Location = New System.Drawing.Point(0, 40)
        Me.GridEstadosSIIFI.Name = "GridEstadosSIIFI"
        Me.GridEstadosSIIFI.PrimaryDataFields = "IDFactura"
        Me.GridEstadosSIIFI.RelationMode = Cyrinex.Expertis.Engine.RelationMode.NoRelation
        Me.GridEstadosSIIFI.RequeryManually = True
        Me.GridEstadosSIIFI.SecondaryDataFields = "IDFactura"
        Me.GridEstadosSIIFI.Size = New System.Drawing.Size(1107, 259)
        Me.GridEstadosSIIFI.TabIndex = 1
        Me.GridEstadosSIIFI.ViewName = "vSIIFBICIExpertis"
        '
        'FraBienInversion
        '
        Me.FraBienInversion.Controls.Add(Me.txtIdentificacionBien)
        Me.FraBienInversion.Controls.Add(Me.lblIdentificacionBien)
        Me.FraBienInversion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraBienInversion.Location = New System.Drawing.Point(0, 0)
        Me.FraBienInversion.Name = "FraBienInversion"
        Me.FraBienInversion.Size = New System.Drawing.Size(1107, 40)
        Me.FraBienInversion.TabIndex = 2
        Me.FraBienInversion.TabStop = False
        '
        'txtIdentificacionBien
        '
        Me.txtIdentificacionBien.DisabledBackColor = System.Drawing.Color.White
        Me.txtIdentificacionBien.Location = New System.Drawing.Point(66, 13)
        Me.txtIdentificacionBien.Name = "txtIdentificacionBien"
        Me.txtIdentificacionBien.Size = New System.Drawing.Size(337, 21)
        Me.txtIdentificacionBien.TabIndex = 0
        '
        'lblIdentificacionBien
        '
        Me.lblIdentificacionBien.Location = New System.Drawing.Point(9, 17)
        Me.lblIdentificacionBien.Name = "lblIdentificacionBien"
        Me.lblIdentificacionBien.Size = New System.Drawing.Size(52, 13)
        Me.lblIdentificacionBien.TabIndex = 27
        Me.lblIdentificacionBien.Text = "Id. Bien"
        '
        'TabPageFacturasIntracomunitarias
        '
        Me.TabPageFacturasIntracomunitarias.Controls.Add(Me.GridEstadosSIIOI)
        Me.TabPageFacturasIntracomunitarias.Key = "TabPageFacturasIntracomunitarias"
        Me.TabPageFacturasIntracomunitarias.Location = New System.Drawing.Point(1, 21)
        Me.TabPageFacturasIntracomunitarias.Name = "TabPageFacturasIntracomunitarias"
        Me.TabPageFacturasIntracomunitarias.Size = New System.Drawing.Size(1107, 299)
        Me.TabPageFacturasIntracomunitarias.TabStop = True
        Me.TabPageFacturasIntracomunitarias.Text = "Facturas Intracomunitarias"
        '
        'GridEstadosSIIOI
        '
        Me.GridEstadosSIIOI.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstadosSIIOI.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstadosSIIOI.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEstadosSIIOI_DesignTimeLayout.LayoutString = resources.GetString("GridEstadosSIIOI_DesignTimeLayout.LayoutString")
        Me.GridEstadosSIIOI.DesignTimeLayout = GridEstadosSIIOI_DesignTimeLayout
        Me.GridEstadosSIIOI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEstadosSIIOI.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GridEstadosSIIOI.EntityName = "FacturaVentaCabecera"
        Me.GridEstadosSIIOI.KeyField = "IDFactura"
        Me.GridEstadosSIIOI.Location = New System.Drawing.Point(0, 0)
        Me.GridEstadosSIIOI.Name = "GridEstadosSIIOI"
        Me.GridEstadosSIIOI.PrimaryDataFields = "IDFactura"
        Me.GridEstadosSIIOI.RelationMode = Cyrinex.Expertis.Engine.RelationMode.NoRelation
        Me.GridEstadosSIIOI.RequeryManually = True
        Me.GridEstadosSIIOI.SecondaryDataFields = "IDFactura"
        Me.GridEstadosSIIOI.Size = New System.Drawing.Size(1107, 299)
        Me.GridEstadosSIIOI.TabIndex = 1
        Me.GridEstadosSIIOI.ViewName = "vSIIFIntraCIExpertis"
        '
        'TabPageCobrosMetalico
        '
        Me.TabPageCobrosMetalico.Controls.Add(Me.GridEstadosSIICM)
        Me.TabPageCobrosMetalico.Controls.Add(Me.FraCobroMetalico)
        Me.TabPageCobrosMetalico.Key = "TabPageCobrosMetalico"
        Me.TabPageCobrosMetalico.Location = New System.Drawing.Point(1, 21)
        Me.TabPageCobrosMetalico.Name = "TabPageCobrosMetalico"
        Me.TabPageCobrosMetalico.Size = New System.Drawing.Size(1107, 299)
        Me.TabPageCobrosMetalico.TabStop = True
        Me.TabPageCobrosMetalico.Text = "Cobros Metálico"
        '
        'GridEstadosSIICM
        '
        Me.GridEstadosSIICM.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstadosSIICM.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstadosSIICM.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEstadosSIICM_DesignTimeLayout.LayoutString = resources.GetString("GridEstadosSIICM_DesignTimeLayout.LayoutString")
        Me.GridEstadosSIICM.DesignTimeLayout = GridEstadosSIICM_DesignTimeLayout
        Me.GridEstadosSIICM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEstadosSIICM.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GridEstadosSIICM.EntityName = "FacturaVentaCabecera"
        Me.GridEstadosSIICM.KeyField = "IDFactura"
        Me.GridEstadosSIICM.Location = New System.Drawing.Point(0, 36)
        Me.GridEstadosSIICM.Name = "GridEstadosSIICM"
        Me.GridEstadosSIICM.PrimaryDataFields = "IDFactura"
        Me.GridEstadosSIICM.RelationMode = Cyrinex.Expertis.Engine.RelationMode.NoRelation
        Me.GridEstadosSIICM.RequeryManually = True
        Me.GridEstadosSIICM.SecondaryDataFields = "IDFactura"
        Me.GridEstadosSIICM.Size = New System.Drawing.Size(1107, 263)
        Me.GridEstadosSIICM.TabIndex = 1
        Me.GridEstadosSIICM.ViewName = "vSIICMetalicoCIExpertis"
        '
        'FraCobroMetalico
        '
        Me.FraCobroMetalico.Controls.Add(Me.chkCobroModificado)
        Me.FraCobroMetalico.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraCobroMetalico.Location = New System.Drawing.Point(0, 0)
        Me.FraCobroMetalico.Name = "FraCobroMetalico"
        Me.FraCobroMetalico.Size = New System.Drawing.Size(1107, 36)
        Me.FraCobroMetalico.TabIndex = 2
        Me.FraCobroMetalico.TabStop = False
        '
        'chkCobroModificado
        '
        Me.chkCobroModificado.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chkCobroModificado.Location = New System.Drawing.Point(15, 9)
        Me.chkCobroModificado.Name = "chkCobroModificado"
        Me.chkCobroModificado.Size = New System.Drawing.Size(143, 21)
        Me.chkCobroModificado.TabIndex = 3
        Me.chkCobroModificado.Text = "Cobro Modificado"
        Me.chkCobroModificado.ThreeState = True
        '
        'TabPageClientes
        '
        Me.TabPageClientes.Controls.Add(Me.GridEstadosClientes)
        Me.TabPageClientes.Controls.Add(Me.Panel1)
        Me.TabPageClientes.Key = "TabPageClientes"
        Me.TabPageClientes.Location = New System.Drawing.Point(1, 21)
        Me.TabPageClientes.Name = "TabPageClientes"
        Me.TabPageClientes.Size = New System.Drawing.Size(1107, 299)
        Me.TabPageClientes.TabStop = True
        Me.TabPageClientes.Text = "Clientes"
        '
        'GridEstadosClientes
        '
        Me.GridEstadosClientes.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstadosClientes.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstadosClientes.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEstadosClientes_DesignTimeLayout.LayoutString = resources.GetString("GridEstadosClientes_DesignTimeLayout.LayoutString")
        Me.GridEstadosClientes.DesignTimeLayout = GridEstadosClientes_DesignTimeLayout
        Me.GridEstadosClientes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEstadosClientes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GridEstadosClientes.EntityName = "FacturaVentaCabecera"
        Me.GridEstadosClientes.KeyField = "IDFactura"
        Me.GridEstadosClientes.Location = New System.Drawing.Point(0, 37)
        Me.GridEstadosClientes.Name = "GridEstadosClientes"
        Me.GridEstadosClientes.PrimaryDataFields = "IDFactura"
        Me.GridEstadosClientes.RelationMode = Cyrinex.Expertis.Engine.RelationMode.NoRelation
        Me.GridEstadosClientes.RequeryManually = True
        Me.GridEstadosClientes.SecondaryDataFields = "IDFactura"
        Me.GridEstadosClientes.Size = New System.Drawing.Size(1107, 262)
        Me.GridEstadosClientes.TabIndex = 33
        Me.GridEstadosClientes.ViewName = "vSIICMetalicoCIExpertis"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblNIF)
        Me.Panel1.Controls.Add(Me.txtNIF)
        Me.Panel1.Controls.Add(Me.lblNombreRazon)
        Me.Panel1.Controls.Add(Me.txtNombreRazon)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1107, 37)
        Me.Panel1.TabIndex = 32
        '
        'lblNIF
        '
        Me.lblNIF.Location = New System.Drawing.Point(7, 11)
        Me.lblNIF.Name = "lblNIF"
        Me.lblNIF.Size = New System.Drawing.Size(96, 13)
        Me.lblNIF.TabIndex = 31
        Me.lblNIF.Text = "NIF/Documento"
        '
        'txtNIF
        '
        Me.txtNIF.DisabledBackColor = System.Drawing.Color.White
        Me.txtNIF.Location = New System.Drawing.Point(137, 7)
        Me.txtNIF.Name = "txtNIF"
        Me.txtNIF.Size = New System.Drawing.Size(190, 21)
        Me.txtNIF.TabIndex = 28
        '
        'lblNombreRazon
        '
        Me.lblNombreRazon.Location = New System.Drawing.Point(355, 11)
        Me.lblNombreRazon.Name = "lblNombreRazon"
        Me.lblNombreRazon.Size = New System.Drawing.Size(92, 13)
        Me.lblNombreRazon.TabIndex = 30
        Me.lblNombreRazon.Text = "Nombre/Razón"
        '
        'txtNombreRazon
        '
        Me.txtNombreRazon.DisabledBackColor = System.Drawing.Color.White
        Me.txtNombreRazon.Location = New System.Drawing.Point(453, 7)
        Me.txtNombreRazon.Name = "txtNombreRazon"
        Me.txtNombreRazon.Size = New System.Drawing.Size(635, 21)
        Me.txtNombreRazon.TabIndex = 29
        '
        'TabPageProveedores
        '
        Me.TabPageProveedores.Key = "TabPageProveedores"
        Me.TabPageProveedores.Location = New System.Drawing.Point(1, 21)
        Me.TabPageProveedores.Name = "TabPageProveedores"
        Me.TabPageProveedores.Size = New System.Drawing.Size(1107, 299)
        Me.TabPageProveedores.TabStop = True
        Me.TabPageProveedores.Text = "Proveedores"
        '
        'FraCriteriosSeleccion
        '
        Me.FraCriteriosSeleccion.Controls.Add(Me.cmbEstadoRegistro)
        Me.FraCriteriosSeleccion.Controls.Add(Me.lblEstadoRegistro)
        Me.FraCriteriosSeleccion.Controls.Add(Me.lblFechaExpedicion)
        Me.FraCriteriosSeleccion.Controls.Add(Me.clbFechaExpedicionH)
        Me.FraCriteriosSeleccion.Controls.Add(Me.clbFechaExpedicionD)
        Me.FraCriteriosSeleccion.Controls.Add(Me.lblFechaExpedicionH)
        Me.FraCriteriosSeleccion.Controls.Add(Me.txtRazonSocial)
        Me.FraCriteriosSeleccion.Controls.Add(Me.lblRazonSocial)
        Me.FraCriteriosSeleccion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraCriteriosSeleccion.Location = New System.Drawing.Point(0, 522)
        Me.FraCriteriosSeleccion.Name = "FraCriteriosSeleccion"
        Me.FraCriteriosSeleccion.Size = New System.Drawing.Size(1109, 63)
        Me.FraCriteriosSeleccion.TabIndex = 2
        Me.FraCriteriosSeleccion.TabStop = False
        Me.FraCriteriosSeleccion.Text = "Criterios de Selección"
        '
        'cmbEstadoRegistro
        '
        cmbEstadoRegistro_DesignTimeLayout.LayoutString = resources.GetString("cmbEstadoRegistro_DesignTimeLayout.LayoutString")
        Me.cmbEstadoRegistro.DesignTimeLayout = cmbEstadoRegistro_DesignTimeLayout
        Me.cmbEstadoRegistro.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEstadoRegistro.DisplayMember = "Estado"
        Me.cmbEstadoRegistro.Location = New System.Drawing.Point(987, 29)
        Me.cmbEstadoRegistro.Name = "cmbEstadoRegistro"
        Me.cmbEstadoRegistro.SelectedIndex = -1
        Me.cmbEstadoRegistro.SelectedItem = Nothing
        Me.cmbEstadoRegistro.Size = New System.Drawing.Size(102, 21)
        Me.cmbEstadoRegistro.TabIndex = 3
        Me.cmbEstadoRegistro.ValueMember = "Estado"
        '
        'lblEstadoRegistro
        '
        Me.lblEstadoRegistro.Location = New System.Drawing.Point(888, 33)
        Me.lblEstadoRegistro.Name = "lblEstadoRegistro"
        Me.lblEstadoRegistro.Size = New System.Drawing.Size(96, 13)
        Me.lblEstadoRegistro.TabIndex = 27
        Me.lblEstadoRegistro.Text = "Estado Registro"
        '
        'lblFechaExpedicion
        '
        Me.lblFechaExpedicion.Location = New System.Drawing.Point(6, 33)
        Me.lblFechaExpedicion.Name = "lblFechaExpedicion"
        Me.lblFechaExpedicion.Size = New System.Drawing.Size(105, 13)
        Me.lblFechaExpedicion.TabIndex = 24
        Me.lblFechaExpedicion.Text = "Fecha Expedición"
        '
        'clbFechaExpedicionH
        '
        Me.clbFechaExpedicionH.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaExpedicionH.Location = New System.Drawing.Point(231, 29)
        Me.clbFechaExpedicionH.Name = "clbFechaExpedicionH"
        Me.clbFechaExpedicionH.Size = New System.Drawing.Size(102, 21)
        Me.clbFechaExpedicionH.TabIndex = 1
        '
        'clbFechaExpedicionD
        '
        Me.clbFechaExpedicionD.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaExpedicionD.Location = New System.Drawing.Point(112, 29)
        Me.clbFechaExpedicionD.Name = "clbFechaExpedicionD"
        Me.clbFechaExpedicionD.Size = New System.Drawing.Size(102, 21)
        Me.clbFechaExpedicionD.TabIndex = 0
        '
        'lblFechaExpedicionH
        '
        Me.lblFechaExpedicionH.Location = New System.Drawing.Point(217, 32)
        Me.lblFechaExpedicionH.Name = "lblFechaExpedicionH"
        Me.lblFechaExpedicionH.Size = New System.Drawing.Size(12, 13)
        Me.lblFechaExpedicionH.TabIndex = 25
        Me.lblFechaExpedicionH.Text = "-"
        '
        'txtRazonSocial
        '
        Me.txtRazonSocial.DisabledBackColor = System.Drawing.Color.White
        Me.txtRazonSocial.Location = New System.Drawing.Point(610, 29)
        Me.txtRazonSocial.Name = "txtRazonSocial"
        Me.txtRazonSocial.Size = New System.Drawing.Size(253, 21)
        Me.txtRazonSocial.TabIndex = 2
        '
        'lblRazonSocial
        '
        Me.lblRazonSocial.Location = New System.Drawing.Point(515, 33)
        Me.lblRazonSocial.Name = "lblRazonSocial"
        Me.lblRazonSocial.Size = New System.Drawing.Size(80, 13)
        Me.lblRazonSocial.TabIndex = 21
        Me.lblRazonSocial.Text = "Razón Social"
        '
        'pnlModoPruebas
        '
        Me.pnlModoPruebas.Controls.Add(Me.lblModoPruebas)
        Me.pnlModoPruebas.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlModoPruebas.Location = New System.Drawing.Point(0, 0)
        Me.pnlModoPruebas.Name = "pnlModoPruebas"
        Me.pnlModoPruebas.Size = New System.Drawing.Size(1109, 27)
        Me.pnlModoPruebas.TabIndex = 4
        '
        'lblModoPruebas
        '
        Me.lblModoPruebas.Location = New System.Drawing.Point(6, 7)
        Me.lblModoPruebas.Name = "lblModoPruebas"
        Me.lblModoPruebas.Size = New System.Drawing.Size(227, 13)
        Me.lblModoPruebas.TabIndex = 0
        Me.lblModoPruebas.Text = "ENTORNO DE PRUEBAS DE HACIENDA"
        '
        'CIConsultasSII
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1117, 673)
        Me.Name = "CIConsultasSII"
        Me.Text = "Consulta de Libros de Registro en SII (Hacienda)"
        Me.UseCheck = True
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FraDatosProceso.ResumeLayout(False)
        Me.FraDatosContraparte.ResumeLayout(False)
        Me.FraDatosContraparte.PerformLayout()
        CType(Me.cmbPais, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoDocumentoID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraDatosFactura.ResumeLayout(False)
        Me.FraDatosFactura.PerformLayout()
        CType(Me.cmbEstadoCuadre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFiltrosTop.ResumeLayout(False)
        Me.pnlFiltrosTop.PerformLayout()
        CType(Me.cmbEjercicio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPeriodo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabLibrosRegistro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabLibrosRegistro.ResumeLayout(False)
        Me.TabPageFacturasEmitidas.ResumeLayout(False)
        Me.SplitFrasEmitidas.Panel1.ResumeLayout(False)
        Me.SplitFrasEmitidas.Panel2.ResumeLayout(False)
        Me.SplitFrasEmitidas.ResumeLayout(False)
        CType(Me.GridEstadosSIIFE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridCobrosEmitidas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageFacturasRecibidas.ResumeLayout(False)
        Me.SplitFrasRecibidas.Panel1.ResumeLayout(False)
        Me.SplitFrasRecibidas.Panel2.ResumeLayout(False)
        Me.SplitFrasRecibidas.ResumeLayout(False)
        CType(Me.GridEstadosSIIFR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridPagosRecibidas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageFacturasInversion.ResumeLayout(False)
        CType(Me.GridEstadosSIIFI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraBienInversion.ResumeLayout(False)
        Me.FraBienInversion.PerformLayout()
        Me.TabPageFacturasIntracomunitarias.ResumeLayout(False)
        CType(Me.GridEstadosSIIOI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageCobrosMetalico.ResumeLayout(False)
        CType(Me.GridEstadosSIICM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraCobroMetalico.ResumeLayout(False)
        Me.TabPageClientes.ResumeLayout(False)
        CType(Me.GridEstadosClientes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.FraCriteriosSeleccion.ResumeLayout(False)
        Me.FraCriteriosSeleccion.PerformLayout()
        CType(Me.cmbEstadoRegistro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlModoPruebas.ResumeLayout(False)
        Me.pnlModoPruebas.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
