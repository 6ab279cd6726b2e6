<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class CISeguimientoArticulosVenta
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEmpresaGrupo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim FwIFacturable_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CISeguimientoArticulosVenta))
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtNSeguimiento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNSeguimiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiArticuloDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiArticuloHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiArticuloDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiDescArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiArticuloHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FwiFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cmbEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.fwiCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwIFacturable = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwITipoAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiFacturaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiFacturaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIFacturable = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FwITipoAlbaran = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiAlbaranDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiAlbaranHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwIIDTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwIIdObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIIDTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FwIIdObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCodControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtCodControl = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.Panel1.suspendlayout()
        CType(Me.cmbEmpresaGrupo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FwIFacturable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblFwIIDTrabajo)
        Me.FilterPanel.Controls.Add(Me.lblFwIIdObra)
        Me.FilterPanel.Controls.Add(Me.FwIIDTrabajo)
        Me.FilterPanel.Controls.Add(Me.FwIIdObra)
        Me.FilterPanel.Controls.Add(Me.lblFwIFacturable)
        Me.FilterPanel.Controls.Add(Me.lblFwITipoAlbaran)
        Me.FilterPanel.Controls.Add(Me.lblfwiFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.FwIFacturable)
        Me.FilterPanel.Controls.Add(Me.FwITipoAlbaran)
        Me.FilterPanel.Controls.Add(Me.fwiAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.fwiAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.cmbEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiCliente)
        Me.FilterPanel.Controls.Add(Me.fwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.fwiCliente)
        Me.FilterPanel.Controls.Add(Me.lblEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.lblFwiFamilia)
        Me.FilterPanel.Controls.Add(Me.lblfwiTipo)
        Me.FilterPanel.Controls.Add(Me.fwiTipo)
        Me.FilterPanel.Controls.Add(Me.FwiFamilia)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticuloDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticuloHasta)
        Me.FilterPanel.Controls.Add(Me.fwiArticuloDesde)
        Me.FilterPanel.Controls.Add(Me.fwiDescArticulo)
        Me.FilterPanel.Controls.Add(Me.fwiArticuloHasta)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 285)
        Me.FilterPanel.Size = New System.Drawing.Size(699, 151)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.Panel1)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(699, 285)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Panel1, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "AlbaranVentaLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Location = New System.Drawing.Point(0, 50)
        Me.Grid.Size = New System.Drawing.Size(699, 235)
        Me.Grid.ViewName = "vFrmEstadisticaAVDetalladaSeguimiento"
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
        Me.MainPanel.Size = New System.Drawing.Size(699, 436)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(699, 436)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TxtCodControl)
        Me.Panel1.Controls.Add(Me.LblCodControl)
        Me.Panel1.Controls.Add(Me.TxtLote)
        Me.Panel1.Controls.Add(Me.LblLote)
        Me.Panel1.Controls.Add(Me.txtNSeguimiento)
        Me.Panel1.Controls.Add(Me.lblNSeguimiento)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(699, 50)
        Me.Panel1.TabIndex = 1
        '
        'txtNSeguimiento
        '
        Me.txtNSeguimiento.DisabledBackColor = System.Drawing.Color.White
        Me.txtNSeguimiento.Location = New System.Drawing.Point(112, 12)
        Me.txtNSeguimiento.Name = "txtNSeguimiento"
        Me.txtNSeguimiento.Size = New System.Drawing.Size(100, 21)
        Me.txtNSeguimiento.TabIndex = 1
        '
        'lblNSeguimiento
        '
        Me.lblNSeguimiento.Location = New System.Drawing.Point(8, 16)
        Me.lblNSeguimiento.Name = "lblNSeguimiento"
        Me.lblNSeguimiento.Size = New System.Drawing.Size(96, 13)
        Me.lblNSeguimiento.TabIndex = 0
        Me.lblNSeguimiento.Text = "Nº Seguimiento"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Desc. Articulo"
        '
        'lblfwiArticuloDesde
        '
        Me.lblfwiArticuloDesde.Location = New System.Drawing.Point(8, 27)
        Me.lblfwiArticuloDesde.Name = "lblfwiArticuloDesde"
        Me.lblfwiArticuloDesde.Size = New System.Drawing.Size(90, 13)
        Me.lblfwiArticuloDesde.TabIndex = 49
        Me.lblfwiArticuloDesde.Text = "Artículo Desde"
        '
        'lblfwiArticuloHasta
        '
        Me.lblfwiArticuloHasta.Location = New System.Drawing.Point(8, 51)
        Me.lblfwiArticuloHasta.Name = "lblfwiArticuloHasta"
        Me.lblfwiArticuloHasta.Size = New System.Drawing.Size(86, 13)
        Me.lblfwiArticuloHasta.TabIndex = 50
        Me.lblfwiArticuloHasta.Text = "Artículo Hasta"
        '
        'fwiArticuloDesde
        '
        Me.fwiArticuloDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiArticuloDesde.EntityName = "Articulo"
        Me.fwiArticuloDesde.Location = New System.Drawing.Point(112, 27)
        Me.fwiArticuloDesde.Name = "fwiArticuloDesde"
        Me.fwiArticuloDesde.PrimaryDataFields = "IDArticulo"
        Me.fwiArticuloDesde.SecondaryDataFields = "IDArticulo"
        Me.fwiArticuloDesde.Size = New System.Drawing.Size(100, 23)
        Me.fwiArticuloDesde.TabIndex = 46
        Me.fwiArticuloDesde.ViewName = "tbMaestroArticulo"
        '
        'fwiDescArticulo
        '
        Me.fwiDescArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescArticulo.Location = New System.Drawing.Point(112, 75)
        Me.fwiDescArticulo.Name = "fwiDescArticulo"
        Me.fwiDescArticulo.Size = New System.Drawing.Size(100, 21)
        Me.fwiDescArticulo.TabIndex = 48
        '
        'fwiArticuloHasta
        '
        Me.fwiArticuloHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiArticuloHasta.EntityName = "Articulo"
        Me.fwiArticuloHasta.Location = New System.Drawing.Point(112, 51)
        Me.fwiArticuloHasta.Name = "fwiArticuloHasta"
        Me.fwiArticuloHasta.PrimaryDataFields = "IDArticulo"
        Me.fwiArticuloHasta.SecondaryDataFields = "IDArticulo"
        Me.fwiArticuloHasta.Size = New System.Drawing.Size(100, 23)
        Me.fwiArticuloHasta.TabIndex = 47
        Me.fwiArticuloHasta.ViewName = "tbMaestroArticulo"
        '
        'lblFwiFamilia
        '
        Me.lblFwiFamilia.Location = New System.Drawing.Point(8, 97)
        Me.lblFwiFamilia.Name = "lblFwiFamilia"
        Me.lblFwiFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFwiFamilia.TabIndex = 55
        Me.lblFwiFamilia.Text = "Familia"
        '
        'lblfwiTipo
        '
        Me.lblfwiTipo.Location = New System.Drawing.Point(8, 121)
        Me.lblfwiTipo.Name = "lblfwiTipo"
        Me.lblfwiTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblfwiTipo.TabIndex = 54
        Me.lblfwiTipo.Text = "Tipo"
        '
        'fwiTipo
        '
        Me.fwiTipo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTipo.EntityName = "TipoArticulo"
        Me.fwiTipo.Location = New System.Drawing.Point(112, 121)
        Me.fwiTipo.Name = "fwiTipo"
        Me.fwiTipo.PrimaryDataFields = "IDTipo"
        Me.fwiTipo.SecondaryDataFields = "IDTipo"
        Me.fwiTipo.Size = New System.Drawing.Size(100, 23)
        Me.fwiTipo.TabIndex = 53
        Me.fwiTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'FwiFamilia
        '
        Me.FwiFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFamilia.EntityName = "Familia"
        Me.FwiFamilia.Location = New System.Drawing.Point(112, 97)
        Me.FwiFamilia.Name = "FwiFamilia"
        Me.FwiFamilia.PrimaryDataFields = "IDFamilia"
        Me.FwiFamilia.SecondaryDataFields = "IDFamilia"
        Me.FwiFamilia.Size = New System.Drawing.Size(100, 23)
        Me.FwiFamilia.TabIndex = 52
        Me.FwiFamilia.ViewName = "tbMaestroFamilia"
        '
        'cmbEmpresaGrupo
        '
        cmbEmpresaGrupo_DesignTimeLayout.LayoutString = resources.GetString("cmbEmpresaGrupo_DesignTimeLayout.LayoutString")
        Me.cmbEmpresaGrupo.DesignTimeLayout = cmbEmpresaGrupo_DesignTimeLayout
        Me.cmbEmpresaGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEmpresaGrupo.Location = New System.Drawing.Point(331, 51)
        Me.cmbEmpresaGrupo.Name = "cmbEmpresaGrupo"
        Me.cmbEmpresaGrupo.SelectedIndex = -1
        Me.cmbEmpresaGrupo.SelectedItem = Nothing
        Me.cmbEmpresaGrupo.Size = New System.Drawing.Size(100, 21)
        Me.cmbEmpresaGrupo.TabIndex = 59
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(227, 75)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblfwiFechaDesde.TabIndex = 62
        Me.lblfwiFechaDesde.Text = "Fecha Desde"
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(227, 99)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblfwiFechaHasta.TabIndex = 63
        Me.lblfwiFechaHasta.Text = "Fecha Hasta"
        '
        'lblfwiCliente
        '
        Me.lblfwiCliente.Location = New System.Drawing.Point(227, 27)
        Me.lblfwiCliente.Name = "lblfwiCliente"
        Me.lblfwiCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblfwiCliente.TabIndex = 64
        Me.lblfwiCliente.Text = "Cliente"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaDesde.Location = New System.Drawing.Point(331, 75)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(100, 21)
        Me.fwiFechaDesde.TabIndex = 60
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaHasta.Location = New System.Drawing.Point(331, 99)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(100, 21)
        Me.fwiFechaHasta.TabIndex = 61
        '
        'fwiCliente
        '
        Me.fwiCliente.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCliente.EntityName = "Cliente"
        Me.fwiCliente.Location = New System.Drawing.Point(331, 27)
        Me.fwiCliente.Name = "fwiCliente"
        Me.fwiCliente.PrimaryDataFields = "IDCliente"
        Me.fwiCliente.SecondaryDataFields = "IDCliente"
        Me.fwiCliente.Size = New System.Drawing.Size(100, 23)
        Me.fwiCliente.TabIndex = 58
        Me.fwiCliente.ViewName = "tbMaestroCliente"
        '
        'lblEmpresaGrupo
        '
        Me.lblEmpresaGrupo.Location = New System.Drawing.Point(227, 51)
        Me.lblEmpresaGrupo.Name = "lblEmpresaGrupo"
        Me.lblEmpresaGrupo.Size = New System.Drawing.Size(102, 13)
        Me.lblEmpresaGrupo.TabIndex = 65
        Me.lblEmpresaGrupo.Text = "Empresas Grupo"
        '
        'lblFwIFacturable
        '
        Me.lblFwIFacturable.Location = New System.Drawing.Point(437, 99)
        Me.lblFwIFacturable.Name = "lblFwIFacturable"
        Me.lblFwIFacturable.Size = New System.Drawing.Size(65, 13)
        Me.lblFwIFacturable.TabIndex = 70
        Me.lblFwIFacturable.Text = "Facturable"
        '
        'lblFwITipoAlbaran
        '
        Me.lblFwITipoAlbaran.Location = New System.Drawing.Point(437, 75)
        Me.lblFwITipoAlbaran.Name = "lblFwITipoAlbaran"
        Me.lblFwITipoAlbaran.Size = New System.Drawing.Size(79, 13)
        Me.lblFwITipoAlbaran.TabIndex = 71
        Me.lblFwITipoAlbaran.Text = "Tipo Albaran"
        '
        'lblfwiFacturaDesde
        '
        Me.lblfwiFacturaDesde.Location = New System.Drawing.Point(437, 27)
        Me.lblfwiFacturaDesde.Name = "lblfwiFacturaDesde"
        Me.lblfwiFacturaDesde.Size = New System.Drawing.Size(91, 13)
        Me.lblfwiFacturaDesde.TabIndex = 72
        Me.lblfwiFacturaDesde.Text = "Albarán Desde"
        '
        'lblfwiFacturaHasta
        '
        Me.lblfwiFacturaHasta.Location = New System.Drawing.Point(437, 51)
        Me.lblfwiFacturaHasta.Name = "lblfwiFacturaHasta"
        Me.lblfwiFacturaHasta.Size = New System.Drawing.Size(87, 13)
        Me.lblfwiFacturaHasta.TabIndex = 73
        Me.lblfwiFacturaHasta.Text = "Albarán Hasta"
        '
        'FwIFacturable
        '
        Me.FwIFacturable.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        FwIFacturable_DesignTimeLayout.LayoutString = resources.GetString("FwIFacturable_DesignTimeLayout.LayoutString")
        Me.FwIFacturable.DesignTimeLayout = FwIFacturable_DesignTimeLayout
        Me.FwIFacturable.DisabledBackColor = System.Drawing.Color.White
        Me.FwIFacturable.DisplayMember = "Text"
        Me.FwIFacturable.Location = New System.Drawing.Point(533, 99)
        Me.FwIFacturable.Name = "FwIFacturable"
        Me.FwIFacturable.SelectedIndex = -1
        Me.FwIFacturable.SelectedItem = Nothing
        Me.FwIFacturable.Size = New System.Drawing.Size(104, 21)
        Me.FwIFacturable.TabIndex = 69
        Me.FwIFacturable.ValueMember = "Value"
        '
        'FwITipoAlbaran
        '
        Me.FwITipoAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.FwITipoAlbaran.EntityName = "TipoAlbaran"
        Me.FwITipoAlbaran.Location = New System.Drawing.Point(533, 75)
        Me.FwITipoAlbaran.Name = "FwITipoAlbaran"
        Me.FwITipoAlbaran.PrimaryDataFields = "IDTipoAlbaran"
        Me.FwITipoAlbaran.SecondaryDataFields = "IDTipoAlbaran"
        Me.FwITipoAlbaran.Size = New System.Drawing.Size(104, 23)
        Me.FwITipoAlbaran.TabIndex = 68
        Me.FwITipoAlbaran.ViewName = "tbMaestroTipoAlbaran"
        '
        'fwiAlbaranDesde
        '
        Me.fwiAlbaranDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAlbaranDesde.DisplayField = "NAlbaran"
        Me.fwiAlbaranDesde.EntityName = "AlbaranVentaCabecera"
        Me.fwiAlbaranDesde.Location = New System.Drawing.Point(533, 27)
        Me.fwiAlbaranDesde.Name = "fwiAlbaranDesde"
        Me.fwiAlbaranDesde.PrimaryDataFields = "IDAlbaran"
        Me.fwiAlbaranDesde.SecondaryDataFields = "IDAlbaran"
        Me.fwiAlbaranDesde.Size = New System.Drawing.Size(104, 23)
        Me.fwiAlbaranDesde.TabIndex = 66
        Me.fwiAlbaranDesde.ViewName = "tbAlbaranVentaCabecera"
        '
        'fwiAlbaranHasta
        '
        Me.fwiAlbaranHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAlbaranHasta.DisplayField = "NAlbaran"
        Me.fwiAlbaranHasta.EntityName = "AlbaranVentaCabecera"
        Me.fwiAlbaranHasta.Location = New System.Drawing.Point(533, 51)
        Me.fwiAlbaranHasta.Name = "fwiAlbaranHasta"
        Me.fwiAlbaranHasta.PrimaryDataFields = "IDAlbaran"
        Me.fwiAlbaranHasta.SecondaryDataFields = "IDAlbaran"
        Me.fwiAlbaranHasta.Size = New System.Drawing.Size(104, 23)
        Me.fwiAlbaranHasta.TabIndex = 67
        Me.fwiAlbaranHasta.ViewName = "tbAlbaranVentaCabecera"
        '
        'lblFwIIDTrabajo
        '
        Me.lblFwIIDTrabajo.Location = New System.Drawing.Point(437, 122)
        Me.lblFwIIDTrabajo.Name = "lblFwIIDTrabajo"
        Me.lblFwIIDTrabajo.Size = New System.Drawing.Size(50, 13)
        Me.lblFwIIDTrabajo.TabIndex = 76
        Me.lblFwIIDTrabajo.Text = "Trabajo"
        '
        'lblFwIIdObra
        '
        Me.lblFwIIdObra.Location = New System.Drawing.Point(227, 122)
        Me.lblFwIIdObra.Name = "lblFwIIdObra"
        Me.lblFwIIdObra.Size = New System.Drawing.Size(35, 13)
        Me.lblFwIIdObra.TabIndex = 77
        Me.lblFwIIdObra.Text = "Obra"
        '
        'FwIIDTrabajo
        '
        Me.FwIIDTrabajo.DisabledBackColor = System.Drawing.Color.White
        Me.FwIIDTrabajo.DisplayField = "CodTrabajo"
        Me.FwIIDTrabajo.EntityName = "ObraTrabajo"
        Me.FwIIDTrabajo.Location = New System.Drawing.Point(533, 122)
        Me.FwIIDTrabajo.Name = "FwIIDTrabajo"
        Me.FwIIDTrabajo.PrimaryDataFields = "IDTrabajo"
        Me.FwIIDTrabajo.SecondaryDataFields = "IDTrabajo"
        Me.FwIIDTrabajo.Size = New System.Drawing.Size(104, 23)
        Me.FwIIDTrabajo.TabIndex = 75
        Me.FwIIDTrabajo.ViewName = "tbObraTrabajo"
        '
        'FwIIdObra
        '
        Me.FwIIdObra.DisabledBackColor = System.Drawing.Color.White
        Me.FwIIdObra.DisplayField = "NObra"
        Me.FwIIdObra.EntityName = "ObraCabecera"
        Me.FwIIdObra.Location = New System.Drawing.Point(331, 122)
        Me.FwIIdObra.Name = "FwIIdObra"
        Me.FwIIdObra.SecondaryDataFields = "IDObra"
        Me.FwIIdObra.Size = New System.Drawing.Size(100, 23)
        Me.FwIIdObra.TabIndex = 74
        Me.FwIIdObra.ViewName = "tbObraCabecera"
        '
        'LblLote
        '
        Me.LblLote.Location = New System.Drawing.Point(241, 16)
        Me.LblLote.Name = "LblLote"
        Me.LblLote.Size = New System.Drawing.Size(31, 13)
        Me.LblLote.TabIndex = 2
        Me.LblLote.Text = "Lote"
        '
        'TxtLote
        '
        Me.TxtLote.DisabledBackColor = System.Drawing.Color.White
        Me.TxtLote.Location = New System.Drawing.Point(278, 12)
        Me.TxtLote.Name = "TxtLote"
        Me.TxtLote.Size = New System.Drawing.Size(123, 21)
        Me.TxtLote.TabIndex = 3
        '
        'LblCodControl
        '
        Me.LblCodControl.Location = New System.Drawing.Point(437, 16)
        Me.LblCodControl.Name = "LblCodControl"
        Me.LblCodControl.Size = New System.Drawing.Size(80, 13)
        Me.LblCodControl.TabIndex = 4
        Me.LblCodControl.Text = "Cod. Control"
        '
        'TxtCodControl
        '
        Me.TxtCodControl.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCodControl.Location = New System.Drawing.Point(523, 12)
        Me.TxtCodControl.Name = "TxtCodControl"
        Me.TxtCodControl.Size = New System.Drawing.Size(123, 21)
        Me.TxtCodControl.TabIndex = 5
        '
        'CISeguimientoArticulosVenta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 524)
        Me.EntityName = "AlbaranVentaLinea"
        Me.Name = "CISeguimientoArticulosVenta"
        Me.ViewName = "vFrmEstadisticaAVDetalladaSeguimiento"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cmbEmpresaGrupo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FwIFacturable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblNSeguimiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiArticuloDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiArticuloHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiArticuloDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiDescArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiArticuloHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwIIDTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwIIdObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwIIDTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwIIdObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwIFacturable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwITipoAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiFacturaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiFacturaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwIFacturable As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FwITipoAlbaran As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiAlbaranDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiAlbaranHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cmbEmpresaGrupo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents fwiCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEmpresaGrupo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtNSeguimiento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtCodControl As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblCodControl As Cyrinex.Expertis.Engine.UI.Label
End Class
