Partial Class frmVisorFormulas
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents EditorFormula1 As EditorFormula
    Friend WithEvents FraFormula As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ulblIDFormula As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulblDescFormula As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents cmdHistoricoFormulas As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents cmdHistoricoFormulas1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents HistoricoFormulas As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents cmdVerLeyenda As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdVerLeyenda1 As Janus.Windows.UI.CommandBars.UICommand
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmVisorFormulas))
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraFormula = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulblDescFormula = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulblIDFormula = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.EditorFormula1 = New EditorFormula
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.HistoricoFormulas = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.cmdHistoricoFormulas1 = New Janus.Windows.UI.CommandBars.UICommand("cmdHistoricoFormulas")
        Me.cmdVerLeyenda1 = New Janus.Windows.UI.CommandBars.UICommand("cmdVerLeyenda")
        Me.cmdHistoricoFormulas = New Janus.Windows.UI.CommandBars.UICommand("cmdHistoricoFormulas")
        Me.cmdVerLeyenda = New Janus.Windows.UI.CommandBars.UICommand("cmdVerLeyenda")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.pnlCabecera.suspendlayout()
        Me.FraFormula.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HistoricoFormulas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.FraFormula)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 26)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(752, 88)
        Me.pnlCabecera.TabIndex = 1
        '
        'FraFormula
        '
        Me.FraFormula.Controls.Add(Me.ulblDescFormula)
        Me.FraFormula.Controls.Add(Me.ulblIDFormula)
        Me.FraFormula.Location = New System.Drawing.Point(4, 4)
        Me.FraFormula.Name = "FraFormula"
        Me.FraFormula.Size = New System.Drawing.Size(744, 81)
        Me.FraFormula.TabIndex = 8
        Me.FraFormula.TabStop = False
        Me.FraFormula.Text = "Fórmula"
        '
        'ulblDescFormula
        '
        Me.ulblDescFormula.Location = New System.Drawing.Point(17, 52)
        Me.ulblDescFormula.Name = "ulblDescFormula"
        Me.ulblDescFormula.Size = New System.Drawing.Size(705, 20)
        Me.ulblDescFormula.TabIndex = 10
        '
        'ulblIDFormula
        '
        Me.ulblIDFormula.Location = New System.Drawing.Point(17, 22)
        Me.ulblIDFormula.Name = "ulblIDFormula"
        Me.ulblIDFormula.Size = New System.Drawing.Size(705, 20)
        Me.ulblIDFormula.TabIndex = 8
        '
        'EditorFormula1
        '
        Me.EditorFormula1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.EditorFormula1.Formula = Nothing
        Me.EditorFormula1.IDFormula = Nothing
        Me.EditorFormula1.Location = New System.Drawing.Point(8, 122)
        Me.EditorFormula1.MostrarVisor = False
        Me.EditorFormula1.Name = "EditorFormula1"
        Me.EditorFormula1.Size = New System.Drawing.Size(736, 363)
        Me.EditorFormula1.SoloLectura = True
        Me.EditorFormula1.TabIndex = 2
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.HistoricoFormulas})
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdHistoricoFormulas, Me.cmdVerLeyenda})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.Id = New System.Guid("ac9b7ae7-1755-4984-9cd9-f227a8b7eddb")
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
        'HistoricoFormulas
        '
        Me.HistoricoFormulas.CommandManager = Me.UiCommandManager1
        Me.HistoricoFormulas.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdHistoricoFormulas1, Me.cmdVerLeyenda1})
        Me.HistoricoFormulas.Key = "HistoricoFormulas"
        Me.HistoricoFormulas.Location = New System.Drawing.Point(0, 0)
        Me.HistoricoFormulas.Name = "HistoricoFormulas"
        Me.HistoricoFormulas.RowIndex = 0
        Me.HistoricoFormulas.Size = New System.Drawing.Size(67, 26)
        Me.HistoricoFormulas.TabIndex = 0
        Me.HistoricoFormulas.Text = "CommandBar1"
        '
        'cmdHistoricoFormulas1
        '
        Me.cmdHistoricoFormulas1.Key = "cmdHistoricoFormulas"
        Me.cmdHistoricoFormulas1.Name = "cmdHistoricoFormulas1"
        '
        'cmdVerLeyenda1
        '
        Me.cmdVerLeyenda1.Key = "cmdVerLeyenda"
        Me.cmdVerLeyenda1.Name = "cmdVerLeyenda1"
        '
        'cmdHistoricoFormulas
        '
        Me.cmdHistoricoFormulas.Icon = CType(resources.GetObject("cmdHistoricoFormulas.Icon"), System.Drawing.Icon)
        Me.cmdHistoricoFormulas.Key = "cmdHistoricoFormulas"
        Me.cmdHistoricoFormulas.Name = "cmdHistoricoFormulas"
        Me.cmdHistoricoFormulas.ToolTipText = "Histórico Fórmulas"
        '
        'cmdVerLeyenda
        '
        Me.cmdVerLeyenda.Image = CType(resources.GetObject("cmdVerLeyenda.Image"), System.Drawing.Image)
        Me.cmdVerLeyenda.Key = "cmdVerLeyenda"
        Me.cmdVerLeyenda.Name = "cmdVerLeyenda"
        Me.cmdVerLeyenda.ToolTipText = "Ver Leyenda"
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
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.HistoricoFormulas})
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Controls.Add(Me.HistoricoFormulas)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(752, 26)
        Me.TopRebar1.TabIndex = 0
        '
        'frmVisorFormulas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(752, 492)
        Me.Controls.Add(Me.EditorFormula1)
        Me.Controls.Add(Me.pnlCabecera)
        Me.Controls.Add(Me.TopRebar1)
        Me.Name = "frmVisorFormulas"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Visor Fórmulas"
        Me.pnlCabecera.ResumeLayout(False)
        Me.FraFormula.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HistoricoFormulas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
