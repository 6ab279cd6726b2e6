Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Partial Public Class PresupuestoSimulacion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout6 As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PresupuestoSimulacion))
        GridEXLayout2 = New Janus.Windows.GridEX.GridEXLayout
        GridEXLayout3 = New Janus.Windows.GridEX.GridEXLayout
        GridEXLayout4 = New Janus.Windows.GridEX.GridEXLayout
        GridEXLayout5 = New Janus.Windows.GridEX.GridEXLayout
        GridEXLayout6 = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblArticuloPresup = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescArticuloPresup = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.txtIDArticuloPresup = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabPresupuesto = New Cyrinex.Expertis.Engine.UI.Tab
        Me.tabPageDatosGenerales = New Janus.Windows.UI.Tab.UITabPage
        Me.FraDatosPresupuesto = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraFechas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFechaValidez = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaPresupuesto = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaValidez = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaPresupuesto = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FraResponsable = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulDescResponsable = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblResponsable = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FraConsumos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblLoteMinimop = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblConsumoAproximado = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtLoteMinimo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtConsumoAprox = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblNPresupuesto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtNPresupuesto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FraDatosEmpresaCliente = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraLinea = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraFormasContacto = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxIDPersona = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtEmail = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtFax = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTelefono = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cmbContacto = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblEmail = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPersonaContacto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFax = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTelefono = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescPais = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDPais = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtCodPostal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ulDescCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCodPostal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageDatosEconomicos = New Janus.Windows.UI.Tab.UITabPage
        Me.lblPVP = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPorcBeneficio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPorcentaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCoste = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblVarios = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSubcontrataciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOperaciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMateriales = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPVP = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPorcBeneficio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImporteTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPorcTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtCosteTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Line6 = New Janus.Windows.EditControls.UIGroupBox
        Me.txtImporteVarios = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImporteSubcontrataciones = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImporteOperaciones = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImportelMaterial = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPorcVarios = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPorcSubcontrataciones = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPorcOperaciones = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPorcMateriales = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtCosteVarios = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtCosteSubcontrataciones = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtCosteOperaciones = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtCosteMateriales = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TabPageMateriales = New Janus.Windows.UI.Tab.UITabPage
        Me.gridMateriales = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlTotalMateriales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTotalLineasMaterial = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalLineasMaterial = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TabPageOperaciones = New Janus.Windows.UI.Tab.UITabPage
        Me.gridOperaciones = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlTotalOperaciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTotalLineasOperaciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalLineasOperaciones = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TabPageSubcontrataciones = New Janus.Windows.UI.Tab.UITabPage
        Me.gridSubcontrataciones = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlTotalSubcontrataciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTotalLineasSubcontrataciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalLineasSubcontrataciones = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TabPageVarios = New Janus.Windows.UI.Tab.UITabPage
        Me.gridVarios = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlTotalVarios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTotalLineasVarios = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalLineasVarios = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlCabecera.suspendlayout()
        CType(Me.TabPresupuesto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPresupuesto.SuspendLayout()
        Me.tabPageDatosGenerales.SuspendLayout()
        Me.FraDatosPresupuesto.SuspendLayout()
        Me.FraFechas.SuspendLayout()
        Me.FraResponsable.SuspendLayout()
        Me.FraConsumos.SuspendLayout()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraDatosEmpresaCliente.SuspendLayout()
        Me.FraFormasContacto.SuspendLayout()
        CType(Me.cbxIDPersona, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDatosEconomicos.SuspendLayout()
        CType(Me.Line6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageMateriales.SuspendLayout()
        CType(Me.gridMateriales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTotalMateriales.suspendlayout()
        Me.TabPageOperaciones.SuspendLayout()
        CType(Me.gridOperaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTotalOperaciones.suspendlayout()
        Me.TabPageSubcontrataciones.SuspendLayout()
        CType(Me.gridSubcontrataciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTotalSubcontrataciones.suspendlayout()
        Me.TabPageVarios.SuspendLayout()
        CType(Me.gridVarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTotalVarios.suspendlayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabPresupuesto)
        Me.MainPanel.Controls.Add(Me.pnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(784, 493)
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.ulDescArticulo)
        Me.pnlCabecera.Controls.Add(Me.AdvIDArticulo)
        Me.pnlCabecera.Controls.Add(Me.lblArticulo)
        Me.pnlCabecera.Controls.Add(Me.lblArticuloPresup)
        Me.pnlCabecera.Controls.Add(Me.ulDescArticuloPresup)
        Me.pnlCabecera.Controls.Add(Me.txtIDArticuloPresup)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(784, 61)
        Me.pnlCabecera.TabIndex = 0
        '
        'ulDescArticulo
        '
        Me.TryDataBinding(Me.ulDescArticulo, New System.Windows.Forms.Binding("Text", Me.AdvIDArticulo, "DescArticulo", True))
        Me.ulDescArticulo.Location = New System.Drawing.Point(229, 32)
        Me.ulDescArticulo.Name = "ulDescArticulo"
        Me.ulDescArticulo.Size = New System.Drawing.Size(545, 23)
        Me.ulDescArticulo.TabIndex = 19
        '
        'AdvIDArticulo
        '
        Me.AdvIDArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.ulDescArticulo)})
        Me.TryDataBinding(Me.AdvIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.AdvIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.Location = New System.Drawing.Point(106, 32)
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(118, 23)
        Me.AdvIDArticulo.TabIndex = 18
        Me.AdvIDArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(7, 37)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 17
        Me.lblArticulo.Text = "Artículo"
        Me.lblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblArticuloPresup
        '
        Me.lblArticuloPresup.Location = New System.Drawing.Point(7, 12)
        Me.lblArticuloPresup.Name = "lblArticuloPresup"
        Me.lblArticuloPresup.Size = New System.Drawing.Size(97, 13)
        Me.lblArticuloPresup.TabIndex = 16
        Me.lblArticuloPresup.Text = "Artículo Presup."
        Me.lblArticuloPresup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ulDescArticuloPresup
        '
        Me.TryDataBinding(Me.ulDescArticuloPresup, New System.Windows.Forms.Binding("Text", Me, "DescArticulo", True))
        Me.ulDescArticuloPresup.Location = New System.Drawing.Point(229, 8)
        Me.ulDescArticuloPresup.Name = "ulDescArticuloPresup"
        Me.ulDescArticuloPresup.Size = New System.Drawing.Size(545, 21)
        Me.ulDescArticuloPresup.TabIndex = 7
        '
        'txtIDArticuloPresup
        '
        Me.TryDataBinding(Me.txtIDArticuloPresup, New System.Windows.Forms.Binding("Text", Me, "IDArticuloPresupuesto", True))
        Me.txtIDArticuloPresup.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDArticuloPresup.Enabled = False
        Me.txtIDArticuloPresup.Location = New System.Drawing.Point(106, 8)
        Me.txtIDArticuloPresup.Name = "txtIDArticuloPresup"
        Me.txtIDArticuloPresup.Size = New System.Drawing.Size(118, 21)
        Me.txtIDArticuloPresup.TabIndex = 5
        '
        'TabPresupuesto
        '
        Me.TabPresupuesto.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabPresupuesto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPresupuesto.Location = New System.Drawing.Point(0, 61)
        Me.TabPresupuesto.Name = "TabPresupuesto"
        Me.TabPresupuesto.Size = New System.Drawing.Size(784, 432)
        Me.TabPresupuesto.TabIndex = 1
        Me.TabPresupuesto.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.tabPageDatosGenerales, Me.TabPageDatosEconomicos, Me.TabPageMateriales, Me.TabPageOperaciones, Me.TabPageSubcontrataciones, Me.TabPageVarios})
        Me.TabPresupuesto.UseThemes = True
        '
        'tabPageDatosGenerales
        '
        Me.tabPageDatosGenerales.Controls.Add(Me.FraDatosPresupuesto)
        Me.tabPageDatosGenerales.Controls.Add(Me.FraDatosEmpresaCliente)
        Me.tabPageDatosGenerales.Key = "DatosGenerales"
        Me.tabPageDatosGenerales.Location = New System.Drawing.Point(1, 21)
        Me.tabPageDatosGenerales.Name = "tabPageDatosGenerales"
        Me.tabPageDatosGenerales.Size = New System.Drawing.Size(782, 410)
        Me.tabPageDatosGenerales.TabStop = True
        Me.tabPageDatosGenerales.Text = "Datos Generales"
        '
        'FraDatosPresupuesto
        '
        Me.FraDatosPresupuesto.Controls.Add(Me.FraFechas)
        Me.FraDatosPresupuesto.Controls.Add(Me.FraResponsable)
        Me.FraDatosPresupuesto.Controls.Add(Me.FraConsumos)
        Me.FraDatosPresupuesto.Controls.Add(Me.lblNPresupuesto)
        Me.FraDatosPresupuesto.Controls.Add(Me.lblfwiOperario)
        Me.FraDatosPresupuesto.Controls.Add(Me.lblcfwiOperario)
        Me.FraDatosPresupuesto.Controls.Add(Me.lblEstado)
        Me.FraDatosPresupuesto.Controls.Add(Me.cbxEstado)
        Me.FraDatosPresupuesto.Controls.Add(Me.txtNPresupuesto)
        Me.FraDatosPresupuesto.Location = New System.Drawing.Point(6, 12)
        Me.FraDatosPresupuesto.Name = "FraDatosPresupuesto"
        Me.FraDatosPresupuesto.Size = New System.Drawing.Size(304, 388)
        Me.FraDatosPresupuesto.TabIndex = 0
        Me.FraDatosPresupuesto.TabStop = False
        '
        'FraFechas
        '
        Me.FraFechas.Controls.Add(Me.lblFechaValidez)
        Me.FraFechas.Controls.Add(Me.lblFechaPresupuesto)
        Me.FraFechas.Controls.Add(Me.cbxFechaValidez)
        Me.FraFechas.Controls.Add(Me.cbxFechaPresupuesto)
        Me.FraFechas.Location = New System.Drawing.Point(15, 81)
        Me.FraFechas.Name = "FraFechas"
        Me.FraFechas.Size = New System.Drawing.Size(273, 108)
        Me.FraFechas.TabIndex = 2
        Me.FraFechas.TabStop = False
        Me.FraFechas.Text = "Fechas"
        '
        'lblFechaValidez
        '
        Me.lblFechaValidez.Location = New System.Drawing.Point(13, 64)
        Me.lblFechaValidez.Name = "lblFechaValidez"
        Me.lblFechaValidez.Size = New System.Drawing.Size(84, 13)
        Me.lblFechaValidez.TabIndex = 19
        Me.lblFechaValidez.Text = "Fecha Validez"
        '
        'lblFechaPresupuesto
        '
        Me.lblFechaPresupuesto.Location = New System.Drawing.Point(13, 39)
        Me.lblFechaPresupuesto.Name = "lblFechaPresupuesto"
        Me.lblFechaPresupuesto.Size = New System.Drawing.Size(114, 13)
        Me.lblFechaPresupuesto.TabIndex = 18
        Me.lblFechaPresupuesto.Text = "Fecha Presupuesto"
        '
        'cbxFechaValidez
        '
        Me.TryDataBinding(Me.cbxFechaValidez, New System.Windows.Forms.Binding("BindableValue", Me, "FechaValidez", True))
        Me.cbxFechaValidez.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaValidez.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxFechaValidez.Location = New System.Drawing.Point(132, 61)
        Me.cbxFechaValidez.Name = "cbxFechaValidez"
        Me.cbxFechaValidez.Size = New System.Drawing.Size(128, 21)
        Me.cbxFechaValidez.TabIndex = 1
        '
        'cbxFechaPresupuesto
        '
        Me.TryDataBinding(Me.cbxFechaPresupuesto, New System.Windows.Forms.Binding("BindableValue", Me, "Fecha", True))
        Me.cbxFechaPresupuesto.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaPresupuesto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxFechaPresupuesto.Location = New System.Drawing.Point(132, 35)
        Me.cbxFechaPresupuesto.Name = "cbxFechaPresupuesto"
        Me.cbxFechaPresupuesto.Size = New System.Drawing.Size(128, 21)
        Me.cbxFechaPresupuesto.TabIndex = 0
        '
        'FraResponsable
        '
        Me.FraResponsable.Controls.Add(Me.ulDescResponsable)
        Me.FraResponsable.Controls.Add(Me.lblResponsable)
        Me.FraResponsable.Controls.Add(Me.advIDOperario)
        Me.FraResponsable.Location = New System.Drawing.Point(15, 292)
        Me.FraResponsable.Name = "FraResponsable"
        Me.FraResponsable.Size = New System.Drawing.Size(273, 82)
        Me.FraResponsable.TabIndex = 4
        Me.FraResponsable.TabStop = False
        '
        'ulDescResponsable
        '
        Me.TryDataBinding(Me.ulDescResponsable, New System.Windows.Forms.Binding("Text", Me.advIDOperario, "DescOperario", True))
        Me.ulDescResponsable.Location = New System.Drawing.Point(17, 50)
        Me.ulDescResponsable.Name = "ulDescResponsable"
        Me.ulDescResponsable.Size = New System.Drawing.Size(243, 23)
        Me.ulDescResponsable.TabIndex = 25
        Me.ulDescResponsable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblResponsable
        '
        Me.lblResponsable.Location = New System.Drawing.Point(13, 24)
        Me.lblResponsable.Name = "lblResponsable"
        Me.lblResponsable.Size = New System.Drawing.Size(79, 13)
        Me.lblResponsable.TabIndex = 24
        Me.lblResponsable.Text = "Responsable"
        '
        'advIDOperario
        '
        Me.advIDOperario.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOperario", Me.ulDescResponsable)})
        Me.TryDataBinding(Me.advIDOperario, New System.Windows.Forms.Binding("Value", Me, "IdOperario", True))
        Me.advIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOperario.EntityName = "Operario"
        Me.advIDOperario.Location = New System.Drawing.Point(132, 22)
        Me.advIDOperario.Name = "advIDOperario"
        Me.advIDOperario.PrimaryDataFields = "IdOperario"
        Me.advIDOperario.SecondaryDataFields = "IDOperario"
        Me.advIDOperario.Size = New System.Drawing.Size(128, 23)
        Me.advIDOperario.TabIndex = 0
        Me.advIDOperario.ViewName = "tbMaestroOperario"
        '
        'FraConsumos
        '
        Me.FraConsumos.Controls.Add(Me.lblLoteMinimop)
        Me.FraConsumos.Controls.Add(Me.lblConsumoAproximado)
        Me.FraConsumos.Controls.Add(Me.txtLoteMinimo)
        Me.FraConsumos.Controls.Add(Me.txtConsumoAprox)
        Me.FraConsumos.Location = New System.Drawing.Point(15, 195)
        Me.FraConsumos.Name = "FraConsumos"
        Me.FraConsumos.Size = New System.Drawing.Size(273, 91)
        Me.FraConsumos.TabIndex = 3
        Me.FraConsumos.TabStop = False
        '
        'lblLoteMinimop
        '
        Me.lblLoteMinimop.Location = New System.Drawing.Point(13, 55)
        Me.lblLoteMinimop.Name = "lblLoteMinimop"
        Me.lblLoteMinimop.Size = New System.Drawing.Size(75, 13)
        Me.lblLoteMinimop.TabIndex = 21
        Me.lblLoteMinimop.Text = "Lote Mínimo"
        '
        'lblConsumoAproximado
        '
        Me.lblConsumoAproximado.Location = New System.Drawing.Point(13, 28)
        Me.lblConsumoAproximado.Name = "lblConsumoAproximado"
        Me.lblConsumoAproximado.Size = New System.Drawing.Size(103, 13)
        Me.lblConsumoAproximado.TabIndex = 20
        Me.lblConsumoAproximado.Text = "Consumo Aprox."
        '
        'txtLoteMinimo
        '
        Me.TryDataBinding(Me.txtLoteMinimo, New System.Windows.Forms.Binding("Value", Me, "LoteMinimo", True))
        Me.txtLoteMinimo.DisabledBackColor = System.Drawing.Color.White
        Me.txtLoteMinimo.Location = New System.Drawing.Point(132, 51)
        Me.txtLoteMinimo.Name = "txtLoteMinimo"
        Me.txtLoteMinimo.Size = New System.Drawing.Size(128, 21)
        Me.txtLoteMinimo.TabIndex = 1
        '
        'txtConsumoAprox
        '
        Me.TryDataBinding(Me.txtConsumoAprox, New System.Windows.Forms.Binding("Value", Me, "ConsumoAnual", True))
        Me.txtConsumoAprox.DisabledBackColor = System.Drawing.Color.White
        Me.txtConsumoAprox.Location = New System.Drawing.Point(132, 24)
        Me.txtConsumoAprox.Name = "txtConsumoAprox"
        Me.txtConsumoAprox.Size = New System.Drawing.Size(128, 21)
        Me.txtConsumoAprox.TabIndex = 0
        '
        'lblNPresupuesto
        '
        Me.lblNPresupuesto.Location = New System.Drawing.Point(32, 27)
        Me.lblNPresupuesto.Name = "lblNPresupuesto"
        Me.lblNPresupuesto.Size = New System.Drawing.Size(95, 13)
        Me.lblNPresupuesto.TabIndex = 13
        Me.lblNPresupuesto.Text = "Nº Presupuesto"
        '
        'lblfwiOperario
        '
        Me.lblfwiOperario.Location = New System.Drawing.Point(9, 224)
        Me.lblfwiOperario.Name = "lblfwiOperario"
        Me.lblfwiOperario.Size = New System.Drawing.Size(0, 13)
        Me.lblfwiOperario.TabIndex = 0
        '
        'lblcfwiOperario
        '
        Me.lblcfwiOperario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblcfwiOperario.Location = New System.Drawing.Point(343, 273)
        Me.lblcfwiOperario.Name = "lblcfwiOperario"
        Me.lblcfwiOperario.Size = New System.Drawing.Size(153, 43)
        Me.lblcfwiOperario.TabIndex = 1
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(32, 54)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 11
        Me.lblEstado.Text = "Estado"
        '
        'cbxEstado
        '
        Me.TryDataBinding(Me.cbxEstado, New System.Windows.Forms.Binding("Value", Me, "Estado", True))
        GridEXLayout1.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = GridEXLayout1
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.DisplayMember = "Value"
        Me.cbxEstado.Location = New System.Drawing.Point(147, 52)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.PrimaryDataFields = "Estado"
        Me.cbxEstado.SecondaryDataFields = "Value"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(128, 21)
        Me.cbxEstado.TabIndex = 1
        '
        'txtNPresupuesto
        '
        Me.TryDataBinding(Me.txtNPresupuesto, New System.Windows.Forms.Binding("Text", Me, "NPresupuesto", True))
        Me.txtNPresupuesto.DisabledBackColor = System.Drawing.Color.White
        Me.txtNPresupuesto.Enabled = False
        Me.txtNPresupuesto.Location = New System.Drawing.Point(147, 25)
        Me.txtNPresupuesto.Name = "txtNPresupuesto"
        Me.txtNPresupuesto.Size = New System.Drawing.Size(128, 21)
        Me.txtNPresupuesto.TabIndex = 0
        '
        'FraDatosEmpresaCliente
        '
        Me.FraDatosEmpresaCliente.Controls.Add(Me.FraLinea)
        Me.FraDatosEmpresaCliente.Controls.Add(Me.FraFormasContacto)
        Me.FraDatosEmpresaCliente.Controls.Add(Me.ulDescPais)
        Me.FraDatosEmpresaCliente.Controls.Add(Me.advIDPais)
        Me.FraDatosEmpresaCliente.Controls.Add(Me.txtPoblacion)
        Me.FraDatosEmpresaCliente.Controls.Add(Me.txtProvincia)
        Me.FraDatosEmpresaCliente.Controls.Add(Me.txtCodPostal)
        Me.FraDatosEmpresaCliente.Controls.Add(Me.txtDireccion)
        Me.FraDatosEmpresaCliente.Controls.Add(Me.ulDescCliente)
        Me.FraDatosEmpresaCliente.Controls.Add(Me.advIDCliente)
        Me.FraDatosEmpresaCliente.Controls.Add(Me.ulDescEmpresa)
        Me.FraDatosEmpresaCliente.Controls.Add(Me.advIDEmpresa)
        Me.FraDatosEmpresaCliente.Controls.Add(Me.lblPais)
        Me.FraDatosEmpresaCliente.Controls.Add(Me.lblPoblacion)
        Me.FraDatosEmpresaCliente.Controls.Add(Me.lblProvincia)
        Me.FraDatosEmpresaCliente.Controls.Add(Me.lblCodPostal)
        Me.FraDatosEmpresaCliente.Controls.Add(Me.lblDireccion)
        Me.FraDatosEmpresaCliente.Controls.Add(Me.lblCliente)
        Me.FraDatosEmpresaCliente.Controls.Add(Me.lblEmpresa)
        Me.FraDatosEmpresaCliente.Location = New System.Drawing.Point(316, 12)
        Me.FraDatosEmpresaCliente.Name = "FraDatosEmpresaCliente"
        Me.FraDatosEmpresaCliente.Size = New System.Drawing.Size(459, 388)
        Me.FraDatosEmpresaCliente.TabIndex = 1
        Me.FraDatosEmpresaCliente.TabStop = False
        Me.FraDatosEmpresaCliente.Text = "Datos Cuenta/Cliente"
        '
        'FraLinea
        '
        Me.FraLinea.Location = New System.Drawing.Point(0, 85)
        Me.FraLinea.Name = "FraLinea"
        Me.FraLinea.Size = New System.Drawing.Size(463, 3)
        Me.FraLinea.TabIndex = 83
        Me.FraLinea.TabStop = False
        '
        'FraFormasContacto
        '
        Me.FraFormasContacto.Controls.Add(Me.cbxIDPersona)
        Me.FraFormasContacto.Controls.Add(Me.txtEmail)
        Me.FraFormasContacto.Controls.Add(Me.txtFax)
        Me.FraFormasContacto.Controls.Add(Me.txtTelefono)
        Me.FraFormasContacto.Controls.Add(Me.cmbContacto)
        Me.FraFormasContacto.Controls.Add(Me.lblEmail)
        Me.FraFormasContacto.Controls.Add(Me.lblPersonaContacto)
        Me.FraFormasContacto.Controls.Add(Me.lblFax)
        Me.FraFormasContacto.Controls.Add(Me.lblTelefono)
        Me.FraFormasContacto.Location = New System.Drawing.Point(9, 235)
        Me.FraFormasContacto.Name = "FraFormasContacto"
        Me.FraFormasContacto.Size = New System.Drawing.Size(438, 139)
        Me.FraFormasContacto.TabIndex = 7
        Me.FraFormasContacto.TabStop = False
        Me.FraFormasContacto.Text = "Formas de Contacto"
        '
        'cbxIDPersona
        '
        Me.cbxIDPersona.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.TryDataBinding(Me.cbxIDPersona, New System.Windows.Forms.Binding("Value", Me, "IDPersona", True))
        GridEXLayout2.LayoutString = resources.GetString("cbxIDPersona_DesignTimeLayout.LayoutString")
        Me.cbxIDPersona.DesignTimeLayout = GridEXLayout2
        Me.cbxIDPersona.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDPersona.DisplayMember = "NombreCompleto"
        Me.cbxIDPersona.Location = New System.Drawing.Point(122, 100)
        Me.cbxIDPersona.Name = "cbxIDPersona"
        Me.cbxIDPersona.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Between
        Me.cbxIDPersona.SelectedIndex = -1
        Me.cbxIDPersona.SelectedItem = Nothing
        Me.cbxIDPersona.Size = New System.Drawing.Size(284, 21)
        Me.cbxIDPersona.TabIndex = 95
        Me.cbxIDPersona.ValueMember = "IDPersona"
        '
        'txtEmail
        '
        Me.TryDataBinding(Me.txtEmail, New System.Windows.Forms.Binding("Text", Me, "Email", True))
        Me.txtEmail.DisabledBackColor = System.Drawing.Color.White
        Me.txtEmail.Location = New System.Drawing.Point(71, 56)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(359, 21)
        Me.txtEmail.TabIndex = 2
        '
        'txtFax
        '
        Me.TryDataBinding(Me.txtFax, New System.Windows.Forms.Binding("Text", Me, "Fax", True))
        Me.txtFax.DisabledBackColor = System.Drawing.Color.White
        Me.txtFax.Location = New System.Drawing.Point(297, 30)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(133, 21)
        Me.txtFax.TabIndex = 1
        '
        'txtTelefono
        '
        Me.TryDataBinding(Me.txtTelefono, New System.Windows.Forms.Binding("Text", Me, "Telefono", True))
        Me.txtTelefono.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefono.Location = New System.Drawing.Point(71, 30)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(133, 21)
        Me.txtTelefono.TabIndex = 0
        '
        'cmbContacto
        '
        Me.cmbContacto.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.cmbContacto.ImageIndex = 0
        Me.cmbContacto.ImageList = Me.ImageList1
        Me.cmbContacto.Location = New System.Drawing.Point(409, 100)
        Me.cmbContacto.Name = "cmbContacto"
        Me.cmbContacto.Size = New System.Drawing.Size(21, 21)
        Me.cmbContacto.TabIndex = 4
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "id_card.ico")
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(8, 60)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(43, 13)
        Me.lblEmail.TabIndex = 85
        Me.lblEmail.Text = "e-mail"
        '
        'lblPersonaContacto
        '
        Me.lblPersonaContacto.Location = New System.Drawing.Point(8, 104)
        Me.lblPersonaContacto.Name = "lblPersonaContacto"
        Me.lblPersonaContacto.Size = New System.Drawing.Size(108, 13)
        Me.lblPersonaContacto.TabIndex = 86
        Me.lblPersonaContacto.Text = "Persona Contacto"
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(263, 34)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(26, 13)
        Me.lblFax.TabIndex = 87
        Me.lblFax.Text = "Fax"
        '
        'lblTelefono
        '
        Me.lblTelefono.Location = New System.Drawing.Point(8, 34)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(55, 13)
        Me.lblTelefono.TabIndex = 88
        Me.lblTelefono.Text = "Teléfono"
        '
        'ulDescPais
        '
        Me.TryDataBinding(Me.ulDescPais, New System.Windows.Forms.Binding("Text", Me.advIDPais, "DescPais", True))
        Me.ulDescPais.Location = New System.Drawing.Point(165, 203)
        Me.ulDescPais.Name = "ulDescPais"
        Me.ulDescPais.Size = New System.Drawing.Size(287, 23)
        Me.ulDescPais.TabIndex = 82
        '
        'advIDPais
        '
        Me.advIDPais.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescPais", Me.ulDescPais)})
        Me.TryDataBinding(Me.advIDPais, New System.Windows.Forms.Binding("Value", Me, "IDPais", True))
        Me.advIDPais.DisabledBackColor = System.Drawing.Color.White
        Me.advIDPais.EntityName = "Pais"
        Me.advIDPais.Location = New System.Drawing.Point(80, 203)
        Me.advIDPais.Name = "advIDPais"
        Me.advIDPais.PrimaryDataFields = "IDPais"
        Me.advIDPais.SecondaryDataFields = "IDPais"
        Me.advIDPais.Size = New System.Drawing.Size(80, 23)
        Me.advIDPais.TabIndex = 6
        Me.advIDPais.ViewName = "tbMaestroPais"
        '
        'txtPoblacion
        '
        Me.TryDataBinding(Me.txtPoblacion, New System.Windows.Forms.Binding("Text", Me, "Poblacion", True))
        Me.txtPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacion.Location = New System.Drawing.Point(80, 149)
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.Size = New System.Drawing.Size(373, 21)
        Me.txtPoblacion.TabIndex = 4
        '
        'txtProvincia
        '
        Me.TryDataBinding(Me.txtProvincia, New System.Windows.Forms.Binding("Text", Me, "Provincia", True))
        Me.txtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.txtProvincia.Location = New System.Drawing.Point(80, 176)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(373, 21)
        Me.txtProvincia.TabIndex = 5
        '
        'txtCodPostal
        '
        Me.TryDataBinding(Me.txtCodPostal, New System.Windows.Forms.Binding("Text", Me, "CodPostal", True))
        Me.txtCodPostal.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodPostal.Location = New System.Drawing.Point(80, 122)
        Me.txtCodPostal.Name = "txtCodPostal"
        Me.txtCodPostal.Size = New System.Drawing.Size(96, 21)
        Me.txtCodPostal.TabIndex = 3
        '
        'txtDireccion
        '
        Me.TryDataBinding(Me.txtDireccion, New System.Windows.Forms.Binding("Text", Me, "Direccion", True))
        Me.txtDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.txtDireccion.Location = New System.Drawing.Point(80, 96)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(373, 21)
        Me.txtDireccion.TabIndex = 2
        '
        'ulDescCliente
        '
        Me.TryDataBinding(Me.ulDescCliente, New System.Windows.Forms.Binding("Text", Me.advIDCliente, "DescCliente", True))
        Me.ulDescCliente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.ulDescCliente.Location = New System.Drawing.Point(189, 54)
        Me.ulDescCliente.Name = "ulDescCliente"
        Me.ulDescCliente.Size = New System.Drawing.Size(263, 23)
        Me.ulDescCliente.TabIndex = 72
        '
        'advIDCliente
        '
        Me.advIDCliente.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCliente", Me.ulDescCliente)})
        Me.TryDataBinding(Me.advIDCliente, New System.Windows.Forms.Binding("Value", Me, "IDCliente", True))
        Me.advIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCliente.EntityName = "Cliente"
        Me.advIDCliente.Location = New System.Drawing.Point(80, 54)
        Me.advIDCliente.Name = "advIDCliente"
        Me.advIDCliente.PrimaryDataFields = "IDCliente"
        Me.advIDCliente.SecondaryDataFields = "IDCliente"
        Me.advIDCliente.Size = New System.Drawing.Size(105, 23)
        Me.advIDCliente.TabIndex = 1
        Me.advIDCliente.ViewName = "tbMaestroCliente"
        '
        'ulDescEmpresa
        '
        Me.TryDataBinding(Me.ulDescEmpresa, New System.Windows.Forms.Binding("Text", Me.advIDEmpresa, "DescEmpresa", True))
        Me.ulDescEmpresa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.ulDescEmpresa.Location = New System.Drawing.Point(189, 26)
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescEmpresa.Size = New System.Drawing.Size(263, 23)
        Me.ulDescEmpresa.TabIndex = 73
        '
        'advIDEmpresa
        '
        Me.advIDEmpresa.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEmpresa", Me.ulDescEmpresa)})
        Me.TryDataBinding(Me.advIDEmpresa, New System.Windows.Forms.Binding("Value", Me, "IdEmpresa", True))
        Me.advIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEmpresa.EntityName = "Empresa"
        Me.advIDEmpresa.Location = New System.Drawing.Point(80, 26)
        Me.advIDEmpresa.Name = "advIDEmpresa"
        Me.advIDEmpresa.PrimaryDataFields = "IdEmpresa"
        Me.advIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.Size = New System.Drawing.Size(105, 23)
        Me.advIDEmpresa.TabIndex = 0
        Me.advIDEmpresa.ViewName = "tbMaestroEmpresa"
        '
        'lblPais
        '
        Me.lblPais.Location = New System.Drawing.Point(11, 208)
        Me.lblPais.Name = "lblPais"
        Me.lblPais.Size = New System.Drawing.Size(30, 13)
        Me.lblPais.TabIndex = 24
        Me.lblPais.Text = "País"
        '
        'lblPoblacion
        '
        Me.lblPoblacion.Location = New System.Drawing.Point(11, 153)
        Me.lblPoblacion.Name = "lblPoblacion"
        Me.lblPoblacion.Size = New System.Drawing.Size(61, 13)
        Me.lblPoblacion.TabIndex = 26
        Me.lblPoblacion.Text = "Población"
        '
        'lblProvincia
        '
        Me.lblProvincia.Location = New System.Drawing.Point(11, 180)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(59, 13)
        Me.lblProvincia.TabIndex = 27
        Me.lblProvincia.Text = "Provincia"
        '
        'lblCodPostal
        '
        Me.lblCodPostal.Location = New System.Drawing.Point(11, 126)
        Me.lblCodPostal.Name = "lblCodPostal"
        Me.lblCodPostal.Size = New System.Drawing.Size(29, 13)
        Me.lblCodPostal.TabIndex = 28
        Me.lblCodPostal.Text = "C.P."
        '
        'lblDireccion
        '
        Me.lblDireccion.Location = New System.Drawing.Point(11, 100)
        Me.lblDireccion.Name = "lblDireccion"
        Me.lblDireccion.Size = New System.Drawing.Size(60, 13)
        Me.lblDireccion.TabIndex = 30
        Me.lblDireccion.Text = "Dirección"
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(11, 59)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 31
        Me.lblCliente.Text = "Cliente"
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(11, 31)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(48, 13)
        Me.lblEmpresa.TabIndex = 33
        Me.lblEmpresa.Text = "Cuenta"
        '
        'TabPageDatosEconomicos
        '
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblPVP)
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblPorcBeneficio)
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblImporte)
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblPorcentaje)
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblCoste)
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblTotal)
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblVarios)
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblSubcontrataciones)
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblOperaciones)
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblMateriales)
        Me.TabPageDatosEconomicos.Controls.Add(Me.txtPVP)
        Me.TabPageDatosEconomicos.Controls.Add(Me.txtPorcBeneficio)
        Me.TabPageDatosEconomicos.Controls.Add(Me.txtImporteTotal)
        Me.TabPageDatosEconomicos.Controls.Add(Me.txtPorcTotal)
        Me.TabPageDatosEconomicos.Controls.Add(Me.txtCosteTotal)
        Me.TabPageDatosEconomicos.Controls.Add(Me.Line6)
        Me.TabPageDatosEconomicos.Controls.Add(Me.txtImporteVarios)
        Me.TabPageDatosEconomicos.Controls.Add(Me.txtImporteSubcontrataciones)
        Me.TabPageDatosEconomicos.Controls.Add(Me.txtImporteOperaciones)
        Me.TabPageDatosEconomicos.Controls.Add(Me.txtImportelMaterial)
        Me.TabPageDatosEconomicos.Controls.Add(Me.txtPorcVarios)
        Me.TabPageDatosEconomicos.Controls.Add(Me.txtPorcSubcontrataciones)
        Me.TabPageDatosEconomicos.Controls.Add(Me.txtPorcOperaciones)
        Me.TabPageDatosEconomicos.Controls.Add(Me.txtPorcMateriales)
        Me.TabPageDatosEconomicos.Controls.Add(Me.txtCosteVarios)
        Me.TabPageDatosEconomicos.Controls.Add(Me.txtCosteSubcontrataciones)
        Me.TabPageDatosEconomicos.Controls.Add(Me.txtCosteOperaciones)
        Me.TabPageDatosEconomicos.Controls.Add(Me.txtCosteMateriales)
        Me.TabPageDatosEconomicos.Key = "DatosEconomicos"
        Me.TabPageDatosEconomicos.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDatosEconomicos.Name = "TabPageDatosEconomicos"
        Me.TabPageDatosEconomicos.Size = New System.Drawing.Size(782, 410)
        Me.TabPageDatosEconomicos.TabStop = True
        Me.TabPageDatosEconomicos.Text = "Datos Económicos"
        '
        'lblPVP
        '
        Me.lblPVP.AutoSize = False
        Me.lblPVP.Location = New System.Drawing.Point(624, 237)
        Me.lblPVP.Name = "lblPVP"
        Me.lblPVP.Size = New System.Drawing.Size(104, 13)
        Me.lblPVP.TabIndex = 113
        Me.lblPVP.Text = "PVP"
        Me.lblPVP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPorcBeneficio
        '
        Me.lblPorcBeneficio.AutoSize = False
        Me.lblPorcBeneficio.Location = New System.Drawing.Point(512, 237)
        Me.lblPorcBeneficio.Name = "lblPorcBeneficio"
        Me.lblPorcBeneficio.Size = New System.Drawing.Size(104, 13)
        Me.lblPorcBeneficio.TabIndex = 112
        Me.lblPorcBeneficio.Text = "% Beneficio"
        Me.lblPorcBeneficio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblImporte
        '
        Me.lblImporte.AutoSize = False
        Me.lblImporte.Location = New System.Drawing.Point(390, 102)
        Me.lblImporte.Name = "lblImporte"
        Me.lblImporte.Size = New System.Drawing.Size(100, 13)
        Me.lblImporte.TabIndex = 111
        Me.lblImporte.Text = "Importe"
        Me.lblImporte.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.AutoSize = False
        Me.lblPorcentaje.Location = New System.Drawing.Point(335, 102)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(50, 13)
        Me.lblPorcentaje.TabIndex = 110
        Me.lblPorcentaje.Text = "%"
        Me.lblPorcentaje.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCoste
        '
        Me.lblCoste.AutoSize = False
        Me.lblCoste.Location = New System.Drawing.Point(230, 102)
        Me.lblCoste.Name = "lblCoste"
        Me.lblCoste.Size = New System.Drawing.Size(100, 13)
        Me.lblCoste.TabIndex = 109
        Me.lblCoste.Text = "Coste"
        Me.lblCoste.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(113, 259)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(43, 13)
        Me.lblTotal.TabIndex = 108
        Me.lblTotal.Text = "TOTAL"
        '
        'lblVarios
        '
        Me.lblVarios.Location = New System.Drawing.Point(113, 214)
        Me.lblVarios.Name = "lblVarios"
        Me.lblVarios.Size = New System.Drawing.Size(42, 13)
        Me.lblVarios.TabIndex = 107
        Me.lblVarios.Text = "Varios"
        '
        'lblSubcontrataciones
        '
        Me.lblSubcontrataciones.Location = New System.Drawing.Point(113, 183)
        Me.lblSubcontrataciones.Name = "lblSubcontrataciones"
        Me.lblSubcontrataciones.Size = New System.Drawing.Size(112, 13)
        Me.lblSubcontrataciones.TabIndex = 106
        Me.lblSubcontrataciones.Text = "Subcontrataciones"
        '
        'lblOperaciones
        '
        Me.lblOperaciones.Location = New System.Drawing.Point(113, 152)
        Me.lblOperaciones.Name = "lblOperaciones"
        Me.lblOperaciones.Size = New System.Drawing.Size(78, 13)
        Me.lblOperaciones.TabIndex = 105
        Me.lblOperaciones.Text = "Operaciones"
        '
        'lblMateriales
        '
        Me.lblMateriales.Location = New System.Drawing.Point(113, 122)
        Me.lblMateriales.Name = "lblMateriales"
        Me.lblMateriales.Size = New System.Drawing.Size(65, 13)
        Me.lblMateriales.TabIndex = 104
        Me.lblMateriales.Text = "Materiales"
        '
        'txtPVP
        '
        Me.TryDataBinding(Me.txtPVP, New System.Windows.Forms.Binding("Value", Me, "PVPA", True))
        Me.txtPVP.DisabledBackColor = System.Drawing.Color.White
        Me.txtPVP.Location = New System.Drawing.Point(624, 255)
        Me.txtPVP.Name = "txtPVP"
        Me.txtPVP.Size = New System.Drawing.Size(104, 21)
        Me.txtPVP.TabIndex = 90
        '
        'txtPorcBeneficio
        '
        Me.TryDataBinding(Me.txtPorcBeneficio, New System.Windows.Forms.Binding("Value", Me, "PorcentajeBeneficio", True))
        Me.txtPorcBeneficio.DisabledBackColor = System.Drawing.Color.White
        Me.txtPorcBeneficio.Location = New System.Drawing.Point(512, 255)
        Me.txtPorcBeneficio.Name = "txtPorcBeneficio"
        Me.txtPorcBeneficio.Size = New System.Drawing.Size(104, 21)
        Me.txtPorcBeneficio.TabIndex = 89
        '
        'txtImporteTotal
        '
        Me.txtImporteTotal.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteTotal.Enabled = False
        Me.txtImporteTotal.Location = New System.Drawing.Point(390, 255)
        Me.txtImporteTotal.Name = "txtImporteTotal"
        Me.txtImporteTotal.Size = New System.Drawing.Size(100, 21)
        Me.txtImporteTotal.TabIndex = 88
        '
        'txtPorcTotal
        '
        Me.txtPorcTotal.DisabledBackColor = System.Drawing.Color.White
        Me.txtPorcTotal.Enabled = False
        Me.txtPorcTotal.Location = New System.Drawing.Point(335, 255)
        Me.txtPorcTotal.Name = "txtPorcTotal"
        Me.txtPorcTotal.Size = New System.Drawing.Size(50, 21)
        Me.txtPorcTotal.TabIndex = 87
        '
        'txtCosteTotal
        '
        Me.TryDataBinding(Me.txtCosteTotal, New System.Windows.Forms.Binding("Value", Me, "CosteStdA", True))
        Me.txtCosteTotal.DisabledBackColor = System.Drawing.Color.White
        Me.txtCosteTotal.Enabled = False
        Me.txtCosteTotal.Location = New System.Drawing.Point(230, 255)
        Me.txtCosteTotal.Name = "txtCosteTotal"
        Me.txtCosteTotal.Size = New System.Drawing.Size(100, 21)
        Me.txtCosteTotal.TabIndex = 86
        '
        'Line6
        '
        Me.Line6.Location = New System.Drawing.Point(103, 243)
        Me.Line6.Name = "Line6"
        Me.Line6.Size = New System.Drawing.Size(401, 2)
        Me.Line6.TabIndex = 95
        '
        'txtImporteVarios
        '
        Me.txtImporteVarios.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteVarios.Enabled = False
        Me.txtImporteVarios.Location = New System.Drawing.Point(390, 212)
        Me.txtImporteVarios.Name = "txtImporteVarios"
        Me.txtImporteVarios.Size = New System.Drawing.Size(100, 21)
        Me.txtImporteVarios.TabIndex = 85
        '
        'txtImporteSubcontrataciones
        '
        Me.txtImporteSubcontrataciones.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteSubcontrataciones.Enabled = False
        Me.txtImporteSubcontrataciones.Location = New System.Drawing.Point(390, 181)
        Me.txtImporteSubcontrataciones.Name = "txtImporteSubcontrataciones"
        Me.txtImporteSubcontrataciones.Size = New System.Drawing.Size(100, 21)
        Me.txtImporteSubcontrataciones.TabIndex = 84
        '
        'txtImporteOperaciones
        '
        Me.txtImporteOperaciones.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteOperaciones.Enabled = False
        Me.txtImporteOperaciones.Location = New System.Drawing.Point(390, 150)
        Me.txtImporteOperaciones.Name = "txtImporteOperaciones"
        Me.txtImporteOperaciones.Size = New System.Drawing.Size(100, 21)
        Me.txtImporteOperaciones.TabIndex = 83
        '
        'txtImportelMaterial
        '
        Me.txtImportelMaterial.DisabledBackColor = System.Drawing.Color.White
        Me.txtImportelMaterial.Enabled = False
        Me.txtImportelMaterial.Location = New System.Drawing.Point(390, 120)
        Me.txtImportelMaterial.Name = "txtImportelMaterial"
        Me.txtImportelMaterial.Size = New System.Drawing.Size(100, 21)
        Me.txtImportelMaterial.TabIndex = 82
        '
        'txtPorcVarios
        '
        Me.TryDataBinding(Me.txtPorcVarios, New System.Windows.Forms.Binding("Value", Me, "PorcentajeVar", True))
        Me.txtPorcVarios.DisabledBackColor = System.Drawing.Color.White
        Me.txtPorcVarios.Location = New System.Drawing.Point(335, 212)
        Me.txtPorcVarios.Name = "txtPorcVarios"
        Me.txtPorcVarios.Size = New System.Drawing.Size(50, 21)
        Me.txtPorcVarios.TabIndex = 81
        '
        'txtPorcSubcontrataciones
        '
        Me.TryDataBinding(Me.txtPorcSubcontrataciones, New System.Windows.Forms.Binding("Value", Me, "PorcentajeExt", True))
        Me.txtPorcSubcontrataciones.DisabledBackColor = System.Drawing.Color.White
        Me.txtPorcSubcontrataciones.Location = New System.Drawing.Point(335, 181)
        Me.txtPorcSubcontrataciones.Name = "txtPorcSubcontrataciones"
        Me.txtPorcSubcontrataciones.Size = New System.Drawing.Size(50, 21)
        Me.txtPorcSubcontrataciones.TabIndex = 80
        '
        'txtPorcOperaciones
        '
        Me.TryDataBinding(Me.txtPorcOperaciones, New System.Windows.Forms.Binding("Value", Me, "PorcentajeOpe", True))
        Me.txtPorcOperaciones.DisabledBackColor = System.Drawing.Color.White
        Me.txtPorcOperaciones.Location = New System.Drawing.Point(335, 150)
        Me.txtPorcOperaciones.Name = "txtPorcOperaciones"
        Me.txtPorcOperaciones.Size = New System.Drawing.Size(50, 21)
        Me.txtPorcOperaciones.TabIndex = 79
        '
        'txtPorcMateriales
        '
        Me.TryDataBinding(Me.txtPorcMateriales, New System.Windows.Forms.Binding("Value", Me, "PorcentajeMat", True))
        Me.txtPorcMateriales.DisabledBackColor = System.Drawing.Color.White
        Me.txtPorcMateriales.Location = New System.Drawing.Point(335, 120)
        Me.txtPorcMateriales.Name = "txtPorcMateriales"
        Me.txtPorcMateriales.Size = New System.Drawing.Size(50, 21)
        Me.txtPorcMateriales.TabIndex = 78
        '
        'txtCosteVarios
        '
        Me.TryDataBinding(Me.txtCosteVarios, New System.Windows.Forms.Binding("Value", Me, "CosteVarStdA", True))
        Me.txtCosteVarios.DisabledBackColor = System.Drawing.Color.White
        Me.txtCosteVarios.Enabled = False
        Me.txtCosteVarios.Location = New System.Drawing.Point(230, 212)
        Me.txtCosteVarios.Name = "txtCosteVarios"
        Me.txtCosteVarios.Size = New System.Drawing.Size(100, 21)
        Me.txtCosteVarios.TabIndex = 77
        '
        'txtCosteSubcontrataciones
        '
        Me.TryDataBinding(Me.txtCosteSubcontrataciones, New System.Windows.Forms.Binding("Value", Me, "CosteExtStdA", True))
        Me.txtCosteSubcontrataciones.DisabledBackColor = System.Drawing.Color.White
        Me.txtCosteSubcontrataciones.Enabled = False
        Me.txtCosteSubcontrataciones.Location = New System.Drawing.Point(230, 181)
        Me.txtCosteSubcontrataciones.Name = "txtCosteSubcontrataciones"
        Me.txtCosteSubcontrataciones.Size = New System.Drawing.Size(100, 21)
        Me.txtCosteSubcontrataciones.TabIndex = 76
        '
        'txtCosteOperaciones
        '
        Me.TryDataBinding(Me.txtCosteOperaciones, New System.Windows.Forms.Binding("Value", Me, "CosteOpeStdA", True))
        Me.txtCosteOperaciones.DisabledBackColor = System.Drawing.Color.White
        Me.txtCosteOperaciones.Enabled = False
        Me.txtCosteOperaciones.Location = New System.Drawing.Point(230, 150)
        Me.txtCosteOperaciones.Name = "txtCosteOperaciones"
        Me.txtCosteOperaciones.Size = New System.Drawing.Size(100, 21)
        Me.txtCosteOperaciones.TabIndex = 75
        '
        'txtCosteMateriales
        '
        Me.TryDataBinding(Me.txtCosteMateriales, New System.Windows.Forms.Binding("Value", Me, "CosteMatStdA", True))
        Me.txtCosteMateriales.DisabledBackColor = System.Drawing.Color.White
        Me.txtCosteMateriales.Enabled = False
        Me.txtCosteMateriales.Location = New System.Drawing.Point(230, 120)
        Me.txtCosteMateriales.Name = "txtCosteMateriales"
        Me.txtCosteMateriales.Size = New System.Drawing.Size(100, 21)
        Me.txtCosteMateriales.TabIndex = 74
        '
        'TabPageMateriales
        '
        Me.TabPageMateriales.Controls.Add(Me.gridMateriales)
        Me.TabPageMateriales.Controls.Add(Me.pnlTotalMateriales)
        Me.TabPageMateriales.Key = "Materiales"
        Me.TabPageMateriales.Location = New System.Drawing.Point(1, 21)
        Me.TabPageMateriales.Name = "TabPageMateriales"
        Me.TabPageMateriales.Size = New System.Drawing.Size(782, 410)
        Me.TabPageMateriales.TabStop = True
        Me.TabPageMateriales.Text = "Materiales"
        '
        'gridMateriales
        '
        Me.gridMateriales.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", "tbMaestroArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDComponente", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescComponente"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("PrecioEstandarA", "PrecioStdA")}), "tbMaestroArticulo")})
        GridEXLayout3.LayoutString = resources.GetString("gridMateriales_DesignTimeLayout.LayoutString")
        Me.gridMateriales.DesignTimeLayout = GridEXLayout3
        Me.gridMateriales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridMateriales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.gridMateriales.EntityName = "PresupuestoCosteMaterial"
        Me.gridMateriales.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.gridMateriales.FrozenColumns = 4
        Me.gridMateriales.Location = New System.Drawing.Point(0, 0)
        Me.gridMateriales.Name = "gridMateriales"
        Me.gridMateriales.PrimaryDataFields = "IDPresupuesto"
        Me.gridMateriales.SecondaryDataFields = "IDPresupuesto"
        Me.gridMateriales.Size = New System.Drawing.Size(782, 375)
        Me.gridMateriales.TabIndex = 59
        Me.gridMateriales.ViewName = "vFrmPresupuestoMat"
        '
        'pnlTotalMateriales
        '
        Me.pnlTotalMateriales.Controls.Add(Me.lblTotalLineasMaterial)
        Me.pnlTotalMateriales.Controls.Add(Me.txtTotalLineasMaterial)
        Me.pnlTotalMateriales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotalMateriales.Location = New System.Drawing.Point(0, 375)
        Me.pnlTotalMateriales.Name = "pnlTotalMateriales"
        Me.pnlTotalMateriales.Size = New System.Drawing.Size(782, 35)
        Me.pnlTotalMateriales.TabIndex = 58
        '
        'lblTotalLineasMaterial
        '
        Me.lblTotalLineasMaterial.Location = New System.Drawing.Point(569, 10)
        Me.lblTotalLineasMaterial.Name = "lblTotalLineasMaterial"
        Me.lblTotalLineasMaterial.Size = New System.Drawing.Size(84, 13)
        Me.lblTotalLineasMaterial.TabIndex = 1
        Me.lblTotalLineasMaterial.Text = "Importe Total"
        '
        'txtTotalLineasMaterial
        '
        Me.txtTotalLineasMaterial.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalLineasMaterial.Enabled = False
        Me.txtTotalLineasMaterial.Location = New System.Drawing.Point(656, 8)
        Me.txtTotalLineasMaterial.Name = "txtTotalLineasMaterial"
        Me.txtTotalLineasMaterial.Size = New System.Drawing.Size(116, 21)
        Me.txtTotalLineasMaterial.TabIndex = 0
        '
        'TabPageOperaciones
        '
        Me.TabPageOperaciones.Controls.Add(Me.gridOperaciones)
        Me.TabPageOperaciones.Controls.Add(Me.pnlTotalOperaciones)
        Me.TabPageOperaciones.Key = "OpInternas"
        Me.TabPageOperaciones.Location = New System.Drawing.Point(1, 21)
        Me.TabPageOperaciones.Name = "TabPageOperaciones"
        Me.TabPageOperaciones.Size = New System.Drawing.Size(782, 410)
        Me.TabPageOperaciones.TabStop = True
        Me.TabPageOperaciones.Text = "Operaciones internas"
        '
        'gridOperaciones
        '
        Me.gridOperaciones.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", "tbMaestroArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperacion", "Operacion", "IDOperacion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperacion", "DescOperacion")}), "tbMaestroOperacion"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentro", "Centro", "IDCentro", "tbMaestroCentro")})
        GridEXLayout4.LayoutString = resources.GetString("gridOperaciones_DesignTimeLayout.LayoutString")
        Me.gridOperaciones.DesignTimeLayout = GridEXLayout4
        Me.gridOperaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridOperaciones.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.gridOperaciones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.gridOperaciones.EntityName = "PresupuestoCosteOperacion"
        Me.gridOperaciones.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.gridOperaciones.FrozenColumns = 5
        Me.gridOperaciones.Location = New System.Drawing.Point(0, 0)
        Me.gridOperaciones.Name = "gridOperaciones"
        Me.gridOperaciones.PrimaryDataFields = "IDPresupuesto"
        Me.gridOperaciones.SecondaryDataFields = "IDPresupuesto"
        Me.gridOperaciones.Size = New System.Drawing.Size(782, 375)
        Me.gridOperaciones.TabIndex = 64
        Me.gridOperaciones.ViewName = "vFrmPresupuestoOpe"
        '
        'pnlTotalOperaciones
        '
        Me.pnlTotalOperaciones.Controls.Add(Me.lblTotalLineasOperaciones)
        Me.pnlTotalOperaciones.Controls.Add(Me.txtTotalLineasOperaciones)
        Me.pnlTotalOperaciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotalOperaciones.Location = New System.Drawing.Point(0, 375)
        Me.pnlTotalOperaciones.Name = "pnlTotalOperaciones"
        Me.pnlTotalOperaciones.Size = New System.Drawing.Size(782, 35)
        Me.pnlTotalOperaciones.TabIndex = 63
        '
        'lblTotalLineasOperaciones
        '
        Me.lblTotalLineasOperaciones.Location = New System.Drawing.Point(569, 10)
        Me.lblTotalLineasOperaciones.Name = "lblTotalLineasOperaciones"
        Me.lblTotalLineasOperaciones.Size = New System.Drawing.Size(84, 13)
        Me.lblTotalLineasOperaciones.TabIndex = 1
        Me.lblTotalLineasOperaciones.Text = "Importe Total"
        '
        'txtTotalLineasOperaciones
        '
        Me.txtTotalLineasOperaciones.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalLineasOperaciones.Enabled = False
        Me.txtTotalLineasOperaciones.Location = New System.Drawing.Point(656, 8)
        Me.txtTotalLineasOperaciones.Name = "txtTotalLineasOperaciones"
        Me.txtTotalLineasOperaciones.Size = New System.Drawing.Size(116, 21)
        Me.txtTotalLineasOperaciones.TabIndex = 0
        '
        'TabPageSubcontrataciones
        '
        Me.TabPageSubcontrataciones.Controls.Add(Me.gridSubcontrataciones)
        Me.TabPageSubcontrataciones.Controls.Add(Me.pnlTotalSubcontrataciones)
        Me.TabPageSubcontrataciones.Key = "Subcontrataciones"
        Me.TabPageSubcontrataciones.Location = New System.Drawing.Point(1, 21)
        Me.TabPageSubcontrataciones.Name = "TabPageSubcontrataciones"
        Me.TabPageSubcontrataciones.Size = New System.Drawing.Size(782, 410)
        Me.TabPageSubcontrataciones.TabStop = True
        Me.TabPageSubcontrataciones.Text = "Subcontrataciones"
        '
        'gridSubcontrataciones
        '
        Me.gridSubcontrataciones.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", "tbMaestroArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperacion", "Operacion", "IDOperacion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperacion", "DescOperacion")}), "tbMaestroOperacion"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedor", "Proveedor", "IDProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("", "")}), "tbMaestroProveedor")})
        GridEXLayout5.LayoutString = resources.GetString("gridSubcontrataciones_DesignTimeLayout.LayoutString")
        Me.gridSubcontrataciones.DesignTimeLayout = GridEXLayout5
        Me.gridSubcontrataciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridSubcontrataciones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.gridSubcontrataciones.EntityName = "PresupuestoCosteOperacion"
        Me.gridSubcontrataciones.FrozenColumns = 5
        Me.gridSubcontrataciones.Location = New System.Drawing.Point(0, 0)
        Me.gridSubcontrataciones.Name = "gridSubcontrataciones"
        Me.gridSubcontrataciones.PrimaryDataFields = "IDPresupuesto"
        Me.gridSubcontrataciones.SecondaryDataFields = "IDpresupuesto"
        Me.gridSubcontrataciones.Size = New System.Drawing.Size(782, 375)
        Me.gridSubcontrataciones.TabIndex = 64
        Me.gridSubcontrataciones.ViewName = "vFrmPresupuestoExt"
        '
        'pnlTotalSubcontrataciones
        '
        Me.pnlTotalSubcontrataciones.Controls.Add(Me.lblTotalLineasSubcontrataciones)
        Me.pnlTotalSubcontrataciones.Controls.Add(Me.txtTotalLineasSubcontrataciones)
        Me.pnlTotalSubcontrataciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotalSubcontrataciones.Location = New System.Drawing.Point(0, 375)
        Me.pnlTotalSubcontrataciones.Name = "pnlTotalSubcontrataciones"
        Me.pnlTotalSubcontrataciones.Size = New System.Drawing.Size(782, 35)
        Me.pnlTotalSubcontrataciones.TabIndex = 63
        '
        'lblTotalLineasSubcontrataciones
        '
        Me.lblTotalLineasSubcontrataciones.Location = New System.Drawing.Point(569, 10)
        Me.lblTotalLineasSubcontrataciones.Name = "lblTotalLineasSubcontrataciones"
        Me.lblTotalLineasSubcontrataciones.Size = New System.Drawing.Size(84, 13)
        Me.lblTotalLineasSubcontrataciones.TabIndex = 1
        Me.lblTotalLineasSubcontrataciones.Text = "Importe Total"
        '
        'txtTotalLineasSubcontrataciones
        '
        Me.txtTotalLineasSubcontrataciones.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalLineasSubcontrataciones.Enabled = False
        Me.txtTotalLineasSubcontrataciones.Location = New System.Drawing.Point(656, 8)
        Me.txtTotalLineasSubcontrataciones.Name = "txtTotalLineasSubcontrataciones"
        Me.txtTotalLineasSubcontrataciones.Size = New System.Drawing.Size(116, 21)
        Me.txtTotalLineasSubcontrataciones.TabIndex = 0
        '
        'TabPageVarios
        '
        Me.TabPageVarios.Controls.Add(Me.gridVarios)
        Me.TabPageVarios.Controls.Add(Me.pnlTotalVarios)
        Me.TabPageVarios.Key = "Varios"
        Me.TabPageVarios.Location = New System.Drawing.Point(1, 21)
        Me.TabPageVarios.Name = "TabPageVarios"
        Me.TabPageVarios.Size = New System.Drawing.Size(782, 410)
        Me.TabPageVarios.TabStop = True
        Me.TabPageVarios.Text = "Varios"
        '
        'gridVarios
        '
        Me.gridVarios.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("PVPMinimo", "PVPMinimo")}), "tbMaestroArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDVarios", "Varios", "IDVarios", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescVarios", "DescVarios")}), "tbMaestroVarios")})
        GridEXLayout6.LayoutString = resources.GetString("gridVarios_DesignTimeLayout.LayoutString")
        Me.gridVarios.DesignTimeLayout = GridEXLayout6
        Me.gridVarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridVarios.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.gridVarios.EntityName = "PresupuestoCosteVarios"
        Me.gridVarios.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.gridVarios.FrozenColumns = 4
        Me.gridVarios.Location = New System.Drawing.Point(0, 0)
        Me.gridVarios.Name = "gridVarios"
        Me.gridVarios.PrimaryDataFields = "IDPresupuesto"
        Me.gridVarios.SecondaryDataFields = "IDPresupuesto"
        Me.gridVarios.Size = New System.Drawing.Size(782, 375)
        Me.gridVarios.TabIndex = 73
        Me.gridVarios.ViewName = "vFrmPresupuestoVar"
        '
        'pnlTotalVarios
        '
        Me.pnlTotalVarios.Controls.Add(Me.lblTotalLineasVarios)
        Me.pnlTotalVarios.Controls.Add(Me.txtTotalLineasVarios)
        Me.pnlTotalVarios.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotalVarios.Location = New System.Drawing.Point(0, 375)
        Me.pnlTotalVarios.Name = "pnlTotalVarios"
        Me.pnlTotalVarios.Size = New System.Drawing.Size(782, 35)
        Me.pnlTotalVarios.TabIndex = 72
        '
        'lblTotalLineasVarios
        '
        Me.lblTotalLineasVarios.Location = New System.Drawing.Point(569, 10)
        Me.lblTotalLineasVarios.Name = "lblTotalLineasVarios"
        Me.lblTotalLineasVarios.Size = New System.Drawing.Size(84, 13)
        Me.lblTotalLineasVarios.TabIndex = 1
        Me.lblTotalLineasVarios.Text = "Importe Total"
        '
        'txtTotalLineasVarios
        '
        Me.txtTotalLineasVarios.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalLineasVarios.Enabled = False
        Me.txtTotalLineasVarios.Location = New System.Drawing.Point(656, 8)
        Me.txtTotalLineasVarios.Name = "txtTotalLineasVarios"
        Me.txtTotalLineasVarios.Size = New System.Drawing.Size(116, 21)
        Me.txtTotalLineasVarios.TabIndex = 0
        '
        'PresupuestoSimulacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.EntityName = "PresupuestoCosteEstandar"
        Me.Name = "PresupuestoSimulacion"
        Me.NavigationFields = "IDPresupuesto"
        Me.Text = "PresupuestoSimulacion"
        Me.ViewName = "VfrmPresupuestoCosteEstandar"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlCabecera.PerformLayout()
        CType(Me.TabPresupuesto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPresupuesto.ResumeLayout(False)
        Me.tabPageDatosGenerales.ResumeLayout(False)
        Me.FraDatosPresupuesto.ResumeLayout(False)
        Me.FraDatosPresupuesto.PerformLayout()
        Me.FraFechas.ResumeLayout(False)
        Me.FraFechas.PerformLayout()
        Me.FraResponsable.ResumeLayout(False)
        Me.FraResponsable.PerformLayout()
        Me.FraConsumos.ResumeLayout(False)
        Me.FraConsumos.PerformLayout()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraDatosEmpresaCliente.ResumeLayout(False)
        Me.FraDatosEmpresaCliente.PerformLayout()
        Me.FraFormasContacto.ResumeLayout(False)
        Me.FraFormasContacto.PerformLayout()
        CType(Me.cbxIDPersona, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDatosEconomicos.ResumeLayout(False)
        Me.TabPageDatosEconomicos.PerformLayout()
        CType(Me.Line6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageMateriales.ResumeLayout(False)
        CType(Me.gridMateriales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTotalMateriales.ResumeLayout(False)
        Me.pnlTotalMateriales.PerformLayout()
        Me.TabPageOperaciones.ResumeLayout(False)
        CType(Me.gridOperaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTotalOperaciones.ResumeLayout(False)
        Me.pnlTotalOperaciones.PerformLayout()
        Me.TabPageSubcontrataciones.ResumeLayout(False)
        CType(Me.gridSubcontrataciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTotalSubcontrataciones.ResumeLayout(False)
        Me.pnlTotalSubcontrataciones.PerformLayout()
        Me.TabPageVarios.ResumeLayout(False)
        CType(Me.gridVarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTotalVarios.ResumeLayout(False)
        Me.pnlTotalVarios.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
