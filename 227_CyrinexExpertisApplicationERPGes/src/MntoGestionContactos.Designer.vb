Partial Class MntoGestionContactos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TspLineas As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents jsgCliente As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents jsgOferta As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents jsgObra As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PicFichaOperario As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Clientes As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Ofertas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Obras As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents advIDClienteActual As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDCargo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDPais As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblcadvIDClienteActual As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcadvIDCargo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcadvIDPais As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcbxFechaAltaCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaAltaCliente As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lbladvIDClienteActual As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbltxtIDPersonaContacto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDPersonaContacto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtComentarios As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lbladvIDCargo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbltxtEmail As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtEmail As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lbltxtFax As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtFax As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lbltxtTelefono As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTelefono As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lbladvIDPais As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbltxtProvincia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lbltxtPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lbltxtCodPostal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCodPostal As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lbltxtDireccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDireccion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lbltxtApellidos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtApellidos As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtNombre As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblcbxFechaNacimiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaNacimiento As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblcboSexo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboSexo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lbltxtNombre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbltxtComentarios As Cyrinex.Expertis.Engine.UI.Label

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim grdEX As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim grdEX2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim grdEX3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim grdEX4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.TspLineas = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.Clientes = New Janus.Windows.UI.Tab.UITabPage()
        Me.jsgCliente = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.Ofertas = New Janus.Windows.UI.Tab.UITabPage()
        Me.jsgOferta = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.Obras = New Janus.Windows.UI.Tab.UITabPage()
        Me.jsgObra = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.PicFichaOperario = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lbltxtComentarios = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lbltxtNombre = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcbxFechaAltaCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaAltaCliente = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lbladvIDClienteActual = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcadvIDClienteActual = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.advIDClienteActual = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lbltxtIDPersonaContacto = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtIDPersonaContacto = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtComentarios = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lbladvIDCargo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcadvIDCargo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.advIDCargo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lbltxtEmail = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtEmail = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lbltxtFax = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtFax = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lbltxtTelefono = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTelefono = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lbladvIDPais = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcadvIDPais = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.advIDPais = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lbltxtProvincia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lbltxtPoblacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lbltxtCodPostal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtCodPostal = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lbltxtDireccion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lbltxtApellidos = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtApellidos = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtNombre = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblcbxFechaNacimiento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaNacimiento = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblcboSexo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboSexo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        MainPanel.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TspLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TspLineas.SuspendLayout()
        Me.Clientes.SuspendLayout()
        CType(Me.jsgCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Ofertas.SuspendLayout()
        CType(Me.jsgOferta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Obras.SuspendLayout()
        CType(Me.jsgObra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PicFichaOperario.SuspendLayout()
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TspLineas)
        Me.MainPanel.Controls.Add(Me.PicFichaOperario)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(688, 409)
        '
        'ToolBar
        '
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(673, 42)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(696, 24)
        '
        'TspLineas
        '
        Me.TspLineas.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TspLineas.Controls.Add(Me.Clientes)
        Me.TspLineas.Controls.Add(Me.Ofertas)
        Me.TspLineas.Controls.Add(Me.Obras)
        Me.TspLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TspLineas.Location = New System.Drawing.Point(0, 268)
        Me.TspLineas.Name = "TspLineas"
        Me.TspLineas.Size = New System.Drawing.Size(688, 141)
        Me.TspLineas.TabIndex = 0
        Me.TspLineas.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.Clientes, Me.Ofertas, Me.Obras})
        Me.TspLineas.Text = "Obras"
        Me.TspLineas.UseThemes = True
        '
        'Clientes
        '
        Me.Clientes.Controls.Add(Me.jsgCliente)
        Me.Clientes.Key = "Clientes"
        Me.Clientes.Location = New System.Drawing.Point(1, 22)
        Me.Clientes.Name = "Clientes"
        Me.Clientes.Size = New System.Drawing.Size(686, 118)
        Me.Clientes.TabIndex = 0
        Me.Clientes.Text = "Clientes"
        '
        'jsgCliente
        '
        Me.jsgCliente.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jsgCliente.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jsgCliente.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        grdEX.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
        "<Column0 ID=""IDPersona""><Caption>IDPersona</Caption><DataMember>IDPersona</DataMember><Key>IDPersona</Key><Position>0</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column0>" & _
        "<Column1 ID=""IDCliente""><Caption>Cliente</Caption><DataMember>IDCliente</DataMember><Key>IDCliente</Key><Position>1</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column1>" & _
        "<Column2 ID=""DescCliente""><Caption>Desc. Cliente</Caption><DataMember>DescCliente</DataMember><Key>DescCliente</Key><Position>2</Position><TextAlignment>Near</TextAlignment></Column2>" & _
        "<Column3 ID=""Nombre""><Caption>Nombre</Caption><DataMember>Nombre</DataMember><Key>Nombre</Key><Position>3</Position><TextAlignment>Near</TextAlignment></Column3>" & _
        "<Column4 ID=""Telefono1""><Caption>Telefono1</Caption><DataMember>Telefono1</DataMember><Key>Telefono1</Key><Position>4</Position><TextAlignment>Near</TextAlignment></Column4>" & _
        "<Column5 ID=""Telefono2""><Caption>Telefono2</Caption><DataMember>Telefono2</DataMember><Key>Telefono2</Key><Position>5</Position><TextAlignment>Near</TextAlignment></Column5>" & _
        "<Column6 ID=""Fax""><Caption>Fax</Caption><DataMember>Fax</DataMember><Key>Fax</Key><Position>6</Position><TextAlignment>Near</TextAlignment></Column6>" & _
        "<Column7 ID=""Email""><Caption>Email</Caption><DataMember>Email</DataMember><Key>Email</Key><Position>7</Position><TextAlignment>Near</TextAlignment></Column7>" & _
        "<Column8 ID=""Predeterminada""><Caption>Predeterminada</Caption><ColumnType>CheckBox</ColumnType><DataMember>Predeterminada</DataMember><EditType>CheckBox</EditType><Key>Predeterminada</Key><Position>8</Position><TextAlignment>Near</TextAlignment></Column8>" & _
        "<Column9 ID=""IDCArgo""><Caption>Cargo</Caption><DataMember>IDCArgo</DataMember><Key>IDCArgo</Key><Position>9</Position><TextAlignment>Near</TextAlignment></Column9>" & _
        "<Column10 ID=""IDPersonaContacto""><Caption>IDPersonaContacto</Caption><DataMember>IDPersonaContacto</DataMember><Key>IDPersonaContacto</Key><Position>10</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column10>" & _
        "</Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.jsgCliente.DesignTimeLayout = grdEX
        Me.jsgCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgCliente.EntityName = "ClientePersonaContacto"
        Me.jsgCliente.Location = New System.Drawing.Point(0, 0)
        Me.jsgCliente.Name = "jsgCliente"
        Me.jsgCliente.PrimaryDataFields = "IDPersonaContacto"
        Me.jsgCliente.SecondaryDataFields = "IDPersonaContacto"
        Me.jsgCliente.Size = New System.Drawing.Size(686, 118)
        Me.jsgCliente.TabIndex = 17
        Me.jsgCliente.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jsgCliente.ViewName = "vFrmMntoClientePersonaContacto"
        '
        'Ofertas
        '
        Me.Ofertas.Controls.Add(Me.jsgOferta)
        Me.Ofertas.Key = "Ofertas"
        Me.Ofertas.Location = New System.Drawing.Point(1, 22)
        Me.Ofertas.Name = "Ofertas"
        Me.Ofertas.Size = New System.Drawing.Size(686, 118)
        Me.Ofertas.TabIndex = 1
        Me.Ofertas.Text = "Ofertas"
        '
        'jsgOferta
        '
        Me.jsgOferta.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jsgOferta.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jsgOferta.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        grdEX2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
        "<Column0 ID=""IdPersona""><Caption>IdPersona</Caption><DataMember>IdPersona</DataMember><Key>IdPersona</Key><Position>0</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column0>" & _
        "<Column1 ID=""IdPresup""><Caption>Oferta</Caption><DataMember>IdPresup</DataMember><Key>IdPresup</Key><Position>1</Position><TextAlignment>Far</TextAlignment><Width>67</Width></Column1>" & _
        "<Column2 ID=""IdCliente""><Caption>Cliente</Caption><DataMember>IdCliente</DataMember><Key>IdCliente</Key><Position>2</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column2>" & _
        "<Column3 ID=""DescCliente""><Caption>Desc. Cliente</Caption><DataMember>DescCliente</DataMember><Key>DescCliente</Key><Position>3</Position><TextAlignment>Near</TextAlignment></Column3>" & _
        "<Column4 ID=""CifCliente""><Caption>CifCliente</Caption><DataMember>CifCliente</DataMember><Key>CifCliente</Key><Position>4</Position><TextAlignment>Near</TextAlignment></Column4>" & _
        "<Column5 ID=""Nombre""><Caption>Nombre</Caption><DataMember>Nombre</DataMember><Key>Nombre</Key><Position>5</Position><TextAlignment>Near</TextAlignment></Column5>" & _
        "<Column6 ID=""Telefono1""><Caption>Telefono1</Caption><DataMember>Telefono1</DataMember><Key>Telefono1</Key><Position>6</Position><TextAlignment>Near</TextAlignment></Column6>" & _
        "<Column7 ID=""Telefono2""><Caption>Telefono2</Caption><DataMember>Telefono2</DataMember><Key>Telefono2</Key><Position>7</Position><TextAlignment>Near</TextAlignment></Column7>" & _
        "<Column8 ID=""Fax""><Caption>Fax</Caption><DataMember>Fax</DataMember><Key>Fax</Key><Position>8</Position><TextAlignment>Near</TextAlignment></Column8>" & _
        "<Column9 ID=""Email""><Caption>Email</Caption><DataMember>Email</DataMember><Key>Email</Key><Position>9</Position><TextAlignment>Near</TextAlignment></Column9>" & _
        "<Column10 ID=""Predeterminada""><Caption>Predeterminada</Caption><ColumnType>CheckBox</ColumnType><DataMember>Predeterminada</DataMember><EditType>CheckBox</EditType><Key>Predeterminada</Key><Position>10</Position><TextAlignment>Near</TextAlignment></Column10>" & _
        "<Column11 ID=""IdCargo""><Caption>Cargo</Caption><DataMember>IdCargo</DataMember><Key>IdCargo</Key><Position>11</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column11>" & _
        "<Column12 ID=""IDPersonaContacto""><Caption>IDPersonaContacto</Caption><DataMember>IDPersonaContacto</DataMember><Key>IDPersonaContacto</Key><Position>12</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column12>" & _
        "</Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.jsgOferta.DesignTimeLayout = grdEX2
        Me.jsgOferta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgOferta.EntityName = "ObraPresupContactos"
        Me.jsgOferta.Location = New System.Drawing.Point(0, 0)
        Me.jsgOferta.Name = "jsgOferta"
        Me.jsgOferta.PrimaryDataFields = "IDPersonaContacto"
        Me.jsgOferta.SecondaryDataFields = "IDPersonaContacto"
        Me.jsgOferta.Size = New System.Drawing.Size(686, 118)
        Me.jsgOferta.TabIndex = 20
        Me.jsgOferta.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jsgOferta.ViewName = "vFrmMntoObraPresupContactos"
        '
        'Obras
        '
        Me.Obras.Controls.Add(Me.jsgObra)
        Me.Obras.Key = "Obras"
        Me.Obras.Location = New System.Drawing.Point(1, 22)
        Me.Obras.Name = "Obras"
        Me.Obras.Size = New System.Drawing.Size(686, 118)
        Me.Obras.TabIndex = 2
        Me.Obras.Text = "Obras"
        '
        'jsgObra
        '
        Me.jsgObra.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jsgObra.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jsgObra.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        grdEX3.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
        "<Column0 ID=""IdPersona""><Caption>IdPersona</Caption><DataMember>IdPersona</DataMember><Key>IdPersona</Key><Position>0</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column0>" & _
        "<Column1 ID=""IdObra""><Caption>Obra</Caption><DataMember>IdObra</DataMember><Key>IdObra</Key><Position>1</Position><TextAlignment>Far</TextAlignment><Width>67</Width></Column1>" & _
        "<Column2 ID=""IdCliente""><Caption>Cliente</Caption><DataMember>IdCliente</DataMember><Key>IdCliente</Key><Position>2</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column2>" & _
        "<Column3 ID=""DescCliente""><Caption>Desc. Cliente</Caption><DataMember>DescCliente</DataMember><Key>DescCliente</Key><Position>3</Position><TextAlignment>Near</TextAlignment></Column3>" & _
        "<Column4 ID=""CifCliente""><Caption>CifCliente</Caption><DataMember>CifCliente</DataMember><Key>CifCliente</Key><Position>4</Position><TextAlignment>Near</TextAlignment></Column4>" & _
        "<Column5 ID=""Nombre""><Caption>Nombre</Caption><DataMember>Nombre</DataMember><Key>Nombre</Key><Position>5</Position><TextAlignment>Near</TextAlignment></Column5>" & _
        "<Column6 ID=""Telefono1""><Caption>Telefono1</Caption><DataMember>Telefono1</DataMember><Key>Telefono1</Key><Position>6</Position><TextAlignment>Near</TextAlignment></Column6>" & _
        "<Column7 ID=""Telefono2""><Caption>Telefono2</Caption><DataMember>Telefono2</DataMember><Key>Telefono2</Key><Position>7</Position><TextAlignment>Near</TextAlignment></Column7>" & _
        "<Column8 ID=""Fax""><Caption>Fax</Caption><DataMember>Fax</DataMember><Key>Fax</Key><Position>8</Position><TextAlignment>Near</TextAlignment></Column8>" & _
        "<Column9 ID=""Email""><Caption>Email</Caption><DataMember>Email</DataMember><Key>Email</Key><Position>9</Position><TextAlignment>Near</TextAlignment></Column9>" & _
        "<Column10 ID=""Predeterminada""><Caption>Predeterminada</Caption><ColumnType>CheckBox</ColumnType><DataMember>Predeterminada</DataMember><EditType>CheckBox</EditType><Key>Predeterminada</Key><Position>10</Position><TextAlignment>Near</TextAlignment></Column10>" & _
        "<Column11 ID=""IdCargo""><Caption>Cargo</Caption><DataMember>IdCargo</DataMember><Key>IdCargo</Key><Position>11</Position><TextAlignment>Near</TextAlignment></Column11>" & _
        "<Column12 ID=""IDPersonaContacto""><Caption>IDPersonaContacto</Caption><DataMember>IDPersonaContacto</DataMember><Key>IDPersonaContacto</Key><Position>12</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column12>" & _
        "</Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.jsgObra.DesignTimeLayout = grdEX3
        Me.jsgObra.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgObra.EntityName = "ObraPersonaContacto"
        Me.jsgObra.Location = New System.Drawing.Point(0, 0)
        Me.jsgObra.Name = "jsgObra"
        Me.jsgObra.PrimaryDataFields = "IDPersonaContacto"
        Me.jsgObra.SecondaryDataFields = "IDPersonaContacto"
        Me.jsgObra.Size = New System.Drawing.Size(686, 118)
        Me.jsgObra.TabIndex = 22
        Me.jsgObra.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jsgObra.ViewName = "vFrmMntoObraPersonaContacto"
        '
        'PicFichaOperario
        '
        Me.PicFichaOperario.Controls.Add(Me.lbltxtComentarios)
        Me.PicFichaOperario.Controls.Add(Me.lbltxtNombre)
        Me.PicFichaOperario.Controls.Add(Me.lblcbxFechaAltaCliente)
        Me.PicFichaOperario.Controls.Add(Me.cbxFechaAltaCliente)
        Me.PicFichaOperario.Controls.Add(Me.lbladvIDClienteActual)
        Me.PicFichaOperario.Controls.Add(Me.lblcadvIDClienteActual)
        Me.PicFichaOperario.Controls.Add(Me.advIDClienteActual)
        Me.PicFichaOperario.Controls.Add(Me.lbltxtIDPersonaContacto)
        Me.PicFichaOperario.Controls.Add(Me.txtIDPersonaContacto)
        Me.PicFichaOperario.Controls.Add(Me.txtComentarios)
        Me.PicFichaOperario.Controls.Add(Me.lbladvIDCargo)
        Me.PicFichaOperario.Controls.Add(Me.lblcadvIDCargo)
        Me.PicFichaOperario.Controls.Add(Me.advIDCargo)
        Me.PicFichaOperario.Controls.Add(Me.lbltxtEmail)
        Me.PicFichaOperario.Controls.Add(Me.txtEmail)
        Me.PicFichaOperario.Controls.Add(Me.lbltxtFax)
        Me.PicFichaOperario.Controls.Add(Me.txtFax)
        Me.PicFichaOperario.Controls.Add(Me.lbltxtTelefono)
        Me.PicFichaOperario.Controls.Add(Me.txtTelefono)
        Me.PicFichaOperario.Controls.Add(Me.lbladvIDPais)
        Me.PicFichaOperario.Controls.Add(Me.lblcadvIDPais)
        Me.PicFichaOperario.Controls.Add(Me.advIDPais)
        Me.PicFichaOperario.Controls.Add(Me.lbltxtProvincia)
        Me.PicFichaOperario.Controls.Add(Me.txtProvincia)
        Me.PicFichaOperario.Controls.Add(Me.lbltxtPoblacion)
        Me.PicFichaOperario.Controls.Add(Me.txtPoblacion)
        Me.PicFichaOperario.Controls.Add(Me.lbltxtCodPostal)
        Me.PicFichaOperario.Controls.Add(Me.txtCodPostal)
        Me.PicFichaOperario.Controls.Add(Me.lbltxtDireccion)
        Me.PicFichaOperario.Controls.Add(Me.txtDireccion)
        Me.PicFichaOperario.Controls.Add(Me.lbltxtApellidos)
        Me.PicFichaOperario.Controls.Add(Me.txtApellidos)
        Me.PicFichaOperario.Controls.Add(Me.txtNombre)
        Me.PicFichaOperario.Controls.Add(Me.lblcbxFechaNacimiento)
        Me.PicFichaOperario.Controls.Add(Me.cbxFechaNacimiento)
        Me.PicFichaOperario.Controls.Add(Me.lblcboSexo)
        Me.PicFichaOperario.Controls.Add(Me.cboSexo)
        Me.PicFichaOperario.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicFichaOperario.Location = New System.Drawing.Point(0, 0)
        Me.PicFichaOperario.Name = "PicFichaOperario"
        Me.PicFichaOperario.Size = New System.Drawing.Size(688, 268)
        Me.PicFichaOperario.TabIndex = 1
        '
        'lbltxtComentarios
        '
        Me.lbltxtComentarios.Location = New System.Drawing.Point(4, 181)
        Me.lbltxtComentarios.Name = "lbltxtComentarios"
        Me.lbltxtComentarios.Size = New System.Drawing.Size(76, 17)
        Me.lbltxtComentarios.TabIndex = 34
        Me.lbltxtComentarios.Text = "Comentarios"
        '
        'lbltxtNombre
        '
        Me.lbltxtNombre.Location = New System.Drawing.Point(4, 2)
        Me.lbltxtNombre.Name = "lbltxtNombre"
        Me.lbltxtNombre.Size = New System.Drawing.Size(49, 17)
        Me.lbltxtNombre.TabIndex = 33
        Me.lbltxtNombre.Text = "Nombre"
        '
        'lblcbxFechaAltaCliente
        '
        Me.lblcbxFechaAltaCliente.Location = New System.Drawing.Point(489, 158)
        Me.lblcbxFechaAltaCliente.Name = "lblcbxFechaAltaCliente"
        Me.lblcbxFechaAltaCliente.Size = New System.Drawing.Size(84, 17)
        Me.lblcbxFechaAltaCliente.TabIndex = 0
        Me.lblcbxFechaAltaCliente.Text = "F. Alta Cliente"
        '
        'cbxFechaAltaCliente
        '
        Me.TryDataBinding(Me.cbxFechaAltaCliente, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAltaCliente"))
        Me.cbxFechaAltaCliente.Location = New System.Drawing.Point(584, 158)
        Me.cbxFechaAltaCliente.Name = "cbxFechaAltaCliente"
        Me.cbxFechaAltaCliente.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaAltaCliente.TabIndex = 13
        '
        'lbladvIDClienteActual
        '
        Me.lbladvIDClienteActual.Location = New System.Drawing.Point(4, 158)
        Me.lbladvIDClienteActual.Name = "lbladvIDClienteActual"
        Me.lbladvIDClienteActual.Size = New System.Drawing.Size(83, 17)
        Me.lbladvIDClienteActual.TabIndex = 14
        Me.lbladvIDClienteActual.Text = "Cliente Actual"
        '
        'lblcadvIDClienteActual
        '
        Me.TryDataBinding(Me.lblcadvIDClienteActual, New System.Windows.Forms.Binding("Text", Me.advIDClienteActual, "DescCliente"))
        Me.lblcadvIDClienteActual.Location = New System.Drawing.Point(156, 158)
        Me.lblcadvIDClienteActual.Name = "lblcadvIDClienteActual"
        Me.lblcadvIDClienteActual.Size = New System.Drawing.Size(326, 21)
        Me.lblcadvIDClienteActual.TabIndex = 15
        '
        'advIDClienteActual
        '
        Me.advIDClienteActual.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCliente", Me.lblcadvIDClienteActual)})
        Me.TryDataBinding(Me.advIDClienteActual, New System.Windows.Forms.Binding("Text", Me, "IDClienteActual"))
        Me.advIDClienteActual.EntityName = "Cliente"
        Me.advIDClienteActual.Location = New System.Drawing.Point(88, 158)
        Me.advIDClienteActual.Name = "advIDClienteActual"
        Me.advIDClienteActual.PrimaryDataFields = "IDClienteActual"
        Me.advIDClienteActual.SecondaryDataFields = "IDCliente"
        Me.advIDClienteActual.Size = New System.Drawing.Size(67, 21)
        Me.advIDClienteActual.TabIndex = 12
        '
        'lbltxtIDPersonaContacto
        '
        Me.lbltxtIDPersonaContacto.Location = New System.Drawing.Point(503, 24)
        Me.lbltxtIDPersonaContacto.Name = "lbltxtIDPersonaContacto"
        Me.lbltxtIDPersonaContacto.Size = New System.Drawing.Size(84, 17)
        Me.lbltxtIDPersonaContacto.TabIndex = 16
        Me.lbltxtIDPersonaContacto.Text = "Persona Cont."
        Me.lbltxtIDPersonaContacto.Visible = False
        '
        'txtIDPersonaContacto
        '
        Me.TryDataBinding(Me.txtIDPersonaContacto, New System.Windows.Forms.Binding("Text", Me, "IDPersonaContacto"))
        Me.txtIDPersonaContacto.Location = New System.Drawing.Point(588, 24)
        Me.txtIDPersonaContacto.Name = "txtIDPersonaContacto"
        Me.txtIDPersonaContacto.Size = New System.Drawing.Size(92, 21)
        Me.txtIDPersonaContacto.TabIndex = 15
        Me.txtIDPersonaContacto.Visible = False
        '
        'txtComentarios
        '
        Me.TryDataBinding(Me.txtComentarios, New System.Windows.Forms.Binding("Text", Me, "Comentarios"))
        Me.txtComentarios.Location = New System.Drawing.Point(88, 181)
        Me.txtComentarios.Multiline = True
        Me.txtComentarios.Name = "txtComentarios"
        Me.txtComentarios.Size = New System.Drawing.Size(592, 84)
        Me.txtComentarios.TabIndex = 14
        '
        'lbladvIDCargo
        '
        Me.lbladvIDCargo.Location = New System.Drawing.Point(4, 136)
        Me.lbladvIDCargo.Name = "lbladvIDCargo"
        Me.lbladvIDCargo.Size = New System.Drawing.Size(38, 17)
        Me.lbladvIDCargo.TabIndex = 18
        Me.lbladvIDCargo.Text = "Cargo"
        '
        'lblcadvIDCargo
        '
        Me.TryDataBinding(Me.lblcadvIDCargo, New System.Windows.Forms.Binding("Text", Me.advIDCargo, "DescCargo"))
        Me.lblcadvIDCargo.Location = New System.Drawing.Point(156, 136)
        Me.lblcadvIDCargo.Name = "lblcadvIDCargo"
        Me.lblcadvIDCargo.Size = New System.Drawing.Size(326, 21)
        Me.lblcadvIDCargo.TabIndex = 19
        '
        'advIDCargo
        '
        Me.advIDCargo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCargo", Me.lblcadvIDCargo)})
        Me.TryDataBinding(Me.advIDCargo, New System.Windows.Forms.Binding("Text", Me, "IDCargo"))
        Me.advIDCargo.EntityName = "Cargo"
        Me.advIDCargo.Location = New System.Drawing.Point(88, 136)
        Me.advIDCargo.Name = "advIDCargo"
        Me.advIDCargo.PrimaryDataFields = "IDCargo"
        Me.advIDCargo.SecondaryDataFields = "IDCargo"
        Me.advIDCargo.Size = New System.Drawing.Size(67, 21)
        Me.advIDCargo.TabIndex = 11
        '
        'lbltxtEmail
        '
        Me.lbltxtEmail.Location = New System.Drawing.Point(363, 113)
        Me.lbltxtEmail.Name = "lbltxtEmail"
        Me.lbltxtEmail.Size = New System.Drawing.Size(35, 17)
        Me.lbltxtEmail.TabIndex = 20
        Me.lbltxtEmail.Tag = "IdRec=4416;"
        Me.lbltxtEmail.Text = "Email"
        '
        'txtEmail
        '
        Me.TryDataBinding(Me.txtEmail, New System.Windows.Forms.Binding("Text", Me, "EmailPersonal"))
        Me.txtEmail.Location = New System.Drawing.Point(401, 113)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(279, 21)
        Me.txtEmail.TabIndex = 10
        '
        'lbltxtFax
        '
        Me.lbltxtFax.Location = New System.Drawing.Point(200, 113)
        Me.lbltxtFax.Name = "lbltxtFax"
        Me.lbltxtFax.Size = New System.Drawing.Size(24, 17)
        Me.lbltxtFax.TabIndex = 21
        Me.lbltxtFax.Tag = "IdRec=4415;"
        Me.lbltxtFax.Text = "Fax"
        '
        'txtFax
        '
        Me.TryDataBinding(Me.txtFax, New System.Windows.Forms.Binding("Text", Me, "FaxPersonal"))
        Me.txtFax.Location = New System.Drawing.Point(227, 113)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(120, 21)
        Me.txtFax.TabIndex = 9
        '
        'lbltxtTelefono
        '
        Me.lbltxtTelefono.Location = New System.Drawing.Point(4, 113)
        Me.lbltxtTelefono.Name = "lbltxtTelefono"
        Me.lbltxtTelefono.Size = New System.Drawing.Size(53, 17)
        Me.lbltxtTelefono.TabIndex = 22
        Me.lbltxtTelefono.Tag = "IdRec=4411;"
        Me.lbltxtTelefono.Text = "Telefono"
        '
        'txtTelefono
        '
        Me.TryDataBinding(Me.txtTelefono, New System.Windows.Forms.Binding("Text", Me, "TelefonoPersonal"))
        Me.txtTelefono.Location = New System.Drawing.Point(88, 113)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(96, 21)
        Me.txtTelefono.TabIndex = 8
        '
        'lbladvIDPais
        '
        Me.lbladvIDPais.Location = New System.Drawing.Point(4, 91)
        Me.lbladvIDPais.Name = "lbladvIDPais"
        Me.lbladvIDPais.Size = New System.Drawing.Size(27, 17)
        Me.lbladvIDPais.TabIndex = 23
        Me.lbladvIDPais.Text = "País"
        '
        'lblcadvIDPais
        '
        Me.TryDataBinding(Me.lblcadvIDPais, New System.Windows.Forms.Binding("Text", Me.advIDPais, "DescPais"))
        Me.lblcadvIDPais.Location = New System.Drawing.Point(157, 91)
        Me.lblcadvIDPais.Name = "lblcadvIDPais"
        Me.lblcadvIDPais.Size = New System.Drawing.Size(319, 20)
        Me.lblcadvIDPais.TabIndex = 24
        '
        'advIDPais
        '
        Me.advIDPais.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescPais", Me.lblcadvIDPais)})
        Me.TryDataBinding(Me.advIDPais, New System.Windows.Forms.Binding("Text", Me, "IDPais"))
        Me.advIDPais.EntityName = "Pais"
        Me.advIDPais.Location = New System.Drawing.Point(88, 91)
        Me.advIDPais.Name = "advIDPais"
        Me.advIDPais.PrimaryDataFields = "IDPais"
        Me.advIDPais.SecondaryDataFields = "IDPais"
        Me.advIDPais.Size = New System.Drawing.Size(67, 21)
        Me.advIDPais.TabIndex = 7
        '
        'lbltxtProvincia
        '
        Me.lbltxtProvincia.Location = New System.Drawing.Point(489, 69)
        Me.lbltxtProvincia.Name = "lbltxtProvincia"
        Me.lbltxtProvincia.Size = New System.Drawing.Size(56, 17)
        Me.lbltxtProvincia.TabIndex = 25
        Me.lbltxtProvincia.Tag = "IdRec=4412;"
        Me.lbltxtProvincia.Text = "Provincia"
        '
        'txtProvincia
        '
        Me.TryDataBinding(Me.txtProvincia, New System.Windows.Forms.Binding("Text", Me, "Provincia"))
        Me.txtProvincia.Location = New System.Drawing.Point(550, 69)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(130, 21)
        Me.txtProvincia.TabIndex = 6
        '
        'lbltxtPoblacion
        '
        Me.lbltxtPoblacion.Location = New System.Drawing.Point(155, 69)
        Me.lbltxtPoblacion.Name = "lbltxtPoblacion"
        Me.lbltxtPoblacion.Size = New System.Drawing.Size(58, 17)
        Me.lbltxtPoblacion.TabIndex = 26
        Me.lbltxtPoblacion.Tag = "IdRec=4413;"
        Me.lbltxtPoblacion.Text = "Población"
        '
        'txtPoblacion
        '
        Me.TryDataBinding(Me.txtPoblacion, New System.Windows.Forms.Binding("Text", Me, "Poblacion"))
        Me.txtPoblacion.Location = New System.Drawing.Point(216, 69)
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.Size = New System.Drawing.Size(263, 21)
        Me.txtPoblacion.TabIndex = 5
        '
        'lbltxtCodPostal
        '
        Me.lbltxtCodPostal.Location = New System.Drawing.Point(4, 69)
        Me.lbltxtCodPostal.Name = "lbltxtCodPostal"
        Me.lbltxtCodPostal.Size = New System.Drawing.Size(31, 17)
        Me.lbltxtCodPostal.TabIndex = 27
        Me.lbltxtCodPostal.Tag = "IdRec=6124;"
        Me.lbltxtCodPostal.Text = "C. P."
        '
        'txtCodPostal
        '
        Me.TryDataBinding(Me.txtCodPostal, New System.Windows.Forms.Binding("Text", Me, "CodPostal"))
        Me.txtCodPostal.Location = New System.Drawing.Point(88, 69)
        Me.txtCodPostal.Name = "txtCodPostal"
        Me.txtCodPostal.Size = New System.Drawing.Size(67, 21)
        Me.txtCodPostal.TabIndex = 4
        '
        'lbltxtDireccion
        '
        Me.lbltxtDireccion.Location = New System.Drawing.Point(4, 47)
        Me.lbltxtDireccion.Name = "lbltxtDireccion"
        Me.lbltxtDireccion.Size = New System.Drawing.Size(57, 17)
        Me.lbltxtDireccion.TabIndex = 28
        Me.lbltxtDireccion.Tag = "IdRec=4410;"
        Me.lbltxtDireccion.Text = "Dirección"
        '
        'txtDireccion
        '
        Me.TryDataBinding(Me.txtDireccion, New System.Windows.Forms.Binding("Text", Me, "Direccion"))
        Me.txtDireccion.Location = New System.Drawing.Point(88, 47)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(592, 21)
        Me.txtDireccion.TabIndex = 3
        '
        'lbltxtApellidos
        '
        Me.lbltxtApellidos.Location = New System.Drawing.Point(277, 24)
        Me.lbltxtApellidos.Name = "lbltxtApellidos"
        Me.lbltxtApellidos.Size = New System.Drawing.Size(55, 17)
        Me.lbltxtApellidos.TabIndex = 29
        Me.lbltxtApellidos.Text = "Apellidos"
        Me.lbltxtApellidos.Visible = False
        '
        'txtApellidos
        '
        Me.TryDataBinding(Me.txtApellidos, New System.Windows.Forms.Binding("Text", Me, "Apellidos"))
        Me.txtApellidos.Location = New System.Drawing.Point(351, 24)
        Me.txtApellidos.Name = "txtApellidos"
        Me.txtApellidos.Size = New System.Drawing.Size(137, 21)
        Me.txtApellidos.TabIndex = 16
        Me.txtApellidos.Visible = False
        '
        'txtNombre
        '
        Me.TryDataBinding(Me.txtNombre, New System.Windows.Forms.Binding("Text", Me, "Nombre"))
        Me.txtNombre.Location = New System.Drawing.Point(88, 2)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(592, 21)
        Me.txtNombre.TabIndex = 0
        '
        'lblcbxFechaNacimiento
        '
        Me.lblcbxFechaNacimiento.Location = New System.Drawing.Point(4, 24)
        Me.lblcbxFechaNacimiento.Name = "lblcbxFechaNacimiento"
        Me.lblcbxFechaNacimiento.Size = New System.Drawing.Size(82, 17)
        Me.lblcbxFechaNacimiento.TabIndex = 31
        Me.lblcbxFechaNacimiento.Text = "F. Nacimiento"
        '
        'cbxFechaNacimiento
        '
        Me.TryDataBinding(Me.cbxFechaNacimiento, New System.Windows.Forms.Binding("BindableValue", Me, "FechaNacimiento"))
        Me.cbxFechaNacimiento.Location = New System.Drawing.Point(88, 24)
        Me.cbxFechaNacimiento.Name = "cbxFechaNacimiento"
        Me.cbxFechaNacimiento.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaNacimiento.TabIndex = 1
        '
        'lblcboSexo
        '
        Me.lblcboSexo.Location = New System.Drawing.Point(188, 24)
        Me.lblcboSexo.Name = "lblcboSexo"
        Me.lblcboSexo.Size = New System.Drawing.Size(32, 17)
        Me.lblcboSexo.TabIndex = 32
        Me.lblcboSexo.Text = "Sexo"
        '
        'cboSexo
        '
        Me.TryDataBinding(Me.cboSexo, New System.Windows.Forms.Binding("Text", Me, "Sexo"))
        grdEX4.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable>" & _
        "<RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle>" & _
        "<LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle>" & _
        "<CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle>" & _
        "<GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle>" & _
        "<GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle>" & _
        "<HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle>" & _
        "<PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle>" & _
        "<RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle>" & _
        "<SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle>" & _
        "<SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle>" & _
        "<WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor>" & _
        "<ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle>" & _
        "<AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible>" & _
        "<HideSelection>Highlight</HideSelection><DisplayMember>Value</DisplayMember></GridEXLayoutData>"
        Me.cboSexo.DesignTimeLayout = grdEX4
        Me.cboSexo.DisplayMember = "Value"
        Me.cboSexo.Location = New System.Drawing.Point(224, 24)
        Me.cboSexo.Name = "cboSexo"
        Me.cboSexo.SelectedIndex = -1
        Me.cboSexo.SelectedItem = Nothing
        Me.cboSexo.Size = New System.Drawing.Size(40, 21)
        Me.cboSexo.TabIndex = 2
        Me.cboSexo.Value = Nothing
        '
        'MntoGestionContactos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "PersonaContacto"
        Me.Name = "MntoGestionContactos"
        Me.NavigationFields = "IDPersonaContacto"
        Me.ViewName = "tbMaestroPersonaContacto"
        MainPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TspLineas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TspLineas.ResumeLayout(False)
        Me.Clientes.ResumeLayout(False)
        CType(Me.jsgCliente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Ofertas.ResumeLayout(False)
        CType(Me.jsgOferta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Obras.ResumeLayout(False)
        CType(Me.jsgObra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PicFichaOperario.ResumeLayout(False)

    End Sub

#End Region

End Class
