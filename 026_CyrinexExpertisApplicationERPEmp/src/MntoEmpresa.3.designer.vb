Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Partial Class MntoEmpresa
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout10 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoEmpresa))
        Dim cmbIDFacturacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbTipoDocIdent_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout11 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridVendedores_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridPersonaContacto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridPersonaContacto_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridActividades_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridActividades_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridOportunidadesActividad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridCategorias_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridOportunidades_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridIncidencias_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridOfertas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridDocumentos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridObras_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridCuestionario_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridCuentasGrupo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTelefonoContacto = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTelContacto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDEmpresa = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.txtDescEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlCliente = New System.Windows.Forms.Panel
        Me.txtIDCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ulDescCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlProveedor = New System.Windows.Forms.Panel
        Me.ulDescProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDProveedor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabEmpresa = New Cyrinex.Expertis.Engine.UI.Tab
        Me.BFEmpresa = New Cyrinex.Expertis.Application.ERP.Empresa.FichaEmpresa
        Me.TabPageDatosGenerales = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlDatosGeneralesFill = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTexto = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlDatosGeneralesTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fraDatosCuenta = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkEmpresaColaboradora = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkListaRobinson = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkCasoExito = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.advIDGrupoCuenta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblGrupoCuenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraDatosEconomicos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmbIDNumEmpleado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cmbIDFacturacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblAbreviaturaMoneda5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAbreviaturaMoneda4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAbreviaturaMoneda3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAbreviaturaMoneda2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAbreviaturaMoneda1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblVentasAnuales = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCapitalSocial = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCapitalSocial = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblBeneficios = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtBeneficios = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPatrimonio = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPatrimonio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblValorActivos = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtValorActivos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblNumeroEmpleados = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraDatosContacto = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblTelefono1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTelefono1 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTelefono2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTelefono2 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFax = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtFax = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblEmail = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtEmail = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblWeb = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtWeb = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FraDireccion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.AdvPais = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.CmbTipoDocIdent = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblTipoDocIdent = New Cyrinex.Expertis.Engine.UI.Label
        Me.advPoblacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advCodPostal = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescZona = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cbxIDZona = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ulDescPais = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRazonSocial = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCifCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCifCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCP = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlDatosGenerales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cbxFechaAlta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaAlta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwUltimaAct = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblUltimaActualizacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescActividad = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblActividad = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCNAE = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDCNAE = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcFwiIDCNAE = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.TabPageVendedores = New Janus.Windows.UI.Tab.UITabPage
        Me.GridVendedores = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagePersonaContacto = New Janus.Windows.UI.Tab.UITabPage
        Me.GridPersonaContacto = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPageActividades = New Janus.Windows.UI.Tab.UITabPage
        Me.GridActividades = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pnlOportunidades = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridOportunidadesActividad = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnllblOportunidades = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblOportunidades = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageCategorias = New Janus.Windows.UI.Tab.UITabPage
        Me.GridCategorias = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageOportunidades = New Janus.Windows.UI.Tab.UITabPage
        Me.GridOportunidades = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageIncidencias = New Janus.Windows.UI.Tab.UITabPage
        Me.GridIncidencias = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageOfertas = New Janus.Windows.UI.Tab.UITabPage
        Me.GridOfertas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageDocumentos = New Janus.Windows.UI.Tab.UITabPage
        Me.GridDocumentos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageObras = New Janus.Windows.UI.Tab.UITabPage
        Me.GridObras = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageCuestionario = New Janus.Windows.UI.Tab.UITabPage
        Me.GridCuestionario = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlCabeceraCuestionario = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cbxFechaEncuesta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaEncuesta = New Cyrinex.Expertis.Engine.UI.Label
        Me.chkVerCuestionesConValor = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.TabPageGrupoCuenta = New Janus.Windows.UI.Tab.UITabPage
        Me.GridCuentasGrupo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.pnlCabecera.SuspendLayout()
        Me.pnlCliente.SuspendLayout()
        Me.pnlProveedor.SuspendLayout()
        CType(Me.TabEmpresa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEmpresa.SuspendLayout()
        Me.TabPageDatosGenerales.SuspendLayout()
        Me.pnlDatosGeneralesFill.SuspendLayout()
        Me.pnlDatosGeneralesTop.SuspendLayout()
        Me.fraDatosCuenta.SuspendLayout()
        Me.FraDatosEconomicos.SuspendLayout()
        CType(Me.cmbIDNumEmpleado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDFacturacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraDatosContacto.SuspendLayout()
        Me.FraDireccion.SuspendLayout()
        CType(Me.CmbTipoDocIdent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDZona, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDatosGenerales.SuspendLayout()
        Me.TabPageVendedores.SuspendLayout()
        CType(Me.GridVendedores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePersonaContacto.SuspendLayout()
        CType(Me.GridPersonaContacto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageActividades.SuspendLayout()
        CType(Me.GridActividades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOportunidades.SuspendLayout()
        CType(Me.GridOportunidadesActividad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnllblOportunidades.SuspendLayout()
        Me.TabPageCategorias.SuspendLayout()
        CType(Me.GridCategorias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageOportunidades.SuspendLayout()
        CType(Me.GridOportunidades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageIncidencias.SuspendLayout()
        CType(Me.GridIncidencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageOfertas.SuspendLayout()
        CType(Me.GridOfertas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDocumentos.SuspendLayout()
        CType(Me.GridDocumentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageObras.SuspendLayout()
        CType(Me.GridObras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageCuestionario.SuspendLayout()
        CType(Me.GridCuestionario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCabeceraCuestionario.SuspendLayout()
        Me.TabPageGrupoCuenta.SuspendLayout()
        CType(Me.GridCuentasGrupo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Duplicate
        '
        Me.Duplicate.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ToolBar
        '
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator4})
        Me.ToolBar.Size = New System.Drawing.Size(727, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'GoFirst
        '
        Me.GoFirst.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoPrevious
        '
        Me.GoPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoNext
        '
        Me.GoNext.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Ok
        '
        Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Cancel
        '
        Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Print
        '
        Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Search
        '
        Me.Search.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoLast
        '
        Me.GoLast.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'FindText
        '
        Me.FindText.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Find
        '
        Me.Find.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Requery
        '
        Me.Requery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabEmpresa)
        Me.MainPanel.Controls.Add(Me.BFEmpresa)
        Me.BFEmpresa.Dock = System.Windows.Forms.DockStyle.Top
        Me.MainPanel.Controls.Add(Me.pnlProveedor)
        Me.MainPanel.Controls.Add(Me.pnlCliente)
        Me.MainPanel.Controls.Add(Me.pnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(794, 667)
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.lblTelefonoContacto)
        Me.pnlCabecera.Controls.Add(Me.txtTelContacto)
        Me.pnlCabecera.Controls.Add(Me.lblEmpresa)
        Me.pnlCabecera.Controls.Add(Me.txtIDEmpresa)
        Me.pnlCabecera.Controls.Add(Me.txtDescEmpresa)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(794, 30)
        Me.pnlCabecera.TabIndex = 0
        '
        'lblTelefonoContacto
        '
        Me.lblTelefonoContacto.Location = New System.Drawing.Point(583, 10)
        Me.lblTelefonoContacto.Name = "lblTelefonoContacto"
        Me.lblTelefonoContacto.Size = New System.Drawing.Size(82, 13)
        Me.lblTelefonoContacto.TabIndex = 18
        Me.lblTelefonoContacto.Text = "Tel. Contacto"
        '
        'txtTelContacto
        '
        Me.TryDataBinding(Me.txtTelContacto, New System.Windows.Forms.Binding("Text", Me, "Telefono1", True))
        Me.txtTelContacto.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelContacto.Enabled = False
        Me.txtTelContacto.Location = New System.Drawing.Point(670, 6)
        Me.txtTelContacto.Name = "txtTelContacto"
        Me.txtTelContacto.Size = New System.Drawing.Size(118, 21)
        Me.txtTelContacto.TabIndex = 19
        Me.txtTelContacto.TabStop = False
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(5, 9)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(48, 13)
        Me.lblEmpresa.TabIndex = 0
        Me.lblEmpresa.Text = "Cuenta"
        '
        'txtIDEmpresa
        '
        Me.TryDataBinding(Me.txtIDEmpresa, New System.Windows.Forms.Binding("Text", Me, "IDEmpresa", True))
        Me.txtIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDEmpresa.Location = New System.Drawing.Point(55, 4)
        Me.txtIDEmpresa.Name = "txtIDEmpresa"
        Me.txtIDEmpresa.Size = New System.Drawing.Size(130, 23)
        Me.txtIDEmpresa.TabIndex = 0
        '
        'txtDescEmpresa
        '
        Me.TryDataBinding(Me.txtDescEmpresa, New System.Windows.Forms.Binding("Text", Me, "DescEmpresa", True))
        Me.txtDescEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescEmpresa.Location = New System.Drawing.Point(188, 6)
        Me.txtDescEmpresa.Name = "txtDescEmpresa"
        Me.txtDescEmpresa.Size = New System.Drawing.Size(389, 21)
        Me.txtDescEmpresa.TabIndex = 1
        '
        'pnlCliente
        '
        Me.pnlCliente.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.pnlCliente.Controls.Add(Me.txtIDCliente)
        Me.pnlCliente.Controls.Add(Me.ulDescCliente)
        Me.pnlCliente.Controls.Add(Me.lblCliente)
        Me.pnlCliente.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCliente.Location = New System.Drawing.Point(0, 30)
        Me.pnlCliente.Name = "pnlCliente"
        Me.pnlCliente.Size = New System.Drawing.Size(794, 26)
        Me.pnlCliente.TabIndex = 3
        Me.pnlCliente.Visible = False
        '
        'txtIDCliente
        '
        Me.txtIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDCliente.Enabled = False
        Me.txtIDCliente.Location = New System.Drawing.Point(124, 3)
        Me.txtIDCliente.Name = "txtIDCliente"
        Me.txtIDCliente.Size = New System.Drawing.Size(120, 21)
        Me.txtIDCliente.TabIndex = 131
        Me.txtIDCliente.TabStop = False
        '
        'ulDescCliente
        '
        Me.ulDescCliente.Location = New System.Drawing.Point(248, 3)
        Me.ulDescCliente.Name = "ulDescCliente"
        Me.ulDescCliente.Size = New System.Drawing.Size(538, 21)
        Me.ulDescCliente.TabIndex = 130
        Me.ulDescCliente.UseMnemonic = False
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(3, 3)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(101, 13)
        Me.lblCliente.TabIndex = 129
        Me.lblCliente.Text = "Cliente asociado"
        '
        'pnlProveedor
        '
        Me.pnlProveedor.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.pnlProveedor.Controls.Add(Me.ulDescProveedor)
        Me.pnlProveedor.Controls.Add(Me.lblProveedor)
        Me.pnlProveedor.Controls.Add(Me.txtIDProveedor)
        Me.pnlProveedor.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlProveedor.Location = New System.Drawing.Point(0, 56)
        Me.pnlProveedor.Name = "pnlProveedor"
        Me.pnlProveedor.Size = New System.Drawing.Size(794, 26)
        Me.pnlProveedor.TabIndex = 4
        Me.pnlProveedor.Visible = False
        '
        'ulDescProveedor
        '
        Me.ulDescProveedor.Location = New System.Drawing.Point(248, 3)
        Me.ulDescProveedor.Name = "ulDescProveedor"
        Me.ulDescProveedor.Size = New System.Drawing.Size(538, 21)
        Me.ulDescProveedor.TabIndex = 131
        Me.ulDescProveedor.UseMnemonic = False
        '
        'lblProveedor
        '
        Me.lblProveedor.Location = New System.Drawing.Point(3, 3)
        Me.lblProveedor.Name = "lblProveedor"
        Me.lblProveedor.Size = New System.Drawing.Size(120, 13)
        Me.lblProveedor.TabIndex = 129
        Me.lblProveedor.Text = "Proveedor asociado"
        '
        'txtIDProveedor
        '
        Me.txtIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDProveedor.Enabled = False
        Me.txtIDProveedor.Location = New System.Drawing.Point(124, 3)
        Me.txtIDProveedor.Name = "txtIDProveedor"
        Me.txtIDProveedor.Size = New System.Drawing.Size(120, 21)
        Me.txtIDProveedor.TabIndex = 130
        Me.txtIDProveedor.TabStop = False
        '
        'TabEmpresa
        '
        Me.TabEmpresa.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabEmpresa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabEmpresa.Location = New System.Drawing.Point(0, 82)
        Me.TabEmpresa.Name = "TabEmpresa"
        Me.TabEmpresa.Size = New System.Drawing.Size(794, 585)
        Me.TabEmpresa.TabIndex = 2
        Me.TabEmpresa.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageDatosGenerales, Me.TabPageVendedores, Me.TabPagePersonaContacto, Me.TabPageActividades, Me.TabPageCategorias, Me.TabPageOportunidades, Me.TabPageIncidencias, Me.TabPageOfertas, Me.TabPageDocumentos, Me.TabPageObras, Me.TabPageCuestionario, Me.TabPageGrupoCuenta})
        Me.TabEmpresa.Text = "Obras"
        Me.TabEmpresa.UseThemes = True
        '
        'TabPageDatosGenerales
        '
        Me.TabPageDatosGenerales.Controls.Add(Me.pnlDatosGeneralesFill)
        Me.TabPageDatosGenerales.Controls.Add(Me.pnlDatosGeneralesTop)
        Me.TabPageDatosGenerales.Key = "DatosGenerales"
        Me.TabPageDatosGenerales.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDatosGenerales.Name = "TabPageDatosGenerales"
        Me.TabPageDatosGenerales.Size = New System.Drawing.Size(792, 563)
        Me.TabPageDatosGenerales.TabStop = True
        Me.TabPageDatosGenerales.Text = "Datos Generales"
        '
        'pnlDatosGeneralesFill
        '
        Me.pnlDatosGeneralesFill.Controls.Add(Me.lblTexto)
        Me.pnlDatosGeneralesFill.Controls.Add(Me.txtTexto)
        Me.pnlDatosGeneralesFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDatosGeneralesFill.Location = New System.Drawing.Point(0, 395)
        Me.pnlDatosGeneralesFill.Name = "pnlDatosGeneralesFill"
        Me.pnlDatosGeneralesFill.Size = New System.Drawing.Size(792, 168)
        Me.pnlDatosGeneralesFill.TabIndex = 5
        '
        'lblTexto
        '
        Me.lblTexto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTexto.Location = New System.Drawing.Point(3, 2)
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Size = New System.Drawing.Size(91, 13)
        Me.lblTexto.TabIndex = 67
        Me.lblTexto.Text = "Observaciones"
        '
        'txtTexto
        '
        Me.txtTexto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.txtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.txtTexto.DisabledBackColor = System.Drawing.Color.White
        Me.txtTexto.Location = New System.Drawing.Point(5, 20)
        Me.txtTexto.Multiline = True
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Size = New System.Drawing.Size(777, 144)
        Me.txtTexto.TabIndex = 0
        '
        'pnlDatosGeneralesTop
        '
        Me.pnlDatosGeneralesTop.Controls.Add(Me.fraDatosCuenta)
        Me.pnlDatosGeneralesTop.Controls.Add(Me.FraDatosEconomicos)
        Me.pnlDatosGeneralesTop.Controls.Add(Me.FraDatosContacto)
        Me.pnlDatosGeneralesTop.Controls.Add(Me.FraDireccion)
        Me.pnlDatosGeneralesTop.Controls.Add(Me.pnlDatosGenerales)
        Me.pnlDatosGeneralesTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDatosGeneralesTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlDatosGeneralesTop.Name = "pnlDatosGeneralesTop"
        Me.pnlDatosGeneralesTop.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.pnlDatosGeneralesTop.Size = New System.Drawing.Size(792, 395)
        Me.pnlDatosGeneralesTop.TabIndex = 0
        '
        'fraDatosCuenta
        '
        Me.fraDatosCuenta.Controls.Add(Me.chkEmpresaColaboradora)
        Me.fraDatosCuenta.Controls.Add(Me.chkListaRobinson)
        Me.fraDatosCuenta.Controls.Add(Me.chkCasoExito)
        Me.fraDatosCuenta.Controls.Add(Me.advIDGrupoCuenta)
        Me.fraDatosCuenta.Controls.Add(Me.lblGrupoCuenta)
        Me.fraDatosCuenta.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosCuenta.Location = New System.Drawing.Point(5, 343)
        Me.fraDatosCuenta.Name = "fraDatosCuenta"
        Me.fraDatosCuenta.Size = New System.Drawing.Size(782, 49)
        Me.fraDatosCuenta.TabIndex = 4
        Me.fraDatosCuenta.TabStop = False
        Me.fraDatosCuenta.Text = "Datos Cuenta"
        '
        'chkEmpresaColaboradora
        '
        Me.TryDataBinding(Me.chkEmpresaColaboradora, New System.Windows.Forms.Binding("BindableValue", Me, "EmpresaColaboradora", True))
        Me.chkEmpresaColaboradora.Location = New System.Drawing.Point(296, 17)
        Me.chkEmpresaColaboradora.Name = "chkEmpresaColaboradora"
        Me.chkEmpresaColaboradora.Size = New System.Drawing.Size(168, 23)
        Me.chkEmpresaColaboradora.TabIndex = 10
        Me.chkEmpresaColaboradora.Text = "Empresa Colaboradora"
        '
        'chkListaRobinson
        '
        Me.TryDataBinding(Me.chkListaRobinson, New System.Windows.Forms.Binding("BindableValue", Me, "ListaRobinson", True))
        Me.chkListaRobinson.Location = New System.Drawing.Point(8, 17)
        Me.chkListaRobinson.Name = "chkListaRobinson"
        Me.chkListaRobinson.Size = New System.Drawing.Size(136, 23)
        Me.chkListaRobinson.TabIndex = 8
        Me.chkListaRobinson.Text = "Lista Robinson"
        '
        'chkCasoExito
        '
        Me.TryDataBinding(Me.chkCasoExito, New System.Windows.Forms.Binding("BindableValue", Me, "CasoExito", True))
        Me.chkCasoExito.Location = New System.Drawing.Point(153, 17)
        Me.chkCasoExito.Name = "chkCasoExito"
        Me.chkCasoExito.Size = New System.Drawing.Size(136, 23)
        Me.chkCasoExito.TabIndex = 9
        Me.chkCasoExito.Text = "Caso Exito"
        '
        'advIDGrupoCuenta
        '
        Me.TryDataBinding(Me.advIDGrupoCuenta, New System.Windows.Forms.Binding("Text", Me, "IDGrupoEmpresa", True))
        Me.advIDGrupoCuenta.DisabledBackColor = System.Drawing.Color.White
        Me.advIDGrupoCuenta.EntityName = "Empresa"
        Me.advIDGrupoCuenta.Location = New System.Drawing.Point(640, 18)
        Me.advIDGrupoCuenta.Name = "advIDGrupoCuenta"
        Me.advIDGrupoCuenta.PrimaryDataFields = "IDGrupoEmpresa"
        Me.advIDGrupoCuenta.SecondaryDataFields = "IDEmpresa"
        Me.advIDGrupoCuenta.Size = New System.Drawing.Size(134, 23)
        Me.advIDGrupoCuenta.TabIndex = 11
        '
        'lblGrupoCuenta
        '
        Me.lblGrupoCuenta.Location = New System.Drawing.Point(491, 23)
        Me.lblGrupoCuenta.Name = "lblGrupoCuenta"
        Me.lblGrupoCuenta.Size = New System.Drawing.Size(146, 13)
        Me.lblGrupoCuenta.TabIndex = 134
        Me.lblGrupoCuenta.Text = "Cuenta Cabecera Grupo"
        '
        'FraDatosEconomicos
        '
        Me.FraDatosEconomicos.Controls.Add(Me.cmbIDNumEmpleado)
        Me.FraDatosEconomicos.Controls.Add(Me.cmbIDFacturacion)
        Me.FraDatosEconomicos.Controls.Add(Me.lblAbreviaturaMoneda5)
        Me.FraDatosEconomicos.Controls.Add(Me.lblAbreviaturaMoneda4)
        Me.FraDatosEconomicos.Controls.Add(Me.lblAbreviaturaMoneda3)
        Me.FraDatosEconomicos.Controls.Add(Me.lblAbreviaturaMoneda2)
        Me.FraDatosEconomicos.Controls.Add(Me.lblAbreviaturaMoneda1)
        Me.FraDatosEconomicos.Controls.Add(Me.lblVentasAnuales)
        Me.FraDatosEconomicos.Controls.Add(Me.lblCapitalSocial)
        Me.FraDatosEconomicos.Controls.Add(Me.txtCapitalSocial)
        Me.FraDatosEconomicos.Controls.Add(Me.lblBeneficios)
        Me.FraDatosEconomicos.Controls.Add(Me.txtBeneficios)
        Me.FraDatosEconomicos.Controls.Add(Me.lblPatrimonio)
        Me.FraDatosEconomicos.Controls.Add(Me.txtPatrimonio)
        Me.FraDatosEconomicos.Controls.Add(Me.lblValorActivos)
        Me.FraDatosEconomicos.Controls.Add(Me.txtValorActivos)
        Me.FraDatosEconomicos.Controls.Add(Me.lblNumeroEmpleados)
        Me.FraDatosEconomicos.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDatosEconomicos.Location = New System.Drawing.Point(5, 273)
        Me.FraDatosEconomicos.Name = "FraDatosEconomicos"
        Me.FraDatosEconomicos.Size = New System.Drawing.Size(782, 70)
        Me.FraDatosEconomicos.TabIndex = 3
        Me.FraDatosEconomicos.TabStop = False
        Me.FraDatosEconomicos.Text = "Datos Económicos"
        '
        'cmbIDNumEmpleado
        '
        Me.TryDataBinding(Me.cmbIDNumEmpleado, New System.Windows.Forms.Binding("Value", Me, "IDNumEmpleado", True))
        GridEXLayout10.LayoutString = resources.GetString("cmbIDNumEmpleado_DesignTimeLayout.LayoutString")
        Me.cmbIDNumEmpleado.DesignTimeLayout = GridEXLayout10
        Me.cmbIDNumEmpleado.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDNumEmpleado.DisplayMember = "DescNumEmpleado"
        Me.cmbIDNumEmpleado.EntityName = "NumEmpleado"
        Me.cmbIDNumEmpleado.Location = New System.Drawing.Point(94, 17)
        Me.cmbIDNumEmpleado.Name = "cmbIDNumEmpleado"
        Me.cmbIDNumEmpleado.SelectedIndex = -1
        Me.cmbIDNumEmpleado.SelectedItem = Nothing
        Me.cmbIDNumEmpleado.Size = New System.Drawing.Size(114, 21)
        Me.cmbIDNumEmpleado.TabIndex = 0
        '
        'cmbIDFacturacion
        '
        Me.TryDataBinding(Me.cmbIDFacturacion, New System.Windows.Forms.Binding("Value", Me, "IDFacturacion", True))
        cmbIDFacturacion_DesignTimeLayout.LayoutString = resources.GetString("cmbIDFacturacion_DesignTimeLayout.LayoutString")
        Me.cmbIDFacturacion.DesignTimeLayout = cmbIDFacturacion_DesignTimeLayout
        Me.cmbIDFacturacion.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDFacturacion.DisplayMember = "DescFacturacion"
        Me.cmbIDFacturacion.EntityName = "Facturacion"
        Me.cmbIDFacturacion.Location = New System.Drawing.Point(637, 17)
        Me.cmbIDFacturacion.Name = "cmbIDFacturacion"
        Me.cmbIDFacturacion.SelectedIndex = -1
        Me.cmbIDFacturacion.SelectedItem = Nothing
        Me.cmbIDFacturacion.Size = New System.Drawing.Size(99, 21)
        Me.cmbIDFacturacion.TabIndex = 2
        '
        'lblAbreviaturaMoneda5
        '
        Me.lblAbreviaturaMoneda5.Location = New System.Drawing.Point(738, 45)
        Me.lblAbreviaturaMoneda5.Name = "lblAbreviaturaMoneda5"
        Me.lblAbreviaturaMoneda5.Size = New System.Drawing.Size(54, 13)
        Me.lblAbreviaturaMoneda5.TabIndex = 34
        Me.lblAbreviaturaMoneda5.Text = "<abrv.>"
        Me.lblAbreviaturaMoneda5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAbreviaturaMoneda4
        '
        Me.lblAbreviaturaMoneda4.Location = New System.Drawing.Point(738, 21)
        Me.lblAbreviaturaMoneda4.Name = "lblAbreviaturaMoneda4"
        Me.lblAbreviaturaMoneda4.Size = New System.Drawing.Size(54, 13)
        Me.lblAbreviaturaMoneda4.TabIndex = 33
        Me.lblAbreviaturaMoneda4.Text = "<abrv.>"
        Me.lblAbreviaturaMoneda4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAbreviaturaMoneda3
        '
        Me.lblAbreviaturaMoneda3.Location = New System.Drawing.Point(472, 45)
        Me.lblAbreviaturaMoneda3.Name = "lblAbreviaturaMoneda3"
        Me.lblAbreviaturaMoneda3.Size = New System.Drawing.Size(54, 13)
        Me.lblAbreviaturaMoneda3.TabIndex = 32
        Me.lblAbreviaturaMoneda3.Text = "<abrv.>"
        Me.lblAbreviaturaMoneda3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAbreviaturaMoneda2
        '
        Me.lblAbreviaturaMoneda2.Location = New System.Drawing.Point(472, 21)
        Me.lblAbreviaturaMoneda2.Name = "lblAbreviaturaMoneda2"
        Me.lblAbreviaturaMoneda2.Size = New System.Drawing.Size(54, 13)
        Me.lblAbreviaturaMoneda2.TabIndex = 31
        Me.lblAbreviaturaMoneda2.Text = "<abrv.>"
        Me.lblAbreviaturaMoneda2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAbreviaturaMoneda1
        '
        Me.lblAbreviaturaMoneda1.Location = New System.Drawing.Point(212, 45)
        Me.lblAbreviaturaMoneda1.Name = "lblAbreviaturaMoneda1"
        Me.lblAbreviaturaMoneda1.Size = New System.Drawing.Size(54, 13)
        Me.lblAbreviaturaMoneda1.TabIndex = 30
        Me.lblAbreviaturaMoneda1.Text = "<abrv.>"
        Me.lblAbreviaturaMoneda1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVentasAnuales
        '
        Me.lblVentasAnuales.Location = New System.Drawing.Point(538, 21)
        Me.lblVentasAnuales.Name = "lblVentasAnuales"
        Me.lblVentasAnuales.Size = New System.Drawing.Size(94, 13)
        Me.lblVentasAnuales.TabIndex = 0
        Me.lblVentasAnuales.Text = "Ventas Anuales"
        '
        'lblCapitalSocial
        '
        Me.lblCapitalSocial.Location = New System.Drawing.Point(5, 45)
        Me.lblCapitalSocial.Name = "lblCapitalSocial"
        Me.lblCapitalSocial.Size = New System.Drawing.Size(85, 13)
        Me.lblCapitalSocial.TabIndex = 23
        Me.lblCapitalSocial.Text = "Capital Social"
        '
        'txtCapitalSocial
        '
        Me.TryDataBinding(Me.txtCapitalSocial, New System.Windows.Forms.Binding("Value", Me, "CapitalSocial", True))
        Me.txtCapitalSocial.DisabledBackColor = System.Drawing.Color.White
        Me.txtCapitalSocial.Location = New System.Drawing.Point(94, 41)
        Me.txtCapitalSocial.Name = "txtCapitalSocial"
        Me.txtCapitalSocial.Size = New System.Drawing.Size(114, 21)
        Me.txtCapitalSocial.TabIndex = 3
        '
        'lblBeneficios
        '
        Me.lblBeneficios.Location = New System.Drawing.Point(538, 45)
        Me.lblBeneficios.Name = "lblBeneficios"
        Me.lblBeneficios.Size = New System.Drawing.Size(65, 13)
        Me.lblBeneficios.TabIndex = 24
        Me.lblBeneficios.Text = "Beneficios"
        '
        'txtBeneficios
        '
        Me.TryDataBinding(Me.txtBeneficios, New System.Windows.Forms.Binding("Value", Me, "Beneficios", True))
        Me.txtBeneficios.DisabledBackColor = System.Drawing.Color.White
        Me.txtBeneficios.Location = New System.Drawing.Point(637, 41)
        Me.txtBeneficios.Name = "txtBeneficios"
        Me.txtBeneficios.Size = New System.Drawing.Size(99, 21)
        Me.txtBeneficios.TabIndex = 5
        '
        'lblPatrimonio
        '
        Me.lblPatrimonio.Location = New System.Drawing.Point(277, 21)
        Me.lblPatrimonio.Name = "lblPatrimonio"
        Me.lblPatrimonio.Size = New System.Drawing.Size(68, 13)
        Me.lblPatrimonio.TabIndex = 26
        Me.lblPatrimonio.Text = "Patrimonio"
        '
        'txtPatrimonio
        '
        Me.TryDataBinding(Me.txtPatrimonio, New System.Windows.Forms.Binding("Value", Me, "Patrimonio", True))
        Me.txtPatrimonio.DisabledBackColor = System.Drawing.Color.White
        Me.txtPatrimonio.Location = New System.Drawing.Point(361, 17)
        Me.txtPatrimonio.Name = "txtPatrimonio"
        Me.txtPatrimonio.Size = New System.Drawing.Size(107, 21)
        Me.txtPatrimonio.TabIndex = 1
        '
        'lblValorActivos
        '
        Me.lblValorActivos.Location = New System.Drawing.Point(277, 45)
        Me.lblValorActivos.Name = "lblValorActivos"
        Me.lblValorActivos.Size = New System.Drawing.Size(81, 13)
        Me.lblValorActivos.TabIndex = 27
        Me.lblValorActivos.Text = "Valor Activos"
        '
        'txtValorActivos
        '
        Me.TryDataBinding(Me.txtValorActivos, New System.Windows.Forms.Binding("Value", Me, "ValorActivos", True))
        Me.txtValorActivos.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorActivos.Location = New System.Drawing.Point(361, 41)
        Me.txtValorActivos.Name = "txtValorActivos"
        Me.txtValorActivos.Size = New System.Drawing.Size(107, 21)
        Me.txtValorActivos.TabIndex = 4
        '
        'lblNumeroEmpleados
        '
        Me.lblNumeroEmpleados.Location = New System.Drawing.Point(5, 21)
        Me.lblNumeroEmpleados.Name = "lblNumeroEmpleados"
        Me.lblNumeroEmpleados.Size = New System.Drawing.Size(91, 13)
        Me.lblNumeroEmpleados.TabIndex = 28
        Me.lblNumeroEmpleados.Text = "Nº. Empleados"
        '
        'FraDatosContacto
        '
        Me.FraDatosContacto.Controls.Add(Me.lblTelefono1)
        Me.FraDatosContacto.Controls.Add(Me.txtTelefono1)
        Me.FraDatosContacto.Controls.Add(Me.lblTelefono2)
        Me.FraDatosContacto.Controls.Add(Me.txtTelefono2)
        Me.FraDatosContacto.Controls.Add(Me.lblFax)
        Me.FraDatosContacto.Controls.Add(Me.txtFax)
        Me.FraDatosContacto.Controls.Add(Me.lblEmail)
        Me.FraDatosContacto.Controls.Add(Me.txtEmail)
        Me.FraDatosContacto.Controls.Add(Me.lblWeb)
        Me.FraDatosContacto.Controls.Add(Me.txtWeb)
        Me.FraDatosContacto.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDatosContacto.Location = New System.Drawing.Point(5, 201)
        Me.FraDatosContacto.Name = "FraDatosContacto"
        Me.FraDatosContacto.Size = New System.Drawing.Size(782, 72)
        Me.FraDatosContacto.TabIndex = 2
        Me.FraDatosContacto.TabStop = False
        Me.FraDatosContacto.Text = "Formas de Contacto"
        '
        'lblTelefono1
        '
        Me.lblTelefono1.Location = New System.Drawing.Point(5, 21)
        Me.lblTelefono1.Name = "lblTelefono1"
        Me.lblTelefono1.Size = New System.Drawing.Size(66, 13)
        Me.lblTelefono1.TabIndex = 0
        Me.lblTelefono1.Text = "Teléfono 1"
        '
        'txtTelefono1
        '
        Me.TryDataBinding(Me.txtTelefono1, New System.Windows.Forms.Binding("Text", Me, "Telefono1", True))
        Me.txtTelefono1.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefono1.Location = New System.Drawing.Point(94, 17)
        Me.txtTelefono1.Name = "txtTelefono1"
        Me.txtTelefono1.Size = New System.Drawing.Size(144, 21)
        Me.txtTelefono1.TabIndex = 0
        '
        'lblTelefono2
        '
        Me.lblTelefono2.Location = New System.Drawing.Point(294, 21)
        Me.lblTelefono2.Name = "lblTelefono2"
        Me.lblTelefono2.Size = New System.Drawing.Size(66, 13)
        Me.lblTelefono2.TabIndex = 16
        Me.lblTelefono2.Text = "Teléfono 2"
        '
        'txtTelefono2
        '
        Me.TryDataBinding(Me.txtTelefono2, New System.Windows.Forms.Binding("Text", Me, "Telefono2", True))
        Me.txtTelefono2.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefono2.Location = New System.Drawing.Point(366, 17)
        Me.txtTelefono2.Name = "txtTelefono2"
        Me.txtTelefono2.Size = New System.Drawing.Size(144, 21)
        Me.txtTelefono2.TabIndex = 1
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(582, 21)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(26, 13)
        Me.lblFax.TabIndex = 17
        Me.lblFax.Text = "Fax"
        '
        'txtFax
        '
        Me.TryDataBinding(Me.txtFax, New System.Windows.Forms.Binding("Text", Me, "Fax", True))
        Me.txtFax.DisabledBackColor = System.Drawing.Color.White
        Me.txtFax.Location = New System.Drawing.Point(619, 17)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(155, 21)
        Me.txtFax.TabIndex = 2
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(5, 45)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(38, 13)
        Me.lblEmail.TabIndex = 18
        Me.lblEmail.Text = "Email"
        '
        'txtEmail
        '
        Me.TryDataBinding(Me.txtEmail, New System.Windows.Forms.Binding("Text", Me, "Email", True))
        Me.txtEmail.DisabledBackColor = System.Drawing.Color.White
        Me.txtEmail.Location = New System.Drawing.Point(94, 41)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(310, 21)
        Me.txtEmail.TabIndex = 3
        '
        'lblWeb
        '
        Me.lblWeb.Location = New System.Drawing.Point(410, 44)
        Me.lblWeb.Name = "lblWeb"
        Me.lblWeb.Size = New System.Drawing.Size(31, 13)
        Me.lblWeb.TabIndex = 19
        Me.lblWeb.Text = "Web"
        '
        'txtWeb
        '
        Me.TryDataBinding(Me.txtWeb, New System.Windows.Forms.Binding("Text", Me, "Web", True))
        Me.txtWeb.DisabledBackColor = System.Drawing.Color.White
        Me.txtWeb.Location = New System.Drawing.Point(447, 41)
        Me.txtWeb.Name = "txtWeb"
        Me.txtWeb.Size = New System.Drawing.Size(327, 21)
        Me.txtWeb.TabIndex = 4
        '
        'FraDireccion
        '
        Me.FraDireccion.Controls.Add(Me.AdvPais)
        Me.FraDireccion.Controls.Add(Me.CmbTipoDocIdent)
        Me.FraDireccion.Controls.Add(Me.LblTipoDocIdent)
        Me.FraDireccion.Controls.Add(Me.advPoblacion)
        Me.FraDireccion.Controls.Add(Me.advCodPostal)
        Me.FraDireccion.Controls.Add(Me.ulDescZona)
        Me.FraDireccion.Controls.Add(Me.cbxIDZona)
        Me.FraDireccion.Controls.Add(Me.ulDescPais)
        Me.FraDireccion.Controls.Add(Me.lblZona)
        Me.FraDireccion.Controls.Add(Me.lblPais)
        Me.FraDireccion.Controls.Add(Me.lblRazonSocial)
        Me.FraDireccion.Controls.Add(Me.txtRazonSocial)
        Me.FraDireccion.Controls.Add(Me.lblCifCliente)
        Me.FraDireccion.Controls.Add(Me.txtCifCliente)
        Me.FraDireccion.Controls.Add(Me.lblDireccion)
        Me.FraDireccion.Controls.Add(Me.txtDireccion)
        Me.FraDireccion.Controls.Add(Me.lblCP)
        Me.FraDireccion.Controls.Add(Me.lblPoblacion)
        Me.FraDireccion.Controls.Add(Me.lblProvincia)
        Me.FraDireccion.Controls.Add(Me.txtProvincia)
        Me.FraDireccion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDireccion.Location = New System.Drawing.Point(5, 79)
        Me.FraDireccion.Name = "FraDireccion"
        Me.FraDireccion.Size = New System.Drawing.Size(782, 122)
        Me.FraDireccion.TabIndex = 1
        Me.FraDireccion.TabStop = False
        Me.FraDireccion.Text = "Dirección"
        '
        'AdvPais
        '
        Me.TryDataBinding(Me.AdvPais, New System.Windows.Forms.Binding("Value", Me, "IDPais", True))
        Me.AdvPais.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPais.EntityName = "Pais"
        Me.AdvPais.Location = New System.Drawing.Point(94, 40)
        Me.AdvPais.Name = "AdvPais"
        Me.AdvPais.PrimaryDataFields = "IDPais"
        Me.AdvPais.SecondaryDataFields = "IDPais"
        Me.AdvPais.Size = New System.Drawing.Size(71, 23)
        Me.AdvPais.TabIndex = 3
        Me.AdvPais.ViewName = "tbMaestroPais"
        '
        'CmbTipoDocIdent
        '
        Me.CmbTipoDocIdent.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.CmbTipoDocIdent, New System.Windows.Forms.Binding("Value", Me, "TipoDocIdentidad", True))
        CmbTipoDocIdent_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoDocIdent_DesignTimeLayout.LayoutString")
        Me.CmbTipoDocIdent.DesignTimeLayout = CmbTipoDocIdent_DesignTimeLayout
        Me.CmbTipoDocIdent.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoDocIdent.DisplayMember = "Text"
        Me.CmbTipoDocIdent.Location = New System.Drawing.Point(438, 17)
        Me.CmbTipoDocIdent.Name = "CmbTipoDocIdent"
        Me.CmbTipoDocIdent.SelectedIndex = -1
        Me.CmbTipoDocIdent.SelectedItem = Nothing
        Me.CmbTipoDocIdent.Size = New System.Drawing.Size(131, 21)
        Me.CmbTipoDocIdent.TabIndex = 1
        Me.CmbTipoDocIdent.ValueMember = "Value"
        '
        'LblTipoDocIdent
        '
        Me.LblTipoDocIdent.Location = New System.Drawing.Point(373, 21)
        Me.LblTipoDocIdent.Name = "LblTipoDocIdent"
        Me.LblTipoDocIdent.Size = New System.Drawing.Size(61, 13)
        Me.LblTipoDocIdent.TabIndex = 183
        Me.LblTipoDocIdent.Text = "Tipo Doc."
        Me.LblTipoDocIdent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'advPoblacion
        '
        Me.TryDataBinding(Me.advPoblacion, New System.Windows.Forms.Binding("Text", Me, "Poblacion", True))
        Me.advPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.advPoblacion.EntityName = "Poblacion"
        Me.advPoblacion.Location = New System.Drawing.Point(94, 90)
        Me.advPoblacion.Name = "advPoblacion"
        Me.advPoblacion.PrimaryDataFields = "Poblacion"
        Me.advPoblacion.SecondaryDataFields = "DescPoblacion"
        Me.advPoblacion.Size = New System.Drawing.Size(413, 23)
        Me.advPoblacion.TabIndex = 7
        '
        'advCodPostal
        '
        Me.TryDataBinding(Me.advCodPostal, New System.Windows.Forms.Binding("Text", Me, "CodPostal", True))
        Me.advCodPostal.DisabledBackColor = System.Drawing.Color.White
        Me.advCodPostal.EntityName = "Poblacion"
        Me.advCodPostal.Location = New System.Drawing.Point(649, 66)
        Me.advCodPostal.Name = "advCodPostal"
        Me.advCodPostal.PrimaryDataFields = "CodPostal"
        Me.advCodPostal.SecondaryDataFields = "CodPostal"
        Me.advCodPostal.Size = New System.Drawing.Size(125, 23)
        Me.advCodPostal.TabIndex = 6
        '
        'ulDescZona
        '
        Me.TryDataBinding(Me.ulDescZona, New System.Windows.Forms.Binding("Text", Me.cbxIDZona, "DescZona", True))
        Me.ulDescZona.Location = New System.Drawing.Point(543, 42)
        Me.ulDescZona.Name = "ulDescZona"
        Me.ulDescZona.Size = New System.Drawing.Size(231, 21)
        Me.ulDescZona.TabIndex = 132
        Me.ulDescZona.UseMnemonic = False
        '
        'cbxIDZona
        '
        Me.TryDataBinding(Me.cbxIDZona, New System.Windows.Forms.Binding("Value", Me, "IDZona", True))
        GridEXLayout11.LayoutString = resources.GetString("cbxIDZona_DesignTimeLayout.LayoutString")
        Me.cbxIDZona.DesignTimeLayout = GridEXLayout11
        Me.cbxIDZona.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDZona.DisplayMember = "IDZona"
        Me.cbxIDZona.EntityName = "Zona"
        Me.cbxIDZona.Location = New System.Drawing.Point(438, 42)
        Me.cbxIDZona.MaxLength = 10
        Me.cbxIDZona.Name = "cbxIDZona"
        Me.cbxIDZona.PrimaryDataFields = "IDZona"
        Me.cbxIDZona.SecondaryDataFields = "IDZona"
        Me.cbxIDZona.SelectedIndex = -1
        Me.cbxIDZona.SelectedItem = Nothing
        Me.cbxIDZona.Size = New System.Drawing.Size(99, 21)
        Me.cbxIDZona.TabIndex = 4
        Me.cbxIDZona.ValueMember = "IDZona"
        Me.cbxIDZona.ViewName = "tbMaestroZona"
        '
        'ulDescPais
        '
        Me.TryDataBinding(Me.ulDescPais, New System.Windows.Forms.Binding("Text", Me.AdvPais, "DescPais", True))
        Me.ulDescPais.Location = New System.Drawing.Point(168, 42)
        Me.ulDescPais.Name = "ulDescPais"
        Me.ulDescPais.Size = New System.Drawing.Size(193, 21)
        Me.ulDescPais.TabIndex = 131
        Me.ulDescPais.UseMnemonic = False
        '
        'lblZona
        '
        Me.lblZona.Location = New System.Drawing.Point(373, 46)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 129
        Me.lblZona.Text = "Zona"
        '
        'lblPais
        '
        Me.lblPais.Location = New System.Drawing.Point(5, 46)
        Me.lblPais.Name = "lblPais"
        Me.lblPais.Size = New System.Drawing.Size(30, 13)
        Me.lblPais.TabIndex = 130
        Me.lblPais.Text = "País"
        '
        'lblRazonSocial
        '
        Me.lblRazonSocial.Location = New System.Drawing.Point(5, 21)
        Me.lblRazonSocial.Name = "lblRazonSocial"
        Me.lblRazonSocial.Size = New System.Drawing.Size(80, 13)
        Me.lblRazonSocial.TabIndex = 121
        Me.lblRazonSocial.Text = "Razón Social"
        '
        'txtRazonSocial
        '
        Me.TryDataBinding(Me.txtRazonSocial, New System.Windows.Forms.Binding("Text", Me, "RazonSocial", True))
        Me.txtRazonSocial.DisabledBackColor = System.Drawing.Color.White
        Me.txtRazonSocial.Location = New System.Drawing.Point(94, 17)
        Me.txtRazonSocial.Name = "txtRazonSocial"
        Me.txtRazonSocial.Size = New System.Drawing.Size(271, 21)
        Me.txtRazonSocial.TabIndex = 0
        '
        'lblCifCliente
        '
        Me.lblCifCliente.Location = New System.Drawing.Point(573, 21)
        Me.lblCifCliente.Name = "lblCifCliente"
        Me.lblCifCliente.Size = New System.Drawing.Size(72, 13)
        Me.lblCifCliente.TabIndex = 122
        Me.lblCifCliente.Text = "Documento"
        '
        'txtCifCliente
        '
        Me.TryDataBinding(Me.txtCifCliente, New System.Windows.Forms.Binding("Text", Me, "CifCliente", True))
        Me.txtCifCliente.DisabledBackColor = System.Drawing.Color.White
        Me.txtCifCliente.Location = New System.Drawing.Point(649, 17)
        Me.txtCifCliente.Name = "txtCifCliente"
        Me.txtCifCliente.Size = New System.Drawing.Size(125, 21)
        Me.txtCifCliente.TabIndex = 2
        '
        'lblDireccion
        '
        Me.lblDireccion.Location = New System.Drawing.Point(5, 70)
        Me.lblDireccion.Name = "lblDireccion"
        Me.lblDireccion.Size = New System.Drawing.Size(60, 13)
        Me.lblDireccion.TabIndex = 123
        Me.lblDireccion.Text = "Dirección"
        '
        'txtDireccion
        '
        Me.TryDataBinding(Me.txtDireccion, New System.Windows.Forms.Binding("Text", Me, "Direccion", True))
        Me.txtDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.txtDireccion.Location = New System.Drawing.Point(94, 66)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(513, 21)
        Me.txtDireccion.TabIndex = 5
        '
        'lblCP
        '
        Me.lblCP.Location = New System.Drawing.Point(613, 71)
        Me.lblCP.Name = "lblCP"
        Me.lblCP.Size = New System.Drawing.Size(29, 13)
        Me.lblCP.TabIndex = 124
        Me.lblCP.Text = "C.P."
        '
        'lblPoblacion
        '
        Me.lblPoblacion.Location = New System.Drawing.Point(5, 95)
        Me.lblPoblacion.Name = "lblPoblacion"
        Me.lblPoblacion.Size = New System.Drawing.Size(61, 13)
        Me.lblPoblacion.TabIndex = 125
        Me.lblPoblacion.Text = "Población"
        '
        'lblProvincia
        '
        Me.lblProvincia.Location = New System.Drawing.Point(513, 95)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(59, 13)
        Me.lblProvincia.TabIndex = 126
        Me.lblProvincia.Text = "Provincia"
        '
        'txtProvincia
        '
        Me.TryDataBinding(Me.txtProvincia, New System.Windows.Forms.Binding("Text", Me, "Provincia", True))
        Me.txtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.txtProvincia.Location = New System.Drawing.Point(577, 92)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(197, 21)
        Me.txtProvincia.TabIndex = 8
        '
        'pnlDatosGenerales
        '
        Me.pnlDatosGenerales.Controls.Add(Me.cbxFechaAlta)
        Me.pnlDatosGenerales.Controls.Add(Me.lblFechaAlta)
        Me.pnlDatosGenerales.Controls.Add(Me.FwUltimaAct)
        Me.pnlDatosGenerales.Controls.Add(Me.lblUltimaActualizacion)
        Me.pnlDatosGenerales.Controls.Add(Me.txtDescActividad)
        Me.pnlDatosGenerales.Controls.Add(Me.lblActividad)
        Me.pnlDatosGenerales.Controls.Add(Me.advIDCentroGestion)
        Me.pnlDatosGenerales.Controls.Add(Me.lblCentroGestion)
        Me.pnlDatosGenerales.Controls.Add(Me.lblCNAE)
        Me.pnlDatosGenerales.Controls.Add(Me.AdvIDCNAE)
        Me.pnlDatosGenerales.Controls.Add(Me.lblcFwiIDCNAE)
        Me.pnlDatosGenerales.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDatosGenerales.Location = New System.Drawing.Point(5, 0)
        Me.pnlDatosGenerales.Name = "pnlDatosGenerales"
        Me.pnlDatosGenerales.Size = New System.Drawing.Size(782, 79)
        Me.pnlDatosGenerales.TabIndex = 0
        '
        'cbxFechaAlta
        '
        Me.TryDataBinding(Me.cbxFechaAlta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAlta", True))
        Me.cbxFechaAlta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaAlta.Location = New System.Drawing.Point(79, 4)
        Me.cbxFechaAlta.Name = "cbxFechaAlta"
        Me.cbxFechaAlta.Size = New System.Drawing.Size(113, 21)
        Me.cbxFechaAlta.TabIndex = 0
        '
        'lblFechaAlta
        '
        Me.lblFechaAlta.Location = New System.Drawing.Point(7, 8)
        Me.lblFechaAlta.Name = "lblFechaAlta"
        Me.lblFechaAlta.Size = New System.Drawing.Size(66, 13)
        Me.lblFechaAlta.TabIndex = 106
        Me.lblFechaAlta.Text = "Fecha Alta"
        '
        'FwUltimaAct
        '
        Me.TryDataBinding(Me.FwUltimaAct, New System.Windows.Forms.Binding("BindableValue", Me, "FechaUltimaActualizacion", True))
        Me.FwUltimaAct.DisabledBackColor = System.Drawing.Color.White
        Me.FwUltimaAct.Location = New System.Drawing.Point(675, 4)
        Me.FwUltimaAct.Name = "FwUltimaAct"
        Me.FwUltimaAct.Size = New System.Drawing.Size(104, 21)
        Me.FwUltimaAct.TabIndex = 1
        '
        'lblUltimaActualizacion
        '
        Me.lblUltimaActualizacion.Location = New System.Drawing.Point(537, 8)
        Me.lblUltimaActualizacion.Name = "lblUltimaActualizacion"
        Me.lblUltimaActualizacion.Size = New System.Drawing.Size(134, 13)
        Me.lblUltimaActualizacion.TabIndex = 102
        Me.lblUltimaActualizacion.Text = "Fecha última actividad"
        '
        'txtDescActividad
        '
        Me.TryDataBinding(Me.txtDescActividad, New System.Windows.Forms.Binding("Text", Me, "DescActividad", True))
        Me.txtDescActividad.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescActividad.Location = New System.Drawing.Point(79, 28)
        Me.txtDescActividad.Name = "txtDescActividad"
        Me.txtDescActividad.Size = New System.Drawing.Size(493, 21)
        Me.txtDescActividad.TabIndex = 2
        '
        'lblActividad
        '
        Me.lblActividad.Location = New System.Drawing.Point(7, 32)
        Me.lblActividad.Name = "lblActividad"
        Me.lblActividad.Size = New System.Drawing.Size(59, 13)
        Me.lblActividad.TabIndex = 100
        Me.lblActividad.Text = "Actividad"
        '
        'advIDCentroGestion
        '
        Me.TryDataBinding(Me.advIDCentroGestion, New System.Windows.Forms.Binding("Text", Me, "IDCentroGestion", True))
        Me.advIDCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCentroGestion.EntityName = "CentroGestion"
        Me.advIDCentroGestion.Location = New System.Drawing.Point(675, 28)
        Me.advIDCentroGestion.Name = "advIDCentroGestion"
        Me.advIDCentroGestion.PrimaryDataFields = "IDCentroGestion"
        Me.advIDCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.advIDCentroGestion.Size = New System.Drawing.Size(104, 23)
        Me.advIDCentroGestion.TabIndex = 3
        '
        'lblCentroGestion
        '
        Me.lblCentroGestion.Location = New System.Drawing.Point(578, 31)
        Me.lblCentroGestion.Name = "lblCentroGestion"
        Me.lblCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.lblCentroGestion.TabIndex = 131
        Me.lblCentroGestion.Text = "Centro Gestión"
        '
        'lblCNAE
        '
        Me.lblCNAE.Location = New System.Drawing.Point(7, 57)
        Me.lblCNAE.Name = "lblCNAE"
        Me.lblCNAE.Size = New System.Drawing.Size(55, 13)
        Me.lblCNAE.TabIndex = 132
        Me.lblCNAE.Text = "C.N.A.E."
        '
        'AdvIDCNAE
        '
        Me.TryDataBinding(Me.AdvIDCNAE, New System.Windows.Forms.Binding("Text", Me, "IDCNAE", True))
        Me.AdvIDCNAE.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCNAE.EntityName = "CNAE"
        Me.AdvIDCNAE.Location = New System.Drawing.Point(79, 52)
        Me.AdvIDCNAE.Name = "AdvIDCNAE"
        Me.AdvIDCNAE.PrimaryDataFields = "IDCNAE"
        Me.AdvIDCNAE.SecondaryDataFields = "IDCNAE"
        Me.AdvIDCNAE.Size = New System.Drawing.Size(121, 23)
        Me.AdvIDCNAE.TabIndex = 4
        Me.AdvIDCNAE.ViewName = "tbMaestroCNAE"
        '
        'lblcFwiIDCNAE
        '
        Me.TryDataBinding(Me.lblcFwiIDCNAE, New System.Windows.Forms.Binding("Text", Me.AdvIDCNAE, "DescCNAE", True))
        Me.lblcFwiIDCNAE.Location = New System.Drawing.Point(205, 52)
        Me.lblcFwiIDCNAE.Name = "lblcFwiIDCNAE"
        Me.lblcFwiIDCNAE.Size = New System.Drawing.Size(573, 23)
        Me.lblcFwiIDCNAE.TabIndex = 130
        Me.lblcFwiIDCNAE.UseMnemonic = False
        '
        'TabPageVendedores
        '
        Me.TabPageVendedores.Controls.Add(Me.GridVendedores)
        Me.TabPageVendedores.Key = "Vendedores"
        Me.TabPageVendedores.Location = New System.Drawing.Point(1, 21)
        Me.TabPageVendedores.Name = "TabPageVendedores"
        Me.TabPageVendedores.Size = New System.Drawing.Size(792, 563)
        Me.TabPageVendedores.TabStop = True
        Me.TabPageVendedores.Text = "Vendedores"
        Me.TabPageVendedores.Visible = False
        '
        'GridVendedores
        '
        Me.GridVendedores.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperario", "DescOperario")}))})
        GridVendedores_DesignTimeLayout.LayoutString = resources.GetString("GridVendedores_DesignTimeLayout.LayoutString")
        Me.GridVendedores.DesignTimeLayout = GridVendedores_DesignTimeLayout
        Me.GridVendedores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVendedores.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        Me.GridVendedores.EntityName = "EmpresaResponsable"
        Me.GridVendedores.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridVendedores.Location = New System.Drawing.Point(0, 0)
        Me.GridVendedores.Name = "GridVendedores"
        Me.GridVendedores.PrimaryDataFields = "IDEmpresa"
        Me.GridVendedores.SecondaryDataFields = "IDEmpresa"
        Me.GridVendedores.Size = New System.Drawing.Size(792, 563)
        Me.GridVendedores.TabIndex = 27
        Me.GridVendedores.ViewName = "vMntoEmpresaResponsable"
        '
        'TabPagePersonaContacto
        '
        Me.TabPagePersonaContacto.Controls.Add(Me.GridPersonaContacto)
        Me.TabPagePersonaContacto.Key = "PersonaContacto"
        Me.TabPagePersonaContacto.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePersonaContacto.Name = "TabPagePersonaContacto"
        Me.TabPagePersonaContacto.Size = New System.Drawing.Size(792, 563)
        Me.TabPagePersonaContacto.TabStop = True
        Me.TabPagePersonaContacto.Text = "Persona Contacto"
        Me.TabPagePersonaContacto.Visible = False
        '
        'GridPersonaContacto
        '
        Me.GridPersonaContacto.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCargo", "Cargo", "IDCargo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdiomaPrincipal", "Idioma", "IDIdioma"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDPais", "Pais", "IDPais"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDDepartamento", "Departamento", "IDDepartamento", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescDepartamento", "Departamento")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CodPostal", "Poblacion", "CodPostal"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("Poblacion", "Poblacion", "DescPoblacion")})
        GridPersonaContacto_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GridPersonaContacto_DesignTimeLayout_Reference_0.Instance")
        GridPersonaContacto_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridPersonaContacto_DesignTimeLayout_Reference_0})
        GridPersonaContacto_DesignTimeLayout.LayoutString = resources.GetString("GridPersonaContacto_DesignTimeLayout.LayoutString")
        Me.GridPersonaContacto.DesignTimeLayout = GridPersonaContacto_DesignTimeLayout
        Me.GridPersonaContacto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPersonaContacto.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        Me.GridPersonaContacto.EntityName = "EmpresaPersona"
        Me.GridPersonaContacto.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridPersonaContacto.FrozenColumns = 5
        Me.GridPersonaContacto.ImageList = Me.ImageList1
        Me.GridPersonaContacto.Location = New System.Drawing.Point(0, 0)
        Me.GridPersonaContacto.Name = "GridPersonaContacto"
        Me.GridPersonaContacto.PrimaryDataFields = "IDEmpresa"
        Me.GridPersonaContacto.SecondaryDataFields = "IDEmpresa"
        Me.GridPersonaContacto.Size = New System.Drawing.Size(792, 563)
        Me.GridPersonaContacto.TabIndex = 28
        Me.GridPersonaContacto.ViewName = "vMntoEmpresaPersonasContacto"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "id_cards.ico")
        Me.ImageList1.Images.SetKeyName(1, "folder_edit.ico")
        Me.ImageList1.Images.SetKeyName(2, "xConsultaVisitas.ico")
        Me.ImageList1.Images.SetKeyName(3, "workplace2.ico")
        Me.ImageList1.Images.SetKeyName(4, "find_again.ico")
        '
        'TabPageActividades
        '
        Me.TabPageActividades.Controls.Add(Me.GridActividades)
        Me.TabPageActividades.Controls.Add(Me.Splitter1)
        Me.TabPageActividades.Controls.Add(Me.pnlOportunidades)
        Me.TabPageActividades.Key = "Actividades"
        Me.TabPageActividades.Location = New System.Drawing.Point(1, 21)
        Me.TabPageActividades.Name = "TabPageActividades"
        Me.TabPageActividades.Size = New System.Drawing.Size(792, 563)
        Me.TabPageActividades.TabStop = True
        Me.TabPageActividades.Text = "Actividades"
        Me.TabPageActividades.Visible = False
        '
        'GridActividades
        '
        Me.GridActividades.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCampaña", "Campana", "IDCampaña"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoActividad", "TipoActividad", "IDTipoActividad"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDSituacionActividad", "SituacionActividad", "IDSituacionActividad"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Email", "EmailVendedor")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NObra", "ObraCabecera", "NObra", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDObra", "IDObra")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CodTrabajo", "ObraTrabajo", "CodTrabajo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDTrabajo", "IDTrabajo")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProducto", "Producto", "IDProducto", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProducto", "DescProducto")}))})
        GridActividades_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GridActividades_DesignTimeLayout_Reference_0.Instance")
        GridActividades_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridActividades_DesignTimeLayout_Reference_0})
        GridActividades_DesignTimeLayout.LayoutString = resources.GetString("GridActividades_DesignTimeLayout.LayoutString")
        Me.GridActividades.DesignTimeLayout = GridActividades_DesignTimeLayout
        Me.GridActividades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridActividades.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        Me.GridActividades.EntityName = "EmpresaActividad"
        Me.GridActividades.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridActividades.FrozenColumns = 5
        Me.GridActividades.ImageList = Me.ImageList1
        Me.GridActividades.Location = New System.Drawing.Point(0, 0)
        Me.GridActividades.Name = "GridActividades"
        Me.GridActividades.PrimaryDataFields = "IDEmpresa"
        Me.GridActividades.SecondaryDataFields = "IDEmpresa"
        Me.GridActividades.Size = New System.Drawing.Size(792, 363)
        Me.GridActividades.TabIndex = 37
        Me.GridActividades.ViewName = "vMntoEmpresaActividad"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 363)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(792, 5)
        Me.Splitter1.TabIndex = 36
        Me.Splitter1.TabStop = False
        '
        'pnlOportunidades
        '
        Me.pnlOportunidades.Controls.Add(Me.GridOportunidadesActividad)
        Me.pnlOportunidades.Controls.Add(Me.pnllblOportunidades)
        Me.pnlOportunidades.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlOportunidades.Location = New System.Drawing.Point(0, 368)
        Me.pnlOportunidades.Name = "pnlOportunidades"
        Me.pnlOportunidades.Size = New System.Drawing.Size(792, 195)
        Me.pnlOportunidades.TabIndex = 35
        '
        'GridOportunidadesActividad
        '
        Me.GridOportunidadesActividad.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProducto", "Producto", "IDProducto", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProducto", "DescProducto")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCampaña", "Campana", "IDCampaña", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCampaña", "DescCampaña")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDEmpresaColaboradora", "Empresa", "IDEmpresa", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescEmpresa", "DescEmpresaColaboradora")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDEstadoVenta", "CRMEstadoVenta", "IDEstadoVenta", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescEstadoVenta", "DescEstadoVenta")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NumOferta", "OfertaComercialCabecera", "NumOferta", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOfertaComercial", "IDOfertaComercial")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NumPresup", "ObraPresupCabecera", "NumPresup", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDPresup", "IDPresup"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("RevPresup", "RevPresup")}))})
        Me.GridOportunidadesActividad.CardCaptionPrefix = "Oportunidades"
        GridOportunidadesActividad_DesignTimeLayout.LayoutString = resources.GetString("GridOportunidadesActividad_DesignTimeLayout.LayoutString")
        Me.GridOportunidadesActividad.DesignTimeLayout = GridOportunidadesActividad_DesignTimeLayout
        Me.GridOportunidadesActividad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOportunidadesActividad.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        Me.GridOportunidadesActividad.EntityName = "EmpresaOportunidad"
        Me.GridOportunidadesActividad.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridOportunidadesActividad.FrozenColumns = 6
        Me.GridOportunidadesActividad.ImageList = Me.ImageList1
        Me.GridOportunidadesActividad.Location = New System.Drawing.Point(0, 24)
        Me.GridOportunidadesActividad.Name = "GridOportunidadesActividad"
        Me.GridOportunidadesActividad.PrimaryDataFields = "IDEmpresa"
        Me.GridOportunidadesActividad.SecondaryDataFields = "IDEmpresa"
        Me.GridOportunidadesActividad.Size = New System.Drawing.Size(792, 171)
        Me.GridOportunidadesActividad.TabIndex = 1
        Me.GridOportunidadesActividad.ViewName = "vMntoEmpresaOportunidades"
        '
        'pnllblOportunidades
        '
        Me.pnllblOportunidades.Controls.Add(Me.lblOportunidades)
        Me.pnllblOportunidades.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnllblOportunidades.Location = New System.Drawing.Point(0, 0)
        Me.pnllblOportunidades.Name = "pnllblOportunidades"
        Me.pnllblOportunidades.Size = New System.Drawing.Size(792, 24)
        Me.pnllblOportunidades.TabIndex = 0
        '
        'lblOportunidades
        '
        Me.lblOportunidades.Location = New System.Drawing.Point(4, 4)
        Me.lblOportunidades.Name = "lblOportunidades"
        Me.lblOportunidades.Size = New System.Drawing.Size(90, 13)
        Me.lblOportunidades.TabIndex = 0
        Me.lblOportunidades.Text = "Oportunidades"
        '
        'TabPageCategorias
        '
        Me.TabPageCategorias.Controls.Add(Me.GridCategorias)
        Me.TabPageCategorias.Key = "Categorias"
        Me.TabPageCategorias.Location = New System.Drawing.Point(1, 21)
        Me.TabPageCategorias.Name = "TabPageCategorias"
        Me.TabPageCategorias.Size = New System.Drawing.Size(792, 563)
        Me.TabPageCategorias.TabStop = True
        Me.TabPageCategorias.Text = "Categorías"
        Me.TabPageCategorias.Visible = False
        '
        'GridCategorias
        '
        Me.GridCategorias.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("", "", ""), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCategoriaEmpresa", "CategoriaEmpresa", "IDCategoriaEmpresa", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCategoriaEmpresa", "DescCategoriaEmpresa")}))})
        GridCategorias_DesignTimeLayout.LayoutString = resources.GetString("GridCategorias_DesignTimeLayout.LayoutString")
        Me.GridCategorias.DesignTimeLayout = GridCategorias_DesignTimeLayout
        Me.GridCategorias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCategorias.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        Me.GridCategorias.EntityName = "EmpresaCategoria"
        Me.GridCategorias.Location = New System.Drawing.Point(0, 0)
        Me.GridCategorias.Name = "GridCategorias"
        Me.GridCategorias.PrimaryDataFields = "IDEmpresa"
        Me.GridCategorias.SecondaryDataFields = "IDEmpresa"
        Me.GridCategorias.Size = New System.Drawing.Size(792, 563)
        Me.GridCategorias.TabIndex = 30
        Me.GridCategorias.ViewName = "vFrmMntoEmpresaCategorias"
        '
        'TabPageOportunidades
        '
        Me.TabPageOportunidades.Controls.Add(Me.GridOportunidades)
        Me.TabPageOportunidades.Key = "Oportunidades"
        Me.TabPageOportunidades.Location = New System.Drawing.Point(1, 21)
        Me.TabPageOportunidades.Name = "TabPageOportunidades"
        Me.TabPageOportunidades.Size = New System.Drawing.Size(792, 563)
        Me.TabPageOportunidades.TabStop = True
        Me.TabPageOportunidades.Text = "Oportunidades"
        '
        'GridOportunidades
        '
        Me.GridOportunidades.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCampaña", "Campana", "IDCampaña", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCampaña", "DescCampaña")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDEmpresaColaboradora", "Empresa", "IDEmpresa", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescEmpresa", "DescEmpresaColaboradora")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDEstadoVenta", "CRMEstadoVenta", "IDEstadoVenta", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescEstadoVenta", "DescEstadoVenta")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProducto", "Producto", "IDProducto", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProducto", "DescProducto")}))})
        Me.GridOportunidades.CardCaptionPrefix = "Oportunidades"
        GridOportunidades_DesignTimeLayout.LayoutString = resources.GetString("GridOportunidades_DesignTimeLayout.LayoutString")
        Me.GridOportunidades.DesignTimeLayout = GridOportunidades_DesignTimeLayout
        Me.GridOportunidades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOportunidades.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        Me.GridOportunidades.EntityName = "EmpresaOportunidad"
        Me.GridOportunidades.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridOportunidades.FrozenColumns = 6
        Me.GridOportunidades.ImageList = Me.ImageList1
        Me.GridOportunidades.Location = New System.Drawing.Point(0, 0)
        Me.GridOportunidades.Name = "GridOportunidades"
        Me.GridOportunidades.PrimaryDataFields = "IDEmpresa"
        Me.GridOportunidades.SecondaryDataFields = "IDEmpresa"
        Me.GridOportunidades.Size = New System.Drawing.Size(792, 563)
        Me.GridOportunidades.TabIndex = 2
        Me.GridOportunidades.ViewName = "vMntoEmpresaOportunidades"
        '
        'TabPageIncidencias
        '
        Me.TabPageIncidencias.Controls.Add(Me.GridIncidencias)
        Me.TabPageIncidencias.Key = "Incidencias"
        Me.TabPageIncidencias.Location = New System.Drawing.Point(1, 21)
        Me.TabPageIncidencias.Name = "TabPageIncidencias"
        Me.TabPageIncidencias.Size = New System.Drawing.Size(792, 563)
        Me.TabPageIncidencias.TabStop = True
        Me.TabPageIncidencias.Text = "Incidencias"
        Me.TabPageIncidencias.Visible = False
        '
        'GridIncidencias
        '
        Me.GridIncidencias.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCRMIncidencia", "CRMIncidencia", "IDCRMIncidencia", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCRMIncidencia", "DescCRMIncidencia"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDClasificacion", "IDClasificacion")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperario", "DescOperario")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("RegistradoPor", "Operario", "IDOperario"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("SolucionadoPor", "Operario", "IDOperario")})
        GridIncidencias_DesignTimeLayout.LayoutString = resources.GetString("GridIncidencias_DesignTimeLayout.LayoutString")
        Me.GridIncidencias.DesignTimeLayout = GridIncidencias_DesignTimeLayout
        Me.GridIncidencias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridIncidencias.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        Me.GridIncidencias.EntityName = "EmpresaIncidencia"
        Me.GridIncidencias.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridIncidencias.FrozenColumns = 4
        Me.GridIncidencias.ImageList = Me.ImageList1
        Me.GridIncidencias.Location = New System.Drawing.Point(0, 0)
        Me.GridIncidencias.Name = "GridIncidencias"
        Me.GridIncidencias.PrimaryDataFields = "IDEmpresa"
        Me.GridIncidencias.SecondaryDataFields = "IDEmpresa"
        Me.GridIncidencias.Size = New System.Drawing.Size(792, 563)
        Me.GridIncidencias.TabIndex = 31
        Me.GridIncidencias.ViewName = "vMntoEmpresaIncidencias"
        '
        'TabPageOfertas
        '
        Me.TabPageOfertas.Controls.Add(Me.GridOfertas)
        Me.TabPageOfertas.Key = "Ofertas"
        Me.TabPageOfertas.Location = New System.Drawing.Point(1, 21)
        Me.TabPageOfertas.Name = "TabPageOfertas"
        Me.TabPageOfertas.Size = New System.Drawing.Size(792, 563)
        Me.TabPageOfertas.TabStop = True
        Me.TabPageOfertas.Text = "Ofertas"
        Me.TabPageOfertas.Visible = False
        '
        'GridOfertas
        '
        Me.GridOfertas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridOfertas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridOfertas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridOfertas_DesignTimeLayout.LayoutString = resources.GetString("GridOfertas_DesignTimeLayout.LayoutString")
        Me.GridOfertas.DesignTimeLayout = GridOfertas_DesignTimeLayout
        Me.GridOfertas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOfertas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Empty
        Me.GridOfertas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        Me.GridOfertas.EntityName = "OfertaComercialCabecera"
        Me.GridOfertas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridOfertas.Location = New System.Drawing.Point(0, 0)
        Me.GridOfertas.Name = "GridOfertas"
        Me.GridOfertas.PrimaryDataFields = "IDEmpresa"
        Me.GridOfertas.SecondaryDataFields = "IDEmpresa"
        Me.GridOfertas.Size = New System.Drawing.Size(792, 563)
        Me.GridOfertas.TabIndex = 32
        Me.GridOfertas.UpdateMode = Janus.Windows.GridEX.UpdateMode.Manual
        Me.GridOfertas.ViewName = "vMntoEmpresaOfertas"
        '
        'TabPageDocumentos
        '
        Me.TabPageDocumentos.Controls.Add(Me.GridDocumentos)
        Me.TabPageDocumentos.Key = "Documentos"
        Me.TabPageDocumentos.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDocumentos.Name = "TabPageDocumentos"
        Me.TabPageDocumentos.Size = New System.Drawing.Size(686, 416)
        Me.TabPageDocumentos.TabStop = True
        Me.TabPageDocumentos.TabVisible = False
        Me.TabPageDocumentos.Text = "Documentos"
        Me.TabPageDocumentos.Visible = False
        '
        'GridDocumentos
        '
        Me.GridDocumentos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridDocumentos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridDocumentos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridDocumentos_DesignTimeLayout.LayoutString = resources.GetString("GridDocumentos_DesignTimeLayout.LayoutString")
        Me.GridDocumentos.DesignTimeLayout = GridDocumentos_DesignTimeLayout
        Me.GridDocumentos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDocumentos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        Me.GridDocumentos.EntityName = "OfertaComercialCabecera"
        Me.GridDocumentos.Location = New System.Drawing.Point(0, 0)
        Me.GridDocumentos.Name = "GridDocumentos"
        Me.GridDocumentos.PrimaryDataFields = "IDEmpresa"
        Me.GridDocumentos.SecondaryDataFields = "IDEmpresa"
        Me.GridDocumentos.Size = New System.Drawing.Size(686, 416)
        Me.GridDocumentos.TabIndex = 33
        Me.GridDocumentos.UpdateMode = Janus.Windows.GridEX.UpdateMode.Manual
        Me.GridDocumentos.ViewName = "vMntoEmpresaDocumentos"
        '
        'TabPageObras
        '
        Me.TabPageObras.Controls.Add(Me.GridObras)
        Me.TabPageObras.Key = "Obras"
        Me.TabPageObras.Location = New System.Drawing.Point(1, 21)
        Me.TabPageObras.Name = "TabPageObras"
        Me.TabPageObras.Size = New System.Drawing.Size(686, 416)
        Me.TabPageObras.TabStop = True
        Me.TabPageObras.TabVisible = False
        Me.TabPageObras.Text = "Obras"
        Me.TabPageObras.Visible = False
        '
        'GridObras
        '
        Me.GridObras.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridObras.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridObras.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridObras_DesignTimeLayout.LayoutString = resources.GetString("GridObras_DesignTimeLayout.LayoutString")
        Me.GridObras.DesignTimeLayout = GridObras_DesignTimeLayout
        Me.GridObras.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridObras.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Empty
        Me.GridObras.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        Me.GridObras.EntityName = ""
        Me.GridObras.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridObras.Location = New System.Drawing.Point(0, 0)
        Me.GridObras.Name = "GridObras"
        Me.GridObras.PrimaryDataFields = ""
        Me.GridObras.SecondaryDataFields = ""
        Me.GridObras.Size = New System.Drawing.Size(686, 416)
        Me.GridObras.TabIndex = 34
        Me.GridObras.UpdateMode = Janus.Windows.GridEX.UpdateMode.Manual
        Me.GridObras.ViewName = ""
        '
        'TabPageCuestionario
        '
        Me.TabPageCuestionario.Controls.Add(Me.GridCuestionario)
        Me.TabPageCuestionario.Controls.Add(Me.pnlCabeceraCuestionario)
        Me.TabPageCuestionario.Key = "Cuestionario"
        Me.TabPageCuestionario.Location = New System.Drawing.Point(1, 21)
        Me.TabPageCuestionario.Name = "TabPageCuestionario"
        Me.TabPageCuestionario.Size = New System.Drawing.Size(792, 563)
        Me.TabPageCuestionario.TabStop = True
        Me.TabPageCuestionario.Text = "Cuestionario"
        Me.TabPageCuestionario.Visible = False
        '
        'GridCuestionario
        '
        Me.GridCuestionario.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        GridCuestionario_DesignTimeLayout.LayoutString = resources.GetString("GridCuestionario_DesignTimeLayout.LayoutString")
        Me.GridCuestionario.DesignTimeLayout = GridCuestionario_DesignTimeLayout
        Me.GridCuestionario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCuestionario.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        Me.GridCuestionario.EntityName = "EmpresaCuestion"
        Me.GridCuestionario.Location = New System.Drawing.Point(0, 32)
        Me.GridCuestionario.Name = "GridCuestionario"
        Me.GridCuestionario.PrimaryDataFields = "IDEmpresa"
        Me.GridCuestionario.SecondaryDataFields = "IDEmpresa"
        Me.GridCuestionario.Size = New System.Drawing.Size(792, 531)
        Me.GridCuestionario.TabIndex = 1
        Me.GridCuestionario.ViewName = "vMntoEmpresaCuestion"
        '
        'pnlCabeceraCuestionario
        '
        Me.pnlCabeceraCuestionario.Controls.Add(Me.cbxFechaEncuesta)
        Me.pnlCabeceraCuestionario.Controls.Add(Me.lblFechaEncuesta)
        Me.pnlCabeceraCuestionario.Controls.Add(Me.chkVerCuestionesConValor)
        Me.pnlCabeceraCuestionario.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabeceraCuestionario.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabeceraCuestionario.Name = "pnlCabeceraCuestionario"
        Me.pnlCabeceraCuestionario.Size = New System.Drawing.Size(792, 32)
        Me.pnlCabeceraCuestionario.TabIndex = 0
        '
        'cbxFechaEncuesta
        '
        Me.TryDataBinding(Me.cbxFechaEncuesta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaEncuesta", True))
        Me.cbxFechaEncuesta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaEncuesta.Location = New System.Drawing.Point(265, 5)
        Me.cbxFechaEncuesta.Name = "cbxFechaEncuesta"
        Me.cbxFechaEncuesta.Size = New System.Drawing.Size(121, 21)
        Me.cbxFechaEncuesta.TabIndex = 0
        '
        'lblFechaEncuesta
        '
        Me.lblFechaEncuesta.Location = New System.Drawing.Point(8, 8)
        Me.lblFechaEncuesta.Name = "lblFechaEncuesta"
        Me.lblFechaEncuesta.Size = New System.Drawing.Size(252, 13)
        Me.lblFechaEncuesta.TabIndex = 2
        Me.lblFechaEncuesta.Text = "Fecha de cumplimentación del cuestionario"
        '
        'chkVerCuestionesConValor
        '
        Me.chkVerCuestionesConValor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkVerCuestionesConValor.Location = New System.Drawing.Point(551, 5)
        Me.chkVerCuestionesConValor.Name = "chkVerCuestionesConValor"
        Me.chkVerCuestionesConValor.Size = New System.Drawing.Size(236, 23)
        Me.chkVerCuestionesConValor.TabIndex = 1
        Me.chkVerCuestionesConValor.Text = "Ver sólo cuestiones con respuesta"
        '
        'TabPageGrupoCuenta
        '
        Me.TabPageGrupoCuenta.Controls.Add(Me.GridCuentasGrupo)
        Me.TabPageGrupoCuenta.Key = "GrupoCuenta"
        Me.TabPageGrupoCuenta.Location = New System.Drawing.Point(1, 21)
        Me.TabPageGrupoCuenta.Name = "TabPageGrupoCuenta"
        Me.TabPageGrupoCuenta.Size = New System.Drawing.Size(792, 563)
        Me.TabPageGrupoCuenta.TabStop = True
        Me.TabPageGrupoCuenta.Text = "Cuentas del Grupo"
        '
        'GridCuentasGrupo
        '
        Me.GridCuentasGrupo.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridCuentasGrupo.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridCuentasGrupo.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridCuentasGrupo_DesignTimeLayout.LayoutString = resources.GetString("GridCuentasGrupo_DesignTimeLayout.LayoutString")
        Me.GridCuentasGrupo.DesignTimeLayout = GridCuentasGrupo_DesignTimeLayout
        Me.GridCuentasGrupo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCuentasGrupo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        Me.GridCuentasGrupo.EntityName = "Empresa"
        Me.GridCuentasGrupo.FrozenColumns = 1
        Me.GridCuentasGrupo.Location = New System.Drawing.Point(0, 0)
        Me.GridCuentasGrupo.Name = "GridCuentasGrupo"
        Me.GridCuentasGrupo.PrimaryDataFields = "IDEmpresa"
        Me.GridCuentasGrupo.SecondaryDataFields = "IDGrupoEmpresa"
        Me.GridCuentasGrupo.Size = New System.Drawing.Size(792, 563)
        Me.GridCuentasGrupo.TabIndex = 0
        Me.GridCuentasGrupo.ViewName = "vCRMEmpresasGrupo"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'MntoEmpresa
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(802, 740)
        Me.EntityName = "Empresa"
        Me.Name = "MntoEmpresa"
        Me.NavigationFields = "IDEmpresa"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtIDEmpresa})
        Me.ViewName = "frmMntoEmpresa"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlCabecera.PerformLayout()
        Me.pnlCliente.ResumeLayout(False)
        Me.pnlCliente.PerformLayout()
        Me.pnlProveedor.ResumeLayout(False)
        Me.pnlProveedor.PerformLayout()
        CType(Me.TabEmpresa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEmpresa.ResumeLayout(False)
        Me.TabPageDatosGenerales.ResumeLayout(False)
        Me.pnlDatosGeneralesFill.ResumeLayout(False)
        Me.pnlDatosGeneralesFill.PerformLayout()
        Me.pnlDatosGeneralesTop.ResumeLayout(False)
        Me.fraDatosCuenta.ResumeLayout(False)
        Me.fraDatosCuenta.PerformLayout()
        Me.FraDatosEconomicos.ResumeLayout(False)
        Me.FraDatosEconomicos.PerformLayout()
        CType(Me.cmbIDNumEmpleado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDFacturacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraDatosContacto.ResumeLayout(False)
        Me.FraDatosContacto.PerformLayout()
        Me.FraDireccion.ResumeLayout(False)
        Me.FraDireccion.PerformLayout()
        CType(Me.CmbTipoDocIdent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDZona, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDatosGenerales.ResumeLayout(False)
        Me.pnlDatosGenerales.PerformLayout()
        Me.TabPageVendedores.ResumeLayout(False)
        CType(Me.GridVendedores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePersonaContacto.ResumeLayout(False)
        CType(Me.GridPersonaContacto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageActividades.ResumeLayout(False)
        CType(Me.GridActividades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOportunidades.ResumeLayout(False)
        CType(Me.GridOportunidadesActividad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnllblOportunidades.ResumeLayout(False)
        Me.pnllblOportunidades.PerformLayout()
        Me.TabPageCategorias.ResumeLayout(False)
        CType(Me.GridCategorias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageOportunidades.ResumeLayout(False)
        CType(Me.GridOportunidades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageIncidencias.ResumeLayout(False)
        CType(Me.GridIncidencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageOfertas.ResumeLayout(False)
        CType(Me.GridOfertas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDocumentos.ResumeLayout(False)
        CType(Me.GridDocumentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageObras.ResumeLayout(False)
        CType(Me.GridObras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageCuestionario.ResumeLayout(False)
        CType(Me.GridCuestionario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCabeceraCuestionario.ResumeLayout(False)
        Me.pnlCabeceraCuestionario.PerformLayout()
        Me.TabPageGrupoCuenta.ResumeLayout(False)
        CType(Me.GridCuentasGrupo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
