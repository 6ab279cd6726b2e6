Partial Class DgrmRecursos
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents Move1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Paint1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Zoom1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Reset1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MoveCmd As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents PaintCmd As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ZoomCmd As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ResetCmd As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents NewCmd As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents New1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ShapeCtxMnu As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents DescGrafico As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents DescGraficoLbl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PaintPanel As PaintPanel
    Friend WithEvents pnlTopDiagrama As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GraficPnl As Cyrinex.Expertis.Application.ERP.ControlCaja.RecursoGraf
    Friend WithEvents MnuIdentificar As System.Windows.Forms.MenuItem
    Friend WithEvents MnuLock As System.Windows.Forms.MenuItem
    Friend WithEvents MnuText As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTextColor As System.Windows.Forms.MenuItem
    Friend WithEvents MnuBorder As System.Windows.Forms.MenuItem
    Friend WithEvents MnuBorderColor As System.Windows.Forms.MenuItem
    Friend WithEvents MnuOrder As System.Windows.Forms.MenuItem
    Friend WithEvents MnuOrderBottom As System.Windows.Forms.MenuItem
    Friend WithEvents MnuOrderTop As System.Windows.Forms.MenuItem
    Friend WithEvents MnuDelete As System.Windows.Forms.MenuItem
    Friend WithEvents CmdAltaRecurso As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdModificarRecurso As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdBorrarRecurso As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdAltaRecurso1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdModificarRecurso1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdBorrarRecurso1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdOcupation As Janus.Windows.UI.CommandBars.UICommand
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DgrmRecursos))
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.New1 = New Janus.Windows.UI.CommandBars.UICommand("New")
        Me.Move1 = New Janus.Windows.UI.CommandBars.UICommand("Move")
        Me.Paint1 = New Janus.Windows.UI.CommandBars.UICommand("Paint")
        Me.Zoom1 = New Janus.Windows.UI.CommandBars.UICommand("Zoom")
        Me.Reset1 = New Janus.Windows.UI.CommandBars.UICommand("Reset")
        Me.MoveCmd = New Janus.Windows.UI.CommandBars.UICommand("Move")
        Me.PaintCmd = New Janus.Windows.UI.CommandBars.UICommand("Paint")
        Me.ZoomCmd = New Janus.Windows.UI.CommandBars.UICommand("Zoom")
        Me.ResetCmd = New Janus.Windows.UI.CommandBars.UICommand("Reset")
        Me.NewCmd = New Janus.Windows.UI.CommandBars.UICommand("New")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.ShapeCtxMnu = New System.Windows.Forms.ContextMenu()
        Me.MnuIdentificar = New System.Windows.Forms.MenuItem()
        Me.MnuLock = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MnuText = New System.Windows.Forms.MenuItem()
        Me.MnuTextColor = New System.Windows.Forms.MenuItem()
        Me.MnuBorder = New System.Windows.Forms.MenuItem()
        Me.MnuBorderColor = New System.Windows.Forms.MenuItem()
        Me.MnuOrder = New System.Windows.Forms.MenuItem()
        Me.MnuOrderBottom = New System.Windows.Forms.MenuItem()
        Me.MnuOrderTop = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MnuDelete = New System.Windows.Forms.MenuItem()
        Me.DescGrafico = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PaintPanel = New Cyrinex.Expertis.Application.ERP.ControlCaja.PaintPanel()
        Me.GraficPnl = New Cyrinex.Expertis.Application.ERP.ControlCaja.RecursoGraf()
        Me.DescGraficoLbl = New Cyrinex.Expertis.Engine.UI.Label()
        Me.pnlTopDiagrama = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.CmdAltaRecurso1 = New Janus.Windows.UI.CommandBars.UICommand("CmdAltaRecurso")
        Me.CmdModificarRecurso1 = New Janus.Windows.UI.CommandBars.UICommand("CmdModificarRecurso")
        Me.CmdBorrarRecurso1 = New Janus.Windows.UI.CommandBars.UICommand("CmdBorrarRecurso")
        Me.CmdAltaRecurso = New Janus.Windows.UI.CommandBars.UICommand("CmdAltaRecurso")
        Me.CmdModificarRecurso = New Janus.Windows.UI.CommandBars.UICommand("CmdModificarRecurso")
        Me.CmdBorrarRecurso = New Janus.Windows.UI.CommandBars.UICommand("CmdBorrarRecurso")
        Me.CmdOcupation = New Janus.Windows.UI.CommandBars.UICommand("CmdOcupation")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.PaintPanel.SuspendLayout()
        CType(Me.GraficPnl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTopDiagrama.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.New1, Me.Move1, Me.Paint1, Me.Zoom1, Me.Reset1})
        Me.ToolBar.Size = New System.Drawing.Size(938, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.RowIndex = 1
        Me.MenuBar.Size = New System.Drawing.Size(1152, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.MoveCmd, Me.PaintCmd, Me.ZoomCmd, Me.ResetCmd, Me.NewCmd, Me.CmdAltaRecurso, Me.CmdModificarRecurso, Me.CmdBorrarRecurso, Me.CmdOcupation})
        Me.UiCommandManager1.Id = New System.Guid("60eaf6cd-536e-48b8-ba03-9d4928526713")
        Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
        Me.UiCommandManager1.RightRebar = Me.RightRebar1
        Me.UiCommandManager1.TopRebar = Me.TopRebar1
        '
        'GoFirst
        '
        Me.GoFirst.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        '
        'GoPrevious
        '
        Me.GoPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        '
        'GoNext
        '
        Me.GoNext.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        '
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        '
        'Ok
        '
        Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        '
        'Print
        '
        Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Search
        '
        Me.Search.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        '
        'FindText
        '
        Me.FindText.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Find
        '
        Me.Find.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        '
        'Requery
        '
        Me.Requery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PaintPanel)
        Me.MainPanel.Controls.Add(Me.pnlTopDiagrama)
        Me.MainPanel.Size = New System.Drawing.Size(1144, 723)
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UiCommandManager1
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 0)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'New1
        '
        Me.New1.Icon = CType(resources.GetObject("New1.Icon"), System.Drawing.Icon)
        Me.New1.Key = "New"
        Me.New1.Name = "New1"
        '
        'Move1
        '
        Me.Move1.Icon = CType(resources.GetObject("Move1.Icon"), System.Drawing.Icon)
        Me.Move1.Key = "Move"
        Me.Move1.Name = "Move1"
        '
        'Paint1
        '
        Me.Paint1.Icon = CType(resources.GetObject("Paint1.Icon"), System.Drawing.Icon)
        Me.Paint1.Key = "Paint"
        Me.Paint1.Name = "Paint1"
        '
        'Zoom1
        '
        Me.Zoom1.Icon = CType(resources.GetObject("Zoom1.Icon"), System.Drawing.Icon)
        Me.Zoom1.Key = "Zoom"
        Me.Zoom1.Name = "Zoom1"
        '
        'Reset1
        '
        Me.Reset1.Icon = CType(resources.GetObject("Reset1.Icon"), System.Drawing.Icon)
        Me.Reset1.Key = "Reset"
        Me.Reset1.Name = "Reset1"
        '
        'MoveCmd
        '
        Me.MoveCmd.CommandType = Janus.Windows.UI.CommandBars.CommandType.RadioButton
        Me.MoveCmd.Key = "Move"
        Me.MoveCmd.Name = "MoveCmd"
        Me.MoveCmd.Text = "Move"
        Me.MoveCmd.ToolTipText = "Mover"
        '
        'PaintCmd
        '
        Me.PaintCmd.CommandType = Janus.Windows.UI.CommandBars.CommandType.RadioButton
        Me.PaintCmd.Key = "Paint"
        Me.PaintCmd.Name = "PaintCmd"
        Me.PaintCmd.Text = "Paint"
        Me.PaintCmd.ToolTipText = "Pintar"
        '
        'ZoomCmd
        '
        Me.ZoomCmd.CommandType = Janus.Windows.UI.CommandBars.CommandType.RadioButton
        Me.ZoomCmd.Key = "Zoom"
        Me.ZoomCmd.Name = "ZoomCmd"
        Me.ZoomCmd.Text = "Zoom"
        Me.ZoomCmd.ToolTipText = "Zoom"
        '
        'ResetCmd
        '
        Me.ResetCmd.Key = "Reset"
        Me.ResetCmd.Name = "ResetCmd"
        Me.ResetCmd.Text = "Reset"
        Me.ResetCmd.ToolTipText = "Deshacer zoom"
        '
        'NewCmd
        '
        Me.NewCmd.Key = "New"
        Me.NewCmd.Name = "NewCmd"
        Me.NewCmd.Text = "New"
        Me.NewCmd.ToolTipText = "Añadir imagen de fondo"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UiCommandManager1
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.ToolBar, Me.MenuBar})
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Controls.Add(Me.ToolBar)
        Me.TopRebar1.Controls.Add(Me.MenuBar)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(1152, 65)
        '
        'ShapeCtxMnu
        '
        Me.ShapeCtxMnu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuIdentificar, Me.MnuLock, Me.MenuItem2, Me.MnuText, Me.MnuBorder, Me.MnuOrder, Me.MenuItem3, Me.MnuDelete})
        '
        'MnuIdentificar
        '
        Me.MnuIdentificar.Index = 0
        Me.MnuIdentificar.Text = "Identificar"
        '
        'MnuLock
        '
        Me.MnuLock.Index = 1
        Me.MnuLock.Text = "Bloquear"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "-"
        '
        'MnuText
        '
        Me.MnuText.Index = 3
        Me.MnuText.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuTextColor})
        Me.MnuText.Text = "Texto"
        '
        'MnuTextColor
        '
        Me.MnuTextColor.Index = 0
        Me.MnuTextColor.Text = "Color"
        '
        'MnuBorder
        '
        Me.MnuBorder.Index = 4
        Me.MnuBorder.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuBorderColor})
        Me.MnuBorder.Text = "Borde"
        '
        'MnuBorderColor
        '
        Me.MnuBorderColor.Index = 0
        Me.MnuBorderColor.Text = "Color"
        '
        'MnuOrder
        '
        Me.MnuOrder.Index = 5
        Me.MnuOrder.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuOrderBottom, Me.MnuOrderTop})
        Me.MnuOrder.Text = "Orden"
        '
        'MnuOrderBottom
        '
        Me.MnuOrderBottom.Index = 0
        Me.MnuOrderBottom.Text = "Enviar al Fondo"
        '
        'MnuOrderTop
        '
        Me.MnuOrderTop.Index = 1
        Me.MnuOrderTop.Text = "Traer al Frente"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 6
        Me.MenuItem3.Text = "-"
        '
        'MnuDelete
        '
        Me.MnuDelete.Index = 7
        Me.MnuDelete.Text = "Eliminar"
        '
        'DescGrafico
        '
        Me.DescGrafico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.DescGrafico, New System.Windows.Forms.Binding("Text", Me, "DescGrafico", True))
        Me.DescGrafico.DisabledBackColor = System.Drawing.Color.White
        Me.DescGrafico.Location = New System.Drawing.Point(132, 4)
        Me.DescGrafico.Name = "DescGrafico"
        Me.DescGrafico.Size = New System.Drawing.Size(517, 21)
        Me.DescGrafico.TabIndex = 13
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "data_gear.ico")
        '
        'PaintPanel
        '
        Me.PaintPanel.Controls.Add(Me.GraficPnl)
        Me.PaintPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PaintPanel.HScroll = False
        Me.PaintPanel.Location = New System.Drawing.Point(0, 30)
        Me.PaintPanel.Name = "PaintPanel"
        Me.PaintPanel.Size = New System.Drawing.Size(1144, 693)
        Me.PaintPanel.TabIndex = 17
        Me.PaintPanel.VScroll = False
        '
        'GraficPnl
        '
        Me.GraficPnl.Cursor = System.Windows.Forms.Cursors.Cross
        Me.GraficPnl.Data = Nothing
        Me.GraficPnl.Location = New System.Drawing.Point(40, 272)
        Me.GraficPnl.Name = "GraficPnl"
        Me.GraficPnl.Size = New System.Drawing.Size(120, 80)
        Me.GraficPnl.TabIndex = 22
        Me.GraficPnl.TabStop = False
        Me.GraficPnl.Text = Nothing
        Me.GraficPnl.Variable = "y"
        Me.GraficPnl.Visible = False
        '
        'DescGraficoLbl
        '
        Me.DescGraficoLbl.Location = New System.Drawing.Point(8, 8)
        Me.DescGraficoLbl.Name = "DescGraficoLbl"
        Me.DescGraficoLbl.Size = New System.Drawing.Size(118, 13)
        Me.DescGraficoLbl.TabIndex = 15
        Me.DescGraficoLbl.Text = "Nombre del Gráfico"
        '
        'pnlTopDiagrama
        '
        Me.pnlTopDiagrama.Controls.Add(Me.DescGraficoLbl)
        Me.pnlTopDiagrama.Controls.Add(Me.DescGrafico)
        Me.pnlTopDiagrama.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopDiagrama.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopDiagrama.Name = "pnlTopDiagrama"
        Me.pnlTopDiagrama.Size = New System.Drawing.Size(1144, 30)
        Me.pnlTopDiagrama.TabIndex = 16
        '
        'CmdAltaRecurso1
        '
        Me.CmdAltaRecurso1.Key = "CmdAltaRecurso"
        Me.CmdAltaRecurso1.Name = "CmdAltaRecurso1"
        '
        'CmdModificarRecurso1
        '
        Me.CmdModificarRecurso1.Key = "CmdModificarRecurso"
        Me.CmdModificarRecurso1.Name = "CmdModificarRecurso1"
        '
        'CmdBorrarRecurso1
        '
        Me.CmdBorrarRecurso1.Key = "CmdBorrarRecurso"
        Me.CmdBorrarRecurso1.Name = "CmdBorrarRecurso1"
        '
        'CmdAltaRecurso
        '
        Me.CmdAltaRecurso.Icon = CType(resources.GetObject("CmdAltaRecurso.Icon"), System.Drawing.Icon)
        Me.CmdAltaRecurso.Key = "CmdAltaRecurso"
        Me.CmdAltaRecurso.Name = "CmdAltaRecurso"
        Me.CmdAltaRecurso.Text = "Alta Recurso"
        '
        'CmdModificarRecurso
        '
        Me.CmdModificarRecurso.Icon = CType(resources.GetObject("CmdModificarRecurso.Icon"), System.Drawing.Icon)
        Me.CmdModificarRecurso.Key = "CmdModificarRecurso"
        Me.CmdModificarRecurso.Name = "CmdModificarRecurso"
        Me.CmdModificarRecurso.Text = "Modificar Recurso"
        '
        'CmdBorrarRecurso
        '
        Me.CmdBorrarRecurso.Icon = CType(resources.GetObject("CmdBorrarRecurso.Icon"), System.Drawing.Icon)
        Me.CmdBorrarRecurso.Key = "CmdBorrarRecurso"
        Me.CmdBorrarRecurso.Name = "CmdBorrarRecurso"
        Me.CmdBorrarRecurso.Text = "Borrar Recurso"
        '
        'CmdOcupation
        '
        Me.CmdOcupation.Icon = CType(resources.GetObject("CmdOcupation.Icon"), System.Drawing.Icon)
        Me.CmdOcupation.Key = "CmdOcupation"
        Me.CmdOcupation.Name = "CmdOcupation"
        Me.CmdOcupation.Text = "View Ocupation"
        '
        'DgrmRecursos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(1152, 822)
        Me.Controls.Add(Me.TopRebar1)
        Me.EntityName = "tpvGraficoRecurso"
        Me.LastUsedDescFields = "DescGrafico"
        Me.Name = "DgrmRecursos"
        Me.NavigationFields = "DescGrafico"
        Me.Text = "Diagrama Recursos"
        Me.ViewName = "tbTPVGraficoRecurso"
        Me.Controls.SetChildIndex(Me.TopRebar1, 0)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        Me.PaintPanel.ResumeLayout(False)
        CType(Me.GraficPnl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTopDiagrama.ResumeLayout(False)
        Me.pnlTopDiagrama.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
