Partial Class MntoEvalAgrupEmpresa
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblAgrupacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlFactores As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblTipoFactor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlEvalAgrup As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlEvalTipoFactor As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridEvalTipoFactor As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlLblEvalTipoFactor As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents pnlEvalFactor As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridEvalFactor As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlLblEvalFactor As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblFactor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlEvalValor As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridEvalValor As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlLblEvalValor As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblValor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDEvalAgrup As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ntbOrden As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblOrden As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbDescEvalAgrup As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents chbMostrarDetalle As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chbMostrarValoracion As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents pnlPlantillaAgrupaciones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ArbolPlantilla As System.Windows.Forms.TreeView
    Friend WithEvents PanelAgrup As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ExpandTree As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CollapseTree As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents PanelAgrup1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Refresh1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ExpandTree1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CollapseTree1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents RefreshTree As Janus.Windows.UI.CommandBars.UICommand
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEvalFactor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEvalTipoFactor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEvalValor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoEvalAgrupEmpresa))
        Me.pnlEvalAgrup = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chbMostrarDetalle = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chbMostrarValoracion = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ulbDescEvalAgrup = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDEvalAgrup = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbOrden = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAgrupacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlPlantillaAgrupaciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ArbolPlantilla = New System.Windows.Forms.TreeView
        Me.pnlFactores = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlEvalFactor = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridEvalFactor = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlLblEvalFactor = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblFactor = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.pnlEvalTipoFactor = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridEvalTipoFactor = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlLblEvalTipoFactor = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTipoFactor = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pnlEvalValor = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridEvalValor = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlLblEvalValor = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblValor = New Cyrinex.Expertis.Engine.UI.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelAgrup = New Janus.Windows.UI.CommandBars.UICommand("PanelAgrup")
        Me.Refresh1 = New Janus.Windows.UI.CommandBars.UICommand("RefreshTree")
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.CollapseTree1 = New Janus.Windows.UI.CommandBars.UICommand("CollapseTree")
        Me.ExpandTree1 = New Janus.Windows.UI.CommandBars.UICommand("ExpandTree")
        Me.RefreshTree = New Janus.Windows.UI.CommandBars.UICommand("RefreshTree")
        Me.ExpandTree = New Janus.Windows.UI.CommandBars.UICommand("ExpandTree")
        Me.CollapseTree = New Janus.Windows.UI.CommandBars.UICommand("CollapseTree")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.PanelAgrup1 = New Janus.Windows.UI.CommandBars.UICommand("PanelAgrup")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlEvalAgrup.suspendlayout()
        Me.pnlPlantillaAgrupaciones.suspendlayout()
        Me.pnlFactores.suspendlayout()
        Me.pnlEvalFactor.suspendlayout()
        CType(Me.GridEvalFactor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLblEvalFactor.suspendlayout()
        Me.pnlEvalTipoFactor.suspendlayout()
        CType(Me.GridEvalTipoFactor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLblEvalTipoFactor.suspendlayout()
        Me.pnlEvalValor.suspendlayout()
        CType(Me.GridEvalValor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLblEvalValor.suspendlayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator4, Me.PanelAgrup1})
        Me.ToolBar.Size = New System.Drawing.Size(712, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.PanelAgrup, Me.RefreshTree, Me.ExpandTree, Me.CollapseTree})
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
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.pnlEvalValor)
        Me.MainPanel.Controls.Add(Me.Splitter2)
        Me.MainPanel.Controls.Add(Me.pnlFactores)
        Me.MainPanel.Controls.Add(Me.pnlEvalAgrup)
        Me.MainPanel.Size = New System.Drawing.Size(704, 485)
        '
        'pnlEvalAgrup
        '
        Me.pnlEvalAgrup.AllowDrop = True
        Me.pnlEvalAgrup.Controls.Add(Me.chbMostrarDetalle)
        Me.pnlEvalAgrup.Controls.Add(Me.chbMostrarValoracion)
        Me.pnlEvalAgrup.Controls.Add(Me.ulbDescEvalAgrup)
        Me.pnlEvalAgrup.Controls.Add(Me.AdvIDEvalAgrup)
        Me.pnlEvalAgrup.Controls.Add(Me.ulbDescEmpresa)
        Me.pnlEvalAgrup.Controls.Add(Me.advIDEmpresa)
        Me.pnlEvalAgrup.Controls.Add(Me.lblIDEmpresa)
        Me.pnlEvalAgrup.Controls.Add(Me.ntbOrden)
        Me.pnlEvalAgrup.Controls.Add(Me.lblAgrupacion)
        Me.pnlEvalAgrup.Controls.Add(Me.lblOrden)
        Me.pnlEvalAgrup.Controls.Add(Me.pnlPlantillaAgrupaciones)
        Me.pnlEvalAgrup.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlEvalAgrup.Location = New System.Drawing.Point(0, 0)
        Me.pnlEvalAgrup.Name = "pnlEvalAgrup"
        Me.pnlEvalAgrup.Size = New System.Drawing.Size(704, 64)
        Me.pnlEvalAgrup.TabIndex = 1
        '
        'chbMostrarDetalle
        '
        Me.TryDataBinding(Me.chbMostrarDetalle, New System.Windows.Forms.Binding("BindableValue", Me, "MostrarDetalle", True))
        Me.chbMostrarDetalle.Location = New System.Drawing.Point(584, 33)
        Me.chbMostrarDetalle.Name = "chbMostrarDetalle"
        Me.chbMostrarDetalle.Size = New System.Drawing.Size(112, 23)
        Me.chbMostrarDetalle.TabIndex = 70
        Me.chbMostrarDetalle.Text = "Mostrar Texto 1"
        '
        'chbMostrarValoracion
        '
        Me.TryDataBinding(Me.chbMostrarValoracion, New System.Windows.Forms.Binding("BindableValue", Me, "MostrarValoracion", True))
        Me.chbMostrarValoracion.Location = New System.Drawing.Point(440, 35)
        Me.chbMostrarValoracion.Name = "chbMostrarValoracion"
        Me.chbMostrarValoracion.Size = New System.Drawing.Size(133, 23)
        Me.chbMostrarValoracion.TabIndex = 69
        Me.chbMostrarValoracion.Text = "Mostrar Valoración"
        '
        'ulbDescEvalAgrup
        '
        Me.TryDataBinding(Me.ulbDescEvalAgrup, New System.Windows.Forms.Binding("Text", Me.AdvIDEvalAgrup, "DescEvalAgrup", True))
        Me.ulbDescEvalAgrup.Location = New System.Drawing.Point(180, 35)
        Me.ulbDescEvalAgrup.Name = "ulbDescEvalAgrup"
        Me.ulbDescEvalAgrup.Size = New System.Drawing.Size(252, 23)
        Me.ulbDescEvalAgrup.TabIndex = 68
        '
        'AdvIDEvalAgrup
        '
        Me.TryDataBinding(Me.AdvIDEvalAgrup, New System.Windows.Forms.Binding("Text", Me, "IDEvalAgrup", True))
        Me.AdvIDEvalAgrup.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDEvalAgrup.EntityName = "RHEvalAgrup"
        Me.AdvIDEvalAgrup.Location = New System.Drawing.Point(84, 35)
        Me.AdvIDEvalAgrup.Name = "AdvIDEvalAgrup"
        Me.AdvIDEvalAgrup.PrimaryDataFields = "IDEvalAgrup"
        Me.AdvIDEvalAgrup.SecondaryDataFields = "IDEvalAgrup"
        Me.AdvIDEvalAgrup.Size = New System.Drawing.Size(92, 23)
        Me.AdvIDEvalAgrup.TabIndex = 67
        '
        'ulbDescEmpresa
        '
        Me.TryDataBinding(Me.ulbDescEmpresa, New System.Windows.Forms.Binding("Text", Me.advIDEmpresa, "DescEmpresa", True))
        Me.ulbDescEmpresa.Location = New System.Drawing.Point(180, 8)
        Me.ulbDescEmpresa.Name = "ulbDescEmpresa"
        Me.ulbDescEmpresa.Size = New System.Drawing.Size(420, 23)
        Me.ulbDescEmpresa.TabIndex = 66
        '
        'advIDEmpresa
        '
        Me.TryDataBinding(Me.advIDEmpresa, New System.Windows.Forms.Binding("Text", Me, "IDEmpresa", True))
        Me.advIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEmpresa.EntityName = "RHEmpresa"
        Me.advIDEmpresa.Location = New System.Drawing.Point(84, 8)
        Me.advIDEmpresa.Name = "advIDEmpresa"
        Me.advIDEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.Size = New System.Drawing.Size(92, 23)
        Me.advIDEmpresa.TabIndex = 64
        '
        'lblIDEmpresa
        '
        Me.lblIDEmpresa.Location = New System.Drawing.Point(8, 10)
        Me.lblIDEmpresa.Name = "lblIDEmpresa"
        Me.lblIDEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblIDEmpresa.TabIndex = 65
        Me.lblIDEmpresa.Text = "Empresa"
        '
        'ntbOrden
        '
        Me.TryDataBinding(Me.ntbOrden, New System.Windows.Forms.Binding("Value", Me, "Orden", True))
        Me.ntbOrden.DecimalDigits = 0
        Me.ntbOrden.DisabledBackColor = System.Drawing.Color.White
        Me.ntbOrden.Location = New System.Drawing.Point(659, 8)
        Me.ntbOrden.Name = "ntbOrden"
        Me.ntbOrden.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.ntbOrden.Size = New System.Drawing.Size(40, 21)
        Me.ntbOrden.TabIndex = 2
        '
        'lblAgrupacion
        '
        Me.lblAgrupacion.Location = New System.Drawing.Point(8, 37)
        Me.lblAgrupacion.Name = "lblAgrupacion"
        Me.lblAgrupacion.Size = New System.Drawing.Size(71, 13)
        Me.lblAgrupacion.TabIndex = 0
        Me.lblAgrupacion.Text = "Agrupación"
        '
        'lblOrden
        '
        Me.lblOrden.Location = New System.Drawing.Point(611, 8)
        Me.lblOrden.Name = "lblOrden"
        Me.lblOrden.Size = New System.Drawing.Size(42, 13)
        Me.lblOrden.TabIndex = 4
        Me.lblOrden.Text = "Orden"
        '
        'pnlPlantillaAgrupaciones
        '
        Me.pnlPlantillaAgrupaciones.Controls.Add(Me.ArbolPlantilla)
        Me.pnlPlantillaAgrupaciones.Location = New System.Drawing.Point(488, 8)
        Me.pnlPlantillaAgrupaciones.Name = "pnlPlantillaAgrupaciones"
        Me.pnlPlantillaAgrupaciones.Size = New System.Drawing.Size(168, 40)
        Me.pnlPlantillaAgrupaciones.TabIndex = 71
        '
        'ArbolPlantilla
        '
        Me.ArbolPlantilla.Location = New System.Drawing.Point(16, 8)
        Me.ArbolPlantilla.Name = "ArbolPlantilla"
        Me.ArbolPlantilla.Size = New System.Drawing.Size(121, 16)
        Me.ArbolPlantilla.TabIndex = 0
        '
        'pnlFactores
        '
        Me.pnlFactores.Controls.Add(Me.pnlEvalFactor)
        Me.pnlFactores.Controls.Add(Me.Splitter3)
        Me.pnlFactores.Controls.Add(Me.pnlEvalTipoFactor)
        Me.pnlFactores.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFactores.Location = New System.Drawing.Point(0, 64)
        Me.pnlFactores.Name = "pnlFactores"
        Me.pnlFactores.Size = New System.Drawing.Size(704, 221)
        Me.pnlFactores.TabIndex = 6
        '
        'pnlEvalFactor
        '
        Me.pnlEvalFactor.Controls.Add(Me.GridEvalFactor)
        Me.pnlEvalFactor.Controls.Add(Me.pnlLblEvalFactor)
        Me.pnlEvalFactor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlEvalFactor.Location = New System.Drawing.Point(330, 0)
        Me.pnlEvalFactor.Name = "pnlEvalFactor"
        Me.pnlEvalFactor.Size = New System.Drawing.Size(374, 221)
        Me.pnlEvalFactor.TabIndex = 8
        '
        'GridEvalFactor
        '
        Me.GridEvalFactor.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFactor", "RHEvalFactor", "IDFactor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFactor", "DescFactor"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("TextoLargo", "TextoLargo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Orden", "Orden"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Factor", "Factor"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDTipoFactor", "IDTipoFactor")}))})
        Me.GridEvalFactor.AllowDrop = True
        GridEvalFactor_DesignTimeLayout.LayoutString = resources.GetString("GridEvalFactor_DesignTimeLayout.LayoutString")
        Me.GridEvalFactor.DesignTimeLayout = GridEvalFactor_DesignTimeLayout
        Me.GridEvalFactor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEvalFactor.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEvalFactor.EntityName = "RHEvalFactorEmpresa"
        Me.GridEvalFactor.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEvalFactor.FrozenColumns = 1
        Me.GridEvalFactor.Location = New System.Drawing.Point(0, 24)
        Me.GridEvalFactor.Name = "GridEvalFactor"
        Me.GridEvalFactor.PrimaryDataFields = Nothing
        Me.GridEvalFactor.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Parent
        Me.GridEvalFactor.RequeryManually = True
        Me.GridEvalFactor.SecondaryDataFields = Nothing
        Me.GridEvalFactor.Size = New System.Drawing.Size(374, 197)
        Me.GridEvalFactor.TabIndex = 1
        Me.GridEvalFactor.ViewName = "vRHEvalFactorEmpresa"
        '
        'pnlLblEvalFactor
        '
        Me.pnlLblEvalFactor.Controls.Add(Me.lblFactor)
        Me.pnlLblEvalFactor.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblEvalFactor.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblEvalFactor.Name = "pnlLblEvalFactor"
        Me.pnlLblEvalFactor.Size = New System.Drawing.Size(374, 24)
        Me.pnlLblEvalFactor.TabIndex = 0
        '
        'lblFactor
        '
        Me.lblFactor.Location = New System.Drawing.Point(5, 5)
        Me.lblFactor.Name = "lblFactor"
        Me.lblFactor.Size = New System.Drawing.Size(42, 13)
        Me.lblFactor.TabIndex = 0
        Me.lblFactor.Text = "Factor"
        '
        'Splitter3
        '
        Me.Splitter3.Location = New System.Drawing.Point(325, 0)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(5, 221)
        Me.Splitter3.TabIndex = 7
        Me.Splitter3.TabStop = False
        '
        'pnlEvalTipoFactor
        '
        Me.pnlEvalTipoFactor.Controls.Add(Me.GridEvalTipoFactor)
        Me.pnlEvalTipoFactor.Controls.Add(Me.pnlLblEvalTipoFactor)
        Me.pnlEvalTipoFactor.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlEvalTipoFactor.Location = New System.Drawing.Point(0, 0)
        Me.pnlEvalTipoFactor.Name = "pnlEvalTipoFactor"
        Me.pnlEvalTipoFactor.Size = New System.Drawing.Size(325, 221)
        Me.pnlEvalTipoFactor.TabIndex = 5
        '
        'GridEvalTipoFactor
        '
        Me.GridEvalTipoFactor.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoFactor", "RHEvalTipoFactor", "IDTipoFactor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipoFactor", "DescTipoFactor"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("TextoLargo", "TextoLargo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescSubtipoFactor", "DescSubtipoFactor"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Orden", "Orden")}))})
        Me.GridEvalTipoFactor.AllowDrop = True
        GridEvalTipoFactor_DesignTimeLayout.LayoutString = resources.GetString("GridEvalTipoFactor_DesignTimeLayout.LayoutString")
        Me.GridEvalTipoFactor.DesignTimeLayout = GridEvalTipoFactor_DesignTimeLayout
        Me.GridEvalTipoFactor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEvalTipoFactor.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridEvalTipoFactor.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEvalTipoFactor.EntityName = "RHEvalTipoFactorEmpresa"
        Me.GridEvalTipoFactor.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEvalTipoFactor.FrozenColumns = 1
        Me.GridEvalTipoFactor.Location = New System.Drawing.Point(0, 24)
        Me.GridEvalTipoFactor.Name = "GridEvalTipoFactor"
        Me.GridEvalTipoFactor.PrimaryDataFields = ""
        Me.GridEvalTipoFactor.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Parent
        Me.GridEvalTipoFactor.RequeryManually = True
        Me.GridEvalTipoFactor.SecondaryDataFields = ""
        Me.GridEvalTipoFactor.Size = New System.Drawing.Size(325, 197)
        Me.GridEvalTipoFactor.TabIndex = 1
        Me.GridEvalTipoFactor.ViewName = "vRHEvalTipoFactorEmpresa"
        '
        'pnlLblEvalTipoFactor
        '
        Me.pnlLblEvalTipoFactor.Controls.Add(Me.lblTipoFactor)
        Me.pnlLblEvalTipoFactor.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblEvalTipoFactor.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblEvalTipoFactor.Name = "pnlLblEvalTipoFactor"
        Me.pnlLblEvalTipoFactor.Size = New System.Drawing.Size(325, 24)
        Me.pnlLblEvalTipoFactor.TabIndex = 0
        '
        'lblTipoFactor
        '
        Me.lblTipoFactor.Location = New System.Drawing.Point(5, 5)
        Me.lblTipoFactor.Name = "lblTipoFactor"
        Me.lblTipoFactor.Size = New System.Drawing.Size(70, 13)
        Me.lblTipoFactor.TabIndex = 0
        Me.lblTipoFactor.Text = "Tipo Factor"
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(0, 285)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(704, 5)
        Me.Splitter2.TabIndex = 7
        Me.Splitter2.TabStop = False
        '
        'pnlEvalValor
        '
        Me.pnlEvalValor.Controls.Add(Me.GridEvalValor)
        Me.pnlEvalValor.Controls.Add(Me.pnlLblEvalValor)
        Me.pnlEvalValor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlEvalValor.Location = New System.Drawing.Point(0, 290)
        Me.pnlEvalValor.Name = "pnlEvalValor"
        Me.pnlEvalValor.Size = New System.Drawing.Size(704, 195)
        Me.pnlEvalValor.TabIndex = 8
        '
        'GridEvalValor
        '
        Me.GridEvalValor.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDValor", "RHEvalValor", "IDValor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescValor", "DescValor"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Orden", "Orden"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Factor", "Factor"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFactor", "IDFactor")}))})
        Me.GridEvalValor.AllowDrop = True
        GridEvalValor_DesignTimeLayout.LayoutString = resources.GetString("GridEvalValor_DesignTimeLayout.LayoutString")
        Me.GridEvalValor.DesignTimeLayout = GridEvalValor_DesignTimeLayout
        Me.GridEvalValor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEvalValor.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridEvalValor.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEvalValor.EntityName = "RHEvalValorEmpresa"
        Me.GridEvalValor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridEvalValor.FrozenColumns = 1
        Me.GridEvalValor.Location = New System.Drawing.Point(0, 24)
        Me.GridEvalValor.Name = "GridEvalValor"
        Me.GridEvalValor.PrimaryDataFields = Nothing
        Me.GridEvalValor.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Parent
        Me.GridEvalValor.RequeryManually = True
        Me.GridEvalValor.SecondaryDataFields = Nothing
        Me.GridEvalValor.Size = New System.Drawing.Size(704, 171)
        Me.GridEvalValor.TabIndex = 1
        Me.GridEvalValor.ViewName = "vRHEvalValorEmpresa"
        '
        'pnlLblEvalValor
        '
        Me.pnlLblEvalValor.Controls.Add(Me.lblValor)
        Me.pnlLblEvalValor.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblEvalValor.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblEvalValor.Name = "pnlLblEvalValor"
        Me.pnlLblEvalValor.Size = New System.Drawing.Size(704, 24)
        Me.pnlLblEvalValor.TabIndex = 0
        '
        'lblValor
        '
        Me.lblValor.Location = New System.Drawing.Point(5, 5)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.Size = New System.Drawing.Size(50, 13)
        Me.lblValor.TabIndex = 0
        Me.lblValor.Text = "Valores"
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
        'PanelAgrup
        '
        Me.PanelAgrup.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Refresh1, Me.Separator5, Me.CollapseTree1, Me.ExpandTree1})
        Me.PanelAgrup.Icon = CType(resources.GetObject("PanelAgrup.Icon"), System.Drawing.Icon)
        Me.PanelAgrup.IsEditableControl = Janus.Windows.UI.InheritableBoolean.[True]
        Me.PanelAgrup.Key = "PanelAgrup"
        Me.PanelAgrup.Name = "PanelAgrup"
        Me.PanelAgrup.ToolTipText = "Plantilla Evaluación"
        '
        'Refresh1
        '
        Me.Refresh1.Key = "RefreshTree"
        Me.Refresh1.Name = "Refresh1"
        '
        'Separator5
        '
        Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.SeparatorItem
        Me.Separator5.Key = "Separator"
        Me.Separator5.Name = "Separator5"
        '
        'CollapseTree1
        '
        Me.CollapseTree1.Key = "CollapseTree"
        Me.CollapseTree1.Name = "CollapseTree1"
        '
        'ExpandTree1
        '
        Me.ExpandTree1.Key = "ExpandTree"
        Me.ExpandTree1.Name = "ExpandTree1"
        '
        'RefreshTree
        '
        Me.RefreshTree.Icon = CType(resources.GetObject("RefreshTree.Icon"), System.Drawing.Icon)
        Me.RefreshTree.Key = "RefreshTree"
        Me.RefreshTree.Name = "RefreshTree"
        Me.RefreshTree.Text = "Refrescar árbol"
        '
        'ExpandTree
        '
        Me.ExpandTree.Icon = CType(resources.GetObject("ExpandTree.Icon"), System.Drawing.Icon)
        Me.ExpandTree.Key = "ExpandTree"
        Me.ExpandTree.Name = "ExpandTree"
        Me.ExpandTree.Text = "Maximizar  árbol"
        '
        'CollapseTree
        '
        Me.CollapseTree.Icon = CType(resources.GetObject("CollapseTree.Icon"), System.Drawing.Icon)
        Me.CollapseTree.Key = "CollapseTree"
        Me.CollapseTree.Name = "CollapseTree"
        Me.CollapseTree.Text = "Minimizar árbol"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.SeparatorItem
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'PanelAgrup1
        '
        Me.PanelAgrup1.Key = "PanelAgrup"
        Me.PanelAgrup1.Name = "PanelAgrup1"
        '
        'MntoEvalAgrupEmpresa
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(712, 558)
        Me.CreateTransaction = True
        Me.EntityName = "RHEvalAgrupEmpresa"
        Me.Name = "MntoEvalAgrupEmpresa"
        Me.NavigationFields = "IDEmpresa;IDEvalAgrup"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.advIDEmpresa, Me.AdvIDEvalAgrup})
        Me.Text = "MntoEvalAgrupEmpresa"
        Me.ViewName = "vMntoRHEvalAgrupEmpresa"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlEvalAgrup.ResumeLayout(False)
        Me.pnlEvalAgrup.PerformLayout()
        Me.pnlPlantillaAgrupaciones.ResumeLayout(False)
        Me.pnlFactores.ResumeLayout(False)
        Me.pnlEvalFactor.ResumeLayout(False)
        CType(Me.GridEvalFactor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLblEvalFactor.ResumeLayout(False)
        Me.pnlLblEvalFactor.PerformLayout()
        Me.pnlEvalTipoFactor.ResumeLayout(False)
        CType(Me.GridEvalTipoFactor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLblEvalTipoFactor.ResumeLayout(False)
        Me.pnlLblEvalTipoFactor.PerformLayout()
        Me.pnlEvalValor.ResumeLayout(False)
        CType(Me.GridEvalValor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLblEvalValor.ResumeLayout(False)
        Me.pnlLblEvalValor.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
