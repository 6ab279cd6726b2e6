<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FilterCriteriaDiagrama
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblIDTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDSubfamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDSubfamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDEstadoVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDEstadoVino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDDeposito As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTipoDep As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents advIDDeposito As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDBarrica As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents tabFiltros As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents UiTabPageGeneral As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents lblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents UiTabPageCaracteristicas As Janus.Windows.UI.Tab.UITabPage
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
    Friend WithEvents advIDBarrica As Cyrinex.Expertis.Engine.UI.AdvSearch

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim cbxTipoDep_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FilterCriteriaDiagrama))
        Dim cbxActivo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblIDBarrica = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDBarrica = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIDDeposito = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxTipoDep = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.advIDDeposito = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDEstadoVino = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDEstadoVino = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDTipo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIDFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIDSubfamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDSubfamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.advIDFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.advIDTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.tabFiltros = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.UiTabPageGeneral = New Janus.Windows.UI.Tab.UITabPage()
        Me.lblLote = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.UiTabPageCaracteristicas = New Janus.Windows.UI.Tab.UITabPage()
        Me.advEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advFormato = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFormato = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advCategoria = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblCategoria = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advMarca = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblMarca = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advColor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblColor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advAnada = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblAnada = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxActivo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblActivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FraCriterios.SuspendLayout()
        CType(Me.cbxTipoDep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabFiltros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFiltros.SuspendLayout()
        Me.UiTabPageGeneral.SuspendLayout()
        Me.UiTabPageCaracteristicas.SuspendLayout()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FraCriterios
        '
        Me.FraCriterios.Controls.Add(Me.tabFiltros)
        Me.FraCriterios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraCriterios.Location = New System.Drawing.Point(0, 0)
        Me.FraCriterios.Name = "FraCriterios"
        Me.FraCriterios.Size = New System.Drawing.Size(772, 128)
        Me.FraCriterios.TabIndex = 12
        Me.FraCriterios.TabStop = False
        Me.FraCriterios.Text = "Criterios de Selección"
        '
        'lblIDBarrica
        '
        Me.lblIDBarrica.Location = New System.Drawing.Point(517, 13)
        Me.lblIDBarrica.Name = "lblIDBarrica"
        Me.lblIDBarrica.Size = New System.Drawing.Size(48, 13)
        Me.lblIDBarrica.TabIndex = 78
        Me.lblIDBarrica.Text = "Barrica"
        '
        'advIDBarrica
        '
        Me.advIDBarrica.DisabledBackColor = System.Drawing.Color.White
        Me.advIDBarrica.EntityName = "BdgBarrica"
        Me.advIDBarrica.Location = New System.Drawing.Point(621, 8)
        Me.advIDBarrica.Name = "advIDBarrica"
        Me.advIDBarrica.SecondaryDataFields = "IDBarrica"
        Me.advIDBarrica.Size = New System.Drawing.Size(130, 23)
        Me.advIDBarrica.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(251, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "Tipo Depósito"
        '
        'lblIDDeposito
        '
        Me.lblIDDeposito.Location = New System.Drawing.Point(10, 13)
        Me.lblIDDeposito.Name = "lblIDDeposito"
        Me.lblIDDeposito.Size = New System.Drawing.Size(57, 13)
        Me.lblIDDeposito.TabIndex = 54
        Me.lblIDDeposito.Text = "Depósito"
        '
        'cbxTipoDep
        '
        cbxTipoDep_DesignTimeLayout.LayoutString = resources.GetString("cbxTipoDep_DesignTimeLayout.LayoutString")
        Me.cbxTipoDep.DesignTimeLayout = cbxTipoDep_DesignTimeLayout
        Me.cbxTipoDep.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoDep.Location = New System.Drawing.Point(355, 9)
        Me.cbxTipoDep.Name = "cbxTipoDep"
        Me.cbxTipoDep.SelectedIndex = -1
        Me.cbxTipoDep.SelectedItem = Nothing
        Me.cbxTipoDep.Size = New System.Drawing.Size(130, 21)
        Me.cbxTipoDep.TabIndex = 1
        '
        'advIDDeposito
        '
        Me.advIDDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.advIDDeposito.EntityName = "BdgDeposito"
        Me.advIDDeposito.Location = New System.Drawing.Point(97, 8)
        Me.advIDDeposito.Name = "advIDDeposito"
        Me.advIDDeposito.SecondaryDataFields = "IdDeposito"
        Me.advIDDeposito.Size = New System.Drawing.Size(130, 23)
        Me.advIDDeposito.TabIndex = 0
        '
        'lblIDEstadoVino
        '
        Me.lblIDEstadoVino.Location = New System.Drawing.Point(517, 37)
        Me.lblIDEstadoVino.Name = "lblIDEstadoVino"
        Me.lblIDEstadoVino.Size = New System.Drawing.Size(74, 13)
        Me.lblIDEstadoVino.TabIndex = 51
        Me.lblIDEstadoVino.Text = "Estado Vino"
        '
        'advIDEstadoVino
        '
        Me.advIDEstadoVino.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEstadoVino.EntityName = "bdgEstadoVino"
        Me.advIDEstadoVino.Location = New System.Drawing.Point(621, 33)
        Me.advIDEstadoVino.Name = "advIDEstadoVino"
        Me.advIDEstadoVino.SecondaryDataFields = "IdEstadoVino"
        Me.advIDEstadoVino.Size = New System.Drawing.Size(130, 23)
        Me.advIDEstadoVino.TabIndex = 5
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(10, 37)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 49
        Me.lblArticulo.Text = "Artículo"
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(97, 33)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(130, 23)
        Me.AdvArticulo.TabIndex = 3
        '
        'lblIDTipo
        '
        Me.lblIDTipo.Location = New System.Drawing.Point(10, 62)
        Me.lblIDTipo.Name = "lblIDTipo"
        Me.lblIDTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblIDTipo.TabIndex = 45
        Me.lblIDTipo.Text = "Tipo"
        '
        'lblIDFamilia
        '
        Me.lblIDFamilia.Location = New System.Drawing.Point(251, 61)
        Me.lblIDFamilia.Name = "lblIDFamilia"
        Me.lblIDFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblIDFamilia.TabIndex = 46
        Me.lblIDFamilia.Text = "Familia"
        '
        'lblIDSubfamilia
        '
        Me.lblIDSubfamilia.Location = New System.Drawing.Point(517, 62)
        Me.lblIDSubfamilia.Name = "lblIDSubfamilia"
        Me.lblIDSubfamilia.Size = New System.Drawing.Size(67, 13)
        Me.lblIDSubfamilia.TabIndex = 47
        Me.lblIDSubfamilia.Text = "Subfamilia"
        '
        'advIDSubfamilia
        '
        Me.advIDSubfamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDSubfamilia.EntityName = "Subfamilia"
        Me.advIDSubfamilia.Location = New System.Drawing.Point(621, 58)
        Me.advIDSubfamilia.Name = "advIDSubfamilia"
        Me.advIDSubfamilia.SecondaryDataFields = "IDSubfamilia"
        Me.advIDSubfamilia.Size = New System.Drawing.Size(130, 23)
        Me.advIDSubfamilia.TabIndex = 8
        '
        'advIDFamilia
        '
        Me.advIDFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFamilia.EntityName = "Familia"
        Me.advIDFamilia.Location = New System.Drawing.Point(355, 57)
        Me.advIDFamilia.Name = "advIDFamilia"
        Me.advIDFamilia.SecondaryDataFields = "IDFamilia"
        Me.advIDFamilia.Size = New System.Drawing.Size(130, 23)
        Me.advIDFamilia.TabIndex = 7
        '
        'advIDTipo
        '
        Me.advIDTipo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipo.EntityName = "TipoArticulo"
        Me.advIDTipo.Location = New System.Drawing.Point(97, 58)
        Me.advIDTipo.Name = "advIDTipo"
        Me.advIDTipo.SecondaryDataFields = "IDTipo"
        Me.advIDTipo.Size = New System.Drawing.Size(130, 23)
        Me.advIDTipo.TabIndex = 6
        '
        'tabFiltros
        '
        Me.tabFiltros.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.tabFiltros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabFiltros.Location = New System.Drawing.Point(3, 17)
        Me.tabFiltros.Name = "tabFiltros"
        Me.tabFiltros.Size = New System.Drawing.Size(766, 108)
        Me.tabFiltros.TabIndex = 79
        Me.tabFiltros.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPageGeneral, Me.UiTabPageCaracteristicas})
        Me.tabFiltros.UseThemes = True
        '
        'UiTabPageGeneral
        '
        Me.UiTabPageGeneral.Controls.Add(Me.lblLote)
        Me.UiTabPageGeneral.Controls.Add(Me.txtLote)
        Me.UiTabPageGeneral.Controls.Add(Me.AdvArticulo)
        Me.UiTabPageGeneral.Controls.Add(Me.lblIDBarrica)
        Me.UiTabPageGeneral.Controls.Add(Me.advIDTipo)
        Me.UiTabPageGeneral.Controls.Add(Me.advIDBarrica)
        Me.UiTabPageGeneral.Controls.Add(Me.advIDFamilia)
        Me.UiTabPageGeneral.Controls.Add(Me.Label4)
        Me.UiTabPageGeneral.Controls.Add(Me.advIDSubfamilia)
        Me.UiTabPageGeneral.Controls.Add(Me.lblIDDeposito)
        Me.UiTabPageGeneral.Controls.Add(Me.lblIDSubfamilia)
        Me.UiTabPageGeneral.Controls.Add(Me.cbxTipoDep)
        Me.UiTabPageGeneral.Controls.Add(Me.lblIDFamilia)
        Me.UiTabPageGeneral.Controls.Add(Me.advIDDeposito)
        Me.UiTabPageGeneral.Controls.Add(Me.lblIDTipo)
        Me.UiTabPageGeneral.Controls.Add(Me.lblIDEstadoVino)
        Me.UiTabPageGeneral.Controls.Add(Me.lblArticulo)
        Me.UiTabPageGeneral.Controls.Add(Me.advIDEstadoVino)
        Me.UiTabPageGeneral.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageGeneral.Name = "UiTabPageGeneral"
        Me.UiTabPageGeneral.Size = New System.Drawing.Size(764, 86)
        Me.UiTabPageGeneral.TabStop = True
        Me.UiTabPageGeneral.Text = "General"
        '
        'lblLote
        '
        Me.lblLote.Location = New System.Drawing.Point(251, 38)
        Me.lblLote.Name = "lblLote"
        Me.lblLote.Size = New System.Drawing.Size(31, 13)
        Me.lblLote.TabIndex = 92
        Me.lblLote.Text = "Lote"
        '
        'txtLote
        '
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Location = New System.Drawing.Point(355, 34)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(130, 21)
        Me.txtLote.TabIndex = 4
        '
        'UiTabPageCaracteristicas
        '
        Me.UiTabPageCaracteristicas.Controls.Add(Me.advEmpresa)
        Me.UiTabPageCaracteristicas.Controls.Add(Me.lblEmpresa)
        Me.UiTabPageCaracteristicas.Controls.Add(Me.advFormato)
        Me.UiTabPageCaracteristicas.Controls.Add(Me.lblFormato)
        Me.UiTabPageCaracteristicas.Controls.Add(Me.advCategoria)
        Me.UiTabPageCaracteristicas.Controls.Add(Me.lblCategoria)
        Me.UiTabPageCaracteristicas.Controls.Add(Me.advMarca)
        Me.UiTabPageCaracteristicas.Controls.Add(Me.lblMarca)
        Me.UiTabPageCaracteristicas.Controls.Add(Me.advColor)
        Me.UiTabPageCaracteristicas.Controls.Add(Me.lblColor)
        Me.UiTabPageCaracteristicas.Controls.Add(Me.advAnada)
        Me.UiTabPageCaracteristicas.Controls.Add(Me.lblAnada)
        Me.UiTabPageCaracteristicas.Controls.Add(Me.cbxActivo)
        Me.UiTabPageCaracteristicas.Controls.Add(Me.cbxEstado)
        Me.UiTabPageCaracteristicas.Controls.Add(Me.lblActivo)
        Me.UiTabPageCaracteristicas.Controls.Add(Me.lblEstado)
        Me.UiTabPageCaracteristicas.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageCaracteristicas.Name = "UiTabPageCaracteristicas"
        Me.UiTabPageCaracteristicas.Size = New System.Drawing.Size(764, 86)
        Me.UiTabPageCaracteristicas.TabStop = True
        Me.UiTabPageCaracteristicas.Text = "Características"
        '
        'advEmpresa
        '
        Me.advEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advEmpresa.EntityName = "RHEmpresa"
        Me.advEmpresa.Location = New System.Drawing.Point(621, 58)
        Me.advEmpresa.Name = "advEmpresa"
        Me.advEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advEmpresa.Size = New System.Drawing.Size(130, 23)
        Me.advEmpresa.TabIndex = 137
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(517, 63)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 145
        Me.lblEmpresa.Text = "Empresa"
        '
        'advFormato
        '
        Me.advFormato.DisabledBackColor = System.Drawing.Color.White
        Me.advFormato.EntityName = "BdgFormato"
        Me.advFormato.Location = New System.Drawing.Point(355, 58)
        Me.advFormato.Name = "advFormato"
        Me.advFormato.PrimaryDataFields = "IDFormato"
        Me.advFormato.SecondaryDataFields = "IDFormato"
        Me.advFormato.Size = New System.Drawing.Size(130, 23)
        Me.advFormato.TabIndex = 136
        '
        'lblFormato
        '
        Me.lblFormato.Location = New System.Drawing.Point(251, 64)
        Me.lblFormato.Name = "lblFormato"
        Me.lblFormato.Size = New System.Drawing.Size(54, 13)
        Me.lblFormato.TabIndex = 144
        Me.lblFormato.Text = "Formato"
        '
        'advCategoria
        '
        Me.advCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.advCategoria.EntityName = "BdgCategoriaVino"
        Me.advCategoria.Location = New System.Drawing.Point(97, 58)
        Me.advCategoria.Name = "advCategoria"
        Me.advCategoria.PrimaryDataFields = "IDCategoriaVino"
        Me.advCategoria.SecondaryDataFields = "IDCategoriaVino"
        Me.advCategoria.Size = New System.Drawing.Size(130, 23)
        Me.advCategoria.TabIndex = 135
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(10, 64)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblCategoria.TabIndex = 143
        Me.lblCategoria.Text = "Categoría"
        '
        'advMarca
        '
        Me.advMarca.DisabledBackColor = System.Drawing.Color.White
        Me.advMarca.EntityName = "MarcaComercial"
        Me.advMarca.Location = New System.Drawing.Point(621, 33)
        Me.advMarca.Name = "advMarca"
        Me.advMarca.PrimaryDataFields = "IDMarcaComercial"
        Me.advMarca.SecondaryDataFields = "IDMarcaComercial"
        Me.advMarca.Size = New System.Drawing.Size(130, 23)
        Me.advMarca.TabIndex = 134
        '
        'lblMarca
        '
        Me.lblMarca.Location = New System.Drawing.Point(517, 38)
        Me.lblMarca.Name = "lblMarca"
        Me.lblMarca.Size = New System.Drawing.Size(41, 13)
        Me.lblMarca.TabIndex = 142
        Me.lblMarca.Text = "Marca"
        '
        'advColor
        '
        Me.advColor.DisabledBackColor = System.Drawing.Color.White
        Me.advColor.EntityName = "BdgColorVino"
        Me.advColor.Location = New System.Drawing.Point(355, 33)
        Me.advColor.Name = "advColor"
        Me.advColor.PrimaryDataFields = "IDColorVino"
        Me.advColor.SecondaryDataFields = "IDColorVino"
        Me.advColor.Size = New System.Drawing.Size(130, 23)
        Me.advColor.TabIndex = 133
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(251, 38)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(67, 13)
        Me.lblColor.TabIndex = 141
        Me.lblColor.Text = "Color Vino"
        '
        'advAnada
        '
        Me.advAnada.DisabledBackColor = System.Drawing.Color.White
        Me.advAnada.EntityName = "BdgAnada"
        Me.advAnada.Location = New System.Drawing.Point(97, 33)
        Me.advAnada.Name = "advAnada"
        Me.advAnada.PrimaryDataFields = "IDAnada"
        Me.advAnada.SecondaryDataFields = "IDAnada"
        Me.advAnada.Size = New System.Drawing.Size(130, 23)
        Me.advAnada.TabIndex = 132
        '
        'lblAnada
        '
        Me.lblAnada.Location = New System.Drawing.Point(10, 38)
        Me.lblAnada.Name = "lblAnada"
        Me.lblAnada.Size = New System.Drawing.Size(43, 13)
        Me.lblAnada.TabIndex = 140
        Me.lblAnada.Text = "Añada"
        '
        'cbxActivo
        '
        cbxActivo_DesignTimeLayout.LayoutString = resources.GetString("cbxActivo_DesignTimeLayout.LayoutString")
        Me.cbxActivo.DesignTimeLayout = cbxActivo_DesignTimeLayout
        Me.cbxActivo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxActivo.Location = New System.Drawing.Point(355, 10)
        Me.cbxActivo.Name = "cbxActivo"
        Me.cbxActivo.SelectedIndex = -1
        Me.cbxActivo.SelectedItem = Nothing
        Me.cbxActivo.Size = New System.Drawing.Size(130, 21)
        Me.cbxActivo.TabIndex = 131
        '
        'cbxEstado
        '
        cbxEstado_DesignTimeLayout.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = cbxEstado_DesignTimeLayout
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.DisplayMember = "IDEstado"
        Me.cbxEstado.EntityName = "ArticuloEstado"
        Me.cbxEstado.Location = New System.Drawing.Point(97, 10)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.PrimaryDataFields = "IDEstado"
        Me.cbxEstado.SecondaryDataFields = "IDEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(130, 21)
        Me.cbxEstado.TabIndex = 130
        Me.cbxEstado.ValueMember = "IDEstado"
        Me.cbxEstado.ViewName = "tbMaestroArticuloEstado"
        '
        'lblActivo
        '
        Me.lblActivo.Location = New System.Drawing.Point(251, 14)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblActivo.TabIndex = 139
        Me.lblActivo.Text = "Activo"
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(10, 14)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 138
        Me.lblEstado.Text = "Estado"
        '
        'FilterCriteriaDiagrama
        '
        Me.Controls.Add(Me.FraCriterios)
        Me.Name = "FilterCriteriaDiagrama"
        Me.Size = New System.Drawing.Size(772, 128)
        Me.FraCriterios.ResumeLayout(False)
        CType(Me.cbxTipoDep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabFiltros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFiltros.ResumeLayout(False)
        Me.UiTabPageGeneral.ResumeLayout(False)
        Me.UiTabPageGeneral.PerformLayout()
        Me.UiTabPageCaracteristicas.ResumeLayout(False)
        Me.UiTabPageCaracteristicas.PerformLayout()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
