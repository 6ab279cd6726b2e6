Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class CIDiarioConsolidacionAnalitico
    Inherits Cyrinex.Expertis.Application.ERP.DiarioContable.CIDiarioContBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PanelEmpresaEjer As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cboEjercicioConsolidacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cboEmpresaConsolidacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblcboEjercicioConsolidacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcboEmpresaConsolidacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbltxtDescApunte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescApunte As Cyrinex.Expertis.Engine.UI.TextBox

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim cboEjercicioConsolidacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboEmpresaConsolidacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIDiarioConsolidacionAnalitico))
        Dim fwiIDTipoApunte_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiMoneda_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboCuentaAnalitica_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboApunteAnalitico_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiTipoGeneracion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.PanelEmpresaEjer = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cboEjercicioConsolidacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboEmpresaConsolidacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcboEjercicioConsolidacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcboEmpresaConsolidacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lbltxtDescApunte = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescApunte = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.PanelAnalitica = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrameAnalitica = New Cyrinex.Expertis.Engine.UI.Frame
        Me.advCentroGHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lbladvCentroGHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCentroGDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advCentroHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lbladvCentroHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCentroDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cboApunteAnalitico = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboCuentaAnalitica = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lbladvCentroDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lbladvCentroGDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcboApunteAnalitico = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcboCuentaAnalitica = New Cyrinex.Expertis.Engine.UI.Label
        Me.PanelObra = New Cyrinex.Expertis.Engine.UI.Panel
        Me.advIDObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lbladvIDObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.PanelCuentaAsiento.suspendlayout()
        CType(Me.tbsEjercicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTipoAutoMoneda.suspendlayout()
        CType(Me.fwiTipoGeneracion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiIDTipoApunte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiMoneda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDescApunte.suspendlayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.PanelEmpresaEjer.suspendlayout()
        CType(Me.cboEjercicioConsolidacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEmpresaConsolidacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAnalitica.suspendlayout()
        CType(Me.cboApunteAnalitico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCuentaAnalitica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelObra.suspendlayout()
        Me.SuspendLayout()
        '
        'PanelCuentaAsiento
        '
        Me.PanelCuentaAsiento.Size = New System.Drawing.Size(364, 146)
        '
        'fwiCuentaHasta
        '
        Me.fwiCuentaHasta.Location = New System.Drawing.Point(95, 64)
        Me.fwiCuentaHasta.Size = New System.Drawing.Size(85, 23)
        '
        'lblfwiAsientoHasta
        '
        Me.lblfwiAsientoHasta.Location = New System.Drawing.Point(182, 68)
        '
        'fwiAsientoHasta
        '
        Me.fwiAsientoHasta.Location = New System.Drawing.Point(276, 64)
        Me.fwiAsientoHasta.Size = New System.Drawing.Size(85, 21)
        '
        'lblfwiImpApunteHasta
        '
        Me.lblfwiImpApunteHasta.Location = New System.Drawing.Point(183, 122)
        '
        'fwiImpApunteHasta
        '
        Me.fwiImpApunteHasta.Location = New System.Drawing.Point(277, 118)
        Me.fwiImpApunteHasta.Size = New System.Drawing.Size(85, 21)
        '
        'lblfwiImpApunteDesde
        '
        Me.lblfwiImpApunteDesde.Location = New System.Drawing.Point(182, 96)
        '
        'fwiImpApunteDesde
        '
        Me.fwiImpApunteDesde.Location = New System.Drawing.Point(276, 92)
        Me.fwiImpApunteDesde.Size = New System.Drawing.Size(85, 21)
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.Location = New System.Drawing.Point(95, 92)
        Me.fwiFechaDesde.Size = New System.Drawing.Size(85, 21)
        '
        'fwiCuentaDesde
        '
        Me.fwiCuentaDesde.Location = New System.Drawing.Point(95, 38)
        Me.fwiCuentaDesde.Size = New System.Drawing.Size(85, 23)
        '
        'lblfwiAsientoDesde
        '
        Me.lblfwiAsientoDesde.Location = New System.Drawing.Point(182, 42)
        '
        'fwiAsientoDesde
        '
        Me.fwiAsientoDesde.Location = New System.Drawing.Point(276, 38)
        Me.fwiAsientoDesde.Size = New System.Drawing.Size(85, 21)
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.Location = New System.Drawing.Point(95, 118)
        Me.fwiFechaHasta.Size = New System.Drawing.Size(85, 21)
        '
        'tbsEjercicio
        '
        Me.tbsEjercicio.Size = New System.Drawing.Size(728, 24)
        '
        'PanelTipoAutoMoneda
        '
        Me.PanelTipoAutoMoneda.Location = New System.Drawing.Point(368, 86)
        Me.PanelTipoAutoMoneda.Size = New System.Drawing.Size(125, 77)
        '
        'fwiTipoGeneracion
        '
        fwiTipoGeneracion_DesignTimeLayout.LayoutString = resources.GetString("fwiTipoGeneracion_DesignTimeLayout.LayoutString")
        Me.fwiTipoGeneracion.DesignTimeLayout = fwiTipoGeneracion_DesignTimeLayout
        Me.fwiTipoGeneracion.Location = New System.Drawing.Point(74, 28)
        Me.fwiTipoGeneracion.Size = New System.Drawing.Size(48, 21)
        '
        'fwiIDTipoApunte
        '
        fwiIDTipoApunte_DesignTimeLayout.LayoutString = resources.GetString("fwiIDTipoApunte_DesignTimeLayout.LayoutString")
        Me.fwiIDTipoApunte.DesignTimeLayout = fwiIDTipoApunte_DesignTimeLayout
        Me.fwiIDTipoApunte.Location = New System.Drawing.Point(74, 4)
        Me.fwiIDTipoApunte.Size = New System.Drawing.Size(48, 21)
        '
        'fwiMoneda
        '
        fwiMoneda_DesignTimeLayout.LayoutString = resources.GetString("fwiMoneda_DesignTimeLayout.LayoutString")
        Me.fwiMoneda.DesignTimeLayout = fwiMoneda_DesignTimeLayout
        Me.fwiMoneda.Location = New System.Drawing.Point(74, 52)
        Me.fwiMoneda.Size = New System.Drawing.Size(48, 21)
        '
        'ChkLimitarResul
        '
        Me.ChkLimitarResul.Size = New System.Drawing.Size(189, 16)
        '
        'PanelDescApunte
        '
        Me.PanelDescApunte.Location = New System.Drawing.Point(495, 135)
        Me.PanelDescApunte.Size = New System.Drawing.Size(228, 26)
        '
        'ChkNoMostrarValorCero
        '
        Me.ChkNoMostrarValorCero.Location = New System.Drawing.Point(236, 14)
        Me.ChkNoMostrarValorCero.Size = New System.Drawing.Size(122, 16)
        '
        'fwiDescApunte
        '
        Me.fwiDescApunte.Location = New System.Drawing.Point(47, 3)
        Me.fwiDescApunte.Size = New System.Drawing.Size(176, 21)
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.PanelEmpresaEjer)
        Me.FilterPanel.Controls.Add(Me.PanelObra)
        Me.FilterPanel.Controls.Add(Me.PanelAnalitica)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 240)
        Me.FilterPanel.Size = New System.Drawing.Size(728, 171)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(728, 240)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.Size = New System.Drawing.Size(728, 202)
        Me.Grid.ViewName = "vCTLCIDiarioContConsolidacionAnalitico"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(356, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(728, 411)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(728, 411)
        '
        'PanelEmpresaEjer
        '
        Me.PanelEmpresaEjer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEmpresaEjer.Controls.Add(Me.cboEjercicioConsolidacion)
        Me.PanelEmpresaEjer.Controls.Add(Me.cboEmpresaConsolidacion)
        Me.PanelEmpresaEjer.Controls.Add(Me.lblcboEjercicioConsolidacion)
        Me.PanelEmpresaEjer.Controls.Add(Me.lblcboEmpresaConsolidacion)
        Me.PanelEmpresaEjer.Location = New System.Drawing.Point(572, 81)
        Me.PanelEmpresaEjer.Name = "PanelEmpresaEjer"
        Me.PanelEmpresaEjer.Size = New System.Drawing.Size(152, 49)
        Me.PanelEmpresaEjer.TabIndex = 72
        '
        'cboEjercicioConsolidacion
        '
        cboEjercicioConsolidacion_DesignTimeLayout.LayoutString = resources.GetString("cboEjercicioConsolidacion_DesignTimeLayout.LayoutString")
        Me.cboEjercicioConsolidacion.DesignTimeLayout = cboEjercicioConsolidacion_DesignTimeLayout
        Me.cboEjercicioConsolidacion.DisabledBackColor = System.Drawing.Color.White
        Me.cboEjercicioConsolidacion.DisplayMember = "IDEjercicioConsolidacion"
        Me.cboEjercicioConsolidacion.EntityName = "Consolidacion"
        Me.cboEjercicioConsolidacion.Location = New System.Drawing.Point(57, 26)
        Me.cboEjercicioConsolidacion.Name = "cboEjercicioConsolidacion"
        Me.cboEjercicioConsolidacion.SecondaryDataFields = "IDEjercicioConsolidacion"
        Me.cboEjercicioConsolidacion.SelectedIndex = -1
        Me.cboEjercicioConsolidacion.SelectedItem = Nothing
        Me.cboEjercicioConsolidacion.Size = New System.Drawing.Size(92, 21)
        Me.cboEjercicioConsolidacion.TabIndex = 49
        Me.cboEjercicioConsolidacion.ValueMember = "IDEjercicioConsolidacion"
        Me.cboEjercicioConsolidacion.ViewName = "frmDiarioConsEjerEmpresasConsolidacion"
        '
        'cboEmpresaConsolidacion
        '
        cboEmpresaConsolidacion_DesignTimeLayout.LayoutString = resources.GetString("cboEmpresaConsolidacion_DesignTimeLayout.LayoutString")
        Me.cboEmpresaConsolidacion.DesignTimeLayout = cboEmpresaConsolidacion_DesignTimeLayout
        Me.cboEmpresaConsolidacion.DisabledBackColor = System.Drawing.Color.White
        Me.cboEmpresaConsolidacion.DisplayMember = "DescEmpresaConsolidacion"
        Me.cboEmpresaConsolidacion.EntityName = "Consolidacion"
        Me.cboEmpresaConsolidacion.Location = New System.Drawing.Point(57, 2)
        Me.cboEmpresaConsolidacion.Name = "cboEmpresaConsolidacion"
        Me.cboEmpresaConsolidacion.SecondaryDataFields = "IDEmpresaConsolidacion"
        Me.cboEmpresaConsolidacion.SelectedIndex = -1
        Me.cboEmpresaConsolidacion.SelectedItem = Nothing
        Me.cboEmpresaConsolidacion.Size = New System.Drawing.Size(92, 21)
        Me.cboEmpresaConsolidacion.TabIndex = 48
        Me.cboEmpresaConsolidacion.ValueMember = "IDEmpresaConsolidacion"
        Me.cboEmpresaConsolidacion.ViewName = "frmDiarioConsEmpresasConsolidacion"
        '
        'lblcboEjercicioConsolidacion
        '
        Me.lblcboEjercicioConsolidacion.Location = New System.Drawing.Point(1, 26)
        Me.lblcboEjercicioConsolidacion.Name = "lblcboEjercicioConsolidacion"
        Me.lblcboEjercicioConsolidacion.Size = New System.Drawing.Size(55, 13)
        Me.lblcboEjercicioConsolidacion.TabIndex = 47
        Me.lblcboEjercicioConsolidacion.Text = "Ejercicio"
        '
        'lblcboEmpresaConsolidacion
        '
        Me.lblcboEmpresaConsolidacion.Location = New System.Drawing.Point(1, 2)
        Me.lblcboEmpresaConsolidacion.Name = "lblcboEmpresaConsolidacion"
        Me.lblcboEmpresaConsolidacion.Size = New System.Drawing.Size(57, 13)
        Me.lblcboEmpresaConsolidacion.TabIndex = 37
        Me.lblcboEmpresaConsolidacion.Text = "Empresa"
        '
        'lbltxtDescApunte
        '
        Me.lbltxtDescApunte.Location = New System.Drawing.Point(2, 3)
        Me.lbltxtDescApunte.Name = "lbltxtDescApunte"
        Me.lbltxtDescApunte.Size = New System.Drawing.Size(36, 17)
        Me.lbltxtDescApunte.TabIndex = 63
        Me.lbltxtDescApunte.Text = "Desc."
        '
        'txtDescApunte
        '
        Me.txtDescApunte.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescApunte.Location = New System.Drawing.Point(42, 1)
        Me.txtDescApunte.Name = "txtDescApunte"
        Me.txtDescApunte.Size = New System.Drawing.Size(153, 21)
        Me.txtDescApunte.TabIndex = 64
        '
        'PanelAnalitica
        '
        Me.PanelAnalitica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelAnalitica.Controls.Add(Me.FrameAnalitica)
        Me.PanelAnalitica.Location = New System.Drawing.Point(371, 13)
        Me.PanelAnalitica.Name = "PanelAnalitica"
        Me.PanelAnalitica.Size = New System.Drawing.Size(357, 65)
        Me.PanelAnalitica.TabIndex = 80
        '
        'FrameAnalitica
        '
        Me.FrameAnalitica.Controls.Add(Me.advCentroGHasta)
        Me.FrameAnalitica.Controls.Add(Me.lbladvCentroGHasta)
        Me.FrameAnalitica.Controls.Add(Me.advCentroGDesde)
        Me.FrameAnalitica.Controls.Add(Me.advCentroHasta)
        Me.FrameAnalitica.Controls.Add(Me.lbladvCentroHasta)
        Me.FrameAnalitica.Controls.Add(Me.advCentroDesde)
        Me.FrameAnalitica.Controls.Add(Me.cboApunteAnalitico)
        Me.FrameAnalitica.Controls.Add(Me.cboCuentaAnalitica)
        Me.FrameAnalitica.Controls.Add(Me.lbladvCentroDesde)
        Me.FrameAnalitica.Controls.Add(Me.lbladvCentroGDesde)
        Me.FrameAnalitica.Controls.Add(Me.lblcboApunteAnalitico)
        Me.FrameAnalitica.Controls.Add(Me.lblcboCuentaAnalitica)
        Me.FrameAnalitica.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrameAnalitica.Location = New System.Drawing.Point(0, 0)
        Me.FrameAnalitica.Name = "FrameAnalitica"
        Me.FrameAnalitica.Size = New System.Drawing.Size(357, 65)
        Me.FrameAnalitica.TabIndex = 58
        Me.FrameAnalitica.TabStop = False
        '
        'advCentroGHasta
        '
        Me.advCentroGHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advCentroGHasta.EntityName = "CentroGestion"
        Me.advCentroGHasta.Location = New System.Drawing.Point(298, 38)
        Me.advCentroGHasta.Name = "advCentroGHasta"
        Me.advCentroGHasta.PrimaryDataFields = "IDCentroGestion"
        Me.advCentroGHasta.SecondaryDataFields = "IDCentroGestion"
        Me.advCentroGHasta.Size = New System.Drawing.Size(49, 23)
        Me.advCentroGHasta.TabIndex = 65
        Me.advCentroGHasta.ViewName = "tbMaestroCentroGestion"
        '
        'lbladvCentroGHasta
        '
        Me.lbladvCentroGHasta.Location = New System.Drawing.Point(284, 40)
        Me.lbladvCentroGHasta.Name = "lbladvCentroGHasta"
        Me.lbladvCentroGHasta.Size = New System.Drawing.Size(16, 13)
        Me.lbladvCentroGHasta.TabIndex = 64
        Me.lbladvCentroGHasta.Text = "<"
        '
        'advCentroGDesde
        '
        Me.advCentroGDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advCentroGDesde.EntityName = "CentroGestion"
        Me.advCentroGDesde.Location = New System.Drawing.Point(231, 38)
        Me.advCentroGDesde.Name = "advCentroGDesde"
        Me.advCentroGDesde.PrimaryDataFields = "IDCentroGestion"
        Me.advCentroGDesde.SecondaryDataFields = "IDCentroGestion"
        Me.advCentroGDesde.Size = New System.Drawing.Size(51, 23)
        Me.advCentroGDesde.TabIndex = 63
        Me.advCentroGDesde.ViewName = "tbMaestroCentroGestion"
        '
        'advCentroHasta
        '
        Me.advCentroHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advCentroHasta.EntityName = "CentroCosteAnalitica"
        Me.advCentroHasta.Location = New System.Drawing.Point(298, 14)
        Me.advCentroHasta.Name = "advCentroHasta"
        Me.advCentroHasta.PrimaryDataFields = "IDCentroCoste"
        Me.advCentroHasta.SecondaryDataFields = "IDCentroCoste"
        Me.advCentroHasta.Size = New System.Drawing.Size(49, 23)
        Me.advCentroHasta.TabIndex = 62
        Me.advCentroHasta.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'lbladvCentroHasta
        '
        Me.lbladvCentroHasta.Location = New System.Drawing.Point(284, 16)
        Me.lbladvCentroHasta.Name = "lbladvCentroHasta"
        Me.lbladvCentroHasta.Size = New System.Drawing.Size(16, 13)
        Me.lbladvCentroHasta.TabIndex = 61
        Me.lbladvCentroHasta.Text = "<"
        '
        'advCentroDesde
        '
        Me.advCentroDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advCentroDesde.EntityName = "CentroCosteAnalitica"
        Me.advCentroDesde.Location = New System.Drawing.Point(231, 14)
        Me.advCentroDesde.Name = "advCentroDesde"
        Me.advCentroDesde.PrimaryDataFields = "IDCentroCoste"
        Me.advCentroDesde.SecondaryDataFields = "IDCentroCoste"
        Me.advCentroDesde.Size = New System.Drawing.Size(51, 23)
        Me.advCentroDesde.TabIndex = 60
        Me.advCentroDesde.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'cboApunteAnalitico
        '
        cboApunteAnalitico_DesignTimeLayout.LayoutString = resources.GetString("cboApunteAnalitico_DesignTimeLayout.LayoutString")
        Me.cboApunteAnalitico.DesignTimeLayout = cboApunteAnalitico_DesignTimeLayout
        Me.cboApunteAnalitico.DisabledBackColor = System.Drawing.Color.White
        Me.cboApunteAnalitico.Location = New System.Drawing.Point(79, 38)
        Me.cboApunteAnalitico.Name = "cboApunteAnalitico"
        Me.cboApunteAnalitico.SelectedIndex = -1
        Me.cboApunteAnalitico.SelectedItem = Nothing
        Me.cboApunteAnalitico.Size = New System.Drawing.Size(71, 21)
        Me.cboApunteAnalitico.TabIndex = 58
        '
        'cboCuentaAnalitica
        '
        cboCuentaAnalitica_DesignTimeLayout.LayoutString = resources.GetString("cboCuentaAnalitica_DesignTimeLayout.LayoutString")
        Me.cboCuentaAnalitica.DesignTimeLayout = cboCuentaAnalitica_DesignTimeLayout
        Me.cboCuentaAnalitica.DisabledBackColor = System.Drawing.Color.White
        Me.cboCuentaAnalitica.Location = New System.Drawing.Point(79, 14)
        Me.cboCuentaAnalitica.Name = "cboCuentaAnalitica"
        Me.cboCuentaAnalitica.SelectedIndex = -1
        Me.cboCuentaAnalitica.SelectedItem = Nothing
        Me.cboCuentaAnalitica.Size = New System.Drawing.Size(71, 21)
        Me.cboCuentaAnalitica.TabIndex = 56
        '
        'lbladvCentroDesde
        '
        Me.lbladvCentroDesde.Location = New System.Drawing.Point(159, 16)
        Me.lbladvCentroDesde.Name = "lbladvCentroDesde"
        Me.lbladvCentroDesde.Size = New System.Drawing.Size(59, 13)
        Me.lbladvCentroDesde.TabIndex = 55
        Me.lbladvCentroDesde.Text = "Centro >"
        '
        'lbladvCentroGDesde
        '
        Me.lbladvCentroGDesde.Location = New System.Drawing.Point(159, 40)
        Me.lbladvCentroGDesde.Name = "lbladvCentroGDesde"
        Me.lbladvCentroGDesde.Size = New System.Drawing.Size(76, 13)
        Me.lbladvCentroGDesde.TabIndex = 54
        Me.lbladvCentroGDesde.Text = "Centro G. >"
        '
        'lblcboApunteAnalitico
        '
        Me.lblcboApunteAnalitico.Location = New System.Drawing.Point(3, 40)
        Me.lblcboApunteAnalitico.Name = "lblcboApunteAnalitico"
        Me.lblcboApunteAnalitico.Size = New System.Drawing.Size(77, 13)
        Me.lblcboApunteAnalitico.TabIndex = 53
        Me.lblcboApunteAnalitico.Text = "Apte. Analít."
        '
        'lblcboCuentaAnalitica
        '
        Me.lblcboCuentaAnalitica.Location = New System.Drawing.Point(3, 16)
        Me.lblcboCuentaAnalitica.Name = "lblcboCuentaAnalitica"
        Me.lblcboCuentaAnalitica.Size = New System.Drawing.Size(69, 13)
        Me.lblcboCuentaAnalitica.TabIndex = 52
        Me.lblcboCuentaAnalitica.Text = "C.C.Analít."
        '
        'PanelObra
        '
        Me.PanelObra.Controls.Add(Me.advIDObra)
        Me.PanelObra.Controls.Add(Me.lbladvIDObra)
        Me.PanelObra.Location = New System.Drawing.Point(495, 81)
        Me.PanelObra.Name = "PanelObra"
        Me.PanelObra.Size = New System.Drawing.Size(73, 48)
        Me.PanelObra.TabIndex = 81
        '
        'advIDObra
        '
        Me.advIDObra.DisabledBackColor = System.Drawing.Color.White
        Me.advIDObra.DisplayField = "NObra"
        Me.advIDObra.EntityName = "ObraCabecera"
        Me.advIDObra.Location = New System.Drawing.Point(3, 24)
        Me.advIDObra.Name = "advIDObra"
        Me.advIDObra.PrimaryDataFields = "IDObra"
        Me.advIDObra.SecondaryDataFields = "IDObra"
        Me.advIDObra.Size = New System.Drawing.Size(65, 23)
        Me.advIDObra.TabIndex = 52
        Me.advIDObra.ViewName = "tbObraCabecera"
        '
        'lbladvIDObra
        '
        Me.lbladvIDObra.Location = New System.Drawing.Point(3, 2)
        Me.lbladvIDObra.Name = "lbladvIDObra"
        Me.lbladvIDObra.Size = New System.Drawing.Size(35, 13)
        Me.lbladvIDObra.TabIndex = 50
        Me.lbladvIDObra.Text = "Obra"
        '
        'CIDiarioConsolidacionAnalitico
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(736, 499)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "CIDiarioConsolidacionAnalitico"
        Me.ViewName = "vCTLCIDiarioContConsolidacionAnalitico"
        Me.PanelCuentaAsiento.ResumeLayout(False)
        Me.PanelCuentaAsiento.PerformLayout()
        CType(Me.tbsEjercicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTipoAutoMoneda.ResumeLayout(False)
        Me.PanelTipoAutoMoneda.PerformLayout()
        CType(Me.fwiTipoGeneracion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiIDTipoApunte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiMoneda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDescApunte.ResumeLayout(False)
        Me.PanelDescApunte.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.PanelEmpresaEjer.ResumeLayout(False)
        Me.PanelEmpresaEjer.PerformLayout()
        CType(Me.cboEjercicioConsolidacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEmpresaConsolidacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAnalitica.ResumeLayout(False)
        CType(Me.cboApunteAnalitico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCuentaAnalitica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelObra.ResumeLayout(False)
        Me.PanelObra.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelAnalitica As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrameAnalitica As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PanelObra As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents advCentroGHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lbladvCentroGHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCentroGDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advCentroHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lbladvCentroHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCentroDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cboApunteAnalitico As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cboCuentaAnalitica As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lbladvCentroDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbladvCentroGDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcboApunteAnalitico As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcboCuentaAnalitica As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lbladvIDObra As Cyrinex.Expertis.Engine.UI.Label

End Class
End Namespace
