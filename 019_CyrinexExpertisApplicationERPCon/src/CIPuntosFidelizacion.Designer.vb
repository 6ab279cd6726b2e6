<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>  _
Partial Class CIPuntosFidelizacion
Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>  _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblTipoArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvTipoArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFamiliaArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvFamArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblSubFamiliaArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvSubFamArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblDescTipoArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblDescFamilia As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblDescSubFamilia As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIPuntosFidelizacion))
        Me.LblTipoArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvTipoArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescTipoArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblFamiliaArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFamArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescFamilia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblSubFamiliaArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvSubFamArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescSubFamilia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.ULblDescSubFamilia)
        Me.FilterPanel.Controls.Add(Me.ULblDescFamilia)
        Me.FilterPanel.Controls.Add(Me.ULblDescTipoArticulo)
        Me.FilterPanel.Controls.Add(Me.ULblDescArticulo)
        Me.FilterPanel.Controls.Add(Me.LblTipoArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvTipoArticulo)
        Me.FilterPanel.Controls.Add(Me.LblFamiliaArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvFamArticulo)
        Me.FilterPanel.Controls.Add(Me.LblSubFamiliaArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvSubFamArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 390)
        Me.FilterPanel.Size = New System.Drawing.Size(928, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(928, 390)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "Articulo"
        Me.Grid.KeyField = "IDArticulo"
        Me.Grid.Size = New System.Drawing.Size(928, 390)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCIPuntoFidelizacionTPV"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(391, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(928, 470)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(928, 470)
        '
        'LblTipoArticulo
        '
        Me.LblTipoArticulo.Location = New System.Drawing.Point(8, 48)
        Me.LblTipoArticulo.Name = "LblTipoArticulo"
        Me.LblTipoArticulo.Size = New System.Drawing.Size(31, 13)
        Me.LblTipoArticulo.TabIndex = 179
        Me.LblTipoArticulo.Tag = "IdRec=4456;"
        Me.LblTipoArticulo.Text = "Tipo"
        Me.LblTipoArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvTipoArticulo
        '
        Me.AdvTipoArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescTipo", Me.ULblDescTipoArticulo)})
        Me.AdvTipoArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoArticulo.EntityName = "TipoArticulo"
        Me.AdvTipoArticulo.Location = New System.Drawing.Point(64, 48)
        Me.AdvTipoArticulo.Name = "AdvTipoArticulo"
        Me.AdvTipoArticulo.SecondaryDataFields = "IDTipo"
        Me.AdvTipoArticulo.Size = New System.Drawing.Size(88, 23)
        Me.AdvTipoArticulo.TabIndex = 1
        '
        'ULblDescTipoArticulo
        '
        Me.ULblDescTipoArticulo.Location = New System.Drawing.Point(160, 48)
        Me.ULblDescTipoArticulo.Name = "ULblDescTipoArticulo"
        Me.ULblDescTipoArticulo.Size = New System.Drawing.Size(288, 23)
        Me.ULblDescTipoArticulo.TabIndex = 183
        '
        'LblFamiliaArticulo
        '
        Me.LblFamiliaArticulo.Location = New System.Drawing.Point(464, 24)
        Me.LblFamiliaArticulo.Name = "LblFamiliaArticulo"
        Me.LblFamiliaArticulo.Size = New System.Drawing.Size(47, 13)
        Me.LblFamiliaArticulo.TabIndex = 180
        Me.LblFamiliaArticulo.Tag = "IdRec=4454;"
        Me.LblFamiliaArticulo.Text = "Familia"
        Me.LblFamiliaArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvFamArticulo
        '
        Me.AdvFamArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescFamilia", Me.ULblDescFamilia)})
        Me.AdvFamArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamArticulo.EntityName = "Familia"
        Me.AdvFamArticulo.Location = New System.Drawing.Point(536, 24)
        Me.AdvFamArticulo.Name = "AdvFamArticulo"
        Me.AdvFamArticulo.SecondaryDataFields = "IDFamilia"
        Me.AdvFamArticulo.Size = New System.Drawing.Size(88, 23)
        Me.AdvFamArticulo.TabIndex = 2
        '
        'ULblDescFamilia
        '
        Me.ULblDescFamilia.Location = New System.Drawing.Point(632, 24)
        Me.ULblDescFamilia.Name = "ULblDescFamilia"
        Me.ULblDescFamilia.Size = New System.Drawing.Size(288, 23)
        Me.ULblDescFamilia.TabIndex = 184
        '
        'LblSubFamiliaArticulo
        '
        Me.LblSubFamiliaArticulo.Location = New System.Drawing.Point(464, 48)
        Me.LblSubFamiliaArticulo.Name = "LblSubFamiliaArticulo"
        Me.LblSubFamiliaArticulo.Size = New System.Drawing.Size(67, 13)
        Me.LblSubFamiliaArticulo.TabIndex = 181
        Me.LblSubFamiliaArticulo.Tag = "IdRec=4452;"
        Me.LblSubFamiliaArticulo.Text = "Subfamilia"
        Me.LblSubFamiliaArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvSubFamArticulo
        '
        Me.AdvSubFamArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescSubFamilia", Me.ULblDescSubFamilia)})
        Me.AdvSubFamArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvSubFamArticulo.EntityName = "Subfamilia"
        Me.AdvSubFamArticulo.Location = New System.Drawing.Point(536, 48)
        Me.AdvSubFamArticulo.Name = "AdvSubFamArticulo"
        Me.AdvSubFamArticulo.SecondaryDataFields = "IDSubfamilia"
        Me.AdvSubFamArticulo.Size = New System.Drawing.Size(88, 23)
        Me.AdvSubFamArticulo.TabIndex = 3
        '
        'ULblDescSubFamilia
        '
        Me.ULblDescSubFamilia.Location = New System.Drawing.Point(632, 48)
        Me.ULblDescSubFamilia.Name = "ULblDescSubFamilia"
        Me.ULblDescSubFamilia.Size = New System.Drawing.Size(288, 23)
        Me.ULblDescSubFamilia.TabIndex = 185
        '
        'AdvArticulo
        '
        Me.AdvArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.ULblDescArticulo)})
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(64, 24)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(88, 23)
        Me.AdvArticulo.TabIndex = 0
        '
        'ULblDescArticulo
        '
        Me.ULblDescArticulo.Location = New System.Drawing.Point(160, 24)
        Me.ULblDescArticulo.Name = "ULblDescArticulo"
        Me.ULblDescArticulo.Size = New System.Drawing.Size(288, 23)
        Me.ULblDescArticulo.TabIndex = 182
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(8, 24)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 175
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CIPuntosFidelizacion
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(936, 558)
        Me.EntityName = "Articulo"
        Me.KeyField = "IDArticulo"
        Me.Name = "CIPuntosFidelizacion"
        Me.Text = "CIPuntosFidelizacion"
        Me.UseCheck = True
        Me.ViewName = "vCIPuntoFidelizacionTPV"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
