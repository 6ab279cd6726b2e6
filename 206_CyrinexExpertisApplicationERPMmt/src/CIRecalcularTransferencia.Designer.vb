<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIRecalcularTransferencia
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Descartar reemplazos de formularios para limpiar la lista de componentes.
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
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIRecalcularTransferencia))
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAlmacenEntrada = New Cyrinex.Expertis.Engine.UI.Label
        Me.advAlmacenEntrada = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAlmacenSalida = New Cyrinex.Expertis.Engine.UI.Label
        Me.advAlmacenSalida = New Cyrinex.Expertis.Engine.UI.AdvSearch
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
        Me.FilterPanel.Controls.Add(Me.advAlmacenSalida)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.clbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblAlmacenSalida)
        Me.FilterPanel.Controls.Add(Me.advAlmacenEntrada)
        Me.FilterPanel.Controls.Add(Me.lblAlmacenEntrada)
        Me.FilterPanel.Controls.Add(Me.advIDFamilia)
        Me.FilterPanel.Controls.Add(Me.lblIDFamilia)
        Me.FilterPanel.Controls.Add(Me.advIDTipo)
        Me.FilterPanel.Controls.Add(Me.lblIDTipo)
        Me.FilterPanel.Controls.Add(Me.advIDArticulo)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 356)
        Me.FilterPanel.Size = New System.Drawing.Size(699, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(699, 356)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.KeyField = "IDLineaMovimientoEntrada"
        Me.Grid.Size = New System.Drawing.Size(699, 356)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = ""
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
        Me.Toolbar.Size = New System.Drawing.Size(272, 28)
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
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(8, 52)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaDesde.TabIndex = 1
        Me.lblFechaDesde.Text = "Fecha Desde"
        '
        'clbFechaDesde
        '
        Me.clbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaDesde.Location = New System.Drawing.Point(91, 47)
        Me.clbFechaDesde.Name = "clbFechaDesde"
        Me.clbFechaDesde.Size = New System.Drawing.Size(100, 21)
        Me.clbFechaDesde.TabIndex = 2
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(8, 25)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 0
        Me.lblArticulo.Text = "Articulo"
        '
        'advIDArticulo
        '
        Me.advIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDArticulo.EntityName = "Articulo"
        Me.advIDArticulo.Location = New System.Drawing.Point(91, 20)
        Me.advIDArticulo.Name = "advIDArticulo"
        Me.advIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIDArticulo.Size = New System.Drawing.Size(100, 23)
        Me.advIDArticulo.TabIndex = 1
        '
        'lblIDTipo
        '
        Me.lblIDTipo.Location = New System.Drawing.Point(226, 25)
        Me.lblIDTipo.Name = "lblIDTipo"
        Me.lblIDTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblIDTipo.TabIndex = 2
        Me.lblIDTipo.Text = "Tipo"
        '
        'advIDTipo
        '
        Me.advIDTipo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipo.EntityName = "TipoArticulo"
        Me.advIDTipo.Location = New System.Drawing.Point(283, 20)
        Me.advIDTipo.Name = "advIDTipo"
        Me.advIDTipo.SecondaryDataFields = "IDTipo"
        Me.advIDTipo.Size = New System.Drawing.Size(100, 23)
        Me.advIDTipo.TabIndex = 3
        '
        'lblIDFamilia
        '
        Me.lblIDFamilia.Location = New System.Drawing.Point(226, 52)
        Me.lblIDFamilia.Name = "lblIDFamilia"
        Me.lblIDFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblIDFamilia.TabIndex = 4
        Me.lblIDFamilia.Text = "Familia"
        '
        'advIDFamilia
        '
        Me.advIDFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFamilia.EntityName = "Familia"
        Me.advIDFamilia.Location = New System.Drawing.Point(283, 47)
        Me.advIDFamilia.Name = "advIDFamilia"
        Me.advIDFamilia.SecondaryDataFields = "IDFamilia"
        Me.advIDFamilia.Size = New System.Drawing.Size(100, 23)
        Me.advIDFamilia.TabIndex = 5
        '
        'lblAlmacenEntrada
        '
        Me.lblAlmacenEntrada.Location = New System.Drawing.Point(424, 25)
        Me.lblAlmacenEntrada.Name = "lblAlmacenEntrada"
        Me.lblAlmacenEntrada.Size = New System.Drawing.Size(104, 13)
        Me.lblAlmacenEntrada.TabIndex = 6
        Me.lblAlmacenEntrada.Text = "Almacen Entrada"
        '
        'advAlmacenEntrada
        '
        Me.advAlmacenEntrada.DisabledBackColor = System.Drawing.Color.White
        Me.advAlmacenEntrada.EntityName = "Almacen"
        Me.advAlmacenEntrada.Location = New System.Drawing.Point(534, 20)
        Me.advAlmacenEntrada.Name = "advAlmacenEntrada"
        Me.advAlmacenEntrada.SecondaryDataFields = "IDAlmacen"
        Me.advAlmacenEntrada.Size = New System.Drawing.Size(100, 23)
        Me.advAlmacenEntrada.TabIndex = 7
        '
        'lblAlmacenSalida
        '
        Me.lblAlmacenSalida.Location = New System.Drawing.Point(424, 52)
        Me.lblAlmacenSalida.Name = "lblAlmacenSalida"
        Me.lblAlmacenSalida.Size = New System.Drawing.Size(95, 13)
        Me.lblAlmacenSalida.TabIndex = 8
        Me.lblAlmacenSalida.Text = "Almacen Salida"
        '
        'advAlmacenSalida
        '
        Me.advAlmacenSalida.DisabledBackColor = System.Drawing.Color.White
        Me.advAlmacenSalida.EntityName = "Almacen"
        Me.advAlmacenSalida.Location = New System.Drawing.Point(534, 47)
        Me.advAlmacenSalida.Name = "advAlmacenSalida"
        Me.advAlmacenSalida.SecondaryDataFields = "IDAlmacen"
        Me.advAlmacenSalida.Size = New System.Drawing.Size(100, 23)
        Me.advAlmacenSalida.TabIndex = 9
        '
        'CIRecalcularTransferencia
        '
        Me.AllowDynamicFilter = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 524)
        Me.KeyField = "IDLineaMovimientoEntrada"
        Me.Name = "CIRecalcularTransferencia"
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
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents advIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents advAlmacenSalida As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAlmacenSalida As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advAlmacenEntrada As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAlmacenEntrada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDTipo As Cyrinex.Expertis.Engine.UI.Label

End Class
