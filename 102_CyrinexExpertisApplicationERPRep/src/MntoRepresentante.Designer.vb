Partial Class MntoRepresentante
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'REM: Required by the Vb Form Designer
    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout9 As Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout8 As Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout7 As Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout6 As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoRepresentante))
        GridEXLayout2 = New Janus.Windows.GridEX.GridEXLayout
        GridEXLayout9 = New Janus.Windows.GridEX.GridEXLayout
        GridEXLayout8 = New Janus.Windows.GridEX.GridEXLayout
        GridEXLayout7 = New Janus.Windows.GridEX.GridEXLayout
        GridEXLayout6 = New Janus.Windows.GridEX.GridEXLayout
        GridEXLayout3 = New Janus.Windows.GridEX.GridEXLayout
        JanusLayoutReference1 = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblFwiIDProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiEMail = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiIdZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiContacto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiCContable = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiCodigoPostal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiCif = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiTelefono = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiFax = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiIDRepresentante = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIDProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiEMail = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblfwiIVA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiRetencion = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIVA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiRetencion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblcfwiIdZona = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIdZona = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiContacto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiCContable = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiCodigoPostal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiCif = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiTelefono = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiFax = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiDescRepresentante = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiIDRepresentante = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.lblcfwiPais = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiPais = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TabRepresentantes = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
        Me.jngClientesArticulos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage
        Me.jngClientes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPage6 = New Janus.Windows.UI.Tab.UITabPage
        Me.jngZonasArticulos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPage3 = New Janus.Windows.UI.Tab.UITabPage
        Me.jngZonas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPage4 = New Janus.Windows.UI.Tab.UITabPage
        Me.jngTiposFamilias = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Grid2 = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPage5 = New Janus.Windows.UI.Tab.UITabPage
        Me.jngFacturas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.PicCabecera.suspendlayout()
        Me.WLFrame1.SuspendLayout()
        CType(Me.TabRepresentantes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabRepresentantes.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        CType(Me.jngClientesArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage2.SuspendLayout()
        CType(Me.jngClientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage6.SuspendLayout()
        CType(Me.jngZonasArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage3.SuspendLayout()
        CType(Me.jngZonas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage4.SuspendLayout()
        CType(Me.jngTiposFamilias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage5.SuspendLayout()
        CType(Me.jngFacturas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(696, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabRepresentantes)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(688, 436)
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.lblFwiIDProveedor)
        Me.PicCabecera.Controls.Add(Me.lblfwiEMail)
        Me.PicCabecera.Controls.Add(Me.lblfwiIdZona)
        Me.PicCabecera.Controls.Add(Me.lblfwiDireccion)
        Me.PicCabecera.Controls.Add(Me.lblfwiProvincia)
        Me.PicCabecera.Controls.Add(Me.lblfwiPoblacion)
        Me.PicCabecera.Controls.Add(Me.lblfwiContacto)
        Me.PicCabecera.Controls.Add(Me.lblFwiCContable)
        Me.PicCabecera.Controls.Add(Me.lblfwiCodigoPostal)
        Me.PicCabecera.Controls.Add(Me.lblfwiCif)
        Me.PicCabecera.Controls.Add(Me.lblfwiTelefono)
        Me.PicCabecera.Controls.Add(Me.lblfwiFax)
        Me.PicCabecera.Controls.Add(Me.lblfwiIDRepresentante)
        Me.PicCabecera.Controls.Add(Me.lblfwiPais)
        Me.PicCabecera.Controls.Add(Me.lblcFwiIDProveedor)
        Me.PicCabecera.Controls.Add(Me.FwiIDProveedor)
        Me.PicCabecera.Controls.Add(Me.fwiEMail)
        Me.PicCabecera.Controls.Add(Me.WLFrame1)
        Me.PicCabecera.Controls.Add(Me.lblcfwiIdZona)
        Me.PicCabecera.Controls.Add(Me.fwiIdZona)
        Me.PicCabecera.Controls.Add(Me.fwiDireccion)
        Me.PicCabecera.Controls.Add(Me.fwiProvincia)
        Me.PicCabecera.Controls.Add(Me.fwiPoblacion)
        Me.PicCabecera.Controls.Add(Me.fwiContacto)
        Me.PicCabecera.Controls.Add(Me.FwiCContable)
        Me.PicCabecera.Controls.Add(Me.fwiCodigoPostal)
        Me.PicCabecera.Controls.Add(Me.fwiCif)
        Me.PicCabecera.Controls.Add(Me.fwiTelefono)
        Me.PicCabecera.Controls.Add(Me.fwiFax)
        Me.PicCabecera.Controls.Add(Me.fwiDescRepresentante)
        Me.PicCabecera.Controls.Add(Me.fwiIDRepresentante)
        Me.PicCabecera.Controls.Add(Me.lblcfwiPais)
        Me.PicCabecera.Controls.Add(Me.fwiPais)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(688, 208)
        Me.PicCabecera.TabIndex = 44
        '
        'lblFwiIDProveedor
        '
        Me.lblFwiIDProveedor.Location = New System.Drawing.Point(8, 178)
        Me.lblFwiIDProveedor.Name = "lblFwiIDProveedor"
        Me.lblFwiIDProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblFwiIDProveedor.TabIndex = 43
        Me.lblFwiIDProveedor.Text = "Proveedor"
        '
        'lblfwiEMail
        '
        Me.lblfwiEMail.Location = New System.Drawing.Point(8, 154)
        Me.lblfwiEMail.Name = "lblfwiEMail"
        Me.lblfwiEMail.Size = New System.Drawing.Size(41, 13)
        Me.lblfwiEMail.TabIndex = 60
        Me.lblfwiEMail.Text = "E-Mail"
        '
        'lblfwiIdZona
        '
        Me.lblfwiIdZona.Location = New System.Drawing.Point(357, 154)
        Me.lblfwiIdZona.Name = "lblfwiIdZona"
        Me.lblfwiIdZona.Size = New System.Drawing.Size(36, 13)
        Me.lblfwiIdZona.TabIndex = 65
        Me.lblfwiIdZona.Text = "Zona"
        '
        'lblfwiDireccion
        '
        Me.lblfwiDireccion.Location = New System.Drawing.Point(8, 82)
        Me.lblfwiDireccion.Name = "lblfwiDireccion"
        Me.lblfwiDireccion.Size = New System.Drawing.Size(60, 13)
        Me.lblfwiDireccion.TabIndex = 67
        Me.lblfwiDireccion.Text = "Dirección"
        '
        'lblfwiProvincia
        '
        Me.lblfwiProvincia.Location = New System.Drawing.Point(467, 106)
        Me.lblfwiProvincia.Name = "lblfwiProvincia"
        Me.lblfwiProvincia.Size = New System.Drawing.Size(59, 13)
        Me.lblfwiProvincia.TabIndex = 68
        Me.lblfwiProvincia.Text = "Provincia"
        '
        'lblfwiPoblacion
        '
        Me.lblfwiPoblacion.Location = New System.Drawing.Point(8, 106)
        Me.lblfwiPoblacion.Name = "lblfwiPoblacion"
        Me.lblfwiPoblacion.Size = New System.Drawing.Size(61, 13)
        Me.lblfwiPoblacion.TabIndex = 69
        Me.lblfwiPoblacion.Text = "Población"
        '
        'lblfwiContacto
        '
        Me.lblfwiContacto.Location = New System.Drawing.Point(8, 58)
        Me.lblfwiContacto.Name = "lblfwiContacto"
        Me.lblfwiContacto.Size = New System.Drawing.Size(58, 13)
        Me.lblfwiContacto.TabIndex = 70
        Me.lblfwiContacto.Text = "Contacto"
        '
        'lblFwiCContable
        '
        Me.lblFwiCContable.Location = New System.Drawing.Point(314, 34)
        Me.lblFwiCContable.Name = "lblFwiCContable"
        Me.lblFwiCContable.Size = New System.Drawing.Size(71, 13)
        Me.lblFwiCContable.TabIndex = 71
        Me.lblFwiCContable.Text = "C.Contable"
        '
        'lblfwiCodigoPostal
        '
        Me.lblfwiCodigoPostal.Location = New System.Drawing.Point(357, 106)
        Me.lblfwiCodigoPostal.Name = "lblfwiCodigoPostal"
        Me.lblfwiCodigoPostal.Size = New System.Drawing.Size(29, 13)
        Me.lblfwiCodigoPostal.TabIndex = 72
        Me.lblfwiCodigoPostal.Text = "C.P."
        '
        'lblfwiCif
        '
        Me.lblfwiCif.Location = New System.Drawing.Point(8, 34)
        Me.lblfwiCif.Name = "lblfwiCif"
        Me.lblfwiCif.Size = New System.Drawing.Size(41, 13)
        Me.lblfwiCif.TabIndex = 73
        Me.lblfwiCif.Text = "C.I.F. "
        '
        'lblfwiTelefono
        '
        Me.lblfwiTelefono.Location = New System.Drawing.Point(8, 130)
        Me.lblfwiTelefono.Name = "lblfwiTelefono"
        Me.lblfwiTelefono.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiTelefono.TabIndex = 74
        Me.lblfwiTelefono.Text = "Teléfono"
        '
        'lblfwiFax
        '
        Me.lblfwiFax.Location = New System.Drawing.Point(206, 130)
        Me.lblfwiFax.Name = "lblfwiFax"
        Me.lblfwiFax.Size = New System.Drawing.Size(26, 13)
        Me.lblfwiFax.TabIndex = 75
        Me.lblfwiFax.Text = "Fax"
        '
        'lblfwiIDRepresentante
        '
        Me.lblfwiIDRepresentante.Location = New System.Drawing.Point(8, 10)
        Me.lblfwiIDRepresentante.Name = "lblfwiIDRepresentante"
        Me.lblfwiIDRepresentante.Size = New System.Drawing.Size(90, 13)
        Me.lblfwiIDRepresentante.TabIndex = 76
        Me.lblfwiIDRepresentante.Text = "Representante"
        '
        'lblfwiPais
        '
        Me.lblfwiPais.Location = New System.Drawing.Point(357, 130)
        Me.lblfwiPais.Name = "lblfwiPais"
        Me.lblfwiPais.Size = New System.Drawing.Size(30, 13)
        Me.lblfwiPais.TabIndex = 77
        Me.lblfwiPais.Text = "País"
        '
        'lblcFwiIDProveedor
        '
        Me.TryDataBinding(Me.lblcFwiIDProveedor, New System.Windows.Forms.Binding("Text", Me, "DescProveedor", True))
        Me.lblcFwiIDProveedor.Location = New System.Drawing.Point(208, 176)
        Me.lblcFwiIDProveedor.Name = "lblcFwiIDProveedor"
        Me.lblcFwiIDProveedor.Size = New System.Drawing.Size(473, 21)
        Me.lblcFwiIDProveedor.TabIndex = 45
        Me.lblcFwiIDProveedor.UseMnemonic = False
        '
        'FwiIDProveedor
        '
        Me.FwiIDProveedor.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescProveedor", Me.lblcFwiIDProveedor)})
        Me.TryDataBinding(Me.FwiIDProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedor", True))
        Me.FwiIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDProveedor.EntityName = "Proveedor"
        Me.FwiIDProveedor.Location = New System.Drawing.Point(98, 176)
        Me.FwiIDProveedor.MaxLength = 25
        Me.FwiIDProveedor.Name = "FwiIDProveedor"
        Me.FwiIDProveedor.PrimaryDataFields = "IDProveedor"
        Me.FwiIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.FwiIDProveedor.Size = New System.Drawing.Size(104, 23)
        Me.FwiIDProveedor.TabIndex = 15
        '
        'fwiEMail
        '
        Me.TryDataBinding(Me.fwiEMail, New System.Windows.Forms.Binding("Text", Me, "EMail", True))
        Me.fwiEMail.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEMail.Location = New System.Drawing.Point(98, 152)
        Me.fwiEMail.MaxLength = 100
        Me.fwiEMail.Name = "fwiEMail"
        Me.fwiEMail.Size = New System.Drawing.Size(248, 21)
        Me.fwiEMail.TabIndex = 13
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.lblfwiIVA)
        Me.WLFrame1.Controls.Add(Me.lblfwiRetencion)
        Me.WLFrame1.Controls.Add(Me.fwiIVA)
        Me.WLFrame1.Controls.Add(Me.fwiRetencion)
        Me.WLFrame1.Location = New System.Drawing.Point(500, 32)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(189, 64)
        Me.WLFrame1.TabIndex = 4
        Me.WLFrame1.TabStop = False
        '
        'lblfwiIVA
        '
        Me.lblfwiIVA.Location = New System.Drawing.Point(16, 38)
        Me.lblfwiIVA.Name = "lblfwiIVA"
        Me.lblfwiIVA.Size = New System.Drawing.Size(28, 13)
        Me.lblfwiIVA.TabIndex = 64
        Me.lblfwiIVA.Text = "IVA"
        '
        'lblfwiRetencion
        '
        Me.lblfwiRetencion.Location = New System.Drawing.Point(16, 14)
        Me.lblfwiRetencion.Name = "lblfwiRetencion"
        Me.lblfwiRetencion.Size = New System.Drawing.Size(63, 13)
        Me.lblfwiRetencion.TabIndex = 65
        Me.lblfwiRetencion.Text = "Retención"
        '
        'fwiIVA
        '
        Me.TryDataBinding(Me.fwiIVA, New System.Windows.Forms.Binding("Value", Me, "IVA", True))
        Me.fwiIVA.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIVA.Location = New System.Drawing.Point(80, 36)
        Me.fwiIVA.Name = "fwiIVA"
        Me.fwiIVA.Size = New System.Drawing.Size(101, 21)
        Me.fwiIVA.TabIndex = 5
        '
        'fwiRetencion
        '
        Me.TryDataBinding(Me.fwiRetencion, New System.Windows.Forms.Binding("Value", Me, "Retencion", True))
        Me.fwiRetencion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiRetencion.Location = New System.Drawing.Point(80, 12)
        Me.fwiRetencion.Name = "fwiRetencion"
        Me.fwiRetencion.Size = New System.Drawing.Size(101, 21)
        Me.fwiRetencion.TabIndex = 4
        '
        'lblcfwiIdZona
        '
        Me.TryDataBinding(Me.lblcfwiIdZona, New System.Windows.Forms.Binding("Text", Me, "DescZona", True))
        Me.lblcfwiIdZona.Location = New System.Drawing.Point(459, 152)
        Me.lblcfwiIdZona.Name = "lblcfwiIdZona"
        Me.lblcfwiIdZona.Size = New System.Drawing.Size(222, 21)
        Me.lblcfwiIdZona.TabIndex = 66
        Me.lblcfwiIdZona.UseMnemonic = False
        '
        'fwiIdZona
        '
        Me.fwiIdZona.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescZona", Me.lblcfwiIdZona)})
        Me.TryDataBinding(Me.fwiIdZona, New System.Windows.Forms.Binding("Text", Me, "IDZona", True))
        Me.fwiIdZona.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdZona.EntityName = "Zona"
        Me.fwiIdZona.Location = New System.Drawing.Point(391, 152)
        Me.fwiIdZona.MaxLength = 10
        Me.fwiIdZona.Name = "fwiIdZona"
        Me.fwiIdZona.PrimaryDataFields = "IDZona"
        Me.fwiIdZona.SecondaryDataFields = "IDZona"
        Me.fwiIdZona.Size = New System.Drawing.Size(67, 23)
        Me.fwiIdZona.TabIndex = 14
        '
        'fwiDireccion
        '
        Me.TryDataBinding(Me.fwiDireccion, New System.Windows.Forms.Binding("Text", Me, "Direccion", True))
        Me.fwiDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDireccion.Location = New System.Drawing.Point(98, 80)
        Me.fwiDireccion.MaxLength = 100
        Me.fwiDireccion.Name = "fwiDireccion"
        Me.fwiDireccion.Size = New System.Drawing.Size(392, 21)
        Me.fwiDireccion.TabIndex = 6
        '
        'fwiProvincia
        '
        Me.TryDataBinding(Me.fwiProvincia, New System.Windows.Forms.Binding("Text", Me, "Provincia", True))
        Me.fwiProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.fwiProvincia.Location = New System.Drawing.Point(534, 104)
        Me.fwiProvincia.MaxLength = 100
        Me.fwiProvincia.Name = "fwiProvincia"
        Me.fwiProvincia.Size = New System.Drawing.Size(147, 21)
        Me.fwiProvincia.TabIndex = 9
        '
        'fwiPoblacion
        '
        Me.TryDataBinding(Me.fwiPoblacion, New System.Windows.Forms.Binding("Text", Me, "Poblacion", True))
        Me.fwiPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPoblacion.Location = New System.Drawing.Point(98, 104)
        Me.fwiPoblacion.MaxLength = 100
        Me.fwiPoblacion.Name = "fwiPoblacion"
        Me.fwiPoblacion.Size = New System.Drawing.Size(248, 21)
        Me.fwiPoblacion.TabIndex = 7
        '
        'fwiContacto
        '
        Me.TryDataBinding(Me.fwiContacto, New System.Windows.Forms.Binding("Text", Me, "PersonaContacto", True))
        Me.fwiContacto.DisabledBackColor = System.Drawing.Color.White
        Me.fwiContacto.Location = New System.Drawing.Point(98, 56)
        Me.fwiContacto.MaxLength = 50
        Me.fwiContacto.Name = "fwiContacto"
        Me.fwiContacto.Size = New System.Drawing.Size(392, 21)
        Me.fwiContacto.TabIndex = 5
        '
        'FwiCContable
        '
        Me.TryDataBinding(Me.FwiCContable, New System.Windows.Forms.Binding("Text", Me, "CuentaContable", True))
        Me.FwiCContable.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCContable.Location = New System.Drawing.Point(390, 32)
        Me.FwiCContable.Name = "FwiCContable"
        Me.FwiCContable.Size = New System.Drawing.Size(100, 21)
        Me.FwiCContable.TabIndex = 3
        '
        'fwiCodigoPostal
        '
        Me.TryDataBinding(Me.fwiCodigoPostal, New System.Windows.Forms.Binding("Text", Me, "CodPostal", True))
        Me.fwiCodigoPostal.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCodigoPostal.Location = New System.Drawing.Point(391, 104)
        Me.fwiCodigoPostal.MaxLength = 25
        Me.fwiCodigoPostal.Name = "fwiCodigoPostal"
        Me.fwiCodigoPostal.Size = New System.Drawing.Size(67, 21)
        Me.fwiCodigoPostal.TabIndex = 8
        '
        'fwiCif
        '
        Me.TryDataBinding(Me.fwiCif, New System.Windows.Forms.Binding("Text", Me, "cif", True))
        Me.fwiCif.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCif.Location = New System.Drawing.Point(98, 32)
        Me.fwiCif.MaxLength = 25
        Me.fwiCif.Name = "fwiCif"
        Me.fwiCif.Size = New System.Drawing.Size(84, 21)
        Me.fwiCif.TabIndex = 2
        '
        'fwiTelefono
        '
        Me.TryDataBinding(Me.fwiTelefono, New System.Windows.Forms.Binding("Text", Me, "Telefono", True))
        Me.fwiTelefono.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTelefono.Location = New System.Drawing.Point(98, 128)
        Me.fwiTelefono.MaxLength = 25
        Me.fwiTelefono.Name = "fwiTelefono"
        Me.fwiTelefono.Size = New System.Drawing.Size(104, 21)
        Me.fwiTelefono.TabIndex = 10
        '
        'fwiFax
        '
        Me.TryDataBinding(Me.fwiFax, New System.Windows.Forms.Binding("Text", Me, "Fax", True))
        Me.fwiFax.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFax.Location = New System.Drawing.Point(240, 128)
        Me.fwiFax.MaxLength = 25
        Me.fwiFax.Name = "fwiFax"
        Me.fwiFax.Size = New System.Drawing.Size(106, 21)
        Me.fwiFax.TabIndex = 11
        '
        'fwiDescRepresentante
        '
        Me.TryDataBinding(Me.fwiDescRepresentante, New System.Windows.Forms.Binding("Text", Me, "DescRepresentante", True))
        Me.fwiDescRepresentante.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescRepresentante.Location = New System.Drawing.Point(195, 8)
        Me.fwiDescRepresentante.MaxLength = 100
        Me.fwiDescRepresentante.Name = "fwiDescRepresentante"
        Me.fwiDescRepresentante.Size = New System.Drawing.Size(486, 21)
        Me.fwiDescRepresentante.TabIndex = 1
        '
        'fwiIDRepresentante
        '
        Me.TryDataBinding(Me.fwiIDRepresentante, New System.Windows.Forms.Binding("Text", Me, "IDRepresentante", True))
        Me.fwiIDRepresentante.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDRepresentante.Enabled = False
        Me.fwiIDRepresentante.Location = New System.Drawing.Point(98, 8)
        Me.fwiIDRepresentante.MaxLength = 10
        Me.fwiIDRepresentante.Name = "fwiIDRepresentante"
        Me.fwiIDRepresentante.Size = New System.Drawing.Size(84, 23)
        Me.fwiIDRepresentante.TabIndex = 0
        '
        'lblcfwiPais
        '
        Me.TryDataBinding(Me.lblcfwiPais, New System.Windows.Forms.Binding("Text", Me, "DescPais", True))
        Me.lblcfwiPais.Location = New System.Drawing.Point(459, 128)
        Me.lblcfwiPais.Name = "lblcfwiPais"
        Me.lblcfwiPais.Size = New System.Drawing.Size(222, 21)
        Me.lblcfwiPais.TabIndex = 78
        Me.lblcfwiPais.UseMnemonic = False
        '
        'fwiPais
        '
        Me.fwiPais.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescPais", Me.lblcfwiPais)})
        Me.TryDataBinding(Me.fwiPais, New System.Windows.Forms.Binding("Text", Me, "IDPais", True))
        Me.fwiPais.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPais.EntityName = "Pais"
        Me.fwiPais.Location = New System.Drawing.Point(391, 128)
        Me.fwiPais.MaxLength = 10
        Me.fwiPais.Name = "fwiPais"
        Me.fwiPais.PrimaryDataFields = "IDPais"
        Me.fwiPais.SecondaryDataFields = "IDPais"
        Me.fwiPais.Size = New System.Drawing.Size(67, 23)
        Me.fwiPais.TabIndex = 12
        '
        'TabRepresentantes
        '
        Me.TabRepresentantes.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabRepresentantes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabRepresentantes.Location = New System.Drawing.Point(0, 208)
        Me.TabRepresentantes.Name = "TabRepresentantes"
        Me.TabRepresentantes.Size = New System.Drawing.Size(688, 228)
        Me.TabRepresentantes.TabIndex = 46
        Me.TabRepresentantes.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.UiTabPage2, Me.UiTabPage6, Me.UiTabPage3, Me.UiTabPage4, Me.UiTabPage5})
        Me.TabRepresentantes.UseThemes = True
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.jngClientesArticulos)
        Me.UiTabPage1.Key = "tabPageClienteArticulo"
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(686, 206)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "Clientes - Artículos"
        '
        'jngClientesArticulos
        '
        Me.jngClientesArticulos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCliente", "Cliente", "IDCliente", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCliente", "DescCliente")}), "tbMaestroCliente"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}), "tbMaestroArticulo")})
        GridEXLayout1.LayoutString = resources.GetString("jngClientesArticulos_DesignTimeLayout.LayoutString")
        Me.jngClientesArticulos.DesignTimeLayout = GridEXLayout1
        Me.jngClientesArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngClientesArticulos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngClientesArticulos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngClientesArticulos.EntityName = "ClienteRepresentante"
        Me.jngClientesArticulos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngClientesArticulos.Location = New System.Drawing.Point(0, 0)
        Me.jngClientesArticulos.Name = "jngClientesArticulos"
        Me.jngClientesArticulos.PrimaryDataFields = "IDRepresentante"
        Me.jngClientesArticulos.SecondaryDataFields = "IDRepresentante"
        Me.jngClientesArticulos.Size = New System.Drawing.Size(686, 206)
        Me.jngClientesArticulos.TabIndex = 30
        Me.jngClientesArticulos.ViewName = "vfrmMntoRepresentanteClienteArticulo"
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.jngClientes)
        Me.UiTabPage2.Key = "tabPageCliente"
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(686, 206)
        Me.UiTabPage2.TabStop = True
        Me.UiTabPage2.Text = "Clientes"
        '
        'jngClientes
        '
        Me.jngClientes.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCliente", "Cliente", "IDCliente", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCliente", "DescCliente")}), "tbMaestroCliente")})
        GridEXLayout2.LayoutString = resources.GetString("jngClientes_DesignTimeLayout.LayoutString")
        Me.jngClientes.DesignTimeLayout = GridEXLayout2
        Me.jngClientes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngClientes.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngClientes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngClientes.EntityName = "ClienteRepresentante"
        Me.jngClientes.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngClientes.Location = New System.Drawing.Point(0, 0)
        Me.jngClientes.Name = "jngClientes"
        Me.jngClientes.PrimaryDataFields = "IDRepresentante"
        Me.jngClientes.SecondaryDataFields = "IDRepresentante"
        Me.jngClientes.Size = New System.Drawing.Size(686, 206)
        Me.jngClientes.TabIndex = 19
        Me.jngClientes.ViewName = "vfrmMntoRepresentanteCliente"
        '
        'UiTabPage6
        '
        Me.UiTabPage6.Controls.Add(Me.jngZonasArticulos)
        Me.UiTabPage6.Key = "tabPageZonasFamilias"
        Me.UiTabPage6.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage6.Name = "UiTabPage6"
        Me.UiTabPage6.Size = New System.Drawing.Size(686, 206)
        Me.UiTabPage6.TabStop = True
        Me.UiTabPage6.Text = "Zonas - Familias"
        '
        'jngZonasArticulos
        '
        Me.jngZonasArticulos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDZona", "Zona", "IDZona", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescZona", "DescZona")}), "tbMaestroZona"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipo", "TipoArticulo", "IDTipo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipo", "DescTipo")}), "tbMaestroTipoArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFamilia", "Familia", "IDFamilia", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFamilia", "DescFamilia")}), "tbMaestroFamilia")})
        GridEXLayout9.LayoutString = resources.GetString("jngZonasArticulos_DesignTimeLayout.LayoutString")
        Me.jngZonasArticulos.DesignTimeLayout = GridEXLayout9
        Me.jngZonasArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngZonasArticulos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngZonasArticulos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngZonasArticulos.EntityName = "ZonaRepresentante"
        Me.jngZonasArticulos.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jngZonasArticulos.Location = New System.Drawing.Point(0, 0)
        Me.jngZonasArticulos.Name = "jngZonasArticulos"
        Me.jngZonasArticulos.PrimaryDataFields = "IDRepresentante"
        Me.jngZonasArticulos.SecondaryDataFields = "IDRepresentante"
        Me.jngZonasArticulos.Size = New System.Drawing.Size(686, 206)
        Me.jngZonasArticulos.TabIndex = 31
        Me.jngZonasArticulos.ViewName = "vfrmMntoRepresentanteZonaArticulo"
        '
        'UiTabPage3
        '
        Me.UiTabPage3.Controls.Add(Me.jngZonas)
        Me.UiTabPage3.Key = "tabPageZonas"
        Me.UiTabPage3.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage3.Name = "UiTabPage3"
        Me.UiTabPage3.Size = New System.Drawing.Size(686, 206)
        Me.UiTabPage3.TabStop = True
        Me.UiTabPage3.Text = "Zonas"
        '
        'jngZonas
        '
        Me.jngZonas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDZona", "Zona", "IDZona", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescZona", "DescZona")}), "tbMaestroZona")})
        GridEXLayout8.LayoutString = resources.GetString("jngZonas_DesignTimeLayout.LayoutString")
        Me.jngZonas.DesignTimeLayout = GridEXLayout8
        Me.jngZonas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngZonas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngZonas.EntityName = "ZonaRepresentante"
        Me.jngZonas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngZonas.Location = New System.Drawing.Point(0, 0)
        Me.jngZonas.Name = "jngZonas"
        Me.jngZonas.PrimaryDataFields = "IDRepresentante"
        Me.jngZonas.SecondaryDataFields = "IDRepresentante"
        Me.jngZonas.Size = New System.Drawing.Size(686, 206)
        Me.jngZonas.TabIndex = 30
        Me.jngZonas.ViewName = "vfrmMntoRepresentanteZona"
        '
        'UiTabPage4
        '
        Me.UiTabPage4.Controls.Add(Me.jngTiposFamilias)
        Me.UiTabPage4.Controls.Add(Me.Splitter1)
        Me.UiTabPage4.Controls.Add(Me.Grid2)
        Me.UiTabPage4.Key = "tabPageTipoFamilia"
        Me.UiTabPage4.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage4.Name = "UiTabPage4"
        Me.UiTabPage4.Size = New System.Drawing.Size(686, 206)
        Me.UiTabPage4.TabStop = True
        Me.UiTabPage4.Text = "Tipos - Familias"
        '
        'jngTiposFamilias
        '
        Me.jngTiposFamilias.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipo", "TipoArticulo", "IDTipo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipo", "DescTipo")}), "tbMaestroTipoArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFamilia", "Familia", "IDFamilia", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFamilia", "DescFamilia")}), "tbMaestroFamilia")})
        GridEXLayout7.LayoutString = resources.GetString("jngTiposFamilias_DesignTimeLayout.LayoutString")
        Me.jngTiposFamilias.DesignTimeLayout = GridEXLayout7
        Me.jngTiposFamilias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngTiposFamilias.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngTiposFamilias.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngTiposFamilias.EntityName = "ComisionRepresentante"
        Me.jngTiposFamilias.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngTiposFamilias.Location = New System.Drawing.Point(0, 0)
        Me.jngTiposFamilias.Name = "jngTiposFamilias"
        Me.jngTiposFamilias.PrimaryDataFields = "IDRepresentante"
        Me.jngTiposFamilias.SecondaryDataFields = "IDRepresentante"
        Me.jngTiposFamilias.Size = New System.Drawing.Size(686, 128)
        Me.jngTiposFamilias.TabIndex = 36
        Me.jngTiposFamilias.ViewName = "vfrmMntoRepresentanteTipoFamilia"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 128)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(686, 3)
        Me.Splitter1.TabIndex = 38
        Me.Splitter1.TabStop = False
        '
        'Grid2
        '
        GridEXLayout6.LayoutString = resources.GetString("Grid2_DesignTimeLayout.LayoutString")
        Me.Grid2.DesignTimeLayout = GridEXLayout6
        Me.Grid2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Grid2.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid2.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid2.EntityName = "ComisionCantidad"
        Me.Grid2.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid2.Location = New System.Drawing.Point(0, 131)
        Me.Grid2.Name = "Grid2"
        Me.Grid2.PrimaryDataFields = Nothing
        Me.Grid2.RequeryManually = True
        Me.Grid2.SecondaryDataFields = Nothing
        Me.Grid2.Size = New System.Drawing.Size(686, 75)
        Me.Grid2.TabIndex = 37
        Me.Grid2.ViewName = "tbComisionCantidad"
        '
        'UiTabPage5
        '
        Me.UiTabPage5.Controls.Add(Me.jngFacturas)
        Me.UiTabPage5.Key = "tabPageFacturas"
        Me.UiTabPage5.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage5.Name = "UiTabPage5"
        Me.UiTabPage5.Size = New System.Drawing.Size(686, 206)
        Me.UiTabPage5.TabStop = True
        Me.UiTabPage5.Text = "Facturas pendientes de liquidar"
        '
        'jngFacturas
        '
        Me.jngFacturas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngFacturas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngFacturas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        JanusLayoutReference1.Instance = CType(resources.GetObject("jngFacturas_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout3.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
        GridEXLayout3.LayoutString = resources.GetString("jngFacturas_DesignTimeLayout.LayoutString")
        Me.jngFacturas.DesignTimeLayout = GridEXLayout3
        Me.jngFacturas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngFacturas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngFacturas.EntityName = "FacturaVentaRepresentante"
        Me.jngFacturas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngFacturas.ImageList = Me.ImageList1
        Me.jngFacturas.Location = New System.Drawing.Point(0, 0)
        Me.jngFacturas.Name = "jngFacturas"
        Me.jngFacturas.PrimaryDataFields = "IDRepresentante"
        Me.jngFacturas.SecondaryDataFields = "IDRepresentante"
        Me.jngFacturas.Size = New System.Drawing.Size(686, 206)
        Me.jngFacturas.TabIndex = 32
        Me.jngFacturas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngFacturas.ViewName = "vfrmMntoRepresentanteFacturas"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "xFacturaVenta.ico")
        '
        'MntoRepresentante
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "Representante"
        Me.Name = "MntoRepresentante"
        Me.NavigationFields = "IDRepresentante"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.fwiIDRepresentante})
        Me.ViewName = "frmMntoRepresentante"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PicCabecera.ResumeLayout(False)
        Me.PicCabecera.PerformLayout()
        Me.WLFrame1.ResumeLayout(False)
        Me.WLFrame1.PerformLayout()
        CType(Me.TabRepresentantes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabRepresentantes.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        CType(Me.jngClientesArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage2.ResumeLayout(False)
        CType(Me.jngClientes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage6.ResumeLayout(False)
        CType(Me.jngZonasArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage3.ResumeLayout(False)
        CType(Me.jngZonas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage4.ResumeLayout(False)
        CType(Me.jngTiposFamilias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage5.ResumeLayout(False)
        CType(Me.jngFacturas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fwiRetencion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiIVA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiIVA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiRetencion As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents PicCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Protected Friend WithEvents lblFwiIDProveedor As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents lblfwiEMail As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents lblfwiIdZona As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents lblfwiDireccion As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents lblfwiProvincia As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents lblfwiPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents lblfwiContacto As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents lblFwiCContable As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents lblfwiCodigoPostal As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents lblfwiCif As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents lblfwiTelefono As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents lblfwiFax As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents lblfwiIDRepresentante As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents lblfwiPais As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents lblcFwiIDProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Protected Friend WithEvents FwiIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected Friend WithEvents fwiEMail As Cyrinex.Expertis.Engine.UI.TextBox
    Protected Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Protected Friend WithEvents lblcfwiIdZona As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Protected Friend WithEvents fwiIdZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected Friend WithEvents fwiDireccion As Cyrinex.Expertis.Engine.UI.TextBox
    Protected Friend WithEvents fwiProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Protected Friend WithEvents fwiPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Protected Friend WithEvents fwiContacto As Cyrinex.Expertis.Engine.UI.TextBox
    Protected Friend WithEvents FwiCContable As Cyrinex.Expertis.Engine.UI.TextBox
    Protected Friend WithEvents fwiCodigoPostal As Cyrinex.Expertis.Engine.UI.TextBox
    Protected Friend WithEvents fwiCif As Cyrinex.Expertis.Engine.UI.TextBox
    Protected Friend WithEvents fwiTelefono As Cyrinex.Expertis.Engine.UI.TextBox
    Protected Friend WithEvents fwiFax As Cyrinex.Expertis.Engine.UI.TextBox
    Protected Friend WithEvents fwiDescRepresentante As Cyrinex.Expertis.Engine.UI.TextBox
    Protected Friend WithEvents fwiIDRepresentante As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Protected Friend WithEvents lblcfwiPais As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents TabRepresentantes As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Protected Friend WithEvents jngClientesArticulos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage6 As Janus.Windows.UI.Tab.UITabPage
    Protected Friend WithEvents jngZonasArticulos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents UiTabPage3 As Janus.Windows.UI.Tab.UITabPage
    Protected Friend WithEvents jngZonas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents UiTabPage4 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage5 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents jngFacturas As Cyrinex.Expertis.Engine.UI.Grid
    Protected Friend WithEvents jngClientes As Cyrinex.Expertis.Engine.UI.Grid
    Protected Friend WithEvents jngTiposFamilias As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Protected Friend WithEvents Grid2 As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Protected Friend WithEvents fwiPais As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
