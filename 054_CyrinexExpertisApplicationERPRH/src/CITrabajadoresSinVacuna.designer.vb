<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CITrabajadoresSinVacuna
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Friend WithEvents lblTipoVacuna As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdVacuna As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescVacuna As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescSeccion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblDiscapacitado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboDiscapacitado As Cyrinex.Expertis.Engine.UI.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboDiscapacitado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CITrabajadoresSinVacuna))
        Me.lblTipoVacuna = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdVacuna = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescVacuna = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescSeccion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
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
        CType(Me.cboDiscapacitado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblDiscapacitado)
        Me.FilterPanel.Controls.Add(Me.cboDiscapacitado)
        Me.FilterPanel.Controls.Add(Me.ulDescSeccion)
        Me.FilterPanel.Controls.Add(Me.advIdSeccion)
        Me.FilterPanel.Controls.Add(Me.lblSeccion)
        Me.FilterPanel.Controls.Add(Me.ulDescEmpresa)
        Me.FilterPanel.Controls.Add(Me.advIdEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblEmpresa)
        Me.FilterPanel.Controls.Add(Me.ulDescVacuna)
        Me.FilterPanel.Controls.Add(Me.advIdVacuna)
        Me.FilterPanel.Controls.Add(Me.lblTipoVacuna)
        Me.FilterPanel.Size = New System.Drawing.Size(784, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(784, 189)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "RHOperarioVacuna"
        Me.Grid.Size = New System.Drawing.Size(784, 189)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCITrabajadoresSinVacunar"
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
        Me.MainPanel.Size = New System.Drawing.Size(784, 269)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(784, 269)
        '
        'lblTipoVacuna
        '
        Me.lblTipoVacuna.Location = New System.Drawing.Point(7, 27)
        Me.lblTipoVacuna.Name = "lblTipoVacuna"
        Me.lblTipoVacuna.Size = New System.Drawing.Size(49, 13)
        Me.lblTipoVacuna.TabIndex = 0
        Me.lblTipoVacuna.Text = "Vacuna"
        '
        'advIdVacuna
        '
        Me.advIdVacuna.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescVacuna", Me.ulDescVacuna)})
        Me.advIdVacuna.DisabledBackColor = System.Drawing.Color.White
        Me.advIdVacuna.EntityName = "RHTipoVacuna"
        Me.advIdVacuna.Location = New System.Drawing.Point(66, 25)
        Me.advIdVacuna.Name = "advIdVacuna"
        Me.advIdVacuna.PrimaryDataFields = "IDVacuna"
        Me.advIdVacuna.SecondaryDataFields = "IDVacuna"
        Me.advIdVacuna.Size = New System.Drawing.Size(110, 23)
        Me.advIdVacuna.TabIndex = 0
        '
        'ulDescVacuna
        '
        Me.ulDescVacuna.Location = New System.Drawing.Point(181, 25)
        Me.ulDescVacuna.Name = "ulDescVacuna"
        Me.ulDescVacuna.Size = New System.Drawing.Size(213, 23)
        Me.ulDescVacuna.TabIndex = 2
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(7, 54)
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
        Me.advIdEmpresa.Location = New System.Drawing.Point(66, 51)
        Me.advIdEmpresa.Name = "advIdEmpresa"
        Me.advIdEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.Size = New System.Drawing.Size(110, 23)
        Me.advIdEmpresa.TabIndex = 2
        '
        'ulDescEmpresa
        '
        Me.ulDescEmpresa.Location = New System.Drawing.Point(181, 51)
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescEmpresa.Size = New System.Drawing.Size(213, 23)
        Me.ulDescEmpresa.TabIndex = 5
        '
        'lblSeccion
        '
        Me.lblSeccion.Location = New System.Drawing.Point(400, 56)
        Me.lblSeccion.Name = "lblSeccion"
        Me.lblSeccion.Size = New System.Drawing.Size(51, 13)
        Me.lblSeccion.TabIndex = 6
        Me.lblSeccion.Text = "Sección"
        '
        'advIdSeccion
        '
        Me.advIdSeccion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescSeccion", Me.ulDescSeccion)})
        Me.advIdSeccion.DisabledBackColor = System.Drawing.Color.White
        Me.advIdSeccion.EntityName = "RHSeccion"
        Me.advIdSeccion.Location = New System.Drawing.Point(489, 51)
        Me.advIdSeccion.Name = "advIdSeccion"
        Me.advIdSeccion.PrimaryDataFields = "IDSeccion"
        Me.advIdSeccion.SecondaryDataFields = "IDSeccion"
        Me.advIdSeccion.Size = New System.Drawing.Size(110, 23)
        Me.advIdSeccion.TabIndex = 3
        '
        'ulDescSeccion
        '
        Me.ulDescSeccion.Location = New System.Drawing.Point(604, 51)
        Me.ulDescSeccion.Name = "ulDescSeccion"
        Me.ulDescSeccion.Size = New System.Drawing.Size(174, 23)
        Me.ulDescSeccion.TabIndex = 8
        '
        'lblDiscapacitado
        '
        Me.lblDiscapacitado.Location = New System.Drawing.Point(400, 30)
        Me.lblDiscapacitado.Name = "lblDiscapacitado"
        Me.lblDiscapacitado.Size = New System.Drawing.Size(86, 13)
        Me.lblDiscapacitado.TabIndex = 11
        Me.lblDiscapacitado.Text = "Discapacitado"
        '
        'cboDiscapacitado
        '
        cboDiscapacitado_DesignTimeLayout.LayoutString = resources.GetString("cboDiscapacitado_DesignTimeLayout.LayoutString")
        Me.cboDiscapacitado.DesignTimeLayout = cboDiscapacitado_DesignTimeLayout
        Me.cboDiscapacitado.DisabledBackColor = System.Drawing.Color.White
        Me.cboDiscapacitado.Location = New System.Drawing.Point(489, 27)
        Me.cboDiscapacitado.Name = "cboDiscapacitado"
        Me.cboDiscapacitado.SelectedIndex = -1
        Me.cboDiscapacitado.SelectedItem = Nothing
        Me.cboDiscapacitado.Size = New System.Drawing.Size(110, 21)
        Me.cboDiscapacitado.TabIndex = 1
        '
        'CITrabajadoresSinVacuna
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 357)
        Me.EntityName = "RHOperarioVacuna"
        Me.Name = "CITrabajadoresSinVacuna"
        Me.Text = "CITrabajadoresSinVacuna"
        Me.ViewName = "vCITrabajadoresSinVacunar"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboDiscapacitado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
