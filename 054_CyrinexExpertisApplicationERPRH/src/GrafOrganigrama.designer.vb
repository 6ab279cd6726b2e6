Option Compare Text
Option Strict Off
Option Explicit On


Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Partial Class GrafOrganigrama
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Friend WithEvents PaintPnl As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents mnuContext As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents mnuAbrirOperario As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAbrirOperario1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents txtIDEmpresa As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ulDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIDEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents _lblOficio_0 As Cyrinex.Expertis.Engine.UI.Label

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(GrafOrganigrama))
        Me.PaintPnl = New System.Windows.Forms.Panel()
        Me._lblOficio_0 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtIDEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblIDEmpresa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.mnuContext = New Janus.Windows.UI.CommandBars.UIContextMenu()
        Me.mnuAbrirOperario1 = New Janus.Windows.UI.CommandBars.UICommand("mnuAbrirOperario")
        Me.mnuAbrirOperario = New Janus.Windows.UI.CommandBars.UICommand("mnuAbrirOperario")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PaintPnl.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.mnuContext, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ToolBar
        '
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(629, 42)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuAbrirOperario})
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.mnuContext})
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Controls.Add(Me.PaintPnl)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(705, 352)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Print
        '
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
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
        'Requery
        '
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'Search
        '
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        '
        'Find
        '
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        '
        'Delete
        '
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        '
        'GoNext
        '
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        '
        'GoPrevious
        '
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(713, 24)
        '
        'GoFirst
        '
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        '
        'PaintPnl
        '
        Me.PaintPnl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PaintPnl.AutoScroll = True
        Me.PaintPnl.BackColor = System.Drawing.SystemColors.Window
        Me.PaintPnl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PaintPnl.Controls.Add(Me._lblOficio_0)
        Me.PaintPnl.Cursor = System.Windows.Forms.Cursors.Default
        Me.PaintPnl.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaintPnl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PaintPnl.Location = New System.Drawing.Point(0, 32)
        Me.PaintPnl.Name = "PaintPnl"
        Me.PaintPnl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PaintPnl.Size = New System.Drawing.Size(704, 320)
        Me.PaintPnl.TabIndex = 1
        Me.PaintPnl.TabStop = True
        '
        '_lblOficio_0
        '
        Me._lblOficio_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._lblOficio_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblOficio_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOficio_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblOficio_0.Location = New System.Drawing.Point(16, 8)
        Me._lblOficio_0.Name = "_lblOficio_0"
        Me._lblOficio_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOficio_0.Size = New System.Drawing.Size(89, 49)
        Me._lblOficio_0.TabIndex = 2
        Me._lblOficio_0.Text = "Label1"
        Me._lblOficio_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._lblOficio_0.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtIDEmpresa)
        Me.Panel1.Controls.Add(Me.ulDescEmpresa)
        Me.Panel1.Controls.Add(Me.lblIDEmpresa)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(705, 32)
        Me.Panel1.TabIndex = 2
        '
        'txtIDEmpresa
        '
        Me.TryDataBinding(Me.txtIDEmpresa, New System.Windows.Forms.Binding("Text", Me, "IDEmpresa"))
        Me.txtIDEmpresa.Enabled = False
        Me.txtIDEmpresa.Location = New System.Drawing.Point(68, 6)
        Me.txtIDEmpresa.Name = "txtIDEmpresa"
        Me.txtIDEmpresa.Size = New System.Drawing.Size(68, 21)
        Me.txtIDEmpresa.TabIndex = 60
        '
        'ulDescEmpresa
        '
        Me.TryDataBinding(Me.ulDescEmpresa, New System.Windows.Forms.Binding("Text", Me, "DescEmpresa"))
        Me.ulDescEmpresa.Location = New System.Drawing.Point(142, 3)
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescEmpresa.Size = New System.Drawing.Size(410, 24)
        Me.ulDescEmpresa.TabIndex = 58
        '
        'lblIDEmpresa
        '
        Me.lblIDEmpresa.Location = New System.Drawing.Point(8, 6)
        Me.lblIDEmpresa.Name = "lblIDEmpresa"
        Me.lblIDEmpresa.Size = New System.Drawing.Size(54, 17)
        Me.lblIDEmpresa.TabIndex = 59
        Me.lblIDEmpresa.Text = "Empresa"
        '
        'mnuContext
        '
        Me.mnuContext.CommandManager = Me.UiCommandManager1
        Me.mnuContext.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuAbrirOperario1})
        Me.mnuContext.Key = "mnuContext"
        '
        'mnuAbrirOperario1
        '
        Me.mnuAbrirOperario1.Key = "mnuAbrirOperario"
        Me.mnuAbrirOperario1.Name = "mnuAbrirOperario1"
        '
        'mnuAbrirOperario
        '
        Me.mnuAbrirOperario.Icon = CType(resources.GetObject("mnuAbrirOperario.Icon"), System.Drawing.Icon)
        Me.mnuAbrirOperario.Key = "mnuAbrirOperario"
        Me.mnuAbrirOperario.Name = "mnuAbrirOperario"
        Me.mnuAbrirOperario.Text = "Abrir Ficha Trabajador"
        '
        'GrafOrganigrama
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(713, 452)
        Me.EntityName = "RHEmpresa"
        Me.Name = "GrafOrganigrama"
        Me.NavigationFields = "IDEmpresa"
        Me.ViewName = "tbRHEmpresa"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PaintPnl.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.mnuContext, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
