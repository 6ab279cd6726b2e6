Partial Class CIMntoPartes
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Form reemplaza al método Dispose para limpiar la lista de componentes.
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents PanelTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ExecuteActions2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents FrameCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cboDiscapacitado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblDiscapacitado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboTipoIT As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblTipoIT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cboMes As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cboAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents TabConSinBaja As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageConBaja As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridConBaja As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageSinBaja As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridSinBaja As Cyrinex.Expertis.Engine.UI.Grid

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIMntoPartes))
        Dim GridConBaja_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridSinBaja_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboDiscapacitado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboTipoIT_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboMes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboAño_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.PanelTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TabConSinBaja = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageConBaja = New Janus.Windows.UI.Tab.UITabPage
        Me.GridConBaja = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageSinBaja = New Janus.Windows.UI.Tab.UITabPage
        Me.GridSinBaja = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FrameCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cboDiscapacitado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblDiscapacitado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboTipoIT = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoIT = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIdEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMes = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cboMes = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboAño = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ExecuteActions2 = New Janus.Windows.UI.CommandBars.UICommand("ExecuteActions")
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.PanelTop.suspendlayout()
        CType(Me.TabConSinBaja, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabConSinBaja.SuspendLayout()
        Me.TabPageConBaja.SuspendLayout()
        CType(Me.GridConBaja, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageSinBaja.SuspendLayout()
        CType(Me.GridSinBaja, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameCriterios.SuspendLayout()
        CType(Me.cboDiscapacitado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTipoIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckAll
        '
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Text = ""
        '
        'UncheckAll
        '
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Text = ""
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        Me.ExecuteQuery.Text = ""
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Text = ""
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        Me.ClearFilter.Text = ""
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        Me.Export.Text = ""
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(199, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PanelTop)
        Me.MainPanel.Size = New System.Drawing.Size(784, 438)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[Default]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(784, 438)
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.TabConSinBaja)
        Me.PanelTop.Controls.Add(Me.FrameCriterios)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(784, 438)
        Me.PanelTop.TabIndex = 0
        '
        'TabConSinBaja
        '
        Me.TabConSinBaja.BackColor = System.Drawing.Color.White
        Me.TabConSinBaja.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabConSinBaja.Location = New System.Drawing.Point(0, 0)
        Me.TabConSinBaja.Name = "TabConSinBaja"
        Me.TabConSinBaja.Size = New System.Drawing.Size(784, 374)
        Me.TabConSinBaja.TabIndex = 2
        Me.TabConSinBaja.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageConBaja, Me.TabPageSinBaja})
        Me.TabConSinBaja.UseThemes = True
        '
        'TabPageConBaja
        '
        Me.TabPageConBaja.Controls.Add(Me.GridConBaja)
        Me.TabPageConBaja.Key = "ConBaja"
        Me.TabPageConBaja.Location = New System.Drawing.Point(1, 21)
        Me.TabPageConBaja.Name = "TabPageConBaja"
        Me.TabPageConBaja.Size = New System.Drawing.Size(782, 352)
        Me.TabPageConBaja.TabStop = True
        Me.TabPageConBaja.Text = "Con Baja"
        '
        'GridConBaja
        '
        Me.GridConBaja.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[Default]
        Me.GridConBaja.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[Default]
        Me.GridConBaja.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[Default]
        Me.GridConBaja.AlternatingColors = True
        GridConBaja_DesignTimeLayout.LayoutString = resources.GetString("GridConBaja_DesignTimeLayout.LayoutString")
        Me.GridConBaja.DesignTimeLayout = GridConBaja_DesignTimeLayout
        Me.GridConBaja.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridConBaja.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridConBaja.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridConBaja.EntityName = "RHOperarioIT"
        Me.GridConBaja.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridConBaja.GridLines = Janus.Windows.GridEX.GridLines.Vertical
        Me.GridConBaja.Location = New System.Drawing.Point(0, 0)
        Me.GridConBaja.Name = "GridConBaja"
        Me.GridConBaja.PrimaryDataFields = Nothing
        Me.GridConBaja.SecondaryDataFields = Nothing
        Me.GridConBaja.Size = New System.Drawing.Size(782, 352)
        Me.GridConBaja.TabIndex = 1
        Me.GridConBaja.UpdateMode = Janus.Windows.GridEX.UpdateMode.OnSave
        Me.GridConBaja.ViewName = ""
        '
        'TabPageSinBaja
        '
        Me.TabPageSinBaja.Controls.Add(Me.GridSinBaja)
        Me.TabPageSinBaja.Key = "SinBaja"
        Me.TabPageSinBaja.Location = New System.Drawing.Point(1, 21)
        Me.TabPageSinBaja.Name = "TabPageSinBaja"
        Me.TabPageSinBaja.Size = New System.Drawing.Size(782, 352)
        Me.TabPageSinBaja.TabStop = True
        Me.TabPageSinBaja.Text = "Sin Baja"
        Me.TabPageSinBaja.Visible = False
        '
        'GridSinBaja
        '
        Me.GridSinBaja.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[Default]
        Me.GridSinBaja.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[Default]
        Me.GridSinBaja.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[Default]
        Me.GridSinBaja.AlternatingColors = True
        GridSinBaja_DesignTimeLayout.LayoutString = resources.GetString("GridSinBaja_DesignTimeLayout.LayoutString")
        Me.GridSinBaja.DesignTimeLayout = GridSinBaja_DesignTimeLayout
        Me.GridSinBaja.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSinBaja.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridSinBaja.EntityName = "RHOperarioIT"
        Me.GridSinBaja.GridLines = Janus.Windows.GridEX.GridLines.Vertical
        Me.GridSinBaja.Location = New System.Drawing.Point(0, 0)
        Me.GridSinBaja.Name = "GridSinBaja"
        Me.GridSinBaja.PrimaryDataFields = Nothing
        Me.GridSinBaja.SecondaryDataFields = Nothing
        Me.GridSinBaja.Size = New System.Drawing.Size(782, 352)
        Me.GridSinBaja.TabIndex = 0
        Me.GridSinBaja.UpdateMode = Janus.Windows.GridEX.UpdateMode.OnSave
        Me.GridSinBaja.ViewName = ""
        '
        'FrameCriterios
        '
        Me.FrameCriterios.Controls.Add(Me.cboDiscapacitado)
        Me.FrameCriterios.Controls.Add(Me.lblDiscapacitado)
        Me.FrameCriterios.Controls.Add(Me.cboTipoIT)
        Me.FrameCriterios.Controls.Add(Me.lblTipoIT)
        Me.FrameCriterios.Controls.Add(Me.lblIdEmpresa)
        Me.FrameCriterios.Controls.Add(Me.lblMes)
        Me.FrameCriterios.Controls.Add(Me.lblAño)
        Me.FrameCriterios.Controls.Add(Me.advIdEmpresa)
        Me.FrameCriterios.Controls.Add(Me.cboMes)
        Me.FrameCriterios.Controls.Add(Me.cboAño)
        Me.FrameCriterios.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameCriterios.Location = New System.Drawing.Point(0, 374)
        Me.FrameCriterios.Name = "FrameCriterios"
        Me.FrameCriterios.Size = New System.Drawing.Size(784, 64)
        Me.FrameCriterios.TabIndex = 4
        Me.FrameCriterios.TabStop = False
        Me.FrameCriterios.Text = "Criterios de Selección"
        '
        'cboDiscapacitado
        '
        Me.cboDiscapacitado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboDiscapacitado_DesignTimeLayout.LayoutString = resources.GetString("cboDiscapacitado_DesignTimeLayout.LayoutString")
        Me.cboDiscapacitado.DesignTimeLayout = cboDiscapacitado_DesignTimeLayout
        Me.cboDiscapacitado.DisabledBackColor = System.Drawing.Color.White
        Me.cboDiscapacitado.Location = New System.Drawing.Point(704, 29)
        Me.cboDiscapacitado.Name = "cboDiscapacitado"
        Me.cboDiscapacitado.SelectedIndex = -1
        Me.cboDiscapacitado.SelectedItem = Nothing
        Me.cboDiscapacitado.Size = New System.Drawing.Size(72, 21)
        Me.cboDiscapacitado.TabIndex = 4
        '
        'lblDiscapacitado
        '
        Me.lblDiscapacitado.Location = New System.Drawing.Point(613, 31)
        Me.lblDiscapacitado.Name = "lblDiscapacitado"
        Me.lblDiscapacitado.Size = New System.Drawing.Size(86, 13)
        Me.lblDiscapacitado.TabIndex = 37
        Me.lblDiscapacitado.Text = "Discapacitado"
        '
        'cboTipoIT
        '
        cboTipoIT_DesignTimeLayout.LayoutString = resources.GetString("cboTipoIT_DesignTimeLayout.LayoutString")
        Me.cboTipoIT.DesignTimeLayout = cboTipoIT_DesignTimeLayout
        Me.cboTipoIT.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoIT.Location = New System.Drawing.Point(512, 29)
        Me.cboTipoIT.Name = "cboTipoIT"
        Me.cboTipoIT.SelectedIndex = -1
        Me.cboTipoIT.SelectedItem = Nothing
        Me.cboTipoIT.Size = New System.Drawing.Size(90, 21)
        Me.cboTipoIT.TabIndex = 3
        '
        'lblTipoIT
        '
        Me.lblTipoIT.Location = New System.Drawing.Point(449, 31)
        Me.lblTipoIT.Name = "lblTipoIT"
        Me.lblTipoIT.Size = New System.Drawing.Size(59, 13)
        Me.lblTipoIT.TabIndex = 34
        Me.lblTipoIT.Text = "Tipo I. T."
        '
        'lblIdEmpresa
        '
        Me.lblIdEmpresa.Location = New System.Drawing.Point(8, 29)
        Me.lblIdEmpresa.Name = "lblIdEmpresa"
        Me.lblIdEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblIdEmpresa.TabIndex = 33
        Me.lblIdEmpresa.Text = "Empresa"
        '
        'lblMes
        '
        Me.lblMes.Location = New System.Drawing.Point(300, 31)
        Me.lblMes.Name = "lblMes"
        Me.lblMes.Size = New System.Drawing.Size(29, 13)
        Me.lblMes.TabIndex = 32
        Me.lblMes.Text = "Mes"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(185, 31)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 31
        Me.lblAño.Text = "Año"
        '
        'advIdEmpresa
        '
        Me.advIdEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIdEmpresa.EntityName = "RHEmpresa"
        Me.advIdEmpresa.Location = New System.Drawing.Point(70, 27)
        Me.advIdEmpresa.Name = "advIdEmpresa"
        Me.advIdEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.Size = New System.Drawing.Size(106, 23)
        Me.advIdEmpresa.TabIndex = 0
        '
        'cboMes
        '
        Me.cboMes.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboMes_DesignTimeLayout.LayoutString = resources.GetString("cboMes_DesignTimeLayout.LayoutString")
        Me.cboMes.DesignTimeLayout = cboMes_DesignTimeLayout
        Me.cboMes.DisabledBackColor = System.Drawing.Color.White
        Me.cboMes.Location = New System.Drawing.Point(334, 29)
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
        Me.cboAño.Location = New System.Drawing.Point(219, 29)
        Me.cboAño.Name = "cboAño"
        Me.cboAño.SelectedIndex = -1
        Me.cboAño.SelectedItem = Nothing
        Me.cboAño.Size = New System.Drawing.Size(72, 21)
        Me.cboAño.TabIndex = 1
        Me.cboAño.ValueMember = "Año"
        '
        'ExecuteActions2
        '
        Me.ExecuteActions2.Key = "ExecuteActions"
        Me.ExecuteActions2.Name = "ExecuteActions2"
        '
        'CIMntoPartes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 526)
        Me.Name = "CIMntoPartes"
        Me.Text = "CIMntoPartes"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.PanelTop.ResumeLayout(False)
        CType(Me.TabConSinBaja, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabConSinBaja.ResumeLayout(False)
        Me.TabPageConBaja.ResumeLayout(False)
        CType(Me.GridConBaja, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageSinBaja.ResumeLayout(False)
        CType(Me.GridSinBaja, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameCriterios.ResumeLayout(False)
        Me.FrameCriterios.PerformLayout()
        CType(Me.cboDiscapacitado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTipoIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
