<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIContrato
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIContrato))
        Dim cmbFacturado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbConContrato_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.lblNEntrada = New Cyrinex.Expertis.Engine.UI.Label
        Me.advNEntradaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblNEntrada1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advNEntradaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFecha1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFacturado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbFacturado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFacturado1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbConContrato = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.fwiGradoMedio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiGradoMedio = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cmbFacturado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbConContrato, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.fwiGradoMedio)
        Me.FilterPanel.Controls.Add(Me.lblfwiGradoMedio)
        Me.FilterPanel.Controls.Add(Me.lblNEntrada)
        Me.FilterPanel.Controls.Add(Me.advNEntradaDesde)
        Me.FilterPanel.Controls.Add(Me.lblNEntrada1)
        Me.FilterPanel.Controls.Add(Me.advNEntradaHasta)
        Me.FilterPanel.Controls.Add(Me.lblIDProveedor)
        Me.FilterPanel.Controls.Add(Me.advIDProveedor)
        Me.FilterPanel.Controls.Add(Me.lblFecha)
        Me.FilterPanel.Controls.Add(Me.clbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFecha1)
        Me.FilterPanel.Controls.Add(Me.clbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblIDArticulo)
        Me.FilterPanel.Controls.Add(Me.advIDArticulo)
        Me.FilterPanel.Controls.Add(Me.lblFacturado)
        Me.FilterPanel.Controls.Add(Me.cmbFacturado)
        Me.FilterPanel.Controls.Add(Me.lblFacturado1)
        Me.FilterPanel.Controls.Add(Me.cmbConContrato)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 308)
        Me.FilterPanel.Size = New System.Drawing.Size(770, 114)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(770, 308)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "BdgEntradaVino"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "NEntrada"
        Me.Grid.Size = New System.Drawing.Size(770, 308)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "frmBdgCIEntradaVino"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        '
        'Toolbar
        '
        Me.Toolbar.Location = New System.Drawing.Point(49, 0)
        Me.Toolbar.Size = New System.Drawing.Size(334, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(770, 422)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(770, 422)
        '
        'lblNEntrada
        '
        Me.lblNEntrada.Location = New System.Drawing.Point(12, 26)
        Me.lblNEntrada.Name = "lblNEntrada"
        Me.lblNEntrada.Size = New System.Drawing.Size(107, 13)
        Me.lblNEntrada.TabIndex = 0
        Me.lblNEntrada.Text = "Nº Entrada desde"
        '
        'advNEntradaDesde
        '
        Me.advNEntradaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advNEntradaDesde.EntityName = "BdgEntradaVino"
        Me.advNEntradaDesde.Location = New System.Drawing.Point(122, 21)
        Me.advNEntradaDesde.Name = "advNEntradaDesde"
        Me.advNEntradaDesde.PrimaryDataFields = "NEntrada"
        Me.advNEntradaDesde.SecondaryDataFields = "NEntrada"
        Me.advNEntradaDesde.Size = New System.Drawing.Size(100, 23)
        Me.advNEntradaDesde.TabIndex = 1
        '
        'lblNEntrada1
        '
        Me.lblNEntrada1.Location = New System.Drawing.Point(231, 26)
        Me.lblNEntrada1.Name = "lblNEntrada1"
        Me.lblNEntrada1.Size = New System.Drawing.Size(38, 13)
        Me.lblNEntrada1.TabIndex = 2
        Me.lblNEntrada1.Text = "hasta"
        '
        'advNEntradaHasta
        '
        Me.advNEntradaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advNEntradaHasta.EntityName = "BdgEntradaVino"
        Me.advNEntradaHasta.Location = New System.Drawing.Point(273, 21)
        Me.advNEntradaHasta.Name = "advNEntradaHasta"
        Me.advNEntradaHasta.PrimaryDataFields = "NEntrada"
        Me.advNEntradaHasta.SecondaryDataFields = "NEntrada"
        Me.advNEntradaHasta.Size = New System.Drawing.Size(100, 23)
        Me.advNEntradaHasta.TabIndex = 3
        '
        'lblIDProveedor
        '
        Me.lblIDProveedor.Location = New System.Drawing.Point(397, 26)
        Me.lblIDProveedor.Name = "lblIDProveedor"
        Me.lblIDProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblIDProveedor.TabIndex = 4
        Me.lblIDProveedor.Text = "Proveedor"
        '
        'advIDProveedor
        '
        Me.advIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.advIDProveedor.EntityName = "Proveedor"
        Me.advIDProveedor.Location = New System.Drawing.Point(484, 21)
        Me.advIDProveedor.Name = "advIDProveedor"
        Me.advIDProveedor.PrimaryDataFields = "IDProveedor"
        Me.advIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.advIDProveedor.Size = New System.Drawing.Size(117, 23)
        Me.advIDProveedor.TabIndex = 5
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(12, 56)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(78, 13)
        Me.lblFecha.TabIndex = 6
        Me.lblFecha.Text = "Fecha desde"
        '
        'clbFechaDesde
        '
        Me.clbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaDesde.Location = New System.Drawing.Point(122, 51)
        Me.clbFechaDesde.Name = "clbFechaDesde"
        Me.clbFechaDesde.Size = New System.Drawing.Size(100, 21)
        Me.clbFechaDesde.TabIndex = 7
        '
        'lblFecha1
        '
        Me.lblFecha1.Location = New System.Drawing.Point(229, 56)
        Me.lblFecha1.Name = "lblFecha1"
        Me.lblFecha1.Size = New System.Drawing.Size(38, 13)
        Me.lblFecha1.TabIndex = 8
        Me.lblFecha1.Text = "hasta"
        '
        'clbFechaHasta
        '
        Me.clbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaHasta.Location = New System.Drawing.Point(273, 51)
        Me.clbFechaHasta.Name = "clbFechaHasta"
        Me.clbFechaHasta.Size = New System.Drawing.Size(100, 21)
        Me.clbFechaHasta.TabIndex = 9
        '
        'lblIDArticulo
        '
        Me.lblIDArticulo.Location = New System.Drawing.Point(397, 56)
        Me.lblIDArticulo.Name = "lblIDArticulo"
        Me.lblIDArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblIDArticulo.TabIndex = 10
        Me.lblIDArticulo.Text = "Artículo"
        '
        'advIDArticulo
        '
        Me.advIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDArticulo.EntityName = "Articulo"
        Me.advIDArticulo.Location = New System.Drawing.Point(484, 51)
        Me.advIDArticulo.Name = "advIDArticulo"
        Me.advIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.advIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIDArticulo.Size = New System.Drawing.Size(117, 23)
        Me.advIDArticulo.TabIndex = 11
        '
        'lblFacturado
        '
        Me.lblFacturado.Location = New System.Drawing.Point(12, 85)
        Me.lblFacturado.Name = "lblFacturado"
        Me.lblFacturado.Size = New System.Drawing.Size(62, 13)
        Me.lblFacturado.TabIndex = 12
        Me.lblFacturado.Text = "Facturado"
        '
        'cmbFacturado
        '
        cmbFacturado_DesignTimeLayout.LayoutString = resources.GetString("cmbFacturado_DesignTimeLayout.LayoutString")
        Me.cmbFacturado.DesignTimeLayout = cmbFacturado_DesignTimeLayout
        Me.cmbFacturado.DisabledBackColor = System.Drawing.Color.White
        Me.cmbFacturado.Location = New System.Drawing.Point(122, 81)
        Me.cmbFacturado.Name = "cmbFacturado"
        Me.cmbFacturado.SelectedIndex = -1
        Me.cmbFacturado.SelectedItem = Nothing
        Me.cmbFacturado.Size = New System.Drawing.Size(100, 21)
        Me.cmbFacturado.TabIndex = 13
        '
        'lblFacturado1
        '
        Me.lblFacturado1.Location = New System.Drawing.Point(397, 85)
        Me.lblFacturado1.Name = "lblFacturado1"
        Me.lblFacturado1.Size = New System.Drawing.Size(81, 13)
        Me.lblFacturado1.TabIndex = 15
        Me.lblFacturado1.Text = "Con contrato"
        '
        'cmbConContrato
        '
        cmbConContrato_DesignTimeLayout.LayoutString = resources.GetString("cmbConContrato_DesignTimeLayout.LayoutString")
        Me.cmbConContrato.DesignTimeLayout = cmbConContrato_DesignTimeLayout
        Me.cmbConContrato.DisabledBackColor = System.Drawing.Color.White
        Me.cmbConContrato.Location = New System.Drawing.Point(484, 81)
        Me.cmbConContrato.Name = "cmbConContrato"
        Me.cmbConContrato.SelectedIndex = -1
        Me.cmbConContrato.SelectedItem = Nothing
        Me.cmbConContrato.Size = New System.Drawing.Size(117, 21)
        Me.cmbConContrato.TabIndex = 16
        '
        'fwiGradoMedio
        '
        Me.fwiGradoMedio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiGradoMedio.Enabled = False
        Me.fwiGradoMedio.Location = New System.Drawing.Point(684, 21)
        Me.fwiGradoMedio.Name = "fwiGradoMedio"
        Me.fwiGradoMedio.ReadOnly = True
        Me.fwiGradoMedio.Size = New System.Drawing.Size(68, 21)
        Me.fwiGradoMedio.TabIndex = 31
        '
        'lblfwiGradoMedio
        '
        Me.lblfwiGradoMedio.Location = New System.Drawing.Point(619, 26)
        Me.lblfwiGradoMedio.Name = "lblfwiGradoMedio"
        Me.lblfwiGradoMedio.Size = New System.Drawing.Size(59, 13)
        Me.lblfwiGradoMedio.TabIndex = 32
        Me.lblfwiGradoMedio.Text = "Gº Medio"
        '
        'BdgCIContrato
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(778, 510)
        Me.EntityName = "BdgEntradaVino"
        Me.KeyField = "NEntrada"
        Me.Name = "BdgCIContrato"
        Me.UseCheck = True
        Me.ViewName = "frmBdgCIEntradaVino"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cmbFacturado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbConContrato, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblNEntrada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNEntrada1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFecha1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFacturado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbFacturado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFacturado1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbConContrato As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents advNEntradaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advNEntradaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents clbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents fwiGradoMedio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiGradoMedio As Cyrinex.Expertis.Engine.UI.Label
End Class
