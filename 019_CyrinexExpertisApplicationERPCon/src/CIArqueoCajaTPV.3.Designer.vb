Partial Public Class CIArqueoCajaTPV
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GrdAlbaranesRes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdDiarioCajaRes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdVentasFact_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdVentasAlb_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdMovCaja_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdMovCaja_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column1.ButtonImage")
        Dim GrdMovCaja_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column4.ButtonImage")
        Dim GrdMovCaja_DesignTimeLayout_Reference_2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column7.ButtonImage")
        Dim GrdMovCaja_DesignTimeLayout_Reference_3 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column9.ButtonImage")
        Dim GrdAlbAparcados_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdAlbNoFacturados_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdArticulosTPV_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdCierresCaja_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbTPVCierre_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbCierres_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbFacturado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbTPV_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbCierreMovCaja_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbTPVMovCaja_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbTPVVentasFact_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIArqueoCajaTPV))
        Me.tbCtlArqueo = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UITbResumenEco = New Janus.Windows.UI.Tab.UITabPage
        Me.SplitPrincipal = New System.Windows.Forms.SplitContainer
        Me.FrmIngAlbRes = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdAlbaranesRes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.SplMovCaja = New System.Windows.Forms.SplitContainer
        Me.FrmGastos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdDiarioCajaRes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.SplitResumen = New System.Windows.Forms.SplitContainer
        Me.FrmVtasEfectivo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FrmSep1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.NtbComprasEfectivo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblComprasEfectivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTotalEfectivo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblTotalEfectivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbSaldoEfectivoCaja = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblSaldoEfectivoCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmResumen = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.NtbVtasEfectivo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblOtrasVtas = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbOtrasVentas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblVtasTarjeta = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbVtasTarjeta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblTotalVtas = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTotalVentas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblVtasEfectivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmSaldosCaja = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Frame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.NtbRecuento = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblFinalRecuento = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCierre = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblSaldoInicial = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbDiferenciaCaja = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbSaldoInicialCaja = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblDiferenciaCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbSaldoFinalCaja = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblSaldoFinal = New Cyrinex.Expertis.Engine.UI.Label
        Me.UITbVentasFact = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdVentasFact = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UITbVentasAlb = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdVentasAlb = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UItbMovCaja = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdMovCaja = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UITbAlbApar = New Janus.Windows.UI.Tab.UITabPage
        Me.SplTicketsAlb = New System.Windows.Forms.SplitContainer
        Me.FrmTicketsAparcados = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdAlbAparcados = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FrmTicketsNoCobrados = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdAlbNoFacturados = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UITbArtTPV = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdArticulosTPV = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdCierresCaja = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlFiltrosCierres = New Cyrinex.Expertis.Engine.UI.Panel
        Me.AdvCentroGestionCierre = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCentroGestionCierre = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTPVCierre = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ClbFechaCierre = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaCierre = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTPVCierre = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmFiltrosArqueo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PnlFiltrosAparArtFactAlbRes = New Cyrinex.Expertis.Engine.UI.Panel
        Me.CmbCierres = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblCierreRes = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbFacturado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblFacturado = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaAlbHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaAlbDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.CmbTPV = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.AdvCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFechaAlbHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaAlbDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTPV = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlFiltrosMovCaja = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblTPVMovCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTPVMovCaja = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CmbCierreMovCaja = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblCierreMovCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaApunteHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaApunteDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.AdvCentroGestMovCaja = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvOperarioMovCaja = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaApunteDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaApunteHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCentrosGestMovCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlFiltrosVentasFactVentas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ClbFechaFacturaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaFacturaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.CmbTPVVentasFact = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.AdvTipoVentasFact = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvArticuloVentasFact = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvFamiliaVentasFact = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvCentroGestVentasFact = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LbLFamiliaFact = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTipoFact = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblArticuloFact = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaTicketHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaTicketDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTPVVentasFact = New Cyrinex.Expertis.Engine.UI.Label
        Me.LbLCentroGestionFact = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmdVerFiltros = New Janus.Windows.UI.CommandBars.UICommand("CmdVerFiltros")
        Me.CmdVerFiltros1 = New Janus.Windows.UI.CommandBars.UICommand("CmdVerFiltros")
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.tbCtlArqueo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbCtlArqueo.SuspendLayout()
        Me.UITbResumenEco.SuspendLayout()
        Me.SplitPrincipal.Panel1.SuspendLayout()
        Me.SplitPrincipal.Panel2.SuspendLayout()
        Me.SplitPrincipal.SuspendLayout()
        Me.FrmIngAlbRes.SuspendLayout()
        CType(Me.GrdAlbaranesRes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplMovCaja.Panel1.SuspendLayout()
        Me.SplMovCaja.Panel2.SuspendLayout()
        Me.SplMovCaja.SuspendLayout()
        Me.FrmGastos.SuspendLayout()
        CType(Me.GrdDiarioCajaRes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitResumen.Panel1.SuspendLayout()
        Me.SplitResumen.Panel2.SuspendLayout()
        Me.SplitResumen.SuspendLayout()
        Me.FrmVtasEfectivo.SuspendLayout()
        Me.FrmResumen.SuspendLayout()
        Me.FrmSaldosCaja.SuspendLayout()
        Me.UITbVentasFact.SuspendLayout()
        CType(Me.GrdVentasFact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UITbVentasAlb.SuspendLayout()
        CType(Me.GrdVentasAlb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UItbMovCaja.SuspendLayout()
        CType(Me.GrdMovCaja, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UITbAlbApar.SuspendLayout()
        Me.SplTicketsAlb.Panel1.SuspendLayout()
        Me.SplTicketsAlb.Panel2.SuspendLayout()
        Me.SplTicketsAlb.SuspendLayout()
        Me.FrmTicketsAparcados.SuspendLayout()
        CType(Me.GrdAlbAparcados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmTicketsNoCobrados.SuspendLayout()
        CType(Me.GrdAlbNoFacturados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UITbArtTPV.SuspendLayout()
        CType(Me.GrdArticulosTPV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage1.SuspendLayout()
        CType(Me.GrdCierresCaja, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlFiltrosCierres.suspendlayout()
        CType(Me.CmbTPVCierre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmFiltrosArqueo.SuspendLayout()
        Me.PnlFiltrosAparArtFactAlbRes.suspendlayout()
        CType(Me.CmbCierres, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbFacturado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTPV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlFiltrosMovCaja.suspendlayout()
        CType(Me.CmbTPVMovCaja, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbCierreMovCaja, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlFiltrosVentasFactVentas.suspendlayout()
        CType(Me.CmbTPVVentasFact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.CmdVerFiltros})
        '
        'CheckAll
        '
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Text = ""
        '
        'UncheckAll
        '
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Text = ""
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        Me.ExecuteQuery.Text = ""
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Text = ""
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        Me.ClearFilter.Text = ""
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        Me.Export.Text = ""
        '
        'Toolbar
        '
        Me.Toolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.CmdVerFiltros1})
        Me.Toolbar.Location = New System.Drawing.Point(49, 0)
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(2, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.tbCtlArqueo)
        Me.MainPanel.Controls.Add(Me.FrmFiltrosArqueo)
        Me.MainPanel.Size = New System.Drawing.Size(809, 678)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(809, 678)
        '
        'tbCtlArqueo
        '
        Me.tbCtlArqueo.BackColor = System.Drawing.Color.White
        Me.tbCtlArqueo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbCtlArqueo.Location = New System.Drawing.Point(0, 0)
        Me.tbCtlArqueo.Name = "tbCtlArqueo"
        Me.tbCtlArqueo.Size = New System.Drawing.Size(809, 594)
        Me.tbCtlArqueo.TabIndex = 0
        Me.tbCtlArqueo.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UITbResumenEco, Me.UITbVentasFact, Me.UITbVentasAlb, Me.UItbMovCaja, Me.UITbAlbApar, Me.UITbArtTPV, Me.UiTabPage1})
        Me.tbCtlArqueo.UseThemes = True
        '
        'UITbResumenEco
        '
        Me.UITbResumenEco.Controls.Add(Me.SplitPrincipal)
        Me.UITbResumenEco.Key = "tbResumenEco"
        Me.UITbResumenEco.Location = New System.Drawing.Point(1, 21)
        Me.UITbResumenEco.Name = "UITbResumenEco"
        Me.UITbResumenEco.Size = New System.Drawing.Size(807, 572)
        Me.UITbResumenEco.TabStop = True
        Me.UITbResumenEco.Text = "Ventas Día TPV"
        '
        'SplitPrincipal
        '
        Me.SplitPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitPrincipal.IsSplitterFixed = True
        Me.SplitPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.SplitPrincipal.Name = "SplitPrincipal"
        '
        'SplitPrincipal.Panel1
        '
        Me.SplitPrincipal.Panel1.Controls.Add(Me.FrmIngAlbRes)
        '
        'SplitPrincipal.Panel2
        '
        Me.SplitPrincipal.Panel2.Controls.Add(Me.SplMovCaja)
        Me.SplitPrincipal.Size = New System.Drawing.Size(807, 572)
        Me.SplitPrincipal.SplitterDistance = 386
        Me.SplitPrincipal.TabIndex = 1
        '
        'FrmIngAlbRes
        '
        Me.FrmIngAlbRes.Controls.Add(Me.GrdAlbaranesRes)
        Me.FrmIngAlbRes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmIngAlbRes.Location = New System.Drawing.Point(0, 0)
        Me.FrmIngAlbRes.Name = "FrmIngAlbRes"
        Me.FrmIngAlbRes.Size = New System.Drawing.Size(386, 572)
        Me.FrmIngAlbRes.TabIndex = 5
        Me.FrmIngAlbRes.TabStop = False
        Me.FrmIngAlbRes.Text = "Ventas"
        '
        'GrdAlbaranesRes
        '
        Me.GrdAlbaranesRes.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdAlbaranesRes.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdAlbaranesRes.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdAlbaranesRes.AlternatingColors = True
        GrdAlbaranesRes_DesignTimeLayout.LayoutString = resources.GetString("GrdAlbaranesRes_DesignTimeLayout.LayoutString")
        Me.GrdAlbaranesRes.DesignTimeLayout = GrdAlbaranesRes_DesignTimeLayout
        Me.GrdAlbaranesRes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdAlbaranesRes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdAlbaranesRes.EntityName = "AlbaranVentaCabecera"
        Me.GrdAlbaranesRes.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdAlbaranesRes.KeyField = "IDAlbaran"
        Me.GrdAlbaranesRes.Location = New System.Drawing.Point(3, 17)
        Me.GrdAlbaranesRes.Name = "GrdAlbaranesRes"
        Me.GrdAlbaranesRes.PrimaryDataFields = Nothing
        Me.GrdAlbaranesRes.SecondaryDataFields = Nothing
        Me.GrdAlbaranesRes.Size = New System.Drawing.Size(380, 552)
        Me.GrdAlbaranesRes.TabIndex = 0
        Me.GrdAlbaranesRes.TotalRow = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GrdAlbaranesRes.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdAlbaranesRes.ViewName = "vFrmTPVAlbRes"
        '
        'SplMovCaja
        '
        Me.SplMovCaja.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplMovCaja.IsSplitterFixed = True
        Me.SplMovCaja.Location = New System.Drawing.Point(0, 0)
        Me.SplMovCaja.Name = "SplMovCaja"
        Me.SplMovCaja.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplMovCaja.Panel1
        '
        Me.SplMovCaja.Panel1.Controls.Add(Me.FrmGastos)
        '
        'SplMovCaja.Panel2
        '
        Me.SplMovCaja.Panel2.Controls.Add(Me.SplitResumen)
        Me.SplMovCaja.Panel2.Controls.Add(Me.FrmSaldosCaja)
        Me.SplMovCaja.Size = New System.Drawing.Size(417, 572)
        Me.SplMovCaja.SplitterDistance = 264
        Me.SplMovCaja.TabIndex = 6
        '
        'FrmGastos
        '
        Me.FrmGastos.Controls.Add(Me.GrdDiarioCajaRes)
        Me.FrmGastos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmGastos.Location = New System.Drawing.Point(0, 0)
        Me.FrmGastos.Name = "FrmGastos"
        Me.FrmGastos.Size = New System.Drawing.Size(417, 264)
        Me.FrmGastos.TabIndex = 2
        Me.FrmGastos.TabStop = False
        Me.FrmGastos.Text = "Movimientos Caja"
        '
        'GrdDiarioCajaRes
        '
        Me.GrdDiarioCajaRes.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdDiarioCajaRes.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdDiarioCajaRes.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdDiarioCajaRes.AlternatingColors = True
        GrdDiarioCajaRes_DesignTimeLayout.LayoutString = resources.GetString("GrdDiarioCajaRes_DesignTimeLayout.LayoutString")
        Me.GrdDiarioCajaRes.DesignTimeLayout = GrdDiarioCajaRes_DesignTimeLayout
        Me.GrdDiarioCajaRes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdDiarioCajaRes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdDiarioCajaRes.EntityName = "DiarioCaja"
        Me.GrdDiarioCajaRes.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdDiarioCajaRes.KeyField = "IDDiarioCaja"
        Me.GrdDiarioCajaRes.Location = New System.Drawing.Point(3, 17)
        Me.GrdDiarioCajaRes.Name = "GrdDiarioCajaRes"
        Me.GrdDiarioCajaRes.PrimaryDataFields = Nothing
        Me.GrdDiarioCajaRes.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Standard
        Me.GrdDiarioCajaRes.RequeryManually = True
        Me.GrdDiarioCajaRes.SecondaryDataFields = Nothing
        Me.GrdDiarioCajaRes.Size = New System.Drawing.Size(411, 244)
        Me.GrdDiarioCajaRes.TabIndex = 0
        Me.GrdDiarioCajaRes.TotalRow = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GrdDiarioCajaRes.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdDiarioCajaRes.ViewName = "tbDiarioCaja"
        '
        'SplitResumen
        '
        Me.SplitResumen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitResumen.Location = New System.Drawing.Point(0, 129)
        Me.SplitResumen.Name = "SplitResumen"
        '
        'SplitResumen.Panel1
        '
        Me.SplitResumen.Panel1.Controls.Add(Me.FrmVtasEfectivo)
        '
        'SplitResumen.Panel2
        '
        Me.SplitResumen.Panel2.Controls.Add(Me.FrmResumen)
        Me.SplitResumen.Size = New System.Drawing.Size(417, 175)
        Me.SplitResumen.SplitterDistance = 210
        Me.SplitResumen.TabIndex = 5
        '
        'FrmVtasEfectivo
        '
        Me.FrmVtasEfectivo.Controls.Add(Me.FrmSep1)
        Me.FrmVtasEfectivo.Controls.Add(Me.NtbComprasEfectivo)
        Me.FrmVtasEfectivo.Controls.Add(Me.LblComprasEfectivo)
        Me.FrmVtasEfectivo.Controls.Add(Me.NtbTotalEfectivo)
        Me.FrmVtasEfectivo.Controls.Add(Me.LblTotalEfectivo)
        Me.FrmVtasEfectivo.Controls.Add(Me.NtbSaldoEfectivoCaja)
        Me.FrmVtasEfectivo.Controls.Add(Me.LblSaldoEfectivoCaja)
        Me.FrmVtasEfectivo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmVtasEfectivo.Location = New System.Drawing.Point(0, 0)
        Me.FrmVtasEfectivo.Name = "FrmVtasEfectivo"
        Me.FrmVtasEfectivo.Size = New System.Drawing.Size(210, 175)
        Me.FrmVtasEfectivo.TabIndex = 3
        Me.FrmVtasEfectivo.TabStop = False
        Me.FrmVtasEfectivo.Text = "Mov. Caja"
        '
        'FrmSep1
        '
        Me.FrmSep1.Location = New System.Drawing.Point(10, 74)
        Me.FrmSep1.Name = "FrmSep1"
        Me.FrmSep1.Size = New System.Drawing.Size(195, 3)
        Me.FrmSep1.TabIndex = 17
        Me.FrmSep1.TabStop = False
        '
        'NtbComprasEfectivo
        '
        Me.NtbComprasEfectivo.DisabledBackColor = System.Drawing.Color.White
        Me.NtbComprasEfectivo.Enabled = False
        Me.NtbComprasEfectivo.Location = New System.Drawing.Point(118, 50)
        Me.NtbComprasEfectivo.Name = "NtbComprasEfectivo"
        Me.NtbComprasEfectivo.ReadOnly = True
        Me.NtbComprasEfectivo.Size = New System.Drawing.Size(86, 21)
        Me.NtbComprasEfectivo.TabIndex = 14
        '
        'LblComprasEfectivo
        '
        Me.LblComprasEfectivo.Location = New System.Drawing.Point(6, 54)
        Me.LblComprasEfectivo.Name = "LblComprasEfectivo"
        Me.LblComprasEfectivo.Size = New System.Drawing.Size(97, 13)
        Me.LblComprasEfectivo.TabIndex = 13
        Me.LblComprasEfectivo.Text = "Salidas Efectivo"
        Me.LblComprasEfectivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbTotalEfectivo
        '
        Me.NtbTotalEfectivo.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalEfectivo.Enabled = False
        Me.NtbTotalEfectivo.Location = New System.Drawing.Point(118, 83)
        Me.NtbTotalEfectivo.Name = "NtbTotalEfectivo"
        Me.NtbTotalEfectivo.ReadOnly = True
        Me.NtbTotalEfectivo.Size = New System.Drawing.Size(86, 21)
        Me.NtbTotalEfectivo.TabIndex = 12
        '
        'LblTotalEfectivo
        '
        Me.LblTotalEfectivo.Location = New System.Drawing.Point(6, 87)
        Me.LblTotalEfectivo.Name = "LblTotalEfectivo"
        Me.LblTotalEfectivo.Size = New System.Drawing.Size(83, 13)
        Me.LblTotalEfectivo.TabIndex = 11
        Me.LblTotalEfectivo.Text = "Total Efectivo"
        Me.LblTotalEfectivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbSaldoEfectivoCaja
        '
        Me.NtbSaldoEfectivoCaja.DisabledBackColor = System.Drawing.Color.White
        Me.NtbSaldoEfectivoCaja.Enabled = False
        Me.NtbSaldoEfectivoCaja.Location = New System.Drawing.Point(118, 18)
        Me.NtbSaldoEfectivoCaja.Name = "NtbSaldoEfectivoCaja"
        Me.NtbSaldoEfectivoCaja.ReadOnly = True
        Me.NtbSaldoEfectivoCaja.Size = New System.Drawing.Size(86, 21)
        Me.NtbSaldoEfectivoCaja.TabIndex = 3
        '
        'LblSaldoEfectivoCaja
        '
        Me.LblSaldoEfectivoCaja.Location = New System.Drawing.Point(6, 22)
        Me.LblSaldoEfectivoCaja.Name = "LblSaldoEfectivoCaja"
        Me.LblSaldoEfectivoCaja.Size = New System.Drawing.Size(106, 13)
        Me.LblSaldoEfectivoCaja.TabIndex = 1
        Me.LblSaldoEfectivoCaja.Text = "Entradas Efectivo"
        Me.LblSaldoEfectivoCaja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmResumen
        '
        Me.FrmResumen.Controls.Add(Me.Frame1)
        Me.FrmResumen.Controls.Add(Me.NtbVtasEfectivo)
        Me.FrmResumen.Controls.Add(Me.LblOtrasVtas)
        Me.FrmResumen.Controls.Add(Me.NtbOtrasVentas)
        Me.FrmResumen.Controls.Add(Me.LblVtasTarjeta)
        Me.FrmResumen.Controls.Add(Me.NtbVtasTarjeta)
        Me.FrmResumen.Controls.Add(Me.LblTotalVtas)
        Me.FrmResumen.Controls.Add(Me.NtbTotalVentas)
        Me.FrmResumen.Controls.Add(Me.LblVtasEfectivo)
        Me.FrmResumen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmResumen.Location = New System.Drawing.Point(0, 0)
        Me.FrmResumen.Name = "FrmResumen"
        Me.FrmResumen.Size = New System.Drawing.Size(203, 175)
        Me.FrmResumen.TabIndex = 5
        Me.FrmResumen.TabStop = False
        Me.FrmResumen.Text = "Resumen"
        '
        'Frame1
        '
        Me.Frame1.Location = New System.Drawing.Point(14, 110)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(182, 3)
        Me.Frame1.TabIndex = 18
        Me.Frame1.TabStop = False
        '
        'NtbVtasEfectivo
        '
        Me.NtbVtasEfectivo.DisabledBackColor = System.Drawing.Color.White
        Me.NtbVtasEfectivo.Enabled = False
        Me.NtbVtasEfectivo.Location = New System.Drawing.Point(110, 18)
        Me.NtbVtasEfectivo.Name = "NtbVtasEfectivo"
        Me.NtbVtasEfectivo.ReadOnly = True
        Me.NtbVtasEfectivo.Size = New System.Drawing.Size(86, 21)
        Me.NtbVtasEfectivo.TabIndex = 12
        '
        'LblOtrasVtas
        '
        Me.LblOtrasVtas.Location = New System.Drawing.Point(6, 87)
        Me.LblOtrasVtas.Name = "LblOtrasVtas"
        Me.LblOtrasVtas.Size = New System.Drawing.Size(80, 13)
        Me.LblOtrasVtas.TabIndex = 9
        Me.LblOtrasVtas.Text = "Otras Ventas"
        Me.LblOtrasVtas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbOtrasVentas
        '
        Me.NtbOtrasVentas.DisabledBackColor = System.Drawing.Color.White
        Me.NtbOtrasVentas.Enabled = False
        Me.NtbOtrasVentas.Location = New System.Drawing.Point(110, 83)
        Me.NtbOtrasVentas.Name = "NtbOtrasVentas"
        Me.NtbOtrasVentas.ReadOnly = True
        Me.NtbOtrasVentas.Size = New System.Drawing.Size(86, 21)
        Me.NtbOtrasVentas.TabIndex = 10
        '
        'LblVtasTarjeta
        '
        Me.LblVtasTarjeta.Location = New System.Drawing.Point(6, 54)
        Me.LblVtasTarjeta.Name = "LblVtasTarjeta"
        Me.LblVtasTarjeta.Size = New System.Drawing.Size(80, 13)
        Me.LblVtasTarjeta.TabIndex = 4
        Me.LblVtasTarjeta.Text = "Vtas. Tarjeta"
        Me.LblVtasTarjeta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbVtasTarjeta
        '
        Me.NtbVtasTarjeta.DisabledBackColor = System.Drawing.Color.White
        Me.NtbVtasTarjeta.Enabled = False
        Me.NtbVtasTarjeta.Location = New System.Drawing.Point(110, 50)
        Me.NtbVtasTarjeta.Name = "NtbVtasTarjeta"
        Me.NtbVtasTarjeta.ReadOnly = True
        Me.NtbVtasTarjeta.Size = New System.Drawing.Size(86, 21)
        Me.NtbVtasTarjeta.TabIndex = 6
        '
        'LblTotalVtas
        '
        Me.LblTotalVtas.Location = New System.Drawing.Point(6, 127)
        Me.LblTotalVtas.Name = "LblTotalVtas"
        Me.LblTotalVtas.Size = New System.Drawing.Size(76, 13)
        Me.LblTotalVtas.TabIndex = 5
        Me.LblTotalVtas.Text = "Total Ventas"
        Me.LblTotalVtas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbTotalVentas
        '
        Me.NtbTotalVentas.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalVentas.Enabled = False
        Me.NtbTotalVentas.Location = New System.Drawing.Point(110, 123)
        Me.NtbTotalVentas.Name = "NtbTotalVentas"
        Me.NtbTotalVentas.ReadOnly = True
        Me.NtbTotalVentas.Size = New System.Drawing.Size(86, 21)
        Me.NtbTotalVentas.TabIndex = 7
        '
        'LblVtasEfectivo
        '
        Me.LblVtasEfectivo.Location = New System.Drawing.Point(6, 22)
        Me.LblVtasEfectivo.Name = "LblVtasEfectivo"
        Me.LblVtasEfectivo.Size = New System.Drawing.Size(85, 13)
        Me.LblVtasEfectivo.TabIndex = 11
        Me.LblVtasEfectivo.Text = "Vtas. Efectivo"
        Me.LblVtasEfectivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmSaldosCaja
        '
        Me.FrmSaldosCaja.Controls.Add(Me.Frame2)
        Me.FrmSaldosCaja.Controls.Add(Me.NtbRecuento)
        Me.FrmSaldosCaja.Controls.Add(Me.LblFinalRecuento)
        Me.FrmSaldosCaja.Controls.Add(Me.LblCierre)
        Me.FrmSaldosCaja.Controls.Add(Me.LblSaldoInicial)
        Me.FrmSaldosCaja.Controls.Add(Me.NtbDiferenciaCaja)
        Me.FrmSaldosCaja.Controls.Add(Me.NtbSaldoInicialCaja)
        Me.FrmSaldosCaja.Controls.Add(Me.LblDiferenciaCaja)
        Me.FrmSaldosCaja.Controls.Add(Me.NtbSaldoFinalCaja)
        Me.FrmSaldosCaja.Controls.Add(Me.LblSaldoFinal)
        Me.FrmSaldosCaja.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmSaldosCaja.Location = New System.Drawing.Point(0, 0)
        Me.FrmSaldosCaja.Name = "FrmSaldosCaja"
        Me.FrmSaldosCaja.Size = New System.Drawing.Size(417, 129)
        Me.FrmSaldosCaja.TabIndex = 4
        Me.FrmSaldosCaja.TabStop = False
        Me.FrmSaldosCaja.Text = "Saldos Caja"
        '
        'Frame2
        '
        Me.Frame2.Location = New System.Drawing.Point(214, 69)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(195, 3)
        Me.Frame2.TabIndex = 19
        Me.Frame2.TabStop = False
        '
        'NtbRecuento
        '
        Me.NtbRecuento.DisabledBackColor = System.Drawing.Color.White
        Me.NtbRecuento.Enabled = False
        Me.NtbRecuento.Location = New System.Drawing.Point(324, 42)
        Me.NtbRecuento.Name = "NtbRecuento"
        Me.NtbRecuento.ReadOnly = True
        Me.NtbRecuento.Size = New System.Drawing.Size(85, 21)
        Me.NtbRecuento.TabIndex = 18
        '
        'LblFinalRecuento
        '
        Me.LblFinalRecuento.Location = New System.Drawing.Point(219, 46)
        Me.LblFinalRecuento.Name = "LblFinalRecuento"
        Me.LblFinalRecuento.Size = New System.Drawing.Size(60, 13)
        Me.LblFinalRecuento.TabIndex = 17
        Me.LblFinalRecuento.Text = "Recuento"
        Me.LblFinalRecuento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCierre
        '
        Me.LblCierre.Location = New System.Drawing.Point(53, 69)
        Me.LblCierre.Name = "LblCierre"
        Me.LblCierre.Size = New System.Drawing.Size(102, 13)
        Me.LblCierre.TabIndex = 8
        Me.LblCierre.Text = "Cierre Realizado"
        Me.LblCierre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblCierre.Visible = False
        '
        'LblSaldoInicial
        '
        Me.LblSaldoInicial.Location = New System.Drawing.Point(7, 20)
        Me.LblSaldoInicial.Name = "LblSaldoInicial"
        Me.LblSaldoInicial.Size = New System.Drawing.Size(41, 13)
        Me.LblSaldoInicial.TabIndex = 0
        Me.LblSaldoInicial.Text = "Inicial"
        Me.LblSaldoInicial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbDiferenciaCaja
        '
        Me.NtbDiferenciaCaja.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDiferenciaCaja.Enabled = False
        Me.NtbDiferenciaCaja.Location = New System.Drawing.Point(324, 78)
        Me.NtbDiferenciaCaja.Name = "NtbDiferenciaCaja"
        Me.NtbDiferenciaCaja.ReadOnly = True
        Me.NtbDiferenciaCaja.Size = New System.Drawing.Size(85, 21)
        Me.NtbDiferenciaCaja.TabIndex = 16
        '
        'NtbSaldoInicialCaja
        '
        Me.NtbSaldoInicialCaja.DisabledBackColor = System.Drawing.Color.White
        Me.NtbSaldoInicialCaja.Enabled = False
        Me.NtbSaldoInicialCaja.Location = New System.Drawing.Point(118, 16)
        Me.NtbSaldoInicialCaja.Name = "NtbSaldoInicialCaja"
        Me.NtbSaldoInicialCaja.ReadOnly = True
        Me.NtbSaldoInicialCaja.Size = New System.Drawing.Size(86, 21)
        Me.NtbSaldoInicialCaja.TabIndex = 2
        '
        'LblDiferenciaCaja
        '
        Me.LblDiferenciaCaja.Location = New System.Drawing.Point(219, 82)
        Me.LblDiferenciaCaja.Name = "LblDiferenciaCaja"
        Me.LblDiferenciaCaja.Size = New System.Drawing.Size(57, 13)
        Me.LblDiferenciaCaja.TabIndex = 15
        Me.LblDiferenciaCaja.Text = "Dif. Caja"
        Me.LblDiferenciaCaja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbSaldoFinalCaja
        '
        Me.NtbSaldoFinalCaja.DisabledBackColor = System.Drawing.Color.White
        Me.NtbSaldoFinalCaja.Enabled = False
        Me.NtbSaldoFinalCaja.Location = New System.Drawing.Point(324, 16)
        Me.NtbSaldoFinalCaja.Name = "NtbSaldoFinalCaja"
        Me.NtbSaldoFinalCaja.ReadOnly = True
        Me.NtbSaldoFinalCaja.Size = New System.Drawing.Size(85, 21)
        Me.NtbSaldoFinalCaja.TabIndex = 10
        '
        'LblSaldoFinal
        '
        Me.LblSaldoFinal.Location = New System.Drawing.Point(219, 20)
        Me.LblSaldoFinal.Name = "LblSaldoFinal"
        Me.LblSaldoFinal.Size = New System.Drawing.Size(33, 13)
        Me.LblSaldoFinal.TabIndex = 9
        Me.LblSaldoFinal.Text = "Final"
        Me.LblSaldoFinal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UITbVentasFact
        '
        Me.UITbVentasFact.Controls.Add(Me.GrdVentasFact)
        Me.UITbVentasFact.Key = "tbVentasFact"
        Me.UITbVentasFact.Location = New System.Drawing.Point(1, 21)
        Me.UITbVentasFact.Name = "UITbVentasFact"
        Me.UITbVentasFact.Size = New System.Drawing.Size(807, 572)
        Me.UITbVentasFact.TabStop = True
        Me.UITbVentasFact.Text = "Ventas Facturas"
        '
        'GrdVentasFact
        '
        Me.GrdVentasFact.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdVentasFact.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdVentasFact.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdVentasFact.AlternatingColors = True
        GrdVentasFact_DesignTimeLayout.LayoutString = resources.GetString("GrdVentasFact_DesignTimeLayout.LayoutString")
        Me.GrdVentasFact.DesignTimeLayout = GrdVentasFact_DesignTimeLayout
        Me.GrdVentasFact.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdVentasFact.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GrdVentasFact.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdVentasFact.EntityName = "FacturaVentaLinea"
        Me.GrdVentasFact.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdVentasFact.KeyField = "IDLineaFactura"
        Me.GrdVentasFact.Location = New System.Drawing.Point(0, 0)
        Me.GrdVentasFact.Name = "GrdVentasFact"
        Me.GrdVentasFact.PrimaryDataFields = Nothing
        Me.GrdVentasFact.SecondaryDataFields = Nothing
        Me.GrdVentasFact.Size = New System.Drawing.Size(807, 572)
        Me.GrdVentasFact.TabIndex = 0
        Me.GrdVentasFact.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdVentasFact.ViewName = "vFrmTPVVentasFactArqueo"
        '
        'UITbVentasAlb
        '
        Me.UITbVentasAlb.Controls.Add(Me.GrdVentasAlb)
        Me.UITbVentasAlb.Key = "tbVentasAlb"
        Me.UITbVentasAlb.Location = New System.Drawing.Point(1, 21)
        Me.UITbVentasAlb.Name = "UITbVentasAlb"
        Me.UITbVentasAlb.Size = New System.Drawing.Size(807, 572)
        Me.UITbVentasAlb.TabStop = True
        Me.UITbVentasAlb.Text = "Ventas"
        '
        'GrdVentasAlb
        '
        Me.GrdVentasAlb.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdVentasAlb.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdVentasAlb.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdVentasAlb.AlternatingColors = True
        GrdVentasAlb_DesignTimeLayout.LayoutString = resources.GetString("GrdVentasAlb_DesignTimeLayout.LayoutString")
        Me.GrdVentasAlb.DesignTimeLayout = GrdVentasAlb_DesignTimeLayout
        Me.GrdVentasAlb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdVentasAlb.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdVentasAlb.EntityName = "AlbaranVentaFormaPago"
        Me.GrdVentasAlb.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdVentasAlb.KeyField = "IDAlbVentaFormaPago"
        Me.GrdVentasAlb.Location = New System.Drawing.Point(0, 0)
        Me.GrdVentasAlb.Name = "GrdVentasAlb"
        Me.GrdVentasAlb.PrimaryDataFields = Nothing
        Me.GrdVentasAlb.SecondaryDataFields = Nothing
        Me.GrdVentasAlb.Size = New System.Drawing.Size(807, 572)
        Me.GrdVentasAlb.TabIndex = 0
        Me.GrdVentasAlb.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdVentasAlb.UseCheck = True
        Me.GrdVentasAlb.ViewName = "vFrmTPVVentasAlbArqueo"
        '
        'UItbMovCaja
        '
        Me.UItbMovCaja.Controls.Add(Me.GrdMovCaja)
        Me.UItbMovCaja.Key = "tbMovCaja"
        Me.UItbMovCaja.Location = New System.Drawing.Point(1, 21)
        Me.UItbMovCaja.Name = "UItbMovCaja"
        Me.UItbMovCaja.Size = New System.Drawing.Size(807, 572)
        Me.UItbMovCaja.TabStop = True
        Me.UItbMovCaja.Text = "Movimientos de Caja"
        '
        'GrdMovCaja
        '
        Me.GrdMovCaja.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdMovCaja.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdMovCaja.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdMovCaja.AlternatingColors = True
        GrdMovCaja_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GrdMovCaja_DesignTimeLayout_Reference_0.Instance"), Object)
        GrdMovCaja_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("GrdMovCaja_DesignTimeLayout_Reference_1.Instance"), Object)
        GrdMovCaja_DesignTimeLayout_Reference_2.Instance = CType(resources.GetObject("GrdMovCaja_DesignTimeLayout_Reference_2.Instance"), Object)
        GrdMovCaja_DesignTimeLayout_Reference_3.Instance = CType(resources.GetObject("GrdMovCaja_DesignTimeLayout_Reference_3.Instance"), Object)
        GrdMovCaja_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GrdMovCaja_DesignTimeLayout_Reference_0, GrdMovCaja_DesignTimeLayout_Reference_1, GrdMovCaja_DesignTimeLayout_Reference_2, GrdMovCaja_DesignTimeLayout_Reference_3})
        GrdMovCaja_DesignTimeLayout.LayoutString = resources.GetString("GrdMovCaja_DesignTimeLayout.LayoutString")
        Me.GrdMovCaja.DesignTimeLayout = GrdMovCaja_DesignTimeLayout
        Me.GrdMovCaja.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdMovCaja.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GrdMovCaja.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdMovCaja.EntityName = "DiarioCaja"
        Me.GrdMovCaja.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdMovCaja.Location = New System.Drawing.Point(0, 0)
        Me.GrdMovCaja.Name = "GrdMovCaja"
        Me.GrdMovCaja.PrimaryDataFields = Nothing
        Me.GrdMovCaja.RequeryManually = True
        Me.GrdMovCaja.SecondaryDataFields = Nothing
        Me.GrdMovCaja.Size = New System.Drawing.Size(807, 572)
        Me.GrdMovCaja.TabIndex = 11
        Me.GrdMovCaja.Tag = "IdRec=5878:11097:5301:11300:11301:11302:6957:4564:5885:5165:5861:5288:5862:5863:" & _
            "5847:5865:5840:5866:5841:5319:;"
        Me.GrdMovCaja.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdMovCaja.ViewName = "vfrmTPVMovCajaArqueo"
        '
        'UITbAlbApar
        '
        Me.UITbAlbApar.Controls.Add(Me.SplTicketsAlb)
        Me.UITbAlbApar.Key = "tbAlbApar"
        Me.UITbAlbApar.Location = New System.Drawing.Point(1, 21)
        Me.UITbAlbApar.Name = "UITbAlbApar"
        Me.UITbAlbApar.Size = New System.Drawing.Size(807, 572)
        Me.UITbAlbApar.TabStop = True
        Me.UITbAlbApar.Text = "Ventas Aparcadas / Ventas No Cobradas"
        '
        'SplTicketsAlb
        '
        Me.SplTicketsAlb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplTicketsAlb.Location = New System.Drawing.Point(0, 0)
        Me.SplTicketsAlb.Name = "SplTicketsAlb"
        Me.SplTicketsAlb.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplTicketsAlb.Panel1
        '
        Me.SplTicketsAlb.Panel1.Controls.Add(Me.FrmTicketsAparcados)
        '
        'SplTicketsAlb.Panel2
        '
        Me.SplTicketsAlb.Panel2.Controls.Add(Me.FrmTicketsNoCobrados)
        Me.SplTicketsAlb.Size = New System.Drawing.Size(807, 572)
        Me.SplTicketsAlb.SplitterDistance = 289
        Me.SplTicketsAlb.TabIndex = 1
        '
        'FrmTicketsAparcados
        '
        Me.FrmTicketsAparcados.Controls.Add(Me.GrdAlbAparcados)
        Me.FrmTicketsAparcados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmTicketsAparcados.Location = New System.Drawing.Point(0, 0)
        Me.FrmTicketsAparcados.Name = "FrmTicketsAparcados"
        Me.FrmTicketsAparcados.Size = New System.Drawing.Size(807, 289)
        Me.FrmTicketsAparcados.TabIndex = 0
        Me.FrmTicketsAparcados.TabStop = False
        Me.FrmTicketsAparcados.Text = "Ventas Aparcadas"
        '
        'GrdAlbAparcados
        '
        Me.GrdAlbAparcados.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdAlbAparcados.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdAlbAparcados.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdAlbAparcados.AlternatingColors = True
        GrdAlbAparcados_DesignTimeLayout.LayoutString = resources.GetString("GrdAlbAparcados_DesignTimeLayout.LayoutString")
        Me.GrdAlbAparcados.DesignTimeLayout = GrdAlbAparcados_DesignTimeLayout
        Me.GrdAlbAparcados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdAlbAparcados.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdAlbAparcados.EntityName = "AlbaranVentaLinea"
        Me.GrdAlbAparcados.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdAlbAparcados.KeyField = "IDLineaAlbaran"
        Me.GrdAlbAparcados.Location = New System.Drawing.Point(3, 17)
        Me.GrdAlbAparcados.Name = "GrdAlbAparcados"
        Me.GrdAlbAparcados.PrimaryDataFields = Nothing
        Me.GrdAlbAparcados.SecondaryDataFields = Nothing
        Me.GrdAlbAparcados.Size = New System.Drawing.Size(801, 269)
        Me.GrdAlbAparcados.TabIndex = 0
        Me.GrdAlbAparcados.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdAlbAparcados.ViewName = "vFrmTPVAlbAparcadosArqueo"
        '
        'FrmTicketsNoCobrados
        '
        Me.FrmTicketsNoCobrados.Controls.Add(Me.GrdAlbNoFacturados)
        Me.FrmTicketsNoCobrados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmTicketsNoCobrados.Location = New System.Drawing.Point(0, 0)
        Me.FrmTicketsNoCobrados.Name = "FrmTicketsNoCobrados"
        Me.FrmTicketsNoCobrados.Size = New System.Drawing.Size(807, 279)
        Me.FrmTicketsNoCobrados.TabIndex = 0
        Me.FrmTicketsNoCobrados.TabStop = False
        Me.FrmTicketsNoCobrados.Text = "Ventas No Facturadas"
        '
        'GrdAlbNoFacturados
        '
        Me.GrdAlbNoFacturados.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdAlbNoFacturados.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdAlbNoFacturados.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdAlbNoFacturados.AlternatingColors = True
        GrdAlbNoFacturados_DesignTimeLayout.LayoutString = resources.GetString("GrdAlbNoFacturados_DesignTimeLayout.LayoutString")
        Me.GrdAlbNoFacturados.DesignTimeLayout = GrdAlbNoFacturados_DesignTimeLayout
        Me.GrdAlbNoFacturados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdAlbNoFacturados.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GrdAlbNoFacturados.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdAlbNoFacturados.EntityName = "AlbaranVentaLinea"
        Me.GrdAlbNoFacturados.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdAlbNoFacturados.KeyField = "IDLineaAlbaran"
        Me.GrdAlbNoFacturados.Location = New System.Drawing.Point(3, 17)
        Me.GrdAlbNoFacturados.Name = "GrdAlbNoFacturados"
        Me.GrdAlbNoFacturados.PrimaryDataFields = Nothing
        Me.GrdAlbNoFacturados.SecondaryDataFields = Nothing
        Me.GrdAlbNoFacturados.Size = New System.Drawing.Size(801, 259)
        Me.GrdAlbNoFacturados.TabIndex = 1
        Me.GrdAlbNoFacturados.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdAlbNoFacturados.ViewName = "vFrmTPVAlbNoFacturados"
        '
        'UITbArtTPV
        '
        Me.UITbArtTPV.Controls.Add(Me.GrdArticulosTPV)
        Me.UITbArtTPV.Key = "tbArtTPV"
        Me.UITbArtTPV.Location = New System.Drawing.Point(1, 21)
        Me.UITbArtTPV.Name = "UITbArtTPV"
        Me.UITbArtTPV.Size = New System.Drawing.Size(782, 386)
        Me.UITbArtTPV.TabStop = True
        Me.UITbArtTPV.Text = "Artículos del TPV"
        '
        'GrdArticulosTPV
        '
        Me.GrdArticulosTPV.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdArticulosTPV.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdArticulosTPV.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdArticulosTPV.AlternatingColors = True
        GrdArticulosTPV_DesignTimeLayout.LayoutString = resources.GetString("GrdArticulosTPV_DesignTimeLayout.LayoutString")
        Me.GrdArticulosTPV.DesignTimeLayout = GrdArticulosTPV_DesignTimeLayout
        Me.GrdArticulosTPV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdArticulosTPV.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdArticulosTPV.EntityName = "AlbaranVentaLinea"
        Me.GrdArticulosTPV.KeyField = "IDArticulo"
        Me.GrdArticulosTPV.Location = New System.Drawing.Point(0, 0)
        Me.GrdArticulosTPV.Name = "GrdArticulosTPV"
        Me.GrdArticulosTPV.PrimaryDataFields = Nothing
        Me.GrdArticulosTPV.SecondaryDataFields = Nothing
        Me.GrdArticulosTPV.Size = New System.Drawing.Size(782, 386)
        Me.GrdArticulosTPV.TabIndex = 0
        Me.GrdArticulosTPV.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdArticulosTPV.ViewName = "vFrmTPVArticulosTPVArqueo"
        '
        'UiTabPage1
        '
        Me.UiTabPage1.AccessibleName = "UItbCierreCaja"
        Me.UiTabPage1.Controls.Add(Me.GrdCierresCaja)
        Me.UiTabPage1.Key = "tbCierreCaja"
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(807, 572)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "Histórico de Cierres de Caja"
        '
        'GrdCierresCaja
        '
        Me.GrdCierresCaja.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdCierresCaja.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdCierresCaja.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdCierresCaja.AlternatingColors = True
        GrdCierresCaja_DesignTimeLayout.LayoutString = resources.GetString("GrdCierresCaja_DesignTimeLayout.LayoutString")
        Me.GrdCierresCaja.DesignTimeLayout = GrdCierresCaja_DesignTimeLayout
        Me.GrdCierresCaja.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdCierresCaja.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdCierresCaja.EntityName = "TPVCaja"
        Me.GrdCierresCaja.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdCierresCaja.KeyField = "ID"
        Me.GrdCierresCaja.Location = New System.Drawing.Point(0, 0)
        Me.GrdCierresCaja.Name = "GrdCierresCaja"
        Me.GrdCierresCaja.PrimaryDataFields = Nothing
        Me.GrdCierresCaja.SecondaryDataFields = Nothing
        Me.GrdCierresCaja.Size = New System.Drawing.Size(807, 572)
        Me.GrdCierresCaja.TabIndex = 0
        Me.GrdCierresCaja.ViewName = "tbTPVCaja"
        '
        'PnlFiltrosCierres
        '
        Me.PnlFiltrosCierres.Controls.Add(Me.AdvCentroGestionCierre)
        Me.PnlFiltrosCierres.Controls.Add(Me.LblCentroGestionCierre)
        Me.PnlFiltrosCierres.Controls.Add(Me.CmbTPVCierre)
        Me.PnlFiltrosCierres.Controls.Add(Me.ClbFechaCierre)
        Me.PnlFiltrosCierres.Controls.Add(Me.LblFechaCierre)
        Me.PnlFiltrosCierres.Controls.Add(Me.LblTPVCierre)
        Me.PnlFiltrosCierres.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlFiltrosCierres.Location = New System.Drawing.Point(3, 17)
        Me.PnlFiltrosCierres.Name = "PnlFiltrosCierres"
        Me.PnlFiltrosCierres.Size = New System.Drawing.Size(803, 64)
        Me.PnlFiltrosCierres.TabIndex = 1
        '
        'AdvCentroGestionCierre
        '
        Me.AdvCentroGestionCierre.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentroGestionCierre.EntityName = "CentroGestion"
        Me.AdvCentroGestionCierre.Location = New System.Drawing.Point(135, 7)
        Me.AdvCentroGestionCierre.Name = "AdvCentroGestionCierre"
        Me.AdvCentroGestionCierre.SecondaryDataFields = "IDCentroGestion"
        Me.AdvCentroGestionCierre.Size = New System.Drawing.Size(142, 23)
        Me.AdvCentroGestionCierre.TabIndex = 12
        '
        'LblCentroGestionCierre
        '
        Me.LblCentroGestionCierre.Location = New System.Drawing.Point(5, 12)
        Me.LblCentroGestionCierre.Name = "LblCentroGestionCierre"
        Me.LblCentroGestionCierre.Size = New System.Drawing.Size(93, 13)
        Me.LblCentroGestionCierre.TabIndex = 11
        Me.LblCentroGestionCierre.Text = "Centro Gestión"
        '
        'CmbTPVCierre
        '
        CmbTPVCierre_DesignTimeLayout.LayoutString = resources.GetString("CmbTPVCierre_DesignTimeLayout.LayoutString")
        Me.CmbTPVCierre.DesignTimeLayout = CmbTPVCierre_DesignTimeLayout
        Me.CmbTPVCierre.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTPVCierre.DisplayMember = "IDTPV"
        Me.CmbTPVCierre.Location = New System.Drawing.Point(135, 35)
        Me.CmbTPVCierre.Name = "CmbTPVCierre"
        Me.CmbTPVCierre.SelectedIndex = -1
        Me.CmbTPVCierre.SelectedItem = Nothing
        Me.CmbTPVCierre.Size = New System.Drawing.Size(142, 21)
        Me.CmbTPVCierre.TabIndex = 0
        Me.CmbTPVCierre.ValueMember = "IDMaquina"
        '
        'ClbFechaCierre
        '
        Me.ClbFechaCierre.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCierre.Location = New System.Drawing.Point(631, 7)
        Me.ClbFechaCierre.Name = "ClbFechaCierre"
        Me.ClbFechaCierre.Size = New System.Drawing.Size(142, 21)
        Me.ClbFechaCierre.TabIndex = 1
        '
        'LblFechaCierre
        '
        Me.LblFechaCierre.Location = New System.Drawing.Point(501, 11)
        Me.LblFechaCierre.Name = "LblFechaCierre"
        Me.LblFechaCierre.Size = New System.Drawing.Size(126, 13)
        Me.LblFechaCierre.TabIndex = 10
        Me.LblFechaCierre.Text = "Fecha Arqueo/Cierre"
        '
        'LblTPVCierre
        '
        Me.LblTPVCierre.Location = New System.Drawing.Point(4, 39)
        Me.LblTPVCierre.Name = "LblTPVCierre"
        Me.LblTPVCierre.Size = New System.Drawing.Size(123, 13)
        Me.LblTPVCierre.TabIndex = 7
        Me.LblTPVCierre.Text = "Caja (Terminal TPV)"
        '
        'FrmFiltrosArqueo
        '
        Me.FrmFiltrosArqueo.Controls.Add(Me.PnlFiltrosAparArtFactAlbRes)
        Me.FrmFiltrosArqueo.Controls.Add(Me.PnlFiltrosMovCaja)
        Me.FrmFiltrosArqueo.Controls.Add(Me.PnlFiltrosVentasFactVentas)
        Me.FrmFiltrosArqueo.Controls.Add(Me.PnlFiltrosCierres)
        Me.FrmFiltrosArqueo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrmFiltrosArqueo.Location = New System.Drawing.Point(0, 594)
        Me.FrmFiltrosArqueo.Name = "FrmFiltrosArqueo"
        Me.FrmFiltrosArqueo.Size = New System.Drawing.Size(809, 84)
        Me.FrmFiltrosArqueo.TabIndex = 1
        Me.FrmFiltrosArqueo.TabStop = False
        Me.FrmFiltrosArqueo.Text = "Criterios de Selección"
        '
        'PnlFiltrosAparArtFactAlbRes
        '
        Me.PnlFiltrosAparArtFactAlbRes.Controls.Add(Me.CmbCierres)
        Me.PnlFiltrosAparArtFactAlbRes.Controls.Add(Me.LblCierreRes)
        Me.PnlFiltrosAparArtFactAlbRes.Controls.Add(Me.CmbFacturado)
        Me.PnlFiltrosAparArtFactAlbRes.Controls.Add(Me.LblFacturado)
        Me.PnlFiltrosAparArtFactAlbRes.Controls.Add(Me.ClbFechaAlbHasta)
        Me.PnlFiltrosAparArtFactAlbRes.Controls.Add(Me.ClbFechaAlbDesde)
        Me.PnlFiltrosAparArtFactAlbRes.Controls.Add(Me.CmbTPV)
        Me.PnlFiltrosAparArtFactAlbRes.Controls.Add(Me.AdvCentroGestion)
        Me.PnlFiltrosAparArtFactAlbRes.Controls.Add(Me.LblFechaAlbHasta)
        Me.PnlFiltrosAparArtFactAlbRes.Controls.Add(Me.LblFechaAlbDesde)
        Me.PnlFiltrosAparArtFactAlbRes.Controls.Add(Me.LblTPV)
        Me.PnlFiltrosAparArtFactAlbRes.Controls.Add(Me.LblCentroGestion)
        Me.PnlFiltrosAparArtFactAlbRes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlFiltrosAparArtFactAlbRes.Location = New System.Drawing.Point(3, 17)
        Me.PnlFiltrosAparArtFactAlbRes.Name = "PnlFiltrosAparArtFactAlbRes"
        Me.PnlFiltrosAparArtFactAlbRes.Size = New System.Drawing.Size(803, 64)
        Me.PnlFiltrosAparArtFactAlbRes.TabIndex = 2
        '
        'CmbCierres
        '
        CmbCierres_DesignTimeLayout.LayoutString = resources.GetString("CmbCierres_DesignTimeLayout.LayoutString")
        Me.CmbCierres.DesignTimeLayout = CmbCierres_DesignTimeLayout
        Me.CmbCierres.DisabledBackColor = System.Drawing.Color.White
        Me.CmbCierres.DisplayMember = "HoraDesde"
        Me.CmbCierres.Location = New System.Drawing.Point(646, 6)
        Me.CmbCierres.Name = "CmbCierres"
        Me.CmbCierres.SelectedIndex = -1
        Me.CmbCierres.SelectedItem = Nothing
        Me.CmbCierres.Size = New System.Drawing.Size(142, 21)
        Me.CmbCierres.TabIndex = 10
        Me.CmbCierres.ValueMember = "ID"
        '
        'LblCierreRes
        '
        Me.LblCierreRes.Location = New System.Drawing.Point(567, 10)
        Me.LblCierreRes.Name = "LblCierreRes"
        Me.LblCierreRes.Size = New System.Drawing.Size(49, 13)
        Me.LblCierreRes.TabIndex = 9
        Me.LblCierreRes.Text = "Cierres"
        '
        'CmbFacturado
        '
        Me.CmbFacturado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbFacturado_DesignTimeLayout.LayoutString = resources.GetString("CmbFacturado_DesignTimeLayout.LayoutString")
        Me.CmbFacturado.DesignTimeLayout = CmbFacturado_DesignTimeLayout
        Me.CmbFacturado.DisabledBackColor = System.Drawing.Color.White
        Me.CmbFacturado.DisplayMember = "Text"
        Me.CmbFacturado.Location = New System.Drawing.Point(646, 35)
        Me.CmbFacturado.Name = "CmbFacturado"
        Me.CmbFacturado.SelectedIndex = -1
        Me.CmbFacturado.SelectedItem = Nothing
        Me.CmbFacturado.Size = New System.Drawing.Size(142, 21)
        Me.CmbFacturado.TabIndex = 6
        Me.CmbFacturado.ValueMember = "Value"
        Me.CmbFacturado.Visible = False
        '
        'LblFacturado
        '
        Me.LblFacturado.Location = New System.Drawing.Point(567, 38)
        Me.LblFacturado.Name = "LblFacturado"
        Me.LblFacturado.Size = New System.Drawing.Size(62, 13)
        Me.LblFacturado.TabIndex = 8
        Me.LblFacturado.Text = "Facturado"
        Me.LblFacturado.Visible = False
        '
        'ClbFechaAlbHasta
        '
        Me.ClbFechaAlbHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaAlbHasta.Location = New System.Drawing.Point(392, 34)
        Me.ClbFechaAlbHasta.Name = "ClbFechaAlbHasta"
        Me.ClbFechaAlbHasta.Size = New System.Drawing.Size(142, 21)
        Me.ClbFechaAlbHasta.TabIndex = 8
        Me.ClbFechaAlbHasta.Visible = False
        '
        'ClbFechaAlbDesde
        '
        Me.ClbFechaAlbDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaAlbDesde.Location = New System.Drawing.Point(392, 7)
        Me.ClbFechaAlbDesde.Name = "ClbFechaAlbDesde"
        Me.ClbFechaAlbDesde.Size = New System.Drawing.Size(142, 21)
        Me.ClbFechaAlbDesde.TabIndex = 7
        '
        'CmbTPV
        '
        CmbTPV_DesignTimeLayout.LayoutString = resources.GetString("CmbTPV_DesignTimeLayout.LayoutString")
        Me.CmbTPV.DesignTimeLayout = CmbTPV_DesignTimeLayout
        Me.CmbTPV.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTPV.DisplayMember = "IDTPV"
        Me.CmbTPV.Location = New System.Drawing.Point(142, 35)
        Me.CmbTPV.Name = "CmbTPV"
        Me.CmbTPV.SelectedIndex = -1
        Me.CmbTPV.SelectedItem = Nothing
        Me.CmbTPV.Size = New System.Drawing.Size(142, 21)
        Me.CmbTPV.TabIndex = 5
        Me.CmbTPV.ValueMember = "IDMaquina"
        '
        'AdvCentroGestion
        '
        Me.AdvCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentroGestion.EntityName = "CentroGestion"
        Me.AdvCentroGestion.Location = New System.Drawing.Point(142, 6)
        Me.AdvCentroGestion.Name = "AdvCentroGestion"
        Me.AdvCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.AdvCentroGestion.Size = New System.Drawing.Size(142, 23)
        Me.AdvCentroGestion.TabIndex = 4
        '
        'LblFechaAlbHasta
        '
        Me.LblFechaAlbHasta.Location = New System.Drawing.Point(304, 36)
        Me.LblFechaAlbHasta.Name = "LblFechaAlbHasta"
        Me.LblFechaAlbHasta.Size = New System.Drawing.Size(76, 13)
        Me.LblFechaAlbHasta.TabIndex = 3
        Me.LblFechaAlbHasta.Text = "Fecha Hasta"
        Me.LblFechaAlbHasta.Visible = False
        '
        'LblFechaAlbDesde
        '
        Me.LblFechaAlbDesde.Location = New System.Drawing.Point(304, 10)
        Me.LblFechaAlbDesde.Name = "LblFechaAlbDesde"
        Me.LblFechaAlbDesde.Size = New System.Drawing.Size(40, 13)
        Me.LblFechaAlbDesde.TabIndex = 2
        Me.LblFechaAlbDesde.Text = "Fecha"
        '
        'LblTPV
        '
        Me.LblTPV.Location = New System.Drawing.Point(12, 39)
        Me.LblTPV.Name = "LblTPV"
        Me.LblTPV.Size = New System.Drawing.Size(123, 13)
        Me.LblTPV.TabIndex = 1
        Me.LblTPV.Text = "Caja (Terminal TPV)"
        '
        'LblCentroGestion
        '
        Me.LblCentroGestion.Location = New System.Drawing.Point(12, 11)
        Me.LblCentroGestion.Name = "LblCentroGestion"
        Me.LblCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.LblCentroGestion.TabIndex = 0
        Me.LblCentroGestion.Text = "Centro Gestión"
        '
        'PnlFiltrosMovCaja
        '
        Me.PnlFiltrosMovCaja.Controls.Add(Me.LblTPVMovCaja)
        Me.PnlFiltrosMovCaja.Controls.Add(Me.CmbTPVMovCaja)
        Me.PnlFiltrosMovCaja.Controls.Add(Me.CmbCierreMovCaja)
        Me.PnlFiltrosMovCaja.Controls.Add(Me.LblCierreMovCaja)
        Me.PnlFiltrosMovCaja.Controls.Add(Me.ClbFechaApunteHasta)
        Me.PnlFiltrosMovCaja.Controls.Add(Me.ClbFechaApunteDesde)
        Me.PnlFiltrosMovCaja.Controls.Add(Me.AdvCentroGestMovCaja)
        Me.PnlFiltrosMovCaja.Controls.Add(Me.AdvOperarioMovCaja)
        Me.PnlFiltrosMovCaja.Controls.Add(Me.LblOperario)
        Me.PnlFiltrosMovCaja.Controls.Add(Me.LblFechaApunteDesde)
        Me.PnlFiltrosMovCaja.Controls.Add(Me.LblFechaApunteHasta)
        Me.PnlFiltrosMovCaja.Controls.Add(Me.LblCentrosGestMovCaja)
        Me.PnlFiltrosMovCaja.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlFiltrosMovCaja.Location = New System.Drawing.Point(3, 17)
        Me.PnlFiltrosMovCaja.Name = "PnlFiltrosMovCaja"
        Me.PnlFiltrosMovCaja.Size = New System.Drawing.Size(803, 64)
        Me.PnlFiltrosMovCaja.TabIndex = 1
        Me.PnlFiltrosMovCaja.Visible = False
        '
        'LblTPVMovCaja
        '
        Me.LblTPVMovCaja.Location = New System.Drawing.Point(543, 39)
        Me.LblTPVMovCaja.Name = "LblTPVMovCaja"
        Me.LblTPVMovCaja.Size = New System.Drawing.Size(123, 13)
        Me.LblTPVMovCaja.TabIndex = 15
        Me.LblTPVMovCaja.Text = "Caja (Terminal TPV)"
        '
        'CmbTPVMovCaja
        '
        CmbTPVMovCaja_DesignTimeLayout.LayoutString = resources.GetString("CmbTPVMovCaja_DesignTimeLayout.LayoutString")
        Me.CmbTPVMovCaja.DesignTimeLayout = CmbTPVMovCaja_DesignTimeLayout
        Me.CmbTPVMovCaja.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTPVMovCaja.DisplayMember = "IDTPV"
        Me.CmbTPVMovCaja.Location = New System.Drawing.Point(664, 36)
        Me.CmbTPVMovCaja.Name = "CmbTPVMovCaja"
        Me.CmbTPVMovCaja.SelectedIndex = -1
        Me.CmbTPVMovCaja.SelectedItem = Nothing
        Me.CmbTPVMovCaja.Size = New System.Drawing.Size(124, 21)
        Me.CmbTPVMovCaja.TabIndex = 14
        Me.CmbTPVMovCaja.ValueMember = "IDMaquina"
        '
        'CmbCierreMovCaja
        '
        CmbCierreMovCaja_DesignTimeLayout.LayoutString = resources.GetString("CmbCierreMovCaja_DesignTimeLayout.LayoutString")
        Me.CmbCierreMovCaja.DesignTimeLayout = CmbCierreMovCaja_DesignTimeLayout
        Me.CmbCierreMovCaja.DisabledBackColor = System.Drawing.Color.White
        Me.CmbCierreMovCaja.DisplayMember = "HoraDesde"
        Me.CmbCierreMovCaja.Location = New System.Drawing.Point(664, 7)
        Me.CmbCierreMovCaja.Name = "CmbCierreMovCaja"
        Me.CmbCierreMovCaja.SelectedIndex = -1
        Me.CmbCierreMovCaja.SelectedItem = Nothing
        Me.CmbCierreMovCaja.Size = New System.Drawing.Size(124, 21)
        Me.CmbCierreMovCaja.TabIndex = 12
        Me.CmbCierreMovCaja.ValueMember = "ID"
        '
        'LblCierreMovCaja
        '
        Me.LblCierreMovCaja.Location = New System.Drawing.Point(543, 12)
        Me.LblCierreMovCaja.Name = "LblCierreMovCaja"
        Me.LblCierreMovCaja.Size = New System.Drawing.Size(49, 13)
        Me.LblCierreMovCaja.TabIndex = 11
        Me.LblCierreMovCaja.Text = "Cierres"
        '
        'ClbFechaApunteHasta
        '
        Me.ClbFechaApunteHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaApunteHasta.Location = New System.Drawing.Point(392, 37)
        Me.ClbFechaApunteHasta.Name = "ClbFechaApunteHasta"
        Me.ClbFechaApunteHasta.Size = New System.Drawing.Size(142, 21)
        Me.ClbFechaApunteHasta.TabIndex = 3
        '
        'ClbFechaApunteDesde
        '
        Me.ClbFechaApunteDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaApunteDesde.Location = New System.Drawing.Point(392, 7)
        Me.ClbFechaApunteDesde.Name = "ClbFechaApunteDesde"
        Me.ClbFechaApunteDesde.Size = New System.Drawing.Size(142, 21)
        Me.ClbFechaApunteDesde.TabIndex = 2
        '
        'AdvCentroGestMovCaja
        '
        Me.AdvCentroGestMovCaja.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentroGestMovCaja.EntityName = "CentroGestion"
        Me.AdvCentroGestMovCaja.Location = New System.Drawing.Point(108, 5)
        Me.AdvCentroGestMovCaja.Name = "AdvCentroGestMovCaja"
        Me.AdvCentroGestMovCaja.SecondaryDataFields = "IDCentroGestion"
        Me.AdvCentroGestMovCaja.Size = New System.Drawing.Size(144, 23)
        Me.AdvCentroGestMovCaja.TabIndex = 0
        '
        'AdvOperarioMovCaja
        '
        Me.AdvOperarioMovCaja.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOperarioMovCaja.EntityName = "Operario"
        Me.AdvOperarioMovCaja.Location = New System.Drawing.Point(108, 35)
        Me.AdvOperarioMovCaja.Name = "AdvOperarioMovCaja"
        Me.AdvOperarioMovCaja.SecondaryDataFields = "IDOperario"
        Me.AdvOperarioMovCaja.Size = New System.Drawing.Size(144, 23)
        Me.AdvOperarioMovCaja.TabIndex = 1
        '
        'LblOperario
        '
        Me.LblOperario.Location = New System.Drawing.Point(8, 40)
        Me.LblOperario.Name = "LblOperario"
        Me.LblOperario.Size = New System.Drawing.Size(57, 13)
        Me.LblOperario.TabIndex = 3
        Me.LblOperario.Text = "Operario"
        '
        'LblFechaApunteDesde
        '
        Me.LblFechaApunteDesde.Location = New System.Drawing.Point(260, 10)
        Me.LblFechaApunteDesde.Name = "LblFechaApunteDesde"
        Me.LblFechaApunteDesde.Size = New System.Drawing.Size(124, 13)
        Me.LblFechaApunteDesde.TabIndex = 2
        Me.LblFechaApunteDesde.Text = "Fecha Apunte Desde"
        '
        'LblFechaApunteHasta
        '
        Me.LblFechaApunteHasta.Location = New System.Drawing.Point(260, 40)
        Me.LblFechaApunteHasta.Name = "LblFechaApunteHasta"
        Me.LblFechaApunteHasta.Size = New System.Drawing.Size(120, 13)
        Me.LblFechaApunteHasta.TabIndex = 1
        Me.LblFechaApunteHasta.Text = "Fecha Apunte Hasta"
        '
        'LblCentrosGestMovCaja
        '
        Me.LblCentrosGestMovCaja.Location = New System.Drawing.Point(8, 10)
        Me.LblCentrosGestMovCaja.Name = "LblCentrosGestMovCaja"
        Me.LblCentrosGestMovCaja.Size = New System.Drawing.Size(93, 13)
        Me.LblCentrosGestMovCaja.TabIndex = 0
        Me.LblCentrosGestMovCaja.Text = "Centro Gestión"
        '
        'PnlFiltrosVentasFactVentas
        '
        Me.PnlFiltrosVentasFactVentas.Controls.Add(Me.ClbFechaFacturaHasta)
        Me.PnlFiltrosVentasFactVentas.Controls.Add(Me.ClbFechaFacturaDesde)
        Me.PnlFiltrosVentasFactVentas.Controls.Add(Me.CmbTPVVentasFact)
        Me.PnlFiltrosVentasFactVentas.Controls.Add(Me.AdvTipoVentasFact)
        Me.PnlFiltrosVentasFactVentas.Controls.Add(Me.AdvArticuloVentasFact)
        Me.PnlFiltrosVentasFactVentas.Controls.Add(Me.AdvFamiliaVentasFact)
        Me.PnlFiltrosVentasFactVentas.Controls.Add(Me.AdvCentroGestVentasFact)
        Me.PnlFiltrosVentasFactVentas.Controls.Add(Me.LbLFamiliaFact)
        Me.PnlFiltrosVentasFactVentas.Controls.Add(Me.LblTipoFact)
        Me.PnlFiltrosVentasFactVentas.Controls.Add(Me.LblArticuloFact)
        Me.PnlFiltrosVentasFactVentas.Controls.Add(Me.LblFechaTicketHasta)
        Me.PnlFiltrosVentasFactVentas.Controls.Add(Me.LblFechaTicketDesde)
        Me.PnlFiltrosVentasFactVentas.Controls.Add(Me.LblTPVVentasFact)
        Me.PnlFiltrosVentasFactVentas.Controls.Add(Me.LbLCentroGestionFact)
        Me.PnlFiltrosVentasFactVentas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlFiltrosVentasFactVentas.Location = New System.Drawing.Point(3, 17)
        Me.PnlFiltrosVentasFactVentas.Name = "PnlFiltrosVentasFactVentas"
        Me.PnlFiltrosVentasFactVentas.Size = New System.Drawing.Size(803, 64)
        Me.PnlFiltrosVentasFactVentas.TabIndex = 0
        Me.PnlFiltrosVentasFactVentas.Visible = False
        '
        'ClbFechaFacturaHasta
        '
        Me.ClbFechaFacturaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaFacturaHasta.Location = New System.Drawing.Point(630, 8)
        Me.ClbFechaFacturaHasta.Name = "ClbFechaFacturaHasta"
        Me.ClbFechaFacturaHasta.Size = New System.Drawing.Size(134, 21)
        Me.ClbFechaFacturaHasta.TabIndex = 3
        '
        'ClbFechaFacturaDesde
        '
        Me.ClbFechaFacturaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaFacturaDesde.Location = New System.Drawing.Point(350, 7)
        Me.ClbFechaFacturaDesde.Name = "ClbFechaFacturaDesde"
        Me.ClbFechaFacturaDesde.Size = New System.Drawing.Size(128, 21)
        Me.ClbFechaFacturaDesde.TabIndex = 2
        '
        'CmbTPVVentasFact
        '
        CmbTPVVentasFact_DesignTimeLayout.LayoutString = resources.GetString("CmbTPVVentasFact_DesignTimeLayout.LayoutString")
        Me.CmbTPVVentasFact.DesignTimeLayout = CmbTPVVentasFact_DesignTimeLayout
        Me.CmbTPVVentasFact.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTPVVentasFact.DisplayMember = "IDTPV"
        Me.CmbTPVVentasFact.Location = New System.Drawing.Point(134, 35)
        Me.CmbTPVVentasFact.Name = "CmbTPVVentasFact"
        Me.CmbTPVVentasFact.SelectedIndex = -1
        Me.CmbTPVVentasFact.SelectedItem = Nothing
        Me.CmbTPVVentasFact.Size = New System.Drawing.Size(118, 21)
        Me.CmbTPVVentasFact.TabIndex = 1
        Me.CmbTPVVentasFact.ValueMember = "IDMaquina"
        '
        'AdvTipoVentasFact
        '
        Me.AdvTipoVentasFact.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoVentasFact.EntityName = "TipoArticulo"
        Me.AdvTipoVentasFact.Location = New System.Drawing.Point(529, 33)
        Me.AdvTipoVentasFact.Name = "AdvTipoVentasFact"
        Me.AdvTipoVentasFact.SecondaryDataFields = "IDTipo"
        Me.AdvTipoVentasFact.Size = New System.Drawing.Size(85, 23)
        Me.AdvTipoVentasFact.TabIndex = 5
        '
        'AdvArticuloVentasFact
        '
        Me.AdvArticuloVentasFact.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticuloVentasFact.EntityName = "Articulo"
        Me.AdvArticuloVentasFact.Location = New System.Drawing.Point(350, 33)
        Me.AdvArticuloVentasFact.Name = "AdvArticuloVentasFact"
        Me.AdvArticuloVentasFact.SecondaryDataFields = "IDArticulo"
        Me.AdvArticuloVentasFact.Size = New System.Drawing.Size(128, 23)
        Me.AdvArticuloVentasFact.TabIndex = 4
        '
        'AdvFamiliaVentasFact
        '
        Me.AdvFamiliaVentasFact.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamiliaVentasFact.EntityName = "Familia"
        Me.AdvFamiliaVentasFact.Location = New System.Drawing.Point(680, 33)
        Me.AdvFamiliaVentasFact.Name = "AdvFamiliaVentasFact"
        Me.AdvFamiliaVentasFact.SecondaryDataFields = "IDFamilia"
        Me.AdvFamiliaVentasFact.Size = New System.Drawing.Size(83, 23)
        Me.AdvFamiliaVentasFact.TabIndex = 6
        '
        'AdvCentroGestVentasFact
        '
        Me.AdvCentroGestVentasFact.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentroGestVentasFact.EntityName = "CentroGestion"
        Me.AdvCentroGestVentasFact.Location = New System.Drawing.Point(134, 5)
        Me.AdvCentroGestVentasFact.Name = "AdvCentroGestVentasFact"
        Me.AdvCentroGestVentasFact.SecondaryDataFields = "IDCentroGestion"
        Me.AdvCentroGestVentasFact.Size = New System.Drawing.Size(118, 23)
        Me.AdvCentroGestVentasFact.TabIndex = 0
        '
        'LbLFamiliaFact
        '
        Me.LbLFamiliaFact.Location = New System.Drawing.Point(627, 40)
        Me.LbLFamiliaFact.Name = "LbLFamiliaFact"
        Me.LbLFamiliaFact.Size = New System.Drawing.Size(46, 13)
        Me.LbLFamiliaFact.TabIndex = 6
        Me.LbLFamiliaFact.Text = "Familia"
        '
        'LblTipoFact
        '
        Me.LblTipoFact.Location = New System.Drawing.Point(490, 40)
        Me.LblTipoFact.Name = "LblTipoFact"
        Me.LblTipoFact.Size = New System.Drawing.Size(31, 13)
        Me.LblTipoFact.TabIndex = 5
        Me.LblTipoFact.Text = "Tipo"
        '
        'LblArticuloFact
        '
        Me.LblArticuloFact.Location = New System.Drawing.Point(258, 38)
        Me.LblArticuloFact.Name = "LblArticuloFact"
        Me.LblArticuloFact.Size = New System.Drawing.Size(50, 13)
        Me.LblArticuloFact.TabIndex = 4
        Me.LblArticuloFact.Text = "Artículo"
        '
        'LblFechaTicketHasta
        '
        Me.LblFechaTicketHasta.Location = New System.Drawing.Point(526, 12)
        Me.LblFechaTicketHasta.Name = "LblFechaTicketHasta"
        Me.LblFechaTicketHasta.Size = New System.Drawing.Size(76, 13)
        Me.LblFechaTicketHasta.TabIndex = 3
        Me.LblFechaTicketHasta.Text = "Fecha Hasta"
        '
        'LblFechaTicketDesde
        '
        Me.LblFechaTicketDesde.Location = New System.Drawing.Point(257, 11)
        Me.LblFechaTicketDesde.Name = "LblFechaTicketDesde"
        Me.LblFechaTicketDesde.Size = New System.Drawing.Size(84, 13)
        Me.LblFechaTicketDesde.TabIndex = 2
        Me.LblFechaTicketDesde.Text = "Fecha  Desde"
        '
        'LblTPVVentasFact
        '
        Me.LblTPVVentasFact.Location = New System.Drawing.Point(12, 38)
        Me.LblTPVVentasFact.Name = "LblTPVVentasFact"
        Me.LblTPVVentasFact.Size = New System.Drawing.Size(123, 13)
        Me.LblTPVVentasFact.TabIndex = 1
        Me.LblTPVVentasFact.Text = "Caja (Terminal TPV)"
        '
        'LbLCentroGestionFact
        '
        Me.LbLCentroGestionFact.Location = New System.Drawing.Point(12, 10)
        Me.LbLCentroGestionFact.Name = "LbLCentroGestionFact"
        Me.LbLCentroGestionFact.Size = New System.Drawing.Size(93, 13)
        Me.LbLCentroGestionFact.TabIndex = 0
        Me.LbLCentroGestionFact.Text = "Centro Gestión"
        '
        'CmdVerFiltros
        '
        Me.CmdVerFiltros.Checked = Janus.Windows.UI.InheritableBoolean.[True]
        Me.CmdVerFiltros.Image = CType(resources.GetObject("CmdVerFiltros.Image"), System.Drawing.Image)
        Me.CmdVerFiltros.Key = "CmdVerFiltros"
        Me.CmdVerFiltros.Name = "CmdVerFiltros"
        Me.CmdVerFiltros.Text = "Ver Filtros"
        '
        'CmdVerFiltros1
        '
        Me.CmdVerFiltros1.Key = "CmdVerFiltros"
        Me.CmdVerFiltros1.Name = "CmdVerFiltros1"
        '
        'CIArqueoCajaTPV
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(817, 766)
        Me.EntityName = "AlbaranVentaCabecera"
        Me.Name = "CIArqueoCajaTPV"
        Me.Text = "CIArqueoCajaTPV"
        Me.UseCheck = True
        Me.ViewName = "frmMntoAlbaranVenta"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.tbCtlArqueo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbCtlArqueo.ResumeLayout(False)
        Me.UITbResumenEco.ResumeLayout(False)
        Me.SplitPrincipal.Panel1.ResumeLayout(False)
        Me.SplitPrincipal.Panel2.ResumeLayout(False)
        Me.SplitPrincipal.ResumeLayout(False)
        Me.FrmIngAlbRes.ResumeLayout(False)
        CType(Me.GrdAlbaranesRes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplMovCaja.Panel1.ResumeLayout(False)
        Me.SplMovCaja.Panel2.ResumeLayout(False)
        Me.SplMovCaja.ResumeLayout(False)
        Me.FrmGastos.ResumeLayout(False)
        CType(Me.GrdDiarioCajaRes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitResumen.Panel1.ResumeLayout(False)
        Me.SplitResumen.Panel2.ResumeLayout(False)
        Me.SplitResumen.ResumeLayout(False)
        Me.FrmVtasEfectivo.ResumeLayout(False)
        Me.FrmVtasEfectivo.PerformLayout()
        Me.FrmResumen.ResumeLayout(False)
        Me.FrmResumen.PerformLayout()
        Me.FrmSaldosCaja.ResumeLayout(False)
        Me.FrmSaldosCaja.PerformLayout()
        Me.UITbVentasFact.ResumeLayout(False)
        CType(Me.GrdVentasFact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UITbVentasAlb.ResumeLayout(False)
        CType(Me.GrdVentasAlb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UItbMovCaja.ResumeLayout(False)
        CType(Me.GrdMovCaja, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UITbAlbApar.ResumeLayout(False)
        Me.SplTicketsAlb.Panel1.ResumeLayout(False)
        Me.SplTicketsAlb.Panel2.ResumeLayout(False)
        Me.SplTicketsAlb.ResumeLayout(False)
        Me.FrmTicketsAparcados.ResumeLayout(False)
        CType(Me.GrdAlbAparcados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmTicketsNoCobrados.ResumeLayout(False)
        CType(Me.GrdAlbNoFacturados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UITbArtTPV.ResumeLayout(False)
        CType(Me.GrdArticulosTPV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage1.ResumeLayout(False)
        CType(Me.GrdCierresCaja, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlFiltrosCierres.ResumeLayout(False)
        Me.PnlFiltrosCierres.PerformLayout()
        CType(Me.CmbTPVCierre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmFiltrosArqueo.ResumeLayout(False)
        Me.PnlFiltrosAparArtFactAlbRes.ResumeLayout(False)
        Me.PnlFiltrosAparArtFactAlbRes.PerformLayout()
        CType(Me.CmbCierres, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbFacturado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTPV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlFiltrosMovCaja.ResumeLayout(False)
        Me.PnlFiltrosMovCaja.PerformLayout()
        CType(Me.CmbTPVMovCaja, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbCierreMovCaja, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlFiltrosVentasFactVentas.ResumeLayout(False)
        Me.PnlFiltrosVentasFactVentas.PerformLayout()
        CType(Me.CmbTPVVentasFact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class
