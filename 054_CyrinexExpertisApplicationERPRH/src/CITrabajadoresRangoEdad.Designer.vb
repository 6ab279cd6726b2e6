Option Compare Text

Partial Class CITrabajadoresRangoEdad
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

    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents cboMes As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblMes As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cboAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label


    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboMes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CITrabajadoresRangoEdad))
        Dim cboAño_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cboMes = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblMes = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboAño = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboMes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cboMes)
        Me.FilterPanel.Controls.Add(Me.lblMes)
        Me.FilterPanel.Controls.Add(Me.cboAño)
        Me.FilterPanel.Controls.Add(Me.lblAño)
        Me.FilterPanel.Controls.Add(Me.ulDescEmpresa)
        Me.FilterPanel.Controls.Add(Me.advIdEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblEmpresa)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 213)
        Me.FilterPanel.Size = New System.Drawing.Size(632, 56)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(632, 213)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(632, 213)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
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
        Me.MainPanel.Size = New System.Drawing.Size(632, 269)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(632, 269)
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(8, 27)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 0
        Me.lblEmpresa.Text = "Empresa"
        '
        'advIdEmpresa
        '
        Me.advIdEmpresa.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEmpresa", Me.ulDescEmpresa)})
        Me.advIdEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIdEmpresa.EntityName = "RHEmpresa"
        Me.advIdEmpresa.Location = New System.Drawing.Point(70, 24)
        Me.advIdEmpresa.Name = "advIdEmpresa"
        Me.advIdEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.Size = New System.Drawing.Size(90, 23)
        Me.advIdEmpresa.TabIndex = 0
        '
        'ulDescEmpresa
        '
        Me.ulDescEmpresa.Location = New System.Drawing.Point(165, 24)
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescEmpresa.Size = New System.Drawing.Size(184, 23)
        Me.ulDescEmpresa.TabIndex = 2
        '
        'cboMes
        '
        cboMes_DesignTimeLayout.LayoutString = resources.GetString("cboMes_DesignTimeLayout.LayoutString")
        Me.cboMes.DesignTimeLayout = cboMes_DesignTimeLayout
        Me.cboMes.DisabledBackColor = System.Drawing.Color.White
        Me.cboMes.Location = New System.Drawing.Point(510, 26)
        Me.cboMes.Name = "cboMes"
        Me.cboMes.SelectedIndex = -1
        Me.cboMes.SelectedItem = Nothing
        Me.cboMes.Size = New System.Drawing.Size(112, 21)
        Me.cboMes.TabIndex = 2
        '
        'lblMes
        '
        Me.lblMes.Location = New System.Drawing.Point(474, 28)
        Me.lblMes.Name = "lblMes"
        Me.lblMes.Size = New System.Drawing.Size(29, 13)
        Me.lblMes.TabIndex = 10
        Me.lblMes.Text = "Mes"
        '
        'cboAño
        '
        Me.cboAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboAño_DesignTimeLayout.LayoutString = resources.GetString("cboAño_DesignTimeLayout.LayoutString")
        Me.cboAño.DesignTimeLayout = cboAño_DesignTimeLayout
        Me.cboAño.DisabledBackColor = System.Drawing.Color.White
        Me.cboAño.DisplayMember = "Año"
        Me.cboAño.Location = New System.Drawing.Point(394, 26)
        Me.cboAño.MaxLength = 4
        Me.cboAño.Name = "cboAño"
        Me.cboAño.SelectedIndex = -1
        Me.cboAño.SelectedItem = Nothing
        Me.cboAño.Size = New System.Drawing.Size(72, 21)
        Me.cboAño.TabIndex = 1
        Me.cboAño.ValueMember = "Año"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(361, 28)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 8
        Me.lblAño.Text = "Año"
        '
        'CITrabajadoresRangoEdad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(640, 357)
        Me.EntityName = ""
        Me.Name = "CITrabajadoresRangoEdad"
        Me.Text = "CITrabajadoresRangoEdad"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboMes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
