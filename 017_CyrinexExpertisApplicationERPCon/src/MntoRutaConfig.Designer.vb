Option Compare Text

Partial Class MntoRutaConfig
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridCondicion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridAccion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridCaracteristicas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridRutas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoRutaConfig))
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.AdvIDRuta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDEstructura = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblEstructura = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtIDArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlTab = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TabEstructura = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageCondicion = New Janus.Windows.UI.Tab.UITabPage
        Me.txtFormulaCondicion = New Cyrinex.Expertis.Application.ERP.Configurador.EditorFormula
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.GridCondicion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageAccion = New Janus.Windows.UI.Tab.UITabPage
        Me.txtFormulaAccion = New Cyrinex.Expertis.Application.ERP.Configurador.EditorFormula
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.GridAccion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageCaracteristica = New Janus.Windows.UI.Tab.UITabPage
        Me.GridCaracteristicas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlLblDescNodo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblDescNodo = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridRutas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.tvwEstructuras = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.UiContextTreeView = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.Importacion1 = New Janus.Windows.UI.CommandBars.UICommand("Importacion")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.VerArticulo1 = New Janus.Windows.UI.CommandBars.UICommand("VerArticulo")
        Me.VerArticuloConfig1 = New Janus.Windows.UI.CommandBars.UICommand("VerArticuloConfig")
        Me.VerArticulo = New Janus.Windows.UI.CommandBars.UICommand("VerArticulo")
        Me.VerArticuloConfig = New Janus.Windows.UI.CommandBars.UICommand("VerArticuloConfig")
        Me.Importacion = New Janus.Windows.UI.CommandBars.UICommand("Importacion")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.pnlTab.SuspendLayout()
        CType(Me.TabEstructura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEstructura.SuspendLayout()
        Me.TabPageCondicion.SuspendLayout()
        CType(Me.GridCondicion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageAccion.SuspendLayout()
        CType(Me.GridAccion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageCaracteristica.SuspendLayout()
        CType(Me.GridCaracteristicas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLblDescNodo.SuspendLayout()
        CType(Me.GridRutas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiContextTreeView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(651, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Importacion, Me.VerArticulo, Me.VerArticuloConfig})
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.UiContextTreeView})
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
        Me.MainPanel.Controls.Add(Me.tvwEstructuras)
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.GridRutas)
        Me.MainPanel.Controls.Add(Me.pnlTab)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Size = New System.Drawing.Size(643, 378)
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.AdvIDRuta)
        Me.pnlTop.Controls.Add(Me.lblRuta)
        Me.pnlTop.Controls.Add(Me.AdvIDEstructura)
        Me.pnlTop.Controls.Add(Me.lblEstructura)
        Me.pnlTop.Controls.Add(Me.txtDescArticulo)
        Me.pnlTop.Controls.Add(Me.txtIDArticulo)
        Me.pnlTop.Controls.Add(Me.lblArticulo)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(643, 62)
        Me.pnlTop.TabIndex = 1
        '
        'AdvIDRuta
        '
        Me.AdvIDRuta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDRuta.EntityName = "ArticuloRuta"
        Me.AdvIDRuta.Location = New System.Drawing.Point(266, 35)
        Me.AdvIDRuta.Name = "AdvIDRuta"
        Me.AdvIDRuta.PrimaryDataFields = "IDRuta"
        Me.AdvIDRuta.SecondaryDataFields = "IDRuta"
        Me.AdvIDRuta.Size = New System.Drawing.Size(121, 23)
        Me.AdvIDRuta.TabIndex = 1
        '
        'lblRuta
        '
        Me.lblRuta.Location = New System.Drawing.Point(227, 37)
        Me.lblRuta.Name = "lblRuta"
        Me.lblRuta.Size = New System.Drawing.Size(33, 13)
        Me.lblRuta.TabIndex = 9
        Me.lblRuta.Text = "Ruta"
        '
        'AdvIDEstructura
        '
        Me.AdvIDEstructura.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDEstructura.EntityName = "ArticuloEstructura"
        Me.AdvIDEstructura.Location = New System.Drawing.Point(75, 35)
        Me.AdvIDEstructura.Name = "AdvIDEstructura"
        Me.AdvIDEstructura.PrimaryDataFields = "IDEstructura"
        Me.AdvIDEstructura.SecondaryDataFields = "IDEstructura"
        Me.AdvIDEstructura.Size = New System.Drawing.Size(121, 23)
        Me.AdvIDEstructura.TabIndex = 0
        '
        'lblEstructura
        '
        Me.lblEstructura.Location = New System.Drawing.Point(8, 37)
        Me.lblEstructura.Name = "lblEstructura"
        Me.lblEstructura.Size = New System.Drawing.Size(65, 13)
        Me.lblEstructura.TabIndex = 7
        Me.lblEstructura.Text = "Estructura"
        '
        'txtDescArticulo
        '
        Me.TryDataBinding(Me.txtDescArticulo, New System.Windows.Forms.Binding("Text", Me, "DescArticulo", True))
        Me.txtDescArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescArticulo.Enabled = False
        Me.txtDescArticulo.Location = New System.Drawing.Point(199, 9)
        Me.txtDescArticulo.Name = "txtDescArticulo"
        Me.txtDescArticulo.Size = New System.Drawing.Size(437, 21)
        Me.txtDescArticulo.TabIndex = 6
        '
        'txtIDArticulo
        '
        Me.TryDataBinding(Me.txtIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.txtIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDArticulo.Enabled = False
        Me.txtIDArticulo.Location = New System.Drawing.Point(75, 9)
        Me.txtIDArticulo.Name = "txtIDArticulo"
        Me.txtIDArticulo.Size = New System.Drawing.Size(121, 21)
        Me.txtIDArticulo.TabIndex = 5
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(8, 10)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 4
        Me.lblArticulo.Text = "Artículo"
        '
        'pnlTab
        '
        Me.pnlTab.Controls.Add(Me.TabEstructura)
        Me.pnlTab.Controls.Add(Me.pnlLblDescNodo)
        Me.pnlTab.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTab.Location = New System.Drawing.Point(0, 174)
        Me.pnlTab.Name = "pnlTab"
        Me.pnlTab.Size = New System.Drawing.Size(643, 204)
        Me.pnlTab.TabIndex = 2
        '
        'TabEstructura
        '
        Me.TabEstructura.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabEstructura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabEstructura.Location = New System.Drawing.Point(0, 32)
        Me.TabEstructura.Name = "TabEstructura"
        Me.TabEstructura.Size = New System.Drawing.Size(643, 172)
        Me.TabEstructura.TabIndex = 1
        Me.TabEstructura.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageCondicion, Me.TabPageAccion, Me.TabPageCaracteristica})
        Me.TabEstructura.UseThemes = True
        '
        'TabPageCondicion
        '
        Me.TabPageCondicion.Controls.Add(Me.txtFormulaCondicion)
        Me.TabPageCondicion.Controls.Add(Me.Splitter3)
        Me.TabPageCondicion.Controls.Add(Me.GridCondicion)
        Me.TabPageCondicion.Key = "Condicion"
        Me.TabPageCondicion.Location = New System.Drawing.Point(1, 21)
        Me.TabPageCondicion.Name = "TabPageCondicion"
        Me.TabPageCondicion.Size = New System.Drawing.Size(641, 150)
        Me.TabPageCondicion.TabStop = True
        Me.TabPageCondicion.Text = "Condición"
        '
        'txtFormulaCondicion
        '
        Me.txtFormulaCondicion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFormulaCondicion.Formula = Nothing
        Me.txtFormulaCondicion.IDFormula = Nothing
        Me.txtFormulaCondicion.Location = New System.Drawing.Point(277, 0)
        Me.txtFormulaCondicion.MostrarVisor = False
        Me.txtFormulaCondicion.Name = "txtFormulaCondicion"
        Me.txtFormulaCondicion.Size = New System.Drawing.Size(364, 150)
        Me.txtFormulaCondicion.SoloLectura = True
        Me.txtFormulaCondicion.TabIndex = 12
        '
        'Splitter3
        '
        Me.Splitter3.Cursor = System.Windows.Forms.Cursors.VSplit
        Me.Splitter3.Location = New System.Drawing.Point(272, 0)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(5, 150)
        Me.Splitter3.TabIndex = 11
        Me.Splitter3.TabStop = False
        '
        'GridCondicion
        '
        Me.GridCondicion.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("FormulaCondicion", "CfgMaestroFormula", "IdFormula", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Formula", "Formula")}))})
        GridCondicion_DesignTimeLayout.LayoutString = resources.GetString("GridCondicion_DesignTimeLayout.LayoutString")
        Me.GridCondicion.DesignTimeLayout = GridCondicion_DesignTimeLayout
        Me.GridCondicion.Dock = System.Windows.Forms.DockStyle.Left
        Me.GridCondicion.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Flat
        Me.GridCondicion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCondicion.EntityName = "CfgRutaCondicion"
        Me.GridCondicion.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridCondicion.Location = New System.Drawing.Point(0, 0)
        Me.GridCondicion.Name = "GridCondicion"
        Me.GridCondicion.PrimaryDataFields = Nothing
        Me.GridCondicion.RequeryManually = True
        Me.GridCondicion.SecondaryDataFields = Nothing
        Me.GridCondicion.Size = New System.Drawing.Size(272, 150)
        Me.GridCondicion.TabIndex = 2
        Me.GridCondicion.ViewName = "vfrmMntoRutaConfigCondicion"
        '
        'TabPageAccion
        '
        Me.TabPageAccion.Controls.Add(Me.txtFormulaAccion)
        Me.TabPageAccion.Controls.Add(Me.Splitter2)
        Me.TabPageAccion.Controls.Add(Me.GridAccion)
        Me.TabPageAccion.Key = "Accion"
        Me.TabPageAccion.Location = New System.Drawing.Point(1, 21)
        Me.TabPageAccion.Name = "TabPageAccion"
        Me.TabPageAccion.Size = New System.Drawing.Size(641, 150)
        Me.TabPageAccion.TabStop = True
        Me.TabPageAccion.Text = "Acción"
        Me.TabPageAccion.Visible = False
        '
        'txtFormulaAccion
        '
        Me.txtFormulaAccion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFormulaAccion.Formula = Nothing
        Me.txtFormulaAccion.IDFormula = Nothing
        Me.txtFormulaAccion.Location = New System.Drawing.Point(564, 0)
        Me.txtFormulaAccion.MostrarVisor = False
        Me.txtFormulaAccion.Name = "txtFormulaAccion"
        Me.txtFormulaAccion.Size = New System.Drawing.Size(77, 150)
        Me.txtFormulaAccion.SoloLectura = True
        Me.txtFormulaAccion.TabIndex = 8
        '
        'Splitter2
        '
        Me.Splitter2.Cursor = System.Windows.Forms.Cursors.VSplit
        Me.Splitter2.Location = New System.Drawing.Point(559, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(5, 150)
        Me.Splitter2.TabIndex = 7
        Me.Splitter2.TabStop = False
        '
        'GridAccion
        '
        Me.GridAccion.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("FormulaCondicion", "CfgMaestroFormula", "IdFormula", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Formula", "Formula")}))})
        GridAccion_DesignTimeLayout.LayoutString = resources.GetString("GridAccion_DesignTimeLayout.LayoutString")
        Me.GridAccion.DesignTimeLayout = GridAccion_DesignTimeLayout
        Me.GridAccion.Dock = System.Windows.Forms.DockStyle.Left
        Me.GridAccion.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Flat
        Me.GridAccion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridAccion.EntityName = "CfgRutaAccion"
        Me.GridAccion.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridAccion.Location = New System.Drawing.Point(0, 0)
        Me.GridAccion.Name = "GridAccion"
        Me.GridAccion.PrimaryDataFields = Nothing
        Me.GridAccion.RequeryManually = True
        Me.GridAccion.SecondaryDataFields = Nothing
        Me.GridAccion.Size = New System.Drawing.Size(559, 150)
        Me.GridAccion.TabIndex = 3
        Me.GridAccion.ViewName = "vfrmMntoRutaConfigAccion"
        '
        'TabPageCaracteristica
        '
        Me.TabPageCaracteristica.Controls.Add(Me.GridCaracteristicas)
        Me.TabPageCaracteristica.Key = "Caracteristica"
        Me.TabPageCaracteristica.Location = New System.Drawing.Point(1, 22)
        Me.TabPageCaracteristica.Name = "TabPageCaracteristica"
        Me.TabPageCaracteristica.Size = New System.Drawing.Size(641, 149)
        Me.TabPageCaracteristica.TabStop = True
        Me.TabPageCaracteristica.TabVisible = False
        Me.TabPageCaracteristica.Text = "Característica"
        Me.TabPageCaracteristica.Visible = False
        '
        'GridCaracteristicas
        '
        Me.GridCaracteristicas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFormula", "CfgMaestroFormula", "IDFormula")})
        Me.GridCaracteristicas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        GridCaracteristicas_DesignTimeLayout.LayoutString = resources.GetString("GridCaracteristicas_DesignTimeLayout.LayoutString")
        Me.GridCaracteristicas.DesignTimeLayout = GridCaracteristicas_DesignTimeLayout
        Me.GridCaracteristicas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCaracteristicas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Flat
        Me.GridCaracteristicas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCaracteristicas.EntityName = "CfgEstructuraCaracteristica"
        Me.GridCaracteristicas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridCaracteristicas.Location = New System.Drawing.Point(0, 0)
        Me.GridCaracteristicas.Name = "GridCaracteristicas"
        Me.GridCaracteristicas.PrimaryDataFields = Nothing
        Me.GridCaracteristicas.RequeryManually = True
        Me.GridCaracteristicas.SecondaryDataFields = Nothing
        Me.GridCaracteristicas.Size = New System.Drawing.Size(641, 149)
        Me.GridCaracteristicas.TabIndex = 4
        Me.GridCaracteristicas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridCaracteristicas.ViewName = "vfrmMntoRutaConfigCaracteristicas"
        '
        'pnlLblDescNodo
        '
        Me.pnlLblDescNodo.Controls.Add(Me.lblDescNodo)
        Me.pnlLblDescNodo.Controls.Add(Me.Panel1)
        Me.pnlLblDescNodo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblDescNodo.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblDescNodo.Name = "pnlLblDescNodo"
        Me.pnlLblDescNodo.Size = New System.Drawing.Size(643, 32)
        Me.pnlLblDescNodo.TabIndex = 0
        '
        'lblDescNodo
        '
        Me.lblDescNodo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDescNodo.Location = New System.Drawing.Point(11, 8)
        Me.lblDescNodo.Name = "lblDescNodo"
        Me.lblDescNodo.Size = New System.Drawing.Size(0, 13)
        Me.lblDescNodo.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(9, 32)
        Me.Panel1.TabIndex = 1
        '
        'GridRutas
        '
        Me.GridRutas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridRutas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridRutas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridRutas_DesignTimeLayout.LayoutString = resources.GetString("GridRutas_DesignTimeLayout.LayoutString")
        Me.GridRutas.DesignTimeLayout = GridRutas_DesignTimeLayout
        Me.GridRutas.Dock = System.Windows.Forms.DockStyle.Right
        Me.GridRutas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Flat
        Me.GridRutas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridRutas.EntityName = "ArticuloRuta"
        Me.GridRutas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridRutas.Location = New System.Drawing.Point(303, 62)
        Me.GridRutas.Name = "GridRutas"
        Me.GridRutas.PrimaryDataFields = Nothing
        Me.GridRutas.RequeryManually = True
        Me.GridRutas.SecondaryDataFields = Nothing
        Me.GridRutas.Size = New System.Drawing.Size(340, 112)
        Me.GridRutas.TabIndex = 3
        Me.GridRutas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridRutas.ViewName = "vfrmMntoRutaConfigArticuloRuta"
        '
        'Splitter1
        '
        Me.Splitter1.Cursor = System.Windows.Forms.Cursors.VSplit
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(298, 62)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(5, 112)
        Me.Splitter1.TabIndex = 12
        Me.Splitter1.TabStop = False
        '
        'tvwEstructuras
        '
        Me.tvwEstructuras.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvwEstructuras.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwEstructuras.ImageIndex = 0
        Me.tvwEstructuras.ImageList = Me.ImageList1
        Me.tvwEstructuras.Location = New System.Drawing.Point(0, 62)
        Me.tvwEstructuras.Name = "tvwEstructuras"
        Me.tvwEstructuras.SelectedImageIndex = 0
        Me.tvwEstructuras.Size = New System.Drawing.Size(298, 112)
        Me.tvwEstructuras.TabIndex = 13
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        '
        'UiContextTreeView
        '
        Me.UiContextTreeView.CommandManager = Me.UiCommandManager1
        Me.UiContextTreeView.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Importacion1, Me.Separator4, Me.VerArticulo1, Me.VerArticuloConfig1})
        Me.UiContextTreeView.Key = "UiContextTreeView"
        '
        'Importacion1
        '
        Me.Importacion1.Key = "Importacion"
        Me.Importacion1.Name = "Importacion1"
        Me.Importacion1.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'VerArticulo1
        '
        Me.VerArticulo1.Key = "VerArticulo"
        Me.VerArticulo1.Name = "VerArticulo1"
        '
        'VerArticuloConfig1
        '
        Me.VerArticuloConfig1.Key = "VerArticuloConfig"
        Me.VerArticuloConfig1.Name = "VerArticuloConfig1"
        '
        'VerArticulo
        '
        Me.VerArticulo.Image = CType(resources.GetObject("VerArticulo.Image"), System.Drawing.Image)
        Me.VerArticulo.Key = "VerArticulo"
        Me.VerArticulo.Name = "VerArticulo"
        Me.VerArticulo.Text = "Ver Artículo"
        '
        'VerArticuloConfig
        '
        Me.VerArticuloConfig.Image = CType(resources.GetObject("VerArticuloConfig.Image"), System.Drawing.Image)
        Me.VerArticuloConfig.Key = "VerArticuloConfig"
        Me.VerArticuloConfig.Name = "VerArticuloConfig"
        Me.VerArticuloConfig.Text = "Ver Artículo Configuración"
        '
        'Importacion
        '
        Me.Importacion.Image = CType(resources.GetObject("Importacion.Image"), System.Drawing.Image)
        Me.Importacion.Key = "Importacion"
        Me.Importacion.Name = "Importacion"
        Me.Importacion.Text = "Importación de Características del Componente"
        '
        'MntoRutaConfig
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(651, 451)
        Me.EntityName = "Articulo"
        Me.Name = "MntoRutaConfig"
        Me.NavigationFields = "IDArticulo"
        Me.Text = "MntoRutaConfig"
        Me.ViewName = "frmMntoRutaConfig"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.pnlTab.ResumeLayout(False)
        CType(Me.TabEstructura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEstructura.ResumeLayout(False)
        Me.TabPageCondicion.ResumeLayout(False)
        CType(Me.GridCondicion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageAccion.ResumeLayout(False)
        CType(Me.GridAccion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageCaracteristica.ResumeLayout(False)
        CType(Me.GridCaracteristicas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLblDescNodo.ResumeLayout(False)
        Me.pnlLblDescNodo.PerformLayout()
        CType(Me.GridRutas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiContextTreeView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents AdvIDEstructura As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEstructura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtIDArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblRuta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlTab As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TabEstructura As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageCondicion As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents GridCondicion As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageAccion As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents GridAccion As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageCaracteristica As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridCaracteristicas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlLblDescNodo As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblDescNodo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridRutas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents tvwEstructuras As System.Windows.Forms.TreeView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents AdvIDRuta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents UiContextTreeView As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents VerArticulo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents VerArticuloConfig As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Importacion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Importacion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents VerArticulo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents VerArticuloConfig1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents txtFormulaCondicion As EditorFormula
    Friend WithEvents txtFormulaAccion As EditorFormula

End Class
