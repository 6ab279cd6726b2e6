Imports Cyrinex.Expertis.Engine.UI
Partial Public Class CierreIva
    Inherits Cyrinex.Expertis.Engine.UI.FormBase


#Region " Código generado por el Diseñador de Windows Forms "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim cboIDEjercicio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CierreIva))
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.txtUltimoFDIVA = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lbltxtUltimoFDIVA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lbltxtUltimoNDIVA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtUltimoNDIVA = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lbltxtUltimoADIVA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtUltimoADIVA = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.FraDeclaracionIVA = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblEjercicioTributario = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FraDatosTributarios = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.nbxDiferenciaIvaTribut = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxIvaRepercutidoTribut = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxIvaSoportadoTribut = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblIvaSoportadoTribut = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblDiferencia2Tribut = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIvaRepercutidoTribut = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblIVAFactTribut = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblSaldosTribut = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblDiferenciaTribut = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxDiferenciaSaldoTribut = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxDiferenciaSoportadoTribut = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxSaldoRepercutidoTribut = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxSaldoSoportadoTribut = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxDiferenciaRepercutidoTribut = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FraDatosNIIF = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblIvaSoportado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblDiferencia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblSaldos = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblIVAFact = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIvaRepercutido = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblDiferencia2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxDiferenciaIva = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxDiferenciaSoportado = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxDiferenciaSaldo = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxSaldoSoportado = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxIvaRepercutido = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxIvaSoportado = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxSaldoRepercutido = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxDiferenciaRepercutido = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Frame5 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lbltxtNuevoNDIVA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNuevoNDIVA = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lbltxtNuevoADIVA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNuevoADIVA = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.chkActualizar = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkSoloEjercicioIndicado = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.lblccboIDEjercicio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblcbxNuevoFDIVA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxNuevoFDIVA = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblcboIDEjercicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboIDEjercicio = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.FraRenumeraciónNIVA = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.optNum = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.lblNumeroRenumerar = New Cyrinex.Expertis.Engine.UI.Label()
        Me.optFechaNum = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.txtNumeroRenumerar = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.chkRenumerarNIVA = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.Frame6 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.chkListadoIVAResumen = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkLibroIVA = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkListadoIVA = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.FraAsiento = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblcbxFechaAsiento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaAsiento = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.chkAsiento = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.FraCompensacion = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.FraCompenTributario = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblSaldoDeudorTribut = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblImporteCompensarTribut = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxImpCompensarTribut = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxSaldoDeudorTribut = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FraCompenNIIF = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblSaldoDeudor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblImporteCompensar = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxImpCompensar = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxSaldoDeudor = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.chkCompensar = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.Toolbar = New Janus.Windows.UI.CommandBars.UICommandBar()
        Me.DeshacerCierre1 = New Janus.Windows.UI.CommandBars.UICommand("DeshacerCierre")
        Me.DeshacerCierre = New Janus.Windows.UI.CommandBars.UICommand("DeshacerCierre")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.Frame1.SuspendLayout()
        Me.FraDeclaracionIVA.SuspendLayout()
        Me.FraDatosTributarios.SuspendLayout()
        Me.FraDatosNIIF.SuspendLayout()
        Me.Frame5.SuspendLayout()
        CType(Me.cboIDEjercicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraRenumeraciónNIVA.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.FraAsiento.SuspendLayout()
        Me.FraCompensacion.SuspendLayout()
        Me.FraCompenTributario.SuspendLayout()
        Me.FraCompenNIIF.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.txtUltimoFDIVA)
        Me.Frame1.Controls.Add(Me.lbltxtUltimoFDIVA)
        Me.Frame1.Controls.Add(Me.lbltxtUltimoNDIVA)
        Me.Frame1.Controls.Add(Me.txtUltimoNDIVA)
        Me.Frame1.Controls.Add(Me.lbltxtUltimoADIVA)
        Me.Frame1.Controls.Add(Me.txtUltimoADIVA)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame1.Location = New System.Drawing.Point(0, 28)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(871, 45)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = " Declaración de IVA anterior  "
        '
        'txtUltimoFDIVA
        '
        Me.txtUltimoFDIVA.DisabledBackColor = System.Drawing.Color.White
        Me.txtUltimoFDIVA.Enabled = False
        Me.txtUltimoFDIVA.Location = New System.Drawing.Point(782, 14)
        Me.txtUltimoFDIVA.Name = "txtUltimoFDIVA"
        Me.txtUltimoFDIVA.ReadOnly = True
        Me.txtUltimoFDIVA.Size = New System.Drawing.Size(63, 21)
        Me.txtUltimoFDIVA.TabIndex = 5
        Me.txtUltimoFDIVA.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'lbltxtUltimoFDIVA
        '
        Me.lbltxtUltimoFDIVA.Location = New System.Drawing.Point(743, 18)
        Me.lbltxtUltimoFDIVA.Name = "lbltxtUltimoFDIVA"
        Me.lbltxtUltimoFDIVA.Size = New System.Drawing.Size(40, 13)
        Me.lbltxtUltimoFDIVA.TabIndex = 4
        Me.lbltxtUltimoFDIVA.Tag = "IdRec=4638;"
        Me.lbltxtUltimoFDIVA.Text = "Fecha"
        '
        'lbltxtUltimoNDIVA
        '
        Me.lbltxtUltimoNDIVA.Location = New System.Drawing.Point(606, 18)
        Me.lbltxtUltimoNDIVA.Name = "lbltxtUltimoNDIVA"
        Me.lbltxtUltimoNDIVA.Size = New System.Drawing.Size(52, 13)
        Me.lbltxtUltimoNDIVA.TabIndex = 2
        Me.lbltxtUltimoNDIVA.Tag = "IdRec=4640;"
        Me.lbltxtUltimoNDIVA.Text = "Número"
        '
        'txtUltimoNDIVA
        '
        Me.txtUltimoNDIVA.DisabledBackColor = System.Drawing.Color.White
        Me.txtUltimoNDIVA.Enabled = False
        Me.txtUltimoNDIVA.Location = New System.Drawing.Point(662, 14)
        Me.txtUltimoNDIVA.Name = "txtUltimoNDIVA"
        Me.txtUltimoNDIVA.ReadOnly = True
        Me.txtUltimoNDIVA.Size = New System.Drawing.Size(40, 21)
        Me.txtUltimoNDIVA.TabIndex = 3
        Me.txtUltimoNDIVA.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'lbltxtUltimoADIVA
        '
        Me.lbltxtUltimoADIVA.Location = New System.Drawing.Point(478, 18)
        Me.lbltxtUltimoADIVA.Name = "lbltxtUltimoADIVA"
        Me.lbltxtUltimoADIVA.Size = New System.Drawing.Size(29, 13)
        Me.lbltxtUltimoADIVA.TabIndex = 0
        Me.lbltxtUltimoADIVA.Tag = "IdRec=4639;"
        Me.lbltxtUltimoADIVA.Text = "Año"
        '
        'txtUltimoADIVA
        '
        Me.txtUltimoADIVA.DisabledBackColor = System.Drawing.Color.White
        Me.txtUltimoADIVA.Enabled = False
        Me.txtUltimoADIVA.Location = New System.Drawing.Point(514, 14)
        Me.txtUltimoADIVA.Name = "txtUltimoADIVA"
        Me.txtUltimoADIVA.ReadOnly = True
        Me.txtUltimoADIVA.Size = New System.Drawing.Size(36, 21)
        Me.txtUltimoADIVA.TabIndex = 1
        Me.txtUltimoADIVA.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'FraDeclaracionIVA
        '
        Me.FraDeclaracionIVA.Controls.Add(Me.lblEjercicioTributario)
        Me.FraDeclaracionIVA.Controls.Add(Me.FraDatosTributarios)
        Me.FraDeclaracionIVA.Controls.Add(Me.FraDatosNIIF)
        Me.FraDeclaracionIVA.Controls.Add(Me.Frame5)
        Me.FraDeclaracionIVA.Controls.Add(Me.chkSoloEjercicioIndicado)
        Me.FraDeclaracionIVA.Controls.Add(Me.lblccboIDEjercicio)
        Me.FraDeclaracionIVA.Controls.Add(Me.lblcbxNuevoFDIVA)
        Me.FraDeclaracionIVA.Controls.Add(Me.cbxNuevoFDIVA)
        Me.FraDeclaracionIVA.Controls.Add(Me.lblcboIDEjercicio)
        Me.FraDeclaracionIVA.Controls.Add(Me.cboIDEjercicio)
        Me.FraDeclaracionIVA.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDeclaracionIVA.Location = New System.Drawing.Point(0, 73)
        Me.FraDeclaracionIVA.Name = "FraDeclaracionIVA"
        Me.FraDeclaracionIVA.Size = New System.Drawing.Size(871, 287)
        Me.FraDeclaracionIVA.TabIndex = 1
        Me.FraDeclaracionIVA.TabStop = False
        Me.FraDeclaracionIVA.Text = "Lanzar Declaración de IVA"
        '
        'lblEjercicioTributario
        '
        Me.lblEjercicioTributario.Location = New System.Drawing.Point(437, 57)
        Me.lblEjercicioTributario.Name = "lblEjercicioTributario"
        Me.lblEjercicioTributario.Size = New System.Drawing.Size(113, 13)
        Me.lblEjercicioTributario.TabIndex = 6
        Me.lblEjercicioTributario.Text = "Ejercicio Tributario"
        '
        'FraDatosTributarios
        '
        Me.FraDatosTributarios.Controls.Add(Me.nbxDiferenciaIvaTribut)
        Me.FraDatosTributarios.Controls.Add(Me.nbxIvaRepercutidoTribut)
        Me.FraDatosTributarios.Controls.Add(Me.nbxIvaSoportadoTribut)
        Me.FraDatosTributarios.Controls.Add(Me.lblIvaSoportadoTribut)
        Me.FraDatosTributarios.Controls.Add(Me.lblDiferencia2Tribut)
        Me.FraDatosTributarios.Controls.Add(Me.lblIvaRepercutidoTribut)
        Me.FraDatosTributarios.Controls.Add(Me.LblIVAFactTribut)
        Me.FraDatosTributarios.Controls.Add(Me.lblSaldosTribut)
        Me.FraDatosTributarios.Controls.Add(Me.lblDiferenciaTribut)
        Me.FraDatosTributarios.Controls.Add(Me.nbxDiferenciaSaldoTribut)
        Me.FraDatosTributarios.Controls.Add(Me.nbxDiferenciaSoportadoTribut)
        Me.FraDatosTributarios.Controls.Add(Me.nbxSaldoRepercutidoTribut)
        Me.FraDatosTributarios.Controls.Add(Me.nbxSaldoSoportadoTribut)
        Me.FraDatosTributarios.Controls.Add(Me.nbxDiferenciaRepercutidoTribut)
        Me.FraDatosTributarios.Location = New System.Drawing.Point(434, 82)
        Me.FraDatosTributarios.Name = "FraDatosTributarios"
        Me.FraDatosTributarios.Size = New System.Drawing.Size(423, 129)
        Me.FraDatosTributarios.TabIndex = 8
        Me.FraDatosTributarios.TabStop = False
        Me.FraDatosTributarios.Text = "Tributario"
        Me.FraDatosTributarios.Visible = False
        '
        'nbxDiferenciaIvaTribut
        '
        Me.nbxDiferenciaIvaTribut.DisabledBackColor = System.Drawing.Color.White
        Me.nbxDiferenciaIvaTribut.Location = New System.Drawing.Point(103, 99)
        Me.nbxDiferenciaIvaTribut.Name = "nbxDiferenciaIvaTribut"
        Me.nbxDiferenciaIvaTribut.ReadOnly = True
        Me.nbxDiferenciaIvaTribut.Size = New System.Drawing.Size(100, 21)
        Me.nbxDiferenciaIvaTribut.TabIndex = 12
        Me.nbxDiferenciaIvaTribut.TabStop = False
        '
        'nbxIvaRepercutidoTribut
        '
        Me.nbxIvaRepercutidoTribut.DisabledBackColor = System.Drawing.Color.White
        Me.nbxIvaRepercutidoTribut.Location = New System.Drawing.Point(103, 67)
        Me.nbxIvaRepercutidoTribut.Name = "nbxIvaRepercutidoTribut"
        Me.nbxIvaRepercutidoTribut.ReadOnly = True
        Me.nbxIvaRepercutidoTribut.Size = New System.Drawing.Size(100, 21)
        Me.nbxIvaRepercutidoTribut.TabIndex = 8
        Me.nbxIvaRepercutidoTribut.TabStop = False
        '
        'nbxIvaSoportadoTribut
        '
        Me.nbxIvaSoportadoTribut.DisabledBackColor = System.Drawing.Color.White
        Me.nbxIvaSoportadoTribut.Location = New System.Drawing.Point(103, 35)
        Me.nbxIvaSoportadoTribut.Name = "nbxIvaSoportadoTribut"
        Me.nbxIvaSoportadoTribut.ReadOnly = True
        Me.nbxIvaSoportadoTribut.Size = New System.Drawing.Size(100, 21)
        Me.nbxIvaSoportadoTribut.TabIndex = 4
        Me.nbxIvaSoportadoTribut.TabStop = False
        '
        'lblIvaSoportadoTribut
        '
        Me.lblIvaSoportadoTribut.Location = New System.Drawing.Point(6, 39)
        Me.lblIvaSoportadoTribut.Name = "lblIvaSoportadoTribut"
        Me.lblIvaSoportadoTribut.Size = New System.Drawing.Size(91, 13)
        Me.lblIvaSoportadoTribut.TabIndex = 3
        Me.lblIvaSoportadoTribut.Tag = "IdRec=4655;"
        Me.lblIvaSoportadoTribut.Text = "IVA Soportado"
        '
        'lblDiferencia2Tribut
        '
        Me.lblDiferencia2Tribut.Location = New System.Drawing.Point(6, 103)
        Me.lblDiferencia2Tribut.Name = "lblDiferencia2Tribut"
        Me.lblDiferencia2Tribut.Size = New System.Drawing.Size(65, 13)
        Me.lblDiferencia2Tribut.TabIndex = 11
        Me.lblDiferencia2Tribut.Tag = "IdRec=4649;"
        Me.lblDiferencia2Tribut.Text = "Diferencia"
        '
        'lblIvaRepercutidoTribut
        '
        Me.lblIvaRepercutidoTribut.Location = New System.Drawing.Point(6, 71)
        Me.lblIvaRepercutidoTribut.Name = "lblIvaRepercutidoTribut"
        Me.lblIvaRepercutidoTribut.Size = New System.Drawing.Size(100, 13)
        Me.lblIvaRepercutidoTribut.TabIndex = 7
        Me.lblIvaRepercutidoTribut.Tag = "IdRec=4654;"
        Me.lblIvaRepercutidoTribut.Text = "IVA Repercutido"
        '
        'LblIVAFactTribut
        '
        Me.LblIVAFactTribut.Location = New System.Drawing.Point(103, 16)
        Me.LblIVAFactTribut.Name = "LblIVAFactTribut"
        Me.LblIVAFactTribut.Size = New System.Drawing.Size(83, 13)
        Me.LblIVAFactTribut.TabIndex = 0
        Me.LblIVAFactTribut.Tag = "IdRec=4652;"
        Me.LblIVAFactTribut.Text = "IVA Facturas "
        Me.LblIVAFactTribut.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSaldosTribut
        '
        Me.lblSaldosTribut.Location = New System.Drawing.Point(211, 16)
        Me.lblSaldosTribut.Name = "lblSaldosTribut"
        Me.lblSaldosTribut.Size = New System.Drawing.Size(39, 13)
        Me.lblSaldosTribut.TabIndex = 1
        Me.lblSaldosTribut.Tag = "IdRec=4651;"
        Me.lblSaldosTribut.Text = "Saldo"
        Me.lblSaldosTribut.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiferenciaTribut
        '
        Me.lblDiferenciaTribut.Location = New System.Drawing.Point(318, 16)
        Me.lblDiferenciaTribut.Name = "lblDiferenciaTribut"
        Me.lblDiferenciaTribut.Size = New System.Drawing.Size(65, 13)
        Me.lblDiferenciaTribut.TabIndex = 2
        Me.lblDiferenciaTribut.Tag = "IdRec=4649;"
        Me.lblDiferenciaTribut.Text = "Diferencia"
        Me.lblDiferenciaTribut.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'nbxDiferenciaSaldoTribut
        '
        Me.nbxDiferenciaSaldoTribut.DisabledBackColor = System.Drawing.Color.White
        Me.nbxDiferenciaSaldoTribut.Location = New System.Drawing.Point(210, 99)
        Me.nbxDiferenciaSaldoTribut.Name = "nbxDiferenciaSaldoTribut"
        Me.nbxDiferenciaSaldoTribut.ReadOnly = True
        Me.nbxDiferenciaSaldoTribut.Size = New System.Drawing.Size(100, 21)
        Me.nbxDiferenciaSaldoTribut.TabIndex = 13
        Me.nbxDiferenciaSaldoTribut.TabStop = False
        '
        'nbxDiferenciaSoportadoTribut
        '
        Me.nbxDiferenciaSoportadoTribut.DisabledBackColor = System.Drawing.Color.White
        Me.nbxDiferenciaSoportadoTribut.Location = New System.Drawing.Point(318, 35)
        Me.nbxDiferenciaSoportadoTribut.Name = "nbxDiferenciaSoportadoTribut"
        Me.nbxDiferenciaSoportadoTribut.ReadOnly = True
        Me.nbxDiferenciaSoportadoTribut.Size = New System.Drawing.Size(100, 21)
        Me.nbxDiferenciaSoportadoTribut.TabIndex = 6
        Me.nbxDiferenciaSoportadoTribut.TabStop = False
        '
        'nbxSaldoRepercutidoTribut
        '
        Me.nbxSaldoRepercutidoTribut.DisabledBackColor = System.Drawing.Color.White
        Me.nbxSaldoRepercutidoTribut.Location = New System.Drawing.Point(210, 67)
        Me.nbxSaldoRepercutidoTribut.Name = "nbxSaldoRepercutidoTribut"
        Me.nbxSaldoRepercutidoTribut.ReadOnly = True
        Me.nbxSaldoRepercutidoTribut.Size = New System.Drawing.Size(100, 21)
        Me.nbxSaldoRepercutidoTribut.TabIndex = 9
        Me.nbxSaldoRepercutidoTribut.TabStop = False
        '
        'nbxSaldoSoportadoTribut
        '
        Me.nbxSaldoSoportadoTribut.DisabledBackColor = System.Drawing.Color.White
        Me.nbxSaldoSoportadoTribut.Location = New System.Drawing.Point(210, 35)
        Me.nbxSaldoSoportadoTribut.Name = "nbxSaldoSoportadoTribut"
        Me.nbxSaldoSoportadoTribut.ReadOnly = True
        Me.nbxSaldoSoportadoTribut.Size = New System.Drawing.Size(100, 21)
        Me.nbxSaldoSoportadoTribut.TabIndex = 5
        Me.nbxSaldoSoportadoTribut.TabStop = False
        '
        'nbxDiferenciaRepercutidoTribut
        '
        Me.nbxDiferenciaRepercutidoTribut.DisabledBackColor = System.Drawing.Color.White
        Me.nbxDiferenciaRepercutidoTribut.Location = New System.Drawing.Point(318, 67)
        Me.nbxDiferenciaRepercutidoTribut.Name = "nbxDiferenciaRepercutidoTribut"
        Me.nbxDiferenciaRepercutidoTribut.ReadOnly = True
        Me.nbxDiferenciaRepercutidoTribut.Size = New System.Drawing.Size(100, 21)
        Me.nbxDiferenciaRepercutidoTribut.TabIndex = 10
        Me.nbxDiferenciaRepercutidoTribut.TabStop = False
        '
        'FraDatosNIIF
        '
        Me.FraDatosNIIF.Controls.Add(Me.lblIvaSoportado)
        Me.FraDatosNIIF.Controls.Add(Me.lblDiferencia)
        Me.FraDatosNIIF.Controls.Add(Me.lblSaldos)
        Me.FraDatosNIIF.Controls.Add(Me.LblIVAFact)
        Me.FraDatosNIIF.Controls.Add(Me.lblIvaRepercutido)
        Me.FraDatosNIIF.Controls.Add(Me.lblDiferencia2)
        Me.FraDatosNIIF.Controls.Add(Me.nbxDiferenciaIva)
        Me.FraDatosNIIF.Controls.Add(Me.nbxDiferenciaSoportado)
        Me.FraDatosNIIF.Controls.Add(Me.nbxDiferenciaSaldo)
        Me.FraDatosNIIF.Controls.Add(Me.nbxSaldoSoportado)
        Me.FraDatosNIIF.Controls.Add(Me.nbxIvaRepercutido)
        Me.FraDatosNIIF.Controls.Add(Me.nbxIvaSoportado)
        Me.FraDatosNIIF.Controls.Add(Me.nbxSaldoRepercutido)
        Me.FraDatosNIIF.Controls.Add(Me.nbxDiferenciaRepercutido)
        Me.FraDatosNIIF.Location = New System.Drawing.Point(6, 83)
        Me.FraDatosNIIF.Name = "FraDatosNIIF"
        Me.FraDatosNIIF.Size = New System.Drawing.Size(422, 128)
        Me.FraDatosNIIF.TabIndex = 7
        Me.FraDatosNIIF.TabStop = False
        '
        'lblIvaSoportado
        '
        Me.lblIvaSoportado.Location = New System.Drawing.Point(9, 37)
        Me.lblIvaSoportado.Name = "lblIvaSoportado"
        Me.lblIvaSoportado.Size = New System.Drawing.Size(91, 13)
        Me.lblIvaSoportado.TabIndex = 3
        Me.lblIvaSoportado.Tag = ""
        Me.lblIvaSoportado.Text = "IVA Soportado"
        '
        'lblDiferencia
        '
        Me.lblDiferencia.Location = New System.Drawing.Point(316, 14)
        Me.lblDiferencia.Name = "lblDiferencia"
        Me.lblDiferencia.Size = New System.Drawing.Size(65, 13)
        Me.lblDiferencia.TabIndex = 2
        Me.lblDiferencia.Tag = "IdRec=4649;"
        Me.lblDiferencia.Text = "Diferencia"
        Me.lblDiferencia.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSaldos
        '
        Me.lblSaldos.Location = New System.Drawing.Point(210, 14)
        Me.lblSaldos.Name = "lblSaldos"
        Me.lblSaldos.Size = New System.Drawing.Size(39, 13)
        Me.lblSaldos.TabIndex = 1
        Me.lblSaldos.Tag = "IdRec=4651;"
        Me.lblSaldos.Text = "Saldo"
        Me.lblSaldos.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblIVAFact
        '
        Me.LblIVAFact.Location = New System.Drawing.Point(105, 14)
        Me.LblIVAFact.Name = "LblIVAFact"
        Me.LblIVAFact.Size = New System.Drawing.Size(83, 13)
        Me.LblIVAFact.TabIndex = 0
        Me.LblIVAFact.Tag = "IdRec=4652;"
        Me.LblIVAFact.Text = "IVA Facturas "
        Me.LblIVAFact.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblIvaRepercutido
        '
        Me.lblIvaRepercutido.Location = New System.Drawing.Point(9, 69)
        Me.lblIvaRepercutido.Name = "lblIvaRepercutido"
        Me.lblIvaRepercutido.Size = New System.Drawing.Size(100, 13)
        Me.lblIvaRepercutido.TabIndex = 7
        Me.lblIvaRepercutido.Tag = "IdRec=4654;"
        Me.lblIvaRepercutido.Text = "IVA Repercutido"
        '
        'lblDiferencia2
        '
        Me.lblDiferencia2.Location = New System.Drawing.Point(9, 101)
        Me.lblDiferencia2.Name = "lblDiferencia2"
        Me.lblDiferencia2.Size = New System.Drawing.Size(65, 13)
        Me.lblDiferencia2.TabIndex = 11
        Me.lblDiferencia2.Tag = "IdRec=4649;"
        Me.lblDiferencia2.Text = "Diferencia"
        '
        'nbxDiferenciaIva
        '
        Me.nbxDiferenciaIva.DisabledBackColor = System.Drawing.Color.White
        Me.nbxDiferenciaIva.Location = New System.Drawing.Point(105, 97)
        Me.nbxDiferenciaIva.Name = "nbxDiferenciaIva"
        Me.nbxDiferenciaIva.ReadOnly = True
        Me.nbxDiferenciaIva.Size = New System.Drawing.Size(100, 21)
        Me.nbxDiferenciaIva.TabIndex = 12
        Me.nbxDiferenciaIva.TabStop = False
        '
        'nbxDiferenciaSoportado
        '
        Me.nbxDiferenciaSoportado.DisabledBackColor = System.Drawing.Color.White
        Me.nbxDiferenciaSoportado.Location = New System.Drawing.Point(316, 33)
        Me.nbxDiferenciaSoportado.Name = "nbxDiferenciaSoportado"
        Me.nbxDiferenciaSoportado.ReadOnly = True
        Me.nbxDiferenciaSoportado.Size = New System.Drawing.Size(100, 21)
        Me.nbxDiferenciaSoportado.TabIndex = 6
        Me.nbxDiferenciaSoportado.TabStop = False
        '
        'nbxDiferenciaSaldo
        '
        Me.nbxDiferenciaSaldo.DisabledBackColor = System.Drawing.Color.White
        Me.nbxDiferenciaSaldo.Location = New System.Drawing.Point(210, 97)
        Me.nbxDiferenciaSaldo.Name = "nbxDiferenciaSaldo"
        Me.nbxDiferenciaSaldo.ReadOnly = True
        Me.nbxDiferenciaSaldo.Size = New System.Drawing.Size(100, 21)
        Me.nbxDiferenciaSaldo.TabIndex = 13
        Me.nbxDiferenciaSaldo.TabStop = False
        '
        'nbxSaldoSoportado
        '
        Me.nbxSaldoSoportado.DisabledBackColor = System.Drawing.Color.White
        Me.nbxSaldoSoportado.Location = New System.Drawing.Point(210, 33)
        Me.nbxSaldoSoportado.Name = "nbxSaldoSoportado"
        Me.nbxSaldoSoportado.ReadOnly = True
        Me.nbxSaldoSoportado.Size = New System.Drawing.Size(100, 21)
        Me.nbxSaldoSoportado.TabIndex = 5
        Me.nbxSaldoSoportado.TabStop = False
        '
        'nbxIvaRepercutido
        '
        Me.nbxIvaRepercutido.DisabledBackColor = System.Drawing.Color.White
        Me.nbxIvaRepercutido.Location = New System.Drawing.Point(105, 65)
        Me.nbxIvaRepercutido.Name = "nbxIvaRepercutido"
        Me.nbxIvaRepercutido.ReadOnly = True
        Me.nbxIvaRepercutido.Size = New System.Drawing.Size(100, 21)
        Me.nbxIvaRepercutido.TabIndex = 8
        Me.nbxIvaRepercutido.TabStop = False
        '
        'nbxIvaSoportado
        '
        Me.nbxIvaSoportado.DisabledBackColor = System.Drawing.Color.White
        Me.nbxIvaSoportado.Location = New System.Drawing.Point(105, 33)
        Me.nbxIvaSoportado.Name = "nbxIvaSoportado"
        Me.nbxIvaSoportado.ReadOnly = True
        Me.nbxIvaSoportado.Size = New System.Drawing.Size(100, 21)
        Me.nbxIvaSoportado.TabIndex = 4
        Me.nbxIvaSoportado.TabStop = False
        '
        'nbxSaldoRepercutido
        '
        Me.nbxSaldoRepercutido.DisabledBackColor = System.Drawing.Color.White
        Me.nbxSaldoRepercutido.Location = New System.Drawing.Point(210, 65)
        Me.nbxSaldoRepercutido.Name = "nbxSaldoRepercutido"
        Me.nbxSaldoRepercutido.ReadOnly = True
        Me.nbxSaldoRepercutido.Size = New System.Drawing.Size(100, 21)
        Me.nbxSaldoRepercutido.TabIndex = 9
        Me.nbxSaldoRepercutido.TabStop = False
        '
        'nbxDiferenciaRepercutido
        '
        Me.nbxDiferenciaRepercutido.DisabledBackColor = System.Drawing.Color.White
        Me.nbxDiferenciaRepercutido.Location = New System.Drawing.Point(316, 65)
        Me.nbxDiferenciaRepercutido.Name = "nbxDiferenciaRepercutido"
        Me.nbxDiferenciaRepercutido.ReadOnly = True
        Me.nbxDiferenciaRepercutido.Size = New System.Drawing.Size(100, 21)
        Me.nbxDiferenciaRepercutido.TabIndex = 10
        Me.nbxDiferenciaRepercutido.TabStop = False
        '
        'Frame5
        '
        Me.Frame5.Controls.Add(Me.lbltxtNuevoNDIVA)
        Me.Frame5.Controls.Add(Me.txtNuevoNDIVA)
        Me.Frame5.Controls.Add(Me.lbltxtNuevoADIVA)
        Me.Frame5.Controls.Add(Me.txtNuevoADIVA)
        Me.Frame5.Controls.Add(Me.chkActualizar)
        Me.Frame5.Location = New System.Drawing.Point(6, 209)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(851, 72)
        Me.Frame5.TabIndex = 9
        Me.Frame5.TabStop = False
        '
        'lbltxtNuevoNDIVA
        '
        Me.lbltxtNuevoNDIVA.Location = New System.Drawing.Point(124, 45)
        Me.lbltxtNuevoNDIVA.Name = "lbltxtNuevoNDIVA"
        Me.lbltxtNuevoNDIVA.Size = New System.Drawing.Size(52, 13)
        Me.lbltxtNuevoNDIVA.TabIndex = 3
        Me.lbltxtNuevoNDIVA.Tag = "IdRec=4640;"
        Me.lbltxtNuevoNDIVA.Text = "Número"
        '
        'txtNuevoNDIVA
        '
        Me.txtNuevoNDIVA.DisabledBackColor = System.Drawing.Color.White
        Me.txtNuevoNDIVA.Location = New System.Drawing.Point(182, 41)
        Me.txtNuevoNDIVA.Name = "txtNuevoNDIVA"
        Me.txtNuevoNDIVA.Size = New System.Drawing.Size(74, 21)
        Me.txtNuevoNDIVA.TabIndex = 4
        Me.txtNuevoNDIVA.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'lbltxtNuevoADIVA
        '
        Me.lbltxtNuevoADIVA.Location = New System.Drawing.Point(13, 45)
        Me.lbltxtNuevoADIVA.Name = "lbltxtNuevoADIVA"
        Me.lbltxtNuevoADIVA.Size = New System.Drawing.Size(29, 13)
        Me.lbltxtNuevoADIVA.TabIndex = 1
        Me.lbltxtNuevoADIVA.Tag = "IdRec=4639;"
        Me.lbltxtNuevoADIVA.Text = "Año"
        '
        'txtNuevoADIVA
        '
        Me.txtNuevoADIVA.DisabledBackColor = System.Drawing.Color.White
        Me.txtNuevoADIVA.Location = New System.Drawing.Point(44, 41)
        Me.txtNuevoADIVA.Name = "txtNuevoADIVA"
        Me.txtNuevoADIVA.Size = New System.Drawing.Size(74, 21)
        Me.txtNuevoADIVA.TabIndex = 2
        Me.txtNuevoADIVA.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'chkActualizar
        '
        Me.chkActualizar.Location = New System.Drawing.Point(14, 14)
        Me.chkActualizar.Name = "chkActualizar"
        Me.chkActualizar.Size = New System.Drawing.Size(371, 21)
        Me.chkActualizar.TabIndex = 0
        Me.chkActualizar.Text = " Actualizar Año y Número de Declaración en Facturas"
        '
        'chkSoloEjercicioIndicado
        '
        Me.chkSoloEjercicioIndicado.Location = New System.Drawing.Point(20, 52)
        Me.chkSoloEjercicioIndicado.Name = "chkSoloEjercicioIndicado"
        Me.chkSoloEjercicioIndicado.Size = New System.Drawing.Size(102, 24)
        Me.chkSoloEjercicioIndicado.TabIndex = 5
        Me.chkSoloEjercicioIndicado.Text = "Sólo Ejercicio"
        '
        'lblccboIDEjercicio
        '
        Me.TryDataBinding(Me.lblccboIDEjercicio, New System.Windows.Forms.Binding("Text", Me.cboIDEjercicio, "DescEjercicio", True))
        Me.lblccboIDEjercicio.Location = New System.Drawing.Point(185, 25)
        Me.lblccboIDEjercicio.Name = "lblccboIDEjercicio"
        Me.lblccboIDEjercicio.Size = New System.Drawing.Size(377, 21)
        Me.lblccboIDEjercicio.TabIndex = 2
        Me.lblccboIDEjercicio.UseMnemonic = False
        '
        'lblcbxNuevoFDIVA
        '
        Me.lblcbxNuevoFDIVA.Location = New System.Drawing.Point(619, 29)
        Me.lblcbxNuevoFDIVA.Name = "lblcbxNuevoFDIVA"
        Me.lblcbxNuevoFDIVA.Size = New System.Drawing.Size(124, 13)
        Me.lblcbxNuevoFDIVA.TabIndex = 3
        Me.lblcbxNuevoFDIVA.Tag = "IdRec=4641;"
        Me.lblcbxNuevoFDIVA.Text = "Facturas hasta fecha"
        '
        'cbxNuevoFDIVA
        '
        Me.cbxNuevoFDIVA.DisabledBackColor = System.Drawing.Color.White
        Me.cbxNuevoFDIVA.Location = New System.Drawing.Point(755, 25)
        Me.cbxNuevoFDIVA.Name = "cbxNuevoFDIVA"
        Me.cbxNuevoFDIVA.Size = New System.Drawing.Size(92, 21)
        Me.cbxNuevoFDIVA.TabIndex = 4
        '
        'lblcboIDEjercicio
        '
        Me.lblcboIDEjercicio.Location = New System.Drawing.Point(20, 29)
        Me.lblcboIDEjercicio.Name = "lblcboIDEjercicio"
        Me.lblcboIDEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblcboIDEjercicio.TabIndex = 0
        Me.lblcboIDEjercicio.Tag = "IdRec=4467;"
        Me.lblcboIDEjercicio.Text = "Ejercicio"
        '
        'cboIDEjercicio
        '
        cboIDEjercicio_DesignTimeLayout.LayoutString = resources.GetString("cboIDEjercicio_DesignTimeLayout.LayoutString")
        Me.cboIDEjercicio.DesignTimeLayout = cboIDEjercicio_DesignTimeLayout
        Me.cboIDEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.cboIDEjercicio.DisplayMember = "IDEjercicio"
        Me.cboIDEjercicio.EntityName = "EjercicioContable"
        Me.cboIDEjercicio.Location = New System.Drawing.Point(88, 25)
        Me.cboIDEjercicio.Name = "cboIDEjercicio"
        Me.cboIDEjercicio.PrimaryDataFields = "IDEjercicio"
        Me.cboIDEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.cboIDEjercicio.SelectedIndex = -1
        Me.cboIDEjercicio.SelectedItem = Nothing
        Me.cboIDEjercicio.Size = New System.Drawing.Size(97, 21)
        Me.cboIDEjercicio.TabIndex = 1
        Me.cboIDEjercicio.ValueMember = "IDEjercicio"
        Me.cboIDEjercicio.ViewName = "tbMaestroEjercicio"
        '
        'FraRenumeraciónNIVA
        '
        Me.FraRenumeraciónNIVA.Controls.Add(Me.optNum)
        Me.FraRenumeraciónNIVA.Controls.Add(Me.lblNumeroRenumerar)
        Me.FraRenumeraciónNIVA.Controls.Add(Me.optFechaNum)
        Me.FraRenumeraciónNIVA.Controls.Add(Me.txtNumeroRenumerar)
        Me.FraRenumeraciónNIVA.Controls.Add(Me.chkRenumerarNIVA)
        Me.FraRenumeraciónNIVA.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraRenumeraciónNIVA.Location = New System.Drawing.Point(0, 586)
        Me.FraRenumeraciónNIVA.Name = "FraRenumeraciónNIVA"
        Me.FraRenumeraciónNIVA.Size = New System.Drawing.Size(871, 40)
        Me.FraRenumeraciónNIVA.TabIndex = 11
        Me.FraRenumeraciónNIVA.TabStop = False
        '
        'optNum
        '
        Me.optNum.Location = New System.Drawing.Point(432, 14)
        Me.optNum.Name = "optNum"
        Me.optNum.Size = New System.Drawing.Size(152, 21)
        Me.optNum.TabIndex = 5
        Me.optNum.Text = "Por Número de Factura"
        '
        'lblNumeroRenumerar
        '
        Me.lblNumeroRenumerar.Location = New System.Drawing.Point(599, 19)
        Me.lblNumeroRenumerar.Name = "lblNumeroRenumerar"
        Me.lblNumeroRenumerar.Size = New System.Drawing.Size(170, 13)
        Me.lblNumeroRenumerar.TabIndex = 3
        Me.lblNumeroRenumerar.Tag = " "
        Me.lblNumeroRenumerar.Text = "Primer Número a renumerar"
        '
        'optFechaNum
        '
        Me.optFechaNum.Checked = True
        Me.optFechaNum.Location = New System.Drawing.Point(226, 14)
        Me.optFechaNum.Name = "optFechaNum"
        Me.optFechaNum.Size = New System.Drawing.Size(201, 21)
        Me.optFechaNum.TabIndex = 4
        Me.optFechaNum.TabStop = True
        Me.optFechaNum.Text = "Por Fecha y Número de Factura"
        '
        'txtNumeroRenumerar
        '
        Me.txtNumeroRenumerar.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumeroRenumerar.Location = New System.Drawing.Point(768, 14)
        Me.txtNumeroRenumerar.Name = "txtNumeroRenumerar"
        Me.txtNumeroRenumerar.Size = New System.Drawing.Size(74, 21)
        Me.txtNumeroRenumerar.TabIndex = 4
        Me.txtNumeroRenumerar.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'chkRenumerarNIVA
        '
        Me.chkRenumerarNIVA.Location = New System.Drawing.Point(20, 14)
        Me.chkRenumerarNIVA.Name = "chkRenumerarNIVA"
        Me.chkRenumerarNIVA.Size = New System.Drawing.Size(214, 21)
        Me.chkRenumerarNIVA.TabIndex = 0
        Me.chkRenumerarNIVA.Text = "Renumerar Nº IVA en Facturas"
        '
        'Frame6
        '
        Me.Frame6.Controls.Add(Me.chkListadoIVAResumen)
        Me.Frame6.Controls.Add(Me.chkLibroIVA)
        Me.Frame6.Controls.Add(Me.chkListadoIVA)
        Me.Frame6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame6.Location = New System.Drawing.Point(0, 516)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(871, 70)
        Me.Frame6.TabIndex = 10
        Me.Frame6.TabStop = False
        Me.Frame6.Text = " Informes "
        '
        'chkListadoIVAResumen
        '
        Me.chkListadoIVAResumen.Location = New System.Drawing.Point(175, 20)
        Me.chkListadoIVAResumen.Name = "chkListadoIVAResumen"
        Me.chkListadoIVAResumen.Size = New System.Drawing.Size(212, 21)
        Me.chkListadoIVAResumen.TabIndex = 3
        Me.chkListadoIVAResumen.Text = " Listado de IVA (resumen)"
        '
        'chkLibroIVA
        '
        Me.chkLibroIVA.Location = New System.Drawing.Point(20, 47)
        Me.chkLibroIVA.Name = "chkLibroIVA"
        Me.chkLibroIVA.Size = New System.Drawing.Size(143, 21)
        Me.chkLibroIVA.TabIndex = 2
        Me.chkLibroIVA.Text = " Libro de IVA"
        '
        'chkListadoIVA
        '
        Me.chkListadoIVA.Location = New System.Drawing.Point(20, 20)
        Me.chkListadoIVA.Name = "chkListadoIVA"
        Me.chkListadoIVA.Size = New System.Drawing.Size(143, 21)
        Me.chkListadoIVA.TabIndex = 0
        Me.chkListadoIVA.Text = " Listado de IVA"
        '
        'FraAsiento
        '
        Me.FraAsiento.Controls.Add(Me.lblcbxFechaAsiento)
        Me.FraAsiento.Controls.Add(Me.cbxFechaAsiento)
        Me.FraAsiento.Controls.Add(Me.chkAsiento)
        Me.FraAsiento.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraAsiento.Location = New System.Drawing.Point(0, 360)
        Me.FraAsiento.Name = "FraAsiento"
        Me.FraAsiento.Size = New System.Drawing.Size(871, 50)
        Me.FraAsiento.TabIndex = 2
        Me.FraAsiento.TabStop = False
        '
        'lblcbxFechaAsiento
        '
        Me.lblcbxFechaAsiento.Location = New System.Drawing.Point(250, 25)
        Me.lblcbxFechaAsiento.Name = "lblcbxFechaAsiento"
        Me.lblcbxFechaAsiento.Size = New System.Drawing.Size(86, 13)
        Me.lblcbxFechaAsiento.TabIndex = 1
        Me.lblcbxFechaAsiento.Tag = "IdRec=4647;"
        Me.lblcbxFechaAsiento.Text = "Fecha Asiento"
        '
        'cbxFechaAsiento
        '
        Me.cbxFechaAsiento.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaAsiento.Location = New System.Drawing.Point(339, 21)
        Me.cbxFechaAsiento.Name = "cbxFechaAsiento"
        Me.cbxFechaAsiento.Size = New System.Drawing.Size(94, 21)
        Me.cbxFechaAsiento.TabIndex = 2
        '
        'chkAsiento
        '
        Me.chkAsiento.Location = New System.Drawing.Point(20, 19)
        Me.chkAsiento.Name = "chkAsiento"
        Me.chkAsiento.Size = New System.Drawing.Size(176, 21)
        Me.chkAsiento.TabIndex = 0
        Me.chkAsiento.Text = " Asiento de Liquidación"
        '
        'FraCompensacion
        '
        Me.FraCompensacion.Controls.Add(Me.FraCompenTributario)
        Me.FraCompensacion.Controls.Add(Me.FraCompenNIIF)
        Me.FraCompensacion.Controls.Add(Me.chkCompensar)
        Me.FraCompensacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraCompensacion.Location = New System.Drawing.Point(0, 410)
        Me.FraCompensacion.Name = "FraCompensacion"
        Me.FraCompensacion.Size = New System.Drawing.Size(871, 106)
        Me.FraCompensacion.TabIndex = 3
        Me.FraCompensacion.TabStop = False
        Me.FraCompensacion.Text = " Compensación de IVA "
        '
        'FraCompenTributario
        '
        Me.FraCompenTributario.Controls.Add(Me.lblSaldoDeudorTribut)
        Me.FraCompenTributario.Controls.Add(Me.lblImporteCompensarTribut)
        Me.FraCompenTributario.Controls.Add(Me.nbxImpCompensarTribut)
        Me.FraCompenTributario.Controls.Add(Me.nbxSaldoDeudorTribut)
        Me.FraCompenTributario.Location = New System.Drawing.Point(435, 14)
        Me.FraCompenTributario.Name = "FraCompenTributario"
        Me.FraCompenTributario.Size = New System.Drawing.Size(308, 84)
        Me.FraCompenTributario.TabIndex = 2
        Me.FraCompenTributario.TabStop = False
        Me.FraCompenTributario.Text = "Tributario"
        Me.FraCompenTributario.Visible = False
        '
        'lblSaldoDeudorTribut
        '
        Me.lblSaldoDeudorTribut.Location = New System.Drawing.Point(28, 28)
        Me.lblSaldoDeudorTribut.Name = "lblSaldoDeudorTribut"
        Me.lblSaldoDeudorTribut.Size = New System.Drawing.Size(137, 13)
        Me.lblSaldoDeudorTribut.TabIndex = 0
        Me.lblSaldoDeudorTribut.Text = "Saldo Cuenta Deudora"
        '
        'lblImporteCompensarTribut
        '
        Me.lblImporteCompensarTribut.Location = New System.Drawing.Point(28, 56)
        Me.lblImporteCompensarTribut.Name = "lblImporteCompensarTribut"
        Me.lblImporteCompensarTribut.Size = New System.Drawing.Size(134, 13)
        Me.lblImporteCompensarTribut.TabIndex = 2
        Me.lblImporteCompensarTribut.Text = "Importe a Compensar"
        '
        'nbxImpCompensarTribut
        '
        Me.nbxImpCompensarTribut.DisabledBackColor = System.Drawing.Color.White
        Me.nbxImpCompensarTribut.Location = New System.Drawing.Point(170, 52)
        Me.nbxImpCompensarTribut.Name = "nbxImpCompensarTribut"
        Me.nbxImpCompensarTribut.Size = New System.Drawing.Size(100, 21)
        Me.nbxImpCompensarTribut.TabIndex = 3
        '
        'nbxSaldoDeudorTribut
        '
        Me.nbxSaldoDeudorTribut.DisabledBackColor = System.Drawing.Color.White
        Me.nbxSaldoDeudorTribut.Enabled = False
        Me.nbxSaldoDeudorTribut.Location = New System.Drawing.Point(170, 24)
        Me.nbxSaldoDeudorTribut.Name = "nbxSaldoDeudorTribut"
        Me.nbxSaldoDeudorTribut.ReadOnly = True
        Me.nbxSaldoDeudorTribut.Size = New System.Drawing.Size(100, 21)
        Me.nbxSaldoDeudorTribut.TabIndex = 1
        Me.nbxSaldoDeudorTribut.TabStop = False
        '
        'FraCompenNIIF
        '
        Me.FraCompenNIIF.Controls.Add(Me.lblSaldoDeudor)
        Me.FraCompenNIIF.Controls.Add(Me.lblImporteCompensar)
        Me.FraCompenNIIF.Controls.Add(Me.nbxImpCompensar)
        Me.FraCompenNIIF.Controls.Add(Me.nbxSaldoDeudor)
        Me.FraCompenNIIF.Location = New System.Drawing.Point(113, 14)
        Me.FraCompenNIIF.Name = "FraCompenNIIF"
        Me.FraCompenNIIF.Size = New System.Drawing.Size(308, 84)
        Me.FraCompenNIIF.TabIndex = 1
        Me.FraCompenNIIF.TabStop = False
        '
        'lblSaldoDeudor
        '
        Me.lblSaldoDeudor.Location = New System.Drawing.Point(24, 26)
        Me.lblSaldoDeudor.Name = "lblSaldoDeudor"
        Me.lblSaldoDeudor.Size = New System.Drawing.Size(137, 13)
        Me.lblSaldoDeudor.TabIndex = 0
        Me.lblSaldoDeudor.Text = "Saldo Cuenta Deudora"
        '
        'lblImporteCompensar
        '
        Me.lblImporteCompensar.Location = New System.Drawing.Point(24, 54)
        Me.lblImporteCompensar.Name = "lblImporteCompensar"
        Me.lblImporteCompensar.Size = New System.Drawing.Size(134, 13)
        Me.lblImporteCompensar.TabIndex = 2
        Me.lblImporteCompensar.Text = "Importe a Compensar"
        '
        'nbxImpCompensar
        '
        Me.nbxImpCompensar.DisabledBackColor = System.Drawing.Color.White
        Me.nbxImpCompensar.Location = New System.Drawing.Point(166, 50)
        Me.nbxImpCompensar.Name = "nbxImpCompensar"
        Me.nbxImpCompensar.Size = New System.Drawing.Size(100, 21)
        Me.nbxImpCompensar.TabIndex = 3
        '
        'nbxSaldoDeudor
        '
        Me.nbxSaldoDeudor.DisabledBackColor = System.Drawing.Color.White
        Me.nbxSaldoDeudor.Enabled = False
        Me.nbxSaldoDeudor.Location = New System.Drawing.Point(166, 22)
        Me.nbxSaldoDeudor.Name = "nbxSaldoDeudor"
        Me.nbxSaldoDeudor.ReadOnly = True
        Me.nbxSaldoDeudor.Size = New System.Drawing.Size(100, 21)
        Me.nbxSaldoDeudor.TabIndex = 1
        Me.nbxSaldoDeudor.TabStop = False
        '
        'chkCompensar
        '
        Me.chkCompensar.Location = New System.Drawing.Point(20, 21)
        Me.chkCompensar.Name = "chkCompensar"
        Me.chkCompensar.Size = New System.Drawing.Size(104, 24)
        Me.chkCompensar.TabIndex = 0
        Me.chkCompensar.Text = "Compensar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbAceptar.Location = New System.Drawing.Point(759, 618)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(104, 24)
        Me.cmbAceptar.TabIndex = 4
        Me.cmbAceptar.Text = "Aceptar"
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.Toolbar})
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.DeshacerCierre})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.Id = New System.Guid("548649a8-d823-4f5e-b92a-fe7c72df33b3")
        Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
        Me.UiCommandManager1.RightRebar = Me.RightRebar1
        Me.UiCommandManager1.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UiCommandManager1
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 648)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(871, 0)
        '
        'Toolbar
        '
        Me.Toolbar.CommandManager = Me.UiCommandManager1
        Me.Toolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.DeshacerCierre1})
        Me.Toolbar.Key = "Toolbar"
        Me.Toolbar.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.RowIndex = 0
        Me.Toolbar.Size = New System.Drawing.Size(151, 28)
        Me.Toolbar.Text = "CommandBar1"
        '
        'DeshacerCierre1
        '
        Me.DeshacerCierre1.Image = CType(resources.GetObject("DeshacerCierre1.Image"), System.Drawing.Image)
        Me.DeshacerCierre1.Key = "DeshacerCierre"
        Me.DeshacerCierre1.Name = "DeshacerCierre1"
        '
        'DeshacerCierre
        '
        Me.DeshacerCierre.Key = "DeshacerCierre"
        Me.DeshacerCierre.Name = "DeshacerCierre"
        Me.DeshacerCierre.Text = "Deshacer Cierre"
        Me.DeshacerCierre.ToolTipText = "Deshacer Cierre"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 28)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 620)
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UiCommandManager1
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(871, 28)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 620)
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.Toolbar})
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Controls.Add(Me.Toolbar)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(871, 28)
        '
        'CierreIva
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(871, 648)
        Me.Controls.Add(Me.FraRenumeraciónNIVA)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.FraCompensacion)
        Me.Controls.Add(Me.FraAsiento)
        Me.Controls.Add(Me.FraDeclaracionIVA)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmbAceptar)
        Me.Controls.Add(Me.LeftRebar1)
        Me.Controls.Add(Me.RightRebar1)
        Me.Controls.Add(Me.BottomRebar1)
        Me.Controls.Add(Me.TopRebar1)
        Me.Name = "CierreIva"
        Me.NavigationFields = ""
        Me.Text = "Cierre de IVA"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.FraDeclaracionIVA.ResumeLayout(False)
        Me.FraDeclaracionIVA.PerformLayout()
        Me.FraDatosTributarios.ResumeLayout(False)
        Me.FraDatosTributarios.PerformLayout()
        Me.FraDatosNIIF.ResumeLayout(False)
        Me.FraDatosNIIF.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        CType(Me.cboIDEjercicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraRenumeraciónNIVA.ResumeLayout(False)
        Me.FraRenumeraciónNIVA.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.FraAsiento.ResumeLayout(False)
        Me.FraAsiento.PerformLayout()
        Me.FraCompensacion.ResumeLayout(False)
        Me.FraCompenTributario.ResumeLayout(False)
        Me.FraCompenTributario.PerformLayout()
        Me.FraCompenNIIF.ResumeLayout(False)
        Me.FraCompenNIIF.PerformLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
