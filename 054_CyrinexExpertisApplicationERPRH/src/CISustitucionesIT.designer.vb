Partial Class CISustitucionesIT
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CISustitucionesIT))
        Me.cboAño = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblDiscapacidad = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxDiscapacidad = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ulbDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblVigente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxVigente = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cbxConIT = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblConIT = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxDiscapacidad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxVigente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxConIT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cbxConIT)
        Me.FilterPanel.Controls.Add(Me.lblConIT)
        Me.FilterPanel.Controls.Add(Me.cbxVigente)
        Me.FilterPanel.Controls.Add(Me.lblVigente)
        Me.FilterPanel.Controls.Add(Me.lblAño)
        Me.FilterPanel.Controls.Add(Me.lblDiscapacidad)
        Me.FilterPanel.Controls.Add(Me.lblEmpresa)
        Me.FilterPanel.Controls.Add(Me.ulbDescEmpresa)
        Me.FilterPanel.Controls.Add(Me.cboAño)
        Me.FilterPanel.Controls.Add(Me.cbxDiscapacidad)
        Me.FilterPanel.Controls.Add(Me.AdvEmpresa)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 246)
        Me.FilterPanel.Size = New System.Drawing.Size(680, 72)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(680, 246)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "RHOperarioContrato"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(680, 246)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCIRHSustitucionesIT"
        '
        'CISustitucionesIT.Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(222, 28)
        '
        'CISustitucionesIT.Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(680, 318)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(680, 318)
        '
        'cboAño
        '
        Me.cboAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout2.LayoutString = resources.GetString("cboAño_DesignTimeLayout.LayoutString")
        Me.cboAño.DesignTimeLayout = GridEXLayout2
        Me.cboAño.DisabledBackColor = System.Drawing.Color.White
        Me.cboAño.DisplayMember = "Año"
        Me.cboAño.Location = New System.Drawing.Point(72, 46)
        Me.cboAño.MaxLength = 4
        Me.cboAño.Name = "cboAño"
        Me.cboAño.SelectedIndex = -1
        Me.cboAño.SelectedItem = Nothing
        Me.cboAño.Size = New System.Drawing.Size(104, 21)
        Me.cboAño.TabIndex = 2
        Me.cboAño.ValueMember = "Año"
        '
        'lblDiscapacidad
        '
        Me.lblDiscapacidad.Location = New System.Drawing.Point(480, 48)
        Me.lblDiscapacidad.Name = "lblDiscapacidad"
        Me.lblDiscapacidad.Size = New System.Drawing.Size(109, 13)
        Me.lblDiscapacidad.TabIndex = 27
        Me.lblDiscapacidad.Text = "Con Discapacidad"
        '
        'cbxDiscapacidad
        '
        GridEXLayout4.LayoutString = resources.GetString("cbxDiscapacidad_DesignTimeLayout.LayoutString")
        Me.cbxDiscapacidad.DesignTimeLayout = GridEXLayout4
        Me.cbxDiscapacidad.DisabledBackColor = System.Drawing.Color.White
        Me.cbxDiscapacidad.Location = New System.Drawing.Point(592, 46)
        Me.cbxDiscapacidad.Name = "cbxDiscapacidad"
        Me.cbxDiscapacidad.SelectedIndex = -1
        Me.cbxDiscapacidad.SelectedItem = Nothing
        Me.cbxDiscapacidad.Size = New System.Drawing.Size(80, 21)
        Me.cbxDiscapacidad.TabIndex = 5
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(8, 24)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 24
        Me.lblEmpresa.Text = "Empresa"
        '
        'AdvEmpresa
        '
        Me.AdvEmpresa.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEmpresa", Me.ulbDescEmpresa)})
        Me.AdvEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.AdvEmpresa.DisplayField = "IDEmpresa"
        Me.AdvEmpresa.EntityName = "RHEmpresa"
        Me.AdvEmpresa.Location = New System.Drawing.Point(72, 20)
        Me.AdvEmpresa.Name = "AdvEmpresa"
        Me.AdvEmpresa.Size = New System.Drawing.Size(104, 23)
        Me.AdvEmpresa.TabIndex = 1
        '
        'ulbDescEmpresa
        '
        Me.ulbDescEmpresa.Location = New System.Drawing.Point(184, 20)
        Me.ulbDescEmpresa.Name = "ulbDescEmpresa"
        Me.ulbDescEmpresa.Size = New System.Drawing.Size(488, 23)
        Me.ulbDescEmpresa.TabIndex = 30
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(8, 48)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 29
        Me.lblAño.Text = "Año"
        '
        'lblVigente
        '
        Me.lblVigente.Location = New System.Drawing.Point(188, 48)
        Me.lblVigente.Name = "lblVigente"
        Me.lblVigente.Size = New System.Drawing.Size(50, 13)
        Me.lblVigente.TabIndex = 32
        Me.lblVigente.Text = "Vigente"
        '
        'cbxVigente
        '
        GridEXLayout3.LayoutString = resources.GetString("cbxVigente_DesignTimeLayout.LayoutString")
        Me.cbxVigente.DesignTimeLayout = GridEXLayout3
        Me.cbxVigente.DisabledBackColor = System.Drawing.Color.White
        Me.cbxVigente.Location = New System.Drawing.Point(242, 46)
        Me.cbxVigente.Name = "cbxVigente"
        Me.cbxVigente.SelectedIndex = -1
        Me.cbxVigente.SelectedItem = Nothing
        Me.cbxVigente.Size = New System.Drawing.Size(80, 21)
        Me.cbxVigente.TabIndex = 3
        '
        'cbxConIT
        '
        GridEXLayout5.LayoutString = resources.GetString("cbxConIT_DesignTimeLayout.LayoutString")
        Me.cbxConIT.DesignTimeLayout = GridEXLayout5
        Me.cbxConIT.DisabledBackColor = System.Drawing.Color.White
        Me.cbxConIT.Location = New System.Drawing.Point(392, 48)
        Me.cbxConIT.Name = "cbxConIT"
        Me.cbxConIT.SelectedIndex = -1
        Me.cbxConIT.SelectedItem = Nothing
        Me.cbxConIT.Size = New System.Drawing.Size(80, 21)
        Me.cbxConIT.TabIndex = 4
        '
        'lblConIT
        '
        Me.lblConIT.Location = New System.Drawing.Point(330, 48)
        Me.lblConIT.Name = "lblConIT"
        Me.lblConIT.Size = New System.Drawing.Size(58, 13)
        Me.lblConIT.TabIndex = 34
        Me.lblConIT.Text = "Con I. T."
        '
        'CISustitucionesIT
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(688, 406)
        Me.EntityName = "RHOperarioContrato"
        Me.Name = "CISustitucionesIT"
        Me.Text = "Listado de Sustituciones por IT"
        Me.ViewName = "vCIRHSustitucionesIT"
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
        CType(Me.cbxDiscapacidad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxVigente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxConIT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents cboAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblDiscapacidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxDiscapacidad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulbDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents cbxVigente As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblVigente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxConIT As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblConIT As Cyrinex.Expertis.Engine.UI.Label
End Class
