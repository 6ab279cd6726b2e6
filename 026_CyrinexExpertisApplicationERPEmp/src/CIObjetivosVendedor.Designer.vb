<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIObjetivosVendedor
    Inherits Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxAños_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIObjetivosVendedor))
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxAños = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.CTxtOptions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CTxtItmCrearObjetivos = New System.Windows.Forms.ToolStripMenuItem
        Me.CTxtItmCopiarObjetivos = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.CTxtItmRepartirObjetivos = New System.Windows.Forms.ToolStripMenuItem
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxAños, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CTxtOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblAño)
        Me.FilterPanel.Controls.Add(Me.cbxAños)
        Me.FilterPanel.Controls.Add(Me.lblOperario)
        Me.FilterPanel.Controls.Add(Me.AdvIDOperario)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 214)
        Me.FilterPanel.Size = New System.Drawing.Size(539, 58)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(539, 214)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.Size = New System.Drawing.Size(539, 214)
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(203, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(539, 272)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(539, 272)
        '
        'lblOperario
        '
        Me.lblOperario.Location = New System.Drawing.Point(9, 28)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(62, 13)
        Me.lblOperario.TabIndex = 14
        Me.lblOperario.Text = "Vendedor"
        '
        'AdvIDOperario
        '
        Me.AdvIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOperario.EntityName = "Operario"
        Me.AdvIDOperario.Location = New System.Drawing.Point(78, 23)
        Me.AdvIDOperario.Name = "AdvIDOperario"
        Me.AdvIDOperario.PrimaryDataFields = "IDOperario"
        Me.AdvIDOperario.SecondaryDataFields = "IDOperario"
        Me.AdvIDOperario.Size = New System.Drawing.Size(115, 23)
        Me.AdvIDOperario.TabIndex = 13
        Me.AdvIDOperario.ViewName = "tbMaestroOperario"
        '
        'cbxAños
        '
        Me.cbxAños.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxAños_DesignTimeLayout.LayoutString = resources.GetString("cbxAños_DesignTimeLayout.LayoutString")
        Me.cbxAños.DesignTimeLayout = cbxAños_DesignTimeLayout
        Me.cbxAños.DisabledBackColor = System.Drawing.Color.White
        Me.cbxAños.DisplayMember = "Año"
        Me.cbxAños.Location = New System.Drawing.Point(431, 26)
        Me.cbxAños.MaxLength = 4
        Me.cbxAños.Name = "cbxAños"
        Me.cbxAños.SelectedIndex = -1
        Me.cbxAños.SelectedItem = Nothing
        Me.cbxAños.Size = New System.Drawing.Size(100, 21)
        Me.cbxAños.TabIndex = 15
        Me.cbxAños.ValueMember = "Año"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(396, 30)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 16
        Me.lblAño.Text = "Año"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "media_play_green.ico")
        '
        'CTxtOptions
        '
        Me.CTxtOptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CTxtItmCrearObjetivos, Me.CTxtItmCopiarObjetivos, Me.ToolStripMenuItem1, Me.CTxtItmRepartirObjetivos})
        Me.CTxtOptions.Name = "CTxtOptions"
        Me.CTxtOptions.Size = New System.Drawing.Size(245, 76)
        '
        'CTxtItmCrearObjetivos
        '
        Me.CTxtItmCrearObjetivos.Image = CType(resources.GetObject("CTxtItmCrearObjetivos.Image"), System.Drawing.Image)
        Me.CTxtItmCrearObjetivos.Name = "CTxtItmCrearObjetivos"
        Me.CTxtItmCrearObjetivos.Size = New System.Drawing.Size(244, 22)
        Me.CTxtItmCrearObjetivos.Text = "Crear Objetivos para Este año"
        '
        'CTxtItmCopiarObjetivos
        '
        Me.CTxtItmCopiarObjetivos.Image = CType(resources.GetObject("CTxtItmCopiarObjetivos.Image"), System.Drawing.Image)
        Me.CTxtItmCopiarObjetivos.Name = "CTxtItmCopiarObjetivos"
        Me.CTxtItmCopiarObjetivos.Size = New System.Drawing.Size(244, 22)
        Me.CTxtItmCopiarObjetivos.Text = "Copiar Objetivos de Año Anterior"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(241, 6)
        '
        'CTxtItmRepartirObjetivos
        '
        Me.CTxtItmRepartirObjetivos.Image = CType(resources.GetObject("CTxtItmRepartirObjetivos.Image"), System.Drawing.Image)
        Me.CTxtItmRepartirObjetivos.Name = "CTxtItmRepartirObjetivos"
        Me.CTxtItmRepartirObjetivos.Size = New System.Drawing.Size(244, 22)
        Me.CTxtItmRepartirObjetivos.Text = "Repartir Objetivos"
        '
        'CIObjetivosVendedor
        '
        Me.AllowDynamicFilter = False
        Me.ClientSize = New System.Drawing.Size(547, 360)
        Me.Name = "CIObjetivosVendedor"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxAños, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CTxtOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxAños As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents CTxtOptions As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CTxtItmCrearObjetivos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CTxtItmCopiarObjetivos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CTxtItmRepartirObjetivos As System.Windows.Forms.ToolStripMenuItem
End Class
