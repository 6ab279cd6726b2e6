Imports Cyrinex.Expertis.Engine.UI

Partial Class TesConta
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Friend WithEvents FwITitulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwIEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwIContable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwIProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwICliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIDProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiContable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblITitulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbResul0 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblResul0 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbEspecial As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblEspecial As Cyrinex.Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbResul0_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbEspecial_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TesConta))
        Me.FwITitulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwIEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FwIContable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FwIProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FwICliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiContable = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblITitulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbResul0 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblResul0 = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbEspecial = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblEspecial = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbResul0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEspecial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.CmbEspecial)
        Me.FilterPanel.Controls.Add(Me.LblEspecial)
        Me.FilterPanel.Controls.Add(Me.CmbResul0)
        Me.FilterPanel.Controls.Add(Me.LblResul0)
        Me.FilterPanel.Controls.Add(Me.lblITitulo)
        Me.FilterPanel.Controls.Add(Me.lblFwiEjercicio)
        Me.FilterPanel.Controls.Add(Me.lblFwiContable)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDProveedor)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDCliente)
        Me.FilterPanel.Controls.Add(Me.FwITitulo)
        Me.FilterPanel.Controls.Add(Me.FwIEjercicio)
        Me.FilterPanel.Controls.Add(Me.FwIContable)
        Me.FilterPanel.Controls.Add(Me.FwIProveedor)
        Me.FilterPanel.Controls.Add(Me.FwICliente)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 285)
        Me.FilterPanel.Size = New System.Drawing.Size(592, 104)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(592, 285)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "Cobro"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDCobro"
        Me.Grid.RequeryManually = True
        Me.Grid.Size = New System.Drawing.Size(592, 285)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCtlCIComparacionSaldoCobro"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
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
        'FwITitulo
        '
        Me.FwITitulo.DisabledBackColor = System.Drawing.Color.White
        Me.FwITitulo.Location = New System.Drawing.Point(296, 24)
        Me.FwITitulo.Name = "FwITitulo"
        Me.FwITitulo.Size = New System.Drawing.Size(288, 21)
        Me.FwITitulo.TabIndex = 3
        '
        'FwIEjercicio
        '
        Me.FwIEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.FwIEjercicio.EntityName = "EjercicioContable"
        Me.FwIEjercicio.Location = New System.Drawing.Point(80, 72)
        Me.FwIEjercicio.Name = "FwIEjercicio"
        Me.FwIEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.FwIEjercicio.Size = New System.Drawing.Size(104, 23)
        Me.FwIEjercicio.TabIndex = 2
        Me.FwIEjercicio.ViewName = "tbMaestroEjercicio"
        '
        'FwIContable
        '
        Me.FwIContable.DisabledBackColor = System.Drawing.Color.White
        Me.FwIContable.EntityName = "PlanContable"
        Me.FwIContable.Location = New System.Drawing.Point(80, 48)
        Me.FwIContable.Name = "FwIContable"
        Me.FwIContable.SecondaryDataFields = "IDCContable"
        Me.FwIContable.Size = New System.Drawing.Size(104, 23)
        Me.FwIContable.TabIndex = 1
        Me.FwIContable.ViewName = "tbPlanContable"
        '
        'FwIProveedor
        '
        Me.FwIProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.FwIProveedor.EntityName = "Proveedor"
        Me.FwIProveedor.Location = New System.Drawing.Point(80, 24)
        Me.FwIProveedor.Name = "FwIProveedor"
        Me.FwIProveedor.SecondaryDataFields = "IDProveedor"
        Me.FwIProveedor.Size = New System.Drawing.Size(104, 23)
        Me.FwIProveedor.TabIndex = 0
        Me.FwIProveedor.ViewName = "tbMaestroProveedor"
        Me.FwIProveedor.Visible = False
        '
        'FwICliente
        '
        Me.FwICliente.DisabledBackColor = System.Drawing.Color.White
        Me.FwICliente.EntityName = "Cliente"
        Me.FwICliente.Location = New System.Drawing.Point(80, 24)
        Me.FwICliente.Name = "FwICliente"
        Me.FwICliente.PrimaryDataFields = "IDCliente"
        Me.FwICliente.SecondaryDataFields = "IDCliente"
        Me.FwICliente.Size = New System.Drawing.Size(104, 23)
        Me.FwICliente.TabIndex = 0
        Me.FwICliente.ViewName = "tbMaestroCliente"
        '
        'lblFwiIDCliente
        '
        Me.lblFwiIDCliente.Location = New System.Drawing.Point(8, 21)
        Me.lblFwiIDCliente.Name = "lblFwiIDCliente"
        Me.lblFwiIDCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblFwiIDCliente.TabIndex = 13
        Me.lblFwiIDCliente.Text = "Cliente"
        '
        'lblFwiIDProveedor
        '
        Me.lblFwiIDProveedor.Location = New System.Drawing.Point(8, 24)
        Me.lblFwiIDProveedor.Name = "lblFwiIDProveedor"
        Me.lblFwiIDProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblFwiIDProveedor.TabIndex = 14
        Me.lblFwiIDProveedor.Text = "Proveedor"
        Me.lblFwiIDProveedor.Visible = False
        '
        'lblFwiContable
        '
        Me.lblFwiContable.Location = New System.Drawing.Point(8, 48)
        Me.lblFwiContable.Name = "lblFwiContable"
        Me.lblFwiContable.Size = New System.Drawing.Size(58, 13)
        Me.lblFwiContable.TabIndex = 15
        Me.lblFwiContable.Text = "Contable"
        '
        'lblFwiEjercicio
        '
        Me.lblFwiEjercicio.Location = New System.Drawing.Point(8, 72)
        Me.lblFwiEjercicio.Name = "lblFwiEjercicio"
        Me.lblFwiEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblFwiEjercicio.TabIndex = 16
        Me.lblFwiEjercicio.Text = "Ejercicio"
        '
        'lblITitulo
        '
        Me.lblITitulo.Location = New System.Drawing.Point(248, 24)
        Me.lblITitulo.Name = "lblITitulo"
        Me.lblITitulo.Size = New System.Drawing.Size(38, 13)
        Me.lblITitulo.TabIndex = 19
        Me.lblITitulo.Text = "Titulo"
        '
        'CmbResul0
        '
        Me.CmbResul0.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbResul0_DesignTimeLayout.LayoutString = resources.GetString("CmbResul0_DesignTimeLayout.LayoutString")
        Me.CmbResul0.DesignTimeLayout = CmbResul0_DesignTimeLayout
        Me.CmbResul0.DisabledBackColor = System.Drawing.Color.White
        Me.CmbResul0.DisplayMember = "Text"
        Me.CmbResul0.Location = New System.Drawing.Point(344, 48)
        Me.CmbResul0.Name = "CmbResul0"
        Me.CmbResul0.SelectedIndex = -1
        Me.CmbResul0.SelectedItem = Nothing
        Me.CmbResul0.Size = New System.Drawing.Size(88, 21)
        Me.CmbResul0.TabIndex = 4
        Me.CmbResul0.ValueMember = "Value"
        '
        'LblResul0
        '
        Me.LblResul0.Location = New System.Drawing.Point(248, 48)
        Me.LblResul0.Name = "LblResul0"
        Me.LblResul0.Size = New System.Drawing.Size(92, 13)
        Me.LblResul0.TabIndex = 22
        Me.LblResul0.Text = "Con Diferencia"
        Me.LblResul0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbEspecial
        '
        Me.CmbEspecial.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbEspecial_DesignTimeLayout.LayoutString = resources.GetString("CmbEspecial_DesignTimeLayout.LayoutString")
        Me.CmbEspecial.DesignTimeLayout = CmbEspecial_DesignTimeLayout
        Me.CmbEspecial.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEspecial.DisplayMember = "Text"
        Me.CmbEspecial.Location = New System.Drawing.Point(345, 74)
        Me.CmbEspecial.Name = "CmbEspecial"
        Me.CmbEspecial.SelectedIndex = -1
        Me.CmbEspecial.SelectedItem = Nothing
        Me.CmbEspecial.Size = New System.Drawing.Size(87, 21)
        Me.CmbEspecial.TabIndex = 5
        Me.CmbEspecial.ValueMember = "Value"
        '
        'LblEspecial
        '
        Me.LblEspecial.Location = New System.Drawing.Point(250, 73)
        Me.LblEspecial.Name = "LblEspecial"
        Me.LblEspecial.Size = New System.Drawing.Size(53, 13)
        Me.LblEspecial.TabIndex = 25
        Me.LblEspecial.Text = "Especial"
        Me.LblEspecial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TesConta
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(600, 477)
        Me.EntityName = "Cobro"
        Me.KeyField = "IDCobro"
        Me.Name = "TesConta"
        Me.ViewName = "vCtlCIComparacionSaldoCobro"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbResul0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEspecial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
