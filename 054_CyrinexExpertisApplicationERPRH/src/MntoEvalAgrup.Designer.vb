Partial Class MntoEvalAgrup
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

    Friend WithEvents txtIDEvalAgrup As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDescEvalAgrup As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblOrden As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbOrden As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblAgrupacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraConfig As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents chkMostrarMarca As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkMostrarTexto1 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkMostrarTexto2 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkMostrarSugerencias As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkMostrarAgrupacion1 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkMostrarAgrupacion2 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkMostrarAgrupacion3 As Cyrinex.Expertis.Engine.UI.CheckBox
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

    'Requerido por el Diseñador de Windows Forms
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEvalFactor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEvalTipoFactor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEvalValor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoEvalAgrup))
        Me.pnlEvalAgrup = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraConfig = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkMostrarAgrupacion3 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMostrarAgrupacion2 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMostrarAgrupacion1 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMostrarSugerencias = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMostrarTexto2 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMostrarTexto1 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMostrarMarca = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ntbOrden = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtDescEvalAgrup = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtIDEvalAgrup = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAgrupacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOrden = New Cyrinex.Expertis.Engine.UI.Label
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
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlEvalAgrup.suspendlayout()
        Me.FraConfig.SuspendLayout()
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
        Me.ToolBar.Size = New System.Drawing.Size(695, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[True]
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
        Me.pnlEvalAgrup.Controls.Add(Me.FraConfig)
        Me.pnlEvalAgrup.Controls.Add(Me.ntbOrden)
        Me.pnlEvalAgrup.Controls.Add(Me.txtDescEvalAgrup)
        Me.pnlEvalAgrup.Controls.Add(Me.txtIDEvalAgrup)
        Me.pnlEvalAgrup.Controls.Add(Me.lblAgrupacion)
        Me.pnlEvalAgrup.Controls.Add(Me.lblOrden)
        Me.pnlEvalAgrup.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlEvalAgrup.Location = New System.Drawing.Point(0, 0)
        Me.pnlEvalAgrup.Name = "pnlEvalAgrup"
        Me.pnlEvalAgrup.Size = New System.Drawing.Size(704, 110)
        Me.pnlEvalAgrup.TabIndex = 1
        '
        'FraConfig
        '
        Me.FraConfig.Controls.Add(Me.chkMostrarAgrupacion3)
        Me.FraConfig.Controls.Add(Me.chkMostrarAgrupacion2)
        Me.FraConfig.Controls.Add(Me.chkMostrarAgrupacion1)
        Me.FraConfig.Controls.Add(Me.chkMostrarSugerencias)
        Me.FraConfig.Controls.Add(Me.chkMostrarTexto2)
        Me.FraConfig.Controls.Add(Me.chkMostrarTexto1)
        Me.FraConfig.Controls.Add(Me.chkMostrarMarca)
        Me.FraConfig.Location = New System.Drawing.Point(3, 30)
        Me.FraConfig.Name = "FraConfig"
        Me.FraConfig.Size = New System.Drawing.Size(699, 80)
        Me.FraConfig.TabIndex = 3
        Me.FraConfig.TabStop = False
        Me.FraConfig.Text = "Configuración Agrupaciones"
        '
        'chkMostrarAgrupacion3
        '
        Me.TryDataBinding(Me.chkMostrarAgrupacion3, New System.Windows.Forms.Binding("BindableValue", Me, "MostrarAgrupacion3", True))
        Me.chkMostrarAgrupacion3.Location = New System.Drawing.Point(437, 54)
        Me.chkMostrarAgrupacion3.Name = "chkMostrarAgrupacion3"
        Me.chkMostrarAgrupacion3.Size = New System.Drawing.Size(152, 23)
        Me.chkMostrarAgrupacion3.TabIndex = 10
        Me.chkMostrarAgrupacion3.Text = "Mostrar Agrupación 3"
        '
        'chkMostrarAgrupacion2
        '
        Me.TryDataBinding(Me.chkMostrarAgrupacion2, New System.Windows.Forms.Binding("BindableValue", Me, "MostrarAgrupacion2", True))
        Me.chkMostrarAgrupacion2.Location = New System.Drawing.Point(437, 36)
        Me.chkMostrarAgrupacion2.Name = "chkMostrarAgrupacion2"
        Me.chkMostrarAgrupacion2.Size = New System.Drawing.Size(152, 23)
        Me.chkMostrarAgrupacion2.TabIndex = 9
        Me.chkMostrarAgrupacion2.Text = "Mostrar Agrupación 2"
        '
        'chkMostrarAgrupacion1
        '
        Me.TryDataBinding(Me.chkMostrarAgrupacion1, New System.Windows.Forms.Binding("BindableValue", Me, "MostrarAgrupacion1", True))
        Me.chkMostrarAgrupacion1.Location = New System.Drawing.Point(437, 18)
        Me.chkMostrarAgrupacion1.Name = "chkMostrarAgrupacion1"
        Me.chkMostrarAgrupacion1.Size = New System.Drawing.Size(152, 23)
        Me.chkMostrarAgrupacion1.TabIndex = 8
        Me.chkMostrarAgrupacion1.Text = "Mostrar Agrupación 1"
        '
        'chkMostrarSugerencias
        '
        Me.TryDataBinding(Me.chkMostrarSugerencias, New System.Windows.Forms.Binding("BindableValue", Me, "MostrarSugerencias", True))
        Me.chkMostrarSugerencias.Location = New System.Drawing.Point(85, 36)
        Me.chkMostrarSugerencias.Name = "chkMostrarSugerencias"
        Me.chkMostrarSugerencias.Size = New System.Drawing.Size(152, 23)
        Me.chkMostrarSugerencias.TabIndex = 5
        Me.chkMostrarSugerencias.Text = "Mostrar Sugerencias"
        '
        'chkMostrarTexto2
        '
        Me.TryDataBinding(Me.chkMostrarTexto2, New System.Windows.Forms.Binding("BindableValue", Me, "MostrarTexto2", True))
        Me.chkMostrarTexto2.Location = New System.Drawing.Point(277, 36)
        Me.chkMostrarTexto2.Name = "chkMostrarTexto2"
        Me.chkMostrarTexto2.Size = New System.Drawing.Size(120, 23)
        Me.chkMostrarTexto2.TabIndex = 7
        Me.chkMostrarTexto2.Text = "Mostrar Texto 2"
        '
        'chkMostrarTexto1
        '
        Me.TryDataBinding(Me.chkMostrarTexto1, New System.Windows.Forms.Binding("BindableValue", Me, "MostrarTexto1", True))
        Me.chkMostrarTexto1.Location = New System.Drawing.Point(277, 18)
        Me.chkMostrarTexto1.Name = "chkMostrarTexto1"
        Me.chkMostrarTexto1.Size = New System.Drawing.Size(120, 23)
        Me.chkMostrarTexto1.TabIndex = 6
        Me.chkMostrarTexto1.Text = "Mostrar Texto 1"
        '
        'chkMostrarMarca
        '
        Me.TryDataBinding(Me.chkMostrarMarca, New System.Windows.Forms.Binding("BindableValue", Me, "MostrarMarca", True))
        Me.chkMostrarMarca.Location = New System.Drawing.Point(85, 18)
        Me.chkMostrarMarca.Name = "chkMostrarMarca"
        Me.chkMostrarMarca.Size = New System.Drawing.Size(128, 23)
        Me.chkMostrarMarca.TabIndex = 4
        Me.chkMostrarMarca.Text = "Mostrar Marca"
        '
        'ntbOrden
        '
        Me.TryDataBinding(Me.ntbOrden, New System.Windows.Forms.Binding("Value", Me, "Orden", True))
        Me.ntbOrden.DecimalDigits = 0
        Me.ntbOrden.DisabledBackColor = System.Drawing.Color.White
        Me.ntbOrden.Location = New System.Drawing.Point(659, 6)
        Me.ntbOrden.Name = "ntbOrden"
        Me.ntbOrden.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.EmptyString
        Me.ntbOrden.Size = New System.Drawing.Size(40, 21)
        Me.ntbOrden.TabIndex = 2
        '
        'txtDescEvalAgrup
        '
        Me.TryDataBinding(Me.txtDescEvalAgrup, New System.Windows.Forms.Binding("Text", Me, "DescEvalAgrup", True))
        Me.txtDescEvalAgrup.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescEvalAgrup.Location = New System.Drawing.Point(180, 6)
        Me.txtDescEvalAgrup.Name = "txtDescEvalAgrup"
        Me.txtDescEvalAgrup.Size = New System.Drawing.Size(428, 21)
        Me.txtDescEvalAgrup.TabIndex = 1
        '
        'txtIDEvalAgrup
        '
        Me.TryDataBinding(Me.txtIDEvalAgrup, New System.Windows.Forms.Binding("Text", Me, "IDEvalAgrup", True))
        Me.txtIDEvalAgrup.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDEvalAgrup.Location = New System.Drawing.Point(84, 6)
        Me.txtIDEvalAgrup.Name = "txtIDEvalAgrup"
        Me.txtIDEvalAgrup.Size = New System.Drawing.Size(92, 21)
        Me.txtIDEvalAgrup.TabIndex = 0
        '
        'lblAgrupacion
        '
        Me.lblAgrupacion.Location = New System.Drawing.Point(8, 6)
        Me.lblAgrupacion.Name = "lblAgrupacion"
        Me.lblAgrupacion.Size = New System.Drawing.Size(71, 13)
        Me.lblAgrupacion.TabIndex = 0
        Me.lblAgrupacion.Text = "Agrupación"
        '
        'lblOrden
        '
        Me.lblOrden.Location = New System.Drawing.Point(611, 6)
        Me.lblOrden.Name = "lblOrden"
        Me.lblOrden.Size = New System.Drawing.Size(42, 13)
        Me.lblOrden.TabIndex = 4
        Me.lblOrden.Text = "Orden"
        '
        'pnlFactores
        '
        Me.pnlFactores.Controls.Add(Me.pnlEvalFactor)
        Me.pnlFactores.Controls.Add(Me.Splitter3)
        Me.pnlFactores.Controls.Add(Me.pnlEvalTipoFactor)
        Me.pnlFactores.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFactores.Location = New System.Drawing.Point(0, 110)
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
        GridEvalFactor_DesignTimeLayout.LayoutString = resources.GetString("GridEvalFactor_DesignTimeLayout.LayoutString")
        Me.GridEvalFactor.DesignTimeLayout = GridEvalFactor_DesignTimeLayout
        Me.GridEvalFactor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEvalFactor.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridEvalFactor.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEvalFactor.EntityName = "RHEvalFactor"
        Me.GridEvalFactor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridEvalFactor.FrozenColumns = 1
        Me.GridEvalFactor.Location = New System.Drawing.Point(0, 24)
        Me.GridEvalFactor.Name = "GridEvalFactor"
        Me.GridEvalFactor.PrimaryDataFields = Nothing
        Me.GridEvalFactor.RelationMode = Expertis.Engine.RelationMode.PrimaryData
        Me.GridEvalFactor.RequeryManually = True
        Me.GridEvalFactor.SecondaryDataFields = Nothing
        Me.GridEvalFactor.Size = New System.Drawing.Size(374, 197)
        Me.GridEvalFactor.TabIndex = 1
        Me.GridEvalFactor.ViewName = "vRHEvalFactor"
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
        GridEvalTipoFactor_DesignTimeLayout.LayoutString = resources.GetString("GridEvalTipoFactor_DesignTimeLayout.LayoutString")
        Me.GridEvalTipoFactor.DesignTimeLayout = GridEvalTipoFactor_DesignTimeLayout
        Me.GridEvalTipoFactor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEvalTipoFactor.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridEvalTipoFactor.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEvalTipoFactor.EntityName = "RHEvalTipoFactor"
        Me.GridEvalTipoFactor.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEvalTipoFactor.FrozenColumns = 1
        Me.GridEvalTipoFactor.Location = New System.Drawing.Point(0, 24)
        Me.GridEvalTipoFactor.Name = "GridEvalTipoFactor"
        Me.GridEvalTipoFactor.PrimaryDataFields = "IDEvalAgrup"
        Me.GridEvalTipoFactor.SecondaryDataFields = "IDEvalAgrup"
        Me.GridEvalTipoFactor.Size = New System.Drawing.Size(325, 197)
        Me.GridEvalTipoFactor.TabIndex = 1
        Me.GridEvalTipoFactor.ViewName = "vRHEvalTipoFactor"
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
        Me.Splitter2.Location = New System.Drawing.Point(0, 331)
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
        Me.pnlEvalValor.Location = New System.Drawing.Point(0, 336)
        Me.pnlEvalValor.Name = "pnlEvalValor"
        Me.pnlEvalValor.Size = New System.Drawing.Size(704, 149)
        Me.pnlEvalValor.TabIndex = 8
        '
        'GridEvalValor
        '
        GridEvalValor_DesignTimeLayout.LayoutString = resources.GetString("GridEvalValor_DesignTimeLayout.LayoutString")
        Me.GridEvalValor.DesignTimeLayout = GridEvalValor_DesignTimeLayout
        Me.GridEvalValor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEvalValor.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridEvalValor.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEvalValor.EntityName = "RHEvalValor"
        Me.GridEvalValor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridEvalValor.FrozenColumns = 1
        Me.GridEvalValor.Location = New System.Drawing.Point(0, 24)
        Me.GridEvalValor.Name = "GridEvalValor"
        Me.GridEvalValor.PrimaryDataFields = Nothing
        Me.GridEvalValor.RelationMode = Expertis.Engine.RelationMode.PrimaryData
        Me.GridEvalValor.RequeryManually = True
        Me.GridEvalValor.SecondaryDataFields = Nothing
        Me.GridEvalValor.Size = New System.Drawing.Size(704, 125)
        Me.GridEvalValor.TabIndex = 1
        Me.GridEvalValor.ViewName = "vRHEvalValor"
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
        'MntoEvalAgrup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(712, 558)
        Me.CreateTransaction = True
        Me.EntityName = "RHEvalAgrup"
        Me.Name = "MntoEvalAgrup"
        Me.NavigationFields = "IDEvalAgrup"
        Me.NoEditableControls = New Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtIDEvalAgrup})
        Me.Text = "MntoEvalValor"
        Me.ViewName = "tbRHEvalAgrup"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlEvalAgrup.ResumeLayout(False)
        Me.pnlEvalAgrup.PerformLayout()
        Me.FraConfig.ResumeLayout(False)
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
