<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoVendedor
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim cmbIDUsuario_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoVendedor))
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ULblDescContadorFacturas = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ULblDescContadorTickets = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvContadorFacturas = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblContadorFacturas = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvContadorTickets = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblContadorTickets = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbDescDepartamento = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDDepartamento = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDepartamento = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbIDUsuario = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblIDUsuario = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraDatosContacto = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtEmail = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblEmail = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtFax = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFax = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTelefono = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTelefono = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.advPoblacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCodPostal = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCodPostal = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbDescPais = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDPais = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.chbExterno = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.clbFechaAlta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaAlta = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtApellidos = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblApellidos = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNombre = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNombre = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDoperario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lbOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlObservaciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.tbVendedores = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UITbObservaciones = New Janus.Windows.UI.Tab.UITabPage
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlTop.suspendlayout()
        CType(Me.cmbIDUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraDatosContacto.SuspendLayout()
        Me.pnlObservaciones.suspendlayout()
        CType(Me.tbVendedores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbVendedores.SuspendLayout()
        Me.UITbObservaciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(753, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.pnlObservaciones)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Size = New System.Drawing.Size(799, 453)
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.ULblDescContadorFacturas)
        Me.pnlTop.Controls.Add(Me.ULblDescContadorTickets)
        Me.pnlTop.Controls.Add(Me.AdvContadorFacturas)
        Me.pnlTop.Controls.Add(Me.LblContadorFacturas)
        Me.pnlTop.Controls.Add(Me.AdvContadorTickets)
        Me.pnlTop.Controls.Add(Me.LblContadorTickets)
        Me.pnlTop.Controls.Add(Me.ulbDescDepartamento)
        Me.pnlTop.Controls.Add(Me.advIDDepartamento)
        Me.pnlTop.Controls.Add(Me.lblDepartamento)
        Me.pnlTop.Controls.Add(Me.cmbIDUsuario)
        Me.pnlTop.Controls.Add(Me.lblIDUsuario)
        Me.pnlTop.Controls.Add(Me.FraDatosContacto)
        Me.pnlTop.Controls.Add(Me.chbExterno)
        Me.pnlTop.Controls.Add(Me.clbFechaAlta)
        Me.pnlTop.Controls.Add(Me.lblFechaAlta)
        Me.pnlTop.Controls.Add(Me.txtApellidos)
        Me.pnlTop.Controls.Add(Me.lblApellidos)
        Me.pnlTop.Controls.Add(Me.txtNombre)
        Me.pnlTop.Controls.Add(Me.lblNombre)
        Me.pnlTop.Controls.Add(Me.txtIDoperario)
        Me.pnlTop.Controls.Add(Me.lbOperario)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(799, 262)
        Me.pnlTop.TabIndex = 0
        '
        'ULblDescContadorFacturas
        '
        Me.TryDataBinding(Me.ULblDescContadorFacturas, New System.Windows.Forms.Binding("Text", Me.AdvContadorFacturas, "DescContador", True))
        Me.ULblDescContadorFacturas.Location = New System.Drawing.Point(209, 231)
        Me.ULblDescContadorFacturas.Name = "ULblDescContadorFacturas"
        Me.ULblDescContadorFacturas.Size = New System.Drawing.Size(255, 23)
        Me.ULblDescContadorFacturas.TabIndex = 23
        '
        'ULblDescContadorTickets
        '
        Me.TryDataBinding(Me.ULblDescContadorTickets, New System.Windows.Forms.Binding("Text", Me.AdvContadorTickets, "DescContador", True))
        Me.ULblDescContadorTickets.Location = New System.Drawing.Point(209, 203)
        Me.ULblDescContadorTickets.Name = "ULblDescContadorTickets"
        Me.ULblDescContadorTickets.Size = New System.Drawing.Size(254, 23)
        Me.ULblDescContadorTickets.TabIndex = 22
        '
        'AdvContadorFacturas
        '
        Me.TryDataBinding(Me.AdvContadorFacturas, New System.Windows.Forms.Binding("Value", Me, "IDContadorFactura", True))
        Me.AdvContadorFacturas.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContadorFacturas.DisplayField = "IDContador"
        Me.AdvContadorFacturas.EntityName = "Contador"
        Me.AdvContadorFacturas.Location = New System.Drawing.Point(120, 231)
        Me.AdvContadorFacturas.Name = "AdvContadorFacturas"
        Me.AdvContadorFacturas.PrimaryDataFields = "IDContadorFactura"
        Me.AdvContadorFacturas.SecondaryDataFields = "IDContador"
        Me.AdvContadorFacturas.Size = New System.Drawing.Size(83, 23)
        Me.AdvContadorFacturas.TabIndex = 17
        Me.AdvContadorFacturas.ViewName = "AdvEntidadContador"
        '
        'LblContadorFacturas
        '
        Me.LblContadorFacturas.Location = New System.Drawing.Point(6, 236)
        Me.LblContadorFacturas.Name = "LblContadorFacturas"
        Me.LblContadorFacturas.Size = New System.Drawing.Size(111, 13)
        Me.LblContadorFacturas.TabIndex = 20
        Me.LblContadorFacturas.Text = "Contador Facturas"
        '
        'AdvContadorTickets
        '
        Me.TryDataBinding(Me.AdvContadorTickets, New System.Windows.Forms.Binding("Value", Me, "IDContadorTicket", True))
        Me.AdvContadorTickets.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContadorTickets.DisplayField = "IDContador"
        Me.AdvContadorTickets.EntityName = "Contador"
        Me.AdvContadorTickets.Location = New System.Drawing.Point(120, 203)
        Me.AdvContadorTickets.Name = "AdvContadorTickets"
        Me.AdvContadorTickets.PrimaryDataFields = "IDContadorTicket"
        Me.AdvContadorTickets.SecondaryDataFields = "IDContador"
        Me.AdvContadorTickets.Size = New System.Drawing.Size(83, 23)
        Me.AdvContadorTickets.TabIndex = 16
        Me.AdvContadorTickets.ViewName = "AdvEntidadContador"
        '
        'LblContadorTickets
        '
        Me.LblContadorTickets.Location = New System.Drawing.Point(6, 208)
        Me.LblContadorTickets.Name = "LblContadorTickets"
        Me.LblContadorTickets.Size = New System.Drawing.Size(104, 13)
        Me.LblContadorTickets.TabIndex = 18
        Me.LblContadorTickets.Text = "Contador Tickets"
        '
        'ulbDescDepartamento
        '
        Me.TryDataBinding(Me.ulbDescDepartamento, New System.Windows.Forms.Binding("Text", Me.advIDDepartamento, "DescDepartamento", True))
        Me.ulbDescDepartamento.Location = New System.Drawing.Point(209, 177)
        Me.ulbDescDepartamento.Name = "ulbDescDepartamento"
        Me.ulbDescDepartamento.Size = New System.Drawing.Size(255, 23)
        Me.ulbDescDepartamento.TabIndex = 17
        '
        'advIDDepartamento
        '
        Me.TryDataBinding(Me.advIDDepartamento, New System.Windows.Forms.Binding("Text", Me, "IDDepartamento", True))
        Me.advIDDepartamento.DisabledBackColor = System.Drawing.Color.White
        Me.advIDDepartamento.EntityName = "Departamento"
        Me.advIDDepartamento.Location = New System.Drawing.Point(120, 177)
        Me.advIDDepartamento.Name = "advIDDepartamento"
        Me.advIDDepartamento.PrimaryDataFields = "IDDepartamento"
        Me.advIDDepartamento.SecondaryDataFields = "IDDepartamento"
        Me.advIDDepartamento.Size = New System.Drawing.Size(83, 23)
        Me.advIDDepartamento.TabIndex = 15
        '
        'lblDepartamento
        '
        Me.lblDepartamento.Location = New System.Drawing.Point(6, 182)
        Me.lblDepartamento.Name = "lblDepartamento"
        Me.lblDepartamento.Size = New System.Drawing.Size(89, 13)
        Me.lblDepartamento.TabIndex = 16
        Me.lblDepartamento.Text = "Departamento"
        '
        'cmbIDUsuario
        '
        Me.TryDataBinding(Me.cmbIDUsuario, New System.Windows.Forms.Binding("Value", Me, "IDUsuario", True))
        cmbIDUsuario_DesignTimeLayout.LayoutString = resources.GetString("cmbIDUsuario_DesignTimeLayout.LayoutString")
        Me.cmbIDUsuario.DesignTimeLayout = cmbIDUsuario_DesignTimeLayout
        Me.cmbIDUsuario.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDUsuario.DisplayMember = "CUsuario"
        Me.cmbIDUsuario.Location = New System.Drawing.Point(120, 152)
        Me.cmbIDUsuario.Name = "cmbIDUsuario"
        Me.cmbIDUsuario.SelectedIndex = -1
        Me.cmbIDUsuario.SelectedItem = Nothing
        Me.cmbIDUsuario.Size = New System.Drawing.Size(343, 21)
        Me.cmbIDUsuario.TabIndex = 10
        Me.cmbIDUsuario.ValueMember = "IDUsuario"
        '
        'lblIDUsuario
        '
        Me.lblIDUsuario.Location = New System.Drawing.Point(6, 156)
        Me.lblIDUsuario.Name = "lblIDUsuario"
        Me.lblIDUsuario.Size = New System.Drawing.Size(50, 13)
        Me.lblIDUsuario.TabIndex = 11
        Me.lblIDUsuario.Text = "Usuario"
        '
        'FraDatosContacto
        '
        Me.FraDatosContacto.Controls.Add(Me.txtEmail)
        Me.FraDatosContacto.Controls.Add(Me.lblEmail)
        Me.FraDatosContacto.Controls.Add(Me.txtFax)
        Me.FraDatosContacto.Controls.Add(Me.lblFax)
        Me.FraDatosContacto.Controls.Add(Me.txtTelefono)
        Me.FraDatosContacto.Controls.Add(Me.lblTelefono)
        Me.FraDatosContacto.Controls.Add(Me.txtProvincia)
        Me.FraDatosContacto.Controls.Add(Me.lblProvincia)
        Me.FraDatosContacto.Controls.Add(Me.advPoblacion)
        Me.FraDatosContacto.Controls.Add(Me.lblPoblacion)
        Me.FraDatosContacto.Controls.Add(Me.advCodPostal)
        Me.FraDatosContacto.Controls.Add(Me.lblCodPostal)
        Me.FraDatosContacto.Controls.Add(Me.txtDireccion)
        Me.FraDatosContacto.Controls.Add(Me.lblDireccion)
        Me.FraDatosContacto.Controls.Add(Me.ulbDescPais)
        Me.FraDatosContacto.Controls.Add(Me.advIDPais)
        Me.FraDatosContacto.Controls.Add(Me.lblPais)
        Me.FraDatosContacto.Location = New System.Drawing.Point(8, 37)
        Me.FraDatosContacto.Name = "FraDatosContacto"
        Me.FraDatosContacto.Size = New System.Drawing.Size(786, 109)
        Me.FraDatosContacto.TabIndex = 9
        Me.FraDatosContacto.TabStop = False
        Me.FraDatosContacto.Text = "Datos de Contacto"
        '
        'txtEmail
        '
        Me.TryDataBinding(Me.txtEmail, New System.Windows.Forms.Binding("Text", Me, "Email", True))
        Me.txtEmail.DisabledBackColor = System.Drawing.Color.White
        Me.txtEmail.Location = New System.Drawing.Point(403, 78)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(375, 21)
        Me.txtEmail.TabIndex = 15
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(360, 82)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(38, 13)
        Me.lblEmail.TabIndex = 16
        Me.lblEmail.Text = "Email"
        '
        'txtFax
        '
        Me.TryDataBinding(Me.txtFax, New System.Windows.Forms.Binding("Text", Me, "Fax", True))
        Me.txtFax.DisabledBackColor = System.Drawing.Color.White
        Me.txtFax.Location = New System.Drawing.Point(231, 78)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(121, 21)
        Me.txtFax.TabIndex = 13
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(199, 82)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(26, 13)
        Me.lblFax.TabIndex = 14
        Me.lblFax.Text = "Fax"
        '
        'txtTelefono
        '
        Me.TryDataBinding(Me.txtTelefono, New System.Windows.Forms.Binding("Text", Me, "Telefono", True))
        Me.txtTelefono.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefono.Location = New System.Drawing.Point(72, 78)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(121, 21)
        Me.txtTelefono.TabIndex = 11
        '
        'lblTelefono
        '
        Me.lblTelefono.Location = New System.Drawing.Point(7, 82)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(55, 13)
        Me.lblTelefono.TabIndex = 12
        Me.lblTelefono.Text = "Teléfono"
        '
        'txtProvincia
        '
        Me.TryDataBinding(Me.txtProvincia, New System.Windows.Forms.Binding("Text", Me, "Provincia", True))
        Me.txtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.txtProvincia.Location = New System.Drawing.Point(615, 51)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(163, 21)
        Me.txtProvincia.TabIndex = 9
        '
        'lblProvincia
        '
        Me.lblProvincia.Location = New System.Drawing.Point(551, 57)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(59, 13)
        Me.lblProvincia.TabIndex = 10
        Me.lblProvincia.Text = "Provincia"
        '
        'advPoblacion
        '
        Me.TryDataBinding(Me.advPoblacion, New System.Windows.Forms.Binding("Text", Me, "Poblacion", True))
        Me.advPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.advPoblacion.EntityName = "Poblacion"
        Me.advPoblacion.Location = New System.Drawing.Point(231, 51)
        Me.advPoblacion.Name = "advPoblacion"
        Me.advPoblacion.PrimaryDataFields = "Poblacion"
        Me.advPoblacion.SecondaryDataFields = "DescPoblacion"
        Me.advPoblacion.Size = New System.Drawing.Size(311, 23)
        Me.advPoblacion.TabIndex = 7
        '
        'lblPoblacion
        '
        Me.lblPoblacion.Location = New System.Drawing.Point(165, 57)
        Me.lblPoblacion.Name = "lblPoblacion"
        Me.lblPoblacion.Size = New System.Drawing.Size(61, 13)
        Me.lblPoblacion.TabIndex = 8
        Me.lblPoblacion.Text = "Población"
        '
        'advCodPostal
        '
        Me.TryDataBinding(Me.advCodPostal, New System.Windows.Forms.Binding("Text", Me, "CodPostal", True))
        Me.advCodPostal.DisabledBackColor = System.Drawing.Color.White
        Me.advCodPostal.EntityName = "Poblacion"
        Me.advCodPostal.Location = New System.Drawing.Point(72, 51)
        Me.advCodPostal.Name = "advCodPostal"
        Me.advCodPostal.PrimaryDataFields = "CodPostal"
        Me.advCodPostal.SecondaryDataFields = "CodPostal"
        Me.advCodPostal.Size = New System.Drawing.Size(83, 23)
        Me.advCodPostal.TabIndex = 5
        '
        'lblCodPostal
        '
        Me.lblCodPostal.Location = New System.Drawing.Point(7, 57)
        Me.lblCodPostal.Name = "lblCodPostal"
        Me.lblCodPostal.Size = New System.Drawing.Size(29, 13)
        Me.lblCodPostal.TabIndex = 6
        Me.lblCodPostal.Text = "C.P."
        '
        'txtDireccion
        '
        Me.TryDataBinding(Me.txtDireccion, New System.Windows.Forms.Binding("Text", Me, "Direccion", True))
        Me.txtDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.txtDireccion.Location = New System.Drawing.Point(72, 26)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(470, 21)
        Me.txtDireccion.TabIndex = 3
        '
        'lblDireccion
        '
        Me.lblDireccion.Location = New System.Drawing.Point(7, 30)
        Me.lblDireccion.Name = "lblDireccion"
        Me.lblDireccion.Size = New System.Drawing.Size(60, 13)
        Me.lblDireccion.TabIndex = 4
        Me.lblDireccion.Text = "Dirección"
        '
        'ulbDescPais
        '
        Me.TryDataBinding(Me.ulbDescPais, New System.Windows.Forms.Binding("Text", Me.advIDPais, "DescPais", True))
        Me.ulbDescPais.Location = New System.Drawing.Point(685, 24)
        Me.ulbDescPais.Name = "ulbDescPais"
        Me.ulbDescPais.Size = New System.Drawing.Size(93, 23)
        Me.ulbDescPais.TabIndex = 2
        '
        'advIDPais
        '
        Me.TryDataBinding(Me.advIDPais, New System.Windows.Forms.Binding("Text", Me, "IDPais", True))
        Me.advIDPais.DisabledBackColor = System.Drawing.Color.White
        Me.advIDPais.EntityName = "Pais"
        Me.advIDPais.Location = New System.Drawing.Point(615, 24)
        Me.advIDPais.Name = "advIDPais"
        Me.advIDPais.PrimaryDataFields = "IDPais"
        Me.advIDPais.SecondaryDataFields = "IDPais"
        Me.advIDPais.Size = New System.Drawing.Size(66, 23)
        Me.advIDPais.TabIndex = 0
        '
        'lblPais
        '
        Me.lblPais.Location = New System.Drawing.Point(551, 29)
        Me.lblPais.Name = "lblPais"
        Me.lblPais.Size = New System.Drawing.Size(30, 13)
        Me.lblPais.TabIndex = 1
        Me.lblPais.Text = "País"
        '
        'chbExterno
        '
        Me.TryDataBinding(Me.chbExterno, New System.Windows.Forms.Binding("BindableValue", Me, "Externo", True))
        Me.chbExterno.Location = New System.Drawing.Point(687, 156)
        Me.chbExterno.Name = "chbExterno"
        Me.chbExterno.Size = New System.Drawing.Size(98, 15)
        Me.chbExterno.TabIndex = 8
        Me.chbExterno.Text = "Externo"
        '
        'clbFechaAlta
        '
        Me.TryDataBinding(Me.clbFechaAlta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAlta", True))
        Me.clbFechaAlta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaAlta.Location = New System.Drawing.Point(687, 7)
        Me.clbFechaAlta.Name = "clbFechaAlta"
        Me.clbFechaAlta.Size = New System.Drawing.Size(107, 21)
        Me.clbFechaAlta.TabIndex = 6
        '
        'lblFechaAlta
        '
        Me.lblFechaAlta.Location = New System.Drawing.Point(620, 11)
        Me.lblFechaAlta.Name = "lblFechaAlta"
        Me.lblFechaAlta.Size = New System.Drawing.Size(66, 13)
        Me.lblFechaAlta.TabIndex = 7
        Me.lblFechaAlta.Text = "Fecha Alta"
        '
        'txtApellidos
        '
        Me.TryDataBinding(Me.txtApellidos, New System.Windows.Forms.Binding("Text", Me, "Apellidos", True))
        Me.txtApellidos.DisabledBackColor = System.Drawing.Color.White
        Me.txtApellidos.Location = New System.Drawing.Point(428, 7)
        Me.txtApellidos.Name = "txtApellidos"
        Me.txtApellidos.Size = New System.Drawing.Size(187, 21)
        Me.txtApellidos.TabIndex = 4
        '
        'lblApellidos
        '
        Me.lblApellidos.Location = New System.Drawing.Point(365, 11)
        Me.lblApellidos.Name = "lblApellidos"
        Me.lblApellidos.Size = New System.Drawing.Size(58, 13)
        Me.lblApellidos.TabIndex = 5
        Me.lblApellidos.Text = "Apellidos"
        '
        'txtNombre
        '
        Me.TryDataBinding(Me.txtNombre, New System.Windows.Forms.Binding("Text", Me, "Nombre", True))
        Me.txtNombre.DisabledBackColor = System.Drawing.Color.White
        Me.txtNombre.Location = New System.Drawing.Point(236, 7)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(121, 21)
        Me.txtNombre.TabIndex = 2
        '
        'lblNombre
        '
        Me.lblNombre.Location = New System.Drawing.Point(179, 11)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(52, 13)
        Me.lblNombre.TabIndex = 3
        Me.lblNombre.Text = "Nombre"
        '
        'txtIDoperario
        '
        Me.TryDataBinding(Me.txtIDoperario, New System.Windows.Forms.Binding("Text", Me, "IDoperario", True))
        Me.txtIDoperario.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDoperario.Location = New System.Drawing.Point(68, 7)
        Me.txtIDoperario.Name = "txtIDoperario"
        Me.txtIDoperario.Size = New System.Drawing.Size(106, 21)
        Me.txtIDoperario.TabIndex = 0
        '
        'lbOperario
        '
        Me.lbOperario.Location = New System.Drawing.Point(6, 11)
        Me.lbOperario.Name = "lbOperario"
        Me.lbOperario.Size = New System.Drawing.Size(57, 13)
        Me.lbOperario.TabIndex = 1
        Me.lbOperario.Text = "Operario"
        '
        'pnlObservaciones
        '
        Me.pnlObservaciones.Controls.Add(Me.tbVendedores)
        Me.pnlObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlObservaciones.Location = New System.Drawing.Point(0, 262)
        Me.pnlObservaciones.Name = "pnlObservaciones"
        Me.pnlObservaciones.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.pnlObservaciones.Size = New System.Drawing.Size(799, 191)
        Me.pnlObservaciones.TabIndex = 1
        '
        'tbVendedores
        '
        Me.tbVendedores.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.tbVendedores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbVendedores.Location = New System.Drawing.Point(5, 0)
        Me.tbVendedores.Name = "tbVendedores"
        Me.tbVendedores.Size = New System.Drawing.Size(789, 186)
        Me.tbVendedores.TabIndex = 2
        Me.tbVendedores.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UITbObservaciones})
        Me.tbVendedores.UseThemes = True
        '
        'UITbObservaciones
        '
        Me.UITbObservaciones.Controls.Add(Me.txtTexto)
        Me.UITbObservaciones.Key = "Observaciones"
        Me.UITbObservaciones.Location = New System.Drawing.Point(1, 21)
        Me.UITbObservaciones.Name = "UITbObservaciones"
        Me.UITbObservaciones.Size = New System.Drawing.Size(787, 164)
        Me.UITbObservaciones.TabStop = True
        Me.UITbObservaciones.Text = "Observaciones"
        '
        'txtTexto
        '
        Me.TryDataBinding(Me.txtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.txtTexto.DisabledBackColor = System.Drawing.Color.White
        Me.txtTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTexto.Location = New System.Drawing.Point(0, 0)
        Me.txtTexto.Multiline = True
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Size = New System.Drawing.Size(787, 164)
        Me.txtTexto.TabIndex = 1
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'MntoVendedor
        '
        Me.AllowNewCommand = False
        Me.ClientSize = New System.Drawing.Size(807, 526)
        Me.EntityName = "Operario"
        Me.Name = "MntoVendedor"
        Me.NavigationFields = "IDOperario"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtIDoperario})
        Me.ViewName = "vMntoCRMVendedor"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.cmbIDUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraDatosContacto.ResumeLayout(False)
        Me.FraDatosContacto.PerformLayout()
        Me.pnlObservaciones.ResumeLayout(False)
        CType(Me.tbVendedores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbVendedores.ResumeLayout(False)
        Me.UITbObservaciones.ResumeLayout(False)
        Me.UITbObservaciones.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtApellidos As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblApellidos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNombre As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblNombre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDoperario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lbOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaAlta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaAlta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents chbExterno As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents FraDatosContacto As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtDireccion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDireccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbDescPais As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDPais As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblPais As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtEmail As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblEmail As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtFax As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFax As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTelefono As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTelefono As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advPoblacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCodPostal As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCodPostal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbIDUsuario As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblIDUsuario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbDescDepartamento As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDDepartamento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDepartamento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTexto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents UITbObservaciones As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ULblDescContadorFacturas As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblDescContadorTickets As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvContadorFacturas As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblContadorFacturas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvContadorTickets As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblContadorTickets As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents pnlObservaciones As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents tbVendedores As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
End Class
