Partial Class EFVUnidad
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents PicTotales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblCentrogestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblUnidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblArticuloHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblArticuloDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFacturaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFacturaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCentrogestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents CmbUnidad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFacturaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFacturaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvArticuloHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents TxtDescArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents AdvArticuloDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblTotalCantidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbTotalCantidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblTotalImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblGrupoCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advsGrupoCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents NtbTotalImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbUnidad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EFVUnidad))
        Me.AdvCentrogestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCentrogestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblUnidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticuloHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblArticuloHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDescArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.AdvArticuloDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblArticuloDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFacturaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFacturaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFacturaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFacturaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.PicTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblTotalCantidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTotalCantidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblTotalImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTotalImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.CmbUnidad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblGrupoCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.advsGrupoCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.PicTotales.suspendlayout()
        CType(Me.CmbUnidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblGrupoCliente)
        Me.FilterPanel.Controls.Add(Me.advsGrupoCliente)
        Me.FilterPanel.Controls.Add(Me.CmbUnidad)
        Me.FilterPanel.Controls.Add(Me.LblCentrogestion)
        Me.FilterPanel.Controls.Add(Me.AdvCentrogestion)
        Me.FilterPanel.Controls.Add(Me.LblUnidad)
        Me.FilterPanel.Controls.Add(Me.LblArticuloHasta)
        Me.FilterPanel.Controls.Add(Me.AdvArticuloHasta)
        Me.FilterPanel.Controls.Add(Me.LblCliente)
        Me.FilterPanel.Controls.Add(Me.AdvCliente)
        Me.FilterPanel.Controls.Add(Me.LblFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.TxtDescArticulo)
        Me.FilterPanel.Controls.Add(Me.LblArticuloDesde)
        Me.FilterPanel.Controls.Add(Me.AdvArticuloDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblTipo)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
        Me.FilterPanel.Controls.Add(Me.LblFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.AdvFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvFacturaDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 291)
        Me.FilterPanel.Size = New System.Drawing.Size(704, 130)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.PicTotales)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(704, 291)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.PicTotales, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(704, 251)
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
        Me.MainPanel.Size = New System.Drawing.Size(704, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(704, 421)
        '
        'AdvCentrogestion
        '
        Me.AdvCentrogestion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentrogestion.EntityName = "CentroGestion"
        Me.AdvCentrogestion.Location = New System.Drawing.Point(608, 72)
        Me.AdvCentrogestion.Name = "AdvCentrogestion"
        Me.AdvCentrogestion.SecondaryDataFields = "IDCentroGestion"
        Me.AdvCentrogestion.Size = New System.Drawing.Size(90, 23)
        Me.AdvCentrogestion.TabIndex = 11
        '
        'LblCentrogestion
        '
        Me.LblCentrogestion.Location = New System.Drawing.Point(544, 72)
        Me.LblCentrogestion.Name = "LblCentrogestion"
        Me.LblCentrogestion.Size = New System.Drawing.Size(67, 13)
        Me.LblCentrogestion.TabIndex = 0
        Me.LblCentrogestion.Text = "C. Gestión"
        Me.LblCentrogestion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblUnidad
        '
        Me.LblUnidad.Location = New System.Drawing.Point(352, 74)
        Me.LblUnidad.Name = "LblUnidad"
        Me.LblUnidad.Size = New System.Drawing.Size(46, 13)
        Me.LblUnidad.TabIndex = 16
        Me.LblUnidad.Text = "Unidad"
        Me.LblUnidad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvArticuloHasta
        '
        Me.AdvArticuloHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticuloHasta.EntityName = "Articulo"
        Me.AdvArticuloHasta.Location = New System.Drawing.Point(72, 48)
        Me.AdvArticuloHasta.Name = "AdvArticuloHasta"
        Me.AdvArticuloHasta.SecondaryDataFields = "IDArticulo"
        Me.AdvArticuloHasta.Size = New System.Drawing.Size(104, 23)
        Me.AdvArticuloHasta.TabIndex = 1
        '
        'LblArticuloHasta
        '
        Me.LblArticuloHasta.Location = New System.Drawing.Point(8, 50)
        Me.LblArticuloHasta.Name = "LblArticuloHasta"
        Me.LblArticuloHasta.Size = New System.Drawing.Size(63, 13)
        Me.LblArticuloHasta.TabIndex = 18
        Me.LblArticuloHasta.Text = "Artículo <"
        Me.LblArticuloHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCliente
        '
        Me.AdvCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCliente.EntityName = "Cliente"
        Me.AdvCliente.Location = New System.Drawing.Point(244, 72)
        Me.AdvCliente.Name = "AdvCliente"
        Me.AdvCliente.SecondaryDataFields = "IDCliente"
        Me.AdvCliente.Size = New System.Drawing.Size(96, 23)
        Me.AdvCliente.TabIndex = 5
        '
        'LblCliente
        '
        Me.LblCliente.Location = New System.Drawing.Point(184, 74)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(47, 13)
        Me.LblCliente.TabIndex = 22
        Me.LblCliente.Text = "Cliente"
        Me.LblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(244, 24)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(96, 23)
        Me.AdvFamilia.TabIndex = 3
        '
        'LblFamilia
        '
        Me.LblFamilia.Location = New System.Drawing.Point(184, 26)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.LblFamilia.TabIndex = 24
        Me.LblFamilia.Text = "Familia"
        Me.LblFamilia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDescArticulo
        '
        Me.TxtDescArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescArticulo.Location = New System.Drawing.Point(8, 72)
        Me.TxtDescArticulo.Name = "TxtDescArticulo"
        Me.TxtDescArticulo.Size = New System.Drawing.Size(168, 21)
        Me.TxtDescArticulo.TabIndex = 2
        '
        'AdvArticuloDesde
        '
        Me.AdvArticuloDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticuloDesde.EntityName = "Articulo"
        Me.AdvArticuloDesde.Location = New System.Drawing.Point(72, 24)
        Me.AdvArticuloDesde.Name = "AdvArticuloDesde"
        Me.AdvArticuloDesde.SecondaryDataFields = "IDArticulo"
        Me.AdvArticuloDesde.Size = New System.Drawing.Size(104, 23)
        Me.AdvArticuloDesde.TabIndex = 0
        '
        'LblArticuloDesde
        '
        Me.LblArticuloDesde.Location = New System.Drawing.Point(8, 26)
        Me.LblArticuloDesde.Name = "LblArticuloDesde"
        Me.LblArticuloDesde.Size = New System.Drawing.Size(63, 13)
        Me.LblArticuloDesde.TabIndex = 26
        Me.LblArticuloDesde.Text = "Artículo >"
        Me.LblArticuloDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(608, 48)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(90, 21)
        Me.ClbFechaHasta.TabIndex = 10
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(544, 50)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(51, 13)
        Me.LblFechaHasta.TabIndex = 28
        Me.LblFechaHasta.Text = "F. Hasta"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(608, 24)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(90, 21)
        Me.ClbFechaDesde.TabIndex = 9
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(544, 26)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(55, 13)
        Me.LblFechaDesde.TabIndex = 29
        Me.LblFechaDesde.Text = "F. Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(244, 48)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(96, 23)
        Me.AdvTipo.TabIndex = 4
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(184, 50)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(31, 13)
        Me.LblTipo.TabIndex = 30
        Me.LblTipo.Text = "Tipo"
        Me.LblTipo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvFacturaHasta
        '
        Me.AdvFacturaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFacturaHasta.DisplayField = "NFactura"
        Me.AdvFacturaHasta.EntityName = "FacturaVentaCabecera"
        Me.AdvFacturaHasta.Location = New System.Drawing.Point(424, 48)
        Me.AdvFacturaHasta.Name = "AdvFacturaHasta"
        Me.AdvFacturaHasta.SecondaryDataFields = "IDFactura"
        Me.AdvFacturaHasta.Size = New System.Drawing.Size(104, 23)
        Me.AdvFacturaHasta.TabIndex = 7
        '
        'LblFacturaHasta
        '
        Me.LblFacturaHasta.Location = New System.Drawing.Point(352, 50)
        Me.LblFacturaHasta.Name = "LblFacturaHasta"
        Me.LblFacturaHasta.Size = New System.Drawing.Size(70, 13)
        Me.LblFacturaHasta.TabIndex = 32
        Me.LblFacturaHasta.Text = "Factura <="
        Me.LblFacturaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvFacturaDesde
        '
        Me.AdvFacturaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFacturaDesde.DisplayField = "NFactura"
        Me.AdvFacturaDesde.EntityName = "FacturaVentaCabecera"
        Me.AdvFacturaDesde.Location = New System.Drawing.Point(424, 24)
        Me.AdvFacturaDesde.Name = "AdvFacturaDesde"
        Me.AdvFacturaDesde.SecondaryDataFields = "IDFactura"
        Me.AdvFacturaDesde.Size = New System.Drawing.Size(104, 23)
        Me.AdvFacturaDesde.TabIndex = 6
        '
        'LblFacturaDesde
        '
        Me.LblFacturaDesde.Location = New System.Drawing.Point(352, 26)
        Me.LblFacturaDesde.Name = "LblFacturaDesde"
        Me.LblFacturaDesde.Size = New System.Drawing.Size(70, 13)
        Me.LblFacturaDesde.TabIndex = 34
        Me.LblFacturaDesde.Text = "Factura >="
        Me.LblFacturaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PicTotales
        '
        Me.PicTotales.Controls.Add(Me.LblTotalCantidad)
        Me.PicTotales.Controls.Add(Me.NtbTotalCantidad)
        Me.PicTotales.Controls.Add(Me.LblTotalImporte)
        Me.PicTotales.Controls.Add(Me.NtbTotalImporte)
        Me.PicTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PicTotales.Location = New System.Drawing.Point(0, 251)
        Me.PicTotales.Name = "PicTotales"
        Me.PicTotales.Size = New System.Drawing.Size(704, 40)
        Me.PicTotales.TabIndex = 12
        '
        'LblTotalCantidad
        '
        Me.LblTotalCantidad.Location = New System.Drawing.Point(280, 8)
        Me.LblTotalCantidad.Name = "LblTotalCantidad"
        Me.LblTotalCantidad.Size = New System.Drawing.Size(89, 13)
        Me.LblTotalCantidad.TabIndex = 49
        Me.LblTotalCantidad.Text = "Total Cantidad"
        Me.LblTotalCantidad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbTotalCantidad
        '
        Me.NtbTotalCantidad.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalCantidad.Enabled = False
        Me.NtbTotalCantidad.Location = New System.Drawing.Point(376, 8)
        Me.NtbTotalCantidad.Name = "NtbTotalCantidad"
        Me.NtbTotalCantidad.Size = New System.Drawing.Size(113, 21)
        Me.NtbTotalCantidad.TabIndex = 48
        '
        'LblTotalImporte
        '
        Me.LblTotalImporte.Location = New System.Drawing.Point(496, 8)
        Me.LblTotalImporte.Name = "LblTotalImporte"
        Me.LblTotalImporte.Size = New System.Drawing.Size(84, 13)
        Me.LblTotalImporte.TabIndex = 50
        Me.LblTotalImporte.Text = "Total Importe"
        Me.LblTotalImporte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbTotalImporte
        '
        Me.NtbTotalImporte.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalImporte.Enabled = False
        Me.NtbTotalImporte.Location = New System.Drawing.Point(584, 8)
        Me.NtbTotalImporte.Name = "NtbTotalImporte"
        Me.NtbTotalImporte.Size = New System.Drawing.Size(113, 21)
        Me.NtbTotalImporte.TabIndex = 47
        '
        'CmbUnidad
        '
        Me.CmbUnidad.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbUnidad_DesignTimeLayout.LayoutString = resources.GetString("CmbUnidad_DesignTimeLayout.LayoutString")
        Me.CmbUnidad.DesignTimeLayout = CmbUnidad_DesignTimeLayout
        Me.CmbUnidad.DisabledBackColor = System.Drawing.Color.White
        Me.CmbUnidad.DisplayMember = "DescUdMedida"
        Me.CmbUnidad.EntityName = "UdMedida"
        Me.CmbUnidad.Location = New System.Drawing.Point(424, 72)
        Me.CmbUnidad.Name = "CmbUnidad"
        Me.CmbUnidad.PrimaryDataFields = "IDUdMedida"
        Me.CmbUnidad.SecondaryDataFields = "IDUdMedida"
        Me.CmbUnidad.SelectedIndex = -1
        Me.CmbUnidad.SelectedItem = Nothing
        Me.CmbUnidad.Size = New System.Drawing.Size(104, 21)
        Me.CmbUnidad.TabIndex = 8
        Me.CmbUnidad.ValueMember = "IdUdMedida"
        Me.CmbUnidad.ViewName = "tbMaestroUdMedida"
        '
        'lblGrupoCliente
        '
        Me.lblGrupoCliente.Location = New System.Drawing.Point(155, 101)
        Me.lblGrupoCliente.Name = "lblGrupoCliente"
        Me.lblGrupoCliente.Size = New System.Drawing.Size(86, 13)
        Me.lblGrupoCliente.TabIndex = 36
        Me.lblGrupoCliente.Text = "Grupo Cliente"
        Me.lblGrupoCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'advsGrupoCliente
        '
        Me.advsGrupoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advsGrupoCliente.EntityName = "Cliente"
        Me.advsGrupoCliente.Location = New System.Drawing.Point(244, 96)
        Me.advsGrupoCliente.Name = "advsGrupoCliente"
        Me.advsGrupoCliente.SecondaryDataFields = "IDCliente"
        Me.advsGrupoCliente.Size = New System.Drawing.Size(96, 23)
        Me.advsGrupoCliente.TabIndex = 35
        '
        'EFVUnidad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(712, 509)
        Me.EntityName = ""
        Me.Name = "EFVUnidad"
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.PicTotales.ResumeLayout(False)
        Me.PicTotales.PerformLayout()
        CType(Me.CmbUnidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
