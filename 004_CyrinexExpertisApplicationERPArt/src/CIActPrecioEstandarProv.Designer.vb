<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIActPrecioEstandarProv
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents FwiIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDProveedor As Cyrinex.Expertis.Engine.UI.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblQHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblQDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtValor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents cbOperacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblValor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlOperaciones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtQDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtQHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbOperacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIActPrecioEstandarProv))
        Me.lblQHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblQDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtValor = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cbOperacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblValor = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtQDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtQHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.pnlOperaciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbOperacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOperaciones.suspendlayout()
        Me.pnlBottom.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.txtQHasta)
        Me.FilterPanel.Controls.Add(Me.txtQDesde)
        Me.FilterPanel.Controls.Add(Me.lblQHasta)
        Me.FilterPanel.Controls.Add(Me.lblQDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDProveedor)
        Me.FilterPanel.Controls.Add(Me.FwiIDProveedor)
        Me.FilterPanel.Controls.Add(Me.lblIdSubFamilia)
        Me.FilterPanel.Controls.Add(Me.advIdSubFamilia)
        Me.FilterPanel.Controls.Add(Me.lblIdFamilia)
        Me.FilterPanel.Controls.Add(Me.advIdFamilia)
        Me.FilterPanel.Controls.Add(Me.lblIdTipo)
        Me.FilterPanel.Controls.Add(Me.advIdTipo)
        Me.FilterPanel.Controls.Add(Me.lblIdArticulo)
        Me.FilterPanel.Controls.Add(Me.advIdArticulo)
        Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FilterPanel.Location = New System.Drawing.Point(0, 0)
        Me.FilterPanel.Size = New System.Drawing.Size(448, 128)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlBottom)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(848, 365)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlBottom, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Nuevo Precio", Cyrinex.Expertis.Engine.UI.CheckFieldType.Fix, "")})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "ArticuloProveedorLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "id"
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(848, 237)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vFrmCIActualizarPrecioProveedor"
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
        Me.MainPanel.Size = New System.Drawing.Size(848, 365)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(848, 365)
        '
        'lblQHasta
        '
        Me.lblQHasta.Location = New System.Drawing.Point(360, 48)
        Me.lblQHasta.Name = "lblQHasta"
        Me.lblQHasta.Size = New System.Drawing.Size(12, 13)
        Me.lblQHasta.TabIndex = 0
        Me.lblQHasta.Text = "-"
        '
        'lblQDesde
        '
        Me.lblQDesde.Location = New System.Drawing.Point(224, 48)
        Me.lblQDesde.Name = "lblQDesde"
        Me.lblQDesde.Size = New System.Drawing.Size(58, 13)
        Me.lblQDesde.TabIndex = 7
        Me.lblQDesde.Text = "Cantidad"
        '
        'FwiIDProveedor
        '
        Me.FwiIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDProveedor.EntityName = "Proveedor"
        Me.FwiIDProveedor.Location = New System.Drawing.Point(304, 24)
        Me.FwiIDProveedor.Name = "FwiIDProveedor"
        Me.FwiIDProveedor.PrimaryDataFields = "IDProveedor"
        Me.FwiIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.FwiIDProveedor.Size = New System.Drawing.Size(120, 23)
        Me.FwiIDProveedor.TabIndex = 1
        Me.FwiIDProveedor.ViewName = "tbMaestroProveedor"
        '
        'lblFwiIDProveedor
        '
        Me.lblFwiIDProveedor.Location = New System.Drawing.Point(224, 24)
        Me.lblFwiIDProveedor.Name = "lblFwiIDProveedor"
        Me.lblFwiIDProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblFwiIDProveedor.TabIndex = 8
        Me.lblFwiIDProveedor.Text = "Proveedor"
        '
        'advIdSubFamilia
        '
        Me.advIdSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIdSubFamilia.EntityName = "Subfamilia"
        Me.advIdSubFamilia.Location = New System.Drawing.Point(96, 96)
        Me.advIdSubFamilia.Name = "advIdSubFamilia"
        Me.advIdSubFamilia.PrimaryDataFields = "IDSubfamilia"
        Me.advIdSubFamilia.SecondaryDataFields = "IDSubfamilia"
        Me.advIdSubFamilia.Size = New System.Drawing.Size(100, 23)
        Me.advIdSubFamilia.TabIndex = 4
        Me.advIdSubFamilia.ViewName = "tbMaestroSubfamilia"
        '
        'lblIdSubFamilia
        '
        Me.lblIdSubFamilia.Location = New System.Drawing.Point(24, 96)
        Me.lblIdSubFamilia.Name = "lblIdSubFamilia"
        Me.lblIdSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.lblIdSubFamilia.TabIndex = 10
        Me.lblIdSubFamilia.Tag = "IdRec=4452;"
        Me.lblIdSubFamilia.Text = "SubFamilia"
        '
        'advIdFamilia
        '
        Me.advIdFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIdFamilia.EntityName = "Familia"
        Me.advIdFamilia.Location = New System.Drawing.Point(96, 72)
        Me.advIdFamilia.Name = "advIdFamilia"
        Me.advIdFamilia.PrimaryDataFields = "IDFamilia"
        Me.advIdFamilia.SecondaryDataFields = "IDFamilia"
        Me.advIdFamilia.Size = New System.Drawing.Size(100, 23)
        Me.advIdFamilia.TabIndex = 3
        Me.advIdFamilia.ViewName = "tbMaestroFamilia"
        '
        'lblIdFamilia
        '
        Me.lblIdFamilia.Location = New System.Drawing.Point(24, 72)
        Me.lblIdFamilia.Name = "lblIdFamilia"
        Me.lblIdFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblIdFamilia.TabIndex = 12
        Me.lblIdFamilia.Tag = "IdRec=4454;"
        Me.lblIdFamilia.Text = "Familia"
        '
        'advIdTipo
        '
        Me.advIdTipo.DisabledBackColor = System.Drawing.Color.White
        Me.advIdTipo.EntityName = "TipoArticulo"
        Me.advIdTipo.Location = New System.Drawing.Point(96, 48)
        Me.advIdTipo.Name = "advIdTipo"
        Me.advIdTipo.PrimaryDataFields = "IDTipo"
        Me.advIdTipo.SecondaryDataFields = "IDTipo"
        Me.advIdTipo.Size = New System.Drawing.Size(100, 23)
        Me.advIdTipo.TabIndex = 2
        Me.advIdTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'lblIdTipo
        '
        Me.lblIdTipo.Location = New System.Drawing.Point(24, 48)
        Me.lblIdTipo.Name = "lblIdTipo"
        Me.lblIdTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblIdTipo.TabIndex = 14
        Me.lblIdTipo.Tag = "IdRec=4456;"
        Me.lblIdTipo.Text = "Tipo"
        '
        'advIdArticulo
        '
        Me.advIdArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIdArticulo.EntityName = "Articulo"
        Me.advIdArticulo.Location = New System.Drawing.Point(96, 24)
        Me.advIdArticulo.Name = "advIdArticulo"
        Me.advIdArticulo.PrimaryDataFields = "IdArticulo"
        Me.advIdArticulo.SecondaryDataFields = "IdArticulo"
        Me.advIdArticulo.Size = New System.Drawing.Size(100, 23)
        Me.advIdArticulo.TabIndex = 0
        Me.advIdArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblIdArticulo
        '
        Me.lblIdArticulo.Location = New System.Drawing.Point(24, 24)
        Me.lblIdArticulo.Name = "lblIdArticulo"
        Me.lblIdArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblIdArticulo.TabIndex = 16
        Me.lblIdArticulo.Text = "Artículo"
        '
        'txtValor
        '
        Me.txtValor.DisabledBackColor = System.Drawing.Color.White
        Me.txtValor.Location = New System.Drawing.Point(88, 48)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(90, 21)
        Me.txtValor.TabIndex = 9
        Me.txtValor.Visible = False
        '
        'cbOperacion
        '
        cbOperacion_DesignTimeLayout.LayoutString = resources.GetString("cbOperacion_DesignTimeLayout.LayoutString")
        Me.cbOperacion.DesignTimeLayout = cbOperacion_DesignTimeLayout
        Me.cbOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.cbOperacion.Location = New System.Drawing.Point(88, 24)
        Me.cbOperacion.Name = "cbOperacion"
        Me.cbOperacion.SelectedIndex = -1
        Me.cbOperacion.SelectedItem = Nothing
        Me.cbOperacion.Size = New System.Drawing.Size(288, 21)
        Me.cbOperacion.TabIndex = 7
        '
        'lblOperacion
        '
        Me.lblOperacion.Location = New System.Drawing.Point(16, 24)
        Me.lblOperacion.Name = "lblOperacion"
        Me.lblOperacion.Size = New System.Drawing.Size(65, 13)
        Me.lblOperacion.TabIndex = 19
        Me.lblOperacion.Text = "Operación"
        '
        'lblValor
        '
        Me.lblValor.Location = New System.Drawing.Point(16, 48)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.Size = New System.Drawing.Size(46, 13)
        Me.lblValor.TabIndex = 21
        Me.lblValor.Text = "[Valor]"
        '
        'txtQDesde
        '
        Me.txtQDesde.DisabledBackColor = System.Drawing.Color.White
        Me.txtQDesde.Location = New System.Drawing.Point(304, 48)
        Me.txtQDesde.Name = "txtQDesde"
        Me.txtQDesde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtQDesde.Size = New System.Drawing.Size(50, 21)
        Me.txtQDesde.TabIndex = 24
        '
        'txtQHasta
        '
        Me.txtQHasta.DisabledBackColor = System.Drawing.Color.White
        Me.txtQHasta.Location = New System.Drawing.Point(374, 48)
        Me.txtQHasta.Name = "txtQHasta"
        Me.txtQHasta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtQHasta.Size = New System.Drawing.Size(50, 21)
        Me.txtQHasta.TabIndex = 25
        '
        'pnlOperaciones
        '
        Me.pnlOperaciones.Controls.Add(Me.txtValor)
        Me.pnlOperaciones.Controls.Add(Me.cbOperacion)
        Me.pnlOperaciones.Controls.Add(Me.lblOperacion)
        Me.pnlOperaciones.Controls.Add(Me.lblValor)
        Me.pnlOperaciones.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlOperaciones.Location = New System.Drawing.Point(448, 0)
        Me.pnlOperaciones.Name = "pnlOperaciones"
        Me.pnlOperaciones.Size = New System.Drawing.Size(400, 128)
        Me.pnlOperaciones.TabIndex = 26
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.FilterPanel)
        Me.pnlBottom.Controls.Add(Me.pnlOperaciones)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 237)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(848, 128)
        Me.pnlBottom.TabIndex = 1
        Me.pnlBottom.Controls.SetChildIndex(Me.pnlOperaciones, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.FilterPanel, 0)
        '
        'CIActPrecioEstandarProv
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Nuevo Precio", Cyrinex.Expertis.Engine.UI.CheckFieldType.Fix, "")})
        Me.ClientSize = New System.Drawing.Size(856, 453)
        Me.EntityName = "ArticuloProveedorLinea"
        Me.KeyField = "id"
        Me.Name = "CIActPrecioEstandarProv"
        Me.UseCheck = True
        Me.ViewName = "vFrmCIActualizarPrecioProveedor"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbOperacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOperaciones.ResumeLayout(False)
        Me.pnlOperaciones.PerformLayout()
        Me.pnlBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
