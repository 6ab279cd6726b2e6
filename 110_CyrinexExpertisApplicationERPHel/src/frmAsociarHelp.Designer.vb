<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAsociarHelp
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    Friend WithEvents pnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraFiltros As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ArbolHelp As System.Windows.Forms.TreeView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pnlHelpPrograms As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ArbolHelpProgram As System.Windows.Forms.TreeView
    Friend WithEvents pnlBotonesOrden As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbDown As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbUp As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents mnuDelete As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents MenuProgramHelp As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents Delete1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents lblDescHelp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescHelp As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cmbFiltro As Cyrinex.Expertis.Engine.UI.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAsociarHelp))
        Me.pnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraFiltros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmbFiltro = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblDescHelp = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescHelp = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ArbolHelp = New System.Windows.Forms.TreeView
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pnlHelpPrograms = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ArbolHelpProgram = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlBotonesOrden = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbDown = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbUp = New Cyrinex.Expertis.Engine.UI.Button
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.mnuDelete = New Janus.Windows.UI.CommandBars.UICommand("mnuDelete")
        Me.MenuProgramHelp = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.Delete1 = New Janus.Windows.UI.CommandBars.UICommand("mnuDelete")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.pnlButtons.suspendlayout()
        Me.FraFiltros.SuspendLayout()
        Me.pnlHelpPrograms.suspendlayout()
        Me.pnlBotonesOrden.suspendlayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuProgramHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.cmbCancelar)
        Me.pnlButtons.Controls.Add(Me.cmbAceptar)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Location = New System.Drawing.Point(0, 444)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(544, 39)
        Me.pnlButtons.TabIndex = 6
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(275, 5)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 2
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmbAceptar.Location = New System.Drawing.Point(175, 5)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.cmbAceptar.TabIndex = 1
        Me.cmbAceptar.Text = "Aceptar"
        '
        'FraFiltros
        '
        Me.FraFiltros.Controls.Add(Me.cmbFiltro)
        Me.FraFiltros.Controls.Add(Me.lblDescHelp)
        Me.FraFiltros.Controls.Add(Me.txtDescHelp)
        Me.FraFiltros.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraFiltros.Location = New System.Drawing.Point(0, 396)
        Me.FraFiltros.Name = "FraFiltros"
        Me.FraFiltros.Size = New System.Drawing.Size(544, 48)
        Me.FraFiltros.TabIndex = 5
        Me.FraFiltros.TabStop = False
        Me.FraFiltros.Text = "Filtros"
        '
        'cmbFiltro
        '
        Me.cmbFiltro.ImageIndex = 6
        Me.cmbFiltro.ImageList = Me.ImageList2
        Me.cmbFiltro.Location = New System.Drawing.Point(517, 18)
        Me.cmbFiltro.Name = "cmbFiltro"
        Me.cmbFiltro.Size = New System.Drawing.Size(21, 21)
        Me.cmbFiltro.TabIndex = 2
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "nav_up_red.ico")
        Me.ImageList2.Images.SetKeyName(1, "nav_down_red.ico")
        Me.ImageList2.Images.SetKeyName(2, "help.ico")
        Me.ImageList2.Images.SetKeyName(3, "help2.ico")
        Me.ImageList2.Images.SetKeyName(4, "help_earth.ico")
        Me.ImageList2.Images.SetKeyName(5, "about.ico")
        Me.ImageList2.Images.SetKeyName(6, "find.ico")
        '
        'lblDescHelp
        '
        Me.lblDescHelp.Location = New System.Drawing.Point(12, 22)
        Me.lblDescHelp.Name = "lblDescHelp"
        Me.lblDescHelp.Size = New System.Drawing.Size(112, 13)
        Me.lblDescHelp.TabIndex = 1
        Me.lblDescHelp.Text = "Descripción ayuda"
        '
        'txtDescHelp
        '
        Me.txtDescHelp.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescHelp.Location = New System.Drawing.Point(130, 18)
        Me.txtDescHelp.Name = "txtDescHelp"
        Me.txtDescHelp.Size = New System.Drawing.Size(381, 21)
        Me.txtDescHelp.TabIndex = 0
        '
        'ArbolHelp
        '
        Me.ArbolHelp.Dock = System.Windows.Forms.DockStyle.Right
        Me.ArbolHelp.ImageIndex = 0
        Me.ArbolHelp.ImageList = Me.ImageList2
        Me.ArbolHelp.Location = New System.Drawing.Point(324, 0)
        Me.ArbolHelp.Name = "ArbolHelp"
        Me.ArbolHelp.SelectedImageIndex = 0
        Me.ArbolHelp.Size = New System.Drawing.Size(220, 396)
        Me.ArbolHelp.TabIndex = 3
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(321, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 396)
        Me.Splitter1.TabIndex = 14
        Me.Splitter1.TabStop = False
        '
        'pnlHelpPrograms
        '
        Me.pnlHelpPrograms.Controls.Add(Me.ArbolHelpProgram)
        Me.pnlHelpPrograms.Controls.Add(Me.pnlBotonesOrden)
        Me.pnlHelpPrograms.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlHelpPrograms.Location = New System.Drawing.Point(0, 0)
        Me.pnlHelpPrograms.Name = "pnlHelpPrograms"
        Me.pnlHelpPrograms.Size = New System.Drawing.Size(321, 396)
        Me.pnlHelpPrograms.TabIndex = 0
        '
        'ArbolHelpProgram
        '
        Me.ArbolHelpProgram.AllowDrop = True
        Me.ArbolHelpProgram.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ArbolHelpProgram.ImageIndex = 0
        Me.ArbolHelpProgram.ImageList = Me.ImageList1
        Me.ArbolHelpProgram.Location = New System.Drawing.Point(0, 0)
        Me.ArbolHelpProgram.Name = "ArbolHelpProgram"
        Me.ArbolHelpProgram.SelectedImageIndex = 0
        Me.ArbolHelpProgram.Size = New System.Drawing.Size(299, 396)
        Me.ArbolHelpProgram.TabIndex = 1
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "help.ico")
        Me.ImageList1.Images.SetKeyName(1, "arrow_right_green.ico")
        '
        'pnlBotonesOrden
        '
        Me.pnlBotonesOrden.Controls.Add(Me.cmbDown)
        Me.pnlBotonesOrden.Controls.Add(Me.cmbUp)
        Me.pnlBotonesOrden.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlBotonesOrden.Location = New System.Drawing.Point(299, 0)
        Me.pnlBotonesOrden.Name = "pnlBotonesOrden"
        Me.pnlBotonesOrden.Size = New System.Drawing.Size(22, 396)
        Me.pnlBotonesOrden.TabIndex = 2
        '
        'cmbDown
        '
        Me.cmbDown.Enabled = False
        Me.cmbDown.ImageIndex = 1
        Me.cmbDown.ImageList = Me.ImageList2
        Me.cmbDown.Location = New System.Drawing.Point(1, 27)
        Me.cmbDown.Name = "cmbDown"
        Me.cmbDown.Size = New System.Drawing.Size(21, 21)
        Me.cmbDown.TabIndex = 1
        '
        'cmbUp
        '
        Me.cmbUp.Enabled = False
        Me.cmbUp.ImageIndex = 0
        Me.cmbUp.ImageList = Me.ImageList2
        Me.cmbUp.Location = New System.Drawing.Point(1, 3)
        Me.cmbUp.Name = "cmbUp"
        Me.cmbUp.Size = New System.Drawing.Size(21, 21)
        Me.cmbUp.TabIndex = 0
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuDelete})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.MenuProgramHelp})
        Me.UiCommandManager1.Id = New System.Guid("71b6aa36-2df6-4abe-a36e-c5bc4b8b673e")
        Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
        Me.UiCommandManager1.RightRebar = Me.RightRebar1
        Me.UiCommandManager1.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UiCommandManager1
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 483)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(544, 0)
        '
        'mnuDelete
        '
        Me.mnuDelete.Icon = CType(resources.GetObject("mnuDelete.Icon"), System.Drawing.Icon)
        Me.mnuDelete.Key = "mnuDelete"
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Text = "Borrar Ayuda"
        '
        'MenuProgramHelp
        '
        Me.MenuProgramHelp.CommandManager = Me.UiCommandManager1
        Me.MenuProgramHelp.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Delete1})
        Me.MenuProgramHelp.Key = "MenuProgramHelp"
        '
        'Delete1
        '
        Me.Delete1.Key = "mnuDelete"
        Me.Delete1.Name = "Delete1"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 483)
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UiCommandManager1
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(544, 0)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 483)
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(544, 0)
        '
        'frmAsociarHelp
        '
        Me.ClientSize = New System.Drawing.Size(544, 483)
        Me.Controls.Add(Me.pnlHelpPrograms)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.ArbolHelp)
        Me.Controls.Add(Me.FraFiltros)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.LeftRebar1)
        Me.Controls.Add(Me.RightRebar1)
        Me.Controls.Add(Me.TopRebar1)
        Me.Controls.Add(Me.BottomRebar1)
        Me.Name = "frmAsociarHelp"
        Me.Text = "Asociar documentos de ayuda existentes"
        Me.pnlButtons.resumelayout(False)
        Me.FraFiltros.ResumeLayout(False)
        Me.FraFiltros.PerformLayout()
        Me.pnlHelpPrograms.resumelayout(False)
        Me.pnlBotonesOrden.resumelayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuProgramHelp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
