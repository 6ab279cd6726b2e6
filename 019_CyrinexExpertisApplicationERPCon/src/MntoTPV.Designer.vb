Partial Class MntoTPV
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoTPV))
        Dim GrdTPV_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboTarifa_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ImgLstButtons = New System.Windows.Forms.ImageList(Me.components)
        Me.FlowMainButtons = New System.Windows.Forms.FlowLayoutPanel
        Me.SplMain = New System.Windows.Forms.SplitContainer
        Me.SplHeaderGrid = New System.Windows.Forms.SplitContainer
        Me.GrdTPV = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImgLstGrid = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlCab = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PnlInfoCab = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pcbConexion = New System.Windows.Forms.PictureBox
        Me.ulblRecurso = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ULblCaja = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ULblVendedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ULblTicket = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ULblFechaAlbaran = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.TxtCodigo = New System.Windows.Forms.TextBox
        Me.cboTarifa = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblCodigo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTarifa = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnCodigo = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnDevoluciones = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAlmacenes = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnPedidos = New Cyrinex.Expertis.Engine.UI.Button
        Me.PicLogo = New System.Windows.Forms.PictureBox
        Me.SplCategoriesArticles = New System.Windows.Forms.SplitContainer
        Me.FlowCategoriesButtons = New System.Windows.Forms.FlowLayoutPanel
        Me.PnlMoreCategories = New Cyrinex.Expertis.Engine.UI.Panel
        Me.SplMoreCategories = New System.Windows.Forms.SplitContainer
        Me.BtnUpCateg = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnDownCateg = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlBack = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnBack = New Cyrinex.Expertis.Engine.UI.Button
        Me.FlowArticleButtons = New System.Windows.Forms.FlowLayoutPanel
        Me.PnlMoreArticles = New System.Windows.Forms.Panel
        Me.SplMoreArticles = New System.Windows.Forms.SplitContainer
        Me.BtnUpArt = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnDownArt = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlOtherInfo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmCliente = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnCliente = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlKeyboard = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TxtInputData = New System.Windows.Forms.TextBox
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnPor = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnClearE = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum1 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnSigno = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum9 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnComa = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum0 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum8 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum7 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum3 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum2 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum6 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum5 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnClear = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum4 = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmQuantities = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblMainQuantity = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlQuantities = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblImpRE = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblUnits = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblIVA = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblBI = New Cyrinex.Expertis.Engine.UI.Label
        Me.ttpConexion = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageListModos = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.SplMain.Panel1.SuspendLayout()
        Me.SplMain.Panel2.SuspendLayout()
        Me.SplMain.SuspendLayout()
        Me.SplHeaderGrid.Panel1.SuspendLayout()
        Me.SplHeaderGrid.Panel2.SuspendLayout()
        Me.SplHeaderGrid.SuspendLayout()
        CType(Me.GrdTPV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCab.suspendlayout()
        Me.PnlInfoCab.suspendlayout()
        CType(Me.pcbConexion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTarifa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplCategoriesArticles.Panel1.SuspendLayout()
        Me.SplCategoriesArticles.Panel2.SuspendLayout()
        Me.SplCategoriesArticles.SuspendLayout()
        Me.PnlMoreCategories.suspendlayout()
        Me.SplMoreCategories.Panel1.SuspendLayout()
        Me.SplMoreCategories.Panel2.SuspendLayout()
        Me.SplMoreCategories.SuspendLayout()
        Me.PnlBack.suspendlayout()
        Me.PnlMoreArticles.SuspendLayout()
        Me.SplMoreArticles.Panel1.SuspendLayout()
        Me.SplMoreArticles.Panel2.SuspendLayout()
        Me.SplMoreArticles.SuspendLayout()
        Me.PnlOtherInfo.suspendlayout()
        Me.FrmCliente.SuspendLayout()
        Me.PnlKeyboard.suspendlayout()
        Me.FrmQuantities.SuspendLayout()
        Me.PnlQuantities.suspendlayout()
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
        'GoFirst
        '
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        '
        'GoPrevious
        '
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        '
        'GoNext
        '
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        '
        'Delete
        '
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        '
        'Ok
        '
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        '
        'Print
        '
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Search
        '
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        '
        'Find
        '
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        '
        'Requery
        '
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.SplMain)
        Me.MainPanel.Controls.Add(Me.FlowMainButtons)
        Me.MainPanel.Size = New System.Drawing.Size(1311, 677)
        '
        'ImgLstButtons
        '
        Me.ImgLstButtons.ImageStream = CType(resources.GetObject("ImgLstButtons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLstButtons.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgLstButtons.Images.SetKeyName(0, "find_again.ico")
        Me.ImgLstButtons.Images.SetKeyName(1, "xFacturaVenta.ico")
        Me.ImgLstButtons.Images.SetKeyName(2, "delete2.ico")
        Me.ImgLstButtons.Images.SetKeyName(3, "xPedidosVenta.ico")
        Me.ImgLstButtons.Images.SetKeyName(4, "package.ico")
        Me.ImgLstButtons.Images.SetKeyName(5, "xClientes.ico")
        Me.ImgLstButtons.Images.SetKeyName(6, "id_card.ico")
        Me.ImgLstButtons.Images.SetKeyName(7, "navigate_left2.ico")
        Me.ImgLstButtons.Images.SetKeyName(8, "navigate_down2.ico")
        Me.ImgLstButtons.Images.SetKeyName(9, "navigate_up2.ico")
        '
        'FlowMainButtons
        '
        Me.FlowMainButtons.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowMainButtons.Dock = System.Windows.Forms.DockStyle.Right
        Me.FlowMainButtons.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowMainButtons.Location = New System.Drawing.Point(1229, 0)
        Me.FlowMainButtons.Name = "FlowMainButtons"
        Me.FlowMainButtons.Size = New System.Drawing.Size(82, 677)
        Me.FlowMainButtons.TabIndex = 4
        '
        'SplMain
        '
        Me.SplMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplMain.IsSplitterFixed = True
        Me.SplMain.Location = New System.Drawing.Point(0, 0)
        Me.SplMain.Name = "SplMain"
        '
        'SplMain.Panel1
        '
        Me.SplMain.Panel1.Controls.Add(Me.SplHeaderGrid)
        '
        'SplMain.Panel2
        '
        Me.SplMain.Panel2.Controls.Add(Me.PnlOtherInfo)
        Me.SplMain.Panel2.Controls.Add(Me.PnlKeyboard)
        Me.SplMain.Panel2.Controls.Add(Me.FrmQuantities)
        Me.SplMain.Size = New System.Drawing.Size(1229, 677)
        Me.SplMain.SplitterDistance = 965
        Me.SplMain.SplitterWidth = 1
        Me.SplMain.TabIndex = 5
        '
        'SplHeaderGrid
        '
        Me.SplHeaderGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplHeaderGrid.IsSplitterFixed = True
        Me.SplHeaderGrid.Location = New System.Drawing.Point(0, 0)
        Me.SplHeaderGrid.Name = "SplHeaderGrid"
        Me.SplHeaderGrid.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplHeaderGrid.Panel1
        '
        Me.SplHeaderGrid.Panel1.Controls.Add(Me.GrdTPV)
        Me.SplHeaderGrid.Panel1.Controls.Add(Me.PnlCab)
        '
        'SplHeaderGrid.Panel2
        '
        Me.SplHeaderGrid.Panel2.Controls.Add(Me.SplCategoriesArticles)
        Me.SplHeaderGrid.Size = New System.Drawing.Size(965, 677)
        Me.SplHeaderGrid.SplitterDistance = 333
        Me.SplHeaderGrid.TabIndex = 0
        '
        'GrdTPV
        '
        Me.GrdTPV.AccessibleDescription = "CTRL+F11"
        Me.GrdTPV.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdTPV.AlternatingColors = True
        GrdTPV_DesignTimeLayout.LayoutString = resources.GetString("GrdTPV_DesignTimeLayout.LayoutString")
        Me.GrdTPV.DesignTimeLayout = GrdTPV_DesignTimeLayout
        Me.GrdTPV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdTPV.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdTPV.EntityName = "AlbaranVentaLinea"
        Me.GrdTPV.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdTPV.GridLines = Janus.Windows.GridEX.GridLines.Both
        Me.GrdTPV.ImageList = Me.ImgLstGrid
        Me.GrdTPV.KeyField = "IDLineaAlbaran"
        Me.GrdTPV.Location = New System.Drawing.Point(0, 82)
        Me.GrdTPV.Name = "GrdTPV"
        Me.GrdTPV.PrimaryDataFields = "IDAlbaran"
        Me.GrdTPV.SecondaryDataFields = "IDAlbaran"
        Me.GrdTPV.Size = New System.Drawing.Size(965, 251)
        Me.GrdTPV.TabIndex = 0
        Me.GrdTPV.TabStop = False
        Me.GrdTPV.Tag = "122"
        Me.GrdTPV.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdTPV.ViewName = "vFrmMntoTPVAlbaranVentaLinea"
        '
        'ImgLstGrid
        '
        Me.ImgLstGrid.ImageStream = CType(resources.GetObject("ImgLstGrid.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLstGrid.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgLstGrid.Images.SetKeyName(0, "cubes_yellow.ico")
        Me.ImgLstGrid.Images.SetKeyName(1, "delete2.ico")
        '
        'PnlCab
        '
        Me.PnlCab.Controls.Add(Me.PnlInfoCab)
        Me.PnlCab.Controls.Add(Me.PicLogo)
        Me.PnlCab.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCab.Location = New System.Drawing.Point(0, 0)
        Me.PnlCab.Name = "PnlCab"
        Me.PnlCab.Size = New System.Drawing.Size(965, 82)
        Me.PnlCab.TabIndex = 5
        '
        'PnlInfoCab
        '
        Me.PnlInfoCab.borderstyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlInfoCab.Controls.Add(Me.pcbConexion)
        Me.PnlInfoCab.Controls.Add(Me.ulblRecurso)
        Me.PnlInfoCab.Controls.Add(Me.ULblCaja)
        Me.PnlInfoCab.Controls.Add(Me.ULblVendedor)
        Me.PnlInfoCab.Controls.Add(Me.ULblTicket)
        Me.PnlInfoCab.Controls.Add(Me.ULblFechaAlbaran)
        Me.PnlInfoCab.Controls.Add(Me.TxtCodigo)
        Me.PnlInfoCab.Controls.Add(Me.cboTarifa)
        Me.PnlInfoCab.Controls.Add(Me.LblCodigo)
        Me.PnlInfoCab.Controls.Add(Me.lblTarifa)
        Me.PnlInfoCab.Controls.Add(Me.BtnCodigo)
        Me.PnlInfoCab.Controls.Add(Me.BtnDevoluciones)
        Me.PnlInfoCab.Controls.Add(Me.BtnAlmacenes)
        Me.PnlInfoCab.Controls.Add(Me.BtnPedidos)
        Me.PnlInfoCab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlInfoCab.Location = New System.Drawing.Point(194, 0)
        Me.PnlInfoCab.Name = "PnlInfoCab"
        Me.PnlInfoCab.Size = New System.Drawing.Size(771, 82)
        Me.PnlInfoCab.TabIndex = 4
        '
        'pcbConexion
        '
        Me.pcbConexion.Location = New System.Drawing.Point(724, 35)
        Me.pcbConexion.Name = "pcbConexion"
        Me.pcbConexion.Size = New System.Drawing.Size(41, 40)
        Me.pcbConexion.TabIndex = 69
        Me.pcbConexion.TabStop = False
        '
        'ulblRecurso
        '
        Me.TryDataBinding(Me.ulblRecurso, New System.Windows.Forms.Binding("Text", Me, "IDRecurso", True))
        Me.ulblRecurso.Location = New System.Drawing.Point(674, 8)
        Me.ulblRecurso.Name = "ulblRecurso"
        Me.ulblRecurso.Size = New System.Drawing.Size(91, 23)
        Me.ulblRecurso.TabIndex = 18
        '
        'ULblCaja
        '
        Me.TryDataBinding(Me.ULblCaja, New System.Windows.Forms.Binding("Text", Me, "IDTPV", True))
        Me.ULblCaja.Location = New System.Drawing.Point(543, 8)
        Me.ULblCaja.Name = "ULblCaja"
        Me.ULblCaja.Size = New System.Drawing.Size(125, 23)
        Me.ULblCaja.TabIndex = 17
        '
        'ULblVendedor
        '
        Me.TryDataBinding(Me.ULblVendedor, New System.Windows.Forms.Binding("Text", Me, "DescVendedor", True))
        Me.ULblVendedor.Location = New System.Drawing.Point(327, 8)
        Me.ULblVendedor.Name = "ULblVendedor"
        Me.ULblVendedor.Size = New System.Drawing.Size(209, 23)
        Me.ULblVendedor.TabIndex = 15
        '
        'ULblTicket
        '
        Me.ULblTicket.Location = New System.Drawing.Point(137, 8)
        Me.ULblTicket.Name = "ULblTicket"
        Me.ULblTicket.Size = New System.Drawing.Size(184, 23)
        Me.ULblTicket.TabIndex = 14
        '
        'ULblFechaAlbaran
        '
        Me.TryDataBinding(Me.ULblFechaAlbaran, New System.Windows.Forms.Binding("Text", Me, "FechaAlbaran", True))
        Me.ULblFechaAlbaran.Location = New System.Drawing.Point(5, 8)
        Me.ULblFechaAlbaran.Name = "ULblFechaAlbaran"
        Me.ULblFechaAlbaran.Size = New System.Drawing.Size(126, 23)
        Me.ULblFechaAlbaran.TabIndex = 13
        '
        'TxtCodigo
        '
        Me.TxtCodigo.AccessibleDescription = "CTRL+F1"
        Me.TxtCodigo.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodigo.Location = New System.Drawing.Point(78, 37)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(311, 33)
        Me.TxtCodigo.TabIndex = 1
        Me.TxtCodigo.Tag = "112"
        '
        'cboTarifa
        '
        Me.cboTarifa.AccessibleDescription = "CTRL+F8"
        Me.cboTarifa.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.cboTarifa, New System.Windows.Forms.Binding("Value", Me, "IDTarifa", True))
        cboTarifa_DesignTimeLayout.LayoutString = resources.GetString("cboTarifa_DesignTimeLayout.LayoutString")
        Me.cboTarifa.DesignTimeLayout = cboTarifa_DesignTimeLayout
        Me.cboTarifa.DisabledBackColor = System.Drawing.Color.White
        Me.cboTarifa.Location = New System.Drawing.Point(634, 48)
        Me.cboTarifa.Name = "cboTarifa"
        Me.cboTarifa.PrimaryDataFields = "IDTarifa"
        Me.cboTarifa.SecondaryDataFields = "IDTarifa"
        Me.cboTarifa.SelectedIndex = -1
        Me.cboTarifa.SelectedItem = Nothing
        Me.cboTarifa.Size = New System.Drawing.Size(85, 21)
        Me.cboTarifa.TabIndex = 0
        Me.cboTarifa.TabStop = False
        Me.cboTarifa.Tag = "119"
        '
        'LblCodigo
        '
        Me.LblCodigo.Location = New System.Drawing.Point(5, 50)
        Me.LblCodigo.Name = "LblCodigo"
        Me.LblCodigo.Size = New System.Drawing.Size(52, 13)
        Me.LblCodigo.TabIndex = 0
        Me.LblCodigo.Text = "Código:"
        '
        'lblTarifa
        '
        Me.lblTarifa.Location = New System.Drawing.Point(593, 50)
        Me.lblTarifa.Name = "lblTarifa"
        Me.lblTarifa.Size = New System.Drawing.Size(39, 13)
        Me.lblTarifa.TabIndex = 12
        Me.lblTarifa.Text = "Tarifa"
        '
        'BtnCodigo
        '
        Me.BtnCodigo.ImageKey = "find_again.ico"
        Me.BtnCodigo.ImageList = Me.ImgLstButtons
        Me.BtnCodigo.ImageSize = New System.Drawing.Size(30, 30)
        Me.BtnCodigo.Location = New System.Drawing.Point(389, 37)
        Me.BtnCodigo.Name = "BtnCodigo"
        Me.BtnCodigo.Size = New System.Drawing.Size(52, 34)
        Me.BtnCodigo.TabIndex = 2
        Me.BtnCodigo.Tag = "113"
        Me.BtnCodigo.ToolTipText = "CTRL+F2"
        Me.BtnCodigo.UseThemes = True
        Me.BtnCodigo.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnDevoluciones
        '
        Me.BtnDevoluciones.ImageKey = "xFacturaVenta.ico"
        Me.BtnDevoluciones.ImageList = Me.ImgLstButtons
        Me.BtnDevoluciones.ImageSize = New System.Drawing.Size(30, 30)
        Me.BtnDevoluciones.Location = New System.Drawing.Point(498, 37)
        Me.BtnDevoluciones.Name = "BtnDevoluciones"
        Me.BtnDevoluciones.Size = New System.Drawing.Size(45, 34)
        Me.BtnDevoluciones.TabIndex = 5
        Me.BtnDevoluciones.TabStop = False
        Me.BtnDevoluciones.Tag = "116"
        Me.BtnDevoluciones.ToolTipText = "CTRL+F5"
        Me.BtnDevoluciones.UseThemes = True
        Me.BtnDevoluciones.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnAlmacenes
        '
        Me.BtnAlmacenes.ImageKey = "package.ico"
        Me.BtnAlmacenes.ImageList = Me.ImgLstButtons
        Me.BtnAlmacenes.ImageSize = New System.Drawing.Size(30, 30)
        Me.BtnAlmacenes.Location = New System.Drawing.Point(545, 37)
        Me.BtnAlmacenes.Name = "BtnAlmacenes"
        Me.BtnAlmacenes.Size = New System.Drawing.Size(45, 34)
        Me.BtnAlmacenes.TabIndex = 6
        Me.BtnAlmacenes.TabStop = False
        Me.BtnAlmacenes.Tag = "118"
        Me.BtnAlmacenes.ToolTipText = "CTRL+F7"
        Me.BtnAlmacenes.UseThemes = True
        Me.BtnAlmacenes.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnPedidos
        '
        Me.BtnPedidos.ImageKey = "xPedidosVenta.ico"
        Me.BtnPedidos.ImageList = Me.ImgLstButtons
        Me.BtnPedidos.ImageSize = New System.Drawing.Size(30, 30)
        Me.BtnPedidos.Location = New System.Drawing.Point(447, 37)
        Me.BtnPedidos.Name = "BtnPedidos"
        Me.BtnPedidos.Size = New System.Drawing.Size(45, 34)
        Me.BtnPedidos.TabIndex = 7
        Me.BtnPedidos.TabStop = False
        Me.BtnPedidos.Tag = "114"
        Me.BtnPedidos.ToolTipText = "CTRL+F3"
        Me.BtnPedidos.UseThemes = True
        Me.BtnPedidos.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'PicLogo
        '
        Me.PicLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicLogo.Dock = System.Windows.Forms.DockStyle.Left
        Me.PicLogo.Location = New System.Drawing.Point(0, 0)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(194, 82)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicLogo.TabIndex = 0
        Me.PicLogo.TabStop = False
        '
        'SplCategoriesArticles
        '
        Me.SplCategoriesArticles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplCategoriesArticles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplCategoriesArticles.IsSplitterFixed = True
        Me.SplCategoriesArticles.Location = New System.Drawing.Point(0, 0)
        Me.SplCategoriesArticles.Name = "SplCategoriesArticles"
        Me.SplCategoriesArticles.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplCategoriesArticles.Panel1
        '
        Me.SplCategoriesArticles.Panel1.Controls.Add(Me.FlowCategoriesButtons)
        Me.SplCategoriesArticles.Panel1.Controls.Add(Me.PnlMoreCategories)
        Me.SplCategoriesArticles.Panel1.Controls.Add(Me.PnlBack)
        '
        'SplCategoriesArticles.Panel2
        '
        Me.SplCategoriesArticles.Panel2.Controls.Add(Me.FlowArticleButtons)
        Me.SplCategoriesArticles.Panel2.Controls.Add(Me.PnlMoreArticles)
        Me.SplCategoriesArticles.Size = New System.Drawing.Size(965, 340)
        Me.SplCategoriesArticles.SplitterDistance = 66
        Me.SplCategoriesArticles.SplitterWidth = 2
        Me.SplCategoriesArticles.TabIndex = 3
        '
        'FlowCategoriesButtons
        '
        Me.FlowCategoriesButtons.AutoScroll = True
        Me.FlowCategoriesButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowCategoriesButtons.Location = New System.Drawing.Point(66, 0)
        Me.FlowCategoriesButtons.Name = "FlowCategoriesButtons"
        Me.FlowCategoriesButtons.Size = New System.Drawing.Size(840, 64)
        Me.FlowCategoriesButtons.TabIndex = 0
        '
        'PnlMoreCategories
        '
        Me.PnlMoreCategories.Controls.Add(Me.SplMoreCategories)
        Me.PnlMoreCategories.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlMoreCategories.Location = New System.Drawing.Point(906, 0)
        Me.PnlMoreCategories.Name = "PnlMoreCategories"
        Me.PnlMoreCategories.Size = New System.Drawing.Size(57, 64)
        Me.PnlMoreCategories.TabIndex = 2
        '
        'SplMoreCategories
        '
        Me.SplMoreCategories.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplMoreCategories.IsSplitterFixed = True
        Me.SplMoreCategories.Location = New System.Drawing.Point(0, 0)
        Me.SplMoreCategories.Name = "SplMoreCategories"
        Me.SplMoreCategories.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplMoreCategories.Panel1
        '
        Me.SplMoreCategories.Panel1.Controls.Add(Me.BtnUpCateg)
        '
        'SplMoreCategories.Panel2
        '
        Me.SplMoreCategories.Panel2.Controls.Add(Me.BtnDownCateg)
        Me.SplMoreCategories.Size = New System.Drawing.Size(57, 64)
        Me.SplMoreCategories.SplitterDistance = 30
        Me.SplMoreCategories.SplitterWidth = 1
        Me.SplMoreCategories.TabIndex = 0
        '
        'BtnUpCateg
        '
        Me.BtnUpCateg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnUpCateg.ImageKey = "navigate_up2.ico"
        Me.BtnUpCateg.ImageList = Me.ImgLstButtons
        Me.BtnUpCateg.ImageSize = New System.Drawing.Size(30, 30)
        Me.BtnUpCateg.Location = New System.Drawing.Point(0, 0)
        Me.BtnUpCateg.Name = "BtnUpCateg"
        Me.BtnUpCateg.Size = New System.Drawing.Size(57, 30)
        Me.BtnUpCateg.TabIndex = 3
        Me.BtnUpCateg.Tag = "Up"
        Me.BtnUpCateg.UseThemes = True
        Me.BtnUpCateg.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnDownCateg
        '
        Me.BtnDownCateg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnDownCateg.ImageKey = "navigate_down2.ico"
        Me.BtnDownCateg.ImageList = Me.ImgLstButtons
        Me.BtnDownCateg.ImageSize = New System.Drawing.Size(30, 30)
        Me.BtnDownCateg.Location = New System.Drawing.Point(0, 0)
        Me.BtnDownCateg.Name = "BtnDownCateg"
        Me.BtnDownCateg.Size = New System.Drawing.Size(57, 33)
        Me.BtnDownCateg.TabIndex = 4
        Me.BtnDownCateg.Tag = "Down"
        Me.BtnDownCateg.UseThemes = True
        Me.BtnDownCateg.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'PnlBack
        '
        Me.PnlBack.Controls.Add(Me.BtnBack)
        Me.PnlBack.Dock = System.Windows.Forms.DockStyle.Left
        Me.PnlBack.Location = New System.Drawing.Point(0, 0)
        Me.PnlBack.Name = "PnlBack"
        Me.PnlBack.Size = New System.Drawing.Size(66, 64)
        Me.PnlBack.TabIndex = 1
        Me.PnlBack.visible = False
        '
        'BtnBack
        '
        Me.BtnBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnBack.ImageKey = "navigate_left2.ico"
        Me.BtnBack.ImageList = Me.ImgLstButtons
        Me.BtnBack.ImageSize = New System.Drawing.Size(40, 40)
        Me.BtnBack.Location = New System.Drawing.Point(0, 0)
        Me.BtnBack.Name = "BtnBack"
        Me.BtnBack.Size = New System.Drawing.Size(66, 64)
        Me.BtnBack.TabIndex = 4
        Me.BtnBack.Tag = "Back"
        Me.BtnBack.UseThemes = True
        Me.BtnBack.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'FlowArticleButtons
        '
        Me.FlowArticleButtons.AutoScroll = True
        Me.FlowArticleButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowArticleButtons.Location = New System.Drawing.Point(0, 0)
        Me.FlowArticleButtons.Name = "FlowArticleButtons"
        Me.FlowArticleButtons.Size = New System.Drawing.Size(906, 270)
        Me.FlowArticleButtons.TabIndex = 2
        '
        'PnlMoreArticles
        '
        Me.PnlMoreArticles.Controls.Add(Me.SplMoreArticles)
        Me.PnlMoreArticles.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlMoreArticles.Location = New System.Drawing.Point(906, 0)
        Me.PnlMoreArticles.Name = "PnlMoreArticles"
        Me.PnlMoreArticles.Size = New System.Drawing.Size(57, 270)
        Me.PnlMoreArticles.TabIndex = 3
        '
        'SplMoreArticles
        '
        Me.SplMoreArticles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplMoreArticles.IsSplitterFixed = True
        Me.SplMoreArticles.Location = New System.Drawing.Point(0, 0)
        Me.SplMoreArticles.Name = "SplMoreArticles"
        Me.SplMoreArticles.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplMoreArticles.Panel1
        '
        Me.SplMoreArticles.Panel1.Controls.Add(Me.BtnUpArt)
        '
        'SplMoreArticles.Panel2
        '
        Me.SplMoreArticles.Panel2.Controls.Add(Me.BtnDownArt)
        Me.SplMoreArticles.Size = New System.Drawing.Size(57, 270)
        Me.SplMoreArticles.SplitterDistance = 128
        Me.SplMoreArticles.SplitterWidth = 1
        Me.SplMoreArticles.TabIndex = 0
        '
        'BtnUpArt
        '
        Me.BtnUpArt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnUpArt.ImageKey = "navigate_up2.ico"
        Me.BtnUpArt.ImageList = Me.ImgLstButtons
        Me.BtnUpArt.ImageSize = New System.Drawing.Size(30, 30)
        Me.BtnUpArt.Location = New System.Drawing.Point(0, 0)
        Me.BtnUpArt.Name = "BtnUpArt"
        Me.BtnUpArt.Size = New System.Drawing.Size(57, 128)
        Me.BtnUpArt.TabIndex = 4
        Me.BtnUpArt.Tag = "Up"
        Me.BtnUpArt.UseThemes = True
        Me.BtnUpArt.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnDownArt
        '
        Me.BtnDownArt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnDownArt.ImageKey = "navigate_down2.ico"
        Me.BtnDownArt.ImageList = Me.ImgLstButtons
        Me.BtnDownArt.ImageSize = New System.Drawing.Size(30, 30)
        Me.BtnDownArt.Location = New System.Drawing.Point(0, 0)
        Me.BtnDownArt.Name = "BtnDownArt"
        Me.BtnDownArt.Size = New System.Drawing.Size(57, 141)
        Me.BtnDownArt.TabIndex = 5
        Me.BtnDownArt.Tag = "Down"
        Me.BtnDownArt.UseThemes = True
        Me.BtnDownArt.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'PnlOtherInfo
        '
        Me.PnlOtherInfo.Controls.Add(Me.FrmCliente)
        Me.PnlOtherInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlOtherInfo.Location = New System.Drawing.Point(0, 159)
        Me.PnlOtherInfo.Name = "PnlOtherInfo"
        Me.PnlOtherInfo.Size = New System.Drawing.Size(263, 233)
        Me.PnlOtherInfo.TabIndex = 8
        '
        'FrmCliente
        '
        Me.FrmCliente.Controls.Add(Me.LblCliente)
        Me.FrmCliente.Controls.Add(Me.BtnCliente)
        Me.FrmCliente.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCliente.Location = New System.Drawing.Point(0, 0)
        Me.FrmCliente.Name = "FrmCliente"
        Me.FrmCliente.Size = New System.Drawing.Size(263, 68)
        Me.FrmCliente.TabIndex = 7
        Me.FrmCliente.TabStop = False
        Me.FrmCliente.Text = "Cliente"
        '
        'LblCliente
        '
        Me.LblCliente.AutoEllipsis = True
        Me.LblCliente.AutoSize = False
        Me.TryDataBinding(Me.LblCliente, New System.Windows.Forms.Binding("Text", Me, "RazonSocial", True))
        Me.LblCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCliente.Location = New System.Drawing.Point(54, 17)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(206, 48)
        Me.LblCliente.TabIndex = 0
        '
        'BtnCliente
        '
        Me.BtnCliente.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnCliente.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.BtnCliente.ImageKey = "xClientes.ico"
        Me.BtnCliente.ImageList = Me.ImgLstButtons
        Me.BtnCliente.ImageSize = New System.Drawing.Size(30, 30)
        Me.BtnCliente.Location = New System.Drawing.Point(3, 17)
        Me.BtnCliente.Name = "BtnCliente"
        Me.BtnCliente.Size = New System.Drawing.Size(51, 48)
        Me.BtnCliente.TabIndex = 6
        Me.BtnCliente.TabStop = False
        Me.BtnCliente.Tag = "120"
        Me.BtnCliente.ToolTipText = "CTRL+F9"
        Me.BtnCliente.UseThemes = True
        Me.BtnCliente.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'PnlKeyboard
        '
        Me.PnlKeyboard.Controls.Add(Me.TxtInputData)
        Me.PnlKeyboard.Controls.Add(Me.BtnAceptar)
        Me.PnlKeyboard.Controls.Add(Me.BtnPor)
        Me.PnlKeyboard.Controls.Add(Me.BtnClearE)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum1)
        Me.PnlKeyboard.Controls.Add(Me.BtnSigno)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum9)
        Me.PnlKeyboard.Controls.Add(Me.BtnComa)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum0)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum8)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum7)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum3)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum2)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum6)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum5)
        Me.PnlKeyboard.Controls.Add(Me.BtnClear)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum4)
        Me.PnlKeyboard.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlKeyboard.Location = New System.Drawing.Point(0, 392)
        Me.PnlKeyboard.Name = "PnlKeyboard"
        Me.PnlKeyboard.Size = New System.Drawing.Size(263, 285)
        Me.PnlKeyboard.TabIndex = 2
        '
        'TxtInputData
        '
        Me.TxtInputData.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInputData.Location = New System.Drawing.Point(9, 6)
        Me.TxtInputData.Name = "TxtInputData"
        Me.TxtInputData.ReadOnly = True
        Me.TxtInputData.Size = New System.Drawing.Size(248, 30)
        Me.TxtInputData.TabIndex = 30
        Me.TxtInputData.TabStop = False
        Me.TxtInputData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAceptar.Icon = CType(resources.GetObject("BtnAceptar.Icon"), System.Drawing.Icon)
        Me.BtnAceptar.ImageList = Me.ImgLstButtons
        Me.BtnAceptar.Location = New System.Drawing.Point(202, 225)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(55, 55)
        Me.BtnAceptar.TabIndex = 29
        Me.BtnAceptar.TabStop = False
        Me.BtnAceptar.Tag = "ACEPTAR"
        Me.BtnAceptar.UseThemes = True
        Me.BtnAceptar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnPor
        '
        Me.BtnPor.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPor.Location = New System.Drawing.Point(202, 42)
        Me.BtnPor.Name = "BtnPor"
        Me.BtnPor.Size = New System.Drawing.Size(55, 55)
        Me.BtnPor.TabIndex = 28
        Me.BtnPor.TabStop = False
        Me.BtnPor.Tag = "*"
        Me.BtnPor.Text = "*"
        Me.BtnPor.UseThemes = True
        Me.BtnPor.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnClearE
        '
        Me.BtnClearE.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClearE.Location = New System.Drawing.Point(141, 225)
        Me.BtnClearE.Name = "BtnClearE"
        Me.BtnClearE.Size = New System.Drawing.Size(55, 55)
        Me.BtnClearE.TabIndex = 27
        Me.BtnClearE.TabStop = False
        Me.BtnClearE.Tag = "CE"
        Me.BtnClearE.Text = "CE"
        Me.BtnClearE.UseThemes = True
        Me.BtnClearE.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum1
        '
        Me.BtnNum1.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum1.Location = New System.Drawing.Point(7, 164)
        Me.BtnNum1.Name = "BtnNum1"
        Me.BtnNum1.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum1.TabIndex = 14
        Me.BtnNum1.TabStop = False
        Me.BtnNum1.Tag = "1"
        Me.BtnNum1.Text = "1"
        Me.BtnNum1.UseThemes = True
        Me.BtnNum1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnSigno
        '
        Me.BtnSigno.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSigno.Location = New System.Drawing.Point(202, 164)
        Me.BtnSigno.Name = "BtnSigno"
        Me.BtnSigno.Size = New System.Drawing.Size(55, 55)
        Me.BtnSigno.TabIndex = 25
        Me.BtnSigno.TabStop = False
        Me.BtnSigno.Tag = "-"
        Me.BtnSigno.Text = "-"
        Me.BtnSigno.UseThemes = True
        Me.BtnSigno.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum9
        '
        Me.BtnNum9.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum9.Location = New System.Drawing.Point(141, 42)
        Me.BtnNum9.Name = "BtnNum9"
        Me.BtnNum9.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum9.TabIndex = 22
        Me.BtnNum9.TabStop = False
        Me.BtnNum9.Tag = "9"
        Me.BtnNum9.Text = "9"
        Me.BtnNum9.UseThemes = True
        Me.BtnNum9.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnComa
        '
        Me.BtnComa.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnComa.Location = New System.Drawing.Point(202, 103)
        Me.BtnComa.Name = "BtnComa"
        Me.BtnComa.Size = New System.Drawing.Size(55, 55)
        Me.BtnComa.TabIndex = 24
        Me.BtnComa.TabStop = False
        Me.BtnComa.Tag = ","
        Me.BtnComa.Text = ","
        Me.BtnComa.UseThemes = True
        Me.BtnComa.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum0
        '
        Me.BtnNum0.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum0.Location = New System.Drawing.Point(6, 225)
        Me.BtnNum0.Name = "BtnNum0"
        Me.BtnNum0.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum0.TabIndex = 23
        Me.BtnNum0.TabStop = False
        Me.BtnNum0.Tag = "0"
        Me.BtnNum0.Text = "0"
        Me.BtnNum0.UseThemes = True
        Me.BtnNum0.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum8
        '
        Me.BtnNum8.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum8.Location = New System.Drawing.Point(75, 42)
        Me.BtnNum8.Name = "BtnNum8"
        Me.BtnNum8.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum8.TabIndex = 21
        Me.BtnNum8.TabStop = False
        Me.BtnNum8.Tag = "8"
        Me.BtnNum8.Text = "8"
        Me.BtnNum8.UseThemes = True
        Me.BtnNum8.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum7
        '
        Me.BtnNum7.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum7.Location = New System.Drawing.Point(9, 42)
        Me.BtnNum7.Name = "BtnNum7"
        Me.BtnNum7.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum7.TabIndex = 20
        Me.BtnNum7.TabStop = False
        Me.BtnNum7.Tag = "7"
        Me.BtnNum7.Text = "7"
        Me.BtnNum7.UseThemes = True
        Me.BtnNum7.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum3
        '
        Me.BtnNum3.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum3.Location = New System.Drawing.Point(141, 164)
        Me.BtnNum3.Name = "BtnNum3"
        Me.BtnNum3.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum3.TabIndex = 16
        Me.BtnNum3.TabStop = False
        Me.BtnNum3.Tag = "3"
        Me.BtnNum3.Text = "3"
        Me.BtnNum3.UseThemes = True
        Me.BtnNum3.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum2
        '
        Me.BtnNum2.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum2.Location = New System.Drawing.Point(75, 164)
        Me.BtnNum2.Name = "BtnNum2"
        Me.BtnNum2.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum2.TabIndex = 15
        Me.BtnNum2.TabStop = False
        Me.BtnNum2.Tag = "2"
        Me.BtnNum2.Text = "2"
        Me.BtnNum2.UseThemes = True
        Me.BtnNum2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum6
        '
        Me.BtnNum6.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum6.Location = New System.Drawing.Point(141, 103)
        Me.BtnNum6.Name = "BtnNum6"
        Me.BtnNum6.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum6.TabIndex = 19
        Me.BtnNum6.TabStop = False
        Me.BtnNum6.Tag = "6"
        Me.BtnNum6.Text = "6"
        Me.BtnNum6.UseThemes = True
        Me.BtnNum6.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum5
        '
        Me.BtnNum5.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum5.Location = New System.Drawing.Point(75, 103)
        Me.BtnNum5.Name = "BtnNum5"
        Me.BtnNum5.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum5.TabIndex = 18
        Me.BtnNum5.TabStop = False
        Me.BtnNum5.Tag = "5"
        Me.BtnNum5.Text = "5"
        Me.BtnNum5.UseThemes = True
        Me.BtnNum5.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnClear
        '
        Me.BtnClear.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.Location = New System.Drawing.Point(75, 225)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(55, 55)
        Me.BtnClear.TabIndex = 26
        Me.BtnClear.TabStop = False
        Me.BtnClear.Tag = "C"
        Me.BtnClear.Text = "C"
        Me.BtnClear.UseThemes = True
        Me.BtnClear.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'BtnNum4
        '
        Me.BtnNum4.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum4.Location = New System.Drawing.Point(9, 103)
        Me.BtnNum4.Name = "BtnNum4"
        Me.BtnNum4.Size = New System.Drawing.Size(55, 55)
        Me.BtnNum4.TabIndex = 17
        Me.BtnNum4.TabStop = False
        Me.BtnNum4.Tag = "4"
        Me.BtnNum4.Text = "4"
        Me.BtnNum4.UseThemes = True
        Me.BtnNum4.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'FrmQuantities
        '
        Me.FrmQuantities.Controls.Add(Me.LblMainQuantity)
        Me.FrmQuantities.Controls.Add(Me.PnlQuantities)
        Me.FrmQuantities.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmQuantities.Location = New System.Drawing.Point(0, 0)
        Me.FrmQuantities.Name = "FrmQuantities"
        Me.FrmQuantities.Size = New System.Drawing.Size(263, 159)
        Me.FrmQuantities.TabIndex = 0
        Me.FrmQuantities.TabStop = False
        '
        'LblMainQuantity
        '
        Me.LblMainQuantity.AutoSize = False
        Me.LblMainQuantity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblMainQuantity.Location = New System.Drawing.Point(3, 17)
        Me.LblMainQuantity.Name = "LblMainQuantity"
        Me.LblMainQuantity.Size = New System.Drawing.Size(257, 65)
        Me.LblMainQuantity.TabIndex = 1
        Me.LblMainQuantity.Text = "0.00"
        Me.LblMainQuantity.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PnlQuantities
        '
        Me.PnlQuantities.Controls.Add(Me.lblImpRE)
        Me.PnlQuantities.Controls.Add(Me.LblUnits)
        Me.PnlQuantities.Controls.Add(Me.LblIVA)
        Me.PnlQuantities.Controls.Add(Me.LblBI)
        Me.PnlQuantities.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlQuantities.Location = New System.Drawing.Point(3, 82)
        Me.PnlQuantities.Name = "PnlQuantities"
        Me.PnlQuantities.Size = New System.Drawing.Size(257, 74)
        Me.PnlQuantities.TabIndex = 0
        '
        'lblImpRE
        '
        Me.lblImpRE.AutoSize = False
        Me.lblImpRE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblImpRE.Location = New System.Drawing.Point(173, 3)
        Me.lblImpRE.Name = "lblImpRE"
        Me.lblImpRE.Size = New System.Drawing.Size(83, 32)
        Me.lblImpRE.TabIndex = 8
        Me.lblImpRE.Text = "0.00"
        Me.lblImpRE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblUnits
        '
        Me.LblUnits.AutoSize = False
        Me.LblUnits.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblUnits.Location = New System.Drawing.Point(3, 37)
        Me.LblUnits.Name = "LblUnits"
        Me.LblUnits.Size = New System.Drawing.Size(83, 32)
        Me.LblUnits.TabIndex = 2
        Me.LblUnits.Text = "0.00"
        Me.LblUnits.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblIVA
        '
        Me.LblIVA.AutoSize = False
        Me.LblIVA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblIVA.Location = New System.Drawing.Point(88, 3)
        Me.LblIVA.Name = "LblIVA"
        Me.LblIVA.Size = New System.Drawing.Size(83, 32)
        Me.LblIVA.TabIndex = 1
        Me.LblIVA.Text = "0.00"
        Me.LblIVA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblBI
        '
        Me.LblBI.AutoSize = False
        Me.LblBI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBI.Location = New System.Drawing.Point(3, 3)
        Me.LblBI.Name = "LblBI"
        Me.LblBI.Size = New System.Drawing.Size(83, 32)
        Me.LblBI.TabIndex = 0
        Me.LblBI.Text = "0.00"
        Me.LblBI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ttpConexion
        '
        '
        'ImageListModos
        '
        Me.ImageListModos.ImageStream = CType(resources.GetObject("ImageListModos.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListModos.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListModos.Images.SetKeyName(0, "trafficlight_off.ico")
        Me.ImageListModos.Images.SetKeyName(1, "trafficlight_green.ico")
        Me.ImageListModos.Images.SetKeyName(2, "trafficlight_red.ico")
        '
        'MntoTPV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1319, 750)
        Me.EntityName = "AlbaranVentaCabecera"
        Me.HelpButton = False
        Me.HideAdditionalPanel = True
        Me.Name = "MntoTPV"
        Me.NavigationFields = "IDAlbaran"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MntoTPV"
        Me.ViewName = "vFrmTPVVenta"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.SplMain.Panel1.ResumeLayout(False)
        Me.SplMain.Panel2.ResumeLayout(False)
        Me.SplMain.ResumeLayout(False)
        Me.SplHeaderGrid.Panel1.ResumeLayout(False)
        Me.SplHeaderGrid.Panel2.ResumeLayout(False)
        Me.SplHeaderGrid.ResumeLayout(False)
        CType(Me.GrdTPV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCab.ResumeLayout(False)
        Me.PnlInfoCab.ResumeLayout(False)
        Me.PnlInfoCab.PerformLayout()
        CType(Me.pcbConexion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTarifa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplCategoriesArticles.Panel1.ResumeLayout(False)
        Me.SplCategoriesArticles.Panel2.ResumeLayout(False)
        Me.SplCategoriesArticles.ResumeLayout(False)
        Me.PnlMoreCategories.ResumeLayout(False)
        Me.SplMoreCategories.Panel1.ResumeLayout(False)
        Me.SplMoreCategories.Panel2.ResumeLayout(False)
        Me.SplMoreCategories.ResumeLayout(False)
        Me.PnlBack.ResumeLayout(False)
        Me.PnlMoreArticles.ResumeLayout(False)
        Me.SplMoreArticles.Panel1.ResumeLayout(False)
        Me.SplMoreArticles.Panel2.ResumeLayout(False)
        Me.SplMoreArticles.ResumeLayout(False)
        Me.PnlOtherInfo.ResumeLayout(False)
        Me.FrmCliente.ResumeLayout(False)
        Me.PnlKeyboard.ResumeLayout(False)
        Me.PnlKeyboard.PerformLayout()
        Me.FrmQuantities.ResumeLayout(False)
        Me.PnlQuantities.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
