Partial Class CIPuntoPedido
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipoArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDiferencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDiferenciaSS As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFabComp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents NtbDiferencia As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbDiferenciaSS As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents CmbFabComp As Cyrinex.Expertis.Engine.UI.ComboBox

    'Requerido por el Diseñador de Windows Forms
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIPuntoPedido))
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTipoArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDiferencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDiferenciaSS = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFabComp = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.NtbDiferencia = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbDiferenciaSS = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.CmbFabComp = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbFabComp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.CmbFabComp)
        Me.FilterPanel.Controls.Add(Me.NtbDiferenciaSS)
        Me.FilterPanel.Controls.Add(Me.NtbDiferencia)
        Me.FilterPanel.Controls.Add(Me.AdvSubFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvAlmacen)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.LblFabComp)
        Me.FilterPanel.Controls.Add(Me.LblDiferenciaSS)
        Me.FilterPanel.Controls.Add(Me.LblDiferencia)
        Me.FilterPanel.Controls.Add(Me.LblSubFamilia)
        Me.FilterPanel.Controls.Add(Me.LblFamilia)
        Me.FilterPanel.Controls.Add(Me.LblAlmacen)
        Me.FilterPanel.Controls.Add(Me.LblTipoArticulo)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 325)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 96)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 325)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDMarca"
        Me.Grid.RequeryManually = True
        Me.Grid.Size = New System.Drawing.Size(688, 325)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = ""
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(8, 16)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 0
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTipoArticulo
        '
        Me.LblTipoArticulo.Location = New System.Drawing.Point(8, 40)
        Me.LblTipoArticulo.Name = "LblTipoArticulo"
        Me.LblTipoArticulo.Size = New System.Drawing.Size(56, 13)
        Me.LblTipoArticulo.TabIndex = 1
        Me.LblTipoArticulo.Text = "Tipo Art."
        Me.LblTipoArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblAlmacen
        '
        Me.LblAlmacen.Location = New System.Drawing.Point(208, 64)
        Me.LblAlmacen.Name = "LblAlmacen"
        Me.LblAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.LblAlmacen.TabIndex = 2
        Me.LblAlmacen.Text = "Almacén"
        Me.LblAlmacen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFamilia
        '
        Me.LblFamilia.Location = New System.Drawing.Point(8, 64)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.LblFamilia.TabIndex = 3
        Me.LblFamilia.Text = "Familia"
        Me.LblFamilia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSubFamilia
        '
        Me.LblSubFamilia.Location = New System.Drawing.Point(208, 16)
        Me.LblSubFamilia.Name = "LblSubFamilia"
        Me.LblSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.LblSubFamilia.TabIndex = 4
        Me.LblSubFamilia.Text = "SubFamilia"
        Me.LblSubFamilia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDiferencia
        '
        Me.LblDiferencia.Location = New System.Drawing.Point(480, 16)
        Me.LblDiferencia.Name = "LblDiferencia"
        Me.LblDiferencia.Size = New System.Drawing.Size(78, 13)
        Me.LblDiferencia.TabIndex = 5
        Me.LblDiferencia.Text = "Diferencia <"
        Me.LblDiferencia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDiferenciaSS
        '
        Me.LblDiferenciaSS.Location = New System.Drawing.Point(480, 40)
        Me.LblDiferenciaSS.Name = "LblDiferenciaSS"
        Me.LblDiferenciaSS.Size = New System.Drawing.Size(94, 13)
        Me.LblDiferenciaSS.TabIndex = 6
        Me.LblDiferenciaSS.Text = "DiferenciaSS <"
        Me.LblDiferenciaSS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFabComp
        '
        Me.LblFabComp.Location = New System.Drawing.Point(480, 64)
        Me.LblFabComp.Name = "LblFabComp"
        Me.LblFabComp.Size = New System.Drawing.Size(81, 13)
        Me.LblFabComp.TabIndex = 7
        Me.LblFabComp.Text = "Fab. - Comp."
        Me.LblFabComp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.DisplayField = "IDArticulo"
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(72, 16)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(96, 23)
        Me.AdvArticulo.TabIndex = 0
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.DisplayField = "IDTipo"
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(72, 40)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(96, 23)
        Me.AdvTipo.TabIndex = 1
        Me.AdvTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'AdvAlmacen
        '
        Me.AdvAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.AdvAlmacen.DisplayField = "IDAlmacen"
        Me.AdvAlmacen.EntityName = "Almacen"
        Me.AdvAlmacen.Location = New System.Drawing.Point(288, 64)
        Me.AdvAlmacen.Name = "AdvAlmacen"
        Me.AdvAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.AdvAlmacen.Size = New System.Drawing.Size(96, 23)
        Me.AdvAlmacen.TabIndex = 4
        Me.AdvAlmacen.ViewName = "tbMaestroAlmacen"
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.DisplayField = "IDFamilia"
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(72, 64)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(96, 23)
        Me.AdvFamilia.TabIndex = 2
        Me.AdvFamilia.ViewName = "tbMaestroFamilia"
        '
        'AdvSubFamilia
        '
        Me.AdvSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvSubFamilia.DisplayField = "IDSubfamilia"
        Me.AdvSubFamilia.EntityName = "Subfamilia"
        Me.AdvSubFamilia.Location = New System.Drawing.Point(288, 16)
        Me.AdvSubFamilia.Name = "AdvSubFamilia"
        Me.AdvSubFamilia.SecondaryDataFields = "IDSubfamilia"
        Me.AdvSubFamilia.Size = New System.Drawing.Size(96, 23)
        Me.AdvSubFamilia.TabIndex = 3
        Me.AdvSubFamilia.ViewName = "tbMaestroSubfamilia"
        '
        'NtbDiferencia
        '
        Me.NtbDiferencia.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDiferencia.Location = New System.Drawing.Point(584, 16)
        Me.NtbDiferencia.Name = "NtbDiferencia"
        Me.NtbDiferencia.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbDiferencia.Size = New System.Drawing.Size(96, 21)
        Me.NtbDiferencia.TabIndex = 5
        '
        'NtbDiferenciaSS
        '
        Me.NtbDiferenciaSS.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDiferenciaSS.Location = New System.Drawing.Point(584, 40)
        Me.NtbDiferenciaSS.Name = "NtbDiferenciaSS"
        Me.NtbDiferenciaSS.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbDiferenciaSS.Size = New System.Drawing.Size(96, 21)
        Me.NtbDiferenciaSS.TabIndex = 6
        '
        'CmbFabComp
        '
        Me.CmbFabComp.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout2.LayoutString = resources.GetString("CmbFabComp_DesignTimeLayout.LayoutString")
        Me.CmbFabComp.DesignTimeLayout = GridEXLayout2
        Me.CmbFabComp.DisabledBackColor = System.Drawing.Color.White
        Me.CmbFabComp.DisplayMember = "Text"
        Me.CmbFabComp.Location = New System.Drawing.Point(584, 64)
        Me.CmbFabComp.Name = "CmbFabComp"
        Me.CmbFabComp.SelectedIndex = -1
        Me.CmbFabComp.SelectedItem = Nothing
        Me.CmbFabComp.Size = New System.Drawing.Size(96, 21)
        Me.CmbFabComp.TabIndex = 7
        Me.CmbFabComp.ValueMember = "Value"
        '
        'CIPuntoPedido
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = ""
        Me.KeyField = "IDMarca"
        Me.Name = "CIPuntoPedido"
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
        CType(Me.CmbFabComp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
