Partial Class EstFacCom
#Region "Código generado por el Diseñador de Windows Forms "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FwiIdContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIdContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiDtos As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiDtos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalIVA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalIVA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalBImponibles As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalBImponibles As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalLin As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalLin As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiMercado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiMercado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFacturaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiFacturaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiFacturaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiFacturaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlGeneral As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlTotal As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbEmpresaGrupo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEmpresaGrupo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEmpresaGrupo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EstFacCom))
        Me.FwiIdContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIdContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDtos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiDtos = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalIVA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiTotalBImponibles = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalBImponibles = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalLin = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalLin = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiMercado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiMercado = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiZona = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFacturaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiFacturaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFacturaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiFacturaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlGeneral = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlTotal = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.Label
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
        CType(Me.fwiEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGeneral.suspendlayout()
        Me.pnlTotal.suspendlayout()
        CType(Me.cmbEmpresaGrupo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.fwiMonedaB)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaA)
        Me.FilterPanel.Controls.Add(Me.cmbEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.lblEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.lblfwiFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdContador)
        Me.FilterPanel.Controls.Add(Me.lblfwiEstado)
        Me.FilterPanel.Controls.Add(Me.lblfwiMercado)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiZona)
        Me.FilterPanel.Controls.Add(Me.lblfwiProveedor)
        Me.FilterPanel.Controls.Add(Me.lblfwiFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.FwiIdContador)
        Me.FilterPanel.Controls.Add(Me.fwiEstado)
        Me.FilterPanel.Controls.Add(Me.fwiMercado)
        Me.FilterPanel.Controls.Add(Me.fwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.fwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiZona)
        Me.FilterPanel.Controls.Add(Me.fwiProveedor)
        Me.FilterPanel.Controls.Add(Me.fwiFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.fwiFacturaDesde)
        Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FilterPanel.Location = New System.Drawing.Point(0, 0)
        Me.FilterPanel.Size = New System.Drawing.Size(536, 128)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlGeneral)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(808, 421)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlGeneral, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "FacturaCompraCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(808, 293)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VFrmEstadisticaFacturaCompraA"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'uncheckall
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
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(808, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(808, 421)
        '
        'FwiIdContador
        '
        Me.FwiIdContador.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdContador.EntityName = "EntidadContador"
        Me.FwiIdContador.Location = New System.Drawing.Point(448, 48)
        Me.FwiIdContador.Name = "FwiIdContador"
        Me.FwiIdContador.SecondaryDataFields = "IDContador"
        Me.FwiIdContador.Size = New System.Drawing.Size(72, 23)
        Me.FwiIdContador.TabIndex = 10
        '
        'lblFwiIdContador
        '
        Me.lblFwiIdContador.Location = New System.Drawing.Point(344, 48)
        Me.lblFwiIdContador.Name = "lblFwiIdContador"
        Me.lblFwiIdContador.Size = New System.Drawing.Size(60, 13)
        Me.lblFwiIdContador.TabIndex = 0
        Me.lblFwiIdContador.Text = "Contador"
        '
        'fwiEstado
        '
        Me.fwiEstado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        fwiEstado_DesignTimeLayout.LayoutString = resources.GetString("fwiEstado_DesignTimeLayout.LayoutString")
        Me.fwiEstado.DesignTimeLayout = fwiEstado_DesignTimeLayout
        Me.fwiEstado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEstado.DisplayMember = "Text"
        Me.fwiEstado.Location = New System.Drawing.Point(448, 24)
        Me.fwiEstado.Name = "fwiEstado"
        Me.fwiEstado.SelectedIndex = -1
        Me.fwiEstado.SelectedItem = Nothing
        Me.fwiEstado.Size = New System.Drawing.Size(72, 21)
        Me.fwiEstado.TabIndex = 9
        Me.fwiEstado.ValueMember = "Value"
        '
        'lblfwiEstado
        '
        Me.lblfwiEstado.Location = New System.Drawing.Point(344, 24)
        Me.lblfwiEstado.Name = "lblfwiEstado"
        Me.lblfwiEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblfwiEstado.TabIndex = 9
        Me.lblfwiEstado.Text = "Estado"
        '
        'fwiDtos
        '
        Me.fwiDtos.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDtos.Enabled = False
        Me.fwiDtos.Location = New System.Drawing.Point(128, 56)
        Me.fwiDtos.Name = "fwiDtos"
        Me.fwiDtos.Size = New System.Drawing.Size(135, 21)
        Me.fwiDtos.TabIndex = 13
        '
        'lblfwiDtos
        '
        Me.lblfwiDtos.Location = New System.Drawing.Point(8, 56)
        Me.lblfwiDtos.Name = "lblfwiDtos"
        Me.lblfwiDtos.Size = New System.Drawing.Size(37, 13)
        Me.lblfwiDtos.TabIndex = 11
        Me.lblfwiDtos.Text = "Dtos."
        '
        'fwiTotal
        '
        Me.fwiTotal.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotal.Enabled = False
        Me.fwiTotal.Location = New System.Drawing.Point(128, 104)
        Me.fwiTotal.Name = "fwiTotal"
        Me.fwiTotal.Size = New System.Drawing.Size(135, 21)
        Me.fwiTotal.TabIndex = 15
        '
        'lblfwiTotal
        '
        Me.lblfwiTotal.Location = New System.Drawing.Point(8, 104)
        Me.lblfwiTotal.Name = "lblfwiTotal"
        Me.lblfwiTotal.Size = New System.Drawing.Size(44, 13)
        Me.lblfwiTotal.TabIndex = 19
        Me.lblfwiTotal.Text = "TOTAL"
        '
        'fwiTotalIVA
        '
        Me.fwiTotalIVA.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalIVA.Enabled = False
        Me.fwiTotalIVA.Location = New System.Drawing.Point(128, 80)
        Me.fwiTotalIVA.Name = "fwiTotalIVA"
        Me.fwiTotalIVA.Size = New System.Drawing.Size(135, 21)
        Me.fwiTotalIVA.TabIndex = 14
        '
        'fwiTotalBImponibles
        '
        Me.fwiTotalBImponibles.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalBImponibles.Enabled = False
        Me.fwiTotalBImponibles.Location = New System.Drawing.Point(128, 32)
        Me.fwiTotalBImponibles.Name = "fwiTotalBImponibles"
        Me.fwiTotalBImponibles.Size = New System.Drawing.Size(135, 21)
        Me.fwiTotalBImponibles.TabIndex = 12
        '
        'lblfwiTotalBImponibles
        '
        Me.lblfwiTotalBImponibles.Location = New System.Drawing.Point(8, 32)
        Me.lblfwiTotalBImponibles.Name = "lblfwiTotalBImponibles"
        Me.lblfwiTotalBImponibles.Size = New System.Drawing.Size(118, 13)
        Me.lblfwiTotalBImponibles.TabIndex = 21
        Me.lblfwiTotalBImponibles.Text = "Total B. Imponibles"
        '
        'fwiTotalLin
        '
        Me.fwiTotalLin.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalLin.Enabled = False
        Me.fwiTotalLin.Location = New System.Drawing.Point(128, 8)
        Me.fwiTotalLin.Name = "fwiTotalLin"
        Me.fwiTotalLin.Size = New System.Drawing.Size(135, 21)
        Me.fwiTotalLin.TabIndex = 11
        '
        'lblfwiTotalLin
        '
        Me.lblfwiTotalLin.Location = New System.Drawing.Point(8, 8)
        Me.lblfwiTotalLin.Name = "lblfwiTotalLin"
        Me.lblfwiTotalLin.Size = New System.Drawing.Size(75, 13)
        Me.lblfwiTotalLin.TabIndex = 22
        Me.lblfwiTotalLin.Text = "Total Líneas"
        '
        'fwiMercado
        '
        Me.fwiMercado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiMercado.EntityName = "Mercado"
        Me.fwiMercado.Location = New System.Drawing.Point(256, 48)
        Me.fwiMercado.Name = "fwiMercado"
        Me.fwiMercado.SecondaryDataFields = "IDMercado"
        Me.fwiMercado.Size = New System.Drawing.Size(72, 23)
        Me.fwiMercado.TabIndex = 5
        '
        'lblfwiMercado
        '
        Me.lblfwiMercado.Location = New System.Drawing.Point(184, 48)
        Me.lblfwiMercado.Name = "lblfwiMercado"
        Me.lblfwiMercado.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiMercado.TabIndex = 23
        Me.lblfwiMercado.Text = "Mercado"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaHasta.Location = New System.Drawing.Point(105, 96)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(73, 21)
        Me.fwiFechaHasta.TabIndex = 3
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(8, 96)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblfwiFechaHasta.TabIndex = 25
        Me.lblfwiFechaHasta.Text = "Fecha Hasta"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaDesde.Location = New System.Drawing.Point(105, 72)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(73, 21)
        Me.fwiFechaDesde.TabIndex = 2
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(8, 72)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblfwiFechaDesde.TabIndex = 26
        Me.lblfwiFechaDesde.Text = "Fecha Desde"
        '
        'fwiZona
        '
        Me.fwiZona.DisabledBackColor = System.Drawing.Color.White
        Me.fwiZona.EntityName = "Zona"
        Me.fwiZona.Location = New System.Drawing.Point(256, 72)
        Me.fwiZona.Name = "fwiZona"
        Me.fwiZona.SecondaryDataFields = "IDZona"
        Me.fwiZona.Size = New System.Drawing.Size(72, 23)
        Me.fwiZona.TabIndex = 6
        '
        'lblfwiZona
        '
        Me.lblfwiZona.Location = New System.Drawing.Point(184, 72)
        Me.lblfwiZona.Name = "lblfwiZona"
        Me.lblfwiZona.Size = New System.Drawing.Size(36, 13)
        Me.lblfwiZona.TabIndex = 27
        Me.lblfwiZona.Text = "Zona"
        '
        'fwiProveedor
        '
        Me.fwiProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiProveedor.EntityName = "Proveedor"
        Me.fwiProveedor.Location = New System.Drawing.Point(256, 24)
        Me.fwiProveedor.Name = "fwiProveedor"
        Me.fwiProveedor.SecondaryDataFields = "IDProveedor"
        Me.fwiProveedor.Size = New System.Drawing.Size(72, 23)
        Me.fwiProveedor.TabIndex = 4
        '
        'lblfwiProveedor
        '
        Me.lblfwiProveedor.Location = New System.Drawing.Point(184, 24)
        Me.lblfwiProveedor.Name = "lblfwiProveedor"
        Me.lblfwiProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblfwiProveedor.TabIndex = 29
        Me.lblfwiProveedor.Text = "Proveedor"
        '
        'fwiFacturaHasta
        '
        Me.fwiFacturaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFacturaHasta.EntityName = "FacturaCompraCabecera"
        Me.fwiFacturaHasta.Location = New System.Drawing.Point(105, 48)
        Me.fwiFacturaHasta.Name = "fwiFacturaHasta"
        Me.fwiFacturaHasta.SecondaryDataFields = "NFactura"
        Me.fwiFacturaHasta.Size = New System.Drawing.Size(73, 23)
        Me.fwiFacturaHasta.TabIndex = 1
        '
        'fwiFacturaDesde
        '
        Me.fwiFacturaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFacturaDesde.EntityName = "FacturaCompraCabecera"
        Me.fwiFacturaDesde.Location = New System.Drawing.Point(105, 22)
        Me.fwiFacturaDesde.Name = "fwiFacturaDesde"
        Me.fwiFacturaDesde.SecondaryDataFields = "NFactura"
        Me.fwiFacturaDesde.Size = New System.Drawing.Size(73, 23)
        Me.fwiFacturaDesde.TabIndex = 0
        '
        'lblfwiFacturaDesde
        '
        Me.lblfwiFacturaDesde.Location = New System.Drawing.Point(8, 26)
        Me.lblfwiFacturaDesde.Name = "lblfwiFacturaDesde"
        Me.lblfwiFacturaDesde.Size = New System.Drawing.Size(91, 13)
        Me.lblfwiFacturaDesde.TabIndex = 33
        Me.lblfwiFacturaDesde.Text = "Nº Ftra. Desde"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Total IVA"
        '
        'lblfwiFacturaHasta
        '
        Me.lblfwiFacturaHasta.Location = New System.Drawing.Point(8, 50)
        Me.lblfwiFacturaHasta.Name = "lblfwiFacturaHasta"
        Me.lblfwiFacturaHasta.Size = New System.Drawing.Size(83, 13)
        Me.lblfwiFacturaHasta.TabIndex = 36
        Me.lblfwiFacturaHasta.Text = "Nº Ftra Hasta"
        '
        'pnlGeneral
        '
        Me.pnlGeneral.Controls.Add(Me.FilterPanel)
        Me.pnlGeneral.Controls.Add(Me.pnlTotal)
        Me.pnlGeneral.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlGeneral.Location = New System.Drawing.Point(0, 293)
        Me.pnlGeneral.Name = "pnlGeneral"
        Me.pnlGeneral.Size = New System.Drawing.Size(808, 128)
        Me.pnlGeneral.TabIndex = 37
        Me.pnlGeneral.Controls.SetChildIndex(Me.pnlTotal, 0)
        Me.pnlGeneral.Controls.SetChildIndex(Me.FilterPanel, 0)
        '
        'pnlTotal
        '
        Me.pnlTotal.Controls.Add(Me.lblfwiTotalBImponibles)
        Me.pnlTotal.Controls.Add(Me.fwiDtos)
        Me.pnlTotal.Controls.Add(Me.lblfwiDtos)
        Me.pnlTotal.Controls.Add(Me.fwiTotal)
        Me.pnlTotal.Controls.Add(Me.lblfwiTotal)
        Me.pnlTotal.Controls.Add(Me.fwiTotalIVA)
        Me.pnlTotal.Controls.Add(Me.fwiTotalBImponibles)
        Me.pnlTotal.Controls.Add(Me.Label1)
        Me.pnlTotal.Controls.Add(Me.fwiTotalLin)
        Me.pnlTotal.Controls.Add(Me.lblfwiTotalLin)
        Me.pnlTotal.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlTotal.Location = New System.Drawing.Point(536, 0)
        Me.pnlTotal.Name = "pnlTotal"
        Me.pnlTotal.Size = New System.Drawing.Size(272, 128)
        Me.pnlTotal.TabIndex = 38
        '
        'cmbEmpresaGrupo
        '
        Me.TryDataBinding(Me.cmbEmpresaGrupo, New System.Windows.Forms.Binding("Value", Me, "EmpresaGrupo", True))
        cmbEmpresaGrupo_DesignTimeLayout.LayoutString = resources.GetString("cmbEmpresaGrupo_DesignTimeLayout.LayoutString")
        Me.cmbEmpresaGrupo.DesignTimeLayout = cmbEmpresaGrupo_DesignTimeLayout
        Me.cmbEmpresaGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEmpresaGrupo.Location = New System.Drawing.Point(448, 72)
        Me.cmbEmpresaGrupo.Name = "cmbEmpresaGrupo"
        Me.cmbEmpresaGrupo.SelectedIndex = -1
        Me.cmbEmpresaGrupo.SelectedItem = Nothing
        Me.cmbEmpresaGrupo.Size = New System.Drawing.Size(72, 21)
        Me.cmbEmpresaGrupo.TabIndex = 11
        '
        'lblEmpresaGrupo
        '
        Me.lblEmpresaGrupo.Location = New System.Drawing.Point(344, 72)
        Me.lblEmpresaGrupo.Name = "lblEmpresaGrupo"
        Me.lblEmpresaGrupo.Size = New System.Drawing.Size(102, 13)
        Me.lblEmpresaGrupo.TabIndex = 82
        Me.lblEmpresaGrupo.Text = "Empresas Grupo"
        '
        'fwiMonedaB
        '
        Me.fwiMonedaB.Location = New System.Drawing.Point(267, 98)
        Me.fwiMonedaB.Name = "fwiMonedaB"
        Me.fwiMonedaB.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaB.TabIndex = 8
        Me.fwiMonedaB.Text = "Moneda B"
        '
        'fwiMonedaA
        '
        Me.fwiMonedaA.Location = New System.Drawing.Point(187, 98)
        Me.fwiMonedaA.Name = "fwiMonedaA"
        Me.fwiMonedaA.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaA.TabIndex = 7
        Me.fwiMonedaA.Text = "Moneda A"
        '
        'EstFacCom
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(816, 509)
        Me.EntityName = "FacturaCompraCabecera"
        Me.Name = "EstFacCom"
        Me.ViewName = "VFrmEstadisticaFacturaCompraA"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.fwiEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGeneral.ResumeLayout(False)
        Me.pnlTotal.ResumeLayout(False)
        Me.pnlTotal.PerformLayout()
        CType(Me.cmbEmpresaGrupo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
