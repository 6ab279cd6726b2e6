<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIDetalleHistPedProgEDI
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim jsGridEDIPedidoVentaLinea_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIDetalleHistPedProgEDI))
        Dim jsGridAlbaranes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim jsGridProgramas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim jsGridPedidos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.fraDetalle = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblfwiQAcumRetrasada = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiQAcumRetrasada = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIDArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiIDArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiRefCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiRefCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiIDPedidoEDI = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIDPedidoEDI = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiIDPrograma = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDPrograma = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiFechaPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFechaPedido = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiIDCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIDCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiIDCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiIDPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDPedido = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiIDConsignatario = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDConsignatario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiPedidoCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiPedidoCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TspLineas = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPagepicEDIPedidoVentaLinea = New Janus.Windows.UI.Tab.UITabPage
        Me.SplitContainerPrincipal = New System.Windows.Forms.SplitContainer
        Me.jsGridEDIPedidoVentaLinea = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblLineasEDI = New Cyrinex.Expertis.Engine.UI.Label
        Me.SplitContainerDerecha = New System.Windows.Forms.SplitContainer
        Me.Panel3 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblProgramas = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel4 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblPedidos = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPagepicAlbaranes = New Janus.Windows.UI.Tab.UITabPage
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.jsGridAlbaranes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlTab = New Cyrinex.Expertis.Engine.UI.Panel
        Me.jsGridProgramas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.jsGridPedidos = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.fraDetalle.SuspendLayout()
        CType(Me.TspLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TspLineas.SuspendLayout()
        Me.TabPagepicEDIPedidoVentaLinea.SuspendLayout()
        Me.SplitContainerPrincipal.Panel1.SuspendLayout()
        Me.SplitContainerPrincipal.Panel2.SuspendLayout()
        Me.SplitContainerPrincipal.SuspendLayout()
        CType(Me.jsGridEDIPedidoVentaLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SplitContainerDerecha.Panel1.SuspendLayout()
        Me.SplitContainerDerecha.Panel2.SuspendLayout()
        Me.SplitContainerDerecha.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPagepicAlbaranes.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.jsGridAlbaranes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTab.SuspendLayout()
        CType(Me.jsGridProgramas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jsGridPedidos, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.MainPanel.Controls.Add(Me.pnlTab)
        Me.MainPanel.Controls.Add(Me.fraDetalle)
        Me.MainPanel.Size = New System.Drawing.Size(846, 580)
        '
        'fraDetalle
        '
        Me.fraDetalle.Controls.Add(Me.lblfwiQAcumRetrasada)
        Me.fraDetalle.Controls.Add(Me.fwiQAcumRetrasada)
        Me.fraDetalle.Controls.Add(Me.lblFwiIDArticulo)
        Me.fraDetalle.Controls.Add(Me.lblcFwiIDArticulo)
        Me.fraDetalle.Controls.Add(Me.FwiIDArticulo)
        Me.fraDetalle.Controls.Add(Me.lblfwiRefCliente)
        Me.fraDetalle.Controls.Add(Me.fwiRefCliente)
        Me.fraDetalle.Controls.Add(Me.lblfwiIDPedidoEDI)
        Me.fraDetalle.Controls.Add(Me.fwiIDPedidoEDI)
        Me.fraDetalle.Controls.Add(Me.lblFwiIDPrograma)
        Me.fraDetalle.Controls.Add(Me.FwiIDPrograma)
        Me.fraDetalle.Controls.Add(Me.lblFwiFechaPedido)
        Me.fraDetalle.Controls.Add(Me.FwiFechaPedido)
        Me.fraDetalle.Controls.Add(Me.lblFwiIDCliente)
        Me.fraDetalle.Controls.Add(Me.lblcFwiIDCliente)
        Me.fraDetalle.Controls.Add(Me.FwiIDCliente)
        Me.fraDetalle.Controls.Add(Me.lblFwiIDPedido)
        Me.fraDetalle.Controls.Add(Me.FwiIDPedido)
        Me.fraDetalle.Controls.Add(Me.lblFwiIDConsignatario)
        Me.fraDetalle.Controls.Add(Me.FwiIDConsignatario)
        Me.fraDetalle.Controls.Add(Me.lblFwiPedidoCliente)
        Me.fraDetalle.Controls.Add(Me.FwiPedidoCliente)
        Me.fraDetalle.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDetalle.Location = New System.Drawing.Point(0, 0)
        Me.fraDetalle.Name = "fraDetalle"
        Me.fraDetalle.Size = New System.Drawing.Size(846, 112)
        Me.fraDetalle.TabIndex = 3
        Me.fraDetalle.TabStop = False
        Me.fraDetalle.Tag = "IdRec=0;"
        '
        'lblfwiQAcumRetrasada
        '
        Me.lblfwiQAcumRetrasada.Location = New System.Drawing.Point(256, 88)
        Me.lblfwiQAcumRetrasada.Name = "lblfwiQAcumRetrasada"
        Me.lblfwiQAcumRetrasada.Size = New System.Drawing.Size(100, 13)
        Me.lblfwiQAcumRetrasada.TabIndex = 0
        Me.lblfwiQAcumRetrasada.Tag = "IdRec=9618;"
        Me.lblfwiQAcumRetrasada.Text = "Cant. Retrasada"
        '
        'fwiQAcumRetrasada
        '
        Me.TryDataBinding(Me.fwiQAcumRetrasada, New System.Windows.Forms.Binding("Text", Me, "QAcumuladaRetrasada", True))
        Me.fwiQAcumRetrasada.DisabledBackColor = System.Drawing.Color.White
        Me.fwiQAcumRetrasada.Enabled = False
        Me.fwiQAcumRetrasada.Location = New System.Drawing.Point(368, 84)
        Me.fwiQAcumRetrasada.Name = "fwiQAcumRetrasada"
        Me.fwiQAcumRetrasada.Size = New System.Drawing.Size(100, 21)
        Me.fwiQAcumRetrasada.TabIndex = 22
        '
        'lblFwiIDArticulo
        '
        Me.lblFwiIDArticulo.Location = New System.Drawing.Point(256, 64)
        Me.lblFwiIDArticulo.Name = "lblFwiIDArticulo"
        Me.lblFwiIDArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblFwiIDArticulo.TabIndex = 23
        Me.lblFwiIDArticulo.Tag = "IdRec=4377;"
        Me.lblFwiIDArticulo.Text = "Artículo"
        '
        'lblcFwiIDArticulo
        '
        Me.TryDataBinding(Me.lblcFwiIDArticulo, New System.Windows.Forms.Binding("Text", Me, "DescArticulo", True))
        Me.lblcFwiIDArticulo.Location = New System.Drawing.Point(472, 60)
        Me.lblcFwiIDArticulo.Name = "lblcFwiIDArticulo"
        Me.lblcFwiIDArticulo.Size = New System.Drawing.Size(160, 21)
        Me.lblcFwiIDArticulo.TabIndex = 24
        '
        'FwiIDArticulo
        '
        Me.TryDataBinding(Me.FwiIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.FwiIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDArticulo.Enabled = False
        Me.FwiIDArticulo.Location = New System.Drawing.Point(368, 60)
        Me.FwiIDArticulo.Name = "FwiIDArticulo"
        Me.FwiIDArticulo.Size = New System.Drawing.Size(100, 21)
        Me.FwiIDArticulo.TabIndex = 21
        '
        'lblfwiRefCliente
        '
        Me.lblfwiRefCliente.Location = New System.Drawing.Point(664, 60)
        Me.lblfwiRefCliente.Name = "lblfwiRefCliente"
        Me.lblfwiRefCliente.Size = New System.Drawing.Size(74, 13)
        Me.lblfwiRefCliente.TabIndex = 25
        Me.lblfwiRefCliente.Tag = "IdRec=4435;"
        Me.lblfwiRefCliente.Text = "Ref. Cliente"
        '
        'fwiRefCliente
        '
        Me.TryDataBinding(Me.fwiRefCliente, New System.Windows.Forms.Binding("Text", Me, "RefCliente", True))
        Me.fwiRefCliente.DisabledBackColor = System.Drawing.Color.White
        Me.fwiRefCliente.Enabled = False
        Me.fwiRefCliente.Location = New System.Drawing.Point(744, 60)
        Me.fwiRefCliente.Name = "fwiRefCliente"
        Me.fwiRefCliente.Size = New System.Drawing.Size(96, 21)
        Me.fwiRefCliente.TabIndex = 20
        '
        'lblfwiIDPedidoEDI
        '
        Me.lblfwiIDPedidoEDI.Location = New System.Drawing.Point(664, 36)
        Me.lblfwiIDPedidoEDI.Name = "lblfwiIDPedidoEDI"
        Me.lblfwiIDPedidoEDI.Size = New System.Drawing.Size(70, 13)
        Me.lblfwiIDPedidoEDI.TabIndex = 26
        Me.lblfwiIDPedidoEDI.Tag = "IdRec=9493;"
        Me.lblfwiIDPedidoEDI.Text = "Pedido EDI"
        '
        'fwiIDPedidoEDI
        '
        Me.TryDataBinding(Me.fwiIDPedidoEDI, New System.Windows.Forms.Binding("Text", Me, "IDPedidoEDI", True))
        Me.fwiIDPedidoEDI.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDPedidoEDI.Enabled = False
        Me.fwiIDPedidoEDI.Location = New System.Drawing.Point(744, 36)
        Me.fwiIDPedidoEDI.Name = "fwiIDPedidoEDI"
        Me.fwiIDPedidoEDI.Size = New System.Drawing.Size(96, 21)
        Me.fwiIDPedidoEDI.TabIndex = 10
        '
        'lblFwiIDPrograma
        '
        Me.lblFwiIDPrograma.Location = New System.Drawing.Point(16, 16)
        Me.lblFwiIDPrograma.Name = "lblFwiIDPrograma"
        Me.lblFwiIDPrograma.Size = New System.Drawing.Size(63, 13)
        Me.lblFwiIDPrograma.TabIndex = 27
        Me.lblFwiIDPrograma.Tag = "IdRec=4458;"
        Me.lblFwiIDPrograma.Text = "Programa"
        '
        'FwiIDPrograma
        '
        Me.TryDataBinding(Me.FwiIDPrograma, New System.Windows.Forms.Binding("Text", Me, "IDPrograma", True))
        Me.FwiIDPrograma.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDPrograma.Enabled = False
        Me.FwiIDPrograma.Location = New System.Drawing.Point(120, 12)
        Me.FwiIDPrograma.Name = "FwiIDPrograma"
        Me.FwiIDPrograma.Size = New System.Drawing.Size(100, 21)
        Me.FwiIDPrograma.TabIndex = 9
        '
        'lblFwiFechaPedido
        '
        Me.lblFwiFechaPedido.Location = New System.Drawing.Point(15, 88)
        Me.lblFwiFechaPedido.Name = "lblFwiFechaPedido"
        Me.lblFwiFechaPedido.Size = New System.Drawing.Size(82, 13)
        Me.lblFwiFechaPedido.TabIndex = 28
        Me.lblFwiFechaPedido.Tag = "IdRec=5352;"
        Me.lblFwiFechaPedido.Text = "Fecha Pedido"
        '
        'FwiFechaPedido
        '
        Me.TryDataBinding(Me.FwiFechaPedido, New System.Windows.Forms.Binding("BindableValue", Me, "FechaPedido", True))
        Me.FwiFechaPedido.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaPedido.Enabled = False
        Me.FwiFechaPedido.Location = New System.Drawing.Point(120, 85)
        Me.FwiFechaPedido.Name = "FwiFechaPedido"
        Me.FwiFechaPedido.Size = New System.Drawing.Size(100, 21)
        Me.FwiFechaPedido.TabIndex = 8
        '
        'lblFwiIDCliente
        '
        Me.lblFwiIDCliente.Location = New System.Drawing.Point(256, 16)
        Me.lblFwiIDCliente.Name = "lblFwiIDCliente"
        Me.lblFwiIDCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblFwiIDCliente.TabIndex = 29
        Me.lblFwiIDCliente.Tag = "IdRec=4365;"
        Me.lblFwiIDCliente.Text = "Cliente"
        '
        'lblcFwiIDCliente
        '
        Me.TryDataBinding(Me.lblcFwiIDCliente, New System.Windows.Forms.Binding("Text", Me, "DescCliente", True))
        Me.lblcFwiIDCliente.Location = New System.Drawing.Point(472, 12)
        Me.lblcFwiIDCliente.Name = "lblcFwiIDCliente"
        Me.lblcFwiIDCliente.Size = New System.Drawing.Size(160, 21)
        Me.lblcFwiIDCliente.TabIndex = 30
        '
        'FwiIDCliente
        '
        Me.TryDataBinding(Me.FwiIDCliente, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        Me.FwiIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDCliente.Enabled = False
        Me.FwiIDCliente.Location = New System.Drawing.Point(368, 12)
        Me.FwiIDCliente.Name = "FwiIDCliente"
        Me.FwiIDCliente.Size = New System.Drawing.Size(100, 21)
        Me.FwiIDCliente.TabIndex = 7
        '
        'lblFwiIDPedido
        '
        Me.lblFwiIDPedido.Location = New System.Drawing.Point(16, 40)
        Me.lblFwiIDPedido.Name = "lblFwiIDPedido"
        Me.lblFwiIDPedido.Size = New System.Drawing.Size(90, 13)
        Me.lblFwiIDPedido.TabIndex = 31
        Me.lblFwiIDPedido.Tag = "IdRec=7878;"
        Me.lblFwiIDPedido.Text = "Pedido Abierto"
        '
        'FwiIDPedido
        '
        Me.TryDataBinding(Me.FwiIDPedido, New System.Windows.Forms.Binding("Text", Me, "IDPedido", True))
        Me.FwiIDPedido.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDPedido.Enabled = False
        Me.FwiIDPedido.Location = New System.Drawing.Point(120, 36)
        Me.FwiIDPedido.Name = "FwiIDPedido"
        Me.FwiIDPedido.Size = New System.Drawing.Size(100, 21)
        Me.FwiIDPedido.TabIndex = 6
        '
        'lblFwiIDConsignatario
        '
        Me.lblFwiIDConsignatario.Location = New System.Drawing.Point(256, 40)
        Me.lblFwiIDConsignatario.Name = "lblFwiIDConsignatario"
        Me.lblFwiIDConsignatario.Size = New System.Drawing.Size(86, 13)
        Me.lblFwiIDConsignatario.TabIndex = 32
        Me.lblFwiIDConsignatario.Tag = "IdRec=9297;"
        Me.lblFwiIDConsignatario.Text = "Consignatario"
        '
        'FwiIDConsignatario
        '
        Me.TryDataBinding(Me.FwiIDConsignatario, New System.Windows.Forms.Binding("Text", Me, "IDConsignatario", True))
        Me.FwiIDConsignatario.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDConsignatario.Enabled = False
        Me.FwiIDConsignatario.Location = New System.Drawing.Point(368, 36)
        Me.FwiIDConsignatario.Name = "FwiIDConsignatario"
        Me.FwiIDConsignatario.Size = New System.Drawing.Size(100, 21)
        Me.FwiIDConsignatario.TabIndex = 5
        '
        'lblFwiPedidoCliente
        '
        Me.lblFwiPedidoCliente.Location = New System.Drawing.Point(16, 64)
        Me.lblFwiPedidoCliente.Name = "lblFwiPedidoCliente"
        Me.lblFwiPedidoCliente.Size = New System.Drawing.Size(64, 13)
        Me.lblFwiPedidoCliente.TabIndex = 33
        Me.lblFwiPedidoCliente.Tag = "IdRec=9486;"
        Me.lblFwiPedidoCliente.Text = "Su Pedido"
        '
        'FwiPedidoCliente
        '
        Me.TryDataBinding(Me.FwiPedidoCliente, New System.Windows.Forms.Binding("Text", Me, "PedidoCliente", True))
        Me.FwiPedidoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.FwiPedidoCliente.Enabled = False
        Me.FwiPedidoCliente.Location = New System.Drawing.Point(120, 60)
        Me.FwiPedidoCliente.Name = "FwiPedidoCliente"
        Me.FwiPedidoCliente.Size = New System.Drawing.Size(100, 21)
        Me.FwiPedidoCliente.TabIndex = 4
        '
        'TspLineas
        '
        Me.TspLineas.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TspLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TspLineas.Location = New System.Drawing.Point(0, 0)
        Me.TspLineas.Name = "TspLineas"
        Me.TspLineas.Size = New System.Drawing.Size(846, 468)
        Me.TspLineas.TabIndex = 4
        Me.TspLineas.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagepicEDIPedidoVentaLinea, Me.TabPagepicAlbaranes})
        Me.TspLineas.Text = "Albaranes Generados"
        Me.TspLineas.UseThemes = True
        '
        'TabPagepicEDIPedidoVentaLinea
        '
        Me.TabPagepicEDIPedidoVentaLinea.Controls.Add(Me.SplitContainerPrincipal)
        Me.TabPagepicEDIPedidoVentaLinea.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPagepicEDIPedidoVentaLinea.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicEDIPedidoVentaLinea.Name = "TabPagepicEDIPedidoVentaLinea"
        Me.TabPagepicEDIPedidoVentaLinea.Size = New System.Drawing.Size(844, 446)
        Me.TabPagepicEDIPedidoVentaLinea.TabStop = True
        Me.TabPagepicEDIPedidoVentaLinea.Text = "Lectura"
        '
        'SplitContainerPrincipal
        '
        Me.SplitContainerPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerPrincipal.Name = "SplitContainerPrincipal"
        '
        'SplitContainerPrincipal.Panel1
        '
        Me.SplitContainerPrincipal.Panel1.Controls.Add(Me.jsGridEDIPedidoVentaLinea)
        Me.SplitContainerPrincipal.Panel1.Controls.Add(Me.Panel2)
        '
        'SplitContainerPrincipal.Panel2
        '
        Me.SplitContainerPrincipal.Panel2.Controls.Add(Me.SplitContainerDerecha)
        Me.SplitContainerPrincipal.Size = New System.Drawing.Size(844, 446)
        Me.SplitContainerPrincipal.SplitterDistance = 404
        Me.SplitContainerPrincipal.TabIndex = 0
        '
        'jsGridEDIPedidoVentaLinea
        '
        Me.jsGridEDIPedidoVentaLinea.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jsGridEDIPedidoVentaLinea.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        jsGridEDIPedidoVentaLinea_DesignTimeLayout.LayoutString = resources.GetString("jsGridEDIPedidoVentaLinea_DesignTimeLayout.LayoutString")
        Me.jsGridEDIPedidoVentaLinea.DesignTimeLayout = jsGridEDIPedidoVentaLinea_DesignTimeLayout
        Me.jsGridEDIPedidoVentaLinea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsGridEDIPedidoVentaLinea.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.jsGridEDIPedidoVentaLinea.EntityName = "EDIHistoricoLinea"
        Me.jsGridEDIPedidoVentaLinea.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jsGridEDIPedidoVentaLinea.Location = New System.Drawing.Point(0, 29)
        Me.jsGridEDIPedidoVentaLinea.Name = "jsGridEDIPedidoVentaLinea"
        Me.jsGridEDIPedidoVentaLinea.PrimaryDataFields = "IDPedidoEDI"
        Me.jsGridEDIPedidoVentaLinea.SecondaryDataFields = "IDPedidoEDI"
        Me.jsGridEDIPedidoVentaLinea.Size = New System.Drawing.Size(404, 417)
        Me.jsGridEDIPedidoVentaLinea.TabIndex = 19
        Me.jsGridEDIPedidoVentaLinea.Tag = "IdRec=4405:4405:4498:5010:6066:9478:;"
        Me.jsGridEDIPedidoVentaLinea.UpdateMode = Janus.Windows.GridEX.UpdateMode.NotApplicable
        Me.jsGridEDIPedidoVentaLinea.ViewName = "vCTLCIConsultaHistoricoLinea"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblLineasEDI)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(404, 29)
        Me.Panel2.TabIndex = 0
        '
        'lblLineasEDI
        '
        Me.lblLineasEDI.Location = New System.Drawing.Point(7, 7)
        Me.lblLineasEDI.Name = "lblLineasEDI"
        Me.lblLineasEDI.Size = New System.Drawing.Size(68, 13)
        Me.lblLineasEDI.TabIndex = 23
        Me.lblLineasEDI.Text = "Lineas EDI"
        '
        'SplitContainerDerecha
        '
        Me.SplitContainerDerecha.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerDerecha.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerDerecha.Name = "SplitContainerDerecha"
        Me.SplitContainerDerecha.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerDerecha.Panel1
        '
        Me.SplitContainerDerecha.Panel1.Controls.Add(Me.jsGridProgramas)
        Me.SplitContainerDerecha.Panel1.Controls.Add(Me.Panel3)
        '
        'SplitContainerDerecha.Panel2
        '
        Me.SplitContainerDerecha.Panel2.Controls.Add(Me.jsGridPedidos)
        Me.SplitContainerDerecha.Panel2.Controls.Add(Me.Panel4)
        Me.SplitContainerDerecha.Size = New System.Drawing.Size(436, 446)
        Me.SplitContainerDerecha.SplitterDistance = 231
        Me.SplitContainerDerecha.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblProgramas)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(436, 29)
        Me.Panel3.TabIndex = 0
        '
        'lblProgramas
        '
        Me.lblProgramas.Location = New System.Drawing.Point(7, 7)
        Me.lblProgramas.Name = "lblProgramas"
        Me.lblProgramas.Size = New System.Drawing.Size(69, 13)
        Me.lblProgramas.TabIndex = 22
        Me.lblProgramas.Text = "Programas"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblPedidos)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(436, 29)
        Me.Panel4.TabIndex = 1
        '
        'lblPedidos
        '
        Me.lblPedidos.Location = New System.Drawing.Point(7, 7)
        Me.lblPedidos.Name = "lblPedidos"
        Me.lblPedidos.Size = New System.Drawing.Size(51, 13)
        Me.lblPedidos.TabIndex = 21
        Me.lblPedidos.Text = "Pedidos"
        '
        'TabPagepicAlbaranes
        '
        Me.TabPagepicAlbaranes.Controls.Add(Me.jsGridAlbaranes)
        Me.TabPagepicAlbaranes.Controls.Add(Me.Panel1)
        Me.TabPagepicAlbaranes.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicAlbaranes.Name = "TabPagepicAlbaranes"
        Me.TabPagepicAlbaranes.Size = New System.Drawing.Size(844, 446)
        Me.TabPagepicAlbaranes.TabStop = True
        Me.TabPagepicAlbaranes.Text = "Albaranes generados"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtTotal)
        Me.Panel1.Controls.Add(Me.lblTotal)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 406)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(844, 40)
        Me.Panel1.TabIndex = 19
        '
        'txtTotal
        '
        Me.txtTotal.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotal.Enabled = False
        Me.txtTotal.Location = New System.Drawing.Point(740, 8)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(96, 21)
        Me.txtTotal.TabIndex = 1
        Me.txtTotal.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int64
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(636, 12)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(96, 13)
        Me.lblTotal.TabIndex = 0
        Me.lblTotal.Text = "Total Albaranes"
        '
        'jsGridAlbaranes
        '
        Me.jsGridAlbaranes.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        jsGridAlbaranes_DesignTimeLayout.LayoutString = resources.GetString("jsGridAlbaranes_DesignTimeLayout.LayoutString")
        Me.jsGridAlbaranes.DesignTimeLayout = jsGridAlbaranes_DesignTimeLayout
        Me.jsGridAlbaranes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsGridAlbaranes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.jsGridAlbaranes.EntityName = "AlbaranVentaLinea"
        Me.jsGridAlbaranes.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jsGridAlbaranes.Location = New System.Drawing.Point(0, 0)
        Me.jsGridAlbaranes.Name = "jsGridAlbaranes"
        Me.jsGridAlbaranes.PrimaryDataFields = "IDPedidoEDI"
        Me.jsGridAlbaranes.SecondaryDataFields = "IDPedidoEDI"
        Me.jsGridAlbaranes.Size = New System.Drawing.Size(844, 446)
        Me.jsGridAlbaranes.TabIndex = 17
        Me.jsGridAlbaranes.Tag = "IdRec=6072:4355:4376:4377:4380:8428:9478:;"
        Me.jsGridAlbaranes.UpdateMode = Janus.Windows.GridEX.UpdateMode.NotApplicable
        Me.jsGridAlbaranes.ViewName = "vCTLCIConsultaHistoricoAlbaran"
        '
        'pnlTab
        '
        Me.pnlTab.Controls.Add(Me.TspLineas)
        Me.pnlTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTab.Location = New System.Drawing.Point(0, 112)
        Me.pnlTab.Name = "pnlTab"
        Me.pnlTab.Size = New System.Drawing.Size(846, 468)
        Me.pnlTab.TabIndex = 5
        '
        'jsGridProgramas
        '
        Me.jsGridProgramas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jsGridProgramas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        jsGridProgramas_DesignTimeLayout.LayoutString = resources.GetString("jsGridProgramas_DesignTimeLayout.LayoutString")
        Me.jsGridProgramas.DesignTimeLayout = jsGridProgramas_DesignTimeLayout
        Me.jsGridProgramas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsGridProgramas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsGridProgramas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.jsGridProgramas.EntityName = "EDIHistoricoPrograma"
        Me.jsGridProgramas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jsGridProgramas.Location = New System.Drawing.Point(0, 29)
        Me.jsGridProgramas.Name = "jsGridProgramas"
        Me.jsGridProgramas.PrimaryDataFields = "IDPedidoEDI"
        Me.jsGridProgramas.SecondaryDataFields = "IDPedidoEDI"
        Me.jsGridProgramas.Size = New System.Drawing.Size(436, 202)
        Me.jsGridProgramas.TabIndex = 20
        Me.jsGridProgramas.Tag = "IdRec=5010:4498:9478:9407:;"
        Me.jsGridProgramas.UpdateMode = Janus.Windows.GridEX.UpdateMode.NotApplicable
        Me.jsGridProgramas.ViewName = "vCTLCIConsultaHistoricoPrograma"
        '
        'jsGridPedidos
        '
        Me.jsGridPedidos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jsGridPedidos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        jsGridPedidos_DesignTimeLayout.LayoutString = resources.GetString("jsGridPedidos_DesignTimeLayout.LayoutString")
        Me.jsGridPedidos.DesignTimeLayout = jsGridPedidos_DesignTimeLayout
        Me.jsGridPedidos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsGridPedidos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.jsGridPedidos.EntityName = "EDIHistoricoPedido"
        Me.jsGridPedidos.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jsGridPedidos.Location = New System.Drawing.Point(0, 29)
        Me.jsGridPedidos.Name = "jsGridPedidos"
        Me.jsGridPedidos.PrimaryDataFields = "IDPedidoEDI"
        Me.jsGridPedidos.SecondaryDataFields = "IDPedidoEDI"
        Me.jsGridPedidos.Size = New System.Drawing.Size(436, 182)
        Me.jsGridPedidos.TabIndex = 20
        Me.jsGridPedidos.Tag = "IdRec=5010:7773:9479:4405:9478:6066:7780:;"
        Me.jsGridPedidos.UpdateMode = Janus.Windows.GridEX.UpdateMode.NotApplicable
        Me.jsGridPedidos.ViewName = "vCTLCIConsultaHistoricoPedido"
        '
        'CIDetalleHistPedProgEDI
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(854, 653)
        Me.EntityName = "EDIHistoricoCabecera"
        Me.Name = "CIDetalleHistPedProgEDI"
        Me.NavigationFields = "IDPedidoEDI"
        Me.ViewName = "frmCIDetalleHistPedProgEDI"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.fraDetalle.ResumeLayout(False)
        Me.fraDetalle.PerformLayout()
        CType(Me.TspLineas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TspLineas.ResumeLayout(False)
        Me.TabPagepicEDIPedidoVentaLinea.ResumeLayout(False)
        Me.SplitContainerPrincipal.Panel1.ResumeLayout(False)
        Me.SplitContainerPrincipal.Panel2.ResumeLayout(False)
        Me.SplitContainerPrincipal.ResumeLayout(False)
        CType(Me.jsGridEDIPedidoVentaLinea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.SplitContainerDerecha.Panel1.ResumeLayout(False)
        Me.SplitContainerDerecha.Panel2.ResumeLayout(False)
        Me.SplitContainerDerecha.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabPagepicAlbaranes.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.jsGridAlbaranes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTab.ResumeLayout(False)
        CType(Me.jsGridProgramas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jsGridPedidos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

  Friend WithEvents fraDetalle As Engine.UI.Frame
  Friend WithEvents fwiQAcumRetrasada As Engine.UI.TextBox
  Friend WithEvents lblfwiQAcumRetrasada As Engine.UI.Label
  Friend WithEvents FwiIDArticulo As Engine.UI.TextBox
  Friend WithEvents lblFwiIDArticulo As Engine.UI.Label
  Friend WithEvents lblcFwiIDArticulo As Engine.UI.UnderLineLabel
  Friend WithEvents fwiRefCliente As Engine.UI.TextBox
  Friend WithEvents lblfwiRefCliente As Engine.UI.Label
  Friend WithEvents fwiIDPedidoEDI As Engine.UI.TextBox
  Friend WithEvents lblfwiIDPedidoEDI As Engine.UI.Label
  Friend WithEvents FwiIDPrograma As Engine.UI.TextBox
  Friend WithEvents lblFwiIDPrograma As Engine.UI.Label
  Friend WithEvents FwiFechaPedido As Engine.UI.CalendarBox
  Friend WithEvents lblFwiFechaPedido As Engine.UI.Label
  Friend WithEvents FwiIDCliente As Engine.UI.TextBox
  Friend WithEvents lblFwiIDCliente As Engine.UI.Label
  Friend WithEvents lblcFwiIDCliente As Engine.UI.UnderLineLabel
  Friend WithEvents FwiIDPedido As Engine.UI.TextBox
  Friend WithEvents lblFwiIDPedido As Engine.UI.Label
  Friend WithEvents FwiIDConsignatario As Engine.UI.TextBox
  Friend WithEvents lblFwiIDConsignatario As Engine.UI.Label
  Friend WithEvents FwiPedidoCliente As Engine.UI.TextBox
  Friend WithEvents lblFwiPedidoCliente As Engine.UI.Label
  Friend WithEvents TspLineas As Engine.UI.Tab
  Friend WithEvents TabPagepicEDIPedidoVentaLinea As Janus.Windows.UI.Tab.UITabPage
  Friend WithEvents TabPagepicAlbaranes As Janus.Windows.UI.Tab.UITabPage
  Friend WithEvents jsGridAlbaranes As Engine.UI.Grid
  Friend WithEvents pnlTab As Engine.UI.Panel
  Friend WithEvents Panel1 As Engine.UI.Panel
  Friend WithEvents txtTotal As Engine.UI.NumericTextBox
  Friend WithEvents SplitContainerPrincipal As System.Windows.Forms.SplitContainer
  Friend WithEvents Panel2 As Engine.UI.Panel
  Friend WithEvents lblLineasEDI As Engine.UI.Label
  Friend WithEvents jsGridEDIPedidoVentaLinea As Engine.UI.Grid
  Friend WithEvents SplitContainerDerecha As System.Windows.Forms.SplitContainer
  Friend WithEvents Panel3 As Engine.UI.Panel
  Friend WithEvents lblProgramas As Engine.UI.Label
  Friend WithEvents Panel4 As Engine.UI.Panel
  Friend WithEvents lblPedidos As Engine.UI.Label
  Friend WithEvents jsGridProgramas As Engine.UI.Grid
  Friend WithEvents jsGridPedidos As Engine.UI.Grid
  Friend WithEvents lblTotal As Engine.UI.Label

End Class
