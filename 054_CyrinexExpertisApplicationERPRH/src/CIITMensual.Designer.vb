Partial Class CIITMensual

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblMes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboMes As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblDiscapacitado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboDiscapacitado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblTipoIT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboTipoIT As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents ulDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIdEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIncluirIncidencias As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxIncluirIncidencias As Cyrinex.Expertis.Engine.UI.ComboBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboAño_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboMes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboDiscapacitado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboTipoIT_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxIncluirIncidencias_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIITMensual))
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboAño = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblMes = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboMes = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblDiscapacitado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboDiscapacitado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoIT = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboTipoIT = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIdEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIncluirIncidencias = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxIncluirIncidencias = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDiscapacitado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTipoIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIncluirIncidencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblIncluirIncidencias)
        Me.FilterPanel.Controls.Add(Me.cbxIncluirIncidencias)
        Me.FilterPanel.Controls.Add(Me.ulDescEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblIdEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblTipoIT)
        Me.FilterPanel.Controls.Add(Me.lblDiscapacitado)
        Me.FilterPanel.Controls.Add(Me.lblMes)
        Me.FilterPanel.Controls.Add(Me.lblAño)
        Me.FilterPanel.Controls.Add(Me.advIdEmpresa)
        Me.FilterPanel.Controls.Add(Me.cboTipoIT)
        Me.FilterPanel.Controls.Add(Me.cboDiscapacitado)
        Me.FilterPanel.Controls.Add(Me.cboMes)
        Me.FilterPanel.Controls.Add(Me.cboAño)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 270)
        Me.FilterPanel.Size = New System.Drawing.Size(744, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(744, 270)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDPatologia", "RHPatologia", "IDPatologia", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescPatologia", "DescPatologia")}))})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "RHOperarioIT"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 3
        Me.Grid.Size = New System.Drawing.Size(744, 270)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(293, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(744, 350)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(744, 350)
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(11, 52)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 3
        Me.lblAño.Text = "Año"
        '
        'cboAño
        '
        Me.cboAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboAño_DesignTimeLayout.LayoutString = resources.GetString("cboAño_DesignTimeLayout.LayoutString")
        Me.cboAño.DesignTimeLayout = cboAño_DesignTimeLayout
        Me.cboAño.DisabledBackColor = System.Drawing.Color.White
        Me.cboAño.DisplayMember = "Año"
        Me.cboAño.Location = New System.Drawing.Point(72, 51)
        Me.cboAño.Name = "cboAño"
        Me.cboAño.SelectedIndex = -1
        Me.cboAño.SelectedItem = Nothing
        Me.cboAño.Size = New System.Drawing.Size(80, 21)
        Me.cboAño.TabIndex = 2
        Me.cboAño.ValueMember = "Año"
        '
        'lblMes
        '
        Me.lblMes.Location = New System.Drawing.Point(160, 52)
        Me.lblMes.Name = "lblMes"
        Me.lblMes.Size = New System.Drawing.Size(29, 13)
        Me.lblMes.TabIndex = 5
        Me.lblMes.Text = "Mes"
        '
        'cboMes
        '
        Me.cboMes.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboMes_DesignTimeLayout.LayoutString = resources.GetString("cboMes_DesignTimeLayout.LayoutString")
        Me.cboMes.DesignTimeLayout = cboMes_DesignTimeLayout
        Me.cboMes.DisabledBackColor = System.Drawing.Color.White
        Me.cboMes.Enabled = False
        Me.cboMes.Location = New System.Drawing.Point(192, 51)
        Me.cboMes.Name = "cboMes"
        Me.cboMes.SelectedIndex = -1
        Me.cboMes.SelectedItem = Nothing
        Me.cboMes.Size = New System.Drawing.Size(104, 21)
        Me.cboMes.TabIndex = 3
        '
        'lblDiscapacitado
        '
        Me.lblDiscapacitado.Location = New System.Drawing.Point(530, 29)
        Me.lblDiscapacitado.Name = "lblDiscapacitado"
        Me.lblDiscapacitado.Size = New System.Drawing.Size(86, 13)
        Me.lblDiscapacitado.TabIndex = 7
        Me.lblDiscapacitado.Text = "Discapacitado"
        '
        'cboDiscapacitado
        '
        cboDiscapacitado_DesignTimeLayout.LayoutString = resources.GetString("cboDiscapacitado_DesignTimeLayout.LayoutString")
        Me.cboDiscapacitado.DesignTimeLayout = cboDiscapacitado_DesignTimeLayout
        Me.cboDiscapacitado.DisabledBackColor = System.Drawing.Color.White
        Me.cboDiscapacitado.Location = New System.Drawing.Point(621, 26)
        Me.cboDiscapacitado.Name = "cboDiscapacitado"
        Me.cboDiscapacitado.SelectedIndex = -1
        Me.cboDiscapacitado.SelectedItem = Nothing
        Me.cboDiscapacitado.Size = New System.Drawing.Size(112, 21)
        Me.cboDiscapacitado.TabIndex = 1
        '
        'lblTipoIT
        '
        Me.lblTipoIT.Location = New System.Drawing.Point(530, 52)
        Me.lblTipoIT.Name = "lblTipoIT"
        Me.lblTipoIT.Size = New System.Drawing.Size(47, 13)
        Me.lblTipoIT.TabIndex = 9
        Me.lblTipoIT.Text = "Tipo IT"
        '
        'cboTipoIT
        '
        cboTipoIT_DesignTimeLayout.LayoutString = resources.GetString("cboTipoIT_DesignTimeLayout.LayoutString")
        Me.cboTipoIT.DesignTimeLayout = cboTipoIT_DesignTimeLayout
        Me.cboTipoIT.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoIT.Location = New System.Drawing.Point(621, 51)
        Me.cboTipoIT.Name = "cboTipoIT"
        Me.cboTipoIT.SelectedIndex = -1
        Me.cboTipoIT.SelectedItem = Nothing
        Me.cboTipoIT.Size = New System.Drawing.Size(112, 21)
        Me.cboTipoIT.TabIndex = 5
        '
        'ulDescEmpresa
        '
        Me.TryDataBinding(Me.ulDescEmpresa, New System.Windows.Forms.Binding("Text", Me.advIdEmpresa, "DescEmpresa", True))
        Me.ulDescEmpresa.Location = New System.Drawing.Point(160, 24)
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescEmpresa.Size = New System.Drawing.Size(360, 23)
        Me.ulDescEmpresa.TabIndex = 16
        '
        'lblIdEmpresa
        '
        Me.lblIdEmpresa.Location = New System.Drawing.Point(11, 26)
        Me.lblIdEmpresa.Name = "lblIdEmpresa"
        Me.lblIdEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblIdEmpresa.TabIndex = 15
        Me.lblIdEmpresa.Text = "Empresa"
        '
        'advIdEmpresa
        '
        Me.advIdEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIdEmpresa.EntityName = "RHEmpresa"
        Me.advIdEmpresa.Location = New System.Drawing.Point(72, 24)
        Me.advIdEmpresa.Name = "advIdEmpresa"
        Me.advIdEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.Size = New System.Drawing.Size(80, 23)
        Me.advIdEmpresa.TabIndex = 0
        '
        'lblIncluirIncidencias
        '
        Me.lblIncluirIncidencias.Location = New System.Drawing.Point(322, 55)
        Me.lblIncluirIncidencias.Name = "lblIncluirIncidencias"
        Me.lblIncluirIncidencias.Size = New System.Drawing.Size(109, 13)
        Me.lblIncluirIncidencias.TabIndex = 18
        Me.lblIncluirIncidencias.Text = "Incluir incidencias"
        Me.lblIncluirIncidencias.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cbxIncluirIncidencias
        '
        cbxIncluirIncidencias_DesignTimeLayout.LayoutString = resources.GetString("cbxIncluirIncidencias_DesignTimeLayout.LayoutString")
        Me.cbxIncluirIncidencias.DesignTimeLayout = cbxIncluirIncidencias_DesignTimeLayout
        Me.cbxIncluirIncidencias.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIncluirIncidencias.Location = New System.Drawing.Point(436, 52)
        Me.cbxIncluirIncidencias.Name = "cbxIncluirIncidencias"
        Me.cbxIncluirIncidencias.SelectedIndex = -1
        Me.cbxIncluirIncidencias.SelectedItem = Nothing
        Me.cbxIncluirIncidencias.Size = New System.Drawing.Size(84, 21)
        Me.cbxIncluirIncidencias.TabIndex = 4
        '
        'CIITMensual
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(752, 438)
        Me.EntityName = "RHOperarioIT"
        Me.Name = "CIITMensual"
        Me.Text = "CIITMensual"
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
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDiscapacitado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTipoIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIncluirIncidencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
