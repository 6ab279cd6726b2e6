Partial Public Class MntoPrograma

#Region "Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Control base reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique utilizando el editor de código.
    Public WithEvents TabPrograma As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents txtIDPrograma As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Public WithEvents lblPrograma As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtDescPrograma As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents chkEDI As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents TabPageCabecera As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageLineas As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageSeguimiento As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents PicPrograma As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents txtIDAlmacenEnvio As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulDescCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents advIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulDescCentroGestion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblPedido As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advIDPedido As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblProgramaCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtProgramaCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblFechaPrograma As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaPrograma As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulDescAlmacen As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents advIDAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblMoneda As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulDescMoneda As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents cbxIDMoneda As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents chkActivo As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents advIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents gridLineas As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents PicSeguimiento As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents FraPedidosGenerados As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents advIDCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblAlmacenEnvio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FraCliente As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraPrograma As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraDirCliente As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents ulProvincia As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulPoblacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulCPCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulDirCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulRazonSocialCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulCIFCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fraObservaciones As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents txtTexto As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents TreeGenerados As System.Windows.Forms.TreeView
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPrograma))
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.TabPrograma = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageCabecera = New Janus.Windows.UI.Tab.UITabPage
        Me.PicPrograma = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fraObservaciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FraDirCliente = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulProvincia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulPoblacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulCPCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulDirCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulRazonSocialCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulCIFCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FraCliente = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblAlmacenEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDAlmacenEnvio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescMoneda = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblProgramaCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxIDMoneda = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtProgramaCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.advIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FraPrograma = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFechaPrograma = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaPrograma = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDPedido = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescAlmacen = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.chkActivo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.advIDAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescCentroGestion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TabPageLineas = New Janus.Windows.UI.Tab.UITabPage
        Me.gridLineas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPageSeguimiento = New Janus.Windows.UI.Tab.UITabPage
        Me.PicSeguimiento = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraPedidosGenerados = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TreeGenerados = New System.Windows.Forms.TreeView
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblPrograma = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDPrograma = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.txtDescPrograma = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.chkEDI = New Cyrinex.Expertis.Engine.UI.CheckBox
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.TabPrograma, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPrograma.SuspendLayout()
        Me.TabPageCabecera.SuspendLayout()
        Me.PicPrograma.suspendlayout()
        Me.fraObservaciones.SuspendLayout()
        Me.FraDirCliente.SuspendLayout()
        Me.FraCliente.SuspendLayout()
        CType(Me.cbxIDMoneda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraPrograma.SuspendLayout()
        Me.TabPageLineas.SuspendLayout()
        CType(Me.gridLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageSeguimiento.SuspendLayout()
        Me.PicSeguimiento.suspendlayout()
        Me.FraPedidosGenerados.SuspendLayout()
        Me.pnlCabecera.suspendlayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(686, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabPrograma)
        Me.MainPanel.Controls.Add(Me.pnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(678, 493)
        '
        'TabPrograma
        '
        Me.TabPrograma.BackColor = System.Drawing.Color.White
        Me.TabPrograma.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPrograma.Location = New System.Drawing.Point(0, 56)
        Me.TabPrograma.Name = "TabPrograma"
        Me.TabPrograma.Size = New System.Drawing.Size(678, 437)
        Me.TabPrograma.TabIndex = 3
        Me.TabPrograma.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageCabecera, Me.TabPageLineas, Me.TabPageSeguimiento})
        Me.TabPrograma.Text = "Seguimiento"
        Me.TabPrograma.UseThemes = True
        '
        'TabPageCabecera
        '
        Me.TabPageCabecera.Controls.Add(Me.PicPrograma)
        Me.TabPageCabecera.Key = "Cabecera"
        Me.TabPageCabecera.Location = New System.Drawing.Point(1, 21)
        Me.TabPageCabecera.Name = "TabPageCabecera"
        Me.TabPageCabecera.Size = New System.Drawing.Size(676, 415)
        Me.TabPageCabecera.TabStop = True
        Me.TabPageCabecera.Text = "Cabecera"
        '
        'PicPrograma
        '
        Me.PicPrograma.Controls.Add(Me.fraObservaciones)
        Me.PicPrograma.Controls.Add(Me.FraDirCliente)
        Me.PicPrograma.Controls.Add(Me.FraCliente)
        Me.PicPrograma.Controls.Add(Me.FraPrograma)
        Me.PicPrograma.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicPrograma.Location = New System.Drawing.Point(0, 0)
        Me.PicPrograma.Name = "PicPrograma"
        Me.PicPrograma.Size = New System.Drawing.Size(676, 415)
        Me.PicPrograma.TabIndex = 4
        '
        'fraObservaciones
        '
        Me.fraObservaciones.Controls.Add(Me.txtTexto)
        Me.fraObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fraObservaciones.Location = New System.Drawing.Point(0, 360)
        Me.fraObservaciones.Name = "fraObservaciones"
        Me.fraObservaciones.Padding = New System.Windows.Forms.Padding(6)
        Me.fraObservaciones.Size = New System.Drawing.Size(676, 55)
        Me.fraObservaciones.TabIndex = 14
        Me.fraObservaciones.TabStop = False
        Me.fraObservaciones.Text = "Observaciones"
        '
        'txtTexto
        '
        Me.TryDataBinding(Me.txtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.txtTexto.DisabledBackColor = System.Drawing.Color.White
        Me.txtTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTexto.Location = New System.Drawing.Point(6, 20)
        Me.txtTexto.Multiline = True
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Size = New System.Drawing.Size(664, 29)
        Me.txtTexto.TabIndex = 0
        '
        'FraDirCliente
        '
        Me.FraDirCliente.Controls.Add(Me.ulProvincia)
        Me.FraDirCliente.Controls.Add(Me.ulPoblacion)
        Me.FraDirCliente.Controls.Add(Me.ulCPCliente)
        Me.FraDirCliente.Controls.Add(Me.ulDirCliente)
        Me.FraDirCliente.Controls.Add(Me.ulRazonSocialCliente)
        Me.FraDirCliente.Controls.Add(Me.ulCIFCliente)
        Me.FraDirCliente.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDirCliente.Location = New System.Drawing.Point(0, 249)
        Me.FraDirCliente.Name = "FraDirCliente"
        Me.FraDirCliente.Size = New System.Drawing.Size(676, 111)
        Me.FraDirCliente.TabIndex = 13
        Me.FraDirCliente.TabStop = False
        Me.FraDirCliente.Text = "Dirección Cliente"
        '
        'ulProvincia
        '
        Me.TryDataBinding(Me.ulProvincia, New System.Windows.Forms.Binding("Text", Me, "Provincia", True))
        Me.ulProvincia.Location = New System.Drawing.Point(471, 77)
        Me.ulProvincia.Name = "ulProvincia"
        Me.ulProvincia.Size = New System.Drawing.Size(189, 21)
        Me.ulProvincia.TabIndex = 66
        Me.ulProvincia.UseMnemonic = False
        '
        'ulPoblacion
        '
        Me.TryDataBinding(Me.ulPoblacion, New System.Windows.Forms.Binding("Text", Me, "Poblacion", True))
        Me.ulPoblacion.Location = New System.Drawing.Point(95, 77)
        Me.ulPoblacion.Name = "ulPoblacion"
        Me.ulPoblacion.Size = New System.Drawing.Size(370, 21)
        Me.ulPoblacion.TabIndex = 65
        Me.ulPoblacion.UseMnemonic = False
        '
        'ulCPCliente
        '
        Me.TryDataBinding(Me.ulCPCliente, New System.Windows.Forms.Binding("Text", Me, "CodPostal", True))
        Me.ulCPCliente.Location = New System.Drawing.Point(8, 77)
        Me.ulCPCliente.Name = "ulCPCliente"
        Me.ulCPCliente.Size = New System.Drawing.Size(80, 21)
        Me.ulCPCliente.TabIndex = 64
        Me.ulCPCliente.UseMnemonic = False
        '
        'ulDirCliente
        '
        Me.TryDataBinding(Me.ulDirCliente, New System.Windows.Forms.Binding("Text", Me, "Direccion", True))
        Me.ulDirCliente.Location = New System.Drawing.Point(8, 48)
        Me.ulDirCliente.Name = "ulDirCliente"
        Me.ulDirCliente.Size = New System.Drawing.Size(650, 21)
        Me.ulDirCliente.TabIndex = 63
        Me.ulDirCliente.UseMnemonic = False
        '
        'ulRazonSocialCliente
        '
        Me.TryDataBinding(Me.ulRazonSocialCliente, New System.Windows.Forms.Binding("Text", Me, "RazonSocial", True))
        Me.ulRazonSocialCliente.Location = New System.Drawing.Point(152, 19)
        Me.ulRazonSocialCliente.Name = "ulRazonSocialCliente"
        Me.ulRazonSocialCliente.Size = New System.Drawing.Size(508, 21)
        Me.ulRazonSocialCliente.TabIndex = 62
        Me.ulRazonSocialCliente.UseMnemonic = False
        '
        'ulCIFCliente
        '
        Me.TryDataBinding(Me.ulCIFCliente, New System.Windows.Forms.Binding("Text", Me, "CifCliente", True))
        Me.ulCIFCliente.Location = New System.Drawing.Point(8, 19)
        Me.ulCIFCliente.Name = "ulCIFCliente"
        Me.ulCIFCliente.Size = New System.Drawing.Size(136, 21)
        Me.ulCIFCliente.TabIndex = 61
        Me.ulCIFCliente.Text = " "
        Me.ulCIFCliente.UseMnemonic = False
        '
        'FraCliente
        '
        Me.FraCliente.Controls.Add(Me.lblAlmacenEnvio)
        Me.FraCliente.Controls.Add(Me.txtIDAlmacenEnvio)
        Me.FraCliente.Controls.Add(Me.lblCliente)
        Me.FraCliente.Controls.Add(Me.ulDescMoneda)
        Me.FraCliente.Controls.Add(Me.lblMoneda)
        Me.FraCliente.Controls.Add(Me.lblProgramaCliente)
        Me.FraCliente.Controls.Add(Me.cbxIDMoneda)
        Me.FraCliente.Controls.Add(Me.txtProgramaCliente)
        Me.FraCliente.Controls.Add(Me.advIDCliente)
        Me.FraCliente.Controls.Add(Me.ulDescCliente)
        Me.FraCliente.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraCliente.Location = New System.Drawing.Point(0, 126)
        Me.FraCliente.Name = "FraCliente"
        Me.FraCliente.Size = New System.Drawing.Size(676, 123)
        Me.FraCliente.TabIndex = 7
        Me.FraCliente.TabStop = False
        Me.FraCliente.Text = "Cliente"
        '
        'lblAlmacenEnvio
        '
        Me.lblAlmacenEnvio.Location = New System.Drawing.Point(13, 98)
        Me.lblAlmacenEnvio.Name = "lblAlmacenEnvio"
        Me.lblAlmacenEnvio.Size = New System.Drawing.Size(91, 13)
        Me.lblAlmacenEnvio.TabIndex = 29
        Me.lblAlmacenEnvio.Text = "Almacén Envío"
        '
        'txtIDAlmacenEnvio
        '
        Me.TryDataBinding(Me.txtIDAlmacenEnvio, New System.Windows.Forms.Binding("Text", Me, "IDAlmacenEnvio", True))
        Me.txtIDAlmacenEnvio.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDAlmacenEnvio.Enabled = False
        Me.txtIDAlmacenEnvio.Location = New System.Drawing.Point(123, 94)
        Me.txtIDAlmacenEnvio.Name = "txtIDAlmacenEnvio"
        Me.txtIDAlmacenEnvio.Size = New System.Drawing.Size(120, 21)
        Me.txtIDAlmacenEnvio.TabIndex = 11
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(13, 22)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 25
        Me.lblCliente.Text = "Cliente"
        '
        'ulDescMoneda
        '
        Me.TryDataBinding(Me.ulDescMoneda, New System.Windows.Forms.Binding("Text", Me.cbxIDMoneda, "DescMoneda", True))
        Me.ulDescMoneda.Location = New System.Drawing.Point(250, 44)
        Me.ulDescMoneda.Name = "ulDescMoneda"
        Me.ulDescMoneda.Size = New System.Drawing.Size(413, 21)
        Me.ulDescMoneda.TabIndex = 25
        Me.ulDescMoneda.UseMnemonic = False
        '
        'lblMoneda
        '
        Me.lblMoneda.Location = New System.Drawing.Point(13, 48)
        Me.lblMoneda.Name = "lblMoneda"
        Me.lblMoneda.Size = New System.Drawing.Size(51, 13)
        Me.lblMoneda.TabIndex = 24
        Me.lblMoneda.Text = "Moneda"
        '
        'lblProgramaCliente
        '
        Me.lblProgramaCliente.Location = New System.Drawing.Point(13, 73)
        Me.lblProgramaCliente.Name = "lblProgramaCliente"
        Me.lblProgramaCliente.Size = New System.Drawing.Size(107, 13)
        Me.lblProgramaCliente.TabIndex = 20
        Me.lblProgramaCliente.Text = "Programa Cliente"
        '
        'cbxIDMoneda
        '
        Me.TryDataBinding(Me.cbxIDMoneda, New System.Windows.Forms.Binding("Value", Me, "IdMoneda", True))
        GridEXLayout1.LayoutString = resources.GetString("cbxIDMoneda_DesignTimeLayout.LayoutString")
        Me.cbxIDMoneda.DesignTimeLayout = GridEXLayout1
        Me.cbxIDMoneda.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDMoneda.DisplayMember = "IDMoneda"
        Me.cbxIDMoneda.EntityName = "Moneda"
        Me.cbxIDMoneda.Location = New System.Drawing.Point(123, 44)
        Me.cbxIDMoneda.Name = "cbxIDMoneda"
        Me.cbxIDMoneda.PrimaryDataFields = "IdMoneda"
        Me.cbxIDMoneda.SecondaryDataFields = "IDMoneda"
        Me.cbxIDMoneda.SelectedIndex = -1
        Me.cbxIDMoneda.SelectedItem = Nothing
        Me.cbxIDMoneda.Size = New System.Drawing.Size(120, 21)
        Me.cbxIDMoneda.TabIndex = 9
        Me.cbxIDMoneda.ValueMember = "IDMoneda"
        Me.cbxIDMoneda.ViewName = "tbMaestroMoneda"
        '
        'txtProgramaCliente
        '
        Me.TryDataBinding(Me.txtProgramaCliente, New System.Windows.Forms.Binding("Text", Me, "ProgramaCliente", True))
        Me.txtProgramaCliente.DisabledBackColor = System.Drawing.Color.White
        Me.txtProgramaCliente.Location = New System.Drawing.Point(123, 69)
        Me.txtProgramaCliente.Name = "txtProgramaCliente"
        Me.txtProgramaCliente.Size = New System.Drawing.Size(120, 21)
        Me.txtProgramaCliente.TabIndex = 10
        '
        'advIDCliente
        '
        Me.TryDataBinding(Me.advIDCliente, New System.Windows.Forms.Binding("Text", Me, "IdCliente", True))
        Me.advIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCliente.EntityName = "Cliente"
        Me.advIDCliente.Location = New System.Drawing.Point(123, 17)
        Me.advIDCliente.Name = "advIDCliente"
        Me.advIDCliente.PrimaryDataFields = "IdCliente"
        Me.advIDCliente.SecondaryDataFields = "IDCliente"
        Me.advIDCliente.Size = New System.Drawing.Size(120, 23)
        Me.advIDCliente.TabIndex = 8
        Me.advIDCliente.ViewName = "tbMaestroCliente"
        '
        'ulDescCliente
        '
        Me.TryDataBinding(Me.ulDescCliente, New System.Windows.Forms.Binding("Text", Me.advIDCliente, "DescCliente", True))
        Me.ulDescCliente.Location = New System.Drawing.Point(250, 19)
        Me.ulDescCliente.Name = "ulDescCliente"
        Me.ulDescCliente.Size = New System.Drawing.Size(413, 21)
        Me.ulDescCliente.TabIndex = 26
        Me.ulDescCliente.UseMnemonic = False
        '
        'FraPrograma
        '
        Me.FraPrograma.Controls.Add(Me.lblFechaPrograma)
        Me.FraPrograma.Controls.Add(Me.cbxFechaPrograma)
        Me.FraPrograma.Controls.Add(Me.lblPedido)
        Me.FraPrograma.Controls.Add(Me.advIDPedido)
        Me.FraPrograma.Controls.Add(Me.ulDescAlmacen)
        Me.FraPrograma.Controls.Add(Me.chkActivo)
        Me.FraPrograma.Controls.Add(Me.advIDAlmacen)
        Me.FraPrograma.Controls.Add(Me.lblCentroGestion)
        Me.FraPrograma.Controls.Add(Me.ulDescCentroGestion)
        Me.FraPrograma.Controls.Add(Me.advIDCentroGestion)
        Me.FraPrograma.Controls.Add(Me.lblArticulo)
        Me.FraPrograma.Controls.Add(Me.ulDescArticulo)
        Me.FraPrograma.Controls.Add(Me.lblAlmacen)
        Me.FraPrograma.Controls.Add(Me.advIDArticulo)
        Me.FraPrograma.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraPrograma.Location = New System.Drawing.Point(0, 0)
        Me.FraPrograma.Name = "FraPrograma"
        Me.FraPrograma.Size = New System.Drawing.Size(676, 126)
        Me.FraPrograma.TabIndex = 0
        Me.FraPrograma.TabStop = False
        Me.FraPrograma.Text = "Programa"
        '
        'lblFechaPrograma
        '
        Me.lblFechaPrograma.Location = New System.Drawing.Point(14, 21)
        Me.lblFechaPrograma.Name = "lblFechaPrograma"
        Me.lblFechaPrograma.Size = New System.Drawing.Size(100, 13)
        Me.lblFechaPrograma.TabIndex = 21
        Me.lblFechaPrograma.Text = "Fecha Programa"
        '
        'cbxFechaPrograma
        '
        Me.TryDataBinding(Me.cbxFechaPrograma, New System.Windows.Forms.Binding("BindableValue", Me, "FechaPrograma", True))
        Me.cbxFechaPrograma.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaPrograma.Location = New System.Drawing.Point(123, 18)
        Me.cbxFechaPrograma.Name = "cbxFechaPrograma"
        Me.cbxFechaPrograma.Size = New System.Drawing.Size(120, 21)
        Me.cbxFechaPrograma.TabIndex = 1
        '
        'lblPedido
        '
        Me.lblPedido.Location = New System.Drawing.Point(450, 21)
        Me.lblPedido.Name = "lblPedido"
        Me.lblPedido.Size = New System.Drawing.Size(90, 13)
        Me.lblPedido.TabIndex = 18
        Me.lblPedido.Text = "Pedido Abierto"
        '
        'advIDPedido
        '
        Me.TryDataBinding(Me.advIDPedido, New System.Windows.Forms.Binding("Value", Me, "IDPedido", True))
        Me.advIDPedido.DisabledBackColor = System.Drawing.Color.White
        Me.advIDPedido.DisplayField = "NPedido"
        Me.advIDPedido.Enabled = False
        Me.advIDPedido.EntityName = "PedidoVentaCabecera"
        Me.advIDPedido.Location = New System.Drawing.Point(545, 16)
        Me.advIDPedido.Name = "advIDPedido"
        Me.advIDPedido.PrimaryDataFields = "IDPedido"
        Me.advIDPedido.SecondaryDataFields = "IDPedido"
        Me.advIDPedido.Size = New System.Drawing.Size(118, 23)
        Me.advIDPedido.TabIndex = 3
        Me.advIDPedido.ViewName = "tbPedidoVentaCabecera"
        '
        'ulDescAlmacen
        '
        Me.TryDataBinding(Me.ulDescAlmacen, New System.Windows.Forms.Binding("Text", Me.advIDAlmacen, "DescAlmacen", True))
        Me.ulDescAlmacen.Location = New System.Drawing.Point(250, 72)
        Me.ulDescAlmacen.Name = "ulDescAlmacen"
        Me.ulDescAlmacen.Size = New System.Drawing.Size(413, 21)
        Me.ulDescAlmacen.TabIndex = 23
        Me.ulDescAlmacen.UseMnemonic = False
        '
        'chkActivo
        '
        Me.chkActivo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.chkActivo, New System.Windows.Forms.Binding("BindableValue", Me, "Activo", True))
        Me.chkActivo.Location = New System.Drawing.Point(284, 17)
        Me.chkActivo.Name = "chkActivo"
        Me.chkActivo.Size = New System.Drawing.Size(124, 20)
        Me.chkActivo.TabIndex = 2
        Me.chkActivo.Text = "Programa Activo"
        '
        'advIDAlmacen
        '
        Me.TryDataBinding(Me.advIDAlmacen, New System.Windows.Forms.Binding("Text", Me, "IdAlmacen", True))
        Me.advIDAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.advIDAlmacen.EntityName = "Almacen"
        Me.advIDAlmacen.Location = New System.Drawing.Point(123, 70)
        Me.advIDAlmacen.Name = "advIDAlmacen"
        Me.advIDAlmacen.PrimaryDataFields = "IdAlmacen"
        Me.advIDAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.advIDAlmacen.Size = New System.Drawing.Size(120, 23)
        Me.advIDAlmacen.TabIndex = 5
        Me.advIDAlmacen.ViewName = "tbMaestroAlmacen"
        '
        'lblCentroGestion
        '
        Me.lblCentroGestion.Location = New System.Drawing.Point(14, 48)
        Me.lblCentroGestion.Name = "lblCentroGestion"
        Me.lblCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.lblCentroGestion.TabIndex = 27
        Me.lblCentroGestion.Text = "Centro Gestión"
        '
        'ulDescCentroGestion
        '
        Me.TryDataBinding(Me.ulDescCentroGestion, New System.Windows.Forms.Binding("Text", Me.advIDCentroGestion, "DescCentroGestion", True))
        Me.ulDescCentroGestion.Location = New System.Drawing.Point(250, 45)
        Me.ulDescCentroGestion.Name = "ulDescCentroGestion"
        Me.ulDescCentroGestion.Size = New System.Drawing.Size(413, 21)
        Me.ulDescCentroGestion.TabIndex = 28
        Me.ulDescCentroGestion.UseMnemonic = False
        '
        'advIDCentroGestion
        '
        Me.TryDataBinding(Me.advIDCentroGestion, New System.Windows.Forms.Binding("Text", Me, "IdCentroGestion", True))
        Me.advIDCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCentroGestion.EntityName = "CentroGestion"
        Me.advIDCentroGestion.Location = New System.Drawing.Point(123, 43)
        Me.advIDCentroGestion.Name = "advIDCentroGestion"
        Me.advIDCentroGestion.PrimaryDataFields = "IdCentroGestion"
        Me.advIDCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.advIDCentroGestion.Size = New System.Drawing.Size(120, 23)
        Me.advIDCentroGestion.TabIndex = 4
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(14, 102)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 26
        Me.lblArticulo.Text = "Artículo"
        '
        'ulDescArticulo
        '
        Me.TryDataBinding(Me.ulDescArticulo, New System.Windows.Forms.Binding("Text", Me.advIDArticulo, "DescArticulo", True))
        Me.ulDescArticulo.Location = New System.Drawing.Point(250, 98)
        Me.ulDescArticulo.Name = "ulDescArticulo"
        Me.ulDescArticulo.Size = New System.Drawing.Size(413, 21)
        Me.ulDescArticulo.TabIndex = 27
        Me.ulDescArticulo.UseMnemonic = False
        '
        'lblAlmacen
        '
        Me.lblAlmacen.Location = New System.Drawing.Point(14, 75)
        Me.lblAlmacen.Name = "lblAlmacen"
        Me.lblAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.lblAlmacen.TabIndex = 22
        Me.lblAlmacen.Text = "Almacén"
        '
        'advIDArticulo
        '
        Me.TryDataBinding(Me.advIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.advIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDArticulo.EntityName = "Articulo"
        Me.advIDArticulo.Location = New System.Drawing.Point(123, 97)
        Me.advIDArticulo.Name = "advIDArticulo"
        Me.advIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.advIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIDArticulo.Size = New System.Drawing.Size(120, 23)
        Me.advIDArticulo.TabIndex = 6
        Me.advIDArticulo.ViewName = "vNegArticuloCompraVenta"
        '
        'TabPageLineas
        '
        Me.TabPageLineas.Controls.Add(Me.gridLineas)
        Me.TabPageLineas.Key = "Lineas"
        Me.TabPageLineas.Location = New System.Drawing.Point(1, 21)
        Me.TabPageLineas.Name = "TabPageLineas"
        Me.TabPageLineas.Size = New System.Drawing.Size(676, 415)
        Me.TabPageLineas.TabStop = True
        Me.TabPageLineas.Text = "Líneas"
        '
        'gridLineas
        '
        Me.gridLineas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdArticulo", "Articulo", "IdArticulo", "vNegArticuloCompraVenta"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("RefCliente", "ArticuloCliente", "RefCliente"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUDInterna", "UDMedida", "IDUDMedida"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUDMedida", "UDMedida", "IDUDMedida"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoIVA", "TipoIVA", "IDTipoIVA")})
        GridEXLayout2.LayoutString = resources.GetString("gridLineas_DesignTimeLayout.LayoutString")
        Me.gridLineas.DesignTimeLayout = GridEXLayout2
        Me.gridLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridLineas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.gridLineas.EntityName = "ProgramaLinea"
        Me.gridLineas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.gridLineas.FrozenColumns = 4
        Me.gridLineas.ImageList = Me.ImageList1
        Me.gridLineas.Location = New System.Drawing.Point(0, 0)
        Me.gridLineas.Name = "gridLineas"
        Me.gridLineas.PrimaryDataFields = "IdPrograma"
        Me.gridLineas.SecondaryDataFields = "IdPrograma"
        Me.gridLineas.Size = New System.Drawing.Size(676, 415)
        Me.gridLineas.TabIndex = 16
        Me.gridLineas.ViewName = "vfrmMntoProgramaLinea"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "folder_edit.ico")
        Me.ImageList1.Images.SetKeyName(4, "palette.ico")
        '
        'TabPageSeguimiento
        '
        Me.TabPageSeguimiento.Controls.Add(Me.PicSeguimiento)
        Me.TabPageSeguimiento.Key = "Seguimiento"
        Me.TabPageSeguimiento.Location = New System.Drawing.Point(1, 21)
        Me.TabPageSeguimiento.Name = "TabPageSeguimiento"
        Me.TabPageSeguimiento.Size = New System.Drawing.Size(676, 415)
        Me.TabPageSeguimiento.TabStop = True
        Me.TabPageSeguimiento.Text = "Seguimiento"
        '
        'PicSeguimiento
        '
        Me.PicSeguimiento.Controls.Add(Me.FraPedidosGenerados)
        Me.PicSeguimiento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicSeguimiento.Location = New System.Drawing.Point(0, 0)
        Me.PicSeguimiento.Name = "PicSeguimiento"
        Me.PicSeguimiento.Size = New System.Drawing.Size(676, 415)
        Me.PicSeguimiento.TabIndex = 17
        '
        'FraPedidosGenerados
        '
        Me.FraPedidosGenerados.Controls.Add(Me.TreeGenerados)
        Me.FraPedidosGenerados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraPedidosGenerados.Location = New System.Drawing.Point(0, 0)
        Me.FraPedidosGenerados.Name = "FraPedidosGenerados"
        Me.FraPedidosGenerados.Size = New System.Drawing.Size(676, 415)
        Me.FraPedidosGenerados.TabIndex = 18
        Me.FraPedidosGenerados.TabStop = False
        Me.FraPedidosGenerados.Text = "Pedidos y Albaranes"
        '
        'TreeGenerados
        '
        Me.TreeGenerados.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TreeGenerados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeGenerados.Location = New System.Drawing.Point(3, 17)
        Me.TreeGenerados.Name = "TreeGenerados"
        Me.TreeGenerados.Size = New System.Drawing.Size(670, 395)
        Me.TreeGenerados.TabIndex = 19
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.lblPrograma)
        Me.pnlCabecera.Controls.Add(Me.txtIDPrograma)
        Me.pnlCabecera.Controls.Add(Me.txtDescPrograma)
        Me.pnlCabecera.Controls.Add(Me.chkEDI)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(678, 56)
        Me.pnlCabecera.TabIndex = 0
        '
        'lblPrograma
        '
        Me.lblPrograma.Location = New System.Drawing.Point(8, 8)
        Me.lblPrograma.Name = "lblPrograma"
        Me.lblPrograma.Size = New System.Drawing.Size(81, 13)
        Me.lblPrograma.TabIndex = 0
        Me.lblPrograma.Text = "Nº Programa"
        '
        'txtIDPrograma
        '
        Me.TryDataBinding(Me.txtIDPrograma, New System.Windows.Forms.Binding("Text", Me, "IdPrograma", True))
        Me.txtIDPrograma.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDPrograma.Location = New System.Drawing.Point(95, 4)
        Me.txtIDPrograma.Name = "txtIDPrograma"
        Me.txtIDPrograma.Size = New System.Drawing.Size(121, 23)
        Me.txtIDPrograma.TabIndex = 0
        '
        'txtDescPrograma
        '
        Me.TryDataBinding(Me.txtDescPrograma, New System.Windows.Forms.Binding("Text", Me, "DescPrograma", True))
        Me.txtDescPrograma.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescPrograma.Location = New System.Drawing.Point(220, 4)
        Me.txtDescPrograma.Name = "txtDescPrograma"
        Me.txtDescPrograma.Size = New System.Drawing.Size(452, 21)
        Me.txtDescPrograma.TabIndex = 1
        '
        'chkEDI
        '
        Me.TryDataBinding(Me.chkEDI, New System.Windows.Forms.Binding("BindableValue", Me, "EDI", True))
        Me.chkEDI.Location = New System.Drawing.Point(8, 31)
        Me.chkEDI.Name = "chkEDI"
        Me.chkEDI.Size = New System.Drawing.Size(86, 21)
        Me.chkEDI.TabIndex = 2
        Me.chkEDI.Text = "EDI"
        '
        'MntoPrograma
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(686, 566)
        Me.EntityName = "ProgramaCabecera"
        Me.Name = "MntoPrograma"
        Me.NavigationFields = "IdPrograma"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtIDPrograma})
        Me.ViewName = "frmMntoPrograma"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TabPrograma, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPrograma.ResumeLayout(False)
        Me.TabPageCabecera.ResumeLayout(False)
        Me.PicPrograma.ResumeLayout(False)
        Me.fraObservaciones.ResumeLayout(False)
        Me.fraObservaciones.PerformLayout()
        Me.FraDirCliente.ResumeLayout(False)
        Me.FraCliente.ResumeLayout(False)
        Me.FraCliente.PerformLayout()
        CType(Me.cbxIDMoneda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraPrograma.ResumeLayout(False)
        Me.FraPrograma.PerformLayout()
        Me.TabPageLineas.ResumeLayout(False)
        CType(Me.gridLineas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageSeguimiento.ResumeLayout(False)
        Me.PicSeguimiento.ResumeLayout(False)
        Me.FraPedidosGenerados.ResumeLayout(False)
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlCabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
