Partial Class CIActPlazo
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents advArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbIdFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents pnlOperaciones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents advPorcentaje As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPorcentaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents PnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblPlazo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPlazo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents cbOperacion As Cyrinex.Expertis.Engine.UI.ComboBox
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbOperacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIActPlazo))
        Me.advArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.PnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlOperaciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cbOperacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtPlazo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPlazo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.advFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.PnlBottom.suspendlayout()
        Me.pnlOperaciones.suspendlayout()
        CType(Me.cbOperacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblIDFamilia)
        Me.FilterPanel.Controls.Add(Me.lblIDSubFamilia)
        Me.FilterPanel.Controls.Add(Me.lblIdArticulo)
        Me.FilterPanel.Controls.Add(Me.advArticulo)
        Me.FilterPanel.Controls.Add(Me.lblIdTipo)
        Me.FilterPanel.Controls.Add(Me.advTipo)
        Me.FilterPanel.Controls.Add(Me.advSubFamilia)
        Me.FilterPanel.Controls.Add(Me.advFamilia)
        Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FilterPanel.Location = New System.Drawing.Point(0, 0)
        Me.FilterPanel.Size = New System.Drawing.Size(768, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlOperaciones)
        Me.CIMntoGridPanel.Controls.Add(Me.PnlBottom)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(768, 421)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.PnlBottom, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlOperaciones, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Plazo", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "")})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "Articulo"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDArticulo"
        Me.Grid.Location = New System.Drawing.Point(0, 45)
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(768, 296)
        Me.Grid.TabIndex = 1
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCIActualizarPlazo"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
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
        Me.MainPanel.Size = New System.Drawing.Size(768, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(768, 421)
        '
        'advArticulo
        '
        Me.advArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advArticulo.EntityName = "Articulo"
        Me.advArticulo.Location = New System.Drawing.Point(83, 20)
        Me.advArticulo.Name = "advArticulo"
        Me.advArticulo.SecondaryDataFields = "IDArticulo"
        Me.advArticulo.Size = New System.Drawing.Size(100, 23)
        Me.advArticulo.TabIndex = 1
        '
        'lblIdArticulo
        '
        Me.lblIdArticulo.Location = New System.Drawing.Point(27, 25)
        Me.lblIdArticulo.Name = "lblIdArticulo"
        Me.lblIdArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblIdArticulo.TabIndex = 0
        Me.lblIdArticulo.Text = "Artículo"
        '
        'advTipo
        '
        Me.advTipo.DisabledBackColor = System.Drawing.Color.White
        Me.advTipo.EntityName = "TipoArticulo"
        Me.advTipo.Location = New System.Drawing.Point(292, 20)
        Me.advTipo.Name = "advTipo"
        Me.advTipo.SecondaryDataFields = "IDTipo"
        Me.advTipo.Size = New System.Drawing.Size(100, 23)
        Me.advTipo.TabIndex = 3
        '
        'lblIdTipo
        '
        Me.lblIdTipo.Location = New System.Drawing.Point(220, 25)
        Me.lblIdTipo.Name = "lblIdTipo"
        Me.lblIdTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblIdTipo.TabIndex = 2
        Me.lblIdTipo.Text = "Tipo"
        '
        'advSubFamilia
        '
        Me.advSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advSubFamilia.EntityName = "Subfamilia"
        Me.advSubFamilia.Location = New System.Drawing.Point(505, 20)
        Me.advSubFamilia.Name = "advSubFamilia"
        Me.advSubFamilia.SecondaryDataFields = "IDSubfamilia"
        Me.advSubFamilia.Size = New System.Drawing.Size(100, 23)
        Me.advSubFamilia.TabIndex = 7
        '
        'PnlBottom
        '
        Me.PnlBottom.Controls.Add(Me.FilterPanel)
        Me.PnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlBottom.Location = New System.Drawing.Point(0, 341)
        Me.PnlBottom.Name = "PnlBottom"
        Me.PnlBottom.Size = New System.Drawing.Size(768, 80)
        Me.PnlBottom.TabIndex = 3
        '
        'pnlOperaciones
        '
        Me.pnlOperaciones.Controls.Add(Me.cbOperacion)
        Me.pnlOperaciones.Controls.Add(Me.txtPlazo)
        Me.pnlOperaciones.Controls.Add(Me.lblPlazo)
        Me.pnlOperaciones.Controls.Add(Me.lblOperacion)
        Me.pnlOperaciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlOperaciones.Location = New System.Drawing.Point(0, 0)
        Me.pnlOperaciones.Name = "pnlOperaciones"
        Me.pnlOperaciones.Size = New System.Drawing.Size(768, 45)
        Me.pnlOperaciones.TabIndex = 0
        '
        'cbOperacion
        '
        cbOperacion_DesignTimeLayout.LayoutString = resources.GetString("cbOperacion_DesignTimeLayout.LayoutString")
        Me.cbOperacion.DesignTimeLayout = cbOperacion_DesignTimeLayout
        Me.cbOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.cbOperacion.Location = New System.Drawing.Point(83, 12)
        Me.cbOperacion.Name = "cbOperacion"
        Me.cbOperacion.SelectedIndex = -1
        Me.cbOperacion.SelectedItem = Nothing
        Me.cbOperacion.Size = New System.Drawing.Size(296, 21)
        Me.cbOperacion.TabIndex = 1
        '
        'txtPlazo
        '
        Me.txtPlazo.DisabledBackColor = System.Drawing.Color.White
        Me.txtPlazo.Location = New System.Drawing.Point(443, 12)
        Me.txtPlazo.Name = "txtPlazo"
        Me.txtPlazo.Size = New System.Drawing.Size(100, 21)
        Me.txtPlazo.TabIndex = 3
        '
        'lblPlazo
        '
        Me.lblPlazo.Location = New System.Drawing.Point(400, 16)
        Me.lblPlazo.Name = "lblPlazo"
        Me.lblPlazo.Size = New System.Drawing.Size(37, 13)
        Me.lblPlazo.TabIndex = 2
        Me.lblPlazo.Text = "Plazo"
        '
        'lblOperacion
        '
        Me.lblOperacion.Location = New System.Drawing.Point(12, 16)
        Me.lblOperacion.Name = "lblOperacion"
        Me.lblOperacion.Size = New System.Drawing.Size(65, 13)
        Me.lblOperacion.TabIndex = 0
        Me.lblOperacion.Text = "Operacion"
        '
        'lblIDSubFamilia
        '
        Me.lblIDSubFamilia.Location = New System.Drawing.Point(431, 25)
        Me.lblIDSubFamilia.Name = "lblIDSubFamilia"
        Me.lblIDSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.lblIDSubFamilia.TabIndex = 6
        Me.lblIDSubFamilia.Text = "SubFamilia"
        '
        'lblIDFamilia
        '
        Me.lblIDFamilia.Location = New System.Drawing.Point(220, 52)
        Me.lblIDFamilia.Name = "lblIDFamilia"
        Me.lblIDFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblIDFamilia.TabIndex = 4
        Me.lblIDFamilia.Text = "Familia"
        '
        'advFamilia
        '
        Me.advFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advFamilia.EntityName = "Familia"
        Me.advFamilia.Location = New System.Drawing.Point(292, 47)
        Me.advFamilia.Name = "advFamilia"
        Me.advFamilia.SecondaryDataFields = "IDFamilia"
        Me.advFamilia.Size = New System.Drawing.Size(100, 23)
        Me.advFamilia.TabIndex = 5
        '
        'CIActPlazo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Plazo", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "")})
        Me.ClientSize = New System.Drawing.Size(776, 509)
        Me.EntityName = "Articulo"
        Me.KeyField = "IDArticulo"
        Me.Name = "CIActPlazo"
        Me.UseCheck = True
        Me.ViewName = "vCIActualizarPlazo"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.PnlBottom.ResumeLayout(False)
        Me.pnlOperaciones.ResumeLayout(False)
        Me.pnlOperaciones.PerformLayout()
        CType(Me.cbOperacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
