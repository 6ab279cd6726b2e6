<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIHistoricoCosteArticuloVinoPorConcepto
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxActivo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxConceptoCoste_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbTipoDeposito_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIHistoricoCosteArticuloVinoPorConcepto))
        Dim CmbNave_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbDepositoHasta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbDepositoDesde_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.advEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.advFormato = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFormato = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCategoria = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCategoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.advMarca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblMarca = New Cyrinex.Expertis.Engine.UI.Label
        Me.advColor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblColor = New Cyrinex.Expertis.Engine.UI.Label
        Me.advAnada = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAnada = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxActivo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaCalculoHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaCalculoDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFecCalcHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFecCalcDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxConceptoCoste = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblConceptoCoste = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipoDeposito = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CmbNave = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CmbDepositoHasta = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CmbDepositoDesde = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblNave = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDepositoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTipoDeposito = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDepositoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxConceptoCoste, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTipoDeposito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbNave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbDepositoHasta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbDepositoDesde, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblIDAlmacen)
        Me.FilterPanel.Controls.Add(Me.advIDAlmacen)
        Me.FilterPanel.Controls.Add(Me.txtLote)
        Me.FilterPanel.Controls.Add(Me.LblLote)
        Me.FilterPanel.Controls.Add(Me.CmbTipoDeposito)
        Me.FilterPanel.Controls.Add(Me.CmbNave)
        Me.FilterPanel.Controls.Add(Me.CmbDepositoHasta)
        Me.FilterPanel.Controls.Add(Me.CmbDepositoDesde)
        Me.FilterPanel.Controls.Add(Me.LblNave)
        Me.FilterPanel.Controls.Add(Me.LblDepositoHasta)
        Me.FilterPanel.Controls.Add(Me.LblTipoDeposito)
        Me.FilterPanel.Controls.Add(Me.LblDepositoDesde)
        Me.FilterPanel.Controls.Add(Me.cbxConceptoCoste)
        Me.FilterPanel.Controls.Add(Me.LblConceptoCoste)
        Me.FilterPanel.Controls.Add(Me.cbxFechaCalculoHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaCalculoDesde)
        Me.FilterPanel.Controls.Add(Me.lblFecCalcHasta)
        Me.FilterPanel.Controls.Add(Me.lblFecCalcDesde)
        Me.FilterPanel.Controls.Add(Me.advEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblEmpresa)
        Me.FilterPanel.Controls.Add(Me.advFormato)
        Me.FilterPanel.Controls.Add(Me.lblFormato)
        Me.FilterPanel.Controls.Add(Me.advCategoria)
        Me.FilterPanel.Controls.Add(Me.lblCategoria)
        Me.FilterPanel.Controls.Add(Me.advMarca)
        Me.FilterPanel.Controls.Add(Me.lblMarca)
        Me.FilterPanel.Controls.Add(Me.advColor)
        Me.FilterPanel.Controls.Add(Me.lblColor)
        Me.FilterPanel.Controls.Add(Me.advAnada)
        Me.FilterPanel.Controls.Add(Me.lblAnada)
        Me.FilterPanel.Controls.Add(Me.cbxActivo)
        Me.FilterPanel.Controls.Add(Me.cbxEstado)
        Me.FilterPanel.Controls.Add(Me.lblActivo)
        Me.FilterPanel.Controls.Add(Me.lblEstado)
        Me.FilterPanel.Controls.Add(Me.lblSubFamilia)
        Me.FilterPanel.Controls.Add(Me.lblFamilia)
        Me.FilterPanel.Controls.Add(Me.lblTipo)
        Me.FilterPanel.Controls.Add(Me.advSubFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
        Me.FilterPanel.Controls.Add(Me.AdvIDArticulo)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 218)
        Me.FilterPanel.Size = New System.Drawing.Size(762, 218)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(762, 218)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.Grid.EntityName = "BdgHistoricoCosteArticuloVino"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDCosteArticuloVino"
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.SelectionMode = Janus.Windows.GridEX.SelectionMode.SingleSelection
        Me.Grid.Size = New System.Drawing.Size(762, 218)
        Me.Grid.ViewName = "frmBdgCIHistoricoCosteArticuloVinoPorConcepto"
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
        Me.MainPanel.Size = New System.Drawing.Size(762, 436)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(762, 436)
        '
        'advEmpresa
        '
        Me.advEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advEmpresa.EntityName = "RHEmpresa"
        Me.advEmpresa.Location = New System.Drawing.Point(619, 189)
        Me.advEmpresa.Name = "advEmpresa"
        Me.advEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advEmpresa.Size = New System.Drawing.Size(130, 23)
        Me.advEmpresa.TabIndex = 20
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(515, 194)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 157
        Me.lblEmpresa.Text = "Empresa"
        '
        'advFormato
        '
        Me.advFormato.DisabledBackColor = System.Drawing.Color.White
        Me.advFormato.EntityName = "BdgFormato"
        Me.advFormato.Location = New System.Drawing.Point(353, 189)
        Me.advFormato.Name = "advFormato"
        Me.advFormato.SecondaryDataFields = "IDFormato"
        Me.advFormato.Size = New System.Drawing.Size(130, 23)
        Me.advFormato.TabIndex = 19
        '
        'lblFormato
        '
        Me.lblFormato.Location = New System.Drawing.Point(249, 194)
        Me.lblFormato.Name = "lblFormato"
        Me.lblFormato.Size = New System.Drawing.Size(54, 13)
        Me.lblFormato.TabIndex = 156
        Me.lblFormato.Text = "Formato"
        '
        'advCategoria
        '
        Me.advCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.advCategoria.EntityName = "BdgCategoriaVino"
        Me.advCategoria.Location = New System.Drawing.Point(95, 189)
        Me.advCategoria.Name = "advCategoria"
        Me.advCategoria.SecondaryDataFields = "IDCategoriaVino"
        Me.advCategoria.Size = New System.Drawing.Size(130, 23)
        Me.advCategoria.TabIndex = 18
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(8, 194)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblCategoria.TabIndex = 155
        Me.lblCategoria.Text = "Categoría"
        '
        'advMarca
        '
        Me.advMarca.DisabledBackColor = System.Drawing.Color.White
        Me.advMarca.EntityName = "MarcaComercial"
        Me.advMarca.Location = New System.Drawing.Point(619, 164)
        Me.advMarca.Name = "advMarca"
        Me.advMarca.SecondaryDataFields = "IDMarcaComercial"
        Me.advMarca.Size = New System.Drawing.Size(130, 23)
        Me.advMarca.TabIndex = 17
        '
        'lblMarca
        '
        Me.lblMarca.Location = New System.Drawing.Point(515, 169)
        Me.lblMarca.Name = "lblMarca"
        Me.lblMarca.Size = New System.Drawing.Size(41, 13)
        Me.lblMarca.TabIndex = 154
        Me.lblMarca.Text = "Marca"
        '
        'advColor
        '
        Me.advColor.DisabledBackColor = System.Drawing.Color.White
        Me.advColor.EntityName = "BdgColorVino"
        Me.advColor.Location = New System.Drawing.Point(353, 164)
        Me.advColor.Name = "advColor"
        Me.advColor.SecondaryDataFields = "IDColorVino"
        Me.advColor.Size = New System.Drawing.Size(130, 23)
        Me.advColor.TabIndex = 16
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(249, 169)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(67, 13)
        Me.lblColor.TabIndex = 153
        Me.lblColor.Text = "Color Vino"
        '
        'advAnada
        '
        Me.advAnada.DisabledBackColor = System.Drawing.Color.White
        Me.advAnada.EntityName = "BdgAnada"
        Me.advAnada.Location = New System.Drawing.Point(95, 164)
        Me.advAnada.Name = "advAnada"
        Me.advAnada.SecondaryDataFields = "IDAnada"
        Me.advAnada.Size = New System.Drawing.Size(130, 23)
        Me.advAnada.TabIndex = 15
        '
        'lblAnada
        '
        Me.lblAnada.Location = New System.Drawing.Point(8, 169)
        Me.lblAnada.Name = "lblAnada"
        Me.lblAnada.Size = New System.Drawing.Size(43, 13)
        Me.lblAnada.TabIndex = 152
        Me.lblAnada.Text = "Añada"
        '
        'cbxActivo
        '
        cbxActivo_DesignTimeLayout.LayoutString = resources.GetString("cbxActivo_DesignTimeLayout.LayoutString")
        Me.cbxActivo.DesignTimeLayout = cbxActivo_DesignTimeLayout
        Me.cbxActivo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxActivo.Location = New System.Drawing.Point(353, 141)
        Me.cbxActivo.Name = "cbxActivo"
        Me.cbxActivo.SelectedIndex = -1
        Me.cbxActivo.SelectedItem = Nothing
        Me.cbxActivo.Size = New System.Drawing.Size(130, 21)
        Me.cbxActivo.TabIndex = 14
        '
        'cbxEstado
        '
        cbxEstado_DesignTimeLayout.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = cbxEstado_DesignTimeLayout
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.DisplayMember = "IDEstado"
        Me.cbxEstado.EntityName = "ArticuloEstado"
        Me.cbxEstado.Location = New System.Drawing.Point(95, 141)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.SecondaryDataFields = "IDEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(130, 21)
        Me.cbxEstado.TabIndex = 13
        Me.cbxEstado.ValueMember = "IDEstado"
        '
        'lblActivo
        '
        Me.lblActivo.Location = New System.Drawing.Point(249, 145)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblActivo.TabIndex = 151
        Me.lblActivo.Text = "Activo"
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(8, 145)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 150
        Me.lblEstado.Text = "Estado"
        '
        'lblSubFamilia
        '
        Me.lblSubFamilia.Location = New System.Drawing.Point(515, 121)
        Me.lblSubFamilia.Name = "lblSubFamilia"
        Me.lblSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.lblSubFamilia.TabIndex = 147
        Me.lblSubFamilia.Text = "SubFamilia"
        '
        'lblFamilia
        '
        Me.lblFamilia.Location = New System.Drawing.Point(249, 121)
        Me.lblFamilia.Name = "lblFamilia"
        Me.lblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFamilia.TabIndex = 144
        Me.lblFamilia.Text = "Familia"
        '
        'lblTipo
        '
        Me.lblTipo.Location = New System.Drawing.Point(8, 121)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblTipo.TabIndex = 143
        Me.lblTipo.Text = "Tipo"
        '
        'advSubFamilia
        '
        Me.advSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advSubFamilia.EntityName = "SubFamilia"
        Me.advSubFamilia.Location = New System.Drawing.Point(619, 116)
        Me.advSubFamilia.Name = "advSubFamilia"
        Me.advSubFamilia.SecondaryDataFields = "IdSubFamilia"
        Me.advSubFamilia.Size = New System.Drawing.Size(130, 23)
        Me.advSubFamilia.TabIndex = 12
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(353, 116)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(130, 23)
        Me.AdvFamilia.TabIndex = 11
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(95, 116)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(130, 23)
        Me.AdvTipo.TabIndex = 10
        '
        'AdvIDArticulo
        '
        Me.AdvIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.Location = New System.Drawing.Point(95, 91)
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(130, 23)
        Me.AdvIDArticulo.TabIndex = 7
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(8, 96)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 130
        Me.lblArticulo.Text = "Artículo"
        '
        'cbxFechaCalculoHasta
        '
        Me.cbxFechaCalculoHasta.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Short
        Me.cbxFechaCalculoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaCalculoHasta.Location = New System.Drawing.Point(353, 19)
        Me.cbxFechaCalculoHasta.Name = "cbxFechaCalculoHasta"
        Me.cbxFechaCalculoHasta.Size = New System.Drawing.Size(130, 21)
        Me.cbxFechaCalculoHasta.TabIndex = 1
        '
        'cbxFechaCalculoDesde
        '
        Me.cbxFechaCalculoDesde.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Short
        Me.cbxFechaCalculoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaCalculoDesde.Location = New System.Drawing.Point(95, 19)
        Me.cbxFechaCalculoDesde.Name = "cbxFechaCalculoDesde"
        Me.cbxFechaCalculoDesde.Size = New System.Drawing.Size(130, 21)
        Me.cbxFechaCalculoDesde.TabIndex = 0
        '
        'lblFecCalcHasta
        '
        Me.lblFecCalcHasta.Location = New System.Drawing.Point(249, 23)
        Me.lblFecCalcHasta.Name = "lblFecCalcHasta"
        Me.lblFecCalcHasta.Size = New System.Drawing.Size(77, 13)
        Me.lblFecCalcHasta.TabIndex = 164
        Me.lblFecCalcHasta.Text = "F. Cálculo H."
        '
        'lblFecCalcDesde
        '
        Me.lblFecCalcDesde.Location = New System.Drawing.Point(8, 23)
        Me.lblFecCalcDesde.Name = "lblFecCalcDesde"
        Me.lblFecCalcDesde.Size = New System.Drawing.Size(78, 13)
        Me.lblFecCalcDesde.TabIndex = 163
        Me.lblFecCalcDesde.Text = "F. Cálculo D."
        '
        'cbxConceptoCoste
        '
        cbxConceptoCoste_DesignTimeLayout.LayoutString = resources.GetString("cbxConceptoCoste_DesignTimeLayout.LayoutString")
        Me.cbxConceptoCoste.DesignTimeLayout = cbxConceptoCoste_DesignTimeLayout
        Me.cbxConceptoCoste.DisabledBackColor = System.Drawing.Color.White
        Me.cbxConceptoCoste.Location = New System.Drawing.Point(619, 19)
        Me.cbxConceptoCoste.Name = "cbxConceptoCoste"
        Me.cbxConceptoCoste.SelectedIndex = -1
        Me.cbxConceptoCoste.SelectedItem = Nothing
        Me.cbxConceptoCoste.Size = New System.Drawing.Size(130, 21)
        Me.cbxConceptoCoste.TabIndex = 2
        '
        'LblConceptoCoste
        '
        Me.LblConceptoCoste.Location = New System.Drawing.Point(515, 23)
        Me.LblConceptoCoste.Name = "LblConceptoCoste"
        Me.LblConceptoCoste.Size = New System.Drawing.Size(98, 13)
        Me.LblConceptoCoste.TabIndex = 207
        Me.LblConceptoCoste.Text = "Concepto Coste"
        '
        'CmbTipoDeposito
        '
        CmbTipoDeposito_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoDeposito_DesignTimeLayout.LayoutString")
        Me.CmbTipoDeposito.DesignTimeLayout = CmbTipoDeposito_DesignTimeLayout
        Me.CmbTipoDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoDeposito.Location = New System.Drawing.Point(619, 43)
        Me.CmbTipoDeposito.Name = "CmbTipoDeposito"
        Me.CmbTipoDeposito.SelectedIndex = -1
        Me.CmbTipoDeposito.SelectedItem = Nothing
        Me.CmbTipoDeposito.Size = New System.Drawing.Size(130, 21)
        Me.CmbTipoDeposito.TabIndex = 5
        '
        'CmbNave
        '
        CmbNave_DesignTimeLayout.LayoutString = resources.GetString("CmbNave_DesignTimeLayout.LayoutString")
        Me.CmbNave.DesignTimeLayout = CmbNave_DesignTimeLayout
        Me.CmbNave.DisabledBackColor = System.Drawing.Color.White
        Me.CmbNave.EntityName = "BdgNave"
        Me.CmbNave.Location = New System.Drawing.Point(95, 67)
        Me.CmbNave.Name = "CmbNave"
        Me.CmbNave.SelectedIndex = -1
        Me.CmbNave.SelectedItem = Nothing
        Me.CmbNave.Size = New System.Drawing.Size(130, 21)
        Me.CmbNave.TabIndex = 6
        '
        'CmbDepositoHasta
        '
        CmbDepositoHasta_DesignTimeLayout.LayoutString = resources.GetString("CmbDepositoHasta_DesignTimeLayout.LayoutString")
        Me.CmbDepositoHasta.DesignTimeLayout = CmbDepositoHasta_DesignTimeLayout
        Me.CmbDepositoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.CmbDepositoHasta.EntityName = "BdgDeposito"
        Me.CmbDepositoHasta.Location = New System.Drawing.Point(353, 43)
        Me.CmbDepositoHasta.Name = "CmbDepositoHasta"
        Me.CmbDepositoHasta.SelectedIndex = -1
        Me.CmbDepositoHasta.SelectedItem = Nothing
        Me.CmbDepositoHasta.Size = New System.Drawing.Size(130, 21)
        Me.CmbDepositoHasta.TabIndex = 4
        '
        'CmbDepositoDesde
        '
        CmbDepositoDesde_DesignTimeLayout.LayoutString = resources.GetString("CmbDepositoDesde_DesignTimeLayout.LayoutString")
        Me.CmbDepositoDesde.DesignTimeLayout = CmbDepositoDesde_DesignTimeLayout
        Me.CmbDepositoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.CmbDepositoDesde.EntityName = "BdgDeposito"
        Me.CmbDepositoDesde.Location = New System.Drawing.Point(95, 43)
        Me.CmbDepositoDesde.Name = "CmbDepositoDesde"
        Me.CmbDepositoDesde.SelectedIndex = -1
        Me.CmbDepositoDesde.SelectedItem = Nothing
        Me.CmbDepositoDesde.Size = New System.Drawing.Size(130, 21)
        Me.CmbDepositoDesde.TabIndex = 3
        '
        'LblNave
        '
        Me.LblNave.Location = New System.Drawing.Point(8, 70)
        Me.LblNave.Name = "LblNave"
        Me.LblNave.Size = New System.Drawing.Size(36, 13)
        Me.LblNave.TabIndex = 219
        Me.LblNave.Text = "Nave"
        '
        'LblDepositoHasta
        '
        Me.LblDepositoHasta.Location = New System.Drawing.Point(249, 47)
        Me.LblDepositoHasta.Name = "LblDepositoHasta"
        Me.LblDepositoHasta.Size = New System.Drawing.Size(79, 13)
        Me.LblDepositoHasta.TabIndex = 218
        Me.LblDepositoHasta.Text = "Depósito <="
        '
        'LblTipoDeposito
        '
        Me.LblTipoDeposito.Location = New System.Drawing.Point(515, 47)
        Me.LblTipoDeposito.Name = "LblTipoDeposito"
        Me.LblTipoDeposito.Size = New System.Drawing.Size(85, 13)
        Me.LblTipoDeposito.TabIndex = 217
        Me.LblTipoDeposito.Text = "Tipo Depósito"
        '
        'LblDepositoDesde
        '
        Me.LblDepositoDesde.Location = New System.Drawing.Point(8, 47)
        Me.LblDepositoDesde.Name = "LblDepositoDesde"
        Me.LblDepositoDesde.Size = New System.Drawing.Size(79, 13)
        Me.LblDepositoDesde.TabIndex = 216
        Me.LblDepositoDesde.Text = "Depósito >="
        '
        'lblIDAlmacen
        '
        Me.lblIDAlmacen.Location = New System.Drawing.Point(515, 96)
        Me.lblIDAlmacen.Name = "lblIDAlmacen"
        Me.lblIDAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.lblIDAlmacen.TabIndex = 223
        Me.lblIDAlmacen.Text = "Almacén"
        '
        'advIDAlmacen
        '
        Me.advIDAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.advIDAlmacen.EntityName = "Almacen"
        Me.advIDAlmacen.Location = New System.Drawing.Point(619, 91)
        Me.advIDAlmacen.Name = "advIDAlmacen"
        Me.advIDAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.advIDAlmacen.Size = New System.Drawing.Size(130, 23)
        Me.advIDAlmacen.TabIndex = 9
        '
        'txtLote
        '
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Location = New System.Drawing.Point(353, 92)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(130, 21)
        Me.txtLote.TabIndex = 8
        '
        'LblLote
        '
        Me.LblLote.Location = New System.Drawing.Point(249, 96)
        Me.LblLote.Name = "LblLote"
        Me.LblLote.Size = New System.Drawing.Size(31, 13)
        Me.LblLote.TabIndex = 221
        Me.LblLote.Text = "Lote"
        '
        'BdgCIHistoricoCosteArticuloVinoPorConcepto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(770, 524)
        Me.EntityName = "BdgHistoricoCosteArticuloVino"
        Me.KeyField = "IDCosteArticuloVino"
        Me.Name = "BdgCIHistoricoCosteArticuloVinoPorConcepto"
        Me.ViewName = "frmBdgCIHistoricoCosteArticuloVinoPorConcepto"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxConceptoCoste, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoDeposito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbNave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbDepositoHasta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbDepositoDesde, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents advEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advFormato As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFormato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCategoria As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCategoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advMarca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblMarca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advColor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblColor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advAnada As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAnada As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxActivo As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblActivo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaCalculoHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaCalculoDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFecCalcHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFecCalcDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxConceptoCoste As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblConceptoCoste As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTipoDeposito As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbNave As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbDepositoHasta As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbDepositoDesde As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblNave As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDepositoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipoDeposito As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDepositoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblLote As Cyrinex.Expertis.Engine.UI.Label
End Class
