<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIBdgSilicieConsultaAsientos
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim cboClave_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIBdgSilicieConsultaAsientos))
        Dim cboCodigoEpigrafe_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboEpigrafe_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboTipoMovimiento_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboTipoAsiento_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboSynolor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdAlcohol_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdAlmacen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdHidrocarburo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdTabaco_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FilterPanel = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtRefProducto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtCodigoNC = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cboClave = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboCodigoEpigrafe = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboEpigrafe = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtNumRefInterno = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtNumAsiento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtNumJustificante = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cboTipoMovimiento = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboTipoAsiento = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.clbFechaPresentacionDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaRegistroDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaPresentacionHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaRegistroHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaMovimientoHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaMovimientoDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaPresentacionHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaPresentacionDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaRegistroHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaRegistroDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaMovimientoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaMovimientoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoAsiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNumRefInterno = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNumAsiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNumJustificante = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoMovimiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRefProducto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCodigoNC = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblClave = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCodigoEpigrafe = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEpigrafe = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.advIDModelo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDModelo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboSynolor = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblSYNOLOR = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNif = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNif = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlModoPruebas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblModoPruebas = New Cyrinex.Expertis.Engine.UI.Label
        Me.tabAsientos = New Cyrinex.Expertis.Engine.UI.Tab
        Me.tabPageAlcohol = New Janus.Windows.UI.Tab.UITabPage
        Me.grdAlcohol = New Cyrinex.Expertis.Engine.UI.Grid
        Me.tabPageAlmacen = New Janus.Windows.UI.Tab.UITabPage
        Me.grdAlmacen = New Cyrinex.Expertis.Engine.UI.Grid
        Me.tabPageHidrocarburo = New Janus.Windows.UI.Tab.UITabPage
        Me.grdHidrocarburo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.tabPageTabaco = New Janus.Windows.UI.Tab.UITabPage
        Me.grdTabaco = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FilterPanel.SuspendLayout()
        CType(Me.cboClave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCodigoEpigrafe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEpigrafe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTipoMovimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTipoAsiento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCabecera.SuspendLayout()
        CType(Me.cboSynolor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlModoPruebas.SuspendLayout()
        CType(Me.tabAsientos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAsientos.SuspendLayout()
        Me.tabPageAlcohol.SuspendLayout()
        CType(Me.grdAlcohol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPageAlmacen.SuspendLayout()
        CType(Me.grdAlmacen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPageHidrocarburo.SuspendLayout()
        CType(Me.grdHidrocarburo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPageTabaco.SuspendLayout()
        CType(Me.grdTabaco, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.MainPanel.Controls.Add(Me.tabAsientos)
        Me.MainPanel.Controls.Add(Me.pnlCabecera)
        Me.MainPanel.Controls.Add(Me.pnlModoPruebas)
        Me.MainPanel.Controls.Add(Me.FilterPanel)
        Me.MainPanel.Size = New System.Drawing.Size(699, 436)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(699, 436)
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.txtRefProducto)
        Me.FilterPanel.Controls.Add(Me.txtCodigoNC)
        Me.FilterPanel.Controls.Add(Me.cboClave)
        Me.FilterPanel.Controls.Add(Me.cboCodigoEpigrafe)
        Me.FilterPanel.Controls.Add(Me.cboEpigrafe)
        Me.FilterPanel.Controls.Add(Me.txtNumRefInterno)
        Me.FilterPanel.Controls.Add(Me.txtNumAsiento)
        Me.FilterPanel.Controls.Add(Me.txtNumJustificante)
        Me.FilterPanel.Controls.Add(Me.cboTipoMovimiento)
        Me.FilterPanel.Controls.Add(Me.cboTipoAsiento)
        Me.FilterPanel.Controls.Add(Me.clbFechaPresentacionDesde)
        Me.FilterPanel.Controls.Add(Me.clbFechaRegistroDesde)
        Me.FilterPanel.Controls.Add(Me.clbFechaPresentacionHasta)
        Me.FilterPanel.Controls.Add(Me.clbFechaRegistroHasta)
        Me.FilterPanel.Controls.Add(Me.clbFechaMovimientoHasta)
        Me.FilterPanel.Controls.Add(Me.clbFechaMovimientoDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaPresentacionHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaPresentacionDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaRegistroHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaRegistroDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaMovimientoHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaMovimientoDesde)
        Me.FilterPanel.Controls.Add(Me.lblTipoAsiento)
        Me.FilterPanel.Controls.Add(Me.lblNumRefInterno)
        Me.FilterPanel.Controls.Add(Me.lblNumAsiento)
        Me.FilterPanel.Controls.Add(Me.lblNumJustificante)
        Me.FilterPanel.Controls.Add(Me.lblTipoMovimiento)
        Me.FilterPanel.Controls.Add(Me.lblRefProducto)
        Me.FilterPanel.Controls.Add(Me.lblCodigoNC)
        Me.FilterPanel.Controls.Add(Me.lblClave)
        Me.FilterPanel.Controls.Add(Me.lblCodigoEpigrafe)
        Me.FilterPanel.Controls.Add(Me.lblEpigrafe)
        Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FilterPanel.Location = New System.Drawing.Point(0, 294)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(699, 142)
        Me.FilterPanel.TabIndex = 0
        Me.FilterPanel.TabStop = False
        Me.FilterPanel.Text = "Criterios de Selección"
        '
        'txtRefProducto
        '
        Me.txtRefProducto.DisabledBackColor = System.Drawing.Color.White
        Me.txtRefProducto.Location = New System.Drawing.Point(121, 91)
        Me.txtRefProducto.Name = "txtRefProducto"
        Me.txtRefProducto.Size = New System.Drawing.Size(185, 21)
        Me.txtRefProducto.TabIndex = 45
        '
        'txtCodigoNC
        '
        Me.txtCodigoNC.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodigoNC.Location = New System.Drawing.Point(398, 91)
        Me.txtCodigoNC.Name = "txtCodigoNC"
        Me.txtCodigoNC.Size = New System.Drawing.Size(80, 21)
        Me.txtCodigoNC.TabIndex = 55
        '
        'cboClave
        '
        cboClave_DesignTimeLayout.LayoutString = resources.GetString("cboClave_DesignTimeLayout.LayoutString")
        Me.cboClave.DesignTimeLayout = cboClave_DesignTimeLayout
        Me.cboClave.DisabledBackColor = System.Drawing.Color.White
        Me.cboClave.Location = New System.Drawing.Point(398, 67)
        Me.cboClave.Name = "cboClave"
        Me.cboClave.SelectedIndex = -1
        Me.cboClave.SelectedItem = Nothing
        Me.cboClave.Size = New System.Drawing.Size(80, 21)
        Me.cboClave.TabIndex = 53
        Me.cboClave.ValueMember = "IDCodigo"
        '
        'cboCodigoEpigrafe
        '
        cboCodigoEpigrafe_DesignTimeLayout.LayoutString = resources.GetString("cboCodigoEpigrafe_DesignTimeLayout.LayoutString")
        Me.cboCodigoEpigrafe.DesignTimeLayout = cboCodigoEpigrafe_DesignTimeLayout
        Me.cboCodigoEpigrafe.DisabledBackColor = System.Drawing.Color.White
        Me.cboCodigoEpigrafe.Location = New System.Drawing.Point(398, 42)
        Me.cboCodigoEpigrafe.Name = "cboCodigoEpigrafe"
        Me.cboCodigoEpigrafe.SelectedIndex = -1
        Me.cboCodigoEpigrafe.SelectedItem = Nothing
        Me.cboCodigoEpigrafe.Size = New System.Drawing.Size(80, 21)
        Me.cboCodigoEpigrafe.TabIndex = 51
        '
        'cboEpigrafe
        '
        cboEpigrafe_DesignTimeLayout.LayoutString = resources.GetString("cboEpigrafe_DesignTimeLayout.LayoutString")
        Me.cboEpigrafe.DesignTimeLayout = cboEpigrafe_DesignTimeLayout
        Me.cboEpigrafe.DisabledBackColor = System.Drawing.Color.White
        Me.cboEpigrafe.Location = New System.Drawing.Point(398, 17)
        Me.cboEpigrafe.Name = "cboEpigrafe"
        Me.cboEpigrafe.SelectedIndex = -1
        Me.cboEpigrafe.SelectedItem = Nothing
        Me.cboEpigrafe.Size = New System.Drawing.Size(80, 21)
        Me.cboEpigrafe.TabIndex = 49
        '
        'txtNumRefInterno
        '
        Me.txtNumRefInterno.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumRefInterno.Location = New System.Drawing.Point(597, 67)
        Me.txtNumRefInterno.Name = "txtNumRefInterno"
        Me.txtNumRefInterno.Size = New System.Drawing.Size(80, 21)
        Me.txtNumRefInterno.TabIndex = 61
        '
        'txtNumAsiento
        '
        Me.txtNumAsiento.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumAsiento.Location = New System.Drawing.Point(121, 116)
        Me.txtNumAsiento.Name = "txtNumAsiento"
        Me.txtNumAsiento.Size = New System.Drawing.Size(185, 21)
        Me.txtNumAsiento.TabIndex = 47
        '
        'txtNumJustificante
        '
        Me.txtNumJustificante.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumJustificante.Location = New System.Drawing.Point(597, 42)
        Me.txtNumJustificante.Name = "txtNumJustificante"
        Me.txtNumJustificante.Size = New System.Drawing.Size(80, 21)
        Me.txtNumJustificante.TabIndex = 59
        '
        'cboTipoMovimiento
        '
        cboTipoMovimiento_DesignTimeLayout.LayoutString = resources.GetString("cboTipoMovimiento_DesignTimeLayout.LayoutString")
        Me.cboTipoMovimiento.DesignTimeLayout = cboTipoMovimiento_DesignTimeLayout
        Me.cboTipoMovimiento.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoMovimiento.Location = New System.Drawing.Point(597, 17)
        Me.cboTipoMovimiento.Name = "cboTipoMovimiento"
        Me.cboTipoMovimiento.SelectedIndex = -1
        Me.cboTipoMovimiento.SelectedItem = Nothing
        Me.cboTipoMovimiento.Size = New System.Drawing.Size(80, 21)
        Me.cboTipoMovimiento.TabIndex = 57
        Me.cboTipoMovimiento.ValueMember = "IDCodigo"
        '
        'cboTipoAsiento
        '
        cboTipoAsiento_DesignTimeLayout.LayoutString = resources.GetString("cboTipoAsiento_DesignTimeLayout.LayoutString")
        Me.cboTipoAsiento.DesignTimeLayout = cboTipoAsiento_DesignTimeLayout
        Me.cboTipoAsiento.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoAsiento.Location = New System.Drawing.Point(597, 91)
        Me.cboTipoAsiento.Name = "cboTipoAsiento"
        Me.cboTipoAsiento.SelectedIndex = -1
        Me.cboTipoAsiento.SelectedItem = Nothing
        Me.cboTipoAsiento.Size = New System.Drawing.Size(80, 21)
        Me.cboTipoAsiento.TabIndex = 63
        Me.cboTipoAsiento.ValueMember = "IDCodigo"
        '
        'clbFechaPresentacionDesde
        '
        Me.clbFechaPresentacionDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaPresentacionDesde.Location = New System.Drawing.Point(121, 67)
        Me.clbFechaPresentacionDesde.Name = "clbFechaPresentacionDesde"
        Me.clbFechaPresentacionDesde.Size = New System.Drawing.Size(75, 21)
        Me.clbFechaPresentacionDesde.TabIndex = 41
        '
        'clbFechaRegistroDesde
        '
        Me.clbFechaRegistroDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaRegistroDesde.Location = New System.Drawing.Point(121, 42)
        Me.clbFechaRegistroDesde.Name = "clbFechaRegistroDesde"
        Me.clbFechaRegistroDesde.Size = New System.Drawing.Size(75, 21)
        Me.clbFechaRegistroDesde.TabIndex = 37
        '
        'clbFechaPresentacionHasta
        '
        Me.clbFechaPresentacionHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaPresentacionHasta.Location = New System.Drawing.Point(231, 67)
        Me.clbFechaPresentacionHasta.Name = "clbFechaPresentacionHasta"
        Me.clbFechaPresentacionHasta.Size = New System.Drawing.Size(75, 21)
        Me.clbFechaPresentacionHasta.TabIndex = 43
        '
        'clbFechaRegistroHasta
        '
        Me.clbFechaRegistroHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaRegistroHasta.Location = New System.Drawing.Point(231, 42)
        Me.clbFechaRegistroHasta.Name = "clbFechaRegistroHasta"
        Me.clbFechaRegistroHasta.Size = New System.Drawing.Size(75, 21)
        Me.clbFechaRegistroHasta.TabIndex = 39
        '
        'clbFechaMovimientoHasta
        '
        Me.clbFechaMovimientoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaMovimientoHasta.Location = New System.Drawing.Point(231, 17)
        Me.clbFechaMovimientoHasta.Name = "clbFechaMovimientoHasta"
        Me.clbFechaMovimientoHasta.Size = New System.Drawing.Size(75, 21)
        Me.clbFechaMovimientoHasta.TabIndex = 35
        '
        'clbFechaMovimientoDesde
        '
        Me.clbFechaMovimientoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaMovimientoDesde.Location = New System.Drawing.Point(121, 17)
        Me.clbFechaMovimientoDesde.Name = "clbFechaMovimientoDesde"
        Me.clbFechaMovimientoDesde.Size = New System.Drawing.Size(75, 21)
        Me.clbFechaMovimientoDesde.TabIndex = 33
        '
        'lblFechaPresentacionHasta
        '
        Me.lblFechaPresentacionHasta.Location = New System.Drawing.Point(197, 71)
        Me.lblFechaPresentacionHasta.Name = "lblFechaPresentacionHasta"
        Me.lblFechaPresentacionHasta.Size = New System.Drawing.Size(38, 13)
        Me.lblFechaPresentacionHasta.TabIndex = 42
        Me.lblFechaPresentacionHasta.Text = "hasta"
        '
        'lblFechaPresentacionDesde
        '
        Me.lblFechaPresentacionDesde.Location = New System.Drawing.Point(8, 71)
        Me.lblFechaPresentacionDesde.Name = "lblFechaPresentacionDesde"
        Me.lblFechaPresentacionDesde.Size = New System.Drawing.Size(118, 13)
        Me.lblFechaPresentacionDesde.TabIndex = 40
        Me.lblFechaPresentacionDesde.Text = "Presentación desde"
        '
        'lblFechaRegistroHasta
        '
        Me.lblFechaRegistroHasta.Location = New System.Drawing.Point(197, 46)
        Me.lblFechaRegistroHasta.Name = "lblFechaRegistroHasta"
        Me.lblFechaRegistroHasta.Size = New System.Drawing.Size(38, 13)
        Me.lblFechaRegistroHasta.TabIndex = 38
        Me.lblFechaRegistroHasta.Text = "hasta"
        '
        'lblFechaRegistroDesde
        '
        Me.lblFechaRegistroDesde.Location = New System.Drawing.Point(8, 46)
        Me.lblFechaRegistroDesde.Name = "lblFechaRegistroDesde"
        Me.lblFechaRegistroDesde.Size = New System.Drawing.Size(92, 13)
        Me.lblFechaRegistroDesde.TabIndex = 36
        Me.lblFechaRegistroDesde.Text = "Registro desde"
        '
        'lblFechaMovimientoHasta
        '
        Me.lblFechaMovimientoHasta.Location = New System.Drawing.Point(197, 21)
        Me.lblFechaMovimientoHasta.Name = "lblFechaMovimientoHasta"
        Me.lblFechaMovimientoHasta.Size = New System.Drawing.Size(38, 13)
        Me.lblFechaMovimientoHasta.TabIndex = 34
        Me.lblFechaMovimientoHasta.Text = "hasta"
        '
        'lblFechaMovimientoDesde
        '
        Me.lblFechaMovimientoDesde.Location = New System.Drawing.Point(8, 21)
        Me.lblFechaMovimientoDesde.Name = "lblFechaMovimientoDesde"
        Me.lblFechaMovimientoDesde.Size = New System.Drawing.Size(110, 13)
        Me.lblFechaMovimientoDesde.TabIndex = 32
        Me.lblFechaMovimientoDesde.Text = "Movimiento desde"
        '
        'lblTipoAsiento
        '
        Me.lblTipoAsiento.Location = New System.Drawing.Point(491, 95)
        Me.lblTipoAsiento.Name = "lblTipoAsiento"
        Me.lblTipoAsiento.Size = New System.Drawing.Size(77, 13)
        Me.lblTipoAsiento.TabIndex = 62
        Me.lblTipoAsiento.Text = "Tipo Asiento"
        '
        'lblNumRefInterno
        '
        Me.lblNumRefInterno.Location = New System.Drawing.Point(491, 71)
        Me.lblNumRefInterno.Name = "lblNumRefInterno"
        Me.lblNumRefInterno.Size = New System.Drawing.Size(109, 13)
        Me.lblNumRefInterno.TabIndex = 60
        Me.lblNumRefInterno.Text = "Núm. Ref. Interno"
        '
        'lblNumAsiento
        '
        Me.lblNumAsiento.Location = New System.Drawing.Point(8, 120)
        Me.lblNumAsiento.Name = "lblNumAsiento"
        Me.lblNumAsiento.Size = New System.Drawing.Size(83, 13)
        Me.lblNumAsiento.TabIndex = 46
        Me.lblNumAsiento.Text = "Núm. Asiento"
        '
        'lblNumJustificante
        '
        Me.lblNumJustificante.Location = New System.Drawing.Point(491, 46)
        Me.lblNumJustificante.Name = "lblNumJustificante"
        Me.lblNumJustificante.Size = New System.Drawing.Size(104, 13)
        Me.lblNumJustificante.TabIndex = 58
        Me.lblNumJustificante.Text = "Núm. Justificante"
        '
        'lblTipoMovimiento
        '
        Me.lblTipoMovimiento.Location = New System.Drawing.Point(491, 21)
        Me.lblTipoMovimiento.Name = "lblTipoMovimiento"
        Me.lblTipoMovimiento.Size = New System.Drawing.Size(100, 13)
        Me.lblTipoMovimiento.TabIndex = 56
        Me.lblTipoMovimiento.Text = "Tipo Movimiento"
        '
        'lblRefProducto
        '
        Me.lblRefProducto.Location = New System.Drawing.Point(8, 95)
        Me.lblRefProducto.Name = "lblRefProducto"
        Me.lblRefProducto.Size = New System.Drawing.Size(83, 13)
        Me.lblRefProducto.TabIndex = 44
        Me.lblRefProducto.Text = "Ref. Producto"
        '
        'lblCodigoNC
        '
        Me.lblCodigoNC.Location = New System.Drawing.Point(319, 95)
        Me.lblCodigoNC.Name = "lblCodigoNC"
        Me.lblCodigoNC.Size = New System.Drawing.Size(68, 13)
        Me.lblCodigoNC.TabIndex = 54
        Me.lblCodigoNC.Text = "Código NC"
        '
        'lblClave
        '
        Me.lblClave.Location = New System.Drawing.Point(319, 71)
        Me.lblClave.Name = "lblClave"
        Me.lblClave.Size = New System.Drawing.Size(40, 13)
        Me.lblClave.TabIndex = 52
        Me.lblClave.Text = "Clave"
        '
        'lblCodigoEpigrafe
        '
        Me.lblCodigoEpigrafe.Location = New System.Drawing.Point(319, 46)
        Me.lblCodigoEpigrafe.Name = "lblCodigoEpigrafe"
        Me.lblCodigoEpigrafe.Size = New System.Drawing.Size(85, 13)
        Me.lblCodigoEpigrafe.TabIndex = 50
        Me.lblCodigoEpigrafe.Text = "Cód. Epígrafe"
        '
        'lblEpigrafe
        '
        Me.lblEpigrafe.Location = New System.Drawing.Point(319, 21)
        Me.lblEpigrafe.Name = "lblEpigrafe"
        Me.lblEpigrafe.Size = New System.Drawing.Size(54, 13)
        Me.lblEpigrafe.TabIndex = 48
        Me.lblEpigrafe.Text = "Epígrafe"
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.advIDModelo)
        Me.pnlCabecera.Controls.Add(Me.lblIDModelo)
        Me.pnlCabecera.Controls.Add(Me.cboSynolor)
        Me.pnlCabecera.Controls.Add(Me.lblSYNOLOR)
        Me.pnlCabecera.Controls.Add(Me.txtNif)
        Me.pnlCabecera.Controls.Add(Me.lblNif)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 30)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(699, 30)
        Me.pnlCabecera.TabIndex = 3
        '
        'advIDModelo
        '
        Me.advIDModelo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDModelo.EntityName = "BdgModelo"
        Me.advIDModelo.Location = New System.Drawing.Point(63, 3)
        Me.advIDModelo.Name = "advIDModelo"
        Me.advIDModelo.PrimaryDataFields = "IDModelo"
        Me.advIDModelo.SecondaryDataFields = "IDModelo"
        Me.advIDModelo.Size = New System.Drawing.Size(80, 23)
        Me.advIDModelo.TabIndex = 34
        '
        'lblIDModelo
        '
        Me.lblIDModelo.Location = New System.Drawing.Point(10, 8)
        Me.lblIDModelo.Name = "lblIDModelo"
        Me.lblIDModelo.Size = New System.Drawing.Size(47, 13)
        Me.lblIDModelo.TabIndex = 35
        Me.lblIDModelo.Text = "Modelo"
        '
        'cboSynolor
        '
        cboSynolor_DesignTimeLayout.LayoutString = resources.GetString("cboSynolor_DesignTimeLayout.LayoutString")
        Me.cboSynolor.DesignTimeLayout = cboSynolor_DesignTimeLayout
        Me.cboSynolor.DisabledBackColor = System.Drawing.Color.White
        Me.cboSynolor.DisplayMember = "IDCAE"
        Me.cboSynolor.Location = New System.Drawing.Point(315, 4)
        Me.cboSynolor.Name = "cboSynolor"
        Me.cboSynolor.SelectedIndex = -1
        Me.cboSynolor.SelectedItem = Nothing
        Me.cboSynolor.Size = New System.Drawing.Size(100, 21)
        Me.cboSynolor.TabIndex = 3
        Me.cboSynolor.ValueMember = "IDCAE"
        '
        'lblSYNOLOR
        '
        Me.lblSYNOLOR.Location = New System.Drawing.Point(278, 8)
        Me.lblSYNOLOR.Name = "lblSYNOLOR"
        Me.lblSYNOLOR.Size = New System.Drawing.Size(31, 13)
        Me.lblSYNOLOR.TabIndex = 2
        Me.lblSYNOLOR.Text = "SYNOLOR"
        '
        'txtNif
        '
        Me.txtNif.DisabledBackColor = System.Drawing.Color.White
        Me.txtNif.Location = New System.Drawing.Point(187, 4)
        Me.txtNif.Name = "txtNif"
        Me.txtNif.ReadOnly = True
        Me.txtNif.Size = New System.Drawing.Size(80, 21)
        Me.txtNif.TabIndex = 1
        '
        'lblNif
        '
        Me.lblNif.Location = New System.Drawing.Point(155, 8)
        Me.lblNif.Name = "lblNif"
        Me.lblNif.Size = New System.Drawing.Size(26, 13)
        Me.lblNif.TabIndex = 0
        Me.lblNif.Text = "NIF"
        '
        'pnlModoPruebas
        '
        Me.pnlModoPruebas.Controls.Add(Me.lblModoPruebas)
        Me.pnlModoPruebas.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlModoPruebas.Location = New System.Drawing.Point(0, 0)
        Me.pnlModoPruebas.Name = "pnlModoPruebas"
        Me.pnlModoPruebas.Size = New System.Drawing.Size(699, 30)
        Me.pnlModoPruebas.TabIndex = 2
        '
        'lblModoPruebas
        '
        Me.lblModoPruebas.Location = New System.Drawing.Point(10, 9)
        Me.lblModoPruebas.Name = "lblModoPruebas"
        Me.lblModoPruebas.Size = New System.Drawing.Size(227, 13)
        Me.lblModoPruebas.TabIndex = 0
        Me.lblModoPruebas.Text = "ENTORNO DE PRUEBAS DE HACIENDA"
        '
        'tabAsientos
        '
        Me.tabAsientos.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.tabAsientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAsientos.Location = New System.Drawing.Point(0, 60)
        Me.tabAsientos.Name = "tabAsientos"
        Me.tabAsientos.Size = New System.Drawing.Size(699, 234)
        Me.tabAsientos.TabIndex = 4
        Me.tabAsientos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.tabPageAlcohol, Me.tabPageAlmacen, Me.tabPageHidrocarburo, Me.tabPageTabaco})
        Me.tabAsientos.UseThemes = True
        '
        'tabPageAlcohol
        '
        Me.tabPageAlcohol.Controls.Add(Me.grdAlcohol)
        Me.tabPageAlcohol.Location = New System.Drawing.Point(1, 21)
        Me.tabPageAlcohol.Name = "tabPageAlcohol"
        Me.tabPageAlcohol.Size = New System.Drawing.Size(697, 212)
        Me.tabPageAlcohol.TabStop = True
        Me.tabPageAlcohol.Text = "Grupo Alcohol y Bebidas Alcoholicas"
        '
        'grdAlcohol
        '
        Me.grdAlcohol.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdAlcohol.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdAlcohol.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        grdAlcohol_DesignTimeLayout.LayoutString = resources.GetString("grdAlcohol_DesignTimeLayout.LayoutString")
        Me.grdAlcohol.DesignTimeLayout = grdAlcohol_DesignTimeLayout
        Me.grdAlcohol.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdAlcohol.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdAlcohol.EntityName = Nothing
        Me.grdAlcohol.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grdAlcohol.Location = New System.Drawing.Point(0, 0)
        Me.grdAlcohol.Name = "grdAlcohol"
        Me.grdAlcohol.PrimaryDataFields = Nothing
        Me.grdAlcohol.SecondaryDataFields = Nothing
        Me.grdAlcohol.Size = New System.Drawing.Size(697, 212)
        Me.grdAlcohol.TabIndex = 0
        Me.grdAlcohol.ViewName = Nothing
        '
        'tabPageAlmacen
        '
        Me.tabPageAlmacen.Controls.Add(Me.grdAlmacen)
        Me.tabPageAlmacen.Location = New System.Drawing.Point(1, 21)
        Me.tabPageAlmacen.Name = "tabPageAlmacen"
        Me.tabPageAlmacen.Size = New System.Drawing.Size(697, 212)
        Me.tabPageAlmacen.TabStop = True
        Me.tabPageAlmacen.Text = "Grupo de Alcohol, Bebidas Alcohólicas y Labores del Tabaco"
        '
        'grdAlmacen
        '
        Me.grdAlmacen.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdAlmacen.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdAlmacen.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        grdAlmacen_DesignTimeLayout.LayoutString = resources.GetString("grdAlmacen_DesignTimeLayout.LayoutString")
        Me.grdAlmacen.DesignTimeLayout = grdAlmacen_DesignTimeLayout
        Me.grdAlmacen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdAlmacen.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdAlmacen.EntityName = Nothing
        Me.grdAlmacen.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdAlmacen.Location = New System.Drawing.Point(0, 0)
        Me.grdAlmacen.Name = "grdAlmacen"
        Me.grdAlmacen.PrimaryDataFields = Nothing
        Me.grdAlmacen.SecondaryDataFields = Nothing
        Me.grdAlmacen.Size = New System.Drawing.Size(697, 212)
        Me.grdAlmacen.TabIndex = 1
        Me.grdAlmacen.ViewName = Nothing
        '
        'tabPageHidrocarburo
        '
        Me.tabPageHidrocarburo.Controls.Add(Me.grdHidrocarburo)
        Me.tabPageHidrocarburo.Location = New System.Drawing.Point(1, 21)
        Me.tabPageHidrocarburo.Name = "tabPageHidrocarburo"
        Me.tabPageHidrocarburo.Size = New System.Drawing.Size(697, 212)
        Me.tabPageHidrocarburo.TabStop = True
        Me.tabPageHidrocarburo.Text = "Grupo de Hidrocarburos"
        '
        'grdHidrocarburo
        '
        Me.grdHidrocarburo.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdHidrocarburo.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdHidrocarburo.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        grdHidrocarburo_DesignTimeLayout.LayoutString = resources.GetString("grdHidrocarburo_DesignTimeLayout.LayoutString")
        Me.grdHidrocarburo.DesignTimeLayout = grdHidrocarburo_DesignTimeLayout
        Me.grdHidrocarburo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdHidrocarburo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdHidrocarburo.EntityName = Nothing
        Me.grdHidrocarburo.Location = New System.Drawing.Point(0, 0)
        Me.grdHidrocarburo.Name = "grdHidrocarburo"
        Me.grdHidrocarburo.PrimaryDataFields = Nothing
        Me.grdHidrocarburo.SecondaryDataFields = Nothing
        Me.grdHidrocarburo.Size = New System.Drawing.Size(697, 212)
        Me.grdHidrocarburo.TabIndex = 1
        Me.grdHidrocarburo.ViewName = Nothing
        '
        'tabPageTabaco
        '
        Me.tabPageTabaco.Controls.Add(Me.grdTabaco)
        Me.tabPageTabaco.Location = New System.Drawing.Point(1, 21)
        Me.tabPageTabaco.Name = "tabPageTabaco"
        Me.tabPageTabaco.Size = New System.Drawing.Size(697, 212)
        Me.tabPageTabaco.TabStop = True
        Me.tabPageTabaco.Text = "Grupo de Labores del Tabaco"
        '
        'grdTabaco
        '
        Me.grdTabaco.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdTabaco.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdTabaco.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        grdTabaco_DesignTimeLayout.LayoutString = resources.GetString("grdTabaco_DesignTimeLayout.LayoutString")
        Me.grdTabaco.DesignTimeLayout = grdTabaco_DesignTimeLayout
        Me.grdTabaco.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdTabaco.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdTabaco.EntityName = Nothing
        Me.grdTabaco.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdTabaco.Location = New System.Drawing.Point(0, 0)
        Me.grdTabaco.Name = "grdTabaco"
        Me.grdTabaco.PrimaryDataFields = Nothing
        Me.grdTabaco.SecondaryDataFields = Nothing
        Me.grdTabaco.Size = New System.Drawing.Size(697, 212)
        Me.grdTabaco.TabIndex = 1
        Me.grdTabaco.ViewName = Nothing
        '
        'CIBdgSilicieConsultaAsientos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 524)
        Me.Name = "CIBdgSilicieConsultaAsientos"
        Me.Text = "CIBdgSilicieConsultaAsientos"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        CType(Me.cboClave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCodigoEpigrafe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEpigrafe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTipoMovimiento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTipoAsiento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlCabecera.PerformLayout()
        CType(Me.cboSynolor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlModoPruebas.ResumeLayout(False)
        Me.pnlModoPruebas.PerformLayout()
        CType(Me.tabAsientos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAsientos.ResumeLayout(False)
        Me.tabPageAlcohol.ResumeLayout(False)
        CType(Me.grdAlcohol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPageAlmacen.ResumeLayout(False)
        CType(Me.grdAlmacen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPageHidrocarburo.ResumeLayout(False)
        CType(Me.grdHidrocarburo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPageTabaco.ResumeLayout(False)
        CType(Me.grdTabaco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FilterPanel As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtRefProducto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtCodigoNC As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cboClave As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cboCodigoEpigrafe As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cboEpigrafe As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents txtNumRefInterno As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtNumAsiento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtNumJustificante As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cboTipoMovimiento As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cboTipoAsiento As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents clbFechaPresentacionDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaRegistroDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaPresentacionHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaRegistroHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaMovimientoHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaMovimientoDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaPresentacionHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaPresentacionDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaRegistroHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaRegistroDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaMovimientoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaMovimientoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoAsiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNumRefInterno As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNumAsiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNumJustificante As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoMovimiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblRefProducto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCodigoNC As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblClave As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCodigoEpigrafe As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEpigrafe As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents advIDModelo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDModelo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboSynolor As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblSYNOLOR As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNif As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblNif As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlModoPruebas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblModoPruebas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents tabAsientos As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents tabPageAlcohol As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents tabPageAlmacen As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents tabPageHidrocarburo As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents tabPageTabaco As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grdAlcohol As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents grdAlmacen As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents grdHidrocarburo As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents grdTabaco As Cyrinex.Expertis.Engine.UI.Grid
End Class
