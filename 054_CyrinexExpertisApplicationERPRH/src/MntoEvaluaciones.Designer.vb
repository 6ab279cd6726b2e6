Partial Class MntoEvaluaciones
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form overrides dispose to clean up the component list.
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
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlTab As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblEvaluacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNEvaluacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents advIdResponsable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblResponsable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbDescResponsable As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents TabAgrup As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents pnlResultado As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridResultados As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlSugerenciasOperario As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtSugerencias As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents pnlLblSugerenciasOperario As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblSugerenciasOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents txtDescEmpresa As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDescOperario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtIDOficio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ulbDescOficio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIDOficio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescOficioProp As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblOficioProp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDOficioProp As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FraOficio As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents AdvIDOficioAEvaluar As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents optSelectOficio As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents optAllOficios As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents optOficioOperario As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents GridObjetivos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents txtSeccion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtComentarios As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblComentarios As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents btnComentarios As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Graphic1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Graphic As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoEvaluaciones))
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnComentarios = New Cyrinex.Expertis.Engine.UI.Button
        Me.txtComentarios = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblComentarios = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSeccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDOficio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ulbDescOficio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDOficio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescOficioProp = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblOficioProp = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDOficioProp = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.clbFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbDescResponsable = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblResponsable = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdResponsable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtDescEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescOperario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIDOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNEvaluacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblEvaluacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlTab = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GridObjetivos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlSugerenciasOperario = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtSugerencias = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlLblSugerenciasOperario = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblSugerenciasOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlResultado = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridResultados = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FraOficio = New Cyrinex.Expertis.Engine.UI.Frame
        Me.AdvIDOficioAEvaluar = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.optSelectOficio = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.optAllOficios = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.optOficioOperario = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.TabAgrup = New Cyrinex.Expertis.Engine.UI.Tab
        Me.Graphic = New Janus.Windows.UI.CommandBars.UICommand("Graphic")
        Me.Graphic1 = New Janus.Windows.UI.CommandBars.UICommand("Graphic")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlTop.suspendlayout()
        Me.pnlTab.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridObjetivos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSugerenciasOperario.suspendlayout()
        Me.pnlLblSugerenciasOperario.suspendlayout()
        Me.pnlResultado.suspendlayout()
        CType(Me.GridResultados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraOficio.SuspendLayout()
        CType(Me.TabAgrup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Graphic1})
        Me.ToolBar.Size = New System.Drawing.Size(695, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Graphic})
        '
        'NewRow
        '
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.pnlTab)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Size = New System.Drawing.Size(800, 509)
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.btnComentarios)
        Me.pnlTop.Controls.Add(Me.txtComentarios)
        Me.pnlTop.Controls.Add(Me.lblComentarios)
        Me.pnlTop.Controls.Add(Me.txtSeccion)
        Me.pnlTop.Controls.Add(Me.lblSeccion)
        Me.pnlTop.Controls.Add(Me.txtIDOficio)
        Me.pnlTop.Controls.Add(Me.ulbDescOficio)
        Me.pnlTop.Controls.Add(Me.lblIDOficio)
        Me.pnlTop.Controls.Add(Me.ulDescOficioProp)
        Me.pnlTop.Controls.Add(Me.lblOficioProp)
        Me.pnlTop.Controls.Add(Me.AdvIDOficioProp)
        Me.pnlTop.Controls.Add(Me.clbFecha)
        Me.pnlTop.Controls.Add(Me.lblFecha)
        Me.pnlTop.Controls.Add(Me.ulbDescResponsable)
        Me.pnlTop.Controls.Add(Me.lblResponsable)
        Me.pnlTop.Controls.Add(Me.advIdResponsable)
        Me.pnlTop.Controls.Add(Me.txtDescEmpresa)
        Me.pnlTop.Controls.Add(Me.txtDescOperario)
        Me.pnlTop.Controls.Add(Me.lblIDOperario)
        Me.pnlTop.Controls.Add(Me.lblEmpresa)
        Me.pnlTop.Controls.Add(Me.txtNEvaluacion)
        Me.pnlTop.Controls.Add(Me.lblEvaluacion)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(800, 128)
        Me.pnlTop.TabIndex = 2
        '
        'btnComentarios
        '
        Me.btnComentarios.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Image
        Me.btnComentarios.Icon = CType(resources.GetObject("btnComentarios.Icon"), System.Drawing.Icon)
        Me.btnComentarios.Location = New System.Drawing.Point(773, 103)
        Me.btnComentarios.Name = "btnComentarios"
        Me.btnComentarios.Size = New System.Drawing.Size(21, 21)
        Me.btnComentarios.TabIndex = 4
        '
        'txtComentarios
        '
        Me.TryDataBinding(Me.txtComentarios, New System.Windows.Forms.Binding("Text", Me, "Sugerencias", True))
        Me.txtComentarios.DisabledBackColor = System.Drawing.Color.White
        Me.txtComentarios.Location = New System.Drawing.Point(87, 103)
        Me.txtComentarios.Name = "txtComentarios"
        Me.txtComentarios.Size = New System.Drawing.Size(683, 21)
        Me.txtComentarios.TabIndex = 3
        '
        'lblComentarios
        '
        Me.lblComentarios.Location = New System.Drawing.Point(6, 105)
        Me.lblComentarios.Name = "lblComentarios"
        Me.lblComentarios.Size = New System.Drawing.Size(80, 13)
        Me.lblComentarios.TabIndex = 27
        Me.lblComentarios.Text = "Comentarios"
        '
        'txtSeccion
        '
        Me.TryDataBinding(Me.txtSeccion, New System.Windows.Forms.Binding("Text", Me, "DescSeccion", True))
        Me.txtSeccion.DisabledBackColor = System.Drawing.Color.White
        Me.txtSeccion.Enabled = False
        Me.txtSeccion.Location = New System.Drawing.Point(495, 53)
        Me.txtSeccion.Name = "txtSeccion"
        Me.txtSeccion.Size = New System.Drawing.Size(298, 21)
        Me.txtSeccion.TabIndex = 26
        '
        'lblSeccion
        '
        Me.lblSeccion.Location = New System.Drawing.Point(427, 57)
        Me.lblSeccion.Name = "lblSeccion"
        Me.lblSeccion.Size = New System.Drawing.Size(51, 13)
        Me.lblSeccion.TabIndex = 25
        Me.lblSeccion.Text = "Sección"
        '
        'txtIDOficio
        '
        Me.TryDataBinding(Me.txtIDOficio, New System.Windows.Forms.Binding("Text", Me, "IDOficio", True))
        Me.txtIDOficio.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDOficio.Enabled = False
        Me.txtIDOficio.Location = New System.Drawing.Point(87, 78)
        Me.txtIDOficio.Name = "txtIDOficio"
        Me.txtIDOficio.Size = New System.Drawing.Size(88, 21)
        Me.txtIDOficio.TabIndex = 24
        '
        'ulbDescOficio
        '
        Me.TryDataBinding(Me.ulbDescOficio, New System.Windows.Forms.Binding("Text", Me, "DescOficio", True))
        Me.ulbDescOficio.Location = New System.Drawing.Point(180, 76)
        Me.ulbDescOficio.Name = "ulbDescOficio"
        Me.ulbDescOficio.Size = New System.Drawing.Size(238, 23)
        Me.ulbDescOficio.TabIndex = 23
        '
        'lblIDOficio
        '
        Me.lblIDOficio.Location = New System.Drawing.Point(6, 78)
        Me.lblIDOficio.Name = "lblIDOficio"
        Me.lblIDOficio.Size = New System.Drawing.Size(39, 13)
        Me.lblIDOficio.TabIndex = 21
        Me.lblIDOficio.Text = "Oficio"
        '
        'ulDescOficioProp
        '
        Me.TryDataBinding(Me.ulDescOficioProp, New System.Windows.Forms.Binding("Text", Me.AdvIDOficioProp, "DescOficio", True))
        Me.ulDescOficioProp.Location = New System.Drawing.Point(590, 77)
        Me.ulDescOficioProp.Name = "ulDescOficioProp"
        Me.ulDescOficioProp.Size = New System.Drawing.Size(203, 23)
        Me.ulDescOficioProp.TabIndex = 20
        '
        'lblOficioProp
        '
        Me.lblOficioProp.AutoSize = False
        Me.lblOficioProp.Location = New System.Drawing.Point(427, 78)
        Me.lblOficioProp.Name = "lblOficioProp"
        Me.lblOficioProp.Size = New System.Drawing.Size(65, 26)
        Me.lblOficioProp.TabIndex = 19
        Me.lblOficioProp.Text = "Oficio Propuesto"
        '
        'AdvIDOficioProp
        '
        Me.TryDataBinding(Me.AdvIDOficioProp, New System.Windows.Forms.Binding("Text", Me, "IDOficioProp", True))
        Me.AdvIDOficioProp.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOficioProp.EntityName = "Oficio"
        Me.AdvIDOficioProp.Location = New System.Drawing.Point(495, 77)
        Me.AdvIDOficioProp.Name = "AdvIDOficioProp"
        Me.AdvIDOficioProp.PrimaryDataFields = "IDOficioProp"
        Me.AdvIDOficioProp.SecondaryDataFields = "IDOficio"
        Me.AdvIDOficioProp.Size = New System.Drawing.Size(89, 23)
        Me.AdvIDOficioProp.TabIndex = 2
        '
        'clbFecha
        '
        Me.TryDataBinding(Me.clbFecha, New System.Windows.Forms.Binding("BindableValue", Me, "Fecha", True))
        Me.clbFecha.DisabledBackColor = System.Drawing.Color.White
        Me.clbFecha.Location = New System.Drawing.Point(232, 6)
        Me.clbFecha.Name = "clbFecha"
        Me.clbFecha.Size = New System.Drawing.Size(104, 21)
        Me.clbFecha.TabIndex = 0
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(184, 8)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(40, 13)
        Me.lblFecha.TabIndex = 16
        Me.lblFecha.Text = "Fecha"
        '
        'ulbDescResponsable
        '
        Me.TryDataBinding(Me.ulbDescResponsable, New System.Windows.Forms.Binding("Text", Me.advIdResponsable, "DescResponsable", True))
        Me.ulbDescResponsable.Location = New System.Drawing.Point(535, 4)
        Me.ulbDescResponsable.Name = "ulbDescResponsable"
        Me.ulbDescResponsable.Size = New System.Drawing.Size(258, 23)
        Me.ulbDescResponsable.TabIndex = 15
        '
        'lblResponsable
        '
        Me.lblResponsable.Location = New System.Drawing.Point(361, 6)
        Me.lblResponsable.Name = "lblResponsable"
        Me.lblResponsable.Size = New System.Drawing.Size(79, 13)
        Me.lblResponsable.TabIndex = 14
        Me.lblResponsable.Text = "Responsable"
        '
        'advIdResponsable
        '
        Me.TryDataBinding(Me.advIdResponsable, New System.Windows.Forms.Binding("Text", Me, "IdResponsable", True))
        Me.advIdResponsable.DisabledBackColor = System.Drawing.Color.White
        Me.advIdResponsable.EntityName = "RHResponsable"
        Me.advIdResponsable.Location = New System.Drawing.Point(443, 4)
        Me.advIdResponsable.Name = "advIdResponsable"
        Me.advIdResponsable.PrimaryDataFields = "IdResponsable"
        Me.advIdResponsable.SecondaryDataFields = "IdResponsable"
        Me.advIdResponsable.Size = New System.Drawing.Size(88, 23)
        Me.advIdResponsable.TabIndex = 1
        '
        'txtDescEmpresa
        '
        Me.TryDataBinding(Me.txtDescEmpresa, New System.Windows.Forms.Binding("Text", Me, "DescEmpresa", True))
        Me.txtDescEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescEmpresa.Enabled = False
        Me.txtDescEmpresa.Location = New System.Drawing.Point(87, 54)
        Me.txtDescEmpresa.Name = "txtDescEmpresa"
        Me.txtDescEmpresa.Size = New System.Drawing.Size(331, 21)
        Me.txtDescEmpresa.TabIndex = 12
        '
        'txtDescOperario
        '
        Me.TryDataBinding(Me.txtDescOperario, New System.Windows.Forms.Binding("Text", Me, "DescOperario", True))
        Me.txtDescOperario.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescOperario.Enabled = False
        Me.txtDescOperario.Location = New System.Drawing.Point(87, 30)
        Me.txtDescOperario.Name = "txtDescOperario"
        Me.txtDescOperario.Size = New System.Drawing.Size(331, 21)
        Me.txtDescOperario.TabIndex = 10
        '
        'lblIDOperario
        '
        Me.lblIDOperario.Location = New System.Drawing.Point(6, 30)
        Me.lblIDOperario.Name = "lblIDOperario"
        Me.lblIDOperario.Size = New System.Drawing.Size(57, 13)
        Me.lblIDOperario.TabIndex = 9
        Me.lblIDOperario.Text = "Operario"
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(6, 54)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 8
        Me.lblEmpresa.Text = "Empresa"
        '
        'txtNEvaluacion
        '
        Me.TryDataBinding(Me.txtNEvaluacion, New System.Windows.Forms.Binding("Text", Me, "NEvaluacion", True))
        Me.txtNEvaluacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtNEvaluacion.Enabled = False
        Me.txtNEvaluacion.Location = New System.Drawing.Point(87, 6)
        Me.txtNEvaluacion.Name = "txtNEvaluacion"
        Me.txtNEvaluacion.Size = New System.Drawing.Size(88, 21)
        Me.txtNEvaluacion.TabIndex = 44
        '
        'lblEvaluacion
        '
        Me.lblEvaluacion.Location = New System.Drawing.Point(6, 6)
        Me.lblEvaluacion.Name = "lblEvaluacion"
        Me.lblEvaluacion.Size = New System.Drawing.Size(68, 13)
        Me.lblEvaluacion.TabIndex = 2
        Me.lblEvaluacion.Text = "Evaluación"
        '
        'pnlTab
        '
        Me.pnlTab.Controls.Add(Me.Grid)
        Me.pnlTab.Controls.Add(Me.GridObjetivos)
        Me.pnlTab.Controls.Add(Me.pnlSugerenciasOperario)
        Me.pnlTab.Controls.Add(Me.pnlResultado)
        Me.pnlTab.Controls.Add(Me.TabAgrup)
        Me.pnlTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTab.Location = New System.Drawing.Point(0, 128)
        Me.pnlTab.Name = "pnlTab"
        Me.pnlTab.Padding = New System.Windows.Forms.Padding(6, 0, 6, 6)
        Me.pnlTab.Size = New System.Drawing.Size(800, 381)
        Me.pnlTab.TabIndex = 3
        '
        'Grid
        '
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Grid.ColumnHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Grid.ColumnSetHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        JanusLayoutReference1.Instance = resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance")
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.GridLines = Janus.Windows.GridEX.GridLines.Both
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.Location = New System.Drawing.Point(6, 24)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(788, 23)
        Me.Grid.TabIndex = 13
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        Me.Grid.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        '
        'GridObjetivos
        '
        Me.GridObjetivos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDObjetivo", "RHObjetivo", "IDObjetivo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescObjetivo", "DescObjetivo")}))})
        GridEXLayout2.LayoutString = resources.GetString("GridObjetivos_DesignTimeLayout.LayoutString")
        Me.GridObjetivos.DesignTimeLayout = GridEXLayout2
        Me.GridObjetivos.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GridObjetivos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridObjetivos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridObjetivos.EntityName = "RHEvalOperarioObjetivo"
        Me.GridObjetivos.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridObjetivos.ImageList = Me.ImageList1
        Me.GridObjetivos.Location = New System.Drawing.Point(6, 47)
        Me.GridObjetivos.Name = "GridObjetivos"
        Me.GridObjetivos.PrimaryDataFields = "IDEvaluacion"
        Me.GridObjetivos.SecondaryDataFields = "IDEvaluacion"
        Me.GridObjetivos.Size = New System.Drawing.Size(788, 24)
        Me.GridObjetivos.TabIndex = 12
        Me.GridObjetivos.ViewName = "vMntoRHEvalOperarioObjetivos"
        Me.GridObjetivos.Visible = False
        '
        'pnlSugerenciasOperario
        '
        Me.pnlSugerenciasOperario.Controls.Add(Me.txtSugerencias)
        Me.pnlSugerenciasOperario.Controls.Add(Me.pnlLblSugerenciasOperario)
        Me.pnlSugerenciasOperario.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlSugerenciasOperario.Location = New System.Drawing.Point(6, 71)
        Me.pnlSugerenciasOperario.Name = "pnlSugerenciasOperario"
        Me.pnlSugerenciasOperario.Size = New System.Drawing.Size(788, 120)
        Me.pnlSugerenciasOperario.TabIndex = 10
        Me.pnlSugerenciasOperario.Visible = False
        '
        'txtSugerencias
        '
        Me.TryDataBinding(Me.txtSugerencias, New System.Windows.Forms.Binding("Text", Me, "Sugerencias", True))
        Me.txtSugerencias.DisabledBackColor = System.Drawing.Color.White
        Me.txtSugerencias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSugerencias.Location = New System.Drawing.Point(0, 24)
        Me.txtSugerencias.Multiline = True
        Me.txtSugerencias.Name = "txtSugerencias"
        Me.txtSugerencias.Size = New System.Drawing.Size(788, 96)
        Me.txtSugerencias.TabIndex = 1
        '
        'pnlLblSugerenciasOperario
        '
        Me.pnlLblSugerenciasOperario.Controls.Add(Me.lblSugerenciasOperario)
        Me.pnlLblSugerenciasOperario.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblSugerenciasOperario.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblSugerenciasOperario.Name = "pnlLblSugerenciasOperario"
        Me.pnlLblSugerenciasOperario.Size = New System.Drawing.Size(788, 24)
        Me.pnlLblSugerenciasOperario.TabIndex = 0
        '
        'lblSugerenciasOperario
        '
        Me.lblSugerenciasOperario.Location = New System.Drawing.Point(0, 4)
        Me.lblSugerenciasOperario.Name = "lblSugerenciasOperario"
        Me.lblSugerenciasOperario.Size = New System.Drawing.Size(252, 13)
        Me.lblSugerenciasOperario.TabIndex = 0
        Me.lblSugerenciasOperario.Text = "Sugerencias / Aportaciones del Trabajador"
        '
        'pnlResultado
        '
        Me.pnlResultado.Controls.Add(Me.GridResultados)
        Me.pnlResultado.Controls.Add(Me.FraOficio)
        Me.pnlResultado.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlResultado.Location = New System.Drawing.Point(6, 191)
        Me.pnlResultado.Name = "pnlResultado"
        Me.pnlResultado.Size = New System.Drawing.Size(788, 184)
        Me.pnlResultado.TabIndex = 8
        Me.pnlResultado.Visible = False
        '
        'GridResultados
        '
        GridEXLayout3.LayoutString = resources.GetString("GridResultados_DesignTimeLayout.LayoutString")
        Me.GridResultados.DesignTimeLayout = GridEXLayout3
        Me.GridResultados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridResultados.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridResultados.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridResultados.EntityName = Nothing
        Me.GridResultados.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridResultados.ImageList = Me.ImageList1
        Me.GridResultados.Location = New System.Drawing.Point(0, 56)
        Me.GridResultados.Name = "GridResultados"
        Me.GridResultados.PrimaryDataFields = Nothing
        Me.GridResultados.SecondaryDataFields = Nothing
        Me.GridResultados.Size = New System.Drawing.Size(788, 128)
        Me.GridResultados.TabIndex = 2
        Me.GridResultados.ViewName = Nothing
        '
        'FraOficio
        '
        Me.FraOficio.Controls.Add(Me.AdvIDOficioAEvaluar)
        Me.FraOficio.Controls.Add(Me.optSelectOficio)
        Me.FraOficio.Controls.Add(Me.optAllOficios)
        Me.FraOficio.Controls.Add(Me.optOficioOperario)
        Me.FraOficio.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraOficio.Location = New System.Drawing.Point(0, 0)
        Me.FraOficio.Name = "FraOficio"
        Me.FraOficio.Size = New System.Drawing.Size(788, 56)
        Me.FraOficio.TabIndex = 1
        Me.FraOficio.TabStop = False
        Me.FraOficio.Text = "Seleccione el oficio a evaluar"
        '
        'AdvIDOficioAEvaluar
        '
        Me.AdvIDOficioAEvaluar.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOficioAEvaluar.Enabled = False
        Me.AdvIDOficioAEvaluar.EntityName = "Oficio"
        Me.AdvIDOficioAEvaluar.Location = New System.Drawing.Point(432, 22)
        Me.AdvIDOficioAEvaluar.Name = "AdvIDOficioAEvaluar"
        Me.AdvIDOficioAEvaluar.SecondaryDataFields = "IDOficio"
        Me.AdvIDOficioAEvaluar.Size = New System.Drawing.Size(95, 23)
        Me.AdvIDOficioAEvaluar.TabIndex = 91
        '
        'optSelectOficio
        '
        Me.optSelectOficio.Location = New System.Drawing.Point(280, 21)
        Me.optSelectOficio.Name = "optSelectOficio"
        Me.optSelectOficio.Size = New System.Drawing.Size(152, 23)
        Me.optSelectOficio.TabIndex = 2
        Me.optSelectOficio.Text = "Seleccionar un oficio"
        '
        'optAllOficios
        '
        Me.optAllOficios.Location = New System.Drawing.Point(584, 21)
        Me.optAllOficios.Name = "optAllOficios"
        Me.optAllOficios.Size = New System.Drawing.Size(176, 23)
        Me.optAllOficios.TabIndex = 1
        Me.optAllOficios.Text = "Todos los oficios"
        '
        'optOficioOperario
        '
        Me.optOficioOperario.Location = New System.Drawing.Point(48, 21)
        Me.optOficioOperario.Name = "optOficioOperario"
        Me.optOficioOperario.Size = New System.Drawing.Size(184, 23)
        Me.optOficioOperario.TabIndex = 0
        Me.optOficioOperario.Text = "El oficio del Operario"
        '
        'TabAgrup
        '
        Me.TabAgrup.BackColor = System.Drawing.Color.White
        Me.TabAgrup.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabAgrup.Location = New System.Drawing.Point(6, 0)
        Me.TabAgrup.Name = "TabAgrup"
        Me.TabAgrup.Size = New System.Drawing.Size(788, 24)
        Me.TabAgrup.TabIndex = 4
        Me.TabAgrup.UseThemes = True
        Me.TabAgrup.Visible = False
        '
        'Graphic
        '
        Me.Graphic.Icon = CType(resources.GetObject("Graphic.Icon"), System.Drawing.Icon)
        Me.Graphic.Key = "Graphic"
        Me.Graphic.Name = "Graphic"
        '
        'Graphic1
        '
        Me.Graphic1.Key = "Graphic"
        Me.Graphic1.Name = "Graphic1"
        '
        'MntoEvaluaciones
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(808, 582)
        Me.EntityName = "RHEvalOperario"
        Me.Name = "MntoEvaluaciones"
        Me.NavigationFields = "IDEvaluacion"
        Me.Text = "MntoEvaluaciones"
        Me.ViewName = "frmRHEvalOperario"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.pnlTab.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridObjetivos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSugerenciasOperario.ResumeLayout(False)
        Me.pnlSugerenciasOperario.PerformLayout()
        Me.pnlLblSugerenciasOperario.ResumeLayout(False)
        Me.pnlLblSugerenciasOperario.PerformLayout()
        Me.pnlResultado.ResumeLayout(False)
        CType(Me.GridResultados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraOficio.ResumeLayout(False)
        Me.FraOficio.PerformLayout()
        CType(Me.TabAgrup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
