<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIContadorEntidad
	Inherits Cyrinex.Expertis.Engine.UI.CIMnto

	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If

		MyBase.Dispose(disposing)
	End Sub
	Friend WithEvents cboEntidad As Cyrinex.Expertis.Engine.UI.ComboBox
	Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label

    <System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
		Dim cboEntidad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIContadorEntidad))
		Me.cboEntidad = New Cyrinex.Expertis.Engine.UI.ComboBox
		Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
		Me.FilterPanel.SuspendLayout()
		Me.CIMntoGridPanel.suspendlayout()
		CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.MainPanel.SuspendLayout()
		Me.MainPanelCIMntoContainer.SuspendLayout()
		CType(Me.cboEntidad, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'FilterPanel
		'
		Me.FilterPanel.Controls.Add(Me.cboEntidad)
		Me.FilterPanel.Controls.Add(Me.Label1)
		Me.FilterPanel.Location = New System.Drawing.Point(0, 237)
		Me.FilterPanel.Size = New System.Drawing.Size(584, 80)
		'
		'CIMntoGridPanel
		'
		Me.CIMntoGridPanel.Size = New System.Drawing.Size(584, 237)
		'
		'Grid
		'
		Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDContador", "Contador", "IDContador")})
		Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
		Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
		Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
		Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
		Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
		Me.Grid.EntityName = "EntidadContador"
		Me.Grid.Size = New System.Drawing.Size(584, 237)
		Me.Grid.ViewName = "tbEntidadContador"
		'
		'Toolbar
		'
		Me.Toolbar.Size = New System.Drawing.Size(316, 28)
		'
		'Menubar
		'
		Me.Menubar.Location = New System.Drawing.Point(0, 28)
		'
		'MainPanel
		'
		Me.MainPanel.Size = New System.Drawing.Size(584, 317)
		'
		'MainPanelCIMntoContainer
		'
		Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(584, 317)
		'
		'cboEntidad
		'
		cboEntidad_DesignTimeLayout.LayoutString = resources.GetString("cboEntidad_DesignTimeLayout.LayoutString")
		Me.cboEntidad.DesignTimeLayout = cboEntidad_DesignTimeLayout
		Me.cboEntidad.DisabledBackColor = System.Drawing.Color.White
		Me.cboEntidad.DisplayMember = "Entidad"
		Me.cboEntidad.Location = New System.Drawing.Point(180, 30)
		Me.cboEntidad.Name = "cboEntidad"
		Me.cboEntidad.SelectedIndex = -1
		Me.cboEntidad.SelectedItem = Nothing
		Me.cboEntidad.Size = New System.Drawing.Size(224, 21)
		Me.cboEntidad.TabIndex = 2
		Me.cboEntidad.ValueMember = "Entidad"
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(120, 32)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(49, 13)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Entidad"
		'
		'CIContadorEntidad
		'
		Me.AllowUpdate = True
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.ClientSize = New System.Drawing.Size(592, 405)
		Me.EntityName = "EntidadContador"
		Me.Name = "CIContadorEntidad"
		Me.ViewName = "tbEntidadContador"
		Me.FilterPanel.ResumeLayout(False)
		Me.FilterPanel.PerformLayout()
		Me.CIMntoGridPanel.ResumeLayout(False)
		CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
		Me.MainPanel.ResumeLayout(False)
		Me.MainPanelCIMntoContainer.ResumeLayout(False)
		CType(Me.cboEntidad, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

End Class
