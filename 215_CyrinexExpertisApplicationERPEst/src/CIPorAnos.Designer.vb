<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIPorAnos
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents fwiCantidad As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiImporte As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents lblfwiCEE As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCEE As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFwiExtranjero As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiExtranjero As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFwiProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiPais As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiPais As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiProvincia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiMercado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiMercado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fwiTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents cboTipo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents fwiEnero As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiFebrero As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiMarzo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiAbril As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiMayo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiJunio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiJulio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiAgosto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiSeptiembre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiOctubre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiNoviembre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiDiciembre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblNoviembre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOctubre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSeptiembre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAgosto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblJulio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblJunio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMayo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAbril As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMarzo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFebrero As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEnero As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDiciembre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoInforme As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAbrMoneda As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbEmpresaGrupo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEmpresaGrupo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMonedaB As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMonedaA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents pnlMonedas As Cyrinex.Expertis.Engine.UI.Panel

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim cbxAño_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiCEE_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim FwiExtranjero_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEmpresaGrupo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboTipo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIPorAnos))
        Me.fwiCantidad = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiImporte = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.lblfwiCEE = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCEE = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFwiExtranjero = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiExtranjero = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFwiProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiPais = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiMercado = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiMercado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiZona = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiOctubre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiNoviembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiDiciembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAbrMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxAño = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoInforme = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNoviembre = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOctubre = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSeptiembre = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAgosto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblJulio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMayo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAbril = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMarzo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFebrero = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEnero = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDiciembre = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cboTipo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.fwiEnero = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiFebrero = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiMarzo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiAbril = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiMayo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiJunio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiJulio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiAgosto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiSeptiembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblJunio = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlMonedas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblMonedaB = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMonedaA = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiMonedaB = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.fwiCEE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FwiExtranjero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.cbxAño, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEmpresaGrupo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMonedas.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.pnlMonedas)
        Me.FilterPanel.Controls.Add(Me.cmbEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.lblEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.lblfwiCEE)
        Me.FilterPanel.Controls.Add(Me.lblFwiExtranjero)
        Me.FilterPanel.Controls.Add(Me.lblFwiProveedor)
        Me.FilterPanel.Controls.Add(Me.lblfwiPais)
        Me.FilterPanel.Controls.Add(Me.lblfwiProvincia)
        Me.FilterPanel.Controls.Add(Me.lblfwiMercado)
        Me.FilterPanel.Controls.Add(Me.lblfwiZona)
        Me.FilterPanel.Controls.Add(Me.lblfwiTipo)
        Me.FilterPanel.Controls.Add(Me.lblfwiFamilia)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticulo)
        Me.FilterPanel.Controls.Add(Me.fwiCEE)
        Me.FilterPanel.Controls.Add(Me.FwiExtranjero)
        Me.FilterPanel.Controls.Add(Me.FwiProveedor)
        Me.FilterPanel.Controls.Add(Me.fwiPais)
        Me.FilterPanel.Controls.Add(Me.fwiProvincia)
        Me.FilterPanel.Controls.Add(Me.fwiMercado)
        Me.FilterPanel.Controls.Add(Me.fwiZona)
        Me.FilterPanel.Controls.Add(Me.fwiTipo)
        Me.FilterPanel.Controls.Add(Me.fwiFamilia)
        Me.FilterPanel.Controls.Add(Me.fwiArticulo)
        Me.FilterPanel.Controls.Add(Me.fwiCantidad)
        Me.FilterPanel.Controls.Add(Me.fwiImporte)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 293)
        Me.FilterPanel.Size = New System.Drawing.Size(784, 128)
        Me.FilterPanel.TabIndex = 3
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Location = New System.Drawing.Point(0, 96)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(784, 197)
        '
        'Grid
        '
        Me.Grid.AlternatingColors = True
        Me.Grid.ColumnSetHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.GridLines = Janus.Windows.GridEX.GridLines.Both
        Me.Grid.RequeryManually = True
        Me.Grid.Size = New System.Drawing.Size(784, 197)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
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
        Me.MainPanel.Controls.Add(Me.Frame1)
        Me.MainPanel.Size = New System.Drawing.Size(784, 421)
        Me.MainPanel.Controls.SetChildIndex(Me.Frame1, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.FilterPanel, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.CIMntoGridPanel, 0)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(784, 421)
        '
        'fwiCantidad
        '
        Me.fwiCantidad.Location = New System.Drawing.Point(696, 24)
        Me.fwiCantidad.Name = "fwiCantidad"
        Me.fwiCantidad.Size = New System.Drawing.Size(72, 19)
        Me.fwiCantidad.TabIndex = 12
        Me.fwiCantidad.Text = "Cantidad"
        '
        'fwiImporte
        '
        Me.fwiImporte.Location = New System.Drawing.Point(608, 24)
        Me.fwiImporte.Name = "fwiImporte"
        Me.fwiImporte.Size = New System.Drawing.Size(68, 19)
        Me.fwiImporte.TabIndex = 13
        Me.fwiImporte.Text = "Importe"
        '
        'lblfwiCEE
        '
        Me.lblfwiCEE.Location = New System.Drawing.Point(384, 52)
        Me.lblfwiCEE.Name = "lblfwiCEE"
        Me.lblfwiCEE.Size = New System.Drawing.Size(30, 13)
        Me.lblfwiCEE.TabIndex = 56
        Me.lblfwiCEE.Text = "CEE"
        '
        'fwiCEE
        '
        fwiCEE_DesignTimeLayout.LayoutString = resources.GetString("fwiCEE_DesignTimeLayout.LayoutString")
        Me.fwiCEE.DesignTimeLayout = fwiCEE_DesignTimeLayout
        Me.fwiCEE.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCEE.DisplayMember = "Text"
        Me.fwiCEE.Location = New System.Drawing.Point(488, 48)
        Me.fwiCEE.MaxLength = 5
        Me.fwiCEE.Name = "fwiCEE"
        Me.fwiCEE.SelectedIndex = -1
        Me.fwiCEE.SelectedItem = Nothing
        Me.fwiCEE.Size = New System.Drawing.Size(90, 21)
        Me.fwiCEE.TabIndex = 11
        Me.fwiCEE.ValueMember = "Value"
        '
        'lblFwiExtranjero
        '
        Me.lblFwiExtranjero.Location = New System.Drawing.Point(384, 28)
        Me.lblFwiExtranjero.Name = "lblFwiExtranjero"
        Me.lblFwiExtranjero.Size = New System.Drawing.Size(67, 13)
        Me.lblFwiExtranjero.TabIndex = 67
        Me.lblFwiExtranjero.Text = "Extranjero"
        '
        'FwiExtranjero
        '
        FwiExtranjero_DesignTimeLayout.LayoutString = resources.GetString("FwiExtranjero_DesignTimeLayout.LayoutString")
        Me.FwiExtranjero.DesignTimeLayout = FwiExtranjero_DesignTimeLayout
        Me.FwiExtranjero.DisabledBackColor = System.Drawing.Color.White
        Me.FwiExtranjero.DisplayMember = "Text"
        Me.FwiExtranjero.Location = New System.Drawing.Point(488, 24)
        Me.FwiExtranjero.MaxLength = 5
        Me.FwiExtranjero.Name = "FwiExtranjero"
        Me.FwiExtranjero.SelectedIndex = -1
        Me.FwiExtranjero.SelectedItem = Nothing
        Me.FwiExtranjero.Size = New System.Drawing.Size(90, 21)
        Me.FwiExtranjero.TabIndex = 10
        Me.FwiExtranjero.ValueMember = "Value"
        '
        'lblFwiProveedor
        '
        Me.lblFwiProveedor.Location = New System.Drawing.Point(16, 101)
        Me.lblFwiProveedor.Name = "lblFwiProveedor"
        Me.lblFwiProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblFwiProveedor.TabIndex = 68
        Me.lblFwiProveedor.Text = "Proveedor"
        '
        'FwiProveedor
        '
        Me.FwiProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.FwiProveedor.EntityName = "Proveedor"
        Me.FwiProveedor.Location = New System.Drawing.Point(80, 96)
        Me.FwiProveedor.MaxLength = 25
        Me.FwiProveedor.Name = "FwiProveedor"
        Me.FwiProveedor.PrimaryDataFields = "IDProveedor"
        Me.FwiProveedor.SecondaryDataFields = "IDProveedor"
        Me.FwiProveedor.Size = New System.Drawing.Size(90, 23)
        Me.FwiProveedor.TabIndex = 5
        Me.FwiProveedor.ViewName = "tbMaestroProveedor"
        '
        'lblfwiPais
        '
        Me.lblfwiPais.Location = New System.Drawing.Point(200, 101)
        Me.lblfwiPais.Name = "lblfwiPais"
        Me.lblfwiPais.Size = New System.Drawing.Size(30, 13)
        Me.lblfwiPais.TabIndex = 70
        Me.lblfwiPais.Text = "Pais"
        '
        'fwiPais
        '
        Me.fwiPais.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPais.EntityName = "Pais"
        Me.fwiPais.Location = New System.Drawing.Point(264, 96)
        Me.fwiPais.MaxLength = 10
        Me.fwiPais.Name = "fwiPais"
        Me.fwiPais.PrimaryDataFields = "IDPais"
        Me.fwiPais.SecondaryDataFields = "IDPais"
        Me.fwiPais.Size = New System.Drawing.Size(90, 23)
        Me.fwiPais.TabIndex = 9
        Me.fwiPais.ViewName = "tbMaestroPais"
        '
        'lblfwiProvincia
        '
        Me.lblfwiProvincia.Location = New System.Drawing.Point(200, 76)
        Me.lblfwiProvincia.Name = "lblfwiProvincia"
        Me.lblfwiProvincia.Size = New System.Drawing.Size(59, 13)
        Me.lblfwiProvincia.TabIndex = 72
        Me.lblfwiProvincia.Text = "Provincia"
        '
        'fwiProvincia
        '
        Me.fwiProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.fwiProvincia.Location = New System.Drawing.Point(264, 72)
        Me.fwiProvincia.MaxLength = 100
        Me.fwiProvincia.Name = "fwiProvincia"
        Me.fwiProvincia.Size = New System.Drawing.Size(90, 21)
        Me.fwiProvincia.TabIndex = 8
        '
        'lblfwiMercado
        '
        Me.lblfwiMercado.Location = New System.Drawing.Point(200, 28)
        Me.lblfwiMercado.Name = "lblfwiMercado"
        Me.lblfwiMercado.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiMercado.TabIndex = 73
        Me.lblfwiMercado.Text = "Mercado"
        '
        'fwiMercado
        '
        Me.fwiMercado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiMercado.EntityName = "Mercado"
        Me.fwiMercado.Location = New System.Drawing.Point(264, 24)
        Me.fwiMercado.MaxLength = 10
        Me.fwiMercado.Name = "fwiMercado"
        Me.fwiMercado.PrimaryDataFields = "IDMercado"
        Me.fwiMercado.SecondaryDataFields = "IDMercado"
        Me.fwiMercado.Size = New System.Drawing.Size(90, 23)
        Me.fwiMercado.TabIndex = 6
        Me.fwiMercado.ViewName = "tbMaestroMercado"
        '
        'lblfwiZona
        '
        Me.lblfwiZona.Location = New System.Drawing.Point(200, 52)
        Me.lblfwiZona.Name = "lblfwiZona"
        Me.lblfwiZona.Size = New System.Drawing.Size(36, 13)
        Me.lblfwiZona.TabIndex = 75
        Me.lblfwiZona.Text = "Zona"
        '
        'fwiZona
        '
        Me.fwiZona.DisabledBackColor = System.Drawing.Color.White
        Me.fwiZona.EntityName = "Zona"
        Me.fwiZona.Location = New System.Drawing.Point(264, 48)
        Me.fwiZona.MaxLength = 10
        Me.fwiZona.Name = "fwiZona"
        Me.fwiZona.PrimaryDataFields = "IDZona"
        Me.fwiZona.SecondaryDataFields = "IDZona"
        Me.fwiZona.Size = New System.Drawing.Size(90, 23)
        Me.fwiZona.TabIndex = 7
        Me.fwiZona.ViewName = "tbMaestroZona"
        '
        'lblfwiTipo
        '
        Me.lblfwiTipo.Location = New System.Drawing.Point(16, 52)
        Me.lblfwiTipo.Name = "lblfwiTipo"
        Me.lblfwiTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblfwiTipo.TabIndex = 77
        Me.lblfwiTipo.Text = "Tipo"
        '
        'fwiTipo
        '
        Me.fwiTipo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTipo.EntityName = "TipoArticulo"
        Me.fwiTipo.Location = New System.Drawing.Point(80, 48)
        Me.fwiTipo.MaxLength = 10
        Me.fwiTipo.Name = "fwiTipo"
        Me.fwiTipo.PrimaryDataFields = "IDTipo"
        Me.fwiTipo.SecondaryDataFields = "IDTipo"
        Me.fwiTipo.Size = New System.Drawing.Size(90, 23)
        Me.fwiTipo.TabIndex = 3
        Me.fwiTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'lblfwiFamilia
        '
        Me.lblfwiFamilia.Location = New System.Drawing.Point(16, 76)
        Me.lblfwiFamilia.Name = "lblfwiFamilia"
        Me.lblfwiFamilia.Size = New System.Drawing.Size(47, 13)
        Me.lblfwiFamilia.TabIndex = 79
        Me.lblfwiFamilia.Text = "Familia"
        '
        'fwiFamilia
        '
        Me.fwiFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFamilia.EntityName = "Familia"
        Me.fwiFamilia.Location = New System.Drawing.Point(80, 72)
        Me.fwiFamilia.MaxLength = 10
        Me.fwiFamilia.Name = "fwiFamilia"
        Me.fwiFamilia.PrimaryDataFields = "IDFamilia"
        Me.fwiFamilia.SecondaryDataFields = "IDFamilia"
        Me.fwiFamilia.Size = New System.Drawing.Size(90, 23)
        Me.fwiFamilia.TabIndex = 4
        Me.fwiFamilia.ViewName = "tbMaestroFamilia"
        '
        'lblfwiArticulo
        '
        Me.lblfwiArticulo.Location = New System.Drawing.Point(16, 28)
        Me.lblfwiArticulo.Name = "lblfwiArticulo"
        Me.lblfwiArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblfwiArticulo.TabIndex = 81
        Me.lblfwiArticulo.Text = "Artículo"
        '
        'fwiArticulo
        '
        Me.fwiArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiArticulo.EntityName = "Articulo"
        Me.fwiArticulo.Location = New System.Drawing.Point(80, 24)
        Me.fwiArticulo.MaxLength = 25
        Me.fwiArticulo.Name = "fwiArticulo"
        Me.fwiArticulo.PrimaryDataFields = "IDArticulo"
        Me.fwiArticulo.SecondaryDataFields = "IDArticulo"
        Me.fwiArticulo.Size = New System.Drawing.Size(90, 23)
        Me.fwiArticulo.TabIndex = 2
        Me.fwiArticulo.ViewName = "tbMaestroArticulo"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.fwiOctubre)
        Me.Frame1.Controls.Add(Me.fwiNoviembre)
        Me.Frame1.Controls.Add(Me.fwiDiciembre)
        Me.Frame1.Controls.Add(Me.lblAbrMoneda)
        Me.Frame1.Controls.Add(Me.cbxAño)
        Me.Frame1.Controls.Add(Me.lblAño)
        Me.Frame1.Controls.Add(Me.lblTipoInforme)
        Me.Frame1.Controls.Add(Me.lblTotal)
        Me.Frame1.Controls.Add(Me.fwiTotal)
        Me.Frame1.Controls.Add(Me.cboTipo)
        Me.Frame1.Controls.Add(Me.fwiEnero)
        Me.Frame1.Controls.Add(Me.fwiFebrero)
        Me.Frame1.Controls.Add(Me.fwiMarzo)
        Me.Frame1.Controls.Add(Me.fwiAbril)
        Me.Frame1.Controls.Add(Me.fwiMayo)
        Me.Frame1.Controls.Add(Me.fwiJunio)
        Me.Frame1.Controls.Add(Me.fwiJulio)
        Me.Frame1.Controls.Add(Me.fwiAgosto)
        Me.Frame1.Controls.Add(Me.fwiSeptiembre)
        Me.Frame1.Controls.Add(Me.lblNoviembre)
        Me.Frame1.Controls.Add(Me.lblOctubre)
        Me.Frame1.Controls.Add(Me.lblSeptiembre)
        Me.Frame1.Controls.Add(Me.lblAgosto)
        Me.Frame1.Controls.Add(Me.lblJulio)
        Me.Frame1.Controls.Add(Me.lblMayo)
        Me.Frame1.Controls.Add(Me.lblAbril)
        Me.Frame1.Controls.Add(Me.lblMarzo)
        Me.Frame1.Controls.Add(Me.lblFebrero)
        Me.Frame1.Controls.Add(Me.lblEnero)
        Me.Frame1.Controls.Add(Me.lblDiciembre)
        Me.Frame1.Controls.Add(Me.lblJunio)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(784, 96)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        '
        'fwiOctubre
        '
        Me.fwiOctubre.DisabledBackColor = System.Drawing.Color.White
        Me.fwiOctubre.Enabled = False
        Me.fwiOctubre.Location = New System.Drawing.Point(408, 16)
        Me.fwiOctubre.Name = "fwiOctubre"
        Me.fwiOctubre.Size = New System.Drawing.Size(78, 21)
        Me.fwiOctubre.TabIndex = 63
        '
        'fwiNoviembre
        '
        Me.fwiNoviembre.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNoviembre.Enabled = False
        Me.fwiNoviembre.Location = New System.Drawing.Point(408, 40)
        Me.fwiNoviembre.Name = "fwiNoviembre"
        Me.fwiNoviembre.Size = New System.Drawing.Size(78, 21)
        Me.fwiNoviembre.TabIndex = 64
        '
        'fwiDiciembre
        '
        Me.fwiDiciembre.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDiciembre.Enabled = False
        Me.fwiDiciembre.Location = New System.Drawing.Point(408, 64)
        Me.fwiDiciembre.Name = "fwiDiciembre"
        Me.fwiDiciembre.Size = New System.Drawing.Size(78, 21)
        Me.fwiDiciembre.TabIndex = 65
        '
        'lblAbrMoneda
        '
        Me.lblAbrMoneda.Location = New System.Drawing.Point(728, 67)
        Me.lblAbrMoneda.Name = "lblAbrMoneda"
        Me.lblAbrMoneda.Size = New System.Drawing.Size(36, 13)
        Me.lblAbrMoneda.TabIndex = 100
        Me.lblAbrMoneda.Text = "AbrM"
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
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(512, 44)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 97
        Me.lblAño.Text = "Año"
        '
        'lblTipoInforme
        '
        Me.lblTipoInforme.Location = New System.Drawing.Point(512, 20)
        Me.lblTipoInforme.Name = "lblTipoInforme"
        Me.lblTipoInforme.Size = New System.Drawing.Size(88, 13)
        Me.lblTipoInforme.TabIndex = 98
        Me.lblTipoInforme.Text = "Informe por..."
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(512, 68)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(35, 13)
        Me.lblTotal.TabIndex = 96
        Me.lblTotal.Text = "Total"
        '
        'lblNoviembre
        '
        Me.lblNoviembre.Location = New System.Drawing.Point(376, 44)
        Me.lblNoviembre.Name = "lblNoviembre"
        Me.lblNoviembre.Size = New System.Drawing.Size(33, 13)
        Me.lblNoviembre.TabIndex = 85
        Me.lblNoviembre.Text = "Nov."
        '
        'lblOctubre
        '
        Me.lblOctubre.Location = New System.Drawing.Point(376, 20)
        Me.lblOctubre.Name = "lblOctubre"
        Me.lblOctubre.Size = New System.Drawing.Size(30, 13)
        Me.lblOctubre.TabIndex = 86
        Me.lblOctubre.Text = "Oct."
        '
        'lblSeptiembre
        '
        Me.lblSeptiembre.Location = New System.Drawing.Point(256, 68)
        Me.lblSeptiembre.Name = "lblSeptiembre"
        Me.lblSeptiembre.Size = New System.Drawing.Size(33, 13)
        Me.lblSeptiembre.TabIndex = 87
        Me.lblSeptiembre.Text = "Sep."
        '
        'lblAgosto
        '
        Me.lblAgosto.Location = New System.Drawing.Point(256, 44)
        Me.lblAgosto.Name = "lblAgosto"
        Me.lblAgosto.Size = New System.Drawing.Size(33, 13)
        Me.lblAgosto.TabIndex = 88
        Me.lblAgosto.Text = "Ago."
        '
        'lblJulio
        '
        Me.lblJulio.Location = New System.Drawing.Point(256, 20)
        Me.lblJulio.Name = "lblJulio"
        Me.lblJulio.Size = New System.Drawing.Size(26, 13)
        Me.lblJulio.TabIndex = 89
        Me.lblJulio.Text = "Jul."
        '
        'lblMayo
        '
        Me.lblMayo.Location = New System.Drawing.Point(136, 44)
        Me.lblMayo.Name = "lblMayo"
        Me.lblMayo.Size = New System.Drawing.Size(34, 13)
        Me.lblMayo.TabIndex = 91
        Me.lblMayo.Text = "May."
        '
        'lblAbril
        '
        Me.lblAbril.Location = New System.Drawing.Point(136, 20)
        Me.lblAbril.Name = "lblAbril"
        Me.lblAbril.Size = New System.Drawing.Size(31, 13)
        Me.lblAbril.TabIndex = 92
        Me.lblAbril.Text = "Abr."
        '
        'lblMarzo
        '
        Me.lblMarzo.Location = New System.Drawing.Point(16, 68)
        Me.lblMarzo.Name = "lblMarzo"
        Me.lblMarzo.Size = New System.Drawing.Size(32, 13)
        Me.lblMarzo.TabIndex = 93
        Me.lblMarzo.Text = "Mar."
        '
        'lblFebrero
        '
        Me.lblFebrero.Location = New System.Drawing.Point(16, 44)
        Me.lblFebrero.Name = "lblFebrero"
        Me.lblFebrero.Size = New System.Drawing.Size(31, 13)
        Me.lblFebrero.TabIndex = 94
        Me.lblFebrero.Text = "Feb."
        '
        'lblEnero
        '
        Me.lblEnero.Location = New System.Drawing.Point(16, 20)
        Me.lblEnero.Name = "lblEnero"
        Me.lblEnero.Size = New System.Drawing.Size(32, 13)
        Me.lblEnero.TabIndex = 95
        Me.lblEnero.Text = "Ene."
        '
        'lblDiciembre
        '
        Me.lblDiciembre.Location = New System.Drawing.Point(376, 68)
        Me.lblDiciembre.Name = "lblDiciembre"
        Me.lblDiciembre.Size = New System.Drawing.Size(29, 13)
        Me.lblDiciembre.TabIndex = 84
        Me.lblDiciembre.Text = "Dic."
        '
        'fwiTotal
        '
        Me.fwiTotal.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotal.Enabled = False
        Me.fwiTotal.Location = New System.Drawing.Point(608, 64)
        Me.fwiTotal.Name = "fwiTotal"
        Me.fwiTotal.Size = New System.Drawing.Size(112, 21)
        Me.fwiTotal.TabIndex = 81
        '
        'cboTipo
        '
        Me.cboTipo.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboTipo_DesignTimeLayout.LayoutString = resources.GetString("cboTipo_DesignTimeLayout.LayoutString")
        Me.cboTipo.DesignTimeLayout = cboTipo_DesignTimeLayout
        Me.cboTipo.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipo.DisplayMember = "Tipo"
        Me.cboTipo.Location = New System.Drawing.Point(608, 16)
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.SelectedIndex = -1
        Me.cboTipo.SelectedItem = Nothing
        Me.cboTipo.Size = New System.Drawing.Size(132, 21)
        Me.cboTipo.TabIndex = 0
        Me.cboTipo.ValueMember = "Tipo"
        '
        'fwiEnero
        '
        Me.fwiEnero.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEnero.Enabled = False
        Me.fwiEnero.Location = New System.Drawing.Point(47, 16)
        Me.fwiEnero.Name = "fwiEnero"
        Me.fwiEnero.Size = New System.Drawing.Size(78, 21)
        Me.fwiEnero.TabIndex = 54
        '
        'fwiFebrero
        '
        Me.fwiFebrero.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFebrero.Enabled = False
        Me.fwiFebrero.Location = New System.Drawing.Point(47, 40)
        Me.fwiFebrero.Name = "fwiFebrero"
        Me.fwiFebrero.Size = New System.Drawing.Size(78, 21)
        Me.fwiFebrero.TabIndex = 55
        '
        'fwiMarzo
        '
        Me.fwiMarzo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiMarzo.Enabled = False
        Me.fwiMarzo.Location = New System.Drawing.Point(47, 64)
        Me.fwiMarzo.Name = "fwiMarzo"
        Me.fwiMarzo.Size = New System.Drawing.Size(78, 21)
        Me.fwiMarzo.TabIndex = 56
        '
        'fwiAbril
        '
        Me.fwiAbril.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAbril.Enabled = False
        Me.fwiAbril.Location = New System.Drawing.Point(168, 16)
        Me.fwiAbril.Name = "fwiAbril"
        Me.fwiAbril.Size = New System.Drawing.Size(78, 21)
        Me.fwiAbril.TabIndex = 57
        '
        'fwiMayo
        '
        Me.fwiMayo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiMayo.Enabled = False
        Me.fwiMayo.Location = New System.Drawing.Point(168, 40)
        Me.fwiMayo.Name = "fwiMayo"
        Me.fwiMayo.Size = New System.Drawing.Size(78, 21)
        Me.fwiMayo.TabIndex = 58
        '
        'fwiJunio
        '
        Me.fwiJunio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiJunio.Enabled = False
        Me.fwiJunio.Location = New System.Drawing.Point(168, 64)
        Me.fwiJunio.Name = "fwiJunio"
        Me.fwiJunio.Size = New System.Drawing.Size(78, 21)
        Me.fwiJunio.TabIndex = 59
        '
        'fwiJulio
        '
        Me.fwiJulio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiJulio.Enabled = False
        Me.fwiJulio.Location = New System.Drawing.Point(288, 16)
        Me.fwiJulio.Name = "fwiJulio"
        Me.fwiJulio.Size = New System.Drawing.Size(78, 21)
        Me.fwiJulio.TabIndex = 60
        '
        'fwiAgosto
        '
        Me.fwiAgosto.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAgosto.Enabled = False
        Me.fwiAgosto.Location = New System.Drawing.Point(288, 40)
        Me.fwiAgosto.Name = "fwiAgosto"
        Me.fwiAgosto.Size = New System.Drawing.Size(78, 21)
        Me.fwiAgosto.TabIndex = 61
        '
        'fwiSeptiembre
        '
        Me.fwiSeptiembre.DisabledBackColor = System.Drawing.Color.White
        Me.fwiSeptiembre.Enabled = False
        Me.fwiSeptiembre.Location = New System.Drawing.Point(288, 64)
        Me.fwiSeptiembre.Name = "fwiSeptiembre"
        Me.fwiSeptiembre.Size = New System.Drawing.Size(78, 21)
        Me.fwiSeptiembre.TabIndex = 62
        '
        'lblJunio
        '
        Me.lblJunio.Location = New System.Drawing.Point(136, 68)
        Me.lblJunio.Name = "lblJunio"
        Me.lblJunio.Size = New System.Drawing.Size(30, 13)
        Me.lblJunio.TabIndex = 90
        Me.lblJunio.Text = "Jun."
        '
        'cmbEmpresaGrupo
        '
        Me.TryDataBinding(Me.cmbEmpresaGrupo, New System.Windows.Forms.Binding("Value", Me, "EmpresaGrupo", True))
        cmbEmpresaGrupo_DesignTimeLayout.LayoutString = resources.GetString("cmbEmpresaGrupo_DesignTimeLayout.LayoutString")
        Me.cmbEmpresaGrupo.DesignTimeLayout = cmbEmpresaGrupo_DesignTimeLayout
        Me.cmbEmpresaGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEmpresaGrupo.Location = New System.Drawing.Point(488, 72)
        Me.cmbEmpresaGrupo.Name = "cmbEmpresaGrupo"
        Me.cmbEmpresaGrupo.SelectedIndex = -1
        Me.cmbEmpresaGrupo.SelectedItem = Nothing
        Me.cmbEmpresaGrupo.Size = New System.Drawing.Size(90, 21)
        Me.cmbEmpresaGrupo.TabIndex = 12
        '
        'lblEmpresaGrupo
        '
        Me.lblEmpresaGrupo.Location = New System.Drawing.Point(384, 76)
        Me.lblEmpresaGrupo.Name = "lblEmpresaGrupo"
        Me.lblEmpresaGrupo.Size = New System.Drawing.Size(102, 13)
        Me.lblEmpresaGrupo.TabIndex = 85
        Me.lblEmpresaGrupo.Text = "Empresas Grupo"
        '
        'pnlMonedas
        '
        Me.pnlMonedas.Controls.Add(Me.lblMonedaB)
        Me.pnlMonedas.Controls.Add(Me.lblMonedaA)
        Me.pnlMonedas.Controls.Add(Me.fwiMonedaB)
        Me.pnlMonedas.Controls.Add(Me.fwiMonedaA)
        Me.pnlMonedas.Location = New System.Drawing.Point(600, 48)
        Me.pnlMonedas.Name = "pnlMonedas"
        Me.pnlMonedas.Size = New System.Drawing.Size(176, 48)
        Me.pnlMonedas.TabIndex = 87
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
        'fwiMonedaB
        '
        Me.fwiMonedaB.Location = New System.Drawing.Point(8, 24)
        Me.fwiMonedaB.Name = "fwiMonedaB"
        Me.fwiMonedaB.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaB.TabIndex = 20
        Me.fwiMonedaB.Text = "Moneda B"
        '
        'fwiMonedaA
        '
        Me.fwiMonedaA.Location = New System.Drawing.Point(8, 0)
        Me.fwiMonedaA.Name = "fwiMonedaA"
        Me.fwiMonedaA.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaA.TabIndex = 14
        Me.fwiMonedaA.Text = "Moneda A"
        '
        'CIPorAnos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 509)
        Me.Name = "CIPorAnos"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.fwiCEE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FwiExtranjero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.cbxAño, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTipo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEmpresaGrupo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMonedas.ResumeLayout(False)
        Me.pnlMonedas.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
