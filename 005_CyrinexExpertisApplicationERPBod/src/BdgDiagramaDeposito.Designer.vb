Option Explicit On
Option Strict On

Partial Class BdgDiagramaDeposito
  Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not components Is Nothing Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Requerido por el Diseñador de Windows Forms
  Private components As System.ComponentModel.IContainer

  Friend WithEvents pnlCtlGestionVendimias As System.Windows.Forms.Panel
  Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
  Friend WithEvents pnlVendimiasDepositos As System.Windows.Forms.Panel
  Friend WithEvents grdVendimiaDepositos As Cyrinex.Expertis.Engine.UI.Grid
  Public WithEvents pnlVendimiasDepositosTop As Cyrinex.Expertis.Engine.UI.Frame
  Friend WithEvents fwiVendimiaDeposito As Cyrinex.Expertis.Engine.UI.ComboBox
  Friend WithEvents lblVendimiaDeposito As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
  Friend WithEvents pnlVendimiasAnalitica As System.Windows.Forms.Panel
  Friend WithEvents grdVendimiaAnalitica As Cyrinex.Expertis.Engine.UI.Grid
  Public WithEvents pnlVendimiasAnaliticaTop As Cyrinex.Expertis.Engine.UI.Frame
  Friend WithEvents fwiVendimiaAnalitica As Cyrinex.Expertis.Engine.UI.ComboBox
  Friend WithEvents lblVendimiaAnalitica As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents pnlVendimiasTara As System.Windows.Forms.Panel
  Friend WithEvents grdVendimiaTara As Cyrinex.Expertis.Engine.UI.Grid
  Public WithEvents pnlVendimiasTaraTop As Cyrinex.Expertis.Engine.UI.Frame
  Friend WithEvents fwiVendimia As Cyrinex.Expertis.Engine.UI.ComboBox
  Friend WithEvents lblVendimiaTara As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents cmbDiseñoPredeterminado As Cyrinex.Expertis.Engine.UI.ComboBox
  Friend WithEvents lblDiseñoPredeterminado As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents cmbDiseño As Cyrinex.Expertis.Engine.UI.ComboBox
  Friend WithEvents lblDiseño As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents MnuDepositoLocked As System.Windows.Forms.MenuItem
  Friend WithEvents MnuColorDeposito As System.Windows.Forms.MenuItem
  Friend WithEvents MnuColorArticulo As System.Windows.Forms.MenuItem
  Friend WithEvents mnuGuion1 As System.Windows.Forms.MenuItem
  Friend WithEvents MnuDesgloseCostes As System.Windows.Forms.MenuItem
  Friend WithEvents MnuCosteVendimia As System.Windows.Forms.MenuItem
  Friend WithEvents MnuVerHistoricoCosteVendimia As System.Windows.Forms.MenuItem
  Friend WithEvents mnuGuion2 As System.Windows.Forms.MenuItem
  Friend WithEvents MnuDeleteDeposito As System.Windows.Forms.MenuItem
  Friend WithEvents mnuDesgloseVinos As System.Windows.Forms.MenuItem
  Friend WithEvents MnuDeposito As System.Windows.Forms.ContextMenu
  Friend WithEvents cmbVariable As Cyrinex.Expertis.Engine.UI.ComboBox
  Friend WithEvents MnuVerDeposito As System.Windows.Forms.MenuItem
  Friend WithEvents ChkDetalleVar As Cyrinex.Expertis.Engine.UI.CheckBox
  Friend WithEvents CabPanel As Cyrinex.Expertis.Engine.UI.Panel
  Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
  Friend WithEvents txtIDDiagrama As Cyrinex.Expertis.Engine.UI.TextBox
  Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents txtDescDiagrama As Cyrinex.Expertis.Engine.UI.TextBox
  Friend WithEvents FilterCriteriaDiagrama1 As Cyrinex.Expertis.Application.ERP.Bodega.FilterCriteriaDiagrama
  Friend WithEvents PaintPanel As Cyrinex.Expertis.Application.ERP.Bodega.CtrlPaintPanelDeposito
  Friend WithEvents ExecuteFilter As Janus.Windows.UI.CommandBars.UICommand
  Friend WithEvents ClearFilter As Janus.Windows.UI.CommandBars.UICommand
  Friend WithEvents ShowFilterCriteria As Janus.Windows.UI.CommandBars.UICommand
  Friend WithEvents ExecuteFilter1 As Janus.Windows.UI.CommandBars.UICommand
  Friend WithEvents ClearFilter1 As Janus.Windows.UI.CommandBars.UICommand
  Friend WithEvents ShowFilterCriteria1 As Janus.Windows.UI.CommandBars.UICommand
  Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
  Friend WithEvents pnlctrlOperacionesPlan As Cyrinex.Expertis.Engine.UI.Panel
  Friend WithEvents pnlCtlOrigenVino As Cyrinex.Expertis.Engine.UI.Panel
  Friend WithEvents BdgOrigenVino1 As Cyrinex.Expertis.Application.ERP.Bodega.BdgOrigenVino
  Friend WithEvents BdgVariablesDeposito As Cyrinex.Expertis.Application.ERP.Bodega.CtrlVariables
  Friend WithEvents BdgCtrlOperacionGraficoPlan As Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacionGrafico
  Friend WithEvents pnlctrlOperacionesReal As Cyrinex.Expertis.Engine.UI.Panel
  Friend WithEvents BdgCtrlOperacionGraficoReal As Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacionGrafico
  Friend WithEvents ShowFilterCriteria2 As Janus.Windows.UI.CommandBars.UICommand
  Friend WithEvents ExecuteFilter2 As Janus.Windows.UI.CommandBars.UICommand
  Friend WithEvents ClearFilter2 As Janus.Windows.UI.CommandBars.UICommand

  'Requerido por el Diseñador de Windows Forms
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GridEXLayout6 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GridEXLayout7 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GridEXLayout8 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GridEXLayout9 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgDiagramaDeposito))
    Me.CabPanel = New Cyrinex.Expertis.Engine.UI.Panel
    Me.ChkDetalleVar = New Cyrinex.Expertis.Engine.UI.CheckBox
    Me.cmbVariable = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.cmbDiseño = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.lblDiseño = New Cyrinex.Expertis.Engine.UI.Label
    Me.cmbDiseñoPredeterminado = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.lblDiseñoPredeterminado = New Cyrinex.Expertis.Engine.UI.Label
    Me.txtDescDiagrama = New Cyrinex.Expertis.Engine.UI.TextBox
    Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
    Me.txtIDDiagrama = New Cyrinex.Expertis.Engine.UI.TextBox
    Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
    Me.PaintPanel = New Cyrinex.Expertis.Application.ERP.Bodega.CtrlPaintPanelDeposito
    Me.pnlctrlOperacionesReal = New Cyrinex.Expertis.Engine.UI.Panel
    Me.BdgCtrlOperacionGraficoReal = New Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacionGrafico
    Me.pnlCtlGestionVendimias = New System.Windows.Forms.Panel
    Me.Splitter2 = New System.Windows.Forms.Splitter
    Me.pnlVendimiasDepositos = New System.Windows.Forms.Panel
    Me.grdVendimiaDepositos = New Cyrinex.Expertis.Engine.UI.Grid
    Me.pnlVendimiasDepositosTop = New Cyrinex.Expertis.Engine.UI.Frame
    Me.fwiVendimiaDeposito = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.lblVendimiaDeposito = New Cyrinex.Expertis.Engine.UI.Label
    Me.Splitter3 = New System.Windows.Forms.Splitter
    Me.pnlVendimiasAnalitica = New System.Windows.Forms.Panel
    Me.grdVendimiaAnalitica = New Cyrinex.Expertis.Engine.UI.Grid
    Me.pnlVendimiasAnaliticaTop = New Cyrinex.Expertis.Engine.UI.Frame
    Me.fwiVendimiaAnalitica = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.lblVendimiaAnalitica = New Cyrinex.Expertis.Engine.UI.Label
    Me.pnlVendimiasTara = New System.Windows.Forms.Panel
    Me.grdVendimiaTara = New Cyrinex.Expertis.Engine.UI.Grid
    Me.pnlVendimiasTaraTop = New Cyrinex.Expertis.Engine.UI.Frame
    Me.fwiVendimia = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.lblVendimiaTara = New Cyrinex.Expertis.Engine.UI.Label
    Me.pnlCtlOrigenVino = New Cyrinex.Expertis.Engine.UI.Panel
    Me.BdgOrigenVino1 = New Cyrinex.Expertis.Application.ERP.Bodega.BdgOrigenVino
    Me.pnlctrlOperacionesPlan = New Cyrinex.Expertis.Engine.UI.Panel
    Me.BdgCtrlOperacionGraficoPlan = New Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacionGrafico
    Me.FilterCriteriaDiagrama1 = New Cyrinex.Expertis.Application.ERP.Bodega.FilterCriteriaDiagrama
    Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
    Me.MnuDepositoLocked = New System.Windows.Forms.MenuItem
    Me.MnuColorDeposito = New System.Windows.Forms.MenuItem
    Me.MnuColorArticulo = New System.Windows.Forms.MenuItem
    Me.mnuGuion1 = New System.Windows.Forms.MenuItem
    Me.MnuDesgloseCostes = New System.Windows.Forms.MenuItem
    Me.MnuCosteVendimia = New System.Windows.Forms.MenuItem
    Me.MnuVerHistoricoCosteVendimia = New System.Windows.Forms.MenuItem
    Me.mnuGuion2 = New System.Windows.Forms.MenuItem
    Me.MnuDeleteDeposito = New System.Windows.Forms.MenuItem
    Me.mnuDesgloseVinos = New System.Windows.Forms.MenuItem
    Me.MnuDeposito = New System.Windows.Forms.ContextMenu
    Me.MnuVerDeposito = New System.Windows.Forms.MenuItem
    Me.ExecuteFilter = New Janus.Windows.UI.CommandBars.UICommand("ExecuteFilter")
    Me.ClearFilter = New Janus.Windows.UI.CommandBars.UICommand("ClearFilter")
    Me.ShowFilterCriteria = New Janus.Windows.UI.CommandBars.UICommand("ShowFilterCriteria")
    Me.ShowFilterCriteria2 = New Janus.Windows.UI.CommandBars.UICommand("ShowFilterCriteria")
    Me.ExecuteFilter2 = New Janus.Windows.UI.CommandBars.UICommand("ExecuteFilter")
    Me.ClearFilter2 = New Janus.Windows.UI.CommandBars.UICommand("ClearFilter")
    CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainPanel.SuspendLayout()
    Me.CabPanel.suspendlayout()
    CType(Me.cmbVariable, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbDiseño, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbDiseñoPredeterminado, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel1.suspendlayout()
    Me.PaintPanel.SuspendLayout()
    Me.pnlctrlOperacionesReal.suspendlayout()
    Me.pnlCtlGestionVendimias.SuspendLayout()
    Me.pnlVendimiasDepositos.SuspendLayout()
    CType(Me.grdVendimiaDepositos, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlVendimiasDepositosTop.SuspendLayout()
    CType(Me.fwiVendimiaDeposito, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlVendimiasAnalitica.SuspendLayout()
    CType(Me.grdVendimiaAnalitica, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlVendimiasAnaliticaTop.SuspendLayout()
    CType(Me.fwiVendimiaAnalitica, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlVendimiasTara.SuspendLayout()
    CType(Me.grdVendimiaTara, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlVendimiasTaraTop.SuspendLayout()
    CType(Me.fwiVendimia, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlCtlOrigenVino.suspendlayout()
    Me.pnlctrlOperacionesPlan.suspendlayout()
    Me.SuspendLayout()
    '
    'ToolBar
    '
    Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ShowFilterCriteria2, Me.ExecuteFilter2, Me.ClearFilter2})
    Me.ToolBar.Size = New System.Drawing.Size(747, 39)
    '
    'MenuBar
    '
    Me.MenuBar.Location = New System.Drawing.Point(0, 39)
    Me.MenuBar.Size = New System.Drawing.Size(504, 26)
    '
    'UiCommandManager1
    '
    Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ExecuteFilter, Me.ClearFilter, Me.ShowFilterCriteria})
    '
    'MainPanel
    '
    Me.MainPanel.Controls.Add(Me.Panel1)
    Me.MainPanel.Size = New System.Drawing.Size(960, 485)
    '
    'CabPanel
    '
    Me.CabPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.CabPanel.Controls.Add(Me.ChkDetalleVar)
    Me.CabPanel.Controls.Add(Me.cmbVariable)
    Me.CabPanel.Controls.Add(Me.cmbDiseño)
    Me.CabPanel.Controls.Add(Me.lblDiseño)
    Me.CabPanel.Controls.Add(Me.cmbDiseñoPredeterminado)
    Me.CabPanel.Controls.Add(Me.lblDiseñoPredeterminado)
    Me.CabPanel.Controls.Add(Me.txtDescDiagrama)
    Me.CabPanel.Controls.Add(Me.Label1)
    Me.CabPanel.Controls.Add(Me.txtIDDiagrama)
    Me.CabPanel.Dock = System.Windows.Forms.DockStyle.Top
    Me.CabPanel.Location = New System.Drawing.Point(0, 0)
    Me.CabPanel.Name = "CabPanel"
    Me.CabPanel.Size = New System.Drawing.Size(960, 32)
    Me.CabPanel.TabIndex = 9
    '
    'ChkDetalleVar
    '
    Me.ChkDetalleVar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ChkDetalleVar.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.ChkDetalleVar.Checked = True
    Me.ChkDetalleVar.CheckState = System.Windows.Forms.CheckState.Checked
    Me.ChkDetalleVar.Location = New System.Drawing.Point(408, 3)
    Me.ChkDetalleVar.Name = "ChkDetalleVar"
    Me.ChkDetalleVar.Size = New System.Drawing.Size(137, 23)
    Me.ChkDetalleVar.TabIndex = 94
    Me.ChkDetalleVar.Text = "Mostrar Detalle Var."
    '
    'cmbVariable
    '
    Me.cmbVariable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmbVariable.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDown
    GridEXLayout1.LayoutString = resources.GetString("cmbVariable_DesignTimeLayout.LayoutString")
    Me.cmbVariable.DesignTimeLayout = GridEXLayout1
    Me.cmbVariable.DisabledBackColor = System.Drawing.Color.White
    Me.cmbVariable.DisplayMember = "Abreviatura"
    Me.cmbVariable.Location = New System.Drawing.Point(875, 5)
    Me.cmbVariable.Name = "cmbVariable"
    Me.cmbVariable.SelectedIndex = -1
    Me.cmbVariable.SelectedItem = Nothing
    Me.cmbVariable.Size = New System.Drawing.Size(84, 21)
    Me.cmbVariable.TabIndex = 93
    Me.cmbVariable.ValueMember = "IDConfiguracion"
    '
    'cmbDiseño
    '
    Me.cmbDiseño.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmbDiseño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDown
    GridEXLayout2.LayoutString = resources.GetString("cmbDiseño_DesignTimeLayout.LayoutString")
    Me.cmbDiseño.DesignTimeLayout = GridEXLayout2
    Me.cmbDiseño.DisabledBackColor = System.Drawing.Color.White
    Me.cmbDiseño.DisplayMember = "Abreviatura"
    Me.cmbDiseño.EntityName = "BdgDiagramaConfiguracion"
    Me.cmbDiseño.Location = New System.Drawing.Point(774, 5)
    Me.cmbDiseño.Name = "cmbDiseño"
    Me.cmbDiseño.SelectedIndex = -1
    Me.cmbDiseño.SelectedItem = Nothing
    Me.cmbDiseño.Size = New System.Drawing.Size(95, 21)
    Me.cmbDiseño.TabIndex = 92
    Me.cmbDiseño.ValueMember = "IDConfiguracion"
    '
    'lblDiseño
    '
    Me.lblDiseño.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblDiseño.Location = New System.Drawing.Point(730, 9)
    Me.lblDiseño.Name = "lblDiseño"
    Me.lblDiseño.Size = New System.Drawing.Size(46, 13)
    Me.lblDiseño.TabIndex = 91
    Me.lblDiseño.Text = "Diseño"
    '
    'cmbDiseñoPredeterminado
    '
    Me.cmbDiseñoPredeterminado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmbDiseñoPredeterminado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDown
    Me.TryDataBinding(Me.cmbDiseñoPredeterminado, New System.Windows.Forms.Binding("Value", Me, "IDConfiguracion", True))
    GridEXLayout3.LayoutString = resources.GetString("cmbDiseñoPredeterminado_DesignTimeLayout.LayoutString")
    Me.cmbDiseñoPredeterminado.DesignTimeLayout = GridEXLayout3
    Me.cmbDiseñoPredeterminado.DisabledBackColor = System.Drawing.Color.White
    Me.cmbDiseñoPredeterminado.DisplayMember = "Abreviatura"
    Me.cmbDiseñoPredeterminado.EntityName = "BdgDiagramaConfiguracion"
    Me.cmbDiseñoPredeterminado.Location = New System.Drawing.Point(634, 5)
    Me.cmbDiseñoPredeterminado.Name = "cmbDiseñoPredeterminado"
    Me.cmbDiseñoPredeterminado.SelectedIndex = -1
    Me.cmbDiseñoPredeterminado.SelectedItem = Nothing
    Me.cmbDiseñoPredeterminado.Size = New System.Drawing.Size(95, 21)
    Me.cmbDiseñoPredeterminado.TabIndex = 90
    Me.cmbDiseñoPredeterminado.ValueMember = "IDConfiguracion"
    '
    'lblDiseñoPredeterminado
    '
    Me.lblDiseñoPredeterminado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblDiseñoPredeterminado.Location = New System.Drawing.Point(546, 9)
    Me.lblDiseñoPredeterminado.Name = "lblDiseñoPredeterminado"
    Me.lblDiseñoPredeterminado.Size = New System.Drawing.Size(80, 13)
    Me.lblDiseñoPredeterminado.TabIndex = 89
    Me.lblDiseñoPredeterminado.Text = "Diseño pred."
    '
    'txtDescDiagrama
    '
    Me.TryDataBinding(Me.txtDescDiagrama, New System.Windows.Forms.Binding("Text", Me, "DescDiagrama", True))
    Me.txtDescDiagrama.DisabledBackColor = System.Drawing.Color.White
    Me.txtDescDiagrama.Location = New System.Drawing.Point(90, 5)
    Me.txtDescDiagrama.Name = "txtDescDiagrama"
    Me.txtDescDiagrama.Size = New System.Drawing.Size(312, 21)
    Me.txtDescDiagrama.TabIndex = 3
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(5, 7)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(39, 13)
    Me.Label1.TabIndex = 2
    Me.Label1.Text = "Cód.:"
    '
    'txtIDDiagrama
    '
    Me.TryDataBinding(Me.txtIDDiagrama, New System.Windows.Forms.Binding("Text", Me, "IDDiagrama", True))
    Me.txtIDDiagrama.DisabledBackColor = System.Drawing.Color.White
    Me.txtIDDiagrama.Location = New System.Drawing.Point(48, 5)
    Me.txtIDDiagrama.Name = "txtIDDiagrama"
    Me.txtIDDiagrama.Size = New System.Drawing.Size(40, 21)
    Me.txtIDDiagrama.TabIndex = 1
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.PaintPanel)
    Me.Panel1.Controls.Add(Me.FilterCriteriaDiagrama1)
    Me.Panel1.Controls.Add(Me.CabPanel)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel1.Location = New System.Drawing.Point(0, 0)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(960, 485)
    Me.Panel1.TabIndex = 10
    '
    'PaintPanel
    '
    Me.PaintPanel.AutoScroll = True
    Me.PaintPanel.Colores = Nothing
    Me.PaintPanel.Controls.Add(Me.pnlctrlOperacionesReal)
    Me.PaintPanel.Controls.Add(Me.pnlCtlGestionVendimias)
    Me.PaintPanel.Controls.Add(Me.pnlCtlOrigenVino)
    Me.PaintPanel.Controls.Add(Me.pnlctrlOperacionesPlan)
    Me.PaintPanel.Depositos = Nothing
    Me.PaintPanel.Diseño = New System.Guid("00000000-0000-0000-0000-000000000000")
    Me.PaintPanel.Dock = System.Windows.Forms.DockStyle.Fill
    Me.PaintPanel.FechaOperacion = New Date(CType(0, Long))
    Me.PaintPanel.GridDestino = Nothing
    Me.PaintPanel.GridOrigen = Nothing
    Me.PaintPanel.HScroll = False
    Me.PaintPanel.IDDiagrama = Nothing
    Me.PaintPanel.IDTipoOperacion = Nothing
    Me.PaintPanel.Location = New System.Drawing.Point(0, 32)
    Me.PaintPanel.MostrarDetalleVariable = False
    Me.PaintPanel.Name = "PaintPanel"
    Me.PaintPanel.PathImage = Nothing
    Me.PaintPanel.Size = New System.Drawing.Size(960, 314)
    Me.PaintPanel.TabIndex = 16
    Me.PaintPanel.Variable = CType(0, Cyrinex.Expertis.Business.Bodega.enumBdgVisualizacionDiagrama)
    Me.PaintPanel.Vinos = Nothing
    Me.PaintPanel.Volumen = Nothing
    Me.PaintPanel.VScroll = True
    '
    'pnlctrlOperacionesReal
    '
    Me.pnlctrlOperacionesReal.Controls.Add(Me.BdgCtrlOperacionGraficoReal)
    Me.pnlctrlOperacionesReal.Location = New System.Drawing.Point(336, 25)
    Me.pnlctrlOperacionesReal.Name = "pnlctrlOperacionesReal"
    Me.pnlctrlOperacionesReal.Size = New System.Drawing.Size(270, 283)
    Me.pnlctrlOperacionesReal.TabIndex = 5
    Me.pnlctrlOperacionesReal.Visible = False
    '
    'BdgCtrlOperacionGraficoReal
    '
    Me.BdgCtrlOperacionGraficoReal.AddAddOperacionVisible = True
    Me.BdgCtrlOperacionGraficoReal.AllowDrop = True
    Me.BdgCtrlOperacionGraficoReal.ChkMultipleVisible = False
    Me.BdgCtrlOperacionGraficoReal.ClaseOperacion = Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion.REAL
    Me.BdgCtrlOperacionGraficoReal.CurrentData = Nothing
    Me.BdgCtrlOperacionGraficoReal.CurrentRow = Nothing
    Me.BdgCtrlOperacionGraficoReal.Dock = System.Windows.Forms.DockStyle.Fill
    Me.BdgCtrlOperacionGraficoReal.FechaOperacion = New Date(CType(0, Long))
    Me.BdgCtrlOperacionGraficoReal.FormularioPadre = Nothing
    Me.BdgCtrlOperacionGraficoReal.IDTipoOperacion = ""
    Me.BdgCtrlOperacionGraficoReal.Location = New System.Drawing.Point(0, 0)
    Me.BdgCtrlOperacionGraficoReal.Name = "BdgCtrlOperacionGraficoReal"
    Me.BdgCtrlOperacionGraficoReal.Size = New System.Drawing.Size(270, 283)
    Me.BdgCtrlOperacionGraficoReal.TabIndex = 7
    Me.BdgCtrlOperacionGraficoReal.TotalPendienteReal = 0
    '
    'pnlCtlGestionVendimias
    '
    Me.pnlCtlGestionVendimias.Controls.Add(Me.Splitter2)
    Me.pnlCtlGestionVendimias.Controls.Add(Me.pnlVendimiasDepositos)
    Me.pnlCtlGestionVendimias.Controls.Add(Me.Splitter3)
    Me.pnlCtlGestionVendimias.Controls.Add(Me.pnlVendimiasAnalitica)
    Me.pnlCtlGestionVendimias.Controls.Add(Me.pnlVendimiasTara)
    Me.pnlCtlGestionVendimias.Location = New System.Drawing.Point(640, 40)
    Me.pnlCtlGestionVendimias.Name = "pnlCtlGestionVendimias"
    Me.pnlCtlGestionVendimias.Size = New System.Drawing.Size(230, 321)
    Me.pnlCtlGestionVendimias.TabIndex = 4
    Me.pnlCtlGestionVendimias.Visible = False
    '
    'Splitter2
    '
    Me.Splitter2.Cursor = System.Windows.Forms.Cursors.HSplit
    Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Splitter2.Location = New System.Drawing.Point(0, 205)
    Me.Splitter2.Name = "Splitter2"
    Me.Splitter2.Size = New System.Drawing.Size(230, 5)
    Me.Splitter2.TabIndex = 9
    Me.Splitter2.TabStop = False
    '
    'pnlVendimiasDepositos
    '
    Me.pnlVendimiasDepositos.Controls.Add(Me.grdVendimiaDepositos)
    Me.pnlVendimiasDepositos.Controls.Add(Me.pnlVendimiasDepositosTop)
    Me.pnlVendimiasDepositos.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlVendimiasDepositos.Location = New System.Drawing.Point(0, 175)
    Me.pnlVendimiasDepositos.Name = "pnlVendimiasDepositos"
    Me.pnlVendimiasDepositos.Size = New System.Drawing.Size(230, 35)
    Me.pnlVendimiasDepositos.TabIndex = 6
    '
    'grdVendimiaDepositos
    '
    Me.grdVendimiaDepositos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
    Me.grdVendimiaDepositos.AllowDrop = True
    Me.grdVendimiaDepositos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
    GridEXLayout4.LayoutString = resources.GetString("grdVendimiaDepositos_DesignTimeLayout.LayoutString")
    Me.grdVendimiaDepositos.DesignTimeLayout = GridEXLayout4
    Me.grdVendimiaDepositos.Dock = System.Windows.Forms.DockStyle.Fill
    Me.grdVendimiaDepositos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
    Me.grdVendimiaDepositos.EntityName = Nothing
    Me.grdVendimiaDepositos.Location = New System.Drawing.Point(0, 43)
    Me.grdVendimiaDepositos.Name = "grdVendimiaDepositos"
    Me.grdVendimiaDepositos.PrimaryDataFields = Nothing
    Me.grdVendimiaDepositos.SecondaryDataFields = Nothing
    Me.grdVendimiaDepositos.Size = New System.Drawing.Size(230, 0)
    Me.grdVendimiaDepositos.TabIndex = 86
    Me.grdVendimiaDepositos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.grdVendimiaDepositos.ViewName = "frmBdgCIEntradasGestion"
    '
    'pnlVendimiasDepositosTop
    '
    Me.pnlVendimiasDepositosTop.Controls.Add(Me.fwiVendimiaDeposito)
    Me.pnlVendimiasDepositosTop.Controls.Add(Me.lblVendimiaDeposito)
    Me.pnlVendimiasDepositosTop.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlVendimiasDepositosTop.Location = New System.Drawing.Point(0, 0)
    Me.pnlVendimiasDepositosTop.Name = "pnlVendimiasDepositosTop"
    Me.pnlVendimiasDepositosTop.Size = New System.Drawing.Size(230, 43)
    Me.pnlVendimiasDepositosTop.TabIndex = 83
    Me.pnlVendimiasDepositosTop.TabStop = False
    Me.pnlVendimiasDepositosTop.Tag = "IdRec=5084;"
    Me.pnlVendimiasDepositosTop.Text = "Depósito pendiente"
    '
    'fwiVendimiaDeposito
    '
    GridEXLayout5.LayoutString = resources.GetString("fwiVendimiaDeposito_DesignTimeLayout.LayoutString")
    Me.fwiVendimiaDeposito.DesignTimeLayout = GridEXLayout5
    Me.fwiVendimiaDeposito.DisabledBackColor = System.Drawing.Color.White
    Me.fwiVendimiaDeposito.DisplayMember = "Vendimia"
    Me.fwiVendimiaDeposito.EntityName = "BdgVendimia"
    Me.fwiVendimiaDeposito.Location = New System.Drawing.Point(97, 17)
    Me.fwiVendimiaDeposito.Name = "fwiVendimiaDeposito"
    Me.fwiVendimiaDeposito.SecondaryDataFields = "Vendimia"
    Me.fwiVendimiaDeposito.SelectedIndex = -1
    Me.fwiVendimiaDeposito.SelectedItem = Nothing
    Me.fwiVendimiaDeposito.Size = New System.Drawing.Size(67, 21)
    Me.fwiVendimiaDeposito.TabIndex = 29
    Me.fwiVendimiaDeposito.ValueMember = "Vendimia"
    Me.fwiVendimiaDeposito.ViewName = "tbBdgVendimia"
    '
    'lblVendimiaDeposito
    '
    Me.lblVendimiaDeposito.Location = New System.Drawing.Point(9, 21)
    Me.lblVendimiaDeposito.Name = "lblVendimiaDeposito"
    Me.lblVendimiaDeposito.Size = New System.Drawing.Size(59, 13)
    Me.lblVendimiaDeposito.TabIndex = 30
    Me.lblVendimiaDeposito.Text = "Vendimia"
    '
    'Splitter3
    '
    Me.Splitter3.Cursor = System.Windows.Forms.Cursors.HSplit
    Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Top
    Me.Splitter3.Location = New System.Drawing.Point(0, 170)
    Me.Splitter3.Name = "Splitter3"
    Me.Splitter3.Size = New System.Drawing.Size(230, 5)
    Me.Splitter3.TabIndex = 8
    Me.Splitter3.TabStop = False
    '
    'pnlVendimiasAnalitica
    '
    Me.pnlVendimiasAnalitica.Controls.Add(Me.grdVendimiaAnalitica)
    Me.pnlVendimiasAnalitica.Controls.Add(Me.pnlVendimiasAnaliticaTop)
    Me.pnlVendimiasAnalitica.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.pnlVendimiasAnalitica.Location = New System.Drawing.Point(0, 210)
    Me.pnlVendimiasAnalitica.Name = "pnlVendimiasAnalitica"
    Me.pnlVendimiasAnalitica.Size = New System.Drawing.Size(230, 111)
    Me.pnlVendimiasAnalitica.TabIndex = 7
    '
    'grdVendimiaAnalitica
    '
    Me.grdVendimiaAnalitica.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
    Me.grdVendimiaAnalitica.AllowDrop = True
    Me.grdVendimiaAnalitica.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
    GridEXLayout6.LayoutString = resources.GetString("grdVendimiaAnalitica_DesignTimeLayout.LayoutString")
    Me.grdVendimiaAnalitica.DesignTimeLayout = GridEXLayout6
    Me.grdVendimiaAnalitica.Dock = System.Windows.Forms.DockStyle.Fill
    Me.grdVendimiaAnalitica.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
    Me.grdVendimiaAnalitica.EntityName = Nothing
    Me.grdVendimiaAnalitica.Location = New System.Drawing.Point(0, 43)
    Me.grdVendimiaAnalitica.Name = "grdVendimiaAnalitica"
    Me.grdVendimiaAnalitica.PrimaryDataFields = Nothing
    Me.grdVendimiaAnalitica.SecondaryDataFields = Nothing
    Me.grdVendimiaAnalitica.Size = New System.Drawing.Size(230, 68)
    Me.grdVendimiaAnalitica.TabIndex = 86
    Me.grdVendimiaAnalitica.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.grdVendimiaAnalitica.ViewName = "frmBdgCIEntradasGestion"
    '
    'pnlVendimiasAnaliticaTop
    '
    Me.pnlVendimiasAnaliticaTop.Controls.Add(Me.fwiVendimiaAnalitica)
    Me.pnlVendimiasAnaliticaTop.Controls.Add(Me.lblVendimiaAnalitica)
    Me.pnlVendimiasAnaliticaTop.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlVendimiasAnaliticaTop.Location = New System.Drawing.Point(0, 0)
    Me.pnlVendimiasAnaliticaTop.Name = "pnlVendimiasAnaliticaTop"
    Me.pnlVendimiasAnaliticaTop.Size = New System.Drawing.Size(230, 43)
    Me.pnlVendimiasAnaliticaTop.TabIndex = 83
    Me.pnlVendimiasAnaliticaTop.TabStop = False
    Me.pnlVendimiasAnaliticaTop.Tag = "IdRec=5084;"
    Me.pnlVendimiasAnaliticaTop.Text = "Analítica pendiente"
    '
    'fwiVendimiaAnalitica
    '
    GridEXLayout7.LayoutString = resources.GetString("fwiVendimiaAnalitica_DesignTimeLayout.LayoutString")
    Me.fwiVendimiaAnalitica.DesignTimeLayout = GridEXLayout7
    Me.fwiVendimiaAnalitica.DisabledBackColor = System.Drawing.Color.White
    Me.fwiVendimiaAnalitica.DisplayMember = "Vendimia"
    Me.fwiVendimiaAnalitica.EntityName = "BdgVendimia"
    Me.fwiVendimiaAnalitica.Location = New System.Drawing.Point(97, 17)
    Me.fwiVendimiaAnalitica.Name = "fwiVendimiaAnalitica"
    Me.fwiVendimiaAnalitica.SecondaryDataFields = "Vendimia"
    Me.fwiVendimiaAnalitica.SelectedIndex = -1
    Me.fwiVendimiaAnalitica.SelectedItem = Nothing
    Me.fwiVendimiaAnalitica.Size = New System.Drawing.Size(67, 21)
    Me.fwiVendimiaAnalitica.TabIndex = 29
    Me.fwiVendimiaAnalitica.ValueMember = "Vendimia"
    Me.fwiVendimiaAnalitica.ViewName = "tbBdgVendimia"
    '
    'lblVendimiaAnalitica
    '
    Me.lblVendimiaAnalitica.Location = New System.Drawing.Point(9, 21)
    Me.lblVendimiaAnalitica.Name = "lblVendimiaAnalitica"
    Me.lblVendimiaAnalitica.Size = New System.Drawing.Size(59, 13)
    Me.lblVendimiaAnalitica.TabIndex = 30
    Me.lblVendimiaAnalitica.Text = "Vendimia"
    '
    'pnlVendimiasTara
    '
    Me.pnlVendimiasTara.Controls.Add(Me.grdVendimiaTara)
    Me.pnlVendimiasTara.Controls.Add(Me.pnlVendimiasTaraTop)
    Me.pnlVendimiasTara.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlVendimiasTara.Location = New System.Drawing.Point(0, 0)
    Me.pnlVendimiasTara.Name = "pnlVendimiasTara"
    Me.pnlVendimiasTara.Size = New System.Drawing.Size(230, 170)
    Me.pnlVendimiasTara.TabIndex = 3
    '
    'grdVendimiaTara
    '
    Me.grdVendimiaTara.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
    Me.grdVendimiaTara.AllowDrop = True
    Me.grdVendimiaTara.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
    GridEXLayout8.LayoutString = resources.GetString("grdVendimiaTara_DesignTimeLayout.LayoutString")
    Me.grdVendimiaTara.DesignTimeLayout = GridEXLayout8
    Me.grdVendimiaTara.Dock = System.Windows.Forms.DockStyle.Fill
    Me.grdVendimiaTara.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
    Me.grdVendimiaTara.EntityName = Nothing
    Me.grdVendimiaTara.Location = New System.Drawing.Point(0, 56)
    Me.grdVendimiaTara.Name = "grdVendimiaTara"
    Me.grdVendimiaTara.PrimaryDataFields = Nothing
    Me.grdVendimiaTara.SecondaryDataFields = Nothing
    Me.grdVendimiaTara.Size = New System.Drawing.Size(230, 114)
    Me.grdVendimiaTara.TabIndex = 85
    Me.grdVendimiaTara.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.grdVendimiaTara.ViewName = "frmBdgCIEntradasGestion"
    '
    'pnlVendimiasTaraTop
    '
    Me.pnlVendimiasTaraTop.Controls.Add(Me.fwiVendimia)
    Me.pnlVendimiasTaraTop.Controls.Add(Me.lblVendimiaTara)
    Me.pnlVendimiasTaraTop.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlVendimiasTaraTop.Location = New System.Drawing.Point(0, 0)
    Me.pnlVendimiasTaraTop.Name = "pnlVendimiasTaraTop"
    Me.pnlVendimiasTaraTop.Size = New System.Drawing.Size(230, 56)
    Me.pnlVendimiasTaraTop.TabIndex = 82
    Me.pnlVendimiasTaraTop.TabStop = False
    Me.pnlVendimiasTaraTop.Tag = "IdRec=5084;"
    Me.pnlVendimiasTaraTop.Text = "Tara pendiente"
    '
    'fwiVendimia
    '
    GridEXLayout9.LayoutString = resources.GetString("fwiVendimia_DesignTimeLayout.LayoutString")
    Me.fwiVendimia.DesignTimeLayout = GridEXLayout9
    Me.fwiVendimia.DisabledBackColor = System.Drawing.Color.White
    Me.fwiVendimia.DisplayMember = "Vendimia"
    Me.fwiVendimia.EntityName = "BdgVendimia"
    Me.fwiVendimia.Location = New System.Drawing.Point(97, 29)
    Me.fwiVendimia.Name = "fwiVendimia"
    Me.fwiVendimia.SecondaryDataFields = "Vendimia"
    Me.fwiVendimia.SelectedIndex = -1
    Me.fwiVendimia.SelectedItem = Nothing
    Me.fwiVendimia.Size = New System.Drawing.Size(67, 21)
    Me.fwiVendimia.TabIndex = 27
    Me.fwiVendimia.ValueMember = "Vendimia"
    Me.fwiVendimia.ViewName = "tbBdgVendimia"
    '
    'lblVendimiaTara
    '
    Me.lblVendimiaTara.Location = New System.Drawing.Point(9, 33)
    Me.lblVendimiaTara.Name = "lblVendimiaTara"
    Me.lblVendimiaTara.Size = New System.Drawing.Size(59, 13)
    Me.lblVendimiaTara.TabIndex = 28
    Me.lblVendimiaTara.Text = "Vendimia"
    '
    'pnlCtlOrigenVino
    '
    Me.pnlCtlOrigenVino.Controls.Add(Me.BdgOrigenVino1)
    Me.pnlCtlOrigenVino.Location = New System.Drawing.Point(24, 16)
    Me.pnlCtlOrigenVino.Name = "pnlCtlOrigenVino"
    Me.pnlCtlOrigenVino.Size = New System.Drawing.Size(251, 274)
    Me.pnlCtlOrigenVino.TabIndex = 1
    Me.pnlCtlOrigenVino.Visible = False
    '
    'BdgOrigenVino1
    '
    Me.BdgOrigenVino1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
    Me.BdgOrigenVino1.DescDeposito = Nothing
    Me.BdgOrigenVino1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.BdgOrigenVino1.IDDeposito = Nothing
    Me.BdgOrigenVino1.Location = New System.Drawing.Point(0, 0)
    Me.BdgOrigenVino1.MaximizeControlEnabled = True
    Me.BdgOrigenVino1.Name = "BdgOrigenVino1"
    Me.BdgOrigenVino1.Size = New System.Drawing.Size(251, 274)
    Me.BdgOrigenVino1.TabIndex = 1
    Me.BdgOrigenVino1.VisibleAbrirLote = Janus.Windows.UI.InheritableBoolean.False
    '
    'pnlctrlOperacionesPlan
    '
    Me.pnlctrlOperacionesPlan.Controls.Add(Me.BdgCtrlOperacionGraficoPlan)
    Me.pnlctrlOperacionesPlan.Location = New System.Drawing.Point(301, 4)
    Me.pnlctrlOperacionesPlan.Name = "pnlctrlOperacionesPlan"
    Me.pnlctrlOperacionesPlan.Size = New System.Drawing.Size(270, 283)
    Me.pnlctrlOperacionesPlan.TabIndex = 0
    Me.pnlctrlOperacionesPlan.Visible = False
    '
    'BdgCtrlOperacionGraficoPlan
    '
    Me.BdgCtrlOperacionGraficoPlan.AddAddOperacionVisible = True
    Me.BdgCtrlOperacionGraficoPlan.AllowDrop = True
    Me.BdgCtrlOperacionGraficoPlan.ChkMultipleVisible = True
    Me.BdgCtrlOperacionGraficoPlan.ClaseOperacion = Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion.Planificacion
    Me.BdgCtrlOperacionGraficoPlan.CurrentData = Nothing
    Me.BdgCtrlOperacionGraficoPlan.CurrentRow = Nothing
    Me.BdgCtrlOperacionGraficoPlan.Dock = System.Windows.Forms.DockStyle.Fill
    Me.BdgCtrlOperacionGraficoPlan.FechaOperacion = New Date(CType(0, Long))
    Me.BdgCtrlOperacionGraficoPlan.FormularioPadre = Nothing
    Me.BdgCtrlOperacionGraficoPlan.IDTipoOperacion = ""
    Me.BdgCtrlOperacionGraficoPlan.Location = New System.Drawing.Point(0, 0)
    Me.BdgCtrlOperacionGraficoPlan.Name = "BdgCtrlOperacionGraficoPlan"
    Me.BdgCtrlOperacionGraficoPlan.Size = New System.Drawing.Size(270, 283)
    Me.BdgCtrlOperacionGraficoPlan.TabIndex = 7
    Me.BdgCtrlOperacionGraficoPlan.TotalPendienteReal = 0
    '
    'FilterCriteriaDiagrama1
    '
    Me.FilterCriteriaDiagrama1.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.FilterCriteriaDiagrama1.Location = New System.Drawing.Point(0, 346)
    Me.FilterCriteriaDiagrama1.Name = "FilterCriteriaDiagrama1"
    Me.FilterCriteriaDiagrama1.Size = New System.Drawing.Size(960, 139)
    Me.FilterCriteriaDiagrama1.TabIndex = 15
    Me.FilterCriteriaDiagrama1.Visible = False
    '
    'ImageList1
    '
    Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
    Me.ImageList1.Images.SetKeyName(0, "")
    Me.ImageList1.Images.SetKeyName(1, "data_edit.ico")
    Me.ImageList1.Images.SetKeyName(2, "")
    Me.ImageList1.Images.SetKeyName(3, "")
    Me.ImageList1.Images.SetKeyName(4, "shoppingbasket.ico")
    Me.ImageList1.Images.SetKeyName(5, "xPautasProceso.ico")
    '
    'MnuDepositoLocked
    '
    Me.MnuDepositoLocked.Index = 0
    Me.MnuDepositoLocked.Text = "Bloqueado"
    '
    'MnuColorDeposito
    '
    Me.MnuColorDeposito.Index = 1
    Me.MnuColorDeposito.Text = "Color del Depósito"
    '
    'MnuColorArticulo
    '
    Me.MnuColorArticulo.Index = 2
    Me.MnuColorArticulo.Text = "Color del Artículo"
    '
    'mnuGuion1
    '
    Me.mnuGuion1.Index = 3
    Me.mnuGuion1.Text = "-"
    '
    'MnuDesgloseCostes
    '
    Me.MnuDesgloseCostes.Index = 4
    Me.MnuDesgloseCostes.Text = "Desglose de Costes"
    '
    'MnuCosteVendimia
    '
    Me.MnuCosteVendimia.Index = 6
    Me.MnuCosteVendimia.Text = "Lanzar Coste Elaboración"
    '
    'MnuVerHistoricoCosteVendimia
    '
    Me.MnuVerHistoricoCosteVendimia.Index = 7
    Me.MnuVerHistoricoCosteVendimia.Text = "Ver Histórico Coste Elaboración"
    '
    'mnuGuion2
    '
    Me.mnuGuion2.Index = 9
    Me.mnuGuion2.Text = "-"
    '
    'MnuDeleteDeposito
    '
    Me.MnuDeleteDeposito.Index = 10
    Me.MnuDeleteDeposito.Text = "Quitar Depósito"
    '
    'mnuDesgloseVinos
    '
    Me.mnuDesgloseVinos.Index = 5
    Me.mnuDesgloseVinos.Text = "Desglose de Orígenes de Vinos"
    '
    'MnuDeposito
    '
    Me.MnuDeposito.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuDepositoLocked, Me.MnuColorDeposito, Me.MnuColorArticulo, Me.mnuGuion1, Me.MnuDesgloseCostes, Me.mnuDesgloseVinos, Me.MnuCosteVendimia, Me.MnuVerHistoricoCosteVendimia, Me.MnuVerDeposito, Me.mnuGuion2, Me.MnuDeleteDeposito})
    '
    'MnuVerDeposito
    '
    Me.MnuVerDeposito.Index = 8
    Me.MnuVerDeposito.Text = "Ver Depósito"
    '
    'ExecuteFilter
    '
    Me.ExecuteFilter.Icon = CType(resources.GetObject("ExecuteFilter.Icon"), System.Drawing.Icon)
    Me.ExecuteFilter.Key = "ExecuteFilter"
    Me.ExecuteFilter.Name = "ExecuteFilter"
    Me.ExecuteFilter.Visible = Janus.Windows.UI.InheritableBoolean.False
    '
    'ClearFilter
    '
    Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
    Me.ClearFilter.Key = "ClearFilter"
    Me.ClearFilter.Name = "ClearFilter"
    Me.ClearFilter.Visible = Janus.Windows.UI.InheritableBoolean.False
    '
    'ShowFilterCriteria
    '
    Me.ShowFilterCriteria.Icon = CType(resources.GetObject("ShowFilterCriteria.Icon"), System.Drawing.Icon)
    Me.ShowFilterCriteria.ImageAlignment = Janus.Windows.UI.CommandBars.ContentAlignment.TopCenter
    Me.ShowFilterCriteria.Key = "ShowFilterCriteria"
    Me.ShowFilterCriteria.Name = "ShowFilterCriteria"
    '
    'ShowFilterCriteria2
    '
    Me.ShowFilterCriteria2.Key = "ShowFilterCriteria"
    Me.ShowFilterCriteria2.Name = "ShowFilterCriteria2"
    '
    'ExecuteFilter2
    '
    Me.ExecuteFilter2.Key = "ExecuteFilter"
    Me.ExecuteFilter2.Name = "ExecuteFilter2"
    '
    'ClearFilter2
    '
    Me.ClearFilter2.Key = "ClearFilter"
    Me.ClearFilter2.Name = "ClearFilter2"
    '
    'BdgDiagramaDeposito
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(968, 558)
    Me.EntityName = "BdgDiagrama"
    Me.Name = "BdgDiagramaDeposito"
    Me.NavigationFields = "IDDiagrama"
    Me.ViewName = "tbBdgDiagrama"
    CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainPanel.ResumeLayout(False)
    Me.CabPanel.ResumeLayout(False)
    Me.CabPanel.PerformLayout()
    CType(Me.cmbVariable, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbDiseño, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbDiseñoPredeterminado, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel1.ResumeLayout(False)
    Me.PaintPanel.ResumeLayout(False)
    Me.pnlctrlOperacionesReal.ResumeLayout(False)
    Me.pnlCtlGestionVendimias.ResumeLayout(False)
    Me.pnlVendimiasDepositos.ResumeLayout(False)
    CType(Me.grdVendimiaDepositos, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnlVendimiasDepositosTop.ResumeLayout(False)
    Me.pnlVendimiasDepositosTop.PerformLayout()
    CType(Me.fwiVendimiaDeposito, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnlVendimiasAnalitica.ResumeLayout(False)
    CType(Me.grdVendimiaAnalitica, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnlVendimiasAnaliticaTop.ResumeLayout(False)
    Me.pnlVendimiasAnaliticaTop.PerformLayout()
    CType(Me.fwiVendimiaAnalitica, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnlVendimiasTara.ResumeLayout(False)
    CType(Me.grdVendimiaTara, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnlVendimiasTaraTop.ResumeLayout(False)
    Me.pnlVendimiasTaraTop.PerformLayout()
    CType(Me.fwiVendimia, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnlCtlOrigenVino.ResumeLayout(False)
    Me.pnlctrlOperacionesPlan.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

End Class
