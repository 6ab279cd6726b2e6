<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIConsultaTarifa
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIConsultaTarifa))
        Me.LblArticuloDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblArticuloHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticuloDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvArticuloHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescTipo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescFamilia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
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
        Me.FilterPanel.Controls.Add(Me.ULblDescFamilia)
        Me.FilterPanel.Controls.Add(Me.ULblDescTipo)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
        Me.FilterPanel.Controls.Add(Me.AdvArticuloHasta)
        Me.FilterPanel.Controls.Add(Me.AdvArticuloDesde)
        Me.FilterPanel.Controls.Add(Me.LblFamilia)
        Me.FilterPanel.Controls.Add(Me.LblTipo)
        Me.FilterPanel.Controls.Add(Me.LblArticuloHasta)
        Me.FilterPanel.Controls.Add(Me.LblArticuloDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 326)
        Me.FilterPanel.Size = New System.Drawing.Size(805, 86)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(805, 326)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "TarifaArticulo"
        Me.Grid.KeyField = "IDArticulo"
        Me.Grid.Size = New System.Drawing.Size(805, 326)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCIConsultaTarifa"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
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
        Me.MainPanel.Size = New System.Drawing.Size(805, 412)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(805, 412)
        '
        'LblArticuloDesde
        '
        Me.LblArticuloDesde.Location = New System.Drawing.Point(8, 27)
        Me.LblArticuloDesde.Name = "LblArticuloDesde"
        Me.LblArticuloDesde.Size = New System.Drawing.Size(90, 13)
        Me.LblArticuloDesde.TabIndex = 0
        Me.LblArticuloDesde.Text = "Artículo Desde"
        '
        'LblArticuloHasta
        '
        Me.LblArticuloHasta.Location = New System.Drawing.Point(8, 61)
        Me.LblArticuloHasta.Name = "LblArticuloHasta"
        Me.LblArticuloHasta.Size = New System.Drawing.Size(86, 13)
        Me.LblArticuloHasta.TabIndex = 1
        Me.LblArticuloHasta.Text = "Artículo Hasta"
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(274, 27)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(31, 13)
        Me.LblTipo.TabIndex = 2
        Me.LblTipo.Text = "Tipo"
        '
        'LblFamilia
        '
        Me.LblFamilia.Location = New System.Drawing.Point(274, 61)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(47, 13)
        Me.LblFamilia.TabIndex = 3
        Me.LblFamilia.Text = "Familia"
        '
        'AdvArticuloDesde
        '
        Me.AdvArticuloDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticuloDesde.EntityName = "Articulo"
        Me.AdvArticuloDesde.Location = New System.Drawing.Point(104, 22)
        Me.AdvArticuloDesde.Name = "AdvArticuloDesde"
        Me.AdvArticuloDesde.SecondaryDataFields = "IDArticulo"
        Me.AdvArticuloDesde.Size = New System.Drawing.Size(100, 23)
        Me.AdvArticuloDesde.TabIndex = 0
        '
        'AdvArticuloHasta
        '
        Me.AdvArticuloHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticuloHasta.EntityName = "Articulo"
        Me.AdvArticuloHasta.Location = New System.Drawing.Point(104, 56)
        Me.AdvArticuloHasta.Name = "AdvArticuloHasta"
        Me.AdvArticuloHasta.SecondaryDataFields = "IDArticulo"
        Me.AdvArticuloHasta.Size = New System.Drawing.Size(100, 23)
        Me.AdvArticuloHasta.TabIndex = 1
        '
        'AdvTipo
        '
        Me.AdvTipo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescTipo", Me.ULblDescTipo)})
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(362, 22)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTIpo"
        Me.AdvTipo.Size = New System.Drawing.Size(100, 23)
        Me.AdvTipo.TabIndex = 2
        '
        'ULblDescTipo
        '
        Me.ULblDescTipo.Location = New System.Drawing.Point(478, 22)
        Me.ULblDescTipo.Name = "ULblDescTipo"
        Me.ULblDescTipo.Size = New System.Drawing.Size(319, 23)
        Me.ULblDescTipo.TabIndex = 8
        '
        'AdvFamilia
        '
        Me.AdvFamilia.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescFamilia", Me.ULblDescFamilia)})
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(362, 56)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(100, 23)
        Me.AdvFamilia.TabIndex = 3
        '
        'ULblDescFamilia
        '
        Me.ULblDescFamilia.Location = New System.Drawing.Point(480, 56)
        Me.ULblDescFamilia.Name = "ULblDescFamilia"
        Me.ULblDescFamilia.Size = New System.Drawing.Size(319, 23)
        Me.ULblDescFamilia.TabIndex = 9
        '
        'CIConsultaTarifa
        '
        Me.AllowUpdate = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(813, 500)
        Me.EntityName = "TarifaArticulo"
        Me.KeyField = "IDArticulo"
        Me.Name = "CIConsultaTarifa"
        Me.Text = "CIConsultaTarifa"
        Me.UseCheck = True
        Me.ViewName = "vCIConsultaTarifa"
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
    Friend WithEvents LblArticuloDesde As Cyrinex.Expertis.Engine.UI.label
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvArticuloHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvArticuloDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFamilia As Cyrinex.Expertis.Engine.UI.label
    Friend WithEvents LblTipo As Cyrinex.Expertis.Engine.UI.label
    Friend WithEvents LblArticuloHasta As Cyrinex.Expertis.Engine.UI.label
    Friend WithEvents ULblDescFamilia As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblDescTipo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
End Class
