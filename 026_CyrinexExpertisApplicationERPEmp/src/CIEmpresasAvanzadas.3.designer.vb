Partial Public Class CIEmpresasAvanzadas
   Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

#Region " Código generado por el Diseñador de Windows Forms "
   <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container
      Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Dim GridEXLayout6 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Dim GridEXLayout7 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
      Dim GridEXLayout8 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Dim GridEXLayout9 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Dim GridEXLayout10 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIEmpresasAvanzadas))
      Me.TabCriterios = New Cyrinex.Expertis.Engine.UI.Tab
      Me.TabPageGenerales = New Janus.Windows.UI.Tab.UITabPage
      Me.lblZona = New Cyrinex.Expertis.Engine.UI.Label
      Me.advIDZona = New Cyrinex.Expertis.Engine.UI.AdvSearch
      Me.lblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
      Me.advIDCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
      Me.txtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.advCodPostal = New Cyrinex.Expertis.Engine.UI.AdvSearch
      Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.lblCodPostal = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblListaRobinson = New Cyrinex.Expertis.Engine.UI.Label
      Me.cbxListaRobinson = New Cyrinex.Expertis.Engine.UI.ComboBox
      Me.lblCNAE = New Cyrinex.Expertis.Engine.UI.Label
      Me.AdvIDCNAE = New Cyrinex.Expertis.Engine.UI.AdvSearch
      Me.lbEmpresa = New Cyrinex.Expertis.Engine.UI.Label
      Me.AdvIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
      Me.TabPageAvanzados = New Janus.Windows.UI.Tab.UITabPage
      Me.lblOperadorPersona = New Cyrinex.Expertis.Engine.UI.Label
      Me.btnVerFiltroPersona = New Cyrinex.Expertis.Engine.UI.Button
      Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
      Me.btnDeleteFiltroPersona = New Cyrinex.Expertis.Engine.UI.Button
      Me.txtOrAndPersona = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.txtCriterioPersona = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.txtInNotInPersona = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.cmbOperadorPersona = New Cyrinex.Expertis.Engine.UI.ComboBox
      Me.chkPersona = New Cyrinex.Expertis.Engine.UI.CheckBox
      Me.btnAdvPersona = New Cyrinex.Expertis.Engine.UI.Button
      Me.lblOperadorCategoria = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblOperadorActividad = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblOperadorEmpresa = New Cyrinex.Expertis.Engine.UI.Label
      Me.btnVerFiltroCategoria = New Cyrinex.Expertis.Engine.UI.Button
      Me.btnVerFiltroActividad = New Cyrinex.Expertis.Engine.UI.Button
      Me.btnVerFiltroEmpresa = New Cyrinex.Expertis.Engine.UI.Button
      Me.btnDeleteFiltroCategoria = New Cyrinex.Expertis.Engine.UI.Button
      Me.btnDeleteFiltroActividad = New Cyrinex.Expertis.Engine.UI.Button
      Me.btnDeleteFiltroEmpresa = New Cyrinex.Expertis.Engine.UI.Button
      Me.txtOrAndCategoria = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.txtOrAndActividad = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.txtOrAndEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.txtCriterioCategoria = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.txtCriterioActividad = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.txtCriterioEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.txtInNotInCategoria = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.txtInNotInActividad = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.txtInNotInEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.cmbOperadorCategoria = New Cyrinex.Expertis.Engine.UI.ComboBox
      Me.cmbOperadorActividad = New Cyrinex.Expertis.Engine.UI.ComboBox
      Me.cmbOperadorEmpresa = New Cyrinex.Expertis.Engine.UI.ComboBox
      Me.chkCategoria = New Cyrinex.Expertis.Engine.UI.CheckBox
      Me.chkActividad = New Cyrinex.Expertis.Engine.UI.CheckBox
      Me.chkEmpresa = New Cyrinex.Expertis.Engine.UI.CheckBox
      Me.btnAdvCategoria = New Cyrinex.Expertis.Engine.UI.Button
      Me.btnAdvActividad = New Cyrinex.Expertis.Engine.UI.Button
      Me.btnAdvEmpresa = New Cyrinex.Expertis.Engine.UI.Button
      Me.TabPageCriteriosVentas = New Janus.Windows.UI.Tab.UITabPage
      Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
      Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
      Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
      Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
      Me.txtImporteHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.lblImporteHasta = New Cyrinex.Expertis.Engine.UI.Label
      Me.txtImporteDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.lblImporteDesde = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblIDFamilia = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblIDSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblIdArticulo = New Cyrinex.Expertis.Engine.UI.Label
      Me.advIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
      Me.lblIdTipo = New Cyrinex.Expertis.Engine.UI.Label
      Me.advIDTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
      Me.advIDSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
      Me.advIDFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
      Me.TabDatos = New Cyrinex.Expertis.Engine.UI.Tab
      Me.TabPageEmpresas = New Janus.Windows.UI.Tab.UITabPage
      Me.GridEmpresas = New Cyrinex.Expertis.Engine.UI.Grid
      Me.TabPageActividades = New Janus.Windows.UI.Tab.UITabPage
      Me.GridActividades = New Cyrinex.Expertis.Engine.UI.Grid
      Me.TabPageCategorias = New Janus.Windows.UI.Tab.UITabPage
      Me.GridCategorias = New Cyrinex.Expertis.Engine.UI.Grid
      Me.TabPagePersonas = New Janus.Windows.UI.Tab.UITabPage
      Me.GridPersonas = New Cyrinex.Expertis.Engine.UI.Grid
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
      CType(Me.cbxListaRobinson, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.TabPageAvanzados.SuspendLayout()
      CType(Me.cmbOperadorPersona, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.cmbOperadorCategoria, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.cmbOperadorActividad, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.cmbOperadorEmpresa, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.TabPageCriteriosVentas.SuspendLayout()
      CType(Me.TabDatos, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.TabDatos.SuspendLayout()
      Me.TabPageEmpresas.SuspendLayout()
      CType(Me.GridEmpresas, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.TabPageActividades.SuspendLayout()
      CType(Me.GridActividades, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.TabPageCategorias.SuspendLayout()
      CType(Me.GridCategorias, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.TabPagePersonas.SuspendLayout()
      CType(Me.GridPersonas, System.ComponentModel.ISupportInitialize).BeginInit()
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
      Me.TabCriterios.Location = New System.Drawing.Point(0, 311)
      Me.TabCriterios.Name = "TabCriterios"
      Me.TabCriterios.Size = New System.Drawing.Size(837, 135)
      Me.TabCriterios.TabIndex = 0
      Me.TabCriterios.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageGenerales, Me.TabPageAvanzados, Me.TabPageCriteriosVentas})
      Me.TabCriterios.UseThemes = True
      '
      'TabPageGenerales
      '
      Me.TabPageGenerales.Controls.Add(Me.lblZona)
      Me.TabPageGenerales.Controls.Add(Me.advIDZona)
      Me.TabPageGenerales.Controls.Add(Me.lblCentroGestion)
      Me.TabPageGenerales.Controls.Add(Me.advIDCentroGestion)
      Me.TabPageGenerales.Controls.Add(Me.txtPoblacion)
      Me.TabPageGenerales.Controls.Add(Me.advCodPostal)
      Me.TabPageGenerales.Controls.Add(Me.txtProvincia)
      Me.TabPageGenerales.Controls.Add(Me.lblCodPostal)
      Me.TabPageGenerales.Controls.Add(Me.lblPoblacion)
      Me.TabPageGenerales.Controls.Add(Me.lblProvincia)
      Me.TabPageGenerales.Controls.Add(Me.lblListaRobinson)
      Me.TabPageGenerales.Controls.Add(Me.cbxListaRobinson)
      Me.TabPageGenerales.Controls.Add(Me.lblCNAE)
      Me.TabPageGenerales.Controls.Add(Me.AdvIDCNAE)
      Me.TabPageGenerales.Controls.Add(Me.lbEmpresa)
      Me.TabPageGenerales.Controls.Add(Me.AdvIDEmpresa)
      Me.TabPageGenerales.Key = "Generales"
      Me.TabPageGenerales.Location = New System.Drawing.Point(1, 21)
      Me.TabPageGenerales.Name = "TabPageGenerales"
      Me.TabPageGenerales.Size = New System.Drawing.Size(835, 113)
      Me.TabPageGenerales.TabStop = True
      Me.TabPageGenerales.Text = "Generales"
      '
      'lblZona
      '
      Me.lblZona.Location = New System.Drawing.Point(281, 68)
      Me.lblZona.Name = "lblZona"
      Me.lblZona.Size = New System.Drawing.Size(36, 13)
      Me.lblZona.TabIndex = 149
      Me.lblZona.Text = "Zona"
      '
      'advIDZona
      '
      Me.advIDZona.DisabledBackColor = System.Drawing.Color.White
      Me.advIDZona.EntityName = "Zona"
      Me.advIDZona.Location = New System.Drawing.Point(377, 64)
      Me.advIDZona.Name = "advIDZona"
      Me.advIDZona.SecondaryDataFields = "IDZona"
      Me.advIDZona.Size = New System.Drawing.Size(123, 23)
      Me.advIDZona.TabIndex = 4
      '
      'lblCentroGestion
      '
      Me.lblCentroGestion.Location = New System.Drawing.Point(281, 43)
      Me.lblCentroGestion.Name = "lblCentroGestion"
      Me.lblCentroGestion.Size = New System.Drawing.Size(67, 13)
      Me.lblCentroGestion.TabIndex = 147
      Me.lblCentroGestion.Text = "C. Gestión"
      '
      'advIDCentroGestion
      '
      Me.advIDCentroGestion.DisabledBackColor = System.Drawing.Color.White
      Me.advIDCentroGestion.EntityName = "CentroGestion"
      Me.advIDCentroGestion.Location = New System.Drawing.Point(377, 38)
      Me.advIDCentroGestion.Name = "advIDCentroGestion"
      Me.advIDCentroGestion.SecondaryDataFields = "IDCentroGestion"
      Me.advIDCentroGestion.Size = New System.Drawing.Size(123, 23)
      Me.advIDCentroGestion.TabIndex = 3
      '
      'txtPoblacion
      '
      Me.txtPoblacion.DisabledBackColor = System.Drawing.Color.White
      Me.txtPoblacion.Location = New System.Drawing.Point(646, 39)
      Me.txtPoblacion.Name = "txtPoblacion"
      Me.txtPoblacion.Size = New System.Drawing.Size(184, 21)
      Me.txtPoblacion.TabIndex = 6
      '
      'advCodPostal
      '
      Me.advCodPostal.DisabledBackColor = System.Drawing.Color.White
      Me.advCodPostal.EntityName = "Poblacion"
      Me.advCodPostal.Location = New System.Drawing.Point(646, 12)
      Me.advCodPostal.Name = "advCodPostal"
      Me.advCodPostal.SecondaryDataFields = "CodPostal"
      Me.advCodPostal.Size = New System.Drawing.Size(80, 23)
      Me.advCodPostal.TabIndex = 5
      '
      'txtProvincia
      '
      Me.txtProvincia.DisabledBackColor = System.Drawing.Color.White
      Me.txtProvincia.Location = New System.Drawing.Point(646, 64)
      Me.txtProvincia.Name = "txtProvincia"
      Me.txtProvincia.Size = New System.Drawing.Size(184, 21)
      Me.txtProvincia.TabIndex = 7
      '
      'lblCodPostal
      '
      Me.lblCodPostal.Location = New System.Drawing.Point(582, 12)
      Me.lblCodPostal.Name = "lblCodPostal"
      Me.lblCodPostal.Size = New System.Drawing.Size(31, 13)
      Me.lblCodPostal.TabIndex = 141
      Me.lblCodPostal.Text = "C.P."
      '
      'lblPoblacion
      '
      Me.lblPoblacion.Location = New System.Drawing.Point(582, 38)
      Me.lblPoblacion.Name = "lblPoblacion"
      Me.lblPoblacion.Size = New System.Drawing.Size(61, 13)
      Me.lblPoblacion.TabIndex = 142
      Me.lblPoblacion.Text = "Población"
      '
      'lblProvincia
      '
      Me.lblProvincia.Location = New System.Drawing.Point(582, 64)
      Me.lblProvincia.Name = "lblProvincia"
      Me.lblProvincia.Size = New System.Drawing.Size(59, 13)
      Me.lblProvincia.TabIndex = 145
      Me.lblProvincia.Text = "Provincia"
      '
      'lblListaRobinson
      '
      Me.lblListaRobinson.Location = New System.Drawing.Point(281, 16)
      Me.lblListaRobinson.Name = "lblListaRobinson"
      Me.lblListaRobinson.Size = New System.Drawing.Size(89, 13)
      Me.lblListaRobinson.TabIndex = 140
      Me.lblListaRobinson.Text = "Lista Robinson"
      '
      'cbxListaRobinson
      '
      GridEXLayout4.LayoutString = resources.GetString("cbxListaRobinson_DesignTimeLayout.LayoutString")
      Me.cbxListaRobinson.DesignTimeLayout = GridEXLayout4
      Me.cbxListaRobinson.DisabledBackColor = System.Drawing.Color.White
      Me.cbxListaRobinson.Location = New System.Drawing.Point(377, 14)
      Me.cbxListaRobinson.Name = "cbxListaRobinson"
      Me.cbxListaRobinson.SelectedIndex = -1
      Me.cbxListaRobinson.SelectedItem = Nothing
      Me.cbxListaRobinson.Size = New System.Drawing.Size(123, 21)
      Me.cbxListaRobinson.TabIndex = 2
      '
      'lblCNAE
      '
      Me.lblCNAE.Location = New System.Drawing.Point(8, 41)
      Me.lblCNAE.Name = "lblCNAE"
      Me.lblCNAE.Size = New System.Drawing.Size(55, 13)
      Me.lblCNAE.TabIndex = 136
      Me.lblCNAE.Text = "C.N.A.E."
      '
      'AdvIDCNAE
      '
      Me.AdvIDCNAE.DisabledBackColor = System.Drawing.Color.White
      Me.AdvIDCNAE.EntityName = "CNAE"
      Me.AdvIDCNAE.Location = New System.Drawing.Point(69, 38)
      Me.AdvIDCNAE.Name = "AdvIDCNAE"
      Me.AdvIDCNAE.SecondaryDataFields = "IDCNAE"
      Me.AdvIDCNAE.Size = New System.Drawing.Size(123, 23)
      Me.AdvIDCNAE.TabIndex = 1
      '
      'lbEmpresa
      '
      Me.lbEmpresa.Location = New System.Drawing.Point(8, 12)
      Me.lbEmpresa.Name = "lbEmpresa"
      Me.lbEmpresa.Size = New System.Drawing.Size(48, 13)
      Me.lbEmpresa.TabIndex = 16
      Me.lbEmpresa.Text = "Cuenta"
      '
      'AdvIDEmpresa
      '
      Me.AdvIDEmpresa.DisabledBackColor = System.Drawing.Color.White
      Me.AdvIDEmpresa.EntityName = "Empresa"
      Me.AdvIDEmpresa.Location = New System.Drawing.Point(69, 12)
      Me.AdvIDEmpresa.Name = "AdvIDEmpresa"
      Me.AdvIDEmpresa.SecondaryDataFields = "IDEmpresa"
      Me.AdvIDEmpresa.Size = New System.Drawing.Size(123, 23)
      Me.AdvIDEmpresa.TabIndex = 0
      Me.AdvIDEmpresa.ViewName = "tbMaestroEmpresa"
      '
      'TabPageAvanzados
      '
      Me.TabPageAvanzados.Controls.Add(Me.lblOperadorPersona)
      Me.TabPageAvanzados.Controls.Add(Me.btnVerFiltroPersona)
      Me.TabPageAvanzados.Controls.Add(Me.btnDeleteFiltroPersona)
      Me.TabPageAvanzados.Controls.Add(Me.txtOrAndPersona)
      Me.TabPageAvanzados.Controls.Add(Me.txtCriterioPersona)
      Me.TabPageAvanzados.Controls.Add(Me.txtInNotInPersona)
      Me.TabPageAvanzados.Controls.Add(Me.cmbOperadorPersona)
      Me.TabPageAvanzados.Controls.Add(Me.chkPersona)
      Me.TabPageAvanzados.Controls.Add(Me.btnAdvPersona)
      Me.TabPageAvanzados.Controls.Add(Me.lblOperadorCategoria)
      Me.TabPageAvanzados.Controls.Add(Me.lblOperadorActividad)
      Me.TabPageAvanzados.Controls.Add(Me.lblOperadorEmpresa)
      Me.TabPageAvanzados.Controls.Add(Me.btnVerFiltroCategoria)
      Me.TabPageAvanzados.Controls.Add(Me.btnVerFiltroActividad)
      Me.TabPageAvanzados.Controls.Add(Me.btnVerFiltroEmpresa)
      Me.TabPageAvanzados.Controls.Add(Me.btnDeleteFiltroCategoria)
      Me.TabPageAvanzados.Controls.Add(Me.btnDeleteFiltroActividad)
      Me.TabPageAvanzados.Controls.Add(Me.btnDeleteFiltroEmpresa)
      Me.TabPageAvanzados.Controls.Add(Me.txtOrAndCategoria)
      Me.TabPageAvanzados.Controls.Add(Me.txtOrAndActividad)
      Me.TabPageAvanzados.Controls.Add(Me.txtOrAndEmpresa)
      Me.TabPageAvanzados.Controls.Add(Me.txtCriterioCategoria)
      Me.TabPageAvanzados.Controls.Add(Me.txtCriterioActividad)
      Me.TabPageAvanzados.Controls.Add(Me.txtCriterioEmpresa)
      Me.TabPageAvanzados.Controls.Add(Me.txtInNotInCategoria)
      Me.TabPageAvanzados.Controls.Add(Me.txtInNotInActividad)
      Me.TabPageAvanzados.Controls.Add(Me.txtInNotInEmpresa)
      Me.TabPageAvanzados.Controls.Add(Me.cmbOperadorCategoria)
      Me.TabPageAvanzados.Controls.Add(Me.cmbOperadorActividad)
      Me.TabPageAvanzados.Controls.Add(Me.cmbOperadorEmpresa)
      Me.TabPageAvanzados.Controls.Add(Me.chkCategoria)
      Me.TabPageAvanzados.Controls.Add(Me.chkActividad)
      Me.TabPageAvanzados.Controls.Add(Me.chkEmpresa)
      Me.TabPageAvanzados.Controls.Add(Me.btnAdvCategoria)
      Me.TabPageAvanzados.Controls.Add(Me.btnAdvActividad)
      Me.TabPageAvanzados.Controls.Add(Me.btnAdvEmpresa)
      Me.TabPageAvanzados.Key = "Avanzados"
      Me.TabPageAvanzados.Location = New System.Drawing.Point(1, 21)
      Me.TabPageAvanzados.Name = "TabPageAvanzados"
      Me.TabPageAvanzados.Size = New System.Drawing.Size(835, 113)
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
      'btnVerFiltroPersona
      '
      Me.btnVerFiltroPersona.Enabled = False
      Me.btnVerFiltroPersona.ImageIndex = 1
      Me.btnVerFiltroPersona.ImageList = Me.ImageList1
      Me.btnVerFiltroPersona.Location = New System.Drawing.Point(778, 86)
      Me.btnVerFiltroPersona.Name = "btnVerFiltroPersona"
      Me.btnVerFiltroPersona.Size = New System.Drawing.Size(24, 23)
      Me.btnVerFiltroPersona.TabIndex = 18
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
      'btnDeleteFiltroPersona
      '
      Me.btnDeleteFiltroPersona.Enabled = False
      Me.btnDeleteFiltroPersona.ImageIndex = 2
      Me.btnDeleteFiltroPersona.ImageList = Me.ImageList1
      Me.btnDeleteFiltroPersona.Location = New System.Drawing.Point(806, 86)
      Me.btnDeleteFiltroPersona.Name = "btnDeleteFiltroPersona"
      Me.btnDeleteFiltroPersona.Size = New System.Drawing.Size(24, 23)
      Me.btnDeleteFiltroPersona.TabIndex = 19
      Me.btnDeleteFiltroPersona.Tag = "EmpresaPersona"
      '
      'txtOrAndPersona
      '
      Me.txtOrAndPersona.AcceptsTab = True
      Me.txtOrAndPersona.DisabledBackColor = System.Drawing.Color.White
      Me.txtOrAndPersona.Enabled = False
      Me.txtOrAndPersona.Location = New System.Drawing.Point(733, 88)
      Me.txtOrAndPersona.Name = "txtOrAndPersona"
      Me.txtOrAndPersona.Size = New System.Drawing.Size(40, 21)
      Me.txtOrAndPersona.TabIndex = 344
      '
      'txtCriterioPersona
      '
      Me.txtCriterioPersona.DisabledBackColor = System.Drawing.Color.White
      Me.txtCriterioPersona.Enabled = False
      Me.txtCriterioPersona.Location = New System.Drawing.Point(424, 88)
      Me.txtCriterioPersona.Name = "txtCriterioPersona"
      Me.txtCriterioPersona.Size = New System.Drawing.Size(304, 21)
      Me.txtCriterioPersona.TabIndex = 343
      '
      'txtInNotInPersona
      '
      Me.txtInNotInPersona.DisabledBackColor = System.Drawing.Color.White
      Me.txtInNotInPersona.Enabled = False
      Me.txtInNotInPersona.Location = New System.Drawing.Point(379, 88)
      Me.txtInNotInPersona.Name = "txtInNotInPersona"
      Me.txtInNotInPersona.Size = New System.Drawing.Size(40, 21)
      Me.txtInNotInPersona.TabIndex = 342
      '
      'cmbOperadorPersona
      '
      GridEXLayout5.LayoutString = resources.GetString("cmbOperadorPersona_DesignTimeLayout.LayoutString")
      Me.cmbOperadorPersona.DesignTimeLayout = GridEXLayout5
      Me.cmbOperadorPersona.DisabledBackColor = System.Drawing.Color.White
      Me.cmbOperadorPersona.Enabled = False
      Me.cmbOperadorPersona.Location = New System.Drawing.Point(309, 88)
      Me.cmbOperadorPersona.Name = "cmbOperadorPersona"
      Me.cmbOperadorPersona.SelectedIndex = -1
      Me.cmbOperadorPersona.SelectedItem = Nothing
      Me.cmbOperadorPersona.Size = New System.Drawing.Size(65, 21)
      Me.cmbOperadorPersona.TabIndex = 17
      '
      'chkPersona
      '
      Me.chkPersona.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.chkPersona.Enabled = False
      Me.chkPersona.Location = New System.Drawing.Point(8, 86)
      Me.chkPersona.Name = "chkPersona"
      Me.chkPersona.Size = New System.Drawing.Size(160, 23)
      Me.chkPersona.TabIndex = 15
      Me.chkPersona.Text = "Incluido / No Incluido"
      '
      'btnAdvPersona
      '
      Me.btnAdvPersona.ImageIndex = 0
      Me.btnAdvPersona.ImageList = Me.ImageList1
      Me.btnAdvPersona.Location = New System.Drawing.Point(175, 86)
      Me.btnAdvPersona.Name = "btnAdvPersona"
      Me.btnAdvPersona.Size = New System.Drawing.Size(88, 23)
      Me.btnAdvPersona.TabIndex = 16
      Me.btnAdvPersona.Tag = "EmpresaPersona"
      Me.btnAdvPersona.Text = "Persona"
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
      'btnVerFiltroCategoria
      '
      Me.btnVerFiltroCategoria.Enabled = False
      Me.btnVerFiltroCategoria.ImageIndex = 1
      Me.btnVerFiltroCategoria.ImageList = Me.ImageList1
      Me.btnVerFiltroCategoria.Location = New System.Drawing.Point(778, 59)
      Me.btnVerFiltroCategoria.Name = "btnVerFiltroCategoria"
      Me.btnVerFiltroCategoria.Size = New System.Drawing.Size(24, 23)
      Me.btnVerFiltroCategoria.TabIndex = 13
      '
      'btnVerFiltroActividad
      '
      Me.btnVerFiltroActividad.Enabled = False
      Me.btnVerFiltroActividad.ImageIndex = 1
      Me.btnVerFiltroActividad.ImageList = Me.ImageList1
      Me.btnVerFiltroActividad.Location = New System.Drawing.Point(778, 32)
      Me.btnVerFiltroActividad.Name = "btnVerFiltroActividad"
      Me.btnVerFiltroActividad.Size = New System.Drawing.Size(24, 23)
      Me.btnVerFiltroActividad.TabIndex = 8
      '
      'btnVerFiltroEmpresa
      '
      Me.btnVerFiltroEmpresa.Enabled = False
      Me.btnVerFiltroEmpresa.ImageIndex = 1
      Me.btnVerFiltroEmpresa.ImageList = Me.ImageList1
      Me.btnVerFiltroEmpresa.Location = New System.Drawing.Point(778, 5)
      Me.btnVerFiltroEmpresa.Name = "btnVerFiltroEmpresa"
      Me.btnVerFiltroEmpresa.Size = New System.Drawing.Size(24, 23)
      Me.btnVerFiltroEmpresa.TabIndex = 3
      '
      'btnDeleteFiltroCategoria
      '
      Me.btnDeleteFiltroCategoria.Enabled = False
      Me.btnDeleteFiltroCategoria.ImageIndex = 2
      Me.btnDeleteFiltroCategoria.ImageList = Me.ImageList1
      Me.btnDeleteFiltroCategoria.Location = New System.Drawing.Point(806, 59)
      Me.btnDeleteFiltroCategoria.Name = "btnDeleteFiltroCategoria"
      Me.btnDeleteFiltroCategoria.Size = New System.Drawing.Size(24, 23)
      Me.btnDeleteFiltroCategoria.TabIndex = 14
      Me.btnDeleteFiltroCategoria.Tag = "EmpresaCategoria"
      '
      'btnDeleteFiltroActividad
      '
      Me.btnDeleteFiltroActividad.Enabled = False
      Me.btnDeleteFiltroActividad.ImageIndex = 2
      Me.btnDeleteFiltroActividad.ImageList = Me.ImageList1
      Me.btnDeleteFiltroActividad.Location = New System.Drawing.Point(806, 32)
      Me.btnDeleteFiltroActividad.Name = "btnDeleteFiltroActividad"
      Me.btnDeleteFiltroActividad.Size = New System.Drawing.Size(24, 23)
      Me.btnDeleteFiltroActividad.TabIndex = 9
      Me.btnDeleteFiltroActividad.Tag = "EmpresaActividad"
      '
      'btnDeleteFiltroEmpresa
      '
      Me.btnDeleteFiltroEmpresa.Enabled = False
      Me.btnDeleteFiltroEmpresa.ImageIndex = 2
      Me.btnDeleteFiltroEmpresa.ImageList = Me.ImageList1
      Me.btnDeleteFiltroEmpresa.Location = New System.Drawing.Point(806, 5)
      Me.btnDeleteFiltroEmpresa.Name = "btnDeleteFiltroEmpresa"
      Me.btnDeleteFiltroEmpresa.Size = New System.Drawing.Size(24, 23)
      Me.btnDeleteFiltroEmpresa.TabIndex = 4
      Me.btnDeleteFiltroEmpresa.Tag = "Empresa"
      '
      'txtOrAndCategoria
      '
      Me.txtOrAndCategoria.AcceptsTab = True
      Me.txtOrAndCategoria.DisabledBackColor = System.Drawing.Color.White
      Me.txtOrAndCategoria.Enabled = False
      Me.txtOrAndCategoria.Location = New System.Drawing.Point(733, 61)
      Me.txtOrAndCategoria.Name = "txtOrAndCategoria"
      Me.txtOrAndCategoria.Size = New System.Drawing.Size(40, 21)
      Me.txtOrAndCategoria.TabIndex = 328
      '
      'txtOrAndActividad
      '
      Me.txtOrAndActividad.DisabledBackColor = System.Drawing.Color.White
      Me.txtOrAndActividad.Enabled = False
      Me.txtOrAndActividad.Location = New System.Drawing.Point(733, 34)
      Me.txtOrAndActividad.Name = "txtOrAndActividad"
      Me.txtOrAndActividad.Size = New System.Drawing.Size(40, 21)
      Me.txtOrAndActividad.TabIndex = 327
      '
      'txtOrAndEmpresa
      '
      Me.txtOrAndEmpresa.DisabledBackColor = System.Drawing.Color.White
      Me.txtOrAndEmpresa.Enabled = False
      Me.txtOrAndEmpresa.Location = New System.Drawing.Point(733, 7)
      Me.txtOrAndEmpresa.Name = "txtOrAndEmpresa"
      Me.txtOrAndEmpresa.Size = New System.Drawing.Size(40, 21)
      Me.txtOrAndEmpresa.TabIndex = 326
      '
      'txtCriterioCategoria
      '
      Me.txtCriterioCategoria.DisabledBackColor = System.Drawing.Color.White
      Me.txtCriterioCategoria.Enabled = False
      Me.txtCriterioCategoria.Location = New System.Drawing.Point(424, 61)
      Me.txtCriterioCategoria.Name = "txtCriterioCategoria"
      Me.txtCriterioCategoria.Size = New System.Drawing.Size(304, 21)
      Me.txtCriterioCategoria.TabIndex = 325
      '
      'txtCriterioActividad
      '
      Me.txtCriterioActividad.DisabledBackColor = System.Drawing.Color.White
      Me.txtCriterioActividad.Enabled = False
      Me.txtCriterioActividad.Location = New System.Drawing.Point(424, 34)
      Me.txtCriterioActividad.Name = "txtCriterioActividad"
      Me.txtCriterioActividad.Size = New System.Drawing.Size(304, 21)
      Me.txtCriterioActividad.TabIndex = 324
      '
      'txtCriterioEmpresa
      '
      Me.txtCriterioEmpresa.DisabledBackColor = System.Drawing.Color.White
      Me.txtCriterioEmpresa.Enabled = False
      Me.txtCriterioEmpresa.Location = New System.Drawing.Point(424, 7)
      Me.txtCriterioEmpresa.Name = "txtCriterioEmpresa"
      Me.txtCriterioEmpresa.Size = New System.Drawing.Size(304, 21)
      Me.txtCriterioEmpresa.TabIndex = 323
      '
      'txtInNotInCategoria
      '
      Me.txtInNotInCategoria.DisabledBackColor = System.Drawing.Color.White
      Me.txtInNotInCategoria.Enabled = False
      Me.txtInNotInCategoria.Location = New System.Drawing.Point(379, 61)
      Me.txtInNotInCategoria.Name = "txtInNotInCategoria"
      Me.txtInNotInCategoria.Size = New System.Drawing.Size(40, 21)
      Me.txtInNotInCategoria.TabIndex = 322
      '
      'txtInNotInActividad
      '
      Me.txtInNotInActividad.DisabledBackColor = System.Drawing.Color.White
      Me.txtInNotInActividad.Enabled = False
      Me.txtInNotInActividad.Location = New System.Drawing.Point(379, 34)
      Me.txtInNotInActividad.Name = "txtInNotInActividad"
      Me.txtInNotInActividad.Size = New System.Drawing.Size(40, 21)
      Me.txtInNotInActividad.TabIndex = 321
      '
      'txtInNotInEmpresa
      '
      Me.txtInNotInEmpresa.DisabledBackColor = System.Drawing.Color.White
      Me.txtInNotInEmpresa.Enabled = False
      Me.txtInNotInEmpresa.Location = New System.Drawing.Point(379, 7)
      Me.txtInNotInEmpresa.Name = "txtInNotInEmpresa"
      Me.txtInNotInEmpresa.Size = New System.Drawing.Size(40, 21)
      Me.txtInNotInEmpresa.TabIndex = 320
      '
      'cmbOperadorCategoria
      '
      GridEXLayout1.LayoutString = resources.GetString("cmbOperadorCategoria_DesignTimeLayout.LayoutString")
      Me.cmbOperadorCategoria.DesignTimeLayout = GridEXLayout1
      Me.cmbOperadorCategoria.DisabledBackColor = System.Drawing.Color.White
      Me.cmbOperadorCategoria.Enabled = False
      Me.cmbOperadorCategoria.Location = New System.Drawing.Point(309, 61)
      Me.cmbOperadorCategoria.Name = "cmbOperadorCategoria"
      Me.cmbOperadorCategoria.SelectedIndex = -1
      Me.cmbOperadorCategoria.SelectedItem = Nothing
      Me.cmbOperadorCategoria.Size = New System.Drawing.Size(65, 21)
      Me.cmbOperadorCategoria.TabIndex = 12
      '
      'cmbOperadorActividad
      '
      GridEXLayout2.LayoutString = resources.GetString("cmbOperadorActividad_DesignTimeLayout.LayoutString")
      Me.cmbOperadorActividad.DesignTimeLayout = GridEXLayout2
      Me.cmbOperadorActividad.DisabledBackColor = System.Drawing.Color.White
      Me.cmbOperadorActividad.Enabled = False
      Me.cmbOperadorActividad.Location = New System.Drawing.Point(309, 34)
      Me.cmbOperadorActividad.Name = "cmbOperadorActividad"
      Me.cmbOperadorActividad.SelectedIndex = -1
      Me.cmbOperadorActividad.SelectedItem = Nothing
      Me.cmbOperadorActividad.Size = New System.Drawing.Size(65, 21)
      Me.cmbOperadorActividad.TabIndex = 7
      '
      'cmbOperadorEmpresa
      '
      GridEXLayout3.LayoutString = resources.GetString("cmbOperadorEmpresa_DesignTimeLayout.LayoutString")
      Me.cmbOperadorEmpresa.DesignTimeLayout = GridEXLayout3
      Me.cmbOperadorEmpresa.DisabledBackColor = System.Drawing.Color.White
      Me.cmbOperadorEmpresa.Enabled = False
      Me.cmbOperadorEmpresa.Location = New System.Drawing.Point(309, 7)
      Me.cmbOperadorEmpresa.Name = "cmbOperadorEmpresa"
      Me.cmbOperadorEmpresa.SelectedIndex = -1
      Me.cmbOperadorEmpresa.SelectedItem = Nothing
      Me.cmbOperadorEmpresa.Size = New System.Drawing.Size(65, 21)
      Me.cmbOperadorEmpresa.TabIndex = 2
      '
      'chkCategoria
      '
      Me.chkCategoria.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.chkCategoria.Enabled = False
      Me.chkCategoria.Location = New System.Drawing.Point(8, 59)
      Me.chkCategoria.Name = "chkCategoria"
      Me.chkCategoria.Size = New System.Drawing.Size(160, 23)
      Me.chkCategoria.TabIndex = 10
      Me.chkCategoria.Text = "Incluido / No Incluido"
      '
      'chkActividad
      '
      Me.chkActividad.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.chkActividad.Enabled = False
      Me.chkActividad.Location = New System.Drawing.Point(8, 32)
      Me.chkActividad.Name = "chkActividad"
      Me.chkActividad.Size = New System.Drawing.Size(160, 23)
      Me.chkActividad.TabIndex = 5
      Me.chkActividad.Text = "Incluido / No Incluido"
      '
      'chkEmpresa
      '
      Me.chkEmpresa.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.chkEmpresa.Enabled = False
      Me.chkEmpresa.Location = New System.Drawing.Point(8, 5)
      Me.chkEmpresa.Name = "chkEmpresa"
      Me.chkEmpresa.Size = New System.Drawing.Size(160, 23)
      Me.chkEmpresa.TabIndex = 0
      Me.chkEmpresa.Text = "Incluido / No Incluido"
      '
      'btnAdvCategoria
      '
      Me.btnAdvCategoria.ImageIndex = 0
      Me.btnAdvCategoria.ImageList = Me.ImageList1
      Me.btnAdvCategoria.Location = New System.Drawing.Point(175, 59)
      Me.btnAdvCategoria.Name = "btnAdvCategoria"
      Me.btnAdvCategoria.Size = New System.Drawing.Size(88, 23)
      Me.btnAdvCategoria.TabIndex = 11
      Me.btnAdvCategoria.Tag = "EmpresaCategoria"
      Me.btnAdvCategoria.Text = "Categoría"
      '
      'btnAdvActividad
      '
      Me.btnAdvActividad.ImageIndex = 0
      Me.btnAdvActividad.ImageList = Me.ImageList1
      Me.btnAdvActividad.Location = New System.Drawing.Point(175, 32)
      Me.btnAdvActividad.Name = "btnAdvActividad"
      Me.btnAdvActividad.Size = New System.Drawing.Size(88, 23)
      Me.btnAdvActividad.TabIndex = 6
      Me.btnAdvActividad.Tag = "EmpresaActividad"
      Me.btnAdvActividad.Text = "Actividad"
      '
      'btnAdvEmpresa
      '
      Me.btnAdvEmpresa.ImageIndex = 0
      Me.btnAdvEmpresa.ImageList = Me.ImageList1
      Me.btnAdvEmpresa.Location = New System.Drawing.Point(175, 5)
      Me.btnAdvEmpresa.Name = "btnAdvEmpresa"
      Me.btnAdvEmpresa.Size = New System.Drawing.Size(88, 23)
      Me.btnAdvEmpresa.TabIndex = 1
      Me.btnAdvEmpresa.Tag = "Empresa"
      Me.btnAdvEmpresa.Text = "Cuenta"
      '
      'TabPageCriteriosVentas
      '
      Me.TabPageCriteriosVentas.Controls.Add(Me.Label1)
      Me.TabPageCriteriosVentas.Controls.Add(Me.Label2)
      Me.TabPageCriteriosVentas.Controls.Add(Me.cbxFechaHasta)
      Me.TabPageCriteriosVentas.Controls.Add(Me.cbxFechaDesde)
      Me.TabPageCriteriosVentas.Controls.Add(Me.txtImporteHasta)
      Me.TabPageCriteriosVentas.Controls.Add(Me.lblImporteHasta)
      Me.TabPageCriteriosVentas.Controls.Add(Me.txtImporteDesde)
      Me.TabPageCriteriosVentas.Controls.Add(Me.lblImporteDesde)
      Me.TabPageCriteriosVentas.Controls.Add(Me.lblIDFamilia)
      Me.TabPageCriteriosVentas.Controls.Add(Me.lblIDSubFamilia)
      Me.TabPageCriteriosVentas.Controls.Add(Me.lblIdArticulo)
      Me.TabPageCriteriosVentas.Controls.Add(Me.advIDArticulo)
      Me.TabPageCriteriosVentas.Controls.Add(Me.lblIdTipo)
      Me.TabPageCriteriosVentas.Controls.Add(Me.advIDTipo)
      Me.TabPageCriteriosVentas.Controls.Add(Me.advIDSubFamilia)
      Me.TabPageCriteriosVentas.Controls.Add(Me.advIDFamilia)
      Me.TabPageCriteriosVentas.Enabled = False
      Me.TabPageCriteriosVentas.Key = "Ventas"
      Me.TabPageCriteriosVentas.Location = New System.Drawing.Point(1, 21)
      Me.TabPageCriteriosVentas.Name = "TabPageCriteriosVentas"
      Me.TabPageCriteriosVentas.Size = New System.Drawing.Size(835, 113)
      Me.TabPageCriteriosVentas.TabStop = True
      Me.TabPageCriteriosVentas.Text = "Ventas"
      '
      'Label1
      '
      Me.Label1.Location = New System.Drawing.Point(410, 58)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(76, 13)
      Me.Label1.TabIndex = 38
      Me.Label1.Text = "Fecha Hasta"
      '
      'Label2
      '
      Me.Label2.Location = New System.Drawing.Point(410, 34)
      Me.Label2.Name = "Label2"
      Me.Label2.Size = New System.Drawing.Size(80, 13)
      Me.Label2.TabIndex = 37
      Me.Label2.Text = "Fecha Desde"
      Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
      '
      'cbxFechaHasta
      '
      Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
      Me.cbxFechaHasta.Location = New System.Drawing.Point(495, 54)
      Me.cbxFechaHasta.Name = "cbxFechaHasta"
      Me.cbxFechaHasta.Size = New System.Drawing.Size(116, 21)
      Me.cbxFechaHasta.TabIndex = 5
      '
      'cbxFechaDesde
      '
      Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
      Me.cbxFechaDesde.Location = New System.Drawing.Point(495, 30)
      Me.cbxFechaDesde.Name = "cbxFechaDesde"
      Me.cbxFechaDesde.Size = New System.Drawing.Size(116, 21)
      Me.cbxFechaDesde.TabIndex = 4
      '
      'txtImporteHasta
      '
      Me.txtImporteHasta.DisabledBackColor = System.Drawing.Color.White
      Me.txtImporteHasta.Location = New System.Drawing.Point(728, 54)
      Me.txtImporteHasta.Name = "txtImporteHasta"
      Me.txtImporteHasta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
      Me.txtImporteHasta.Size = New System.Drawing.Size(100, 21)
      Me.txtImporteHasta.TabIndex = 7
      '
      'lblImporteHasta
      '
      Me.lblImporteHasta.Location = New System.Drawing.Point(630, 58)
      Me.lblImporteHasta.Name = "lblImporteHasta"
      Me.lblImporteHasta.Size = New System.Drawing.Size(89, 13)
      Me.lblImporteHasta.TabIndex = 33
      Me.lblImporteHasta.Text = "Importe Hasta"
      '
      'txtImporteDesde
      '
      Me.txtImporteDesde.DisabledBackColor = System.Drawing.Color.White
      Me.txtImporteDesde.Location = New System.Drawing.Point(728, 30)
      Me.txtImporteDesde.Name = "txtImporteDesde"
      Me.txtImporteDesde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
      Me.txtImporteDesde.Size = New System.Drawing.Size(100, 21)
      Me.txtImporteDesde.TabIndex = 6
      '
      'lblImporteDesde
      '
      Me.lblImporteDesde.Location = New System.Drawing.Point(629, 34)
      Me.lblImporteDesde.Name = "lblImporteDesde"
      Me.lblImporteDesde.Size = New System.Drawing.Size(93, 13)
      Me.lblImporteDesde.TabIndex = 31
      Me.lblImporteDesde.Text = "Importe Desde"
      Me.lblImporteDesde.TextAlign = System.Drawing.ContentAlignment.TopCenter
      '
      'lblIDFamilia
      '
      Me.lblIDFamilia.Location = New System.Drawing.Point(202, 33)
      Me.lblIDFamilia.Name = "lblIDFamilia"
      Me.lblIDFamilia.Size = New System.Drawing.Size(47, 13)
      Me.lblIDFamilia.TabIndex = 30
      Me.lblIDFamilia.Text = "Familia"
      '
      'lblIDSubFamilia
      '
      Me.lblIDSubFamilia.Location = New System.Drawing.Point(202, 59)
      Me.lblIDSubFamilia.Name = "lblIDSubFamilia"
      Me.lblIDSubFamilia.Size = New System.Drawing.Size(69, 13)
      Me.lblIDSubFamilia.TabIndex = 29
      Me.lblIDSubFamilia.Text = "SubFamilia"
      '
      'lblIdArticulo
      '
      Me.lblIdArticulo.Location = New System.Drawing.Point(10, 33)
      Me.lblIdArticulo.Name = "lblIdArticulo"
      Me.lblIdArticulo.Size = New System.Drawing.Size(50, 13)
      Me.lblIdArticulo.TabIndex = 23
      Me.lblIdArticulo.Text = "Artículo"
      '
      'advIDArticulo
      '
      Me.advIDArticulo.DisabledBackColor = System.Drawing.Color.White
      Me.advIDArticulo.EntityName = "Articulo"
      Me.advIDArticulo.Location = New System.Drawing.Point(68, 28)
      Me.advIDArticulo.Name = "advIDArticulo"
      Me.advIDArticulo.SecondaryDataFields = "IDArticulo"
      Me.advIDArticulo.Size = New System.Drawing.Size(117, 23)
      Me.advIDArticulo.TabIndex = 0
      '
      'lblIdTipo
      '
      Me.lblIdTipo.Location = New System.Drawing.Point(10, 59)
      Me.lblIdTipo.Name = "lblIdTipo"
      Me.lblIdTipo.Size = New System.Drawing.Size(31, 13)
      Me.lblIdTipo.TabIndex = 27
      Me.lblIdTipo.Tag = "IdRec=4456;"
      Me.lblIdTipo.Text = "Tipo"
      '
      'advIDTipo
      '
      Me.advIDTipo.DisabledBackColor = System.Drawing.Color.White
      Me.advIDTipo.EntityName = "TipoArticulo"
      Me.advIDTipo.Location = New System.Drawing.Point(68, 54)
      Me.advIDTipo.Name = "advIDTipo"
      Me.advIDTipo.SecondaryDataFields = "IDTipo"
      Me.advIDTipo.Size = New System.Drawing.Size(117, 23)
      Me.advIDTipo.TabIndex = 1
      '
      'advIDSubFamilia
      '
      Me.advIDSubFamilia.DisabledBackColor = System.Drawing.Color.White
      Me.advIDSubFamilia.EntityName = "Subfamilia"
      Me.advIDSubFamilia.Location = New System.Drawing.Point(275, 54)
      Me.advIDSubFamilia.Name = "advIDSubFamilia"
      Me.advIDSubFamilia.SecondaryDataFields = "IDSubfamilia"
      Me.advIDSubFamilia.Size = New System.Drawing.Size(117, 23)
      Me.advIDSubFamilia.TabIndex = 3
      '
      'advIDFamilia
      '
      Me.advIDFamilia.DisabledBackColor = System.Drawing.Color.White
      Me.advIDFamilia.EntityName = "Familia"
      Me.advIDFamilia.Location = New System.Drawing.Point(275, 28)
      Me.advIDFamilia.Name = "advIDFamilia"
      Me.advIDFamilia.SecondaryDataFields = "IDFamilia"
      Me.advIDFamilia.Size = New System.Drawing.Size(117, 23)
      Me.advIDFamilia.TabIndex = 2
      '
      'TabDatos
      '
      Me.TabDatos.BackColor = System.Drawing.Color.White
      Me.TabDatos.Dock = System.Windows.Forms.DockStyle.Fill
      Me.TabDatos.Location = New System.Drawing.Point(0, 0)
      Me.TabDatos.Name = "TabDatos"
      Me.TabDatos.Size = New System.Drawing.Size(837, 311)
      Me.TabDatos.TabIndex = 1
      Me.TabDatos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageEmpresas, Me.TabPageActividades, Me.TabPageCategorias, Me.TabPagePersonas, Me.TabPageVentas})
      Me.TabDatos.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Left
      Me.TabDatos.UseThemes = True
      '
      'TabPageEmpresas
      '
      Me.TabPageEmpresas.Controls.Add(Me.GridEmpresas)
      Me.TabPageEmpresas.Key = "Empresas"
      Me.TabPageEmpresas.Location = New System.Drawing.Point(1, 1)
      Me.TabPageEmpresas.Name = "TabPageEmpresas"
      Me.TabPageEmpresas.Size = New System.Drawing.Size(814, 309)
      Me.TabPageEmpresas.TabStop = True
      Me.TabPageEmpresas.Text = "Cuentas"
      '
      'GridEmpresas
      '
      Me.GridEmpresas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
      Me.GridEmpresas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
      Me.GridEmpresas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
      GridEXLayout6.LayoutString = resources.GetString("GridEmpresas_DesignTimeLayout.LayoutString")
      Me.GridEmpresas.DesignTimeLayout = GridEXLayout6
      Me.GridEmpresas.Dock = System.Windows.Forms.DockStyle.Fill
      Me.GridEmpresas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextField
      Me.GridEmpresas.EntityName = "Empresa"
      Me.GridEmpresas.Font = New System.Drawing.Font("Verdana", 8.25!)
      Me.GridEmpresas.KeyField = "IDEmpresa"
      Me.GridEmpresas.Location = New System.Drawing.Point(0, 0)
      Me.GridEmpresas.Name = "GridEmpresas"
      Me.GridEmpresas.PrimaryDataFields = Nothing
      Me.GridEmpresas.RelationMode = Cyrinex.Expertis.Engine.RelationMode.LikeSecondary
      Me.GridEmpresas.RequeryManually = True
      Me.GridEmpresas.SecondaryDataFields = Nothing
      Me.GridEmpresas.Size = New System.Drawing.Size(814, 309)
      Me.GridEmpresas.TabIndex = 0
      Me.GridEmpresas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
      Me.GridEmpresas.UseCheck = True
      Me.GridEmpresas.ViewName = ""
      '
      'TabPageActividades
      '
      Me.TabPageActividades.Controls.Add(Me.GridActividades)
      Me.TabPageActividades.Key = "Actividades"
      Me.TabPageActividades.Location = New System.Drawing.Point(1, 1)
      Me.TabPageActividades.Name = "TabPageActividades"
      Me.TabPageActividades.Size = New System.Drawing.Size(814, 309)
      Me.TabPageActividades.TabStop = True
      Me.TabPageActividades.Text = "Actividades"
      '
      'GridActividades
      '
      Me.GridActividades.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
      Me.GridActividades.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
      Me.GridActividades.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
      JanusLayoutReference1.Instance = CType(resources.GetObject("GridActividades_DesignTimeLayout_Reference_0.Instance"), Object)
      GridEXLayout8.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
      GridEXLayout8.LayoutString = resources.GetString("GridActividades_DesignTimeLayout.LayoutString")
      Me.GridActividades.DesignTimeLayout = GridEXLayout8
      Me.GridActividades.Dock = System.Windows.Forms.DockStyle.Fill
      Me.GridActividades.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextField
      Me.GridActividades.EntityName = "EmpresaActividad"
      Me.GridActividades.Font = New System.Drawing.Font("Verdana", 8.25!)
      Me.GridActividades.FrozenColumns = 5
      Me.GridActividades.ImageList = Me.ImageList1
      Me.GridActividades.KeyField = "IDActividad"
      Me.GridActividades.Location = New System.Drawing.Point(0, 0)
      Me.GridActividades.Name = "GridActividades"
      Me.GridActividades.PrimaryDataFields = ""
      Me.GridActividades.RelationMode = Cyrinex.Expertis.Engine.RelationMode.LikeSecondary
      Me.GridActividades.RequeryManually = True
      Me.GridActividades.SecondaryDataFields = ""
      Me.GridActividades.Size = New System.Drawing.Size(814, 309)
      Me.GridActividades.TabIndex = 37
      Me.GridActividades.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
      Me.GridActividades.UseCheck = True
      Me.GridActividades.ViewName = ""
      '
      'TabPageCategorias
      '
      Me.TabPageCategorias.Controls.Add(Me.GridCategorias)
      Me.TabPageCategorias.Key = "Categorias"
      Me.TabPageCategorias.Location = New System.Drawing.Point(1, 1)
      Me.TabPageCategorias.Name = "TabPageCategorias"
      Me.TabPageCategorias.Size = New System.Drawing.Size(814, 309)
      Me.TabPageCategorias.TabStop = True
      Me.TabPageCategorias.Text = "Categorías"
      '
      'GridCategorias
      '
      Me.GridCategorias.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
      Me.GridCategorias.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
      Me.GridCategorias.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
      GridEXLayout7.LayoutString = resources.GetString("GridCategorias_DesignTimeLayout.LayoutString")
      Me.GridCategorias.DesignTimeLayout = GridEXLayout7
      Me.GridCategorias.Dock = System.Windows.Forms.DockStyle.Fill
      Me.GridCategorias.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Default
      Me.GridCategorias.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextField
      Me.GridCategorias.EntityName = "EmpresaCategoria"
      Me.GridCategorias.Location = New System.Drawing.Point(0, 0)
      Me.GridCategorias.Name = "GridCategorias"
      Me.GridCategorias.PrimaryDataFields = Nothing
      Me.GridCategorias.RelationMode = Cyrinex.Expertis.Engine.RelationMode.LikeSecondary
      Me.GridCategorias.RequeryManually = True
      Me.GridCategorias.SecondaryDataFields = Nothing
      Me.GridCategorias.Size = New System.Drawing.Size(814, 309)
      Me.GridCategorias.TabIndex = 0
      Me.GridCategorias.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
      Me.GridCategorias.ViewName = ""
      '
      'TabPagePersonas
      '
      Me.TabPagePersonas.Controls.Add(Me.GridPersonas)
      Me.TabPagePersonas.Key = "Personas"
      Me.TabPagePersonas.Location = New System.Drawing.Point(1, 1)
      Me.TabPagePersonas.Name = "TabPagePersonas"
      Me.TabPagePersonas.Size = New System.Drawing.Size(814, 309)
      Me.TabPagePersonas.TabStop = True
      Me.TabPagePersonas.Text = "Personas Contacto"
      '
      'GridPersonas
      '
      Me.GridPersonas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
      Me.GridPersonas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
      Me.GridPersonas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
      GridEXLayout9.LayoutString = resources.GetString("GridPersonas_DesignTimeLayout.LayoutString")
      Me.GridPersonas.DesignTimeLayout = GridEXLayout9
      Me.GridPersonas.Dock = System.Windows.Forms.DockStyle.Fill
      Me.GridPersonas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextField
      Me.GridPersonas.EntityName = "EmpresaPersona"
      Me.GridPersonas.KeyField = "IDPersona"
      Me.GridPersonas.Location = New System.Drawing.Point(0, 0)
      Me.GridPersonas.Name = "GridPersonas"
      Me.GridPersonas.PrimaryDataFields = Nothing
      Me.GridPersonas.RelationMode = Cyrinex.Expertis.Engine.RelationMode.LikeSecondary
      Me.GridPersonas.RequeryManually = True
      Me.GridPersonas.SecondaryDataFields = Nothing
      Me.GridPersonas.Size = New System.Drawing.Size(814, 309)
      Me.GridPersonas.TabIndex = 0
      Me.GridPersonas.UseCheck = True
      Me.GridPersonas.ViewName = ""
      '
      'TabPageVentas
      '
      Me.TabPageVentas.Controls.Add(Me.GridVentas)
      Me.TabPageVentas.Key = "Ventas"
      Me.TabPageVentas.Location = New System.Drawing.Point(1, 1)
      Me.TabPageVentas.Name = "TabPageVentas"
      Me.TabPageVentas.Size = New System.Drawing.Size(814, 309)
      Me.TabPageVentas.TabStop = True
      Me.TabPageVentas.Text = "Ventas"
      '
      'GridVentas
      '
      Me.GridVentas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
      Me.GridVentas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
      Me.GridVentas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
      GridEXLayout10.LayoutString = resources.GetString("GridVentas_DesignTimeLayout.LayoutString")
      Me.GridVentas.DesignTimeLayout = GridEXLayout10
      Me.GridVentas.Dock = System.Windows.Forms.DockStyle.Fill
      Me.GridVentas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextField
      Me.GridVentas.EntityName = "Cliente"
      Me.GridVentas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.GridVentas.KeyField = "IDCliente"
      Me.GridVentas.Location = New System.Drawing.Point(0, 0)
      Me.GridVentas.Name = "GridVentas"
      Me.GridVentas.PrimaryDataFields = Nothing
      Me.GridVentas.RelationMode = Cyrinex.Expertis.Engine.RelationMode.LikeSecondary
      Me.GridVentas.RequeryManually = True
      Me.GridVentas.SecondaryDataFields = Nothing
      Me.GridVentas.Size = New System.Drawing.Size(814, 309)
      Me.GridVentas.TabIndex = 0
      Me.GridVentas.UseCheck = True
      Me.GridVentas.ViewName = Nothing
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
      'CIEmpresasAvanzadas
      '
      Me.AllowDynamicFilter = False
      Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
      Me.ClientSize = New System.Drawing.Size(845, 534)
      Me.Name = "CIEmpresasAvanzadas"
      Me.Text = "CIEmpresasAvanzadas"
      CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
      Me.MainPanel.ResumeLayout(False)
      Me.MainPanelCIMntoContainer.ResumeLayout(False)
      CType(Me.TabCriterios, System.ComponentModel.ISupportInitialize).EndInit()
      Me.TabCriterios.ResumeLayout(False)
      Me.TabPageGenerales.ResumeLayout(False)
      Me.TabPageGenerales.PerformLayout()
      CType(Me.cbxListaRobinson, System.ComponentModel.ISupportInitialize).EndInit()
      Me.TabPageAvanzados.ResumeLayout(False)
      Me.TabPageAvanzados.PerformLayout()
      CType(Me.cmbOperadorPersona, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.cmbOperadorCategoria, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.cmbOperadorActividad, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.cmbOperadorEmpresa, System.ComponentModel.ISupportInitialize).EndInit()
      Me.TabPageCriteriosVentas.ResumeLayout(False)
      Me.TabPageCriteriosVentas.PerformLayout()
      CType(Me.TabDatos, System.ComponentModel.ISupportInitialize).EndInit()
      Me.TabDatos.ResumeLayout(False)
      Me.TabPageEmpresas.ResumeLayout(False)
      CType(Me.GridEmpresas, System.ComponentModel.ISupportInitialize).EndInit()
      Me.TabPageActividades.ResumeLayout(False)
      CType(Me.GridActividades, System.ComponentModel.ISupportInitialize).EndInit()
      Me.TabPageCategorias.ResumeLayout(False)
      CType(Me.GridCategorias, System.ComponentModel.ISupportInitialize).EndInit()
      Me.TabPagePersonas.ResumeLayout(False)
      CType(Me.GridPersonas, System.ComponentModel.ISupportInitialize).EndInit()
      Me.TabPageVentas.ResumeLayout(False)
      CType(Me.GridVentas, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)

   End Sub

#End Region


End Class
