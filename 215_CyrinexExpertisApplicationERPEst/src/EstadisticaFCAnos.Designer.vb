Imports Cyrinex.Expertis.Engine.UI

Partial Class EstadisticaFCAnos
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents advIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxCEE As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblCEE As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxExtranjero As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblExtranjero As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDPais As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblPais As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDMercado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblMercado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents optCantidad As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents optImporte As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtEnero As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtFebrero As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtMarzo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtAbril As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtMayo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtJunio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtJulio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtAgosto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtSeptiembre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtOctubre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtNoviembre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtDiciembre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents cbxAño1 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDiciembre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNoviembre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOctubre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSeptiembre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAgosto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblJunio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMayo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAbril As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMarzo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFebrero As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEnero As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblJulio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAbrMoneda As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoInforme As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTipo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents txtTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblMonedaB As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMonedaA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents optMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents optMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents cbxEmpresaGrupo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEmpresaGrupo As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cbxAño2 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents txtTotal2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents pnlMonedas As Cyrinex.Expertis.Engine.UI.Panel
    
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout6 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout7 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EstadisticaFCAnos))
        Me.advIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxCEE = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblCEE = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxExtranjero = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblExtranjero = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDPais = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDMercado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblMercado = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDZona = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.optCantidad = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.optImporte = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxAño2 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtEnero = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtFebrero = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMarzo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtAbril = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMayo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtJunio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtJulio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtAgosto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtSeptiembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtOctubre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtNoviembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtDiciembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cbxAño1 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDiciembre = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNoviembre = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOctubre = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSeptiembre = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAgosto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblJunio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMayo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAbril = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMarzo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFebrero = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEnero = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblJulio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAbrMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoInforme = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.pnlMonedas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblMonedaB = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMonedaA = New Cyrinex.Expertis.Engine.UI.Label
        Me.optMonedaB = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.optMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.cbxEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotal2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout
        CType(Me.Grid,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.UiCommandManager1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Toolbar,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Menubar,System.ComponentModel.ISupportInitialize).BeginInit
        Me.MainPanel.SuspendLayout
        Me.MainPanelCIMntoContainer.SuspendLayout
        CType(Me.cbxCEE,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.cbxExtranjero,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Frame1.SuspendLayout
        CType(Me.cbxAño2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.cbxAño1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.cbxTipo,System.ComponentModel.ISupportInitialize).BeginInit
        Me.pnlMonedas.suspendlayout
        CType(Me.cbxEmpresaGrupo,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cbxEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.lblEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.pnlMonedas)
        Me.FilterPanel.Controls.Add(Me.lblProveedor)
        Me.FilterPanel.Controls.Add(Me.lblCEE)
        Me.FilterPanel.Controls.Add(Me.lblExtranjero)
        Me.FilterPanel.Controls.Add(Me.lblPais)
        Me.FilterPanel.Controls.Add(Me.lblProvincia)
        Me.FilterPanel.Controls.Add(Me.lblMercado)
        Me.FilterPanel.Controls.Add(Me.lblZona)
        Me.FilterPanel.Controls.Add(Me.lblTipo)
        Me.FilterPanel.Controls.Add(Me.lblFamilia)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Controls.Add(Me.advIDProveedor)
        Me.FilterPanel.Controls.Add(Me.cbxCEE)
        Me.FilterPanel.Controls.Add(Me.cbxExtranjero)
        Me.FilterPanel.Controls.Add(Me.advIDPais)
        Me.FilterPanel.Controls.Add(Me.txtProvincia)
        Me.FilterPanel.Controls.Add(Me.advIDMercado)
        Me.FilterPanel.Controls.Add(Me.advIDZona)
        Me.FilterPanel.Controls.Add(Me.advIDTipo)
        Me.FilterPanel.Controls.Add(Me.advIDFamilia)
        Me.FilterPanel.Controls.Add(Me.advIDArticulo)
        Me.FilterPanel.Controls.Add(Me.optCantidad)
        Me.FilterPanel.Controls.Add(Me.optImporte)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 285)
        Me.FilterPanel.Size = New System.Drawing.Size(760, 136)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.Frame1)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(760, 285)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Frame1, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.AlternatingColors = true
        Me.Grid.ColumnSetHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Location = New System.Drawing.Point(0, 96)
        Me.Grid.RequeryManually = true
        Me.Grid.Size = New System.Drawing.Size(760, 189)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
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
        Me.MainPanel.Size = New System.Drawing.Size(760, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(760, 421)
        '
        'advIDProveedor
        '
        Me.advIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.advIDProveedor.EntityName = "Proveedor"
        Me.advIDProveedor.Location = New System.Drawing.Point(80, 102)
        Me.advIDProveedor.MaxLength = 25
        Me.advIDProveedor.Name = "advIDProveedor"
        Me.advIDProveedor.PrimaryDataFields = "IDProveedor"
        Me.advIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.advIDProveedor.Size = New System.Drawing.Size(90, 23)
        Me.advIDProveedor.TabIndex = 3
        Me.advIDProveedor.ViewName = "tbMaestroProveedor"
        '
        'lblProveedor
        '
        Me.lblProveedor.Location = New System.Drawing.Point(12, 107)
        Me.lblProveedor.Name = "lblProveedor"
        Me.lblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblProveedor.TabIndex = 0
        Me.lblProveedor.Text = "Proveedor"
        '
        'cbxCEE
        '
        Me.cbxCEE.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout2.LayoutString = resources.GetString("cbxCEE_DesignTimeLayout.LayoutString")
        Me.cbxCEE.DesignTimeLayout = GridEXLayout2
        Me.cbxCEE.DisabledBackColor = System.Drawing.Color.White
        Me.cbxCEE.DisplayMember = "Text"
        Me.cbxCEE.Location = New System.Drawing.Point(472, 51)
        Me.cbxCEE.MaxLength = 5
        Me.cbxCEE.Name = "cbxCEE"
        Me.cbxCEE.SelectedIndex = -1
        Me.cbxCEE.SelectedItem = Nothing
        Me.cbxCEE.Size = New System.Drawing.Size(80, 21)
        Me.cbxCEE.TabIndex = 9
        Me.cbxCEE.ValueMember = "Value"
        '
        'lblCEE
        '
        Me.lblCEE.Location = New System.Drawing.Point(367, 55)
        Me.lblCEE.Name = "lblCEE"
        Me.lblCEE.Size = New System.Drawing.Size(30, 13)
        Me.lblCEE.TabIndex = 52
        Me.lblCEE.Text = "CEE"
        '
        'cbxExtranjero
        '
        Me.cbxExtranjero.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout3.LayoutString = resources.GetString("cbxExtranjero_DesignTimeLayout.LayoutString")
        Me.cbxExtranjero.DesignTimeLayout = GridEXLayout3
        Me.cbxExtranjero.DisabledBackColor = System.Drawing.Color.White
        Me.cbxExtranjero.DisplayMember = "Text"
        Me.cbxExtranjero.Location = New System.Drawing.Point(472, 26)
        Me.cbxExtranjero.MaxLength = 5
        Me.cbxExtranjero.Name = "cbxExtranjero"
        Me.cbxExtranjero.SelectedIndex = -1
        Me.cbxExtranjero.SelectedItem = Nothing
        Me.cbxExtranjero.Size = New System.Drawing.Size(80, 21)
        Me.cbxExtranjero.TabIndex = 8
        Me.cbxExtranjero.ValueMember = "Value"
        '
        'lblExtranjero
        '
        Me.lblExtranjero.Location = New System.Drawing.Point(367, 30)
        Me.lblExtranjero.Name = "lblExtranjero"
        Me.lblExtranjero.Size = New System.Drawing.Size(67, 13)
        Me.lblExtranjero.TabIndex = 53
        Me.lblExtranjero.Text = "Extranjero"
        '
        'advIDPais
        '
        Me.advIDPais.DisabledBackColor = System.Drawing.Color.White
        Me.advIDPais.EntityName = "Pais"
        Me.advIDPais.Location = New System.Drawing.Point(256, 102)
        Me.advIDPais.MaxLength = 10
        Me.advIDPais.Name = "advIDPais"
        Me.advIDPais.PrimaryDataFields = "IDPais"
        Me.advIDPais.SecondaryDataFields = "IDPais"
        Me.advIDPais.Size = New System.Drawing.Size(90, 23)
        Me.advIDPais.TabIndex = 7
        Me.advIDPais.ViewName = "tbMaestroPais"
        '
        'lblPais
        '
        Me.lblPais.Location = New System.Drawing.Point(195, 107)
        Me.lblPais.Name = "lblPais"
        Me.lblPais.Size = New System.Drawing.Size(30, 13)
        Me.lblPais.TabIndex = 54
        Me.lblPais.Text = "Pais"
        '
        'txtProvincia
        '
        Me.txtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.txtProvincia.Location = New System.Drawing.Point(256, 77)
        Me.txtProvincia.MaxLength = 100
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(90, 21)
        Me.txtProvincia.TabIndex = 6
        '
        'lblProvincia
        '
        Me.lblProvincia.Location = New System.Drawing.Point(195, 81)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(59, 13)
        Me.lblProvincia.TabIndex = 56
        Me.lblProvincia.Text = "Provincia"
        '
        'advIDMercado
        '
        Me.advIDMercado.DisabledBackColor = System.Drawing.Color.White
        Me.advIDMercado.EntityName = "Mercado"
        Me.advIDMercado.Location = New System.Drawing.Point(256, 24)
        Me.advIDMercado.MaxLength = 10
        Me.advIDMercado.Name = "advIDMercado"
        Me.advIDMercado.PrimaryDataFields = "IDMercado"
        Me.advIDMercado.SecondaryDataFields = "IDMercado"
        Me.advIDMercado.Size = New System.Drawing.Size(90, 23)
        Me.advIDMercado.TabIndex = 4
        Me.advIDMercado.ViewName = "tbMaestroMercado"
        '
        'lblMercado
        '
        Me.lblMercado.Location = New System.Drawing.Point(195, 28)
        Me.lblMercado.Name = "lblMercado"
        Me.lblMercado.Size = New System.Drawing.Size(55, 13)
        Me.lblMercado.TabIndex = 58
        Me.lblMercado.Text = "Mercado"
        '
        'advIDZona
        '
        Me.advIDZona.DisabledBackColor = System.Drawing.Color.White
        Me.advIDZona.EntityName = "Zona"
        Me.advIDZona.Location = New System.Drawing.Point(256, 50)
        Me.advIDZona.MaxLength = 10
        Me.advIDZona.Name = "advIDZona"
        Me.advIDZona.PrimaryDataFields = "IDZona"
        Me.advIDZona.SecondaryDataFields = "IDZona"
        Me.advIDZona.Size = New System.Drawing.Size(90, 23)
        Me.advIDZona.TabIndex = 5
        Me.advIDZona.ViewName = "tbMaestroZona"
        '
        'lblZona
        '
        Me.lblZona.Location = New System.Drawing.Point(195, 54)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 60
        Me.lblZona.Text = "Zona"
        '
        'advIDTipo
        '
        Me.advIDTipo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipo.EntityName = "TipoArticulo"
        Me.advIDTipo.Location = New System.Drawing.Point(80, 50)
        Me.advIDTipo.MaxLength = 10
        Me.advIDTipo.Name = "advIDTipo"
        Me.advIDTipo.PrimaryDataFields = "IDTipo"
        Me.advIDTipo.SecondaryDataFields = "IDTipo"
        Me.advIDTipo.Size = New System.Drawing.Size(90, 23)
        Me.advIDTipo.TabIndex = 1
        Me.advIDTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'lblTipo
        '
        Me.lblTipo.Location = New System.Drawing.Point(12, 54)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblTipo.TabIndex = 62
        Me.lblTipo.Text = "Tipo"
        '
        'advIDFamilia
        '
        Me.advIDFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFamilia.EntityName = "Familia"
        Me.advIDFamilia.Location = New System.Drawing.Point(80, 76)
        Me.advIDFamilia.MaxLength = 10
        Me.advIDFamilia.Name = "advIDFamilia"
        Me.advIDFamilia.PrimaryDataFields = "IDFamilia"
        Me.advIDFamilia.SecondaryDataFields = "IDFamilia"
        Me.advIDFamilia.Size = New System.Drawing.Size(90, 23)
        Me.advIDFamilia.TabIndex = 2
        Me.advIDFamilia.ViewName = "tbMaestroFamilia"
        '
        'lblFamilia
        '
        Me.lblFamilia.Location = New System.Drawing.Point(12, 80)
        Me.lblFamilia.Name = "lblFamilia"
        Me.lblFamilia.Size = New System.Drawing.Size(47, 13)
        Me.lblFamilia.TabIndex = 64
        Me.lblFamilia.Text = "Familia"
        '
        'advIDArticulo
        '
        Me.advIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDArticulo.EntityName = "Articulo"
        Me.advIDArticulo.Location = New System.Drawing.Point(80, 24)
        Me.advIDArticulo.MaxLength = 25
        Me.advIDArticulo.Name = "advIDArticulo"
        Me.advIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.advIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIDArticulo.Size = New System.Drawing.Size(90, 23)
        Me.advIDArticulo.TabIndex = 0
        Me.advIDArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(12, 28)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 66
        Me.lblArticulo.Text = "Artículo"
        '
        'optCantidad
        '
        Me.optCantidad.Location = New System.Drawing.Point(656, 24)
        Me.optCantidad.Name = "optCantidad"
        Me.optCantidad.Size = New System.Drawing.Size(72, 19)
        Me.optCantidad.TabIndex = 12
        Me.optCantidad.Text = "Cantidad"
        '
        'optImporte
        '
        Me.optImporte.Location = New System.Drawing.Point(584, 24)
        Me.optImporte.Name = "optImporte"
        Me.optImporte.Size = New System.Drawing.Size(68, 19)
        Me.optImporte.TabIndex = 11
        Me.optImporte.Text = "Importe"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.txtTotal2)
        Me.Frame1.Controls.Add(Me.cbxAño2)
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
        Me.Frame1.Controls.Add(Me.cbxAño1)
        Me.Frame1.Controls.Add(Me.lblAño)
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
        Me.Frame1.Controls.Add(Me.lblAbrMoneda)
        Me.Frame1.Controls.Add(Me.lblTotal)
        Me.Frame1.Controls.Add(Me.lblTipoInforme)
        Me.Frame1.Controls.Add(Me.cbxTipo)
        Me.Frame1.Controls.Add(Me.txtTotal)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(760, 96)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = false
        '
        'cbxAño2
        '
        Me.cbxAño2.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout4.LayoutString = resources.GetString("cbxAño2_DesignTimeLayout.LayoutString")
        Me.cbxAño2.DesignTimeLayout = GridEXLayout4
        Me.cbxAño2.DisabledBackColor = System.Drawing.Color.White
        Me.cbxAño2.DisplayMember = "Año"
        Me.cbxAño2.Location = New System.Drawing.Point(676, 40)
        Me.cbxAño2.MaxLength = 4
        Me.cbxAño2.Name = "cbxAño2"
        Me.cbxAño2.SelectedIndex = -1
        Me.cbxAño2.SelectedItem = Nothing
        Me.cbxAño2.Size = New System.Drawing.Size(64, 21)
        Me.cbxAño2.TabIndex = 2
        Me.cbxAño2.ValueMember = "Año"
        '
        'txtEnero
        '
        Me.txtEnero.DisabledBackColor = System.Drawing.Color.White
        Me.txtEnero.Enabled = false
        Me.txtEnero.Location = New System.Drawing.Point(47, 16)
        Me.txtEnero.Name = "txtEnero"
        Me.txtEnero.Size = New System.Drawing.Size(78, 21)
        Me.txtEnero.TabIndex = 82
        '
        'txtFebrero
        '
        Me.txtFebrero.DisabledBackColor = System.Drawing.Color.White
        Me.txtFebrero.Enabled = false
        Me.txtFebrero.Location = New System.Drawing.Point(47, 40)
        Me.txtFebrero.Name = "txtFebrero"
        Me.txtFebrero.Size = New System.Drawing.Size(78, 21)
        Me.txtFebrero.TabIndex = 83
        '
        'txtMarzo
        '
        Me.txtMarzo.DisabledBackColor = System.Drawing.Color.White
        Me.txtMarzo.Enabled = false
        Me.txtMarzo.Location = New System.Drawing.Point(47, 64)
        Me.txtMarzo.Name = "txtMarzo"
        Me.txtMarzo.Size = New System.Drawing.Size(78, 21)
        Me.txtMarzo.TabIndex = 84
        '
        'txtAbril
        '
        Me.txtAbril.DisabledBackColor = System.Drawing.Color.White
        Me.txtAbril.Enabled = false
        Me.txtAbril.Location = New System.Drawing.Point(167, 16)
        Me.txtAbril.Name = "txtAbril"
        Me.txtAbril.Size = New System.Drawing.Size(78, 21)
        Me.txtAbril.TabIndex = 85
        '
        'txtMayo
        '
        Me.txtMayo.DisabledBackColor = System.Drawing.Color.White
        Me.txtMayo.Enabled = false
        Me.txtMayo.Location = New System.Drawing.Point(167, 40)
        Me.txtMayo.Name = "txtMayo"
        Me.txtMayo.Size = New System.Drawing.Size(78, 21)
        Me.txtMayo.TabIndex = 86
        '
        'txtJunio
        '
        Me.txtJunio.DisabledBackColor = System.Drawing.Color.White
        Me.txtJunio.Enabled = false
        Me.txtJunio.Location = New System.Drawing.Point(167, 64)
        Me.txtJunio.Name = "txtJunio"
        Me.txtJunio.Size = New System.Drawing.Size(78, 21)
        Me.txtJunio.TabIndex = 87
        '
        'txtJulio
        '
        Me.txtJulio.DisabledBackColor = System.Drawing.Color.White
        Me.txtJulio.Enabled = false
        Me.txtJulio.Location = New System.Drawing.Point(287, 16)
        Me.txtJulio.Name = "txtJulio"
        Me.txtJulio.Size = New System.Drawing.Size(78, 21)
        Me.txtJulio.TabIndex = 88
        '
        'txtAgosto
        '
        Me.txtAgosto.DisabledBackColor = System.Drawing.Color.White
        Me.txtAgosto.Enabled = false
        Me.txtAgosto.Location = New System.Drawing.Point(287, 40)
        Me.txtAgosto.Name = "txtAgosto"
        Me.txtAgosto.Size = New System.Drawing.Size(78, 21)
        Me.txtAgosto.TabIndex = 89
        '
        'txtSeptiembre
        '
        Me.txtSeptiembre.DisabledBackColor = System.Drawing.Color.White
        Me.txtSeptiembre.Enabled = false
        Me.txtSeptiembre.Location = New System.Drawing.Point(287, 64)
        Me.txtSeptiembre.Name = "txtSeptiembre"
        Me.txtSeptiembre.Size = New System.Drawing.Size(78, 21)
        Me.txtSeptiembre.TabIndex = 90
        '
        'txtOctubre
        '
        Me.txtOctubre.DisabledBackColor = System.Drawing.Color.White
        Me.txtOctubre.Enabled = false
        Me.txtOctubre.Location = New System.Drawing.Point(407, 16)
        Me.txtOctubre.Name = "txtOctubre"
        Me.txtOctubre.Size = New System.Drawing.Size(78, 21)
        Me.txtOctubre.TabIndex = 91
        '
        'txtNoviembre
        '
        Me.txtNoviembre.DisabledBackColor = System.Drawing.Color.White
        Me.txtNoviembre.Enabled = false
        Me.txtNoviembre.Location = New System.Drawing.Point(407, 40)
        Me.txtNoviembre.Name = "txtNoviembre"
        Me.txtNoviembre.Size = New System.Drawing.Size(78, 21)
        Me.txtNoviembre.TabIndex = 92
        '
        'txtDiciembre
        '
        Me.txtDiciembre.DisabledBackColor = System.Drawing.Color.White
        Me.txtDiciembre.Enabled = false
        Me.txtDiciembre.Location = New System.Drawing.Point(407, 64)
        Me.txtDiciembre.Name = "txtDiciembre"
        Me.txtDiciembre.Size = New System.Drawing.Size(78, 21)
        Me.txtDiciembre.TabIndex = 93
        '
        'cbxAño1
        '
        Me.cbxAño1.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout5.LayoutString = resources.GetString("cbxAño1_DesignTimeLayout.LayoutString")
        Me.cbxAño1.DesignTimeLayout = GridEXLayout5
        Me.cbxAño1.DisabledBackColor = System.Drawing.Color.White
        Me.cbxAño1.DisplayMember = "Año"
        Me.cbxAño1.Location = New System.Drawing.Point(608, 40)
        Me.cbxAño1.MaxLength = 4
        Me.cbxAño1.Name = "cbxAño1"
        Me.cbxAño1.SelectedIndex = -1
        Me.cbxAño1.SelectedItem = Nothing
        Me.cbxAño1.Size = New System.Drawing.Size(64, 21)
        Me.cbxAño1.TabIndex = 1
        Me.cbxAño1.ValueMember = "Año"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(512, 44)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 98
        Me.lblAño.Text = "Año"
        '
        'lblDiciembre
        '
        Me.lblDiciembre.Location = New System.Drawing.Point(376, 67)
        Me.lblDiciembre.Name = "lblDiciembre"
        Me.lblDiciembre.Size = New System.Drawing.Size(29, 13)
        Me.lblDiciembre.TabIndex = 99
        Me.lblDiciembre.Text = "Dic."
        '
        'lblNoviembre
        '
        Me.lblNoviembre.Location = New System.Drawing.Point(376, 43)
        Me.lblNoviembre.Name = "lblNoviembre"
        Me.lblNoviembre.Size = New System.Drawing.Size(33, 13)
        Me.lblNoviembre.TabIndex = 100
        Me.lblNoviembre.Text = "Nov."
        '
        'lblOctubre
        '
        Me.lblOctubre.Location = New System.Drawing.Point(376, 19)
        Me.lblOctubre.Name = "lblOctubre"
        Me.lblOctubre.Size = New System.Drawing.Size(30, 13)
        Me.lblOctubre.TabIndex = 101
        Me.lblOctubre.Text = "Oct."
        '
        'lblSeptiembre
        '
        Me.lblSeptiembre.Location = New System.Drawing.Point(256, 67)
        Me.lblSeptiembre.Name = "lblSeptiembre"
        Me.lblSeptiembre.Size = New System.Drawing.Size(33, 13)
        Me.lblSeptiembre.TabIndex = 102
        Me.lblSeptiembre.Text = "Sep."
        '
        'lblAgosto
        '
        Me.lblAgosto.Location = New System.Drawing.Point(256, 43)
        Me.lblAgosto.Name = "lblAgosto"
        Me.lblAgosto.Size = New System.Drawing.Size(33, 13)
        Me.lblAgosto.TabIndex = 103
        Me.lblAgosto.Text = "Ago."
        '
        'lblJunio
        '
        Me.lblJunio.Location = New System.Drawing.Point(136, 67)
        Me.lblJunio.Name = "lblJunio"
        Me.lblJunio.Size = New System.Drawing.Size(30, 13)
        Me.lblJunio.TabIndex = 104
        Me.lblJunio.Text = "Jun."
        '
        'lblMayo
        '
        Me.lblMayo.Location = New System.Drawing.Point(136, 43)
        Me.lblMayo.Name = "lblMayo"
        Me.lblMayo.Size = New System.Drawing.Size(34, 13)
        Me.lblMayo.TabIndex = 105
        Me.lblMayo.Text = "May."
        '
        'lblAbril
        '
        Me.lblAbril.Location = New System.Drawing.Point(136, 20)
        Me.lblAbril.Name = "lblAbril"
        Me.lblAbril.Size = New System.Drawing.Size(31, 13)
        Me.lblAbril.TabIndex = 106
        Me.lblAbril.Text = "Abr."
        '
        'lblMarzo
        '
        Me.lblMarzo.Location = New System.Drawing.Point(16, 67)
        Me.lblMarzo.Name = "lblMarzo"
        Me.lblMarzo.Size = New System.Drawing.Size(32, 13)
        Me.lblMarzo.TabIndex = 107
        Me.lblMarzo.Text = "Mar."
        '
        'lblFebrero
        '
        Me.lblFebrero.Location = New System.Drawing.Point(16, 43)
        Me.lblFebrero.Name = "lblFebrero"
        Me.lblFebrero.Size = New System.Drawing.Size(31, 13)
        Me.lblFebrero.TabIndex = 108
        Me.lblFebrero.Text = "Feb."
        '
        'lblEnero
        '
        Me.lblEnero.Location = New System.Drawing.Point(16, 20)
        Me.lblEnero.Name = "lblEnero"
        Me.lblEnero.Size = New System.Drawing.Size(32, 13)
        Me.lblEnero.TabIndex = 109
        Me.lblEnero.Text = "Ene."
        '
        'lblJulio
        '
        Me.lblJulio.Location = New System.Drawing.Point(256, 20)
        Me.lblJulio.Name = "lblJulio"
        Me.lblJulio.Size = New System.Drawing.Size(26, 13)
        Me.lblJulio.TabIndex = 110
        Me.lblJulio.Text = "Jul."
        '
        'lblAbrMoneda
        '
        Me.lblAbrMoneda.Location = New System.Drawing.Point(743, 68)
        Me.lblAbrMoneda.Name = "lblAbrMoneda"
        Me.lblAbrMoneda.Size = New System.Drawing.Size(36, 13)
        Me.lblAbrMoneda.TabIndex = 112
        Me.lblAbrMoneda.Text = "AbrM"
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(512, 68)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(60, 13)
        Me.lblTotal.TabIndex = 96
        Me.lblTotal.Text = "TOTAL ..."
        '
        'lblTipoInforme
        '
        Me.lblTipoInforme.Location = New System.Drawing.Point(512, 20)
        Me.lblTipoInforme.Name = "lblTipoInforme"
        Me.lblTipoInforme.Size = New System.Drawing.Size(92, 13)
        Me.lblTipoInforme.TabIndex = 97
        Me.lblTipoInforme.Text = "Informe por ..."
        '
        'cbxTipo
        '
        Me.cbxTipo.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout6.LayoutString = resources.GetString("cbxTipo_DesignTimeLayout.LayoutString")
        Me.cbxTipo.DesignTimeLayout = GridEXLayout6
        Me.cbxTipo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipo.DisplayMember = "Tipo"
        Me.cbxTipo.Location = New System.Drawing.Point(608, 16)
        Me.cbxTipo.Name = "cbxTipo"
        Me.cbxTipo.SelectedIndex = -1
        Me.cbxTipo.SelectedItem = Nothing
        Me.cbxTipo.Size = New System.Drawing.Size(132, 21)
        Me.cbxTipo.TabIndex = 0
        Me.cbxTipo.ValueMember = "Tipo"
        '
        'txtTotal
        '
        Me.txtTotal.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotal.Enabled = false
        Me.txtTotal.Location = New System.Drawing.Point(608, 64)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(64, 21)
        Me.txtTotal.TabIndex = 94
        '
        'pnlMonedas
        '
        Me.pnlMonedas.Controls.Add(Me.lblMonedaB)
        Me.pnlMonedas.Controls.Add(Me.lblMonedaA)
        Me.pnlMonedas.Controls.Add(Me.optMonedaB)
        Me.pnlMonedas.Controls.Add(Me.optMonedaA)
        Me.pnlMonedas.Location = New System.Drawing.Point(576, 48)
        Me.pnlMonedas.Name = "pnlMonedas"
        Me.pnlMonedas.Size = New System.Drawing.Size(144, 48)
        Me.pnlMonedas.TabIndex = 13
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
        Me.optMonedaB.TabIndex = 1
        Me.optMonedaB.Text = "Moneda B"
        '
        'optMonedaA
        '
        Me.optMonedaA.Location = New System.Drawing.Point(8, 0)
        Me.optMonedaA.Name = "optMonedaA"
        Me.optMonedaA.Size = New System.Drawing.Size(80, 19)
        Me.optMonedaA.TabIndex = 0
        Me.optMonedaA.Text = "Moneda A"
        '
        'cbxEmpresaGrupo
        '
        Me.TryDataBinding(Me.cbxEmpresaGrupo, New System.Windows.Forms.Binding("Value", Me, "EmpresaGrupo", true))
        GridEXLayout7.LayoutString = resources.GetString("cbxEmpresaGrupo_DesignTimeLayout.LayoutString")
        Me.cbxEmpresaGrupo.DesignTimeLayout = GridEXLayout7
        Me.cbxEmpresaGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEmpresaGrupo.Location = New System.Drawing.Point(472, 76)
        Me.cbxEmpresaGrupo.Name = "cbxEmpresaGrupo"
        Me.cbxEmpresaGrupo.SelectedIndex = -1
        Me.cbxEmpresaGrupo.SelectedItem = Nothing
        Me.cbxEmpresaGrupo.Size = New System.Drawing.Size(80, 21)
        Me.cbxEmpresaGrupo.TabIndex = 10
        '
        'lblEmpresaGrupo
        '
        Me.lblEmpresaGrupo.Location = New System.Drawing.Point(367, 80)
        Me.lblEmpresaGrupo.Name = "lblEmpresaGrupo"
        Me.lblEmpresaGrupo.Size = New System.Drawing.Size(102, 13)
        Me.lblEmpresaGrupo.TabIndex = 82
        Me.lblEmpresaGrupo.Text = "Empresas Grupo"
        '
        'txtTotal2
        '
        Me.txtTotal2.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotal2.Enabled = false
        Me.txtTotal2.Location = New System.Drawing.Point(676, 64)
        Me.txtTotal2.Name = "txtTotal2"
        Me.txtTotal2.Size = New System.Drawing.Size(64, 21)
        Me.txtTotal2.TabIndex = 113
        '
        'EstadisticaFCAnos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(768, 509)
        Me.EntityName = ""
        Me.Name = "EstadisticaFCAnos"
        Me.ShowInTaskbar = true
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(false)
        Me.FilterPanel.PerformLayout
        Me.CIMntoGridPanel.ResumeLayout(false)
        CType(Me.Grid,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.UiCommandManager1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Toolbar,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Menubar,System.ComponentModel.ISupportInitialize).EndInit
        Me.MainPanel.ResumeLayout(false)
        Me.MainPanelCIMntoContainer.ResumeLayout(false)
        CType(Me.cbxCEE,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cbxExtranjero,System.ComponentModel.ISupportInitialize).EndInit
        Me.Frame1.ResumeLayout(false)
        Me.Frame1.PerformLayout
        CType(Me.cbxAño2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cbxAño1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cbxTipo,System.ComponentModel.ISupportInitialize).EndInit
        Me.pnlMonedas.ResumeLayout(false)
        Me.pnlMonedas.PerformLayout
        CType(Me.cbxEmpresaGrupo,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub

End Class
