Partial Class CIDetalleRPedProgEDI
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents fraDetalle As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FwiIDArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiIDArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblVerificarEDI As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiRefCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiIDPedidoEDI As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiIDPedidoEDI As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDPrograma As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiIDPrograma As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiFechaPedido As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwiFechaPedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiIDCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiIDPedido As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiIDPedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDConsignatario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiIDConsignatario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiPedidoCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiPedidoCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TspLineas As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPagepicEDIPedidoVentaLinea As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPagepicAlbaranes As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents jsGridAlbaranes As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPagepicVerificacion As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents fwiQAcumRetrasada As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiQAcumRetrasada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiVerificarEDI As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiQAcumOK As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents fwiUltAlbaranOK As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents fwiIDUltAlbaranEDI As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiIDUltAlbaranEDI As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiQAcumRecibidaEDI As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiQAcumRecibidaExp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIDUltAlbaranExp As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiIDUltAlbaranExp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlTab As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiRefCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiVerificarEDI As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents fwiQAcumRecibidaExp As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiQAcumRecibidaEDI As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblVerificarEDIBien As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlVerificarMal As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlVerificarBien As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents SplitContainerPrincipal As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainerDerecha As System.Windows.Forms.SplitContainer
    Friend WithEvents jsGridEDIPedidoVentaLinea As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblLineasEDI As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents jsGridProgramas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Panel3 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblProgramas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents jsGridPedidos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Panel4 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblPedidos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Advertencia As System.Windows.Forms.PictureBox

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIDetalleRPedProgEDI))
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout11 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.fraDetalle = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblfwiRefCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIDArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiIDArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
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
        Me.pnlVerificarBien = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblVerificarEDI = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlVerificarMal = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Advertencia = New System.Windows.Forms.PictureBox
        Me.lblVerificarEDIBien = New Cyrinex.Expertis.Engine.UI.Label
        Me.TspLineas = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPagepicEDIPedidoVentaLinea = New Janus.Windows.UI.Tab.UITabPage
        Me.SplitContainerPrincipal = New System.Windows.Forms.SplitContainer
        Me.jsGridEDIPedidoVentaLinea = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblLineasEDI = New Cyrinex.Expertis.Engine.UI.Label
        Me.SplitContainerDerecha = New System.Windows.Forms.SplitContainer
        Me.jsGridProgramas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel3 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblProgramas = New Cyrinex.Expertis.Engine.UI.Label
        Me.jsGridPedidos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel4 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblPedidos = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPagepicAlbaranes = New Janus.Windows.UI.Tab.UITabPage
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.jsGridAlbaranes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagepicVerificacion = New Janus.Windows.UI.Tab.UITabPage
        Me.fwiQAcumRecibidaEDI = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiQAcumRecibidaExp = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FwiVerificarEDI = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiQAcumRetrasada = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiQAcumRetrasada = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiVerificarEDI = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiQAcumOK = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiUltAlbaranOK = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblfwiIDUltAlbaranEDI = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIDUltAlbaranEDI = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiQAcumRecibidaEDI = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiQAcumRecibidaExp = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiIDUltAlbaranExp = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIDUltAlbaranExp = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlTab = New Cyrinex.Expertis.Engine.UI.Panel
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.fraDetalle.SuspendLayout()
        Me.pnlVerificarBien.suspendlayout()
        Me.pnlVerificarMal.suspendlayout()
        CType(Me.Advertencia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TspLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TspLineas.SuspendLayout()
        Me.TabPagepicEDIPedidoVentaLinea.SuspendLayout()
        Me.SplitContainerPrincipal.Panel1.SuspendLayout()
        Me.SplitContainerPrincipal.Panel2.SuspendLayout()
        Me.SplitContainerPrincipal.SuspendLayout()
        CType(Me.jsGridEDIPedidoVentaLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.suspendlayout()
        Me.SplitContainerDerecha.Panel1.SuspendLayout()
        Me.SplitContainerDerecha.Panel2.SuspendLayout()
        Me.SplitContainerDerecha.SuspendLayout()
        CType(Me.jsGridProgramas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.suspendlayout()
        CType(Me.jsGridPedidos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.suspendlayout()
        Me.TabPagepicAlbaranes.SuspendLayout()
        Me.Panel1.suspendlayout()
        CType(Me.jsGridAlbaranes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagepicVerificacion.SuspendLayout()
        CType(Me.FwiVerificarEDI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTab.suspendlayout()
        Me.SuspendLayout()
        '
        'Duplicate
        '
        Me.Duplicate.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Duplicate.Icon = CType(resources.GetObject("Duplicate.Icon"), System.Drawing.Icon)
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
        'GoFirst
        '
        Me.GoFirst.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        '
        'GoPrevious
        '
        Me.GoPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        '
        'GoNext
        '
        Me.GoNext.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        '
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        '
        'Ok
        '
        Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        '
        'Print
        '
        Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Search
        '
        Me.Search.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        '
        'FindText
        '
        Me.FindText.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Find
        '
        Me.Find.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        '
        'Requery
        '
        Me.Requery.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.pnlTab)
        Me.MainPanel.Controls.Add(Me.fraDetalle)
        Me.MainPanel.Size = New System.Drawing.Size(864, 596)
        '
        'fraDetalle
        '
        Me.fraDetalle.Controls.Add(Me.lblfwiRefCliente)
        Me.fraDetalle.Controls.Add(Me.lblFwiIDArticulo)
        Me.fraDetalle.Controls.Add(Me.lblcFwiIDArticulo)
        Me.fraDetalle.Controls.Add(Me.FwiIDArticulo)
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
        Me.fraDetalle.Controls.Add(Me.pnlVerificarBien)
        Me.fraDetalle.Controls.Add(Me.pnlVerificarMal)
        Me.fraDetalle.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDetalle.Location = New System.Drawing.Point(0, 0)
        Me.fraDetalle.Name = "fraDetalle"
        Me.fraDetalle.Size = New System.Drawing.Size(864, 136)
        Me.fraDetalle.TabIndex = 3
        Me.fraDetalle.TabStop = False
        Me.fraDetalle.Tag = "IdRec=0;"
        '
        'lblfwiRefCliente
        '
        Me.lblfwiRefCliente.Location = New System.Drawing.Point(672, 64)
        Me.lblfwiRefCliente.Name = "lblfwiRefCliente"
        Me.lblfwiRefCliente.Size = New System.Drawing.Size(74, 13)
        Me.lblfwiRefCliente.TabIndex = 41
        Me.lblfwiRefCliente.Tag = "IdRec=4435;"
        Me.lblfwiRefCliente.Text = "Ref. Cliente"
        '
        'lblFwiIDArticulo
        '
        Me.lblFwiIDArticulo.Location = New System.Drawing.Point(248, 64)
        Me.lblFwiIDArticulo.Name = "lblFwiIDArticulo"
        Me.lblFwiIDArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblFwiIDArticulo.TabIndex = 0
        Me.lblFwiIDArticulo.Tag = "IdRec=4377;"
        Me.lblFwiIDArticulo.Text = "Artículo"
        '
        'lblcFwiIDArticulo
        '
        Me.TryDataBinding(Me.lblcFwiIDArticulo, New System.Windows.Forms.Binding("Text", Me, "DescArticulo", True))
        Me.lblcFwiIDArticulo.Location = New System.Drawing.Point(440, 64)
        Me.lblcFwiIDArticulo.Name = "lblcFwiIDArticulo"
        Me.lblcFwiIDArticulo.Size = New System.Drawing.Size(208, 21)
        Me.lblcFwiIDArticulo.TabIndex = 1
        '
        'FwiIDArticulo
        '
        Me.TryDataBinding(Me.FwiIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.FwiIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDArticulo.Enabled = False
        Me.FwiIDArticulo.Location = New System.Drawing.Point(336, 64)
        Me.FwiIDArticulo.Name = "FwiIDArticulo"
        Me.FwiIDArticulo.Size = New System.Drawing.Size(100, 21)
        Me.FwiIDArticulo.TabIndex = 30
        '
        'fwiRefCliente
        '
        Me.TryDataBinding(Me.fwiRefCliente, New System.Windows.Forms.Binding("Text", Me, "RefCliente", True))
        Me.fwiRefCliente.DisabledBackColor = System.Drawing.Color.White
        Me.fwiRefCliente.Enabled = False
        Me.fwiRefCliente.Location = New System.Drawing.Point(760, 64)
        Me.fwiRefCliente.Name = "fwiRefCliente"
        Me.fwiRefCliente.Size = New System.Drawing.Size(96, 21)
        Me.fwiRefCliente.TabIndex = 20
        '
        'lblfwiIDPedidoEDI
        '
        Me.lblfwiIDPedidoEDI.Location = New System.Drawing.Point(672, 40)
        Me.lblfwiIDPedidoEDI.Name = "lblfwiIDPedidoEDI"
        Me.lblfwiIDPedidoEDI.Size = New System.Drawing.Size(70, 13)
        Me.lblfwiIDPedidoEDI.TabIndex = 33
        Me.lblfwiIDPedidoEDI.Tag = "IdRec=9478;"
        Me.lblfwiIDPedidoEDI.Text = "Pedido EDI"
        '
        'fwiIDPedidoEDI
        '
        Me.TryDataBinding(Me.fwiIDPedidoEDI, New System.Windows.Forms.Binding("Text", Me, "IDPedidoEDI", True))
        Me.fwiIDPedidoEDI.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDPedidoEDI.Enabled = False
        Me.fwiIDPedidoEDI.Location = New System.Drawing.Point(760, 40)
        Me.fwiIDPedidoEDI.Name = "fwiIDPedidoEDI"
        Me.fwiIDPedidoEDI.Size = New System.Drawing.Size(96, 21)
        Me.fwiIDPedidoEDI.TabIndex = 10
        '
        'lblFwiIDPrograma
        '
        Me.lblFwiIDPrograma.Location = New System.Drawing.Point(16, 16)
        Me.lblFwiIDPrograma.Name = "lblFwiIDPrograma"
        Me.lblFwiIDPrograma.Size = New System.Drawing.Size(63, 13)
        Me.lblFwiIDPrograma.TabIndex = 34
        Me.lblFwiIDPrograma.Tag = "IdRec=4458;"
        Me.lblFwiIDPrograma.Text = "Programa"
        '
        'FwiIDPrograma
        '
        Me.TryDataBinding(Me.FwiIDPrograma, New System.Windows.Forms.Binding("Text", Me, "IDPrograma", True))
        Me.FwiIDPrograma.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDPrograma.Enabled = False
        Me.FwiIDPrograma.Location = New System.Drawing.Point(112, 16)
        Me.FwiIDPrograma.Name = "FwiIDPrograma"
        Me.FwiIDPrograma.Size = New System.Drawing.Size(100, 21)
        Me.FwiIDPrograma.TabIndex = 9
        '
        'lblFwiFechaPedido
        '
        Me.lblFwiFechaPedido.Location = New System.Drawing.Point(16, 88)
        Me.lblFwiFechaPedido.Name = "lblFwiFechaPedido"
        Me.lblFwiFechaPedido.Size = New System.Drawing.Size(82, 13)
        Me.lblFwiFechaPedido.TabIndex = 35
        Me.lblFwiFechaPedido.Tag = "IdRec=5352;"
        Me.lblFwiFechaPedido.Text = "Fecha Pedido"
        '
        'FwiFechaPedido
        '
        Me.TryDataBinding(Me.FwiFechaPedido, New System.Windows.Forms.Binding("BindableValue", Me, "FechaPedido", True))
        Me.FwiFechaPedido.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaPedido.Enabled = False
        Me.FwiFechaPedido.Location = New System.Drawing.Point(112, 88)
        Me.FwiFechaPedido.Name = "FwiFechaPedido"
        Me.FwiFechaPedido.Size = New System.Drawing.Size(100, 21)
        Me.FwiFechaPedido.TabIndex = 8
        '
        'lblFwiIDCliente
        '
        Me.lblFwiIDCliente.Location = New System.Drawing.Point(248, 16)
        Me.lblFwiIDCliente.Name = "lblFwiIDCliente"
        Me.lblFwiIDCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblFwiIDCliente.TabIndex = 36
        Me.lblFwiIDCliente.Tag = "IdRec=4365;"
        Me.lblFwiIDCliente.Text = "Cliente"
        '
        'lblcFwiIDCliente
        '
        Me.TryDataBinding(Me.lblcFwiIDCliente, New System.Windows.Forms.Binding("Text", Me, "DescCliente", True))
        Me.lblcFwiIDCliente.Location = New System.Drawing.Point(440, 16)
        Me.lblcFwiIDCliente.Name = "lblcFwiIDCliente"
        Me.lblcFwiIDCliente.Size = New System.Drawing.Size(208, 21)
        Me.lblcFwiIDCliente.TabIndex = 37
        '
        'FwiIDCliente
        '
        Me.TryDataBinding(Me.FwiIDCliente, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        Me.FwiIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDCliente.Enabled = False
        Me.FwiIDCliente.Location = New System.Drawing.Point(336, 16)
        Me.FwiIDCliente.Name = "FwiIDCliente"
        Me.FwiIDCliente.Size = New System.Drawing.Size(100, 21)
        Me.FwiIDCliente.TabIndex = 7
        '
        'lblFwiIDPedido
        '
        Me.lblFwiIDPedido.Location = New System.Drawing.Point(16, 40)
        Me.lblFwiIDPedido.Name = "lblFwiIDPedido"
        Me.lblFwiIDPedido.Size = New System.Drawing.Size(90, 13)
        Me.lblFwiIDPedido.TabIndex = 38
        Me.lblFwiIDPedido.Tag = "IdRec=7878;"
        Me.lblFwiIDPedido.Text = "Pedido Abierto"
        '
        'FwiIDPedido
        '
        Me.TryDataBinding(Me.FwiIDPedido, New System.Windows.Forms.Binding("Text", Me, "IDPedido", True))
        Me.FwiIDPedido.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDPedido.Enabled = False
        Me.FwiIDPedido.Location = New System.Drawing.Point(112, 40)
        Me.FwiIDPedido.Name = "FwiIDPedido"
        Me.FwiIDPedido.Size = New System.Drawing.Size(100, 21)
        Me.FwiIDPedido.TabIndex = 6
        '
        'lblFwiIDConsignatario
        '
        Me.lblFwiIDConsignatario.Location = New System.Drawing.Point(248, 40)
        Me.lblFwiIDConsignatario.Name = "lblFwiIDConsignatario"
        Me.lblFwiIDConsignatario.Size = New System.Drawing.Size(86, 13)
        Me.lblFwiIDConsignatario.TabIndex = 39
        Me.lblFwiIDConsignatario.Tag = "IdRec=9297;"
        Me.lblFwiIDConsignatario.Text = "Consignatario"
        '
        'FwiIDConsignatario
        '
        Me.TryDataBinding(Me.FwiIDConsignatario, New System.Windows.Forms.Binding("Text", Me, "IDConsignatario", True))
        Me.FwiIDConsignatario.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDConsignatario.Enabled = False
        Me.FwiIDConsignatario.Location = New System.Drawing.Point(336, 40)
        Me.FwiIDConsignatario.Name = "FwiIDConsignatario"
        Me.FwiIDConsignatario.Size = New System.Drawing.Size(100, 21)
        Me.FwiIDConsignatario.TabIndex = 5
        '
        'lblFwiPedidoCliente
        '
        Me.lblFwiPedidoCliente.Location = New System.Drawing.Point(16, 64)
        Me.lblFwiPedidoCliente.Name = "lblFwiPedidoCliente"
        Me.lblFwiPedidoCliente.Size = New System.Drawing.Size(64, 13)
        Me.lblFwiPedidoCliente.TabIndex = 40
        Me.lblFwiPedidoCliente.Tag = "IdRec=9486;"
        Me.lblFwiPedidoCliente.Text = "Su Pedido"
        '
        'FwiPedidoCliente
        '
        Me.TryDataBinding(Me.FwiPedidoCliente, New System.Windows.Forms.Binding("Text", Me, "PedidoCliente", True))
        Me.FwiPedidoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.FwiPedidoCliente.Enabled = False
        Me.FwiPedidoCliente.Location = New System.Drawing.Point(112, 64)
        Me.FwiPedidoCliente.Name = "FwiPedidoCliente"
        Me.FwiPedidoCliente.Size = New System.Drawing.Size(100, 21)
        Me.FwiPedidoCliente.TabIndex = 4
        '
        'pnlVerificarBien
        '
        Me.pnlVerificarBien.Controls.Add(Me.lblVerificarEDI)
        Me.pnlVerificarBien.Location = New System.Drawing.Point(312, 88)
        Me.pnlVerificarBien.Name = "pnlVerificarBien"
        Me.pnlVerificarBien.Size = New System.Drawing.Size(408, 32)
        Me.pnlVerificarBien.TabIndex = 48
        '
        'lblVerificarEDI
        '
        Me.lblVerificarEDI.Location = New System.Drawing.Point(0, 0)
        Me.lblVerificarEDI.Name = "lblVerificarEDI"
        Me.lblVerificarEDI.Size = New System.Drawing.Size(0, 13)
        Me.lblVerificarEDI.TabIndex = 31
        Me.lblVerificarEDI.Tag = "IdRec=0;"
        Me.lblVerificarEDI.Visible = False
        '
        'pnlVerificarMal
        '
        Me.pnlVerificarMal.Controls.Add(Me.Advertencia)
        Me.pnlVerificarMal.Controls.Add(Me.lblVerificarEDIBien)
        Me.pnlVerificarMal.Location = New System.Drawing.Point(240, 80)
        Me.pnlVerificarMal.Name = "pnlVerificarMal"
        Me.pnlVerificarMal.Size = New System.Drawing.Size(472, 48)
        Me.pnlVerificarMal.TabIndex = 47
        '
        'Advertencia
        '
        Me.Advertencia.Location = New System.Drawing.Point(8, 0)
        Me.Advertencia.Name = "Advertencia"
        Me.Advertencia.Size = New System.Drawing.Size(48, 48)
        Me.Advertencia.TabIndex = 42
        Me.Advertencia.TabStop = False
        '
        'lblVerificarEDIBien
        '
        Me.lblVerificarEDIBien.Location = New System.Drawing.Point(64, 24)
        Me.lblVerificarEDIBien.Name = "lblVerificarEDIBien"
        Me.lblVerificarEDIBien.Size = New System.Drawing.Size(0, 13)
        Me.lblVerificarEDIBien.TabIndex = 43
        Me.lblVerificarEDIBien.Tag = "IdRec=0;"
        '
        'TspLineas
        '
        Me.TspLineas.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TspLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TspLineas.Location = New System.Drawing.Point(0, 0)
        Me.TspLineas.Name = "TspLineas"
        Me.TspLineas.Size = New System.Drawing.Size(864, 460)
        Me.TspLineas.TabIndex = 4
        Me.TspLineas.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagepicEDIPedidoVentaLinea, Me.TabPagepicAlbaranes, Me.TabPagepicVerificacion})
        Me.TspLineas.Text = "Verificación"
        Me.TspLineas.UseThemes = True
        '
        'TabPagepicEDIPedidoVentaLinea
        '
        Me.TabPagepicEDIPedidoVentaLinea.Controls.Add(Me.SplitContainerPrincipal)
        Me.TabPagepicEDIPedidoVentaLinea.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicEDIPedidoVentaLinea.Name = "TabPagepicEDIPedidoVentaLinea"
        Me.TabPagepicEDIPedidoVentaLinea.Size = New System.Drawing.Size(862, 438)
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
        Me.SplitContainerPrincipal.Size = New System.Drawing.Size(862, 438)
        Me.SplitContainerPrincipal.SplitterDistance = 433
        Me.SplitContainerPrincipal.TabIndex = 0
        '
        'jsGridEDIPedidoVentaLinea
        '
        Me.jsGridEDIPedidoVentaLinea.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        GridEXLayout3.LayoutString = resources.GetString("jsGridEDIPedidoVentaLinea_DesignTimeLayout.LayoutString")
        Me.jsGridEDIPedidoVentaLinea.DesignTimeLayout = GridEXLayout3
        Me.jsGridEDIPedidoVentaLinea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsGridEDIPedidoVentaLinea.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsGridEDIPedidoVentaLinea.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.ControlEnter
        Me.jsGridEDIPedidoVentaLinea.EntityName = "EDIPedidoVentaLinea"
        Me.jsGridEDIPedidoVentaLinea.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jsGridEDIPedidoVentaLinea.Location = New System.Drawing.Point(0, 29)
        Me.jsGridEDIPedidoVentaLinea.Name = "jsGridEDIPedidoVentaLinea"
        Me.jsGridEDIPedidoVentaLinea.PrimaryDataFields = "IDPedidoEDI"
        Me.jsGridEDIPedidoVentaLinea.SecondaryDataFields = "IDPedidoEDI"
        Me.jsGridEDIPedidoVentaLinea.Size = New System.Drawing.Size(433, 409)
        Me.jsGridEDIPedidoVentaLinea.TabIndex = 47
        Me.jsGridEDIPedidoVentaLinea.Tag = "IdRec=4405:4405:4498:5010:9477:6066:9478:;"
        Me.jsGridEDIPedidoVentaLinea.UpdateMode = Janus.Windows.GridEX.UpdateMode.WithoutUpdate
        Me.jsGridEDIPedidoVentaLinea.ViewName = "vCTLCIPedidosLineasEDI"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblLineasEDI)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(433, 29)
        Me.Panel2.TabIndex = 1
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
        Me.SplitContainerDerecha.Size = New System.Drawing.Size(425, 438)
        Me.SplitContainerDerecha.SplitterDistance = 214
        Me.SplitContainerDerecha.TabIndex = 0
        '
        'jsGridProgramas
        '
        Me.jsGridProgramas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        GridEXLayout1.LayoutString = resources.GetString("jsGridProgramas_DesignTimeLayout.LayoutString")
        Me.jsGridProgramas.DesignTimeLayout = GridEXLayout1
        Me.jsGridProgramas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsGridProgramas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsGridProgramas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.ControlEnter
        Me.jsGridProgramas.EntityName = "ProgramaLinea"
        Me.jsGridProgramas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jsGridProgramas.Location = New System.Drawing.Point(0, 29)
        Me.jsGridProgramas.Name = "jsGridProgramas"
        Me.jsGridProgramas.PrimaryDataFields = "IDPedidoEDI"
        Me.jsGridProgramas.SecondaryDataFields = "IDPedidoEDI"
        Me.jsGridProgramas.Size = New System.Drawing.Size(425, 185)
        Me.jsGridProgramas.TabIndex = 48
        Me.jsGridProgramas.Tag = "IdRec=5010:4498:4505:9478:9407:;"
        Me.jsGridProgramas.UpdateMode = Janus.Windows.GridEX.UpdateMode.WithoutUpdate
        Me.jsGridProgramas.ViewName = "VCTLCIProgramasEDI"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblProgramas)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(425, 29)
        Me.Panel3.TabIndex = 1
        '
        'lblProgramas
        '
        Me.lblProgramas.Location = New System.Drawing.Point(7, 7)
        Me.lblProgramas.Name = "lblProgramas"
        Me.lblProgramas.Size = New System.Drawing.Size(148, 13)
        Me.lblProgramas.TabIndex = 22
        Me.lblProgramas.Text = "Programas sin confirmar"
        '
        'jsGridPedidos
        '
        Me.jsGridPedidos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        GridEXLayout4.LayoutString = resources.GetString("jsGridPedidos_DesignTimeLayout.LayoutString")
        Me.jsGridPedidos.DesignTimeLayout = GridEXLayout4
        Me.jsGridPedidos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsGridPedidos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsGridPedidos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.ControlEnter
        Me.jsGridPedidos.EntityName = "PedidoVentaLinea"
        Me.jsGridPedidos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jsGridPedidos.Location = New System.Drawing.Point(0, 29)
        Me.jsGridPedidos.Name = "jsGridPedidos"
        Me.jsGridPedidos.PrimaryDataFields = "IDPedidoEDI"
        Me.jsGridPedidos.SecondaryDataFields = "IDPedidoEDI"
        Me.jsGridPedidos.Size = New System.Drawing.Size(425, 191)
        Me.jsGridPedidos.TabIndex = 49
        Me.jsGridPedidos.Tag = "IdRec=5010:7773:9479:4405:4505:9478:6066:7780:;"
        Me.jsGridPedidos.UpdateMode = Janus.Windows.GridEX.UpdateMode.WithoutUpdate
        Me.jsGridPedidos.ViewName = "VCTLCIPedidosEDI"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblPedidos)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(425, 29)
        Me.Panel4.TabIndex = 2
        '
        'lblPedidos
        '
        Me.lblPedidos.Location = New System.Drawing.Point(7, 7)
        Me.lblPedidos.Name = "lblPedidos"
        Me.lblPedidos.Size = New System.Drawing.Size(125, 13)
        Me.lblPedidos.TabIndex = 21
        Me.lblPedidos.Text = "Pedidos confirmados"
        '
        'TabPagepicAlbaranes
        '
        Me.TabPagepicAlbaranes.Controls.Add(Me.jsGridAlbaranes)
        Me.TabPagepicAlbaranes.Controls.Add(Me.Panel1)
        Me.TabPagepicAlbaranes.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicAlbaranes.Name = "TabPagepicAlbaranes"
        Me.TabPagepicAlbaranes.Size = New System.Drawing.Size(862, 438)
        Me.TabPagepicAlbaranes.TabStop = True
        Me.TabPagepicAlbaranes.Text = "Albaranes Generados"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtTotal)
        Me.Panel1.Controls.Add(Me.lblTotal)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 398)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(862, 40)
        Me.Panel1.TabIndex = 18
        '
        'txtTotal
        '
        Me.txtTotal.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotal.Enabled = False
        Me.txtTotal.Location = New System.Drawing.Point(741, 8)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(113, 21)
        Me.txtTotal.TabIndex = 1
        Me.txtTotal.ValueType = Janus.Windows.GridEX.NumericEditValueType.Integer
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(637, 13)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(96, 13)
        Me.lblTotal.TabIndex = 0
        Me.lblTotal.Text = "Total Albaranes"
        '
        'jsGridAlbaranes
        '
        Me.jsGridAlbaranes.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jsGridAlbaranes.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridEXLayout2.LayoutString = resources.GetString("jsGridAlbaranes_DesignTimeLayout.LayoutString")
        Me.jsGridAlbaranes.DesignTimeLayout = GridEXLayout2
        Me.jsGridAlbaranes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsGridAlbaranes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.ControlEnter
        Me.jsGridAlbaranes.EntityName = "AlbaranVentaLinea"
        Me.jsGridAlbaranes.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jsGridAlbaranes.Location = New System.Drawing.Point(0, 0)
        Me.jsGridAlbaranes.Name = "jsGridAlbaranes"
        Me.jsGridAlbaranes.PrimaryDataFields = "IDPedidoEDI"
        Me.jsGridAlbaranes.SecondaryDataFields = "IDPedidoEDI"
        Me.jsGridAlbaranes.Size = New System.Drawing.Size(862, 438)
        Me.jsGridAlbaranes.TabIndex = 17
        Me.jsGridAlbaranes.Tag = "IdRec=6072:4355:4376:4377:4380:8428:9478:;"
        Me.jsGridAlbaranes.UpdateMode = Janus.Windows.GridEX.UpdateMode.WithoutUpdate
        Me.jsGridAlbaranes.ViewName = "VCTLCIAlbaranesEDI"
        '
        'TabPagepicVerificacion
        '
        Me.TabPagepicVerificacion.Controls.Add(Me.fwiQAcumRecibidaEDI)
        Me.TabPagepicVerificacion.Controls.Add(Me.fwiQAcumRecibidaExp)
        Me.TabPagepicVerificacion.Controls.Add(Me.FwiVerificarEDI)
        Me.TabPagepicVerificacion.Controls.Add(Me.lblfwiQAcumRetrasada)
        Me.TabPagepicVerificacion.Controls.Add(Me.fwiQAcumRetrasada)
        Me.TabPagepicVerificacion.Controls.Add(Me.lblfwiVerificarEDI)
        Me.TabPagepicVerificacion.Controls.Add(Me.fwiQAcumOK)
        Me.TabPagepicVerificacion.Controls.Add(Me.fwiUltAlbaranOK)
        Me.TabPagepicVerificacion.Controls.Add(Me.lblfwiIDUltAlbaranEDI)
        Me.TabPagepicVerificacion.Controls.Add(Me.fwiIDUltAlbaranEDI)
        Me.TabPagepicVerificacion.Controls.Add(Me.lblfwiQAcumRecibidaEDI)
        Me.TabPagepicVerificacion.Controls.Add(Me.lblfwiQAcumRecibidaExp)
        Me.TabPagepicVerificacion.Controls.Add(Me.lblfwiIDUltAlbaranExp)
        Me.TabPagepicVerificacion.Controls.Add(Me.fwiIDUltAlbaranExp)
        Me.TabPagepicVerificacion.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicVerificacion.Name = "TabPagepicVerificacion"
        Me.TabPagepicVerificacion.Size = New System.Drawing.Size(862, 438)
        Me.TabPagepicVerificacion.TabStop = True
        Me.TabPagepicVerificacion.Text = "Verificación"
        '
        'fwiQAcumRecibidaEDI
        '
        Me.TryDataBinding(Me.fwiQAcumRecibidaEDI, New System.Windows.Forms.Binding("Value", Me, "QAcumRecibidaEDI", True))
        Me.fwiQAcumRecibidaEDI.DisabledBackColor = System.Drawing.Color.White
        Me.fwiQAcumRecibidaEDI.Enabled = False
        Me.fwiQAcumRecibidaEDI.Location = New System.Drawing.Point(168, 120)
        Me.fwiQAcumRecibidaEDI.Name = "fwiQAcumRecibidaEDI"
        Me.fwiQAcumRecibidaEDI.Size = New System.Drawing.Size(109, 21)
        Me.fwiQAcumRecibidaEDI.TabIndex = 46
        '
        'fwiQAcumRecibidaExp
        '
        Me.fwiQAcumRecibidaExp.DisabledBackColor = System.Drawing.Color.White
        Me.fwiQAcumRecibidaExp.Location = New System.Drawing.Point(464, 120)
        Me.fwiQAcumRecibidaExp.Name = "fwiQAcumRecibidaExp"
        Me.fwiQAcumRecibidaExp.Size = New System.Drawing.Size(104, 21)
        Me.fwiQAcumRecibidaExp.TabIndex = 45
        '
        'FwiVerificarEDI
        '
        Me.TryDataBinding(Me.FwiVerificarEDI, New System.Windows.Forms.Binding("Value", Me, "VerificarEDI", True))
        GridEXLayout11.LayoutString = resources.GetString("FwiVerificarEDI_DesignTimeLayout.LayoutString")
        Me.FwiVerificarEDI.DesignTimeLayout = GridEXLayout11
        Me.FwiVerificarEDI.DisabledBackColor = System.Drawing.Color.White
        Me.FwiVerificarEDI.DisplayMember = "Text"
        Me.FwiVerificarEDI.Enabled = False
        Me.FwiVerificarEDI.Location = New System.Drawing.Point(168, 24)
        Me.FwiVerificarEDI.Name = "FwiVerificarEDI"
        Me.FwiVerificarEDI.SelectedIndex = -1
        Me.FwiVerificarEDI.SelectedItem = Nothing
        Me.FwiVerificarEDI.Size = New System.Drawing.Size(109, 21)
        Me.FwiVerificarEDI.TabIndex = 39
        '
        'lblfwiQAcumRetrasada
        '
        Me.lblfwiQAcumRetrasada.Location = New System.Drawing.Point(32, 168)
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
        Me.fwiQAcumRetrasada.Location = New System.Drawing.Point(168, 168)
        Me.fwiQAcumRetrasada.Name = "fwiQAcumRetrasada"
        Me.fwiQAcumRetrasada.Size = New System.Drawing.Size(109, 21)
        Me.fwiQAcumRetrasada.TabIndex = 32
        '
        'lblfwiVerificarEDI
        '
        Me.lblfwiVerificarEDI.Location = New System.Drawing.Point(32, 24)
        Me.lblfwiVerificarEDI.Name = "lblfwiVerificarEDI"
        Me.lblfwiVerificarEDI.Size = New System.Drawing.Size(76, 13)
        Me.lblfwiVerificarEDI.TabIndex = 33
        Me.lblfwiVerificarEDI.Tag = "IdRec=9334;"
        Me.lblfwiVerificarEDI.Text = "VerificarEDI"
        '
        'fwiQAcumOK
        '
        Me.fwiQAcumOK.Enabled = False
        Me.fwiQAcumOK.Location = New System.Drawing.Point(584, 120)
        Me.fwiQAcumOK.Name = "fwiQAcumOK"
        Me.fwiQAcumOK.Size = New System.Drawing.Size(76, 26)
        Me.fwiQAcumOK.TabIndex = 27
        Me.fwiQAcumOK.Text = "Correcto"
        '
        'fwiUltAlbaranOK
        '
        Me.fwiUltAlbaranOK.Enabled = False
        Me.fwiUltAlbaranOK.Location = New System.Drawing.Point(584, 72)
        Me.fwiUltAlbaranOK.Name = "fwiUltAlbaranOK"
        Me.fwiUltAlbaranOK.Size = New System.Drawing.Size(80, 21)
        Me.fwiUltAlbaranOK.TabIndex = 26
        Me.fwiUltAlbaranOK.Text = "Correcto"
        '
        'lblfwiIDUltAlbaranEDI
        '
        Me.lblfwiIDUltAlbaranEDI.Location = New System.Drawing.Point(32, 72)
        Me.lblfwiIDUltAlbaranEDI.Name = "lblfwiIDUltAlbaranEDI"
        Me.lblfwiIDUltAlbaranEDI.Size = New System.Drawing.Size(99, 13)
        Me.lblfwiIDUltAlbaranEDI.TabIndex = 34
        Me.lblfwiIDUltAlbaranEDI.Tag = "IdRec=9488;"
        Me.lblfwiIDUltAlbaranEDI.Text = "Últ. Albarán EDI"
        '
        'fwiIDUltAlbaranEDI
        '
        Me.TryDataBinding(Me.fwiIDUltAlbaranEDI, New System.Windows.Forms.Binding("Text", Me, "IDUltimoAlbaran", True))
        Me.fwiIDUltAlbaranEDI.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDUltAlbaranEDI.Enabled = False
        Me.fwiIDUltAlbaranEDI.Location = New System.Drawing.Point(168, 72)
        Me.fwiIDUltAlbaranEDI.Name = "fwiIDUltAlbaranEDI"
        Me.fwiIDUltAlbaranEDI.Size = New System.Drawing.Size(108, 21)
        Me.fwiIDUltAlbaranEDI.TabIndex = 25
        '
        'lblfwiQAcumRecibidaEDI
        '
        Me.lblfwiQAcumRecibidaEDI.Location = New System.Drawing.Point(32, 120)
        Me.lblfwiQAcumRecibidaEDI.Name = "lblfwiQAcumRecibidaEDI"
        Me.lblfwiQAcumRecibidaEDI.Size = New System.Drawing.Size(129, 13)
        Me.lblfwiQAcumRecibidaEDI.TabIndex = 35
        Me.lblfwiQAcumRecibidaEDI.Tag = "IdRec=9489;"
        Me.lblfwiQAcumRecibidaEDI.Text = "Cant. acumulada EDI"
        '
        'lblfwiQAcumRecibidaExp
        '
        Me.lblfwiQAcumRecibidaExp.Location = New System.Drawing.Point(304, 120)
        Me.lblfwiQAcumRecibidaExp.Name = "lblfwiQAcumRecibidaExp"
        Me.lblfwiQAcumRecibidaExp.Size = New System.Drawing.Size(154, 13)
        Me.lblfwiQAcumRecibidaExp.TabIndex = 36
        Me.lblfwiQAcumRecibidaExp.Tag = "IdRec=9490;"
        Me.lblfwiQAcumRecibidaExp.Text = "Cant. acumulada Expertis"
        '
        'lblfwiIDUltAlbaranExp
        '
        Me.lblfwiIDUltAlbaranExp.Location = New System.Drawing.Point(304, 72)
        Me.lblfwiIDUltAlbaranExp.Name = "lblfwiIDUltAlbaranExp"
        Me.lblfwiIDUltAlbaranExp.Size = New System.Drawing.Size(124, 13)
        Me.lblfwiIDUltAlbaranExp.TabIndex = 37
        Me.lblfwiIDUltAlbaranExp.Tag = "IdRec=9491;"
        Me.lblfwiIDUltAlbaranExp.Text = "Últ. Albarán Expertis"
        '
        'fwiIDUltAlbaranExp
        '
        Me.fwiIDUltAlbaranExp.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDUltAlbaranExp.Enabled = False
        Me.fwiIDUltAlbaranExp.Location = New System.Drawing.Point(464, 72)
        Me.fwiIDUltAlbaranExp.Name = "fwiIDUltAlbaranExp"
        Me.fwiIDUltAlbaranExp.Size = New System.Drawing.Size(104, 21)
        Me.fwiIDUltAlbaranExp.TabIndex = 22
        '
        'pnlTab
        '
        Me.pnlTab.Controls.Add(Me.TspLineas)
        Me.pnlTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTab.Location = New System.Drawing.Point(0, 136)
        Me.pnlTab.Name = "pnlTab"
        Me.pnlTab.Size = New System.Drawing.Size(864, 460)
        Me.pnlTab.TabIndex = 5
        '
        'CIDetalleRPedProgEDI
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(872, 669)
        Me.EntityName = "EDIPedidoVentaCabecera"
        Me.Name = "CIDetalleRPedProgEDI"
        Me.NavigationFields = "IDPedidoEDI"
        Me.ViewName = "frmCIDetalleRPedProgEDI"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.fraDetalle.ResumeLayout(False)
        Me.fraDetalle.PerformLayout()
        Me.pnlVerificarBien.ResumeLayout(False)
        Me.pnlVerificarBien.PerformLayout()
        Me.pnlVerificarMal.ResumeLayout(False)
        Me.pnlVerificarMal.PerformLayout()
        CType(Me.Advertencia, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.jsGridProgramas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.jsGridPedidos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabPagepicAlbaranes.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.jsGridAlbaranes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagepicVerificacion.ResumeLayout(False)
        Me.TabPagepicVerificacion.PerformLayout()
        CType(Me.FwiVerificarEDI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
