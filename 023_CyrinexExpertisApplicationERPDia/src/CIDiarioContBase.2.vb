Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class CIDiarioContBase
    Inherits CIMnto

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiTipoGeneracion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIDiarioContBase))
        Dim fwiIDTipoApunte_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiMoneda_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.PanelCuentaAsiento = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ChkNoMostrarValorCero = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkLimitarResul = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblfwiCuentaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCuentaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiAsientoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAsientoHasta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiImpApunteHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiImpApunteHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiImpApunteDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiImpApunteDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiCuentaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCuentaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiAsientoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAsientoDesde = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.PanelTipoAutoMoneda = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fwiTipoGeneracion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiIDTipoApunte = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIDTipoApunte = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiMoneda = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiTipoGeneracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.PanelPic = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblDescCContable = New Cyrinex.Expertis.Engine.UI.Label
        Me.tbsEjercicio = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPagePicCriterios = New Janus.Windows.UI.Tab.UITabPage
        Me.DiarioContable = New Janus.Windows.UI.CommandBars.UICommand("DiarioContable")
        Me.DiarioAnalitico = New Janus.Windows.UI.CommandBars.UICommand("DiarioAnalitico")
        Me.ToggleDiario = New Janus.Windows.UI.CommandBars.UICommand("ToggleDiario")
        Me.DiarioContable1 = New Janus.Windows.UI.CommandBars.UICommand("DiarioContable")
        Me.DiarioAnalitico1 = New Janus.Windows.UI.CommandBars.UICommand("DiarioAnalitico")
        Me.DiarioConsolidacion1 = New Janus.Windows.UI.CommandBars.UICommand("DiarioConsolidacion")
        Me.DiarioConsolidacionAnalitico1 = New Janus.Windows.UI.CommandBars.UICommand("DiarioConsolidacionAnalitico")
        Me.DiarioExportacion1 = New Janus.Windows.UI.CommandBars.UICommand("DiarioExportacion")
        Me.DiarioEliminacion1 = New Janus.Windows.UI.CommandBars.UICommand("DiarioEliminacion")
        Me.ToggleDiario1 = New Janus.Windows.UI.CommandBars.UICommand("ToggleDiario")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.DiarioExportacion = New Janus.Windows.UI.CommandBars.UICommand("DiarioExportacion")
        Me.DiarioConsolidacion = New Janus.Windows.UI.CommandBars.UICommand("DiarioConsolidacion")
        Me.DiarioConsolidacionAnalitico = New Janus.Windows.UI.CommandBars.UICommand("DiarioConsolidacionAnalitico")
        Me.PanelDescApunte = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblfwiDescApunte = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDescApunte = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.DiarioEliminacion = New Janus.Windows.UI.CommandBars.UICommand("DiarioEliminacion")
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.PanelCuentaAsiento.suspendlayout
        Me.PanelTipoAutoMoneda.suspendlayout
        CType(Me.fwiTipoGeneracion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiIDTipoApunte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiMoneda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPic.suspendlayout
        CType(Me.tbsEjercicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbsEjercicio.SuspendLayout()
        Me.PanelDescApunte.suspendlayout
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.PanelDescApunte)
        Me.FilterPanel.Controls.Add(Me.PanelTipoAutoMoneda)
        Me.FilterPanel.Controls.Add(Me.PanelCuentaAsiento)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 266)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 171)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.PanelPic)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 266)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.PanelPic, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "DiarioContable"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.KeyField = "IDApunte"
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(688, 228)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCtlCIDiarioCont"
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ToggleDiario, Me.DiarioContable, Me.DiarioAnalitico, Me.DiarioConsolidacion, Me.DiarioExportacion, Me.DiarioConsolidacionAnalitico, Me.DiarioEliminacion})
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Export.Icon = Nothing
        '
        'Toolbar
        '
        Me.Toolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator2, Me.ToggleDiario1})
        Me.Toolbar.Location = New System.Drawing.Point(1, 0)
        Me.Toolbar.Size = New System.Drawing.Size(352, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(688, 437)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 437)
        '
        'PanelCuentaAsiento
        '
        Me.PanelCuentaAsiento.Controls.Add(Me.ChkNoMostrarValorCero)
        Me.PanelCuentaAsiento.Controls.Add(Me.ChkLimitarResul)
        Me.PanelCuentaAsiento.Controls.Add(Me.lblfwiCuentaHasta)
        Me.PanelCuentaAsiento.Controls.Add(Me.fwiCuentaHasta)
        Me.PanelCuentaAsiento.Controls.Add(Me.lblfwiAsientoHasta)
        Me.PanelCuentaAsiento.Controls.Add(Me.fwiAsientoHasta)
        Me.PanelCuentaAsiento.Controls.Add(Me.lblfwiImpApunteHasta)
        Me.PanelCuentaAsiento.Controls.Add(Me.fwiImpApunteHasta)
        Me.PanelCuentaAsiento.Controls.Add(Me.lblfwiImpApunteDesde)
        Me.PanelCuentaAsiento.Controls.Add(Me.fwiImpApunteDesde)
        Me.PanelCuentaAsiento.Controls.Add(Me.lblfwiFechaDesde)
        Me.PanelCuentaAsiento.Controls.Add(Me.fwiFechaDesde)
        Me.PanelCuentaAsiento.Controls.Add(Me.lblfwiCuentaDesde)
        Me.PanelCuentaAsiento.Controls.Add(Me.fwiCuentaDesde)
        Me.PanelCuentaAsiento.Controls.Add(Me.lblfwiAsientoDesde)
        Me.PanelCuentaAsiento.Controls.Add(Me.fwiAsientoDesde)
        Me.PanelCuentaAsiento.Controls.Add(Me.lblfwiFechaHasta)
        Me.PanelCuentaAsiento.Controls.Add(Me.fwiFechaHasta)
        Me.PanelCuentaAsiento.Location = New System.Drawing.Point(3, 17)
        Me.PanelCuentaAsiento.Name = "PanelCuentaAsiento"
        Me.PanelCuentaAsiento.Size = New System.Drawing.Size(344, 146)
        Me.PanelCuentaAsiento.TabIndex = 53
        '
        'ChkNoMostrarValorCero
        '
        Me.ChkNoMostrarValorCero.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkNoMostrarValorCero.Checked = true
        Me.ChkNoMostrarValorCero.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkNoMostrarValorCero.Location = New System.Drawing.Point(223, 14)
        Me.ChkNoMostrarValorCero.Name = "ChkNoMostrarValorCero"
        Me.ChkNoMostrarValorCero.Size = New System.Drawing.Size(115, 16)
        Me.ChkNoMostrarValorCero.TabIndex = 78
        Me.ChkNoMostrarValorCero.Text = "No Mostrar Valor = 0  "
        Me.ChkNoMostrarValorCero.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'ChkLimitarResul
        '
        Me.ChkLimitarResul.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkLimitarResul.Location = New System.Drawing.Point(4, 13)
        Me.ChkLimitarResul.Name = "ChkLimitarResul"
        Me.ChkLimitarResul.Size = New System.Drawing.Size(179, 16)
        Me.ChkLimitarResul.TabIndex = 77
        Me.ChkLimitarResul.Text = "Limitar Resultado Selección"
        '
        'lblfwiCuentaHasta
        '
        Me.lblfwiCuentaHasta.Location = New System.Drawing.Point(4, 69)
        Me.lblfwiCuentaHasta.Name = "lblfwiCuentaHasta"
        Me.lblfwiCuentaHasta.Size = New System.Drawing.Size(84, 13)
        Me.lblfwiCuentaHasta.TabIndex = 69
        Me.lblfwiCuentaHasta.Text = "Cuenta Hasta"
        '
        'fwiCuentaHasta
        '
        Me.fwiCuentaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCuentaHasta.EntityName = "PlanContable"
        Me.fwiCuentaHasta.Location = New System.Drawing.Point(90, 64)
        Me.fwiCuentaHasta.Name = "fwiCuentaHasta"
        Me.fwiCuentaHasta.PrimaryDataFields = "IDCContable"
        Me.fwiCuentaHasta.SecondaryDataFields = "IDCContable"
        Me.fwiCuentaHasta.Size = New System.Drawing.Size(80, 23)
        Me.fwiCuentaHasta.TabIndex = 62
        Me.fwiCuentaHasta.ViewName = "tbPlanContable"
        '
        'lblfwiAsientoHasta
        '
        Me.lblfwiAsientoHasta.Location = New System.Drawing.Point(172, 68)
        Me.lblfwiAsientoHasta.Name = "lblfwiAsientoHasta"
        Me.lblfwiAsientoHasta.Size = New System.Drawing.Size(85, 13)
        Me.lblfwiAsientoHasta.TabIndex = 70
        Me.lblfwiAsientoHasta.Text = "Asiento Hasta"
        '
        'fwiAsientoHasta
        '
        Me.fwiAsientoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAsientoHasta.Location = New System.Drawing.Point(261, 64)
        Me.fwiAsientoHasta.Name = "fwiAsientoHasta"
        Me.fwiAsientoHasta.Size = New System.Drawing.Size(80, 21)
        Me.fwiAsientoHasta.TabIndex = 66
        Me.fwiAsientoHasta.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'lblfwiImpApunteHasta
        '
        Me.lblfwiImpApunteHasta.Location = New System.Drawing.Point(173, 122)
        Me.lblfwiImpApunteHasta.Name = "lblfwiImpApunteHasta"
        Me.lblfwiImpApunteHasta.Size = New System.Drawing.Size(89, 13)
        Me.lblfwiImpApunteHasta.TabIndex = 71
        Me.lblfwiImpApunteHasta.Text = "Importe Hasta"
        '
        'fwiImpApunteHasta
        '
        Me.fwiImpApunteHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiImpApunteHasta.Location = New System.Drawing.Point(262, 118)
        Me.fwiImpApunteHasta.Name = "fwiImpApunteHasta"
        Me.fwiImpApunteHasta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.fwiImpApunteHasta.Size = New System.Drawing.Size(80, 21)
        Me.fwiImpApunteHasta.TabIndex = 68
        '
        'lblfwiImpApunteDesde
        '
        Me.lblfwiImpApunteDesde.Location = New System.Drawing.Point(172, 96)
        Me.lblfwiImpApunteDesde.Name = "lblfwiImpApunteDesde"
        Me.lblfwiImpApunteDesde.Size = New System.Drawing.Size(93, 13)
        Me.lblfwiImpApunteDesde.TabIndex = 72
        Me.lblfwiImpApunteDesde.Text = "Importe Desde"
        '
        'fwiImpApunteDesde
        '
        Me.fwiImpApunteDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiImpApunteDesde.Location = New System.Drawing.Point(261, 92)
        Me.fwiImpApunteDesde.Name = "fwiImpApunteDesde"
        Me.fwiImpApunteDesde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.fwiImpApunteDesde.Size = New System.Drawing.Size(80, 21)
        Me.fwiImpApunteDesde.TabIndex = 67
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(4, 96)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblfwiFechaDesde.TabIndex = 73
        Me.lblfwiFechaDesde.Text = "Fecha Desde"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaDesde.Location = New System.Drawing.Point(90, 92)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(80, 21)
        Me.fwiFechaDesde.TabIndex = 63
        '
        'lblfwiCuentaDesde
        '
        Me.lblfwiCuentaDesde.Location = New System.Drawing.Point(4, 43)
        Me.lblfwiCuentaDesde.Name = "lblfwiCuentaDesde"
        Me.lblfwiCuentaDesde.Size = New System.Drawing.Size(88, 13)
        Me.lblfwiCuentaDesde.TabIndex = 74
        Me.lblfwiCuentaDesde.Text = "Cuenta Desde"
        '
        'fwiCuentaDesde
        '
        Me.fwiCuentaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCuentaDesde.EntityName = "PlanContable"
        Me.fwiCuentaDesde.Location = New System.Drawing.Point(90, 38)
        Me.fwiCuentaDesde.Name = "fwiCuentaDesde"
        Me.fwiCuentaDesde.PrimaryDataFields = "IDCContable"
        Me.fwiCuentaDesde.SecondaryDataFields = "IDCContable"
        Me.fwiCuentaDesde.Size = New System.Drawing.Size(80, 23)
        Me.fwiCuentaDesde.TabIndex = 61
        Me.fwiCuentaDesde.ViewName = "tbPlanContable"
        '
        'lblfwiAsientoDesde
        '
        Me.lblfwiAsientoDesde.Location = New System.Drawing.Point(172, 42)
        Me.lblfwiAsientoDesde.Name = "lblfwiAsientoDesde"
        Me.lblfwiAsientoDesde.Size = New System.Drawing.Size(89, 13)
        Me.lblfwiAsientoDesde.TabIndex = 75
        Me.lblfwiAsientoDesde.Text = "Asiento Desde"
        '
        'fwiAsientoDesde
        '
        Me.fwiAsientoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAsientoDesde.Location = New System.Drawing.Point(261, 38)
        Me.fwiAsientoDesde.Name = "fwiAsientoDesde"
        Me.fwiAsientoDesde.Size = New System.Drawing.Size(80, 21)
        Me.fwiAsientoDesde.TabIndex = 65
        Me.fwiAsientoDesde.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(5, 122)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblfwiFechaHasta.TabIndex = 76
        Me.lblfwiFechaHasta.Text = "Fecha Hasta"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaHasta.Location = New System.Drawing.Point(90, 118)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(80, 21)
        Me.fwiFechaHasta.TabIndex = 64
        '
        'PanelTipoAutoMoneda
        '
        Me.PanelTipoAutoMoneda.Controls.Add(Me.fwiTipoGeneracion)
        Me.PanelTipoAutoMoneda.Controls.Add(Me.lblfwiIDTipoApunte)
        Me.PanelTipoAutoMoneda.Controls.Add(Me.fwiIDTipoApunte)
        Me.PanelTipoAutoMoneda.Controls.Add(Me.lblfwiMoneda)
        Me.PanelTipoAutoMoneda.Controls.Add(Me.fwiMoneda)
        Me.PanelTipoAutoMoneda.Controls.Add(Me.lblfwiTipoGeneracion)
        Me.PanelTipoAutoMoneda.Location = New System.Drawing.Point(348, 86)
        Me.PanelTipoAutoMoneda.Name = "PanelTipoAutoMoneda"
        Me.PanelTipoAutoMoneda.Size = New System.Drawing.Size(118, 77)
        Me.PanelTipoAutoMoneda.TabIndex = 69
        '
        'fwiTipoGeneracion
        '
        fwiTipoGeneracion_DesignTimeLayout.LayoutString = resources.GetString("fwiTipoGeneracion_DesignTimeLayout.LayoutString")
        Me.fwiTipoGeneracion.DesignTimeLayout = fwiTipoGeneracion_DesignTimeLayout
        Me.fwiTipoGeneracion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTipoGeneracion.Location = New System.Drawing.Point(70, 28)
        Me.fwiTipoGeneracion.Name = "fwiTipoGeneracion"
        Me.fwiTipoGeneracion.PrimaryDataFields = "Value"
        Me.fwiTipoGeneracion.SecondaryDataFields = "Text"
        Me.fwiTipoGeneracion.SelectedIndex = -1
        Me.fwiTipoGeneracion.SelectedItem = Nothing
        Me.fwiTipoGeneracion.Size = New System.Drawing.Size(45, 21)
        Me.fwiTipoGeneracion.TabIndex = 56
        '
        'lblfwiIDTipoApunte
        '
        Me.lblfwiIDTipoApunte.Location = New System.Drawing.Point(6, 8)
        Me.lblfwiIDTipoApunte.Name = "lblfwiIDTipoApunte"
        Me.lblfwiIDTipoApunte.Size = New System.Drawing.Size(31, 13)
        Me.lblfwiIDTipoApunte.TabIndex = 60
        Me.lblfwiIDTipoApunte.Text = "Tipo"
        '
        'fwiIDTipoApunte
        '
        fwiIDTipoApunte_DesignTimeLayout.LayoutString = resources.GetString("fwiIDTipoApunte_DesignTimeLayout.LayoutString")
        Me.fwiIDTipoApunte.DesignTimeLayout = fwiIDTipoApunte_DesignTimeLayout
        Me.fwiIDTipoApunte.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDTipoApunte.DisplayMember = "Abreviatura"
        Me.fwiIDTipoApunte.EntityName = "TipoApunte"
        Me.fwiIDTipoApunte.Location = New System.Drawing.Point(70, 4)
        Me.fwiIDTipoApunte.Name = "fwiIDTipoApunte"
        Me.fwiIDTipoApunte.PrimaryDataFields = "IDTipoApunte"
        Me.fwiIDTipoApunte.SecondaryDataFields = "IDTipoApunte"
        Me.fwiIDTipoApunte.SelectedIndex = -1
        Me.fwiIDTipoApunte.SelectedItem = Nothing
        Me.fwiIDTipoApunte.Size = New System.Drawing.Size(45, 21)
        Me.fwiIDTipoApunte.TabIndex = 55
        Me.fwiIDTipoApunte.ValueMember = "IDTipoApunte"
        Me.fwiIDTipoApunte.ViewName = "tbMaestroTipoApunte"
        '
        'lblfwiMoneda
        '
        Me.lblfwiMoneda.Location = New System.Drawing.Point(6, 56)
        Me.lblfwiMoneda.Name = "lblfwiMoneda"
        Me.lblfwiMoneda.Size = New System.Drawing.Size(51, 13)
        Me.lblfwiMoneda.TabIndex = 62
        Me.lblfwiMoneda.Text = "Moneda"
        '
        'fwiMoneda
        '
        Me.fwiMoneda.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        fwiMoneda_DesignTimeLayout.LayoutString = resources.GetString("fwiMoneda_DesignTimeLayout.LayoutString")
        Me.fwiMoneda.DesignTimeLayout = fwiMoneda_DesignTimeLayout
        Me.fwiMoneda.DisabledBackColor = System.Drawing.Color.White
        Me.fwiMoneda.DisplayMember = "MONEDA"
        Me.fwiMoneda.EntityName = "Moneda"
        Me.fwiMoneda.Location = New System.Drawing.Point(70, 52)
        Me.fwiMoneda.Name = "fwiMoneda"
        Me.fwiMoneda.PrimaryDataFields = "IDMoneda"
        Me.fwiMoneda.SecondaryDataFields = "IDMoneda"
        Me.fwiMoneda.SelectedIndex = -1
        Me.fwiMoneda.SelectedItem = Nothing
        Me.fwiMoneda.Size = New System.Drawing.Size(45, 21)
        Me.fwiMoneda.TabIndex = 57
        Me.fwiMoneda.ValueMember = "MONEDA"
        Me.fwiMoneda.ViewName = "vMonedaSistema"
        '
        'lblfwiTipoGeneracion
        '
        Me.lblfwiTipoGeneracion.Location = New System.Drawing.Point(6, 30)
        Me.lblfwiTipoGeneracion.Name = "lblfwiTipoGeneracion"
        Me.lblfwiTipoGeneracion.Size = New System.Drawing.Size(65, 13)
        Me.lblfwiTipoGeneracion.TabIndex = 58
        Me.lblfwiTipoGeneracion.Text = "Exportado"
        '
        'PanelPic
        '
        Me.PanelPic.Controls.Add(Me.lblDescCContable)
        Me.PanelPic.Controls.Add(Me.tbsEjercicio)
        Me.PanelPic.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelPic.Location = New System.Drawing.Point(0, 228)
        Me.PanelPic.Name = "PanelPic"
        Me.PanelPic.Size = New System.Drawing.Size(688, 38)
        Me.PanelPic.TabIndex = 5
        '
        'lblDescCContable
        '
        Me.lblDescCContable.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDescCContable.Location = New System.Drawing.Point(0, 25)
        Me.lblDescCContable.Name = "lblDescCContable"
        Me.lblDescCContable.Size = New System.Drawing.Size(0, 13)
        Me.lblDescCContable.TabIndex = 8
        Me.lblDescCContable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbsEjercicio
        '
        Me.tbsEjercicio.BackColor = System.Drawing.Color.Silver
        Me.tbsEjercicio.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbsEjercicio.Location = New System.Drawing.Point(0, 0)
        Me.tbsEjercicio.Name = "tbsEjercicio"
        Me.tbsEjercicio.Size = New System.Drawing.Size(688, 24)
        Me.tbsEjercicio.TabIndex = 7
        Me.tbsEjercicio.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagePicCriterios})
        Me.tbsEjercicio.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Right
        Me.tbsEjercicio.UseThemes = True
        '
        'TabPagePicCriterios
        '
        Me.TabPagePicCriterios.Location = New System.Drawing.Point(1, 1)
        Me.TabPagePicCriterios.Name = "TabPagePicCriterios"
        Me.TabPagePicCriterios.Size = New System.Drawing.Size(686, 2)
        Me.TabPagePicCriterios.TabStop = True
        Me.TabPagePicCriterios.Text = "PicCriterios"
        '
        'DiarioContable
        '
        Me.DiarioContable.Key = "DiarioContable"
        Me.DiarioContable.Name = "DiarioContable"
        Me.DiarioContable.Text = "Diario Contable"
        '
        'DiarioAnalitico
        '
        Me.DiarioAnalitico.Key = "DiarioAnalitico"
        Me.DiarioAnalitico.Name = "DiarioAnalitico"
        Me.DiarioAnalitico.Text = "Diario Analítico"
        '
        'ToggleDiario
        '
        Me.ToggleDiario.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.DiarioContable1, Me.DiarioAnalitico1, Me.DiarioConsolidacion1, Me.DiarioConsolidacionAnalitico1, Me.DiarioExportacion1, Me.DiarioEliminacion1})
        Me.ToggleDiario.Icon = CType(resources.GetObject("ToggleDiario.Icon"), System.Drawing.Icon)
        Me.ToggleDiario.Key = "ToggleDiario"
        Me.ToggleDiario.Name = "ToggleDiario"
        Me.ToggleDiario.Text = "Toggle Diario"
        '
        'DiarioContable1
        '
        Me.DiarioContable1.Key = "DiarioContable"
        Me.DiarioContable1.Name = "DiarioContable1"
        '
        'DiarioAnalitico1
        '
        Me.DiarioAnalitico1.Key = "DiarioAnalitico"
        Me.DiarioAnalitico1.Name = "DiarioAnalitico1"
        '
        'DiarioConsolidacion1
        '
        Me.DiarioConsolidacion1.Key = "DiarioConsolidacion"
        Me.DiarioConsolidacion1.Name = "DiarioConsolidacion1"
        '
        'DiarioConsolidacionAnalitico1
        '
        Me.DiarioConsolidacionAnalitico1.Key = "DiarioConsolidacionAnalitico"
        Me.DiarioConsolidacionAnalitico1.Name = "DiarioConsolidacionAnalitico1"
        '
        'DiarioExportacion1
        '
        Me.DiarioExportacion1.Key = "DiarioExportacion"
        Me.DiarioExportacion1.Name = "DiarioExportacion1"
        '
        'DiarioEliminacion1
        '
        Me.DiarioEliminacion1.Key = "DiarioEliminacion"
        Me.DiarioEliminacion1.Name = "DiarioEliminacion1"
        '
        'ToggleDiario1
        '
        Me.ToggleDiario1.Key = "ToggleDiario"
        Me.ToggleDiario1.Name = "ToggleDiario1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'DiarioExportacion
        '
        Me.DiarioExportacion.Key = "DiarioExportacion"
        Me.DiarioExportacion.Name = "DiarioExportacion"
        Me.DiarioExportacion.Text = "Diario Exportación"
        '
        'DiarioConsolidacion
        '
        Me.DiarioConsolidacion.Key = "DiarioConsolidacion"
        Me.DiarioConsolidacion.Name = "DiarioConsolidacion"
        Me.DiarioConsolidacion.Text = "Diario Consolidación"
        '
        'DiarioConsolidacionAnalitico
        '
        Me.DiarioConsolidacionAnalitico.Key = "DiarioConsolidacionAnalitico"
        Me.DiarioConsolidacionAnalitico.Name = "DiarioConsolidacionAnalitico"
        Me.DiarioConsolidacionAnalitico.Text = "Diario Consolidación Analítico"
        '
        'PanelDescApunte
        '
        Me.PanelDescApunte.Controls.Add(Me.lblfwiDescApunte)
        Me.PanelDescApunte.Controls.Add(Me.fwiDescApunte)
        Me.PanelDescApunte.Location = New System.Drawing.Point(468, 135)
        Me.PanelDescApunte.Name = "PanelDescApunte"
        Me.PanelDescApunte.Size = New System.Drawing.Size(215, 26)
        Me.PanelDescApunte.TabIndex = 79
        '
        'lblfwiDescApunte
        '
        Me.lblfwiDescApunte.Location = New System.Drawing.Point(4, 5)
        Me.lblfwiDescApunte.Name = "lblfwiDescApunte"
        Me.lblfwiDescApunte.Size = New System.Drawing.Size(39, 13)
        Me.lblfwiDescApunte.TabIndex = 63
        Me.lblfwiDescApunte.Text = "Desc."
        '
        'fwiDescApunte
        '
        Me.fwiDescApunte.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescApunte.Location = New System.Drawing.Point(44, 3)
        Me.fwiDescApunte.Name = "fwiDescApunte"
        Me.fwiDescApunte.Size = New System.Drawing.Size(166, 21)
        Me.fwiDescApunte.TabIndex = 64
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder.ico")
        Me.ImageList1.Images.SetKeyName(1, "folder_view.ico")
        Me.ImageList1.Images.SetKeyName(2, "folder_delete.ico")
        Me.ImageList1.Images.SetKeyName(3, "xContratosComer.ico")
        Me.ImageList1.Images.SetKeyName(4, "document.ico")
        Me.ImageList1.Images.SetKeyName(5, "document_check.ico")
        '
        'DiarioEliminacion
        '
        Me.DiarioEliminacion.Key = "DiarioEliminacion"
        Me.DiarioEliminacion.Name = "DiarioEliminacion"
        Me.DiarioEliminacion.Text = "Diario Eliminación"
        '
        'CIDiarioContBase
        '
        Me.AllowUpdate = true
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 525)
        Me.EntityName = "DiarioContable"
        Me.KeyField = "IDApunte"
        Me.Name = "CIDiarioContBase"
        Me.ViewName = "vCtlCIDiarioCont"
        Me.FilterPanel.ResumeLayout(false)
        Me.CIMntoGridPanel.ResumeLayout(false)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(false)
        Me.MainPanelCIMntoContainer.ResumeLayout(false)
        Me.PanelCuentaAsiento.ResumeLayout(false)
        Me.PanelCuentaAsiento.PerformLayout
        Me.PanelTipoAutoMoneda.ResumeLayout(false)
        Me.PanelTipoAutoMoneda.PerformLayout
        CType(Me.fwiTipoGeneracion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiIDTipoApunte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiMoneda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPic.ResumeLayout(false)
        Me.PanelPic.PerformLayout
        CType(Me.tbsEjercicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbsEjercicio.ResumeLayout(false)
        Me.PanelDescApunte.ResumeLayout(false)
        Me.PanelDescApunte.PerformLayout
        Me.ResumeLayout(false)

    End Sub

#End Region

End Class

End Namespace
