<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIAltasBajasServicioMedico
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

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

    Friend WithEvents FrameCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PanelBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PanelTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TabAltaBaja As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageAlta As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridAltas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageBajas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridBajas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ulDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIdEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblMes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboMes As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cboAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblDiscapacitado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboDiscapacidad As Cyrinex.Expertis.Engine.UI.ComboBox

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim cboDiscapacidad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboMes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboAño_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridAltas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIAltasBajasServicioMedico))
        Dim GridBajas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.PanelBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrameCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblDiscapacitado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboDiscapacidad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblMes = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboMes = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboAño = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIdEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.PanelTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TabAltaBaja = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageAlta = New Janus.Windows.UI.Tab.UITabPage
        Me.GridAltas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageBajas = New Janus.Windows.UI.Tab.UITabPage
        Me.GridBajas = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.PanelBottom.suspendlayout()
        Me.FrameCriterios.SuspendLayout()
        CType(Me.cboDiscapacidad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.suspendlayout()
        CType(Me.TabAltaBaja, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAltaBaja.SuspendLayout()
        Me.TabPageAlta.SuspendLayout()
        CType(Me.GridAltas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageBajas.SuspendLayout()
        CType(Me.GridBajas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(256, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PanelTop)
        Me.MainPanel.Controls.Add(Me.PanelBottom)
        Me.MainPanel.Size = New System.Drawing.Size(784, 422)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(784, 422)
        '
        'PanelBottom
        '
        Me.PanelBottom.Controls.Add(Me.FrameCriterios)
        Me.PanelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBottom.Location = New System.Drawing.Point(0, 358)
        Me.PanelBottom.Name = "PanelBottom"
        Me.PanelBottom.Size = New System.Drawing.Size(784, 64)
        Me.PanelBottom.TabIndex = 1
        '
        'FrameCriterios
        '
        Me.FrameCriterios.Controls.Add(Me.lblDiscapacitado)
        Me.FrameCriterios.Controls.Add(Me.cboDiscapacidad)
        Me.FrameCriterios.Controls.Add(Me.lblMes)
        Me.FrameCriterios.Controls.Add(Me.lblAño)
        Me.FrameCriterios.Controls.Add(Me.cboMes)
        Me.FrameCriterios.Controls.Add(Me.cboAño)
        Me.FrameCriterios.Controls.Add(Me.ulDescEmpresa)
        Me.FrameCriterios.Controls.Add(Me.lblIdEmpresa)
        Me.FrameCriterios.Controls.Add(Me.advIdEmpresa)
        Me.FrameCriterios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrameCriterios.Location = New System.Drawing.Point(0, 0)
        Me.FrameCriterios.Name = "FrameCriterios"
        Me.FrameCriterios.Size = New System.Drawing.Size(784, 64)
        Me.FrameCriterios.TabIndex = 0
        Me.FrameCriterios.TabStop = False
        Me.FrameCriterios.Text = "Criterios de Selección"
        '
        'lblDiscapacitado
        '
        Me.lblDiscapacitado.Location = New System.Drawing.Point(600, 30)
        Me.lblDiscapacitado.Name = "lblDiscapacitado"
        Me.lblDiscapacitado.Size = New System.Drawing.Size(86, 13)
        Me.lblDiscapacitado.TabIndex = 25
        Me.lblDiscapacitado.Text = "Discapacitado"
        '
        'cboDiscapacidad
        '
        cboDiscapacidad_DesignTimeLayout.LayoutString = resources.GetString("cboDiscapacidad_DesignTimeLayout.LayoutString")
        Me.cboDiscapacidad.DesignTimeLayout = cboDiscapacidad_DesignTimeLayout
        Me.cboDiscapacidad.DisabledBackColor = System.Drawing.Color.White
        Me.cboDiscapacidad.Location = New System.Drawing.Point(690, 30)
        Me.cboDiscapacidad.Name = "cboDiscapacidad"
        Me.cboDiscapacidad.SelectedIndex = -1
        Me.cboDiscapacidad.SelectedItem = Nothing
        Me.cboDiscapacidad.Size = New System.Drawing.Size(88, 21)
        Me.cboDiscapacidad.TabIndex = 3
        '
        'lblMes
        '
        Me.lblMes.Location = New System.Drawing.Point(451, 30)
        Me.lblMes.Name = "lblMes"
        Me.lblMes.Size = New System.Drawing.Size(29, 13)
        Me.lblMes.TabIndex = 22
        Me.lblMes.Text = "Mes"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(324, 30)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 20
        Me.lblAño.Text = "Año"
        '
        'cboMes
        '
        Me.cboMes.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboMes_DesignTimeLayout.LayoutString = resources.GetString("cboMes_DesignTimeLayout.LayoutString")
        Me.cboMes.DesignTimeLayout = cboMes_DesignTimeLayout
        Me.cboMes.DisabledBackColor = System.Drawing.Color.White
        Me.cboMes.Location = New System.Drawing.Point(484, 30)
        Me.cboMes.Name = "cboMes"
        Me.cboMes.SelectedIndex = -1
        Me.cboMes.SelectedItem = Nothing
        Me.cboMes.Size = New System.Drawing.Size(104, 21)
        Me.cboMes.TabIndex = 2
        '
        'cboAño
        '
        Me.cboAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboAño_DesignTimeLayout.LayoutString = resources.GetString("cboAño_DesignTimeLayout.LayoutString")
        Me.cboAño.DesignTimeLayout = cboAño_DesignTimeLayout
        Me.cboAño.DisabledBackColor = System.Drawing.Color.White
        Me.cboAño.DisplayMember = "Año"
        Me.cboAño.Location = New System.Drawing.Point(357, 30)
        Me.cboAño.Name = "cboAño"
        Me.cboAño.SelectedIndex = -1
        Me.cboAño.SelectedItem = Nothing
        Me.cboAño.Size = New System.Drawing.Size(80, 21)
        Me.cboAño.TabIndex = 1
        Me.cboAño.ValueMember = "Año"
        '
        'ulDescEmpresa
        '
        Me.TryDataBinding(Me.ulDescEmpresa, New System.Windows.Forms.Binding("Text", Me.advIdEmpresa, "DescEmpresa", True))
        Me.ulDescEmpresa.Location = New System.Drawing.Point(159, 28)
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescEmpresa.Size = New System.Drawing.Size(160, 23)
        Me.ulDescEmpresa.TabIndex = 19
        '
        'lblIdEmpresa
        '
        Me.lblIdEmpresa.Location = New System.Drawing.Point(11, 30)
        Me.lblIdEmpresa.Name = "lblIdEmpresa"
        Me.lblIdEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblIdEmpresa.TabIndex = 18
        Me.lblIdEmpresa.Text = "Empresa"
        '
        'advIdEmpresa
        '
        Me.advIdEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIdEmpresa.EntityName = "RHEmpresa"
        Me.advIdEmpresa.Location = New System.Drawing.Point(72, 28)
        Me.advIdEmpresa.Name = "advIdEmpresa"
        Me.advIdEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.Size = New System.Drawing.Size(80, 23)
        Me.advIdEmpresa.TabIndex = 0
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.TabAltaBaja)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(784, 358)
        Me.PanelTop.TabIndex = 2
        '
        'TabAltaBaja
        '
        Me.TabAltaBaja.BackColor = System.Drawing.Color.White
        Me.TabAltaBaja.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabAltaBaja.Location = New System.Drawing.Point(0, 0)
        Me.TabAltaBaja.Name = "TabAltaBaja"
        Me.TabAltaBaja.Size = New System.Drawing.Size(784, 358)
        Me.TabAltaBaja.TabIndex = 1
        Me.TabAltaBaja.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageAlta, Me.TabPageBajas})
        Me.TabAltaBaja.UseThemes = True
        '
        'TabPageAlta
        '
        Me.TabPageAlta.Controls.Add(Me.GridAltas)
        Me.TabPageAlta.Key = "Altas"
        Me.TabPageAlta.Location = New System.Drawing.Point(1, 21)
        Me.TabPageAlta.Name = "TabPageAlta"
        Me.TabPageAlta.Size = New System.Drawing.Size(782, 336)
        Me.TabPageAlta.TabStop = True
        Me.TabPageAlta.Text = "Altas"
        '
        'GridAltas
        '
        Me.GridAltas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridAltas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridAltas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridAltas_DesignTimeLayout.LayoutString = resources.GetString("GridAltas_DesignTimeLayout.LayoutString")
        Me.GridAltas.DesignTimeLayout = GridAltas_DesignTimeLayout
        Me.GridAltas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAltas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridAltas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridAltas.EntityName = "RHOperarioContrato"
        Me.GridAltas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridAltas.Location = New System.Drawing.Point(0, 0)
        Me.GridAltas.Name = "GridAltas"
        Me.GridAltas.PrimaryDataFields = Nothing
        Me.GridAltas.SecondaryDataFields = Nothing
        Me.GridAltas.Size = New System.Drawing.Size(782, 336)
        Me.GridAltas.TabIndex = 0
        Me.GridAltas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridAltas.ViewName = "vCIRHAltasServicioMedico"
        '
        'TabPageBajas
        '
        Me.TabPageBajas.Controls.Add(Me.GridBajas)
        Me.TabPageBajas.Key = "Bajas"
        Me.TabPageBajas.Location = New System.Drawing.Point(1, 21)
        Me.TabPageBajas.Name = "TabPageBajas"
        Me.TabPageBajas.Size = New System.Drawing.Size(782, 336)
        Me.TabPageBajas.TabStop = True
        Me.TabPageBajas.Text = "Bajas"
        Me.TabPageBajas.Visible = False
        '
        'GridBajas
        '
        Me.GridBajas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridBajas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridBajas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridBajas_DesignTimeLayout.LayoutString = resources.GetString("GridBajas_DesignTimeLayout.LayoutString")
        Me.GridBajas.DesignTimeLayout = GridBajas_DesignTimeLayout
        Me.GridBajas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridBajas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridBajas.EntityName = "RHOperarioContrato"
        Me.GridBajas.Location = New System.Drawing.Point(0, 0)
        Me.GridBajas.Name = "GridBajas"
        Me.GridBajas.PrimaryDataFields = Nothing
        Me.GridBajas.SecondaryDataFields = Nothing
        Me.GridBajas.Size = New System.Drawing.Size(782, 336)
        Me.GridBajas.TabIndex = 0
        Me.GridBajas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridBajas.ViewName = "vCIRHBajasServicioMedico"
        '
        'CIAltasBajasServicioMedico
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 510)
        Me.Name = "CIAltasBajasServicioMedico"
        Me.Text = "CIAltasBajasServicioMedico"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.PanelBottom.ResumeLayout(False)
        Me.FrameCriterios.ResumeLayout(False)
        Me.FrameCriterios.PerformLayout()
        CType(Me.cboDiscapacidad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        CType(Me.TabAltaBaja, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAltaBaja.ResumeLayout(False)
        Me.TabPageAlta.ResumeLayout(False)
        CType(Me.GridAltas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageBajas.ResumeLayout(False)
        CType(Me.GridBajas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
