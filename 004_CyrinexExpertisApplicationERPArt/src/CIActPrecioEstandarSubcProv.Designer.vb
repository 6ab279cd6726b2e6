<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIActPrecioEstandarSubcProv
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
        Dim cbOperacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        cbOperacion_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIActPrecioEstandarSubcProv))
        Me.lblIdFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtValor = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cbOperacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblValor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblContable = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCContable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbOperacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.AutoSize = True
        Me.FilterPanel.Controls.Add(Me.AdvCContable)
        Me.FilterPanel.Controls.Add(Me.lblContable)
        Me.FilterPanel.Controls.Add(Me.txtValor)
        Me.FilterPanel.Controls.Add(Me.cbOperacion)
        Me.FilterPanel.Controls.Add(Me.lblOperacion)
        Me.FilterPanel.Controls.Add(Me.lblValor)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDProveedor)
        Me.FilterPanel.Controls.Add(Me.FwiIDProveedor)
        Me.FilterPanel.Controls.Add(Me.lblIdFamilia)
        Me.FilterPanel.Controls.Add(Me.advIdFamilia)
        Me.FilterPanel.Controls.Add(Me.lblIdTipo)
        Me.FilterPanel.Controls.Add(Me.advIdTipo)
        Me.FilterPanel.Controls.Add(Me.lblIdArticulo)
        Me.FilterPanel.Controls.Add(Me.advIdArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 315)
        Me.FilterPanel.Size = New System.Drawing.Size(849, 121)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(849, 315)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Nuevo Precio", Cyrinex.Expertis.Engine.UI.CheckFieldType.DoubleType, "")})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "RutaProveedorLinea"
        Me.Grid.KeyField = "ID"
        Me.Grid.Size = New System.Drawing.Size(849, 315)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vFrmCIActualizarPrecioSubcProveedor"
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
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(849, 436)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(849, 436)
        '
        'lblIdFamilia
        '
        Me.lblIdFamilia.Location = New System.Drawing.Point(8, 78)
        Me.lblIdFamilia.Name = "lblIdFamilia"
        Me.lblIdFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblIdFamilia.TabIndex = 20
        Me.lblIdFamilia.Tag = "IdRec=4454;"
        Me.lblIdFamilia.Text = "Familia"
        '
        'advIdFamilia
        '
        Me.advIdFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIdFamilia.EntityName = "Familia"
        Me.advIdFamilia.Location = New System.Drawing.Point(80, 78)
        Me.advIdFamilia.Name = "advIdFamilia"
        Me.advIdFamilia.PrimaryDataFields = "IDFamilia"
        Me.advIdFamilia.SecondaryDataFields = "IDFamilia"
        Me.advIdFamilia.Size = New System.Drawing.Size(100, 23)
        Me.advIdFamilia.TabIndex = 19
        Me.advIdFamilia.ViewName = "tbMaestroFamilia"
        '
        'lblIdTipo
        '
        Me.lblIdTipo.Location = New System.Drawing.Point(8, 54)
        Me.lblIdTipo.Name = "lblIdTipo"
        Me.lblIdTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblIdTipo.TabIndex = 21
        Me.lblIdTipo.Tag = "IdRec=4456;"
        Me.lblIdTipo.Text = "Tipo"
        '
        'advIdTipo
        '
        Me.advIdTipo.DisabledBackColor = System.Drawing.Color.White
        Me.advIdTipo.EntityName = "TipoArticulo"
        Me.advIdTipo.Location = New System.Drawing.Point(80, 54)
        Me.advIdTipo.Name = "advIdTipo"
        Me.advIdTipo.PrimaryDataFields = "IDTipo"
        Me.advIdTipo.SecondaryDataFields = "IDTipo"
        Me.advIdTipo.Size = New System.Drawing.Size(100, 23)
        Me.advIdTipo.TabIndex = 18
        Me.advIdTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'lblIdArticulo
        '
        Me.lblIdArticulo.Location = New System.Drawing.Point(8, 30)
        Me.lblIdArticulo.Name = "lblIdArticulo"
        Me.lblIdArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblIdArticulo.TabIndex = 22
        Me.lblIdArticulo.Text = "Artículo"
        '
        'advIdArticulo
        '
        Me.advIdArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIdArticulo.EntityName = "Articulo"
        Me.advIdArticulo.Location = New System.Drawing.Point(80, 30)
        Me.advIdArticulo.Name = "advIdArticulo"
        Me.advIdArticulo.PrimaryDataFields = "IdArticulo"
        Me.advIdArticulo.SecondaryDataFields = "IdArticulo"
        Me.advIdArticulo.Size = New System.Drawing.Size(100, 23)
        Me.advIdArticulo.TabIndex = 17
        Me.advIdArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblFwiIDProveedor
        '
        Me.lblFwiIDProveedor.Location = New System.Drawing.Point(211, 30)
        Me.lblFwiIDProveedor.Name = "lblFwiIDProveedor"
        Me.lblFwiIDProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblFwiIDProveedor.TabIndex = 24
        Me.lblFwiIDProveedor.Text = "Proveedor"
        '
        'FwiIDProveedor
        '
        Me.FwiIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDProveedor.EntityName = "Proveedor"
        Me.FwiIDProveedor.Location = New System.Drawing.Point(291, 30)
        Me.FwiIDProveedor.Name = "FwiIDProveedor"
        Me.FwiIDProveedor.PrimaryDataFields = "IDProveedor"
        Me.FwiIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.FwiIDProveedor.Size = New System.Drawing.Size(120, 23)
        Me.FwiIDProveedor.TabIndex = 23
        Me.FwiIDProveedor.ViewName = "tbMaestroProveedor"
        '
        'txtValor
        '
        Me.txtValor.DisabledBackColor = System.Drawing.Color.White
        Me.txtValor.Location = New System.Drawing.Point(509, 54)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(90, 21)
        Me.txtValor.TabIndex = 26
        Me.txtValor.Visible = False
        '
        'cbOperacion
        '
        cbOperacion_DesignTimeLayout.LayoutString = resources.GetString("cbOperacion_DesignTimeLayout.LayoutString")
        Me.cbOperacion.DesignTimeLayout = cbOperacion_DesignTimeLayout
        Me.cbOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.cbOperacion.Location = New System.Drawing.Point(509, 30)
        Me.cbOperacion.Name = "cbOperacion"
        Me.cbOperacion.SelectedIndex = -1
        Me.cbOperacion.SelectedItem = Nothing
        Me.cbOperacion.Size = New System.Drawing.Size(288, 21)
        Me.cbOperacion.TabIndex = 25
        '
        'lblOperacion
        '
        Me.lblOperacion.Location = New System.Drawing.Point(437, 30)
        Me.lblOperacion.Name = "lblOperacion"
        Me.lblOperacion.Size = New System.Drawing.Size(65, 13)
        Me.lblOperacion.TabIndex = 27
        Me.lblOperacion.Text = "Operación"
        '
        'lblValor
        '
        Me.lblValor.Location = New System.Drawing.Point(437, 54)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.Size = New System.Drawing.Size(46, 13)
        Me.lblValor.TabIndex = 28
        Me.lblValor.Text = "[Valor]"
        '
        'lblContable
        '
        Me.lblContable.Location = New System.Drawing.Point(605, 58)
        Me.lblContable.Name = "lblContable"
        Me.lblContable.Size = New System.Drawing.Size(77, 13)
        Me.lblContable.TabIndex = 29
        Me.lblContable.Text = "[CContable]"
        '
        'AdvCContable
        '
        Me.AdvCContable.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCContable.DisplayField = "IDCContable"
        Me.AdvCContable.EntityName = "PlanContable"
        Me.AdvCContable.Location = New System.Drawing.Point(688, 54)
        Me.AdvCContable.Name = "AdvCContable"
        Me.AdvCContable.PrimaryDataFields = "IDCContable"
        Me.AdvCContable.SecondaryDataFields = "IDCContable"
        Me.AdvCContable.Size = New System.Drawing.Size(109, 23)
        Me.AdvCContable.TabIndex = 31
        '
        'CIActPrecioEstandarSubcProv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Nuevo Precio", Cyrinex.Expertis.Engine.UI.CheckFieldType.DoubleType, "")})
        Me.ClientSize = New System.Drawing.Size(857, 524)
        Me.EntityName = "RutaProveedorLinea"
        Me.FindTextField = ""
        Me.KeyField = "ID"
        Me.Name = "CIActPrecioEstandarSubcProv"
        Me.UseCheck = True
        Me.ViewName = "vFrmCIActualizarPrecioSubcProveedor"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbOperacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblIdFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtValor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents cbOperacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblValor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblContable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCContable As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
