Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class frmBalanceSumasSaldos
    Inherits FormBase

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Protected Overridable Sub InitializeComponent()
        Dim cboCCosteH_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboCCosteD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboNivel5AnalitH_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboNivel5AnalitD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboNivel4AnalitH_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboNivel4AnalitD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboNivel3AnalitH_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboNivel3AnalitD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboNivel2AnalitH_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboNivel2AnalitD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboNivel1AnalitH_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboNivel1AnalitD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboCentroGestionHasta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboCentroGestionDesde_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBalanceSumasSaldos))
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbImprimir = New Cyrinex.Expertis.Engine.UI.Button()
        Me.tabBalanceSumaSaldos = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.TabPagePicFechas = New Janus.Windows.UI.Tab.UITabPage()
        Me.FraCCoste = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.cboCCosteH = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cboCCosteD = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblcboCCosteH = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcboCCosteD = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FraNivelAnalit5 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblcboNivel5AnalitH = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboNivel5AnalitH = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblcboNivel5AnalitD = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboNivel5AnalitD = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.FraNivelAnalit4 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblcboNivel4AnalitH = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboNivel4AnalitH = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblcboNivel4AnalitD = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboNivel4AnalitD = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.FraNivelAnalit3 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblcboNivel3AnalitH = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboNivel3AnalitH = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblcboNivel3AnalitD = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboNivel3AnalitD = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.FraNivelAnalit2 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblcboNivel2AnalitH = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcboNivel2AnalitD = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Frame2 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboNivel2AnalitH = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cboNivel2AnalitD = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FraNivelAnalit1 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblcboNivel1AnalitH = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboNivel1AnalitH = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblcboNivel1AnalitD = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboNivel1AnalitD = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.PanelFechasOpciones = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.FraPorCCoste = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.chkPorCentroCoste = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fraEjercicioNIIF = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ChkEjercicioNIIF = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.FraObra = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblFwiIDObraHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiIDObraDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiIDObraHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FwiIDObraDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FraPeriodo = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.pnlOpcionesPeriodosFechas = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.rbtFechas = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.rbtMesPeriodo = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.pnlMesPeriodo = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.fwiMes = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.lblcfwiMesDesde = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.fwiMesHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblcfwiMesHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblfwiMesDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblfwiMesHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiMesDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.pnlFecha = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaH = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.cbxFechaD = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.FraAgruparEmpresa = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.fwiAgruparPorEmpresa = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.FraFechas = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.fwiFechaCierre = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.fwiFechaApunte = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.FraOrden = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.fwiOrdenarDescripcion = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.fwiOrdenarCodigo = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.FraBalances = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.fwiBalanceAcumulado = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.fwiBalanceMes = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.FraMonedas = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.fwiMonedaB = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.fwiMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.FraAsientosNoOficiales = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.fwiOmitirNoOficial = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.TabPagePicGrupos = New Janus.Windows.UI.Tab.UITabPage()
        Me.PanelGruposCuentas = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FraNumeros = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.fwiGrupo9 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiGrupo8 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiGrupo7 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiGrupo6 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiGrupo5 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiGrupo4 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiGrupo3 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiGrupo2 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiGrupo1 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.FraDigitos = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.fwiAuxiliares = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiMayor6 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiMayor5 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiMayor4 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiMayor3 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiMayor2 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiMayor1 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.FraCuentas = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblfwiCuentaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcfwiCuentaDesde = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.fwiCuentaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiCuentaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcfwiCuentaHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.fwiCuentaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.picFechas = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FraCGestion = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblcboCentroGestionHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboCentroGestionHasta = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblcboCentroGestion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboCentroGestionDesde = New Cyrinex.Expertis.Engine.UI.ComboBox()
        CType(Me.tabBalanceSumaSaldos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBalanceSumaSaldos.SuspendLayout()
        Me.TabPagePicFechas.SuspendLayout()
        Me.FraCCoste.SuspendLayout()
        CType(Me.cboCCosteH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCCosteD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraNivelAnalit5.SuspendLayout()
        CType(Me.cboNivel5AnalitH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNivel5AnalitD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraNivelAnalit4.SuspendLayout()
        CType(Me.cboNivel4AnalitH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNivel4AnalitD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraNivelAnalit3.SuspendLayout()
        CType(Me.cboNivel3AnalitH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNivel3AnalitD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraNivelAnalit2.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.cboNivel2AnalitH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNivel2AnalitD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraNivelAnalit1.SuspendLayout()
        CType(Me.cboNivel1AnalitH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNivel1AnalitD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFechasOpciones.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.FraPorCCoste.SuspendLayout()
        Me.fraEjercicioNIIF.SuspendLayout()
        Me.FraObra.SuspendLayout()
        Me.FraPeriodo.SuspendLayout()
        Me.pnlOpcionesPeriodosFechas.SuspendLayout()
        Me.pnlMesPeriodo.SuspendLayout()
        Me.pnlFecha.SuspendLayout()
        Me.FraAgruparEmpresa.SuspendLayout()
        Me.FraFechas.SuspendLayout()
        Me.FraOrden.SuspendLayout()
        Me.FraBalances.SuspendLayout()
        Me.FraMonedas.SuspendLayout()
        Me.FraAsientosNoOficiales.SuspendLayout()
        Me.TabPagePicGrupos.SuspendLayout()
        Me.PanelGruposCuentas.SuspendLayout()
        Me.FraNumeros.SuspendLayout()
        Me.FraDigitos.SuspendLayout()
        Me.FraCuentas.SuspendLayout()
        Me.FraCGestion.SuspendLayout()
        CType(Me.cboCentroGestionHasta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCentroGestionDesde, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbCancelar
        '
        Me.cmbCancelar.Location = New System.Drawing.Point(340, 421)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(87, 26)
        Me.cmbCancelar.TabIndex = 32
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbImprimir
        '
        Me.cmbImprimir.Location = New System.Drawing.Point(244, 421)
        Me.cmbImprimir.Name = "cmbImprimir"
        Me.cmbImprimir.Size = New System.Drawing.Size(87, 26)
        Me.cmbImprimir.TabIndex = 31
        Me.cmbImprimir.Text = "Aceptar"
        '
        'tabBalanceSumaSaldos
        '
        Me.tabBalanceSumaSaldos.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.tabBalanceSumaSaldos.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabBalanceSumaSaldos.Location = New System.Drawing.Point(0, 0)
        Me.tabBalanceSumaSaldos.Name = "tabBalanceSumaSaldos"
        Me.tabBalanceSumaSaldos.Size = New System.Drawing.Size(673, 412)
        Me.tabBalanceSumaSaldos.TabIndex = 37
        Me.tabBalanceSumaSaldos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagePicFechas, Me.TabPagePicGrupos})
        Me.tabBalanceSumaSaldos.Text = "Fechas y Opciones"
        Me.tabBalanceSumaSaldos.UseThemes = True
        '
        'TabPagePicFechas
        '
        Me.TabPagePicFechas.Controls.Add(Me.FraCGestion)
        Me.TabPagePicFechas.Controls.Add(Me.FraCCoste)
        Me.TabPagePicFechas.Controls.Add(Me.PanelFechasOpciones)
        Me.TabPagePicFechas.Key = "TabPagePicFechas"
        Me.TabPagePicFechas.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicFechas.Name = "TabPagePicFechas"
        Me.TabPagePicFechas.Size = New System.Drawing.Size(671, 390)
        Me.TabPagePicFechas.TabStop = True
        Me.TabPagePicFechas.Text = "Fechas y Opciones"
        '
        'FraCCoste
        '
        Me.FraCCoste.Controls.Add(Me.cboCCosteH)
        Me.FraCCoste.Controls.Add(Me.cboCCosteD)
        Me.FraCCoste.Controls.Add(Me.lblcboCCosteH)
        Me.FraCCoste.Controls.Add(Me.lblcboCCosteD)
        Me.FraCCoste.Controls.Add(Me.FraNivelAnalit5)
        Me.FraCCoste.Controls.Add(Me.FraNivelAnalit4)
        Me.FraCCoste.Controls.Add(Me.FraNivelAnalit3)
        Me.FraCCoste.Controls.Add(Me.FraNivelAnalit2)
        Me.FraCCoste.Controls.Add(Me.FraNivelAnalit1)
        Me.FraCCoste.Location = New System.Drawing.Point(373, 58)
        Me.FraCCoste.Name = "FraCCoste"
        Me.FraCCoste.Size = New System.Drawing.Size(295, 332)
        Me.FraCCoste.TabIndex = 45
        Me.FraCCoste.TabStop = False
        Me.FraCCoste.Text = "Centro de Coste"
        '
        'cboCCosteH
        '
        cboCCosteH_DesignTimeLayout.LayoutString = resources.GetString("cboCCosteH_DesignTimeLayout.LayoutString")
        Me.cboCCosteH.DesignTimeLayout = cboCCosteH_DesignTimeLayout
        Me.cboCCosteH.DisabledBackColor = System.Drawing.Color.White
        Me.cboCCosteH.EntityName = "CentroCosteAnalitica"
        Me.cboCCosteH.Location = New System.Drawing.Point(196, 18)
        Me.cboCCosteH.Name = "cboCCosteH"
        Me.cboCCosteH.SecondaryDataFields = "IDCentroCoste"
        Me.cboCCosteH.SelectedIndex = -1
        Me.cboCCosteH.SelectedItem = Nothing
        Me.cboCCosteH.Size = New System.Drawing.Size(77, 21)
        Me.cboCCosteH.TabIndex = 1
        Me.cboCCosteH.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'cboCCosteD
        '
        cboCCosteD_DesignTimeLayout.LayoutString = resources.GetString("cboCCosteD_DesignTimeLayout.LayoutString")
        Me.cboCCosteD.DesignTimeLayout = cboCCosteD_DesignTimeLayout
        Me.cboCCosteD.DisabledBackColor = System.Drawing.Color.White
        Me.cboCCosteD.EntityName = "CentroCosteAnalitica"
        Me.cboCCosteD.Location = New System.Drawing.Point(68, 18)
        Me.cboCCosteD.Name = "cboCCosteD"
        Me.cboCCosteD.SecondaryDataFields = "IDCentroCoste"
        Me.cboCCosteD.SelectedIndex = -1
        Me.cboCCosteD.SelectedItem = Nothing
        Me.cboCCosteD.Size = New System.Drawing.Size(77, 21)
        Me.cboCCosteD.TabIndex = 0
        Me.cboCCosteD.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'lblcboCCosteH
        '
        Me.lblcboCCosteH.Location = New System.Drawing.Point(152, 22)
        Me.lblcboCCosteH.Name = "lblcboCCosteH"
        Me.lblcboCCosteH.Size = New System.Drawing.Size(39, 13)
        Me.lblcboCCosteH.TabIndex = 69
        Me.lblcboCCosteH.Text = "Hasta"
        '
        'lblcboCCosteD
        '
        Me.lblcboCCosteD.Location = New System.Drawing.Point(23, 22)
        Me.lblcboCCosteD.Name = "lblcboCCosteD"
        Me.lblcboCCosteD.Size = New System.Drawing.Size(43, 13)
        Me.lblcboCCosteD.TabIndex = 2
        Me.lblcboCCosteD.Text = "Desde"
        '
        'FraNivelAnalit5
        '
        Me.FraNivelAnalit5.Controls.Add(Me.lblcboNivel5AnalitH)
        Me.FraNivelAnalit5.Controls.Add(Me.cboNivel5AnalitH)
        Me.FraNivelAnalit5.Controls.Add(Me.lblcboNivel5AnalitD)
        Me.FraNivelAnalit5.Controls.Add(Me.cboNivel5AnalitD)
        Me.FraNivelAnalit5.Location = New System.Drawing.Point(15, 278)
        Me.FraNivelAnalit5.Name = "FraNivelAnalit5"
        Me.FraNivelAnalit5.Size = New System.Drawing.Size(269, 51)
        Me.FraNivelAnalit5.TabIndex = 6
        Me.FraNivelAnalit5.TabStop = False
        Me.FraNivelAnalit5.Text = "Nivel 5 Analítica"
        '
        'lblcboNivel5AnalitH
        '
        Me.lblcboNivel5AnalitH.Location = New System.Drawing.Point(136, 22)
        Me.lblcboNivel5AnalitH.Name = "lblcboNivel5AnalitH"
        Me.lblcboNivel5AnalitH.Size = New System.Drawing.Size(39, 13)
        Me.lblcboNivel5AnalitH.TabIndex = 60
        Me.lblcboNivel5AnalitH.Text = "Hasta"
        '
        'cboNivel5AnalitH
        '
        cboNivel5AnalitH_DesignTimeLayout.LayoutString = resources.GetString("cboNivel5AnalitH_DesignTimeLayout.LayoutString")
        Me.cboNivel5AnalitH.DesignTimeLayout = cboNivel5AnalitH_DesignTimeLayout
        Me.cboNivel5AnalitH.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel5AnalitH.EntityName = "CentroCosteAnalitica"
        Me.cboNivel5AnalitH.Location = New System.Drawing.Point(181, 18)
        Me.cboNivel5AnalitH.Name = "cboNivel5AnalitH"
        Me.cboNivel5AnalitH.SecondaryDataFields = "IDAnalitica5"
        Me.cboNivel5AnalitH.SelectedIndex = -1
        Me.cboNivel5AnalitH.SelectedItem = Nothing
        Me.cboNivel5AnalitH.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel5AnalitH.TabIndex = 1
        Me.cboNivel5AnalitH.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'lblcboNivel5AnalitD
        '
        Me.lblcboNivel5AnalitD.Location = New System.Drawing.Point(8, 22)
        Me.lblcboNivel5AnalitD.Name = "lblcboNivel5AnalitD"
        Me.lblcboNivel5AnalitD.Size = New System.Drawing.Size(43, 13)
        Me.lblcboNivel5AnalitD.TabIndex = 61
        Me.lblcboNivel5AnalitD.Text = "Desde"
        '
        'cboNivel5AnalitD
        '
        cboNivel5AnalitD_DesignTimeLayout.LayoutString = resources.GetString("cboNivel5AnalitD_DesignTimeLayout.LayoutString")
        Me.cboNivel5AnalitD.DesignTimeLayout = cboNivel5AnalitD_DesignTimeLayout
        Me.cboNivel5AnalitD.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel5AnalitD.EntityName = "CentroCosteAnalitica"
        Me.cboNivel5AnalitD.Location = New System.Drawing.Point(53, 18)
        Me.cboNivel5AnalitD.Name = "cboNivel5AnalitD"
        Me.cboNivel5AnalitD.SecondaryDataFields = "IDAnalitica5"
        Me.cboNivel5AnalitD.SelectedIndex = -1
        Me.cboNivel5AnalitD.SelectedItem = Nothing
        Me.cboNivel5AnalitD.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel5AnalitD.TabIndex = 0
        Me.cboNivel5AnalitD.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'FraNivelAnalit4
        '
        Me.FraNivelAnalit4.Controls.Add(Me.lblcboNivel4AnalitH)
        Me.FraNivelAnalit4.Controls.Add(Me.cboNivel4AnalitH)
        Me.FraNivelAnalit4.Controls.Add(Me.lblcboNivel4AnalitD)
        Me.FraNivelAnalit4.Controls.Add(Me.cboNivel4AnalitD)
        Me.FraNivelAnalit4.Location = New System.Drawing.Point(15, 221)
        Me.FraNivelAnalit4.Name = "FraNivelAnalit4"
        Me.FraNivelAnalit4.Size = New System.Drawing.Size(270, 51)
        Me.FraNivelAnalit4.TabIndex = 5
        Me.FraNivelAnalit4.TabStop = False
        Me.FraNivelAnalit4.Text = "Nivel 4 Analítica"
        '
        'lblcboNivel4AnalitH
        '
        Me.lblcboNivel4AnalitH.Location = New System.Drawing.Point(136, 22)
        Me.lblcboNivel4AnalitH.Name = "lblcboNivel4AnalitH"
        Me.lblcboNivel4AnalitH.Size = New System.Drawing.Size(39, 13)
        Me.lblcboNivel4AnalitH.TabIndex = 60
        Me.lblcboNivel4AnalitH.Text = "Hasta"
        '
        'cboNivel4AnalitH
        '
        cboNivel4AnalitH_DesignTimeLayout.LayoutString = resources.GetString("cboNivel4AnalitH_DesignTimeLayout.LayoutString")
        Me.cboNivel4AnalitH.DesignTimeLayout = cboNivel4AnalitH_DesignTimeLayout
        Me.cboNivel4AnalitH.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel4AnalitH.EntityName = "CentroCosteAnalitica"
        Me.cboNivel4AnalitH.Location = New System.Drawing.Point(181, 18)
        Me.cboNivel4AnalitH.Name = "cboNivel4AnalitH"
        Me.cboNivel4AnalitH.SecondaryDataFields = "IDAnalitica4"
        Me.cboNivel4AnalitH.SelectedIndex = -1
        Me.cboNivel4AnalitH.SelectedItem = Nothing
        Me.cboNivel4AnalitH.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel4AnalitH.TabIndex = 1
        Me.cboNivel4AnalitH.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'lblcboNivel4AnalitD
        '
        Me.lblcboNivel4AnalitD.Location = New System.Drawing.Point(8, 22)
        Me.lblcboNivel4AnalitD.Name = "lblcboNivel4AnalitD"
        Me.lblcboNivel4AnalitD.Size = New System.Drawing.Size(43, 13)
        Me.lblcboNivel4AnalitD.TabIndex = 61
        Me.lblcboNivel4AnalitD.Text = "Desde"
        '
        'cboNivel4AnalitD
        '
        cboNivel4AnalitD_DesignTimeLayout.LayoutString = resources.GetString("cboNivel4AnalitD_DesignTimeLayout.LayoutString")
        Me.cboNivel4AnalitD.DesignTimeLayout = cboNivel4AnalitD_DesignTimeLayout
        Me.cboNivel4AnalitD.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel4AnalitD.EntityName = "CentroCosteAnalitica"
        Me.cboNivel4AnalitD.Location = New System.Drawing.Point(53, 18)
        Me.cboNivel4AnalitD.Name = "cboNivel4AnalitD"
        Me.cboNivel4AnalitD.SecondaryDataFields = "IDAnalitica4"
        Me.cboNivel4AnalitD.SelectedIndex = -1
        Me.cboNivel4AnalitD.SelectedItem = Nothing
        Me.cboNivel4AnalitD.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel4AnalitD.TabIndex = 0
        Me.cboNivel4AnalitD.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'FraNivelAnalit3
        '
        Me.FraNivelAnalit3.Controls.Add(Me.lblcboNivel3AnalitH)
        Me.FraNivelAnalit3.Controls.Add(Me.cboNivel3AnalitH)
        Me.FraNivelAnalit3.Controls.Add(Me.lblcboNivel3AnalitD)
        Me.FraNivelAnalit3.Controls.Add(Me.cboNivel3AnalitD)
        Me.FraNivelAnalit3.Location = New System.Drawing.Point(15, 164)
        Me.FraNivelAnalit3.Name = "FraNivelAnalit3"
        Me.FraNivelAnalit3.Size = New System.Drawing.Size(270, 51)
        Me.FraNivelAnalit3.TabIndex = 4
        Me.FraNivelAnalit3.TabStop = False
        Me.FraNivelAnalit3.Text = "Nivel 3 Analítica"
        '
        'lblcboNivel3AnalitH
        '
        Me.lblcboNivel3AnalitH.Location = New System.Drawing.Point(136, 22)
        Me.lblcboNivel3AnalitH.Name = "lblcboNivel3AnalitH"
        Me.lblcboNivel3AnalitH.Size = New System.Drawing.Size(39, 13)
        Me.lblcboNivel3AnalitH.TabIndex = 60
        Me.lblcboNivel3AnalitH.Text = "Hasta"
        '
        'cboNivel3AnalitH
        '
        cboNivel3AnalitH_DesignTimeLayout.LayoutString = resources.GetString("cboNivel3AnalitH_DesignTimeLayout.LayoutString")
        Me.cboNivel3AnalitH.DesignTimeLayout = cboNivel3AnalitH_DesignTimeLayout
        Me.cboNivel3AnalitH.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel3AnalitH.EntityName = "CentroCosteAnalitica"
        Me.cboNivel3AnalitH.Location = New System.Drawing.Point(181, 18)
        Me.cboNivel3AnalitH.Name = "cboNivel3AnalitH"
        Me.cboNivel3AnalitH.SecondaryDataFields = "IDAnalitica3"
        Me.cboNivel3AnalitH.SelectedIndex = -1
        Me.cboNivel3AnalitH.SelectedItem = Nothing
        Me.cboNivel3AnalitH.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel3AnalitH.TabIndex = 1
        Me.cboNivel3AnalitH.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'lblcboNivel3AnalitD
        '
        Me.lblcboNivel3AnalitD.Location = New System.Drawing.Point(8, 22)
        Me.lblcboNivel3AnalitD.Name = "lblcboNivel3AnalitD"
        Me.lblcboNivel3AnalitD.Size = New System.Drawing.Size(43, 13)
        Me.lblcboNivel3AnalitD.TabIndex = 61
        Me.lblcboNivel3AnalitD.Text = "Desde"
        '
        'cboNivel3AnalitD
        '
        cboNivel3AnalitD_DesignTimeLayout.LayoutString = resources.GetString("cboNivel3AnalitD_DesignTimeLayout.LayoutString")
        Me.cboNivel3AnalitD.DesignTimeLayout = cboNivel3AnalitD_DesignTimeLayout
        Me.cboNivel3AnalitD.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel3AnalitD.EntityName = "CentroCosteAnalitica"
        Me.cboNivel3AnalitD.Location = New System.Drawing.Point(53, 18)
        Me.cboNivel3AnalitD.Name = "cboNivel3AnalitD"
        Me.cboNivel3AnalitD.SecondaryDataFields = "IDAnalitica3"
        Me.cboNivel3AnalitD.SelectedIndex = -1
        Me.cboNivel3AnalitD.SelectedItem = Nothing
        Me.cboNivel3AnalitD.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel3AnalitD.TabIndex = 0
        Me.cboNivel3AnalitD.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'FraNivelAnalit2
        '
        Me.FraNivelAnalit2.Controls.Add(Me.lblcboNivel2AnalitH)
        Me.FraNivelAnalit2.Controls.Add(Me.lblcboNivel2AnalitD)
        Me.FraNivelAnalit2.Controls.Add(Me.Frame2)
        Me.FraNivelAnalit2.Location = New System.Drawing.Point(15, 107)
        Me.FraNivelAnalit2.Name = "FraNivelAnalit2"
        Me.FraNivelAnalit2.Size = New System.Drawing.Size(270, 51)
        Me.FraNivelAnalit2.TabIndex = 3
        Me.FraNivelAnalit2.TabStop = False
        Me.FraNivelAnalit2.Text = "Nivel 2 Analítica"
        '
        'lblcboNivel2AnalitH
        '
        Me.lblcboNivel2AnalitH.Location = New System.Drawing.Point(136, 21)
        Me.lblcboNivel2AnalitH.Name = "lblcboNivel2AnalitH"
        Me.lblcboNivel2AnalitH.Size = New System.Drawing.Size(39, 13)
        Me.lblcboNivel2AnalitH.TabIndex = 60
        Me.lblcboNivel2AnalitH.Text = "Hasta"
        '
        'lblcboNivel2AnalitD
        '
        Me.lblcboNivel2AnalitD.Location = New System.Drawing.Point(8, 22)
        Me.lblcboNivel2AnalitD.Name = "lblcboNivel2AnalitD"
        Me.lblcboNivel2AnalitD.Size = New System.Drawing.Size(43, 13)
        Me.lblcboNivel2AnalitD.TabIndex = 61
        Me.lblcboNivel2AnalitD.Text = "Desde"
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.cboNivel2AnalitH)
        Me.Frame2.Controls.Add(Me.cboNivel2AnalitD)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Location = New System.Drawing.Point(0, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(285, 51)
        Me.Frame2.TabIndex = 3
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Nivel 2 Analítica"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(137, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = "Hasta"
        '
        'cboNivel2AnalitH
        '
        cboNivel2AnalitH_DesignTimeLayout.LayoutString = resources.GetString("cboNivel2AnalitH_DesignTimeLayout.LayoutString")
        Me.cboNivel2AnalitH.DesignTimeLayout = cboNivel2AnalitH_DesignTimeLayout
        Me.cboNivel2AnalitH.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel2AnalitH.EntityName = "CentroCosteAnalitica"
        Me.cboNivel2AnalitH.Location = New System.Drawing.Point(181, 17)
        Me.cboNivel2AnalitH.Name = "cboNivel2AnalitH"
        Me.cboNivel2AnalitH.SecondaryDataFields = "IDAnalitica2"
        Me.cboNivel2AnalitH.SelectedIndex = -1
        Me.cboNivel2AnalitH.SelectedItem = Nothing
        Me.cboNivel2AnalitH.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel2AnalitH.TabIndex = 1
        Me.cboNivel2AnalitH.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'cboNivel2AnalitD
        '
        cboNivel2AnalitD_DesignTimeLayout.LayoutString = resources.GetString("cboNivel2AnalitD_DesignTimeLayout.LayoutString")
        Me.cboNivel2AnalitD.DesignTimeLayout = cboNivel2AnalitD_DesignTimeLayout
        Me.cboNivel2AnalitD.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel2AnalitD.EntityName = "CentroCosteAnalitica"
        Me.cboNivel2AnalitD.Location = New System.Drawing.Point(53, 17)
        Me.cboNivel2AnalitD.Name = "cboNivel2AnalitD"
        Me.cboNivel2AnalitD.SecondaryDataFields = "IDAnalitica2"
        Me.cboNivel2AnalitD.SelectedIndex = -1
        Me.cboNivel2AnalitD.SelectedItem = Nothing
        Me.cboNivel2AnalitD.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel2AnalitD.TabIndex = 0
        Me.cboNivel2AnalitD.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(9, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 61
        Me.Label4.Text = "Desde"
        '
        'FraNivelAnalit1
        '
        Me.FraNivelAnalit1.Controls.Add(Me.lblcboNivel1AnalitH)
        Me.FraNivelAnalit1.Controls.Add(Me.cboNivel1AnalitH)
        Me.FraNivelAnalit1.Controls.Add(Me.lblcboNivel1AnalitD)
        Me.FraNivelAnalit1.Controls.Add(Me.cboNivel1AnalitD)
        Me.FraNivelAnalit1.Location = New System.Drawing.Point(15, 50)
        Me.FraNivelAnalit1.Name = "FraNivelAnalit1"
        Me.FraNivelAnalit1.Size = New System.Drawing.Size(269, 51)
        Me.FraNivelAnalit1.TabIndex = 2
        Me.FraNivelAnalit1.TabStop = False
        Me.FraNivelAnalit1.Text = "Nivel 1 Analítica"
        '
        'lblcboNivel1AnalitH
        '
        Me.lblcboNivel1AnalitH.Location = New System.Drawing.Point(136, 21)
        Me.lblcboNivel1AnalitH.Name = "lblcboNivel1AnalitH"
        Me.lblcboNivel1AnalitH.Size = New System.Drawing.Size(39, 13)
        Me.lblcboNivel1AnalitH.TabIndex = 55
        Me.lblcboNivel1AnalitH.Text = "Hasta"
        '
        'cboNivel1AnalitH
        '
        cboNivel1AnalitH_DesignTimeLayout.LayoutString = resources.GetString("cboNivel1AnalitH_DesignTimeLayout.LayoutString")
        Me.cboNivel1AnalitH.DesignTimeLayout = cboNivel1AnalitH_DesignTimeLayout
        Me.cboNivel1AnalitH.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel1AnalitH.EntityName = "CentroCosteAnalitica"
        Me.cboNivel1AnalitH.Location = New System.Drawing.Point(181, 17)
        Me.cboNivel1AnalitH.Name = "cboNivel1AnalitH"
        Me.cboNivel1AnalitH.SecondaryDataFields = "IDAnalitica1"
        Me.cboNivel1AnalitH.SelectedIndex = -1
        Me.cboNivel1AnalitH.SelectedItem = Nothing
        Me.cboNivel1AnalitH.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel1AnalitH.TabIndex = 1
        Me.cboNivel1AnalitH.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'lblcboNivel1AnalitD
        '
        Me.lblcboNivel1AnalitD.Location = New System.Drawing.Point(8, 22)
        Me.lblcboNivel1AnalitD.Name = "lblcboNivel1AnalitD"
        Me.lblcboNivel1AnalitD.Size = New System.Drawing.Size(43, 13)
        Me.lblcboNivel1AnalitD.TabIndex = 56
        Me.lblcboNivel1AnalitD.Text = "Desde"
        '
        'cboNivel1AnalitD
        '
        cboNivel1AnalitD_DesignTimeLayout.LayoutString = resources.GetString("cboNivel1AnalitD_DesignTimeLayout.LayoutString")
        Me.cboNivel1AnalitD.DesignTimeLayout = cboNivel1AnalitD_DesignTimeLayout
        Me.cboNivel1AnalitD.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel1AnalitD.EntityName = "CentroCosteAnalitica"
        Me.cboNivel1AnalitD.Location = New System.Drawing.Point(53, 18)
        Me.cboNivel1AnalitD.Name = "cboNivel1AnalitD"
        Me.cboNivel1AnalitD.SecondaryDataFields = "IDAnalitica1"
        Me.cboNivel1AnalitD.SelectedIndex = -1
        Me.cboNivel1AnalitD.SelectedItem = Nothing
        Me.cboNivel1AnalitD.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel1AnalitD.TabIndex = 0
        Me.cboNivel1AnalitD.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'PanelFechasOpciones
        '
        Me.PanelFechasOpciones.Controls.Add(Me.Frame1)
        Me.PanelFechasOpciones.Location = New System.Drawing.Point(0, 0)
        Me.PanelFechasOpciones.Name = "PanelFechasOpciones"
        Me.PanelFechasOpciones.Size = New System.Drawing.Size(374, 390)
        Me.PanelFechasOpciones.TabIndex = 43
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.FraPorCCoste)
        Me.Frame1.Controls.Add(Me.fraEjercicioNIIF)
        Me.Frame1.Controls.Add(Me.FraObra)
        Me.Frame1.Controls.Add(Me.FraPeriodo)
        Me.Frame1.Controls.Add(Me.FraAgruparEmpresa)
        Me.Frame1.Controls.Add(Me.FraFechas)
        Me.Frame1.Controls.Add(Me.FraOrden)
        Me.Frame1.Controls.Add(Me.FraBalances)
        Me.Frame1.Controls.Add(Me.FraMonedas)
        Me.Frame1.Controls.Add(Me.FraAsientosNoOficiales)
        Me.Frame1.Location = New System.Drawing.Point(2, -3)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(365, 394)
        Me.Frame1.TabIndex = 43
        Me.Frame1.TabStop = False
        '
        'FraPorCCoste
        '
        Me.FraPorCCoste.Controls.Add(Me.chkPorCentroCoste)
        Me.FraPorCCoste.Location = New System.Drawing.Point(2, 322)
        Me.FraPorCCoste.Name = "FraPorCCoste"
        Me.FraPorCCoste.Size = New System.Drawing.Size(361, 37)
        Me.FraPorCCoste.TabIndex = 106
        Me.FraPorCCoste.TabStop = False
        '
        'chkPorCentroCoste
        '
        Me.chkPorCentroCoste.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPorCentroCoste.Location = New System.Drawing.Point(81, 9)
        Me.chkPorCentroCoste.Name = "chkPorCentroCoste"
        Me.chkPorCentroCoste.Size = New System.Drawing.Size(184, 26)
        Me.chkPorCentroCoste.TabIndex = 78
        Me.chkPorCentroCoste.Text = "Por Centro de Coste"
        '
        'fraEjercicioNIIF
        '
        Me.fraEjercicioNIIF.Controls.Add(Me.ChkEjercicioNIIF)
        Me.fraEjercicioNIIF.Location = New System.Drawing.Point(3, 355)
        Me.fraEjercicioNIIF.Name = "fraEjercicioNIIF"
        Me.fraEjercicioNIIF.Size = New System.Drawing.Size(360, 34)
        Me.fraEjercicioNIIF.TabIndex = 104
        Me.fraEjercicioNIIF.TabStop = False
        '
        'ChkEjercicioNIIF
        '
        Me.ChkEjercicioNIIF.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkEjercicioNIIF.Location = New System.Drawing.Point(81, 9)
        Me.ChkEjercicioNIIF.Name = "ChkEjercicioNIIF"
        Me.ChkEjercicioNIIF.Size = New System.Drawing.Size(184, 26)
        Me.ChkEjercicioNIIF.TabIndex = 78
        Me.ChkEjercicioNIIF.Text = "Ver con Ejercicio NIIF"
        '
        'FraObra
        '
        Me.FraObra.Controls.Add(Me.lblFwiIDObraHasta)
        Me.FraObra.Controls.Add(Me.lblFwiIDObraDesde)
        Me.FraObra.Controls.Add(Me.FwiIDObraHasta)
        Me.FraObra.Controls.Add(Me.FwiIDObraDesde)
        Me.FraObra.Location = New System.Drawing.Point(3, 188)
        Me.FraObra.Name = "FraObra"
        Me.FraObra.Size = New System.Drawing.Size(360, 39)
        Me.FraObra.TabIndex = 105
        Me.FraObra.TabStop = False
        '
        'lblFwiIDObraHasta
        '
        Me.lblFwiIDObraHasta.Location = New System.Drawing.Point(207, 14)
        Me.lblFwiIDObraHasta.Name = "lblFwiIDObraHasta"
        Me.lblFwiIDObraHasta.Size = New System.Drawing.Size(57, 13)
        Me.lblFwiIDObraHasta.TabIndex = 100
        Me.lblFwiIDObraHasta.Text = "Obra <="
        '
        'lblFwiIDObraDesde
        '
        Me.lblFwiIDObraDesde.Location = New System.Drawing.Point(23, 14)
        Me.lblFwiIDObraDesde.Name = "lblFwiIDObraDesde"
        Me.lblFwiIDObraDesde.Size = New System.Drawing.Size(57, 13)
        Me.lblFwiIDObraDesde.TabIndex = 99
        Me.lblFwiIDObraDesde.Text = "Obra >="
        '
        'FwiIDObraHasta
        '
        Me.FwiIDObraHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDObraHasta.DisplayField = "NObra"
        Me.FwiIDObraHasta.EntityName = "ObraCabecera"
        Me.FwiIDObraHasta.Location = New System.Drawing.Point(263, 11)
        Me.FwiIDObraHasta.Name = "FwiIDObraHasta"
        Me.FwiIDObraHasta.SecondaryDataFields = "IDObra"
        Me.FwiIDObraHasta.Size = New System.Drawing.Size(75, 23)
        Me.FwiIDObraHasta.TabIndex = 98
        Me.FwiIDObraHasta.ViewName = "tbObraCabecera"
        '
        'FwiIDObraDesde
        '
        Me.FwiIDObraDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDObraDesde.DisplayField = "NObra"
        Me.FwiIDObraDesde.EntityName = "ObraCabecera"
        Me.FwiIDObraDesde.Location = New System.Drawing.Point(84, 11)
        Me.FwiIDObraDesde.Name = "FwiIDObraDesde"
        Me.FwiIDObraDesde.SecondaryDataFields = "IDObra"
        Me.FwiIDObraDesde.Size = New System.Drawing.Size(75, 23)
        Me.FwiIDObraDesde.TabIndex = 97
        Me.FwiIDObraDesde.ViewName = "tbObraCabecera"
        '
        'FraPeriodo
        '
        Me.FraPeriodo.Controls.Add(Me.pnlOpcionesPeriodosFechas)
        Me.FraPeriodo.Controls.Add(Me.pnlMesPeriodo)
        Me.FraPeriodo.Controls.Add(Me.pnlFecha)
        Me.FraPeriodo.Location = New System.Drawing.Point(3, 44)
        Me.FraPeriodo.Name = "FraPeriodo"
        Me.FraPeriodo.Size = New System.Drawing.Size(360, 93)
        Me.FraPeriodo.TabIndex = 104
        Me.FraPeriodo.TabStop = False
        '
        'pnlOpcionesPeriodosFechas
        '
        Me.pnlOpcionesPeriodosFechas.Controls.Add(Me.rbtFechas)
        Me.pnlOpcionesPeriodosFechas.Controls.Add(Me.rbtMesPeriodo)
        Me.pnlOpcionesPeriodosFechas.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlOpcionesPeriodosFechas.Location = New System.Drawing.Point(3, 17)
        Me.pnlOpcionesPeriodosFechas.Name = "pnlOpcionesPeriodosFechas"
        Me.pnlOpcionesPeriodosFechas.Size = New System.Drawing.Size(354, 26)
        Me.pnlOpcionesPeriodosFechas.TabIndex = 113
        '
        'rbtFechas
        '
        Me.rbtFechas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbtFechas.Location = New System.Drawing.Point(196, 0)
        Me.rbtFechas.Name = "rbtFechas"
        Me.rbtFechas.Size = New System.Drawing.Size(104, 23)
        Me.rbtFechas.TabIndex = 1
        Me.rbtFechas.Text = "Fecha"
        '
        'rbtMesPeriodo
        '
        Me.rbtMesPeriodo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbtMesPeriodo.Location = New System.Drawing.Point(44, 0)
        Me.rbtMesPeriodo.Name = "rbtMesPeriodo"
        Me.rbtMesPeriodo.Size = New System.Drawing.Size(104, 23)
        Me.rbtMesPeriodo.TabIndex = 0
        Me.rbtMesPeriodo.Text = "Período"
        '
        'pnlMesPeriodo
        '
        Me.pnlMesPeriodo.Controls.Add(Me.fwiMes)
        Me.pnlMesPeriodo.Controls.Add(Me.lblcfwiMesDesde)
        Me.pnlMesPeriodo.Controls.Add(Me.fwiMesHasta)
        Me.pnlMesPeriodo.Controls.Add(Me.lblfwiMesDesde)
        Me.pnlMesPeriodo.Controls.Add(Me.lblcfwiMesHasta)
        Me.pnlMesPeriodo.Controls.Add(Me.lblfwiMesHasta)
        Me.pnlMesPeriodo.Controls.Add(Me.fwiMesDesde)
        Me.pnlMesPeriodo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlMesPeriodo.Location = New System.Drawing.Point(3, 1)
        Me.pnlMesPeriodo.Name = "pnlMesPeriodo"
        Me.pnlMesPeriodo.Size = New System.Drawing.Size(354, 52)
        Me.pnlMesPeriodo.TabIndex = 112
        '
        'fwiMes
        '
        Me.fwiMes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.fwiMes.Location = New System.Drawing.Point(3, 2)
        Me.fwiMes.Name = "fwiMes"
        Me.fwiMes.Size = New System.Drawing.Size(56, 19)
        Me.fwiMes.TabIndex = 103
        Me.fwiMes.Text = "Mes"
        Me.fwiMes.Visible = False
        '
        'lblcfwiMesDesde
        '
        Me.lblcfwiMesDesde.Location = New System.Drawing.Point(94, 26)
        Me.lblcfwiMesDesde.Name = "lblcfwiMesDesde"
        Me.lblcfwiMesDesde.Size = New System.Drawing.Size(78, 21)
        Me.lblcfwiMesDesde.TabIndex = 104
        '
        'fwiMesHasta
        '
        Me.fwiMesHasta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescMesCierre", Me.lblcfwiMesHasta)})
        Me.fwiMesHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiMesHasta.DisplayField = "IDMesCierre"
        Me.fwiMesHasta.EntityName = "Cierre"
        Me.fwiMesHasta.Location = New System.Drawing.Point(216, 26)
        Me.fwiMesHasta.Name = "fwiMesHasta"
        Me.fwiMesHasta.SecondaryDataFields = "IDMesCierre"
        Me.fwiMesHasta.Size = New System.Drawing.Size(48, 23)
        Me.fwiMesHasta.TabIndex = 109
        Me.fwiMesHasta.ViewName = "tbMaestroCierre"
        '
        'lblcfwiMesHasta
        '
        Me.lblcfwiMesHasta.Location = New System.Drawing.Point(264, 26)
        Me.lblcfwiMesHasta.Name = "lblcfwiMesHasta"
        Me.lblcfwiMesHasta.Size = New System.Drawing.Size(82, 21)
        Me.lblcfwiMesHasta.TabIndex = 105
        '
        'lblfwiMesDesde
        '
        Me.lblfwiMesDesde.Location = New System.Drawing.Point(2, 31)
        Me.lblfwiMesDesde.Name = "lblfwiMesDesde"
        Me.lblfwiMesDesde.Size = New System.Drawing.Size(43, 13)
        Me.lblfwiMesDesde.TabIndex = 106
        Me.lblfwiMesDesde.Text = "Desde"
        '
        'lblfwiMesHasta
        '
        Me.lblfwiMesHasta.Location = New System.Drawing.Point(178, 31)
        Me.lblfwiMesHasta.Name = "lblfwiMesHasta"
        Me.lblfwiMesHasta.Size = New System.Drawing.Size(39, 13)
        Me.lblfwiMesHasta.TabIndex = 107
        Me.lblfwiMesHasta.Text = "Hasta"
        '
        'fwiMesDesde
        '
        Me.fwiMesDesde.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescMesCierre", Me.lblcfwiMesDesde)})
        Me.fwiMesDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiMesDesde.DisplayField = "IDMesCierre"
        Me.fwiMesDesde.EntityName = "Cierre"
        Me.fwiMesDesde.Location = New System.Drawing.Point(45, 26)
        Me.fwiMesDesde.Name = "fwiMesDesde"
        Me.fwiMesDesde.SecondaryDataFields = "IDMesCierre"
        Me.fwiMesDesde.Size = New System.Drawing.Size(48, 23)
        Me.fwiMesDesde.TabIndex = 108
        Me.fwiMesDesde.ViewName = "tbMaestroCierre"
        '
        'pnlFecha
        '
        Me.pnlFecha.Controls.Add(Me.Label1)
        Me.pnlFecha.Controls.Add(Me.Label2)
        Me.pnlFecha.Controls.Add(Me.cbxFechaH)
        Me.pnlFecha.Controls.Add(Me.cbxFechaD)
        Me.pnlFecha.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFecha.Location = New System.Drawing.Point(3, 53)
        Me.pnlFecha.Name = "pnlFecha"
        Me.pnlFecha.Size = New System.Drawing.Size(354, 37)
        Me.pnlFecha.TabIndex = 114
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 114
        Me.Label1.Text = "Desde"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(177, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 115
        Me.Label2.Text = "Hasta"
        '
        'cbxFechaH
        '
        Me.cbxFechaH.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaH.Location = New System.Drawing.Point(217, 9)
        Me.cbxFechaH.Name = "cbxFechaH"
        Me.cbxFechaH.Size = New System.Drawing.Size(98, 21)
        Me.cbxFechaH.TabIndex = 111
        '
        'cbxFechaD
        '
        Me.cbxFechaD.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaD.Location = New System.Drawing.Point(57, 9)
        Me.cbxFechaD.Name = "cbxFechaD"
        Me.cbxFechaD.Size = New System.Drawing.Size(91, 21)
        Me.cbxFechaD.TabIndex = 110
        '
        'FraAgruparEmpresa
        '
        Me.FraAgruparEmpresa.Controls.Add(Me.fwiAgruparPorEmpresa)
        Me.FraAgruparEmpresa.Location = New System.Drawing.Point(3, 287)
        Me.FraAgruparEmpresa.Name = "FraAgruparEmpresa"
        Me.FraAgruparEmpresa.Size = New System.Drawing.Size(360, 36)
        Me.FraAgruparEmpresa.TabIndex = 103
        Me.FraAgruparEmpresa.TabStop = False
        '
        'fwiAgruparPorEmpresa
        '
        Me.fwiAgruparPorEmpresa.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.fwiAgruparPorEmpresa.Location = New System.Drawing.Point(81, 9)
        Me.fwiAgruparPorEmpresa.Name = "fwiAgruparPorEmpresa"
        Me.fwiAgruparPorEmpresa.Size = New System.Drawing.Size(184, 26)
        Me.fwiAgruparPorEmpresa.TabIndex = 78
        Me.fwiAgruparPorEmpresa.Text = "Agrupar por Empresa"
        '
        'FraFechas
        '
        Me.FraFechas.Controls.Add(Me.fwiFechaCierre)
        Me.FraFechas.Controls.Add(Me.fwiFechaApunte)
        Me.FraFechas.Location = New System.Drawing.Point(3, 8)
        Me.FraFechas.Name = "FraFechas"
        Me.FraFechas.Size = New System.Drawing.Size(360, 36)
        Me.FraFechas.TabIndex = 100
        Me.FraFechas.TabStop = False
        '
        'fwiFechaCierre
        '
        Me.fwiFechaCierre.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.fwiFechaCierre.Location = New System.Drawing.Point(196, 12)
        Me.fwiFechaCierre.Name = "fwiFechaCierre"
        Me.fwiFechaCierre.Size = New System.Drawing.Size(104, 21)
        Me.fwiFechaCierre.TabIndex = 90
        Me.fwiFechaCierre.Text = "Fecha Cierre"
        '
        'fwiFechaApunte
        '
        Me.fwiFechaApunte.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.fwiFechaApunte.Location = New System.Drawing.Point(44, 12)
        Me.fwiFechaApunte.Name = "fwiFechaApunte"
        Me.fwiFechaApunte.Size = New System.Drawing.Size(104, 21)
        Me.fwiFechaApunte.TabIndex = 89
        Me.fwiFechaApunte.Text = "Fecha Apunte"
        '
        'FraOrden
        '
        Me.FraOrden.Controls.Add(Me.fwiOrdenarDescripcion)
        Me.FraOrden.Controls.Add(Me.fwiOrdenarCodigo)
        Me.FraOrden.Location = New System.Drawing.Point(3, 136)
        Me.FraOrden.Name = "FraOrden"
        Me.FraOrden.Size = New System.Drawing.Size(181, 53)
        Me.FraOrden.TabIndex = 99
        Me.FraOrden.TabStop = False
        '
        'fwiOrdenarDescripcion
        '
        Me.fwiOrdenarDescripcion.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.fwiOrdenarDescripcion.Location = New System.Drawing.Point(2, 28)
        Me.fwiOrdenarDescripcion.Name = "fwiOrdenarDescripcion"
        Me.fwiOrdenarDescripcion.Size = New System.Drawing.Size(169, 19)
        Me.fwiOrdenarDescripcion.TabIndex = 88
        Me.fwiOrdenarDescripcion.Text = "Ordenar por Descripción"
        '
        'fwiOrdenarCodigo
        '
        Me.fwiOrdenarCodigo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.fwiOrdenarCodigo.Location = New System.Drawing.Point(2, 10)
        Me.fwiOrdenarCodigo.Name = "fwiOrdenarCodigo"
        Me.fwiOrdenarCodigo.Size = New System.Drawing.Size(169, 19)
        Me.fwiOrdenarCodigo.TabIndex = 87
        Me.fwiOrdenarCodigo.Text = "Ordenar por Código"
        '
        'FraBalances
        '
        Me.FraBalances.Controls.Add(Me.fwiBalanceAcumulado)
        Me.FraBalances.Controls.Add(Me.fwiBalanceMes)
        Me.FraBalances.Location = New System.Drawing.Point(188, 136)
        Me.FraBalances.Name = "FraBalances"
        Me.FraBalances.Size = New System.Drawing.Size(175, 53)
        Me.FraBalances.TabIndex = 98
        Me.FraBalances.TabStop = False
        '
        'fwiBalanceAcumulado
        '
        Me.fwiBalanceAcumulado.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.fwiBalanceAcumulado.Location = New System.Drawing.Point(19, 28)
        Me.fwiBalanceAcumulado.Name = "fwiBalanceAcumulado"
        Me.fwiBalanceAcumulado.Size = New System.Drawing.Size(136, 19)
        Me.fwiBalanceAcumulado.TabIndex = 88
        Me.fwiBalanceAcumulado.Text = "Balance Acumulado"
        '
        'fwiBalanceMes
        '
        Me.fwiBalanceMes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.fwiBalanceMes.Location = New System.Drawing.Point(19, 10)
        Me.fwiBalanceMes.Name = "fwiBalanceMes"
        Me.fwiBalanceMes.Size = New System.Drawing.Size(136, 19)
        Me.fwiBalanceMes.TabIndex = 87
        Me.fwiBalanceMes.Text = "Balance por Mes"
        '
        'FraMonedas
        '
        Me.FraMonedas.Controls.Add(Me.fwiMonedaB)
        Me.FraMonedas.Controls.Add(Me.fwiMonedaA)
        Me.FraMonedas.Location = New System.Drawing.Point(3, 223)
        Me.FraMonedas.Name = "FraMonedas"
        Me.FraMonedas.Size = New System.Drawing.Size(360, 37)
        Me.FraMonedas.TabIndex = 97
        Me.FraMonedas.TabStop = False
        '
        'fwiMonedaB
        '
        Me.fwiMonedaB.Location = New System.Drawing.Point(196, 13)
        Me.fwiMonedaB.Name = "fwiMonedaB"
        Me.fwiMonedaB.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaB.TabIndex = 82
        Me.fwiMonedaB.Text = "Moneda B"
        '
        'fwiMonedaA
        '
        Me.fwiMonedaA.Location = New System.Drawing.Point(64, 13)
        Me.fwiMonedaA.Name = "fwiMonedaA"
        Me.fwiMonedaA.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaA.TabIndex = 81
        Me.fwiMonedaA.Text = "Moneda A"
        '
        'FraAsientosNoOficiales
        '
        Me.FraAsientosNoOficiales.Controls.Add(Me.fwiOmitirNoOficial)
        Me.FraAsientosNoOficiales.Location = New System.Drawing.Point(3, 255)
        Me.FraAsientosNoOficiales.Name = "FraAsientosNoOficiales"
        Me.FraAsientosNoOficiales.Size = New System.Drawing.Size(360, 33)
        Me.FraAsientosNoOficiales.TabIndex = 54
        Me.FraAsientosNoOficiales.TabStop = False
        '
        'fwiOmitirNoOficial
        '
        Me.fwiOmitirNoOficial.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.fwiOmitirNoOficial.Location = New System.Drawing.Point(81, 10)
        Me.fwiOmitirNoOficial.Name = "fwiOmitirNoOficial"
        Me.fwiOmitirNoOficial.Size = New System.Drawing.Size(184, 19)
        Me.fwiOmitirNoOficial.TabIndex = 79
        Me.fwiOmitirNoOficial.Text = "Omitir Asientos No Oficiales"
        '
        'TabPagePicGrupos
        '
        Me.TabPagePicGrupos.Controls.Add(Me.PanelGruposCuentas)
        Me.TabPagePicGrupos.Key = "TabPagePicGrupos"
        Me.TabPagePicGrupos.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicGrupos.Name = "TabPagePicGrupos"
        Me.TabPagePicGrupos.Size = New System.Drawing.Size(368, 390)
        Me.TabPagePicGrupos.TabStop = True
        Me.TabPagePicGrupos.Text = "Grupos Cuentas"
        '
        'PanelGruposCuentas
        '
        Me.PanelGruposCuentas.Controls.Add(Me.FraNumeros)
        Me.PanelGruposCuentas.Controls.Add(Me.FraDigitos)
        Me.PanelGruposCuentas.Controls.Add(Me.FraCuentas)
        Me.PanelGruposCuentas.Location = New System.Drawing.Point(0, 0)
        Me.PanelGruposCuentas.Name = "PanelGruposCuentas"
        Me.PanelGruposCuentas.Size = New System.Drawing.Size(368, 296)
        Me.PanelGruposCuentas.TabIndex = 41
        '
        'FraNumeros
        '
        Me.FraNumeros.Controls.Add(Me.fwiGrupo9)
        Me.FraNumeros.Controls.Add(Me.fwiGrupo8)
        Me.FraNumeros.Controls.Add(Me.fwiGrupo7)
        Me.FraNumeros.Controls.Add(Me.fwiGrupo6)
        Me.FraNumeros.Controls.Add(Me.fwiGrupo5)
        Me.FraNumeros.Controls.Add(Me.fwiGrupo4)
        Me.FraNumeros.Controls.Add(Me.fwiGrupo3)
        Me.FraNumeros.Controls.Add(Me.fwiGrupo2)
        Me.FraNumeros.Controls.Add(Me.fwiGrupo1)
        Me.FraNumeros.Location = New System.Drawing.Point(213, 7)
        Me.FraNumeros.Name = "FraNumeros"
        Me.FraNumeros.Size = New System.Drawing.Size(144, 202)
        Me.FraNumeros.TabIndex = 42
        Me.FraNumeros.TabStop = False
        '
        'fwiGrupo9
        '
        Me.fwiGrupo9.Location = New System.Drawing.Point(80, 48)
        Me.fwiGrupo9.Name = "fwiGrupo9"
        Me.fwiGrupo9.Size = New System.Drawing.Size(48, 16)
        Me.fwiGrupo9.TabIndex = 15
        Me.fwiGrupo9.Text = "9"
        '
        'fwiGrupo8
        '
        Me.fwiGrupo8.Location = New System.Drawing.Point(80, 24)
        Me.fwiGrupo8.Name = "fwiGrupo8"
        Me.fwiGrupo8.Size = New System.Drawing.Size(48, 16)
        Me.fwiGrupo8.TabIndex = 14
        Me.fwiGrupo8.Text = "8"
        '
        'fwiGrupo7
        '
        Me.fwiGrupo7.Location = New System.Drawing.Point(16, 168)
        Me.fwiGrupo7.Name = "fwiGrupo7"
        Me.fwiGrupo7.Size = New System.Drawing.Size(48, 16)
        Me.fwiGrupo7.TabIndex = 13
        Me.fwiGrupo7.Text = "7"
        '
        'fwiGrupo6
        '
        Me.fwiGrupo6.Location = New System.Drawing.Point(16, 144)
        Me.fwiGrupo6.Name = "fwiGrupo6"
        Me.fwiGrupo6.Size = New System.Drawing.Size(48, 16)
        Me.fwiGrupo6.TabIndex = 12
        Me.fwiGrupo6.Text = "6"
        '
        'fwiGrupo5
        '
        Me.fwiGrupo5.Location = New System.Drawing.Point(16, 120)
        Me.fwiGrupo5.Name = "fwiGrupo5"
        Me.fwiGrupo5.Size = New System.Drawing.Size(48, 16)
        Me.fwiGrupo5.TabIndex = 11
        Me.fwiGrupo5.Text = "5"
        '
        'fwiGrupo4
        '
        Me.fwiGrupo4.Location = New System.Drawing.Point(16, 96)
        Me.fwiGrupo4.Name = "fwiGrupo4"
        Me.fwiGrupo4.Size = New System.Drawing.Size(48, 16)
        Me.fwiGrupo4.TabIndex = 10
        Me.fwiGrupo4.Text = "4"
        '
        'fwiGrupo3
        '
        Me.fwiGrupo3.Location = New System.Drawing.Point(16, 72)
        Me.fwiGrupo3.Name = "fwiGrupo3"
        Me.fwiGrupo3.Size = New System.Drawing.Size(48, 16)
        Me.fwiGrupo3.TabIndex = 9
        Me.fwiGrupo3.Text = "3"
        '
        'fwiGrupo2
        '
        Me.fwiGrupo2.Location = New System.Drawing.Point(16, 48)
        Me.fwiGrupo2.Name = "fwiGrupo2"
        Me.fwiGrupo2.Size = New System.Drawing.Size(48, 16)
        Me.fwiGrupo2.TabIndex = 8
        Me.fwiGrupo2.Text = "2"
        '
        'fwiGrupo1
        '
        Me.fwiGrupo1.Location = New System.Drawing.Point(16, 24)
        Me.fwiGrupo1.Name = "fwiGrupo1"
        Me.fwiGrupo1.Size = New System.Drawing.Size(48, 16)
        Me.fwiGrupo1.TabIndex = 7
        Me.fwiGrupo1.Text = "1"
        '
        'FraDigitos
        '
        Me.FraDigitos.Controls.Add(Me.fwiAuxiliares)
        Me.FraDigitos.Controls.Add(Me.fwiMayor6)
        Me.FraDigitos.Controls.Add(Me.fwiMayor5)
        Me.FraDigitos.Controls.Add(Me.fwiMayor4)
        Me.FraDigitos.Controls.Add(Me.fwiMayor3)
        Me.FraDigitos.Controls.Add(Me.fwiMayor2)
        Me.FraDigitos.Controls.Add(Me.fwiMayor1)
        Me.FraDigitos.Location = New System.Drawing.Point(4, 7)
        Me.FraDigitos.Name = "FraDigitos"
        Me.FraDigitos.Size = New System.Drawing.Size(198, 202)
        Me.FraDigitos.TabIndex = 43
        Me.FraDigitos.TabStop = False
        '
        'fwiAuxiliares
        '
        Me.fwiAuxiliares.Location = New System.Drawing.Point(22, 167)
        Me.fwiAuxiliares.Name = "fwiAuxiliares"
        Me.fwiAuxiliares.Size = New System.Drawing.Size(160, 16)
        Me.fwiAuxiliares.TabIndex = 21
        Me.fwiAuxiliares.Text = "Cuentas Auxiliares"
        '
        'fwiMayor6
        '
        Me.fwiMayor6.Location = New System.Drawing.Point(22, 143)
        Me.fwiMayor6.Name = "fwiMayor6"
        Me.fwiMayor6.Size = New System.Drawing.Size(160, 16)
        Me.fwiMayor6.TabIndex = 20
        Me.fwiMayor6.Text = "Dígitos Mayor 6"
        '
        'fwiMayor5
        '
        Me.fwiMayor5.Location = New System.Drawing.Point(22, 121)
        Me.fwiMayor5.Name = "fwiMayor5"
        Me.fwiMayor5.Size = New System.Drawing.Size(160, 16)
        Me.fwiMayor5.TabIndex = 19
        Me.fwiMayor5.Text = "Dígitos Mayor 5"
        '
        'fwiMayor4
        '
        Me.fwiMayor4.Location = New System.Drawing.Point(22, 98)
        Me.fwiMayor4.Name = "fwiMayor4"
        Me.fwiMayor4.Size = New System.Drawing.Size(160, 16)
        Me.fwiMayor4.TabIndex = 18
        Me.fwiMayor4.Text = "Dígitos Mayor 4"
        '
        'fwiMayor3
        '
        Me.fwiMayor3.Location = New System.Drawing.Point(22, 75)
        Me.fwiMayor3.Name = "fwiMayor3"
        Me.fwiMayor3.Size = New System.Drawing.Size(160, 16)
        Me.fwiMayor3.TabIndex = 17
        Me.fwiMayor3.Text = "Dígitos Mayor 3"
        '
        'fwiMayor2
        '
        Me.fwiMayor2.Location = New System.Drawing.Point(22, 51)
        Me.fwiMayor2.Name = "fwiMayor2"
        Me.fwiMayor2.Size = New System.Drawing.Size(160, 16)
        Me.fwiMayor2.TabIndex = 16
        Me.fwiMayor2.Text = "Dígitos Mayor 2"
        '
        'fwiMayor1
        '
        Me.fwiMayor1.Location = New System.Drawing.Point(22, 28)
        Me.fwiMayor1.Name = "fwiMayor1"
        Me.fwiMayor1.Size = New System.Drawing.Size(160, 16)
        Me.fwiMayor1.TabIndex = 15
        Me.fwiMayor1.Text = "Dígitos Mayor 1"
        '
        'FraCuentas
        '
        Me.FraCuentas.Controls.Add(Me.lblfwiCuentaDesde)
        Me.FraCuentas.Controls.Add(Me.lblcfwiCuentaDesde)
        Me.FraCuentas.Controls.Add(Me.fwiCuentaDesde)
        Me.FraCuentas.Controls.Add(Me.lblfwiCuentaHasta)
        Me.FraCuentas.Controls.Add(Me.lblcfwiCuentaHasta)
        Me.FraCuentas.Controls.Add(Me.fwiCuentaHasta)
        Me.FraCuentas.Location = New System.Drawing.Point(6, 212)
        Me.FraCuentas.Name = "FraCuentas"
        Me.FraCuentas.Size = New System.Drawing.Size(352, 77)
        Me.FraCuentas.TabIndex = 41
        Me.FraCuentas.TabStop = False
        '
        'lblfwiCuentaDesde
        '
        Me.lblfwiCuentaDesde.Location = New System.Drawing.Point(7, 22)
        Me.lblfwiCuentaDesde.Name = "lblfwiCuentaDesde"
        Me.lblfwiCuentaDesde.Size = New System.Drawing.Size(88, 13)
        Me.lblfwiCuentaDesde.TabIndex = 0
        Me.lblfwiCuentaDesde.Text = "Cuenta Desde"
        '
        'lblcfwiCuentaDesde
        '
        Me.lblcfwiCuentaDesde.Location = New System.Drawing.Point(205, 22)
        Me.lblcfwiCuentaDesde.Name = "lblcfwiCuentaDesde"
        Me.lblcfwiCuentaDesde.Size = New System.Drawing.Size(139, 21)
        Me.lblcfwiCuentaDesde.TabIndex = 1
        '
        'fwiCuentaDesde
        '
        Me.fwiCuentaDesde.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCContable", Me.lblcfwiCuentaDesde)})
        Me.fwiCuentaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCuentaDesde.DisplayField = "IDCContable"
        Me.fwiCuentaDesde.EntityName = "PlanContable"
        Me.fwiCuentaDesde.Location = New System.Drawing.Point(93, 22)
        Me.fwiCuentaDesde.Name = "fwiCuentaDesde"
        Me.fwiCuentaDesde.SecondaryDataFields = "IDCContable"
        Me.fwiCuentaDesde.Size = New System.Drawing.Size(112, 23)
        Me.fwiCuentaDesde.TabIndex = 15
        Me.fwiCuentaDesde.ViewName = "tbPlanContable"
        '
        'lblfwiCuentaHasta
        '
        Me.lblfwiCuentaHasta.Location = New System.Drawing.Point(7, 46)
        Me.lblfwiCuentaHasta.Name = "lblfwiCuentaHasta"
        Me.lblfwiCuentaHasta.Size = New System.Drawing.Size(84, 13)
        Me.lblfwiCuentaHasta.TabIndex = 16
        Me.lblfwiCuentaHasta.Text = "Cuenta Hasta"
        '
        'lblcfwiCuentaHasta
        '
        Me.lblcfwiCuentaHasta.Location = New System.Drawing.Point(205, 46)
        Me.lblcfwiCuentaHasta.Name = "lblcfwiCuentaHasta"
        Me.lblcfwiCuentaHasta.Size = New System.Drawing.Size(139, 21)
        Me.lblcfwiCuentaHasta.TabIndex = 17
        '
        'fwiCuentaHasta
        '
        Me.fwiCuentaHasta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCContable", Me.lblcfwiCuentaHasta)})
        Me.fwiCuentaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCuentaHasta.DisplayField = "IDCContable"
        Me.fwiCuentaHasta.EntityName = "PlanContable"
        Me.fwiCuentaHasta.Location = New System.Drawing.Point(93, 46)
        Me.fwiCuentaHasta.Name = "fwiCuentaHasta"
        Me.fwiCuentaHasta.SecondaryDataFields = "IDCContable"
        Me.fwiCuentaHasta.Size = New System.Drawing.Size(112, 23)
        Me.fwiCuentaHasta.TabIndex = 33
        Me.fwiCuentaHasta.ViewName = "tbPlanContable"
        '
        'picFechas
        '
        Me.picFechas.Location = New System.Drawing.Point(8, 24)
        Me.picFechas.Name = "picFechas"
        Me.picFechas.Size = New System.Drawing.Size(342, 273)
        Me.picFechas.TabIndex = 38
        '
        'FraCGestion
        '
        Me.FraCGestion.Controls.Add(Me.lblcboCentroGestionHasta)
        Me.FraCGestion.Controls.Add(Me.cboCentroGestionHasta)
        Me.FraCGestion.Controls.Add(Me.lblcboCentroGestion)
        Me.FraCGestion.Controls.Add(Me.cboCentroGestionDesde)
        Me.FraCGestion.Location = New System.Drawing.Point(373, 3)
        Me.FraCGestion.Name = "FraCGestion"
        Me.FraCGestion.Size = New System.Drawing.Size(295, 49)
        Me.FraCGestion.TabIndex = 44
        Me.FraCGestion.TabStop = False
        Me.FraCGestion.Text = "Centro Gestión"
        '
        'lblcboCentroGestionHasta
        '
        Me.lblcboCentroGestionHasta.Location = New System.Drawing.Point(152, 23)
        Me.lblcboCentroGestionHasta.Name = "lblcboCentroGestionHasta"
        Me.lblcboCentroGestionHasta.Size = New System.Drawing.Size(39, 13)
        Me.lblcboCentroGestionHasta.TabIndex = 49
        Me.lblcboCentroGestionHasta.Text = "Hasta"
        '
        'cboCentroGestionHasta
        '
        cboCentroGestionHasta_DesignTimeLayout.LayoutString = resources.GetString("cboCentroGestionHasta_DesignTimeLayout.LayoutString")
        Me.cboCentroGestionHasta.DesignTimeLayout = cboCentroGestionHasta_DesignTimeLayout
        Me.cboCentroGestionHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cboCentroGestionHasta.EntityName = "CentroGestion"
        Me.cboCentroGestionHasta.Location = New System.Drawing.Point(196, 19)
        Me.cboCentroGestionHasta.Name = "cboCentroGestionHasta"
        Me.cboCentroGestionHasta.SecondaryDataFields = "IDCentroGestion"
        Me.cboCentroGestionHasta.SelectedIndex = -1
        Me.cboCentroGestionHasta.SelectedItem = Nothing
        Me.cboCentroGestionHasta.Size = New System.Drawing.Size(77, 21)
        Me.cboCentroGestionHasta.TabIndex = 1
        Me.cboCentroGestionHasta.ViewName = "tbMaestroCentroGestion"
        '
        'lblcboCentroGestion
        '
        Me.lblcboCentroGestion.Location = New System.Drawing.Point(23, 23)
        Me.lblcboCentroGestion.Name = "lblcboCentroGestion"
        Me.lblcboCentroGestion.Size = New System.Drawing.Size(43, 13)
        Me.lblcboCentroGestion.TabIndex = 50
        Me.lblcboCentroGestion.Text = "Desde"
        '
        'cboCentroGestionDesde
        '
        cboCentroGestionDesde_DesignTimeLayout.LayoutString = resources.GetString("cboCentroGestionDesde_DesignTimeLayout.LayoutString")
        Me.cboCentroGestionDesde.DesignTimeLayout = cboCentroGestionDesde_DesignTimeLayout
        Me.cboCentroGestionDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cboCentroGestionDesde.EntityName = "CentroGestion"
        Me.cboCentroGestionDesde.Location = New System.Drawing.Point(68, 19)
        Me.cboCentroGestionDesde.Name = "cboCentroGestionDesde"
        Me.cboCentroGestionDesde.SecondaryDataFields = "IDCentroGestion"
        Me.cboCentroGestionDesde.SelectedIndex = -1
        Me.cboCentroGestionDesde.SelectedItem = Nothing
        Me.cboCentroGestionDesde.Size = New System.Drawing.Size(77, 21)
        Me.cboCentroGestionDesde.TabIndex = 0
        Me.cboCentroGestionDesde.ViewName = "tbMaestroCentroGestion"
        '
        'frmBalanceSumasSaldos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(673, 456)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.cmbImprimir)
        Me.Controls.Add(Me.tabBalanceSumaSaldos)
        Me.Controls.Add(Me.picFechas)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBalanceSumasSaldos"
        Me.Text = "Imprimir Balance de Sumas y Saldos"
        CType(Me.tabBalanceSumaSaldos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBalanceSumaSaldos.ResumeLayout(False)
        Me.TabPagePicFechas.ResumeLayout(False)
        Me.FraCCoste.ResumeLayout(False)
        Me.FraCCoste.PerformLayout()
        CType(Me.cboCCosteH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCCosteD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraNivelAnalit5.ResumeLayout(False)
        Me.FraNivelAnalit5.PerformLayout()
        CType(Me.cboNivel5AnalitH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNivel5AnalitD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraNivelAnalit4.ResumeLayout(False)
        Me.FraNivelAnalit4.PerformLayout()
        CType(Me.cboNivel4AnalitH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNivel4AnalitD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraNivelAnalit3.ResumeLayout(False)
        Me.FraNivelAnalit3.PerformLayout()
        CType(Me.cboNivel3AnalitH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNivel3AnalitD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraNivelAnalit2.ResumeLayout(False)
        Me.FraNivelAnalit2.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.cboNivel2AnalitH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNivel2AnalitD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraNivelAnalit1.ResumeLayout(False)
        Me.FraNivelAnalit1.PerformLayout()
        CType(Me.cboNivel1AnalitH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNivel1AnalitD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFechasOpciones.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.FraPorCCoste.ResumeLayout(False)
        Me.fraEjercicioNIIF.ResumeLayout(False)
        Me.FraObra.ResumeLayout(False)
        Me.FraObra.PerformLayout()
        Me.FraPeriodo.ResumeLayout(False)
        Me.pnlOpcionesPeriodosFechas.ResumeLayout(False)
        Me.pnlMesPeriodo.ResumeLayout(False)
        Me.pnlMesPeriodo.PerformLayout()
        Me.pnlFecha.ResumeLayout(False)
        Me.pnlFecha.PerformLayout()
        Me.FraAgruparEmpresa.ResumeLayout(False)
        Me.FraFechas.ResumeLayout(False)
        Me.FraOrden.ResumeLayout(False)
        Me.FraBalances.ResumeLayout(False)
        Me.FraMonedas.ResumeLayout(False)
        Me.FraAsientosNoOficiales.ResumeLayout(False)
        Me.TabPagePicGrupos.ResumeLayout(False)
        Me.PanelGruposCuentas.ResumeLayout(False)
        Me.FraNumeros.ResumeLayout(False)
        Me.FraDigitos.ResumeLayout(False)
        Me.FraCuentas.ResumeLayout(False)
        Me.FraCuentas.PerformLayout()
        Me.FraCGestion.ResumeLayout(False)
        Me.FraCGestion.PerformLayout()
        CType(Me.cboCentroGestionHasta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCentroGestionDesde, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
