Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class CIBdgSilicieAsiento
    Inherits CIMnto

#Region "Construcción del Formulario"

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridTotales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridAgregados_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEstados_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboEstadoEnvio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboSynolor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboEstadoEnvioDistinto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboAgregado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxActivo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboEstadoEnvioDistinto2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIBdgSilicieAsiento))
        Me.fraEstados = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.tabAgrupaciones = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.TabPageTotales = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridTotales = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPageAgregados = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridAgregados = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPageDetalleAgregado = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridDetalleAgregado = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPageResumenEnvios = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridEstados = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlModoPruebas = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblModoPruebas = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaMovimientoHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaMovimientoDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIDModelo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDModelo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.cboEstadoEnvio = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblEstadoEnvio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.txtNReferenciaSte = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblNReferencia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.chkVerDetalle = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.cboSynolor = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblSYNOLOR = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNif = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblNif = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNumRefInterno = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblNumRefInterno = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNumAsiento = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblNumAsiento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNumAsientoPrevioConjunto = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblNumAsientoPrevioConjunto = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advTipoMovimiento = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblTipoMovimiento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advCodigoNC = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblCodigoNC = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtRefProducto = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblRefProducto = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboEstadoEnvioDistinto = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblEstadoEnvioDistinto = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNumOpTransformacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblNumOpTransformacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboAgregado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblAgregado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.tabFiltros = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage()
        Me.advEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advFormato = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFormato = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advCategoria = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblCategoria = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advMarca = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblMarca = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advColor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblColor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advAnada = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblAnada = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxActivo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblActivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTipo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvClaveDeclaracion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblClaveDeclaracion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.UiTabPage3 = New Janus.Windows.UI.Tab.UITabPage()
        Me.AdvIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDTipoCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDTipoCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.MostrarTotales = New Janus.Windows.UI.CommandBars.UICommand("MostrarTotales")
        Me.MostrarTotales1 = New Janus.Windows.UI.CommandBars.UICommand("MostrarTotales")
        Me.cboEstadoEnvioDistinto2 = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblEstadoEnvioDistinto2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDocumento = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblDocumento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.fraEstados.SuspendLayout()
        CType(Me.tabAgrupaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAgrupaciones.SuspendLayout()
        Me.TabPageTotales.SuspendLayout()
        CType(Me.GridTotales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageAgregados.SuspendLayout()
        CType(Me.GridAgregados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDetalleAgregado.SuspendLayout()
        CType(Me.GridDetalleAgregado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageResumenEnvios.SuspendLayout()
        CType(Me.GridEstados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlModoPruebas.SuspendLayout()
        CType(Me.cboEstadoEnvio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCabecera.SuspendLayout()
        CType(Me.cboSynolor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEstadoEnvioDistinto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAgregado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabFiltros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFiltros.SuspendLayout()
        Me.UiTabPage2.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage3.SuspendLayout()
        CType(Me.cboEstadoEnvioDistinto2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.tabFiltros)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 313)
        Me.FilterPanel.Size = New System.Drawing.Size(782, 171)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlCabecera)
        Me.CIMntoGridPanel.Controls.Add(Me.pnlModoPruebas)
        Me.CIMntoGridPanel.Controls.Add(Me.fraEstados)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(782, 313)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.fraEstados, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlModoPruebas, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlCabecera, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "BdgSilicieAsiento"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDAsiento"
        Me.Grid.Location = New System.Drawing.Point(0, 60)
        Me.Grid.Size = New System.Drawing.Size(782, 55)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vBdgCISilicieAsiento"
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.MostrarTotales})
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'Toolbar
        '
        Me.Toolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.MostrarTotales1})
        Me.Toolbar.Size = New System.Drawing.Size(343, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(782, 484)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(782, 484)
        '
        'fraEstados
        '
        Me.fraEstados.Controls.Add(Me.tabAgrupaciones)
        Me.fraEstados.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.fraEstados.Location = New System.Drawing.Point(0, 115)
        Me.fraEstados.Name = "fraEstados"
        Me.fraEstados.Size = New System.Drawing.Size(782, 198)
        Me.fraEstados.TabIndex = 1
        Me.fraEstados.TabStop = False
        '
        'tabAgrupaciones
        '
        Me.tabAgrupaciones.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.tabAgrupaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAgrupaciones.Location = New System.Drawing.Point(3, 17)
        Me.tabAgrupaciones.Name = "tabAgrupaciones"
        Me.tabAgrupaciones.Size = New System.Drawing.Size(776, 178)
        Me.tabAgrupaciones.TabIndex = 2
        Me.tabAgrupaciones.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageTotales, Me.TabPageAgregados, Me.TabPageDetalleAgregado, Me.TabPageResumenEnvios})
        Me.tabAgrupaciones.UseThemes = True
        '
        'TabPageTotales
        '
        Me.TabPageTotales.Controls.Add(Me.GridTotales)
        Me.TabPageTotales.Location = New System.Drawing.Point(1, 21)
        Me.TabPageTotales.Name = "TabPageTotales"
        Me.TabPageTotales.Size = New System.Drawing.Size(774, 156)
        Me.TabPageTotales.TabStop = True
        Me.TabPageTotales.Text = "Totales"
        '
        'GridTotales
        '
        Me.GridTotales.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridTotales.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridTotales.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridTotales_DesignTimeLayout.LayoutString = resources.GetString("GridTotales_DesignTimeLayout.LayoutString")
        Me.GridTotales.DesignTimeLayout = GridTotales_DesignTimeLayout
        Me.GridTotales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridTotales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.AutoEdit
        Me.GridTotales.EntityName = "BdgSilicieAsiento"
        Me.GridTotales.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridTotales.Location = New System.Drawing.Point(0, 0)
        Me.GridTotales.Name = "GridTotales"
        Me.GridTotales.PrimaryDataFields = ""
        Me.GridTotales.SecondaryDataFields = ""
        Me.GridTotales.Size = New System.Drawing.Size(774, 156)
        Me.GridTotales.TabIndex = 1
        Me.GridTotales.ViewName = "vBdgCISilicieAsientoTotales"
        '
        'TabPageAgregados
        '
        Me.TabPageAgregados.Controls.Add(Me.GridAgregados)
        Me.TabPageAgregados.Location = New System.Drawing.Point(1, 21)
        Me.TabPageAgregados.Name = "TabPageAgregados"
        Me.TabPageAgregados.Size = New System.Drawing.Size(774, 187)
        Me.TabPageAgregados.TabStop = True
        Me.TabPageAgregados.Text = "Agregados"
        '
        'GridAgregados
        '
        Me.GridAgregados.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridAgregados.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridAgregados.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridAgregados_DesignTimeLayout.LayoutString = resources.GetString("GridAgregados_DesignTimeLayout.LayoutString")
        Me.GridAgregados.DesignTimeLayout = GridAgregados_DesignTimeLayout
        Me.GridAgregados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAgregados.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.AutoEdit
        Me.GridAgregados.EntityName = "BdgSilicieAsiento"
        Me.GridAgregados.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridAgregados.Location = New System.Drawing.Point(0, 0)
        Me.GridAgregados.Name = "GridAgregados"
        Me.GridAgregados.PrimaryDataFields = ""
        Me.GridAgregados.SecondaryDataFields = ""
        Me.GridAgregados.Size = New System.Drawing.Size(774, 187)
        Me.GridAgregados.TabIndex = 2
        Me.GridAgregados.ViewName = Nothing
        '
        'TabPageDetalleAgregado
        '
        Me.TabPageDetalleAgregado.Controls.Add(Me.GridDetalleAgregado)
        Me.TabPageDetalleAgregado.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDetalleAgregado.Name = "TabPageDetalleAgregado"
        Me.TabPageDetalleAgregado.Size = New System.Drawing.Size(410, 168)
        Me.TabPageDetalleAgregado.TabStop = True
        Me.TabPageDetalleAgregado.Text = "Detalle Agregado"
        '
        'GridDetalleAgregado
        '
        Me.GridDetalleAgregado.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDetalleAgregado.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDetalleAgregado.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDetalleAgregado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDetalleAgregado.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.AutoEdit
        Me.GridDetalleAgregado.EntityName = Nothing
        Me.GridDetalleAgregado.Location = New System.Drawing.Point(0, 0)
        Me.GridDetalleAgregado.Name = "GridDetalleAgregado"
        Me.GridDetalleAgregado.PrimaryDataFields = Nothing
        Me.GridDetalleAgregado.SecondaryDataFields = Nothing
        Me.GridDetalleAgregado.Size = New System.Drawing.Size(410, 168)
        Me.GridDetalleAgregado.TabIndex = 0
        Me.GridDetalleAgregado.ViewName = Nothing
        '
        'TabPageResumenEnvios
        '
        Me.TabPageResumenEnvios.Controls.Add(Me.GridEstados)
        Me.TabPageResumenEnvios.Location = New System.Drawing.Point(1, 21)
        Me.TabPageResumenEnvios.Name = "TabPageResumenEnvios"
        Me.TabPageResumenEnvios.Size = New System.Drawing.Size(774, 156)
        Me.TabPageResumenEnvios.TabStop = True
        Me.TabPageResumenEnvios.Text = "Resumen Envíos"
        '
        'GridEstados
        '
        Me.GridEstados.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstados.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstados.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEstados_DesignTimeLayout.LayoutString = resources.GetString("GridEstados_DesignTimeLayout.LayoutString")
        Me.GridEstados.DesignTimeLayout = GridEstados_DesignTimeLayout
        Me.GridEstados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEstados.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.AutoEdit
        Me.GridEstados.EntityName = Nothing
        Me.GridEstados.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridEstados.ImageList = Me.ImageList1
        Me.GridEstados.Location = New System.Drawing.Point(0, 0)
        Me.GridEstados.Name = "GridEstados"
        Me.GridEstados.PrimaryDataFields = "IDAsiento"
        Me.GridEstados.RequeryManually = True
        Me.GridEstados.SecondaryDataFields = "IDAsiento"
        Me.GridEstados.Size = New System.Drawing.Size(774, 156)
        Me.GridEstados.TabIndex = 0
        Me.GridEstados.ViewName = "vBdgSilicieResumenEnvio"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "error.ico")
        Me.ImageList1.Images.SetKeyName(1, "book_open.ico")
        Me.ImageList1.Images.SetKeyName(2, "xContador.ico")
        Me.ImageList1.Images.SetKeyName(3, "unknown.ico")
        Me.ImageList1.Images.SetKeyName(4, "check.ico")
        '
        'pnlModoPruebas
        '
        Me.pnlModoPruebas.Controls.Add(Me.lblModoPruebas)
        Me.pnlModoPruebas.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlModoPruebas.Location = New System.Drawing.Point(0, 0)
        Me.pnlModoPruebas.Name = "pnlModoPruebas"
        Me.pnlModoPruebas.Size = New System.Drawing.Size(782, 30)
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
        'cbxFechaMovimientoHasta
        '
        Me.cbxFechaMovimientoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaMovimientoHasta.Location = New System.Drawing.Point(111, 31)
        Me.cbxFechaMovimientoHasta.Name = "cbxFechaMovimientoHasta"
        Me.cbxFechaMovimientoHasta.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaMovimientoHasta.TabIndex = 1
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(15, 35)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(86, 13)
        Me.lblFechaHasta.TabIndex = 7
        Me.lblFechaHasta.Text = "F. Mvto. Hasta"
        '
        'cbxFechaMovimientoDesde
        '
        Me.cbxFechaMovimientoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaMovimientoDesde.Location = New System.Drawing.Point(111, 7)
        Me.cbxFechaMovimientoDesde.Name = "cbxFechaMovimientoDesde"
        Me.cbxFechaMovimientoDesde.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaMovimientoDesde.TabIndex = 0
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(15, 11)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(90, 13)
        Me.lblFechaDesde.TabIndex = 6
        Me.lblFechaDesde.Text = "F. Mvto. Desde"
        '
        'lblIDModelo
        '
        Me.lblIDModelo.Location = New System.Drawing.Point(10, 8)
        Me.lblIDModelo.Name = "lblIDModelo"
        Me.lblIDModelo.Size = New System.Drawing.Size(47, 13)
        Me.lblIDModelo.TabIndex = 33
        Me.lblIDModelo.Text = "Modelo"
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
        Me.advIDModelo.TabIndex = 30
        '
        'cboEstadoEnvio
        '
        cboEstadoEnvio_DesignTimeLayout.LayoutString = resources.GetString("cboEstadoEnvio_DesignTimeLayout.LayoutString")
        Me.cboEstadoEnvio.DesignTimeLayout = cboEstadoEnvio_DesignTimeLayout
        Me.cboEstadoEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.cboEstadoEnvio.DisplayMember = "Text"
        Me.cboEstadoEnvio.Location = New System.Drawing.Point(111, 55)
        Me.cboEstadoEnvio.Name = "cboEstadoEnvio"
        Me.cboEstadoEnvio.SelectedIndex = -1
        Me.cboEstadoEnvio.SelectedItem = Nothing
        Me.cboEstadoEnvio.Size = New System.Drawing.Size(104, 21)
        Me.cboEstadoEnvio.TabIndex = 2
        Me.cboEstadoEnvio.ValueMember = "Value"
        '
        'lblEstadoEnvio
        '
        Me.lblEstadoEnvio.Location = New System.Drawing.Point(15, 59)
        Me.lblEstadoEnvio.Name = "lblEstadoEnvio"
        Me.lblEstadoEnvio.Size = New System.Drawing.Size(80, 13)
        Me.lblEstadoEnvio.TabIndex = 34
        Me.lblEstadoEnvio.Text = "Estado Envío"
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.txtNReferenciaSte)
        Me.pnlCabecera.Controls.Add(Me.lblNReferencia)
        Me.pnlCabecera.Controls.Add(Me.chkVerDetalle)
        Me.pnlCabecera.Controls.Add(Me.cboSynolor)
        Me.pnlCabecera.Controls.Add(Me.lblSYNOLOR)
        Me.pnlCabecera.Controls.Add(Me.txtNif)
        Me.pnlCabecera.Controls.Add(Me.lblNif)
        Me.pnlCabecera.Controls.Add(Me.advIDModelo)
        Me.pnlCabecera.Controls.Add(Me.lblIDModelo)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 30)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(782, 30)
        Me.pnlCabecera.TabIndex = 3
        '
        'txtNReferenciaSte
        '
        Me.txtNReferenciaSte.DisabledBackColor = System.Drawing.Color.White
        Me.txtNReferenciaSte.Location = New System.Drawing.Point(514, 4)
        Me.txtNReferenciaSte.Name = "txtNReferenciaSte"
        Me.txtNReferenciaSte.Size = New System.Drawing.Size(100, 21)
        Me.txtNReferenciaSte.TabIndex = 52
        '
        'lblNReferencia
        '
        Me.lblNReferencia.Location = New System.Drawing.Point(426, 8)
        Me.lblNReferencia.Name = "lblNReferencia"
        Me.lblNReferencia.Size = New System.Drawing.Size(86, 13)
        Me.lblNReferencia.TabIndex = 39
        Me.lblNReferencia.Text = "Nº Referencia"
        '
        'chkVerDetalle
        '
        Me.chkVerDetalle.Location = New System.Drawing.Point(621, 2)
        Me.chkVerDetalle.Name = "chkVerDetalle"
        Me.chkVerDetalle.Size = New System.Drawing.Size(85, 23)
        Me.chkVerDetalle.TabIndex = 38
        Me.chkVerDetalle.Text = "Ver detalle"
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
        Me.cboSynolor.TabIndex = 37
        Me.cboSynolor.ValueMember = "IDCAE"
        '
        'lblSYNOLOR
        '
        Me.lblSYNOLOR.Location = New System.Drawing.Point(278, 8)
        Me.lblSYNOLOR.Name = "lblSYNOLOR"
        Me.lblSYNOLOR.Size = New System.Drawing.Size(31, 13)
        Me.lblSYNOLOR.TabIndex = 36
        Me.lblSYNOLOR.Text = "SYNOLOR"
        '
        'txtNif
        '
        Me.txtNif.DisabledBackColor = System.Drawing.Color.White
        Me.txtNif.Location = New System.Drawing.Point(187, 4)
        Me.txtNif.Name = "txtNif"
        Me.txtNif.ReadOnly = True
        Me.txtNif.Size = New System.Drawing.Size(80, 21)
        Me.txtNif.TabIndex = 35
        '
        'lblNif
        '
        Me.lblNif.Location = New System.Drawing.Point(155, 8)
        Me.lblNif.Name = "lblNif"
        Me.lblNif.Size = New System.Drawing.Size(26, 13)
        Me.lblNif.TabIndex = 34
        Me.lblNif.Text = "NIF"
        '
        'txtNumRefInterno
        '
        Me.txtNumRefInterno.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumRefInterno.Location = New System.Drawing.Point(569, 54)
        Me.txtNumRefInterno.Name = "txtNumRefInterno"
        Me.txtNumRefInterno.Size = New System.Drawing.Size(144, 21)
        Me.txtNumRefInterno.TabIndex = 12
        '
        'lblNumRefInterno
        '
        Me.lblNumRefInterno.Location = New System.Drawing.Point(459, 58)
        Me.lblNumRefInterno.Name = "lblNumRefInterno"
        Me.lblNumRefInterno.Size = New System.Drawing.Size(91, 13)
        Me.lblNumRefInterno.TabIndex = 36
        Me.lblNumRefInterno.Text = "N. Ref. Interno"
        '
        'txtNumAsiento
        '
        Me.txtNumAsiento.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumAsiento.Location = New System.Drawing.Point(569, 6)
        Me.txtNumAsiento.Name = "txtNumAsiento"
        Me.txtNumAsiento.Size = New System.Drawing.Size(144, 21)
        Me.txtNumAsiento.TabIndex = 10
        '
        'lblNumAsiento
        '
        Me.lblNumAsiento.Location = New System.Drawing.Point(459, 10)
        Me.lblNumAsiento.Name = "lblNumAsiento"
        Me.lblNumAsiento.Size = New System.Drawing.Size(65, 13)
        Me.lblNumAsiento.TabIndex = 38
        Me.lblNumAsiento.Text = "N. Asiento"
        '
        'txtNumAsientoPrevioConjunto
        '
        Me.txtNumAsientoPrevioConjunto.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumAsientoPrevioConjunto.Location = New System.Drawing.Point(569, 30)
        Me.txtNumAsientoPrevioConjunto.Name = "txtNumAsientoPrevioConjunto"
        Me.txtNumAsientoPrevioConjunto.Size = New System.Drawing.Size(144, 21)
        Me.txtNumAsientoPrevioConjunto.TabIndex = 11
        '
        'lblNumAsientoPrevioConjunto
        '
        Me.lblNumAsientoPrevioConjunto.Location = New System.Drawing.Point(459, 34)
        Me.lblNumAsientoPrevioConjunto.Name = "lblNumAsientoPrevioConjunto"
        Me.lblNumAsientoPrevioConjunto.Size = New System.Drawing.Size(105, 13)
        Me.lblNumAsientoPrevioConjunto.TabIndex = 40
        Me.lblNumAsientoPrevioConjunto.Text = "N. Asiento Previo"
        '
        'advTipoMovimiento
        '
        Me.TryDataBinding(Me.advTipoMovimiento, New System.Windows.Forms.Binding("Text", Me, "TipoMovimiento", True))
        Me.advTipoMovimiento.DisabledBackColor = System.Drawing.Color.White
        Me.advTipoMovimiento.EntityName = "BdgSilicieListaCodigosLinea"
        Me.advTipoMovimiento.Location = New System.Drawing.Point(325, 5)
        Me.advTipoMovimiento.Name = "advTipoMovimiento"
        Me.advTipoMovimiento.SecondaryDataFields = "IDCodigo"
        Me.advTipoMovimiento.Size = New System.Drawing.Size(121, 23)
        Me.advTipoMovimiento.TabIndex = 5
        '
        'lblTipoMovimiento
        '
        Me.lblTipoMovimiento.Location = New System.Drawing.Point(224, 10)
        Me.lblTipoMovimiento.Name = "lblTipoMovimiento"
        Me.lblTipoMovimiento.Size = New System.Drawing.Size(100, 13)
        Me.lblTipoMovimiento.TabIndex = 43
        Me.lblTipoMovimiento.Text = "Tipo Movimiento"
        '
        'advCodigoNC
        '
        Me.TryDataBinding(Me.advCodigoNC, New System.Windows.Forms.Binding("Text", Me, "CodigoNC", True))
        Me.advCodigoNC.DisabledBackColor = System.Drawing.Color.White
        Me.advCodigoNC.DisplayField = "CodigoNC"
        Me.advCodigoNC.EntityName = "PartidaEstadistica"
        Me.advCodigoNC.Location = New System.Drawing.Point(325, 31)
        Me.advCodigoNC.Name = "advCodigoNC"
        Me.advCodigoNC.Size = New System.Drawing.Size(121, 23)
        Me.advCodigoNC.TabIndex = 6
        Me.advCodigoNC.ViewName = "tbMaestroPartidaEstadistica"
        '
        'lblCodigoNC
        '
        Me.lblCodigoNC.Location = New System.Drawing.Point(224, 36)
        Me.lblCodigoNC.Name = "lblCodigoNC"
        Me.lblCodigoNC.Size = New System.Drawing.Size(68, 13)
        Me.lblCodigoNC.TabIndex = 45
        Me.lblCodigoNC.Text = "Código NC"
        '
        'txtRefProducto
        '
        Me.TryDataBinding(Me.txtRefProducto, New System.Windows.Forms.Binding("Text", Me, "RefProducto", True))
        Me.txtRefProducto.DisabledBackColor = System.Drawing.Color.White
        Me.txtRefProducto.Location = New System.Drawing.Point(325, 56)
        Me.txtRefProducto.Name = "txtRefProducto"
        Me.txtRefProducto.Size = New System.Drawing.Size(121, 21)
        Me.txtRefProducto.TabIndex = 7
        '
        'lblRefProducto
        '
        Me.lblRefProducto.Location = New System.Drawing.Point(224, 60)
        Me.lblRefProducto.Name = "lblRefProducto"
        Me.lblRefProducto.Size = New System.Drawing.Size(83, 13)
        Me.lblRefProducto.TabIndex = 48
        Me.lblRefProducto.Text = "Ref. Producto"
        '
        'cboEstadoEnvioDistinto
        '
        cboEstadoEnvioDistinto_DesignTimeLayout.LayoutString = resources.GetString("cboEstadoEnvioDistinto_DesignTimeLayout.LayoutString")
        Me.cboEstadoEnvioDistinto.DesignTimeLayout = cboEstadoEnvioDistinto_DesignTimeLayout
        Me.cboEstadoEnvioDistinto.DisabledBackColor = System.Drawing.Color.White
        Me.cboEstadoEnvioDistinto.DisplayMember = "Text"
        Me.cboEstadoEnvioDistinto.Location = New System.Drawing.Point(111, 79)
        Me.cboEstadoEnvioDistinto.Name = "cboEstadoEnvioDistinto"
        Me.cboEstadoEnvioDistinto.SelectedIndex = -1
        Me.cboEstadoEnvioDistinto.SelectedItem = Nothing
        Me.cboEstadoEnvioDistinto.Size = New System.Drawing.Size(104, 21)
        Me.cboEstadoEnvioDistinto.TabIndex = 3
        Me.cboEstadoEnvioDistinto.ValueMember = "Value"
        '
        'lblEstadoEnvioDistinto
        '
        Me.lblEstadoEnvioDistinto.Location = New System.Drawing.Point(15, 83)
        Me.lblEstadoEnvioDistinto.Name = "lblEstadoEnvioDistinto"
        Me.lblEstadoEnvioDistinto.Size = New System.Drawing.Size(102, 13)
        Me.lblEstadoEnvioDistinto.TabIndex = 49
        Me.lblEstadoEnvioDistinto.Text = "Estado Envío <>"
        '
        'txtNumOpTransformacion
        '
        Me.txtNumOpTransformacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumOpTransformacion.Location = New System.Drawing.Point(569, 79)
        Me.txtNumOpTransformacion.Name = "txtNumOpTransformacion"
        Me.txtNumOpTransformacion.Size = New System.Drawing.Size(144, 21)
        Me.txtNumOpTransformacion.TabIndex = 13
        '
        'lblNumOpTransformacion
        '
        Me.lblNumOpTransformacion.Location = New System.Drawing.Point(459, 83)
        Me.lblNumOpTransformacion.Name = "lblNumOpTransformacion"
        Me.lblNumOpTransformacion.Size = New System.Drawing.Size(81, 13)
        Me.lblNumOpTransformacion.TabIndex = 51
        Me.lblNumOpTransformacion.Text = "N. Operación"
        '
        'cboAgregado
        '
        cboAgregado_DesignTimeLayout.LayoutString = resources.GetString("cboAgregado_DesignTimeLayout.LayoutString")
        Me.cboAgregado.DesignTimeLayout = cboAgregado_DesignTimeLayout
        Me.cboAgregado.DisabledBackColor = System.Drawing.Color.White
        Me.cboAgregado.DisplayMember = "Text"
        Me.cboAgregado.Location = New System.Drawing.Point(325, 79)
        Me.cboAgregado.Name = "cboAgregado"
        Me.cboAgregado.SelectedIndex = -1
        Me.cboAgregado.SelectedItem = Nothing
        Me.cboAgregado.Size = New System.Drawing.Size(121, 21)
        Me.cboAgregado.TabIndex = 8
        Me.cboAgregado.ValueMember = "Value"
        '
        'lblAgregado
        '
        Me.lblAgregado.Location = New System.Drawing.Point(224, 83)
        Me.lblAgregado.Name = "lblAgregado"
        Me.lblAgregado.Size = New System.Drawing.Size(62, 13)
        Me.lblAgregado.TabIndex = 53
        Me.lblAgregado.Text = "Agregado"
        '
        'tabFiltros
        '
        Me.tabFiltros.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.tabFiltros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabFiltros.Location = New System.Drawing.Point(3, 17)
        Me.tabFiltros.Name = "tabFiltros"
        Me.tabFiltros.Size = New System.Drawing.Size(776, 151)
        Me.tabFiltros.TabIndex = 54
        Me.tabFiltros.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage2, Me.UiTabPage1, Me.UiTabPage3})
        Me.tabFiltros.UseThemes = True
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.txtDocumento)
        Me.UiTabPage2.Controls.Add(Me.lblDocumento)
        Me.UiTabPage2.Controls.Add(Me.cboEstadoEnvioDistinto2)
        Me.UiTabPage2.Controls.Add(Me.lblEstadoEnvioDistinto2)
        Me.UiTabPage2.Controls.Add(Me.cboAgregado)
        Me.UiTabPage2.Controls.Add(Me.cbxFechaMovimientoDesde)
        Me.UiTabPage2.Controls.Add(Me.lblAgregado)
        Me.UiTabPage2.Controls.Add(Me.lblFechaDesde)
        Me.UiTabPage2.Controls.Add(Me.txtNumOpTransformacion)
        Me.UiTabPage2.Controls.Add(Me.lblFechaHasta)
        Me.UiTabPage2.Controls.Add(Me.lblNumOpTransformacion)
        Me.UiTabPage2.Controls.Add(Me.cbxFechaMovimientoHasta)
        Me.UiTabPage2.Controls.Add(Me.cboEstadoEnvioDistinto)
        Me.UiTabPage2.Controls.Add(Me.lblEstadoEnvio)
        Me.UiTabPage2.Controls.Add(Me.lblEstadoEnvioDistinto)
        Me.UiTabPage2.Controls.Add(Me.cboEstadoEnvio)
        Me.UiTabPage2.Controls.Add(Me.txtRefProducto)
        Me.UiTabPage2.Controls.Add(Me.lblNumRefInterno)
        Me.UiTabPage2.Controls.Add(Me.lblRefProducto)
        Me.UiTabPage2.Controls.Add(Me.txtNumRefInterno)
        Me.UiTabPage2.Controls.Add(Me.advCodigoNC)
        Me.UiTabPage2.Controls.Add(Me.lblNumAsiento)
        Me.UiTabPage2.Controls.Add(Me.lblCodigoNC)
        Me.UiTabPage2.Controls.Add(Me.txtNumAsiento)
        Me.UiTabPage2.Controls.Add(Me.advTipoMovimiento)
        Me.UiTabPage2.Controls.Add(Me.lblNumAsientoPrevioConjunto)
        Me.UiTabPage2.Controls.Add(Me.lblTipoMovimiento)
        Me.UiTabPage2.Controls.Add(Me.txtNumAsientoPrevioConjunto)
        Me.UiTabPage2.Key = "tpFiltrosAsiento"
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(774, 129)
        Me.UiTabPage2.TabStop = True
        Me.UiTabPage2.Text = "Filtros por Asiento"
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.advEmpresa)
        Me.UiTabPage1.Controls.Add(Me.lblEmpresa)
        Me.UiTabPage1.Controls.Add(Me.advFormato)
        Me.UiTabPage1.Controls.Add(Me.lblFormato)
        Me.UiTabPage1.Controls.Add(Me.advCategoria)
        Me.UiTabPage1.Controls.Add(Me.lblCategoria)
        Me.UiTabPage1.Controls.Add(Me.advMarca)
        Me.UiTabPage1.Controls.Add(Me.lblMarca)
        Me.UiTabPage1.Controls.Add(Me.advColor)
        Me.UiTabPage1.Controls.Add(Me.lblColor)
        Me.UiTabPage1.Controls.Add(Me.advAnada)
        Me.UiTabPage1.Controls.Add(Me.lblAnada)
        Me.UiTabPage1.Controls.Add(Me.cbxActivo)
        Me.UiTabPage1.Controls.Add(Me.cbxEstado)
        Me.UiTabPage1.Controls.Add(Me.lblActivo)
        Me.UiTabPage1.Controls.Add(Me.lblEstado)
        Me.UiTabPage1.Controls.Add(Me.lblSubFamilia)
        Me.UiTabPage1.Controls.Add(Me.lblFamilia)
        Me.UiTabPage1.Controls.Add(Me.lblTipo)
        Me.UiTabPage1.Controls.Add(Me.advSubFamilia)
        Me.UiTabPage1.Controls.Add(Me.AdvFamilia)
        Me.UiTabPage1.Controls.Add(Me.AdvTipo)
        Me.UiTabPage1.Controls.Add(Me.AdvIDArticulo)
        Me.UiTabPage1.Controls.Add(Me.lblArticulo)
        Me.UiTabPage1.Controls.Add(Me.AdvClaveDeclaracion)
        Me.UiTabPage1.Controls.Add(Me.lblClaveDeclaracion)
        Me.UiTabPage1.Key = "tpFiltrosArticulo"
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(774, 129)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "Filtros por Artículo"
        '
        'advEmpresa
        '
        Me.advEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advEmpresa.EntityName = "RHEmpresa"
        Me.advEmpresa.Location = New System.Drawing.Point(624, 101)
        Me.advEmpresa.Name = "advEmpresa"
        Me.advEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advEmpresa.Size = New System.Drawing.Size(130, 23)
        Me.advEmpresa.TabIndex = 172
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(497, 106)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 184
        Me.lblEmpresa.Text = "Empresa"
        '
        'advFormato
        '
        Me.advFormato.DisabledBackColor = System.Drawing.Color.White
        Me.advFormato.EntityName = "BdgFormato"
        Me.advFormato.Location = New System.Drawing.Point(358, 101)
        Me.advFormato.Name = "advFormato"
        Me.advFormato.SecondaryDataFields = "IDFormato"
        Me.advFormato.Size = New System.Drawing.Size(130, 23)
        Me.advFormato.TabIndex = 170
        '
        'lblFormato
        '
        Me.lblFormato.Location = New System.Drawing.Point(237, 107)
        Me.lblFormato.Name = "lblFormato"
        Me.lblFormato.Size = New System.Drawing.Size(54, 13)
        Me.lblFormato.TabIndex = 183
        Me.lblFormato.Text = "Formato"
        '
        'advCategoria
        '
        Me.advCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.advCategoria.EntityName = "BdgCategoriaVino"
        Me.advCategoria.Location = New System.Drawing.Point(100, 101)
        Me.advCategoria.Name = "advCategoria"
        Me.advCategoria.SecondaryDataFields = "IDCategoriaVino"
        Me.advCategoria.Size = New System.Drawing.Size(130, 23)
        Me.advCategoria.TabIndex = 169
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(13, 107)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblCategoria.TabIndex = 182
        Me.lblCategoria.Text = "Categoría"
        '
        'advMarca
        '
        Me.advMarca.DisabledBackColor = System.Drawing.Color.White
        Me.advMarca.EntityName = "MarcaComercial"
        Me.advMarca.Location = New System.Drawing.Point(624, 76)
        Me.advMarca.Name = "advMarca"
        Me.advMarca.SecondaryDataFields = "IDMarcaComercial"
        Me.advMarca.Size = New System.Drawing.Size(130, 23)
        Me.advMarca.TabIndex = 167
        '
        'lblMarca
        '
        Me.lblMarca.Location = New System.Drawing.Point(497, 81)
        Me.lblMarca.Name = "lblMarca"
        Me.lblMarca.Size = New System.Drawing.Size(41, 13)
        Me.lblMarca.TabIndex = 181
        Me.lblMarca.Text = "Marca"
        '
        'advColor
        '
        Me.advColor.DisabledBackColor = System.Drawing.Color.White
        Me.advColor.EntityName = "BdgColorVino"
        Me.advColor.Location = New System.Drawing.Point(358, 76)
        Me.advColor.Name = "advColor"
        Me.advColor.SecondaryDataFields = "IDColorVino"
        Me.advColor.Size = New System.Drawing.Size(130, 23)
        Me.advColor.TabIndex = 166
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(237, 81)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(67, 13)
        Me.lblColor.TabIndex = 180
        Me.lblColor.Text = "Color Vino"
        '
        'advAnada
        '
        Me.advAnada.DisabledBackColor = System.Drawing.Color.White
        Me.advAnada.EntityName = "BdgAnada"
        Me.advAnada.Location = New System.Drawing.Point(100, 76)
        Me.advAnada.Name = "advAnada"
        Me.advAnada.SecondaryDataFields = "IDAnada"
        Me.advAnada.Size = New System.Drawing.Size(130, 23)
        Me.advAnada.TabIndex = 165
        '
        'lblAnada
        '
        Me.lblAnada.Location = New System.Drawing.Point(13, 81)
        Me.lblAnada.Name = "lblAnada"
        Me.lblAnada.Size = New System.Drawing.Size(43, 13)
        Me.lblAnada.TabIndex = 179
        Me.lblAnada.Text = "Añada"
        '
        'cbxActivo
        '
        cbxActivo_DesignTimeLayout.LayoutString = resources.GetString("cbxActivo_DesignTimeLayout.LayoutString")
        Me.cbxActivo.DesignTimeLayout = cbxActivo_DesignTimeLayout
        Me.cbxActivo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxActivo.Location = New System.Drawing.Point(358, 53)
        Me.cbxActivo.Name = "cbxActivo"
        Me.cbxActivo.SelectedIndex = -1
        Me.cbxActivo.SelectedItem = Nothing
        Me.cbxActivo.Size = New System.Drawing.Size(130, 21)
        Me.cbxActivo.TabIndex = 163
        '
        'cbxEstado
        '
        cbxEstado_DesignTimeLayout.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = cbxEstado_DesignTimeLayout
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.DisplayMember = "IDEstado"
        Me.cbxEstado.EntityName = "ArticuloEstado"
        Me.cbxEstado.Location = New System.Drawing.Point(100, 53)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.PrimaryDataFields = "IDEstado"
        Me.cbxEstado.SecondaryDataFields = "IDEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(130, 21)
        Me.cbxEstado.TabIndex = 162
        Me.cbxEstado.ValueMember = "IDEstado"
        Me.cbxEstado.ViewName = "tbMaestroArticuloEstado"
        '
        'lblActivo
        '
        Me.lblActivo.Location = New System.Drawing.Point(237, 57)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblActivo.TabIndex = 178
        Me.lblActivo.Text = "Activo"
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(13, 57)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 177
        Me.lblEstado.Text = "Estado"
        '
        'lblSubFamilia
        '
        Me.lblSubFamilia.Location = New System.Drawing.Point(497, 33)
        Me.lblSubFamilia.Name = "lblSubFamilia"
        Me.lblSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.lblSubFamilia.TabIndex = 176
        Me.lblSubFamilia.Text = "SubFamilia"
        '
        'lblFamilia
        '
        Me.lblFamilia.Location = New System.Drawing.Point(237, 33)
        Me.lblFamilia.Name = "lblFamilia"
        Me.lblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFamilia.TabIndex = 175
        Me.lblFamilia.Text = "Familia"
        '
        'lblTipo
        '
        Me.lblTipo.Location = New System.Drawing.Point(13, 35)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblTipo.TabIndex = 174
        Me.lblTipo.Text = "Tipo"
        '
        'advSubFamilia
        '
        Me.advSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advSubFamilia.EntityName = "SubFamilia"
        Me.advSubFamilia.Location = New System.Drawing.Point(624, 28)
        Me.advSubFamilia.Name = "advSubFamilia"
        Me.advSubFamilia.SecondaryDataFields = "IdSubFamilia"
        Me.advSubFamilia.Size = New System.Drawing.Size(130, 23)
        Me.advSubFamilia.TabIndex = 161
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(358, 28)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(130, 23)
        Me.AdvFamilia.TabIndex = 160
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "tipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(100, 28)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IdTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(130, 23)
        Me.AdvTipo.TabIndex = 159
        '
        'AdvIDArticulo
        '
        Me.AdvIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.Location = New System.Drawing.Point(100, 3)
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(130, 23)
        Me.AdvIDArticulo.TabIndex = 156
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(13, 8)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 173
        Me.lblArticulo.Text = "Artículo"
        '
        'AdvClaveDeclaracion
        '
        Me.AdvClaveDeclaracion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvClaveDeclaracion.EntityName = "BdgClaveDeclaracion"
        Me.AdvClaveDeclaracion.Location = New System.Drawing.Point(358, 3)
        Me.AdvClaveDeclaracion.Name = "AdvClaveDeclaracion"
        Me.AdvClaveDeclaracion.SecondaryDataFields = "ClaveDeclaracion"
        Me.AdvClaveDeclaracion.Size = New System.Drawing.Size(130, 23)
        Me.AdvClaveDeclaracion.TabIndex = 157
        '
        'lblClaveDeclaracion
        '
        Me.lblClaveDeclaracion.Location = New System.Drawing.Point(237, 8)
        Me.lblClaveDeclaracion.Name = "lblClaveDeclaracion"
        Me.lblClaveDeclaracion.Size = New System.Drawing.Size(111, 13)
        Me.lblClaveDeclaracion.TabIndex = 171
        Me.lblClaveDeclaracion.Text = "Clave Declaración"
        '
        'UiTabPage3
        '
        Me.UiTabPage3.Controls.Add(Me.AdvIDCliente)
        Me.UiTabPage3.Controls.Add(Me.lblIDCliente)
        Me.UiTabPage3.Controls.Add(Me.AdvIDTipoCliente)
        Me.UiTabPage3.Controls.Add(Me.lblIDTipoCliente)
        Me.UiTabPage3.Key = "tpFiltrosCliente"
        Me.UiTabPage3.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage3.Name = "UiTabPage3"
        Me.UiTabPage3.Size = New System.Drawing.Size(774, 129)
        Me.UiTabPage3.TabStop = True
        Me.UiTabPage3.Text = "Filtros por Cliente"
        '
        'AdvIDCliente
        '
        Me.AdvIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCliente.EntityName = "Cliente"
        Me.AdvIDCliente.Location = New System.Drawing.Point(99, 5)
        Me.AdvIDCliente.Name = "AdvIDCliente"
        Me.AdvIDCliente.SecondaryDataFields = "IDCliente"
        Me.AdvIDCliente.Size = New System.Drawing.Size(130, 23)
        Me.AdvIDCliente.TabIndex = 174
        '
        'lblIDCliente
        '
        Me.lblIDCliente.Location = New System.Drawing.Point(12, 10)
        Me.lblIDCliente.Name = "lblIDCliente"
        Me.lblIDCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblIDCliente.TabIndex = 177
        Me.lblIDCliente.Text = "Cliente"
        '
        'AdvIDTipoCliente
        '
        Me.AdvIDTipoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoCliente.EntityName = "TipoCliente"
        Me.AdvIDTipoCliente.Location = New System.Drawing.Point(357, 5)
        Me.AdvIDTipoCliente.Name = "AdvIDTipoCliente"
        Me.AdvIDTipoCliente.SecondaryDataFields = "IDTipoCliente"
        Me.AdvIDTipoCliente.Size = New System.Drawing.Size(130, 23)
        Me.AdvIDTipoCliente.TabIndex = 175
        '
        'lblIDTipoCliente
        '
        Me.lblIDTipoCliente.Location = New System.Drawing.Point(236, 10)
        Me.lblIDTipoCliente.Name = "lblIDTipoCliente"
        Me.lblIDTipoCliente.Size = New System.Drawing.Size(75, 13)
        Me.lblIDTipoCliente.TabIndex = 176
        Me.lblIDTipoCliente.Text = "Tipo Cliente"
        '
        'MostrarTotales
        '
        Me.MostrarTotales.Icon = CType(resources.GetObject("MostrarTotales.Icon"), System.Drawing.Icon)
        Me.MostrarTotales.Key = "MostrarTotales"
        Me.MostrarTotales.Name = "MostrarTotales"
        Me.MostrarTotales.Text = "Mostrar/Ocultar Totales"
        Me.MostrarTotales.ToolTipText = "Mostrar/Ocultar Totales"
        '
        'MostrarTotales1
        '
        Me.MostrarTotales1.Key = "MostrarTotales"
        Me.MostrarTotales1.Name = "MostrarTotales1"
        '
        'cboEstadoEnvioDistinto2
        '
        cboEstadoEnvioDistinto2_DesignTimeLayout.LayoutString = resources.GetString("cboEstadoEnvioDistinto2_DesignTimeLayout.LayoutString")
        Me.cboEstadoEnvioDistinto2.DesignTimeLayout = cboEstadoEnvioDistinto2_DesignTimeLayout
        Me.cboEstadoEnvioDistinto2.DisabledBackColor = System.Drawing.Color.White
        Me.cboEstadoEnvioDistinto2.DisplayMember = "Text"
        Me.cboEstadoEnvioDistinto2.Location = New System.Drawing.Point(111, 103)
        Me.cboEstadoEnvioDistinto2.Name = "cboEstadoEnvioDistinto2"
        Me.cboEstadoEnvioDistinto2.SelectedIndex = -1
        Me.cboEstadoEnvioDistinto2.SelectedItem = Nothing
        Me.cboEstadoEnvioDistinto2.Size = New System.Drawing.Size(104, 21)
        Me.cboEstadoEnvioDistinto2.TabIndex = 4
        Me.cboEstadoEnvioDistinto2.ValueMember = "Value"
        '
        'lblEstadoEnvioDistinto2
        '
        Me.lblEstadoEnvioDistinto2.Location = New System.Drawing.Point(15, 107)
        Me.lblEstadoEnvioDistinto2.Name = "lblEstadoEnvioDistinto2"
        Me.lblEstadoEnvioDistinto2.Size = New System.Drawing.Size(102, 13)
        Me.lblEstadoEnvioDistinto2.TabIndex = 55
        Me.lblEstadoEnvioDistinto2.Text = "Estado Envío <>"
        '
        'txtDocumento
        '
        Me.txtDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.txtDocumento.Location = New System.Drawing.Point(569, 103)
        Me.txtDocumento.Name = "txtDocumento"
        Me.txtDocumento.Size = New System.Drawing.Size(144, 21)
        Me.txtDocumento.TabIndex = 14
        '
        'lblDocumento
        '
        Me.lblDocumento.Location = New System.Drawing.Point(459, 107)
        Me.lblDocumento.Name = "lblDocumento"
        Me.lblDocumento.Size = New System.Drawing.Size(72, 13)
        Me.lblDocumento.TabIndex = 57
        Me.lblDocumento.Text = "Documento"
        '
        'CIBdgSilicieAsiento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 572)
        Me.EntityName = "BdgSilicieAsiento"
        Me.KeyField = "IDAsiento"
        Me.Name = "CIBdgSilicieAsiento"
        Me.UseCheck = True
        Me.ViewName = "vBdgCISilicieAsiento"
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.fraEstados.ResumeLayout(False)
        CType(Me.tabAgrupaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAgrupaciones.ResumeLayout(False)
        Me.TabPageTotales.ResumeLayout(False)
        CType(Me.GridTotales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageAgregados.ResumeLayout(False)
        CType(Me.GridAgregados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDetalleAgregado.ResumeLayout(False)
        CType(Me.GridDetalleAgregado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageResumenEnvios.ResumeLayout(False)
        CType(Me.GridEstados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlModoPruebas.ResumeLayout(False)
        Me.pnlModoPruebas.PerformLayout()
        CType(Me.cboEstadoEnvio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlCabecera.PerformLayout()
        CType(Me.cboSynolor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEstadoEnvioDistinto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAgregado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabFiltros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFiltros.ResumeLayout(False)
        Me.UiTabPage2.ResumeLayout(False)
        Me.UiTabPage2.PerformLayout()
        Me.UiTabPage1.ResumeLayout(False)
        Me.UiTabPage1.PerformLayout()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage3.ResumeLayout(False)
        Me.UiTabPage3.PerformLayout()
        CType(Me.cboEstadoEnvioDistinto2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
