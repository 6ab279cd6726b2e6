Partial Class EstadisticaAVAnos
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblFacturable As Expertis.Engine.UI.Label
    Friend WithEvents lblTipoAlbaran As Expertis.Engine.UI.Label
    Friend WithEvents lblCEE As Expertis.Engine.UI.Label
    Friend WithEvents lblExtranjero As Expertis.Engine.UI.Label
    Friend WithEvents lblPais As Expertis.Engine.UI.Label
    Friend WithEvents lblProvincia As Expertis.Engine.UI.Label
    Friend WithEvents lblMercado As Expertis.Engine.UI.Label
    Friend WithEvents lblZona As Expertis.Engine.UI.Label
    Friend WithEvents lblTipo As Expertis.Engine.UI.Label
    Friend WithEvents lblCliente As Expertis.Engine.UI.Label
    Friend WithEvents lblFamilia As Expertis.Engine.UI.Label
    Friend WithEvents lblArticulo As Expertis.Engine.UI.Label
    Friend WithEvents Panel1 As Expertis.Engine.UI.Panel
    Friend WithEvents Frame1 As Expertis.Engine.UI.Frame
    Friend WithEvents lblAño As Expertis.Engine.UI.Label
    Friend WithEvents lblDiciembre As Expertis.Engine.UI.Label
    Friend WithEvents lblNoviembre As Expertis.Engine.UI.Label
    Friend WithEvents lblOctubre As Expertis.Engine.UI.Label
    Friend WithEvents lblSeptiembre As Expertis.Engine.UI.Label
    Friend WithEvents lblAgosto As Expertis.Engine.UI.Label
    Friend WithEvents lblJunio As Expertis.Engine.UI.Label
    Friend WithEvents lblMayo As Expertis.Engine.UI.Label
    Friend WithEvents lblAbril As Expertis.Engine.UI.Label
    Friend WithEvents lblMarzo As Expertis.Engine.UI.Label
    Friend WithEvents lblFebrero As Expertis.Engine.UI.Label
    Friend WithEvents lblEnero As Expertis.Engine.UI.Label
    Friend WithEvents lblJulio As Expertis.Engine.UI.Label
    Friend WithEvents lblAbrMoneda As Expertis.Engine.UI.Label
    Friend WithEvents lblTotal As Expertis.Engine.UI.Label
    Friend WithEvents lblTipoInforme As Expertis.Engine.UI.Label
    Friend WithEvents txtEnero As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtFebrero As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtMarzo As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtAbril As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtMayo As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtJunio As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtJulio As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtAgosto As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtSeptiembre As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtOctubre As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtNoviembre As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtDiciembre As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtTotal As Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblEmpresaGrupo As Expertis.Engine.UI.Label
    Friend WithEvents lblMonedaA As Expertis.Engine.UI.Label
    Friend WithEvents lblMonedaB As Expertis.Engine.UI.Label
    Friend WithEvents pnlMonedas As Expertis.Engine.UI.Panel
    Protected WithEvents cbxFacturable As Expertis.Engine.UI.ComboBox
    Protected WithEvents advIDTipoAlbaran As Expertis.Engine.UI.AdvSearch
    Protected WithEvents cbxExtranjero As Expertis.Engine.UI.ComboBox
    Protected WithEvents advIDPais As Expertis.Engine.UI.AdvSearch
    Protected WithEvents txtProvincia As Expertis.Engine.UI.TextBox
    Protected WithEvents advIDMercado As Expertis.Engine.UI.AdvSearch
    Protected WithEvents advIDZona As Expertis.Engine.UI.AdvSearch
    Protected WithEvents optMonedaA As Expertis.Engine.UI.RadioButton
    Protected WithEvents advIDTipo As Expertis.Engine.UI.AdvSearch
    Protected WithEvents advIDCliente As Expertis.Engine.UI.AdvSearch
    Protected WithEvents advIDFamilia As Expertis.Engine.UI.AdvSearch
    Protected WithEvents advIDArticulo As Expertis.Engine.UI.AdvSearch
    Protected WithEvents optImporteBruto As Expertis.Engine.UI.RadioButton
    Protected WithEvents optCantidad As Expertis.Engine.UI.RadioButton
    Protected WithEvents optImporte As Expertis.Engine.UI.RadioButton
    Protected WithEvents cboTipo As Expertis.Engine.UI.ComboBox
    Protected WithEvents cbxAño As Expertis.Engine.UI.ComboBox

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxFacturable_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxExtranjero_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboTipo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxAño_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxCEE_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxEmpresaGrupo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EstadisticaAVAnos))
        Me.cbxFacturable = New Expertis.Engine.UI.ComboBox
        Me.lblFacturable = New Expertis.Engine.UI.Label
        Me.advIDTipoAlbaran = New Expertis.Engine.UI.AdvSearch
        Me.lblTipoAlbaran = New Expertis.Engine.UI.Label
        Me.lblCEE = New Expertis.Engine.UI.Label
        Me.cbxExtranjero = New Expertis.Engine.UI.ComboBox
        Me.lblExtranjero = New Expertis.Engine.UI.Label
        Me.advIDPais = New Expertis.Engine.UI.AdvSearch
        Me.lblPais = New Expertis.Engine.UI.Label
        Me.txtProvincia = New Expertis.Engine.UI.TextBox
        Me.lblProvincia = New Expertis.Engine.UI.Label
        Me.advIDMercado = New Expertis.Engine.UI.AdvSearch
        Me.lblMercado = New Expertis.Engine.UI.Label
        Me.advIDZona = New Expertis.Engine.UI.AdvSearch
        Me.lblZona = New Expertis.Engine.UI.Label
        Me.optMonedaA = New Expertis.Engine.UI.RadioButton
        Me.advIDTipo = New Expertis.Engine.UI.AdvSearch
        Me.lblTipo = New Expertis.Engine.UI.Label
        Me.advIDCliente = New Expertis.Engine.UI.AdvSearch
        Me.lblCliente = New Expertis.Engine.UI.Label
        Me.advIDFamilia = New Expertis.Engine.UI.AdvSearch
        Me.lblFamilia = New Expertis.Engine.UI.Label
        Me.advIDArticulo = New Expertis.Engine.UI.AdvSearch
        Me.lblArticulo = New Expertis.Engine.UI.Label
        Me.Panel1 = New Expertis.Engine.UI.Panel
        Me.optImporteBruto = New Expertis.Engine.UI.RadioButton
        Me.optCantidad = New Expertis.Engine.UI.RadioButton
        Me.optImporte = New Expertis.Engine.UI.RadioButton
        Me.Frame1 = New Expertis.Engine.UI.Frame
        Me.cbxAño = New Expertis.Engine.UI.ComboBox
        Me.cboTipo = New Expertis.Engine.UI.ComboBox
        Me.lblAño = New Expertis.Engine.UI.Label
        Me.lblAbrMoneda = New Expertis.Engine.UI.Label
        Me.lblTotal = New Expertis.Engine.UI.Label
        Me.lblTipoInforme = New Expertis.Engine.UI.Label
        Me.txtEnero = New Expertis.Engine.UI.NumericTextBox
        Me.txtFebrero = New Expertis.Engine.UI.NumericTextBox
        Me.txtMarzo = New Expertis.Engine.UI.NumericTextBox
        Me.txtAbril = New Expertis.Engine.UI.NumericTextBox
        Me.txtMayo = New Expertis.Engine.UI.NumericTextBox
        Me.txtJunio = New Expertis.Engine.UI.NumericTextBox
        Me.txtJulio = New Expertis.Engine.UI.NumericTextBox
        Me.txtAgosto = New Expertis.Engine.UI.NumericTextBox
        Me.txtSeptiembre = New Expertis.Engine.UI.NumericTextBox
        Me.txtOctubre = New Expertis.Engine.UI.NumericTextBox
        Me.txtNoviembre = New Expertis.Engine.UI.NumericTextBox
        Me.txtDiciembre = New Expertis.Engine.UI.NumericTextBox
        Me.txtTotal = New Expertis.Engine.UI.NumericTextBox
        Me.lblDiciembre = New Expertis.Engine.UI.Label
        Me.lblNoviembre = New Expertis.Engine.UI.Label
        Me.lblOctubre = New Expertis.Engine.UI.Label
        Me.lblSeptiembre = New Expertis.Engine.UI.Label
        Me.lblAgosto = New Expertis.Engine.UI.Label
        Me.lblJunio = New Expertis.Engine.UI.Label
        Me.lblMayo = New Expertis.Engine.UI.Label
        Me.lblAbril = New Expertis.Engine.UI.Label
        Me.lblMarzo = New Expertis.Engine.UI.Label
        Me.lblFebrero = New Expertis.Engine.UI.Label
        Me.lblEnero = New Expertis.Engine.UI.Label
        Me.lblJulio = New Expertis.Engine.UI.Label
        Me.cbxCEE = New Expertis.Engine.UI.ComboBox
        Me.pnlMonedas = New Expertis.Engine.UI.Panel
        Me.lblMonedaB = New Expertis.Engine.UI.Label
        Me.lblMonedaA = New Expertis.Engine.UI.Label
        Me.optMonedaB = New Expertis.Engine.UI.RadioButton
        Me.cbxEmpresaGrupo = New Expertis.Engine.UI.ComboBox
        Me.lblEmpresaGrupo = New Expertis.Engine.UI.Label
        Me.lblGrupoCliente = New Expertis.Engine.UI.Label
        Me.advsGrupoCliente = New Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxFacturable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxExtranjero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.cbxAño, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxCEE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMonedas.SuspendLayout()
        CType(Me.cbxEmpresaGrupo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblGrupoCliente)
        Me.FilterPanel.Controls.Add(Me.advsGrupoCliente)
        Me.FilterPanel.Controls.Add(Me.cbxEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.lblEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.lblFacturable)
        Me.FilterPanel.Controls.Add(Me.lblTipoAlbaran)
        Me.FilterPanel.Controls.Add(Me.lblCEE)
        Me.FilterPanel.Controls.Add(Me.lblExtranjero)
        Me.FilterPanel.Controls.Add(Me.lblPais)
        Me.FilterPanel.Controls.Add(Me.lblProvincia)
        Me.FilterPanel.Controls.Add(Me.lblMercado)
        Me.FilterPanel.Controls.Add(Me.lblZona)
        Me.FilterPanel.Controls.Add(Me.lblTipo)
        Me.FilterPanel.Controls.Add(Me.lblCliente)
        Me.FilterPanel.Controls.Add(Me.lblFamilia)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Controls.Add(Me.pnlMonedas)
        Me.FilterPanel.Controls.Add(Me.cbxCEE)
        Me.FilterPanel.Controls.Add(Me.Panel1)
        Me.FilterPanel.Controls.Add(Me.cbxFacturable)
        Me.FilterPanel.Controls.Add(Me.advIDTipoAlbaran)
        Me.FilterPanel.Controls.Add(Me.cbxExtranjero)
        Me.FilterPanel.Controls.Add(Me.advIDPais)
        Me.FilterPanel.Controls.Add(Me.txtProvincia)
        Me.FilterPanel.Controls.Add(Me.advIDMercado)
        Me.FilterPanel.Controls.Add(Me.advIDZona)
        Me.FilterPanel.Controls.Add(Me.advIDTipo)
        Me.FilterPanel.Controls.Add(Me.advIDCliente)
        Me.FilterPanel.Controls.Add(Me.advIDFamilia)
        Me.FilterPanel.Controls.Add(Me.advIDArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 269)
        Me.FilterPanel.Size = New System.Drawing.Size(760, 152)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Location = New System.Drawing.Point(0, 92)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(760, 177)
        '
        'Grid
        '
        Me.Grid.AlternatingColors = True
        Me.Grid.ColumnSetHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        GridEX_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX_DesignTimeLayout
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.GridLines = Janus.Windows.GridEX.GridLines.Both
        Me.Grid.RequeryManually = True
        Me.Grid.Size = New System.Drawing.Size(760, 177)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(139, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Frame1)
        Me.MainPanel.Size = New System.Drawing.Size(760, 421)
        Me.MainPanel.Controls.SetChildIndex(Me.FilterPanel, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Frame1, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.CIMntoGridPanel, 0)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(760, 421)
        '
        'cbxFacturable
        '
        Me.cbxFacturable.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxFacturable_DesignTimeLayout.LayoutString = resources.GetString("cbxFacturable_DesignTimeLayout.LayoutString")
        Me.cbxFacturable.DesignTimeLayout = cbxFacturable_DesignTimeLayout
        Me.cbxFacturable.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFacturable.DisplayMember = "Text"
        Me.cbxFacturable.Location = New System.Drawing.Point(272, 120)
        Me.cbxFacturable.Name = "cbxFacturable"
        Me.cbxFacturable.SelectedIndex = -1
        Me.cbxFacturable.SelectedItem = Nothing
        Me.cbxFacturable.Size = New System.Drawing.Size(90, 21)
        Me.cbxFacturable.TabIndex = 11
        Me.cbxFacturable.ValueMember = "Value"
        '
        'lblFacturable
        '
        Me.lblFacturable.Location = New System.Drawing.Point(192, 124)
        Me.lblFacturable.Name = "lblFacturable"
        Me.lblFacturable.Size = New System.Drawing.Size(65, 13)
        Me.lblFacturable.TabIndex = 0
        Me.lblFacturable.Text = "Facturable"
        '
        'advIDTipoAlbaran
        '
        Me.advIDTipoAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipoAlbaran.EntityName = "TipoAlbaran"
        Me.advIDTipoAlbaran.Location = New System.Drawing.Point(272, 96)
        Me.advIDTipoAlbaran.MaxLength = 10
        Me.advIDTipoAlbaran.Name = "advIDTipoAlbaran"
        Me.advIDTipoAlbaran.PrimaryDataFields = "IDTipoAlbaran"
        Me.advIDTipoAlbaran.SecondaryDataFields = "IDTipoAlbaran"
        Me.advIDTipoAlbaran.Size = New System.Drawing.Size(90, 23)
        Me.advIDTipoAlbaran.TabIndex = 10
        Me.advIDTipoAlbaran.ViewName = "tbMaestroTipoAlbaran"
        '
        'lblTipoAlbaran
        '
        Me.lblTipoAlbaran.Location = New System.Drawing.Point(192, 101)
        Me.lblTipoAlbaran.Name = "lblTipoAlbaran"
        Me.lblTipoAlbaran.Size = New System.Drawing.Size(79, 13)
        Me.lblTipoAlbaran.TabIndex = 56
        Me.lblTipoAlbaran.Text = "Tipo Albaran"
        '
        'lblCEE
        '
        Me.lblCEE.Location = New System.Drawing.Point(392, 51)
        Me.lblCEE.Name = "lblCEE"
        Me.lblCEE.Size = New System.Drawing.Size(30, 13)
        Me.lblCEE.TabIndex = 58
        Me.lblCEE.Text = "CEE"
        '
        'cbxExtranjero
        '
        Me.cbxExtranjero.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxExtranjero_DesignTimeLayout.LayoutString = resources.GetString("cbxExtranjero_DesignTimeLayout.LayoutString")
        Me.cbxExtranjero.DesignTimeLayout = cbxExtranjero_DesignTimeLayout
        Me.cbxExtranjero.DisabledBackColor = System.Drawing.Color.White
        Me.cbxExtranjero.DisplayMember = "Text"
        Me.cbxExtranjero.Location = New System.Drawing.Point(496, 24)
        Me.cbxExtranjero.Name = "cbxExtranjero"
        Me.cbxExtranjero.SelectedIndex = -1
        Me.cbxExtranjero.SelectedItem = Nothing
        Me.cbxExtranjero.Size = New System.Drawing.Size(64, 21)
        Me.cbxExtranjero.TabIndex = 12
        Me.cbxExtranjero.ValueMember = "Value"
        '
        'lblExtranjero
        '
        Me.lblExtranjero.Location = New System.Drawing.Point(392, 28)
        Me.lblExtranjero.Name = "lblExtranjero"
        Me.lblExtranjero.Size = New System.Drawing.Size(67, 13)
        Me.lblExtranjero.TabIndex = 59
        Me.lblExtranjero.Text = "Extranjero"
        '
        'advIDPais
        '
        Me.advIDPais.DisabledBackColor = System.Drawing.Color.White
        Me.advIDPais.EntityName = "Pais"
        Me.advIDPais.Location = New System.Drawing.Point(272, 72)
        Me.advIDPais.MaxLength = 10
        Me.advIDPais.Name = "advIDPais"
        Me.advIDPais.PrimaryDataFields = "IDPais"
        Me.advIDPais.SecondaryDataFields = "IDPais"
        Me.advIDPais.Size = New System.Drawing.Size(90, 23)
        Me.advIDPais.TabIndex = 9
        Me.advIDPais.ViewName = "tbMaestroPais"
        '
        'lblPais
        '
        Me.lblPais.Location = New System.Drawing.Point(192, 77)
        Me.lblPais.Name = "lblPais"
        Me.lblPais.Size = New System.Drawing.Size(30, 13)
        Me.lblPais.TabIndex = 60
        Me.lblPais.Text = "Pais"
        '
        'txtProvincia
        '
        Me.txtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.txtProvincia.Location = New System.Drawing.Point(272, 48)
        Me.txtProvincia.MaxLength = 100
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(90, 21)
        Me.txtProvincia.TabIndex = 8
        '
        'lblProvincia
        '
        Me.lblProvincia.Location = New System.Drawing.Point(192, 52)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(59, 13)
        Me.lblProvincia.TabIndex = 62
        Me.lblProvincia.Text = "Provincia"
        '
        'advIDMercado
        '
        Me.advIDMercado.DisabledBackColor = System.Drawing.Color.White
        Me.advIDMercado.EntityName = "Mercado"
        Me.advIDMercado.Location = New System.Drawing.Point(72, 120)
        Me.advIDMercado.MaxLength = 10
        Me.advIDMercado.Name = "advIDMercado"
        Me.advIDMercado.PrimaryDataFields = "IDMercado"
        Me.advIDMercado.SecondaryDataFields = "IDMercado"
        Me.advIDMercado.Size = New System.Drawing.Size(90, 23)
        Me.advIDMercado.TabIndex = 6
        Me.advIDMercado.ViewName = "tbMaestroMercado"
        '
        'lblMercado
        '
        Me.lblMercado.Location = New System.Drawing.Point(16, 124)
        Me.lblMercado.Name = "lblMercado"
        Me.lblMercado.Size = New System.Drawing.Size(55, 13)
        Me.lblMercado.TabIndex = 64
        Me.lblMercado.Text = "Mercado"
        '
        'advIDZona
        '
        Me.advIDZona.DisabledBackColor = System.Drawing.Color.White
        Me.advIDZona.EntityName = "Zona"
        Me.advIDZona.Location = New System.Drawing.Point(272, 24)
        Me.advIDZona.MaxLength = 10
        Me.advIDZona.Name = "advIDZona"
        Me.advIDZona.PrimaryDataFields = "IDZona"
        Me.advIDZona.SecondaryDataFields = "IDZona"
        Me.advIDZona.Size = New System.Drawing.Size(90, 23)
        Me.advIDZona.TabIndex = 7
        Me.advIDZona.ViewName = "tbMaestroZona"
        '
        'lblZona
        '
        Me.lblZona.Location = New System.Drawing.Point(192, 29)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 66
        Me.lblZona.Text = "Zona"
        '
        'optMonedaA
        '
        Me.optMonedaA.Location = New System.Drawing.Point(8, 0)
        Me.optMonedaA.Name = "optMonedaA"
        Me.optMonedaA.Size = New System.Drawing.Size(80, 19)
        Me.optMonedaA.TabIndex = 16
        Me.optMonedaA.Text = "Moneda A"
        '
        'advIDTipo
        '
        Me.advIDTipo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipo.EntityName = "TipoArticulo"
        Me.advIDTipo.Location = New System.Drawing.Point(72, 48)
        Me.advIDTipo.MaxLength = 10
        Me.advIDTipo.Name = "advIDTipo"
        Me.advIDTipo.PrimaryDataFields = "IDTipo"
        Me.advIDTipo.SecondaryDataFields = "IDTipo"
        Me.advIDTipo.Size = New System.Drawing.Size(90, 23)
        Me.advIDTipo.TabIndex = 3
        Me.advIDTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'lblTipo
        '
        Me.lblTipo.Location = New System.Drawing.Point(16, 52)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblTipo.TabIndex = 70
        Me.lblTipo.Text = "Tipo"
        '
        'advIDCliente
        '
        Me.advIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCliente.EntityName = "Cliente"
        Me.advIDCliente.Location = New System.Drawing.Point(72, 96)
        Me.advIDCliente.MaxLength = 25
        Me.advIDCliente.Name = "advIDCliente"
        Me.advIDCliente.PrimaryDataFields = "IDCliente"
        Me.advIDCliente.SecondaryDataFields = "IDCliente"
        Me.advIDCliente.Size = New System.Drawing.Size(90, 23)
        Me.advIDCliente.TabIndex = 5
        Me.advIDCliente.ViewName = "tbMaestroCliente"
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(16, 101)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 72
        Me.lblCliente.Text = "Cliente"
        '
        'advIDFamilia
        '
        Me.advIDFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFamilia.EntityName = "Familia"
        Me.advIDFamilia.Location = New System.Drawing.Point(72, 72)
        Me.advIDFamilia.MaxLength = 10
        Me.advIDFamilia.Name = "advIDFamilia"
        Me.advIDFamilia.PrimaryDataFields = "IDFamilia"
        Me.advIDFamilia.SecondaryDataFields = "IDFamilia"
        Me.advIDFamilia.Size = New System.Drawing.Size(90, 23)
        Me.advIDFamilia.TabIndex = 4
        Me.advIDFamilia.ViewName = "tbMaestroFamilia"
        '
        'lblFamilia
        '
        Me.lblFamilia.Location = New System.Drawing.Point(16, 77)
        Me.lblFamilia.Name = "lblFamilia"
        Me.lblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFamilia.TabIndex = 74
        Me.lblFamilia.Text = "Familia"
        '
        'advIDArticulo
        '
        Me.advIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDArticulo.EntityName = "Articulo"
        Me.advIDArticulo.Location = New System.Drawing.Point(72, 24)
        Me.advIDArticulo.MaxLength = 25
        Me.advIDArticulo.Name = "advIDArticulo"
        Me.advIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.advIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIDArticulo.Size = New System.Drawing.Size(90, 23)
        Me.advIDArticulo.TabIndex = 2
        Me.advIDArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(16, 29)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 76
        Me.lblArticulo.Text = "Artículo"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optImporteBruto)
        Me.Panel1.Controls.Add(Me.optCantidad)
        Me.Panel1.Controls.Add(Me.optImporte)
        Me.Panel1.Location = New System.Drawing.Point(576, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(192, 56)
        Me.Panel1.TabIndex = 78
        '
        'optImporteBruto
        '
        Me.optImporteBruto.Location = New System.Drawing.Point(8, 32)
        Me.optImporteBruto.Name = "optImporteBruto"
        Me.optImporteBruto.Size = New System.Drawing.Size(114, 16)
        Me.optImporteBruto.TabIndex = 16
        Me.optImporteBruto.Text = "Importe Bruto"
        '
        'optCantidad
        '
        Me.optCantidad.Location = New System.Drawing.Point(112, 8)
        Me.optCantidad.Name = "optCantidad"
        Me.optCantidad.Size = New System.Drawing.Size(74, 19)
        Me.optCantidad.TabIndex = 15
        Me.optCantidad.Text = "Cantidad"
        '
        'optImporte
        '
        Me.optImporte.Location = New System.Drawing.Point(8, 8)
        Me.optImporte.Name = "optImporte"
        Me.optImporte.Size = New System.Drawing.Size(98, 19)
        Me.optImporte.TabIndex = 15
        Me.optImporte.Text = "Importe Neto"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.cbxAño)
        Me.Frame1.Controls.Add(Me.cboTipo)
        Me.Frame1.Controls.Add(Me.lblAño)
        Me.Frame1.Controls.Add(Me.lblAbrMoneda)
        Me.Frame1.Controls.Add(Me.lblTotal)
        Me.Frame1.Controls.Add(Me.lblTipoInforme)
        Me.Frame1.Controls.Add(Me.txtEnero)
        Me.Frame1.Controls.Add(Me.txtFebrero)
        Me.Frame1.Controls.Add(Me.txtMarzo)
        Me.Frame1.Controls.Add(Me.txtAbril)
        Me.Frame1.Controls.Add(Me.txtMayo)
        Me.Frame1.Controls.Add(Me.txtJunio)
        Me.Frame1.Controls.Add(Me.txtJulio)
        Me.Frame1.Controls.Add(Me.txtAgosto)
        Me.Frame1.Controls.Add(Me.txtSeptiembre)
        Me.Frame1.Controls.Add(Me.txtOctubre)
        Me.Frame1.Controls.Add(Me.txtNoviembre)
        Me.Frame1.Controls.Add(Me.txtDiciembre)
        Me.Frame1.Controls.Add(Me.txtTotal)
        Me.Frame1.Controls.Add(Me.lblDiciembre)
        Me.Frame1.Controls.Add(Me.lblNoviembre)
        Me.Frame1.Controls.Add(Me.lblOctubre)
        Me.Frame1.Controls.Add(Me.lblSeptiembre)
        Me.Frame1.Controls.Add(Me.lblAgosto)
        Me.Frame1.Controls.Add(Me.lblJunio)
        Me.Frame1.Controls.Add(Me.lblMayo)
        Me.Frame1.Controls.Add(Me.lblAbril)
        Me.Frame1.Controls.Add(Me.lblMarzo)
        Me.Frame1.Controls.Add(Me.lblFebrero)
        Me.Frame1.Controls.Add(Me.lblEnero)
        Me.Frame1.Controls.Add(Me.lblJulio)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(760, 92)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        '
        'cbxAño
        '
        Me.cbxAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxAño_DesignTimeLayout.LayoutString = resources.GetString("cbxAño_DesignTimeLayout.LayoutString")
        Me.cbxAño.DesignTimeLayout = cbxAño_DesignTimeLayout
        Me.cbxAño.DisabledBackColor = System.Drawing.Color.White
        Me.cbxAño.DisplayMember = "Año"
        Me.cbxAño.Location = New System.Drawing.Point(608, 40)
        Me.cbxAño.MaxLength = 4
        Me.cbxAño.Name = "cbxAño"
        Me.cbxAño.SelectedIndex = -1
        Me.cbxAño.SelectedItem = Nothing
        Me.cbxAño.Size = New System.Drawing.Size(112, 21)
        Me.cbxAño.TabIndex = 1
        Me.cbxAño.ValueMember = "Año"
        '
        'cboTipo
        '
        Me.cboTipo.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboTipo_DesignTimeLayout.LayoutString = resources.GetString("cboTipo_DesignTimeLayout.LayoutString")
        Me.cboTipo.DesignTimeLayout = cboTipo_DesignTimeLayout
        Me.cboTipo.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipo.DisplayMember = "Tipo"
        Me.cboTipo.Location = New System.Drawing.Point(608, 16)
        Me.cboTipo.MaxLength = 150
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.SelectedIndex = -1
        Me.cboTipo.SelectedItem = Nothing
        Me.cboTipo.Size = New System.Drawing.Size(132, 21)
        Me.cboTipo.TabIndex = 0
        Me.cboTipo.ValueMember = "Tipo"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(512, 44)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 85
        Me.lblAño.Text = "Año"
        '
        'lblAbrMoneda
        '
        Me.lblAbrMoneda.Location = New System.Drawing.Point(726, 68)
        Me.lblAbrMoneda.Name = "lblAbrMoneda"
        Me.lblAbrMoneda.Size = New System.Drawing.Size(36, 13)
        Me.lblAbrMoneda.TabIndex = 99
        Me.lblAbrMoneda.Text = "AbrM"
        Me.lblAbrMoneda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(512, 68)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(59, 13)
        Me.lblTotal.TabIndex = 83
        Me.lblTotal.Text = "TOTAL ..."
        '
        'lblTipoInforme
        '
        Me.lblTipoInforme.Location = New System.Drawing.Point(512, 20)
        Me.lblTipoInforme.Name = "lblTipoInforme"
        Me.lblTipoInforme.Size = New System.Drawing.Size(86, 13)
        Me.lblTipoInforme.TabIndex = 84
        Me.lblTipoInforme.Text = "Informe por..."
        '
        'txtEnero
        '
        Me.txtEnero.DisabledBackColor = System.Drawing.Color.White
        Me.txtEnero.Enabled = False
        Me.txtEnero.Location = New System.Drawing.Point(47, 16)
        Me.txtEnero.Name = "txtEnero"
        Me.txtEnero.Size = New System.Drawing.Size(78, 21)
        Me.txtEnero.TabIndex = 70
        '
        'txtFebrero
        '
        Me.txtFebrero.DisabledBackColor = System.Drawing.Color.White
        Me.txtFebrero.Enabled = False
        Me.txtFebrero.Location = New System.Drawing.Point(47, 40)
        Me.txtFebrero.Name = "txtFebrero"
        Me.txtFebrero.Size = New System.Drawing.Size(78, 21)
        Me.txtFebrero.TabIndex = 71
        '
        'txtMarzo
        '
        Me.txtMarzo.DisabledBackColor = System.Drawing.Color.White
        Me.txtMarzo.Enabled = False
        Me.txtMarzo.Location = New System.Drawing.Point(47, 64)
        Me.txtMarzo.Name = "txtMarzo"
        Me.txtMarzo.Size = New System.Drawing.Size(78, 21)
        Me.txtMarzo.TabIndex = 72
        '
        'txtAbril
        '
        Me.txtAbril.DisabledBackColor = System.Drawing.Color.White
        Me.txtAbril.Enabled = False
        Me.txtAbril.Location = New System.Drawing.Point(167, 16)
        Me.txtAbril.Name = "txtAbril"
        Me.txtAbril.Size = New System.Drawing.Size(78, 21)
        Me.txtAbril.TabIndex = 73
        '
        'txtMayo
        '
        Me.txtMayo.DisabledBackColor = System.Drawing.Color.White
        Me.txtMayo.Enabled = False
        Me.txtMayo.Location = New System.Drawing.Point(167, 40)
        Me.txtMayo.Name = "txtMayo"
        Me.txtMayo.Size = New System.Drawing.Size(78, 21)
        Me.txtMayo.TabIndex = 74
        '
        'txtJunio
        '
        Me.txtJunio.DisabledBackColor = System.Drawing.Color.White
        Me.txtJunio.Enabled = False
        Me.txtJunio.Location = New System.Drawing.Point(167, 64)
        Me.txtJunio.Name = "txtJunio"
        Me.txtJunio.Size = New System.Drawing.Size(78, 21)
        Me.txtJunio.TabIndex = 75
        '
        'txtJulio
        '
        Me.txtJulio.DisabledBackColor = System.Drawing.Color.White
        Me.txtJulio.Enabled = False
        Me.txtJulio.Location = New System.Drawing.Point(287, 16)
        Me.txtJulio.Name = "txtJulio"
        Me.txtJulio.Size = New System.Drawing.Size(78, 21)
        Me.txtJulio.TabIndex = 76
        '
        'txtAgosto
        '
        Me.txtAgosto.DisabledBackColor = System.Drawing.Color.White
        Me.txtAgosto.Enabled = False
        Me.txtAgosto.Location = New System.Drawing.Point(287, 40)
        Me.txtAgosto.Name = "txtAgosto"
        Me.txtAgosto.Size = New System.Drawing.Size(78, 21)
        Me.txtAgosto.TabIndex = 77
        '
        'txtSeptiembre
        '
        Me.txtSeptiembre.DisabledBackColor = System.Drawing.Color.White
        Me.txtSeptiembre.Enabled = False
        Me.txtSeptiembre.Location = New System.Drawing.Point(287, 64)
        Me.txtSeptiembre.Name = "txtSeptiembre"
        Me.txtSeptiembre.Size = New System.Drawing.Size(78, 21)
        Me.txtSeptiembre.TabIndex = 78
        '
        'txtOctubre
        '
        Me.txtOctubre.DisabledBackColor = System.Drawing.Color.White
        Me.txtOctubre.Enabled = False
        Me.txtOctubre.Location = New System.Drawing.Point(407, 16)
        Me.txtOctubre.Name = "txtOctubre"
        Me.txtOctubre.Size = New System.Drawing.Size(78, 21)
        Me.txtOctubre.TabIndex = 79
        '
        'txtNoviembre
        '
        Me.txtNoviembre.DisabledBackColor = System.Drawing.Color.White
        Me.txtNoviembre.Enabled = False
        Me.txtNoviembre.Location = New System.Drawing.Point(407, 40)
        Me.txtNoviembre.Name = "txtNoviembre"
        Me.txtNoviembre.Size = New System.Drawing.Size(78, 21)
        Me.txtNoviembre.TabIndex = 80
        '
        'txtDiciembre
        '
        Me.txtDiciembre.DisabledBackColor = System.Drawing.Color.White
        Me.txtDiciembre.Enabled = False
        Me.txtDiciembre.Location = New System.Drawing.Point(407, 64)
        Me.txtDiciembre.Name = "txtDiciembre"
        Me.txtDiciembre.Size = New System.Drawing.Size(78, 21)
        Me.txtDiciembre.TabIndex = 81
        '
        'txtTotal
        '
        Me.txtTotal.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotal.Enabled = False
        Me.txtTotal.Location = New System.Drawing.Point(608, 64)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(112, 21)
        Me.txtTotal.TabIndex = 82
        '
        'lblDiciembre
        '
        Me.lblDiciembre.Location = New System.Drawing.Point(376, 68)
        Me.lblDiciembre.Name = "lblDiciembre"
        Me.lblDiciembre.Size = New System.Drawing.Size(29, 13)
        Me.lblDiciembre.TabIndex = 86
        Me.lblDiciembre.Text = "Dic."
        '
        'lblNoviembre
        '
        Me.lblNoviembre.Location = New System.Drawing.Point(376, 44)
        Me.lblNoviembre.Name = "lblNoviembre"
        Me.lblNoviembre.Size = New System.Drawing.Size(32, 13)
        Me.lblNoviembre.TabIndex = 87
        Me.lblNoviembre.Text = "Nov."
        '
        'lblOctubre
        '
        Me.lblOctubre.Location = New System.Drawing.Point(376, 20)
        Me.lblOctubre.Name = "lblOctubre"
        Me.lblOctubre.Size = New System.Drawing.Size(30, 13)
        Me.lblOctubre.TabIndex = 88
        Me.lblOctubre.Text = "Oct."
        '
        'lblSeptiembre
        '
        Me.lblSeptiembre.Location = New System.Drawing.Point(256, 68)
        Me.lblSeptiembre.Name = "lblSeptiembre"
        Me.lblSeptiembre.Size = New System.Drawing.Size(33, 13)
        Me.lblSeptiembre.TabIndex = 89
        Me.lblSeptiembre.Text = "Sep."
        '
        'lblAgosto
        '
        Me.lblAgosto.Location = New System.Drawing.Point(256, 44)
        Me.lblAgosto.Name = "lblAgosto"
        Me.lblAgosto.Size = New System.Drawing.Size(33, 13)
        Me.lblAgosto.TabIndex = 90
        Me.lblAgosto.Text = "Ago."
        '
        'lblJunio
        '
        Me.lblJunio.Location = New System.Drawing.Point(136, 68)
        Me.lblJunio.Name = "lblJunio"
        Me.lblJunio.Size = New System.Drawing.Size(30, 13)
        Me.lblJunio.TabIndex = 91
        Me.lblJunio.Text = "Jun."
        '
        'lblMayo
        '
        Me.lblMayo.Location = New System.Drawing.Point(136, 44)
        Me.lblMayo.Name = "lblMayo"
        Me.lblMayo.Size = New System.Drawing.Size(33, 13)
        Me.lblMayo.TabIndex = 92
        Me.lblMayo.Text = "May."
        '
        'lblAbril
        '
        Me.lblAbril.Location = New System.Drawing.Point(136, 20)
        Me.lblAbril.Name = "lblAbril"
        Me.lblAbril.Size = New System.Drawing.Size(29, 13)
        Me.lblAbril.TabIndex = 93
        Me.lblAbril.Text = "Abr."
        '
        'lblMarzo
        '
        Me.lblMarzo.Location = New System.Drawing.Point(16, 68)
        Me.lblMarzo.Name = "lblMarzo"
        Me.lblMarzo.Size = New System.Drawing.Size(30, 13)
        Me.lblMarzo.TabIndex = 94
        Me.lblMarzo.Text = "Mar."
        '
        'lblFebrero
        '
        Me.lblFebrero.Location = New System.Drawing.Point(16, 44)
        Me.lblFebrero.Name = "lblFebrero"
        Me.lblFebrero.Size = New System.Drawing.Size(31, 13)
        Me.lblFebrero.TabIndex = 95
        Me.lblFebrero.Text = "Feb."
        '
        'lblEnero
        '
        Me.lblEnero.Location = New System.Drawing.Point(16, 20)
        Me.lblEnero.Name = "lblEnero"
        Me.lblEnero.Size = New System.Drawing.Size(32, 13)
        Me.lblEnero.TabIndex = 96
        Me.lblEnero.Text = "Ene."
        '
        'lblJulio
        '
        Me.lblJulio.Location = New System.Drawing.Point(256, 20)
        Me.lblJulio.Name = "lblJulio"
        Me.lblJulio.Size = New System.Drawing.Size(26, 13)
        Me.lblJulio.TabIndex = 97
        Me.lblJulio.Text = "Jul."
        '
        'cbxCEE
        '
        Me.cbxCEE.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxCEE_DesignTimeLayout.LayoutString = resources.GetString("cbxCEE_DesignTimeLayout.LayoutString")
        Me.cbxCEE.DesignTimeLayout = cbxCEE_DesignTimeLayout
        Me.cbxCEE.DisabledBackColor = System.Drawing.Color.White
        Me.cbxCEE.DisplayMember = "Text"
        Me.cbxCEE.Location = New System.Drawing.Point(496, 48)
        Me.cbxCEE.MaxLength = 5
        Me.cbxCEE.Name = "cbxCEE"
        Me.cbxCEE.SelectedIndex = -1
        Me.cbxCEE.SelectedItem = Nothing
        Me.cbxCEE.Size = New System.Drawing.Size(64, 21)
        Me.cbxCEE.TabIndex = 13
        Me.cbxCEE.ValueMember = "Value"
        '
        'pnlMonedas
        '
        Me.pnlMonedas.Controls.Add(Me.lblMonedaB)
        Me.pnlMonedas.Controls.Add(Me.lblMonedaA)
        Me.pnlMonedas.Controls.Add(Me.optMonedaB)
        Me.pnlMonedas.Controls.Add(Me.optMonedaA)
        Me.pnlMonedas.Location = New System.Drawing.Point(576, 88)
        Me.pnlMonedas.Name = "pnlMonedas"
        Me.pnlMonedas.Size = New System.Drawing.Size(192, 48)
        Me.pnlMonedas.TabIndex = 79
        '
        'lblMonedaB
        '
        Me.lblMonedaB.Location = New System.Drawing.Point(80, 24)
        Me.lblMonedaB.Name = "lblMonedaB"
        Me.lblMonedaB.Size = New System.Drawing.Size(0, 13)
        Me.lblMonedaB.TabIndex = 22
        Me.lblMonedaB.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblMonedaA
        '
        Me.lblMonedaA.Location = New System.Drawing.Point(80, 0)
        Me.lblMonedaA.Name = "lblMonedaA"
        Me.lblMonedaA.Size = New System.Drawing.Size(0, 13)
        Me.lblMonedaA.TabIndex = 21
        Me.lblMonedaA.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'optMonedaB
        '
        Me.optMonedaB.Location = New System.Drawing.Point(8, 24)
        Me.optMonedaB.Name = "optMonedaB"
        Me.optMonedaB.Size = New System.Drawing.Size(80, 19)
        Me.optMonedaB.TabIndex = 20
        Me.optMonedaB.Text = "Moneda B"
        '
        'cbxEmpresaGrupo
        '
        Me.TryDataBinding(Me.cbxEmpresaGrupo, New System.Windows.Forms.Binding("Value", Me, "EmpresaGrupo", True))
        cbxEmpresaGrupo_DesignTimeLayout.LayoutString = resources.GetString("cbxEmpresaGrupo_DesignTimeLayout.LayoutString")
        Me.cbxEmpresaGrupo.DesignTimeLayout = cbxEmpresaGrupo_DesignTimeLayout
        Me.cbxEmpresaGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEmpresaGrupo.Location = New System.Drawing.Point(496, 72)
        Me.cbxEmpresaGrupo.Name = "cbxEmpresaGrupo"
        Me.cbxEmpresaGrupo.SelectedIndex = -1
        Me.cbxEmpresaGrupo.SelectedItem = Nothing
        Me.cbxEmpresaGrupo.Size = New System.Drawing.Size(64, 21)
        Me.cbxEmpresaGrupo.TabIndex = 14
        '
        'lblEmpresaGrupo
        '
        Me.lblEmpresaGrupo.Location = New System.Drawing.Point(392, 76)
        Me.lblEmpresaGrupo.Name = "lblEmpresaGrupo"
        Me.lblEmpresaGrupo.Size = New System.Drawing.Size(102, 13)
        Me.lblEmpresaGrupo.TabIndex = 80
        Me.lblEmpresaGrupo.Text = "Empresas Grupo"
        '
        'lblGrupoCliente
        '
        Me.lblGrupoCliente.Location = New System.Drawing.Point(392, 101)
        Me.lblGrupoCliente.Name = "lblGrupoCliente"
        Me.lblGrupoCliente.Size = New System.Drawing.Size(86, 13)
        Me.lblGrupoCliente.TabIndex = 82
        Me.lblGrupoCliente.Text = "Grupo Cliente"
        '
        'advsGrupoCliente
        '
        Me.advsGrupoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advsGrupoCliente.EntityName = "Cliente"
        Me.advsGrupoCliente.Location = New System.Drawing.Point(496, 96)
        Me.advsGrupoCliente.MaxLength = 25
        Me.advsGrupoCliente.Name = "advsGrupoCliente"
        Me.advsGrupoCliente.PrimaryDataFields = "IDCliente"
        Me.advsGrupoCliente.SecondaryDataFields = "IDCliente"
        Me.advsGrupoCliente.Size = New System.Drawing.Size(64, 23)
        Me.advsGrupoCliente.TabIndex = 15
        Me.advsGrupoCliente.ViewName = "tbMaestroCliente"
        '
        'EstadisticaAVAnos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(768, 509)
        Me.EntityName = ""
        Me.Name = "EstadisticaAVAnos"
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxFacturable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxExtranjero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.cbxAño, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTipo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxCEE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMonedas.ResumeLayout(False)
        Me.pnlMonedas.PerformLayout()
        CType(Me.cbxEmpresaGrupo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents cbxCEE As Expertis.Engine.UI.ComboBox
    Protected WithEvents cbxEmpresaGrupo As Expertis.Engine.UI.ComboBox
    Friend WithEvents lblGrupoCliente As Expertis.Engine.UI.Label
    Protected WithEvents advsGrupoCliente As Expertis.Engine.UI.AdvSearch
    Protected WithEvents optMonedaB As Expertis.Engine.UI.RadioButton
End Class
