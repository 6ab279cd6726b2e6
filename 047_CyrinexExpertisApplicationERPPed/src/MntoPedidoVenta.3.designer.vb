Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Enumerados
Imports Cyrinex.Expertis.Engine.BE
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class MntoPedidoVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto


    <System.Diagnostics.DebuggerStepThrough()> _
    Protected Overridable Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXRoot As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column7.ButtonImage")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPedidoVenta))
        Dim JanusLayoutReference2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column8.ButtonImage")
        Dim JanusLayoutReference3 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column11.ButtonImage")
        Dim JanusLayoutReference4 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column19.ButtonImage")
        Dim JanusLayoutReference5 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column20.ButtonImage")
        Dim JanusLayoutReference6 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column21.ButtonImage")
        Dim JanusLayoutReference7 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column29.ButtonImage")
        Dim JanusLayoutReference8 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column34.ButtonImage")
        Dim JanusLayoutReference9 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column49.ButtonImage")
        Dim JanusLayoutReference10 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim advArticulo As Cyrinex.Expertis.Engine.UI.AdvSearchColumn
        Dim advArticuloCliente As Cyrinex.Expertis.Engine.UI.AdvSearchColumn
        Dim advAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearchColumn
        Dim advTipoIva As Cyrinex.Expertis.Engine.UI.AdvSearchColumn
        Dim advPlanContable As Cyrinex.Expertis.Engine.UI.AdvSearchColumn
        Dim advUdMedida As Cyrinex.Expertis.Engine.UI.AdvSearchColumn
        Dim advOfertaComercialDetalle As Cyrinex.Expertis.Engine.UI.AdvSearchColumn
        Dim advCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearchColumn
        Dim advTipoLinea As Cyrinex.Expertis.Engine.UI.AdvSearchColumn
        Dim advUDMedidaExp As Cyrinex.Expertis.Engine.UI.AdvSearchColumn
        Me.TabPedidos = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageLineas = New Janus.Windows.UI.Tab.UITabPage
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulAbreviaturaMoneda = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.chkPendientes = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblImporteTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImporteTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.gridLineaPedido = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPageDatosEconomicos = New Janus.Windows.UI.Tab.UITabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.FraValoracionPedido = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtCambioB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCambioB = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCambioA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImporteA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImporteA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImporteB = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImporteB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtCambioA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ulDescMonedaB = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulDescMonedaA = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FraCondicionesEconomicas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblBancoCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.UlblBancoCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvBancoCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCondicionPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescCondicionPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDCondicionPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFormaPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescFormaPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDFormaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescMoneda = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDMoneda = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FraResumenEcomico = New Cyrinex.Expertis.Engine.UI.Frame
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.Line3 = New Janus.Windows.EditControls.UIGroupBox
        Me.lblImpTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPorcRecFinan = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPorcDtoPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPorcDtoProntoPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpTotalConRetencion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImpTotalConRetencion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblDtoPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDtoPedido = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpRecFinan = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImpRecFinan = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRecFinan = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtRecFinan = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblIVA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIVA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpREMon = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImpREMon = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpLinMon = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblBaseImpMon = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtBaseImpMon = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblDtoProntoPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDtoProntoPago = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TabPageEnvios = New Janus.Windows.UI.Tab.UITabPage
        Me.FraDireccionFra = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulFaxFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulTelefonoFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulProvinciaFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulPoblacionFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulCPClienteFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulDirClienteFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulRazonSocialClienteFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulCifClienteFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDDirFra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FraDirCliente = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulFaxEnvio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulTelefonoEnvio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulProvincia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulPoblacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulCPCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulDirCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulRazonSocialCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulCIFCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDDireccionEnvio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.pnlEnviosTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraPesos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblPesoBruto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPesoNeto = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPBruto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPNeto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FraCondicionesEnvio = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulDescModoTransporte = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblAlmacenEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDAlmacenEnvio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFormaEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescFormaEnvio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDFormaEnvio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCondicionEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescCondicionEnvio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDCondicionEnvio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDModoTransporte = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblModoTransporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageSeguimiento = New Janus.Windows.UI.Tab.UITabPage
        Me.FraDistribuidor = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulblAdvIDClienteDistribuidor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDClienteDistribuidor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDClienteDistribuidor = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmDAA = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cboEmpresaDAA = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEmpresaDAA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblARC = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtARC = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDAA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDAA = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FraFechas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFechaPreparcion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaPreparacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaAviso = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaAviso = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FraCentros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblCentroCoste = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescCentroCoste = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cbxIDCentroCoste = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FraAlFactGeneradas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TreGenerados = New System.Windows.Forms.TreeView
        Me.TabPageAnotaciones = New Janus.Windows.UI.Tab.UITabPage
        Me.fraObservacionesComerciales = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtTextoComercial = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FraObservacionesInternas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtTextoPedido = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabPageSeguimiento2 = New Janus.Windows.UI.Tab.UITabPage
        Me.FraPedidosCompra = New Cyrinex.Expertis.Engine.UI.Frame
        Me.tvwCompraVenta = New System.Windows.Forms.TreeView
        Me.pnlSegCompraVenta = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chkEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkEntregaProveedor = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.EDI = New Janus.Windows.UI.Tab.UITabPage
        Me.txtSeccionEDI = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDepartamentoEDI = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtReceptorEDI = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtCompradorEDI = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtEmisorEDI = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtPedidoEDI = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPedidoEDI = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDepartamentoEDIPVC = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSeccionEDIPVC = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEmisorEDI = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCompradorEDI = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblReceptorEDI = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescCentroGestion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cbxIDCentroGestion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraCliente = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CmbResponsable = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblResponsable = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPais = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ulDescCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblCIF = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCIF = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtCodPostal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTelefono = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTelefono = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFax = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtFax = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblRazonSocial = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FraPedido = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtPedidoCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtNPedido = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.cbxFechaEntrega = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaPedido = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblPedidoCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaEntrega = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraPrioridad = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxPrioridad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblPrioridad = New Cyrinex.Expertis.Engine.UI.Label
        Me.pctPeligro = New System.Windows.Forms.PictureBox
        Me.chkEDI = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.Line2 = New Janus.Windows.EditControls.UIGroupBox
        Me.ToolTipRiesgo = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.TabPedidos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPedidos.SuspendLayout()
        Me.TabPageLineas.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.gridLineaPedido, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDatosEconomicos.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.FraValoracionPedido.SuspendLayout()
        Me.FraCondicionesEconomicas.SuspendLayout()
        Me.FraResumenEcomico.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageEnvios.SuspendLayout()
        Me.FraDireccionFra.SuspendLayout()
        Me.FraDirCliente.SuspendLayout()
        Me.pnlEnviosTop.SuspendLayout()
        Me.FraPesos.SuspendLayout()
        Me.FraCondicionesEnvio.SuspendLayout()
        Me.TabPageSeguimiento.SuspendLayout()
        Me.FraDistribuidor.SuspendLayout()
        Me.FrmDAA.SuspendLayout()
        CType(Me.cboEmpresaDAA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraFechas.SuspendLayout()
        Me.FraCentros.SuspendLayout()
        CType(Me.cbxIDCentroCoste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraAlFactGeneradas.SuspendLayout()
        Me.TabPageAnotaciones.SuspendLayout()
        Me.fraObservacionesComerciales.SuspendLayout()
        Me.FraObservacionesInternas.SuspendLayout()
        Me.TabPageSeguimiento2.SuspendLayout()
        Me.FraPedidosCompra.SuspendLayout()
        Me.pnlSegCompraVenta.SuspendLayout()
        Me.EDI.SuspendLayout()
        CType(Me.cbxIDCentroGestion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PicCabecera.SuspendLayout()
        Me.FraCliente.SuspendLayout()
        CType(Me.CmbResponsable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraPedido.SuspendLayout()
        Me.FraPrioridad.SuspendLayout()
        CType(Me.cbxPrioridad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctPeligro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabPedidos)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(784, 540)
        '
        'TabPedidos
        '
        Me.TabPedidos.BackColor = System.Drawing.Color.White
        Me.TabPedidos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPedidos.Location = New System.Drawing.Point(0, 170)
        Me.TabPedidos.Name = "TabPedidos"
        Me.TabPedidos.Size = New System.Drawing.Size(784, 370)
        Me.TabPedidos.TabIndex = 3
        Me.TabPedidos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageLineas, Me.TabPageDatosEconomicos, Me.TabPageEnvios, Me.TabPageSeguimiento, Me.TabPageAnotaciones, Me.TabPageSeguimiento2, Me.EDI})
        Me.TabPedidos.Text = "Seguimiento"
        Me.TabPedidos.UseThemes = True
        '
        'TabPageLineas
        '
        Me.TabPageLineas.Controls.Add(Me.Panel1)
        Me.TabPageLineas.Controls.Add(Me.gridLineaPedido)
        Me.TabPageLineas.Key = "Lineas"
        Me.TabPageLineas.Location = New System.Drawing.Point(1, 21)
        Me.TabPageLineas.Name = "TabPageLineas"
        Me.TabPageLineas.Size = New System.Drawing.Size(782, 348)
        Me.TabPageLineas.TabStop = True
        Me.TabPageLineas.Text = "Líneas"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ulAbreviaturaMoneda)
        Me.Panel1.Controls.Add(Me.chkPendientes)
        Me.Panel1.Controls.Add(Me.lblImporteTotal)
        Me.Panel1.Controls.Add(Me.txtImporteTotal)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 316)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(782, 32)
        Me.Panel1.TabIndex = 14
        '
        'ulAbreviaturaMoneda
        '
        Me.TryDataBinding(Me.ulAbreviaturaMoneda, New System.Windows.Forms.Binding("Text", Me.advIDMoneda, "Abreviatura", True))
        Me.ulAbreviaturaMoneda.Location = New System.Drawing.Point(743, 5)
        Me.ulAbreviaturaMoneda.Name = "ulAbreviaturaMoneda"
        Me.ulAbreviaturaMoneda.Size = New System.Drawing.Size(33, 21)
        Me.ulAbreviaturaMoneda.TabIndex = 51
        Me.ulAbreviaturaMoneda.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ulAbreviaturaMoneda.UseMnemonic = False
        '
        'chkPendientes
        '
        Me.chkPendientes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkPendientes.Checked = True
        Me.chkPendientes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPendientes.Location = New System.Drawing.Point(8, 7)
        Me.chkPendientes.Name = "chkPendientes"
        Me.chkPendientes.Size = New System.Drawing.Size(326, 16)
        Me.chkPendientes.TabIndex = 50
        Me.chkPendientes.Text = "Ver sólo líneas pendientes de servir"
        '
        'lblImporteTotal
        '
        Me.lblImporteTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblImporteTotal.Location = New System.Drawing.Point(536, 8)
        Me.lblImporteTotal.Name = "lblImporteTotal"
        Me.lblImporteTotal.Size = New System.Drawing.Size(82, 13)
        Me.lblImporteTotal.TabIndex = 49
        Me.lblImporteTotal.Text = "Importe total"
        '
        'txtImporteTotal
        '
        Me.txtImporteTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.txtImporteTotal, New System.Windows.Forms.Binding("Value", Me, "ImpTotal", True))
        Me.txtImporteTotal.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteTotal.Enabled = False
        Me.txtImporteTotal.Location = New System.Drawing.Point(623, 5)
        Me.txtImporteTotal.Name = "txtImporteTotal"
        Me.txtImporteTotal.Size = New System.Drawing.Size(114, 21)
        Me.txtImporteTotal.TabIndex = 45
        '
        'gridLineaPedido
        '
        advArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Revision", "Revision"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IdLineaOfertaDetalle", "IdLineaOfertaDetalle")}), "advArticulo")
        advArticuloCliente = New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("RefCliente", "ArticuloCliente", "RefCliente", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDArticulo", "IDArticulo")}), "advArticuloCliente")
        advAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAlmacen", "Almacen", "IDAlmacen")
        advTipoIva = New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoIva", "TipoIVA", "IDTipoIva")
        advPlanContable = New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CContable", "PlanContable", "IdCContable")
        advUdMedida = New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUdMedida", "UdMedida", "IDUdMedida")
        advOfertaComercialDetalle = New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDLineaOfertaDetalle", "OfertaComercialDetalle", "IDLineaOfertaDetalle")
        advCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentroGestion", "CentroGestion", "IDCentroGestion")
        advTipoLinea = New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoLinea", "TipoLinea", "IDTipoLinea")
        advUDMedidaExp = New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUDExpedicion", "UDMedida", "IDUDMedida", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescUDMedida", "DescUDMedida")}))
        Me.gridLineaPedido.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {advArticulo, advArticuloCliente, advAlmacen, advTipoIva, advPlanContable, advUdMedida, advOfertaComercialDetalle, advCentroGestion, advTipoLinea, advUDMedidaExp})
        Me.gridLineaPedido.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        JanusLayoutReference1.Instance = CType(resources.GetObject("gridLineaPedido_DesignTimeLayout_Reference_0.Instance"), Object)
        JanusLayoutReference2.Instance = CType(resources.GetObject("gridLineaPedido_DesignTimeLayout_Reference_1.Instance"), Object)
        JanusLayoutReference3.Instance = CType(resources.GetObject("gridLineaPedido_DesignTimeLayout_Reference_2.Instance"), Object)
        JanusLayoutReference4.Instance = CType(resources.GetObject("gridLineaPedido_DesignTimeLayout_Reference_3.Instance"), Object)
        JanusLayoutReference5.Instance = CType(resources.GetObject("gridLineaPedido_DesignTimeLayout_Reference_4.Instance"), Object)
        JanusLayoutReference6.Instance = CType(resources.GetObject("gridLineaPedido_DesignTimeLayout_Reference_5.Instance"), Object)
        JanusLayoutReference7.Instance = CType(resources.GetObject("gridLineaPedido_DesignTimeLayout_Reference_6.Instance"), Object)
        JanusLayoutReference8.Instance = CType(resources.GetObject("gridLineaPedido_DesignTimeLayout_Reference_7.Instance"), Object)
        JanusLayoutReference9.Instance = CType(resources.GetObject("gridLineaPedido_DesignTimeLayout_Reference_8.Instance"), Object)
        JanusLayoutReference10.Instance = CType(resources.GetObject("gridLineaPedido_DesignTimeLayout_Reference_9.Instance"), Object)
        GridEXRoot.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1, JanusLayoutReference2, JanusLayoutReference3, JanusLayoutReference4, JanusLayoutReference5, JanusLayoutReference6, JanusLayoutReference7, JanusLayoutReference8, JanusLayoutReference9, JanusLayoutReference10})
        GridEXRoot.LayoutString = resources.GetString("gridLineaPedido_DesignTimeLayout.LayoutString")
        Me.gridLineaPedido.DesignTimeLayout = GridEXRoot
        Me.gridLineaPedido.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.gridLineaPedido.EntityName = "PedidoVentaLinea"
        Me.gridLineaPedido.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.gridLineaPedido.FrozenColumns = 5
        Me.gridLineaPedido.ImageList = Me.ImageList1
        Me.gridLineaPedido.Location = New System.Drawing.Point(0, 0)
        Me.gridLineaPedido.Name = "gridLineaPedido"
        Me.gridLineaPedido.PrimaryDataFields = "IDPedido"
        Me.gridLineaPedido.SecondaryDataFields = "IDPedido"
        Me.gridLineaPedido.Size = New System.Drawing.Size(784, 315)
        Me.gridLineaPedido.TabIndex = 13
        Me.gridLineaPedido.ViewName = "VFrmMntoPedidoVentaLinea"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "note_edit.ico")
        Me.ImageList1.Images.SetKeyName(3, "users4.ico")
        Me.ImageList1.Images.SetKeyName(4, "folders.ico")
        Me.ImageList1.Images.SetKeyName(5, "palette.ico")
        '
        'TabPageDatosEconomicos
        '
        Me.TabPageDatosEconomicos.Controls.Add(Me.Panel2)
        Me.TabPageDatosEconomicos.Controls.Add(Me.FraResumenEcomico)
        Me.TabPageDatosEconomicos.Key = "DatosEconomicos"
        Me.TabPageDatosEconomicos.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDatosEconomicos.Name = "TabPageDatosEconomicos"
        Me.TabPageDatosEconomicos.Size = New System.Drawing.Size(782, 348)
        Me.TabPageDatosEconomicos.TabStop = True
        Me.TabPageDatosEconomicos.Text = "Datos Económicos"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.FraValoracionPedido)
        Me.Panel2.Controls.Add(Me.FraCondicionesEconomicas)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(302, 348)
        Me.Panel2.TabIndex = 98
        '
        'FraValoracionPedido
        '
        Me.FraValoracionPedido.Controls.Add(Me.txtCambioB)
        Me.FraValoracionPedido.Controls.Add(Me.lblCambioB)
        Me.FraValoracionPedido.Controls.Add(Me.lblCambioA)
        Me.FraValoracionPedido.Controls.Add(Me.lblImporteA)
        Me.FraValoracionPedido.Controls.Add(Me.txtImporteA)
        Me.FraValoracionPedido.Controls.Add(Me.lblImporteB)
        Me.FraValoracionPedido.Controls.Add(Me.txtImporteB)
        Me.FraValoracionPedido.Controls.Add(Me.txtCambioA)
        Me.FraValoracionPedido.Controls.Add(Me.ulDescMonedaB)
        Me.FraValoracionPedido.Controls.Add(Me.ulDescMonedaA)
        Me.FraValoracionPedido.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraValoracionPedido.Location = New System.Drawing.Point(0, 149)
        Me.FraValoracionPedido.Name = "FraValoracionPedido"
        Me.FraValoracionPedido.Size = New System.Drawing.Size(302, 177)
        Me.FraValoracionPedido.TabIndex = 1
        Me.FraValoracionPedido.TabStop = False
        Me.FraValoracionPedido.Text = "Valoración Pedido"
        '
        'txtCambioB
        '
        Me.TryDataBinding(Me.txtCambioB, New System.Windows.Forms.Binding("Value", Me, "CambioB", True))
        Me.txtCambioB.DisabledBackColor = System.Drawing.Color.White
        Me.txtCambioB.Enabled = False
        Me.txtCambioB.Location = New System.Drawing.Point(75, 102)
        Me.txtCambioB.Name = "txtCambioB"
        Me.txtCambioB.Size = New System.Drawing.Size(92, 21)
        Me.txtCambioB.TabIndex = 135
        '
        'lblCambioB
        '
        Me.lblCambioB.Location = New System.Drawing.Point(8, 106)
        Me.lblCambioB.Name = "lblCambioB"
        Me.lblCambioB.Size = New System.Drawing.Size(63, 13)
        Me.lblCambioB.TabIndex = 44
        Me.lblCambioB.Text = "Cambio B"
        '
        'lblCambioA
        '
        Me.lblCambioA.Location = New System.Drawing.Point(8, 48)
        Me.lblCambioA.Name = "lblCambioA"
        Me.lblCambioA.Size = New System.Drawing.Size(63, 13)
        Me.lblCambioA.TabIndex = 45
        Me.lblCambioA.Text = "Cambio A"
        '
        'lblImporteA
        '
        Me.lblImporteA.Location = New System.Drawing.Point(91, 75)
        Me.lblImporteA.Name = "lblImporteA"
        Me.lblImporteA.Size = New System.Drawing.Size(96, 13)
        Me.lblImporteA.TabIndex = 48
        Me.lblImporteA.Text = "Importe Total A"
        '
        'txtImporteA
        '
        Me.TryDataBinding(Me.txtImporteA, New System.Windows.Forms.Binding("Value", Me, "ImpTotalA", True))
        Me.txtImporteA.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteA.Enabled = False
        Me.txtImporteA.Location = New System.Drawing.Point(197, 71)
        Me.txtImporteA.Name = "txtImporteA"
        Me.txtImporteA.Size = New System.Drawing.Size(92, 21)
        Me.txtImporteA.TabIndex = 24
        '
        'lblImporteB
        '
        Me.lblImporteB.Location = New System.Drawing.Point(91, 131)
        Me.lblImporteB.Name = "lblImporteB"
        Me.lblImporteB.Size = New System.Drawing.Size(96, 13)
        Me.lblImporteB.TabIndex = 49
        Me.lblImporteB.Text = "Importe Total B"
        '
        'txtImporteB
        '
        Me.TryDataBinding(Me.txtImporteB, New System.Windows.Forms.Binding("Value", Me, "ImpTotalB", True))
        Me.txtImporteB.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteB.Enabled = False
        Me.txtImporteB.Location = New System.Drawing.Point(197, 127)
        Me.txtImporteB.Name = "txtImporteB"
        Me.txtImporteB.Size = New System.Drawing.Size(92, 21)
        Me.txtImporteB.TabIndex = 23
        '
        'txtCambioA
        '
        Me.TryDataBinding(Me.txtCambioA, New System.Windows.Forms.Binding("Value", Me, "CambioA", True))
        Me.txtCambioA.DisabledBackColor = System.Drawing.Color.White
        Me.txtCambioA.Enabled = False
        Me.txtCambioA.Location = New System.Drawing.Point(75, 44)
        Me.txtCambioA.Name = "txtCambioA"
        Me.txtCambioA.Size = New System.Drawing.Size(92, 21)
        Me.txtCambioA.TabIndex = 134
        '
        'ulDescMonedaB
        '
        Me.ulDescMonedaB.Location = New System.Drawing.Point(173, 102)
        Me.ulDescMonedaB.Name = "ulDescMonedaB"
        Me.ulDescMonedaB.Size = New System.Drawing.Size(117, 21)
        Me.ulDescMonedaB.TabIndex = 135
        Me.ulDescMonedaB.UseMnemonic = False
        '
        'ulDescMonedaA
        '
        Me.ulDescMonedaA.Location = New System.Drawing.Point(173, 44)
        Me.ulDescMonedaA.Name = "ulDescMonedaA"
        Me.ulDescMonedaA.Size = New System.Drawing.Size(117, 21)
        Me.ulDescMonedaA.TabIndex = 134
        Me.ulDescMonedaA.UseMnemonic = False
        '
        'FraCondicionesEconomicas
        '
        Me.FraCondicionesEconomicas.Controls.Add(Me.LblBancoCliente)
        Me.FraCondicionesEconomicas.Controls.Add(Me.UlblBancoCliente)
        Me.FraCondicionesEconomicas.Controls.Add(Me.AdvBancoCliente)
        Me.FraCondicionesEconomicas.Controls.Add(Me.lblCondicionPago)
        Me.FraCondicionesEconomicas.Controls.Add(Me.ulDescCondicionPago)
        Me.FraCondicionesEconomicas.Controls.Add(Me.advIDCondicionPago)
        Me.FraCondicionesEconomicas.Controls.Add(Me.lblFormaPago)
        Me.FraCondicionesEconomicas.Controls.Add(Me.ulDescFormaPago)
        Me.FraCondicionesEconomicas.Controls.Add(Me.advIDFormaPago)
        Me.FraCondicionesEconomicas.Controls.Add(Me.lblMoneda)
        Me.FraCondicionesEconomicas.Controls.Add(Me.ulDescMoneda)
        Me.FraCondicionesEconomicas.Controls.Add(Me.advIDMoneda)
        Me.FraCondicionesEconomicas.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraCondicionesEconomicas.Location = New System.Drawing.Point(0, 0)
        Me.FraCondicionesEconomicas.Name = "FraCondicionesEconomicas"
        Me.FraCondicionesEconomicas.Size = New System.Drawing.Size(302, 149)
        Me.FraCondicionesEconomicas.TabIndex = 0
        Me.FraCondicionesEconomicas.TabStop = False
        Me.FraCondicionesEconomicas.Text = "Condiciones Económicas"
        '
        'LblBancoCliente
        '
        Me.LblBancoCliente.Location = New System.Drawing.Point(8, 117)
        Me.LblBancoCliente.Name = "LblBancoCliente"
        Me.LblBancoCliente.Size = New System.Drawing.Size(86, 13)
        Me.LblBancoCliente.TabIndex = 23
        Me.LblBancoCliente.Text = "Banco Cliente"
        '
        'UlblBancoCliente
        '
        Me.TryDataBinding(Me.UlblBancoCliente, New System.Windows.Forms.Binding("Text", Me.AdvBancoCliente, "DescBanco", True))
        Me.UlblBancoCliente.Location = New System.Drawing.Point(136, 113)
        Me.UlblBancoCliente.Name = "UlblBancoCliente"
        Me.UlblBancoCliente.Size = New System.Drawing.Size(154, 23)
        Me.UlblBancoCliente.TabIndex = 24
        Me.UlblBancoCliente.UseMnemonic = False
        '
        'AdvBancoCliente
        '
        Me.TryDataBinding(Me.AdvBancoCliente, New System.Windows.Forms.Binding("Text", Me, "IDClienteBanco", True))
        Me.AdvBancoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvBancoCliente.EntityName = "ClienteBanco"
        Me.AdvBancoCliente.Location = New System.Drawing.Point(64, 113)
        Me.AdvBancoCliente.Name = "AdvBancoCliente"
        Me.AdvBancoCliente.PrimaryDataFields = "IDClienteBanco"
        Me.AdvBancoCliente.SecondaryDataFields = "IDClienteBanco"
        Me.AdvBancoCliente.Size = New System.Drawing.Size(66, 23)
        Me.AdvBancoCliente.TabIndex = 25
        Me.AdvBancoCliente.ViewName = "vfrmMntoClienteBanco"
        '
        'lblCondicionPago
        '
        Me.lblCondicionPago.Location = New System.Drawing.Point(8, 91)
        Me.lblCondicionPago.Name = "lblCondicionPago"
        Me.lblCondicionPago.Size = New System.Drawing.Size(52, 13)
        Me.lblCondicionPago.TabIndex = 0
        Me.lblCondicionPago.Text = "C. Pago"
        '
        'ulDescCondicionPago
        '
        Me.TryDataBinding(Me.ulDescCondicionPago, New System.Windows.Forms.Binding("Text", Me.advIDCondicionPago, "DescCondicionPago", True))
        Me.ulDescCondicionPago.Location = New System.Drawing.Point(136, 87)
        Me.ulDescCondicionPago.Name = "ulDescCondicionPago"
        Me.ulDescCondicionPago.Size = New System.Drawing.Size(154, 23)
        Me.ulDescCondicionPago.TabIndex = 1
        Me.ulDescCondicionPago.UseMnemonic = False
        '
        'advIDCondicionPago
        '
        Me.TryDataBinding(Me.advIDCondicionPago, New System.Windows.Forms.Binding("Text", Me, "IDCondicionPago", True))
        Me.advIDCondicionPago.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCondicionPago.EntityName = "CondicionPago"
        Me.advIDCondicionPago.Location = New System.Drawing.Point(64, 87)
        Me.advIDCondicionPago.Name = "advIDCondicionPago"
        Me.advIDCondicionPago.PrimaryDataFields = "IDCondicionPago"
        Me.advIDCondicionPago.SecondaryDataFields = "IDCondicionPago"
        Me.advIDCondicionPago.Size = New System.Drawing.Size(66, 23)
        Me.advIDCondicionPago.TabIndex = 2
        Me.advIDCondicionPago.ViewName = "tbMaestroCondicionPago"
        '
        'lblFormaPago
        '
        Me.lblFormaPago.Location = New System.Drawing.Point(8, 65)
        Me.lblFormaPago.Name = "lblFormaPago"
        Me.lblFormaPago.Size = New System.Drawing.Size(47, 13)
        Me.lblFormaPago.TabIndex = 16
        Me.lblFormaPago.Text = "F. Pago"
        '
        'ulDescFormaPago
        '
        Me.TryDataBinding(Me.ulDescFormaPago, New System.Windows.Forms.Binding("Text", Me.advIDFormaPago, "DescFormaPago", True))
        Me.ulDescFormaPago.Location = New System.Drawing.Point(136, 61)
        Me.ulDescFormaPago.Name = "ulDescFormaPago"
        Me.ulDescFormaPago.Size = New System.Drawing.Size(154, 23)
        Me.ulDescFormaPago.TabIndex = 17
        Me.ulDescFormaPago.UseMnemonic = False
        '
        'advIDFormaPago
        '
        Me.TryDataBinding(Me.advIDFormaPago, New System.Windows.Forms.Binding("Text", Me, "IDFormaPago", True))
        Me.advIDFormaPago.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFormaPago.EntityName = "FormaPago"
        Me.advIDFormaPago.Location = New System.Drawing.Point(64, 61)
        Me.advIDFormaPago.Name = "advIDFormaPago"
        Me.advIDFormaPago.PrimaryDataFields = "IDFormaPago"
        Me.advIDFormaPago.SecondaryDataFields = "IDFormaPago"
        Me.advIDFormaPago.Size = New System.Drawing.Size(66, 23)
        Me.advIDFormaPago.TabIndex = 1
        Me.advIDFormaPago.ViewName = "tbMaestroFormaPago"
        '
        'lblMoneda
        '
        Me.lblMoneda.Location = New System.Drawing.Point(8, 39)
        Me.lblMoneda.Name = "lblMoneda"
        Me.lblMoneda.Size = New System.Drawing.Size(51, 13)
        Me.lblMoneda.TabIndex = 18
        Me.lblMoneda.Text = "Moneda"
        '
        'ulDescMoneda
        '
        Me.TryDataBinding(Me.ulDescMoneda, New System.Windows.Forms.Binding("Text", Me.advIDMoneda, "DescMoneda", True))
        Me.ulDescMoneda.Location = New System.Drawing.Point(136, 35)
        Me.ulDescMoneda.Name = "ulDescMoneda"
        Me.ulDescMoneda.Size = New System.Drawing.Size(154, 23)
        Me.ulDescMoneda.TabIndex = 19
        Me.ulDescMoneda.UseMnemonic = False
        '
        'advIDMoneda
        '
        Me.TryDataBinding(Me.advIDMoneda, New System.Windows.Forms.Binding("Text", Me, "IDMoneda", True))
        Me.advIDMoneda.DisabledBackColor = System.Drawing.Color.White
        Me.advIDMoneda.EntityName = "Moneda"
        Me.advIDMoneda.Location = New System.Drawing.Point(64, 35)
        Me.advIDMoneda.Name = "advIDMoneda"
        Me.advIDMoneda.PrimaryDataFields = "IDMoneda"
        Me.advIDMoneda.SecondaryDataFields = "IDMoneda"
        Me.advIDMoneda.Size = New System.Drawing.Size(66, 23)
        Me.advIDMoneda.TabIndex = 0
        Me.advIDMoneda.ViewName = "tbMaestroMoneda"
        '
        'FraResumenEcomico
        '
        Me.FraResumenEcomico.Controls.Add(Me.UiGroupBox1)
        Me.FraResumenEcomico.Controls.Add(Me.Line3)
        Me.FraResumenEcomico.Controls.Add(Me.lblImpTotal)
        Me.FraResumenEcomico.Controls.Add(Me.lblPorcRecFinan)
        Me.FraResumenEcomico.Controls.Add(Me.lblPorcDtoPedido)
        Me.FraResumenEcomico.Controls.Add(Me.lblPorcDtoProntoPago)
        Me.FraResumenEcomico.Controls.Add(Me.lblImpTotalConRetencion)
        Me.FraResumenEcomico.Controls.Add(Me.txtImpTotalConRetencion)
        Me.FraResumenEcomico.Controls.Add(Me.lblDtoPedido)
        Me.FraResumenEcomico.Controls.Add(Me.txtDtoPedido)
        Me.FraResumenEcomico.Controls.Add(Me.lblImpRecFinan)
        Me.FraResumenEcomico.Controls.Add(Me.txtImpRecFinan)
        Me.FraResumenEcomico.Controls.Add(Me.lblRecFinan)
        Me.FraResumenEcomico.Controls.Add(Me.txtRecFinan)
        Me.FraResumenEcomico.Controls.Add(Me.lblIVA)
        Me.FraResumenEcomico.Controls.Add(Me.txtIVA)
        Me.FraResumenEcomico.Controls.Add(Me.lblImpREMon)
        Me.FraResumenEcomico.Controls.Add(Me.txtImpREMon)
        Me.FraResumenEcomico.Controls.Add(Me.txtImpTotal)
        Me.FraResumenEcomico.Controls.Add(Me.lblImpLinMon)
        Me.FraResumenEcomico.Controls.Add(Me.txtImporte)
        Me.FraResumenEcomico.Controls.Add(Me.lblBaseImpMon)
        Me.FraResumenEcomico.Controls.Add(Me.txtBaseImpMon)
        Me.FraResumenEcomico.Controls.Add(Me.lblDtoProntoPago)
        Me.FraResumenEcomico.Controls.Add(Me.txtDtoProntoPago)
        Me.FraResumenEcomico.Dock = System.Windows.Forms.DockStyle.Right
        Me.FraResumenEcomico.Location = New System.Drawing.Point(302, 0)
        Me.FraResumenEcomico.Name = "FraResumenEcomico"
        Me.FraResumenEcomico.Size = New System.Drawing.Size(480, 348)
        Me.FraResumenEcomico.TabIndex = 2
        Me.FraResumenEcomico.TabStop = False
        Me.FraResumenEcomico.Text = "Resumen económico"
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Location = New System.Drawing.Point(204, 166)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(252, 3)
        Me.UiGroupBox1.TabIndex = 135
        '
        'Line3
        '
        Me.Line3.Location = New System.Drawing.Point(204, 62)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(252, 1)
        Me.Line3.TabIndex = 134
        '
        'lblImpTotal
        '
        Me.lblImpTotal.Location = New System.Drawing.Point(204, 173)
        Me.lblImpTotal.Name = "lblImpTotal"
        Me.lblImpTotal.Size = New System.Drawing.Size(84, 13)
        Me.lblImpTotal.TabIndex = 133
        Me.lblImpTotal.Text = "Importe Total"
        '
        'lblPorcRecFinan
        '
        Me.lblPorcRecFinan.Location = New System.Drawing.Point(180, 140)
        Me.lblPorcRecFinan.Name = "lblPorcRecFinan"
        Me.lblPorcRecFinan.Size = New System.Drawing.Size(19, 13)
        Me.lblPorcRecFinan.TabIndex = 130
        Me.lblPorcRecFinan.Text = "%"
        '
        'lblPorcDtoPedido
        '
        Me.lblPorcDtoPedido.Location = New System.Drawing.Point(180, 65)
        Me.lblPorcDtoPedido.Name = "lblPorcDtoPedido"
        Me.lblPorcDtoPedido.Size = New System.Drawing.Size(19, 13)
        Me.lblPorcDtoPedido.TabIndex = 131
        Me.lblPorcDtoPedido.Text = "%"
        '
        'lblPorcDtoProntoPago
        '
        Me.lblPorcDtoProntoPago.Location = New System.Drawing.Point(180, 86)
        Me.lblPorcDtoProntoPago.Name = "lblPorcDtoProntoPago"
        Me.lblPorcDtoProntoPago.Size = New System.Drawing.Size(19, 13)
        Me.lblPorcDtoProntoPago.TabIndex = 132
        Me.lblPorcDtoProntoPago.Text = "%"
        '
        'lblImpTotalConRetencion
        '
        Me.lblImpTotalConRetencion.Location = New System.Drawing.Point(204, 197)
        Me.lblImpTotalConRetencion.Name = "lblImpTotalConRetencion"
        Me.lblImpTotalConRetencion.Size = New System.Drawing.Size(34, 13)
        Me.lblImpTotalConRetencion.TabIndex = 118
        Me.lblImpTotalConRetencion.Text = "Total"
        '
        'txtImpTotalConRetencion
        '
        Me.txtImpTotalConRetencion.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.txtImpTotalConRetencion.DisabledBackColor = System.Drawing.Color.White
        Me.txtImpTotalConRetencion.Enabled = False
        Me.txtImpTotalConRetencion.Location = New System.Drawing.Point(308, 197)
        Me.txtImpTotalConRetencion.Name = "txtImpTotalConRetencion"
        Me.txtImpTotalConRetencion.Size = New System.Drawing.Size(144, 19)
        Me.txtImpTotalConRetencion.TabIndex = 110
        '
        'lblDtoPedido
        '
        Me.lblDtoPedido.Location = New System.Drawing.Point(26, 65)
        Me.lblDtoPedido.Name = "lblDtoPedido"
        Me.lblDtoPedido.Size = New System.Drawing.Size(73, 13)
        Me.lblDtoPedido.TabIndex = 119
        Me.lblDtoPedido.Text = "Dto. Pedido"
        '
        'txtDtoPedido
        '
        Me.txtDtoPedido.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.TryDataBinding(Me.txtDtoPedido, New System.Windows.Forms.Binding("Value", Me, "DtoPedido", True))
        Me.txtDtoPedido.DisabledBackColor = System.Drawing.Color.White
        Me.txtDtoPedido.Location = New System.Drawing.Point(104, 63)
        Me.txtDtoPedido.Name = "txtDtoPedido"
        Me.txtDtoPedido.Size = New System.Drawing.Size(71, 19)
        Me.txtDtoPedido.TabIndex = 46
        '
        'lblImpRecFinan
        '
        Me.lblImpRecFinan.Location = New System.Drawing.Point(204, 141)
        Me.lblImpRecFinan.Name = "lblImpRecFinan"
        Me.lblImpRecFinan.Size = New System.Drawing.Size(101, 13)
        Me.lblImpRecFinan.TabIndex = 122
        Me.lblImpRecFinan.Text = "Imp. Rec. Finan."
        '
        'txtImpRecFinan
        '
        Me.txtImpRecFinan.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.TryDataBinding(Me.txtImpRecFinan, New System.Windows.Forms.Binding("Value", Me, "ImpRecFinan", True))
        Me.txtImpRecFinan.DisabledBackColor = System.Drawing.Color.White
        Me.txtImpRecFinan.Enabled = False
        Me.txtImpRecFinan.Location = New System.Drawing.Point(308, 141)
        Me.txtImpRecFinan.Name = "txtImpRecFinan"
        Me.txtImpRecFinan.Size = New System.Drawing.Size(128, 19)
        Me.txtImpRecFinan.TabIndex = 66
        '
        'lblRecFinan
        '
        Me.lblRecFinan.Location = New System.Drawing.Point(26, 144)
        Me.lblRecFinan.Name = "lblRecFinan"
        Me.lblRecFinan.Size = New System.Drawing.Size(70, 13)
        Me.lblRecFinan.TabIndex = 123
        Me.lblRecFinan.Text = "Rec. Finan."
        '
        'txtRecFinan
        '
        Me.txtRecFinan.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.TryDataBinding(Me.txtRecFinan, New System.Windows.Forms.Binding("Value", Me, "RecFinan", True))
        Me.txtRecFinan.DisabledBackColor = System.Drawing.Color.White
        Me.txtRecFinan.Enabled = False
        Me.txtRecFinan.Location = New System.Drawing.Point(104, 141)
        Me.txtRecFinan.Name = "txtRecFinan"
        Me.txtRecFinan.Size = New System.Drawing.Size(71, 19)
        Me.txtRecFinan.TabIndex = 48
        '
        'lblIVA
        '
        Me.lblIVA.Location = New System.Drawing.Point(204, 93)
        Me.lblIVA.Name = "lblIVA"
        Me.lblIVA.Size = New System.Drawing.Size(38, 13)
        Me.lblIVA.TabIndex = 124
        Me.lblIVA.Text = "I.V.A."
        '
        'txtIVA
        '
        Me.txtIVA.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.TryDataBinding(Me.txtIVA, New System.Windows.Forms.Binding("Value", Me, "ImpIva", True))
        Me.txtIVA.DisabledBackColor = System.Drawing.Color.White
        Me.txtIVA.Enabled = False
        Me.txtIVA.Location = New System.Drawing.Point(308, 93)
        Me.txtIVA.Name = "txtIVA"
        Me.txtIVA.Size = New System.Drawing.Size(128, 19)
        Me.txtIVA.TabIndex = 85
        '
        'lblImpREMon
        '
        Me.lblImpREMon.Location = New System.Drawing.Point(204, 117)
        Me.lblImpREMon.Name = "lblImpREMon"
        Me.lblImpREMon.Size = New System.Drawing.Size(30, 13)
        Me.lblImpREMon.TabIndex = 125
        Me.lblImpREMon.Text = "R.E."
        '
        'txtImpREMon
        '
        Me.txtImpREMon.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.TryDataBinding(Me.txtImpREMon, New System.Windows.Forms.Binding("Value", Me, "ImpRE", True))
        Me.txtImpREMon.DisabledBackColor = System.Drawing.Color.White
        Me.txtImpREMon.Enabled = False
        Me.txtImpREMon.Location = New System.Drawing.Point(308, 117)
        Me.txtImpREMon.Name = "txtImpREMon"
        Me.txtImpREMon.Size = New System.Drawing.Size(128, 19)
        Me.txtImpREMon.TabIndex = 86
        '
        'txtImpTotal
        '
        Me.txtImpTotal.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.TryDataBinding(Me.txtImpTotal, New System.Windows.Forms.Binding("Value", Me, "ImpTotal", True))
        Me.txtImpTotal.DisabledBackColor = System.Drawing.Color.White
        Me.txtImpTotal.Enabled = False
        Me.txtImpTotal.Location = New System.Drawing.Point(308, 173)
        Me.txtImpTotal.Name = "txtImpTotal"
        Me.txtImpTotal.Size = New System.Drawing.Size(144, 19)
        Me.txtImpTotal.TabIndex = 87
        '
        'lblImpLinMon
        '
        Me.lblImpLinMon.Location = New System.Drawing.Point(204, 39)
        Me.lblImpLinMon.Name = "lblImpLinMon"
        Me.lblImpLinMon.Size = New System.Drawing.Size(93, 13)
        Me.lblImpLinMon.TabIndex = 127
        Me.lblImpLinMon.Text = "Importe Líneas"
        '
        'txtImporte
        '
        Me.txtImporte.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.TryDataBinding(Me.txtImporte, New System.Windows.Forms.Binding("Value", Me, "ImpPedido", True))
        Me.txtImporte.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporte.Enabled = False
        Me.txtImporte.Location = New System.Drawing.Point(308, 39)
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.Size = New System.Drawing.Size(144, 19)
        Me.txtImporte.TabIndex = 88
        '
        'lblBaseImpMon
        '
        Me.lblBaseImpMon.Location = New System.Drawing.Point(204, 69)
        Me.lblBaseImpMon.Name = "lblBaseImpMon"
        Me.lblBaseImpMon.Size = New System.Drawing.Size(96, 13)
        Me.lblBaseImpMon.TabIndex = 128
        Me.lblBaseImpMon.Text = "Base Imponible"
        '
        'txtBaseImpMon
        '
        Me.txtBaseImpMon.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.TryDataBinding(Me.txtBaseImpMon, New System.Windows.Forms.Binding("Value", Me, "BaseImponible", True))
        Me.txtBaseImpMon.DisabledBackColor = System.Drawing.Color.White
        Me.txtBaseImpMon.Enabled = False
        Me.txtBaseImpMon.Location = New System.Drawing.Point(308, 69)
        Me.txtBaseImpMon.Name = "txtBaseImpMon"
        Me.txtBaseImpMon.Size = New System.Drawing.Size(144, 19)
        Me.txtBaseImpMon.TabIndex = 89
        '
        'lblDtoProntoPago
        '
        Me.lblDtoProntoPago.Location = New System.Drawing.Point(26, 90)
        Me.lblDtoProntoPago.Name = "lblDtoProntoPago"
        Me.lblDtoProntoPago.Size = New System.Drawing.Size(76, 13)
        Me.lblDtoProntoPago.TabIndex = 129
        Me.lblDtoProntoPago.Text = "Pronto Pago"
        '
        'txtDtoProntoPago
        '
        Me.txtDtoProntoPago.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.TryDataBinding(Me.txtDtoProntoPago, New System.Windows.Forms.Binding("Value", Me, "DtoProntoPago", True))
        Me.txtDtoProntoPago.DisabledBackColor = System.Drawing.Color.White
        Me.txtDtoProntoPago.Enabled = False
        Me.txtDtoProntoPago.Location = New System.Drawing.Point(104, 87)
        Me.txtDtoProntoPago.Name = "txtDtoProntoPago"
        Me.txtDtoProntoPago.Size = New System.Drawing.Size(71, 19)
        Me.txtDtoProntoPago.TabIndex = 47
        '
        'TabPageEnvios
        '
        Me.TabPageEnvios.Controls.Add(Me.FraDireccionFra)
        Me.TabPageEnvios.Controls.Add(Me.FraDirCliente)
        Me.TabPageEnvios.Controls.Add(Me.pnlEnviosTop)
        Me.TabPageEnvios.Key = "Envíos"
        Me.TabPageEnvios.Location = New System.Drawing.Point(1, 21)
        Me.TabPageEnvios.Name = "TabPageEnvios"
        Me.TabPageEnvios.Padding = New System.Windows.Forms.Padding(5, 3, 5, 5)
        Me.TabPageEnvios.Size = New System.Drawing.Size(782, 348)
        Me.TabPageEnvios.TabStop = True
        Me.TabPageEnvios.Text = "Envios"
        '
        'FraDireccionFra
        '
        Me.FraDireccionFra.Controls.Add(Me.ulFaxFra)
        Me.FraDireccionFra.Controls.Add(Me.ulTelefonoFra)
        Me.FraDireccionFra.Controls.Add(Me.ulProvinciaFra)
        Me.FraDireccionFra.Controls.Add(Me.ulPoblacionFra)
        Me.FraDireccionFra.Controls.Add(Me.ulCPClienteFra)
        Me.FraDireccionFra.Controls.Add(Me.ulDirClienteFra)
        Me.FraDireccionFra.Controls.Add(Me.ulRazonSocialClienteFra)
        Me.FraDireccionFra.Controls.Add(Me.ulCifClienteFra)
        Me.FraDireccionFra.Controls.Add(Me.advIDDirFra)
        Me.FraDireccionFra.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDireccionFra.Location = New System.Drawing.Point(5, 228)
        Me.FraDireccionFra.Name = "FraDireccionFra"
        Me.FraDireccionFra.Size = New System.Drawing.Size(772, 99)
        Me.FraDireccionFra.TabIndex = 3
        Me.FraDireccionFra.TabStop = False
        Me.FraDireccionFra.Text = "Dirección de envío de la Factura"
        '
        'ulFaxFra
        '
        Me.TryDataBinding(Me.ulFaxFra, New System.Windows.Forms.Binding("Text", Me.advIDDirFra, "Fax", True))
        Me.ulFaxFra.Location = New System.Drawing.Point(655, 68)
        Me.ulFaxFra.Name = "ulFaxFra"
        Me.ulFaxFra.Size = New System.Drawing.Size(112, 21)
        Me.ulFaxFra.TabIndex = 124
        Me.ulFaxFra.UseMnemonic = False
        '
        'ulTelefonoFra
        '
        Me.TryDataBinding(Me.ulTelefonoFra, New System.Windows.Forms.Binding("Text", Me.advIDDirFra, "Telefono", True))
        Me.ulTelefonoFra.Location = New System.Drawing.Point(655, 42)
        Me.ulTelefonoFra.Name = "ulTelefonoFra"
        Me.ulTelefonoFra.Size = New System.Drawing.Size(111, 21)
        Me.ulTelefonoFra.TabIndex = 123
        Me.ulTelefonoFra.UseMnemonic = False
        '
        'ulProvinciaFra
        '
        Me.TryDataBinding(Me.ulProvinciaFra, New System.Windows.Forms.Binding("Text", Me.advIDDirFra, "Provincia", True))
        Me.ulProvinciaFra.Location = New System.Drawing.Point(455, 68)
        Me.ulProvinciaFra.Name = "ulProvinciaFra"
        Me.ulProvinciaFra.Size = New System.Drawing.Size(192, 21)
        Me.ulProvinciaFra.TabIndex = 122
        Me.ulProvinciaFra.UseMnemonic = False
        '
        'ulPoblacionFra
        '
        Me.TryDataBinding(Me.ulPoblacionFra, New System.Windows.Forms.Binding("Text", Me.advIDDirFra, "Poblacion", True))
        Me.ulPoblacionFra.Location = New System.Drawing.Point(95, 68)
        Me.ulPoblacionFra.Name = "ulPoblacionFra"
        Me.ulPoblacionFra.Size = New System.Drawing.Size(354, 21)
        Me.ulPoblacionFra.TabIndex = 121
        Me.ulPoblacionFra.UseMnemonic = False
        '
        'ulCPClienteFra
        '
        Me.TryDataBinding(Me.ulCPClienteFra, New System.Windows.Forms.Binding("Text", Me.advIDDirFra, "CodPostal", True))
        Me.ulCPClienteFra.Location = New System.Drawing.Point(8, 68)
        Me.ulCPClienteFra.Name = "ulCPClienteFra"
        Me.ulCPClienteFra.Size = New System.Drawing.Size(80, 21)
        Me.ulCPClienteFra.TabIndex = 120
        Me.ulCPClienteFra.UseMnemonic = False
        '
        'ulDirClienteFra
        '
        Me.TryDataBinding(Me.ulDirClienteFra, New System.Windows.Forms.Binding("Text", Me.advIDDirFra, "Direccion", True))
        Me.ulDirClienteFra.Location = New System.Drawing.Point(8, 42)
        Me.ulDirClienteFra.Name = "ulDirClienteFra"
        Me.ulDirClienteFra.Size = New System.Drawing.Size(641, 21)
        Me.ulDirClienteFra.TabIndex = 119
        Me.ulDirClienteFra.UseMnemonic = False
        '
        'ulRazonSocialClienteFra
        '
        Me.TryDataBinding(Me.ulRazonSocialClienteFra, New System.Windows.Forms.Binding("Text", Me.advIDDirFra, "RazonSocial", True))
        Me.ulRazonSocialClienteFra.Location = New System.Drawing.Point(152, 16)
        Me.ulRazonSocialClienteFra.Name = "ulRazonSocialClienteFra"
        Me.ulRazonSocialClienteFra.Size = New System.Drawing.Size(614, 21)
        Me.ulRazonSocialClienteFra.TabIndex = 118
        Me.ulRazonSocialClienteFra.UseMnemonic = False
        '
        'ulCifClienteFra
        '
        Me.TryDataBinding(Me.ulCifClienteFra, New System.Windows.Forms.Binding("Text", Me.advIDDirFra, "CifCliente", True))
        Me.ulCifClienteFra.Location = New System.Drawing.Point(8, 16)
        Me.ulCifClienteFra.Name = "ulCifClienteFra"
        Me.ulCifClienteFra.Size = New System.Drawing.Size(136, 21)
        Me.ulCifClienteFra.TabIndex = 117
        Me.ulCifClienteFra.UseMnemonic = False
        '
        'advIDDirFra
        '
        Me.TryDataBinding(Me.advIDDirFra, New System.Windows.Forms.Binding("Value", Me, "IDDireccionFra", True))
        Me.advIDDirFra.DisabledBackColor = System.Drawing.Color.White
        Me.advIDDirFra.EntityName = "ClienteDireccion"
        Me.advIDDirFra.Location = New System.Drawing.Point(159, 18)
        Me.advIDDirFra.Name = "advIDDirFra"
        Me.advIDDirFra.PrimaryDataFields = "IDDireccionFra"
        Me.advIDDirFra.SecondaryDataFields = "IDDireccion"
        Me.advIDDirFra.Size = New System.Drawing.Size(121, 23)
        Me.advIDDirFra.TabIndex = 116
        Me.advIDDirFra.Visible = False
        '
        'FraDirCliente
        '
        Me.FraDirCliente.Controls.Add(Me.ulFaxEnvio)
        Me.FraDirCliente.Controls.Add(Me.ulTelefonoEnvio)
        Me.FraDirCliente.Controls.Add(Me.ulProvincia)
        Me.FraDirCliente.Controls.Add(Me.ulPoblacion)
        Me.FraDirCliente.Controls.Add(Me.ulCPCliente)
        Me.FraDirCliente.Controls.Add(Me.ulDirCliente)
        Me.FraDirCliente.Controls.Add(Me.ulRazonSocialCliente)
        Me.FraDirCliente.Controls.Add(Me.ulCIFCliente)
        Me.FraDirCliente.Controls.Add(Me.advIDDireccionEnvio)
        Me.FraDirCliente.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDirCliente.Location = New System.Drawing.Point(5, 132)
        Me.FraDirCliente.Name = "FraDirCliente"
        Me.FraDirCliente.Size = New System.Drawing.Size(772, 96)
        Me.FraDirCliente.TabIndex = 2
        Me.FraDirCliente.TabStop = False
        Me.FraDirCliente.Text = "Dirección de envío del Albarán"
        '
        'ulFaxEnvio
        '
        Me.TryDataBinding(Me.ulFaxEnvio, New System.Windows.Forms.Binding("Text", Me.advIDDireccionEnvio, "Fax", True))
        Me.ulFaxEnvio.Location = New System.Drawing.Point(655, 68)
        Me.ulFaxEnvio.Name = "ulFaxEnvio"
        Me.ulFaxEnvio.Size = New System.Drawing.Size(112, 21)
        Me.ulFaxEnvio.TabIndex = 68
        Me.ulFaxEnvio.UseMnemonic = False
        '
        'ulTelefonoEnvio
        '
        Me.TryDataBinding(Me.ulTelefonoEnvio, New System.Windows.Forms.Binding("Text", Me.advIDDireccionEnvio, "Telefono", True))
        Me.ulTelefonoEnvio.Location = New System.Drawing.Point(655, 42)
        Me.ulTelefonoEnvio.Name = "ulTelefonoEnvio"
        Me.ulTelefonoEnvio.Size = New System.Drawing.Size(111, 21)
        Me.ulTelefonoEnvio.TabIndex = 67
        Me.ulTelefonoEnvio.UseMnemonic = False
        '
        'ulProvincia
        '
        Me.TryDataBinding(Me.ulProvincia, New System.Windows.Forms.Binding("Text", Me.advIDDireccionEnvio, "Provincia", True))
        Me.ulProvincia.Location = New System.Drawing.Point(455, 68)
        Me.ulProvincia.Name = "ulProvincia"
        Me.ulProvincia.Size = New System.Drawing.Size(192, 21)
        Me.ulProvincia.TabIndex = 66
        Me.ulProvincia.UseMnemonic = False
        '
        'ulPoblacion
        '
        Me.TryDataBinding(Me.ulPoblacion, New System.Windows.Forms.Binding("Text", Me.advIDDireccionEnvio, "Poblacion", True))
        Me.ulPoblacion.Location = New System.Drawing.Point(95, 68)
        Me.ulPoblacion.Name = "ulPoblacion"
        Me.ulPoblacion.Size = New System.Drawing.Size(354, 21)
        Me.ulPoblacion.TabIndex = 65
        Me.ulPoblacion.UseMnemonic = False
        '
        'ulCPCliente
        '
        Me.TryDataBinding(Me.ulCPCliente, New System.Windows.Forms.Binding("Text", Me.advIDDireccionEnvio, "CodPostal", True))
        Me.ulCPCliente.Location = New System.Drawing.Point(8, 68)
        Me.ulCPCliente.Name = "ulCPCliente"
        Me.ulCPCliente.Size = New System.Drawing.Size(80, 21)
        Me.ulCPCliente.TabIndex = 64
        Me.ulCPCliente.UseMnemonic = False
        '
        'ulDirCliente
        '
        Me.TryDataBinding(Me.ulDirCliente, New System.Windows.Forms.Binding("Text", Me.advIDDireccionEnvio, "Direccion", True))
        Me.ulDirCliente.Location = New System.Drawing.Point(8, 42)
        Me.ulDirCliente.Name = "ulDirCliente"
        Me.ulDirCliente.Size = New System.Drawing.Size(641, 21)
        Me.ulDirCliente.TabIndex = 63
        Me.ulDirCliente.UseMnemonic = False
        '
        'ulRazonSocialCliente
        '
        Me.TryDataBinding(Me.ulRazonSocialCliente, New System.Windows.Forms.Binding("Text", Me.advIDDireccionEnvio, "RazonSocial", True))
        Me.ulRazonSocialCliente.Location = New System.Drawing.Point(152, 16)
        Me.ulRazonSocialCliente.Name = "ulRazonSocialCliente"
        Me.ulRazonSocialCliente.Size = New System.Drawing.Size(615, 21)
        Me.ulRazonSocialCliente.TabIndex = 62
        Me.ulRazonSocialCliente.UseMnemonic = False
        '
        'ulCIFCliente
        '
        Me.TryDataBinding(Me.ulCIFCliente, New System.Windows.Forms.Binding("Text", Me.advIDDireccionEnvio, "CifCliente", True))
        Me.ulCIFCliente.Location = New System.Drawing.Point(8, 16)
        Me.ulCIFCliente.Name = "ulCIFCliente"
        Me.ulCIFCliente.Size = New System.Drawing.Size(136, 21)
        Me.ulCIFCliente.TabIndex = 61
        Me.ulCIFCliente.UseMnemonic = False
        '
        'advIDDireccionEnvio
        '
        Me.TryDataBinding(Me.advIDDireccionEnvio, New System.Windows.Forms.Binding("Value", Me, "IDDireccionEnvio", True))
        Me.advIDDireccionEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.advIDDireccionEnvio.EntityName = "ClienteDireccion"
        Me.advIDDireccionEnvio.Location = New System.Drawing.Point(326, 37)
        Me.advIDDireccionEnvio.Name = "advIDDireccionEnvio"
        Me.advIDDireccionEnvio.PrimaryDataFields = "IDDireccionEnvio"
        Me.advIDDireccionEnvio.SecondaryDataFields = "IDDireccion"
        Me.advIDDireccionEnvio.Size = New System.Drawing.Size(121, 23)
        Me.advIDDireccionEnvio.TabIndex = 115
        Me.advIDDireccionEnvio.Visible = False
        '
        'pnlEnviosTop
        '
        Me.pnlEnviosTop.Controls.Add(Me.FraPesos)
        Me.pnlEnviosTop.Controls.Add(Me.FraCondicionesEnvio)
        Me.pnlEnviosTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlEnviosTop.Location = New System.Drawing.Point(5, 3)
        Me.pnlEnviosTop.Name = "pnlEnviosTop"
        Me.pnlEnviosTop.Size = New System.Drawing.Size(772, 129)
        Me.pnlEnviosTop.TabIndex = 2
        '
        'FraPesos
        '
        Me.FraPesos.Controls.Add(Me.lblPesoBruto)
        Me.FraPesos.Controls.Add(Me.lblPesoNeto)
        Me.FraPesos.Controls.Add(Me.txtPBruto)
        Me.FraPesos.Controls.Add(Me.txtPNeto)
        Me.FraPesos.Dock = System.Windows.Forms.DockStyle.Right
        Me.FraPesos.Location = New System.Drawing.Point(529, 0)
        Me.FraPesos.Name = "FraPesos"
        Me.FraPesos.Size = New System.Drawing.Size(243, 129)
        Me.FraPesos.TabIndex = 1
        Me.FraPesos.TabStop = False
        Me.FraPesos.Text = "Pesos"
        '
        'lblPesoBruto
        '
        Me.lblPesoBruto.Location = New System.Drawing.Point(24, 70)
        Me.lblPesoBruto.Name = "lblPesoBruto"
        Me.lblPesoBruto.Size = New System.Drawing.Size(69, 13)
        Me.lblPesoBruto.TabIndex = 93
        Me.lblPesoBruto.Text = "Peso Bruto"
        '
        'lblPesoNeto
        '
        Me.lblPesoNeto.Location = New System.Drawing.Point(24, 46)
        Me.lblPesoNeto.Name = "lblPesoNeto"
        Me.lblPesoNeto.Size = New System.Drawing.Size(64, 13)
        Me.lblPesoNeto.TabIndex = 92
        Me.lblPesoNeto.Text = "Peso Neto"
        '
        'txtPBruto
        '
        Me.TryDataBinding(Me.txtPBruto, New System.Windows.Forms.Binding("Value", Me, "PBruto", True))
        Me.txtPBruto.DisabledBackColor = System.Drawing.Color.White
        Me.txtPBruto.Enabled = False
        Me.txtPBruto.Location = New System.Drawing.Point(99, 66)
        Me.txtPBruto.Name = "txtPBruto"
        Me.txtPBruto.Size = New System.Drawing.Size(120, 21)
        Me.txtPBruto.TabIndex = 1
        '
        'txtPNeto
        '
        Me.TryDataBinding(Me.txtPNeto, New System.Windows.Forms.Binding("Value", Me, "PNeto", True))
        Me.txtPNeto.DisabledBackColor = System.Drawing.Color.White
        Me.txtPNeto.Enabled = False
        Me.txtPNeto.Location = New System.Drawing.Point(99, 42)
        Me.txtPNeto.Name = "txtPNeto"
        Me.txtPNeto.Size = New System.Drawing.Size(120, 21)
        Me.txtPNeto.TabIndex = 0
        '
        'FraCondicionesEnvio
        '
        Me.FraCondicionesEnvio.Controls.Add(Me.ulDescModoTransporte)
        Me.FraCondicionesEnvio.Controls.Add(Me.lblAlmacenEnvio)
        Me.FraCondicionesEnvio.Controls.Add(Me.txtIDAlmacenEnvio)
        Me.FraCondicionesEnvio.Controls.Add(Me.lblFormaEnvio)
        Me.FraCondicionesEnvio.Controls.Add(Me.ulDescFormaEnvio)
        Me.FraCondicionesEnvio.Controls.Add(Me.advIDFormaEnvio)
        Me.FraCondicionesEnvio.Controls.Add(Me.lblCondicionEnvio)
        Me.FraCondicionesEnvio.Controls.Add(Me.ulDescCondicionEnvio)
        Me.FraCondicionesEnvio.Controls.Add(Me.advIDCondicionEnvio)
        Me.FraCondicionesEnvio.Controls.Add(Me.advIDModoTransporte)
        Me.FraCondicionesEnvio.Controls.Add(Me.lblModoTransporte)
        Me.FraCondicionesEnvio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraCondicionesEnvio.Location = New System.Drawing.Point(0, 0)
        Me.FraCondicionesEnvio.Name = "FraCondicionesEnvio"
        Me.FraCondicionesEnvio.Size = New System.Drawing.Size(772, 129)
        Me.FraCondicionesEnvio.TabIndex = 0
        Me.FraCondicionesEnvio.TabStop = False
        Me.FraCondicionesEnvio.Text = "Condiciones de Envío"
        '
        'ulDescModoTransporte
        '
        Me.TryDataBinding(Me.ulDescModoTransporte, New System.Windows.Forms.Binding("Text", Me.advIDModoTransporte, "DescModoTransporte", True))
        Me.ulDescModoTransporte.Location = New System.Drawing.Point(232, 20)
        Me.ulDescModoTransporte.Name = "ulDescModoTransporte"
        Me.ulDescModoTransporte.Size = New System.Drawing.Size(282, 23)
        Me.ulDescModoTransporte.TabIndex = 104
        Me.ulDescModoTransporte.UseMnemonic = False
        '
        'lblAlmacenEnvio
        '
        Me.lblAlmacenEnvio.Location = New System.Drawing.Point(11, 102)
        Me.lblAlmacenEnvio.Name = "lblAlmacenEnvio"
        Me.lblAlmacenEnvio.Size = New System.Drawing.Size(109, 13)
        Me.lblAlmacenEnvio.TabIndex = 103
        Me.lblAlmacenEnvio.Text = "Almacén de Envío"
        '
        'txtIDAlmacenEnvio
        '
        Me.TryDataBinding(Me.txtIDAlmacenEnvio, New System.Windows.Forms.Binding("Text", Me.advIDDireccionEnvio, "IDAlmacen", True))
        Me.txtIDAlmacenEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDAlmacenEnvio.Enabled = False
        Me.txtIDAlmacenEnvio.Location = New System.Drawing.Point(131, 98)
        Me.txtIDAlmacenEnvio.Name = "txtIDAlmacenEnvio"
        Me.txtIDAlmacenEnvio.Size = New System.Drawing.Size(95, 21)
        Me.txtIDAlmacenEnvio.TabIndex = 102
        '
        'lblFormaEnvio
        '
        Me.lblFormaEnvio.Location = New System.Drawing.Point(11, 77)
        Me.lblFormaEnvio.Name = "lblFormaEnvio"
        Me.lblFormaEnvio.Size = New System.Drawing.Size(96, 13)
        Me.lblFormaEnvio.TabIndex = 100
        Me.lblFormaEnvio.Text = "Forma de Envío"
        '
        'ulDescFormaEnvio
        '
        Me.TryDataBinding(Me.ulDescFormaEnvio, New System.Windows.Forms.Binding("Text", Me.advIDFormaEnvio, "DescFormaEnvio", True))
        Me.ulDescFormaEnvio.Location = New System.Drawing.Point(232, 72)
        Me.ulDescFormaEnvio.Name = "ulDescFormaEnvio"
        Me.ulDescFormaEnvio.Size = New System.Drawing.Size(282, 23)
        Me.ulDescFormaEnvio.TabIndex = 101
        Me.ulDescFormaEnvio.UseMnemonic = False
        '
        'advIDFormaEnvio
        '
        Me.TryDataBinding(Me.advIDFormaEnvio, New System.Windows.Forms.Binding("Text", Me, "IDFormaEnvio", True))
        Me.advIDFormaEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFormaEnvio.EntityName = "FormaEnvio"
        Me.advIDFormaEnvio.Location = New System.Drawing.Point(131, 72)
        Me.advIDFormaEnvio.Name = "advIDFormaEnvio"
        Me.advIDFormaEnvio.PrimaryDataFields = "IDFormaEnvio"
        Me.advIDFormaEnvio.SecondaryDataFields = "IDFormaEnvio"
        Me.advIDFormaEnvio.Size = New System.Drawing.Size(95, 23)
        Me.advIDFormaEnvio.TabIndex = 2
        Me.advIDFormaEnvio.ViewName = "tbMaestroFormaEnvio"
        '
        'lblCondicionEnvio
        '
        Me.lblCondicionEnvio.Location = New System.Drawing.Point(11, 51)
        Me.lblCondicionEnvio.Name = "lblCondicionEnvio"
        Me.lblCondicionEnvio.Size = New System.Drawing.Size(116, 13)
        Me.lblCondicionEnvio.TabIndex = 97
        Me.lblCondicionEnvio.Text = "Condición de Envío"
        '
        'ulDescCondicionEnvio
        '
        Me.TryDataBinding(Me.ulDescCondicionEnvio, New System.Windows.Forms.Binding("Text", Me.advIDCondicionEnvio, "DescCondicionEnvio", True))
        Me.ulDescCondicionEnvio.Location = New System.Drawing.Point(232, 46)
        Me.ulDescCondicionEnvio.Name = "ulDescCondicionEnvio"
        Me.ulDescCondicionEnvio.Size = New System.Drawing.Size(282, 23)
        Me.ulDescCondicionEnvio.TabIndex = 98
        Me.ulDescCondicionEnvio.UseMnemonic = False
        '
        'advIDCondicionEnvio
        '
        Me.TryDataBinding(Me.advIDCondicionEnvio, New System.Windows.Forms.Binding("Text", Me, "IDCondicionEnvio", True))
        Me.advIDCondicionEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCondicionEnvio.EntityName = "CondicionEnvio"
        Me.advIDCondicionEnvio.Location = New System.Drawing.Point(131, 46)
        Me.advIDCondicionEnvio.Name = "advIDCondicionEnvio"
        Me.advIDCondicionEnvio.PrimaryDataFields = "IDCondicionEnvio"
        Me.advIDCondicionEnvio.SecondaryDataFields = "IDCondicionEnvio"
        Me.advIDCondicionEnvio.Size = New System.Drawing.Size(95, 23)
        Me.advIDCondicionEnvio.TabIndex = 1
        Me.advIDCondicionEnvio.ViewName = "tbMaestroCondicionEnvio"
        '
        'advIDModoTransporte
        '
        Me.TryDataBinding(Me.advIDModoTransporte, New System.Windows.Forms.Binding("Value", Me, "IDModoTransporte", True))
        Me.advIDModoTransporte.DisabledBackColor = System.Drawing.Color.White
        Me.advIDModoTransporte.EntityName = "ModoTrasporte"
        Me.advIDModoTransporte.Location = New System.Drawing.Point(131, 20)
        Me.advIDModoTransporte.Name = "advIDModoTransporte"
        Me.advIDModoTransporte.PrimaryDataFields = "IDModoTransporte"
        Me.advIDModoTransporte.SecondaryDataFields = "IDModoTransporte"
        Me.advIDModoTransporte.Size = New System.Drawing.Size(95, 23)
        Me.advIDModoTransporte.TabIndex = 0
        '
        'lblModoTransporte
        '
        Me.lblModoTransporte.Location = New System.Drawing.Point(11, 25)
        Me.lblModoTransporte.Name = "lblModoTransporte"
        Me.lblModoTransporte.Size = New System.Drawing.Size(102, 13)
        Me.lblModoTransporte.TabIndex = 95
        Me.lblModoTransporte.Text = "Modo Transporte"
        Me.lblModoTransporte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPageSeguimiento
        '
        Me.TabPageSeguimiento.Controls.Add(Me.FraDistribuidor)
        Me.TabPageSeguimiento.Controls.Add(Me.FrmDAA)
        Me.TabPageSeguimiento.Controls.Add(Me.FraFechas)
        Me.TabPageSeguimiento.Controls.Add(Me.FraCentros)
        Me.TabPageSeguimiento.Controls.Add(Me.FraAlFactGeneradas)
        Me.TabPageSeguimiento.Key = "Seguimiento"
        Me.TabPageSeguimiento.Location = New System.Drawing.Point(1, 21)
        Me.TabPageSeguimiento.Name = "TabPageSeguimiento"
        Me.TabPageSeguimiento.Padding = New System.Windows.Forms.Padding(5, 3, 5, 5)
        Me.TabPageSeguimiento.Size = New System.Drawing.Size(782, 348)
        Me.TabPageSeguimiento.TabStop = True
        Me.TabPageSeguimiento.Text = "Seguimiento"
        '
        'FraDistribuidor
        '
        Me.FraDistribuidor.Controls.Add(Me.ulblAdvIDClienteDistribuidor)
        Me.FraDistribuidor.Controls.Add(Me.AdvIDClienteDistribuidor)
        Me.FraDistribuidor.Controls.Add(Me.lblIDClienteDistribuidor)
        Me.FraDistribuidor.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDistribuidor.Location = New System.Drawing.Point(5, 252)
        Me.FraDistribuidor.Name = "FraDistribuidor"
        Me.FraDistribuidor.Size = New System.Drawing.Size(516, 63)
        Me.FraDistribuidor.TabIndex = 115
        Me.FraDistribuidor.TabStop = False
        Me.FraDistribuidor.Text = "Distribución"
        '
        'ulblAdvIDClienteDistribuidor
        '
        Me.TryDataBinding(Me.ulblAdvIDClienteDistribuidor, New System.Windows.Forms.Binding("Text", Me.AdvIDClienteDistribuidor, "DescClienteDistribuidor", True))
        Me.ulblAdvIDClienteDistribuidor.Location = New System.Drawing.Point(226, 25)
        Me.ulblAdvIDClienteDistribuidor.Name = "ulblAdvIDClienteDistribuidor"
        Me.ulblAdvIDClienteDistribuidor.Size = New System.Drawing.Size(269, 21)
        Me.ulblAdvIDClienteDistribuidor.TabIndex = 109
        Me.ulblAdvIDClienteDistribuidor.UseMnemonic = False
        '
        'AdvIDClienteDistribuidor
        '
        Me.TryDataBinding(Me.AdvIDClienteDistribuidor, New System.Windows.Forms.Binding("Text", Me, "IDClienteDistribuidor", True))
        Me.AdvIDClienteDistribuidor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDClienteDistribuidor.EntityName = "ClienteDistribuidor"
        Me.AdvIDClienteDistribuidor.Location = New System.Drawing.Point(126, 23)
        Me.AdvIDClienteDistribuidor.Name = "AdvIDClienteDistribuidor"
        Me.AdvIDClienteDistribuidor.PrimaryDataFields = "IDClienteDistribuidor"
        Me.AdvIDClienteDistribuidor.SecondaryDataFields = "IDClienteDistribuidor"
        Me.AdvIDClienteDistribuidor.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDClienteDistribuidor.TabIndex = 108
        Me.AdvIDClienteDistribuidor.ViewName = "advClienteDistribuidor"
        '
        'lblIDClienteDistribuidor
        '
        Me.lblIDClienteDistribuidor.Location = New System.Drawing.Point(11, 27)
        Me.lblIDClienteDistribuidor.Name = "lblIDClienteDistribuidor"
        Me.lblIDClienteDistribuidor.Size = New System.Drawing.Size(104, 13)
        Me.lblIDClienteDistribuidor.TabIndex = 107
        Me.lblIDClienteDistribuidor.Text = "Clte. Distribuidor"
        '
        'FrmDAA
        '
        Me.FrmDAA.Controls.Add(Me.cboEmpresaDAA)
        Me.FrmDAA.Controls.Add(Me.lblEmpresaDAA)
        Me.FrmDAA.Controls.Add(Me.lblARC)
        Me.FrmDAA.Controls.Add(Me.txtARC)
        Me.FrmDAA.Controls.Add(Me.lblDAA)
        Me.FrmDAA.Controls.Add(Me.txtDAA)
        Me.FrmDAA.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDAA.Enabled = False
        Me.FrmDAA.Location = New System.Drawing.Point(5, 156)
        Me.FrmDAA.Name = "FrmDAA"
        Me.FrmDAA.Size = New System.Drawing.Size(516, 96)
        Me.FrmDAA.TabIndex = 114
        Me.FrmDAA.TabStop = False
        Me.FrmDAA.Text = "D.A.A."
        '
        'cboEmpresaDAA
        '
        Me.TryDataBinding(Me.cboEmpresaDAA, New System.Windows.Forms.Binding("Value", Me, "IDDAABaseDatos", True))
        GridEXLayout1.LayoutString = resources.GetString("cboEmpresaDAA_DesignTimeLayout.LayoutString")
        Me.cboEmpresaDAA.DesignTimeLayout = GridEXLayout1
        Me.cboEmpresaDAA.DisabledBackColor = System.Drawing.Color.White
        Me.cboEmpresaDAA.DisplayMember = "BaseDatos"
        Me.cboEmpresaDAA.Enabled = False
        Me.cboEmpresaDAA.Location = New System.Drawing.Point(124, 69)
        Me.cboEmpresaDAA.MaxLength = 200
        Me.cboEmpresaDAA.Name = "cboEmpresaDAA"
        Me.cboEmpresaDAA.SelectedIndex = -1
        Me.cboEmpresaDAA.SelectedItem = Nothing
        Me.cboEmpresaDAA.Size = New System.Drawing.Size(366, 21)
        Me.cboEmpresaDAA.TabIndex = 31
        Me.cboEmpresaDAA.ValueMember = "IDBaseDatos"
        '
        'lblEmpresaDAA
        '
        Me.lblEmpresaDAA.Location = New System.Drawing.Point(11, 73)
        Me.lblEmpresaDAA.Name = "lblEmpresaDAA"
        Me.lblEmpresaDAA.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresaDAA.TabIndex = 30
        Me.lblEmpresaDAA.Text = "Empresa"
        '
        'lblARC
        '
        Me.lblARC.Location = New System.Drawing.Point(11, 48)
        Me.lblARC.Name = "lblARC"
        Me.lblARC.Size = New System.Drawing.Size(44, 13)
        Me.lblARC.TabIndex = 28
        Me.lblARC.Text = "A.R.C."
        '
        'txtARC
        '
        Me.TryDataBinding(Me.txtARC, New System.Windows.Forms.Binding("Text", Me, "AadReferenceCode", True))
        Me.txtARC.DisabledBackColor = System.Drawing.Color.White
        Me.txtARC.Enabled = False
        Me.txtARC.Location = New System.Drawing.Point(124, 44)
        Me.txtARC.Name = "txtARC"
        Me.txtARC.Size = New System.Drawing.Size(366, 21)
        Me.txtARC.TabIndex = 29
        '
        'lblDAA
        '
        Me.lblDAA.Location = New System.Drawing.Point(11, 23)
        Me.lblDAA.Name = "lblDAA"
        Me.lblDAA.Size = New System.Drawing.Size(44, 13)
        Me.lblDAA.TabIndex = 26
        Me.lblDAA.Text = "D.A.A."
        '
        'txtDAA
        '
        Me.TryDataBinding(Me.txtDAA, New System.Windows.Forms.Binding("Text", Me, "NDAA", True))
        Me.txtDAA.DisabledBackColor = System.Drawing.Color.White
        Me.txtDAA.Enabled = False
        Me.txtDAA.Location = New System.Drawing.Point(124, 19)
        Me.txtDAA.Name = "txtDAA"
        Me.txtDAA.Size = New System.Drawing.Size(366, 21)
        Me.txtDAA.TabIndex = 27
        '
        'FraFechas
        '
        Me.FraFechas.Controls.Add(Me.lblFechaPreparcion)
        Me.FraFechas.Controls.Add(Me.cbxFechaPreparacion)
        Me.FraFechas.Controls.Add(Me.lblFechaAviso)
        Me.FraFechas.Controls.Add(Me.cbxFechaAviso)
        Me.FraFechas.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraFechas.Location = New System.Drawing.Point(5, 65)
        Me.FraFechas.Name = "FraFechas"
        Me.FraFechas.Size = New System.Drawing.Size(516, 91)
        Me.FraFechas.TabIndex = 1
        Me.FraFechas.TabStop = False
        Me.FraFechas.Text = "Avisos"
        '
        'lblFechaPreparcion
        '
        Me.lblFechaPreparcion.Location = New System.Drawing.Point(10, 55)
        Me.lblFechaPreparcion.Name = "lblFechaPreparcion"
        Me.lblFechaPreparcion.Size = New System.Drawing.Size(112, 13)
        Me.lblFechaPreparcion.TabIndex = 89
        Me.lblFechaPreparcion.Text = "Fecha Preparación"
        '
        'cbxFechaPreparacion
        '
        Me.TryDataBinding(Me.cbxFechaPreparacion, New System.Windows.Forms.Binding("BindableValue", Me, "FechaPreparacion", True))
        Me.cbxFechaPreparacion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaPreparacion.Location = New System.Drawing.Point(126, 50)
        Me.cbxFechaPreparacion.Name = "cbxFechaPreparacion"
        Me.cbxFechaPreparacion.Size = New System.Drawing.Size(109, 21)
        Me.cbxFechaPreparacion.TabIndex = 1
        '
        'lblFechaAviso
        '
        Me.lblFechaAviso.Location = New System.Drawing.Point(10, 32)
        Me.lblFechaAviso.Name = "lblFechaAviso"
        Me.lblFechaAviso.Size = New System.Drawing.Size(75, 13)
        Me.lblFechaAviso.TabIndex = 87
        Me.lblFechaAviso.Text = "Fecha Aviso"
        '
        'cbxFechaAviso
        '
        Me.TryDataBinding(Me.cbxFechaAviso, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAviso", True))
        Me.cbxFechaAviso.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaAviso.Location = New System.Drawing.Point(126, 26)
        Me.cbxFechaAviso.Name = "cbxFechaAviso"
        Me.cbxFechaAviso.Size = New System.Drawing.Size(109, 21)
        Me.cbxFechaAviso.TabIndex = 0
        '
        'FraCentros
        '
        Me.FraCentros.Controls.Add(Me.lblCentroCoste)
        Me.FraCentros.Controls.Add(Me.ulDescCentroCoste)
        Me.FraCentros.Controls.Add(Me.cbxIDCentroCoste)
        Me.FraCentros.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraCentros.Location = New System.Drawing.Point(5, 3)
        Me.FraCentros.Name = "FraCentros"
        Me.FraCentros.Size = New System.Drawing.Size(516, 62)
        Me.FraCentros.TabIndex = 0
        Me.FraCentros.TabStop = False
        '
        'lblCentroCoste
        '
        Me.lblCentroCoste.Location = New System.Drawing.Point(9, 26)
        Me.lblCentroCoste.Name = "lblCentroCoste"
        Me.lblCentroCoste.Size = New System.Drawing.Size(83, 13)
        Me.lblCentroCoste.TabIndex = 98
        Me.lblCentroCoste.Text = "Centro Coste"
        '
        'ulDescCentroCoste
        '
        Me.TryDataBinding(Me.ulDescCentroCoste, New System.Windows.Forms.Binding("Text", Me.cbxIDCentroCoste, "DescCentroCoste", True))
        Me.ulDescCentroCoste.Location = New System.Drawing.Point(241, 22)
        Me.ulDescCentroCoste.Name = "ulDescCentroCoste"
        Me.ulDescCentroCoste.Size = New System.Drawing.Size(269, 21)
        Me.ulDescCentroCoste.TabIndex = 97
        Me.ulDescCentroCoste.UseMnemonic = False
        '
        'cbxIDCentroCoste
        '
        Me.TryDataBinding(Me.cbxIDCentroCoste, New System.Windows.Forms.Binding("Text", Me, "IDCentroCoste", True))
        GridEXLayout2.LayoutString = resources.GetString("cbxIDCentroCoste_DesignTimeLayout.LayoutString")
        Me.cbxIDCentroCoste.DesignTimeLayout = GridEXLayout2
        Me.cbxIDCentroCoste.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDCentroCoste.DisplayMember = "IDCentroCoste"
        Me.cbxIDCentroCoste.EntityName = "CentroCosteAnalitica"
        Me.cbxIDCentroCoste.Location = New System.Drawing.Point(126, 22)
        Me.cbxIDCentroCoste.Name = "cbxIDCentroCoste"
        Me.cbxIDCentroCoste.PrimaryDataFields = "IDCentroCoste"
        Me.cbxIDCentroCoste.SecondaryDataFields = "IDCentroCoste"
        Me.cbxIDCentroCoste.SelectedIndex = -1
        Me.cbxIDCentroCoste.SelectedItem = Nothing
        Me.cbxIDCentroCoste.Size = New System.Drawing.Size(109, 21)
        Me.cbxIDCentroCoste.TabIndex = 1
        Me.cbxIDCentroCoste.ValueMember = "IDCentroCoste"
        Me.cbxIDCentroCoste.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'FraAlFactGeneradas
        '
        Me.FraAlFactGeneradas.Controls.Add(Me.TreGenerados)
        Me.FraAlFactGeneradas.Dock = System.Windows.Forms.DockStyle.Right
        Me.FraAlFactGeneradas.Location = New System.Drawing.Point(521, 3)
        Me.FraAlFactGeneradas.Name = "FraAlFactGeneradas"
        Me.FraAlFactGeneradas.Size = New System.Drawing.Size(256, 340)
        Me.FraAlFactGeneradas.TabIndex = 2
        Me.FraAlFactGeneradas.TabStop = False
        Me.FraAlFactGeneradas.Text = "Albaranes y Facturas"
        '
        'TreGenerados
        '
        Me.TreGenerados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreGenerados.Location = New System.Drawing.Point(3, 17)
        Me.TreGenerados.Name = "TreGenerados"
        Me.TreGenerados.Size = New System.Drawing.Size(250, 320)
        Me.TreGenerados.TabIndex = 2
        '
        'TabPageAnotaciones
        '
        Me.TabPageAnotaciones.Controls.Add(Me.fraObservacionesComerciales)
        Me.TabPageAnotaciones.Controls.Add(Me.FraObservacionesInternas)
        Me.TabPageAnotaciones.Key = "Anotaciones"
        Me.TabPageAnotaciones.Location = New System.Drawing.Point(1, 21)
        Me.TabPageAnotaciones.Name = "TabPageAnotaciones"
        Me.TabPageAnotaciones.Padding = New System.Windows.Forms.Padding(5, 3, 5, 5)
        Me.TabPageAnotaciones.Size = New System.Drawing.Size(782, 348)
        Me.TabPageAnotaciones.TabStop = True
        Me.TabPageAnotaciones.Text = "Anotaciones"
        '
        'fraObservacionesComerciales
        '
        Me.fraObservacionesComerciales.Controls.Add(Me.txtTextoComercial)
        Me.fraObservacionesComerciales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fraObservacionesComerciales.Location = New System.Drawing.Point(5, 135)
        Me.fraObservacionesComerciales.Name = "fraObservacionesComerciales"
        Me.fraObservacionesComerciales.Size = New System.Drawing.Size(772, 208)
        Me.fraObservacionesComerciales.TabIndex = 1
        Me.fraObservacionesComerciales.TabStop = False
        Me.fraObservacionesComerciales.Text = "Observaciones Comerciales"
        '
        'txtTextoComercial
        '
        Me.TryDataBinding(Me.txtTextoComercial, New System.Windows.Forms.Binding("Text", Me, "TextoComercial", True))
        Me.txtTextoComercial.DisabledBackColor = System.Drawing.Color.White
        Me.txtTextoComercial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTextoComercial.Location = New System.Drawing.Point(3, 17)
        Me.txtTextoComercial.Multiline = True
        Me.txtTextoComercial.Name = "txtTextoComercial"
        Me.txtTextoComercial.Size = New System.Drawing.Size(766, 188)
        Me.txtTextoComercial.TabIndex = 19
        '
        'FraObservacionesInternas
        '
        Me.FraObservacionesInternas.Controls.Add(Me.txtTextoPedido)
        Me.FraObservacionesInternas.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraObservacionesInternas.Location = New System.Drawing.Point(5, 3)
        Me.FraObservacionesInternas.Name = "FraObservacionesInternas"
        Me.FraObservacionesInternas.Size = New System.Drawing.Size(772, 132)
        Me.FraObservacionesInternas.TabIndex = 0
        Me.FraObservacionesInternas.TabStop = False
        Me.FraObservacionesInternas.Text = "Observaciones Internas"
        '
        'txtTextoPedido
        '
        Me.TryDataBinding(Me.txtTextoPedido, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.txtTextoPedido.DisabledBackColor = System.Drawing.Color.White
        Me.txtTextoPedido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTextoPedido.Location = New System.Drawing.Point(3, 17)
        Me.txtTextoPedido.Multiline = True
        Me.txtTextoPedido.Name = "txtTextoPedido"
        Me.txtTextoPedido.Size = New System.Drawing.Size(766, 112)
        Me.txtTextoPedido.TabIndex = 18
        '
        'TabPageSeguimiento2
        '
        Me.TabPageSeguimiento2.Controls.Add(Me.FraPedidosCompra)
        Me.TabPageSeguimiento2.Controls.Add(Me.pnlSegCompraVenta)
        Me.TabPageSeguimiento2.Key = "Seguimiento2"
        Me.TabPageSeguimiento2.Location = New System.Drawing.Point(1, 21)
        Me.TabPageSeguimiento2.Name = "TabPageSeguimiento2"
        Me.TabPageSeguimiento2.Size = New System.Drawing.Size(782, 348)
        Me.TabPageSeguimiento2.TabStop = True
        Me.TabPageSeguimiento2.Text = "Seg. Compra-Venta"
        '
        'FraPedidosCompra
        '
        Me.FraPedidosCompra.Controls.Add(Me.tvwCompraVenta)
        Me.FraPedidosCompra.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraPedidosCompra.Location = New System.Drawing.Point(0, 64)
        Me.FraPedidosCompra.Name = "FraPedidosCompra"
        Me.FraPedidosCompra.Size = New System.Drawing.Size(782, 284)
        Me.FraPedidosCompra.TabIndex = 1
        Me.FraPedidosCompra.TabStop = False
        Me.FraPedidosCompra.Text = "Pedidos de compra"
        '
        'tvwCompraVenta
        '
        Me.tvwCompraVenta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwCompraVenta.Location = New System.Drawing.Point(3, 17)
        Me.tvwCompraVenta.Name = "tvwCompraVenta"
        Me.tvwCompraVenta.Size = New System.Drawing.Size(776, 264)
        Me.tvwCompraVenta.TabIndex = 0
        '
        'pnlSegCompraVenta
        '
        Me.pnlSegCompraVenta.Controls.Add(Me.chkEmpresaGrupo)
        Me.pnlSegCompraVenta.Controls.Add(Me.chkEntregaProveedor)
        Me.pnlSegCompraVenta.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSegCompraVenta.Location = New System.Drawing.Point(0, 0)
        Me.pnlSegCompraVenta.Name = "pnlSegCompraVenta"
        Me.pnlSegCompraVenta.Size = New System.Drawing.Size(782, 64)
        Me.pnlSegCompraVenta.TabIndex = 0
        '
        'chkEmpresaGrupo
        '
        Me.chkEmpresaGrupo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.chkEmpresaGrupo, New System.Windows.Forms.Binding("BindableValue", Me, "EmpresaGrupo", True))
        Me.chkEmpresaGrupo.Enabled = False
        Me.chkEmpresaGrupo.Location = New System.Drawing.Point(16, 8)
        Me.chkEmpresaGrupo.Name = "chkEmpresaGrupo"
        Me.chkEmpresaGrupo.Size = New System.Drawing.Size(136, 23)
        Me.chkEmpresaGrupo.TabIndex = 1
        Me.chkEmpresaGrupo.Text = "Empresa grupo"
        '
        'chkEntregaProveedor
        '
        Me.chkEntregaProveedor.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.chkEntregaProveedor, New System.Windows.Forms.Binding("BindableValue", Me, "EntregaProveedor", True))
        Me.chkEntregaProveedor.Enabled = False
        Me.chkEntregaProveedor.Location = New System.Drawing.Point(16, 32)
        Me.chkEntregaProveedor.Name = "chkEntregaProveedor"
        Me.chkEntregaProveedor.Size = New System.Drawing.Size(136, 24)
        Me.chkEntregaProveedor.TabIndex = 0
        Me.chkEntregaProveedor.Text = "Entrega proveedor"
        '
        'EDI
        '
        Me.EDI.Controls.Add(Me.txtSeccionEDI)
        Me.EDI.Controls.Add(Me.txtDepartamentoEDI)
        Me.EDI.Controls.Add(Me.txtReceptorEDI)
        Me.EDI.Controls.Add(Me.txtCompradorEDI)
        Me.EDI.Controls.Add(Me.txtEmisorEDI)
        Me.EDI.Controls.Add(Me.txtPedidoEDI)
        Me.EDI.Controls.Add(Me.lblPedidoEDI)
        Me.EDI.Controls.Add(Me.lblDepartamentoEDIPVC)
        Me.EDI.Controls.Add(Me.lblSeccionEDIPVC)
        Me.EDI.Controls.Add(Me.lblEmisorEDI)
        Me.EDI.Controls.Add(Me.lblCompradorEDI)
        Me.EDI.Controls.Add(Me.lblReceptorEDI)
        Me.EDI.Key = "EDI"
        Me.EDI.Location = New System.Drawing.Point(1, 21)
        Me.EDI.Name = "EDI"
        Me.EDI.Size = New System.Drawing.Size(782, 348)
        Me.EDI.TabStop = True
        Me.EDI.Text = "EDI"
        '
        'txtSeccionEDI
        '
        Me.TryDataBinding(Me.txtSeccionEDI, New System.Windows.Forms.Binding("Text", Me, "SeccionEDI", True))
        Me.txtSeccionEDI.DisabledBackColor = System.Drawing.Color.White
        Me.txtSeccionEDI.Enabled = False
        Me.txtSeccionEDI.Location = New System.Drawing.Point(199, 179)
        Me.txtSeccionEDI.Name = "txtSeccionEDI"
        Me.txtSeccionEDI.Size = New System.Drawing.Size(121, 21)
        Me.txtSeccionEDI.TabIndex = 2
        '
        'txtDepartamentoEDI
        '
        Me.TryDataBinding(Me.txtDepartamentoEDI, New System.Windows.Forms.Binding("Text", Me, "DepartamentoEDI", True))
        Me.txtDepartamentoEDI.DisabledBackColor = System.Drawing.Color.White
        Me.txtDepartamentoEDI.Enabled = False
        Me.txtDepartamentoEDI.Location = New System.Drawing.Point(199, 139)
        Me.txtDepartamentoEDI.Name = "txtDepartamentoEDI"
        Me.txtDepartamentoEDI.Size = New System.Drawing.Size(121, 21)
        Me.txtDepartamentoEDI.TabIndex = 1
        '
        'txtReceptorEDI
        '
        Me.TryDataBinding(Me.txtReceptorEDI, New System.Windows.Forms.Binding("Text", Me, "ReceptorEDI", True))
        Me.txtReceptorEDI.DisabledBackColor = System.Drawing.Color.White
        Me.txtReceptorEDI.Enabled = False
        Me.txtReceptorEDI.Location = New System.Drawing.Point(527, 181)
        Me.txtReceptorEDI.Name = "txtReceptorEDI"
        Me.txtReceptorEDI.Size = New System.Drawing.Size(121, 21)
        Me.txtReceptorEDI.TabIndex = 5
        '
        'txtCompradorEDI
        '
        Me.TryDataBinding(Me.txtCompradorEDI, New System.Windows.Forms.Binding("Text", Me, "CompradorEDI", True))
        Me.txtCompradorEDI.DisabledBackColor = System.Drawing.Color.White
        Me.txtCompradorEDI.Enabled = False
        Me.txtCompradorEDI.Location = New System.Drawing.Point(527, 141)
        Me.txtCompradorEDI.Name = "txtCompradorEDI"
        Me.txtCompradorEDI.Size = New System.Drawing.Size(121, 21)
        Me.txtCompradorEDI.TabIndex = 4
        '
        'txtEmisorEDI
        '
        Me.TryDataBinding(Me.txtEmisorEDI, New System.Windows.Forms.Binding("Text", Me, "EmisorEDI", True))
        Me.txtEmisorEDI.DisabledBackColor = System.Drawing.Color.White
        Me.txtEmisorEDI.Enabled = False
        Me.txtEmisorEDI.Location = New System.Drawing.Point(527, 101)
        Me.txtEmisorEDI.Name = "txtEmisorEDI"
        Me.txtEmisorEDI.Size = New System.Drawing.Size(121, 21)
        Me.txtEmisorEDI.TabIndex = 3
        '
        'txtPedidoEDI
        '
        Me.TryDataBinding(Me.txtPedidoEDI, New System.Windows.Forms.Binding("Text", Me, "PedidoEDI", True))
        Me.txtPedidoEDI.DisabledBackColor = System.Drawing.Color.White
        Me.txtPedidoEDI.Enabled = False
        Me.txtPedidoEDI.Location = New System.Drawing.Point(199, 101)
        Me.txtPedidoEDI.Name = "txtPedidoEDI"
        Me.txtPedidoEDI.Size = New System.Drawing.Size(121, 21)
        Me.txtPedidoEDI.TabIndex = 0
        '
        'lblPedidoEDI
        '
        Me.lblPedidoEDI.Location = New System.Drawing.Point(47, 101)
        Me.lblPedidoEDI.Name = "lblPedidoEDI"
        Me.lblPedidoEDI.Size = New System.Drawing.Size(70, 13)
        Me.lblPedidoEDI.TabIndex = 32
        Me.lblPedidoEDI.Text = "Pedido EDI"
        '
        'lblDepartamentoEDIPVC
        '
        Me.lblDepartamentoEDIPVC.Location = New System.Drawing.Point(47, 141)
        Me.lblDepartamentoEDIPVC.Name = "lblDepartamentoEDIPVC"
        Me.lblDepartamentoEDIPVC.Size = New System.Drawing.Size(114, 13)
        Me.lblDepartamentoEDIPVC.TabIndex = 34
        Me.lblDepartamentoEDIPVC.Text = "Departamento EDI"
        '
        'lblSeccionEDIPVC
        '
        Me.lblSeccionEDIPVC.Location = New System.Drawing.Point(47, 181)
        Me.lblSeccionEDIPVC.Name = "lblSeccionEDIPVC"
        Me.lblSeccionEDIPVC.Size = New System.Drawing.Size(76, 13)
        Me.lblSeccionEDIPVC.TabIndex = 35
        Me.lblSeccionEDIPVC.Text = "Seccion EDI"
        '
        'lblEmisorEDI
        '
        Me.lblEmisorEDI.Location = New System.Drawing.Point(391, 103)
        Me.lblEmisorEDI.Name = "lblEmisorEDI"
        Me.lblEmisorEDI.Size = New System.Drawing.Size(71, 13)
        Me.lblEmisorEDI.TabIndex = 36
        Me.lblEmisorEDI.Text = "Emisor EDI"
        '
        'lblCompradorEDI
        '
        Me.lblCompradorEDI.Location = New System.Drawing.Point(391, 143)
        Me.lblCompradorEDI.Name = "lblCompradorEDI"
        Me.lblCompradorEDI.Size = New System.Drawing.Size(97, 13)
        Me.lblCompradorEDI.TabIndex = 38
        Me.lblCompradorEDI.Text = "Comprador EDI"
        '
        'lblReceptorEDI
        '
        Me.lblReceptorEDI.Location = New System.Drawing.Point(391, 183)
        Me.lblReceptorEDI.Name = "lblReceptorEDI"
        Me.lblReceptorEDI.Size = New System.Drawing.Size(83, 13)
        Me.lblReceptorEDI.TabIndex = 40
        Me.lblReceptorEDI.Text = "Receptor EDI"
        '
        'lblCentroGestion
        '
        Me.lblCentroGestion.Location = New System.Drawing.Point(4, 147)
        Me.lblCentroGestion.Name = "lblCentroGestion"
        Me.lblCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.lblCentroGestion.TabIndex = 96
        Me.lblCentroGestion.Text = "Centro Gestión"
        '
        'ulDescCentroGestion
        '
        Me.TryDataBinding(Me.ulDescCentroGestion, New System.Windows.Forms.Binding("Text", Me.cbxIDCentroGestion, "DescCentroGestion", True))
        Me.ulDescCentroGestion.Location = New System.Drawing.Point(188, 143)
        Me.ulDescCentroGestion.Name = "ulDescCentroGestion"
        Me.ulDescCentroGestion.Size = New System.Drawing.Size(153, 21)
        Me.ulDescCentroGestion.TabIndex = 95
        Me.ulDescCentroGestion.UseMnemonic = False
        '
        'cbxIDCentroGestion
        '
        Me.TryDataBinding(Me.cbxIDCentroGestion, New System.Windows.Forms.Binding("Text", Me, "IDCentroGestion", True))
        GridEXLayout3.LayoutString = resources.GetString("cbxIDCentroGestion_DesignTimeLayout.LayoutString")
        Me.cbxIDCentroGestion.DesignTimeLayout = GridEXLayout3
        Me.cbxIDCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDCentroGestion.DisplayMember = "IDCentroGestion"
        Me.cbxIDCentroGestion.EntityName = "CentroGestion"
        Me.cbxIDCentroGestion.Location = New System.Drawing.Point(75, 143)
        Me.cbxIDCentroGestion.Name = "cbxIDCentroGestion"
        Me.cbxIDCentroGestion.PrimaryDataFields = "IDCentroGestion"
        Me.cbxIDCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.cbxIDCentroGestion.SelectedIndex = -1
        Me.cbxIDCentroGestion.SelectedItem = Nothing
        Me.cbxIDCentroGestion.Size = New System.Drawing.Size(107, 21)
        Me.cbxIDCentroGestion.TabIndex = 0
        Me.cbxIDCentroGestion.ValueMember = "IDCentroGestion"
        Me.cbxIDCentroGestion.ViewName = "tbMaestroCentroGestion"
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.FraCliente)
        Me.PicCabecera.Controls.Add(Me.FraPedido)
        Me.PicCabecera.Controls.Add(Me.FraPrioridad)
        Me.PicCabecera.Controls.Add(Me.Line2)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(784, 170)
        Me.PicCabecera.TabIndex = 37
        '
        'FraCliente
        '
        Me.FraCliente.Controls.Add(Me.CmbResponsable)
        Me.FraCliente.Controls.Add(Me.LblResponsable)
        Me.FraCliente.Controls.Add(Me.txtPais)
        Me.FraCliente.Controls.Add(Me.ulDescCliente)
        Me.FraCliente.Controls.Add(Me.lblCIF)
        Me.FraCliente.Controls.Add(Me.ulDescCentroGestion)
        Me.FraCliente.Controls.Add(Me.lblCentroGestion)
        Me.FraCliente.Controls.Add(Me.cbxIDCentroGestion)
        Me.FraCliente.Controls.Add(Me.txtCIF)
        Me.FraCliente.Controls.Add(Me.txtProvincia)
        Me.FraCliente.Controls.Add(Me.txtPoblacion)
        Me.FraCliente.Controls.Add(Me.txtCodPostal)
        Me.FraCliente.Controls.Add(Me.lblDireccion)
        Me.FraCliente.Controls.Add(Me.txtDireccion)
        Me.FraCliente.Controls.Add(Me.lblTelefono)
        Me.FraCliente.Controls.Add(Me.txtTelefono)
        Me.FraCliente.Controls.Add(Me.lblCliente)
        Me.FraCliente.Controls.Add(Me.advIDCliente)
        Me.FraCliente.Controls.Add(Me.lblFax)
        Me.FraCliente.Controls.Add(Me.txtFax)
        Me.FraCliente.Controls.Add(Me.lblRazonSocial)
        Me.FraCliente.Controls.Add(Me.txtRazonSocial)
        Me.FraCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraCliente.Location = New System.Drawing.Point(125, 0)
        Me.FraCliente.Name = "FraCliente"
        Me.FraCliente.Size = New System.Drawing.Size(572, 170)
        Me.FraCliente.TabIndex = 1
        Me.FraCliente.TabStop = False
        '
        'CmbResponsable
        '
        Me.TryDataBinding(Me.CmbResponsable, New System.Windows.Forms.Binding("Value", Me, "Responsable", True))
        GridEXLayout4.LayoutString = resources.GetString("CmbResponsable_DesignTimeLayout.LayoutString")
        Me.CmbResponsable.DesignTimeLayout = GridEXLayout4
        Me.CmbResponsable.DisabledBackColor = System.Drawing.Color.White
        Me.CmbResponsable.DisplayMember = "IDOperario"
        Me.CmbResponsable.EntityName = "Operario"
        Me.CmbResponsable.Location = New System.Drawing.Point(432, 143)
        Me.CmbResponsable.Name = "CmbResponsable"
        Me.CmbResponsable.PrimaryDataFields = "Responsable"
        Me.CmbResponsable.SecondaryDataFields = "IDOperario"
        Me.CmbResponsable.SelectedIndex = -1
        Me.CmbResponsable.SelectedItem = Nothing
        Me.CmbResponsable.Size = New System.Drawing.Size(134, 21)
        Me.CmbResponsable.TabIndex = 98
        Me.CmbResponsable.ValueMember = "IDOperario"
        Me.CmbResponsable.ViewName = "tbMaestroOperario"
        '
        'LblResponsable
        '
        Me.LblResponsable.Location = New System.Drawing.Point(347, 147)
        Me.LblResponsable.Name = "LblResponsable"
        Me.LblResponsable.Size = New System.Drawing.Size(79, 13)
        Me.LblResponsable.TabIndex = 97
        Me.LblResponsable.Text = "Responsable"
        '
        'txtPais
        '
        Me.TryDataBinding(Me.txtPais, New System.Windows.Forms.Binding("Text", Me.advIDCliente, "DescPais", True))
        Me.txtPais.DisabledBackColor = System.Drawing.Color.White
        Me.txtPais.Enabled = False
        Me.txtPais.Location = New System.Drawing.Point(432, 95)
        Me.txtPais.Name = "txtPais"
        Me.txtPais.Size = New System.Drawing.Size(134, 21)
        Me.txtPais.TabIndex = 90
        '
        'ulDescCliente
        '
        Me.TryDataBinding(Me.ulDescCliente, New System.Windows.Forms.Binding("Text", Me.advIDCliente, "DescCliente", True))
        Me.ulDescCliente.Location = New System.Drawing.Point(192, 21)
        Me.ulDescCliente.Name = "ulDescCliente"
        Me.ulDescCliente.Size = New System.Drawing.Size(192, 23)
        Me.ulDescCliente.TabIndex = 87
        Me.ulDescCliente.UseMnemonic = False
        '
        'lblCIF
        '
        Me.lblCIF.Location = New System.Drawing.Point(390, 25)
        Me.lblCIF.Name = "lblCIF"
        Me.lblCIF.Size = New System.Drawing.Size(72, 13)
        Me.lblCIF.TabIndex = 75
        Me.lblCIF.Text = "Documento"
        '
        'txtCIF
        '
        Me.TryDataBinding(Me.txtCIF, New System.Windows.Forms.Binding("Text", Me.advIDCliente, "CifCliente", True))
        Me.txtCIF.DisabledBackColor = System.Drawing.Color.White
        Me.txtCIF.Enabled = False
        Me.txtCIF.Location = New System.Drawing.Point(466, 21)
        Me.txtCIF.Name = "txtCIF"
        Me.txtCIF.Size = New System.Drawing.Size(100, 21)
        Me.txtCIF.TabIndex = 83
        '
        'txtProvincia
        '
        Me.TryDataBinding(Me.txtProvincia, New System.Windows.Forms.Binding("Text", Me.advIDCliente, "Provincia", True))
        Me.txtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.txtProvincia.Enabled = False
        Me.txtProvincia.Location = New System.Drawing.Point(290, 95)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(139, 21)
        Me.txtProvincia.TabIndex = 82
        '
        'txtPoblacion
        '
        Me.TryDataBinding(Me.txtPoblacion, New System.Windows.Forms.Binding("Text", Me.advIDCliente, "Poblacion", True))
        Me.txtPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacion.Enabled = False
        Me.txtPoblacion.Location = New System.Drawing.Point(75, 95)
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.Size = New System.Drawing.Size(212, 21)
        Me.txtPoblacion.TabIndex = 81
        '
        'txtCodPostal
        '
        Me.TryDataBinding(Me.txtCodPostal, New System.Windows.Forms.Binding("Text", Me.advIDCliente, "CodPostal", True))
        Me.txtCodPostal.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodPostal.Enabled = False
        Me.txtCodPostal.Location = New System.Drawing.Point(512, 71)
        Me.txtCodPostal.Name = "txtCodPostal"
        Me.txtCodPostal.Size = New System.Drawing.Size(54, 21)
        Me.txtCodPostal.TabIndex = 80
        '
        'lblDireccion
        '
        Me.lblDireccion.Location = New System.Drawing.Point(4, 75)
        Me.lblDireccion.Name = "lblDireccion"
        Me.lblDireccion.Size = New System.Drawing.Size(60, 13)
        Me.lblDireccion.TabIndex = 84
        Me.lblDireccion.Text = "Dirección"
        '
        'txtDireccion
        '
        Me.TryDataBinding(Me.txtDireccion, New System.Windows.Forms.Binding("Text", Me.advIDCliente, "Direccion", True))
        Me.txtDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.txtDireccion.Enabled = False
        Me.txtDireccion.Location = New System.Drawing.Point(75, 71)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(433, 21)
        Me.txtDireccion.TabIndex = 79
        '
        'lblTelefono
        '
        Me.lblTelefono.Location = New System.Drawing.Point(4, 119)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(55, 13)
        Me.lblTelefono.TabIndex = 85
        Me.lblTelefono.Text = "Teléfono"
        '
        'txtTelefono
        '
        Me.TryDataBinding(Me.txtTelefono, New System.Windows.Forms.Binding("Text", Me.advIDCliente, "Telefono", True))
        Me.txtTelefono.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefono.Enabled = False
        Me.txtTelefono.Location = New System.Drawing.Point(75, 119)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(107, 21)
        Me.txtTelefono.TabIndex = 78
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(4, 26)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 86
        Me.lblCliente.Text = "Cliente"
        '
        'advIDCliente
        '
        Me.TryDataBinding(Me.advIDCliente, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        Me.advIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCliente.EntityName = "Cliente"
        Me.advIDCliente.Location = New System.Drawing.Point(75, 21)
        Me.advIDCliente.Name = "advIDCliente"
        Me.advIDCliente.PrimaryDataFields = "IDCliente"
        Me.advIDCliente.SecondaryDataFields = "IDCliente"
        Me.advIDCliente.Size = New System.Drawing.Size(115, 23)
        Me.advIDCliente.TabIndex = 0
        Me.advIDCliente.ViewName = "advCliente"
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(203, 123)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(26, 13)
        Me.lblFax.TabIndex = 88
        Me.lblFax.Text = "Fax"
        '
        'txtFax
        '
        Me.TryDataBinding(Me.txtFax, New System.Windows.Forms.Binding("Text", Me.advIDCliente, "Fax", True))
        Me.txtFax.DisabledBackColor = System.Drawing.Color.White
        Me.txtFax.Enabled = False
        Me.txtFax.Location = New System.Drawing.Point(234, 119)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(107, 21)
        Me.txtFax.TabIndex = 77
        '
        'lblRazonSocial
        '
        Me.lblRazonSocial.Location = New System.Drawing.Point(4, 51)
        Me.lblRazonSocial.Name = "lblRazonSocial"
        Me.lblRazonSocial.Size = New System.Drawing.Size(80, 13)
        Me.lblRazonSocial.TabIndex = 89
        Me.lblRazonSocial.Text = "Razón Social"
        '
        'txtRazonSocial
        '
        Me.TryDataBinding(Me.txtRazonSocial, New System.Windows.Forms.Binding("Text", Me.advIDCliente, "RazonSocial", True))
        Me.txtRazonSocial.DisabledBackColor = System.Drawing.Color.White
        Me.txtRazonSocial.Enabled = False
        Me.txtRazonSocial.Location = New System.Drawing.Point(75, 47)
        Me.txtRazonSocial.Name = "txtRazonSocial"
        Me.txtRazonSocial.Size = New System.Drawing.Size(491, 21)
        Me.txtRazonSocial.TabIndex = 76
        '
        'FraPedido
        '
        Me.FraPedido.Controls.Add(Me.txtPedidoCliente)
        Me.FraPedido.Controls.Add(Me.txtNPedido)
        Me.FraPedido.Controls.Add(Me.cbxFechaEntrega)
        Me.FraPedido.Controls.Add(Me.cbxFechaPedido)
        Me.FraPedido.Controls.Add(Me.lblPedidoCliente)
        Me.FraPedido.Controls.Add(Me.lblIDPedido)
        Me.FraPedido.Controls.Add(Me.lblFechaEntrega)
        Me.FraPedido.Controls.Add(Me.lblFechaPedido)
        Me.FraPedido.Dock = System.Windows.Forms.DockStyle.Left
        Me.FraPedido.Location = New System.Drawing.Point(0, 0)
        Me.FraPedido.Name = "FraPedido"
        Me.FraPedido.Size = New System.Drawing.Size(125, 170)
        Me.FraPedido.TabIndex = 0
        Me.FraPedido.TabStop = False
        '
        'txtPedidoCliente
        '
        Me.TryDataBinding(Me.txtPedidoCliente, New System.Windows.Forms.Binding("Text", Me, "PedidoCliente", True))
        Me.txtPedidoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.txtPedidoCliente.Location = New System.Drawing.Point(7, 66)
        Me.txtPedidoCliente.Name = "txtPedidoCliente"
        Me.txtPedidoCliente.Size = New System.Drawing.Size(107, 21)
        Me.txtPedidoCliente.TabIndex = 1
        '
        'txtNPedido
        '
        Me.TryDataBinding(Me.txtNPedido, New System.Windows.Forms.Binding("Text", Me, "NPedido", True))
        Me.txtNPedido.DisabledBackColor = System.Drawing.Color.White
        Me.txtNPedido.Location = New System.Drawing.Point(7, 24)
        Me.txtNPedido.Name = "txtNPedido"
        Me.txtNPedido.ReadOnly = True
        Me.txtNPedido.Size = New System.Drawing.Size(107, 23)
        Me.txtNPedido.TabIndex = 0
        '
        'cbxFechaEntrega
        '
        Me.TryDataBinding(Me.cbxFechaEntrega, New System.Windows.Forms.Binding("BindableValue", Me, "FechaEntrega", True))
        Me.cbxFechaEntrega.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaEntrega.Location = New System.Drawing.Point(7, 146)
        Me.cbxFechaEntrega.Name = "cbxFechaEntrega"
        Me.cbxFechaEntrega.Size = New System.Drawing.Size(107, 21)
        Me.cbxFechaEntrega.TabIndex = 3
        '
        'cbxFechaPedido
        '
        Me.TryDataBinding(Me.cbxFechaPedido, New System.Windows.Forms.Binding("BindableValue", Me, "FechaPedido", True))
        Me.cbxFechaPedido.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaPedido.Location = New System.Drawing.Point(7, 106)
        Me.cbxFechaPedido.Name = "cbxFechaPedido"
        Me.cbxFechaPedido.Size = New System.Drawing.Size(107, 21)
        Me.cbxFechaPedido.TabIndex = 2
        '
        'lblPedidoCliente
        '
        Me.lblPedidoCliente.Location = New System.Drawing.Point(7, 50)
        Me.lblPedidoCliente.Name = "lblPedidoCliente"
        Me.lblPedidoCliente.Size = New System.Drawing.Size(89, 13)
        Me.lblPedidoCliente.TabIndex = 71
        Me.lblPedidoCliente.Text = "Pedido Cliente"
        '
        'lblIDPedido
        '
        Me.lblIDPedido.Location = New System.Drawing.Point(7, 8)
        Me.lblIDPedido.Name = "lblIDPedido"
        Me.lblIDPedido.Size = New System.Drawing.Size(45, 13)
        Me.lblIDPedido.TabIndex = 72
        Me.lblIDPedido.Text = "Pedido"
        '
        'lblFechaEntrega
        '
        Me.lblFechaEntrega.Location = New System.Drawing.Point(7, 130)
        Me.lblFechaEntrega.Name = "lblFechaEntrega"
        Me.lblFechaEntrega.Size = New System.Drawing.Size(88, 13)
        Me.lblFechaEntrega.TabIndex = 73
        Me.lblFechaEntrega.Text = "Fecha Entrega"
        '
        'lblFechaPedido
        '
        Me.lblFechaPedido.Location = New System.Drawing.Point(7, 90)
        Me.lblFechaPedido.Name = "lblFechaPedido"
        Me.lblFechaPedido.Size = New System.Drawing.Size(82, 13)
        Me.lblFechaPedido.TabIndex = 74
        Me.lblFechaPedido.Text = "Fecha Pedido"
        '
        'FraPrioridad
        '
        Me.FraPrioridad.Controls.Add(Me.cbxPrioridad)
        Me.FraPrioridad.Controls.Add(Me.lblPrioridad)
        Me.FraPrioridad.Controls.Add(Me.pctPeligro)
        Me.FraPrioridad.Controls.Add(Me.chkEDI)
        Me.FraPrioridad.Dock = System.Windows.Forms.DockStyle.Right
        Me.FraPrioridad.Location = New System.Drawing.Point(697, 0)
        Me.FraPrioridad.Name = "FraPrioridad"
        Me.FraPrioridad.Size = New System.Drawing.Size(87, 170)
        Me.FraPrioridad.TabIndex = 2
        Me.FraPrioridad.TabStop = False
        '
        'cbxPrioridad
        '
        Me.TryDataBinding(Me.cbxPrioridad, New System.Windows.Forms.Binding("Value", Me, "Prioridad", True))
        GridEXLayout5.LayoutString = resources.GetString("cbxPrioridad_DesignTimeLayout.LayoutString")
        Me.cbxPrioridad.DesignTimeLayout = GridEXLayout5
        Me.cbxPrioridad.DisabledBackColor = System.Drawing.Color.White
        Me.cbxPrioridad.DisplayMember = "Value"
        Me.cbxPrioridad.Location = New System.Drawing.Point(7, 79)
        Me.cbxPrioridad.Name = "cbxPrioridad"
        Me.cbxPrioridad.PrimaryDataFields = "Prioridad"
        Me.cbxPrioridad.SecondaryDataFields = "Value"
        Me.cbxPrioridad.SelectedIndex = -1
        Me.cbxPrioridad.SelectedItem = Nothing
        Me.cbxPrioridad.Size = New System.Drawing.Size(74, 21)
        Me.cbxPrioridad.TabIndex = 0
        '
        'lblPrioridad
        '
        Me.lblPrioridad.Location = New System.Drawing.Point(7, 59)
        Me.lblPrioridad.Name = "lblPrioridad"
        Me.lblPrioridad.Size = New System.Drawing.Size(58, 13)
        Me.lblPrioridad.TabIndex = 77
        Me.lblPrioridad.Text = "Prioridad"
        '
        'pctPeligro
        '
        Me.pctPeligro.Image = CType(resources.GetObject("pctPeligro.Image"), System.Drawing.Image)
        Me.pctPeligro.Location = New System.Drawing.Point(29, 20)
        Me.pctPeligro.Name = "pctPeligro"
        Me.pctPeligro.Size = New System.Drawing.Size(28, 28)
        Me.pctPeligro.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctPeligro.TabIndex = 76
        Me.pctPeligro.TabStop = False
        Me.ToolTipRiesgo.SetToolTip(Me.pctPeligro, "Este Cliente ha superado el Riesgo")
        Me.pctPeligro.Visible = False
        '
        'chkEDI
        '
        Me.TryDataBinding(Me.chkEDI, New System.Windows.Forms.Binding("BindableValue", Me, "EDI", True))
        Me.chkEDI.ImageAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.chkEDI.Location = New System.Drawing.Point(11, 109)
        Me.chkEDI.Name = "chkEDI"
        Me.chkEDI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkEDI.Size = New System.Drawing.Size(61, 20)
        Me.chkEDI.TabIndex = 1
        Me.chkEDI.Text = " EDI"
        Me.chkEDI.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'Line2
        '
        Me.Line2.Location = New System.Drawing.Point(0, 185)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(689, 1)
        Me.Line2.TabIndex = 7
        '
        'ToolTipRiesgo
        '
        '
        'MntoPedidoVenta
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 613)
        Me.EntityName = "PedidoVentaCabecera"
        Me.FindTextField = "NPedido"
        Me.LastUsedDescFields = "NPedido"
        Me.Name = "MntoPedidoVenta"
        Me.NavigationFields = "FechaPedido;NPedido"
        Me.ShowInTaskbar = True
        Me.ViewName = "frmMntoPedidoVenta"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TabPedidos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPedidos.ResumeLayout(False)
        Me.TabPageLineas.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.gridLineaPedido, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDatosEconomicos.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.FraValoracionPedido.ResumeLayout(False)
        Me.FraValoracionPedido.PerformLayout()
        Me.FraCondicionesEconomicas.ResumeLayout(False)
        Me.FraCondicionesEconomicas.PerformLayout()
        Me.FraResumenEcomico.ResumeLayout(False)
        Me.FraResumenEcomico.PerformLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageEnvios.ResumeLayout(False)
        Me.FraDireccionFra.ResumeLayout(False)
        Me.FraDireccionFra.PerformLayout()
        Me.FraDirCliente.ResumeLayout(False)
        Me.FraDirCliente.PerformLayout()
        Me.pnlEnviosTop.ResumeLayout(False)
        Me.FraPesos.ResumeLayout(False)
        Me.FraPesos.PerformLayout()
        Me.FraCondicionesEnvio.ResumeLayout(False)
        Me.FraCondicionesEnvio.PerformLayout()
        Me.TabPageSeguimiento.ResumeLayout(False)
        Me.FraDistribuidor.ResumeLayout(False)
        Me.FraDistribuidor.PerformLayout()
        Me.FrmDAA.ResumeLayout(False)
        Me.FrmDAA.PerformLayout()
        CType(Me.cboEmpresaDAA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraFechas.ResumeLayout(False)
        Me.FraFechas.PerformLayout()
        Me.FraCentros.ResumeLayout(False)
        Me.FraCentros.PerformLayout()
        CType(Me.cbxIDCentroCoste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraAlFactGeneradas.ResumeLayout(False)
        Me.TabPageAnotaciones.ResumeLayout(False)
        Me.fraObservacionesComerciales.ResumeLayout(False)
        Me.fraObservacionesComerciales.PerformLayout()
        Me.FraObservacionesInternas.ResumeLayout(False)
        Me.FraObservacionesInternas.PerformLayout()
        Me.TabPageSeguimiento2.ResumeLayout(False)
        Me.FraPedidosCompra.ResumeLayout(False)
        Me.pnlSegCompraVenta.ResumeLayout(False)
        Me.EDI.ResumeLayout(False)
        Me.EDI.PerformLayout()
        CType(Me.cbxIDCentroGestion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PicCabecera.ResumeLayout(False)
        Me.FraCliente.ResumeLayout(False)
        Me.FraCliente.PerformLayout()
        CType(Me.CmbResponsable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraPedido.ResumeLayout(False)
        Me.FraPedido.PerformLayout()
        Me.FraPrioridad.ResumeLayout(False)
        Me.FraPrioridad.PerformLayout()
        CType(Me.cbxPrioridad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctPeligro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class
