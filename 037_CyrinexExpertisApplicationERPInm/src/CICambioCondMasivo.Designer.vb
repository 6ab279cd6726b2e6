Partial Class CICambioCondMasivo
    Inherits Engine.UI.CIMnto

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CICambioCondMasivo))
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbAmortizarPor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbAmortFiscal_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbAmortTecnica_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbAmortContable_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.LblInmovilizado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblGAmortiz = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblElemento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblActivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblDescElemento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvInmovilizado = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvGAmortiz = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvElemento = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.TxtDescElemento = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblAmortizarPor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbAmortizarPor = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.FrmCambios = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.LblAmortizacionFiscal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbAmortFiscal = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblAmortizacionTecnica = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbAmortTecnica = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.ChkPorMeses = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.LblAmortizacionContable = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbAmortContable = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbAmortizarPor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmCambios.SuspendLayout()
        CType(Me.CmbAmortFiscal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbAmortTecnica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbAmortContable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.FrmCambios)
        Me.FilterPanel.Controls.Add(Me.LblAmortizarPor)
        Me.FilterPanel.Controls.Add(Me.CmbAmortizarPor)
        Me.FilterPanel.Controls.Add(Me.LblInmovilizado)
        Me.FilterPanel.Controls.Add(Me.LblGAmortiz)
        Me.FilterPanel.Controls.Add(Me.LblElemento)
        Me.FilterPanel.Controls.Add(Me.LblActivo)
        Me.FilterPanel.Controls.Add(Me.LblDescElemento)
        Me.FilterPanel.Controls.Add(Me.AdvInmovilizado)
        Me.FilterPanel.Controls.Add(Me.AdvGAmortiz)
        Me.FilterPanel.Controls.Add(Me.AdvElemento)
        Me.FilterPanel.Controls.Add(Me.AdvActivo)
        Me.FilterPanel.Controls.Add(Me.TxtDescElemento)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 229)
        Me.FilterPanel.Size = New System.Drawing.Size(656, 168)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(656, 229)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "ElementoAmortizable"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDElemento"
        Me.Grid.SecondaryDataFields = "IDElemento"
        Me.Grid.Size = New System.Drawing.Size(656, 229)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCICambioCondMasivo"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(656, 397)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(656, 397)
        '
        'LblInmovilizado
        '
        Me.LblInmovilizado.Location = New System.Drawing.Point(8, 88)
        Me.LblInmovilizado.Name = "LblInmovilizado"
        Me.LblInmovilizado.Size = New System.Drawing.Size(80, 13)
        Me.LblInmovilizado.TabIndex = 57
        Me.LblInmovilizado.Tag = "IdRec=5056;"
        Me.LblInmovilizado.Text = "Inmovilizado"
        Me.LblInmovilizado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblGAmortiz
        '
        Me.LblGAmortiz.Location = New System.Drawing.Point(8, 64)
        Me.LblGAmortiz.Name = "LblGAmortiz"
        Me.LblGAmortiz.Size = New System.Drawing.Size(94, 13)
        Me.LblGAmortiz.TabIndex = 56
        Me.LblGAmortiz.Tag = "IdRec=6730;"
        Me.LblGAmortiz.Text = "Grupo Amortiz."
        Me.LblGAmortiz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblElemento
        '
        Me.LblElemento.Location = New System.Drawing.Point(8, 16)
        Me.LblElemento.Name = "LblElemento"
        Me.LblElemento.Size = New System.Drawing.Size(60, 13)
        Me.LblElemento.TabIndex = 55
        Me.LblElemento.Tag = "IdRec=6733;"
        Me.LblElemento.Text = "Elemento"
        Me.LblElemento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblActivo
        '
        Me.LblActivo.Location = New System.Drawing.Point(8, 112)
        Me.LblActivo.Name = "LblActivo"
        Me.LblActivo.Size = New System.Drawing.Size(42, 13)
        Me.LblActivo.TabIndex = 54
        Me.LblActivo.Tag = "IdRec=6732;"
        Me.LblActivo.Text = "Activo"
        Me.LblActivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDescElemento
        '
        Me.LblDescElemento.Location = New System.Drawing.Point(8, 40)
        Me.LblDescElemento.Name = "LblDescElemento"
        Me.LblDescElemento.Size = New System.Drawing.Size(96, 13)
        Me.LblDescElemento.TabIndex = 53
        Me.LblDescElemento.Tag = "IdRec=6731;"
        Me.LblDescElemento.Text = "Desc. Elemento"
        Me.LblDescElemento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvInmovilizado
        '
        Me.AdvInmovilizado.DisabledBackColor = System.Drawing.Color.White
        Me.AdvInmovilizado.EntityName = "Inmovilizado"
        Me.AdvInmovilizado.Location = New System.Drawing.Point(120, 88)
        Me.AdvInmovilizado.Name = "AdvInmovilizado"
        Me.AdvInmovilizado.PrimaryDataFields = "IDInmovilizado"
        Me.AdvInmovilizado.SecondaryDataFields = "IDInmovilizado"
        Me.AdvInmovilizado.Size = New System.Drawing.Size(160, 23)
        Me.AdvInmovilizado.TabIndex = 3
        Me.AdvInmovilizado.ViewName = "tbMaestroInmovilizado"
        '
        'AdvGAmortiz
        '
        Me.AdvGAmortiz.DisabledBackColor = System.Drawing.Color.White
        Me.AdvGAmortiz.EntityName = "GrupoAmortizacion"
        Me.AdvGAmortiz.Location = New System.Drawing.Point(120, 64)
        Me.AdvGAmortiz.Name = "AdvGAmortiz"
        Me.AdvGAmortiz.PrimaryDataFields = "IDGrupoAmortiz"
        Me.AdvGAmortiz.SecondaryDataFields = "IDGrupoAmortiz"
        Me.AdvGAmortiz.Size = New System.Drawing.Size(160, 23)
        Me.AdvGAmortiz.TabIndex = 2
        Me.AdvGAmortiz.ViewName = "tbMaestroGrupoAmortizacion"
        '
        'AdvElemento
        '
        Me.AdvElemento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvElemento.EntityName = "ElementoAmortizable"
        Me.AdvElemento.Location = New System.Drawing.Point(120, 16)
        Me.AdvElemento.Name = "AdvElemento"
        Me.AdvElemento.PrimaryDataFields = "IDElemento"
        Me.AdvElemento.SecondaryDataFields = "IDElemento"
        Me.AdvElemento.Size = New System.Drawing.Size(160, 23)
        Me.AdvElemento.TabIndex = 0
        Me.AdvElemento.ViewName = "tbMaestroElementoAmortizable"
        '
        'AdvActivo
        '
        Me.AdvActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvActivo.EntityName = "Activo"
        Me.AdvActivo.Location = New System.Drawing.Point(120, 112)
        Me.AdvActivo.Name = "AdvActivo"
        Me.AdvActivo.PrimaryDataFields = "IDActivo"
        Me.AdvActivo.SecondaryDataFields = "IDActivo"
        Me.AdvActivo.Size = New System.Drawing.Size(160, 23)
        Me.AdvActivo.TabIndex = 4
        Me.AdvActivo.ViewName = "tbMaestroActivo"
        '
        'TxtDescElemento
        '
        Me.TxtDescElemento.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescElemento.Location = New System.Drawing.Point(120, 40)
        Me.TxtDescElemento.Name = "TxtDescElemento"
        Me.TxtDescElemento.Size = New System.Drawing.Size(160, 21)
        Me.TxtDescElemento.TabIndex = 1
        '
        'LblAmortizarPor
        '
        Me.LblAmortizarPor.Location = New System.Drawing.Point(8, 136)
        Me.LblAmortizarPor.Name = "LblAmortizarPor"
        Me.LblAmortizarPor.Size = New System.Drawing.Size(86, 13)
        Me.LblAmortizarPor.TabIndex = 60
        Me.LblAmortizarPor.Text = "Amortizar Por"
        Me.LblAmortizarPor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbAmortizarPor
        '
        Me.CmbAmortizarPor.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbAmortizarPor_DesignTimeLayout.LayoutString = resources.GetString("CmbAmortizarPor_DesignTimeLayout.LayoutString")
        Me.CmbAmortizarPor.DesignTimeLayout = CmbAmortizarPor_DesignTimeLayout
        Me.CmbAmortizarPor.DisabledBackColor = System.Drawing.Color.White
        Me.CmbAmortizarPor.DisplayMember = "Text"
        Me.CmbAmortizarPor.Location = New System.Drawing.Point(120, 136)
        Me.CmbAmortizarPor.Name = "CmbAmortizarPor"
        Me.CmbAmortizarPor.SelectedIndex = -1
        Me.CmbAmortizarPor.SelectedItem = Nothing
        Me.CmbAmortizarPor.Size = New System.Drawing.Size(160, 21)
        Me.CmbAmortizarPor.TabIndex = 5
        Me.CmbAmortizarPor.ValueMember = "Value"
        '
        'FrmCambios
        '
        Me.FrmCambios.Controls.Add(Me.LblAmortizacionFiscal)
        Me.FrmCambios.Controls.Add(Me.CmbAmortFiscal)
        Me.FrmCambios.Controls.Add(Me.LblAmortizacionTecnica)
        Me.FrmCambios.Controls.Add(Me.CmbAmortTecnica)
        Me.FrmCambios.Controls.Add(Me.ChkPorMeses)
        Me.FrmCambios.Controls.Add(Me.LblAmortizacionContable)
        Me.FrmCambios.Controls.Add(Me.CmbAmortContable)
        Me.FrmCambios.Dock = System.Windows.Forms.DockStyle.Right
        Me.FrmCambios.Location = New System.Drawing.Point(333, 17)
        Me.FrmCambios.Name = "FrmCambios"
        Me.FrmCambios.Size = New System.Drawing.Size(320, 148)
        Me.FrmCambios.TabIndex = 61
        Me.FrmCambios.TabStop = False
        Me.FrmCambios.Text = "Nuevas Condiciones"
        '
        'LblAmortizacionFiscal
        '
        Me.LblAmortizacionFiscal.Location = New System.Drawing.Point(16, 88)
        Me.LblAmortizacionFiscal.Name = "LblAmortizacionFiscal"
        Me.LblAmortizacionFiscal.Size = New System.Drawing.Size(116, 13)
        Me.LblAmortizacionFiscal.TabIndex = 10
        Me.LblAmortizacionFiscal.Text = "Amortización Fiscal"
        Me.LblAmortizacionFiscal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbAmortFiscal
        '
        Me.CmbAmortFiscal.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbAmortFiscal_DesignTimeLayout.LayoutString = resources.GetString("CmbAmortFiscal_DesignTimeLayout.LayoutString")
        Me.CmbAmortFiscal.DesignTimeLayout = CmbAmortFiscal_DesignTimeLayout
        Me.CmbAmortFiscal.DisabledBackColor = System.Drawing.Color.White
        Me.CmbAmortFiscal.DisplayMember = "DescTipoAmortizacion"
        Me.CmbAmortFiscal.Location = New System.Drawing.Point(192, 88)
        Me.CmbAmortFiscal.Name = "CmbAmortFiscal"
        Me.CmbAmortFiscal.SelectedIndex = -1
        Me.CmbAmortFiscal.SelectedItem = Nothing
        Me.CmbAmortFiscal.Size = New System.Drawing.Size(120, 21)
        Me.CmbAmortFiscal.TabIndex = 8
        Me.CmbAmortFiscal.ValueMember = "IDTipoAmortizacion"
        '
        'LblAmortizacionTecnica
        '
        Me.LblAmortizacionTecnica.Location = New System.Drawing.Point(16, 56)
        Me.LblAmortizacionTecnica.Name = "LblAmortizacionTecnica"
        Me.LblAmortizacionTecnica.Size = New System.Drawing.Size(128, 13)
        Me.LblAmortizacionTecnica.TabIndex = 8
        Me.LblAmortizacionTecnica.Text = "Amortización Técnica"
        Me.LblAmortizacionTecnica.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbAmortTecnica
        '
        Me.CmbAmortTecnica.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbAmortTecnica_DesignTimeLayout.LayoutString = resources.GetString("CmbAmortTecnica_DesignTimeLayout.LayoutString")
        Me.CmbAmortTecnica.DesignTimeLayout = CmbAmortTecnica_DesignTimeLayout
        Me.CmbAmortTecnica.DisabledBackColor = System.Drawing.Color.White
        Me.CmbAmortTecnica.DisplayMember = "DescTipoAmortizacion"
        Me.CmbAmortTecnica.Location = New System.Drawing.Point(192, 56)
        Me.CmbAmortTecnica.Name = "CmbAmortTecnica"
        Me.CmbAmortTecnica.SelectedIndex = -1
        Me.CmbAmortTecnica.SelectedItem = Nothing
        Me.CmbAmortTecnica.Size = New System.Drawing.Size(120, 21)
        Me.CmbAmortTecnica.TabIndex = 7
        Me.CmbAmortTecnica.ValueMember = "IDTipoAmortizacion"
        '
        'ChkPorMeses
        '
        Me.ChkPorMeses.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPorMeses.Checked = True
        Me.ChkPorMeses.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPorMeses.Location = New System.Drawing.Point(16, 120)
        Me.ChkPorMeses.Name = "ChkPorMeses"
        Me.ChkPorMeses.Size = New System.Drawing.Size(112, 23)
        Me.ChkPorMeses.TabIndex = 11
        Me.ChkPorMeses.Text = "Por Meses"
        '
        'LblAmortizacionContable
        '
        Me.LblAmortizacionContable.Location = New System.Drawing.Point(16, 24)
        Me.LblAmortizacionContable.Name = "LblAmortizacionContable"
        Me.LblAmortizacionContable.Size = New System.Drawing.Size(136, 13)
        Me.LblAmortizacionContable.TabIndex = 1
        Me.LblAmortizacionContable.Text = "Amortización Contable"
        Me.LblAmortizacionContable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbAmortContable
        '
        Me.CmbAmortContable.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbAmortContable_DesignTimeLayout.LayoutString = resources.GetString("CmbAmortContable_DesignTimeLayout.LayoutString")
        Me.CmbAmortContable.DesignTimeLayout = CmbAmortContable_DesignTimeLayout
        Me.CmbAmortContable.DisabledBackColor = System.Drawing.Color.White
        Me.CmbAmortContable.DisplayMember = "DescTipoAmortizacion"
        Me.CmbAmortContable.Location = New System.Drawing.Point(192, 24)
        Me.CmbAmortContable.Name = "CmbAmortContable"
        Me.CmbAmortContable.SelectedIndex = -1
        Me.CmbAmortContable.SelectedItem = Nothing
        Me.CmbAmortContable.Size = New System.Drawing.Size(120, 21)
        Me.CmbAmortContable.TabIndex = 6
        Me.CmbAmortContable.ValueMember = "IDTipoAmortizacion"
        '
        'CICambioCondMasivo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(664, 485)
        Me.EntityName = "ElementoAmortizable"
        Me.KeyField = "IDElemento"
        Me.Name = "CICambioCondMasivo"
        Me.UseCheck = True
        Me.ViewName = "vCICambioCondMasivo"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbAmortizarPor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmCambios.ResumeLayout(False)
        Me.FrmCambios.PerformLayout()
        CType(Me.CmbAmortFiscal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbAmortTecnica, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbAmortContable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblAmortizarPor As Engine.UI.Label
    Friend WithEvents CmbAmortizarPor As Engine.UI.ComboBox
    Friend WithEvents LblInmovilizado As Engine.UI.Label
    Friend WithEvents LblGAmortiz As Engine.UI.Label
    Friend WithEvents LblElemento As Engine.UI.Label
    Friend WithEvents LblActivo As Engine.UI.Label
    Friend WithEvents LblDescElemento As Engine.UI.Label
    Friend WithEvents AdvInmovilizado As Engine.UI.AdvSearch
    Friend WithEvents AdvGAmortiz As Engine.UI.AdvSearch
    Friend WithEvents AdvElemento As Engine.UI.AdvSearch
    Friend WithEvents AdvActivo As Engine.UI.AdvSearch
    Friend WithEvents TxtDescElemento As Engine.UI.TextBox
    Friend WithEvents FrmCambios As Engine.UI.Frame
    Friend WithEvents LblAmortizacionContable As Engine.UI.Label
    Friend WithEvents LblAmortizacionTecnica As Engine.UI.Label
    Friend WithEvents LblAmortizacionFiscal As Engine.UI.Label
    Friend WithEvents ChkPorMeses As Engine.UI.CheckBox
    Friend WithEvents CmbAmortContable As Engine.UI.ComboBox
    Friend WithEvents CmbAmortTecnica As Engine.UI.ComboBox
    Friend WithEvents CmbAmortFiscal As Engine.UI.ComboBox

#End Region

End Class
