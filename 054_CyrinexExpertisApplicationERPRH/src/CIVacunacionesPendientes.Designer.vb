<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIVacunacionesPendientes
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente método
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblVacuna As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDVacuna As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescVacuna As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cboAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblDiscapacitado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboDiscapacitado As Cyrinex.Expertis.Engine.UI.ComboBox

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboAño_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboDiscapacitado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIVacunacionesPendientes))
        Me.lblVacuna = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDVacuna = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescVacuna = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboAño = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblDiscapacitado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboDiscapacitado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDiscapacitado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblDiscapacitado)
        Me.FilterPanel.Controls.Add(Me.cboDiscapacitado)
        Me.FilterPanel.Controls.Add(Me.cboAño)
        Me.FilterPanel.Controls.Add(Me.lblAño)
        Me.FilterPanel.Controls.Add(Me.ulDescEmpresa)
        Me.FilterPanel.Controls.Add(Me.advIdEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblEmpresa)
        Me.FilterPanel.Controls.Add(Me.ulDescVacuna)
        Me.FilterPanel.Controls.Add(Me.advIDVacuna)
        Me.FilterPanel.Controls.Add(Me.lblVacuna)
        Me.FilterPanel.Size = New System.Drawing.Size(608, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(608, 189)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "RHOperarioVacuna"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(608, 189)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCIVacunacionesPendientes"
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
        Me.MainPanel.Size = New System.Drawing.Size(608, 269)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(608, 269)
        '
        'lblVacuna
        '
        Me.lblVacuna.Location = New System.Drawing.Point(10, 24)
        Me.lblVacuna.Name = "lblVacuna"
        Me.lblVacuna.Size = New System.Drawing.Size(49, 13)
        Me.lblVacuna.TabIndex = 0
        Me.lblVacuna.Text = "Vacuna"
        '
        'advIDVacuna
        '
        Me.advIDVacuna.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescVacuna", Me.ulDescVacuna)})
        Me.advIDVacuna.DisabledBackColor = System.Drawing.Color.White
        Me.advIDVacuna.EntityName = "RHTipoVacuna"
        Me.advIDVacuna.Location = New System.Drawing.Point(71, 21)
        Me.advIDVacuna.Name = "advIDVacuna"
        Me.advIDVacuna.PrimaryDataFields = "IDVacuna"
        Me.advIDVacuna.SecondaryDataFields = "IDVacuna"
        Me.advIDVacuna.Size = New System.Drawing.Size(92, 23)
        Me.advIDVacuna.TabIndex = 1
        '
        'ulDescVacuna
        '
        Me.ulDescVacuna.Location = New System.Drawing.Point(169, 20)
        Me.ulDescVacuna.Name = "ulDescVacuna"
        Me.ulDescVacuna.Size = New System.Drawing.Size(255, 24)
        Me.ulDescVacuna.TabIndex = 2
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(10, 50)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 3
        Me.lblEmpresa.Text = "Empresa"
        '
        'advIdEmpresa
        '
        Me.advIdEmpresa.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEmpresa", Me.ulDescEmpresa)})
        Me.advIdEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIdEmpresa.EntityName = "RHEmpresa"
        Me.advIdEmpresa.Location = New System.Drawing.Point(71, 48)
        Me.advIdEmpresa.Name = "advIdEmpresa"
        Me.advIdEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.Size = New System.Drawing.Size(92, 23)
        Me.advIdEmpresa.TabIndex = 4
        '
        'ulDescEmpresa
        '
        Me.ulDescEmpresa.Location = New System.Drawing.Point(169, 47)
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescEmpresa.Size = New System.Drawing.Size(255, 24)
        Me.ulDescEmpresa.TabIndex = 5
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(432, 27)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 6
        Me.lblAño.Text = "Año"
        '
        'cboAño
        '
        Me.cboAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboAño_DesignTimeLayout.LayoutString = resources.GetString("cboAño_DesignTimeLayout.LayoutString")
        Me.cboAño.DesignTimeLayout = cboAño_DesignTimeLayout
        Me.cboAño.DisabledBackColor = System.Drawing.Color.White
        Me.cboAño.DisplayMember = "Año"
        Me.cboAño.Location = New System.Drawing.Point(521, 23)
        Me.cboAño.MaxLength = 4
        Me.cboAño.Name = "cboAño"
        Me.cboAño.SelectedIndex = -1
        Me.cboAño.SelectedItem = Nothing
        Me.cboAño.Size = New System.Drawing.Size(80, 21)
        Me.cboAño.TabIndex = 7
        Me.cboAño.ValueMember = "Año"
        '
        'lblDiscapacitado
        '
        Me.lblDiscapacitado.Location = New System.Drawing.Point(432, 54)
        Me.lblDiscapacitado.Name = "lblDiscapacitado"
        Me.lblDiscapacitado.Size = New System.Drawing.Size(86, 13)
        Me.lblDiscapacitado.TabIndex = 21
        Me.lblDiscapacitado.Text = "Discapacitado"
        '
        'cboDiscapacitado
        '
        cboDiscapacitado_DesignTimeLayout.LayoutString = resources.GetString("cboDiscapacitado_DesignTimeLayout.LayoutString")
        Me.cboDiscapacitado.DesignTimeLayout = cboDiscapacitado_DesignTimeLayout
        Me.cboDiscapacitado.DisabledBackColor = System.Drawing.Color.White
        Me.cboDiscapacitado.Location = New System.Drawing.Point(521, 50)
        Me.cboDiscapacitado.Name = "cboDiscapacitado"
        Me.cboDiscapacitado.SelectedIndex = -1
        Me.cboDiscapacitado.SelectedItem = Nothing
        Me.cboDiscapacitado.Size = New System.Drawing.Size(80, 21)
        Me.cboDiscapacitado.TabIndex = 20
        '
        'CIVacunacionesPendientes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(616, 357)
        Me.EntityName = "RHOperarioVacuna"
        Me.Name = "CIVacunacionesPendientes"
        Me.Text = "CIVacunacionesPendientes"
        Me.ViewName = "vCIVacunacionesPendientes"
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
        CType(Me.cboDiscapacitado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
