Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.UI
Partial Public Class MntoBancosPropios
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridIntereses_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoBancosPropios))
        Dim grxIntereses_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridConceptosConcilBancaria_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbBaseCalculo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.PicFicha = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FwiIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.PnlCContables = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblCuentaAnticipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcDescCCAnticipo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDContableAnticipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiCTalon = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiCTalon = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiCTalon = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiCEfectos = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiCEfectos = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiCEfectos = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiCContable = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiCContable = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiCContable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiPersonaContacto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblcFwiIDProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.chkCaja = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiDescEjercicio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiTelefono = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTelefono = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiDomicilio = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDomicilio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiIdBancoPropio = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIdBancoPropio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiFax = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFax = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiDescBancoPropio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiIDProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiPersonaContacto = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabBancosPropios = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPagePicGeneral = New Janus.Windows.UI.Tab.UITabPage
        Me.FraIntereses = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PnlIntereses = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridIntereses = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlMiPanel = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NumericTextBox3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NumericTextBox2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiGastoMinimo = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiGastoMinimo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiGastoFijo = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiGastoFijo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiInteresMinimo = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiInteresMinimo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FraDatosBancarios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtNCuentaExtranjera = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNCuentaExtranjera = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiNCuenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiPrefijoIBAN = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiDC = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiPrefijoIBAN = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiNCuenta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiSucursal = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDC = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiSucursal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiIdBanco = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiIdBanco = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiIdBanco = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FraDatosCuenta = New Cyrinex.Expertis.Engine.UI.Frame
        Me.AdvIDMoneda = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCodigoIBAN = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCodigoIBAN = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblSwift = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSwift = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabDispBancos = New Janus.Windows.UI.Tab.UITabPage
        Me.ntbAbonosPend = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbDisponibleHoy = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbCargosPend = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbLimiteCred = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbSaldoCtble = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblAbonosPend = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDisponibleHoy = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCargosPendientes = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblLimiteCredito = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblSaldoCtble = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPagePicRendimiento = New Janus.Windows.UI.Tab.UITabPage
        Me.grxIntereses = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagePicBancaElec = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlBancaElectronica = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraConceptosConcil = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridConceptosConcilBancaria = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlBancaElectConfimFact = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraFactoring = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraTextoFactoring = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtTextoFactoringFacturae = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.PnlFactoringCab = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chbFactoring = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblIDClienteFactoring = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDClienteFactoring = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIDContadorFactoring = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDContadorFactoring = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipoFactoring = New Cyrinex.Expertis.Engine.UI.Label
        Me.advTipoFactoring = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.PnlConfirming = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraConfirming = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FwIConfirming = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblFwCodCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwCodCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwIModeloConfirming = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwIModeloConfirming = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraPagosCertificados = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FwModeloTransferencia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwModeloTransferencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraCuadernosEstandar = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblfwiSufijoRemesas = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiSufijoRemesas = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabLeasing = New Janus.Windows.UI.Tab.UITabPage
        Me.LblBaseCalculo = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbBaseCalculo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ChkCarencia = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkInteresPostPagable = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.TabPolizas = New Janus.Windows.UI.Tab.UITabPage
        Me.FrameIntereses = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ntbInteresExcedido = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbInteresNoDisponibilidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbInteresPoliza = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblInteresPoliza = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblInteresNoDisponibilidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblInteresExcedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrameComisionGasto = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ntbComCancelacion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbEstudioMinimo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbComEstudio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbAperturaMinimo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbComApertura = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblComApertura = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAperturaMinimo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblComEstudio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEstudioMinimo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblComCancelacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrameDatosForm = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ntbMesesCargo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.clbFechaFinalizacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaApertura = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaApertura = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFinalizacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMesesCargo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrameObservaciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FramePolizas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbLimitePoliza = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.PnlInteresesComisiones = New Cyrinex.Expertis.Engine.UI.Panel
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.PicFicha.suspendlayout()
        Me.PnlCContables.suspendlayout()
        CType(Me.TabBancosPropios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabBancosPropios.SuspendLayout()
        Me.TabPagePicGeneral.SuspendLayout()
        Me.FraIntereses.SuspendLayout()
        Me.PnlIntereses.suspendlayout()
        CType(Me.GridIntereses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMiPanel.suspendlayout()
        Me.Panel2.suspendlayout()
        Me.FraDatosBancarios.SuspendLayout()
        Me.FraDatosCuenta.SuspendLayout()
        Me.TabDispBancos.SuspendLayout()
        Me.TabPagePicRendimiento.SuspendLayout()
        CType(Me.grxIntereses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePicBancaElec.SuspendLayout()
        Me.pnlBancaElectronica.suspendlayout()
        Me.FraConceptosConcil.SuspendLayout()
        CType(Me.GridConceptosConcilBancaria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBancaElectConfimFact.suspendlayout()
        Me.FraFactoring.SuspendLayout()
        Me.FraTextoFactoring.SuspendLayout()
        Me.PnlFactoringCab.suspendlayout()
        Me.PnlConfirming.suspendlayout()
        Me.FraConfirming.SuspendLayout()
        Me.FraPagosCertificados.SuspendLayout()
        Me.FraCuadernosEstandar.SuspendLayout()
        Me.TabLeasing.SuspendLayout()
        CType(Me.CmbBaseCalculo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPolizas.SuspendLayout()
        Me.FrameIntereses.SuspendLayout()
        Me.FrameComisionGasto.SuspendLayout()
        Me.FrameDatosForm.SuspendLayout()
        Me.FrameObservaciones.SuspendLayout()
        Me.FramePolizas.SuspendLayout()
        Me.PnlInteresesComisiones.suspendlayout()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.FloatingLocation = New System.Drawing.Point(459, 180)
        Me.MenuBar.FloatingSize = New System.Drawing.Size(63, 22)
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabBancosPropios)
        Me.MainPanel.Controls.Add(Me.PicFicha)
        Me.MainPanel.Size = New System.Drawing.Size(728, 556)
        '
        'PicFicha
        '
        Me.PicFicha.Controls.Add(Me.FwiIDProveedor)
        Me.PicFicha.Controls.Add(Me.PnlCContables)
        Me.PicFicha.Controls.Add(Me.fwiPersonaContacto)
        Me.PicFicha.Controls.Add(Me.lblcFwiIDProveedor)
        Me.PicFicha.Controls.Add(Me.chkCaja)
        Me.PicFicha.Controls.Add(Me.fwiDescEjercicio)
        Me.PicFicha.Controls.Add(Me.lblfwiTelefono)
        Me.PicFicha.Controls.Add(Me.fwiTelefono)
        Me.PicFicha.Controls.Add(Me.lblfwiDomicilio)
        Me.PicFicha.Controls.Add(Me.fwiDomicilio)
        Me.PicFicha.Controls.Add(Me.lblfwiIdBancoPropio)
        Me.PicFicha.Controls.Add(Me.fwiIdBancoPropio)
        Me.PicFicha.Controls.Add(Me.lblfwiFax)
        Me.PicFicha.Controls.Add(Me.fwiFax)
        Me.PicFicha.Controls.Add(Me.fwiDescBancoPropio)
        Me.PicFicha.Controls.Add(Me.lblFwiIDProveedor)
        Me.PicFicha.Controls.Add(Me.lblfwiPersonaContacto)
        Me.PicFicha.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicFicha.Location = New System.Drawing.Point(0, 0)
        Me.PicFicha.Name = "PicFicha"
        Me.PicFicha.Size = New System.Drawing.Size(728, 245)
        Me.PicFicha.TabIndex = 2
        '
        'FwiIDProveedor
        '
        Me.TryDataBinding(Me.FwiIDProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedor", True))
        Me.FwiIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDProveedor.EntityName = "Proveedor"
        Me.FwiIDProveedor.Location = New System.Drawing.Point(112, 99)
        Me.FwiIDProveedor.MaxLength = 25
        Me.FwiIDProveedor.Name = "FwiIDProveedor"
        Me.FwiIDProveedor.PrimaryDataFields = "IDProveedor"
        Me.FwiIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.FwiIDProveedor.Size = New System.Drawing.Size(120, 23)
        Me.FwiIDProveedor.TabIndex = 8
        '
        'PnlCContables
        '
        Me.PnlCContables.Controls.Add(Me.lblCuentaAnticipo)
        Me.PnlCContables.Controls.Add(Me.lblcDescCCAnticipo)
        Me.PnlCContables.Controls.Add(Me.AdvIDContableAnticipo)
        Me.PnlCContables.Controls.Add(Me.lblFwiCTalon)
        Me.PnlCContables.Controls.Add(Me.lblcFwiCTalon)
        Me.PnlCContables.Controls.Add(Me.FwiCTalon)
        Me.PnlCContables.Controls.Add(Me.lblfwiCEfectos)
        Me.PnlCContables.Controls.Add(Me.lblcfwiCEfectos)
        Me.PnlCContables.Controls.Add(Me.fwiCEfectos)
        Me.PnlCContables.Controls.Add(Me.lblfwiCContable)
        Me.PnlCContables.Controls.Add(Me.lblcfwiCContable)
        Me.PnlCContables.Controls.Add(Me.fwiCContable)
        Me.PnlCContables.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlCContables.Location = New System.Drawing.Point(0, 128)
        Me.PnlCContables.Name = "PnlCContables"
        Me.PnlCContables.Size = New System.Drawing.Size(728, 117)
        Me.PnlCContables.TabIndex = 39
        '
        'lblCuentaAnticipo
        '
        Me.lblCuentaAnticipo.Location = New System.Drawing.Point(7, 89)
        Me.lblCuentaAnticipo.Name = "lblCuentaAnticipo"
        Me.lblCuentaAnticipo.Size = New System.Drawing.Size(97, 13)
        Me.lblCuentaAnticipo.TabIndex = 41
        Me.lblCuentaAnticipo.Text = "Cuenta Anticipo"
        '
        'lblcDescCCAnticipo
        '
        Me.TryDataBinding(Me.lblcDescCCAnticipo, New System.Windows.Forms.Binding("Text", Me.AdvIDContableAnticipo, "DescCContable", True))
        Me.lblcDescCCAnticipo.Location = New System.Drawing.Point(245, 86)
        Me.lblcDescCCAnticipo.Name = "lblcDescCCAnticipo"
        Me.lblcDescCCAnticipo.Size = New System.Drawing.Size(472, 21)
        Me.lblcDescCCAnticipo.TabIndex = 42
        Me.lblcDescCCAnticipo.UseMnemonic = False
        '
        'AdvIDContableAnticipo
        '
        Me.TryDataBinding(Me.AdvIDContableAnticipo, New System.Windows.Forms.Binding("Text", Me, "IDCContableAnticipo", True))
        Me.AdvIDContableAnticipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDContableAnticipo.EntityName = "PlanContable"
        Me.AdvIDContableAnticipo.Location = New System.Drawing.Point(112, 84)
        Me.AdvIDContableAnticipo.MaxLength = 10
        Me.AdvIDContableAnticipo.Name = "AdvIDContableAnticipo"
        Me.AdvIDContableAnticipo.PrimaryDataFields = "IDCContableAnticipo"
        Me.AdvIDContableAnticipo.SecondaryDataFields = "IDCContable"
        Me.AdvIDContableAnticipo.Size = New System.Drawing.Size(120, 23)
        Me.AdvIDContableAnticipo.TabIndex = 40
        '
        'lblFwiCTalon
        '
        Me.lblFwiCTalon.Location = New System.Drawing.Point(7, 62)
        Me.lblFwiCTalon.Name = "lblFwiCTalon"
        Me.lblFwiCTalon.Size = New System.Drawing.Size(82, 13)
        Me.lblFwiCTalon.TabIndex = 34
        Me.lblFwiCTalon.Text = "Cuenta Talón"
        '
        'lblcFwiCTalon
        '
        Me.TryDataBinding(Me.lblcFwiCTalon, New System.Windows.Forms.Binding("Text", Me.FwiCTalon, "DescCContable", True))
        Me.lblcFwiCTalon.Location = New System.Drawing.Point(245, 59)
        Me.lblcFwiCTalon.Name = "lblcFwiCTalon"
        Me.lblcFwiCTalon.Size = New System.Drawing.Size(472, 21)
        Me.lblcFwiCTalon.TabIndex = 35
        Me.lblcFwiCTalon.UseMnemonic = False
        '
        'FwiCTalon
        '
        Me.TryDataBinding(Me.FwiCTalon, New System.Windows.Forms.Binding("Text", Me, "IDCContableTalon", True))
        Me.FwiCTalon.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCTalon.EntityName = "PlanContable"
        Me.FwiCTalon.Location = New System.Drawing.Point(112, 57)
        Me.FwiCTalon.MaxLength = 10
        Me.FwiCTalon.Name = "FwiCTalon"
        Me.FwiCTalon.PrimaryDataFields = "IDCContableTalon"
        Me.FwiCTalon.SecondaryDataFields = "IDCContable"
        Me.FwiCTalon.Size = New System.Drawing.Size(120, 23)
        Me.FwiCTalon.TabIndex = 33
        '
        'lblfwiCEfectos
        '
        Me.lblfwiCEfectos.Location = New System.Drawing.Point(7, 37)
        Me.lblfwiCEfectos.Name = "lblfwiCEfectos"
        Me.lblfwiCEfectos.Size = New System.Drawing.Size(93, 13)
        Me.lblfwiCEfectos.TabIndex = 36
        Me.lblfwiCEfectos.Text = "Cuenta Efectos"
        '
        'lblcfwiCEfectos
        '
        Me.TryDataBinding(Me.lblcfwiCEfectos, New System.Windows.Forms.Binding("Text", Me.fwiCEfectos, "DescCContable", True))
        Me.lblcfwiCEfectos.Location = New System.Drawing.Point(245, 34)
        Me.lblcfwiCEfectos.Name = "lblcfwiCEfectos"
        Me.lblcfwiCEfectos.Size = New System.Drawing.Size(472, 21)
        Me.lblcfwiCEfectos.TabIndex = 37
        Me.lblcfwiCEfectos.UseMnemonic = False
        '
        'fwiCEfectos
        '
        Me.TryDataBinding(Me.fwiCEfectos, New System.Windows.Forms.Binding("Text", Me, "CEfectosDescontados", True))
        Me.fwiCEfectos.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCEfectos.EntityName = "PlanContable"
        Me.fwiCEfectos.Location = New System.Drawing.Point(112, 32)
        Me.fwiCEfectos.MaxLength = 10
        Me.fwiCEfectos.Name = "fwiCEfectos"
        Me.fwiCEfectos.PrimaryDataFields = "CEfectosDescontados"
        Me.fwiCEfectos.SecondaryDataFields = "IDCContable"
        Me.fwiCEfectos.Size = New System.Drawing.Size(120, 23)
        Me.fwiCEfectos.TabIndex = 32
        '
        'lblfwiCContable
        '
        Me.lblfwiCContable.Location = New System.Drawing.Point(7, 10)
        Me.lblfwiCContable.Name = "lblfwiCContable"
        Me.lblfwiCContable.Size = New System.Drawing.Size(103, 13)
        Me.lblfwiCContable.TabIndex = 38
        Me.lblfwiCContable.Text = "Cuenta Contable"
        '
        'lblcfwiCContable
        '
        Me.TryDataBinding(Me.lblcfwiCContable, New System.Windows.Forms.Binding("Text", Me.fwiCContable, "DescCContable", True))
        Me.lblcfwiCContable.Location = New System.Drawing.Point(245, 7)
        Me.lblcfwiCContable.Name = "lblcfwiCContable"
        Me.lblcfwiCContable.Size = New System.Drawing.Size(472, 21)
        Me.lblcfwiCContable.TabIndex = 39
        Me.lblcfwiCContable.UseMnemonic = False
        '
        'fwiCContable
        '
        Me.TryDataBinding(Me.fwiCContable, New System.Windows.Forms.Binding("Text", Me, "CContable", True))
        Me.fwiCContable.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCContable.EntityName = "PlanContable"
        Me.fwiCContable.Location = New System.Drawing.Point(112, 5)
        Me.fwiCContable.MaxLength = 10
        Me.fwiCContable.Name = "fwiCContable"
        Me.fwiCContable.PrimaryDataFields = "CContable"
        Me.fwiCContable.SecondaryDataFields = "IDCContable"
        Me.fwiCContable.Size = New System.Drawing.Size(120, 23)
        Me.fwiCContable.TabIndex = 31
        '
        'fwiPersonaContacto
        '
        Me.TryDataBinding(Me.fwiPersonaContacto, New System.Windows.Forms.Binding("Text", Me, "PersonaContacto", True))
        Me.fwiPersonaContacto.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPersonaContacto.Location = New System.Drawing.Point(112, 75)
        Me.fwiPersonaContacto.MaxLength = 100
        Me.fwiPersonaContacto.Name = "fwiPersonaContacto"
        Me.fwiPersonaContacto.Size = New System.Drawing.Size(605, 21)
        Me.fwiPersonaContacto.TabIndex = 7
        '
        'lblcFwiIDProveedor
        '
        Me.TryDataBinding(Me.lblcFwiIDProveedor, New System.Windows.Forms.Binding("Text", Me.FwiIDProveedor, "DescProveedor", True))
        Me.lblcFwiIDProveedor.Location = New System.Drawing.Point(248, 96)
        Me.lblcFwiIDProveedor.Name = "lblcFwiIDProveedor"
        Me.lblcFwiIDProveedor.Size = New System.Drawing.Size(469, 21)
        Me.lblcFwiIDProveedor.TabIndex = 38
        Me.lblcFwiIDProveedor.UseMnemonic = False
        '
        'chkCaja
        '
        Me.TryDataBinding(Me.chkCaja, New System.Windows.Forms.Binding("BindableValue", Me, "Caja", True))
        Me.chkCaja.Location = New System.Drawing.Point(472, 51)
        Me.chkCaja.Name = "chkCaja"
        Me.chkCaja.Size = New System.Drawing.Size(56, 23)
        Me.chkCaja.TabIndex = 5
        Me.chkCaja.Text = "Caja"
        '
        'fwiDescEjercicio
        '
        Me.fwiDescEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescEjercicio.Enabled = False
        Me.fwiDescEjercicio.Location = New System.Drawing.Point(547, 52)
        Me.fwiDescEjercicio.Name = "fwiDescEjercicio"
        Me.fwiDescEjercicio.Size = New System.Drawing.Size(170, 21)
        Me.fwiDescEjercicio.TabIndex = 6
        Me.fwiDescEjercicio.TabStop = False
        '
        'lblfwiTelefono
        '
        Me.lblfwiTelefono.Location = New System.Drawing.Point(7, 56)
        Me.lblfwiTelefono.Name = "lblfwiTelefono"
        Me.lblfwiTelefono.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiTelefono.TabIndex = 31
        Me.lblfwiTelefono.Text = "Teléfono"
        '
        'fwiTelefono
        '
        Me.TryDataBinding(Me.fwiTelefono, New System.Windows.Forms.Binding("Text", Me, "Telefono", True))
        Me.fwiTelefono.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTelefono.Location = New System.Drawing.Point(112, 52)
        Me.fwiTelefono.MaxLength = 25
        Me.fwiTelefono.Name = "fwiTelefono"
        Me.fwiTelefono.Size = New System.Drawing.Size(152, 21)
        Me.fwiTelefono.TabIndex = 3
        '
        'lblfwiDomicilio
        '
        Me.lblfwiDomicilio.Location = New System.Drawing.Point(7, 33)
        Me.lblfwiDomicilio.Name = "lblfwiDomicilio"
        Me.lblfwiDomicilio.Size = New System.Drawing.Size(59, 13)
        Me.lblfwiDomicilio.TabIndex = 32
        Me.lblfwiDomicilio.Text = "Domicilio"
        '
        'fwiDomicilio
        '
        Me.TryDataBinding(Me.fwiDomicilio, New System.Windows.Forms.Binding("Text", Me, "Domicilio", True))
        Me.fwiDomicilio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDomicilio.Location = New System.Drawing.Point(112, 29)
        Me.fwiDomicilio.MaxLength = 100
        Me.fwiDomicilio.Name = "fwiDomicilio"
        Me.fwiDomicilio.Size = New System.Drawing.Size(605, 21)
        Me.fwiDomicilio.TabIndex = 2
        '
        'lblfwiIdBancoPropio
        '
        Me.lblfwiIdBancoPropio.Location = New System.Drawing.Point(7, 10)
        Me.lblfwiIdBancoPropio.Name = "lblfwiIdBancoPropio"
        Me.lblfwiIdBancoPropio.Size = New System.Drawing.Size(82, 13)
        Me.lblfwiIdBancoPropio.TabIndex = 33
        Me.lblfwiIdBancoPropio.Text = "Banco Propio"
        '
        'fwiIdBancoPropio
        '
        Me.TryDataBinding(Me.fwiIdBancoPropio, New System.Windows.Forms.Binding("Text", Me, "IDBancoPropio", True))
        Me.fwiIdBancoPropio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdBancoPropio.Location = New System.Drawing.Point(112, 6)
        Me.fwiIdBancoPropio.Name = "fwiIdBancoPropio"
        Me.fwiIdBancoPropio.Size = New System.Drawing.Size(96, 21)
        Me.fwiIdBancoPropio.TabIndex = 0
        '
        'lblfwiFax
        '
        Me.lblfwiFax.Location = New System.Drawing.Point(272, 54)
        Me.lblfwiFax.Name = "lblfwiFax"
        Me.lblfwiFax.Size = New System.Drawing.Size(26, 13)
        Me.lblfwiFax.TabIndex = 35
        Me.lblfwiFax.Text = "Fax"
        '
        'fwiFax
        '
        Me.TryDataBinding(Me.fwiFax, New System.Windows.Forms.Binding("Text", Me, "Fax", True))
        Me.fwiFax.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFax.Location = New System.Drawing.Point(304, 52)
        Me.fwiFax.MaxLength = 25
        Me.fwiFax.Name = "fwiFax"
        Me.fwiFax.Size = New System.Drawing.Size(149, 21)
        Me.fwiFax.TabIndex = 4
        '
        'fwiDescBancoPropio
        '
        Me.TryDataBinding(Me.fwiDescBancoPropio, New System.Windows.Forms.Binding("Text", Me, "DescBancoPropio", True))
        Me.fwiDescBancoPropio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescBancoPropio.Location = New System.Drawing.Point(211, 6)
        Me.fwiDescBancoPropio.MaxLength = 100
        Me.fwiDescBancoPropio.Name = "fwiDescBancoPropio"
        Me.fwiDescBancoPropio.Size = New System.Drawing.Size(506, 21)
        Me.fwiDescBancoPropio.TabIndex = 1
        '
        'lblFwiIDProveedor
        '
        Me.lblFwiIDProveedor.Location = New System.Drawing.Point(7, 104)
        Me.lblFwiIDProveedor.Name = "lblFwiIDProveedor"
        Me.lblFwiIDProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblFwiIDProveedor.TabIndex = 37
        Me.lblFwiIDProveedor.Text = "Proveedor"
        '
        'lblfwiPersonaContacto
        '
        Me.lblfwiPersonaContacto.Location = New System.Drawing.Point(7, 79)
        Me.lblfwiPersonaContacto.Name = "lblfwiPersonaContacto"
        Me.lblfwiPersonaContacto.Size = New System.Drawing.Size(108, 13)
        Me.lblfwiPersonaContacto.TabIndex = 34
        Me.lblfwiPersonaContacto.Text = "Persona Contacto"
        '
        'TabBancosPropios
        '
        Me.TabBancosPropios.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabBancosPropios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabBancosPropios.Location = New System.Drawing.Point(0, 245)
        Me.TabBancosPropios.Name = "TabBancosPropios"
        Me.TabBancosPropios.Size = New System.Drawing.Size(728, 311)
        Me.TabBancosPropios.TabIndex = 14
        Me.TabBancosPropios.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagePicGeneral, Me.TabDispBancos, Me.TabPagePicRendimiento, Me.TabPagePicBancaElec, Me.TabLeasing, Me.TabPolizas})
        Me.TabBancosPropios.Text = "Conceptos CSB43"
        Me.TabBancosPropios.UseThemes = True
        '
        'TabPagePicGeneral
        '
        Me.TabPagePicGeneral.Controls.Add(Me.FraIntereses)
        Me.TabPagePicGeneral.Controls.Add(Me.FraDatosBancarios)
        Me.TabPagePicGeneral.Controls.Add(Me.FraDatosCuenta)
        Me.TabPagePicGeneral.Key = "General"
        Me.TabPagePicGeneral.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicGeneral.Name = "TabPagePicGeneral"
        Me.TabPagePicGeneral.Size = New System.Drawing.Size(726, 289)
        Me.TabPagePicGeneral.TabStop = True
        Me.TabPagePicGeneral.Text = "General"
        '
        'FraIntereses
        '
        Me.FraIntereses.Controls.Add(Me.PnlIntereses)
        Me.FraIntereses.Controls.Add(Me.pnlMiPanel)
        Me.FraIntereses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraIntereses.Location = New System.Drawing.Point(0, 75)
        Me.FraIntereses.Name = "FraIntereses"
        Me.FraIntereses.Size = New System.Drawing.Size(726, 100)
        Me.FraIntereses.TabIndex = 1
        Me.FraIntereses.TabStop = False
        Me.FraIntereses.Text = "Intereses"
        '
        'PnlIntereses
        '
        Me.PnlIntereses.Controls.Add(Me.GridIntereses)
        Me.PnlIntereses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlIntereses.Location = New System.Drawing.Point(352, 17)
        Me.PnlIntereses.Name = "PnlIntereses"
        Me.PnlIntereses.Size = New System.Drawing.Size(371, 80)
        Me.PnlIntereses.TabIndex = 38
        '
        'GridIntereses
        '
        Me.GridIntereses.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        GridIntereses_DesignTimeLayout.LayoutString = resources.GetString("GridIntereses_DesignTimeLayout.LayoutString")
        Me.GridIntereses.DesignTimeLayout = GridIntereses_DesignTimeLayout
        Me.GridIntereses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridIntereses.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridIntereses.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridIntereses.EntityName = "BancoPropioIntereses"
        Me.GridIntereses.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridIntereses.Location = New System.Drawing.Point(0, 0)
        Me.GridIntereses.Name = "GridIntereses"
        Me.GridIntereses.PrimaryDataFields = "IDBancoPropio"
        Me.GridIntereses.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridIntereses.SecondaryDataFields = "IDBancoPropio"
        Me.GridIntereses.SelectionMode = Janus.Windows.GridEX.SelectionMode.SingleSelection
        Me.GridIntereses.Size = New System.Drawing.Size(371, 80)
        Me.GridIntereses.TabIndex = 0
        Me.GridIntereses.ViewName = Nothing
        '
        'pnlMiPanel
        '
        Me.pnlMiPanel.Controls.Add(Me.Panel2)
        Me.pnlMiPanel.Controls.Add(Me.lblfwiGastoMinimo)
        Me.pnlMiPanel.Controls.Add(Me.fwiGastoMinimo)
        Me.pnlMiPanel.Controls.Add(Me.lblfwiGastoFijo)
        Me.pnlMiPanel.Controls.Add(Me.fwiGastoFijo)
        Me.pnlMiPanel.Controls.Add(Me.lblfwiInteresMinimo)
        Me.pnlMiPanel.Controls.Add(Me.fwiInteresMinimo)
        Me.pnlMiPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlMiPanel.Location = New System.Drawing.Point(3, 17)
        Me.pnlMiPanel.Name = "pnlMiPanel"
        Me.pnlMiPanel.Size = New System.Drawing.Size(349, 80)
        Me.pnlMiPanel.TabIndex = 37
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.NumericTextBox3)
        Me.Panel2.Controls.Add(Me.NumericTextBox1)
        Me.Panel2.Controls.Add(Me.NumericTextBox2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(349, 80)
        Me.Panel2.TabIndex = 45
        '
        'NumericTextBox3
        '
        Me.TryDataBinding(Me.NumericTextBox3, New System.Windows.Forms.Binding("Value", Me, "InteresMinimo", True))
        Me.NumericTextBox3.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox3.Location = New System.Drawing.Point(118, 56)
        Me.NumericTextBox3.Name = "NumericTextBox3"
        Me.NumericTextBox3.Size = New System.Drawing.Size(118, 21)
        Me.NumericTextBox3.TabIndex = 2
        '
        'NumericTextBox1
        '
        Me.TryDataBinding(Me.NumericTextBox1, New System.Windows.Forms.Binding("Value", Me, "GastoMinimo", True))
        Me.NumericTextBox1.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox1.Location = New System.Drawing.Point(118, 8)
        Me.NumericTextBox1.Name = "NumericTextBox1"
        Me.NumericTextBox1.Size = New System.Drawing.Size(118, 21)
        Me.NumericTextBox1.TabIndex = 0
        '
        'NumericTextBox2
        '
        Me.TryDataBinding(Me.NumericTextBox2, New System.Windows.Forms.Binding("Value", Me, "GastoFijo", True))
        Me.NumericTextBox2.DisabledBackColor = System.Drawing.Color.White
        Me.NumericTextBox2.Location = New System.Drawing.Point(118, 32)
        Me.NumericTextBox2.Name = "NumericTextBox2"
        Me.NumericTextBox2.Size = New System.Drawing.Size(118, 21)
        Me.NumericTextBox2.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Gasto Mínimo"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Gasto Fijo"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 13)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Interes Mínimo"
        '
        'lblfwiGastoMinimo
        '
        Me.lblfwiGastoMinimo.Location = New System.Drawing.Point(8, 8)
        Me.lblfwiGastoMinimo.Name = "lblfwiGastoMinimo"
        Me.lblfwiGastoMinimo.Size = New System.Drawing.Size(84, 13)
        Me.lblfwiGastoMinimo.TabIndex = 40
        Me.lblfwiGastoMinimo.Text = "Gasto Mínimo"
        '
        'fwiGastoMinimo
        '
        Me.TryDataBinding(Me.fwiGastoMinimo, New System.Windows.Forms.Binding("Text", Me, "GastoMinimo", True))
        Me.fwiGastoMinimo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiGastoMinimo.Location = New System.Drawing.Point(104, 8)
        Me.fwiGastoMinimo.MaxLength = 24
        Me.fwiGastoMinimo.Name = "fwiGastoMinimo"
        Me.fwiGastoMinimo.Size = New System.Drawing.Size(72, 21)
        Me.fwiGastoMinimo.TabIndex = 37
        '
        'lblfwiGastoFijo
        '
        Me.lblfwiGastoFijo.Location = New System.Drawing.Point(8, 32)
        Me.lblfwiGastoFijo.Name = "lblfwiGastoFijo"
        Me.lblfwiGastoFijo.Size = New System.Drawing.Size(64, 13)
        Me.lblfwiGastoFijo.TabIndex = 41
        Me.lblfwiGastoFijo.Text = "Gasto Fijo"
        '
        'fwiGastoFijo
        '
        Me.TryDataBinding(Me.fwiGastoFijo, New System.Windows.Forms.Binding("Text", Me, "GastoFijo", True))
        Me.fwiGastoFijo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiGastoFijo.Location = New System.Drawing.Point(104, 32)
        Me.fwiGastoFijo.MaxLength = 24
        Me.fwiGastoFijo.Name = "fwiGastoFijo"
        Me.fwiGastoFijo.Size = New System.Drawing.Size(72, 21)
        Me.fwiGastoFijo.TabIndex = 39
        '
        'lblfwiInteresMinimo
        '
        Me.lblfwiInteresMinimo.Location = New System.Drawing.Point(8, 56)
        Me.lblfwiInteresMinimo.Name = "lblfwiInteresMinimo"
        Me.lblfwiInteresMinimo.Size = New System.Drawing.Size(92, 13)
        Me.lblfwiInteresMinimo.TabIndex = 42
        Me.lblfwiInteresMinimo.Text = "Interes Mínimo"
        '
        'fwiInteresMinimo
        '
        Me.TryDataBinding(Me.fwiInteresMinimo, New System.Windows.Forms.Binding("Text", Me, "InteresMinimo", True))
        Me.fwiInteresMinimo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiInteresMinimo.Location = New System.Drawing.Point(104, 56)
        Me.fwiInteresMinimo.MaxLength = 24
        Me.fwiInteresMinimo.Name = "fwiInteresMinimo"
        Me.fwiInteresMinimo.Size = New System.Drawing.Size(72, 21)
        Me.fwiInteresMinimo.TabIndex = 38
        '
        'FraDatosBancarios
        '
        Me.FraDatosBancarios.Controls.Add(Me.TxtNCuentaExtranjera)
        Me.FraDatosBancarios.Controls.Add(Me.LblNCuentaExtranjera)
        Me.FraDatosBancarios.Controls.Add(Me.lblfwiNCuenta)
        Me.FraDatosBancarios.Controls.Add(Me.lblfwiPrefijoIBAN)
        Me.FraDatosBancarios.Controls.Add(Me.lblfwiDC)
        Me.FraDatosBancarios.Controls.Add(Me.fwiPrefijoIBAN)
        Me.FraDatosBancarios.Controls.Add(Me.fwiNCuenta)
        Me.FraDatosBancarios.Controls.Add(Me.lblfwiSucursal)
        Me.FraDatosBancarios.Controls.Add(Me.fwiDC)
        Me.FraDatosBancarios.Controls.Add(Me.fwiSucursal)
        Me.FraDatosBancarios.Controls.Add(Me.fwiIdBanco)
        Me.FraDatosBancarios.Controls.Add(Me.lblfwiIdBanco)
        Me.FraDatosBancarios.Controls.Add(Me.lblcfwiIdBanco)
        Me.FraDatosBancarios.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraDatosBancarios.Location = New System.Drawing.Point(0, 175)
        Me.FraDatosBancarios.Name = "FraDatosBancarios"
        Me.FraDatosBancarios.Size = New System.Drawing.Size(726, 114)
        Me.FraDatosBancarios.TabIndex = 2
        Me.FraDatosBancarios.TabStop = False
        Me.FraDatosBancarios.Text = "Información Anterior"
        '
        'TxtNCuentaExtranjera
        '
        Me.TryDataBinding(Me.TxtNCuentaExtranjera, New System.Windows.Forms.Binding("Text", Me, "NCuentaExtranjero", True))
        Me.TxtNCuentaExtranjera.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNCuentaExtranjera.Location = New System.Drawing.Point(146, 85)
        Me.TxtNCuentaExtranjera.Name = "TxtNCuentaExtranjera"
        Me.TxtNCuentaExtranjera.Size = New System.Drawing.Size(562, 21)
        Me.TxtNCuentaExtranjera.TabIndex = 41
        '
        'LblNCuentaExtranjera
        '
        Me.LblNCuentaExtranjera.Location = New System.Drawing.Point(16, 89)
        Me.LblNCuentaExtranjera.Name = "LblNCuentaExtranjera"
        Me.LblNCuentaExtranjera.Size = New System.Drawing.Size(127, 13)
        Me.LblNCuentaExtranjera.TabIndex = 40
        Me.LblNCuentaExtranjera.Text = "Num. Cuenta Extran."
        Me.LblNCuentaExtranjera.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblfwiNCuenta
        '
        Me.lblfwiNCuenta.Location = New System.Drawing.Point(250, 57)
        Me.lblfwiNCuenta.Name = "lblfwiNCuenta"
        Me.lblfwiNCuenta.Size = New System.Drawing.Size(82, 13)
        Me.lblfwiNCuenta.TabIndex = 35
        Me.lblfwiNCuenta.Text = "Núm. Cuenta"
        '
        'lblfwiPrefijoIBAN
        '
        Me.lblfwiPrefijoIBAN.Location = New System.Drawing.Point(474, 57)
        Me.lblfwiPrefijoIBAN.Name = "lblfwiPrefijoIBAN"
        Me.lblfwiPrefijoIBAN.Size = New System.Drawing.Size(77, 13)
        Me.lblfwiPrefijoIBAN.TabIndex = 0
        Me.lblfwiPrefijoIBAN.Text = "Prefijo IBAN"
        '
        'lblfwiDC
        '
        Me.lblfwiDC.Location = New System.Drawing.Point(155, 57)
        Me.lblfwiDC.Name = "lblfwiDC"
        Me.lblfwiDC.Size = New System.Drawing.Size(33, 13)
        Me.lblfwiDC.TabIndex = 34
        Me.lblfwiDC.Text = "D.C."
        '
        'fwiPrefijoIBAN
        '
        Me.TryDataBinding(Me.fwiPrefijoIBAN, New System.Windows.Forms.Binding("Text", Me, "PrefijoIBAN", True))
        Me.fwiPrefijoIBAN.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPrefijoIBAN.Location = New System.Drawing.Point(561, 53)
        Me.fwiPrefijoIBAN.MaxLength = 10
        Me.fwiPrefijoIBAN.Name = "fwiPrefijoIBAN"
        Me.fwiPrefijoIBAN.Size = New System.Drawing.Size(147, 21)
        Me.fwiPrefijoIBAN.TabIndex = 19
        '
        'fwiNCuenta
        '
        Me.TryDataBinding(Me.fwiNCuenta, New System.Windows.Forms.Binding("Text", Me, "NCuenta", True))
        Me.fwiNCuenta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNCuenta.Location = New System.Drawing.Point(332, 53)
        Me.fwiNCuenta.MaxLength = 10
        Me.fwiNCuenta.Name = "fwiNCuenta"
        Me.fwiNCuenta.Size = New System.Drawing.Size(131, 21)
        Me.fwiNCuenta.TabIndex = 18
        '
        'lblfwiSucursal
        '
        Me.lblfwiSucursal.Location = New System.Drawing.Point(16, 57)
        Me.lblfwiSucursal.Name = "lblfwiSucursal"
        Me.lblfwiSucursal.Size = New System.Drawing.Size(56, 13)
        Me.lblfwiSucursal.TabIndex = 31
        Me.lblfwiSucursal.Text = "Sucursal"
        '
        'fwiDC
        '
        Me.TryDataBinding(Me.fwiDC, New System.Windows.Forms.Binding("Text", Me, "DigitoControl", True))
        Me.fwiDC.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDC.Location = New System.Drawing.Point(188, 53)
        Me.fwiDC.MaxLength = 2
        Me.fwiDC.Name = "fwiDC"
        Me.fwiDC.Size = New System.Drawing.Size(56, 21)
        Me.fwiDC.TabIndex = 17
        '
        'fwiSucursal
        '
        Me.TryDataBinding(Me.fwiSucursal, New System.Windows.Forms.Binding("Text", Me, "Sucursal", True))
        Me.fwiSucursal.DisabledBackColor = System.Drawing.Color.White
        Me.fwiSucursal.Location = New System.Drawing.Point(75, 53)
        Me.fwiSucursal.MaxLength = 4
        Me.fwiSucursal.Name = "fwiSucursal"
        Me.fwiSucursal.Size = New System.Drawing.Size(72, 21)
        Me.fwiSucursal.TabIndex = 16
        '
        'fwiIdBanco
        '
        Me.TryDataBinding(Me.fwiIdBanco, New System.Windows.Forms.Binding("Text", Me, "IDBanco", True))
        Me.fwiIdBanco.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdBanco.EntityName = "Banco"
        Me.fwiIdBanco.Location = New System.Drawing.Point(75, 25)
        Me.fwiIdBanco.MaxLength = 10
        Me.fwiIdBanco.Name = "fwiIdBanco"
        Me.fwiIdBanco.PrimaryDataFields = "IDBanco"
        Me.fwiIdBanco.SecondaryDataFields = "IDBanco"
        Me.fwiIdBanco.Size = New System.Drawing.Size(120, 23)
        Me.fwiIdBanco.TabIndex = 15
        '
        'lblfwiIdBanco
        '
        Me.lblfwiIdBanco.Location = New System.Drawing.Point(16, 30)
        Me.lblfwiIdBanco.Name = "lblfwiIdBanco"
        Me.lblfwiIdBanco.Size = New System.Drawing.Size(42, 13)
        Me.lblfwiIdBanco.TabIndex = 32
        Me.lblfwiIdBanco.Text = "Banco"
        '
        'lblcfwiIdBanco
        '
        Me.TryDataBinding(Me.lblcfwiIdBanco, New System.Windows.Forms.Binding("Text", Me.fwiIdBanco, "DescBanco", True))
        Me.lblcfwiIdBanco.Location = New System.Drawing.Point(201, 25)
        Me.lblcfwiIdBanco.Name = "lblcfwiIdBanco"
        Me.lblcfwiIdBanco.Size = New System.Drawing.Size(507, 21)
        Me.lblcfwiIdBanco.TabIndex = 33
        Me.lblcfwiIdBanco.UseMnemonic = False
        '
        'FraDatosCuenta
        '
        Me.FraDatosCuenta.Controls.Add(Me.AdvIDMoneda)
        Me.FraDatosCuenta.Controls.Add(Me.lblMoneda)
        Me.FraDatosCuenta.Controls.Add(Me.lblCodigoIBAN)
        Me.FraDatosCuenta.Controls.Add(Me.txtCodigoIBAN)
        Me.FraDatosCuenta.Controls.Add(Me.lblSwift)
        Me.FraDatosCuenta.Controls.Add(Me.txtSwift)
        Me.FraDatosCuenta.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDatosCuenta.Location = New System.Drawing.Point(0, 0)
        Me.FraDatosCuenta.Name = "FraDatosCuenta"
        Me.FraDatosCuenta.Size = New System.Drawing.Size(726, 75)
        Me.FraDatosCuenta.TabIndex = 0
        Me.FraDatosCuenta.TabStop = False
        Me.FraDatosCuenta.Text = "Datos de la Cuenta"
        '
        'AdvIDMoneda
        '
        Me.TryDataBinding(Me.AdvIDMoneda, New System.Windows.Forms.Binding("Text", Me, "IDMoneda", True))
        Me.AdvIDMoneda.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDMoneda.EntityName = "Moneda"
        Me.AdvIDMoneda.Location = New System.Drawing.Point(599, 20)
        Me.AdvIDMoneda.MaxLength = 10
        Me.AdvIDMoneda.Name = "AdvIDMoneda"
        Me.AdvIDMoneda.PrimaryDataFields = "IDMoneda"
        Me.AdvIDMoneda.SecondaryDataFields = "IDMoneda"
        Me.AdvIDMoneda.Size = New System.Drawing.Size(120, 23)
        Me.AdvIDMoneda.TabIndex = 39
        '
        'lblMoneda
        '
        Me.lblMoneda.Location = New System.Drawing.Point(540, 25)
        Me.lblMoneda.Name = "lblMoneda"
        Me.lblMoneda.Size = New System.Drawing.Size(51, 13)
        Me.lblMoneda.TabIndex = 40
        Me.lblMoneda.Text = "Moneda"
        '
        'lblCodigoIBAN
        '
        Me.lblCodigoIBAN.Location = New System.Drawing.Point(16, 24)
        Me.lblCodigoIBAN.Name = "lblCodigoIBAN"
        Me.lblCodigoIBAN.Size = New System.Drawing.Size(80, 13)
        Me.lblCodigoIBAN.TabIndex = 38
        Me.lblCodigoIBAN.Text = "Código IBAN"
        '
        'txtCodigoIBAN
        '
        Me.TryDataBinding(Me.txtCodigoIBAN, New System.Windows.Forms.Binding("Text", Me, "CodigoIBAN", True))
        Me.txtCodigoIBAN.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodigoIBAN.Location = New System.Drawing.Point(103, 20)
        Me.txtCodigoIBAN.MaxLength = 34
        Me.txtCodigoIBAN.Name = "txtCodigoIBAN"
        Me.txtCodigoIBAN.Size = New System.Drawing.Size(381, 21)
        Me.txtCodigoIBAN.TabIndex = 0
        '
        'lblSwift
        '
        Me.lblSwift.Location = New System.Drawing.Point(16, 51)
        Me.lblSwift.Name = "lblSwift"
        Me.lblSwift.Size = New System.Drawing.Size(44, 13)
        Me.lblSwift.TabIndex = 36
        Me.lblSwift.Text = "SWIFT"
        '
        'txtSwift
        '
        Me.TryDataBinding(Me.txtSwift, New System.Windows.Forms.Binding("Text", Me, "Swift", True))
        Me.txtSwift.DisabledBackColor = System.Drawing.Color.White
        Me.txtSwift.Location = New System.Drawing.Point(103, 47)
        Me.txtSwift.MaxLength = 11
        Me.txtSwift.Name = "txtSwift"
        Me.txtSwift.Size = New System.Drawing.Size(147, 21)
        Me.txtSwift.TabIndex = 1
        '
        'TabDispBancos
        '
        Me.TabDispBancos.Controls.Add(Me.ntbAbonosPend)
        Me.TabDispBancos.Controls.Add(Me.ntbDisponibleHoy)
        Me.TabDispBancos.Controls.Add(Me.ntbCargosPend)
        Me.TabDispBancos.Controls.Add(Me.ntbLimiteCred)
        Me.TabDispBancos.Controls.Add(Me.ntbSaldoCtble)
        Me.TabDispBancos.Controls.Add(Me.LblAbonosPend)
        Me.TabDispBancos.Controls.Add(Me.LblDisponibleHoy)
        Me.TabDispBancos.Controls.Add(Me.LblCargosPendientes)
        Me.TabDispBancos.Controls.Add(Me.LblLimiteCredito)
        Me.TabDispBancos.Controls.Add(Me.LblSaldoCtble)
        Me.TabDispBancos.Key = "Bancos"
        Me.TabDispBancos.Location = New System.Drawing.Point(1, 21)
        Me.TabDispBancos.Name = "TabDispBancos"
        Me.TabDispBancos.Size = New System.Drawing.Size(726, 289)
        Me.TabDispBancos.TabStop = True
        Me.TabDispBancos.Text = "Disponibilidad Bancos"
        '
        'ntbAbonosPend
        '
        Me.ntbAbonosPend.DisabledBackColor = System.Drawing.Color.White
        Me.ntbAbonosPend.Enabled = False
        Me.ntbAbonosPend.Location = New System.Drawing.Point(403, 95)
        Me.ntbAbonosPend.Name = "ntbAbonosPend"
        Me.ntbAbonosPend.Size = New System.Drawing.Size(128, 21)
        Me.ntbAbonosPend.TabIndex = 9
        '
        'ntbDisponibleHoy
        '
        Me.ntbDisponibleHoy.DisabledBackColor = System.Drawing.Color.White
        Me.ntbDisponibleHoy.Enabled = False
        Me.ntbDisponibleHoy.Location = New System.Drawing.Point(543, 95)
        Me.ntbDisponibleHoy.Name = "ntbDisponibleHoy"
        Me.ntbDisponibleHoy.Size = New System.Drawing.Size(96, 21)
        Me.ntbDisponibleHoy.TabIndex = 7
        '
        'ntbCargosPend
        '
        Me.ntbCargosPend.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCargosPend.Enabled = False
        Me.ntbCargosPend.Location = New System.Drawing.Point(283, 95)
        Me.ntbCargosPend.Name = "ntbCargosPend"
        Me.ntbCargosPend.Size = New System.Drawing.Size(112, 21)
        Me.ntbCargosPend.TabIndex = 5
        '
        'ntbLimiteCred
        '
        Me.ntbLimiteCred.DisabledBackColor = System.Drawing.Color.White
        Me.ntbLimiteCred.Enabled = False
        Me.ntbLimiteCred.Location = New System.Drawing.Point(187, 95)
        Me.ntbLimiteCred.Name = "ntbLimiteCred"
        Me.ntbLimiteCred.Size = New System.Drawing.Size(88, 21)
        Me.ntbLimiteCred.TabIndex = 3
        '
        'ntbSaldoCtble
        '
        Me.ntbSaldoCtble.DisabledBackColor = System.Drawing.Color.White
        Me.ntbSaldoCtble.Enabled = False
        Me.ntbSaldoCtble.Location = New System.Drawing.Point(83, 95)
        Me.ntbSaldoCtble.Name = "ntbSaldoCtble"
        Me.ntbSaldoCtble.Size = New System.Drawing.Size(96, 21)
        Me.ntbSaldoCtble.TabIndex = 1
        '
        'LblAbonosPend
        '
        Me.LblAbonosPend.Enabled = False
        Me.LblAbonosPend.Location = New System.Drawing.Point(403, 71)
        Me.LblAbonosPend.Name = "LblAbonosPend"
        Me.LblAbonosPend.Size = New System.Drawing.Size(115, 13)
        Me.LblAbonosPend.TabIndex = 8
        Me.LblAbonosPend.Text = "Abonos Pendientes"
        Me.LblAbonosPend.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDisponibleHoy
        '
        Me.LblDisponibleHoy.Enabled = False
        Me.LblDisponibleHoy.Location = New System.Drawing.Point(543, 71)
        Me.LblDisponibleHoy.Name = "LblDisponibleHoy"
        Me.LblDisponibleHoy.Size = New System.Drawing.Size(92, 13)
        Me.LblDisponibleHoy.TabIndex = 6
        Me.LblDisponibleHoy.Text = "Disponible Hoy"
        Me.LblDisponibleHoy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCargosPendientes
        '
        Me.LblCargosPendientes.Enabled = False
        Me.LblCargosPendientes.Location = New System.Drawing.Point(283, 71)
        Me.LblCargosPendientes.Name = "LblCargosPendientes"
        Me.LblCargosPendientes.Size = New System.Drawing.Size(114, 13)
        Me.LblCargosPendientes.TabIndex = 4
        Me.LblCargosPendientes.Text = "Cargos Pendientes"
        Me.LblCargosPendientes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblLimiteCredito
        '
        Me.LblLimiteCredito.Enabled = False
        Me.LblLimiteCredito.Location = New System.Drawing.Point(187, 71)
        Me.LblLimiteCredito.Name = "LblLimiteCredito"
        Me.LblLimiteCredito.Size = New System.Drawing.Size(87, 13)
        Me.LblLimiteCredito.TabIndex = 2
        Me.LblLimiteCredito.Text = "Límite Crédito"
        Me.LblLimiteCredito.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSaldoCtble
        '
        Me.LblSaldoCtble.Enabled = False
        Me.LblSaldoCtble.Location = New System.Drawing.Point(83, 71)
        Me.LblSaldoCtble.Name = "LblSaldoCtble"
        Me.LblSaldoCtble.Size = New System.Drawing.Size(94, 13)
        Me.LblSaldoCtble.TabIndex = 0
        Me.LblSaldoCtble.Text = "Saldo Contable"
        Me.LblSaldoCtble.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPagePicRendimiento
        '
        Me.TabPagePicRendimiento.Controls.Add(Me.grxIntereses)
        Me.TabPagePicRendimiento.Key = "tpgIntereses"
        Me.TabPagePicRendimiento.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicRendimiento.Name = "TabPagePicRendimiento"
        Me.TabPagePicRendimiento.Size = New System.Drawing.Size(726, 289)
        Me.TabPagePicRendimiento.TabStop = True
        Me.TabPagePicRendimiento.Text = "Rendimiento"
        '
        'grxIntereses
        '
        Me.grxIntereses.ColumnAutoResize = True
        grxIntereses_DesignTimeLayout.LayoutString = resources.GetString("grxIntereses_DesignTimeLayout.LayoutString")
        Me.grxIntereses.DesignTimeLayout = grxIntereses_DesignTimeLayout
        Me.grxIntereses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxIntereses.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grxIntereses.EntityName = "BancoPropioRendimiento"
        Me.grxIntereses.Location = New System.Drawing.Point(0, 0)
        Me.grxIntereses.Name = "grxIntereses"
        Me.grxIntereses.PrimaryDataFields = "IDBancoPropio"
        Me.grxIntereses.SecondaryDataFields = "IDBancoPropio"
        Me.grxIntereses.Size = New System.Drawing.Size(726, 289)
        Me.grxIntereses.TabIndex = 0
        Me.grxIntereses.ViewName = Nothing
        '
        'TabPagePicBancaElec
        '
        Me.TabPagePicBancaElec.Controls.Add(Me.pnlBancaElectronica)
        Me.TabPagePicBancaElec.Key = "tpgBancaElectronica"
        Me.TabPagePicBancaElec.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicBancaElec.Name = "TabPagePicBancaElec"
        Me.TabPagePicBancaElec.Size = New System.Drawing.Size(726, 289)
        Me.TabPagePicBancaElec.TabStop = True
        Me.TabPagePicBancaElec.Text = "Banca Electrónica"
        '
        'pnlBancaElectronica
        '
        Me.pnlBancaElectronica.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBancaElectronica.Controls.Add(Me.FraConceptosConcil)
        Me.pnlBancaElectronica.Controls.Add(Me.pnlBancaElectConfimFact)
        Me.pnlBancaElectronica.Location = New System.Drawing.Point(0, 0)
        Me.pnlBancaElectronica.Name = "pnlBancaElectronica"
        Me.pnlBancaElectronica.Size = New System.Drawing.Size(727, 287)
        Me.pnlBancaElectronica.TabIndex = 4
        '
        'FraConceptosConcil
        '
        Me.FraConceptosConcil.Controls.Add(Me.GridConceptosConcilBancaria)
        Me.FraConceptosConcil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraConceptosConcil.Location = New System.Drawing.Point(0, 199)
        Me.FraConceptosConcil.Name = "FraConceptosConcil"
        Me.FraConceptosConcil.Size = New System.Drawing.Size(727, 88)
        Me.FraConceptosConcil.TabIndex = 10
        Me.FraConceptosConcil.TabStop = False
        Me.FraConceptosConcil.Text = "Conceptos Conciliación Bancaria"
        '
        'GridConceptosConcilBancaria
        '
        Me.GridConceptosConcilBancaria.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDConceptoComun", "CSB43ConceptoComun", "IDConceptoComun", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDConceptoComun", "IDConceptoComun")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDConceptoPropio", "CSB43ConceptoPropio", "IDConceptoPropio", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDConceptoPropio", "IDConceptoPropio")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CContableContrapartida", "PlanContable", "IDCContable", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDCContable", "CContableContrapartida")}))})
        GridConceptosConcilBancaria_DesignTimeLayout.LayoutString = resources.GetString("GridConceptosConcilBancaria_DesignTimeLayout.LayoutString")
        Me.GridConceptosConcilBancaria.DesignTimeLayout = GridConceptosConcilBancaria_DesignTimeLayout
        Me.GridConceptosConcilBancaria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridConceptosConcilBancaria.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridConceptosConcilBancaria.EntityName = "CSB43BancoPropioConceptos"
        Me.GridConceptosConcilBancaria.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridConceptosConcilBancaria.Location = New System.Drawing.Point(3, 17)
        Me.GridConceptosConcilBancaria.Name = "GridConceptosConcilBancaria"
        Me.GridConceptosConcilBancaria.PrimaryDataFields = "IDBancoPropio"
        Me.GridConceptosConcilBancaria.SecondaryDataFields = "IDBancoPropio"
        Me.GridConceptosConcilBancaria.Size = New System.Drawing.Size(721, 68)
        Me.GridConceptosConcilBancaria.TabIndex = 0
        Me.GridConceptosConcilBancaria.ViewName = Nothing
        '
        'pnlBancaElectConfimFact
        '
        Me.pnlBancaElectConfimFact.Controls.Add(Me.FraFactoring)
        Me.pnlBancaElectConfimFact.Controls.Add(Me.PnlConfirming)
        Me.pnlBancaElectConfimFact.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBancaElectConfimFact.Location = New System.Drawing.Point(0, 0)
        Me.pnlBancaElectConfimFact.Name = "pnlBancaElectConfimFact"
        Me.pnlBancaElectConfimFact.Size = New System.Drawing.Size(727, 199)
        Me.pnlBancaElectConfimFact.TabIndex = 9
        '
        'FraFactoring
        '
        Me.FraFactoring.Controls.Add(Me.FraTextoFactoring)
        Me.FraFactoring.Controls.Add(Me.PnlFactoringCab)
        Me.FraFactoring.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraFactoring.Location = New System.Drawing.Point(336, 0)
        Me.FraFactoring.Name = "FraFactoring"
        Me.FraFactoring.Size = New System.Drawing.Size(391, 199)
        Me.FraFactoring.TabIndex = 4
        Me.FraFactoring.TabStop = False
        Me.FraFactoring.Text = "Factoring"
        '
        'FraTextoFactoring
        '
        Me.FraTextoFactoring.Controls.Add(Me.TxtTextoFactoringFacturae)
        Me.FraTextoFactoring.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraTextoFactoring.Location = New System.Drawing.Point(275, 17)
        Me.FraTextoFactoring.Name = "FraTextoFactoring"
        Me.FraTextoFactoring.Size = New System.Drawing.Size(113, 179)
        Me.FraTextoFactoring.TabIndex = 10
        Me.FraTextoFactoring.TabStop = False
        Me.FraTextoFactoring.Text = "Texto Facturae"
        '
        'TxtTextoFactoringFacturae
        '
        Me.TryDataBinding(Me.TxtTextoFactoringFacturae, New System.Windows.Forms.Binding("Text", Me, "TextoFactoringFacturae", True))
        Me.TxtTextoFactoringFacturae.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTextoFactoringFacturae.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtTextoFactoringFacturae.Location = New System.Drawing.Point(3, 17)
        Me.TxtTextoFactoringFacturae.Multiline = True
        Me.TxtTextoFactoringFacturae.Name = "TxtTextoFactoringFacturae"
        Me.TxtTextoFactoringFacturae.Size = New System.Drawing.Size(107, 159)
        Me.TxtTextoFactoringFacturae.TabIndex = 0
        '
        'PnlFactoringCab
        '
        Me.PnlFactoringCab.Controls.Add(Me.chbFactoring)
        Me.PnlFactoringCab.Controls.Add(Me.lblIDClienteFactoring)
        Me.PnlFactoringCab.Controls.Add(Me.txtIDClienteFactoring)
        Me.PnlFactoringCab.Controls.Add(Me.lblIDContadorFactoring)
        Me.PnlFactoringCab.Controls.Add(Me.advIDContadorFactoring)
        Me.PnlFactoringCab.Controls.Add(Me.lblTipoFactoring)
        Me.PnlFactoringCab.Controls.Add(Me.advTipoFactoring)
        Me.PnlFactoringCab.Dock = System.Windows.Forms.DockStyle.Left
        Me.PnlFactoringCab.Location = New System.Drawing.Point(3, 17)
        Me.PnlFactoringCab.Name = "PnlFactoringCab"
        Me.PnlFactoringCab.Size = New System.Drawing.Size(272, 179)
        Me.PnlFactoringCab.TabIndex = 11
        '
        'chbFactoring
        '
        Me.chbFactoring.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chbFactoring.CheckedValue = CType(1, Object)
        Me.chbFactoring.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.TryDataBinding(Me.chbFactoring, New System.Windows.Forms.Binding("BindableValue", Me, "Factoring", True))
        Me.chbFactoring.Location = New System.Drawing.Point(177, 3)
        Me.chbFactoring.Name = "chbFactoring"
        Me.chbFactoring.Size = New System.Drawing.Size(85, 23)
        Me.chbFactoring.TabIndex = 1
        Me.chbFactoring.Text = "Factoring "
        Me.chbFactoring.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        Me.chbFactoring.UncheckedValue = CType(0, Object)
        '
        'lblIDClienteFactoring
        '
        Me.lblIDClienteFactoring.Location = New System.Drawing.Point(11, 67)
        Me.lblIDClienteFactoring.Name = "lblIDClienteFactoring"
        Me.lblIDClienteFactoring.Size = New System.Drawing.Size(91, 13)
        Me.lblIDClienteFactoring.TabIndex = 8
        Me.lblIDClienteFactoring.Text = "Código Cliente"
        '
        'txtIDClienteFactoring
        '
        Me.TryDataBinding(Me.txtIDClienteFactoring, New System.Windows.Forms.Binding("Text", Me, "IDClienteFactoring", True))
        Me.txtIDClienteFactoring.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDClienteFactoring.Location = New System.Drawing.Point(153, 63)
        Me.txtIDClienteFactoring.Name = "txtIDClienteFactoring"
        Me.txtIDClienteFactoring.Size = New System.Drawing.Size(110, 21)
        Me.txtIDClienteFactoring.TabIndex = 9
        '
        'lblIDContadorFactoring
        '
        Me.lblIDContadorFactoring.Location = New System.Drawing.Point(11, 95)
        Me.lblIDContadorFactoring.Name = "lblIDContadorFactoring"
        Me.lblIDContadorFactoring.Size = New System.Drawing.Size(60, 13)
        Me.lblIDContadorFactoring.TabIndex = 6
        Me.lblIDContadorFactoring.Text = "Contador"
        '
        'advIDContadorFactoring
        '
        Me.TryDataBinding(Me.advIDContadorFactoring, New System.Windows.Forms.Binding("Text", Me, "IDContadorFactoring", True))
        Me.advIDContadorFactoring.DisabledBackColor = System.Drawing.Color.White
        Me.advIDContadorFactoring.EntityName = "Contador"
        Me.advIDContadorFactoring.Location = New System.Drawing.Point(152, 90)
        Me.advIDContadorFactoring.Name = "advIDContadorFactoring"
        Me.advIDContadorFactoring.PrimaryDataFields = "IDContadorFactoring"
        Me.advIDContadorFactoring.SecondaryDataFields = "IDContador"
        Me.advIDContadorFactoring.Size = New System.Drawing.Size(110, 23)
        Me.advIDContadorFactoring.TabIndex = 7
        '
        'lblTipoFactoring
        '
        Me.lblTipoFactoring.Location = New System.Drawing.Point(11, 39)
        Me.lblTipoFactoring.Name = "lblTipoFactoring"
        Me.lblTipoFactoring.Size = New System.Drawing.Size(136, 13)
        Me.lblTipoFactoring.TabIndex = 2
        Me.lblTipoFactoring.Text = "Modelo de intercambio"
        '
        'advTipoFactoring
        '
        Me.TryDataBinding(Me.advTipoFactoring, New System.Windows.Forms.Binding("Text", Me, "TipoFactoring", True))
        Me.advTipoFactoring.DisabledBackColor = System.Drawing.Color.White
        Me.advTipoFactoring.EntityName = "ModeloFactoring"
        Me.advTipoFactoring.Location = New System.Drawing.Point(153, 34)
        Me.advTipoFactoring.Name = "advTipoFactoring"
        Me.advTipoFactoring.PrimaryDataFields = "TipoFactoring"
        Me.advTipoFactoring.SecondaryDataFields = "Tipo"
        Me.advTipoFactoring.Size = New System.Drawing.Size(110, 23)
        Me.advTipoFactoring.TabIndex = 3
        '
        'PnlConfirming
        '
        Me.PnlConfirming.Controls.Add(Me.FraConfirming)
        Me.PnlConfirming.Controls.Add(Me.FraPagosCertificados)
        Me.PnlConfirming.Controls.Add(Me.FraCuadernosEstandar)
        Me.PnlConfirming.Dock = System.Windows.Forms.DockStyle.Left
        Me.PnlConfirming.Location = New System.Drawing.Point(0, 0)
        Me.PnlConfirming.Name = "PnlConfirming"
        Me.PnlConfirming.Size = New System.Drawing.Size(336, 199)
        Me.PnlConfirming.TabIndex = 30
        Me.PnlConfirming.Text = "Frame1"
        '
        'FraConfirming
        '
        Me.FraConfirming.Controls.Add(Me.FwIConfirming)
        Me.FraConfirming.Controls.Add(Me.lblFwCodCliente)
        Me.FraConfirming.Controls.Add(Me.FwCodCliente)
        Me.FraConfirming.Controls.Add(Me.FwIModeloConfirming)
        Me.FraConfirming.Controls.Add(Me.lblFwIModeloConfirming)
        Me.FraConfirming.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraConfirming.Location = New System.Drawing.Point(0, 94)
        Me.FraConfirming.Name = "FraConfirming"
        Me.FraConfirming.Size = New System.Drawing.Size(336, 105)
        Me.FraConfirming.TabIndex = 5
        Me.FraConfirming.TabStop = False
        Me.FraConfirming.Text = "Confirming"
        '
        'FwIConfirming
        '
        Me.FwIConfirming.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.FwIConfirming, New System.Windows.Forms.Binding("BindableValue", Me, "Confirming", True))
        Me.FwIConfirming.ImageAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.FwIConfirming.Location = New System.Drawing.Point(220, 17)
        Me.FwIConfirming.Name = "FwIConfirming"
        Me.FwIConfirming.Size = New System.Drawing.Size(98, 21)
        Me.FwIConfirming.TabIndex = 29
        Me.FwIConfirming.Text = "Confirming "
        Me.FwIConfirming.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'lblFwCodCliente
        '
        Me.lblFwCodCliente.Location = New System.Drawing.Point(11, 77)
        Me.lblFwCodCliente.Name = "lblFwCodCliente"
        Me.lblFwCodCliente.Size = New System.Drawing.Size(192, 13)
        Me.lblFwCodCliente.TabIndex = 28
        Me.lblFwCodCliente.Text = "Código de Cliente para el Banco"
        '
        'FwCodCliente
        '
        Me.TryDataBinding(Me.FwCodCliente, New System.Windows.Forms.Binding("Text", Me, "IDClienteConfirming", True))
        Me.FwCodCliente.DisabledBackColor = System.Drawing.Color.White
        Me.FwCodCliente.Location = New System.Drawing.Point(207, 73)
        Me.FwCodCliente.MaxLength = 25
        Me.FwCodCliente.Name = "FwCodCliente"
        Me.FwCodCliente.Size = New System.Drawing.Size(111, 21)
        Me.FwCodCliente.TabIndex = 27
        '
        'FwIModeloConfirming
        '
        Me.TryDataBinding(Me.FwIModeloConfirming, New System.Windows.Forms.Binding("Text", Me, "TipoConfirming", True))
        Me.FwIModeloConfirming.DisabledBackColor = System.Drawing.Color.White
        Me.FwIModeloConfirming.EntityName = "ModeloConfirming"
        Me.FwIModeloConfirming.Location = New System.Drawing.Point(236, 44)
        Me.FwIModeloConfirming.MaxLength = 1
        Me.FwIModeloConfirming.Name = "FwIModeloConfirming"
        Me.FwIModeloConfirming.PrimaryDataFields = "TipoConfirming"
        Me.FwIModeloConfirming.SecondaryDataFields = "Tipo"
        Me.FwIModeloConfirming.Size = New System.Drawing.Size(82, 23)
        Me.FwIModeloConfirming.TabIndex = 22
        '
        'lblFwIModeloConfirming
        '
        Me.lblFwIModeloConfirming.Location = New System.Drawing.Point(11, 49)
        Me.lblFwIModeloConfirming.Name = "lblFwIModeloConfirming"
        Me.lblFwIModeloConfirming.Size = New System.Drawing.Size(136, 13)
        Me.lblFwIModeloConfirming.TabIndex = 23
        Me.lblFwIModeloConfirming.Text = "Modelo de intercambio"
        '
        'FraPagosCertificados
        '
        Me.FraPagosCertificados.Controls.Add(Me.FwModeloTransferencia)
        Me.FraPagosCertificados.Controls.Add(Me.lblFwModeloTransferencia)
        Me.FraPagosCertificados.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraPagosCertificados.Location = New System.Drawing.Point(0, 50)
        Me.FraPagosCertificados.Name = "FraPagosCertificados"
        Me.FraPagosCertificados.Size = New System.Drawing.Size(336, 44)
        Me.FraPagosCertificados.TabIndex = 7
        Me.FraPagosCertificados.TabStop = False
        Me.FraPagosCertificados.Text = "Pagos Certificados"
        '
        'FwModeloTransferencia
        '
        Me.TryDataBinding(Me.FwModeloTransferencia, New System.Windows.Forms.Binding("Text", Me, "TipoTrans", True))
        Me.FwModeloTransferencia.DisabledBackColor = System.Drawing.Color.White
        Me.FwModeloTransferencia.EntityName = "ModeloTransferencia"
        Me.FwModeloTransferencia.Location = New System.Drawing.Point(207, 15)
        Me.FwModeloTransferencia.MaxLength = 1
        Me.FwModeloTransferencia.Name = "FwModeloTransferencia"
        Me.FwModeloTransferencia.PrimaryDataFields = "TipoTrans"
        Me.FwModeloTransferencia.SecondaryDataFields = "Tipo"
        Me.FwModeloTransferencia.Size = New System.Drawing.Size(111, 23)
        Me.FwModeloTransferencia.TabIndex = 26
        '
        'lblFwModeloTransferencia
        '
        Me.lblFwModeloTransferencia.Location = New System.Drawing.Point(11, 20)
        Me.lblFwModeloTransferencia.Name = "lblFwModeloTransferencia"
        Me.lblFwModeloTransferencia.Size = New System.Drawing.Size(136, 13)
        Me.lblFwModeloTransferencia.TabIndex = 27
        Me.lblFwModeloTransferencia.Text = "Modelo de intercambio"
        '
        'FraCuadernosEstandar
        '
        Me.FraCuadernosEstandar.Controls.Add(Me.lblfwiSufijoRemesas)
        Me.FraCuadernosEstandar.Controls.Add(Me.fwiSufijoRemesas)
        Me.FraCuadernosEstandar.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraCuadernosEstandar.Location = New System.Drawing.Point(0, 0)
        Me.FraCuadernosEstandar.Name = "FraCuadernosEstandar"
        Me.FraCuadernosEstandar.Size = New System.Drawing.Size(336, 50)
        Me.FraCuadernosEstandar.TabIndex = 6
        Me.FraCuadernosEstandar.TabStop = False
        Me.FraCuadernosEstandar.Text = "Cuadernos Estandar"
        '
        'lblfwiSufijoRemesas
        '
        Me.lblfwiSufijoRemesas.Location = New System.Drawing.Point(11, 23)
        Me.lblfwiSufijoRemesas.Name = "lblfwiSufijoRemesas"
        Me.lblfwiSufijoRemesas.Size = New System.Drawing.Size(123, 13)
        Me.lblfwiSufijoRemesas.TabIndex = 38
        Me.lblfwiSufijoRemesas.Text = "Sufijo para remesas"
        '
        'fwiSufijoRemesas
        '
        Me.TryDataBinding(Me.fwiSufijoRemesas, New System.Windows.Forms.Binding("Text", Me, "SufijoRemesas", True))
        Me.fwiSufijoRemesas.DisabledBackColor = System.Drawing.Color.White
        Me.fwiSufijoRemesas.Location = New System.Drawing.Point(207, 19)
        Me.fwiSufijoRemesas.MaxLength = 3
        Me.fwiSufijoRemesas.Name = "fwiSufijoRemesas"
        Me.fwiSufijoRemesas.Size = New System.Drawing.Size(111, 21)
        Me.fwiSufijoRemesas.TabIndex = 37
        '
        'TabLeasing
        '
        Me.TabLeasing.Controls.Add(Me.LblBaseCalculo)
        Me.TabLeasing.Controls.Add(Me.CmbBaseCalculo)
        Me.TabLeasing.Controls.Add(Me.ChkCarencia)
        Me.TabLeasing.Controls.Add(Me.ChkInteresPostPagable)
        Me.TabLeasing.Key = "TbpgLeasing"
        Me.TabLeasing.Location = New System.Drawing.Point(1, 21)
        Me.TabLeasing.Name = "TabLeasing"
        Me.TabLeasing.Size = New System.Drawing.Size(726, 289)
        Me.TabLeasing.TabStop = True
        Me.TabLeasing.Text = "Leasing"
        '
        'LblBaseCalculo
        '
        Me.LblBaseCalculo.Location = New System.Drawing.Point(247, 118)
        Me.LblBaseCalculo.Name = "LblBaseCalculo"
        Me.LblBaseCalculo.Size = New System.Drawing.Size(81, 13)
        Me.LblBaseCalculo.TabIndex = 3
        Me.LblBaseCalculo.Text = "Base Cálculo"
        Me.LblBaseCalculo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBaseCalculo
        '
        Me.TryDataBinding(Me.CmbBaseCalculo, New System.Windows.Forms.Binding("Value", Me, "BaseCalculo", True))
        CmbBaseCalculo_DesignTimeLayout.LayoutString = resources.GetString("CmbBaseCalculo_DesignTimeLayout.LayoutString")
        Me.CmbBaseCalculo.DesignTimeLayout = CmbBaseCalculo_DesignTimeLayout
        Me.CmbBaseCalculo.DisabledBackColor = System.Drawing.Color.White
        Me.CmbBaseCalculo.DisplayMember = "Text"
        Me.CmbBaseCalculo.Location = New System.Drawing.Point(335, 118)
        Me.CmbBaseCalculo.Name = "CmbBaseCalculo"
        Me.CmbBaseCalculo.SelectedIndex = -1
        Me.CmbBaseCalculo.SelectedItem = Nothing
        Me.CmbBaseCalculo.Size = New System.Drawing.Size(136, 21)
        Me.CmbBaseCalculo.TabIndex = 2
        Me.CmbBaseCalculo.ValueMember = "Value"
        '
        'ChkCarencia
        '
        Me.ChkCarencia.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkCarencia, New System.Windows.Forms.Binding("BindableValue", Me, "CarenciaConIntereses", True))
        Me.ChkCarencia.Location = New System.Drawing.Point(248, 176)
        Me.ChkCarencia.Name = "ChkCarencia"
        Me.ChkCarencia.Size = New System.Drawing.Size(160, 23)
        Me.ChkCarencia.TabIndex = 1
        Me.ChkCarencia.Text = "Carencia con Intereses"
        '
        'ChkInteresPostPagable
        '
        Me.ChkInteresPostPagable.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkInteresPostPagable, New System.Windows.Forms.Binding("BindableValue", Me, "PagoIntereses", True))
        Me.ChkInteresPostPagable.Location = New System.Drawing.Point(248, 64)
        Me.ChkInteresPostPagable.Name = "ChkInteresPostPagable"
        Me.ChkInteresPostPagable.Size = New System.Drawing.Size(160, 23)
        Me.ChkInteresPostPagable.TabIndex = 0
        Me.ChkInteresPostPagable.Text = "Intereses PostPagables"
        '
        'TabPolizas
        '
        Me.TabPolizas.Controls.Add(Me.FrameObservaciones)
        Me.TabPolizas.Controls.Add(Me.PnlInteresesComisiones)
        Me.TabPolizas.Controls.Add(Me.FrameDatosForm)
        Me.TabPolizas.Controls.Add(Me.FramePolizas)
        Me.TabPolizas.Key = "TbpgPolizas"
        Me.TabPolizas.Location = New System.Drawing.Point(1, 21)
        Me.TabPolizas.Name = "TabPolizas"
        Me.TabPolizas.Size = New System.Drawing.Size(726, 289)
        Me.TabPolizas.TabStop = True
        Me.TabPolizas.Text = "Pólizas"
        '
        'FrameIntereses
        '
        Me.FrameIntereses.Controls.Add(Me.ntbInteresExcedido)
        Me.FrameIntereses.Controls.Add(Me.ntbInteresNoDisponibilidad)
        Me.FrameIntereses.Controls.Add(Me.ntbInteresPoliza)
        Me.FrameIntereses.Controls.Add(Me.lblInteresPoliza)
        Me.FrameIntereses.Controls.Add(Me.lblInteresNoDisponibilidad)
        Me.FrameIntereses.Controls.Add(Me.lblInteresExcedido)
        Me.FrameIntereses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrameIntereses.Enabled = False
        Me.FrameIntereses.Location = New System.Drawing.Point(0, 0)
        Me.FrameIntereses.Name = "FrameIntereses"
        Me.FrameIntereses.Size = New System.Drawing.Size(726, 100)
        Me.FrameIntereses.TabIndex = 12
        Me.FrameIntereses.TabStop = False
        Me.FrameIntereses.Text = "Intereses"
        '
        'ntbInteresExcedido
        '
        Me.TryDataBinding(Me.ntbInteresExcedido, New System.Windows.Forms.Binding("Value", Me, "InteresExcedido", True))
        Me.ntbInteresExcedido.DisabledBackColor = System.Drawing.Color.White
        Me.ntbInteresExcedido.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.ListCurrencyFormat
        Me.ntbInteresExcedido.Location = New System.Drawing.Point(168, 72)
        Me.ntbInteresExcedido.Name = "ntbInteresExcedido"
        Me.ntbInteresExcedido.Size = New System.Drawing.Size(104, 21)
        Me.ntbInteresExcedido.TabIndex = 8
        '
        'ntbInteresNoDisponibilidad
        '
        Me.TryDataBinding(Me.ntbInteresNoDisponibilidad, New System.Windows.Forms.Binding("Value", Me, "InteresNoDisponibilidad", True))
        Me.ntbInteresNoDisponibilidad.DisabledBackColor = System.Drawing.Color.White
        Me.ntbInteresNoDisponibilidad.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.ListCurrencyFormat
        Me.ntbInteresNoDisponibilidad.Location = New System.Drawing.Point(168, 48)
        Me.ntbInteresNoDisponibilidad.Name = "ntbInteresNoDisponibilidad"
        Me.ntbInteresNoDisponibilidad.Size = New System.Drawing.Size(104, 21)
        Me.ntbInteresNoDisponibilidad.TabIndex = 7
        '
        'ntbInteresPoliza
        '
        Me.TryDataBinding(Me.ntbInteresPoliza, New System.Windows.Forms.Binding("Value", Me, "InteresPoliza", True))
        Me.ntbInteresPoliza.DisabledBackColor = System.Drawing.Color.White
        Me.ntbInteresPoliza.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.ListCurrencyFormat
        Me.ntbInteresPoliza.Location = New System.Drawing.Point(168, 24)
        Me.ntbInteresPoliza.Name = "ntbInteresPoliza"
        Me.ntbInteresPoliza.Size = New System.Drawing.Size(104, 21)
        Me.ntbInteresPoliza.TabIndex = 6
        '
        'lblInteresPoliza
        '
        Me.lblInteresPoliza.Location = New System.Drawing.Point(8, 28)
        Me.lblInteresPoliza.Name = "lblInteresPoliza"
        Me.lblInteresPoliza.Size = New System.Drawing.Size(85, 13)
        Me.lblInteresPoliza.TabIndex = 0
        Me.lblInteresPoliza.Text = "Interés Póliza"
        Me.lblInteresPoliza.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInteresNoDisponibilidad
        '
        Me.lblInteresNoDisponibilidad.Location = New System.Drawing.Point(8, 52)
        Me.lblInteresNoDisponibilidad.Name = "lblInteresNoDisponibilidad"
        Me.lblInteresNoDisponibilidad.Size = New System.Drawing.Size(150, 13)
        Me.lblInteresNoDisponibilidad.TabIndex = 2
        Me.lblInteresNoDisponibilidad.Text = "Interés No Disponibilidad"
        Me.lblInteresNoDisponibilidad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInteresExcedido
        '
        Me.lblInteresExcedido.Location = New System.Drawing.Point(8, 76)
        Me.lblInteresExcedido.Name = "lblInteresExcedido"
        Me.lblInteresExcedido.Size = New System.Drawing.Size(103, 13)
        Me.lblInteresExcedido.TabIndex = 4
        Me.lblInteresExcedido.Text = "Interés Excedido"
        Me.lblInteresExcedido.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrameComisionGasto
        '
        Me.FrameComisionGasto.Controls.Add(Me.ntbComCancelacion)
        Me.FrameComisionGasto.Controls.Add(Me.ntbEstudioMinimo)
        Me.FrameComisionGasto.Controls.Add(Me.ntbComEstudio)
        Me.FrameComisionGasto.Controls.Add(Me.ntbAperturaMinimo)
        Me.FrameComisionGasto.Controls.Add(Me.ntbComApertura)
        Me.FrameComisionGasto.Controls.Add(Me.lblComApertura)
        Me.FrameComisionGasto.Controls.Add(Me.lblAperturaMinimo)
        Me.FrameComisionGasto.Controls.Add(Me.lblComEstudio)
        Me.FrameComisionGasto.Controls.Add(Me.lblEstudioMinimo)
        Me.FrameComisionGasto.Controls.Add(Me.lblComCancelacion)
        Me.FrameComisionGasto.Dock = System.Windows.Forms.DockStyle.Right
        Me.FrameComisionGasto.Enabled = False
        Me.FrameComisionGasto.Location = New System.Drawing.Point(294, 0)
        Me.FrameComisionGasto.Name = "FrameComisionGasto"
        Me.FrameComisionGasto.Size = New System.Drawing.Size(432, 100)
        Me.FrameComisionGasto.TabIndex = 13
        Me.FrameComisionGasto.TabStop = False
        Me.FrameComisionGasto.Text = "Comisiones y Gastos"
        '
        'ntbComCancelacion
        '
        Me.TryDataBinding(Me.ntbComCancelacion, New System.Windows.Forms.Binding("Value", Me, "ComCancelacion", True))
        Me.ntbComCancelacion.DisabledBackColor = System.Drawing.Color.White
        Me.ntbComCancelacion.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.ListCurrencyFormat
        Me.ntbComCancelacion.Location = New System.Drawing.Point(152, 72)
        Me.ntbComCancelacion.Name = "ntbComCancelacion"
        Me.ntbComCancelacion.Size = New System.Drawing.Size(104, 21)
        Me.ntbComCancelacion.TabIndex = 13
        '
        'ntbEstudioMinimo
        '
        Me.TryDataBinding(Me.ntbEstudioMinimo, New System.Windows.Forms.Binding("Value", Me, "EstudioMinimo", True))
        Me.ntbEstudioMinimo.DisabledBackColor = System.Drawing.Color.White
        Me.ntbEstudioMinimo.Location = New System.Drawing.Point(320, 48)
        Me.ntbEstudioMinimo.Name = "ntbEstudioMinimo"
        Me.ntbEstudioMinimo.Size = New System.Drawing.Size(104, 21)
        Me.ntbEstudioMinimo.TabIndex = 12
        '
        'ntbComEstudio
        '
        Me.TryDataBinding(Me.ntbComEstudio, New System.Windows.Forms.Binding("Value", Me, "ComEstudio", True))
        Me.ntbComEstudio.DisabledBackColor = System.Drawing.Color.White
        Me.ntbComEstudio.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.ListCurrencyFormat
        Me.ntbComEstudio.Location = New System.Drawing.Point(152, 48)
        Me.ntbComEstudio.Name = "ntbComEstudio"
        Me.ntbComEstudio.Size = New System.Drawing.Size(104, 21)
        Me.ntbComEstudio.TabIndex = 11
        '
        'ntbAperturaMinimo
        '
        Me.TryDataBinding(Me.ntbAperturaMinimo, New System.Windows.Forms.Binding("Value", Me, "AperturaMinimo", True))
        Me.ntbAperturaMinimo.DisabledBackColor = System.Drawing.Color.White
        Me.ntbAperturaMinimo.Location = New System.Drawing.Point(320, 24)
        Me.ntbAperturaMinimo.Name = "ntbAperturaMinimo"
        Me.ntbAperturaMinimo.Size = New System.Drawing.Size(104, 21)
        Me.ntbAperturaMinimo.TabIndex = 10
        '
        'ntbComApertura
        '
        Me.TryDataBinding(Me.ntbComApertura, New System.Windows.Forms.Binding("Value", Me, "ComApertura", True))
        Me.ntbComApertura.DisabledBackColor = System.Drawing.Color.White
        Me.ntbComApertura.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.ListCurrencyFormat
        Me.ntbComApertura.Location = New System.Drawing.Point(152, 24)
        Me.ntbComApertura.Name = "ntbComApertura"
        Me.ntbComApertura.Size = New System.Drawing.Size(104, 21)
        Me.ntbComApertura.TabIndex = 9
        '
        'lblComApertura
        '
        Me.lblComApertura.Location = New System.Drawing.Point(8, 28)
        Me.lblComApertura.Name = "lblComApertura"
        Me.lblComApertura.Size = New System.Drawing.Size(114, 13)
        Me.lblComApertura.TabIndex = 0
        Me.lblComApertura.Text = "Comisión Apertura"
        Me.lblComApertura.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAperturaMinimo
        '
        Me.lblAperturaMinimo.Location = New System.Drawing.Point(267, 28)
        Me.lblAperturaMinimo.Name = "lblAperturaMinimo"
        Me.lblAperturaMinimo.Size = New System.Drawing.Size(47, 13)
        Me.lblAperturaMinimo.TabIndex = 2
        Me.lblAperturaMinimo.Text = "Mínimo"
        Me.lblAperturaMinimo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblComEstudio
        '
        Me.lblComEstudio.Location = New System.Drawing.Point(8, 52)
        Me.lblComEstudio.Name = "lblComEstudio"
        Me.lblComEstudio.Size = New System.Drawing.Size(105, 13)
        Me.lblComEstudio.TabIndex = 4
        Me.lblComEstudio.Text = "Comisión Estudio"
        Me.lblComEstudio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEstudioMinimo
        '
        Me.lblEstudioMinimo.Location = New System.Drawing.Point(267, 52)
        Me.lblEstudioMinimo.Name = "lblEstudioMinimo"
        Me.lblEstudioMinimo.Size = New System.Drawing.Size(47, 13)
        Me.lblEstudioMinimo.TabIndex = 6
        Me.lblEstudioMinimo.Text = "Mínimo"
        Me.lblEstudioMinimo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblComCancelacion
        '
        Me.lblComCancelacion.Location = New System.Drawing.Point(8, 76)
        Me.lblComCancelacion.Name = "lblComCancelacion"
        Me.lblComCancelacion.Size = New System.Drawing.Size(139, 13)
        Me.lblComCancelacion.TabIndex = 8
        Me.lblComCancelacion.Text = "Cancelación Anticipada"
        '
        'FrameDatosForm
        '
        Me.FrameDatosForm.Controls.Add(Me.ntbMesesCargo)
        Me.FrameDatosForm.Controls.Add(Me.clbFechaFinalizacion)
        Me.FrameDatosForm.Controls.Add(Me.clbFechaApertura)
        Me.FrameDatosForm.Controls.Add(Me.lblFechaApertura)
        Me.FrameDatosForm.Controls.Add(Me.lblFechaFinalizacion)
        Me.FrameDatosForm.Controls.Add(Me.lblMesesCargo)
        Me.FrameDatosForm.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameDatosForm.Enabled = False
        Me.FrameDatosForm.Location = New System.Drawing.Point(0, 48)
        Me.FrameDatosForm.Name = "FrameDatosForm"
        Me.FrameDatosForm.Size = New System.Drawing.Size(726, 56)
        Me.FrameDatosForm.TabIndex = 11
        Me.FrameDatosForm.TabStop = False
        Me.FrameDatosForm.Text = "Datos Formalización"
        '
        'ntbMesesCargo
        '
        Me.TryDataBinding(Me.ntbMesesCargo, New System.Windows.Forms.Binding("Value", Me, "MesesCargo", True))
        Me.ntbMesesCargo.DecimalDigits = 0
        Me.ntbMesesCargo.DisabledBackColor = System.Drawing.Color.White
        Me.ntbMesesCargo.Location = New System.Drawing.Point(656, 24)
        Me.ntbMesesCargo.Name = "ntbMesesCargo"
        Me.ntbMesesCargo.Size = New System.Drawing.Size(64, 21)
        Me.ntbMesesCargo.TabIndex = 5
        '
        'clbFechaFinalizacion
        '
        Me.TryDataBinding(Me.clbFechaFinalizacion, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFinalizacion", True))
        Me.clbFechaFinalizacion.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaFinalizacion.Location = New System.Drawing.Point(400, 24)
        Me.clbFechaFinalizacion.Name = "clbFechaFinalizacion"
        Me.clbFechaFinalizacion.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaFinalizacion.TabIndex = 4
        '
        'clbFechaApertura
        '
        Me.TryDataBinding(Me.clbFechaApertura, New System.Windows.Forms.Binding("BindableValue", Me, "FechaApertura", True))
        Me.clbFechaApertura.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaApertura.Location = New System.Drawing.Point(104, 24)
        Me.clbFechaApertura.Name = "clbFechaApertura"
        Me.clbFechaApertura.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaApertura.TabIndex = 3
        '
        'lblFechaApertura
        '
        Me.lblFechaApertura.Location = New System.Drawing.Point(8, 24)
        Me.lblFechaApertura.Name = "lblFechaApertura"
        Me.lblFechaApertura.Size = New System.Drawing.Size(94, 13)
        Me.lblFechaApertura.TabIndex = 2
        Me.lblFechaApertura.Text = "Fecha Apertura"
        Me.lblFechaApertura.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFechaFinalizacion
        '
        Me.lblFechaFinalizacion.Location = New System.Drawing.Point(288, 24)
        Me.lblFechaFinalizacion.Name = "lblFechaFinalizacion"
        Me.lblFechaFinalizacion.Size = New System.Drawing.Size(105, 13)
        Me.lblFechaFinalizacion.TabIndex = 4
        Me.lblFechaFinalizacion.Text = "FechaFinalización"
        Me.lblFechaFinalizacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMesesCargo
        '
        Me.lblMesesCargo.Location = New System.Drawing.Point(560, 24)
        Me.lblMesesCargo.Name = "lblMesesCargo"
        Me.lblMesesCargo.Size = New System.Drawing.Size(91, 13)
        Me.lblMesesCargo.TabIndex = 6
        Me.lblMesesCargo.Text = "Cargo (Meses)"
        Me.lblMesesCargo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrameObservaciones
        '
        Me.FrameObservaciones.Controls.Add(Me.TxtObservaciones)
        Me.FrameObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrameObservaciones.Enabled = False
        Me.FrameObservaciones.Location = New System.Drawing.Point(0, 204)
        Me.FrameObservaciones.Name = "FrameObservaciones"
        Me.FrameObservaciones.Size = New System.Drawing.Size(726, 85)
        Me.FrameObservaciones.TabIndex = 10
        Me.FrameObservaciones.TabStop = False
        Me.FrameObservaciones.Text = "Observaciones"
        '
        'TxtObservaciones
        '
        Me.TryDataBinding(Me.TxtObservaciones, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.TxtObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.TxtObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtObservaciones.Location = New System.Drawing.Point(3, 17)
        Me.TxtObservaciones.Multiline = True
        Me.TxtObservaciones.Name = "TxtObservaciones"
        Me.TxtObservaciones.Size = New System.Drawing.Size(720, 65)
        Me.TxtObservaciones.TabIndex = 4
        '
        'FramePolizas
        '
        Me.FramePolizas.Controls.Add(Me.Label5)
        Me.FramePolizas.Controls.Add(Me.NtbLimitePoliza)
        Me.FramePolizas.Dock = System.Windows.Forms.DockStyle.Top
        Me.FramePolizas.Enabled = False
        Me.FramePolizas.Location = New System.Drawing.Point(0, 0)
        Me.FramePolizas.Name = "FramePolizas"
        Me.FramePolizas.Size = New System.Drawing.Size(726, 48)
        Me.FramePolizas.TabIndex = 14
        Me.FramePolizas.TabStop = False
        Me.FramePolizas.Text = "Datos Póliza"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Límite de la Póliza"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbLimitePoliza
        '
        Me.TryDataBinding(Me.NtbLimitePoliza, New System.Windows.Forms.Binding("Value", Me, "LimitePoliza", True))
        Me.NtbLimitePoliza.DisabledBackColor = System.Drawing.Color.White
        Me.NtbLimitePoliza.Location = New System.Drawing.Point(128, 16)
        Me.NtbLimitePoliza.Name = "NtbLimitePoliza"
        Me.NtbLimitePoliza.Size = New System.Drawing.Size(121, 21)
        Me.NtbLimitePoliza.TabIndex = 2
        '
        'PnlInteresesComisiones
        '
        Me.PnlInteresesComisiones.Controls.Add(Me.FrameComisionGasto)
        Me.PnlInteresesComisiones.Controls.Add(Me.FrameIntereses)
        Me.PnlInteresesComisiones.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlInteresesComisiones.Location = New System.Drawing.Point(0, 104)
        Me.PnlInteresesComisiones.Name = "PnlInteresesComisiones"
        Me.PnlInteresesComisiones.Size = New System.Drawing.Size(726, 100)
        Me.PnlInteresesComisiones.TabIndex = 9
        '
        'MntoBancosPropios
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(736, 629)
        Me.EntityName = "BancoPropio"
        Me.Name = "MntoBancosPropios"
        Me.NavigationFields = "IDBancoPropio"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.fwiIdBancoPropio})
        Me.ViewName = "frmMntoBancosPropios"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PicFicha.ResumeLayout(False)
        Me.PicFicha.PerformLayout()
        Me.PnlCContables.ResumeLayout(False)
        Me.PnlCContables.PerformLayout()
        CType(Me.TabBancosPropios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabBancosPropios.ResumeLayout(False)
        Me.TabPagePicGeneral.ResumeLayout(False)
        Me.FraIntereses.ResumeLayout(False)
        Me.PnlIntereses.ResumeLayout(False)
        CType(Me.GridIntereses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMiPanel.ResumeLayout(False)
        Me.pnlMiPanel.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.FraDatosBancarios.ResumeLayout(False)
        Me.FraDatosBancarios.PerformLayout()
        Me.FraDatosCuenta.ResumeLayout(False)
        Me.FraDatosCuenta.PerformLayout()
        Me.TabDispBancos.ResumeLayout(False)
        Me.TabDispBancos.PerformLayout()
        Me.TabPagePicRendimiento.ResumeLayout(False)
        CType(Me.grxIntereses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePicBancaElec.ResumeLayout(False)
        Me.pnlBancaElectronica.ResumeLayout(False)
        Me.FraConceptosConcil.ResumeLayout(False)
        CType(Me.GridConceptosConcilBancaria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBancaElectConfimFact.ResumeLayout(False)
        Me.FraFactoring.ResumeLayout(False)
        Me.FraTextoFactoring.ResumeLayout(False)
        Me.FraTextoFactoring.PerformLayout()
        Me.PnlFactoringCab.ResumeLayout(False)
        Me.PnlFactoringCab.PerformLayout()
        Me.PnlConfirming.ResumeLayout(False)
        Me.FraConfirming.ResumeLayout(False)
        Me.FraConfirming.PerformLayout()
        Me.FraPagosCertificados.ResumeLayout(False)
        Me.FraPagosCertificados.PerformLayout()
        Me.FraCuadernosEstandar.ResumeLayout(False)
        Me.FraCuadernosEstandar.PerformLayout()
        Me.TabLeasing.ResumeLayout(False)
        Me.TabLeasing.PerformLayout()
        CType(Me.CmbBaseCalculo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPolizas.ResumeLayout(False)
        Me.FrameIntereses.ResumeLayout(False)
        Me.FrameIntereses.PerformLayout()
        Me.FrameComisionGasto.ResumeLayout(False)
        Me.FrameComisionGasto.PerformLayout()
        Me.FrameDatosForm.ResumeLayout(False)
        Me.FrameDatosForm.PerformLayout()
        Me.FrameObservaciones.ResumeLayout(False)
        Me.FrameObservaciones.PerformLayout()
        Me.FramePolizas.ResumeLayout(False)
        Me.FramePolizas.PerformLayout()
        Me.PnlInteresesComisiones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
