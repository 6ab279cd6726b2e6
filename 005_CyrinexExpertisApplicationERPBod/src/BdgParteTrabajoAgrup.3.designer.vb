Partial Public Class BdgParteTrabajoAgrup
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Código generado por el Diseñador de Windows Forms"
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim cmbEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridLineas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxPlanificado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridMateriales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridMOD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridCentros_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxFactor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridVarios_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgParteTrabajoAgrup))
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.ctxtNParteAgrupado = New Cyrinex.Expertis.Engine.UI.CounterTextBox()
        Me.cmbEstado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.fwiRepartoManual = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.txtIDParteAgrupado = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.advIDAlbaran = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblAlbaran = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDFactura = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFactura = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ulDescSubtipotrabajo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.advIDSubTipoTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.txtIDTipoObra = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtIDTipoTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblSubTipo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblNParte = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ulDescFinca = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.advIDFincaHija = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ulDescFincaHija = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.fraFincas = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.GridLineas = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlFiltrosFinca = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.UnderLineLabel1 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.advZona = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblZona = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblPlanificado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxPlanificado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblSubFinca = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFinca = New Cyrinex.Expertis.Engine.UI.Label()
        Me.GridMateriales = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GridMOD = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.GridCentros = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabConceptos = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.TabPageMateriales = New Janus.Windows.UI.Tab.UITabPage()
        Me.TabPageMod = New Janus.Windows.UI.Tab.UITabPage()
        Me.fraGrupoOperarios = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblFactor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFactor = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.ulDescHora = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.advIDHora = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblModalidad = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntxCantidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lbCantidad = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cmdAsignarOperariosGrupo = New Cyrinex.Expertis.Engine.UI.Button()
        Me.ulDescGrupo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.advIDGrupo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblCuadrilla = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TabPageCentros = New Janus.Windows.UI.Tab.UITabPage()
        Me.TabPageVarios = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridVarios = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.Panel1.suspendlayout()
        CType(Me.cmbEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraFincas, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.GridLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFiltrosFinca.suspendlayout()
        CType(Me.cbxPlanificado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMateriales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMOD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridCentros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabConceptos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabConceptos, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.TabPageMateriales, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.TabPageMod, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.fraGrupoOperarios, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.cbxFactor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPageCentros, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.TabPageVarios, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.GridVarios, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.MainPanel.Controls.Add(Me.TabConceptos)
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.fraFincas)
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Size = New System.Drawing.Size(928, 549)
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ctxtNParteAgrupado)
        Me.Panel1.Controls.Add(Me.cmbEstado)
        Me.Panel1.Controls.Add(Me.fwiRepartoManual)
        Me.Panel1.Controls.Add(Me.txtIDParteAgrupado)
        Me.Panel1.Controls.Add(Me.advIDAlbaran)
        Me.Panel1.Controls.Add(Me.lblAlbaran)
        Me.Panel1.Controls.Add(Me.advIDFactura)
        Me.Panel1.Controls.Add(Me.lblFactura)
        Me.Panel1.Controls.Add(Me.ulDescSubtipotrabajo)
        Me.Panel1.Controls.Add(Me.advIDSubTipoTrabajo)
        Me.Panel1.Controls.Add(Me.lblSubTipo)
        Me.Panel1.Controls.Add(Me.lblFecha)
        Me.Panel1.Controls.Add(Me.cbxFecha)
        Me.Panel1.Controls.Add(Me.lblNParte)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(928, 36)
        Me.Panel1.TabIndex = 0
        '
        'ctxtNParteAgrupado
        '
        Me.TryDataBinding(Me.ctxtNParteAgrupado, New System.Windows.Forms.Binding("Text", Me, "NParteAgrupado", True))
        Me.ctxtNParteAgrupado.DisabledBackColor = System.Drawing.Color.White
        Me.ctxtNParteAgrupado.Location = New System.Drawing.Point(62, 5)
        Me.ctxtNParteAgrupado.Name = "ctxtNParteAgrupado"
        Me.ctxtNParteAgrupado.ReadOnly = True
        Me.ctxtNParteAgrupado.Size = New System.Drawing.Size(64, 23)
        Me.ctxtNParteAgrupado.TabIndex = 1
        '
        'cmbEstado
        '
        Me.TryDataBinding(Me.cmbEstado, New System.Windows.Forms.Binding("Value", Me, "Estado", True))
        cmbEstado_DesignTimeLayout.LayoutString = resources.GetString("cmbEstado_DesignTimeLayout.LayoutString")
        Me.cmbEstado.DesignTimeLayout = cmbEstado_DesignTimeLayout
        Me.cmbEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEstado.Enabled = False
        Me.cmbEstado.Location = New System.Drawing.Point(676, 8)
        Me.cmbEstado.Name = "cmbEstado"
        Me.cmbEstado.SelectedIndex = -1
        Me.cmbEstado.SelectedItem = Nothing
        Me.cmbEstado.Size = New System.Drawing.Size(86, 21)
        Me.cmbEstado.TabIndex = 21
        '
        'fwiRepartoManual
        '
        Me.TryDataBinding(Me.fwiRepartoManual, New System.Windows.Forms.Binding("BindableValue", Me, "RepartoManual", True))
        Me.fwiRepartoManual.Location = New System.Drawing.Point(531, 6)
        Me.fwiRepartoManual.Name = "fwiRepartoManual"
        Me.fwiRepartoManual.Size = New System.Drawing.Size(116, 23)
        Me.fwiRepartoManual.TabIndex = 13
        Me.fwiRepartoManual.Text = "Reparto Manual"
        '
        'txtIDParteAgrupado
        '
        Me.TryDataBinding(Me.txtIDParteAgrupado, New System.Windows.Forms.Binding("Text", Me, "IDParteAgrupado", True))
        Me.txtIDParteAgrupado.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDParteAgrupado.Location = New System.Drawing.Point(418, 42)
        Me.txtIDParteAgrupado.Name = "txtIDParteAgrupado"
        Me.txtIDParteAgrupado.ReadOnly = True
        Me.txtIDParteAgrupado.Size = New System.Drawing.Size(90, 21)
        Me.txtIDParteAgrupado.TabIndex = 12
        '
        'advIDAlbaran
        '
        Me.TryDataBinding(Me.advIDAlbaran, New System.Windows.Forms.Binding("Value", Me, "IDAlbaranCompra", True))
        Me.advIDAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.advIDAlbaran.DisplayField = "NAlbaran"
        Me.advIDAlbaran.EntityName = "AlbaranCompraCabecera"
        Me.advIDAlbaran.Location = New System.Drawing.Point(847, 5)
        Me.advIDAlbaran.Name = "advIDAlbaran"
        Me.advIDAlbaran.PrimaryDataFields = "IDAlbaranCompra"
        Me.advIDAlbaran.SecondaryDataFields = "IDAlbaran"
        Me.advIDAlbaran.Size = New System.Drawing.Size(72, 23)
        Me.advIDAlbaran.TabIndex = 11
        Me.advIDAlbaran.Visible = False
        '
        'lblAlbaran
        '
        Me.lblAlbaran.Location = New System.Drawing.Point(793, 10)
        Me.lblAlbaran.Name = "lblAlbaran"
        Me.lblAlbaran.Size = New System.Drawing.Size(51, 13)
        Me.lblAlbaran.TabIndex = 10
        Me.lblAlbaran.Text = "Albarán"
        Me.lblAlbaran.Visible = False
        '
        'advIDFactura
        '
        Me.TryDataBinding(Me.advIDFactura, New System.Windows.Forms.Binding("Value", Me, "IDFacturaCompra", True))
        Me.advIDFactura.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFactura.DisplayField = "NFactura"
        Me.advIDFactura.EntityName = "FacturaCompraCabecera"
        Me.advIDFactura.Location = New System.Drawing.Point(849, 6)
        Me.advIDFactura.Name = "advIDFactura"
        Me.advIDFactura.PrimaryDataFields = "IDFacturaCompra"
        Me.advIDFactura.SecondaryDataFields = "IDFactura"
        Me.advIDFactura.Size = New System.Drawing.Size(72, 23)
        Me.advIDFactura.TabIndex = 9
        Me.advIDFactura.Visible = False
        '
        'lblFactura
        '
        Me.lblFactura.Location = New System.Drawing.Point(799, 11)
        Me.lblFactura.Name = "lblFactura"
        Me.lblFactura.Size = New System.Drawing.Size(48, 13)
        Me.lblFactura.TabIndex = 8
        Me.lblFactura.Text = "Factura"
        Me.lblFactura.Visible = False
        '
        'ulDescSubtipotrabajo
        '
        Me.ulDescSubtipotrabajo.Location = New System.Drawing.Point(414, 6)
        Me.ulDescSubtipotrabajo.Name = "ulDescSubtipotrabajo"
        Me.ulDescSubtipotrabajo.Size = New System.Drawing.Size(107, 23)
        Me.ulDescSubtipotrabajo.TabIndex = 7
        Me.ulDescSubtipotrabajo.UseMnemonic = False
        '
        'advIDSubTipoTrabajo
        '
        Me.advIDSubTipoTrabajo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("IDTipoObra", Me.txtIDTipoObra), New Cyrinex.Expertis.Engine.UI.ASSelectedField("IDTipoTrabajo", Me.txtIDTipoTrabajo), New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescSubtipotrabajo", Me.ulDescSubtipotrabajo)})
        Me.TryDataBinding(Me.advIDSubTipoTrabajo, New System.Windows.Forms.Binding("Value", Me, "IDSubtipoTrabajo", True))
        Me.advIDSubTipoTrabajo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDSubTipoTrabajo.EntityName = "ObraSubtipoTrabajo"
        Me.advIDSubTipoTrabajo.Location = New System.Drawing.Point(355, 6)
        Me.advIDSubTipoTrabajo.Name = "advIDSubTipoTrabajo"
        Me.advIDSubTipoTrabajo.PrimaryDataFields = "IDSubtipoTrabajo"
        Me.advIDSubTipoTrabajo.SecondaryDataFields = "IDSubtipoTrabajo"
        Me.advIDSubTipoTrabajo.Size = New System.Drawing.Size(56, 23)
        Me.advIDSubTipoTrabajo.TabIndex = 6
        '
        'txtIDTipoObra
        '
        Me.TryDataBinding(Me.txtIDTipoObra, New System.Windows.Forms.Binding("Text", Me, "IDTipoObra", True))
        Me.txtIDTipoObra.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDTipoObra.Location = New System.Drawing.Point(665, 40)
        Me.txtIDTipoObra.Name = "txtIDTipoObra"
        Me.txtIDTipoObra.Size = New System.Drawing.Size(43, 21)
        Me.txtIDTipoObra.TabIndex = 18
        '
        'txtIDTipoTrabajo
        '
        Me.TryDataBinding(Me.txtIDTipoTrabajo, New System.Windows.Forms.Binding("Text", Me, "IDTipoTrabajo", True))
        Me.txtIDTipoTrabajo.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDTipoTrabajo.Location = New System.Drawing.Point(729, 40)
        Me.txtIDTipoTrabajo.Name = "txtIDTipoTrabajo"
        Me.txtIDTipoTrabajo.Size = New System.Drawing.Size(43, 21)
        Me.txtIDTipoTrabajo.TabIndex = 19
        '
        'lblSubTipo
        '
        Me.lblSubTipo.Location = New System.Drawing.Point(281, 11)
        Me.lblSubTipo.Name = "lblSubTipo"
        Me.lblSubTipo.Size = New System.Drawing.Size(75, 13)
        Me.lblSubTipo.TabIndex = 5
        Me.lblSubTipo.Text = "Tratamiento"
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(132, 11)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(40, 13)
        Me.lblFecha.TabIndex = 4
        Me.lblFecha.Text = "Fecha"
        '
        'cbxFecha
        '
        Me.TryDataBinding(Me.cbxFecha, New System.Windows.Forms.Binding("BindableValue", Me, "Fecha", True))
        Me.cbxFecha.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFecha.Location = New System.Drawing.Point(172, 6)
        Me.cbxFecha.Name = "cbxFecha"
        Me.cbxFecha.Size = New System.Drawing.Size(103, 21)
        Me.cbxFecha.TabIndex = 3
        '
        'lblNParte
        '
        Me.lblNParte.Location = New System.Drawing.Point(6, 10)
        Me.lblNParte.Name = "lblNParte"
        Me.lblNParte.Size = New System.Drawing.Size(59, 13)
        Me.lblNParte.TabIndex = 0
        Me.lblNParte.Text = "Nº. Parte"
        '
        'advIDFinca
        '
        Me.advIDFinca.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescFinca", Me.ulDescFinca)})
        Me.advIDFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFinca.DisplayField = "CFinca"
        Me.advIDFinca.EntityName = "BdgFinca"
        Me.advIDFinca.Location = New System.Drawing.Point(326, 7)
        Me.advIDFinca.Name = "advIDFinca"
        Me.advIDFinca.SecondaryDataFields = "IDFinca"
        Me.advIDFinca.Size = New System.Drawing.Size(64, 23)
        Me.advIDFinca.TabIndex = 13
        '
        'ulDescFinca
        '
        Me.ulDescFinca.Location = New System.Drawing.Point(396, 8)
        Me.ulDescFinca.Name = "ulDescFinca"
        Me.ulDescFinca.Size = New System.Drawing.Size(91, 23)
        Me.ulDescFinca.TabIndex = 16
        Me.ulDescFinca.UseMnemonic = False
        '
        'advIDFincaHija
        '
        Me.advIDFincaHija.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescFinca", Me.ulDescFincaHija)})
        Me.advIDFincaHija.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFincaHija.DisplayField = "CFinca"
        Me.advIDFincaHija.EntityName = "BdgFinca"
        Me.advIDFincaHija.Location = New System.Drawing.Point(566, 7)
        Me.advIDFincaHija.Name = "advIDFincaHija"
        Me.advIDFincaHija.SecondaryDataFields = "IDFinca"
        Me.advIDFincaHija.Size = New System.Drawing.Size(64, 23)
        Me.advIDFincaHija.TabIndex = 15
        '
        'ulDescFincaHija
        '
        Me.ulDescFincaHija.Location = New System.Drawing.Point(636, 7)
        Me.ulDescFincaHija.Name = "ulDescFincaHija"
        Me.ulDescFincaHija.Size = New System.Drawing.Size(91, 23)
        Me.ulDescFincaHija.TabIndex = 17
        Me.ulDescFincaHija.UseMnemonic = False
        '
        'fraFincas
        '
        Me.fraFincas.Controls.Add(Me.GridLineas)
        Me.fraFincas.Controls.Add(Me.pnlFiltrosFinca)
        Me.fraFincas.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraFincas.Location = New System.Drawing.Point(0, 36)
        Me.fraFincas.Name = "fraFincas"
        Me.fraFincas.Size = New System.Drawing.Size(928, 337)
        Me.fraFincas.TabIndex = 0
        Me.fraFincas.TabStop = False
        Me.fraFincas.Text = "Fincas/Obras"
        '
        'GridLineas
        '
        Me.GridLineas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CFinca", "BdgFinca", "CFinca", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFinca", "IDFinca")}))})
        GridLineas_DesignTimeLayout.LayoutString = resources.GetString("GridLineas_DesignTimeLayout.LayoutString")
        Me.GridLineas.DesignTimeLayout = GridLineas_DesignTimeLayout
        Me.GridLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridLineas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridLineas.EntityName = "ObraParteAgrupadoLinea"
        Me.GridLineas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridLineas.FrozenColumns = 6
        Me.GridLineas.Location = New System.Drawing.Point(3, 51)
        Me.GridLineas.Name = "GridLineas"
        Me.GridLineas.PrimaryDataFields = "IDParteAgrupado"
        Me.GridLineas.SecondaryDataFields = "IDParteAgrupado"
        Me.GridLineas.Size = New System.Drawing.Size(922, 283)
        Me.GridLineas.TabIndex = 0
        Me.GridLineas.UpdateOrder = -1
        Me.GridLineas.ViewName = "vBdgMntoObraParteAgrupadoLineas"
        '
        'pnlFiltrosFinca
        '
        Me.pnlFiltrosFinca.Controls.Add(Me.UnderLineLabel1)
        Me.pnlFiltrosFinca.Controls.Add(Me.advZona)
        Me.pnlFiltrosFinca.Controls.Add(Me.lblZona)
        Me.pnlFiltrosFinca.Controls.Add(Me.lblPlanificado)
        Me.pnlFiltrosFinca.Controls.Add(Me.cbxPlanificado)
        Me.pnlFiltrosFinca.Controls.Add(Me.txtIDTipoTrabajo)
        Me.pnlFiltrosFinca.Controls.Add(Me.txtIDTipoObra)
        Me.pnlFiltrosFinca.Controls.Add(Me.ulDescFincaHija)
        Me.pnlFiltrosFinca.Controls.Add(Me.ulDescFinca)
        Me.pnlFiltrosFinca.Controls.Add(Me.advIDFinca)
        Me.pnlFiltrosFinca.Controls.Add(Me.advIDFincaHija)
        Me.pnlFiltrosFinca.Controls.Add(Me.lblSubFinca)
        Me.pnlFiltrosFinca.Controls.Add(Me.lblFinca)
        Me.pnlFiltrosFinca.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFiltrosFinca.Location = New System.Drawing.Point(3, 17)
        Me.pnlFiltrosFinca.Name = "pnlFiltrosFinca"
        Me.pnlFiltrosFinca.Size = New System.Drawing.Size(922, 34)
        Me.pnlFiltrosFinca.TabIndex = 17
        '
        'UnderLineLabel1
        '
        Me.UnderLineLabel1.Location = New System.Drawing.Point(130, 7)
        Me.UnderLineLabel1.Name = "UnderLineLabel1"
        Me.UnderLineLabel1.Size = New System.Drawing.Size(91, 23)
        Me.UnderLineLabel1.TabIndex = 24
        Me.UnderLineLabel1.UseMnemonic = False
        '
        'advZona
        '
        Me.advZona.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescZonaFinca", Me.UnderLineLabel1)})
        Me.advZona.DisabledBackColor = System.Drawing.Color.White
        Me.advZona.DisplayField = "IDZonaFinca"
        Me.advZona.EntityName = "BdgZonaFinca"
        Me.advZona.Location = New System.Drawing.Point(60, 7)
        Me.advZona.Name = "advZona"
        Me.advZona.SecondaryDataFields = "IDZonaFinca"
        Me.advZona.Size = New System.Drawing.Size(64, 23)
        Me.advZona.TabIndex = 23
        Me.advZona.ViewName = "advBdgZonaFinca"
        '
        'lblZona
        '
        Me.lblZona.Location = New System.Drawing.Point(15, 12)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 22
        Me.lblZona.Text = "Zona"
        '
        'lblPlanificado
        '
        Me.lblPlanificado.Location = New System.Drawing.Point(756, 12)
        Me.lblPlanificado.Name = "lblPlanificado"
        Me.lblPlanificado.Size = New System.Drawing.Size(68, 13)
        Me.lblPlanificado.TabIndex = 21
        Me.lblPlanificado.Text = "Planificado"
        Me.lblPlanificado.Visible = False
        '
        'cbxPlanificado
        '
        cbxPlanificado_DesignTimeLayout.LayoutString = resources.GetString("cbxPlanificado_DesignTimeLayout.LayoutString")
        Me.cbxPlanificado.DesignTimeLayout = cbxPlanificado_DesignTimeLayout
        Me.cbxPlanificado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxPlanificado.Location = New System.Drawing.Point(831, 8)
        Me.cbxPlanificado.Name = "cbxPlanificado"
        Me.cbxPlanificado.SelectedIndex = -1
        Me.cbxPlanificado.SelectedItem = Nothing
        Me.cbxPlanificado.Size = New System.Drawing.Size(86, 21)
        Me.cbxPlanificado.TabIndex = 20
        Me.cbxPlanificado.Visible = False
        '
        'lblSubFinca
        '
        Me.lblSubFinca.Location = New System.Drawing.Point(524, 12)
        Me.lblSubFinca.Name = "lblSubFinca"
        Me.lblSubFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblSubFinca.TabIndex = 14
        Me.lblSubFinca.Text = "Finca"
        '
        'lblFinca
        '
        Me.lblFinca.Location = New System.Drawing.Point(247, 12)
        Me.lblFinca.Name = "lblFinca"
        Me.lblFinca.Size = New System.Drawing.Size(73, 13)
        Me.lblFinca.TabIndex = 12
        Me.lblFinca.Text = "Finca Padre"
        '
        'GridMateriales
        '
        Me.GridMateriales.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("GestionStockPorLotes", "GestionStockPorLotes")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAlmacen", "Almacen", "IDAlmacen")})
        GridMateriales_DesignTimeLayout.LayoutString = resources.GetString("GridMateriales_DesignTimeLayout.LayoutString")
        Me.GridMateriales.DesignTimeLayout = GridMateriales_DesignTimeLayout
        Me.GridMateriales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMateriales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridMateriales.EntityName = "ObraParteAgrupadoMaterial"
        Me.GridMateriales.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridMateriales.ImageList = Me.ImageList1
        Me.GridMateriales.Location = New System.Drawing.Point(0, 0)
        Me.GridMateriales.Name = "GridMateriales"
        Me.GridMateriales.PrimaryDataFields = "IDParteAgrupado"
        Me.GridMateriales.SecondaryDataFields = "IDParteAgrupado"
        Me.GridMateriales.Size = New System.Drawing.Size(926, 148)
        Me.GridMateriales.TabIndex = 0
        Me.GridMateriales.ViewName = "vBdgMntoObraParteAgrupadoMaterial"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "dude4.ico")
        Me.ImageList1.Images.SetKeyName(1, "xEstructuraProyecto.ico")
        '
        'GridMOD
        '
        Me.GridMOD.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperario", "DescOperario")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("Hora", "Hora", "IDHora"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDHora", "Hora", "IDHora", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescHora", "DescHora")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCategoria", "Categoria", "IDCategoria", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCategoria", "DescCategoria")}))})
        GridMOD_DesignTimeLayout.LayoutString = resources.GetString("GridMOD_DesignTimeLayout.LayoutString")
        Me.GridMOD.DesignTimeLayout = GridMOD_DesignTimeLayout
        Me.GridMOD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMOD.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridMOD.EntityName = "ObraParteAgrupadoMod"
        Me.GridMOD.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridMOD.Location = New System.Drawing.Point(0, 51)
        Me.GridMOD.Name = "GridMOD"
        Me.GridMOD.PrimaryDataFields = "IDParteAgrupado"
        Me.GridMOD.SecondaryDataFields = "IDParteAgrupado"
        Me.GridMOD.Size = New System.Drawing.Size(926, 97)
        Me.GridMOD.TabIndex = 0
        Me.GridMOD.ViewName = "vBdgMntoObraParteAgrupadoMOD"
        '
        'GridCentros
        '
        Me.GridCentros.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentro", "Centro", "IDCentro", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCentro", "DescCentro"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("TasaEjecucionA", "Tasa")}))})
        GridCentros_DesignTimeLayout.LayoutString = resources.GetString("GridCentros_DesignTimeLayout.LayoutString")
        Me.GridCentros.DesignTimeLayout = GridCentros_DesignTimeLayout
        Me.GridCentros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCentros.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridCentros.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCentros.EntityName = "ObraParteAgrupadoCentro"
        Me.GridCentros.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridCentros.Location = New System.Drawing.Point(0, 0)
        Me.GridCentros.Name = "GridCentros"
        Me.GridCentros.PrimaryDataFields = "IDParteAgrupado"
        Me.GridCentros.SecondaryDataFields = "IDParteAgrupado"
        Me.GridCentros.Size = New System.Drawing.Size(926, 148)
        Me.GridCentros.TabIndex = 0
        Me.GridCentros.ViewName = "vBdgMntoObraParteAgrupadoCentro"
        '
        'TabConceptos
        '
        Me.TabConceptos.BackColor = System.Drawing.Color.White
        Me.TabConceptos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabConceptos.Location = New System.Drawing.Point(0, 379)
        Me.TabConceptos.Name = "TabConceptos"
        Me.TabConceptos.Size = New System.Drawing.Size(928, 170)
        Me.TabConceptos.TabIndex = 2
        Me.TabConceptos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageMateriales, Me.TabPageMod, Me.TabPageCentros, Me.TabPageVarios})
        Me.TabConceptos.UseThemes = True
        '
        'TabPageMateriales
        '
        Me.TabPageMateriales.Controls.Add(Me.GridMateriales)
        Me.TabPageMateriales.Key = "Materiales"
        Me.TabPageMateriales.Location = New System.Drawing.Point(1, 21)
        Me.TabPageMateriales.Name = "TabPageMateriales"
        Me.TabPageMateriales.Size = New System.Drawing.Size(926, 148)
        Me.TabPageMateriales.TabStop = True
        Me.TabPageMateriales.Text = "Materiales"
        '
        'TabPageMod
        '
        Me.TabPageMod.Controls.Add(Me.GridMOD)
        Me.TabPageMod.Controls.Add(Me.fraGrupoOperarios)
        Me.TabPageMod.Key = "MOD"
        Me.TabPageMod.Location = New System.Drawing.Point(1, 21)
        Me.TabPageMod.Name = "TabPageMod"
        Me.TabPageMod.Size = New System.Drawing.Size(926, 148)
        Me.TabPageMod.TabStop = True
        Me.TabPageMod.Text = "MOD"
        '
        'fraGrupoOperarios
        '
        Me.fraGrupoOperarios.Controls.Add(Me.lblFactor)
        Me.fraGrupoOperarios.Controls.Add(Me.cbxFactor)
        Me.fraGrupoOperarios.Controls.Add(Me.ulDescHora)
        Me.fraGrupoOperarios.Controls.Add(Me.advIDHora)
        Me.fraGrupoOperarios.Controls.Add(Me.lblModalidad)
        Me.fraGrupoOperarios.Controls.Add(Me.ntxCantidad)
        Me.fraGrupoOperarios.Controls.Add(Me.lbCantidad)
        Me.fraGrupoOperarios.Controls.Add(Me.cmdAsignarOperariosGrupo)
        Me.fraGrupoOperarios.Controls.Add(Me.ulDescGrupo)
        Me.fraGrupoOperarios.Controls.Add(Me.advIDGrupo)
        Me.fraGrupoOperarios.Controls.Add(Me.lblCuadrilla)
        Me.fraGrupoOperarios.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraGrupoOperarios.Location = New System.Drawing.Point(0, 0)
        Me.fraGrupoOperarios.Name = "fraGrupoOperarios"
        Me.fraGrupoOperarios.Size = New System.Drawing.Size(926, 51)
        Me.fraGrupoOperarios.TabIndex = 1
        Me.fraGrupoOperarios.TabStop = False
        Me.fraGrupoOperarios.Text = "Asignación de Operarios de un Grupo"
        '
        'lblFactor
        '
        Me.lblFactor.Location = New System.Drawing.Point(660, 25)
        Me.lblFactor.Name = "lblFactor"
        Me.lblFactor.Size = New System.Drawing.Size(41, 13)
        Me.lblFactor.TabIndex = 23
        Me.lblFactor.Text = "Factor"
        '
        'cbxFactor
        '
        cbxFactor_DesignTimeLayout.LayoutString = resources.GetString("cbxFactor_DesignTimeLayout.LayoutString")
        Me.cbxFactor.DesignTimeLayout = cbxFactor_DesignTimeLayout
        Me.cbxFactor.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFactor.Location = New System.Drawing.Point(705, 22)
        Me.cbxFactor.Name = "cbxFactor"
        Me.cbxFactor.SelectedIndex = -1
        Me.cbxFactor.SelectedItem = Nothing
        Me.cbxFactor.Size = New System.Drawing.Size(86, 21)
        Me.cbxFactor.TabIndex = 3
        '
        'ulDescHora
        '
        Me.ulDescHora.Location = New System.Drawing.Point(418, 20)
        Me.ulDescHora.Name = "ulDescHora"
        Me.ulDescHora.Size = New System.Drawing.Size(116, 23)
        Me.ulDescHora.TabIndex = 7
        Me.ulDescHora.UseMnemonic = False
        '
        'advIDHora
        '
        Me.advIDHora.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescHora", Me.ulDescHora)})
        Me.advIDHora.DisabledBackColor = System.Drawing.Color.White
        Me.advIDHora.EntityName = "Hora"
        Me.advIDHora.Location = New System.Drawing.Point(332, 20)
        Me.advIDHora.Name = "advIDHora"
        Me.advIDHora.SecondaryDataFields = "IDHora"
        Me.advIDHora.Size = New System.Drawing.Size(82, 23)
        Me.advIDHora.TabIndex = 1
        '
        'lblModalidad
        '
        Me.lblModalidad.Location = New System.Drawing.Point(265, 25)
        Me.lblModalidad.Name = "lblModalidad"
        Me.lblModalidad.Size = New System.Drawing.Size(62, 13)
        Me.lblModalidad.TabIndex = 5
        Me.lblModalidad.Text = "Tipo Hora"
        '
        'ntxCantidad
        '
        Me.ntxCantidad.DisabledBackColor = System.Drawing.Color.White
        Me.ntxCantidad.Location = New System.Drawing.Point(602, 22)
        Me.ntxCantidad.Name = "ntxCantidad"
        Me.ntxCantidad.Size = New System.Drawing.Size(52, 21)
        Me.ntxCantidad.TabIndex = 2
        '
        'lbCantidad
        '
        Me.lbCantidad.Location = New System.Drawing.Point(542, 26)
        Me.lbCantidad.Name = "lbCantidad"
        Me.lbCantidad.Size = New System.Drawing.Size(58, 13)
        Me.lbCantidad.TabIndex = 4
        Me.lbCantidad.Text = "Cantidad"
        Me.lbCantidad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdAsignarOperariosGrupo
        '
        Me.cmdAsignarOperariosGrupo.ImageIndex = 0
        Me.cmdAsignarOperariosGrupo.ImageList = Me.ImageList1
        Me.cmdAsignarOperariosGrupo.Location = New System.Drawing.Point(798, 21)
        Me.cmdAsignarOperariosGrupo.Name = "cmdAsignarOperariosGrupo"
        Me.cmdAsignarOperariosGrupo.Size = New System.Drawing.Size(123, 23)
        Me.cmdAsignarOperariosGrupo.TabIndex = 4
        Me.cmdAsignarOperariosGrupo.Text = "Asignar Operarios "
        '
        'ulDescGrupo
        '
        Me.TryDataBinding(Me.ulDescGrupo, New System.Windows.Forms.Binding("Text", Me.advIDGrupo, "DescGrupo", True))
        Me.ulDescGrupo.Location = New System.Drawing.Point(140, 21)
        Me.ulDescGrupo.Name = "ulDescGrupo"
        Me.ulDescGrupo.Size = New System.Drawing.Size(116, 23)
        Me.ulDescGrupo.TabIndex = 2
        Me.ulDescGrupo.UseMnemonic = False
        '
        'advIDGrupo
        '
        Me.advIDGrupo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescGrupo", Me.ulDescGrupo), New Cyrinex.Expertis.Engine.UI.ASSelectedField("Factor", Me.cbxFactor), New Cyrinex.Expertis.Engine.UI.ASSelectedField("IDHora", Me.advIDHora)})
        Me.advIDGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDGrupo.EntityName = "Grupo"
        Me.advIDGrupo.Location = New System.Drawing.Point(54, 21)
        Me.advIDGrupo.Name = "advIDGrupo"
        Me.advIDGrupo.SecondaryDataFields = "IDGrupo"
        Me.advIDGrupo.Size = New System.Drawing.Size(82, 23)
        Me.advIDGrupo.TabIndex = 0
        '
        'lblCuadrilla
        '
        Me.lblCuadrilla.Location = New System.Drawing.Point(8, 26)
        Me.lblCuadrilla.Name = "lblCuadrilla"
        Me.lblCuadrilla.Size = New System.Drawing.Size(42, 13)
        Me.lblCuadrilla.TabIndex = 0
        Me.lblCuadrilla.Text = "Grupo"
        '
        'TabPageCentros
        '
        Me.TabPageCentros.Controls.Add(Me.GridCentros)
        Me.TabPageCentros.Key = "Centros"
        Me.TabPageCentros.Location = New System.Drawing.Point(1, 21)
        Me.TabPageCentros.Name = "TabPageCentros"
        Me.TabPageCentros.Size = New System.Drawing.Size(926, 148)
        Me.TabPageCentros.TabStop = True
        Me.TabPageCentros.Text = "Centros"
        '
        'TabPageVarios
        '
        Me.TabPageVarios.Controls.Add(Me.GridVarios)
        Me.TabPageVarios.Key = "Varios"
        Me.TabPageVarios.Location = New System.Drawing.Point(1, 21)
        Me.TabPageVarios.Name = "TabPageVarios"
        Me.TabPageVarios.Size = New System.Drawing.Size(926, 148)
        Me.TabPageVarios.TabStop = True
        Me.TabPageVarios.Text = "Varios"
        '
        'GridVarios
        '
        Me.GridVarios.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDVarios", "Varios", "IDVarios", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescVarios", "DescVarios")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDLinFactura", "FacturaCompraLinea", "IDLineaFactura"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDLineaAlbaran", "AlbaranCompraLinea", "IDLineaAlbaran", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDLineaAlbaran", "IDLineaAlbaran")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDLineaFactura", "FacturaCompraLinea", "IDLineaFactura", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDLineaFactura", "IDLineaFactura")}))})
        GridVarios_DesignTimeLayout.LayoutString = resources.GetString("GridVarios_DesignTimeLayout.LayoutString")
        Me.GridVarios.DesignTimeLayout = GridVarios_DesignTimeLayout
        Me.GridVarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVarios.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridVarios.EntityName = "ObraParteAgrupadoVarios"
        Me.GridVarios.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridVarios.Location = New System.Drawing.Point(0, 0)
        Me.GridVarios.Name = "GridVarios"
        Me.GridVarios.PrimaryDataFields = "IDParteAgrupado"
        Me.GridVarios.SecondaryDataFields = "IDParteAgrupado"
        Me.GridVarios.Size = New System.Drawing.Size(926, 148)
        Me.GridVarios.TabIndex = 0
        Me.GridVarios.ViewName = "vBdgMntoObraParteAgrupadoVarios"
        '
        'Splitter1
        '
        Me.Splitter1.Cursor = System.Windows.Forms.Cursors.HSplit
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 373)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(928, 6)
        Me.Splitter1.TabIndex = 3
        Me.Splitter1.TabStop = False
        '
        'BdgParteTrabajoAgrup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(936, 622)
        Me.EntityName = "ObraParteAgrupado"
        Me.Name = "BdgParteTrabajoAgrup"
        Me.NavigationFields = "NParteAgrupado"
        Me.Text = "BdgParteTrabajoAgrup"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cmbEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraFincas.ResumeLayout(False)
        CType(Me.GridLineas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFiltrosFinca.ResumeLayout(False)
        Me.pnlFiltrosFinca.PerformLayout()
        CType(Me.cbxPlanificado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMateriales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMOD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridCentros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabConceptos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabConceptos.ResumeLayout(False)
        CType(Me.TabPageMateriales, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.TabPageMod, System.Windows.Forms.Control).ResumeLayout(False)
        Me.fraGrupoOperarios.ResumeLayout(False)
        Me.fraGrupoOperarios.PerformLayout()
        CType(Me.cbxFactor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabPageCentros, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.TabPageVarios, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.GridVarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
