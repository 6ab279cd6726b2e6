Option Compare Text
Option Strict Off
Option Explicit On

Partial Class EstFacVen

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents FwICentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwICentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIdContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIdContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFacturaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiFacturaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFacturaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiFacturaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiMercado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiMercado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalLin As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalLin As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalBImponibles As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalBImponibles As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalIVA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalIVA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiDtos As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiDtos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiGrupoCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LbLFwiGrupoCli As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlTotales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlGeneral As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fwiMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents cmbEmpresaGrupo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEmpresaGrupo As Cyrinex.Expertis.Engine.UI.Label

#Region " Código generado por el Diseñador de Windows Forms "

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EstFacVen))
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEmpresaGrupo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FwICentroGestion = New Engine.UI.AdvSearch
        Me.lblFwICentroGestion = New Engine.UI.Label
        Me.FwiIdContador = New Engine.UI.AdvSearch
        Me.lblFwiIdContador = New Engine.UI.Label
        Me.fwiEstado = New Engine.UI.ComboBox
        Me.lblfwiEstado = New Engine.UI.Label
        Me.fwiFacturaDesde = New Engine.UI.AdvSearch
        Me.lblfwiFacturaDesde = New Engine.UI.Label
        Me.fwiFacturaHasta = New Engine.UI.AdvSearch
        Me.lblfwiFacturaHasta = New Engine.UI.Label
        Me.fwiCliente = New Engine.UI.AdvSearch
        Me.lblfwiCliente = New Engine.UI.Label
        Me.fwiZona = New Engine.UI.AdvSearch
        Me.lblfwiZona = New Engine.UI.Label
        Me.fwiFechaDesde = New Engine.UI.CalendarBox
        Me.lblfwiFechaDesde = New Engine.UI.Label
        Me.fwiFechaHasta = New Engine.UI.CalendarBox
        Me.lblfwiFechaHasta = New Engine.UI.Label
        Me.fwiMercado = New Engine.UI.AdvSearch
        Me.lblfwiMercado = New Engine.UI.Label
        Me.fwiTotalLin = New Engine.UI.NumericTextBox
        Me.lblfwiTotalLin = New Engine.UI.Label
        Me.fwiTotalBImponibles = New Engine.UI.NumericTextBox
        Me.lblfwiTotalBImponibles = New Engine.UI.Label
        Me.fwiTotalIVA = New Engine.UI.NumericTextBox
        Me.lblfwiTotalIVA = New Engine.UI.Label
        Me.fwiTotal = New Engine.UI.NumericTextBox
        Me.lblfwiTotal = New Engine.UI.Label
        Me.fwiDtos = New Engine.UI.NumericTextBox
        Me.lblfwiDtos = New Engine.UI.Label
        Me.FwiGrupoCliente = New Engine.UI.AdvSearch
        Me.LbLFwiGrupoCli = New Engine.UI.Label
        Me.pnlTotales = New Engine.UI.Panel
        Me.pnlGeneral = New Engine.UI.Panel
        Me.fwiMonedaB = New Engine.UI.RadioButton
        Me.fwiMonedaA = New Engine.UI.RadioButton
        Me.cmbEmpresaGrupo = New Engine.UI.ComboBox
        Me.lblEmpresaGrupo = New Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.fwiEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTotales.suspendlayout()
        Me.pnlGeneral.suspendlayout()
        CType(Me.cmbEmpresaGrupo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cmbEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.lblEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaB)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaA)
        Me.FilterPanel.Controls.Add(Me.FwiGrupoCliente)
        Me.FilterPanel.Controls.Add(Me.LbLFwiGrupoCli)
        Me.FilterPanel.Controls.Add(Me.fwiMercado)
        Me.FilterPanel.Controls.Add(Me.FwICentroGestion)
        Me.FilterPanel.Controls.Add(Me.fwiCliente)
        Me.FilterPanel.Controls.Add(Me.fwiFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiZona)
        Me.FilterPanel.Controls.Add(Me.FwiIdContador)
        Me.FilterPanel.Controls.Add(Me.lblFwICentroGestion)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdContador)
        Me.FilterPanel.Controls.Add(Me.lblfwiEstado)
        Me.FilterPanel.Controls.Add(Me.lblfwiFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiCliente)
        Me.FilterPanel.Controls.Add(Me.lblfwiZona)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiMercado)
        Me.FilterPanel.Controls.Add(Me.fwiEstado)
        Me.FilterPanel.Controls.Add(Me.fwiFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.fwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiFechaHasta)
        Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FilterPanel.Location = New System.Drawing.Point(0, 0)
        Me.FilterPanel.Size = New System.Drawing.Size(558, 159)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlGeneral)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(840, 421)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlGeneral, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = FwEntidad
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(840, 262)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VFrmEstadisticaFacturaVentaA"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'UncheckAll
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
        Me.MainPanel.Size = New System.Drawing.Size(840, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(840, 421)
        '
        'FwICentroGestion
        '
        Me.FwICentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.FwICentroGestion.EntityName = "CentroGestion"
        Me.FwICentroGestion.Location = New System.Drawing.Point(278, 76)
        Me.FwICentroGestion.Name = "FwICentroGestion"
        Me.FwICentroGestion.PrimaryDataFields = "IDCentroGestion"
        Me.FwICentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.FwICentroGestion.Size = New System.Drawing.Size(74, 23)
        Me.FwICentroGestion.TabIndex = 7
        Me.FwICentroGestion.ViewName = "tbMaestroCentroGestion"
        '
        'lblFwICentroGestion
        '
        Me.lblFwICentroGestion.Location = New System.Drawing.Point(194, 81)
        Me.lblFwICentroGestion.Name = "lblFwICentroGestion"
        Me.lblFwICentroGestion.Size = New System.Drawing.Size(67, 13)
        Me.lblFwICentroGestion.TabIndex = 0
        Me.lblFwICentroGestion.Text = "C. Gestión"
        '
        'FwiIdContador
        '
        Me.FwiIdContador.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdContador.EntityName = "EntidadContador"
        Me.FwiIdContador.Location = New System.Drawing.Point(464, 24)
        Me.FwiIdContador.Name = "FwiIdContador"
        Me.FwiIdContador.PrimaryDataFields = "IDContador"
        Me.FwiIdContador.SecondaryDataFields = "IDContador"
        Me.FwiIdContador.Size = New System.Drawing.Size(88, 23)
        Me.FwiIdContador.TabIndex = 10
        Me.FwiIdContador.ViewName = "tbEntidadContador"
        '
        'lblFwiIdContador
        '
        Me.lblFwiIdContador.Location = New System.Drawing.Point(360, 29)
        Me.lblFwiIdContador.Name = "lblFwiIdContador"
        Me.lblFwiIdContador.Size = New System.Drawing.Size(60, 13)
        Me.lblFwiIdContador.TabIndex = 20
        Me.lblFwiIdContador.Text = "Contador"
        '
        'fwiEstado
        '
        Me.fwiEstado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        fwiEstado_DesignTimeLayout.LayoutString = resources.GetString("fwiEstado_DesignTimeLayout.LayoutString")
        Me.fwiEstado.DesignTimeLayout = fwiEstado_DesignTimeLayout
        Me.fwiEstado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEstado.DisplayMember = "Text"
        Me.fwiEstado.Location = New System.Drawing.Point(100, 128)
        Me.fwiEstado.Name = "fwiEstado"
        Me.fwiEstado.SelectedIndex = -1
        Me.fwiEstado.SelectedItem = Nothing
        Me.fwiEstado.Size = New System.Drawing.Size(88, 21)
        Me.fwiEstado.TabIndex = 4
        Me.fwiEstado.ValueMember = "Value"
        '
        'lblfwiEstado
        '
        Me.lblfwiEstado.Location = New System.Drawing.Point(8, 132)
        Me.lblfwiEstado.Name = "lblfwiEstado"
        Me.lblfwiEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblfwiEstado.TabIndex = 22
        Me.lblfwiEstado.Text = "Estado"
        '
        'fwiFacturaDesde
        '
        Me.fwiFacturaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFacturaDesde.EntityName = FwEntidad
        Me.fwiFacturaDesde.Location = New System.Drawing.Point(100, 27)
        Me.fwiFacturaDesde.Name = "fwiFacturaDesde"
        Me.fwiFacturaDesde.PrimaryDataFields = "NFactura"
        Me.fwiFacturaDesde.SecondaryDataFields = "NFactura"
        Me.fwiFacturaDesde.Size = New System.Drawing.Size(88, 23)
        Me.fwiFacturaDesde.TabIndex = 0
        Me.fwiFacturaDesde.ViewName = "tbFacturaVentaCabecera"
        '
        'lblfwiFacturaDesde
        '
        Me.lblfwiFacturaDesde.Location = New System.Drawing.Point(8, 32)
        Me.lblfwiFacturaDesde.Name = "lblfwiFacturaDesde"
        Me.lblfwiFacturaDesde.Size = New System.Drawing.Size(91, 13)
        Me.lblfwiFacturaDesde.TabIndex = 23
        Me.lblfwiFacturaDesde.Text = "Nº Ftra. Desde"
        '
        'fwiFacturaHasta
        '
        Me.fwiFacturaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFacturaHasta.EntityName = FwEntidad
        Me.fwiFacturaHasta.Location = New System.Drawing.Point(100, 53)
        Me.fwiFacturaHasta.Name = "fwiFacturaHasta"
        Me.fwiFacturaHasta.PrimaryDataFields = "NFactura"
        Me.fwiFacturaHasta.SecondaryDataFields = "NFactura"
        Me.fwiFacturaHasta.Size = New System.Drawing.Size(88, 23)
        Me.fwiFacturaHasta.TabIndex = 1
        Me.fwiFacturaHasta.ViewName = "tbFacturaVentaCabecera"
        '
        'lblfwiFacturaHasta
        '
        Me.lblfwiFacturaHasta.Location = New System.Drawing.Point(8, 58)
        Me.lblfwiFacturaHasta.Name = "lblfwiFacturaHasta"
        Me.lblfwiFacturaHasta.Size = New System.Drawing.Size(86, 13)
        Me.lblfwiFacturaHasta.TabIndex = 25
        Me.lblfwiFacturaHasta.Text = "Nº Ftra. hasta"
        '
        'fwiCliente
        '
        Me.fwiCliente.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCliente.EntityName = "Cliente"
        Me.fwiCliente.Location = New System.Drawing.Point(278, 24)
        Me.fwiCliente.Name = "fwiCliente"
        Me.fwiCliente.PrimaryDataFields = "IDCliente"
        Me.fwiCliente.SecondaryDataFields = "IDCliente"
        Me.fwiCliente.Size = New System.Drawing.Size(74, 23)
        Me.fwiCliente.TabIndex = 5
        Me.fwiCliente.ViewName = "tbMaestroCliente"
        '
        'lblfwiCliente
        '
        Me.lblfwiCliente.Location = New System.Drawing.Point(194, 29)
        Me.lblfwiCliente.Name = "lblfwiCliente"
        Me.lblfwiCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblfwiCliente.TabIndex = 27
        Me.lblfwiCliente.Text = "Cliente"
        '
        'fwiZona
        '
        Me.fwiZona.DisabledBackColor = System.Drawing.Color.White
        Me.fwiZona.EntityName = "Zona"
        Me.fwiZona.Location = New System.Drawing.Point(278, 128)
        Me.fwiZona.Name = "fwiZona"
        Me.fwiZona.PrimaryDataFields = "IDZona"
        Me.fwiZona.SecondaryDataFields = "IDZona"
        Me.fwiZona.Size = New System.Drawing.Size(74, 23)
        Me.fwiZona.TabIndex = 9
        Me.fwiZona.ViewName = "tbMaestroZona"
        '
        'lblfwiZona
        '
        Me.lblfwiZona.Location = New System.Drawing.Point(194, 133)
        Me.lblfwiZona.Name = "lblfwiZona"
        Me.lblfwiZona.Size = New System.Drawing.Size(36, 13)
        Me.lblfwiZona.TabIndex = 29
        Me.lblfwiZona.Text = "Zona"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaDesde.Location = New System.Drawing.Point(100, 79)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(88, 21)
        Me.fwiFechaDesde.TabIndex = 2
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(8, 84)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblfwiFechaDesde.TabIndex = 31
        Me.lblfwiFechaDesde.Text = "Fecha Desde"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaHasta.Location = New System.Drawing.Point(100, 103)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(88, 21)
        Me.fwiFechaHasta.TabIndex = 3
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(8, 107)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblfwiFechaHasta.TabIndex = 32
        Me.lblfwiFechaHasta.Text = "Fecha Hasta"
        '
        'fwiMercado
        '
        Me.fwiMercado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiMercado.EntityName = "Mercado"
        Me.fwiMercado.Location = New System.Drawing.Point(278, 102)
        Me.fwiMercado.Name = "fwiMercado"
        Me.fwiMercado.PrimaryDataFields = "IDMercado"
        Me.fwiMercado.SecondaryDataFields = "IDMercado"
        Me.fwiMercado.Size = New System.Drawing.Size(74, 23)
        Me.fwiMercado.TabIndex = 8
        Me.fwiMercado.ViewName = "tbMaestroMercado"
        '
        'lblfwiMercado
        '
        Me.lblfwiMercado.Location = New System.Drawing.Point(194, 107)
        Me.lblfwiMercado.Name = "lblfwiMercado"
        Me.lblfwiMercado.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiMercado.TabIndex = 33
        Me.lblfwiMercado.Text = "Mercado"
        '
        'fwiTotalLin
        '
        Me.fwiTotalLin.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalLin.Enabled = False
        Me.fwiTotalLin.Location = New System.Drawing.Point(127, 22)
        Me.fwiTotalLin.Name = "fwiTotalLin"
        Me.fwiTotalLin.Size = New System.Drawing.Size(148, 21)
        Me.fwiTotalLin.TabIndex = 13
        '
        'lblfwiTotalLin
        '
        Me.lblfwiTotalLin.Location = New System.Drawing.Point(8, 26)
        Me.lblfwiTotalLin.Name = "lblfwiTotalLin"
        Me.lblfwiTotalLin.Size = New System.Drawing.Size(75, 13)
        Me.lblfwiTotalLin.TabIndex = 35
        Me.lblfwiTotalLin.Text = "Total Líneas"
        '
        'fwiTotalBImponibles
        '
        Me.fwiTotalBImponibles.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalBImponibles.Enabled = False
        Me.fwiTotalBImponibles.Location = New System.Drawing.Point(127, 46)
        Me.fwiTotalBImponibles.Name = "fwiTotalBImponibles"
        Me.fwiTotalBImponibles.Size = New System.Drawing.Size(148, 21)
        Me.fwiTotalBImponibles.TabIndex = 14
        '
        'lblfwiTotalBImponibles
        '
        Me.lblfwiTotalBImponibles.Location = New System.Drawing.Point(8, 50)
        Me.lblfwiTotalBImponibles.Name = "lblfwiTotalBImponibles"
        Me.lblfwiTotalBImponibles.Size = New System.Drawing.Size(118, 13)
        Me.lblfwiTotalBImponibles.TabIndex = 36
        Me.lblfwiTotalBImponibles.Text = "Total B. Imponibles"
        '
        'fwiTotalIVA
        '
        Me.fwiTotalIVA.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalIVA.Enabled = False
        Me.fwiTotalIVA.Location = New System.Drawing.Point(127, 94)
        Me.fwiTotalIVA.Name = "fwiTotalIVA"
        Me.fwiTotalIVA.Size = New System.Drawing.Size(148, 21)
        Me.fwiTotalIVA.TabIndex = 16
        '
        'lblfwiTotalIVA
        '
        Me.lblfwiTotalIVA.Location = New System.Drawing.Point(8, 98)
        Me.lblfwiTotalIVA.Name = "lblfwiTotalIVA"
        Me.lblfwiTotalIVA.Size = New System.Drawing.Size(72, 13)
        Me.lblfwiTotalIVA.TabIndex = 37
        Me.lblfwiTotalIVA.Text = "Total I.V.A."
        '
        'fwiTotal
        '
        Me.fwiTotal.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotal.Enabled = False
        Me.fwiTotal.Location = New System.Drawing.Point(127, 118)
        Me.fwiTotal.Name = "fwiTotal"
        Me.fwiTotal.Size = New System.Drawing.Size(148, 21)
        Me.fwiTotal.TabIndex = 17
        '
        'lblfwiTotal
        '
        Me.lblfwiTotal.Location = New System.Drawing.Point(8, 122)
        Me.lblfwiTotal.Name = "lblfwiTotal"
        Me.lblfwiTotal.Size = New System.Drawing.Size(44, 13)
        Me.lblfwiTotal.TabIndex = 38
        Me.lblfwiTotal.Text = "TOTAL"
        '
        'fwiDtos
        '
        Me.fwiDtos.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDtos.Enabled = False
        Me.fwiDtos.Location = New System.Drawing.Point(127, 70)
        Me.fwiDtos.Name = "fwiDtos"
        Me.fwiDtos.Size = New System.Drawing.Size(148, 21)
        Me.fwiDtos.TabIndex = 15
        '
        'lblfwiDtos
        '
        Me.lblfwiDtos.Location = New System.Drawing.Point(8, 74)
        Me.lblfwiDtos.Name = "lblfwiDtos"
        Me.lblfwiDtos.Size = New System.Drawing.Size(37, 13)
        Me.lblfwiDtos.TabIndex = 39
        Me.lblfwiDtos.Text = "Dtos."
        '
        'FwiGrupoCliente
        '
        Me.FwiGrupoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.FwiGrupoCliente.EntityName = "Cliente"
        Me.FwiGrupoCliente.Location = New System.Drawing.Point(278, 50)
        Me.FwiGrupoCliente.Name = "FwiGrupoCliente"
        Me.FwiGrupoCliente.PrimaryDataFields = "IDCliente"
        Me.FwiGrupoCliente.SecondaryDataFields = "IDCliente"
        Me.FwiGrupoCliente.Size = New System.Drawing.Size(74, 23)
        Me.FwiGrupoCliente.TabIndex = 6
        Me.FwiGrupoCliente.ViewName = "tbMaestroCliente"
        '
        'LbLFwiGrupoCli
        '
        Me.LbLFwiGrupoCli.Location = New System.Drawing.Point(194, 55)
        Me.LbLFwiGrupoCli.Name = "LbLFwiGrupoCli"
        Me.LbLFwiGrupoCli.Size = New System.Drawing.Size(86, 13)
        Me.LbLFwiGrupoCli.TabIndex = 41
        Me.LbLFwiGrupoCli.Text = "Grupo Cliente"
        '
        'pnlTotales
        '
        Me.pnlTotales.Controls.Add(Me.lblfwiTotalIVA)
        Me.pnlTotales.Controls.Add(Me.fwiTotal)
        Me.pnlTotales.Controls.Add(Me.lblfwiTotal)
        Me.pnlTotales.Controls.Add(Me.fwiDtos)
        Me.pnlTotales.Controls.Add(Me.lblfwiDtos)
        Me.pnlTotales.Controls.Add(Me.fwiTotalLin)
        Me.pnlTotales.Controls.Add(Me.lblfwiTotalLin)
        Me.pnlTotales.Controls.Add(Me.fwiTotalBImponibles)
        Me.pnlTotales.Controls.Add(Me.lblfwiTotalBImponibles)
        Me.pnlTotales.Controls.Add(Me.fwiTotalIVA)
        Me.pnlTotales.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlTotales.Location = New System.Drawing.Point(558, 0)
        Me.pnlTotales.Name = "pnlTotales"
        Me.pnlTotales.Size = New System.Drawing.Size(282, 159)
        Me.pnlTotales.TabIndex = 43
        '
        'pnlGeneral
        '
        Me.pnlGeneral.Controls.Add(Me.FilterPanel)
        Me.pnlGeneral.Controls.Add(Me.pnlTotales)
        Me.pnlGeneral.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlGeneral.Location = New System.Drawing.Point(0, 262)
        Me.pnlGeneral.Name = "pnlGeneral"
        Me.pnlGeneral.Size = New System.Drawing.Size(840, 159)
        Me.pnlGeneral.TabIndex = 44
        Me.pnlGeneral.Controls.SetChildIndex(Me.pnlTotales, 0)
        Me.pnlGeneral.Controls.SetChildIndex(Me.FilterPanel, 0)
        '
        'fwiMonedaB
        '
        Me.fwiMonedaB.Location = New System.Drawing.Point(456, 77)
        Me.fwiMonedaB.Name = "fwiMonedaB"
        Me.fwiMonedaB.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaB.TabIndex = 46
        Me.fwiMonedaB.Text = "Moneda B"
        '
        'fwiMonedaA
        '
        Me.fwiMonedaA.Location = New System.Drawing.Point(360, 77)
        Me.fwiMonedaA.Name = "fwiMonedaA"
        Me.fwiMonedaA.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaA.TabIndex = 12
        Me.fwiMonedaA.Text = "Moneda A"
        '
        'cmbEmpresaGrupo
        '
        Me.TryDataBinding(Me.cmbEmpresaGrupo, New System.Windows.Forms.Binding("Value", Me, "EmpresaGrupo", True))
        cmbEmpresaGrupo_DesignTimeLayout.LayoutString = resources.GetString("cmbEmpresaGrupo_DesignTimeLayout.LayoutString")
        Me.cmbEmpresaGrupo.DesignTimeLayout = cmbEmpresaGrupo_DesignTimeLayout
        Me.cmbEmpresaGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEmpresaGrupo.Location = New System.Drawing.Point(464, 50)
        Me.cmbEmpresaGrupo.Name = "cmbEmpresaGrupo"
        Me.cmbEmpresaGrupo.SelectedIndex = -1
        Me.cmbEmpresaGrupo.SelectedItem = Nothing
        Me.cmbEmpresaGrupo.Size = New System.Drawing.Size(88, 21)
        Me.cmbEmpresaGrupo.TabIndex = 11
        '
        'lblEmpresaGrupo
        '
        Me.lblEmpresaGrupo.Location = New System.Drawing.Point(360, 54)
        Me.lblEmpresaGrupo.Name = "lblEmpresaGrupo"
        Me.lblEmpresaGrupo.Size = New System.Drawing.Size(102, 13)
        Me.lblEmpresaGrupo.TabIndex = 82
        Me.lblEmpresaGrupo.Text = "Empresas Grupo"
        '
        'EstFacVen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(848, 509)
        Me.EntityName = Me.FwEntidad
        Me.Name = "EstFacVen"
        Me.ViewName = "VFrmEstadisticaFacturaVentaA"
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
        Me.pnlTotales.ResumeLayout(False)
        Me.pnlTotales.PerformLayout()
        Me.pnlGeneral.ResumeLayout(False)
        CType(Me.cmbEmpresaGrupo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
