<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class CIActPrecioEstandar
    Inherits Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlBottom As Engine.UI.Panel
    Friend WithEvents lblIDFamilia As Engine.UI.Label
    Friend WithEvents lblIDSubFamilia As Engine.UI.Label
    Friend WithEvents lblIdArticulo As Engine.UI.Label
    Friend WithEvents advIdArticulo As Engine.UI.AdvSearch
    Friend WithEvents lblIdTipo As Engine.UI.Label
    Friend WithEvents advIdTipo As Engine.UI.AdvSearch
    Friend WithEvents advIdSubFamilia As Engine.UI.AdvSearch
    Friend WithEvents advIDFamilia As Engine.UI.AdvSearch
    Friend WithEvents pnlOperaciones As Engine.UI.Panel
    Friend WithEvents lblOperacion As Engine.UI.Label
    Friend WithEvents txtPorcentaje As Engine.UI.NumericTextBox
    Friend WithEvents lblPorcentaje As Engine.UI.Label
    Friend WithEvents cbOperacion As Engine.UI.ComboBox
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbOperacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIActPrecioEstandar))
        Me.pnlBottom = New Engine.UI.Panel()
        Me.pnlOperaciones = New Engine.UI.Panel()
        Me.cbOperacion = New Engine.UI.ComboBox()
        Me.txtPorcentaje = New Engine.UI.NumericTextBox()
        Me.lblPorcentaje = New Engine.UI.Label()
        Me.lblOperacion = New Engine.UI.Label()
        Me.lblIDFamilia = New Engine.UI.Label()
        Me.lblIDSubFamilia = New Engine.UI.Label()
        Me.lblIdArticulo = New Engine.UI.Label()
        Me.advIdArticulo = New Engine.UI.AdvSearch()
        Me.lblIdTipo = New Engine.UI.Label()
        Me.advIdTipo = New Engine.UI.AdvSearch()
        Me.advIdSubFamilia = New Engine.UI.AdvSearch()
        Me.advIDFamilia = New Engine.UI.AdvSearch()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.pnlBottom.suspendlayout()
        Me.pnlOperaciones.suspendlayout()
        CType(Me.cbOperacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblIDFamilia)
        Me.FilterPanel.Controls.Add(Me.lblIDSubFamilia)
        Me.FilterPanel.Controls.Add(Me.lblIdArticulo)
        Me.FilterPanel.Controls.Add(Me.advIdArticulo)
        Me.FilterPanel.Controls.Add(Me.lblIdTipo)
        Me.FilterPanel.Controls.Add(Me.advIdTipo)
        Me.FilterPanel.Controls.Add(Me.advIdSubFamilia)
        Me.FilterPanel.Controls.Add(Me.advIDFamilia)
        Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FilterPanel.Location = New System.Drawing.Point(0, 0)
        Me.FilterPanel.Size = New System.Drawing.Size(392, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlBottom)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(776, 421)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlBottom, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Engine.UI.CheckFields(New Engine.UI.CheckField() {New Engine.UI.CheckField("CantidadMarca1", "Nuevo Precio", Engine.UI.CheckFieldType.Campo, "")})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "Articulo"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "idarticulo"
        Me.Grid.SecondaryDataFields = "idarticulo"
        Me.Grid.Size = New System.Drawing.Size(776, 341)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vFrmCIActualizarPrecioEstandar"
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
        Me.MainPanel.Size = New System.Drawing.Size(776, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(776, 421)
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.FilterPanel)
        Me.pnlBottom.Controls.Add(Me.pnlOperaciones)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 341)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(776, 80)
        Me.pnlBottom.TabIndex = 1
        Me.pnlBottom.Controls.SetChildIndex(Me.pnlOperaciones, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.FilterPanel, 0)
        '
        'pnlOperaciones
        '
        Me.pnlOperaciones.Controls.Add(Me.cbOperacion)
        Me.pnlOperaciones.Controls.Add(Me.txtPorcentaje)
        Me.pnlOperaciones.Controls.Add(Me.lblPorcentaje)
        Me.pnlOperaciones.Controls.Add(Me.lblOperacion)
        Me.pnlOperaciones.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlOperaciones.Location = New System.Drawing.Point(392, 0)
        Me.pnlOperaciones.Name = "pnlOperaciones"
        Me.pnlOperaciones.Size = New System.Drawing.Size(384, 80)
        Me.pnlOperaciones.TabIndex = 15
        '
        'cbOperacion
        '
        cbOperacion_DesignTimeLayout.LayoutString = resources.GetString("cbOperacion_DesignTimeLayout.LayoutString")
        Me.cbOperacion.DesignTimeLayout = cbOperacion_DesignTimeLayout
        Me.cbOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.cbOperacion.Location = New System.Drawing.Point(104, 24)
        Me.cbOperacion.Name = "cbOperacion"
        Me.cbOperacion.SelectedIndex = -1
        Me.cbOperacion.SelectedItem = Nothing
        Me.cbOperacion.Size = New System.Drawing.Size(248, 21)
        Me.cbOperacion.TabIndex = 21
        '
        'txtPorcentaje
        '
        Me.txtPorcentaje.DisabledBackColor = System.Drawing.Color.White
        Me.txtPorcentaje.Location = New System.Drawing.Point(104, 48)
        Me.txtPorcentaje.Name = "txtPorcentaje"
        Me.txtPorcentaje.Size = New System.Drawing.Size(100, 21)
        Me.txtPorcentaje.TabIndex = 19
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.Location = New System.Drawing.Point(24, 48)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(68, 13)
        Me.lblPorcentaje.TabIndex = 18
        Me.lblPorcentaje.Text = "Porcentaje"
        '
        'lblOperacion
        '
        Me.lblOperacion.Location = New System.Drawing.Point(24, 24)
        Me.lblOperacion.Name = "lblOperacion"
        Me.lblOperacion.Size = New System.Drawing.Size(65, 13)
        Me.lblOperacion.TabIndex = 17
        Me.lblOperacion.Text = "Operacion"
        '
        'lblIDFamilia
        '
        Me.lblIDFamilia.Location = New System.Drawing.Point(200, 24)
        Me.lblIDFamilia.Name = "lblIDFamilia"
        Me.lblIDFamilia.Size = New System.Drawing.Size(47, 13)
        Me.lblIDFamilia.TabIndex = 14
        Me.lblIDFamilia.Text = "Familia"
        '
        'lblIDSubFamilia
        '
        Me.lblIDSubFamilia.Location = New System.Drawing.Point(200, 48)
        Me.lblIDSubFamilia.Name = "lblIDSubFamilia"
        Me.lblIDSubFamilia.Size = New System.Drawing.Size(69, 13)
        Me.lblIDSubFamilia.TabIndex = 13
        Me.lblIDSubFamilia.Text = "SubFamilia"
        '
        'lblIdArticulo
        '
        Me.lblIdArticulo.Location = New System.Drawing.Point(24, 24)
        Me.lblIdArticulo.Name = "lblIdArticulo"
        Me.lblIdArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblIdArticulo.TabIndex = 7
        Me.lblIdArticulo.Text = "Artículo"
        '
        'advIdArticulo
        '
        Me.advIdArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIdArticulo.DisplayField = "IDArticulo"
        Me.advIdArticulo.EntityName = "Articulo"
        Me.advIdArticulo.Location = New System.Drawing.Point(80, 24)
        Me.advIdArticulo.Name = "advIdArticulo"
        Me.advIdArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIdArticulo.Size = New System.Drawing.Size(80, 23)
        Me.advIdArticulo.TabIndex = 8
        Me.advIdArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblIdTipo
        '
        Me.lblIdTipo.Location = New System.Drawing.Point(24, 48)
        Me.lblIdTipo.Name = "lblIdTipo"
        Me.lblIdTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblIdTipo.TabIndex = 11
        Me.lblIdTipo.Tag = "IdRec=4456;"
        Me.lblIdTipo.Text = "Tipo"
        '
        'advIdTipo
        '
        Me.advIdTipo.DisabledBackColor = System.Drawing.Color.White
        Me.advIdTipo.DisplayField = "IDTipo"
        Me.advIdTipo.EntityName = "TipoArticulo"
        Me.advIdTipo.Location = New System.Drawing.Point(80, 48)
        Me.advIdTipo.Name = "advIdTipo"
        Me.advIdTipo.SecondaryDataFields = "IDTipo"
        Me.advIdTipo.Size = New System.Drawing.Size(80, 23)
        Me.advIdTipo.TabIndex = 9
        Me.advIdTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'advIdSubFamilia
        '
        Me.advIdSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIdSubFamilia.DisplayField = "IDSubfamilia"
        Me.advIdSubFamilia.EntityName = "Subfamilia"
        Me.advIdSubFamilia.Location = New System.Drawing.Point(272, 48)
        Me.advIdSubFamilia.Name = "advIdSubFamilia"
        Me.advIdSubFamilia.SecondaryDataFields = "IDSubfamilia"
        Me.advIdSubFamilia.Size = New System.Drawing.Size(80, 23)
        Me.advIdSubFamilia.TabIndex = 12
        Me.advIdSubFamilia.ViewName = "tbMaestroSubfamilia"
        '
        'advIDFamilia
        '
        Me.advIDFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFamilia.DisplayField = "IDFamilia"
        Me.advIDFamilia.EntityName = "Familia"
        Me.advIDFamilia.Location = New System.Drawing.Point(272, 24)
        Me.advIDFamilia.Name = "advIDFamilia"
        Me.advIDFamilia.SecondaryDataFields = "IDFamilia"
        Me.advIDFamilia.Size = New System.Drawing.Size(80, 23)
        Me.advIDFamilia.TabIndex = 10
        Me.advIDFamilia.ViewName = "tbMaestroFamilia"
        '
        'CIActPrecioEstandar
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Engine.UI.CheckFields(New Engine.UI.CheckField() {New Engine.UI.CheckField("CantidadMarca1", "Nuevo Precio", Engine.UI.CheckFieldType.Campo, "")})
        Me.ClientSize = New System.Drawing.Size(784, 509)
        Me.EntityName = "Articulo"
        Me.KeyField = "idarticulo"
        Me.Name = "CIActPrecioEstandar"
        Me.UseCheck = True
        Me.ViewName = "vFrmCIActualizarPrecioEstandar"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlOperaciones.ResumeLayout(False)
        Me.pnlOperaciones.PerformLayout()
        CType(Me.cbOperacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
