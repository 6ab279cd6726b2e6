Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIReconocimientosMedicos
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

    Friend WithEvents ulDescSeccion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIdSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIdEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTipoReconocimiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advTipoReconocimiento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulTipoReconocimiento As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblAptitud As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbAptitud As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblReconocimiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxReconocimiento As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblDiscapacitado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboDiscapacitado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboAño As Cyrinex.Expertis.Engine.UI.ComboBox
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbAptitud_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxReconocimiento_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboDiscapacitado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboAño_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIReconocimientosMedicos))
        Me.ulDescSeccion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIdSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIdEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipoReconocimiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.advTipoReconocimiento = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulTipoReconocimiento = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblAptitud = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbAptitud = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblReconocimiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxReconocimiento = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblDiscapacitado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboDiscapacitado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboAño = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cmbAptitud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxReconocimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDiscapacitado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblAño)
        Me.FilterPanel.Controls.Add(Me.cboAño)
        Me.FilterPanel.Controls.Add(Me.lblDiscapacitado)
        Me.FilterPanel.Controls.Add(Me.cboDiscapacitado)
        Me.FilterPanel.Controls.Add(Me.advTipoReconocimiento)
        Me.FilterPanel.Controls.Add(Me.cbxReconocimiento)
        Me.FilterPanel.Controls.Add(Me.lblReconocimiento)
        Me.FilterPanel.Controls.Add(Me.lblAptitud)
        Me.FilterPanel.Controls.Add(Me.lblIdSeccion)
        Me.FilterPanel.Controls.Add(Me.lblIdEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblTipoReconocimiento)
        Me.FilterPanel.Controls.Add(Me.cmbAptitud)
        Me.FilterPanel.Controls.Add(Me.ulTipoReconocimiento)
        Me.FilterPanel.Controls.Add(Me.ulDescSeccion)
        Me.FilterPanel.Controls.Add(Me.advIdSeccion)
        Me.FilterPanel.Controls.Add(Me.ulDescEmpresa)
        Me.FilterPanel.Controls.Add(Me.advIdEmpresa)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 254)
        Me.FilterPanel.Size = New System.Drawing.Size(880, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(880, 254)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "RHOperarioReconocimiento"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(880, 254)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCIRHReconocimientosMedicos"
        '
        'UiCommandManager1
        '
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(222, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(880, 334)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(880, 334)
        '
        'ulDescSeccion
        '
        Me.ulDescSeccion.Location = New System.Drawing.Point(150, 51)
        Me.ulDescSeccion.Name = "ulDescSeccion"
        Me.ulDescSeccion.Size = New System.Drawing.Size(194, 23)
        Me.ulDescSeccion.TabIndex = 11
        '
        'lblIdSeccion
        '
        Me.lblIdSeccion.Location = New System.Drawing.Point(11, 52)
        Me.lblIdSeccion.Name = "lblIdSeccion"
        Me.lblIdSeccion.Size = New System.Drawing.Size(51, 13)
        Me.lblIdSeccion.TabIndex = 10
        Me.lblIdSeccion.Text = "Sección"
        '
        'advIdSeccion
        '
        Me.advIdSeccion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescSeccion", Me.ulDescSeccion)})
        Me.advIdSeccion.DisabledBackColor = System.Drawing.Color.White
        Me.advIdSeccion.EntityName = "RHSeccion"
        Me.advIdSeccion.Location = New System.Drawing.Point(72, 51)
        Me.advIdSeccion.Name = "advIdSeccion"
        Me.advIdSeccion.PrimaryDataFields = "IdSeccion"
        Me.advIdSeccion.SecondaryDataFields = "IdSeccion"
        Me.advIdSeccion.Size = New System.Drawing.Size(72, 23)
        Me.advIdSeccion.TabIndex = 1
        '
        'ulDescEmpresa
        '
        Me.ulDescEmpresa.Location = New System.Drawing.Point(150, 24)
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescEmpresa.Size = New System.Drawing.Size(194, 23)
        Me.ulDescEmpresa.TabIndex = 8
        '
        'lblIdEmpresa
        '
        Me.lblIdEmpresa.Location = New System.Drawing.Point(11, 27)
        Me.lblIdEmpresa.Name = "lblIdEmpresa"
        Me.lblIdEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblIdEmpresa.TabIndex = 7
        Me.lblIdEmpresa.Text = "Empresa"
        '
        'advIdEmpresa
        '
        Me.advIdEmpresa.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEmpresa", Me.ulDescEmpresa)})
        Me.advIdEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIdEmpresa.DisplayField = "IDEmpresa"
        Me.advIdEmpresa.EntityName = "RHEmpresa"
        Me.advIdEmpresa.Location = New System.Drawing.Point(72, 24)
        Me.advIdEmpresa.Name = "advIdEmpresa"
        Me.advIdEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.Size = New System.Drawing.Size(72, 23)
        Me.advIdEmpresa.TabIndex = 0
        '
        'lblTipoReconocimiento
        '
        Me.lblTipoReconocimiento.AutoSize = False
        Me.lblTipoReconocimiento.Location = New System.Drawing.Point(352, 24)
        Me.lblTipoReconocimiento.Name = "lblTipoReconocimiento"
        Me.lblTipoReconocimiento.Size = New System.Drawing.Size(104, 24)
        Me.lblTipoReconocimiento.TabIndex = 12
        Me.lblTipoReconocimiento.Text = "Tipo Reconocimiento"
        '
        'advTipoReconocimiento
        '
        Me.advTipoReconocimiento.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescTipoReconocimiento", Me.ulTipoReconocimiento)})
        Me.advTipoReconocimiento.DisabledBackColor = System.Drawing.Color.White
        Me.advTipoReconocimiento.EntityName = "RHTipoReconocimiento"
        Me.advTipoReconocimiento.Location = New System.Drawing.Point(449, 24)
        Me.advTipoReconocimiento.Name = "advTipoReconocimiento"
        Me.advTipoReconocimiento.PrimaryDataFields = "IdTipoReconocimiento"
        Me.advTipoReconocimiento.SecondaryDataFields = "IdTipoReconocimiento"
        Me.advTipoReconocimiento.Size = New System.Drawing.Size(47, 23)
        Me.advTipoReconocimiento.TabIndex = 2
        '
        'ulTipoReconocimiento
        '
        Me.ulTipoReconocimiento.Location = New System.Drawing.Point(501, 24)
        Me.ulTipoReconocimiento.Name = "ulTipoReconocimiento"
        Me.ulTipoReconocimiento.Size = New System.Drawing.Size(171, 23)
        Me.ulTipoReconocimiento.TabIndex = 14
        '
        'lblAptitud
        '
        Me.lblAptitud.Location = New System.Drawing.Point(352, 56)
        Me.lblAptitud.Name = "lblAptitud"
        Me.lblAptitud.Size = New System.Drawing.Size(47, 13)
        Me.lblAptitud.TabIndex = 15
        Me.lblAptitud.Text = "Aptitud"
        '
        'cmbAptitud
        '
        cmbAptitud_DesignTimeLayout.LayoutString = resources.GetString("cmbAptitud_DesignTimeLayout.LayoutString")
        Me.cmbAptitud.DesignTimeLayout = cmbAptitud_DesignTimeLayout
        Me.cmbAptitud.DisabledBackColor = System.Drawing.Color.White
        Me.cmbAptitud.DisplayMember = "DescAptitud"
        Me.cmbAptitud.EntityName = "RHAptitud"
        Me.cmbAptitud.Location = New System.Drawing.Point(449, 53)
        Me.cmbAptitud.Name = "cmbAptitud"
        Me.cmbAptitud.PrimaryDataFields = "IdAptitud"
        Me.cmbAptitud.SecondaryDataFields = "IdAptitud"
        Me.cmbAptitud.SelectedIndex = -1
        Me.cmbAptitud.SelectedItem = Nothing
        Me.cmbAptitud.Size = New System.Drawing.Size(119, 21)
        Me.cmbAptitud.TabIndex = 3
        '
        'lblReconocimiento
        '
        Me.lblReconocimiento.Location = New System.Drawing.Point(682, 27)
        Me.lblReconocimiento.Name = "lblReconocimiento"
        Me.lblReconocimiento.Size = New System.Drawing.Size(124, 13)
        Me.lblReconocimiento.TabIndex = 17
        Me.lblReconocimiento.Text = "Con Reconocimiento"
        '
        'cbxReconocimiento
        '
        cbxReconocimiento_DesignTimeLayout.LayoutString = resources.GetString("cbxReconocimiento_DesignTimeLayout.LayoutString")
        Me.cbxReconocimiento.DesignTimeLayout = cbxReconocimiento_DesignTimeLayout
        Me.cbxReconocimiento.DisabledBackColor = System.Drawing.Color.White
        Me.cbxReconocimiento.Location = New System.Drawing.Point(811, 26)
        Me.cbxReconocimiento.Name = "cbxReconocimiento"
        Me.cbxReconocimiento.SelectedIndex = -1
        Me.cbxReconocimiento.SelectedItem = Nothing
        Me.cbxReconocimiento.Size = New System.Drawing.Size(64, 21)
        Me.cbxReconocimiento.TabIndex = 5
        '
        'lblDiscapacitado
        '
        Me.lblDiscapacitado.Location = New System.Drawing.Point(682, 52)
        Me.lblDiscapacitado.Name = "lblDiscapacitado"
        Me.lblDiscapacitado.Size = New System.Drawing.Size(86, 13)
        Me.lblDiscapacitado.TabIndex = 19
        Me.lblDiscapacitado.Text = "Discapacitado"
        '
        'cboDiscapacitado
        '
        cboDiscapacitado_DesignTimeLayout.LayoutString = resources.GetString("cboDiscapacitado_DesignTimeLayout.LayoutString")
        Me.cboDiscapacitado.DesignTimeLayout = cboDiscapacitado_DesignTimeLayout
        Me.cboDiscapacitado.DisabledBackColor = System.Drawing.Color.White
        Me.cboDiscapacitado.Location = New System.Drawing.Point(811, 53)
        Me.cboDiscapacitado.Name = "cboDiscapacitado"
        Me.cboDiscapacitado.SelectedIndex = -1
        Me.cboDiscapacitado.SelectedItem = Nothing
        Me.cboDiscapacitado.Size = New System.Drawing.Size(64, 21)
        Me.cboDiscapacitado.TabIndex = 6
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(570, 56)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 21
        Me.lblAño.Text = "Año"
        '
        'cboAño
        '
        Me.cboAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboAño_DesignTimeLayout.LayoutString = resources.GetString("cboAño_DesignTimeLayout.LayoutString")
        Me.cboAño.DesignTimeLayout = cboAño_DesignTimeLayout
        Me.cboAño.DisabledBackColor = System.Drawing.Color.White
        Me.cboAño.DisplayMember = "Año"
        Me.cboAño.Location = New System.Drawing.Point(600, 53)
        Me.cboAño.Name = "cboAño"
        Me.cboAño.SelectedIndex = -1
        Me.cboAño.SelectedItem = Nothing
        Me.cboAño.Size = New System.Drawing.Size(72, 21)
        Me.cboAño.TabIndex = 4
        Me.cboAño.ValueMember = "Año"
        '
        'CIReconocimientosMedicos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(888, 422)
        Me.EntityName = "RHOperarioReconocimiento"
        Me.Name = "CIReconocimientosMedicos"
        Me.Text = "CIReconocimientosMedicos"
        Me.ViewName = "vCIRHReconocimientosMedicos"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cmbAptitud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxReconocimiento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDiscapacitado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
