Partial Public Class EAVDetallada
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents FwILote As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwILote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwIIDTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwIIDTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwIIdObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwIIdObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwIFacturable As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFwIFacturable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwITipoAlbaran As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwITipoAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiFacturaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiFacturaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiArticuloDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiArticuloDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiDescArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiArticuloHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiArticuloHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PicTotales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblFwiTotalCantidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiTotalImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiTotalImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiTotalCantidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEmpresaGrupo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbEmpresaGrupo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fwiAlbaranDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblGrupoCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advsGrupoCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiAlbaranHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_Layout_0 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim FwIFacturable_Layout_0 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEmpresaGrupo_Layout_0 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EAVDetallada))
        Me.FwILote = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwILote = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIIDTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwIIDTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIIdObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwIIdObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIFacturable = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFwIFacturable = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwITipoAlbaran = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwITipoAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAlbaranDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFacturaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAlbaranHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFacturaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiArticuloDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiArticuloDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiDescArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiArticuloHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiArticuloHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.PicTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblFwiTotalCantidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiTotalImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiTotalImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FwiTotalCantidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiMonedaB = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblGrupoCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.advsGrupoCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.FwIFacturable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PicTotales.suspendlayout()
        CType(Me.cmbEmpresaGrupo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblGrupoCliente)
        Me.FilterPanel.Controls.Add(Me.advsGrupoCliente)
        Me.FilterPanel.Controls.Add(Me.cmbEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaB)
        Me.FilterPanel.Controls.Add(Me.lblFwiFamilia)
        Me.FilterPanel.Controls.Add(Me.lblFwILote)
        Me.FilterPanel.Controls.Add(Me.lblFwIIDTrabajo)
        Me.FilterPanel.Controls.Add(Me.lblFwIIdObra)
        Me.FilterPanel.Controls.Add(Me.lblFwIFacturable)
        Me.FilterPanel.Controls.Add(Me.lblFwITipoAlbaran)
        Me.FilterPanel.Controls.Add(Me.lblfwiFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiTipo)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticuloDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiCliente)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticuloHasta)
        Me.FilterPanel.Controls.Add(Me.FwILote)
        Me.FilterPanel.Controls.Add(Me.FwIIDTrabajo)
        Me.FilterPanel.Controls.Add(Me.FwIIdObra)
        Me.FilterPanel.Controls.Add(Me.FwIFacturable)
        Me.FilterPanel.Controls.Add(Me.FwITipoAlbaran)
        Me.FilterPanel.Controls.Add(Me.fwiAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.fwiAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.fwiTipo)
        Me.FilterPanel.Controls.Add(Me.fwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.fwiArticuloDesde)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaA)
        Me.FilterPanel.Controls.Add(Me.fwiDescArticulo)
        Me.FilterPanel.Controls.Add(Me.FwiFamilia)
        Me.FilterPanel.Controls.Add(Me.fwiCliente)
        Me.FilterPanel.Controls.Add(Me.fwiArticuloHasta)
        Me.FilterPanel.Controls.Add(Me.lblEmpresaGrupo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 317)
        Me.FilterPanel.Size = New System.Drawing.Size(864, 152)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.Panel1)
        Me.CIMntoGridPanel.Controls.Add(Me.PicTotales)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(864, 317)
        '
        'Grid
        '
        Grid_Layout_0.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_Layout_0
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "FacturaVentaLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(864, 285)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VFrmEstadisticaAVDetalladaA"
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
        Me.MainPanel.Size = New System.Drawing.Size(864, 469)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(864, 469)
        '
        'FwILote
        '
        Me.FwILote.DisabledBackColor = System.Drawing.Color.White
        Me.FwILote.EntityName = "ArticuloNSerie"
        Me.FwILote.Location = New System.Drawing.Point(344, 24)
        Me.FwILote.Name = "FwILote"
        Me.FwILote.PrimaryDataFields = "NSerie"
        Me.FwILote.SecondaryDataFields = "NSerie"
        Me.FwILote.Size = New System.Drawing.Size(100, 23)
        Me.FwILote.TabIndex = 5
        Me.FwILote.ViewName = "tbArticuloNSerie"
        '
        'lblFwILote
        '
        Me.lblFwILote.Location = New System.Drawing.Point(240, 24)
        Me.lblFwILote.Name = "lblFwILote"
        Me.lblFwILote.Size = New System.Drawing.Size(51, 13)
        Me.lblFwILote.TabIndex = 0
        Me.lblFwILote.Text = "NºSerie"
        '
        'FwIIDTrabajo
        '
        Me.FwIIDTrabajo.DisabledBackColor = System.Drawing.Color.White
        Me.FwIIDTrabajo.DisplayField = "CodTrabajo"
        Me.FwIIDTrabajo.EntityName = "ObraTrabajo"
        Me.FwIIDTrabajo.Location = New System.Drawing.Point(757, 48)
        Me.FwIIDTrabajo.Name = "FwIIDTrabajo"
        Me.FwIIDTrabajo.PrimaryDataFields = "IDTrabajo"
        Me.FwIIDTrabajo.SecondaryDataFields = "IDTrabajo"
        Me.FwIIDTrabajo.Size = New System.Drawing.Size(100, 23)
        Me.FwIIDTrabajo.TabIndex = 16
        Me.FwIIDTrabajo.ViewName = "tbObraTrabajo"
        '
        'lblFwIIDTrabajo
        '
        Me.lblFwIIDTrabajo.Location = New System.Drawing.Point(670, 48)
        Me.lblFwIIDTrabajo.Name = "lblFwIIDTrabajo"
        Me.lblFwIIDTrabajo.Size = New System.Drawing.Size(50, 13)
        Me.lblFwIIDTrabajo.TabIndex = 22
        Me.lblFwIIDTrabajo.Text = "Trabajo"
        '
        'FwIIdObra
        '
        Me.FwIIdObra.DisabledBackColor = System.Drawing.Color.White
        Me.FwIIdObra.DisplayField = "NObra"
        Me.FwIIdObra.EntityName = "ObraCabecera"
        Me.FwIIdObra.Location = New System.Drawing.Point(757, 24)
        Me.FwIIdObra.Name = "FwIIdObra"
        Me.FwIIdObra.SecondaryDataFields = "IDObra"
        Me.FwIIdObra.Size = New System.Drawing.Size(100, 23)
        Me.FwIIdObra.TabIndex = 15
        Me.FwIIdObra.ViewName = "tbObraCabecera"
        '
        'lblFwIIdObra
        '
        Me.lblFwIIdObra.Location = New System.Drawing.Point(670, 24)
        Me.lblFwIIdObra.Name = "lblFwIIdObra"
        Me.lblFwIIdObra.Size = New System.Drawing.Size(35, 13)
        Me.lblFwIIdObra.TabIndex = 24
        Me.lblFwIIdObra.Text = "Obra"
        '
        'FwIFacturable
        '
        Me.FwIFacturable.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        FwIFacturable_Layout_0.LayoutString = resources.GetString("FwIFacturable_DesignTimeLayout.LayoutString")
        Me.FwIFacturable.DesignTimeLayout = FwIFacturable_Layout_0
        Me.FwIFacturable.DisabledBackColor = System.Drawing.Color.White
        Me.FwIFacturable.DisplayMember = "Text"
        Me.FwIFacturable.Location = New System.Drawing.Point(560, 96)
        Me.FwIFacturable.Name = "FwIFacturable"
        Me.FwIFacturable.SelectedIndex = -1
        Me.FwIFacturable.SelectedItem = Nothing
        Me.FwIFacturable.Size = New System.Drawing.Size(104, 21)
        Me.FwIFacturable.TabIndex = 13
        Me.FwIFacturable.ValueMember = "Value"
        '
        'lblFwIFacturable
        '
        Me.lblFwIFacturable.Location = New System.Drawing.Point(464, 96)
        Me.lblFwIFacturable.Name = "lblFwIFacturable"
        Me.lblFwIFacturable.Size = New System.Drawing.Size(65, 13)
        Me.lblFwIFacturable.TabIndex = 26
        Me.lblFwIFacturable.Text = "Facturable"
        '
        'FwITipoAlbaran
        '
        Me.FwITipoAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.FwITipoAlbaran.EntityName = "TipoAlbaran"
        Me.FwITipoAlbaran.Location = New System.Drawing.Point(560, 72)
        Me.FwITipoAlbaran.Name = "FwITipoAlbaran"
        Me.FwITipoAlbaran.PrimaryDataFields = "IDTipoAlbaran"
        Me.FwITipoAlbaran.SecondaryDataFields = "IDTipoAlbaran"
        Me.FwITipoAlbaran.Size = New System.Drawing.Size(104, 23)
        Me.FwITipoAlbaran.TabIndex = 12
        Me.FwITipoAlbaran.ViewName = "tbMaestroTipoAlbaran"
        '
        'lblFwITipoAlbaran
        '
        Me.lblFwITipoAlbaran.Location = New System.Drawing.Point(464, 72)
        Me.lblFwITipoAlbaran.Name = "lblFwITipoAlbaran"
        Me.lblFwITipoAlbaran.Size = New System.Drawing.Size(79, 13)
        Me.lblFwITipoAlbaran.TabIndex = 27
        Me.lblFwITipoAlbaran.Text = "Tipo Albaran"
        '
        'fwiAlbaranDesde
        '
        Me.fwiAlbaranDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAlbaranDesde.DisplayField = "NAlbaran"
        Me.fwiAlbaranDesde.EntityName = "AlbaranVentaCabecera"
        Me.fwiAlbaranDesde.Location = New System.Drawing.Point(560, 24)
        Me.fwiAlbaranDesde.Name = "fwiAlbaranDesde"
        Me.fwiAlbaranDesde.PrimaryDataFields = "NAlbaran"
        Me.fwiAlbaranDesde.SecondaryDataFields = "NAlbaran"
        Me.fwiAlbaranDesde.Size = New System.Drawing.Size(104, 23)
        Me.fwiAlbaranDesde.TabIndex = 10
        Me.fwiAlbaranDesde.ViewName = "tbAlbaranVentaCabecera"
        '
        'lblfwiFacturaDesde
        '
        Me.lblfwiFacturaDesde.Location = New System.Drawing.Point(464, 24)
        Me.lblfwiFacturaDesde.Name = "lblfwiFacturaDesde"
        Me.lblfwiFacturaDesde.Size = New System.Drawing.Size(91, 13)
        Me.lblfwiFacturaDesde.TabIndex = 29
        Me.lblfwiFacturaDesde.Text = "Albarán Desde"
        '
        'fwiAlbaranHasta
        '
        Me.fwiAlbaranHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAlbaranHasta.DisplayField = "NAlbaran"
        Me.fwiAlbaranHasta.EntityName = "AlbaranVentaCabecera"
        Me.fwiAlbaranHasta.Location = New System.Drawing.Point(560, 48)
        Me.fwiAlbaranHasta.Name = "fwiAlbaranHasta"
        Me.fwiAlbaranHasta.PrimaryDataFields = "NAlbaran"
        Me.fwiAlbaranHasta.SecondaryDataFields = "NAlbaran"
        Me.fwiAlbaranHasta.Size = New System.Drawing.Size(104, 23)
        Me.fwiAlbaranHasta.TabIndex = 11
        Me.fwiAlbaranHasta.ViewName = "tbAlbaranVentaCabecera"
        '
        'lblfwiFacturaHasta
        '
        Me.lblfwiFacturaHasta.Location = New System.Drawing.Point(464, 48)
        Me.lblfwiFacturaHasta.Name = "lblfwiFacturaHasta"
        Me.lblfwiFacturaHasta.Size = New System.Drawing.Size(87, 13)
        Me.lblfwiFacturaHasta.TabIndex = 31
        Me.lblfwiFacturaHasta.Text = "Albarán Hasta"
        '
        'fwiTipo
        '
        Me.fwiTipo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTipo.EntityName = "TipoArticulo"
        Me.fwiTipo.Location = New System.Drawing.Point(120, 120)
        Me.fwiTipo.Name = "fwiTipo"
        Me.fwiTipo.PrimaryDataFields = "IDTipo"
        Me.fwiTipo.SecondaryDataFields = "IDTipo"
        Me.fwiTipo.Size = New System.Drawing.Size(100, 23)
        Me.fwiTipo.TabIndex = 4
        Me.fwiTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'lblfwiTipo
        '
        Me.lblfwiTipo.Location = New System.Drawing.Point(16, 120)
        Me.lblfwiTipo.Name = "lblfwiTipo"
        Me.lblfwiTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblfwiTipo.TabIndex = 33
        Me.lblfwiTipo.Text = "Tipo"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaDesde.Location = New System.Drawing.Point(344, 96)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(100, 21)
        Me.fwiFechaDesde.TabIndex = 8
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(240, 96)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblfwiFechaDesde.TabIndex = 35
        Me.lblfwiFechaDesde.Text = "Fecha Desde"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaHasta.Location = New System.Drawing.Point(344, 120)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(100, 21)
        Me.fwiFechaHasta.TabIndex = 9
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(240, 120)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblfwiFechaHasta.TabIndex = 36
        Me.lblfwiFechaHasta.Text = "Fecha Hasta"
        '
        'fwiArticuloDesde
        '
        Me.fwiArticuloDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiArticuloDesde.EntityName = "Articulo"
        Me.fwiArticuloDesde.Location = New System.Drawing.Point(120, 24)
        Me.fwiArticuloDesde.Name = "fwiArticuloDesde"
        Me.fwiArticuloDesde.PrimaryDataFields = "IDArticulo"
        Me.fwiArticuloDesde.SecondaryDataFields = "IDArticulo"
        Me.fwiArticuloDesde.Size = New System.Drawing.Size(100, 23)
        Me.fwiArticuloDesde.TabIndex = 0
        Me.fwiArticuloDesde.ViewName = "tbMaestroArticulo"
        '
        'lblfwiArticuloDesde
        '
        Me.lblfwiArticuloDesde.Location = New System.Drawing.Point(16, 24)
        Me.lblfwiArticuloDesde.Name = "lblfwiArticuloDesde"
        Me.lblfwiArticuloDesde.Size = New System.Drawing.Size(90, 13)
        Me.lblfwiArticuloDesde.TabIndex = 37
        Me.lblfwiArticuloDesde.Text = "Artículo Desde"
        '
        'fwiMonedaA
        '
        Me.fwiMonedaA.Location = New System.Drawing.Point(464, 120)
        Me.fwiMonedaA.Name = "fwiMonedaA"
        Me.fwiMonedaA.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaA.TabIndex = 14
        Me.fwiMonedaA.Text = "Moneda A"
        '
        'fwiDescArticulo
        '
        Me.fwiDescArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescArticulo.Location = New System.Drawing.Point(120, 72)
        Me.fwiDescArticulo.Name = "fwiDescArticulo"
        Me.fwiDescArticulo.Size = New System.Drawing.Size(100, 21)
        Me.fwiDescArticulo.TabIndex = 2
        '
        'FwiFamilia
        '
        Me.FwiFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFamilia.EntityName = "Familia"
        Me.FwiFamilia.Location = New System.Drawing.Point(120, 96)
        Me.FwiFamilia.Name = "FwiFamilia"
        Me.FwiFamilia.PrimaryDataFields = "IDFamilia"
        Me.FwiFamilia.SecondaryDataFields = "IDFamilia"
        Me.FwiFamilia.Size = New System.Drawing.Size(100, 23)
        Me.FwiFamilia.TabIndex = 3
        Me.FwiFamilia.ViewName = "tbMaestroFamilia"
        '
        'lblFwiFamilia
        '
        Me.lblFwiFamilia.Location = New System.Drawing.Point(16, 96)
        Me.lblFwiFamilia.Name = "lblFwiFamilia"
        Me.lblFwiFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFwiFamilia.TabIndex = 39
        Me.lblFwiFamilia.Text = "Familia"
        '
        'fwiCliente
        '
        Me.fwiCliente.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCliente.EntityName = "Cliente"
        Me.fwiCliente.Location = New System.Drawing.Point(344, 48)
        Me.fwiCliente.Name = "fwiCliente"
        Me.fwiCliente.PrimaryDataFields = "IDCliente"
        Me.fwiCliente.SecondaryDataFields = "IDCliente"
        Me.fwiCliente.Size = New System.Drawing.Size(100, 23)
        Me.fwiCliente.TabIndex = 6
        Me.fwiCliente.ViewName = "tbMaestroCliente"
        '
        'lblfwiCliente
        '
        Me.lblfwiCliente.Location = New System.Drawing.Point(240, 48)
        Me.lblfwiCliente.Name = "lblfwiCliente"
        Me.lblfwiCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblfwiCliente.TabIndex = 41
        Me.lblfwiCliente.Text = "Cliente"
        '
        'fwiArticuloHasta
        '
        Me.fwiArticuloHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiArticuloHasta.EntityName = "Articulo"
        Me.fwiArticuloHasta.Location = New System.Drawing.Point(120, 48)
        Me.fwiArticuloHasta.Name = "fwiArticuloHasta"
        Me.fwiArticuloHasta.PrimaryDataFields = "IDArticulo"
        Me.fwiArticuloHasta.SecondaryDataFields = "IDArticulo"
        Me.fwiArticuloHasta.Size = New System.Drawing.Size(100, 23)
        Me.fwiArticuloHasta.TabIndex = 1
        Me.fwiArticuloHasta.ViewName = "tbMaestroArticulo"
        '
        'lblfwiArticuloHasta
        '
        Me.lblfwiArticuloHasta.Location = New System.Drawing.Point(16, 48)
        Me.lblfwiArticuloHasta.Name = "lblfwiArticuloHasta"
        Me.lblfwiArticuloHasta.Size = New System.Drawing.Size(86, 13)
        Me.lblfwiArticuloHasta.TabIndex = 43
        Me.lblfwiArticuloHasta.Text = "Artículo Hasta"
        '
        'PicTotales
        '
        Me.PicTotales.Controls.Add(Me.lblFwiTotalCantidad)
        Me.PicTotales.Controls.Add(Me.lblFwiTotalImporte)
        Me.PicTotales.Controls.Add(Me.FwiTotalImporte)
        Me.PicTotales.Controls.Add(Me.FwiTotalCantidad)
        Me.PicTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PicTotales.Location = New System.Drawing.Point(0, 285)
        Me.PicTotales.Name = "PicTotales"
        Me.PicTotales.Size = New System.Drawing.Size(864, 32)
        Me.PicTotales.TabIndex = 46
        '
        'lblFwiTotalCantidad
        '
        Me.lblFwiTotalCantidad.Location = New System.Drawing.Point(424, 8)
        Me.lblFwiTotalCantidad.Name = "lblFwiTotalCantidad"
        Me.lblFwiTotalCantidad.Size = New System.Drawing.Size(89, 13)
        Me.lblFwiTotalCantidad.TabIndex = 49
        Me.lblFwiTotalCantidad.Text = "Total Cantidad"
        '
        'lblFwiTotalImporte
        '
        Me.lblFwiTotalImporte.Location = New System.Drawing.Point(656, 8)
        Me.lblFwiTotalImporte.Name = "lblFwiTotalImporte"
        Me.lblFwiTotalImporte.Size = New System.Drawing.Size(84, 13)
        Me.lblFwiTotalImporte.TabIndex = 48
        Me.lblFwiTotalImporte.Text = "Total Importe"
        '
        'FwiTotalImporte
        '
        Me.FwiTotalImporte.DisabledBackColor = System.Drawing.Color.White
        Me.FwiTotalImporte.Enabled = False
        Me.FwiTotalImporte.Location = New System.Drawing.Point(744, 8)
        Me.FwiTotalImporte.Name = "FwiTotalImporte"
        Me.FwiTotalImporte.Size = New System.Drawing.Size(113, 21)
        Me.FwiTotalImporte.TabIndex = 47
        '
        'FwiTotalCantidad
        '
        Me.FwiTotalCantidad.DisabledBackColor = System.Drawing.Color.White
        Me.FwiTotalCantidad.Enabled = False
        Me.FwiTotalCantidad.Location = New System.Drawing.Point(520, 8)
        Me.FwiTotalCantidad.Name = "FwiTotalCantidad"
        Me.FwiTotalCantidad.Size = New System.Drawing.Size(113, 21)
        Me.FwiTotalCantidad.TabIndex = 46
        '
        'fwiMonedaB
        '
        Me.fwiMonedaB.Location = New System.Drawing.Point(560, 120)
        Me.fwiMonedaB.Name = "fwiMonedaB"
        Me.fwiMonedaB.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaB.TabIndex = 44
        Me.fwiMonedaB.Text = "Moneda B"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Desc. Articulo"
        '
        'lblEmpresaGrupo
        '
        Me.lblEmpresaGrupo.Location = New System.Drawing.Point(240, 72)
        Me.lblEmpresaGrupo.Name = "lblEmpresaGrupo"
        Me.lblEmpresaGrupo.Size = New System.Drawing.Size(102, 13)
        Me.lblEmpresaGrupo.TabIndex = 46
        Me.lblEmpresaGrupo.Text = "Empresas Grupo"
        '
        'cmbEmpresaGrupo
        '
        Me.TryDataBinding(Me.cmbEmpresaGrupo, New System.Windows.Forms.Binding("Value", Me, "EmpresaGrupo", True))
        cmbEmpresaGrupo_Layout_0.LayoutString = resources.GetString("cmbEmpresaGrupo_DesignTimeLayout.LayoutString")
        Me.cmbEmpresaGrupo.DesignTimeLayout = cmbEmpresaGrupo_Layout_0
        Me.cmbEmpresaGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEmpresaGrupo.Location = New System.Drawing.Point(344, 72)
        Me.cmbEmpresaGrupo.Name = "cmbEmpresaGrupo"
        Me.cmbEmpresaGrupo.SelectedIndex = -1
        Me.cmbEmpresaGrupo.SelectedItem = Nothing
        Me.cmbEmpresaGrupo.Size = New System.Drawing.Size(100, 21)
        Me.cmbEmpresaGrupo.TabIndex = 7
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Grid)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(864, 285)
        Me.Panel1.TabIndex = 47
        '
        'lblGrupoCliente
        '
        Me.lblGrupoCliente.Location = New System.Drawing.Point(670, 72)
        Me.lblGrupoCliente.Name = "lblGrupoCliente"
        Me.lblGrupoCliente.Size = New System.Drawing.Size(86, 13)
        Me.lblGrupoCliente.TabIndex = 48
        Me.lblGrupoCliente.Text = "Grupo Cliente"
        '
        'advsGrupoCliente
        '
        Me.advsGrupoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advsGrupoCliente.EntityName = "Cliente"
        Me.advsGrupoCliente.Location = New System.Drawing.Point(757, 72)
        Me.advsGrupoCliente.Name = "advsGrupoCliente"
        Me.advsGrupoCliente.PrimaryDataFields = "IDCliente"
        Me.advsGrupoCliente.SecondaryDataFields = "IDCliente"
        Me.advsGrupoCliente.Size = New System.Drawing.Size(100, 23)
        Me.advsGrupoCliente.TabIndex = 17
        Me.advsGrupoCliente.ViewName = "tbMaestroCliente"
        '
        'EAVDetallada
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(872, 557)
        Me.EntityName = "AlbaranVentaLinea"
        Me.Name = "EAVDetallada"
        Me.ViewName = "VFrmEstadisticaAVDetalladaA"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.FwIFacturable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PicTotales.ResumeLayout(False)
        Me.PicTotales.PerformLayout()
        CType(Me.cmbEmpresaGrupo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
