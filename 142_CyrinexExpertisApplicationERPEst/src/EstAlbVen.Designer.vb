Partial Class EstAlbVen

    Private components As System.ComponentModel.IContainer
    Friend WithEvents FwIFacturable As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFwIFacturable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwITipoAlbaran As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwITipoAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalBImponibles As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalBImponibles As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiDtos As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiDtos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalIVA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalIVA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiMercado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiMercado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAlbaranHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiAlbaranHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAlbaranDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiAlbaranDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiClienteHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIdTipoCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents pnlGeneral As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlTotal As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fwiMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents lblEmpresaGrupo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblGrupoCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advsGrupoCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cmbEmpresaGrupo As Cyrinex.Expertis.Engine.UI.ComboBox

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EstAlbVen))
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FwIFacturable = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFwIFacturable = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwITipoAlbaran = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwITipoAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalBImponibles = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalBImponibles = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiDtos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiDtos = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalIVA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalIVA = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiMercado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiMercado = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiZona = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAlbaranHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiAlbaranHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAlbaranDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiAlbaranDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiClienteHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIdTipoCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.pnlGeneral = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlTotal = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fwiMonedaB = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.lblEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.ComboBox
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
        CType(Me.fwiEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGeneral.suspendlayout()
        Me.pnlTotal.suspendlayout()
        CType(Me.cmbEmpresaGrupo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblGrupoCliente)
        Me.FilterPanel.Controls.Add(Me.advsGrupoCliente)
        Me.FilterPanel.Controls.Add(Me.cmbEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaB)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.FwiIdTipoCliente)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.FwiClienteHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwIFacturable)
        Me.FilterPanel.Controls.Add(Me.FwIFacturable)
        Me.FilterPanel.Controls.Add(Me.lblFwITipoAlbaran)
        Me.FilterPanel.Controls.Add(Me.FwITipoAlbaran)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaA)
        Me.FilterPanel.Controls.Add(Me.lblfwiMercado)
        Me.FilterPanel.Controls.Add(Me.fwiMercado)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.fwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiZona)
        Me.FilterPanel.Controls.Add(Me.fwiZona)
        Me.FilterPanel.Controls.Add(Me.lblfwiCliente)
        Me.FilterPanel.Controls.Add(Me.fwiCliente)
        Me.FilterPanel.Controls.Add(Me.lblfwiAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.fwiAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.fwiAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiEstado)
        Me.FilterPanel.Controls.Add(Me.fwiEstado)
        Me.FilterPanel.Controls.Add(Me.lblEmpresaGrupo)
        Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FilterPanel.Location = New System.Drawing.Point(0, 0)
        Me.FilterPanel.Size = New System.Drawing.Size(824, 152)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlGeneral)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(824, 421)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlGeneral, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        GridEXLayout2.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout2
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "AlbaranVentaCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(824, 269)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VFrmEstadisticaAlbaranVentaA"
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
        Me.MainPanel.Size = New System.Drawing.Size(824, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(824, 421)
        '
        'FwIFacturable
        '
        Me.FwIFacturable.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout3.LayoutString = resources.GetString("FwIFacturable_DesignTimeLayout.LayoutString")
        Me.FwIFacturable.DesignTimeLayout = GridEXLayout3
        Me.FwIFacturable.DisabledBackColor = System.Drawing.Color.White
        Me.FwIFacturable.DisplayMember = "Text"
        Me.FwIFacturable.Location = New System.Drawing.Point(448, 48)
        Me.FwIFacturable.Name = "FwIFacturable"
        Me.FwIFacturable.SelectedIndex = -1
        Me.FwIFacturable.SelectedItem = Nothing
        Me.FwIFacturable.Size = New System.Drawing.Size(88, 21)
        Me.FwIFacturable.TabIndex = 11
        Me.FwIFacturable.ValueMember = "Value"
        '
        'lblFwIFacturable
        '
        Me.lblFwIFacturable.Location = New System.Drawing.Point(360, 48)
        Me.lblFwIFacturable.Name = "lblFwIFacturable"
        Me.lblFwIFacturable.Size = New System.Drawing.Size(65, 13)
        Me.lblFwIFacturable.TabIndex = 0
        Me.lblFwIFacturable.Text = "Facturable"
        '
        'FwITipoAlbaran
        '
        Me.FwITipoAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.FwITipoAlbaran.EntityName = "TipoAlbaran"
        Me.FwITipoAlbaran.Location = New System.Drawing.Point(448, 24)
        Me.FwITipoAlbaran.Name = "FwITipoAlbaran"
        Me.FwITipoAlbaran.PrimaryDataFields = "IDTipoAlbaran"
        Me.FwITipoAlbaran.SecondaryDataFields = "IDTipoAlbaran"
        Me.FwITipoAlbaran.Size = New System.Drawing.Size(88, 23)
        Me.FwITipoAlbaran.TabIndex = 10
        Me.FwITipoAlbaran.ViewName = "tbMaestroTipoAlbaran"
        '
        'lblFwITipoAlbaran
        '
        Me.lblFwITipoAlbaran.Location = New System.Drawing.Point(360, 24)
        Me.lblFwITipoAlbaran.Name = "lblFwITipoAlbaran"
        Me.lblFwITipoAlbaran.Size = New System.Drawing.Size(79, 13)
        Me.lblFwITipoAlbaran.TabIndex = 22
        Me.lblFwITipoAlbaran.Text = "Tipo Albaran"
        '
        'fwiTotalBImponibles
        '
        Me.fwiTotalBImponibles.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalBImponibles.Enabled = False
        Me.fwiTotalBImponibles.Location = New System.Drawing.Point(128, 40)
        Me.fwiTotalBImponibles.Name = "fwiTotalBImponibles"
        Me.fwiTotalBImponibles.Size = New System.Drawing.Size(144, 21)
        Me.fwiTotalBImponibles.TabIndex = 15
        '
        'lblfwiTotalBImponibles
        '
        Me.lblfwiTotalBImponibles.Location = New System.Drawing.Point(8, 40)
        Me.lblfwiTotalBImponibles.Name = "lblfwiTotalBImponibles"
        Me.lblfwiTotalBImponibles.Size = New System.Drawing.Size(117, 13)
        Me.lblfwiTotalBImponibles.TabIndex = 27
        Me.lblfwiTotalBImponibles.Text = "Total B. Imponibles"
        '
        'fwiMonedaA
        '
        Me.fwiMonedaA.Location = New System.Drawing.Point(360, 122)
        Me.fwiMonedaA.Name = "fwiMonedaA"
        Me.fwiMonedaA.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaA.TabIndex = 13
        Me.fwiMonedaA.Text = "Moneda A"
        '
        'fwiDtos
        '
        Me.fwiDtos.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDtos.Enabled = False
        Me.fwiDtos.Location = New System.Drawing.Point(128, 64)
        Me.fwiDtos.Name = "fwiDtos"
        Me.fwiDtos.Size = New System.Drawing.Size(144, 21)
        Me.fwiDtos.TabIndex = 16
        '
        'lblfwiDtos
        '
        Me.lblfwiDtos.Location = New System.Drawing.Point(8, 64)
        Me.lblfwiDtos.Name = "lblfwiDtos"
        Me.lblfwiDtos.Size = New System.Drawing.Size(37, 13)
        Me.lblfwiDtos.TabIndex = 28
        Me.lblfwiDtos.Text = "Dtos."
        '
        'fwiTotal
        '
        Me.fwiTotal.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotal.Enabled = False
        Me.fwiTotal.Location = New System.Drawing.Point(128, 112)
        Me.fwiTotal.Name = "fwiTotal"
        Me.fwiTotal.Size = New System.Drawing.Size(144, 21)
        Me.fwiTotal.TabIndex = 18
        '
        'lblfwiTotal
        '
        Me.lblfwiTotal.Location = New System.Drawing.Point(8, 112)
        Me.lblfwiTotal.Name = "lblfwiTotal"
        Me.lblfwiTotal.Size = New System.Drawing.Size(43, 13)
        Me.lblfwiTotal.TabIndex = 29
        Me.lblfwiTotal.Text = "TOTAL"
        '
        'fwiTotalIVA
        '
        Me.fwiTotalIVA.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalIVA.Enabled = False
        Me.fwiTotalIVA.Location = New System.Drawing.Point(128, 88)
        Me.fwiTotalIVA.Name = "fwiTotalIVA"
        Me.fwiTotalIVA.Size = New System.Drawing.Size(144, 21)
        Me.fwiTotalIVA.TabIndex = 17
        '
        'lblfwiTotalIVA
        '
        Me.lblfwiTotalIVA.Location = New System.Drawing.Point(8, 88)
        Me.lblfwiTotalIVA.Name = "lblfwiTotalIVA"
        Me.lblfwiTotalIVA.Size = New System.Drawing.Size(69, 13)
        Me.lblfwiTotalIVA.TabIndex = 30
        Me.lblfwiTotalIVA.Text = "Total I.V.A."
        '
        'fwiImporte
        '
        Me.fwiImporte.DisabledBackColor = System.Drawing.Color.White
        Me.fwiImporte.Enabled = False
        Me.fwiImporte.Location = New System.Drawing.Point(128, 16)
        Me.fwiImporte.Name = "fwiImporte"
        Me.fwiImporte.Size = New System.Drawing.Size(144, 21)
        Me.fwiImporte.TabIndex = 14
        '
        'lblfwiImporte
        '
        Me.lblfwiImporte.Location = New System.Drawing.Point(8, 16)
        Me.lblfwiImporte.Name = "lblfwiImporte"
        Me.lblfwiImporte.Size = New System.Drawing.Size(74, 13)
        Me.lblfwiImporte.TabIndex = 31
        Me.lblfwiImporte.Text = "Total Lineas"
        '
        'fwiMercado
        '
        Me.fwiMercado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiMercado.EntityName = "Mercado"
        Me.fwiMercado.Location = New System.Drawing.Point(248, 120)
        Me.fwiMercado.Name = "fwiMercado"
        Me.fwiMercado.PrimaryDataFields = "IDMercado"
        Me.fwiMercado.SecondaryDataFields = "IDMercado"
        Me.fwiMercado.Size = New System.Drawing.Size(88, 23)
        Me.fwiMercado.TabIndex = 9
        Me.fwiMercado.ViewName = "tbMaestroMercado"
        '
        'lblfwiMercado
        '
        Me.lblfwiMercado.Location = New System.Drawing.Point(192, 120)
        Me.lblfwiMercado.Name = "lblfwiMercado"
        Me.lblfwiMercado.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiMercado.TabIndex = 32
        Me.lblfwiMercado.Text = "Mercado"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaHasta.Location = New System.Drawing.Point(248, 48)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(88, 21)
        Me.fwiFechaHasta.TabIndex = 6
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(192, 48)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(53, 13)
        Me.lblfwiFechaHasta.TabIndex = 34
        Me.lblfwiFechaHasta.Text = "Fecha <"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaDesde.Location = New System.Drawing.Point(248, 24)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(88, 21)
        Me.fwiFechaDesde.TabIndex = 5
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(192, 24)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(53, 13)
        Me.lblfwiFechaDesde.TabIndex = 35
        Me.lblfwiFechaDesde.Text = "Fecha >"
        '
        'fwiZona
        '
        Me.fwiZona.DisabledBackColor = System.Drawing.Color.White
        Me.fwiZona.EntityName = "Zona"
        Me.fwiZona.Location = New System.Drawing.Point(248, 96)
        Me.fwiZona.Name = "fwiZona"
        Me.fwiZona.PrimaryDataFields = "IDZona"
        Me.fwiZona.SecondaryDataFields = "IDZona"
        Me.fwiZona.Size = New System.Drawing.Size(88, 23)
        Me.fwiZona.TabIndex = 8
        Me.fwiZona.ViewName = "tbMaestroZona"
        '
        'lblfwiZona
        '
        Me.lblfwiZona.Location = New System.Drawing.Point(192, 96)
        Me.lblfwiZona.Name = "lblfwiZona"
        Me.lblfwiZona.Size = New System.Drawing.Size(36, 13)
        Me.lblfwiZona.TabIndex = 36
        Me.lblfwiZona.Text = "Zona"
        '
        'fwiCliente
        '
        Me.fwiCliente.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCliente.EntityName = "Cliente"
        Me.fwiCliente.Location = New System.Drawing.Point(80, 72)
        Me.fwiCliente.Name = "fwiCliente"
        Me.fwiCliente.PrimaryDataFields = "IDCliente"
        Me.fwiCliente.SecondaryDataFields = "IDCliente"
        Me.fwiCliente.Size = New System.Drawing.Size(88, 23)
        Me.fwiCliente.TabIndex = 2
        Me.fwiCliente.ViewName = "tbMaestroCliente"
        '
        'lblfwiCliente
        '
        Me.lblfwiCliente.Location = New System.Drawing.Point(8, 72)
        Me.lblfwiCliente.Name = "lblfwiCliente"
        Me.lblfwiCliente.Size = New System.Drawing.Size(60, 13)
        Me.lblfwiCliente.TabIndex = 38
        Me.lblfwiCliente.Text = "Cliente >"
        Me.lblfwiCliente.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'fwiAlbaranHasta
        '
        Me.fwiAlbaranHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAlbaranHasta.DisplayField = "Nalbaran"
        Me.fwiAlbaranHasta.EntityName = "AlbaranVentaCabecera"
        Me.fwiAlbaranHasta.Location = New System.Drawing.Point(80, 48)
        Me.fwiAlbaranHasta.Name = "fwiAlbaranHasta"
        Me.fwiAlbaranHasta.PrimaryDataFields = "IdAlbaran"
        Me.fwiAlbaranHasta.SecondaryDataFields = "IDAlbaran"
        Me.fwiAlbaranHasta.Size = New System.Drawing.Size(88, 23)
        Me.fwiAlbaranHasta.TabIndex = 1
        Me.fwiAlbaranHasta.ViewName = "tbAlbaranVentaCabecera"
        '
        'lblfwiAlbaranHasta
        '
        Me.lblfwiAlbaranHasta.Location = New System.Drawing.Point(8, 48)
        Me.lblfwiAlbaranHasta.Name = "lblfwiAlbaranHasta"
        Me.lblfwiAlbaranHasta.Size = New System.Drawing.Size(64, 13)
        Me.lblfwiAlbaranHasta.TabIndex = 40
        Me.lblfwiAlbaranHasta.Text = "Albarán <"
        '
        'fwiAlbaranDesde
        '
        Me.fwiAlbaranDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAlbaranDesde.DisplayField = "NAlbaran"
        Me.fwiAlbaranDesde.EntityName = "AlbaranVentaCabecera"
        Me.fwiAlbaranDesde.Location = New System.Drawing.Point(80, 24)
        Me.fwiAlbaranDesde.Name = "fwiAlbaranDesde"
        Me.fwiAlbaranDesde.PrimaryDataFields = "IdAlbaran"
        Me.fwiAlbaranDesde.SecondaryDataFields = "IdAlbaran"
        Me.fwiAlbaranDesde.Size = New System.Drawing.Size(88, 23)
        Me.fwiAlbaranDesde.TabIndex = 0
        Me.fwiAlbaranDesde.ViewName = "tbAlbaranVentaCabecera"
        '
        'lblfwiAlbaranDesde
        '
        Me.lblfwiAlbaranDesde.Location = New System.Drawing.Point(8, 24)
        Me.lblfwiAlbaranDesde.Name = "lblfwiAlbaranDesde"
        Me.lblfwiAlbaranDesde.Size = New System.Drawing.Size(64, 13)
        Me.lblfwiAlbaranDesde.TabIndex = 42
        Me.lblfwiAlbaranDesde.Text = "Albarán >"
        '
        'fwiEstado
        '
        Me.fwiEstado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout4.LayoutString = resources.GetString("fwiEstado_DesignTimeLayout.LayoutString")
        Me.fwiEstado.DesignTimeLayout = GridEXLayout4
        Me.fwiEstado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEstado.DisplayMember = "Text"
        Me.fwiEstado.Location = New System.Drawing.Point(248, 72)
        Me.fwiEstado.Name = "fwiEstado"
        Me.fwiEstado.SelectedIndex = -1
        Me.fwiEstado.SelectedItem = Nothing
        Me.fwiEstado.Size = New System.Drawing.Size(88, 21)
        Me.fwiEstado.TabIndex = 7
        Me.fwiEstado.ValueMember = "Value"
        '
        'lblfwiEstado
        '
        Me.lblfwiEstado.Location = New System.Drawing.Point(192, 72)
        Me.lblfwiEstado.Name = "lblfwiEstado"
        Me.lblfwiEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblfwiEstado.TabIndex = 44
        Me.lblfwiEstado.Text = "Estado"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "Cliente <"
        '
        'FwiClienteHasta
        '
        Me.FwiClienteHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiClienteHasta.EntityName = "Cliente"
        Me.FwiClienteHasta.Location = New System.Drawing.Point(80, 96)
        Me.FwiClienteHasta.Name = "FwiClienteHasta"
        Me.FwiClienteHasta.PrimaryDataFields = "IDCliente"
        Me.FwiClienteHasta.SecondaryDataFields = "IDCliente"
        Me.FwiClienteHasta.Size = New System.Drawing.Size(88, 23)
        Me.FwiClienteHasta.TabIndex = 3
        Me.FwiClienteHasta.ViewName = "tbMaestroCliente"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(360, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "Tipo Cliente"
        '
        'FwiIdTipoCliente
        '
        Me.FwiIdTipoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdTipoCliente.EntityName = "TipoCliente"
        Me.FwiIdTipoCliente.Location = New System.Drawing.Point(448, 72)
        Me.FwiIdTipoCliente.Name = "FwiIdTipoCliente"
        Me.FwiIdTipoCliente.PrimaryDataFields = "IDTipoCliente"
        Me.FwiIdTipoCliente.SecondaryDataFields = "IDTipoCliente"
        Me.FwiIdTipoCliente.Size = New System.Drawing.Size(88, 23)
        Me.FwiIdTipoCliente.TabIndex = 12
        Me.FwiIdTipoCliente.ViewName = "tbMaestroTipoCliente"
        '
        'pnlGeneral
        '
        Me.pnlGeneral.Controls.Add(Me.pnlTotal)
        Me.pnlGeneral.Controls.Add(Me.FilterPanel)
        Me.pnlGeneral.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlGeneral.Location = New System.Drawing.Point(0, 269)
        Me.pnlGeneral.Name = "pnlGeneral"
        Me.pnlGeneral.Size = New System.Drawing.Size(824, 152)
        Me.pnlGeneral.TabIndex = 50
        Me.pnlGeneral.Controls.SetChildIndex(Me.FilterPanel, 0)
        Me.pnlGeneral.Controls.SetChildIndex(Me.pnlTotal, 0)
        '
        'pnlTotal
        '
        Me.pnlTotal.Controls.Add(Me.lblfwiTotalBImponibles)
        Me.pnlTotal.Controls.Add(Me.fwiTotalBImponibles)
        Me.pnlTotal.Controls.Add(Me.lblfwiImporte)
        Me.pnlTotal.Controls.Add(Me.fwiImporte)
        Me.pnlTotal.Controls.Add(Me.lblfwiTotalIVA)
        Me.pnlTotal.Controls.Add(Me.fwiTotalIVA)
        Me.pnlTotal.Controls.Add(Me.lblfwiTotal)
        Me.pnlTotal.Controls.Add(Me.fwiTotal)
        Me.pnlTotal.Controls.Add(Me.lblfwiDtos)
        Me.pnlTotal.Controls.Add(Me.fwiDtos)
        Me.pnlTotal.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlTotal.Location = New System.Drawing.Point(544, 0)
        Me.pnlTotal.Name = "pnlTotal"
        Me.pnlTotal.Size = New System.Drawing.Size(280, 152)
        Me.pnlTotal.TabIndex = 51
        '
        'fwiMonedaB
        '
        Me.fwiMonedaB.Location = New System.Drawing.Point(456, 122)
        Me.fwiMonedaB.Name = "fwiMonedaB"
        Me.fwiMonedaB.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaB.TabIndex = 50
        Me.fwiMonedaB.Text = "Moneda B"
        '
        'lblEmpresaGrupo
        '
        Me.lblEmpresaGrupo.Location = New System.Drawing.Point(8, 120)
        Me.lblEmpresaGrupo.Name = "lblEmpresaGrupo"
        Me.lblEmpresaGrupo.Size = New System.Drawing.Size(75, 13)
        Me.lblEmpresaGrupo.TabIndex = 51
        Me.lblEmpresaGrupo.Text = "Emp. Grupo"
        '
        'cmbEmpresaGrupo
        '
        Me.TryDataBinding(Me.cmbEmpresaGrupo, New System.Windows.Forms.Binding("Value", Me, "EmpresaGrupo", True))
        GridEXLayout5.LayoutString = resources.GetString("cmbEmpresaGrupo_DesignTimeLayout.LayoutString")
        Me.cmbEmpresaGrupo.DesignTimeLayout = GridEXLayout5
        Me.cmbEmpresaGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEmpresaGrupo.Location = New System.Drawing.Point(80, 120)
        Me.cmbEmpresaGrupo.Name = "cmbEmpresaGrupo"
        Me.cmbEmpresaGrupo.SelectedIndex = -1
        Me.cmbEmpresaGrupo.SelectedItem = Nothing
        Me.cmbEmpresaGrupo.Size = New System.Drawing.Size(88, 21)
        Me.cmbEmpresaGrupo.TabIndex = 4
        '
        'lblGrupoCliente
        '
        Me.lblGrupoCliente.Location = New System.Drawing.Point(360, 96)
        Me.lblGrupoCliente.Name = "lblGrupoCliente"
        Me.lblGrupoCliente.Size = New System.Drawing.Size(86, 13)
        Me.lblGrupoCliente.TabIndex = 53
        Me.lblGrupoCliente.Text = "Grupo Cliente"
        Me.lblGrupoCliente.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'advsGrupoCliente
        '
        Me.advsGrupoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advsGrupoCliente.EntityName = "Cliente"
        Me.advsGrupoCliente.Location = New System.Drawing.Point(448, 96)
        Me.advsGrupoCliente.Name = "advsGrupoCliente"
        Me.advsGrupoCliente.PrimaryDataFields = "IDCliente"
        Me.advsGrupoCliente.SecondaryDataFields = "IDCliente"
        Me.advsGrupoCliente.Size = New System.Drawing.Size(88, 23)
        Me.advsGrupoCliente.TabIndex = 52
        Me.advsGrupoCliente.ViewName = "tbMaestroCliente"
        '
        'EstAlbVen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(832, 509)
        Me.EntityName = "AlbaranVentaCabecera"
        Me.Name = "EstAlbVen"
        Me.ViewName = "VFrmEstadisticaAlbaranVentaA"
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
        CType(Me.fwiEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGeneral.ResumeLayout(False)
        Me.pnlTotal.ResumeLayout(False)
        Me.pnlTotal.PerformLayout()
        CType(Me.cmbEmpresaGrupo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
