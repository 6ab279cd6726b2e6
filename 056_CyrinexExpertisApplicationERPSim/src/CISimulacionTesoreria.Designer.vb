Option Strict Off
Option Explicit On

Partial Class CISimulacionTesoreria
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Public WithEvents pnlSimulacion As System.Windows.Forms.Panel
    Public WithEvents pnlFilterPanel As System.Windows.Forms.Panel
    Public WithEvents FraCriteriosSel As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraParamSim As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents TabSimulacion As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents TabPageGrafico As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageSaldos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents jngSaldos As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents chkBancosPropiosPS As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkPedidosPS As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkAlbaranesPS As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkFacturasPS As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblcbxValidezPS As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcbxFechaHastaPS As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcbxFechaDesdePS As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxValidezPS As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxFechaHastaPS As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxFechaDesdePS As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblcbxFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcbxFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblcboModificado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lbltxtImporteHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lbltxtImporteDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboModificado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents chkBancosPropios As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents txtImporteHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents txtImporteDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents chkPedidosC As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkPedidosV As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkAlbaranesC As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkAlbaranesV As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkCobros As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkPagos As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkFacturasV As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkFacturasC As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents TabPageSimulacion As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents jngSimulacion As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents chkCobrosPer As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkPagosPer As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents advTipoCobro As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advTipoPago As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lbladvTipoCobro As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lbladvTipoPago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lbladvBancoPropio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advBancoPropio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Public WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Public WithEvents AdvSituacionCobro As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblAdvSituacionCobro As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvSituacionPago As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblAdvSituacionPago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblAdvFPago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvFPago As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents chkPromotoras As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents ChkConstructoras As Cyrinex.Expertis.Engine.UI.CheckBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CISimulacionTesoreria))
        Dim jngSimulacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngSaldos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboModificado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.pnlSimulacion = New System.Windows.Forms.Panel()
        Me.TabSimulacion = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.TabPageSimulacion = New Janus.Windows.UI.Tab.UITabPage()
        Me.jngSimulacion = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPageGrafico = New Janus.Windows.UI.Tab.UITabPage()
        Me.TabPageSaldos = New Janus.Windows.UI.Tab.UITabPage()
        Me.jngSaldos = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlFilterPanel = New System.Windows.Forms.Panel()
        Me.FraParamSim = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ChkConstructoras = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkPromotoras = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.lblcbxValidezPS = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcbxFechaHastaPS = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcbxFechaDesdePS = New Cyrinex.Expertis.Engine.UI.Label()
        Me.chkBancosPropiosPS = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkPedidosPS = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkAlbaranesPS = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkFacturasPS = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.cbxValidezPS = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.cbxFechaHastaPS = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.cbxFechaDesdePS = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.FraCriteriosSel = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.AdvSituacionCobro = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblAdvSituacionCobro = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvSituacionPago = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvFPago = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblAdvSituacionPago = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblAdvFPago = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advBancoPropio = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.advTipoPago = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.advTipoCobro = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.chkCobrosPer = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkPagosPer = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.lblcboModificado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lbltxtImporteHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lbltxtImporteDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lbladvBancoPropio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lbladvTipoCobro = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lbladvTipoPago = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcbxFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcbxFechaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboModificado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.chkBancosPropios = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.txtImporteHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtImporteDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.chkPedidosC = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkPedidosV = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkAlbaranesC = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkAlbaranesV = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.chkCobros = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkPagos = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkFacturasV = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkFacturasC = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.pnlSimulacion.SuspendLayout()
        CType(Me.TabSimulacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSimulacion.SuspendLayout()
        Me.TabPageSimulacion.SuspendLayout()
        CType(Me.jngSimulacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageSaldos.SuspendLayout()
        CType(Me.jngSaldos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFilterPanel.SuspendLayout()
        Me.FraParamSim.SuspendLayout()
        Me.FraCriteriosSel.SuspendLayout()
        CType(Me.cboModificado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.Toolbar.Size = New System.Drawing.Size(222, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.pnlSimulacion)
        Me.MainPanel.Controls.Add(Me.pnlFilterPanel)
        Me.MainPanel.Size = New System.Drawing.Size(801, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(801, 421)
        '
        'pnlSimulacion
        '
        Me.pnlSimulacion.Controls.Add(Me.TabSimulacion)
        Me.pnlSimulacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSimulacion.Location = New System.Drawing.Point(0, 0)
        Me.pnlSimulacion.Name = "pnlSimulacion"
        Me.pnlSimulacion.Size = New System.Drawing.Size(801, 269)
        Me.pnlSimulacion.TabIndex = 0
        '
        'TabSimulacion
        '
        Me.TabSimulacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabSimulacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabSimulacion.Location = New System.Drawing.Point(0, 0)
        Me.TabSimulacion.Name = "TabSimulacion"
        Me.TabSimulacion.Size = New System.Drawing.Size(801, 269)
        Me.TabSimulacion.TabIndex = 2
        Me.TabSimulacion.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageSimulacion, Me.TabPageGrafico, Me.TabPageSaldos})
        Me.TabSimulacion.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Top
        Me.TabSimulacion.UseThemes = True
        '
        'TabPageSimulacion
        '
        Me.TabPageSimulacion.Controls.Add(Me.jngSimulacion)
        Me.TabPageSimulacion.Key = "Simulacion"
        Me.TabPageSimulacion.Location = New System.Drawing.Point(1, 1)
        Me.TabPageSimulacion.Name = "TabPageSimulacion"
        Me.TabPageSimulacion.Size = New System.Drawing.Size(778, 267)
        Me.TabPageSimulacion.TabStop = True
        Me.TabPageSimulacion.Text = "Simulación"
        '
        'jngSimulacion
        '
        Me.jngSimulacion.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDBancoPropio", "BancoPropio", "IDBancoPropio")})
        Me.jngSimulacion.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jngSimulacion.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jngSimulacion.AutomaticSort = False
        jngSimulacion_DesignTimeLayout.LayoutString = resources.GetString("jngSimulacion_DesignTimeLayout.LayoutString")
        Me.jngSimulacion.DesignTimeLayout = jngSimulacion_DesignTimeLayout
        Me.jngSimulacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngSimulacion.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Button
        Me.jngSimulacion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextControl
        Me.jngSimulacion.EntityName = ""
        Me.jngSimulacion.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngSimulacion.Location = New System.Drawing.Point(0, 0)
        Me.jngSimulacion.Name = "jngSimulacion"
        Me.jngSimulacion.PrimaryDataFields = Nothing
        Me.jngSimulacion.RequeryManually = True
        Me.jngSimulacion.SecondaryDataFields = Nothing
        Me.jngSimulacion.Size = New System.Drawing.Size(778, 267)
        Me.jngSimulacion.TabIndex = 0
        Me.jngSimulacion.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngSimulacion.ViewName = Nothing
        '
        'TabPageGrafico
        '
        Me.TabPageGrafico.Key = "Grafico"
        Me.TabPageGrafico.Location = New System.Drawing.Point(1, 1)
        Me.TabPageGrafico.Name = "TabPageGrafico"
        Me.TabPageGrafico.Size = New System.Drawing.Size(665, 301)
        Me.TabPageGrafico.TabStop = True
        Me.TabPageGrafico.TabVisible = False
        Me.TabPageGrafico.Text = "Gráfico"
        Me.TabPageGrafico.Visible = False
        '
        'TabPageSaldos
        '
        Me.TabPageSaldos.Controls.Add(Me.jngSaldos)
        Me.TabPageSaldos.Key = "Saldos"
        Me.TabPageSaldos.Location = New System.Drawing.Point(1, 1)
        Me.TabPageSaldos.Name = "TabPageSaldos"
        Me.TabPageSaldos.Size = New System.Drawing.Size(778, 267)
        Me.TabPageSaldos.TabStop = True
        Me.TabPageSaldos.Text = "Saldos"
        Me.TabPageSaldos.Visible = False
        '
        'jngSaldos
        '
        Me.jngSaldos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jngSaldos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        jngSaldos_DesignTimeLayout.LayoutString = resources.GetString("jngSaldos_DesignTimeLayout.LayoutString")
        Me.jngSaldos.DesignTimeLayout = jngSaldos_DesignTimeLayout
        Me.jngSaldos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngSaldos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Button
        Me.jngSaldos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextControl
        Me.jngSaldos.EntityName = ""
        Me.jngSaldos.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jngSaldos.Location = New System.Drawing.Point(0, 0)
        Me.jngSaldos.Name = "jngSaldos"
        Me.jngSaldos.PrimaryDataFields = Nothing
        Me.jngSaldos.RequeryManually = True
        Me.jngSaldos.SecondaryDataFields = Nothing
        Me.jngSaldos.Size = New System.Drawing.Size(778, 267)
        Me.jngSaldos.TabIndex = 0
        Me.jngSaldos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngSaldos.ViewName = ""
        '
        'pnlFilterPanel
        '
        Me.pnlFilterPanel.Controls.Add(Me.FraParamSim)
        Me.pnlFilterPanel.Controls.Add(Me.FraCriteriosSel)
        Me.pnlFilterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFilterPanel.Location = New System.Drawing.Point(0, 269)
        Me.pnlFilterPanel.Name = "pnlFilterPanel"
        Me.pnlFilterPanel.Size = New System.Drawing.Size(801, 152)
        Me.pnlFilterPanel.TabIndex = 1
        '
        'FraParamSim
        '
        Me.FraParamSim.Controls.Add(Me.ChkConstructoras)
        Me.FraParamSim.Controls.Add(Me.chkPromotoras)
        Me.FraParamSim.Controls.Add(Me.lblcbxValidezPS)
        Me.FraParamSim.Controls.Add(Me.lblcbxFechaHastaPS)
        Me.FraParamSim.Controls.Add(Me.lblcbxFechaDesdePS)
        Me.FraParamSim.Controls.Add(Me.chkBancosPropiosPS)
        Me.FraParamSim.Controls.Add(Me.chkPedidosPS)
        Me.FraParamSim.Controls.Add(Me.chkAlbaranesPS)
        Me.FraParamSim.Controls.Add(Me.chkFacturasPS)
        Me.FraParamSim.Controls.Add(Me.cbxValidezPS)
        Me.FraParamSim.Controls.Add(Me.cbxFechaHastaPS)
        Me.FraParamSim.Controls.Add(Me.cbxFechaDesdePS)
        Me.FraParamSim.Dock = System.Windows.Forms.DockStyle.Right
        Me.FraParamSim.Location = New System.Drawing.Point(526, 0)
        Me.FraParamSim.Name = "FraParamSim"
        Me.FraParamSim.Size = New System.Drawing.Size(275, 152)
        Me.FraParamSim.TabIndex = 1
        Me.FraParamSim.TabStop = False
        Me.FraParamSim.Text = "Parámetros de la Simulación"
        '
        'ChkConstructoras
        '
        Me.ChkConstructoras.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkConstructoras.Location = New System.Drawing.Point(164, 128)
        Me.ChkConstructoras.Name = "ChkConstructoras"
        Me.ChkConstructoras.Size = New System.Drawing.Size(104, 23)
        Me.ChkConstructoras.TabIndex = 57
        Me.ChkConstructoras.Text = "Proyectos"
        Me.ChkConstructoras.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'chkPromotoras
        '
        Me.chkPromotoras.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPromotoras.Location = New System.Drawing.Point(180, 108)
        Me.chkPromotoras.Name = "chkPromotoras"
        Me.chkPromotoras.Size = New System.Drawing.Size(88, 21)
        Me.chkPromotoras.TabIndex = 56
        Me.chkPromotoras.Text = "Promotoras"
        Me.chkPromotoras.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'lblcbxValidezPS
        '
        Me.lblcbxValidezPS.Location = New System.Drawing.Point(7, 70)
        Me.lblcbxValidezPS.Name = "lblcbxValidezPS"
        Me.lblcbxValidezPS.Size = New System.Drawing.Size(69, 13)
        Me.lblcbxValidezPS.TabIndex = 53
        Me.lblcbxValidezPS.Text = "Validez >="
        '
        'lblcbxFechaHastaPS
        '
        Me.lblcbxFechaHastaPS.Location = New System.Drawing.Point(7, 45)
        Me.lblcbxFechaHastaPS.Name = "lblcbxFechaHastaPS"
        Me.lblcbxFechaHastaPS.Size = New System.Drawing.Size(73, 13)
        Me.lblcbxFechaHastaPS.TabIndex = 54
        Me.lblcbxFechaHastaPS.Text = "F. Hasta <="
        '
        'lblcbxFechaDesdePS
        '
        Me.lblcbxFechaDesdePS.Location = New System.Drawing.Point(7, 20)
        Me.lblcbxFechaDesdePS.Name = "lblcbxFechaDesdePS"
        Me.lblcbxFechaDesdePS.Size = New System.Drawing.Size(77, 13)
        Me.lblcbxFechaDesdePS.TabIndex = 55
        Me.lblcbxFechaDesdePS.Text = "F. Desde >="
        '
        'chkBancosPropiosPS
        '
        Me.chkBancosPropiosPS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBancosPropiosPS.Location = New System.Drawing.Point(156, 88)
        Me.chkBancosPropiosPS.Name = "chkBancosPropiosPS"
        Me.chkBancosPropiosPS.Size = New System.Drawing.Size(112, 21)
        Me.chkBancosPropiosPS.TabIndex = 52
        Me.chkBancosPropiosPS.Text = "Bancos Propios"
        Me.chkBancosPropiosPS.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'chkPedidosPS
        '
        Me.chkPedidosPS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPedidosPS.Location = New System.Drawing.Point(192, 67)
        Me.chkPedidosPS.Name = "chkPedidosPS"
        Me.chkPedidosPS.Size = New System.Drawing.Size(76, 20)
        Me.chkPedidosPS.TabIndex = 51
        Me.chkPedidosPS.Text = "Pedidos"
        Me.chkPedidosPS.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'chkAlbaranesPS
        '
        Me.chkAlbaranesPS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAlbaranesPS.Location = New System.Drawing.Point(192, 42)
        Me.chkAlbaranesPS.Name = "chkAlbaranesPS"
        Me.chkAlbaranesPS.Size = New System.Drawing.Size(76, 20)
        Me.chkAlbaranesPS.TabIndex = 50
        Me.chkAlbaranesPS.Text = "Albaranes"
        Me.chkAlbaranesPS.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'chkFacturasPS
        '
        Me.chkFacturasPS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFacturasPS.Location = New System.Drawing.Point(192, 17)
        Me.chkFacturasPS.Name = "chkFacturasPS"
        Me.chkFacturasPS.Size = New System.Drawing.Size(76, 20)
        Me.chkFacturasPS.TabIndex = 49
        Me.chkFacturasPS.Text = "Facturas"
        Me.chkFacturasPS.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'cbxValidezPS
        '
        Me.cbxValidezPS.DisabledBackColor = System.Drawing.Color.White
        Me.cbxValidezPS.Location = New System.Drawing.Point(89, 67)
        Me.cbxValidezPS.Name = "cbxValidezPS"
        Me.cbxValidezPS.Size = New System.Drawing.Size(90, 21)
        Me.cbxValidezPS.TabIndex = 48
        '
        'cbxFechaHastaPS
        '
        Me.cbxFechaHastaPS.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHastaPS.Location = New System.Drawing.Point(89, 42)
        Me.cbxFechaHastaPS.Name = "cbxFechaHastaPS"
        Me.cbxFechaHastaPS.Size = New System.Drawing.Size(90, 21)
        Me.cbxFechaHastaPS.TabIndex = 47
        '
        'cbxFechaDesdePS
        '
        Me.cbxFechaDesdePS.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesdePS.Location = New System.Drawing.Point(89, 17)
        Me.cbxFechaDesdePS.Name = "cbxFechaDesdePS"
        Me.cbxFechaDesdePS.Size = New System.Drawing.Size(90, 21)
        Me.cbxFechaDesdePS.TabIndex = 46
        '
        'FraCriteriosSel
        '
        Me.FraCriteriosSel.Controls.Add(Me.AdvSituacionCobro)
        Me.FraCriteriosSel.Controls.Add(Me.lblAdvSituacionCobro)
        Me.FraCriteriosSel.Controls.Add(Me.AdvSituacionPago)
        Me.FraCriteriosSel.Controls.Add(Me.AdvFPago)
        Me.FraCriteriosSel.Controls.Add(Me.lblAdvSituacionPago)
        Me.FraCriteriosSel.Controls.Add(Me.lblAdvFPago)
        Me.FraCriteriosSel.Controls.Add(Me.advBancoPropio)
        Me.FraCriteriosSel.Controls.Add(Me.advTipoPago)
        Me.FraCriteriosSel.Controls.Add(Me.advTipoCobro)
        Me.FraCriteriosSel.Controls.Add(Me.chkCobrosPer)
        Me.FraCriteriosSel.Controls.Add(Me.chkPagosPer)
        Me.FraCriteriosSel.Controls.Add(Me.lblcboModificado)
        Me.FraCriteriosSel.Controls.Add(Me.lbltxtImporteHasta)
        Me.FraCriteriosSel.Controls.Add(Me.lbltxtImporteDesde)
        Me.FraCriteriosSel.Controls.Add(Me.lbladvBancoPropio)
        Me.FraCriteriosSel.Controls.Add(Me.lbladvTipoCobro)
        Me.FraCriteriosSel.Controls.Add(Me.lbladvTipoPago)
        Me.FraCriteriosSel.Controls.Add(Me.lblcbxFechaDesde)
        Me.FraCriteriosSel.Controls.Add(Me.lblcbxFechaHasta)
        Me.FraCriteriosSel.Controls.Add(Me.cboModificado)
        Me.FraCriteriosSel.Controls.Add(Me.chkBancosPropios)
        Me.FraCriteriosSel.Controls.Add(Me.txtImporteHasta)
        Me.FraCriteriosSel.Controls.Add(Me.txtImporteDesde)
        Me.FraCriteriosSel.Controls.Add(Me.chkPedidosC)
        Me.FraCriteriosSel.Controls.Add(Me.chkPedidosV)
        Me.FraCriteriosSel.Controls.Add(Me.chkAlbaranesC)
        Me.FraCriteriosSel.Controls.Add(Me.chkAlbaranesV)
        Me.FraCriteriosSel.Controls.Add(Me.cbxFechaDesde)
        Me.FraCriteriosSel.Controls.Add(Me.cbxFechaHasta)
        Me.FraCriteriosSel.Controls.Add(Me.chkCobros)
        Me.FraCriteriosSel.Controls.Add(Me.chkPagos)
        Me.FraCriteriosSel.Controls.Add(Me.chkFacturasV)
        Me.FraCriteriosSel.Controls.Add(Me.chkFacturasC)
        Me.FraCriteriosSel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraCriteriosSel.Location = New System.Drawing.Point(0, 0)
        Me.FraCriteriosSel.Name = "FraCriteriosSel"
        Me.FraCriteriosSel.Size = New System.Drawing.Size(801, 152)
        Me.FraCriteriosSel.TabIndex = 0
        Me.FraCriteriosSel.TabStop = False
        Me.FraCriteriosSel.Text = "Criterios de Selección"
        '
        'AdvSituacionCobro
        '
        Me.AdvSituacionCobro.DisabledBackColor = System.Drawing.Color.White
        Me.AdvSituacionCobro.EntityName = "EstadoCobro"
        Me.AdvSituacionCobro.Location = New System.Drawing.Point(273, 122)
        Me.AdvSituacionCobro.Name = "AdvSituacionCobro"
        Me.AdvSituacionCobro.SecondaryDataFields = "IDEstado"
        Me.AdvSituacionCobro.Size = New System.Drawing.Size(62, 23)
        Me.AdvSituacionCobro.TabIndex = 79
        '
        'lblAdvSituacionCobro
        '
        Me.lblAdvSituacionCobro.Location = New System.Drawing.Point(171, 126)
        Me.lblAdvSituacionCobro.Name = "lblAdvSituacionCobro"
        Me.lblAdvSituacionCobro.Size = New System.Drawing.Size(98, 13)
        Me.lblAdvSituacionCobro.TabIndex = 78
        Me.lblAdvSituacionCobro.Text = "Situación Cobro"
        '
        'AdvSituacionPago
        '
        Me.AdvSituacionPago.DisabledBackColor = System.Drawing.Color.White
        Me.AdvSituacionPago.EntityName = "EstadoPago"
        Me.AdvSituacionPago.Location = New System.Drawing.Point(98, 122)
        Me.AdvSituacionPago.Name = "AdvSituacionPago"
        Me.AdvSituacionPago.SecondaryDataFields = "IDEstado"
        Me.AdvSituacionPago.Size = New System.Drawing.Size(62, 23)
        Me.AdvSituacionPago.TabIndex = 77
        '
        'AdvFPago
        '
        Me.AdvFPago.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFPago.EntityName = "FormaPago"
        Me.AdvFPago.Location = New System.Drawing.Point(425, 122)
        Me.AdvFPago.Name = "AdvFPago"
        Me.AdvFPago.SecondaryDataFields = "IDFormaPago"
        Me.AdvFPago.Size = New System.Drawing.Size(78, 23)
        Me.AdvFPago.TabIndex = 76
        '
        'lblAdvSituacionPago
        '
        Me.lblAdvSituacionPago.Location = New System.Drawing.Point(3, 127)
        Me.lblAdvSituacionPago.Name = "lblAdvSituacionPago"
        Me.lblAdvSituacionPago.Size = New System.Drawing.Size(91, 13)
        Me.lblAdvSituacionPago.TabIndex = 75
        Me.lblAdvSituacionPago.Text = "Situación Pago"
        '
        'lblAdvFPago
        '
        Me.lblAdvFPago.Location = New System.Drawing.Point(345, 127)
        Me.lblAdvFPago.Name = "lblAdvFPago"
        Me.lblAdvFPago.Size = New System.Drawing.Size(75, 13)
        Me.lblAdvFPago.TabIndex = 74
        Me.lblAdvFPago.Text = "Forma Pago"
        '
        'advBancoPropio
        '
        Me.TryDataBinding(Me.advBancoPropio, New System.Windows.Forms.Binding("Text", Me, "IdTipoCobro", True))
        Me.advBancoPropio.DisabledBackColor = System.Drawing.Color.White
        Me.advBancoPropio.EntityName = "BancoPropio"
        Me.advBancoPropio.Location = New System.Drawing.Point(425, 70)
        Me.advBancoPropio.Name = "advBancoPropio"
        Me.advBancoPropio.SecondaryDataFields = "IDBancoPropio"
        Me.advBancoPropio.Size = New System.Drawing.Size(78, 23)
        Me.advBancoPropio.TabIndex = 73
        '
        'advTipoPago
        '
        Me.TryDataBinding(Me.advTipoPago, New System.Windows.Forms.Binding("Text", Me, "IdTipoCobro", True))
        Me.advTipoPago.DisabledBackColor = System.Drawing.Color.White
        Me.advTipoPago.EntityName = "TipoPago"
        Me.advTipoPago.Location = New System.Drawing.Point(98, 96)
        Me.advTipoPago.Name = "advTipoPago"
        Me.advTipoPago.SecondaryDataFields = "IDTipoPago"
        Me.advTipoPago.Size = New System.Drawing.Size(62, 23)
        Me.advTipoPago.TabIndex = 72
        '
        'advTipoCobro
        '
        Me.TryDataBinding(Me.advTipoCobro, New System.Windows.Forms.Binding("Text", Me, "IdTipoCobro", True))
        Me.advTipoCobro.DisabledBackColor = System.Drawing.Color.White
        Me.advTipoCobro.EntityName = "TipoCobro"
        Me.advTipoCobro.Location = New System.Drawing.Point(98, 70)
        Me.advTipoCobro.Name = "advTipoCobro"
        Me.advTipoCobro.SecondaryDataFields = "IDTipoCobro"
        Me.advTipoCobro.Size = New System.Drawing.Size(62, 23)
        Me.advTipoCobro.TabIndex = 71
        '
        'chkCobrosPer
        '
        Me.chkCobrosPer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCobrosPer.Checked = True
        Me.chkCobrosPer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCobrosPer.Location = New System.Drawing.Point(219, 39)
        Me.chkCobrosPer.Name = "chkCobrosPer"
        Me.chkCobrosPer.Size = New System.Drawing.Size(100, 20)
        Me.chkCobrosPer.TabIndex = 68
        Me.chkCobrosPer.Text = "C/P Periódicos"
        Me.chkCobrosPer.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'chkPagosPer
        '
        Me.chkPagosPer.Checked = True
        Me.chkPagosPer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPagosPer.Location = New System.Drawing.Point(323, 39)
        Me.chkPagosPer.Name = "chkPagosPer"
        Me.chkPagosPer.Size = New System.Drawing.Size(13, 19)
        Me.chkPagosPer.TabIndex = 69
        '
        'lblcboModificado
        '
        Me.lblcboModificado.Location = New System.Drawing.Point(345, 101)
        Me.lblcboModificado.Name = "lblcboModificado"
        Me.lblcboModificado.Size = New System.Drawing.Size(67, 13)
        Me.lblcboModificado.TabIndex = 44
        Me.lblcboModificado.Text = "Modificado"
        Me.lblcboModificado.Visible = False
        '
        'lbltxtImporteHasta
        '
        Me.lbltxtImporteHasta.Location = New System.Drawing.Point(345, 50)
        Me.lbltxtImporteHasta.Name = "lbltxtImporteHasta"
        Me.lbltxtImporteHasta.Size = New System.Drawing.Size(75, 13)
        Me.lbltxtImporteHasta.TabIndex = 61
        Me.lbltxtImporteHasta.Text = "Importe <="
        '
        'lbltxtImporteDesde
        '
        Me.lbltxtImporteDesde.Location = New System.Drawing.Point(345, 25)
        Me.lbltxtImporteDesde.Name = "lbltxtImporteDesde"
        Me.lbltxtImporteDesde.Size = New System.Drawing.Size(75, 13)
        Me.lbltxtImporteDesde.TabIndex = 62
        Me.lbltxtImporteDesde.Text = "Importe >="
        '
        'lbladvBancoPropio
        '
        Me.lbladvBancoPropio.Location = New System.Drawing.Point(345, 75)
        Me.lbladvBancoPropio.Name = "lbladvBancoPropio"
        Me.lbladvBancoPropio.Size = New System.Drawing.Size(82, 13)
        Me.lbladvBancoPropio.TabIndex = 63
        Me.lbladvBancoPropio.Text = "Banco Propio"
        '
        'lbladvTipoCobro
        '
        Me.lbladvTipoCobro.Location = New System.Drawing.Point(3, 75)
        Me.lbladvTipoCobro.Name = "lbladvTipoCobro"
        Me.lbladvTipoCobro.Size = New System.Drawing.Size(70, 13)
        Me.lbladvTipoCobro.TabIndex = 64
        Me.lbladvTipoCobro.Text = "Tipo Cobro"
        '
        'lbladvTipoPago
        '
        Me.lbladvTipoPago.Location = New System.Drawing.Point(3, 101)
        Me.lbladvTipoPago.Name = "lbladvTipoPago"
        Me.lbladvTipoPago.Size = New System.Drawing.Size(63, 13)
        Me.lbladvTipoPago.TabIndex = 65
        Me.lbladvTipoPago.Text = "Tipo Pago"
        '
        'lblcbxFechaDesde
        '
        Me.lblcbxFechaDesde.Location = New System.Drawing.Point(3, 24)
        Me.lblcbxFechaDesde.Name = "lblcbxFechaDesde"
        Me.lblcbxFechaDesde.Size = New System.Drawing.Size(77, 13)
        Me.lblcbxFechaDesde.TabIndex = 66
        Me.lblcbxFechaDesde.Text = "F. Desde >="
        '
        'lblcbxFechaHasta
        '
        Me.lblcbxFechaHasta.Location = New System.Drawing.Point(3, 49)
        Me.lblcbxFechaHasta.Name = "lblcbxFechaHasta"
        Me.lblcbxFechaHasta.Size = New System.Drawing.Size(73, 13)
        Me.lblcbxFechaHasta.TabIndex = 67
        Me.lblcbxFechaHasta.Text = "F. Hasta <="
        '
        'cboModificado
        '
        cboModificado_DesignTimeLayout.LayoutString = resources.GetString("cboModificado_DesignTimeLayout.LayoutString")
        Me.cboModificado.DesignTimeLayout = cboModificado_DesignTimeLayout
        Me.cboModificado.DisabledBackColor = System.Drawing.Color.White
        Me.cboModificado.Location = New System.Drawing.Point(425, 97)
        Me.cboModificado.Name = "cboModificado"
        Me.cboModificado.SelectedIndex = -1
        Me.cboModificado.SelectedItem = Nothing
        Me.cboModificado.Size = New System.Drawing.Size(78, 21)
        Me.cboModificado.TabIndex = 60
        Me.cboModificado.Visible = False
        '
        'chkBancosPropios
        '
        Me.chkBancosPropios.Checked = True
        Me.chkBancosPropios.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBancosPropios.Location = New System.Drawing.Point(509, 70)
        Me.chkBancosPropios.Name = "chkBancosPropios"
        Me.chkBancosPropios.Size = New System.Drawing.Size(13, 21)
        Me.chkBancosPropios.TabIndex = 59
        '
        'txtImporteHasta
        '
        Me.txtImporteHasta.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteHasta.Location = New System.Drawing.Point(425, 45)
        Me.txtImporteHasta.Name = "txtImporteHasta"
        Me.txtImporteHasta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.EmptyString
        Me.txtImporteHasta.Size = New System.Drawing.Size(97, 21)
        Me.txtImporteHasta.TabIndex = 58
        '
        'txtImporteDesde
        '
        Me.txtImporteDesde.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteDesde.Location = New System.Drawing.Point(425, 20)
        Me.txtImporteDesde.Name = "txtImporteDesde"
        Me.txtImporteDesde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.EmptyString
        Me.txtImporteDesde.Size = New System.Drawing.Size(97, 21)
        Me.txtImporteDesde.TabIndex = 57
        '
        'chkPedidosC
        '
        Me.chkPedidosC.Checked = True
        Me.chkPedidosC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPedidosC.Location = New System.Drawing.Point(323, 100)
        Me.chkPedidosC.Name = "chkPedidosC"
        Me.chkPedidosC.Size = New System.Drawing.Size(13, 21)
        Me.chkPedidosC.TabIndex = 55
        '
        'chkPedidosV
        '
        Me.chkPedidosV.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPedidosV.Checked = True
        Me.chkPedidosV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPedidosV.Location = New System.Drawing.Point(183, 100)
        Me.chkPedidosV.Name = "chkPedidosV"
        Me.chkPedidosV.Size = New System.Drawing.Size(136, 21)
        Me.chkPedidosV.TabIndex = 54
        Me.chkPedidosV.Text = "Ped. Venta/Compra"
        Me.chkPedidosV.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'chkAlbaranesC
        '
        Me.chkAlbaranesC.Checked = True
        Me.chkAlbaranesC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAlbaranesC.Location = New System.Drawing.Point(323, 81)
        Me.chkAlbaranesC.Name = "chkAlbaranesC"
        Me.chkAlbaranesC.Size = New System.Drawing.Size(13, 20)
        Me.chkAlbaranesC.TabIndex = 53
        '
        'chkAlbaranesV
        '
        Me.chkAlbaranesV.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAlbaranesV.Checked = True
        Me.chkAlbaranesV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAlbaranesV.Location = New System.Drawing.Point(183, 81)
        Me.chkAlbaranesV.Name = "chkAlbaranesV"
        Me.chkAlbaranesV.Size = New System.Drawing.Size(136, 20)
        Me.chkAlbaranesV.TabIndex = 52
        Me.chkAlbaranesV.Text = "Albs. Venta/Compra"
        Me.chkAlbaranesV.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(98, 20)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(90, 21)
        Me.cbxFechaDesde.TabIndex = 43
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(98, 45)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(90, 21)
        Me.cbxFechaHasta.TabIndex = 45
        '
        'chkCobros
        '
        Me.chkCobros.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCobros.Checked = True
        Me.chkCobros.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCobros.Location = New System.Drawing.Point(207, 18)
        Me.chkCobros.Name = "chkCobros"
        Me.chkCobros.Size = New System.Drawing.Size(112, 20)
        Me.chkCobros.TabIndex = 48
        Me.chkCobros.Text = "Cobros / Pagos"
        Me.chkCobros.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'chkPagos
        '
        Me.chkPagos.Checked = True
        Me.chkPagos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPagos.Location = New System.Drawing.Point(323, 18)
        Me.chkPagos.Name = "chkPagos"
        Me.chkPagos.Size = New System.Drawing.Size(13, 19)
        Me.chkPagos.TabIndex = 49
        '
        'chkFacturasV
        '
        Me.chkFacturasV.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFacturasV.Checked = True
        Me.chkFacturasV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFacturasV.Location = New System.Drawing.Point(183, 60)
        Me.chkFacturasV.Name = "chkFacturasV"
        Me.chkFacturasV.Size = New System.Drawing.Size(136, 20)
        Me.chkFacturasV.TabIndex = 50
        Me.chkFacturasV.Text = "Fras. Venta/Compra"
        Me.chkFacturasV.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        '
        'chkFacturasC
        '
        Me.chkFacturasC.Checked = True
        Me.chkFacturasC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFacturasC.Location = New System.Drawing.Point(323, 60)
        Me.chkFacturasC.Name = "chkFacturasC"
        Me.chkFacturasC.Size = New System.Drawing.Size(13, 19)
        Me.chkFacturasC.TabIndex = 51
        '
        'CISimulacionTesoreria
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(809, 509)
        Me.EntityName = "TipoCobro"
        Me.Name = "CISimulacionTesoreria"
        Me.Text = "CISimulacionTesoreria"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.pnlSimulacion.ResumeLayout(False)
        CType(Me.TabSimulacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSimulacion.ResumeLayout(False)
        Me.TabPageSimulacion.ResumeLayout(False)
        CType(Me.jngSimulacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageSaldos.ResumeLayout(False)
        CType(Me.jngSaldos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFilterPanel.ResumeLayout(False)
        Me.FraParamSim.ResumeLayout(False)
        Me.FraParamSim.PerformLayout()
        Me.FraCriteriosSel.ResumeLayout(False)
        Me.FraCriteriosSel.PerformLayout()
        CType(Me.cboModificado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
