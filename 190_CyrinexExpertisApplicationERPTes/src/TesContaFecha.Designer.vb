Partial Class TesContaFecha
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    ' NOTA: el Diseñador de Windows Forms requiere el siguiente método
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboDiferencia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEspecial_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TesContaFecha))
        Me.cboDiferencia = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lbltxtTitulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcboDiferencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcbxFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.lbladvContable = New Cyrinex.Expertis.Engine.UI.Label
        Me.lbladvIDProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lbladvIDCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTitulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.advContable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cmbEspecial = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblEspecial = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboDiferencia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEspecial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cmbEspecial)
        Me.FilterPanel.Controls.Add(Me.LblEspecial)
        Me.FilterPanel.Controls.Add(Me.cboDiferencia)
        Me.FilterPanel.Controls.Add(Me.cbxFecha)
        Me.FilterPanel.Controls.Add(Me.lbltxtTitulo)
        Me.FilterPanel.Controls.Add(Me.lblcboDiferencia)
        Me.FilterPanel.Controls.Add(Me.lblcbxFecha)
        Me.FilterPanel.Controls.Add(Me.lbladvContable)
        Me.FilterPanel.Controls.Add(Me.lbladvIDProveedor)
        Me.FilterPanel.Controls.Add(Me.lbladvIDCliente)
        Me.FilterPanel.Controls.Add(Me.txtTitulo)
        Me.FilterPanel.Controls.Add(Me.advContable)
        Me.FilterPanel.Controls.Add(Me.advIDProveedor)
        Me.FilterPanel.Controls.Add(Me.advIDCliente)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 293)
        Me.FilterPanel.Size = New System.Drawing.Size(592, 96)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(592, 293)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Size = New System.Drawing.Size(592, 293)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'Toolbar
        '
        Me.Toolbar.Location = New System.Drawing.Point(49, 0)
        Me.Toolbar.Size = New System.Drawing.Size(203, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(592, 389)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(592, 389)
        '
        'cboDiferencia
        '
        cboDiferencia_DesignTimeLayout.LayoutString = resources.GetString("cboDiferencia_DesignTimeLayout.LayoutString")
        Me.cboDiferencia.DesignTimeLayout = cboDiferencia_DesignTimeLayout
        Me.cboDiferencia.DisabledBackColor = System.Drawing.Color.White
        Me.cboDiferencia.Location = New System.Drawing.Point(360, 16)
        Me.cboDiferencia.Name = "cboDiferencia"
        Me.cboDiferencia.SelectedIndex = -1
        Me.cboDiferencia.SelectedItem = Nothing
        Me.cboDiferencia.Size = New System.Drawing.Size(218, 21)
        Me.cboDiferencia.TabIndex = 3
        '
        'cbxFecha
        '
        Me.cbxFecha.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFecha.Location = New System.Drawing.Point(80, 64)
        Me.cbxFecha.Name = "cbxFecha"
        Me.cbxFecha.Size = New System.Drawing.Size(104, 21)
        Me.cbxFecha.TabIndex = 2
        '
        'lbltxtTitulo
        '
        Me.lbltxtTitulo.Location = New System.Drawing.Point(264, 40)
        Me.lbltxtTitulo.Name = "lbltxtTitulo"
        Me.lbltxtTitulo.Size = New System.Drawing.Size(38, 13)
        Me.lbltxtTitulo.TabIndex = 43
        Me.lbltxtTitulo.Text = "Titulo"
        '
        'lblcboDiferencia
        '
        Me.lblcboDiferencia.Location = New System.Drawing.Point(264, 16)
        Me.lblcboDiferencia.Name = "lblcboDiferencia"
        Me.lblcboDiferencia.Size = New System.Drawing.Size(92, 13)
        Me.lblcboDiferencia.TabIndex = 42
        Me.lblcboDiferencia.Text = "Con Diferencia"
        '
        'lblcbxFecha
        '
        Me.lblcbxFecha.Location = New System.Drawing.Point(16, 64)
        Me.lblcbxFecha.Name = "lblcbxFecha"
        Me.lblcbxFecha.Size = New System.Drawing.Size(44, 13)
        Me.lblcbxFecha.TabIndex = 41
        Me.lblcbxFecha.Text = "Fecha "
        '
        'lbladvContable
        '
        Me.lbladvContable.Location = New System.Drawing.Point(16, 40)
        Me.lbladvContable.Name = "lbladvContable"
        Me.lbladvContable.Size = New System.Drawing.Size(58, 13)
        Me.lbladvContable.TabIndex = 40
        Me.lbladvContable.Text = "Contable"
        '
        'lbladvIDProveedor
        '
        Me.lbladvIDProveedor.Location = New System.Drawing.Point(16, 16)
        Me.lbladvIDProveedor.Name = "lbladvIDProveedor"
        Me.lbladvIDProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lbladvIDProveedor.TabIndex = 39
        Me.lbladvIDProveedor.Text = "Proveedor"
        Me.lbladvIDProveedor.Visible = False
        '
        'lbladvIDCliente
        '
        Me.lbladvIDCliente.Location = New System.Drawing.Point(16, 16)
        Me.lbladvIDCliente.Name = "lbladvIDCliente"
        Me.lbladvIDCliente.Size = New System.Drawing.Size(47, 13)
        Me.lbladvIDCliente.TabIndex = 38
        Me.lbladvIDCliente.Text = "Cliente"
        '
        'txtTitulo
        '
        Me.txtTitulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtTitulo.Location = New System.Drawing.Point(360, 40)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(218, 21)
        Me.txtTitulo.TabIndex = 4
        '
        'advContable
        '
        Me.advContable.DisabledBackColor = System.Drawing.Color.White
        Me.advContable.EntityName = "PlanContable"
        Me.advContable.Location = New System.Drawing.Point(80, 40)
        Me.advContable.Name = "advContable"
        Me.advContable.SecondaryDataFields = "IDCContable"
        Me.advContable.Size = New System.Drawing.Size(104, 23)
        Me.advContable.TabIndex = 1
        Me.advContable.ViewName = "tbPlanContable"
        '
        'advIDProveedor
        '
        Me.advIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.advIDProveedor.EntityName = "Proveedor"
        Me.advIDProveedor.Location = New System.Drawing.Point(80, 16)
        Me.advIDProveedor.Name = "advIDProveedor"
        Me.advIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.advIDProveedor.Size = New System.Drawing.Size(104, 23)
        Me.advIDProveedor.TabIndex = 0
        Me.advIDProveedor.ViewName = "tbMaestroProveedor"
        Me.advIDProveedor.Visible = False
        '
        'advIDCliente
        '
        Me.advIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCliente.EntityName = "Cliente"
        Me.advIDCliente.Location = New System.Drawing.Point(80, 16)
        Me.advIDCliente.Name = "advIDCliente"
        Me.advIDCliente.PrimaryDataFields = "IDCliente"
        Me.advIDCliente.SecondaryDataFields = "IDCliente"
        Me.advIDCliente.Size = New System.Drawing.Size(104, 23)
        Me.advIDCliente.TabIndex = 0
        Me.advIDCliente.ViewName = "tbMaestroCliente"
        '
        'cmbEspecial
        '
        Me.cmbEspecial.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cmbEspecial_DesignTimeLayout.LayoutString = resources.GetString("cmbEspecial_DesignTimeLayout.LayoutString")
        Me.cmbEspecial.DesignTimeLayout = cmbEspecial_DesignTimeLayout
        Me.cmbEspecial.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEspecial.DisplayMember = "Text"
        Me.cmbEspecial.Location = New System.Drawing.Point(360, 64)
        Me.cmbEspecial.Name = "cmbEspecial"
        Me.cmbEspecial.SelectedIndex = -1
        Me.cmbEspecial.SelectedItem = Nothing
        Me.cmbEspecial.Size = New System.Drawing.Size(87, 21)
        Me.cmbEspecial.TabIndex = 5
        Me.cmbEspecial.ValueMember = "Value"
        '
        'LblEspecial
        '
        Me.LblEspecial.Location = New System.Drawing.Point(264, 64)
        Me.LblEspecial.Name = "LblEspecial"
        Me.LblEspecial.Size = New System.Drawing.Size(53, 13)
        Me.LblEspecial.TabIndex = 49
        Me.LblEspecial.Text = "Especial"
        Me.LblEspecial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TesContaFecha
        '
        Me.AllowDynamicFilter = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(600, 477)
        Me.EntityName = ""
        Me.KeyField = ""
        Me.Name = "TesContaFecha"
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboDiferencia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEspecial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbxFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lbltxtTitulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcbxFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbladvContable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbladvIDProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbladvIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTitulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents advContable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected Friend WithEvents cboDiferencia As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected Friend WithEvents lblcboDiferencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbEspecial As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblEspecial As Cyrinex.Expertis.Engine.UI.Label

End Class
