Partial Public Class BdgGeneracionCuaderno
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim cbxTieneROMA_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxTieneROPO_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxTieneRegistroFitosanitario_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbOperadorCentro_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbOperadorOperario_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbOperadorObra_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbOperadorFinca_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridFincasSigpac_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridOperarios_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridCentros_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridMateriales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridAnalisis_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridVentas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgGeneracionCuaderno))
        Me.TabCriterios = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageGenerales = New Janus.Windows.UI.Tab.UITabPage
        Me.AdvIDAnalisis = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDAnalisis = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDMaterial = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDMaterial = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxTieneROMA = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTieneROMA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNumeroIncripcionROMA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNumeroIncripcionROMA = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cbxTieneROPO = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTieneROPO = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNumeroIncripcionROPO = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNumeroIncripcionROPO = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cbxTieneRegistroFitosanitario = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTieneRegistroFitosanitario = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDRegistroFitosanitario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDRegistroFitosanitario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.clbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblExplotacionFinca = New Cyrinex.Expertis.Engine.UI.Label
        Me.advExplotacionFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.advZonaFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvFincaSigpac = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFincaSigpac = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDpropietario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDMunicipioSigpac = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDFincaPadre = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDFinca = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDFinca1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDMunicipio1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDpropietario = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageAvanzados = New Janus.Windows.UI.Tab.UITabPage
        Me.lblOperadorPersona = New Cyrinex.Expertis.Engine.UI.Label
        Me.btnVerFiltroCentro = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDeleteFiltroCentro = New Cyrinex.Expertis.Engine.UI.Button
        Me.txtOrAndCentro = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtCriterioCentro = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtInNotInCentro = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cmbOperadorCentro = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.chkCentro = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.btnAdvCentro = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblOperadorCategoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOperadorActividad = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOperadorEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.btnVerFiltroOperario = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnVerFiltroObra = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnVerFiltroFinca = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnDeleteFiltroOperario = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnDeleteFiltroObra = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnDeleteFiltroFinca = New Cyrinex.Expertis.Engine.UI.Button
        Me.txtOrAndOperario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtOrAndObra = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtOrAndFinca = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtCriterioOperario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtCriterioObra = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtCriterioFinca = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtInNotInOperario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtInNotInObra = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtInNotInFinca = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cmbOperadorOperario = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cmbOperadorObra = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cmbOperadorFinca = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.chkOperario = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkObra = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkFinca = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.btnAdvOperario = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnAdvObra = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnAdvFinca = New Cyrinex.Expertis.Engine.UI.Button
        Me.TabDatos = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageFincasSigPac = New Janus.Windows.UI.Tab.UITabPage
        Me.GridFincasSigpac = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageOperarios = New Janus.Windows.UI.Tab.UITabPage
        Me.GridOperarios = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageCentros = New Janus.Windows.UI.Tab.UITabPage
        Me.GridCentros = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageMateriales = New Janus.Windows.UI.Tab.UITabPage
        Me.GridMateriales = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageAnalisis = New Janus.Windows.UI.Tab.UITabPage
        Me.GridAnalisis = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageVentas = New Janus.Windows.UI.Tab.UITabPage
        Me.GridVentas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.MFiltros = New Janus.Windows.UI.CommandBars.UICommand("MFiltros")
        Me.Filtros1 = New Janus.Windows.UI.CommandBars.UICommand("Filtros")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Save1 = New Janus.Windows.UI.CommandBars.UICommand("Save")
        Me.DeleteFiltros1 = New Janus.Windows.UI.CommandBars.UICommand("DeleteFiltros")
        Me.Filtros = New Janus.Windows.UI.CommandBars.UICommand("Filtros")
        Me.Save = New Janus.Windows.UI.CommandBars.UICommand("Save")
        Me.MFiltros1 = New Janus.Windows.UI.CommandBars.UICommand("MFiltros")
        Me.btnAbrirFiltro = New Janus.Windows.UI.CommandBars.UICommand("btnAbrirFiltro")
        Me.btnAbrirFiltro1 = New Janus.Windows.UI.CommandBars.UICommand("btnAbrirFiltro")
        Me.DeleteFiltros = New Janus.Windows.UI.CommandBars.UICommand("DeleteFiltros")
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.TabCriterios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCriterios.SuspendLayout()
        Me.TabPageGenerales.SuspendLayout()
        CType(Me.cbxTieneROMA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTieneROPO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTieneRegistroFitosanitario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageAvanzados.SuspendLayout()
        CType(Me.cmbOperadorCentro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOperadorOperario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOperadorObra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOperadorFinca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDatos.SuspendLayout()
        Me.TabPageFincasSigPac.SuspendLayout()
        CType(Me.GridFincasSigpac, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageOperarios.SuspendLayout()
        CType(Me.GridOperarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageCentros.SuspendLayout()
        CType(Me.GridCentros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageMateriales.SuspendLayout()
        CType(Me.GridMateriales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageAnalisis.SuspendLayout()
        CType(Me.GridAnalisis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageVentas.SuspendLayout()
        CType(Me.GridVentas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.MFiltros, Me.Filtros, Me.Save, Me.btnAbrirFiltro, Me.DeleteFiltros})
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Text = ""
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Text = ""
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        Me.ExecuteQuery.Text = ""
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Text = ""
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        Me.ClearFilter.Text = ""
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        Me.Export.Text = ""
        '
        'Toolbar
        '
        Me.Toolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.MFiltros1, Me.btnAbrirFiltro1})
        Me.Toolbar.Size = New System.Drawing.Size(237, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabDatos)
        Me.MainPanel.Controls.Add(Me.TabCriterios)
        Me.MainPanel.Size = New System.Drawing.Size(837, 446)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(837, 446)
        '
        'TabCriterios
        '
        Me.TabCriterios.BackColor = System.Drawing.Color.White
        Me.TabCriterios.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TabCriterios.Location = New System.Drawing.Point(0, 280)
        Me.TabCriterios.Name = "TabCriterios"
        Me.TabCriterios.Size = New System.Drawing.Size(837, 166)
        Me.TabCriterios.TabIndex = 0
        Me.TabCriterios.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageGenerales, Me.TabPageAvanzados})
        Me.TabCriterios.UseThemes = True
        '
        'TabPageGenerales
        '
        Me.TabPageGenerales.Controls.Add(Me.AdvIDAnalisis)
        Me.TabPageGenerales.Controls.Add(Me.lblIDAnalisis)
        Me.TabPageGenerales.Controls.Add(Me.lblIDMaterial)
        Me.TabPageGenerales.Controls.Add(Me.AdvIDMaterial)
        Me.TabPageGenerales.Controls.Add(Me.cbxTieneROMA)
        Me.TabPageGenerales.Controls.Add(Me.lblTieneROMA)
        Me.TabPageGenerales.Controls.Add(Me.lblNumeroIncripcionROMA)
        Me.TabPageGenerales.Controls.Add(Me.txtNumeroIncripcionROMA)
        Me.TabPageGenerales.Controls.Add(Me.cbxTieneROPO)
        Me.TabPageGenerales.Controls.Add(Me.lblTieneROPO)
        Me.TabPageGenerales.Controls.Add(Me.lblNumeroIncripcionROPO)
        Me.TabPageGenerales.Controls.Add(Me.txtNumeroIncripcionROPO)
        Me.TabPageGenerales.Controls.Add(Me.cbxTieneRegistroFitosanitario)
        Me.TabPageGenerales.Controls.Add(Me.lblTieneRegistroFitosanitario)
        Me.TabPageGenerales.Controls.Add(Me.AdvIDRegistroFitosanitario)
        Me.TabPageGenerales.Controls.Add(Me.lblIDRegistroFitosanitario)
        Me.TabPageGenerales.Controls.Add(Me.lblSubFamilia)
        Me.TabPageGenerales.Controls.Add(Me.lblFamilia)
        Me.TabPageGenerales.Controls.Add(Me.lblTipo)
        Me.TabPageGenerales.Controls.Add(Me.advSubFamilia)
        Me.TabPageGenerales.Controls.Add(Me.AdvFamilia)
        Me.TabPageGenerales.Controls.Add(Me.AdvTipo)
        Me.TabPageGenerales.Controls.Add(Me.clbFechaHasta)
        Me.TabPageGenerales.Controls.Add(Me.LblFechaHasta)
        Me.TabPageGenerales.Controls.Add(Me.clbFechaDesde)
        Me.TabPageGenerales.Controls.Add(Me.LblFechaDesde)
        Me.TabPageGenerales.Controls.Add(Me.lblExplotacionFinca)
        Me.TabPageGenerales.Controls.Add(Me.advExplotacionFinca)
        Me.TabPageGenerales.Controls.Add(Me.lblZona)
        Me.TabPageGenerales.Controls.Add(Me.advZonaFinca)
        Me.TabPageGenerales.Controls.Add(Me.AdvFincaSigpac)
        Me.TabPageGenerales.Controls.Add(Me.lblFincaSigpac)
        Me.TabPageGenerales.Controls.Add(Me.advIDpropietario)
        Me.TabPageGenerales.Controls.Add(Me.advIDMunicipioSigpac)
        Me.TabPageGenerales.Controls.Add(Me.advIDFincaPadre)
        Me.TabPageGenerales.Controls.Add(Me.advIDFinca)
        Me.TabPageGenerales.Controls.Add(Me.lblIDFinca)
        Me.TabPageGenerales.Controls.Add(Me.lblIDFinca1)
        Me.TabPageGenerales.Controls.Add(Me.lblIDMunicipio1)
        Me.TabPageGenerales.Controls.Add(Me.lblIDpropietario)
        Me.TabPageGenerales.Key = "Generales"
        Me.TabPageGenerales.Location = New System.Drawing.Point(1, 21)
        Me.TabPageGenerales.Name = "TabPageGenerales"
        Me.TabPageGenerales.Size = New System.Drawing.Size(835, 144)
        Me.TabPageGenerales.TabStop = True
        Me.TabPageGenerales.Text = "Generales"
        '
        'AdvIDAnalisis
        '
        Me.AdvIDAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDAnalisis.EntityName = "BdgAnalisis"
        Me.AdvIDAnalisis.Location = New System.Drawing.Point(711, 11)
        Me.AdvIDAnalisis.Name = "AdvIDAnalisis"
        Me.AdvIDAnalisis.PrimaryDataFields = "IDAnalisis"
        Me.AdvIDAnalisis.SecondaryDataFields = "IDAnalisis"
        Me.AdvIDAnalisis.Size = New System.Drawing.Size(121, 23)
        Me.AdvIDAnalisis.TabIndex = 3
        '
        'lblIDAnalisis
        '
        Me.lblIDAnalisis.Location = New System.Drawing.Point(623, 16)
        Me.lblIDAnalisis.Name = "lblIDAnalisis"
        Me.lblIDAnalisis.Size = New System.Drawing.Size(50, 13)
        Me.lblIDAnalisis.TabIndex = 178
        Me.lblIDAnalisis.Text = "Análisis"
        '
        'lblIDMaterial
        '
        Me.lblIDMaterial.Location = New System.Drawing.Point(623, 119)
        Me.lblIDMaterial.Name = "lblIDMaterial"
        Me.lblIDMaterial.Size = New System.Drawing.Size(50, 13)
        Me.lblIDMaterial.TabIndex = 176
        Me.lblIDMaterial.Text = "Artículo"
        '
        'AdvIDMaterial
        '
        Me.AdvIDMaterial.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDMaterial.EntityName = "Articulo"
        Me.AdvIDMaterial.Location = New System.Drawing.Point(711, 114)
        Me.AdvIDMaterial.Name = "AdvIDMaterial"
        Me.AdvIDMaterial.SecondaryDataFields = "IDArticulo"
        Me.AdvIDMaterial.Size = New System.Drawing.Size(121, 23)
        Me.AdvIDMaterial.TabIndex = 19
        '
        'cbxTieneROMA
        '
        cbxTieneROMA_DesignTimeLayout.LayoutString = resources.GetString("cbxTieneROMA_DesignTimeLayout.LayoutString")
        Me.cbxTieneROMA.DesignTimeLayout = cbxTieneROMA_DesignTimeLayout
        Me.cbxTieneROMA.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTieneROMA.Location = New System.Drawing.Point(711, 64)
        Me.cbxTieneROMA.Name = "cbxTieneROMA"
        Me.cbxTieneROMA.SelectedIndex = -1
        Me.cbxTieneROMA.SelectedItem = Nothing
        Me.cbxTieneROMA.Size = New System.Drawing.Size(121, 21)
        Me.cbxTieneROMA.TabIndex = 11
        '
        'lblTieneROMA
        '
        Me.lblTieneROMA.Location = New System.Drawing.Point(623, 68)
        Me.lblTieneROMA.Name = "lblTieneROMA"
        Me.lblTieneROMA.Size = New System.Drawing.Size(41, 13)
        Me.lblTieneROMA.TabIndex = 174
        Me.lblTieneROMA.Text = "ROMA"
        '
        'lblNumeroIncripcionROMA
        '
        Me.lblNumeroIncripcionROMA.Location = New System.Drawing.Point(415, 68)
        Me.lblNumeroIncripcionROMA.Name = "lblNumeroIncripcionROMA"
        Me.lblNumeroIncripcionROMA.Size = New System.Drawing.Size(59, 13)
        Me.lblNumeroIncripcionROMA.TabIndex = 172
        Me.lblNumeroIncripcionROMA.Text = "Nº ROMA"
        '
        'txtNumeroIncripcionROMA
        '
        Me.txtNumeroIncripcionROMA.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumeroIncripcionROMA.Location = New System.Drawing.Point(495, 64)
        Me.txtNumeroIncripcionROMA.Name = "txtNumeroIncripcionROMA"
        Me.txtNumeroIncripcionROMA.Size = New System.Drawing.Size(121, 21)
        Me.txtNumeroIncripcionROMA.TabIndex = 10
        '
        'cbxTieneROPO
        '
        cbxTieneROPO_DesignTimeLayout.LayoutString = resources.GetString("cbxTieneROPO_DesignTimeLayout.LayoutString")
        Me.cbxTieneROPO.DesignTimeLayout = cbxTieneROPO_DesignTimeLayout
        Me.cbxTieneROPO.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTieneROPO.Location = New System.Drawing.Point(711, 39)
        Me.cbxTieneROPO.Name = "cbxTieneROPO"
        Me.cbxTieneROPO.SelectedIndex = -1
        Me.cbxTieneROPO.SelectedItem = Nothing
        Me.cbxTieneROPO.Size = New System.Drawing.Size(121, 21)
        Me.cbxTieneROPO.TabIndex = 7
        '
        'lblTieneROPO
        '
        Me.lblTieneROPO.Location = New System.Drawing.Point(623, 43)
        Me.lblTieneROPO.Name = "lblTieneROPO"
        Me.lblTieneROPO.Size = New System.Drawing.Size(40, 13)
        Me.lblTieneROPO.TabIndex = 170
        Me.lblTieneROPO.Text = "ROPO"
        '
        'lblNumeroIncripcionROPO
        '
        Me.lblNumeroIncripcionROPO.Location = New System.Drawing.Point(415, 43)
        Me.lblNumeroIncripcionROPO.Name = "lblNumeroIncripcionROPO"
        Me.lblNumeroIncripcionROPO.Size = New System.Drawing.Size(58, 13)
        Me.lblNumeroIncripcionROPO.TabIndex = 168
        Me.lblNumeroIncripcionROPO.Text = "Nº ROPO"
        '
        'txtNumeroIncripcionROPO
        '
        Me.txtNumeroIncripcionROPO.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumeroIncripcionROPO.Location = New System.Drawing.Point(495, 39)
        Me.txtNumeroIncripcionROPO.Name = "txtNumeroIncripcionROPO"
        Me.txtNumeroIncripcionROPO.Size = New System.Drawing.Size(121, 21)
        Me.txtNumeroIncripcionROPO.TabIndex = 6
        '
        'cbxTieneRegistroFitosanitario
        '
        cbxTieneRegistroFitosanitario_DesignTimeLayout.LayoutString = resources.GetString("cbxTieneRegistroFitosanitario_DesignTimeLayout.LayoutString")
        Me.cbxTieneRegistroFitosanitario.DesignTimeLayout = cbxTieneRegistroFitosanitario_DesignTimeLayout
        Me.cbxTieneRegistroFitosanitario.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTieneRegistroFitosanitario.Location = New System.Drawing.Point(711, 89)
        Me.cbxTieneRegistroFitosanitario.Name = "cbxTieneRegistroFitosanitario"
        Me.cbxTieneRegistroFitosanitario.SelectedIndex = -1
        Me.cbxTieneRegistroFitosanitario.SelectedItem = Nothing
        Me.cbxTieneRegistroFitosanitario.Size = New System.Drawing.Size(121, 21)
        Me.cbxTieneRegistroFitosanitario.TabIndex = 15
        '
        'lblTieneRegistroFitosanitario
        '
        Me.lblTieneRegistroFitosanitario.Location = New System.Drawing.Point(623, 93)
        Me.lblTieneRegistroFitosanitario.Name = "lblTieneRegistroFitosanitario"
        Me.lblTieneRegistroFitosanitario.Size = New System.Drawing.Size(88, 13)
        Me.lblTieneRegistroFitosanitario.TabIndex = 166
        Me.lblTieneRegistroFitosanitario.Text = "Reg. Fitosanit."
        '
        'AdvIDRegistroFitosanitario
        '
        Me.AdvIDRegistroFitosanitario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDRegistroFitosanitario.EntityName = "BdgRegistroFitosanitario"
        Me.AdvIDRegistroFitosanitario.Location = New System.Drawing.Point(495, 88)
        Me.AdvIDRegistroFitosanitario.Name = "AdvIDRegistroFitosanitario"
        Me.AdvIDRegistroFitosanitario.SecondaryDataFields = "IDRegistroFitosanitario"
        Me.AdvIDRegistroFitosanitario.Size = New System.Drawing.Size(121, 23)
        Me.AdvIDRegistroFitosanitario.TabIndex = 14
        '
        'lblIDRegistroFitosanitario
        '
        Me.lblIDRegistroFitosanitario.Location = New System.Drawing.Point(415, 93)
        Me.lblIDRegistroFitosanitario.Name = "lblIDRegistroFitosanitario"
        Me.lblIDRegistroFitosanitario.Size = New System.Drawing.Size(79, 13)
        Me.lblIDRegistroFitosanitario.TabIndex = 163
        Me.lblIDRegistroFitosanitario.Text = "Nº Reg. Fito."
        '
        'lblSubFamilia
        '
        Me.lblSubFamilia.Location = New System.Drawing.Point(415, 119)
        Me.lblSubFamilia.Name = "lblSubFamilia"
        Me.lblSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.lblSubFamilia.TabIndex = 162
        Me.lblSubFamilia.Text = "SubFamilia"
        '
        'lblFamilia
        '
        Me.lblFamilia.Location = New System.Drawing.Point(209, 119)
        Me.lblFamilia.Name = "lblFamilia"
        Me.lblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFamilia.TabIndex = 161
        Me.lblFamilia.Text = "Familia"
        '
        'lblTipo
        '
        Me.lblTipo.Location = New System.Drawing.Point(4, 119)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblTipo.TabIndex = 160
        Me.lblTipo.Text = "Tipo"
        '
        'advSubFamilia
        '
        Me.advSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advSubFamilia.EntityName = "SubFamilia"
        Me.advSubFamilia.Location = New System.Drawing.Point(495, 114)
        Me.advSubFamilia.Name = "advSubFamilia"
        Me.advSubFamilia.SecondaryDataFields = "IdSubFamilia"
        Me.advSubFamilia.Size = New System.Drawing.Size(121, 23)
        Me.advSubFamilia.TabIndex = 18
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(288, 114)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(121, 23)
        Me.AdvFamilia.TabIndex = 17
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "tipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(82, 114)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IdTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(121, 23)
        Me.AdvTipo.TabIndex = 16
        '
        'clbFechaHasta
        '
        Me.clbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaHasta.Location = New System.Drawing.Point(288, 89)
        Me.clbFechaHasta.Name = "clbFechaHasta"
        Me.clbFechaHasta.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaHasta.TabIndex = 13
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(209, 93)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.LblFechaHasta.TabIndex = 55
        Me.LblFechaHasta.Text = "Fecha Hasta"
        '
        'clbFechaDesde
        '
        Me.clbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaDesde.Location = New System.Drawing.Point(82, 89)
        Me.clbFechaDesde.Name = "clbFechaDesde"
        Me.clbFechaDesde.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaDesde.TabIndex = 12
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(4, 93)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaDesde.TabIndex = 53
        Me.LblFechaDesde.Text = "Fecha Desde"
        '
        'lblExplotacionFinca
        '
        Me.lblExplotacionFinca.Location = New System.Drawing.Point(4, 16)
        Me.lblExplotacionFinca.Name = "lblExplotacionFinca"
        Me.lblExplotacionFinca.Size = New System.Drawing.Size(72, 13)
        Me.lblExplotacionFinca.TabIndex = 52
        Me.lblExplotacionFinca.Text = "Explotación"
        '
        'advExplotacionFinca
        '
        Me.advExplotacionFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advExplotacionFinca.EntityName = "BdgExplotacionFinca"
        Me.advExplotacionFinca.Location = New System.Drawing.Point(82, 11)
        Me.advExplotacionFinca.Name = "advExplotacionFinca"
        Me.advExplotacionFinca.PrimaryDataFields = "IDExplotacionFinca"
        Me.advExplotacionFinca.SecondaryDataFields = "IDExplotacionFinca"
        Me.advExplotacionFinca.Size = New System.Drawing.Size(121, 23)
        Me.advExplotacionFinca.TabIndex = 0
        '
        'lblZona
        '
        Me.lblZona.Location = New System.Drawing.Point(209, 16)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 51
        Me.lblZona.Text = "Zona"
        '
        'advZonaFinca
        '
        Me.advZonaFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advZonaFinca.EntityName = "BdgZonaFinca"
        Me.advZonaFinca.Location = New System.Drawing.Point(288, 11)
        Me.advZonaFinca.Name = "advZonaFinca"
        Me.advZonaFinca.PrimaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.SecondaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.Size = New System.Drawing.Size(121, 23)
        Me.advZonaFinca.TabIndex = 1
        '
        'AdvFincaSigpac
        '
        Me.AdvFincaSigpac.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFincaSigpac.EntityName = "BdgFinca"
        Me.AdvFincaSigpac.Location = New System.Drawing.Point(495, 11)
        Me.AdvFincaSigpac.Name = "AdvFincaSigpac"
        Me.AdvFincaSigpac.PrimaryDataFields = "IDFinca"
        Me.AdvFincaSigpac.SecondaryDataFields = "CFinca"
        Me.AdvFincaSigpac.Size = New System.Drawing.Size(121, 23)
        Me.AdvFincaSigpac.TabIndex = 2
        '
        'lblFincaSigpac
        '
        Me.lblFincaSigpac.Location = New System.Drawing.Point(415, 16)
        Me.lblFincaSigpac.Name = "lblFincaSigpac"
        Me.lblFincaSigpac.Size = New System.Drawing.Size(78, 13)
        Me.lblFincaSigpac.TabIndex = 26
        Me.lblFincaSigpac.Text = "Finca SigPac"
        '
        'advIDpropietario
        '
        Me.advIDpropietario.DisabledBackColor = System.Drawing.Color.White
        Me.advIDpropietario.EntityName = "Proveedor"
        Me.advIDpropietario.Location = New System.Drawing.Point(82, 63)
        Me.advIDpropietario.Name = "advIDpropietario"
        Me.advIDpropietario.PrimaryDataFields = "IDpropietario"
        Me.advIDpropietario.SecondaryDataFields = "IDProveedor"
        Me.advIDpropietario.Size = New System.Drawing.Size(121, 23)
        Me.advIDpropietario.TabIndex = 8
        '
        'advIDMunicipioSigpac
        '
        Me.advIDMunicipioSigpac.DisabledBackColor = System.Drawing.Color.White
        Me.advIDMunicipioSigpac.EntityName = "BdgMunicipioSigpac"
        Me.advIDMunicipioSigpac.Location = New System.Drawing.Point(288, 63)
        Me.advIDMunicipioSigpac.Name = "advIDMunicipioSigpac"
        Me.advIDMunicipioSigpac.PrimaryDataFields = "IDMunicipioSigpac"
        Me.advIDMunicipioSigpac.SecondaryDataFields = "IDMunicipioSigpac"
        Me.advIDMunicipioSigpac.Size = New System.Drawing.Size(121, 23)
        Me.advIDMunicipioSigpac.TabIndex = 9
        '
        'advIDFincaPadre
        '
        Me.advIDFincaPadre.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFincaPadre.EntityName = "BdgFinca"
        Me.advIDFincaPadre.Location = New System.Drawing.Point(288, 37)
        Me.advIDFincaPadre.Name = "advIDFincaPadre"
        Me.advIDFincaPadre.PrimaryDataFields = "IDFinca"
        Me.advIDFincaPadre.SecondaryDataFields = "CFinca"
        Me.advIDFincaPadre.Size = New System.Drawing.Size(121, 23)
        Me.advIDFincaPadre.TabIndex = 5
        '
        'advIDFinca
        '
        Me.advIDFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFinca.EntityName = "BdgFinca"
        Me.advIDFinca.Location = New System.Drawing.Point(82, 37)
        Me.advIDFinca.Name = "advIDFinca"
        Me.advIDFinca.PrimaryDataFields = "IDFinca"
        Me.advIDFinca.SecondaryDataFields = "CFinca"
        Me.advIDFinca.Size = New System.Drawing.Size(121, 23)
        Me.advIDFinca.TabIndex = 4
        '
        'lblIDFinca
        '
        Me.lblIDFinca.Location = New System.Drawing.Point(4, 42)
        Me.lblIDFinca.Name = "lblIDFinca"
        Me.lblIDFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblIDFinca.TabIndex = 13
        Me.lblIDFinca.Text = "Finca"
        '
        'lblIDFinca1
        '
        Me.lblIDFinca1.Location = New System.Drawing.Point(209, 42)
        Me.lblIDFinca1.Name = "lblIDFinca1"
        Me.lblIDFinca1.Size = New System.Drawing.Size(73, 13)
        Me.lblIDFinca1.TabIndex = 15
        Me.lblIDFinca1.Text = "Finca Padre"
        '
        'lblIDMunicipio1
        '
        Me.lblIDMunicipio1.Location = New System.Drawing.Point(209, 68)
        Me.lblIDMunicipio1.Name = "lblIDMunicipio1"
        Me.lblIDMunicipio1.Size = New System.Drawing.Size(59, 13)
        Me.lblIDMunicipio1.TabIndex = 18
        Me.lblIDMunicipio1.Text = "Municipio"
        '
        'lblIDpropietario
        '
        Me.lblIDpropietario.Location = New System.Drawing.Point(4, 68)
        Me.lblIDpropietario.Name = "lblIDpropietario"
        Me.lblIDpropietario.Size = New System.Drawing.Size(69, 13)
        Me.lblIDpropietario.TabIndex = 20
        Me.lblIDpropietario.Text = "Propietario"
        '
        'TabPageAvanzados
        '
        Me.TabPageAvanzados.Controls.Add(Me.lblOperadorPersona)
        Me.TabPageAvanzados.Controls.Add(Me.btnVerFiltroCentro)
        Me.TabPageAvanzados.Controls.Add(Me.btnDeleteFiltroCentro)
        Me.TabPageAvanzados.Controls.Add(Me.txtOrAndCentro)
        Me.TabPageAvanzados.Controls.Add(Me.txtCriterioCentro)
        Me.TabPageAvanzados.Controls.Add(Me.txtInNotInCentro)
        Me.TabPageAvanzados.Controls.Add(Me.cmbOperadorCentro)
        Me.TabPageAvanzados.Controls.Add(Me.chkCentro)
        Me.TabPageAvanzados.Controls.Add(Me.btnAdvCentro)
        Me.TabPageAvanzados.Controls.Add(Me.lblOperadorCategoria)
        Me.TabPageAvanzados.Controls.Add(Me.lblOperadorActividad)
        Me.TabPageAvanzados.Controls.Add(Me.lblOperadorEmpresa)
        Me.TabPageAvanzados.Controls.Add(Me.btnVerFiltroOperario)
        Me.TabPageAvanzados.Controls.Add(Me.btnVerFiltroObra)
        Me.TabPageAvanzados.Controls.Add(Me.btnVerFiltroFinca)
        Me.TabPageAvanzados.Controls.Add(Me.btnDeleteFiltroOperario)
        Me.TabPageAvanzados.Controls.Add(Me.btnDeleteFiltroObra)
        Me.TabPageAvanzados.Controls.Add(Me.btnDeleteFiltroFinca)
        Me.TabPageAvanzados.Controls.Add(Me.txtOrAndOperario)
        Me.TabPageAvanzados.Controls.Add(Me.txtOrAndObra)
        Me.TabPageAvanzados.Controls.Add(Me.txtOrAndFinca)
        Me.TabPageAvanzados.Controls.Add(Me.txtCriterioOperario)
        Me.TabPageAvanzados.Controls.Add(Me.txtCriterioObra)
        Me.TabPageAvanzados.Controls.Add(Me.txtCriterioFinca)
        Me.TabPageAvanzados.Controls.Add(Me.txtInNotInOperario)
        Me.TabPageAvanzados.Controls.Add(Me.txtInNotInObra)
        Me.TabPageAvanzados.Controls.Add(Me.txtInNotInFinca)
        Me.TabPageAvanzados.Controls.Add(Me.cmbOperadorOperario)
        Me.TabPageAvanzados.Controls.Add(Me.cmbOperadorObra)
        Me.TabPageAvanzados.Controls.Add(Me.cmbOperadorFinca)
        Me.TabPageAvanzados.Controls.Add(Me.chkOperario)
        Me.TabPageAvanzados.Controls.Add(Me.chkObra)
        Me.TabPageAvanzados.Controls.Add(Me.chkFinca)
        Me.TabPageAvanzados.Controls.Add(Me.btnAdvOperario)
        Me.TabPageAvanzados.Controls.Add(Me.btnAdvObra)
        Me.TabPageAvanzados.Controls.Add(Me.btnAdvFinca)
        Me.TabPageAvanzados.Key = "Avanzados"
        Me.TabPageAvanzados.Location = New System.Drawing.Point(1, 21)
        Me.TabPageAvanzados.Name = "TabPageAvanzados"
        Me.TabPageAvanzados.Size = New System.Drawing.Size(835, 144)
        Me.TabPageAvanzados.TabStop = True
        Me.TabPageAvanzados.Text = "Avanzados"
        '
        'lblOperadorPersona
        '
        Me.lblOperadorPersona.Location = New System.Drawing.Point(270, 90)
        Me.lblOperadorPersona.Name = "lblOperadorPersona"
        Me.lblOperadorPersona.Size = New System.Drawing.Size(34, 13)
        Me.lblOperadorPersona.TabIndex = 346
        Me.lblOperadorPersona.Tag = ""
        Me.lblOperadorPersona.Text = "y / o"
        Me.lblOperadorPersona.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnVerFiltroCentro
        '
        Me.btnVerFiltroCentro.Enabled = False
        Me.btnVerFiltroCentro.ImageIndex = 1
        Me.btnVerFiltroCentro.ImageList = Me.ImageList1
        Me.btnVerFiltroCentro.Location = New System.Drawing.Point(778, 86)
        Me.btnVerFiltroCentro.Name = "btnVerFiltroCentro"
        Me.btnVerFiltroCentro.Size = New System.Drawing.Size(24, 23)
        Me.btnVerFiltroCentro.TabIndex = 18
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "folder_edit.ico")
        Me.ImageList1.Images.SetKeyName(4, "xClaseLocal.ico")
        '
        'btnDeleteFiltroCentro
        '
        Me.btnDeleteFiltroCentro.Enabled = False
        Me.btnDeleteFiltroCentro.ImageIndex = 2
        Me.btnDeleteFiltroCentro.ImageList = Me.ImageList1
        Me.btnDeleteFiltroCentro.Location = New System.Drawing.Point(806, 86)
        Me.btnDeleteFiltroCentro.Name = "btnDeleteFiltroCentro"
        Me.btnDeleteFiltroCentro.Size = New System.Drawing.Size(24, 23)
        Me.btnDeleteFiltroCentro.TabIndex = 19
        Me.btnDeleteFiltroCentro.Tag = "Centro"
        '
        'txtOrAndCentro
        '
        Me.txtOrAndCentro.AcceptsTab = True
        Me.txtOrAndCentro.DisabledBackColor = System.Drawing.Color.White
        Me.txtOrAndCentro.Enabled = False
        Me.txtOrAndCentro.Location = New System.Drawing.Point(733, 88)
        Me.txtOrAndCentro.Name = "txtOrAndCentro"
        Me.txtOrAndCentro.Size = New System.Drawing.Size(40, 21)
        Me.txtOrAndCentro.TabIndex = 344
        '
        'txtCriterioCentro
        '
        Me.txtCriterioCentro.DisabledBackColor = System.Drawing.Color.White
        Me.txtCriterioCentro.Enabled = False
        Me.txtCriterioCentro.Location = New System.Drawing.Point(424, 88)
        Me.txtCriterioCentro.Name = "txtCriterioCentro"
        Me.txtCriterioCentro.Size = New System.Drawing.Size(304, 21)
        Me.txtCriterioCentro.TabIndex = 343
        '
        'txtInNotInCentro
        '
        Me.txtInNotInCentro.DisabledBackColor = System.Drawing.Color.White
        Me.txtInNotInCentro.Enabled = False
        Me.txtInNotInCentro.Location = New System.Drawing.Point(379, 88)
        Me.txtInNotInCentro.Name = "txtInNotInCentro"
        Me.txtInNotInCentro.Size = New System.Drawing.Size(40, 21)
        Me.txtInNotInCentro.TabIndex = 342
        '
        'cmbOperadorCentro
        '
        cmbOperadorCentro_DesignTimeLayout.LayoutString = resources.GetString("cmbOperadorCentro_DesignTimeLayout.LayoutString")
        Me.cmbOperadorCentro.DesignTimeLayout = cmbOperadorCentro_DesignTimeLayout
        Me.cmbOperadorCentro.DisabledBackColor = System.Drawing.Color.White
        Me.cmbOperadorCentro.Enabled = False
        Me.cmbOperadorCentro.Location = New System.Drawing.Point(309, 88)
        Me.cmbOperadorCentro.Name = "cmbOperadorCentro"
        Me.cmbOperadorCentro.SelectedIndex = -1
        Me.cmbOperadorCentro.SelectedItem = Nothing
        Me.cmbOperadorCentro.Size = New System.Drawing.Size(65, 21)
        Me.cmbOperadorCentro.TabIndex = 17
        '
        'chkCentro
        '
        Me.chkCentro.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCentro.Enabled = False
        Me.chkCentro.Location = New System.Drawing.Point(8, 86)
        Me.chkCentro.Name = "chkCentro"
        Me.chkCentro.Size = New System.Drawing.Size(160, 23)
        Me.chkCentro.TabIndex = 15
        Me.chkCentro.Text = "Incluido / No Incluido"
        '
        'btnAdvCentro
        '
        Me.btnAdvCentro.Enabled = False
        Me.btnAdvCentro.ImageIndex = 0
        Me.btnAdvCentro.ImageList = Me.ImageList1
        Me.btnAdvCentro.Location = New System.Drawing.Point(175, 86)
        Me.btnAdvCentro.Name = "btnAdvCentro"
        Me.btnAdvCentro.Size = New System.Drawing.Size(88, 23)
        Me.btnAdvCentro.TabIndex = 16
        Me.btnAdvCentro.Tag = "Centro"
        Me.btnAdvCentro.Text = "Centro"
        '
        'lblOperadorCategoria
        '
        Me.lblOperadorCategoria.Location = New System.Drawing.Point(270, 63)
        Me.lblOperadorCategoria.Name = "lblOperadorCategoria"
        Me.lblOperadorCategoria.Size = New System.Drawing.Size(34, 13)
        Me.lblOperadorCategoria.TabIndex = 337
        Me.lblOperadorCategoria.Tag = ""
        Me.lblOperadorCategoria.Text = "y / o"
        Me.lblOperadorCategoria.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOperadorActividad
        '
        Me.lblOperadorActividad.Location = New System.Drawing.Point(270, 36)
        Me.lblOperadorActividad.Name = "lblOperadorActividad"
        Me.lblOperadorActividad.Size = New System.Drawing.Size(34, 13)
        Me.lblOperadorActividad.TabIndex = 336
        Me.lblOperadorActividad.Tag = ""
        Me.lblOperadorActividad.Text = "y / o"
        Me.lblOperadorActividad.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOperadorEmpresa
        '
        Me.lblOperadorEmpresa.Location = New System.Drawing.Point(270, 9)
        Me.lblOperadorEmpresa.Name = "lblOperadorEmpresa"
        Me.lblOperadorEmpresa.Size = New System.Drawing.Size(34, 13)
        Me.lblOperadorEmpresa.TabIndex = 333
        Me.lblOperadorEmpresa.Tag = ""
        Me.lblOperadorEmpresa.Text = "y / o"
        Me.lblOperadorEmpresa.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnVerFiltroOperario
        '
        Me.btnVerFiltroOperario.Enabled = False
        Me.btnVerFiltroOperario.ImageIndex = 1
        Me.btnVerFiltroOperario.ImageList = Me.ImageList1
        Me.btnVerFiltroOperario.Location = New System.Drawing.Point(778, 59)
        Me.btnVerFiltroOperario.Name = "btnVerFiltroOperario"
        Me.btnVerFiltroOperario.Size = New System.Drawing.Size(24, 23)
        Me.btnVerFiltroOperario.TabIndex = 13
        '
        'btnVerFiltroObra
        '
        Me.btnVerFiltroObra.Enabled = False
        Me.btnVerFiltroObra.ImageIndex = 1
        Me.btnVerFiltroObra.ImageList = Me.ImageList1
        Me.btnVerFiltroObra.Location = New System.Drawing.Point(778, 32)
        Me.btnVerFiltroObra.Name = "btnVerFiltroObra"
        Me.btnVerFiltroObra.Size = New System.Drawing.Size(24, 23)
        Me.btnVerFiltroObra.TabIndex = 8
        '
        'btnVerFiltroFinca
        '
        Me.btnVerFiltroFinca.Enabled = False
        Me.btnVerFiltroFinca.ImageIndex = 1
        Me.btnVerFiltroFinca.ImageList = Me.ImageList1
        Me.btnVerFiltroFinca.Location = New System.Drawing.Point(778, 5)
        Me.btnVerFiltroFinca.Name = "btnVerFiltroFinca"
        Me.btnVerFiltroFinca.Size = New System.Drawing.Size(24, 23)
        Me.btnVerFiltroFinca.TabIndex = 3
        '
        'btnDeleteFiltroOperario
        '
        Me.btnDeleteFiltroOperario.Enabled = False
        Me.btnDeleteFiltroOperario.ImageIndex = 2
        Me.btnDeleteFiltroOperario.ImageList = Me.ImageList1
        Me.btnDeleteFiltroOperario.Location = New System.Drawing.Point(806, 59)
        Me.btnDeleteFiltroOperario.Name = "btnDeleteFiltroOperario"
        Me.btnDeleteFiltroOperario.Size = New System.Drawing.Size(24, 23)
        Me.btnDeleteFiltroOperario.TabIndex = 14
        Me.btnDeleteFiltroOperario.Tag = "Operario"
        '
        'btnDeleteFiltroObra
        '
        Me.btnDeleteFiltroObra.Enabled = False
        Me.btnDeleteFiltroObra.ImageIndex = 2
        Me.btnDeleteFiltroObra.ImageList = Me.ImageList1
        Me.btnDeleteFiltroObra.Location = New System.Drawing.Point(806, 32)
        Me.btnDeleteFiltroObra.Name = "btnDeleteFiltroObra"
        Me.btnDeleteFiltroObra.Size = New System.Drawing.Size(24, 23)
        Me.btnDeleteFiltroObra.TabIndex = 9
        Me.btnDeleteFiltroObra.Tag = "Obra"
        '
        'btnDeleteFiltroFinca
        '
        Me.btnDeleteFiltroFinca.Enabled = False
        Me.btnDeleteFiltroFinca.ImageIndex = 2
        Me.btnDeleteFiltroFinca.ImageList = Me.ImageList1
        Me.btnDeleteFiltroFinca.Location = New System.Drawing.Point(806, 5)
        Me.btnDeleteFiltroFinca.Name = "btnDeleteFiltroFinca"
        Me.btnDeleteFiltroFinca.Size = New System.Drawing.Size(24, 23)
        Me.btnDeleteFiltroFinca.TabIndex = 4
        Me.btnDeleteFiltroFinca.Tag = "Finca"
        '
        'txtOrAndOperario
        '
        Me.txtOrAndOperario.AcceptsTab = True
        Me.txtOrAndOperario.DisabledBackColor = System.Drawing.Color.White
        Me.txtOrAndOperario.Enabled = False
        Me.txtOrAndOperario.Location = New System.Drawing.Point(733, 61)
        Me.txtOrAndOperario.Name = "txtOrAndOperario"
        Me.txtOrAndOperario.Size = New System.Drawing.Size(40, 21)
        Me.txtOrAndOperario.TabIndex = 328
        '
        'txtOrAndObra
        '
        Me.txtOrAndObra.DisabledBackColor = System.Drawing.Color.White
        Me.txtOrAndObra.Enabled = False
        Me.txtOrAndObra.Location = New System.Drawing.Point(733, 34)
        Me.txtOrAndObra.Name = "txtOrAndObra"
        Me.txtOrAndObra.Size = New System.Drawing.Size(40, 21)
        Me.txtOrAndObra.TabIndex = 327
        '
        'txtOrAndFinca
        '
        Me.txtOrAndFinca.DisabledBackColor = System.Drawing.Color.White
        Me.txtOrAndFinca.Enabled = False
        Me.txtOrAndFinca.Location = New System.Drawing.Point(733, 7)
        Me.txtOrAndFinca.Name = "txtOrAndFinca"
        Me.txtOrAndFinca.Size = New System.Drawing.Size(40, 21)
        Me.txtOrAndFinca.TabIndex = 326
        '
        'txtCriterioOperario
        '
        Me.txtCriterioOperario.DisabledBackColor = System.Drawing.Color.White
        Me.txtCriterioOperario.Enabled = False
        Me.txtCriterioOperario.Location = New System.Drawing.Point(424, 61)
        Me.txtCriterioOperario.Name = "txtCriterioOperario"
        Me.txtCriterioOperario.Size = New System.Drawing.Size(304, 21)
        Me.txtCriterioOperario.TabIndex = 325
        '
        'txtCriterioObra
        '
        Me.txtCriterioObra.DisabledBackColor = System.Drawing.Color.White
        Me.txtCriterioObra.Enabled = False
        Me.txtCriterioObra.Location = New System.Drawing.Point(424, 34)
        Me.txtCriterioObra.Name = "txtCriterioObra"
        Me.txtCriterioObra.Size = New System.Drawing.Size(304, 21)
        Me.txtCriterioObra.TabIndex = 324
        '
        'txtCriterioFinca
        '
        Me.txtCriterioFinca.DisabledBackColor = System.Drawing.Color.White
        Me.txtCriterioFinca.Enabled = False
        Me.txtCriterioFinca.Location = New System.Drawing.Point(424, 7)
        Me.txtCriterioFinca.Name = "txtCriterioFinca"
        Me.txtCriterioFinca.Size = New System.Drawing.Size(304, 21)
        Me.txtCriterioFinca.TabIndex = 323
        '
        'txtInNotInOperario
        '
        Me.txtInNotInOperario.DisabledBackColor = System.Drawing.Color.White
        Me.txtInNotInOperario.Enabled = False
        Me.txtInNotInOperario.Location = New System.Drawing.Point(379, 61)
        Me.txtInNotInOperario.Name = "txtInNotInOperario"
        Me.txtInNotInOperario.Size = New System.Drawing.Size(40, 21)
        Me.txtInNotInOperario.TabIndex = 322
        '
        'txtInNotInObra
        '
        Me.txtInNotInObra.DisabledBackColor = System.Drawing.Color.White
        Me.txtInNotInObra.Enabled = False
        Me.txtInNotInObra.Location = New System.Drawing.Point(379, 34)
        Me.txtInNotInObra.Name = "txtInNotInObra"
        Me.txtInNotInObra.Size = New System.Drawing.Size(40, 21)
        Me.txtInNotInObra.TabIndex = 321
        '
        'txtInNotInFinca
        '
        Me.txtInNotInFinca.DisabledBackColor = System.Drawing.Color.White
        Me.txtInNotInFinca.Enabled = False
        Me.txtInNotInFinca.Location = New System.Drawing.Point(379, 7)
        Me.txtInNotInFinca.Name = "txtInNotInFinca"
        Me.txtInNotInFinca.Size = New System.Drawing.Size(40, 21)
        Me.txtInNotInFinca.TabIndex = 320
        '
        'cmbOperadorOperario
        '
        cmbOperadorOperario_DesignTimeLayout.LayoutString = resources.GetString("cmbOperadorOperario_DesignTimeLayout.LayoutString")
        Me.cmbOperadorOperario.DesignTimeLayout = cmbOperadorOperario_DesignTimeLayout
        Me.cmbOperadorOperario.DisabledBackColor = System.Drawing.Color.White
        Me.cmbOperadorOperario.Enabled = False
        Me.cmbOperadorOperario.Location = New System.Drawing.Point(309, 61)
        Me.cmbOperadorOperario.Name = "cmbOperadorOperario"
        Me.cmbOperadorOperario.SelectedIndex = -1
        Me.cmbOperadorOperario.SelectedItem = Nothing
        Me.cmbOperadorOperario.Size = New System.Drawing.Size(65, 21)
        Me.cmbOperadorOperario.TabIndex = 12
        '
        'cmbOperadorObra
        '
        cmbOperadorObra_DesignTimeLayout.LayoutString = resources.GetString("cmbOperadorObra_DesignTimeLayout.LayoutString")
        Me.cmbOperadorObra.DesignTimeLayout = cmbOperadorObra_DesignTimeLayout
        Me.cmbOperadorObra.DisabledBackColor = System.Drawing.Color.White
        Me.cmbOperadorObra.Enabled = False
        Me.cmbOperadorObra.Location = New System.Drawing.Point(309, 34)
        Me.cmbOperadorObra.Name = "cmbOperadorObra"
        Me.cmbOperadorObra.SelectedIndex = -1
        Me.cmbOperadorObra.SelectedItem = Nothing
        Me.cmbOperadorObra.Size = New System.Drawing.Size(65, 21)
        Me.cmbOperadorObra.TabIndex = 7
        '
        'cmbOperadorFinca
        '
        cmbOperadorFinca_DesignTimeLayout.LayoutString = resources.GetString("cmbOperadorFinca_DesignTimeLayout.LayoutString")
        Me.cmbOperadorFinca.DesignTimeLayout = cmbOperadorFinca_DesignTimeLayout
        Me.cmbOperadorFinca.DisabledBackColor = System.Drawing.Color.White
        Me.cmbOperadorFinca.Enabled = False
        Me.cmbOperadorFinca.Location = New System.Drawing.Point(309, 7)
        Me.cmbOperadorFinca.Name = "cmbOperadorFinca"
        Me.cmbOperadorFinca.SelectedIndex = -1
        Me.cmbOperadorFinca.SelectedItem = Nothing
        Me.cmbOperadorFinca.Size = New System.Drawing.Size(65, 21)
        Me.cmbOperadorFinca.TabIndex = 2
        '
        'chkOperario
        '
        Me.chkOperario.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOperario.Enabled = False
        Me.chkOperario.Location = New System.Drawing.Point(8, 59)
        Me.chkOperario.Name = "chkOperario"
        Me.chkOperario.Size = New System.Drawing.Size(160, 23)
        Me.chkOperario.TabIndex = 10
        Me.chkOperario.Text = "Incluido / No Incluido"
        '
        'chkObra
        '
        Me.chkObra.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkObra.Enabled = False
        Me.chkObra.Location = New System.Drawing.Point(8, 32)
        Me.chkObra.Name = "chkObra"
        Me.chkObra.Size = New System.Drawing.Size(160, 23)
        Me.chkObra.TabIndex = 5
        Me.chkObra.Text = "Incluido / No Incluido"
        '
        'chkFinca
        '
        Me.chkFinca.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFinca.Enabled = False
        Me.chkFinca.Location = New System.Drawing.Point(8, 5)
        Me.chkFinca.Name = "chkFinca"
        Me.chkFinca.Size = New System.Drawing.Size(160, 23)
        Me.chkFinca.TabIndex = 0
        Me.chkFinca.Text = "Incluido / No Incluido"
        '
        'btnAdvOperario
        '
        Me.btnAdvOperario.Enabled = False
        Me.btnAdvOperario.ImageIndex = 0
        Me.btnAdvOperario.ImageList = Me.ImageList1
        Me.btnAdvOperario.Location = New System.Drawing.Point(175, 59)
        Me.btnAdvOperario.Name = "btnAdvOperario"
        Me.btnAdvOperario.Size = New System.Drawing.Size(88, 23)
        Me.btnAdvOperario.TabIndex = 11
        Me.btnAdvOperario.Tag = "Operario"
        Me.btnAdvOperario.Text = "Operario"
        '
        'btnAdvObra
        '
        Me.btnAdvObra.ImageIndex = 0
        Me.btnAdvObra.ImageList = Me.ImageList1
        Me.btnAdvObra.Location = New System.Drawing.Point(175, 32)
        Me.btnAdvObra.Name = "btnAdvObra"
        Me.btnAdvObra.Size = New System.Drawing.Size(88, 23)
        Me.btnAdvObra.TabIndex = 6
        Me.btnAdvObra.Tag = "ObraCabecera"
        Me.btnAdvObra.Text = "Obra"
        '
        'btnAdvFinca
        '
        Me.btnAdvFinca.ImageIndex = 0
        Me.btnAdvFinca.ImageList = Me.ImageList1
        Me.btnAdvFinca.Location = New System.Drawing.Point(175, 5)
        Me.btnAdvFinca.Name = "btnAdvFinca"
        Me.btnAdvFinca.Size = New System.Drawing.Size(88, 23)
        Me.btnAdvFinca.TabIndex = 1
        Me.btnAdvFinca.Tag = "BdgFinca"
        Me.btnAdvFinca.Text = "Finca"
        '
        'TabDatos
        '
        Me.TabDatos.BackColor = System.Drawing.Color.White
        Me.TabDatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabDatos.Location = New System.Drawing.Point(0, 0)
        Me.TabDatos.Name = "TabDatos"
        Me.TabDatos.Size = New System.Drawing.Size(837, 280)
        Me.TabDatos.TabIndex = 1
        Me.TabDatos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageFincasSigPac, Me.TabPageOperarios, Me.TabPageCentros, Me.TabPageMateriales, Me.TabPageAnalisis, Me.TabPageVentas})
        Me.TabDatos.UseThemes = True
        '
        'TabPageFincasSigPac
        '
        Me.TabPageFincasSigPac.Controls.Add(Me.GridFincasSigpac)
        Me.TabPageFincasSigPac.Key = "FincasSigpac"
        Me.TabPageFincasSigPac.Location = New System.Drawing.Point(1, 21)
        Me.TabPageFincasSigPac.Name = "TabPageFincasSigPac"
        Me.TabPageFincasSigPac.Size = New System.Drawing.Size(835, 258)
        Me.TabPageFincasSigPac.TabStop = True
        Me.TabPageFincasSigPac.Text = "Fincas Sigpac"
        '
        'GridFincasSigpac
        '
        Me.GridFincasSigpac.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridFincasSigpac_DesignTimeLayout.LayoutString = resources.GetString("GridFincasSigpac_DesignTimeLayout.LayoutString")
        Me.GridFincasSigpac.DesignTimeLayout = GridFincasSigpac_DesignTimeLayout
        Me.GridFincasSigpac.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFincasSigpac.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridFincasSigpac.EntityName = "BdgFincaSigpac"
        Me.GridFincasSigpac.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridFincasSigpac.Location = New System.Drawing.Point(0, 0)
        Me.GridFincasSigpac.Name = "GridFincasSigpac"
        Me.GridFincasSigpac.PrimaryDataFields = Nothing
        Me.GridFincasSigpac.SecondaryDataFields = Nothing
        Me.GridFincasSigpac.Size = New System.Drawing.Size(835, 258)
        Me.GridFincasSigpac.TabIndex = 0
        Me.GridFincasSigpac.UseCheck = True
        Me.GridFincasSigpac.ViewName = "vFrmBdgGenerarCuadernoCampoFincaSigpac"
        '
        'TabPageOperarios
        '
        Me.TabPageOperarios.Controls.Add(Me.GridOperarios)
        Me.TabPageOperarios.Key = "Operarios"
        Me.TabPageOperarios.Location = New System.Drawing.Point(1, 21)
        Me.TabPageOperarios.Name = "TabPageOperarios"
        Me.TabPageOperarios.Size = New System.Drawing.Size(835, 258)
        Me.TabPageOperarios.TabStop = True
        Me.TabPageOperarios.Text = "Operarios"
        '
        'GridOperarios
        '
        Me.GridOperarios.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridOperarios_DesignTimeLayout.LayoutString = resources.GetString("GridOperarios_DesignTimeLayout.LayoutString")
        Me.GridOperarios.DesignTimeLayout = GridOperarios_DesignTimeLayout
        Me.GridOperarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOperarios.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridOperarios.EntityName = "Operario"
        Me.GridOperarios.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridOperarios.KeyField = "IDLineaModControlFinca"
        Me.GridOperarios.Location = New System.Drawing.Point(0, 0)
        Me.GridOperarios.Name = "GridOperarios"
        Me.GridOperarios.PrimaryDataFields = Nothing
        Me.GridOperarios.SecondaryDataFields = Nothing
        Me.GridOperarios.Size = New System.Drawing.Size(835, 258)
        Me.GridOperarios.TabIndex = 0
        Me.GridOperarios.UseCheck = True
        Me.GridOperarios.ViewName = "vFrmBdgGenerarCuadernoCampoOperario"
        '
        'TabPageCentros
        '
        Me.TabPageCentros.Controls.Add(Me.GridCentros)
        Me.TabPageCentros.Key = "Centros"
        Me.TabPageCentros.Location = New System.Drawing.Point(1, 1)
        Me.TabPageCentros.Name = "TabPageCentros"
        Me.TabPageCentros.Size = New System.Drawing.Size(814, 278)
        Me.TabPageCentros.TabStop = True
        Me.TabPageCentros.Text = "Centros"
        '
        'GridCentros
        '
        Me.GridCentros.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridCentros_DesignTimeLayout.LayoutString = resources.GetString("GridCentros_DesignTimeLayout.LayoutString")
        Me.GridCentros.DesignTimeLayout = GridCentros_DesignTimeLayout
        Me.GridCentros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCentros.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCentros.EntityName = "Centro"
        Me.GridCentros.KeyField = "IDLineaControlFinca"
        Me.GridCentros.Location = New System.Drawing.Point(0, 0)
        Me.GridCentros.Name = "GridCentros"
        Me.GridCentros.PrimaryDataFields = Nothing
        Me.GridCentros.SecondaryDataFields = Nothing
        Me.GridCentros.Size = New System.Drawing.Size(814, 278)
        Me.GridCentros.TabIndex = 0
        Me.GridCentros.UseCheck = True
        Me.GridCentros.ViewName = "vFrmBdgGenerarCuadernoCampoCentro"
        '
        'TabPageMateriales
        '
        Me.TabPageMateriales.Controls.Add(Me.GridMateriales)
        Me.TabPageMateriales.Key = "Materiales"
        Me.TabPageMateriales.Location = New System.Drawing.Point(1, 21)
        Me.TabPageMateriales.Name = "TabPageMateriales"
        Me.TabPageMateriales.Size = New System.Drawing.Size(835, 258)
        Me.TabPageMateriales.TabStop = True
        Me.TabPageMateriales.Text = "Materiales"
        '
        'GridMateriales
        '
        Me.GridMateriales.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridMateriales_DesignTimeLayout.LayoutString = resources.GetString("GridMateriales_DesignTimeLayout.LayoutString")
        Me.GridMateriales.DesignTimeLayout = GridMateriales_DesignTimeLayout
        Me.GridMateriales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMateriales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridMateriales.EntityName = "Articulo"
        Me.GridMateriales.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridMateriales.KeyField = "IDLineaMaterialControl"
        Me.GridMateriales.Location = New System.Drawing.Point(0, 0)
        Me.GridMateriales.Name = "GridMateriales"
        Me.GridMateriales.PrimaryDataFields = Nothing
        Me.GridMateriales.SecondaryDataFields = Nothing
        Me.GridMateriales.Size = New System.Drawing.Size(835, 258)
        Me.GridMateriales.TabIndex = 0
        Me.GridMateriales.UseCheck = True
        Me.GridMateriales.ViewName = "vFrmBdgGenerarCuadernoCampoMaterial"
        '
        'TabPageAnalisis
        '
        Me.TabPageAnalisis.Controls.Add(Me.GridAnalisis)
        Me.TabPageAnalisis.Key = "Analisis"
        Me.TabPageAnalisis.Location = New System.Drawing.Point(1, 21)
        Me.TabPageAnalisis.Name = "TabPageAnalisis"
        Me.TabPageAnalisis.Size = New System.Drawing.Size(835, 258)
        Me.TabPageAnalisis.TabStop = True
        Me.TabPageAnalisis.Text = "Análisis"
        '
        'GridAnalisis
        '
        Me.GridAnalisis.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridAnalisis.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridAnalisis.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridAnalisis_DesignTimeLayout.LayoutString = resources.GetString("GridAnalisis_DesignTimeLayout.LayoutString")
        Me.GridAnalisis.DesignTimeLayout = GridAnalisis_DesignTimeLayout
        Me.GridAnalisis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAnalisis.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridAnalisis.EntityName = "BdgAnalisisCabecera"
        Me.GridAnalisis.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridAnalisis.KeyField = "IDAnalisisFinca"
        Me.GridAnalisis.Location = New System.Drawing.Point(0, 0)
        Me.GridAnalisis.Name = "GridAnalisis"
        Me.GridAnalisis.PrimaryDataFields = Nothing
        Me.GridAnalisis.SecondaryDataFields = Nothing
        Me.GridAnalisis.Size = New System.Drawing.Size(835, 258)
        Me.GridAnalisis.TabIndex = 1
        Me.GridAnalisis.UseCheck = True
        Me.GridAnalisis.ViewName = "vFrmBdgGenerarCuadernoCampoAnalisisFitosanitario"
        '
        'TabPageVentas
        '
        Me.TabPageVentas.Controls.Add(Me.GridVentas)
        Me.TabPageVentas.Key = "Ventas"
        Me.TabPageVentas.Location = New System.Drawing.Point(1, 21)
        Me.TabPageVentas.Name = "TabPageVentas"
        Me.TabPageVentas.Size = New System.Drawing.Size(835, 258)
        Me.TabPageVentas.TabStop = True
        Me.TabPageVentas.Text = "Ventas"
        '
        'GridVentas
        '
        Me.GridVentas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDObra", "ObraCabecera", "IDObra", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("NObra", "NObra"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescObra", "DescObra")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTrabajo", "ObraTrabajo", "IDTrabajo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDObra", "IDObra"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescObra", "DescObra"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("CodTrabajo", "CodTrabajo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTrabajo", "DescTrabajo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("NObra", "NObra")}), "advObraTrabajo")})
        Me.GridVentas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridVentas_DesignTimeLayout.LayoutString = resources.GetString("GridVentas_DesignTimeLayout.LayoutString")
        Me.GridVentas.DesignTimeLayout = GridVentas_DesignTimeLayout
        Me.GridVentas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVentas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridVentas.EntityName = ""
        Me.GridVentas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridVentas.KeyField = "IDLineaAlbaran"
        Me.GridVentas.Location = New System.Drawing.Point(0, 0)
        Me.GridVentas.Name = "GridVentas"
        Me.GridVentas.PrimaryDataFields = Nothing
        Me.GridVentas.SecondaryDataFields = Nothing
        Me.GridVentas.Size = New System.Drawing.Size(835, 258)
        Me.GridVentas.TabIndex = 1
        Me.GridVentas.UseCheck = True
        Me.GridVentas.ViewName = "vFrmBdgGenerarCuadernoCampoVentas"
        '
        'MFiltros
        '
        Me.MFiltros.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Filtros1, Me.Separator2, Me.Save1, Me.DeleteFiltros1})
        Me.MFiltros.Icon = CType(resources.GetObject("MFiltros.Icon"), System.Drawing.Icon)
        Me.MFiltros.Key = "MFiltros"
        Me.MFiltros.Name = "MFiltros"
        '
        'Filtros1
        '
        Me.Filtros1.Key = "Filtros"
        Me.Filtros1.Name = "Filtros1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'Save1
        '
        Me.Save1.Key = "Save"
        Me.Save1.Name = "Save1"
        '
        'DeleteFiltros1
        '
        Me.DeleteFiltros1.Key = "DeleteFiltros"
        Me.DeleteFiltros1.Name = "DeleteFiltros1"
        '
        'Filtros
        '
        Me.Filtros.Icon = CType(resources.GetObject("Filtros.Icon"), System.Drawing.Icon)
        Me.Filtros.Key = "Filtros"
        Me.Filtros.Name = "Filtros"
        Me.Filtros.Text = "Filtros"
        '
        'Save
        '
        Me.Save.Icon = CType(resources.GetObject("Save.Icon"), System.Drawing.Icon)
        Me.Save.Key = "Save"
        Me.Save.Name = "Save"
        Me.Save.Text = "Guardar"
        '
        'MFiltros1
        '
        Me.MFiltros1.Key = "MFiltros"
        Me.MFiltros1.Name = "MFiltros1"
        '
        'btnAbrirFiltro
        '
        Me.btnAbrirFiltro.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.btnAbrirFiltro.Icon = CType(resources.GetObject("btnAbrirFiltro.Icon"), System.Drawing.Icon)
        Me.btnAbrirFiltro.Key = "btnAbrirFiltro"
        Me.btnAbrirFiltro.Name = "btnAbrirFiltro"
        Me.btnAbrirFiltro.ToolTipText = "Abrir Filtro"
        '
        'btnAbrirFiltro1
        '
        Me.btnAbrirFiltro1.Key = "btnAbrirFiltro"
        Me.btnAbrirFiltro1.Name = "btnAbrirFiltro1"
        '
        'DeleteFiltros
        '
        Me.DeleteFiltros.Icon = CType(resources.GetObject("DeleteFiltros.Icon"), System.Drawing.Icon)
        Me.DeleteFiltros.Key = "DeleteFiltros"
        Me.DeleteFiltros.Name = "DeleteFiltros"
        Me.DeleteFiltros.Text = "Borrar"
        '
        'BdgGeneracionCuaderno
        '
        Me.AllowDynamicFilter = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(845, 534)
        Me.Name = "BdgGeneracionCuaderno"
        Me.Text = "BdgGeneracionCuaderno"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.TabCriterios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCriterios.ResumeLayout(False)
        Me.TabPageGenerales.ResumeLayout(False)
        Me.TabPageGenerales.PerformLayout()
        CType(Me.cbxTieneROMA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTieneROPO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTieneRegistroFitosanitario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageAvanzados.ResumeLayout(False)
        Me.TabPageAvanzados.PerformLayout()
        CType(Me.cmbOperadorCentro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOperadorOperario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOperadorObra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOperadorFinca, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabDatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDatos.ResumeLayout(False)
        Me.TabPageFincasSigPac.ResumeLayout(False)
        CType(Me.GridFincasSigpac, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageOperarios.ResumeLayout(False)
        CType(Me.GridOperarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageCentros.ResumeLayout(False)
        CType(Me.GridCentros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageMateriales.ResumeLayout(False)
        CType(Me.GridMateriales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageAnalisis.ResumeLayout(False)
        CType(Me.GridAnalisis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageVentas.ResumeLayout(False)
        CType(Me.GridVentas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
