Imports Janus.Windows.UI.CommandBars
Imports Cyrinex.Expertis.Engine.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditorFormula
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents rtbFormula As System.Windows.Forms.RichTextBox
    Friend WithEvents FraLeyenda As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents pnlSubformula As System.Windows.Forms.Panel
    Friend WithEvents pnlCaracTipoFormula As System.Windows.Forms.Panel
    Friend WithEvents pnlCaracTipoValor As System.Windows.Forms.Panel
    Friend WithEvents lblSubformula As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCaracTipoFormula As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCaracTipoValor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents smnuVerFormula As System.Windows.Forms.MenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents mnuIDFormula As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuFormula As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ctxmnuEditor As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents mnuVisualizarFormula As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAgregar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuCaractComercial As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuCaractEvaluada As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuTabla As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuCaractTabla As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuVisualizarFormula1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAgregar1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuIDFormula1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuCaractComercial1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuCaractEvaluada1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuFormula1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuTabla1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuCaractTabla1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(EditorFormula))
        Me.rtbFormula = New System.Windows.Forms.RichTextBox
        Me.FraLeyenda = New Cyrinex.Expertis.Engine.UI.Frame
        Me.pnlSubformula = New System.Windows.Forms.Panel
        Me.pnlCaracTipoFormula = New System.Windows.Forms.Panel
        Me.pnlCaracTipoValor = New System.Windows.Forms.Panel
        Me.lblSubformula = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCaracTipoFormula = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCaracTipoValor = New Cyrinex.Expertis.Engine.UI.Label
        Me.smnuVerFormula = New System.Windows.Forms.MenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.mnuVisualizarFormula = New Janus.Windows.UI.CommandBars.UICommand("mnuVisualizarFormula")
        Me.mnuAgregar = New Janus.Windows.UI.CommandBars.UICommand("mnuAgregar")
        Me.mnuIDFormula1 = New Janus.Windows.UI.CommandBars.UICommand("mnuIDFormula")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuCaractComercial1 = New Janus.Windows.UI.CommandBars.UICommand("mnuCaractComercial")
        Me.mnuCaractEvaluada1 = New Janus.Windows.UI.CommandBars.UICommand("mnuCaractEvaluada")
        Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuFormula1 = New Janus.Windows.UI.CommandBars.UICommand("mnuFormula")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuTabla1 = New Janus.Windows.UI.CommandBars.UICommand("mnuTabla")
        Me.mnuCaractTabla1 = New Janus.Windows.UI.CommandBars.UICommand("mnuCaractTabla")
        Me.mnuIDFormula = New Janus.Windows.UI.CommandBars.UICommand("mnuIDFormula")
        Me.mnuCaractComercial = New Janus.Windows.UI.CommandBars.UICommand("mnuCaractComercial")
        Me.mnuCaractEvaluada = New Janus.Windows.UI.CommandBars.UICommand("mnuCaractEvaluada")
        Me.mnuFormula = New Janus.Windows.UI.CommandBars.UICommand("mnuFormula")
        Me.mnuTabla = New Janus.Windows.UI.CommandBars.UICommand("mnuTabla")
        Me.mnuCaractTabla = New Janus.Windows.UI.CommandBars.UICommand("mnuCaractTabla")
        Me.ctxmnuEditor = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.mnuVisualizarFormula1 = New Janus.Windows.UI.CommandBars.UICommand("mnuVisualizarFormula")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuAgregar1 = New Janus.Windows.UI.CommandBars.UICommand("mnuAgregar")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.FraLeyenda.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxmnuEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rtbFormula
        '
        Me.rtbFormula.AcceptsTab = True
        Me.rtbFormula.AutoWordSelection = True
        Me.rtbFormula.BackColor = System.Drawing.Color.White
        Me.rtbFormula.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbFormula.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbFormula.Location = New System.Drawing.Point(0, 0)
        Me.rtbFormula.Name = "rtbFormula"
        Me.rtbFormula.Size = New System.Drawing.Size(636, 332)
        Me.rtbFormula.TabIndex = 6
        Me.rtbFormula.Text = ""
        Me.rtbFormula.WordWrap = False
        '
        'FraLeyenda
        '
        Me.FraLeyenda.Controls.Add(Me.pnlSubformula)
        Me.FraLeyenda.Controls.Add(Me.pnlCaracTipoFormula)
        Me.FraLeyenda.Controls.Add(Me.pnlCaracTipoValor)
        Me.FraLeyenda.Controls.Add(Me.lblSubformula)
        Me.FraLeyenda.Controls.Add(Me.lblCaracTipoFormula)
        Me.FraLeyenda.Controls.Add(Me.lblCaracTipoValor)
        Me.FraLeyenda.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraLeyenda.Location = New System.Drawing.Point(0, 279)
        Me.FraLeyenda.Name = "FraLeyenda"
        Me.FraLeyenda.Size = New System.Drawing.Size(636, 53)
        Me.FraLeyenda.TabIndex = 7
        Me.FraLeyenda.TabStop = False
        Me.FraLeyenda.Text = "Leyenda"
        Me.FraLeyenda.Visible = False
        '
        'pnlSubformula
        '
        Me.pnlSubformula.Location = New System.Drawing.Point(552, 24)
        Me.pnlSubformula.Name = "pnlSubformula"
        Me.pnlSubformula.Size = New System.Drawing.Size(65, 13)
        Me.pnlSubformula.TabIndex = 11
        '
        'pnlCaracTipoFormula
        '
        Me.pnlCaracTipoFormula.Location = New System.Drawing.Point(376, 24)
        Me.pnlCaracTipoFormula.Name = "pnlCaracTipoFormula"
        Me.pnlCaracTipoFormula.Size = New System.Drawing.Size(65, 13)
        Me.pnlCaracTipoFormula.TabIndex = 10
        '
        'pnlCaracTipoValor
        '
        Me.pnlCaracTipoValor.Location = New System.Drawing.Point(136, 24)
        Me.pnlCaracTipoValor.Name = "pnlCaracTipoValor"
        Me.pnlCaracTipoValor.Size = New System.Drawing.Size(65, 13)
        Me.pnlCaracTipoValor.TabIndex = 9
        '
        'lblSubformula
        '
        Me.lblSubformula.Location = New System.Drawing.Point(488, 22)
        Me.lblSubformula.Name = "lblSubformula"
        Me.lblSubformula.Size = New System.Drawing.Size(70, 17)
        Me.lblSubformula.TabIndex = 2
        Me.lblSubformula.Text = "Subfórmula"
        '
        'lblCaracTipoFormula
        '
        Me.lblCaracTipoFormula.Location = New System.Drawing.Point(232, 22)
        Me.lblCaracTipoFormula.Name = "lblCaracTipoFormula"
        Me.lblCaracTipoFormula.Size = New System.Drawing.Size(160, 17)
        Me.lblCaracTipoFormula.TabIndex = 1
        Me.lblCaracTipoFormula.Text = "Característica Tipo Fórmula"
        '
        'lblCaracTipoValor
        '
        Me.lblCaracTipoValor.Location = New System.Drawing.Point(8, 22)
        Me.lblCaracTipoValor.Name = "lblCaracTipoValor"
        Me.lblCaracTipoValor.Size = New System.Drawing.Size(143, 17)
        Me.lblCaracTipoValor.TabIndex = 0
        Me.lblCaracTipoValor.Text = "Característica Tipo Valor"
        '
        'smnuVerFormula
        '
        Me.smnuVerFormula.Index = -1
        Me.smnuVerFormula.Text = "Visualizar fórmula"
        '
        'Timer1
        '
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuVisualizarFormula, Me.mnuAgregar, Me.mnuIDFormula, Me.mnuCaractComercial, Me.mnuCaractEvaluada, Me.mnuFormula, Me.mnuTabla, Me.mnuCaractTabla})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.ctxmnuEditor})
        Me.UiCommandManager1.Id = New System.Guid("cbdd2800-4a50-4f25-ace5-6cf8e8109214")
        Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
        Me.UiCommandManager1.RightRebar = Me.RightRebar1
        Me.UiCommandManager1.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UiCommandManager1
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 0)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.TabIndex = 0
        '
        'mnuVisualizarFormula
        '
        Me.mnuVisualizarFormula.Image = CType(resources.GetObject("mnuVisualizarFormula.Image"), System.Drawing.Image)
        Me.mnuVisualizarFormula.Key = "mnuVisualizarFormula"
        Me.mnuVisualizarFormula.Name = "mnuVisualizarFormula"
        Me.mnuVisualizarFormula.Text = "Visualizar Fórmula"
        '
        'mnuAgregar
        '
        Me.mnuAgregar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuIDFormula1, Me.Separator2, Me.mnuCaractComercial1, Me.mnuCaractEvaluada1, Me.Separator3, Me.mnuFormula1, Me.Separator4, Me.mnuTabla1, Me.mnuCaractTabla1})
        Me.mnuAgregar.Image = CType(resources.GetObject("mnuAgregar.Image"), System.Drawing.Image)
        Me.mnuAgregar.Key = "mnuAgregar"
        Me.mnuAgregar.Name = "mnuAgregar"
        Me.mnuAgregar.Text = "Agregar"
        '
        'mnuIDFormula1
        '
        Me.mnuIDFormula1.Key = "mnuIDFormula"
        Me.mnuIDFormula1.Name = "mnuIDFormula1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'mnuCaractComercial1
        '
        Me.mnuCaractComercial1.Key = "mnuCaractComercial"
        Me.mnuCaractComercial1.Name = "mnuCaractComercial1"
        '
        'mnuCaractEvaluada1
        '
        Me.mnuCaractEvaluada1.Key = "mnuCaractEvaluada"
        Me.mnuCaractEvaluada1.Name = "mnuCaractEvaluada1"
        '
        'Separator3
        '
        Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator3.Key = "Separator"
        Me.Separator3.Name = "Separator3"
        '
        'mnuFormula1
        '
        Me.mnuFormula1.Key = "mnuFormula"
        Me.mnuFormula1.Name = "mnuFormula1"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'mnuTabla1
        '
        Me.mnuTabla1.Key = "mnuTabla"
        Me.mnuTabla1.Name = "mnuTabla1"
        '
        'mnuCaractTabla1
        '
        Me.mnuCaractTabla1.Key = "mnuCaractTabla"
        Me.mnuCaractTabla1.Name = "mnuCaractTabla1"
        '
        'mnuIDFormula
        '
        Me.mnuIDFormula.Image = CType(resources.GetObject("mnuIDFormula.Image"), System.Drawing.Image)
        Me.mnuIDFormula.Key = "mnuIDFormula"
        Me.mnuIDFormula.Name = "mnuIDFormula"
        Me.mnuIDFormula.Shortcut = System.Windows.Forms.Shortcut.CtrlI
        Me.mnuIDFormula.Text = "Id. Fórmula"
        '
        'mnuCaractComercial
        '
        Me.mnuCaractComercial.Image = CType(resources.GetObject("mnuCaractComercial.Image"), System.Drawing.Image)
        Me.mnuCaractComercial.Key = "mnuCaractComercial"
        Me.mnuCaractComercial.Name = "mnuCaractComercial"
        Me.mnuCaractComercial.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.mnuCaractComercial.Text = "Característica Comercial"
        '
        'mnuCaractEvaluada
        '
        Me.mnuCaractEvaluada.Image = CType(resources.GetObject("mnuCaractEvaluada.Image"), System.Drawing.Image)
        Me.mnuCaractEvaluada.Key = "mnuCaractEvaluada"
        Me.mnuCaractEvaluada.Name = "mnuCaractEvaluada"
        Me.mnuCaractEvaluada.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Me.mnuCaractEvaluada.Text = "Característica Evaluada"
        '
        'mnuFormula
        '
        Me.mnuFormula.Icon = CType(resources.GetObject("mnuFormula.Icon"), System.Drawing.Icon)
        Me.mnuFormula.Key = "mnuFormula"
        Me.mnuFormula.Name = "mnuFormula"
        Me.mnuFormula.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        Me.mnuFormula.Text = "Fórmula"
        '
        'mnuTabla
        '
        Me.mnuTabla.Image = CType(resources.GetObject("mnuTabla.Image"), System.Drawing.Image)
        Me.mnuTabla.Key = "mnuTabla"
        Me.mnuTabla.Name = "mnuTabla"
        Me.mnuTabla.Shortcut = System.Windows.Forms.Shortcut.CtrlT
        Me.mnuTabla.Text = "Tabla"
        '
        'mnuCaractTabla
        '
        Me.mnuCaractTabla.Image = CType(resources.GetObject("mnuCaractTabla.Image"), System.Drawing.Image)
        Me.mnuCaractTabla.Key = "mnuCaractTabla"
        Me.mnuCaractTabla.Name = "mnuCaractTabla"
        Me.mnuCaractTabla.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Me.mnuCaractTabla.Text = "Característica de Tabla"
        '
        'ctxmnuEditor
        '
        Me.ctxmnuEditor.CommandManager = Me.UiCommandManager1
        Me.ctxmnuEditor.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuVisualizarFormula1, Me.Separator1, Me.mnuAgregar1})
        Me.ctxmnuEditor.Key = "ctxmnuEditor"
        '
        'mnuVisualizarFormula1
        '
        Me.mnuVisualizarFormula1.Key = "mnuVisualizarFormula"
        Me.mnuVisualizarFormula1.Name = "mnuVisualizarFormula1"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'mnuAgregar1
        '
        Me.mnuAgregar1.Key = "mnuAgregar"
        Me.mnuAgregar1.Name = "mnuAgregar1"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.TabIndex = 0
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UiCommandManager1
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.TabIndex = 0
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(636, 0)
        Me.TopRebar1.TabIndex = 0
        '
        'EditorFormula
        '
        Me.Controls.Add(Me.FraLeyenda)
        Me.Controls.Add(Me.rtbFormula)
        Me.Controls.Add(Me.TopRebar1)
        Me.Name = "EditorFormula"
        Me.Size = New System.Drawing.Size(636, 332)
        Me.FraLeyenda.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxmnuEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
