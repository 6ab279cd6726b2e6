Option Explicit On 
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EstadisticaFVAnos
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxCEE_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxExtranjero_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxAño2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxAño1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxTipo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxEmpresaGrupo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EstadisticaFVAnos))
        Me.advIDCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.optImporteBruto = New Cyrinex.Expertis.Engine.UI.RadioButton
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
        Me.optImporteNeto = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fraCabecera = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtTotal2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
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
        Me.lblGrupoCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.advGrupoCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxCEE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxExtranjero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraCabecera.SuspendLayout()
        CType(Me.cbxAño2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxAño1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMonedas.SuspendLayout()
        CType(Me.cbxEmpresaGrupo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.FilterPanel.Controls.Add(Me.lblGrupoCliente)
        Me.FilterPanel.Controls.Add(Me.advGrupoCliente)
        Me.FilterPanel.Controls.Add(Me.cbxEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.lblEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.pnlMonedas)
        Me.FilterPanel.Controls.Add(Me.lblCentroGestion)
        Me.FilterPanel.Controls.Add(Me.lblSubFamilia)
        Me.FilterPanel.Controls.Add(Me.lblCliente)
        Me.FilterPanel.Controls.Add(Me.lblCEE)
        Me.FilterPanel.Controls.Add(Me.lblExtranjero)
        Me.FilterPanel.Controls.Add(Me.lblPais)
        Me.FilterPanel.Controls.Add(Me.lblProvincia)
        Me.FilterPanel.Controls.Add(Me.lblMercado)
        Me.FilterPanel.Controls.Add(Me.lblZona)
        Me.FilterPanel.Controls.Add(Me.lblTipo)
        Me.FilterPanel.Controls.Add(Me.lblFamilia)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Controls.Add(Me.advIDCentroGestion)
        Me.FilterPanel.Controls.Add(Me.advIDSubFamilia)
        Me.FilterPanel.Controls.Add(Me.advIDCliente)
        Me.FilterPanel.Controls.Add(Me.optImporteBruto)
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
        Me.FilterPanel.Controls.Add(Me.optImporteNeto)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 269)
        Me.FilterPanel.Size = New System.Drawing.Size(760, 152)
        Me.CIMntoGridPanel.Location = New System.Drawing.Point(0, 96)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(760, 173)
        Me.Grid.AlternatingColors = True
        Me.Grid.ColumnSetHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.GridLines = Janus.Windows.GridEX.GridLines.Both
        Me.Grid.RequeryManually = True
        Me.Grid.Size = New System.Drawing.Size(760, 173)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        Me.MainPanel.Controls.Add(Me.fraCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(760, 421)
        Me.MainPanel.Controls.SetChildIndex(Me.FilterPanel, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.fraCabecera, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.CIMntoGridPanel, 0)
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(760, 421)
        Me.advIDCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCentroGestion.EntityName = "CentroGestion"
        Me.advIDCentroGestion.Location = New System.Drawing.Point(472, 26)
        Me.advIDCentroGestion.MaxLength = 10
        Me.advIDCentroGestion.Name = "advIDCentroGestion"
        Me.advIDCentroGestion.PrimaryDataFields = "IDCentroGestion"
        Me.advIDCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.advIDCentroGestion.Size = New System.Drawing.Size(90, 23)
        Me.advIDCentroGestion.TabIndex = 12
        Me.advIDCentroGestion.ViewName = "tbMaestroCentroGestion"
        Me.lblCentroGestion.Location = New System.Drawing.Point(367, 30)
        Me.lblCentroGestion.Name = "lblCentroGestion"
        Me.lblCentroGestion.Size = New System.Drawing.Size(63, 13)
        Me.lblCentroGestion.TabIndex = 0
        Me.lblCentroGestion.Text = "C.Gestión"
        Me.advIDSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDSubFamilia.EntityName = "Subfamilia"
        Me.advIDSubFamilia.Location = New System.Drawing.Point(80, 96)
        Me.advIDSubFamilia.MaxLength = 10
        Me.advIDSubFamilia.Name = "advIDSubFamilia"
        Me.advIDSubFamilia.PrimaryDataFields = "IDSubfamilia"
        Me.advIDSubFamilia.SecondaryDataFields = "IDSubfamilia"
        Me.advIDSubFamilia.Size = New System.Drawing.Size(90, 23)
        Me.advIDSubFamilia.TabIndex = 5
        Me.advIDSubFamilia.ViewName = "tbMaestroSubfamilia"
        Me.lblSubFamilia.Location = New System.Drawing.Point(8, 96)
        Me.lblSubFamilia.Name = "lblSubFamilia"
        Me.lblSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.lblSubFamilia.TabIndex = 56
        Me.lblSubFamilia.Text = "SubFamilia"
        Me.advIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCliente.EntityName = "Cliente"
        Me.advIDCliente.Location = New System.Drawing.Point(80, 120)
        Me.advIDCliente.MaxLength = 25
        Me.advIDCliente.Name = "advIDCliente"
        Me.advIDCliente.PrimaryDataFields = "IDCliente"
        Me.advIDCliente.SecondaryDataFields = "IDCliente"
        Me.advIDCliente.Size = New System.Drawing.Size(90, 23)
        Me.advIDCliente.TabIndex = 6
        Me.advIDCliente.ViewName = "tbMaestroCliente"
        Me.lblCliente.Location = New System.Drawing.Point(8, 120)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 58
        Me.lblCliente.Text = "Cliente"
        Me.optImporteBruto.Location = New System.Drawing.Point(576, 48)
        Me.optImporteBruto.Name = "optImporteBruto"
        Me.optImporteBruto.Size = New System.Drawing.Size(104, 19)
        Me.optImporteBruto.TabIndex = 18
        Me.optImporteBruto.Text = "Importe Bruto"
        Me.cbxCEE.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxCEE_DesignTimeLayout.LayoutString = resources.GetString("cbxCEE_DesignTimeLayout.LayoutString")
        Me.cbxCEE.DesignTimeLayout = cbxCEE_DesignTimeLayout
        Me.cbxCEE.DisabledBackColor = System.Drawing.Color.White
        Me.cbxCEE.DisplayMember = "Text"
        Me.cbxCEE.Location = New System.Drawing.Point(472, 74)
        Me.cbxCEE.Name = "cbxCEE"
        Me.cbxCEE.SelectedIndex = -1
        Me.cbxCEE.SelectedItem = Nothing
        Me.cbxCEE.Size = New System.Drawing.Size(90, 21)
        Me.cbxCEE.TabIndex = 14
        Me.cbxCEE.ValueMember = "Value"
        Me.lblCEE.Location = New System.Drawing.Point(367, 74)
        Me.lblCEE.Name = "lblCEE"
        Me.lblCEE.Size = New System.Drawing.Size(30, 13)
        Me.lblCEE.TabIndex = 60
        Me.lblCEE.Text = "CEE"
        Me.cbxExtranjero.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxExtranjero_DesignTimeLayout.LayoutString = resources.GetString("cbxExtranjero_DesignTimeLayout.LayoutString")
        Me.cbxExtranjero.DesignTimeLayout = cbxExtranjero_DesignTimeLayout
        Me.cbxExtranjero.DisabledBackColor = System.Drawing.Color.White
        Me.cbxExtranjero.DisplayMember = "Text"
        Me.cbxExtranjero.Location = New System.Drawing.Point(472, 50)
        Me.cbxExtranjero.Name = "cbxExtranjero"
        Me.cbxExtranjero.SelectedIndex = -1
        Me.cbxExtranjero.SelectedItem = Nothing
        Me.cbxExtranjero.Size = New System.Drawing.Size(90, 21)
        Me.cbxExtranjero.TabIndex = 13
        Me.cbxExtranjero.ValueMember = "Value"
        Me.lblExtranjero.Location = New System.Drawing.Point(367, 50)
        Me.lblExtranjero.Name = "lblExtranjero"
        Me.lblExtranjero.Size = New System.Drawing.Size(67, 13)
        Me.lblExtranjero.TabIndex = 61
        Me.lblExtranjero.Text = "Extranjero"
        Me.advIDPais.DisabledBackColor = System.Drawing.Color.White
        Me.advIDPais.EntityName = "Pais"
        Me.advIDPais.Location = New System.Drawing.Point(267, 95)
        Me.advIDPais.MaxLength = 10
        Me.advIDPais.Name = "advIDPais"
        Me.advIDPais.PrimaryDataFields = "IDPais"
        Me.advIDPais.SecondaryDataFields = "IDPais"
        Me.advIDPais.Size = New System.Drawing.Size(90, 23)
        Me.advIDPais.TabIndex = 10
        Me.advIDPais.ViewName = "tbMaestroPais"
        Me.lblPais.Location = New System.Drawing.Point(176, 97)
        Me.lblPais.Name = "lblPais"
        Me.lblPais.Size = New System.Drawing.Size(30, 13)
        Me.lblPais.TabIndex = 62
        Me.lblPais.Text = "País"
        Me.txtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.txtProvincia.Location = New System.Drawing.Point(267, 72)
        Me.txtProvincia.MaxLength = 100
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(90, 21)
        Me.txtProvincia.TabIndex = 9
        Me.lblProvincia.Location = New System.Drawing.Point(176, 73)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(59, 13)
        Me.lblProvincia.TabIndex = 64
        Me.lblProvincia.Text = "Provincia"
        Me.advIDMercado.DisabledBackColor = System.Drawing.Color.White
        Me.advIDMercado.EntityName = "Mercado"
        Me.advIDMercado.Location = New System.Drawing.Point(267, 24)
        Me.advIDMercado.MaxLength = 10
        Me.advIDMercado.Name = "advIDMercado"
        Me.advIDMercado.PrimaryDataFields = "IDMercado"
        Me.advIDMercado.SecondaryDataFields = "IDMercado"
        Me.advIDMercado.Size = New System.Drawing.Size(90, 23)
        Me.advIDMercado.TabIndex = 7
        Me.advIDMercado.ViewName = "tbMaestroMercado"
        Me.lblMercado.Location = New System.Drawing.Point(176, 25)
        Me.lblMercado.Name = "lblMercado"
        Me.lblMercado.Size = New System.Drawing.Size(55, 13)
        Me.lblMercado.TabIndex = 66
        Me.lblMercado.Text = "Mercado"
        Me.advIDZona.DisabledBackColor = System.Drawing.Color.White
        Me.advIDZona.EntityName = "Zona"
        Me.advIDZona.Location = New System.Drawing.Point(267, 48)
        Me.advIDZona.MaxLength = 10
        Me.advIDZona.Name = "advIDZona"
        Me.advIDZona.PrimaryDataFields = "IDZona"
        Me.advIDZona.SecondaryDataFields = "IDZona"
        Me.advIDZona.Size = New System.Drawing.Size(90, 23)
        Me.advIDZona.TabIndex = 8
        Me.advIDZona.ViewName = "tbMaestroZona"
        Me.lblZona.Location = New System.Drawing.Point(176, 49)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 68
        Me.lblZona.Text = "Zona"
        Me.advIDTipo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipo.EntityName = "TipoArticulo"
        Me.advIDTipo.Location = New System.Drawing.Point(80, 48)
        Me.advIDTipo.MaxLength = 10
        Me.advIDTipo.Name = "advIDTipo"
        Me.advIDTipo.PrimaryDataFields = "IDTipo"
        Me.advIDTipo.SecondaryDataFields = "IDTipo"
        Me.advIDTipo.Size = New System.Drawing.Size(90, 23)
        Me.advIDTipo.TabIndex = 3
        Me.advIDTipo.ViewName = "tbMaestroTipoArticulo"
        Me.lblTipo.Location = New System.Drawing.Point(8, 48)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblTipo.TabIndex = 70
        Me.lblTipo.Text = "Tipo"
        Me.advIDFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFamilia.EntityName = "Familia"
        Me.advIDFamilia.Location = New System.Drawing.Point(80, 72)
        Me.advIDFamilia.MaxLength = 10
        Me.advIDFamilia.Name = "advIDFamilia"
        Me.advIDFamilia.PrimaryDataFields = "IDFamilia"
        Me.advIDFamilia.SecondaryDataFields = "IDFamilia"
        Me.advIDFamilia.Size = New System.Drawing.Size(90, 23)
        Me.advIDFamilia.TabIndex = 4
        Me.advIDFamilia.ViewName = "tbMaestroFamilia"
        Me.lblFamilia.Location = New System.Drawing.Point(8, 72)
        Me.lblFamilia.Name = "lblFamilia"
        Me.lblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFamilia.TabIndex = 72
        Me.lblFamilia.Text = "Familia"
        Me.advIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDArticulo.EntityName = "Articulo"
        Me.advIDArticulo.Location = New System.Drawing.Point(80, 24)
        Me.advIDArticulo.MaxLength = 25
        Me.advIDArticulo.Name = "advIDArticulo"
        Me.advIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.advIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIDArticulo.Size = New System.Drawing.Size(90, 23)
        Me.advIDArticulo.TabIndex = 2
        Me.advIDArticulo.ViewName = "tbMaestroArticulo"
        Me.lblArticulo.Location = New System.Drawing.Point(8, 24)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 74
        Me.lblArticulo.Text = "Artículo"
        Me.optCantidad.Location = New System.Drawing.Point(680, 24)
        Me.optCantidad.Name = "optCantidad"
        Me.optCantidad.Size = New System.Drawing.Size(72, 19)
        Me.optCantidad.TabIndex = 17
        Me.optCantidad.Text = "Cantidad"
        Me.optImporteNeto.Location = New System.Drawing.Point(576, 24)
        Me.optImporteNeto.Name = "optImporteNeto"
        Me.optImporteNeto.Size = New System.Drawing.Size(96, 19)
        Me.optImporteNeto.TabIndex = 16
        Me.optImporteNeto.Text = "Importe Neto"
        Me.fraCabecera.Controls.Add(Me.txtTotal2)
        Me.fraCabecera.Controls.Add(Me.cbxAño2)
        Me.fraCabecera.Controls.Add(Me.txtEnero)
        Me.fraCabecera.Controls.Add(Me.txtFebrero)
        Me.fraCabecera.Controls.Add(Me.txtMarzo)
        Me.fraCabecera.Controls.Add(Me.txtAbril)
        Me.fraCabecera.Controls.Add(Me.txtMayo)
        Me.fraCabecera.Controls.Add(Me.txtJunio)
        Me.fraCabecera.Controls.Add(Me.txtJulio)
        Me.fraCabecera.Controls.Add(Me.txtAgosto)
        Me.fraCabecera.Controls.Add(Me.txtSeptiembre)
        Me.fraCabecera.Controls.Add(Me.txtOctubre)
        Me.fraCabecera.Controls.Add(Me.txtNoviembre)
        Me.fraCabecera.Controls.Add(Me.txtDiciembre)
        Me.fraCabecera.Controls.Add(Me.cbxAño1)
        Me.fraCabecera.Controls.Add(Me.lblAño)
        Me.fraCabecera.Controls.Add(Me.lblDiciembre)
        Me.fraCabecera.Controls.Add(Me.lblNoviembre)
        Me.fraCabecera.Controls.Add(Me.lblOctubre)
        Me.fraCabecera.Controls.Add(Me.lblSeptiembre)
        Me.fraCabecera.Controls.Add(Me.lblAgosto)
        Me.fraCabecera.Controls.Add(Me.lblJunio)
        Me.fraCabecera.Controls.Add(Me.lblMayo)
        Me.fraCabecera.Controls.Add(Me.lblAbril)
        Me.fraCabecera.Controls.Add(Me.lblMarzo)
        Me.fraCabecera.Controls.Add(Me.lblFebrero)
        Me.fraCabecera.Controls.Add(Me.lblEnero)
        Me.fraCabecera.Controls.Add(Me.lblJulio)
        Me.fraCabecera.Controls.Add(Me.lblAbrMoneda)
        Me.fraCabecera.Controls.Add(Me.lblTotal)
        Me.fraCabecera.Controls.Add(Me.lblTipoInforme)
        Me.fraCabecera.Controls.Add(Me.cbxTipo)
        Me.fraCabecera.Controls.Add(Me.txtTotal)
        Me.fraCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraCabecera.Location = New System.Drawing.Point(0, 0)
        Me.fraCabecera.Name = "fraCabecera"
        Me.fraCabecera.Size = New System.Drawing.Size(760, 96)
        Me.fraCabecera.TabIndex = 3
        Me.fraCabecera.TabStop = False
        Me.txtTotal2.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotal2.Enabled = False
        Me.txtTotal2.Location = New System.Drawing.Point(676, 64)
        Me.txtTotal2.Name = "txtTotal2"
        Me.txtTotal2.Size = New System.Drawing.Size(64, 21)
        Me.txtTotal2.TabIndex = 116
        Me.cbxAño2.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxAño2_DesignTimeLayout.LayoutString = resources.GetString("cbxAño2_DesignTimeLayout.LayoutString")
        Me.cbxAño2.DesignTimeLayout = cbxAño2_DesignTimeLayout
        Me.cbxAño2.DisabledBackColor = System.Drawing.Color.White
        Me.cbxAño2.DisplayMember = "Año"
        Me.cbxAño2.Location = New System.Drawing.Point(676, 40)
        Me.cbxAño2.MaxLength = 4
        Me.cbxAño2.Name = "cbxAño2"
        Me.cbxAño2.SelectedIndex = -1
        Me.cbxAño2.SelectedItem = Nothing
        Me.cbxAño2.Size = New System.Drawing.Size(64, 21)
        Me.cbxAño2.TabIndex = 115
        Me.cbxAño2.ValueMember = "Año"
        Me.txtEnero.DisabledBackColor = System.Drawing.Color.White
        Me.txtEnero.Enabled = False
        Me.txtEnero.Location = New System.Drawing.Point(47, 16)
        Me.txtEnero.Name = "txtEnero"
        Me.txtEnero.Size = New System.Drawing.Size(78, 21)
        Me.txtEnero.TabIndex = 84
        Me.txtFebrero.DisabledBackColor = System.Drawing.Color.White
        Me.txtFebrero.Enabled = False
        Me.txtFebrero.Location = New System.Drawing.Point(47, 40)
        Me.txtFebrero.Name = "txtFebrero"
        Me.txtFebrero.Size = New System.Drawing.Size(78, 21)
        Me.txtFebrero.TabIndex = 85
        Me.txtMarzo.DisabledBackColor = System.Drawing.Color.White
        Me.txtMarzo.Enabled = False
        Me.txtMarzo.Location = New System.Drawing.Point(47, 64)
        Me.txtMarzo.Name = "txtMarzo"
        Me.txtMarzo.Size = New System.Drawing.Size(78, 21)
        Me.txtMarzo.TabIndex = 86
        Me.txtAbril.DisabledBackColor = System.Drawing.Color.White
        Me.txtAbril.Enabled = False
        Me.txtAbril.Location = New System.Drawing.Point(167, 16)
        Me.txtAbril.Name = "txtAbril"
        Me.txtAbril.Size = New System.Drawing.Size(78, 21)
        Me.txtAbril.TabIndex = 87
        Me.txtMayo.DisabledBackColor = System.Drawing.Color.White
        Me.txtMayo.Enabled = False
        Me.txtMayo.Location = New System.Drawing.Point(167, 40)
        Me.txtMayo.Name = "txtMayo"
        Me.txtMayo.Size = New System.Drawing.Size(78, 21)
        Me.txtMayo.TabIndex = 88
        Me.txtJunio.DisabledBackColor = System.Drawing.Color.White
        Me.txtJunio.Enabled = False
        Me.txtJunio.Location = New System.Drawing.Point(167, 64)
        Me.txtJunio.Name = "txtJunio"
        Me.txtJunio.Size = New System.Drawing.Size(78, 21)
        Me.txtJunio.TabIndex = 89
        Me.txtJulio.DisabledBackColor = System.Drawing.Color.White
        Me.txtJulio.Enabled = False
        Me.txtJulio.Location = New System.Drawing.Point(287, 16)
        Me.txtJulio.Name = "txtJulio"
        Me.txtJulio.Size = New System.Drawing.Size(78, 21)
        Me.txtJulio.TabIndex = 90
        Me.txtAgosto.DisabledBackColor = System.Drawing.Color.White
        Me.txtAgosto.Enabled = False
        Me.txtAgosto.Location = New System.Drawing.Point(287, 40)
        Me.txtAgosto.Name = "txtAgosto"
        Me.txtAgosto.Size = New System.Drawing.Size(78, 21)
        Me.txtAgosto.TabIndex = 91
        Me.txtSeptiembre.DisabledBackColor = System.Drawing.Color.White
        Me.txtSeptiembre.Enabled = False
        Me.txtSeptiembre.Location = New System.Drawing.Point(287, 64)
        Me.txtSeptiembre.Name = "txtSeptiembre"
        Me.txtSeptiembre.Size = New System.Drawing.Size(78, 21)
        Me.txtSeptiembre.TabIndex = 92
        Me.txtOctubre.DisabledBackColor = System.Drawing.Color.White
        Me.txtOctubre.Enabled = False
        Me.txtOctubre.Location = New System.Drawing.Point(407, 16)
        Me.txtOctubre.Name = "txtOctubre"
        Me.txtOctubre.Size = New System.Drawing.Size(78, 21)
        Me.txtOctubre.TabIndex = 93
        Me.txtNoviembre.DisabledBackColor = System.Drawing.Color.White
        Me.txtNoviembre.Enabled = False
        Me.txtNoviembre.Location = New System.Drawing.Point(407, 40)
        Me.txtNoviembre.Name = "txtNoviembre"
        Me.txtNoviembre.Size = New System.Drawing.Size(78, 21)
        Me.txtNoviembre.TabIndex = 94
        Me.txtDiciembre.DisabledBackColor = System.Drawing.Color.White
        Me.txtDiciembre.Enabled = False
        Me.txtDiciembre.Location = New System.Drawing.Point(407, 64)
        Me.txtDiciembre.Name = "txtDiciembre"
        Me.txtDiciembre.Size = New System.Drawing.Size(78, 21)
        Me.txtDiciembre.TabIndex = 95
        Me.cbxAño1.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxAño1_DesignTimeLayout.LayoutString = resources.GetString("cbxAño1_DesignTimeLayout.LayoutString")
        Me.cbxAño1.DesignTimeLayout = cbxAño1_DesignTimeLayout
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
        Me.lblAño.Location = New System.Drawing.Point(512, 44)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 100
        Me.lblAño.Text = "Año"
        Me.lblDiciembre.Location = New System.Drawing.Point(376, 68)
        Me.lblDiciembre.Name = "lblDiciembre"
        Me.lblDiciembre.Size = New System.Drawing.Size(29, 13)
        Me.lblDiciembre.TabIndex = 101
        Me.lblDiciembre.Text = "Dic."
        Me.lblNoviembre.Location = New System.Drawing.Point(376, 44)
        Me.lblNoviembre.Name = "lblNoviembre"
        Me.lblNoviembre.Size = New System.Drawing.Size(32, 13)
        Me.lblNoviembre.TabIndex = 102
        Me.lblNoviembre.Text = "Nov."
        Me.lblOctubre.Location = New System.Drawing.Point(376, 20)
        Me.lblOctubre.Name = "lblOctubre"
        Me.lblOctubre.Size = New System.Drawing.Size(30, 13)
        Me.lblOctubre.TabIndex = 103
        Me.lblOctubre.Text = "Oct."
        Me.lblSeptiembre.Location = New System.Drawing.Point(256, 68)
        Me.lblSeptiembre.Name = "lblSeptiembre"
        Me.lblSeptiembre.Size = New System.Drawing.Size(33, 13)
        Me.lblSeptiembre.TabIndex = 104
        Me.lblSeptiembre.Text = "Sep."
        Me.lblAgosto.Location = New System.Drawing.Point(256, 44)
        Me.lblAgosto.Name = "lblAgosto"
        Me.lblAgosto.Size = New System.Drawing.Size(33, 13)
        Me.lblAgosto.TabIndex = 105
        Me.lblAgosto.Text = "Ago."
        Me.lblJunio.Location = New System.Drawing.Point(136, 68)
        Me.lblJunio.Name = "lblJunio"
        Me.lblJunio.Size = New System.Drawing.Size(30, 13)
        Me.lblJunio.TabIndex = 106
        Me.lblJunio.Text = "Jun."
        Me.lblMayo.Location = New System.Drawing.Point(136, 44)
        Me.lblMayo.Name = "lblMayo"
        Me.lblMayo.Size = New System.Drawing.Size(33, 13)
        Me.lblMayo.TabIndex = 107
        Me.lblMayo.Text = "May."
        Me.lblAbril.Location = New System.Drawing.Point(136, 20)
        Me.lblAbril.Name = "lblAbril"
        Me.lblAbril.Size = New System.Drawing.Size(29, 13)
        Me.lblAbril.TabIndex = 108
        Me.lblAbril.Text = "Abr."
        Me.lblMarzo.Location = New System.Drawing.Point(16, 68)
        Me.lblMarzo.Name = "lblMarzo"
        Me.lblMarzo.Size = New System.Drawing.Size(30, 13)
        Me.lblMarzo.TabIndex = 109
        Me.lblMarzo.Text = "Mar."
        Me.lblFebrero.Location = New System.Drawing.Point(16, 44)
        Me.lblFebrero.Name = "lblFebrero"
        Me.lblFebrero.Size = New System.Drawing.Size(31, 13)
        Me.lblFebrero.TabIndex = 110
        Me.lblFebrero.Text = "Feb."
        Me.lblEnero.Location = New System.Drawing.Point(16, 20)
        Me.lblEnero.Name = "lblEnero"
        Me.lblEnero.Size = New System.Drawing.Size(32, 13)
        Me.lblEnero.TabIndex = 111
        Me.lblEnero.Text = "Ene."
        Me.lblJulio.Location = New System.Drawing.Point(256, 20)
        Me.lblJulio.Name = "lblJulio"
        Me.lblJulio.Size = New System.Drawing.Size(26, 13)
        Me.lblJulio.TabIndex = 112
        Me.lblJulio.Text = "Jul."
        Me.lblAbrMoneda.Location = New System.Drawing.Point(743, 68)
        Me.lblAbrMoneda.Name = "lblAbrMoneda"
        Me.lblAbrMoneda.Size = New System.Drawing.Size(36, 13)
        Me.lblAbrMoneda.TabIndex = 114
        Me.lblAbrMoneda.Text = "AbrM"
        Me.lblTotal.Location = New System.Drawing.Point(512, 68)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(59, 13)
        Me.lblTotal.TabIndex = 98
        Me.lblTotal.Text = "TOTAL ..."
        Me.lblTipoInforme.Location = New System.Drawing.Point(512, 20)
        Me.lblTipoInforme.Name = "lblTipoInforme"
        Me.lblTipoInforme.Size = New System.Drawing.Size(92, 13)
        Me.lblTipoInforme.TabIndex = 99
        Me.lblTipoInforme.Text = "Informe por ..."
        Me.cbxTipo.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxTipo_DesignTimeLayout.LayoutString = resources.GetString("cbxTipo_DesignTimeLayout.LayoutString")
        Me.cbxTipo.DesignTimeLayout = cbxTipo_DesignTimeLayout
        Me.cbxTipo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipo.DisplayMember = "Tipo"
        Me.cbxTipo.Location = New System.Drawing.Point(608, 16)
        Me.cbxTipo.Name = "cbxTipo"
        Me.cbxTipo.SelectedIndex = -1
        Me.cbxTipo.SelectedItem = Nothing
        Me.cbxTipo.Size = New System.Drawing.Size(132, 21)
        Me.cbxTipo.TabIndex = 0
        Me.cbxTipo.ValueMember = "Tipo"
        Me.txtTotal.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotal.Enabled = False
        Me.txtTotal.Location = New System.Drawing.Point(608, 64)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(64, 21)
        Me.txtTotal.TabIndex = 96
        Me.pnlMonedas.Controls.Add(Me.lblMonedaB)
        Me.pnlMonedas.Controls.Add(Me.lblMonedaA)
        Me.pnlMonedas.Controls.Add(Me.optMonedaB)
        Me.pnlMonedas.Controls.Add(Me.optMonedaA)
        Me.pnlMonedas.Location = New System.Drawing.Point(568, 72)
        Me.pnlMonedas.Name = "pnlMonedas"
        Me.pnlMonedas.Size = New System.Drawing.Size(153, 48)
        Me.pnlMonedas.TabIndex = 80
        Me.lblMonedaB.Location = New System.Drawing.Point(80, 24)
        Me.lblMonedaB.Name = "lblMonedaB"
        Me.lblMonedaB.Size = New System.Drawing.Size(0, 13)
        Me.lblMonedaB.TabIndex = 22
        Me.lblMonedaB.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMonedaA.Location = New System.Drawing.Point(80, 0)
        Me.lblMonedaA.Name = "lblMonedaA"
        Me.lblMonedaA.Size = New System.Drawing.Size(0, 13)
        Me.lblMonedaA.TabIndex = 21
        Me.lblMonedaA.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.optMonedaB.Location = New System.Drawing.Point(8, 24)
        Me.optMonedaB.Name = "optMonedaB"
        Me.optMonedaB.Size = New System.Drawing.Size(80, 19)
        Me.optMonedaB.TabIndex = 20
        Me.optMonedaB.Text = "Moneda B"
        Me.optMonedaA.Location = New System.Drawing.Point(8, 0)
        Me.optMonedaA.Name = "optMonedaA"
        Me.optMonedaA.Size = New System.Drawing.Size(80, 19)
        Me.optMonedaA.TabIndex = 16
        Me.optMonedaA.Text = "Moneda A"
        Me.TryDataBinding(Me.cbxEmpresaGrupo, New System.Windows.Forms.Binding("Value", Me, "EmpresaGrupo", True))
        cbxEmpresaGrupo_DesignTimeLayout.LayoutString = resources.GetString("cbxEmpresaGrupo_DesignTimeLayout.LayoutString")
        Me.cbxEmpresaGrupo.DesignTimeLayout = cbxEmpresaGrupo_DesignTimeLayout
        Me.cbxEmpresaGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEmpresaGrupo.Location = New System.Drawing.Point(472, 122)
        Me.cbxEmpresaGrupo.Name = "cbxEmpresaGrupo"
        Me.cbxEmpresaGrupo.SelectedIndex = -1
        Me.cbxEmpresaGrupo.SelectedItem = Nothing
        Me.cbxEmpresaGrupo.Size = New System.Drawing.Size(90, 21)
        Me.cbxEmpresaGrupo.TabIndex = 15
        Me.lblEmpresaGrupo.Location = New System.Drawing.Point(364, 125)
        Me.lblEmpresaGrupo.Name = "lblEmpresaGrupo"
        Me.lblEmpresaGrupo.Size = New System.Drawing.Size(102, 13)
        Me.lblEmpresaGrupo.TabIndex = 82
        Me.lblEmpresaGrupo.Text = "Empresas Grupo"
        Me.lblGrupoCliente.Location = New System.Drawing.Point(176, 125)
        Me.lblGrupoCliente.Name = "lblGrupoCliente"
        Me.lblGrupoCliente.Size = New System.Drawing.Size(86, 13)
        Me.lblGrupoCliente.TabIndex = 84
        Me.lblGrupoCliente.Text = "Grupo Cliente"
        Me.advGrupoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advGrupoCliente.EntityName = "Cliente"
        Me.advGrupoCliente.Location = New System.Drawing.Point(267, 121)
        Me.advGrupoCliente.MaxLength = 25
        Me.advGrupoCliente.Name = "advGrupoCliente"
        Me.advGrupoCliente.PrimaryDataFields = "IDCliente"
        Me.advGrupoCliente.SecondaryDataFields = "IDCliente"
        Me.advGrupoCliente.Size = New System.Drawing.Size(90, 23)
        Me.advGrupoCliente.TabIndex = 11
        Me.advGrupoCliente.ViewName = "tbMaestroCliente"
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(768, 509)
        Me.EntityName = ""
        Me.Name = "EstadisticaFVAnos"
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
        CType(Me.cbxCEE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxExtranjero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraCabecera.ResumeLayout(False)
        Me.fraCabecera.PerformLayout()
        CType(Me.cbxAño2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxAño1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTipo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMonedas.ResumeLayout(False)
        Me.pnlMonedas.PerformLayout()
        CType(Me.cbxEmpresaGrupo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCEE As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblExtranjero As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPais As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMercado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fraCabecera As Cyrinex.Expertis.Engine.UI.Frame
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
    Friend WithEvents txtTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblMonedaB As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMonedaA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEmpresaGrupo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlMonedas As Cyrinex.Expertis.Engine.UI.Panel
    Protected WithEvents advIDCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents advIDSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents advIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents optImporteBruto As Cyrinex.Expertis.Engine.UI.RadioButton
    Protected WithEvents cbxCEE As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents cbxExtranjero As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents advIDPais As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents txtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Protected WithEvents advIDMercado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents advIDZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents advIDTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents advIDFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents advIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents optCantidad As Cyrinex.Expertis.Engine.UI.RadioButton
    Protected WithEvents optImporteNeto As Cyrinex.Expertis.Engine.UI.RadioButton
    Protected WithEvents optMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
    Protected WithEvents optMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton
    Protected WithEvents cbxEmpresaGrupo As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents cbxAño1 As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents cbxAño2 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents txtTotal2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblGrupoCliente As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents advGrupoCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents cbxTipo As Cyrinex.Expertis.Engine.UI.ComboBox
End Class
