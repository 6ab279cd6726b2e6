<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmActions
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmActions))
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.UICmdMain = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.UICmdBarMain = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.CmdAdd1 = New Janus.Windows.UI.CommandBars.UICommand("CmdAdd")
        Me.CmdEliminar1 = New Janus.Windows.UI.CommandBars.UICommand("CmdEliminar")
        Me.CmdAdd = New Janus.Windows.UI.CommandBars.UICommand("CmdAdd")
        Me.CmdEliminar = New Janus.Windows.UI.CommandBars.UICommand("CmdEliminar")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.FlowActions = New System.Windows.Forms.FlowLayoutPanel
        Me.PnlButtons.suspendlayout()
        CType(Me.UICmdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UICmdBarMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 404)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(765, 44)
        Me.PnlButtons.TabIndex = 0
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Icon = CType(resources.GetObject("BtnCancelar.Icon"), System.Drawing.Icon)
        Me.BtnCancelar.Location = New System.Drawing.Point(390, 6)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(81, 33)
        Me.BtnCancelar.TabIndex = 1
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Enabled = False
        Me.BtnAceptar.Icon = CType(resources.GetObject("BtnAceptar.Icon"), System.Drawing.Icon)
        Me.BtnAceptar.Location = New System.Drawing.Point(293, 6)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(81, 33)
        Me.BtnAceptar.TabIndex = 0
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'UICmdMain
        '
        Me.UICmdMain.BottomRebar = Me.BottomRebar1
        Me.UICmdMain.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UICmdBarMain})
        Me.UICmdMain.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.CmdAdd, Me.CmdEliminar})
        Me.UICmdMain.ContainerControl = Me
        Me.UICmdMain.Id = New System.Guid("b520387d-9a8b-4f22-aaba-6ba71559ee9e")
        Me.UICmdMain.LeftRebar = Me.LeftRebar1
        Me.UICmdMain.RightRebar = Me.RightRebar1
        Me.UICmdMain.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UICmdMain
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 448)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(765, 0)
        '
        'UICmdBarMain
        '
        Me.UICmdBarMain.CommandManager = Me.UICmdMain
        Me.UICmdBarMain.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.CmdAdd1, Me.CmdEliminar1})
        Me.UICmdBarMain.Key = "UICmdBarMain"
        Me.UICmdBarMain.Location = New System.Drawing.Point(0, 0)
        Me.UICmdBarMain.Name = "UICmdBarMain"
        Me.UICmdBarMain.RowIndex = 0
        Me.UICmdBarMain.Size = New System.Drawing.Size(174, 28)
        Me.UICmdBarMain.Text = "CommandBar1"
        '
        'CmdAdd1
        '
        Me.CmdAdd1.Key = "CmdAdd"
        Me.CmdAdd1.Name = "CmdAdd1"
        '
        'CmdEliminar1
        '
        Me.CmdEliminar1.Key = "CmdEliminar"
        Me.CmdEliminar1.Name = "CmdEliminar1"
        '
        'CmdAdd
        '
        Me.CmdAdd.Icon = CType(resources.GetObject("CmdAdd.Icon"), System.Drawing.Icon)
        Me.CmdAdd.Key = "CmdAdd"
        Me.CmdAdd.Name = "CmdAdd"
        Me.CmdAdd.Text = "Añadir"
        '
        'CmdEliminar
        '
        Me.CmdEliminar.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.CmdEliminar.Icon = CType(resources.GetObject("CmdEliminar.Icon"), System.Drawing.Icon)
        Me.CmdEliminar.Key = "CmdEliminar"
        Me.CmdEliminar.Name = "CmdEliminar"
        Me.CmdEliminar.Text = "Eliminar"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UICmdMain
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 28)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 420)
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UICmdMain
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(765, 28)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 420)
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UICmdBarMain})
        Me.TopRebar1.CommandManager = Me.UICmdMain
        Me.TopRebar1.Controls.Add(Me.UICmdBarMain)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(765, 28)
        '
        'FlowActions
        '
        Me.FlowActions.AutoScroll = True
        Me.FlowActions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowActions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowActions.Location = New System.Drawing.Point(0, 28)
        Me.FlowActions.Name = "FlowActions"
        Me.FlowActions.Size = New System.Drawing.Size(765, 376)
        Me.FlowActions.TabIndex = 9
        '
        'FrmActions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(765, 448)
        Me.Controls.Add(Me.FlowActions)
        Me.Controls.Add(Me.PnlButtons)
        Me.Controls.Add(Me.LeftRebar1)
        Me.Controls.Add(Me.RightRebar1)
        Me.Controls.Add(Me.TopRebar1)
        Me.Controls.Add(Me.BottomRebar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmActions"
        Me.ShowInTaskbar = True
        Me.Text = "Listado Acciones"
        Me.PnlButtons.ResumeLayout(False)
        CType(Me.UICmdMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UICmdBarMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents UICmdMain As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents UICmdBarMain As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents CmdAdd1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdEliminar1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdAdd As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdEliminar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents FlowActions As System.Windows.Forms.FlowLayoutPanel
End Class
