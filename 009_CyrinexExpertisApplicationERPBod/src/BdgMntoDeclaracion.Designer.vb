Partial Public Class BdgMntoDeclaracion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoDeclaracion))
        Dim cboEstado_Design_Time_Layout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridModelo55XTotales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridModeloRegEntradasSalidasVinoTotales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridModeloRegMvtoProducto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridModeloRegProcesoPractica_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridModelo548Totales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridModeloINFOVI_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridModelo55X_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridModelo548_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridModeloRegEmbotelladoTotales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridModeloRegEntradasSalidasVino_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridModeloRegEmbotellado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdModeloINFOVITotales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraModelo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblDeclaracionAnterior = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDDeclaracionAnterior = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cboEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cntNDeclaracion = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.ulblDescModelo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblDeclaracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDModelo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDescModelo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDModelo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtDescDeclaracion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiPeriodo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAño = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblPeriodo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TbcModelos = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UiTabPageModelo55X = New Janus.Windows.UI.Tab.UITabPage
        Me.SplModelo55X = New System.Windows.Forms.SplitContainer
        Me.GridModelo55X = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridModelo55XTotales = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPageRegEntSalVinos = New Janus.Windows.UI.Tab.UITabPage
        Me.SplRegEntSalVinos = New System.Windows.Forms.SplitContainer
        Me.GridModeloRegEntradasSalidasVino = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridModeloRegEntradasSalidasVinoTotales = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPageRegEmbotellado = New Janus.Windows.UI.Tab.UITabPage
        Me.SplRegEmbotellado = New System.Windows.Forms.SplitContainer
        Me.GridModeloRegEmbotellado = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GridModeloRegEmbotelladoTotales = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPageRegMovProductos = New Janus.Windows.UI.Tab.UITabPage
        Me.GridModeloRegMvtoProducto = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPageRegProcesoPractica = New Janus.Windows.UI.Tab.UITabPage
        Me.GridModeloRegProcesoPractica = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPageModelo548 = New Janus.Windows.UI.Tab.UITabPage
        Me.SplModelo548 = New System.Windows.Forms.SplitContainer
        Me.GridModelo548 = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridModelo548Totales = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPageINFOVI = New Janus.Windows.UI.Tab.UITabPage
        Me.SplINFOVI = New System.Windows.Forms.SplitContainer
        Me.GridModeloINFOVI = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridModeloINFOVITotales = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPageObservaciones = New Janus.Windows.UI.Tab.UITabPage
        Me.FraObservaciones = New Cyrinex.Expertis.Engine.UI.Frame
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlCabecera.suspendlayout()
        Me.FraModelo.SuspendLayout()
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbcModelos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbcModelos.SuspendLayout()
        Me.UiTabPageModelo55X.SuspendLayout()
        Me.SplModelo55X.Panel1.SuspendLayout()
        Me.SplModelo55X.Panel2.SuspendLayout()
        Me.SplModelo55X.SuspendLayout()
        CType(Me.GridModelo55X, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridModelo55XTotales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageRegEntSalVinos.SuspendLayout()
        Me.SplRegEntSalVinos.Panel1.SuspendLayout()
        Me.SplRegEntSalVinos.Panel2.SuspendLayout()
        Me.SplRegEntSalVinos.SuspendLayout()
        CType(Me.GridModeloRegEntradasSalidasVino, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridModeloRegEntradasSalidasVinoTotales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageRegEmbotellado.SuspendLayout()
        Me.SplRegEmbotellado.Panel1.SuspendLayout()
        Me.SplRegEmbotellado.Panel2.SuspendLayout()
        Me.SplRegEmbotellado.SuspendLayout()
        CType(Me.GridModeloRegEmbotellado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridModeloRegEmbotelladoTotales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageRegMovProductos.SuspendLayout()
        CType(Me.GridModeloRegMvtoProducto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageRegProcesoPractica.SuspendLayout()
        CType(Me.GridModeloRegProcesoPractica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageModelo548.SuspendLayout()
        Me.SplModelo548.Panel1.SuspendLayout()
        Me.SplModelo548.Panel2.SuspendLayout()
        Me.SplModelo548.SuspendLayout()
        CType(Me.GridModelo548, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridModelo548Totales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageINFOVI.SuspendLayout()
        Me.SplINFOVI.Panel1.SuspendLayout()
        Me.SplINFOVI.Panel2.SuspendLayout()
        Me.SplINFOVI.SuspendLayout()
        CType(Me.GridModeloINFOVI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridModeloINFOVITotales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageObservaciones.SuspendLayout()
        Me.FraObservaciones.SuspendLayout()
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
        Me.MainPanel.Controls.Add(Me.TbcModelos)
        Me.MainPanel.Controls.Add(Me.pnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(726, 596)
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.FraModelo)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(726, 103)
        Me.pnlCabecera.TabIndex = 0
        '
        'FraModelo
        '
        Me.FraModelo.Controls.Add(Me.lblDeclaracionAnterior)
        Me.FraModelo.Controls.Add(Me.AdvIDDeclaracionAnterior)
        Me.FraModelo.Controls.Add(Me.cboEstado)
        Me.FraModelo.Controls.Add(Me.lblEstado)
        Me.FraModelo.Controls.Add(Me.cntNDeclaracion)
        Me.FraModelo.Controls.Add(Me.ulblDescModelo)
        Me.FraModelo.Controls.Add(Me.lblDeclaracion)
        Me.FraModelo.Controls.Add(Me.lblIDModelo)
        Me.FraModelo.Controls.Add(Me.lblDescModelo)
        Me.FraModelo.Controls.Add(Me.advIDModelo)
        Me.FraModelo.Controls.Add(Me.txtDescDeclaracion)
        Me.FraModelo.Controls.Add(Me.fwiPeriodo)
        Me.FraModelo.Controls.Add(Me.lblFechaDesde)
        Me.FraModelo.Controls.Add(Me.fwiAño)
        Me.FraModelo.Controls.Add(Me.ClbFechaDesde)
        Me.FraModelo.Controls.Add(Me.lblFechaHasta)
        Me.FraModelo.Controls.Add(Me.ClbFechaHasta)
        Me.FraModelo.Controls.Add(Me.lblPeriodo)
        Me.FraModelo.Controls.Add(Me.lblAño)
        Me.FraModelo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraModelo.Location = New System.Drawing.Point(0, 0)
        Me.FraModelo.Name = "FraModelo"
        Me.FraModelo.Size = New System.Drawing.Size(726, 103)
        Me.FraModelo.TabIndex = 21
        Me.FraModelo.TabStop = False
        '
        'lblDeclaracionAnterior
        '
        Me.lblDeclaracionAnterior.Location = New System.Drawing.Point(595, 75)
        Me.lblDeclaracionAnterior.Name = "lblDeclaracionAnterior"
        Me.lblDeclaracionAnterior.Size = New System.Drawing.Size(63, 13)
        Me.lblDeclaracionAnterior.TabIndex = 25
        Me.lblDeclaracionAnterior.Text = "Decl. Ant."
        '
        'AdvIDDeclaracionAnterior
        '
        Me.TryDataBinding(Me.AdvIDDeclaracionAnterior, New System.Windows.Forms.Binding("Value", Me, "IDDeclaracionAnterior", True))
        Me.AdvIDDeclaracionAnterior.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDDeclaracionAnterior.DisplayField = "NDeclaracion"
        Me.AdvIDDeclaracionAnterior.EntityName = "BdgDeclaracionCabecera"
        Me.AdvIDDeclaracionAnterior.Location = New System.Drawing.Point(655, 70)
        Me.AdvIDDeclaracionAnterior.Name = "AdvIDDeclaracionAnterior"
        Me.AdvIDDeclaracionAnterior.PrimaryDataFields = "IDDeclaracionAnterior"
        Me.AdvIDDeclaracionAnterior.SecondaryDataFields = "IDDeclaracion"
        Me.AdvIDDeclaracionAnterior.Size = New System.Drawing.Size(64, 23)
        Me.AdvIDDeclaracionAnterior.TabIndex = 24
        '
        'cboEstado
        '
        Me.TryDataBinding(Me.cboEstado, New System.Windows.Forms.Binding("Value", Me, "IDDeclaracionEstado", True))
        cboEstado_Design_Time_Layout.LayoutString = resources.GetString("cboEstado_DesignTimeLayout.LayoutString")
        Me.cboEstado.DesignTimeLayout = cboEstado_Design_Time_Layout
        Me.cboEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cboEstado.EntityName = "BdgDeclaracionEstado"
        Me.cboEstado.Location = New System.Drawing.Point(441, 42)
        Me.cboEstado.Name = "cboEstado"
        Me.cboEstado.PrimaryDataFields = "IDDeclaracionEstado"
        Me.cboEstado.SecondaryDataFields = "IDDeclaracionEstado"
        Me.cboEstado.SelectedIndex = -1
        Me.cboEstado.SelectedItem = Nothing
        Me.cboEstado.Size = New System.Drawing.Size(279, 21)
        Me.cboEstado.TabIndex = 3
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(397, 46)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 21
        Me.lblEstado.Text = "Estado"
        '
        'cntNDeclaracion
        '
        Me.TryDataBinding(Me.cntNDeclaracion, New System.Windows.Forms.Binding("Text", Me, "NDeclaracion", True))
        Me.cntNDeclaracion.DisabledBackColor = System.Drawing.Color.White
        Me.cntNDeclaracion.Location = New System.Drawing.Point(94, 12)
        Me.cntNDeclaracion.Name = "cntNDeclaracion"
        Me.cntNDeclaracion.Size = New System.Drawing.Size(100, 23)
        Me.cntNDeclaracion.TabIndex = 0
        '
        'ulblDescModelo
        '
        Me.TryDataBinding(Me.ulblDescModelo, New System.Windows.Forms.Binding("Text", Me.advIDModelo, "DescModelo", True))
        Me.ulblDescModelo.Location = New System.Drawing.Point(393, 11)
        Me.ulblDescModelo.Name = "ulblDescModelo"
        Me.ulblDescModelo.Size = New System.Drawing.Size(327, 23)
        Me.ulblDescModelo.TabIndex = 20
        Me.ulblDescModelo.UseMnemonic = False
        '
        'lblDeclaracion
        '
        Me.lblDeclaracion.Location = New System.Drawing.Point(13, 18)
        Me.lblDeclaracion.Name = "lblDeclaracion"
        Me.lblDeclaracion.Size = New System.Drawing.Size(74, 13)
        Me.lblDeclaracion.TabIndex = 1
        Me.lblDeclaracion.Text = "Declaración"
        '
        'lblIDModelo
        '
        Me.lblIDModelo.Location = New System.Drawing.Point(211, 16)
        Me.lblIDModelo.Name = "lblIDModelo"
        Me.lblIDModelo.Size = New System.Drawing.Size(47, 13)
        Me.lblIDModelo.TabIndex = 19
        Me.lblIDModelo.Text = "Modelo"
        '
        'lblDescModelo
        '
        Me.lblDescModelo.Location = New System.Drawing.Point(13, 46)
        Me.lblDescModelo.Name = "lblDescModelo"
        Me.lblDescModelo.Size = New System.Drawing.Size(73, 13)
        Me.lblDescModelo.TabIndex = 4
        Me.lblDescModelo.Text = "Descripción"
        '
        'advIDModelo
        '
        Me.TryDataBinding(Me.advIDModelo, New System.Windows.Forms.Binding("Value", Me, "IDModelo", True))
        Me.advIDModelo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDModelo.EntityName = "BdgModelo"
        Me.advIDModelo.Location = New System.Drawing.Point(287, 12)
        Me.advIDModelo.Name = "advIDModelo"
        Me.advIDModelo.PrimaryDataFields = "IDModelo"
        Me.advIDModelo.SecondaryDataFields = "IDModelo"
        Me.advIDModelo.Size = New System.Drawing.Size(100, 23)
        Me.advIDModelo.TabIndex = 1
        '
        'txtDescDeclaracion
        '
        Me.TryDataBinding(Me.txtDescDeclaracion, New System.Windows.Forms.Binding("Text", Me, "DescDeclaracion", True))
        Me.txtDescDeclaracion.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescDeclaracion.Location = New System.Drawing.Point(94, 42)
        Me.txtDescDeclaracion.Name = "txtDescDeclaracion"
        Me.txtDescDeclaracion.Size = New System.Drawing.Size(292, 21)
        Me.txtDescDeclaracion.TabIndex = 2
        '
        'fwiPeriodo
        '
        Me.TryDataBinding(Me.fwiPeriodo, New System.Windows.Forms.Binding("Text", Me, "Periodo", True))
        Me.fwiPeriodo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPeriodo.Location = New System.Drawing.Point(556, 70)
        Me.fwiPeriodo.Name = "fwiPeriodo"
        Me.fwiPeriodo.Size = New System.Drawing.Size(37, 21)
        Me.fwiPeriodo.TabIndex = 7
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(13, 74)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaDesde.TabIndex = 6
        Me.lblFechaDesde.Text = "Fecha Desde"
        '
        'fwiAño
        '
        Me.TryDataBinding(Me.fwiAño, New System.Windows.Forms.Binding("Text", Me, "Año", True))
        Me.fwiAño.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAño.Location = New System.Drawing.Point(441, 70)
        Me.fwiAño.Name = "fwiAño"
        Me.fwiAño.Size = New System.Drawing.Size(57, 21)
        Me.fwiAño.TabIndex = 6
        '
        'ClbFechaDesde
        '
        Me.TryDataBinding(Me.ClbFechaDesde, New System.Windows.Forms.Binding("Text", Me, "FechaDesde", True))
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(94, 70)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(100, 21)
        Me.ClbFechaDesde.TabIndex = 4
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(211, 74)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblFechaHasta.TabIndex = 8
        Me.lblFechaHasta.Text = "Fecha Hasta"
        '
        'ClbFechaHasta
        '
        Me.TryDataBinding(Me.ClbFechaHasta, New System.Windows.Forms.Binding("Text", Me, "FechaHasta", True))
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(287, 70)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(100, 21)
        Me.ClbFechaHasta.TabIndex = 5
        '
        'lblPeriodo
        '
        Me.lblPeriodo.Location = New System.Drawing.Point(500, 74)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(50, 13)
        Me.lblPeriodo.TabIndex = 12
        Me.lblPeriodo.Text = "Período"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(397, 74)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 10
        Me.lblAño.Text = "Año"
        '
        'fwiTexto
        '
        Me.TryDataBinding(Me.fwiTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.fwiTexto.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fwiTexto.Location = New System.Drawing.Point(3, 17)
        Me.fwiTexto.Multiline = True
        Me.fwiTexto.Name = "fwiTexto"
        Me.fwiTexto.Size = New System.Drawing.Size(700, 451)
        Me.fwiTexto.TabIndex = 7
        '
        'TbcModelos
        '
        Me.TbcModelos.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TbcModelos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbcModelos.Location = New System.Drawing.Point(0, 103)
        Me.TbcModelos.Name = "TbcModelos"
        Me.TbcModelos.Size = New System.Drawing.Size(726, 493)
        Me.TbcModelos.TabIndex = 1
        Me.TbcModelos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPageModelo55X, Me.UiTabPageRegEntSalVinos, Me.UiTabPageRegEmbotellado, Me.UiTabPageRegMovProductos, Me.UiTabPageRegProcesoPractica, Me.UiTabPageModelo548, Me.UiTabPageINFOVI, Me.UiTabPageObservaciones})
        Me.TbcModelos.UseThemes = True
        '
        'UiTabPageModelo55X
        '
        Me.UiTabPageModelo55X.Controls.Add(Me.SplModelo55X)
        Me.UiTabPageModelo55X.Key = "Modelo55X"
        Me.UiTabPageModelo55X.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageModelo55X.Name = "UiTabPageModelo55X"
        Me.UiTabPageModelo55X.Size = New System.Drawing.Size(724, 471)
        Me.UiTabPageModelo55X.TabStop = True
        Me.UiTabPageModelo55X.Text = "Modelo 55X"
        '
        'SplModelo55X
        '
        Me.SplModelo55X.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplModelo55X.Location = New System.Drawing.Point(0, 0)
        Me.SplModelo55X.Name = "SplModelo55X"
        Me.SplModelo55X.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplModelo55X.Panel1
        '
        Me.SplModelo55X.Panel1.Controls.Add(Me.GridModelo55X)
        '
        'SplModelo55X.Panel2
        '
        Me.SplModelo55X.Panel2.Controls.Add(Me.GridModelo55XTotales)
        Me.SplModelo55X.Size = New System.Drawing.Size(724, 471)
        Me.SplModelo55X.SplitterDistance = 231
        Me.SplModelo55X.TabIndex = 1
        '
        'GridModelo55X
        '
        Me.GridModelo55X.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("ClaveDeclaracion", "BdgClaveDeclaracion", "ClaveDeclaracion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescClaveDeclaracion", "DescClaveDeclaracion")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDModeloTipoMovimiento", "BdgModeloTipoMovimiento", "IDModeloTipoMovimiento", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescModeloTipoMovimiento", "DescModeloTipoMovimiento")}))})
        GridModelo55X_DesignTimeLayout.LayoutString = resources.GetString("GridModelo55X_DesignTimeLayout.LayoutString")
        Me.GridModelo55X.DesignTimeLayout = GridModelo55X_DesignTimeLayout
        Me.GridModelo55X.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridModelo55X.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridModelo55X.EntityName = "BdgDeclaracionLinea55X"
        Me.GridModelo55X.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridModelo55X.KeyField = "IDDeclaracionLinea55X"
        Me.GridModelo55X.Location = New System.Drawing.Point(0, 0)
        Me.GridModelo55X.Name = "GridModelo55X"
        Me.GridModelo55X.PrimaryDataFields = "IDDeclaracion"
        Me.GridModelo55X.SecondaryDataFields = "IDDeclaracion"
        Me.GridModelo55X.Size = New System.Drawing.Size(724, 231)
        Me.GridModelo55X.TabIndex = 0
        Me.GridModelo55X.ViewName = "vBdgDeclaracionLinea55X"
        '
        'GridModelo55XTotales
        '
        Me.GridModelo55XTotales.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridModelo55XTotales.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridModelo55XTotales.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridModelo55XTotales_DesignTimeLayout.LayoutString = resources.GetString("GridModelo55XTotales_DesignTimeLayout.LayoutString")
        Me.GridModelo55XTotales.DesignTimeLayout = GridModelo55XTotales_DesignTimeLayout
        Me.GridModelo55XTotales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridModelo55XTotales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridModelo55XTotales.EntityName = "BdgDeclaracionLinea55X"
        Me.GridModelo55XTotales.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridModelo55XTotales.Location = New System.Drawing.Point(0, 0)
        Me.GridModelo55XTotales.Name = "GridModelo55XTotales"
        Me.GridModelo55XTotales.PrimaryDataFields = "IDDeclaracion"
        Me.GridModelo55XTotales.SecondaryDataFields = "IDDeclaracion"
        Me.GridModelo55XTotales.Size = New System.Drawing.Size(724, 236)
        Me.GridModelo55XTotales.TabIndex = 0
        Me.GridModelo55XTotales.ViewName = "vBdgDeclaracionLinea55XTotales"
        '
        'UiTabPageRegEntSalVinos
        '
        Me.UiTabPageRegEntSalVinos.Controls.Add(Me.SplRegEntSalVinos)
        Me.UiTabPageRegEntSalVinos.Key = "RegEntSalVinos"
        Me.UiTabPageRegEntSalVinos.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageRegEntSalVinos.Name = "UiTabPageRegEntSalVinos"
        Me.UiTabPageRegEntSalVinos.Size = New System.Drawing.Size(724, 471)
        Me.UiTabPageRegEntSalVinos.TabStop = True
        Me.UiTabPageRegEntSalVinos.Text = "Entradas - Salidas Vino"
        '
        'SplRegEntSalVinos
        '
        Me.SplRegEntSalVinos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplRegEntSalVinos.Location = New System.Drawing.Point(0, 0)
        Me.SplRegEntSalVinos.Name = "SplRegEntSalVinos"
        Me.SplRegEntSalVinos.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplRegEntSalVinos.Panel1
        '
        Me.SplRegEntSalVinos.Panel1.Controls.Add(Me.GridModeloRegEntradasSalidasVino)
        '
        'SplRegEntSalVinos.Panel2
        '
        Me.SplRegEntSalVinos.Panel2.Controls.Add(Me.GridModeloRegEntradasSalidasVinoTotales)
        Me.SplRegEntSalVinos.Size = New System.Drawing.Size(724, 471)
        Me.SplRegEntSalVinos.SplitterDistance = 200
        Me.SplRegEntSalVinos.TabIndex = 3
        '
        'GridModeloRegEntradasSalidasVino
        '
        Me.GridModeloRegEntradasSalidasVino.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDModeloTipoMovimiento", "BdgModeloTipoMovimiento", "IDModeloTipoMovimiento", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("ClaseMovimiento", "ClaseMovimiento")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDUdInterna", "IDUdInterna"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDColorVino", "IDColorVino"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDAnada", "IDAnada")}))})
        GridModeloRegEntradasSalidasVino_DesignTimeLayout.LayoutString = resources.GetString("GridModeloRegEntradasSalidasVino_DesignTimeLayout.LayoutString")
        Me.GridModeloRegEntradasSalidasVino.DesignTimeLayout = GridModeloRegEntradasSalidasVino_DesignTimeLayout
        Me.GridModeloRegEntradasSalidasVino.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridModeloRegEntradasSalidasVino.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridModeloRegEntradasSalidasVino.EntityName = "BdgDeclaracionLineaRegEntradasSalidasVino"
        Me.GridModeloRegEntradasSalidasVino.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridModeloRegEntradasSalidasVino.KeyField = "IDDeclaracionLineaRegEntradasSalidasVino"
        Me.GridModeloRegEntradasSalidasVino.Location = New System.Drawing.Point(0, 0)
        Me.GridModeloRegEntradasSalidasVino.Name = "GridModeloRegEntradasSalidasVino"
        Me.GridModeloRegEntradasSalidasVino.PrimaryDataFields = "IDDeclaracion"
        Me.GridModeloRegEntradasSalidasVino.SecondaryDataFields = "IDDeclaracion"
        Me.GridModeloRegEntradasSalidasVino.Size = New System.Drawing.Size(724, 200)
        Me.GridModeloRegEntradasSalidasVino.TabIndex = 2
        Me.GridModeloRegEntradasSalidasVino.ViewName = "vBdgDeclaracionLineaRegEntradasSalidasVino"
        '
        'GridModeloRegEntradasSalidasVinoTotales
        '
        Me.GridModeloRegEntradasSalidasVinoTotales.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridModeloRegEntradasSalidasVinoTotales.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridModeloRegEntradasSalidasVinoTotales.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridModeloRegEntradasSalidasVinoTotales_DesignTimeLayout.LayoutString = resources.GetString("GridModeloRegEntradasSalidasVinoTotales_DesignTimeLayout.LayoutString")
        Me.GridModeloRegEntradasSalidasVinoTotales.DesignTimeLayout = GridModeloRegEntradasSalidasVinoTotales_DesignTimeLayout
        Me.GridModeloRegEntradasSalidasVinoTotales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridModeloRegEntradasSalidasVinoTotales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridModeloRegEntradasSalidasVinoTotales.EntityName = "BdgDeclaracionLineaRegEntradasSalidasVino"
        Me.GridModeloRegEntradasSalidasVinoTotales.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridModeloRegEntradasSalidasVinoTotales.Location = New System.Drawing.Point(0, 0)
        Me.GridModeloRegEntradasSalidasVinoTotales.Name = "GridModeloRegEntradasSalidasVinoTotales"
        Me.GridModeloRegEntradasSalidasVinoTotales.PrimaryDataFields = "IDDeclaracion"
        Me.GridModeloRegEntradasSalidasVinoTotales.SecondaryDataFields = "IDDeclaracion"
        Me.GridModeloRegEntradasSalidasVinoTotales.Size = New System.Drawing.Size(724, 267)
        Me.GridModeloRegEntradasSalidasVinoTotales.TabIndex = 2
        Me.GridModeloRegEntradasSalidasVinoTotales.ViewName = "vBdgDeclaracionLineaRegEntradasSalidasVinoTotales"
        '
        'UiTabPageRegEmbotellado
        '
        Me.UiTabPageRegEmbotellado.Controls.Add(Me.SplRegEmbotellado)
        Me.UiTabPageRegEmbotellado.Key = "RegEmbotellado"
        Me.UiTabPageRegEmbotellado.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageRegEmbotellado.Name = "UiTabPageRegEmbotellado"
        Me.UiTabPageRegEmbotellado.Size = New System.Drawing.Size(724, 471)
        Me.UiTabPageRegEmbotellado.TabStop = True
        Me.UiTabPageRegEmbotellado.Text = "Reg. Embotellado"
        '
        'SplRegEmbotellado
        '
        Me.SplRegEmbotellado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplRegEmbotellado.Location = New System.Drawing.Point(0, 0)
        Me.SplRegEmbotellado.Name = "SplRegEmbotellado"
        Me.SplRegEmbotellado.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplRegEmbotellado.Panel1
        '
        Me.SplRegEmbotellado.Panel1.Controls.Add(Me.GridModeloRegEmbotellado)
        '
        'SplRegEmbotellado.Panel2
        '
        Me.SplRegEmbotellado.Panel2.Controls.Add(Me.GridModeloRegEmbotelladoTotales)
        Me.SplRegEmbotellado.Size = New System.Drawing.Size(724, 471)
        Me.SplRegEmbotellado.SplitterDistance = 299
        Me.SplRegEmbotellado.TabIndex = 4
        '
        'GridModeloRegEmbotellado
        '
        Me.GridModeloRegEmbotellado.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDDepositoOrigen", "BdgDeposito", "IDDeposito"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticuloOrigen", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticuloOrigen")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDDepositoDestino", "BdgDeposito", "IDDeposito"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticuloDestino", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticuloDestino")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDModeloTipoMovimiento", "BdgModeloTipoMovimiento", "IDModeloTipoMovimiento")})
        GridModeloRegEmbotellado_DesignTimeLayout.LayoutString = resources.GetString("GridModeloRegEmbotellado_DesignTimeLayout.LayoutString")
        Me.GridModeloRegEmbotellado.DesignTimeLayout = GridModeloRegEmbotellado_DesignTimeLayout
        Me.GridModeloRegEmbotellado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridModeloRegEmbotellado.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridModeloRegEmbotellado.EntityName = "BdgDeclaracionLineaRegEmbotellado"
        Me.GridModeloRegEmbotellado.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridModeloRegEmbotellado.ImageList = Me.ImageList1
        Me.GridModeloRegEmbotellado.KeyField = "IDDeclaracionLineaRegEmbotellado"
        Me.GridModeloRegEmbotellado.Location = New System.Drawing.Point(0, 0)
        Me.GridModeloRegEmbotellado.Name = "GridModeloRegEmbotellado"
        Me.GridModeloRegEmbotellado.PrimaryDataFields = "IDDeclaracion"
        Me.GridModeloRegEmbotellado.SecondaryDataFields = "IDDeclaracion"
        Me.GridModeloRegEmbotellado.Size = New System.Drawing.Size(724, 299)
        Me.GridModeloRegEmbotellado.TabIndex = 3
        Me.GridModeloRegEmbotellado.ViewName = "vBdgDeclaracionLineaRegEmbotellado"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        '
        'GridModeloRegEmbotelladoTotales
        '
        Me.GridModeloRegEmbotelladoTotales.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridModeloRegEmbotelladoTotales.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridModeloRegEmbotelladoTotales.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridModeloRegEmbotelladoTotales_DesignTimeLayout.LayoutString = resources.GetString("GridModeloRegEmbotelladoTotales_DesignTimeLayout.LayoutString")
        Me.GridModeloRegEmbotelladoTotales.DesignTimeLayout = GridModeloRegEmbotelladoTotales_DesignTimeLayout
        Me.GridModeloRegEmbotelladoTotales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridModeloRegEmbotelladoTotales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridModeloRegEmbotelladoTotales.EntityName = "BdgDeclaracionLineaRegEmbotellado"
        Me.GridModeloRegEmbotelladoTotales.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridModeloRegEmbotelladoTotales.Location = New System.Drawing.Point(0, 0)
        Me.GridModeloRegEmbotelladoTotales.Name = "GridModeloRegEmbotelladoTotales"
        Me.GridModeloRegEmbotelladoTotales.PrimaryDataFields = "IDDeclaracion"
        Me.GridModeloRegEmbotelladoTotales.SecondaryDataFields = "IDDeclaracion"
        Me.GridModeloRegEmbotelladoTotales.Size = New System.Drawing.Size(724, 168)
        Me.GridModeloRegEmbotelladoTotales.TabIndex = 1
        Me.GridModeloRegEmbotelladoTotales.ViewName = "vBdgDeclaracionLineaRegEmbotelladoTotales"
        '
        'UiTabPageRegMovProductos
        '
        Me.UiTabPageRegMovProductos.Controls.Add(Me.GridModeloRegMvtoProducto)
        Me.UiTabPageRegMovProductos.Key = "RegMovProductos"
        Me.UiTabPageRegMovProductos.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageRegMovProductos.Name = "UiTabPageRegMovProductos"
        Me.UiTabPageRegMovProductos.Size = New System.Drawing.Size(724, 471)
        Me.UiTabPageRegMovProductos.TabStop = True
        Me.UiTabPageRegMovProductos.Text = "Mov. Productos"
        '
        'GridModeloRegMvtoProducto
        '
        GridModeloRegMvtoProducto_DesignTimeLayout.LayoutString = resources.GetString("GridModeloRegMvtoProducto_DesignTimeLayout.LayoutString")
        Me.GridModeloRegMvtoProducto.DesignTimeLayout = GridModeloRegMvtoProducto_DesignTimeLayout
        Me.GridModeloRegMvtoProducto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridModeloRegMvtoProducto.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridModeloRegMvtoProducto.EntityName = "BdgDeclaracionLineaRegMvtoProducto"
        Me.GridModeloRegMvtoProducto.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridModeloRegMvtoProducto.KeyField = "IDDeclaracionLineaRegMvtoProducto"
        Me.GridModeloRegMvtoProducto.Location = New System.Drawing.Point(0, 0)
        Me.GridModeloRegMvtoProducto.Name = "GridModeloRegMvtoProducto"
        Me.GridModeloRegMvtoProducto.PrimaryDataFields = "IDDeclaracion"
        Me.GridModeloRegMvtoProducto.SecondaryDataFields = "IDDeclaracion"
        Me.GridModeloRegMvtoProducto.Size = New System.Drawing.Size(724, 471)
        Me.GridModeloRegMvtoProducto.TabIndex = 1
        Me.GridModeloRegMvtoProducto.ViewName = "vBdgDeclaracionLineaRegMvtoProducto"
        '
        'UiTabPageRegProcesoPractica
        '
        Me.UiTabPageRegProcesoPractica.Controls.Add(Me.GridModeloRegProcesoPractica)
        Me.UiTabPageRegProcesoPractica.Key = "RegProcesoPractica"
        Me.UiTabPageRegProcesoPractica.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageRegProcesoPractica.Name = "UiTabPageRegProcesoPractica"
        Me.UiTabPageRegProcesoPractica.Size = New System.Drawing.Size(724, 471)
        Me.UiTabPageRegProcesoPractica.TabStop = True
        Me.UiTabPageRegProcesoPractica.Text = "Proceso Elaboración/Prácticas Enológicas"
        '
        'GridModeloRegProcesoPractica
        '
        GridModeloRegProcesoPractica_DesignTimeLayout.LayoutString = resources.GetString("GridModeloRegProcesoPractica_DesignTimeLayout.LayoutString")
        Me.GridModeloRegProcesoPractica.DesignTimeLayout = GridModeloRegProcesoPractica_DesignTimeLayout
        Me.GridModeloRegProcesoPractica.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridModeloRegProcesoPractica.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridModeloRegProcesoPractica.EntityName = "BdgDeclaracionLineaRegProcesoPractica"
        Me.GridModeloRegProcesoPractica.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridModeloRegProcesoPractica.ImageList = Me.ImageList1
        Me.GridModeloRegProcesoPractica.KeyField = "IDDeclaracionLineaRegProcesoPractica"
        Me.GridModeloRegProcesoPractica.Location = New System.Drawing.Point(0, 0)
        Me.GridModeloRegProcesoPractica.Name = "GridModeloRegProcesoPractica"
        Me.GridModeloRegProcesoPractica.PrimaryDataFields = "IDDeclaracion"
        Me.GridModeloRegProcesoPractica.SecondaryDataFields = "IDDeclaracion"
        Me.GridModeloRegProcesoPractica.Size = New System.Drawing.Size(724, 471)
        Me.GridModeloRegProcesoPractica.TabIndex = 4
        Me.GridModeloRegProcesoPractica.ViewName = "vBdgDeclaracionLineaRegProcesoPractica"
        '
        'UiTabPageModelo548
        '
        Me.UiTabPageModelo548.Controls.Add(Me.SplModelo548)
        Me.UiTabPageModelo548.Key = "Modelo548"
        Me.UiTabPageModelo548.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageModelo548.Name = "UiTabPageModelo548"
        Me.UiTabPageModelo548.Size = New System.Drawing.Size(724, 471)
        Me.UiTabPageModelo548.TabStop = True
        Me.UiTabPageModelo548.Text = "Modelo 548"
        '
        'SplModelo548
        '
        Me.SplModelo548.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplModelo548.Location = New System.Drawing.Point(0, 0)
        Me.SplModelo548.Name = "SplModelo548"
        Me.SplModelo548.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplModelo548.Panel1
        '
        Me.SplModelo548.Panel1.Controls.Add(Me.GridModelo548)
        '
        'SplModelo548.Panel2
        '
        Me.SplModelo548.Panel2.Controls.Add(Me.GridModelo548Totales)
        Me.SplModelo548.Size = New System.Drawing.Size(724, 471)
        Me.SplModelo548.SplitterDistance = 231
        Me.SplModelo548.TabIndex = 2
        '
        'GridModelo548
        '
        Me.GridModelo548.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("ClaveDeclaracion", "BdgClaveDeclaracion", "ClaveDeclaracion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescClaveDeclaracion", "DescClaveDeclaracion")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDModeloTipoMovimiento", "BdgModeloTipoMovimiento", "IDModeloTipoMovimiento", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescModeloTipoMovimiento", "DescModeloTipoMovimiento")}))})
        GridModelo548_DesignTimeLayout.LayoutString = resources.GetString("GridModelo548_DesignTimeLayout.LayoutString")
        Me.GridModelo548.DesignTimeLayout = GridModelo548_DesignTimeLayout
        Me.GridModelo548.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridModelo548.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridModelo548.EntityName = "BdgDeclaracionLinea55X"
        Me.GridModelo548.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridModelo548.KeyField = "IDDeclaracionLinea55X"
        Me.GridModelo548.Location = New System.Drawing.Point(0, 0)
        Me.GridModelo548.Name = "GridModelo548"
        Me.GridModelo548.PrimaryDataFields = "IDDeclaracion"
        Me.GridModelo548.SecondaryDataFields = "IDDeclaracion"
        Me.GridModelo548.Size = New System.Drawing.Size(724, 231)
        Me.GridModelo548.TabIndex = 0
        Me.GridModelo548.ViewName = "vBdgDeclaracionLinea548"
        '
        'GridModelo548Totales
        '
        Me.GridModelo548Totales.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridModelo548Totales.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridModelo548Totales.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridModelo548Totales_DesignTimeLayout.LayoutString = resources.GetString("GridModelo548Totales_DesignTimeLayout.LayoutString")
        Me.GridModelo548Totales.DesignTimeLayout = GridModelo548Totales_DesignTimeLayout
        Me.GridModelo548Totales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridModelo548Totales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridModelo548Totales.EntityName = "BdgDeclaracionLinea55X"
        Me.GridModelo548Totales.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridModelo548Totales.Location = New System.Drawing.Point(0, 0)
        Me.GridModelo548Totales.Name = "GridModelo548Totales"
        Me.GridModelo548Totales.PrimaryDataFields = "IDDeclaracion"
        Me.GridModelo548Totales.SecondaryDataFields = "IDDeclaracion"
        Me.GridModelo548Totales.Size = New System.Drawing.Size(724, 236)
        Me.GridModelo548Totales.TabIndex = 0
        Me.GridModelo548Totales.ViewName = "vBdgDeclaracionLinea548Totales"
        '
        'UiTabPageINFOVI
        '
        Me.UiTabPageINFOVI.Controls.Add(Me.SplINFOVI)
        Me.UiTabPageINFOVI.Key = "INFOVI"
        Me.UiTabPageINFOVI.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageINFOVI.Name = "UiTabPageINFOVI"
        Me.UiTabPageINFOVI.Size = New System.Drawing.Size(724, 471)
        Me.UiTabPageINFOVI.TabStop = True
        Me.UiTabPageINFOVI.Text = "INFOVI"
        '
        'SplINFOVI
        '
        Me.SplINFOVI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplINFOVI.Location = New System.Drawing.Point(0, 0)
        Me.SplINFOVI.Name = "SplINFOVI"
        Me.SplINFOVI.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplINFOVI.Panel1
        '
        Me.SplINFOVI.Panel1.Controls.Add(Me.GridModeloINFOVI)
        '
        'SplINFOVI.Panel2
        '
        Me.SplINFOVI.Panel2.Controls.Add(Me.GridModeloINFOVITotales)
        Me.SplINFOVI.Size = New System.Drawing.Size(724, 471)
        Me.SplINFOVI.SplitterDistance = 231
        Me.SplINFOVI.TabIndex = 2
        '
        'GridModeloINFOVI
        '
        Me.GridModeloINFOVI.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("ClaveDeclaracion", "BdgClaveDeclaracion", "ClaveDeclaracion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescClaveDeclaracion", "DescClaveDeclaracion")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDModeloTipoMovimiento", "BdgModeloTipoMovimiento", "IDModeloTipoMovimiento", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescModeloTipoMovimiento", "DescModeloTipoMovimiento")}))})
        GridModeloINFOVI_DesignTimeLayout.LayoutString = resources.GetString("gridModeloINFOVI_DesignTimeLayout.LayoutString")
        Me.GridModeloINFOVI.DesignTimeLayout = GridModeloINFOVI_DesignTimeLayout
        Me.GridModeloINFOVI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridModeloINFOVI.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridModeloINFOVI.EntityName = "BdgDeclaracionLinea55X"
        Me.GridModeloINFOVI.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridModeloINFOVI.KeyField = "IDDeclaracionLinea55X"
        Me.GridModeloINFOVI.Location = New System.Drawing.Point(0, 0)
        Me.GridModeloINFOVI.Name = "gridModeloINFOVI"
        Me.GridModeloINFOVI.PrimaryDataFields = "IDDeclaracion"
        Me.GridModeloINFOVI.SecondaryDataFields = "IDDeclaracion"
        Me.GridModeloINFOVI.Size = New System.Drawing.Size(724, 231)
        Me.GridModeloINFOVI.TabIndex = 0
        Me.GridModeloINFOVI.ViewName = "vBdgDeclaracionLineaINFOVI"
        '
        'GridModeloINFOVITotales
        '
        Me.GridModeloINFOVITotales.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridModeloINFOVITotales.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridModeloINFOVITotales.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GrdModeloINFOVITotales_DesignTimeLayout.LayoutString = resources.GetString("GrdModeloINFOVITotales_DesignTimeLayout.LayoutString")
        Me.GridModeloINFOVITotales.DesignTimeLayout = GrdModeloINFOVITotales_DesignTimeLayout
        Me.GridModeloINFOVITotales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridModeloINFOVITotales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridModeloINFOVITotales.EntityName = "BdgDeclaracionLinea55X"
        Me.GridModeloINFOVITotales.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridModeloINFOVITotales.Location = New System.Drawing.Point(0, 0)
        Me.GridModeloINFOVITotales.Name = "GrdModeloINFOVITotales"
        Me.GridModeloINFOVITotales.PrimaryDataFields = "IDDeclaracion"
        Me.GridModeloINFOVITotales.SecondaryDataFields = "IDDeclaracion"
        Me.GridModeloINFOVITotales.Size = New System.Drawing.Size(724, 236)
        Me.GridModeloINFOVITotales.TabIndex = 0
        Me.GridModeloINFOVITotales.ViewName = "vBdgDeclaracionLineaINFOVITotales"
        '
        'UiTabPageObservaciones
        '
        Me.UiTabPageObservaciones.Controls.Add(Me.FraObservaciones)
        Me.UiTabPageObservaciones.Key = "Observaciones"
        Me.UiTabPageObservaciones.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageObservaciones.Name = "UiTabPageObservaciones"
        Me.UiTabPageObservaciones.Size = New System.Drawing.Size(706, 471)
        Me.UiTabPageObservaciones.TabStop = True
        Me.UiTabPageObservaciones.Text = "Observaciones"
        '
        'FraObservaciones
        '
        Me.FraObservaciones.Controls.Add(Me.fwiTexto)
        Me.FraObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraObservaciones.Location = New System.Drawing.Point(0, 0)
        Me.FraObservaciones.Name = "FraObservaciones"
        Me.FraObservaciones.Size = New System.Drawing.Size(706, 471)
        Me.FraObservaciones.TabIndex = 0
        Me.FraObservaciones.TabStop = False
        '
        'BdgMntoDeclaracion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(734, 669)
        Me.EntityName = "BdgDeclaracionCabecera"
        Me.FindTextField = "NDeclaracion"
        Me.LastUsedDescFields = "NDeclaracion"
        Me.Name = "BdgMntoDeclaracion"
        Me.NavigationFields = "NDeclaracion"
        Me.Text = "BdgMntoDeclaracion"
        Me.ViewName = "vBdgDeclaracionCabecera"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlCabecera.ResumeLayout(False)
        Me.FraModelo.ResumeLayout(False)
        Me.FraModelo.PerformLayout()
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbcModelos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbcModelos.ResumeLayout(False)
        Me.UiTabPageModelo55X.ResumeLayout(False)
        Me.SplModelo55X.Panel1.ResumeLayout(False)
        Me.SplModelo55X.Panel2.ResumeLayout(False)
        Me.SplModelo55X.ResumeLayout(False)
        CType(Me.GridModelo55X, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridModelo55XTotales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageRegEntSalVinos.ResumeLayout(False)
        Me.SplRegEntSalVinos.Panel1.ResumeLayout(False)
        Me.SplRegEntSalVinos.Panel2.ResumeLayout(False)
        Me.SplRegEntSalVinos.ResumeLayout(False)
        CType(Me.GridModeloRegEntradasSalidasVino, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridModeloRegEntradasSalidasVinoTotales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageRegEmbotellado.ResumeLayout(False)
        Me.SplRegEmbotellado.Panel1.ResumeLayout(False)
        Me.SplRegEmbotellado.Panel2.ResumeLayout(False)
        Me.SplRegEmbotellado.ResumeLayout(False)
        CType(Me.GridModeloRegEmbotellado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridModeloRegEmbotelladoTotales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageRegMovProductos.ResumeLayout(False)
        CType(Me.GridModeloRegMvtoProducto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageRegProcesoPractica.ResumeLayout(False)
        CType(Me.GridModeloRegProcesoPractica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageModelo548.ResumeLayout(False)
        Me.SplModelo548.Panel1.ResumeLayout(False)
        Me.SplModelo548.Panel2.ResumeLayout(False)
        Me.SplModelo548.ResumeLayout(False)
        CType(Me.GridModelo548, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridModelo548Totales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageINFOVI.ResumeLayout(False)
        Me.SplINFOVI.Panel1.ResumeLayout(False)
        Me.SplINFOVI.Panel2.ResumeLayout(False)
        Me.SplINFOVI.ResumeLayout(False)
        CType(Me.GridModeloINFOVI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridModeloINFOVITotales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageObservaciones.ResumeLayout(False)
        Me.FraObservaciones.ResumeLayout(False)
        Me.FraObservaciones.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
