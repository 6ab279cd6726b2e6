Imports Cyrinex.Expertis.Engine
Partial Class Seguimiento
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Requerido por el Diseñador de Windows Forms 
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)

        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)

    End Sub
    Friend WithEvents lblfwiNOrden As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiNOrden As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TvSeg As System.Windows.Forms.TreeView
    Friend WithEvents ImageSource As System.Windows.Forms.ImageList
    Friend WithEvents CTxtSeg As System.Windows.Forms.ContextMenu

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Seguimiento))
        Me.lblfwiNOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiNOrden = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TvSeg = New System.Windows.Forms.TreeView
        Me.CTxtSeg = New System.Windows.Forms.ContextMenu
        Me.ImageSource = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WLFrame1.SuspendLayout()
        Me.Panel1.suspendlayout()
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Cancel.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Ok.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Print.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Controls.Add(Me.WLFrame1)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(688, 409)
        Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Duplicate.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(696, 24)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(519, 42)
        '
        'lblfwiNOrden
        '
        Me.lblfwiNOrden.Location = New System.Drawing.Point(8, 16)
        Me.lblfwiNOrden.Name = "lblfwiNOrden"
        Me.lblfwiNOrden.Size = New System.Drawing.Size(58, 17)
        Me.lblfwiNOrden.TabIndex = 3
        Me.lblfwiNOrden.Text = "Nº Orden"
        Me.lblfwiNOrden.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fwiNOrden
        '
        Me.TryDataBinding(Me.fwiNOrden, New System.Windows.Forms.Binding("Text", Me, "NOrden"))
        Me.fwiNOrden.Enabled = False
        Me.fwiNOrden.Location = New System.Drawing.Point(80, 16)
        Me.fwiNOrden.Name = "fwiNOrden"
        Me.fwiNOrden.Size = New System.Drawing.Size(116, 21)
        Me.fwiNOrden.TabIndex = 4
        '
        'lblfwiArticulo
        '
        Me.lblfwiArticulo.Location = New System.Drawing.Point(216, 16)
        Me.lblfwiArticulo.Name = "lblfwiArticulo"
        Me.lblfwiArticulo.Size = New System.Drawing.Size(47, 17)
        Me.lblfwiArticulo.TabIndex = 5
        Me.lblfwiArticulo.Text = "Artículo"
        Me.lblfwiArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblcfwiArticulo
        '
        Me.TryDataBinding(Me.lblcfwiArticulo, New System.Windows.Forms.Binding("Text", Me, "DescArticulo"))
        Me.lblcfwiArticulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.lblcfwiArticulo.Location = New System.Drawing.Point(400, 16)
        Me.lblcfwiArticulo.Name = "lblcfwiArticulo"
        Me.lblcfwiArticulo.Size = New System.Drawing.Size(272, 21)
        Me.lblcfwiArticulo.TabIndex = 6
        '
        'fwiArticulo
        '
        Me.TryDataBinding(Me.fwiArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo"))
        Me.fwiArticulo.Enabled = False
        Me.fwiArticulo.Location = New System.Drawing.Point(272, 16)
        Me.fwiArticulo.Name = "fwiArticulo"
        Me.fwiArticulo.Size = New System.Drawing.Size(120, 21)
        Me.fwiArticulo.TabIndex = 3
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.lblfwiNOrden)
        Me.WLFrame1.Controls.Add(Me.fwiNOrden)
        Me.WLFrame1.Controls.Add(Me.lblfwiArticulo)
        Me.WLFrame1.Controls.Add(Me.lblcfwiArticulo)
        Me.WLFrame1.Controls.Add(Me.fwiArticulo)
        Me.WLFrame1.Dock = System.Windows.Forms.DockStyle.Top
        Me.WLFrame1.Location = New System.Drawing.Point(0, 0)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(688, 48)
        Me.WLFrame1.TabIndex = 6
        Me.WLFrame1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TvSeg)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(688, 361)
        Me.Panel1.TabIndex = 7
        '
        'TvSeg
        '
        Me.TvSeg.ContextMenu = Me.CTxtSeg
        Me.TvSeg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TvSeg.ImageList = Me.ImageSource
        Me.TvSeg.Location = New System.Drawing.Point(0, 0)
        Me.TvSeg.Name = "TvSeg"
        Me.TvSeg.Size = New System.Drawing.Size(688, 361)
        Me.TvSeg.TabIndex = 0
        '
        'ImageSource
        '
        Me.ImageSource.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageSource.ImageStream = CType(resources.GetObject("ImageSource.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageSource.TransparentColor = System.Drawing.Color.Transparent
        '
        'Seguimiento
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "OrdenFabricacion"
        Me.Name = "Seguimiento"
        Me.NavigationFields = "NOrden"
        Me.ViewName = "frmSeguimiento"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WLFrame1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)

    End Sub
End Class
