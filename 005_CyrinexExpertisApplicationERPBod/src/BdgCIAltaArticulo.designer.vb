<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIAltaArticulo
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbCorrecto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbExiste_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIAltaArticulo))
        Me.PnlAnada = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ULblDescAnada = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCodifAnada = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCodifAnada = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblAnada = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvAnada = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCorrecto = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbCorrecto = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CmbExiste = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblExiste = New Cyrinex.Expertis.Engine.UI.Label
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.PnlAnada.SuspendLayout()
        CType(Me.CmbCorrecto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbExiste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.CmbExiste)
        Me.FilterPanel.Controls.Add(Me.LblExiste)
        Me.FilterPanel.Controls.Add(Me.CmbCorrecto)
        Me.FilterPanel.Controls.Add(Me.LblCorrecto)
        Me.FilterPanel.Controls.Add(Me.AdvSubFamilia)
        Me.FilterPanel.Controls.Add(Me.LblSubFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.LblFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
        Me.FilterPanel.Controls.Add(Me.LblTipo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvAnada)
        Me.FilterPanel.Controls.Add(Me.LblAnada)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 323)
        Me.FilterPanel.Size = New System.Drawing.Size(699, 113)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.PnlAnada)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(699, 323)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.PnlAnada, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.ImageList = Me.ImgList
        Me.Grid.KeyField = "Orden"
        Me.Grid.Location = New System.Drawing.Point(0, 38)
        Me.Grid.Size = New System.Drawing.Size(699, 285)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = ""
        '
        'UiCommandManager1
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(699, 436)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(699, 436)
        '
        'PnlAnada
        '
        Me.PnlAnada.Controls.Add(Me.ULblDescAnada)
        Me.PnlAnada.Controls.Add(Me.AdvCodifAnada)
        Me.PnlAnada.Controls.Add(Me.LblCodifAnada)
        Me.PnlAnada.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlAnada.Location = New System.Drawing.Point(0, 0)
        Me.PnlAnada.Name = "PnlAnada"
        Me.PnlAnada.Size = New System.Drawing.Size(699, 38)
        Me.PnlAnada.TabIndex = 1
        '
        'ULblDescAnada
        '
        Me.ULblDescAnada.Location = New System.Drawing.Point(224, 7)
        Me.ULblDescAnada.Name = "ULblDescAnada"
        Me.ULblDescAnada.Size = New System.Drawing.Size(342, 23)
        Me.ULblDescAnada.TabIndex = 2
        '
        'AdvCodifAnada
        '
        Me.AdvCodifAnada.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescAnada", Me.ULblDescAnada)})
        Me.AdvCodifAnada.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCodifAnada.EntityName = "BdgAnada"
        Me.AdvCodifAnada.Location = New System.Drawing.Point(104, 7)
        Me.AdvCodifAnada.Name = "AdvCodifAnada"
        Me.AdvCodifAnada.SecondaryDataFields = "IDAnada"
        Me.AdvCodifAnada.Size = New System.Drawing.Size(114, 23)
        Me.AdvCodifAnada.TabIndex = 1
        '
        'LblCodifAnada
        '
        Me.LblCodifAnada.Location = New System.Drawing.Point(8, 12)
        Me.LblCodifAnada.Name = "LblCodifAnada"
        Me.LblCodifAnada.Size = New System.Drawing.Size(90, 13)
        Me.LblCodifAnada.TabIndex = 0
        Me.LblCodifAnada.Text = "Añada Destino"
        '
        'LblAnada
        '
        Me.LblAnada.Location = New System.Drawing.Point(8, 30)
        Me.LblAnada.Name = "LblAnada"
        Me.LblAnada.Size = New System.Drawing.Size(43, 13)
        Me.LblAnada.TabIndex = 0
        Me.LblAnada.Text = "Añada"
        '
        'AdvAnada
        '
        Me.AdvAnada.DisabledBackColor = System.Drawing.Color.White
        Me.AdvAnada.EntityName = "BdgAnada"
        Me.AdvAnada.Location = New System.Drawing.Point(70, 25)
        Me.AdvAnada.Name = "AdvAnada"
        Me.AdvAnada.SecondaryDataFields = "IDAnada"
        Me.AdvAnada.Size = New System.Drawing.Size(114, 23)
        Me.AdvAnada.TabIndex = 0
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(70, 51)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(114, 23)
        Me.AdvArticulo.TabIndex = 1
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(8, 56)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 2
        Me.LblArticulo.Text = "Artículo"
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(298, 25)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(114, 23)
        Me.AdvTipo.TabIndex = 2
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(215, 30)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(31, 13)
        Me.LblTipo.TabIndex = 4
        Me.LblTipo.Text = "Tipo"
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(298, 51)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(114, 23)
        Me.AdvFamilia.TabIndex = 3
        '
        'LblFamilia
        '
        Me.LblFamilia.Location = New System.Drawing.Point(215, 56)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.LblFamilia.TabIndex = 6
        Me.LblFamilia.Text = "Familia"
        '
        'AdvSubFamilia
        '
        Me.AdvSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvSubFamilia.EntityName = "SubFamilia"
        Me.AdvSubFamilia.Location = New System.Drawing.Point(298, 79)
        Me.AdvSubFamilia.Name = "AdvSubFamilia"
        Me.AdvSubFamilia.SecondaryDataFields = "IDSubFamilia"
        Me.AdvSubFamilia.Size = New System.Drawing.Size(114, 23)
        Me.AdvSubFamilia.TabIndex = 4
        '
        'LblSubFamilia
        '
        Me.LblSubFamilia.Location = New System.Drawing.Point(215, 84)
        Me.LblSubFamilia.Name = "LblSubFamilia"
        Me.LblSubFamilia.Size = New System.Drawing.Size(76, 13)
        Me.LblSubFamilia.TabIndex = 8
        Me.LblSubFamilia.Text = "Sub. Familia"
        '
        'LblCorrecto
        '
        Me.LblCorrecto.Location = New System.Drawing.Point(432, 30)
        Me.LblCorrecto.Name = "LblCorrecto"
        Me.LblCorrecto.Size = New System.Drawing.Size(57, 13)
        Me.LblCorrecto.TabIndex = 9
        Me.LblCorrecto.Text = "Correcto"
        '
        'CmbCorrecto
        '
        Me.CmbCorrecto.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbCorrecto_DesignTimeLayout.LayoutString = resources.GetString("CmbCorrecto_DesignTimeLayout.LayoutString")
        Me.CmbCorrecto.DesignTimeLayout = CmbCorrecto_DesignTimeLayout
        Me.CmbCorrecto.DisabledBackColor = System.Drawing.Color.White
        Me.CmbCorrecto.DisplayMember = "Text"
        Me.CmbCorrecto.Location = New System.Drawing.Point(513, 26)
        Me.CmbCorrecto.Name = "CmbCorrecto"
        Me.CmbCorrecto.SelectedIndex = -1
        Me.CmbCorrecto.SelectedItem = Nothing
        Me.CmbCorrecto.Size = New System.Drawing.Size(100, 21)
        Me.CmbCorrecto.TabIndex = 5
        Me.CmbCorrecto.ValueMember = "Value"
        '
        'CmbExiste
        '
        Me.CmbExiste.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbExiste_DesignTimeLayout.LayoutString = resources.GetString("CmbExiste_DesignTimeLayout.LayoutString")
        Me.CmbExiste.DesignTimeLayout = CmbExiste_DesignTimeLayout
        Me.CmbExiste.DisabledBackColor = System.Drawing.Color.White
        Me.CmbExiste.DisplayMember = "Text"
        Me.CmbExiste.Location = New System.Drawing.Point(513, 52)
        Me.CmbExiste.Name = "CmbExiste"
        Me.CmbExiste.SelectedIndex = -1
        Me.CmbExiste.SelectedItem = Nothing
        Me.CmbExiste.Size = New System.Drawing.Size(100, 21)
        Me.CmbExiste.TabIndex = 6
        Me.CmbExiste.ValueMember = "Value"
        '
        'LblExiste
        '
        Me.LblExiste.Location = New System.Drawing.Point(432, 56)
        Me.LblExiste.Name = "LblExiste"
        Me.LblExiste.Size = New System.Drawing.Size(41, 13)
        Me.LblExiste.TabIndex = 11
        Me.LblExiste.Text = "Existe"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "error.ico")
        '
        'BdgCIAltaArticulo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 524)
        Me.EntityName = ""
        Me.KeyField = "Orden"
        Me.Name = "BdgCIAltaArticulo"
        Me.UseCheck = True
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.PnlAnada.ResumeLayout(False)
        Me.PnlAnada.PerformLayout()
        CType(Me.CmbCorrecto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbExiste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AdvAnada As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblAnada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PnlAnada As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ULblDescAnada As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvCodifAnada As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCodifAnada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbExiste As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblExiste As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbCorrecto As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblCorrecto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
End Class
