Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIActFactElecClientes
  Inherits Cyrinex.Expertis.Engine.UI.CIMnto

  'NOTA: el Diseñador de Windows Form necesita el siguiente procedimiento
  'Se puede modificar usando el Diseñador de Windows Form.  
  'No lo modifique con el editor de código.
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

  'Requerido por el Diseñador de Windows Form
  Private components As System.ComponentModel.IContainer

  'NOTA: el Diseñador de Windows Form necesita el siguiente procedimiento
  'Se puede modificar usando el Diseñador de Windows Form.  
  'No lo modifique con el editor de código.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
    Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIActFactElecClientes))
    Me.LblClienteDesde = New Cyrinex.Expertis.Engine.UI.Label
    Me.LblClienteHasta = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvClienteDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.AdvClienteHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblPermisosFact = New Cyrinex.Expertis.Engine.UI.Label
    Me.CmbPermisosFact = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.FilterPanel.SuspendLayout()
    Me.CIMntoGridPanel.suspendlayout()
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainPanel.SuspendLayout()
    Me.MainPanelCIMntoContainer.SuspendLayout()
    CType(Me.CmbPermisosFact, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'FilterPanel
    '
    Me.FilterPanel.Controls.Add(Me.CmbPermisosFact)
    Me.FilterPanel.Controls.Add(Me.LblPermisosFact)
    Me.FilterPanel.Controls.Add(Me.AdvClienteHasta)
    Me.FilterPanel.Controls.Add(Me.AdvClienteDesde)
    Me.FilterPanel.Controls.Add(Me.LblClienteHasta)
    Me.FilterPanel.Controls.Add(Me.LblClienteDesde)
    Me.FilterPanel.Location = New System.Drawing.Point(0, 397)
    Me.FilterPanel.Size = New System.Drawing.Size(813, 84)
    '
    'CIMntoGridPanel
    '
    Me.CIMntoGridPanel.Size = New System.Drawing.Size(813, 397)
    '
    'Grid
    '
    GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
    Me.Grid.DesignTimeLayout = GridEXLayout1
    Me.Grid.EntityName = "Cliente"
    Me.Grid.KeyField = "IDCliente"
    Me.Grid.Size = New System.Drawing.Size(813, 397)
    Me.Grid.UseCheck = True
    Me.Grid.ViewName = "tbMaestroCliente"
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
    Me.MainPanel.Size = New System.Drawing.Size(813, 481)
    '
    'MainPanelCIMntoContainer
    '
    Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(813, 481)
    '
    'LblClienteDesde
    '
    Me.LblClienteDesde.Location = New System.Drawing.Point(6, 23)
    Me.LblClienteDesde.Name = "LblClienteDesde"
    Me.LblClienteDesde.Size = New System.Drawing.Size(87, 13)
    Me.LblClienteDesde.TabIndex = 0
    Me.LblClienteDesde.Text = "Cliente Desde"
    '
    'LblClienteHasta
    '
    Me.LblClienteHasta.Location = New System.Drawing.Point(6, 52)
    Me.LblClienteHasta.Name = "LblClienteHasta"
    Me.LblClienteHasta.Size = New System.Drawing.Size(83, 13)
    Me.LblClienteHasta.TabIndex = 1
    Me.LblClienteHasta.Text = "Cliente Hasta"
    '
    'AdvClienteDesde
    '
    Me.AdvClienteDesde.DisabledBackColor = System.Drawing.Color.White
    Me.AdvClienteDesde.EntityName = "Cliente"
    Me.AdvClienteDesde.Location = New System.Drawing.Point(99, 17)
    Me.AdvClienteDesde.Name = "AdvClienteDesde"
    Me.AdvClienteDesde.SecondaryDataFields = "IDCliente"
    Me.AdvClienteDesde.Size = New System.Drawing.Size(130, 23)
    Me.AdvClienteDesde.TabIndex = 0
    '
    'AdvClienteHasta
    '
    Me.AdvClienteHasta.DisabledBackColor = System.Drawing.Color.White
    Me.AdvClienteHasta.EntityName = "Cliente"
    Me.AdvClienteHasta.Location = New System.Drawing.Point(99, 47)
    Me.AdvClienteHasta.Name = "AdvClienteHasta"
    Me.AdvClienteHasta.SecondaryDataFields = "IDCliente"
    Me.AdvClienteHasta.Size = New System.Drawing.Size(130, 23)
    Me.AdvClienteHasta.TabIndex = 1
    '
    'LblPermisosFact
    '
    Me.LblPermisosFact.Location = New System.Drawing.Point(274, 23)
    Me.LblPermisosFact.Name = "LblPermisosFact"
    Me.LblPermisosFact.Size = New System.Drawing.Size(90, 13)
    Me.LblPermisosFact.TabIndex = 4
    Me.LblPermisosFact.Text = "Permisos Fact."
    '
    'CmbPermisosFact
    '
    GridEXLayout2.LayoutString = resources.GetString("CmbPermisosFact_DesignTimeLayout.LayoutString")
    Me.CmbPermisosFact.DesignTimeLayout = GridEXLayout2
    Me.CmbPermisosFact.DisabledBackColor = System.Drawing.Color.White
    Me.CmbPermisosFact.DisplayMember = "Text"
    Me.CmbPermisosFact.Location = New System.Drawing.Point(370, 19)
    Me.CmbPermisosFact.Name = "CmbPermisosFact"
    Me.CmbPermisosFact.SelectedIndex = -1
    Me.CmbPermisosFact.SelectedItem = Nothing
    Me.CmbPermisosFact.Size = New System.Drawing.Size(130, 21)
    Me.CmbPermisosFact.TabIndex = 2
    Me.CmbPermisosFact.ValueMember = "Value"
    '
    'CIActFactElecClientes
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(821, 569)
    Me.EntityName = "Cliente"
    Me.KeyField = "IDCliente"
    Me.Name = "CIActFactElecClientes"
    Me.UseCheck = True
    Me.ViewName = "tbMaestroCliente"
    Me.FilterPanel.ResumeLayout(False)
    Me.FilterPanel.PerformLayout()
    Me.CIMntoGridPanel.ResumeLayout(False)
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainPanel.ResumeLayout(False)
    Me.MainPanelCIMntoContainer.ResumeLayout(False)
    CType(Me.CmbPermisosFact, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents CmbPermisosFact As Cyrinex.Expertis.Engine.UI.ComboBox
  Friend WithEvents LblPermisosFact As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents AdvClienteHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents AdvClienteDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents LblClienteHasta As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblClienteDesde As Cyrinex.Expertis.Engine.UI.Label
End Class
