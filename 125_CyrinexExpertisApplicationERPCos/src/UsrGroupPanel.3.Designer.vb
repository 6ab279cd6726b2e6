Partial Public Class UsrGroupPanel
    Inherits System.Windows.Forms.UserControl

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UsrGroupPanel))
        Dim GridMaterialStd_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridMaterialUlt_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridOpInternasStd_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridOpInternasUlt_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridOpExternasStd_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridOpExternasUlt_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridVariosStd_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridVariosUlt_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uiPanelLeft = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.uiPanelMateriales = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.pnlMaterialesStd = New Janus.Windows.UI.Dock.UIPanel
        Me.pnlMaterialesStdContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Panel4 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridMaterialStd = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pnlMaterialesUltimo = New Janus.Windows.UI.Dock.UIPanel
        Me.pnlMaterialesUltimoContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.Panel8 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridMaterialUlt = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.uiPanelProcesos = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.pnlProcesosStd = New Janus.Windows.UI.Dock.UIPanel
        Me.pnlProcesosStdContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.Panel5 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridOpInternasStd = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pnlProcesosUltimo = New Janus.Windows.UI.Dock.UIPanel
        Me.pnlProcesosUltimoContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.Panel9 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridOpInternasUlt = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter5 = New System.Windows.Forms.Splitter
        Me.uiPanelSubcontrataciones = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.pnlSubcontratacionesStd = New Janus.Windows.UI.Dock.UIPanel
        Me.pnlSubcontratacionesStdContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.Panel6 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridOpExternasStd = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter6 = New System.Windows.Forms.Splitter
        Me.pnlSubcontratacionesUltimo = New Janus.Windows.UI.Dock.UIPanel
        Me.pnlSubcontratacionesUltimoContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.Panel10 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridOpExternasUlt = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter7 = New System.Windows.Forms.Splitter
        Me.uiPanelVarios = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.pnlVariosStd = New Janus.Windows.UI.Dock.UIPanel
        Me.pnlVariosStdContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.Panel7 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridVariosStd = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter9 = New System.Windows.Forms.Splitter
        Me.pnlVariosUltimo = New Janus.Windows.UI.Dock.UIPanel
        Me.pnlVariosUltimoContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.Panel11 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridVariosUlt = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter8 = New System.Windows.Forms.Splitter
        Me.uiPanelRight = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.pnlCostes = New Janus.Windows.UI.Dock.UIPanel
        Me.pnlCostesContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.Panel3 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.FraCosteUltimo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtCostesVariablesUlt = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCostesVariablesUlt = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCostesFijosUlt = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCostesFijosUlt = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCostesIndirectosUlt = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCostesIndirectosUlt = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCostesDirectosUlt = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCostesDirectosUlt = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraLineUlt = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtTotalAcuUlt = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalPNUlt = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalUlt = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAcumuladoUlt = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPrimerNivelUlt = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtVariosAcuUlt = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtVariosPNUlt = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblVariosUlt = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSubcontratacionesAcuUlt = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtSubcontratacionesPNUlt = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblSubcontratacionesUlt = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtProcesosAcuUlt = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtProcesosPNUlt = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblProcesosUlt = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtMaterialesAcuUlt = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMaterialesPNUlt = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblMaterialesUlt = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCosteEstandarUlt = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCosteEstandarUlt = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaCalculoUlt = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaCalculoUlt = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraCosteEstandar = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtCostesVariablesStd = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCostesVariablesStd = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCostesFijosStd = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCostesFijosStd = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCostesIndirectosStd = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCostesIndirectosStd = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCostesDirectosStd = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCostesDirectosStd = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraLineStd = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtTotalAcuStd = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalPNStd = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalStd = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAcumuladoStd = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPrimerNivelStd = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtVariosAcuStd = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtVariosPNStd = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblVariosStd = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSubcontratacionesAcuStd = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtSubcontratacionesPNStd = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblSubcontratacionesStd = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtProcesosAcuStd = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtProcesosPNStd = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblProcesosStd = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtMaterialesAcuStd = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMaterialesPNStd = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblMaterialesStd = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCosteEstandarStd = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCosteEstandarStd = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaCalculoStd = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaCalculoStd = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanelLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanelLeft.SuspendLayout()
        CType(Me.uiPanelMateriales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanelMateriales.SuspendLayout()
        CType(Me.pnlMaterialesStd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMaterialesStd.SuspendLayout()
        Me.pnlMaterialesStdContainer.SuspendLayout()
        Me.Panel1.suspendlayout()
        Me.Panel4.suspendlayout()
        CType(Me.GridMaterialStd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlMaterialesUltimo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMaterialesUltimo.SuspendLayout()
        Me.pnlMaterialesUltimoContainer.SuspendLayout()
        Me.Panel8.suspendlayout()
        CType(Me.GridMaterialUlt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanelProcesos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanelProcesos.SuspendLayout()
        CType(Me.pnlProcesosStd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlProcesosStd.SuspendLayout()
        Me.pnlProcesosStdContainer.SuspendLayout()
        Me.Panel5.suspendlayout()
        CType(Me.GridOpInternasStd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlProcesosUltimo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlProcesosUltimo.SuspendLayout()
        Me.pnlProcesosUltimoContainer.SuspendLayout()
        Me.Panel9.suspendlayout()
        CType(Me.GridOpInternasUlt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanelSubcontrataciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanelSubcontrataciones.SuspendLayout()
        CType(Me.pnlSubcontratacionesStd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSubcontratacionesStd.SuspendLayout()
        Me.pnlSubcontratacionesStdContainer.SuspendLayout()
        Me.Panel6.suspendlayout()
        CType(Me.GridOpExternasStd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSubcontratacionesUltimo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSubcontratacionesUltimo.SuspendLayout()
        Me.pnlSubcontratacionesUltimoContainer.SuspendLayout()
        Me.Panel10.suspendlayout()
        CType(Me.GridOpExternasUlt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanelVarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanelVarios.SuspendLayout()
        CType(Me.pnlVariosStd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlVariosStd.SuspendLayout()
        Me.pnlVariosStdContainer.SuspendLayout()
        Me.Panel7.suspendlayout()
        CType(Me.GridVariosStd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlVariosUltimo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlVariosUltimo.SuspendLayout()
        Me.pnlVariosUltimoContainer.SuspendLayout()
        Me.Panel11.suspendlayout()
        CType(Me.GridVariosUlt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanelRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanelRight.SuspendLayout()
        CType(Me.pnlCostes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCostes.SuspendLayout()
        Me.pnlCostesContainer.SuspendLayout()
        Me.Panel3.suspendlayout()
        Me.FraCosteUltimo.SuspendLayout()
        Me.FraCosteEstandar.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.DefaultPanelSettings.ActiveCaptionFormatStyle.ForeColor = System.Drawing.Color.White
        Me.UiPanelManager1.DefaultPanelSettings.CaptionFormatStyle.ForeColor = System.Drawing.Color.White
        Me.UiPanelManager1.DefaultPanelSettings.CaptionStyle = CType(2, Janus.Windows.UI.Dock.PanelCaptionStyle)
        Me.UiPanelManager1.DefaultPanelSettings.ImageSize = New System.Drawing.Size(20, 20)
        '
        'uiPanelLeft
        '
        Me.uiPanelLeft.Id = New System.Guid("64bf8911-f8b6-4957-a9a5-8b3915e65f9b")
        Me.uiPanelLeft.StaticGroup = True
        '
        'uiPanelMateriales
        '
        Me.uiPanelMateriales.Id = New System.Guid("e53e5c1c-137d-4bbf-92e1-db43ccacf6df")
        Me.uiPanelMateriales.StaticGroup = True
        '
        'pnlMaterialesStd
        '
        Me.pnlMaterialesStd.Id = New System.Guid("72964d8c-b560-4d40-ae02-48fcadab1824")
        Me.uiPanelMateriales.Panels.Add(Me.pnlMaterialesStd)
        '
        'pnlMaterialesUltimo
        '
        Me.pnlMaterialesUltimo.Id = New System.Guid("296e7c0f-66bc-46fd-8431-b0b88571cd4d")
        Me.uiPanelMateriales.Panels.Add(Me.pnlMaterialesUltimo)
        Me.uiPanelLeft.Panels.Add(Me.uiPanelMateriales)
        '
        'uiPanelProcesos
        '
        Me.uiPanelProcesos.Id = New System.Guid("c7518d5b-a466-4689-94ca-4af2274897b3")
        Me.uiPanelProcesos.StaticGroup = True
        '
        'pnlProcesosStd
        '
        Me.pnlProcesosStd.Id = New System.Guid("2404bf97-a91b-4826-bd73-76a7dbd6dc3c")
        Me.uiPanelProcesos.Panels.Add(Me.pnlProcesosStd)
        '
        'pnlProcesosUltimo
        '
        Me.pnlProcesosUltimo.Id = New System.Guid("076fb339-c362-4df2-9eba-47b53dc46664")
        Me.uiPanelProcesos.Panels.Add(Me.pnlProcesosUltimo)
        Me.uiPanelLeft.Panels.Add(Me.uiPanelProcesos)
        '
        'uiPanelSubcontrataciones
        '
        Me.uiPanelSubcontrataciones.Id = New System.Guid("7d089632-31ed-4b82-a9c7-9e2a73e5eea0")
        Me.uiPanelSubcontrataciones.StaticGroup = True
        '
        'pnlSubcontratacionesStd
        '
        Me.pnlSubcontratacionesStd.Id = New System.Guid("7479491c-2d7a-49f1-9c09-e7e81c26f675")
        Me.uiPanelSubcontrataciones.Panels.Add(Me.pnlSubcontratacionesStd)
        '
        'pnlSubcontratacionesUltimo
        '
        Me.pnlSubcontratacionesUltimo.Id = New System.Guid("e1ba07b7-48f1-4685-b210-79e4feac1cc8")
        Me.uiPanelSubcontrataciones.Panels.Add(Me.pnlSubcontratacionesUltimo)
        Me.uiPanelLeft.Panels.Add(Me.uiPanelSubcontrataciones)
        '
        'uiPanelVarios
        '
        Me.uiPanelVarios.Id = New System.Guid("2708e311-e735-487d-a4a3-7d3d0c3e9deb")
        Me.uiPanelVarios.StaticGroup = True
        '
        'pnlVariosStd
        '
        Me.pnlVariosStd.Id = New System.Guid("888149de-4cfd-4832-9f9a-2c616b11bed4")
        Me.uiPanelVarios.Panels.Add(Me.pnlVariosStd)
        '
        'pnlVariosUltimo
        '
        Me.pnlVariosUltimo.Id = New System.Guid("cb0c9731-f0c4-48ec-8a0d-063594107ee1")
        Me.uiPanelVarios.Panels.Add(Me.pnlVariosUltimo)
        Me.uiPanelLeft.Panels.Add(Me.uiPanelVarios)
        Me.UiPanelManager1.Panels.Add(Me.uiPanelLeft)
        '
        'uiPanelRight
        '
        Me.uiPanelRight.Id = New System.Guid("6d65b558-3124-4c0f-8c9b-d1a432084371")
        Me.uiPanelRight.StaticGroup = True
        '
        'pnlCostes
        '
        Me.pnlCostes.Id = New System.Guid("81fd3e21-41d9-490e-bcc3-1097d574baa8")
        Me.uiPanelRight.Panels.Add(Me.pnlCostes)
        Me.UiPanelManager1.Panels.Add(Me.uiPanelRight)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("64bf8911-f8b6-4957-a9a5-8b3915e65f9b"), CType(4, Janus.Windows.UI.Dock.PanelGroupStyle), CType(0, Janus.Windows.UI.Dock.PanelDockStyle), True, New System.Drawing.Size(51, 463), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("e53e5c1c-137d-4bbf-92e1-db43ccacf6df"), New System.Guid("64bf8911-f8b6-4957-a9a5-8b3915e65f9b"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("72964d8c-b560-4d40-ae02-48fcadab1824"), New System.Guid("e53e5c1c-137d-4bbf-92e1-db43ccacf6df"), 46, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("296e7c0f-66bc-46fd-8431-b0b88571cd4d"), New System.Guid("e53e5c1c-137d-4bbf-92e1-db43ccacf6df"), 46, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("c7518d5b-a466-4689-94ca-4af2274897b3"), New System.Guid("64bf8911-f8b6-4957-a9a5-8b3915e65f9b"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("2404bf97-a91b-4826-bd73-76a7dbd6dc3c"), New System.Guid("c7518d5b-a466-4689-94ca-4af2274897b3"), 302, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("076fb339-c362-4df2-9eba-47b53dc46664"), New System.Guid("c7518d5b-a466-4689-94ca-4af2274897b3"), 302, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("7d089632-31ed-4b82-a9c7-9e2a73e5eea0"), New System.Guid("64bf8911-f8b6-4957-a9a5-8b3915e65f9b"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("7479491c-2d7a-49f1-9c09-e7e81c26f675"), New System.Guid("7d089632-31ed-4b82-a9c7-9e2a73e5eea0"), 270, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("e1ba07b7-48f1-4685-b210-79e4feac1cc8"), New System.Guid("7d089632-31ed-4b82-a9c7-9e2a73e5eea0"), 270, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("2708e311-e735-487d-a4a3-7d3d0c3e9deb"), New System.Guid("64bf8911-f8b6-4957-a9a5-8b3915e65f9b"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("888149de-4cfd-4832-9f9a-2c616b11bed4"), New System.Guid("2708e311-e735-487d-a4a3-7d3d0c3e9deb"), 238, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("cb0c9731-f0c4-48ec-8a0d-063594107ee1"), New System.Guid("2708e311-e735-487d-a4a3-7d3d0c3e9deb"), 238, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("6d65b558-3124-4c0f-8c9b-d1a432084371"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), CType(4, Janus.Windows.UI.Dock.PanelDockStyle), True, New System.Drawing.Size(602, 463), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("81fd3e21-41d9-490e-bcc3-1097d574baa8"), New System.Guid("6d65b558-3124-4c0f-8c9b-d1a432084371"), 116, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("64bf8911-f8b6-4957-a9a5-8b3915e65f9b"), CType(4, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("e53e5c1c-137d-4bbf-92e1-db43ccacf6df"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("72964d8c-b560-4d40-ae02-48fcadab1824"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("6d65b558-3124-4c0f-8c9b-d1a432084371"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("81fd3e21-41d9-490e-bcc3-1097d574baa8"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("aa466e25-38d9-4207-b9a2-203e7d7344bb"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("c7518d5b-a466-4689-94ca-4af2274897b3"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("2404bf97-a91b-4826-bd73-76a7dbd6dc3c"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("7d089632-31ed-4b82-a9c7-9e2a73e5eea0"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("7479491c-2d7a-49f1-9c09-e7e81c26f675"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("2708e311-e735-487d-a4a3-7d3d0c3e9deb"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("888149de-4cfd-4832-9f9a-2c616b11bed4"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("296e7c0f-66bc-46fd-8431-b0b88571cd4d"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("076fb339-c362-4df2-9eba-47b53dc46664"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("e1ba07b7-48f1-4685-b210-79e4feac1cc8"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("cb0c9731-f0c4-48ec-8a0d-063594107ee1"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'uiPanelLeft
        '
        Me.uiPanelLeft.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanelLeft.GroupStyle = CType(4, Janus.Windows.UI.Dock.PanelGroupStyle)
        Me.uiPanelLeft.Location = New System.Drawing.Point(3, 3)
        Me.uiPanelLeft.Name = "uiPanelLeft"
        Me.uiPanelLeft.SelectedPanel = Me.uiPanelMateriales
        Me.uiPanelLeft.Size = New System.Drawing.Size(51, 463)
        Me.uiPanelLeft.TabIndex = 4
        Me.uiPanelLeft.Text = "Panel 0"
        '
        'uiPanelMateriales
        '
        Me.uiPanelMateriales.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanelMateriales.Icon = CType(resources.GetObject("uiPanelMateriales.Icon"), System.Drawing.Icon)
        Me.uiPanelMateriales.Location = New System.Drawing.Point(0, 0)
        Me.uiPanelMateriales.Name = "uiPanelMateriales"
        Me.uiPanelMateriales.Size = New System.Drawing.Size(47, 297)
        Me.uiPanelMateriales.TabIndex = 4
        Me.uiPanelMateriales.Text = "Materiales"
        '
        'pnlMaterialesStd
        '
        Me.pnlMaterialesStd.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[True]
        Me.pnlMaterialesStd.InnerContainer = Me.pnlMaterialesStdContainer
        Me.pnlMaterialesStd.Location = New System.Drawing.Point(0, 27)
        Me.pnlMaterialesStd.Name = "pnlMaterialesStd"
        Me.pnlMaterialesStd.Size = New System.Drawing.Size(47, 133)
        Me.pnlMaterialesStd.TabIndex = 4
        Me.pnlMaterialesStd.Text = "Coste estándar"
        '
        'pnlMaterialesStdContainer
        '
        Me.pnlMaterialesStdContainer.Controls.Add(Me.Panel1)
        Me.pnlMaterialesStdContainer.Location = New System.Drawing.Point(1, 27)
        Me.pnlMaterialesStdContainer.Name = "pnlMaterialesStdContainer"
        Me.pnlMaterialesStdContainer.Size = New System.Drawing.Size(45, 105)
        Me.pnlMaterialesStdContainer.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(45, 105)
        Me.Panel1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.GridMaterialStd)
        Me.Panel4.Controls.Add(Me.Splitter2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(45, 105)
        Me.Panel4.TabIndex = 1
        '
        'GridMaterialStd
        '
        Me.GridMaterialStd.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridMaterialStd.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridMaterialStd.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridMaterialStd_DesignTimeLayout.LayoutString = resources.GetString("GridMaterialStd_DesignTimeLayout.LayoutString")
        Me.GridMaterialStd.DesignTimeLayout = GridMaterialStd_DesignTimeLayout
        Me.GridMaterialStd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMaterialStd.EditorsControlStyle.ButtonAppearance = CType(0, Janus.Windows.GridEX.ButtonAppearance)
        Me.GridMaterialStd.EnterKeyBehavior = CType(1, Janus.Windows.GridEX.EnterKeyBehavior)
        Me.GridMaterialStd.EntityName = ""
        Me.GridMaterialStd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridMaterialStd.Location = New System.Drawing.Point(3, 0)
        Me.GridMaterialStd.Name = "GridMaterialStd"
        Me.GridMaterialStd.PrimaryDataFields = Nothing
        Me.GridMaterialStd.SecondaryDataFields = Nothing
        Me.GridMaterialStd.Size = New System.Drawing.Size(42, 105)
        Me.GridMaterialStd.TabIndex = 36
        Me.GridMaterialStd.UpdateMode = CType(1, Janus.Windows.GridEX.UpdateMode)
        Me.GridMaterialStd.ViewName = ""
        '
        'Splitter2
        '
        Me.Splitter2.Location = New System.Drawing.Point(0, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(3, 105)
        Me.Splitter2.TabIndex = 35
        Me.Splitter2.TabStop = False
        '
        'pnlMaterialesUltimo
        '
        Me.pnlMaterialesUltimo.InnerContainer = Me.pnlMaterialesUltimoContainer
        Me.pnlMaterialesUltimo.Location = New System.Drawing.Point(0, 164)
        Me.pnlMaterialesUltimo.Name = "pnlMaterialesUltimo"
        Me.pnlMaterialesUltimo.Size = New System.Drawing.Size(47, 133)
        Me.pnlMaterialesUltimo.TabIndex = 4
        Me.pnlMaterialesUltimo.Text = "Ultimo Coste"
        '
        'pnlMaterialesUltimoContainer
        '
        Me.pnlMaterialesUltimoContainer.Controls.Add(Me.Panel8)
        Me.pnlMaterialesUltimoContainer.Location = New System.Drawing.Point(1, 27)
        Me.pnlMaterialesUltimoContainer.Name = "pnlMaterialesUltimoContainer"
        Me.pnlMaterialesUltimoContainer.Size = New System.Drawing.Size(45, 105)
        Me.pnlMaterialesUltimoContainer.TabIndex = 0
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.GridMaterialUlt)
        Me.Panel8.Controls.Add(Me.Splitter3)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(45, 105)
        Me.Panel8.TabIndex = 2
        '
        'GridMaterialUlt
        '
        Me.GridMaterialUlt.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridMaterialUlt.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridMaterialUlt.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridMaterialUlt_DesignTimeLayout.LayoutString = resources.GetString("GridMaterialUlt_DesignTimeLayout.LayoutString")
        Me.GridMaterialUlt.DesignTimeLayout = GridMaterialUlt_DesignTimeLayout
        Me.GridMaterialUlt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMaterialUlt.EditorsControlStyle.ButtonAppearance = CType(0, Janus.Windows.GridEX.ButtonAppearance)
        Me.GridMaterialUlt.EnterKeyBehavior = CType(1, Janus.Windows.GridEX.EnterKeyBehavior)
        Me.GridMaterialUlt.EntityName = Nothing
        Me.GridMaterialUlt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridMaterialUlt.Location = New System.Drawing.Point(3, 0)
        Me.GridMaterialUlt.Name = "GridMaterialUlt"
        Me.GridMaterialUlt.PrimaryDataFields = Nothing
        Me.GridMaterialUlt.RequeryManually = True
        Me.GridMaterialUlt.SecondaryDataFields = Nothing
        Me.GridMaterialUlt.Size = New System.Drawing.Size(42, 105)
        Me.GridMaterialUlt.TabIndex = 37
        Me.GridMaterialUlt.UpdateMode = CType(1, Janus.Windows.GridEX.UpdateMode)
        Me.GridMaterialUlt.ViewName = Nothing
        '
        'Splitter3
        '
        Me.Splitter3.Location = New System.Drawing.Point(0, 0)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(3, 105)
        Me.Splitter3.TabIndex = 36
        Me.Splitter3.TabStop = False
        '
        'uiPanelProcesos
        '
        Me.uiPanelProcesos.Icon = CType(resources.GetObject("uiPanelProcesos.Icon"), System.Drawing.Icon)
        Me.uiPanelProcesos.Location = New System.Drawing.Point(0, 0)
        Me.uiPanelProcesos.Name = "uiPanelProcesos"
        Me.uiPanelProcesos.Size = New System.Drawing.Size(47, 297)
        Me.uiPanelProcesos.TabIndex = 4
        Me.uiPanelProcesos.Text = "Procesos"
        '
        'pnlProcesosStd
        '
        Me.pnlProcesosStd.InnerContainer = Me.pnlProcesosStdContainer
        Me.pnlProcesosStd.Location = New System.Drawing.Point(0, 27)
        Me.pnlProcesosStd.Name = "pnlProcesosStd"
        Me.pnlProcesosStd.Size = New System.Drawing.Size(47, 133)
        Me.pnlProcesosStd.TabIndex = 4
        Me.pnlProcesosStd.Text = "Coste estándar"
        '
        'pnlProcesosStdContainer
        '
        Me.pnlProcesosStdContainer.Controls.Add(Me.Panel5)
        Me.pnlProcesosStdContainer.Location = New System.Drawing.Point(1, 27)
        Me.pnlProcesosStdContainer.Name = "pnlProcesosStdContainer"
        Me.pnlProcesosStdContainer.Size = New System.Drawing.Size(45, 105)
        Me.pnlProcesosStdContainer.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GridOpInternasStd)
        Me.Panel5.Controls.Add(Me.Splitter4)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(45, 105)
        Me.Panel5.TabIndex = 1
        '
        'GridOpInternasStd
        '
        Me.GridOpInternasStd.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridOpInternasStd.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridOpInternasStd.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridOpInternasStd_DesignTimeLayout.LayoutString = resources.GetString("GridOpInternasStd_DesignTimeLayout.LayoutString")
        Me.GridOpInternasStd.DesignTimeLayout = GridOpInternasStd_DesignTimeLayout
        Me.GridOpInternasStd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOpInternasStd.EditorsControlStyle.ButtonAppearance = CType(0, Janus.Windows.GridEX.ButtonAppearance)
        Me.GridOpInternasStd.EnterKeyBehavior = CType(1, Janus.Windows.GridEX.EnterKeyBehavior)
        Me.GridOpInternasStd.EntityName = Nothing
        Me.GridOpInternasStd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GridOpInternasStd.Location = New System.Drawing.Point(3, 0)
        Me.GridOpInternasStd.Name = "GridOpInternasStd"
        Me.GridOpInternasStd.PrimaryDataFields = Nothing
        Me.GridOpInternasStd.SecondaryDataFields = Nothing
        Me.GridOpInternasStd.Size = New System.Drawing.Size(42, 105)
        Me.GridOpInternasStd.TabIndex = 37
        Me.GridOpInternasStd.UpdateMode = CType(1, Janus.Windows.GridEX.UpdateMode)
        Me.GridOpInternasStd.ViewName = Nothing
        '
        'Splitter4
        '
        Me.Splitter4.Location = New System.Drawing.Point(0, 0)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(3, 105)
        Me.Splitter4.TabIndex = 36
        Me.Splitter4.TabStop = False
        '
        'pnlProcesosUltimo
        '
        Me.pnlProcesosUltimo.InnerContainer = Me.pnlProcesosUltimoContainer
        Me.pnlProcesosUltimo.Location = New System.Drawing.Point(0, 164)
        Me.pnlProcesosUltimo.Name = "pnlProcesosUltimo"
        Me.pnlProcesosUltimo.Size = New System.Drawing.Size(47, 133)
        Me.pnlProcesosUltimo.TabIndex = 4
        Me.pnlProcesosUltimo.Text = "Ultimo Coste"
        '
        'pnlProcesosUltimoContainer
        '
        Me.pnlProcesosUltimoContainer.Controls.Add(Me.Panel9)
        Me.pnlProcesosUltimoContainer.Location = New System.Drawing.Point(1, 27)
        Me.pnlProcesosUltimoContainer.Name = "pnlProcesosUltimoContainer"
        Me.pnlProcesosUltimoContainer.Size = New System.Drawing.Size(45, 105)
        Me.pnlProcesosUltimoContainer.TabIndex = 0
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.GridOpInternasUlt)
        Me.Panel9.Controls.Add(Me.Splitter5)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(45, 105)
        Me.Panel9.TabIndex = 2
        '
        'GridOpInternasUlt
        '
        Me.GridOpInternasUlt.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridOpInternasUlt.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridOpInternasUlt.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridOpInternasUlt_DesignTimeLayout.LayoutString = resources.GetString("GridOpInternasUlt_DesignTimeLayout.LayoutString")
        Me.GridOpInternasUlt.DesignTimeLayout = GridOpInternasUlt_DesignTimeLayout
        Me.GridOpInternasUlt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOpInternasUlt.EditorsControlStyle.ButtonAppearance = CType(0, Janus.Windows.GridEX.ButtonAppearance)
        Me.GridOpInternasUlt.EnterKeyBehavior = CType(1, Janus.Windows.GridEX.EnterKeyBehavior)
        Me.GridOpInternasUlt.EntityName = Nothing
        Me.GridOpInternasUlt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridOpInternasUlt.Location = New System.Drawing.Point(3, 0)
        Me.GridOpInternasUlt.Name = "GridOpInternasUlt"
        Me.GridOpInternasUlt.PrimaryDataFields = Nothing
        Me.GridOpInternasUlt.SecondaryDataFields = Nothing
        Me.GridOpInternasUlt.Size = New System.Drawing.Size(42, 105)
        Me.GridOpInternasUlt.TabIndex = 39
        Me.GridOpInternasUlt.UpdateMode = CType(1, Janus.Windows.GridEX.UpdateMode)
        Me.GridOpInternasUlt.ViewName = Nothing
        '
        'Splitter5
        '
        Me.Splitter5.Location = New System.Drawing.Point(0, 0)
        Me.Splitter5.Name = "Splitter5"
        Me.Splitter5.Size = New System.Drawing.Size(3, 105)
        Me.Splitter5.TabIndex = 37
        Me.Splitter5.TabStop = False
        '
        'uiPanelSubcontrataciones
        '
        Me.uiPanelSubcontrataciones.Icon = CType(resources.GetObject("uiPanelSubcontrataciones.Icon"), System.Drawing.Icon)
        Me.uiPanelSubcontrataciones.Location = New System.Drawing.Point(0, 0)
        Me.uiPanelSubcontrataciones.Name = "uiPanelSubcontrataciones"
        Me.uiPanelSubcontrataciones.Size = New System.Drawing.Size(47, 297)
        Me.uiPanelSubcontrataciones.TabIndex = 4
        Me.uiPanelSubcontrataciones.Text = "Subcontrataciones"
        '
        'pnlSubcontratacionesStd
        '
        Me.pnlSubcontratacionesStd.InnerContainer = Me.pnlSubcontratacionesStdContainer
        Me.pnlSubcontratacionesStd.Location = New System.Drawing.Point(0, 27)
        Me.pnlSubcontratacionesStd.Name = "pnlSubcontratacionesStd"
        Me.pnlSubcontratacionesStd.Size = New System.Drawing.Size(47, 133)
        Me.pnlSubcontratacionesStd.TabIndex = 4
        Me.pnlSubcontratacionesStd.Text = "Coste estándar"
        '
        'pnlSubcontratacionesStdContainer
        '
        Me.pnlSubcontratacionesStdContainer.Controls.Add(Me.Panel6)
        Me.pnlSubcontratacionesStdContainer.Location = New System.Drawing.Point(1, 27)
        Me.pnlSubcontratacionesStdContainer.Name = "pnlSubcontratacionesStdContainer"
        Me.pnlSubcontratacionesStdContainer.Size = New System.Drawing.Size(45, 105)
        Me.pnlSubcontratacionesStdContainer.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.GridOpExternasStd)
        Me.Panel6.Controls.Add(Me.Splitter6)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(45, 105)
        Me.Panel6.TabIndex = 1
        '
        'GridOpExternasStd
        '
        Me.GridOpExternasStd.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridOpExternasStd.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridOpExternasStd.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridOpExternasStd_DesignTimeLayout.LayoutString = resources.GetString("GridOpExternasStd_DesignTimeLayout.LayoutString")
        Me.GridOpExternasStd.DesignTimeLayout = GridOpExternasStd_DesignTimeLayout
        Me.GridOpExternasStd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOpExternasStd.EnterKeyBehavior = CType(1, Janus.Windows.GridEX.EnterKeyBehavior)
        Me.GridOpExternasStd.EntityName = Nothing
        Me.GridOpExternasStd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GridOpExternasStd.Location = New System.Drawing.Point(3, 0)
        Me.GridOpExternasStd.Name = "GridOpExternasStd"
        Me.GridOpExternasStd.PrimaryDataFields = Nothing
        Me.GridOpExternasStd.SecondaryDataFields = Nothing
        Me.GridOpExternasStd.Size = New System.Drawing.Size(42, 105)
        Me.GridOpExternasStd.TabIndex = 37
        Me.GridOpExternasStd.UpdateMode = CType(1, Janus.Windows.GridEX.UpdateMode)
        Me.GridOpExternasStd.ViewName = Nothing
        '
        'Splitter6
        '
        Me.Splitter6.Location = New System.Drawing.Point(0, 0)
        Me.Splitter6.Name = "Splitter6"
        Me.Splitter6.Size = New System.Drawing.Size(3, 105)
        Me.Splitter6.TabIndex = 36
        Me.Splitter6.TabStop = False
        '
        'pnlSubcontratacionesUltimo
        '
        Me.pnlSubcontratacionesUltimo.InnerContainer = Me.pnlSubcontratacionesUltimoContainer
        Me.pnlSubcontratacionesUltimo.Location = New System.Drawing.Point(0, 164)
        Me.pnlSubcontratacionesUltimo.Name = "pnlSubcontratacionesUltimo"
        Me.pnlSubcontratacionesUltimo.Size = New System.Drawing.Size(47, 133)
        Me.pnlSubcontratacionesUltimo.TabIndex = 4
        Me.pnlSubcontratacionesUltimo.Text = "Ultimo Coste"
        '
        'pnlSubcontratacionesUltimoContainer
        '
        Me.pnlSubcontratacionesUltimoContainer.Controls.Add(Me.Panel10)
        Me.pnlSubcontratacionesUltimoContainer.Location = New System.Drawing.Point(1, 27)
        Me.pnlSubcontratacionesUltimoContainer.Name = "pnlSubcontratacionesUltimoContainer"
        Me.pnlSubcontratacionesUltimoContainer.Size = New System.Drawing.Size(45, 105)
        Me.pnlSubcontratacionesUltimoContainer.TabIndex = 0
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.GridOpExternasUlt)
        Me.Panel10.Controls.Add(Me.Splitter7)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(45, 105)
        Me.Panel10.TabIndex = 2
        '
        'GridOpExternasUlt
        '
        Me.GridOpExternasUlt.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridOpExternasUlt.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridOpExternasUlt.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridOpExternasUlt_DesignTimeLayout.LayoutString = resources.GetString("GridOpExternasUlt_DesignTimeLayout.LayoutString")
        Me.GridOpExternasUlt.DesignTimeLayout = GridOpExternasUlt_DesignTimeLayout
        Me.GridOpExternasUlt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOpExternasUlt.EditorsControlStyle.ButtonAppearance = CType(0, Janus.Windows.GridEX.ButtonAppearance)
        Me.GridOpExternasUlt.EnterKeyBehavior = CType(1, Janus.Windows.GridEX.EnterKeyBehavior)
        Me.GridOpExternasUlt.EntityName = Nothing
        Me.GridOpExternasUlt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridOpExternasUlt.Location = New System.Drawing.Point(3, 0)
        Me.GridOpExternasUlt.Name = "GridOpExternasUlt"
        Me.GridOpExternasUlt.PrimaryDataFields = Nothing
        Me.GridOpExternasUlt.SecondaryDataFields = Nothing
        Me.GridOpExternasUlt.Size = New System.Drawing.Size(42, 105)
        Me.GridOpExternasUlt.TabIndex = 38
        Me.GridOpExternasUlt.UpdateMode = CType(1, Janus.Windows.GridEX.UpdateMode)
        Me.GridOpExternasUlt.ViewName = Nothing
        '
        'Splitter7
        '
        Me.Splitter7.Location = New System.Drawing.Point(0, 0)
        Me.Splitter7.Name = "Splitter7"
        Me.Splitter7.Size = New System.Drawing.Size(3, 105)
        Me.Splitter7.TabIndex = 37
        Me.Splitter7.TabStop = False
        '
        'uiPanelVarios
        '
        Me.uiPanelVarios.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanelVarios.Location = New System.Drawing.Point(0, 0)
        Me.uiPanelVarios.Name = "uiPanelVarios"
        Me.uiPanelVarios.Size = New System.Drawing.Size(47, 297)
        Me.uiPanelVarios.TabIndex = 4
        Me.uiPanelVarios.Text = "Varios"
        '
        'pnlVariosStd
        '
        Me.pnlVariosStd.InnerContainer = Me.pnlVariosStdContainer
        Me.pnlVariosStd.Location = New System.Drawing.Point(0, 27)
        Me.pnlVariosStd.Name = "pnlVariosStd"
        Me.pnlVariosStd.Size = New System.Drawing.Size(47, 133)
        Me.pnlVariosStd.TabIndex = 4
        Me.pnlVariosStd.Text = "Coste estándar"
        '
        'pnlVariosStdContainer
        '
        Me.pnlVariosStdContainer.Controls.Add(Me.Panel7)
        Me.pnlVariosStdContainer.Location = New System.Drawing.Point(1, 27)
        Me.pnlVariosStdContainer.Name = "pnlVariosStdContainer"
        Me.pnlVariosStdContainer.Size = New System.Drawing.Size(45, 105)
        Me.pnlVariosStdContainer.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.GridVariosStd)
        Me.Panel7.Controls.Add(Me.Splitter9)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(45, 105)
        Me.Panel7.TabIndex = 1
        '
        'GridVariosStd
        '
        Me.GridVariosStd.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridVariosStd.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridVariosStd.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridVariosStd_DesignTimeLayout.LayoutString = resources.GetString("GridVariosStd_DesignTimeLayout.LayoutString")
        Me.GridVariosStd.DesignTimeLayout = GridVariosStd_DesignTimeLayout
        Me.GridVariosStd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVariosStd.EnterKeyBehavior = CType(1, Janus.Windows.GridEX.EnterKeyBehavior)
        Me.GridVariosStd.EntityName = Nothing
        Me.GridVariosStd.Location = New System.Drawing.Point(3, 0)
        Me.GridVariosStd.Name = "GridVariosStd"
        Me.GridVariosStd.PrimaryDataFields = Nothing
        Me.GridVariosStd.SecondaryDataFields = Nothing
        Me.GridVariosStd.Size = New System.Drawing.Size(42, 105)
        Me.GridVariosStd.TabIndex = 39
        Me.GridVariosStd.UpdateMode = CType(1, Janus.Windows.GridEX.UpdateMode)
        Me.GridVariosStd.ViewName = Nothing
        '
        'Splitter9
        '
        Me.Splitter9.Location = New System.Drawing.Point(0, 0)
        Me.Splitter9.Name = "Splitter9"
        Me.Splitter9.Size = New System.Drawing.Size(3, 105)
        Me.Splitter9.TabIndex = 38
        Me.Splitter9.TabStop = False
        '
        'pnlVariosUltimo
        '
        Me.pnlVariosUltimo.InnerContainer = Me.pnlVariosUltimoContainer
        Me.pnlVariosUltimo.Location = New System.Drawing.Point(0, 164)
        Me.pnlVariosUltimo.Name = "pnlVariosUltimo"
        Me.pnlVariosUltimo.Size = New System.Drawing.Size(47, 133)
        Me.pnlVariosUltimo.TabIndex = 4
        Me.pnlVariosUltimo.Text = "Ultimo Coste"
        '
        'pnlVariosUltimoContainer
        '
        Me.pnlVariosUltimoContainer.Controls.Add(Me.Panel11)
        Me.pnlVariosUltimoContainer.Location = New System.Drawing.Point(1, 27)
        Me.pnlVariosUltimoContainer.Name = "pnlVariosUltimoContainer"
        Me.pnlVariosUltimoContainer.Size = New System.Drawing.Size(45, 105)
        Me.pnlVariosUltimoContainer.TabIndex = 0
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.GridVariosUlt)
        Me.Panel11.Controls.Add(Me.Splitter8)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(45, 105)
        Me.Panel11.TabIndex = 2
        '
        'GridVariosUlt
        '
        Me.GridVariosUlt.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridVariosUlt.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridVariosUlt.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridVariosUlt_DesignTimeLayout.LayoutString = resources.GetString("GridVariosUlt_DesignTimeLayout.LayoutString")
        Me.GridVariosUlt.DesignTimeLayout = GridVariosUlt_DesignTimeLayout
        Me.GridVariosUlt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVariosUlt.EnterKeyBehavior = CType(1, Janus.Windows.GridEX.EnterKeyBehavior)
        Me.GridVariosUlt.EntityName = Nothing
        Me.GridVariosUlt.Location = New System.Drawing.Point(3, 0)
        Me.GridVariosUlt.Name = "GridVariosUlt"
        Me.GridVariosUlt.PrimaryDataFields = Nothing
        Me.GridVariosUlt.SecondaryDataFields = Nothing
        Me.GridVariosUlt.Size = New System.Drawing.Size(42, 105)
        Me.GridVariosUlt.TabIndex = 39
        Me.GridVariosUlt.UpdateMode = CType(1, Janus.Windows.GridEX.UpdateMode)
        Me.GridVariosUlt.ViewName = Nothing
        '
        'Splitter8
        '
        Me.Splitter8.Location = New System.Drawing.Point(0, 0)
        Me.Splitter8.Name = "Splitter8"
        Me.Splitter8.Size = New System.Drawing.Size(3, 105)
        Me.Splitter8.TabIndex = 38
        Me.Splitter8.TabStop = False
        '
        'uiPanelRight
        '
        Me.uiPanelRight.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanelRight.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanelRight.Location = New System.Drawing.Point(54, 3)
        Me.uiPanelRight.Name = "uiPanelRight"
        Me.uiPanelRight.Size = New System.Drawing.Size(602, 463)
        Me.uiPanelRight.TabIndex = 4
        Me.uiPanelRight.Text = "Detalles Costes"
        '
        'pnlCostes
        '
        Me.pnlCostes.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.pnlCostes.InnerContainer = Me.pnlCostesContainer
        Me.pnlCostes.Location = New System.Drawing.Point(0, 0)
        Me.pnlCostes.Name = "pnlCostes"
        Me.pnlCostes.Size = New System.Drawing.Size(602, 463)
        Me.pnlCostes.TabIndex = 4
        '
        'pnlCostesContainer
        '
        Me.pnlCostesContainer.Controls.Add(Me.Panel3)
        Me.pnlCostesContainer.Location = New System.Drawing.Point(1, 1)
        Me.pnlCostesContainer.Name = "pnlCostesContainer"
        Me.pnlCostesContainer.Size = New System.Drawing.Size(600, 461)
        Me.pnlCostesContainer.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Splitter1)
        Me.Panel3.Controls.Add(Me.FraCosteUltimo)
        Me.Panel3.Controls.Add(Me.FraCosteEstandar)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(600, 461)
        Me.Panel3.TabIndex = 1
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 222)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(600, 3)
        Me.Splitter1.TabIndex = 3
        Me.Splitter1.TabStop = False
        '
        'FraCosteUltimo
        '
        Me.FraCosteUltimo.Controls.Add(Me.txtCostesVariablesUlt)
        Me.FraCosteUltimo.Controls.Add(Me.lblCostesVariablesUlt)
        Me.FraCosteUltimo.Controls.Add(Me.txtCostesFijosUlt)
        Me.FraCosteUltimo.Controls.Add(Me.lblCostesFijosUlt)
        Me.FraCosteUltimo.Controls.Add(Me.txtCostesIndirectosUlt)
        Me.FraCosteUltimo.Controls.Add(Me.lblCostesIndirectosUlt)
        Me.FraCosteUltimo.Controls.Add(Me.txtCostesDirectosUlt)
        Me.FraCosteUltimo.Controls.Add(Me.lblCostesDirectosUlt)
        Me.FraCosteUltimo.Controls.Add(Me.FraLineUlt)
        Me.FraCosteUltimo.Controls.Add(Me.txtTotalAcuUlt)
        Me.FraCosteUltimo.Controls.Add(Me.txtTotalPNUlt)
        Me.FraCosteUltimo.Controls.Add(Me.lblTotalUlt)
        Me.FraCosteUltimo.Controls.Add(Me.lblAcumuladoUlt)
        Me.FraCosteUltimo.Controls.Add(Me.lblPrimerNivelUlt)
        Me.FraCosteUltimo.Controls.Add(Me.txtVariosAcuUlt)
        Me.FraCosteUltimo.Controls.Add(Me.txtVariosPNUlt)
        Me.FraCosteUltimo.Controls.Add(Me.lblVariosUlt)
        Me.FraCosteUltimo.Controls.Add(Me.txtSubcontratacionesAcuUlt)
        Me.FraCosteUltimo.Controls.Add(Me.txtSubcontratacionesPNUlt)
        Me.FraCosteUltimo.Controls.Add(Me.lblSubcontratacionesUlt)
        Me.FraCosteUltimo.Controls.Add(Me.txtProcesosAcuUlt)
        Me.FraCosteUltimo.Controls.Add(Me.txtProcesosPNUlt)
        Me.FraCosteUltimo.Controls.Add(Me.lblProcesosUlt)
        Me.FraCosteUltimo.Controls.Add(Me.txtMaterialesAcuUlt)
        Me.FraCosteUltimo.Controls.Add(Me.txtMaterialesPNUlt)
        Me.FraCosteUltimo.Controls.Add(Me.lblMaterialesUlt)
        Me.FraCosteUltimo.Controls.Add(Me.txtCosteEstandarUlt)
        Me.FraCosteUltimo.Controls.Add(Me.lblCosteEstandarUlt)
        Me.FraCosteUltimo.Controls.Add(Me.cbxFechaCalculoUlt)
        Me.FraCosteUltimo.Controls.Add(Me.lblFechaCalculoUlt)
        Me.FraCosteUltimo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraCosteUltimo.Location = New System.Drawing.Point(0, 222)
        Me.FraCosteUltimo.Name = "FraCosteUltimo"
        Me.FraCosteUltimo.Size = New System.Drawing.Size(600, 239)
        Me.FraCosteUltimo.TabIndex = 2
        Me.FraCosteUltimo.TabStop = False
        Me.FraCosteUltimo.Text = "Coste Ultimo"
        '
        'txtCostesVariablesUlt
        '
        Me.txtCostesVariablesUlt.DisabledBackColor = System.Drawing.Color.White
        Me.txtCostesVariablesUlt.Location = New System.Drawing.Point(495, 159)
        Me.txtCostesVariablesUlt.Name = "txtCostesVariablesUlt"
        Me.txtCostesVariablesUlt.ReadOnly = True
        Me.txtCostesVariablesUlt.Size = New System.Drawing.Size(94, 21)
        Me.txtCostesVariablesUlt.TabIndex = 59
        '
        'lblCostesVariablesUlt
        '
        Me.lblCostesVariablesUlt.Location = New System.Drawing.Point(379, 162)
        Me.lblCostesVariablesUlt.Name = "lblCostesVariablesUlt"
        Me.lblCostesVariablesUlt.Size = New System.Drawing.Size(103, 13)
        Me.lblCostesVariablesUlt.TabIndex = 58
        Me.lblCostesVariablesUlt.Text = "Costes Variables"
        '
        'txtCostesFijosUlt
        '
        Me.txtCostesFijosUlt.DisabledBackColor = System.Drawing.Color.White
        Me.txtCostesFijosUlt.Location = New System.Drawing.Point(495, 133)
        Me.txtCostesFijosUlt.Name = "txtCostesFijosUlt"
        Me.txtCostesFijosUlt.ReadOnly = True
        Me.txtCostesFijosUlt.Size = New System.Drawing.Size(94, 21)
        Me.txtCostesFijosUlt.TabIndex = 57
        '
        'lblCostesFijosUlt
        '
        Me.lblCostesFijosUlt.Location = New System.Drawing.Point(379, 136)
        Me.lblCostesFijosUlt.Name = "lblCostesFijosUlt"
        Me.lblCostesFijosUlt.Size = New System.Drawing.Size(76, 13)
        Me.lblCostesFijosUlt.TabIndex = 56
        Me.lblCostesFijosUlt.Text = "Costes Fijos"
        '
        'txtCostesIndirectosUlt
        '
        Me.txtCostesIndirectosUlt.DisabledBackColor = System.Drawing.Color.White
        Me.txtCostesIndirectosUlt.Location = New System.Drawing.Point(495, 107)
        Me.txtCostesIndirectosUlt.Name = "txtCostesIndirectosUlt"
        Me.txtCostesIndirectosUlt.ReadOnly = True
        Me.txtCostesIndirectosUlt.Size = New System.Drawing.Size(94, 21)
        Me.txtCostesIndirectosUlt.TabIndex = 55
        '
        'lblCostesIndirectosUlt
        '
        Me.lblCostesIndirectosUlt.Location = New System.Drawing.Point(379, 110)
        Me.lblCostesIndirectosUlt.Name = "lblCostesIndirectosUlt"
        Me.lblCostesIndirectosUlt.Size = New System.Drawing.Size(107, 13)
        Me.lblCostesIndirectosUlt.TabIndex = 54
        Me.lblCostesIndirectosUlt.Text = "Costes Indirectos"
        '
        'txtCostesDirectosUlt
        '
        Me.txtCostesDirectosUlt.DisabledBackColor = System.Drawing.Color.White
        Me.txtCostesDirectosUlt.Location = New System.Drawing.Point(495, 81)
        Me.txtCostesDirectosUlt.Name = "txtCostesDirectosUlt"
        Me.txtCostesDirectosUlt.ReadOnly = True
        Me.txtCostesDirectosUlt.Size = New System.Drawing.Size(94, 21)
        Me.txtCostesDirectosUlt.TabIndex = 53
        '
        'lblCostesDirectosUlt
        '
        Me.lblCostesDirectosUlt.Location = New System.Drawing.Point(379, 84)
        Me.lblCostesDirectosUlt.Name = "lblCostesDirectosUlt"
        Me.lblCostesDirectosUlt.Size = New System.Drawing.Size(97, 13)
        Me.lblCostesDirectosUlt.TabIndex = 52
        Me.lblCostesDirectosUlt.Text = "Costes Directos"
        '
        'FraLineUlt
        '
        Me.FraLineUlt.Enabled = False
        Me.FraLineUlt.Location = New System.Drawing.Point(21, 185)
        Me.FraLineUlt.Name = "FraLineUlt"
        Me.FraLineUlt.Size = New System.Drawing.Size(344, 2)
        Me.FraLineUlt.TabIndex = 51
        Me.FraLineUlt.TabStop = False
        '
        'txtTotalAcuUlt
        '
        Me.txtTotalAcuUlt.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalAcuUlt.ForeColor = System.Drawing.Color.IndianRed
        Me.txtTotalAcuUlt.Location = New System.Drawing.Point(258, 188)
        Me.txtTotalAcuUlt.Name = "txtTotalAcuUlt"
        Me.txtTotalAcuUlt.ReadOnly = True
        Me.txtTotalAcuUlt.Size = New System.Drawing.Size(94, 21)
        Me.txtTotalAcuUlt.TabIndex = 50
        '
        'txtTotalPNUlt
        '
        Me.txtTotalPNUlt.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalPNUlt.ForeColor = System.Drawing.Color.IndianRed
        Me.txtTotalPNUlt.Location = New System.Drawing.Point(142, 187)
        Me.txtTotalPNUlt.Name = "txtTotalPNUlt"
        Me.txtTotalPNUlt.ReadOnly = True
        Me.txtTotalPNUlt.Size = New System.Drawing.Size(94, 21)
        Me.txtTotalPNUlt.TabIndex = 49
        '
        'lblTotalUlt
        '
        Me.lblTotalUlt.Location = New System.Drawing.Point(26, 190)
        Me.lblTotalUlt.Name = "lblTotalUlt"
        Me.lblTotalUlt.Size = New System.Drawing.Size(44, 13)
        Me.lblTotalUlt.TabIndex = 48
        Me.lblTotalUlt.Text = "TOTAL"
        '
        'lblAcumuladoUlt
        '
        Me.lblAcumuladoUlt.AutoSize = False
        Me.lblAcumuladoUlt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAcumuladoUlt.Location = New System.Drawing.Point(259, 57)
        Me.lblAcumuladoUlt.Name = "lblAcumuladoUlt"
        Me.lblAcumuladoUlt.Size = New System.Drawing.Size(94, 17)
        Me.lblAcumuladoUlt.TabIndex = 47
        Me.lblAcumuladoUlt.Text = "Acumulado"
        Me.lblAcumuladoUlt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPrimerNivelUlt
        '
        Me.lblPrimerNivelUlt.AutoSize = False
        Me.lblPrimerNivelUlt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrimerNivelUlt.Location = New System.Drawing.Point(142, 57)
        Me.lblPrimerNivelUlt.Name = "lblPrimerNivelUlt"
        Me.lblPrimerNivelUlt.Size = New System.Drawing.Size(94, 17)
        Me.lblPrimerNivelUlt.TabIndex = 46
        Me.lblPrimerNivelUlt.Text = "Primer Nivel"
        Me.lblPrimerNivelUlt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtVariosAcuUlt
        '
        Me.txtVariosAcuUlt.DisabledBackColor = System.Drawing.Color.White
        Me.txtVariosAcuUlt.Location = New System.Drawing.Point(258, 159)
        Me.txtVariosAcuUlt.Name = "txtVariosAcuUlt"
        Me.txtVariosAcuUlt.ReadOnly = True
        Me.txtVariosAcuUlt.Size = New System.Drawing.Size(94, 21)
        Me.txtVariosAcuUlt.TabIndex = 45
        '
        'txtVariosPNUlt
        '
        Me.txtVariosPNUlt.DisabledBackColor = System.Drawing.Color.White
        Me.txtVariosPNUlt.Location = New System.Drawing.Point(142, 159)
        Me.txtVariosPNUlt.Name = "txtVariosPNUlt"
        Me.txtVariosPNUlt.ReadOnly = True
        Me.txtVariosPNUlt.Size = New System.Drawing.Size(94, 21)
        Me.txtVariosPNUlt.TabIndex = 44
        '
        'lblVariosUlt
        '
        Me.lblVariosUlt.Location = New System.Drawing.Point(26, 162)
        Me.lblVariosUlt.Name = "lblVariosUlt"
        Me.lblVariosUlt.Size = New System.Drawing.Size(43, 13)
        Me.lblVariosUlt.TabIndex = 43
        Me.lblVariosUlt.Text = "Varios"
        '
        'txtSubcontratacionesAcuUlt
        '
        Me.txtSubcontratacionesAcuUlt.DisabledBackColor = System.Drawing.Color.White
        Me.txtSubcontratacionesAcuUlt.Location = New System.Drawing.Point(258, 133)
        Me.txtSubcontratacionesAcuUlt.Name = "txtSubcontratacionesAcuUlt"
        Me.txtSubcontratacionesAcuUlt.ReadOnly = True
        Me.txtSubcontratacionesAcuUlt.Size = New System.Drawing.Size(94, 21)
        Me.txtSubcontratacionesAcuUlt.TabIndex = 42
        '
        'txtSubcontratacionesPNUlt
        '
        Me.txtSubcontratacionesPNUlt.DisabledBackColor = System.Drawing.Color.White
        Me.txtSubcontratacionesPNUlt.Location = New System.Drawing.Point(142, 133)
        Me.txtSubcontratacionesPNUlt.Name = "txtSubcontratacionesPNUlt"
        Me.txtSubcontratacionesPNUlt.ReadOnly = True
        Me.txtSubcontratacionesPNUlt.Size = New System.Drawing.Size(94, 21)
        Me.txtSubcontratacionesPNUlt.TabIndex = 41
        '
        'lblSubcontratacionesUlt
        '
        Me.lblSubcontratacionesUlt.Location = New System.Drawing.Point(26, 136)
        Me.lblSubcontratacionesUlt.Name = "lblSubcontratacionesUlt"
        Me.lblSubcontratacionesUlt.Size = New System.Drawing.Size(112, 13)
        Me.lblSubcontratacionesUlt.TabIndex = 40
        Me.lblSubcontratacionesUlt.Text = "Subcontrataciones"
        '
        'txtProcesosAcuUlt
        '
        Me.txtProcesosAcuUlt.DisabledBackColor = System.Drawing.Color.White
        Me.txtProcesosAcuUlt.Location = New System.Drawing.Point(258, 107)
        Me.txtProcesosAcuUlt.Name = "txtProcesosAcuUlt"
        Me.txtProcesosAcuUlt.ReadOnly = True
        Me.txtProcesosAcuUlt.Size = New System.Drawing.Size(94, 21)
        Me.txtProcesosAcuUlt.TabIndex = 39
        '
        'txtProcesosPNUlt
        '
        Me.txtProcesosPNUlt.DisabledBackColor = System.Drawing.Color.White
        Me.txtProcesosPNUlt.Location = New System.Drawing.Point(142, 107)
        Me.txtProcesosPNUlt.Name = "txtProcesosPNUlt"
        Me.txtProcesosPNUlt.ReadOnly = True
        Me.txtProcesosPNUlt.Size = New System.Drawing.Size(94, 21)
        Me.txtProcesosPNUlt.TabIndex = 38
        '
        'lblProcesosUlt
        '
        Me.lblProcesosUlt.Location = New System.Drawing.Point(26, 110)
        Me.lblProcesosUlt.Name = "lblProcesosUlt"
        Me.lblProcesosUlt.Size = New System.Drawing.Size(58, 13)
        Me.lblProcesosUlt.TabIndex = 37
        Me.lblProcesosUlt.Text = "Procesos"
        '
        'txtMaterialesAcuUlt
        '
        Me.txtMaterialesAcuUlt.DisabledBackColor = System.Drawing.Color.White
        Me.txtMaterialesAcuUlt.Location = New System.Drawing.Point(258, 81)
        Me.txtMaterialesAcuUlt.Name = "txtMaterialesAcuUlt"
        Me.txtMaterialesAcuUlt.ReadOnly = True
        Me.txtMaterialesAcuUlt.Size = New System.Drawing.Size(94, 21)
        Me.txtMaterialesAcuUlt.TabIndex = 36
        '
        'txtMaterialesPNUlt
        '
        Me.txtMaterialesPNUlt.DisabledBackColor = System.Drawing.Color.White
        Me.txtMaterialesPNUlt.Location = New System.Drawing.Point(142, 81)
        Me.txtMaterialesPNUlt.Name = "txtMaterialesPNUlt"
        Me.txtMaterialesPNUlt.ReadOnly = True
        Me.txtMaterialesPNUlt.Size = New System.Drawing.Size(94, 21)
        Me.txtMaterialesPNUlt.TabIndex = 35
        '
        'lblMaterialesUlt
        '
        Me.lblMaterialesUlt.Location = New System.Drawing.Point(26, 84)
        Me.lblMaterialesUlt.Name = "lblMaterialesUlt"
        Me.lblMaterialesUlt.Size = New System.Drawing.Size(65, 13)
        Me.lblMaterialesUlt.TabIndex = 34
        Me.lblMaterialesUlt.Text = "Materiales"
        '
        'txtCosteEstandarUlt
        '
        Me.txtCosteEstandarUlt.DisabledBackColor = System.Drawing.Color.White
        Me.txtCosteEstandarUlt.Location = New System.Drawing.Point(415, 26)
        Me.txtCosteEstandarUlt.Name = "txtCosteEstandarUlt"
        Me.txtCosteEstandarUlt.ReadOnly = True
        Me.txtCosteEstandarUlt.Size = New System.Drawing.Size(94, 21)
        Me.txtCosteEstandarUlt.TabIndex = 33
        '
        'lblCosteEstandarUlt
        '
        Me.lblCosteEstandarUlt.Location = New System.Drawing.Point(311, 26)
        Me.lblCosteEstandarUlt.Name = "lblCosteEstandarUlt"
        Me.lblCosteEstandarUlt.Size = New System.Drawing.Size(94, 13)
        Me.lblCosteEstandarUlt.TabIndex = 32
        Me.lblCosteEstandarUlt.Text = "Coste Estándar"
        '
        'cbxFechaCalculoUlt
        '
        Me.cbxFechaCalculoUlt.DateFormat = CType(3, Janus.Windows.CalendarCombo.DateFormat)
        Me.cbxFechaCalculoUlt.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaCalculoUlt.Location = New System.Drawing.Point(179, 24)
        Me.cbxFechaCalculoUlt.Name = "cbxFechaCalculoUlt"
        Me.cbxFechaCalculoUlt.ReadOnly = True
        Me.cbxFechaCalculoUlt.ShowDropDown = False
        Me.cbxFechaCalculoUlt.Size = New System.Drawing.Size(122, 21)
        Me.cbxFechaCalculoUlt.TabIndex = 31
        '
        'lblFechaCalculoUlt
        '
        Me.lblFechaCalculoUlt.Location = New System.Drawing.Point(87, 24)
        Me.lblFechaCalculoUlt.Name = "lblFechaCalculoUlt"
        Me.lblFechaCalculoUlt.Size = New System.Drawing.Size(86, 13)
        Me.lblFechaCalculoUlt.TabIndex = 30
        Me.lblFechaCalculoUlt.Text = "Fecha Cálculo"
        '
        'FraCosteEstandar
        '
        Me.FraCosteEstandar.Controls.Add(Me.txtCostesVariablesStd)
        Me.FraCosteEstandar.Controls.Add(Me.lblCostesVariablesStd)
        Me.FraCosteEstandar.Controls.Add(Me.txtCostesFijosStd)
        Me.FraCosteEstandar.Controls.Add(Me.lblCostesFijosStd)
        Me.FraCosteEstandar.Controls.Add(Me.txtCostesIndirectosStd)
        Me.FraCosteEstandar.Controls.Add(Me.lblCostesIndirectosStd)
        Me.FraCosteEstandar.Controls.Add(Me.txtCostesDirectosStd)
        Me.FraCosteEstandar.Controls.Add(Me.lblCostesDirectosStd)
        Me.FraCosteEstandar.Controls.Add(Me.FraLineStd)
        Me.FraCosteEstandar.Controls.Add(Me.txtTotalAcuStd)
        Me.FraCosteEstandar.Controls.Add(Me.txtTotalPNStd)
        Me.FraCosteEstandar.Controls.Add(Me.lblTotalStd)
        Me.FraCosteEstandar.Controls.Add(Me.lblAcumuladoStd)
        Me.FraCosteEstandar.Controls.Add(Me.lblPrimerNivelStd)
        Me.FraCosteEstandar.Controls.Add(Me.txtVariosAcuStd)
        Me.FraCosteEstandar.Controls.Add(Me.txtVariosPNStd)
        Me.FraCosteEstandar.Controls.Add(Me.lblVariosStd)
        Me.FraCosteEstandar.Controls.Add(Me.txtSubcontratacionesAcuStd)
        Me.FraCosteEstandar.Controls.Add(Me.txtSubcontratacionesPNStd)
        Me.FraCosteEstandar.Controls.Add(Me.lblSubcontratacionesStd)
        Me.FraCosteEstandar.Controls.Add(Me.txtProcesosAcuStd)
        Me.FraCosteEstandar.Controls.Add(Me.txtProcesosPNStd)
        Me.FraCosteEstandar.Controls.Add(Me.lblProcesosStd)
        Me.FraCosteEstandar.Controls.Add(Me.txtMaterialesAcuStd)
        Me.FraCosteEstandar.Controls.Add(Me.txtMaterialesPNStd)
        Me.FraCosteEstandar.Controls.Add(Me.lblMaterialesStd)
        Me.FraCosteEstandar.Controls.Add(Me.txtCosteEstandarStd)
        Me.FraCosteEstandar.Controls.Add(Me.lblCosteEstandarStd)
        Me.FraCosteEstandar.Controls.Add(Me.cbxFechaCalculoStd)
        Me.FraCosteEstandar.Controls.Add(Me.lblFechaCalculoStd)
        Me.FraCosteEstandar.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraCosteEstandar.Location = New System.Drawing.Point(0, 0)
        Me.FraCosteEstandar.Name = "FraCosteEstandar"
        Me.FraCosteEstandar.Size = New System.Drawing.Size(600, 222)
        Me.FraCosteEstandar.TabIndex = 1
        Me.FraCosteEstandar.TabStop = False
        Me.FraCosteEstandar.Text = "Coste Estándar"
        '
        'txtCostesVariablesStd
        '
        Me.txtCostesVariablesStd.DisabledBackColor = System.Drawing.Color.White
        Me.txtCostesVariablesStd.Location = New System.Drawing.Point(495, 159)
        Me.txtCostesVariablesStd.Name = "txtCostesVariablesStd"
        Me.txtCostesVariablesStd.ReadOnly = True
        Me.txtCostesVariablesStd.Size = New System.Drawing.Size(94, 21)
        Me.txtCostesVariablesStd.TabIndex = 29
        '
        'lblCostesVariablesStd
        '
        Me.lblCostesVariablesStd.Location = New System.Drawing.Point(379, 162)
        Me.lblCostesVariablesStd.Name = "lblCostesVariablesStd"
        Me.lblCostesVariablesStd.Size = New System.Drawing.Size(103, 13)
        Me.lblCostesVariablesStd.TabIndex = 28
        Me.lblCostesVariablesStd.Text = "Costes Variables"
        '
        'txtCostesFijosStd
        '
        Me.txtCostesFijosStd.DisabledBackColor = System.Drawing.Color.White
        Me.txtCostesFijosStd.Location = New System.Drawing.Point(495, 133)
        Me.txtCostesFijosStd.Name = "txtCostesFijosStd"
        Me.txtCostesFijosStd.ReadOnly = True
        Me.txtCostesFijosStd.Size = New System.Drawing.Size(94, 21)
        Me.txtCostesFijosStd.TabIndex = 27
        '
        'lblCostesFijosStd
        '
        Me.lblCostesFijosStd.Location = New System.Drawing.Point(379, 136)
        Me.lblCostesFijosStd.Name = "lblCostesFijosStd"
        Me.lblCostesFijosStd.Size = New System.Drawing.Size(76, 13)
        Me.lblCostesFijosStd.TabIndex = 26
        Me.lblCostesFijosStd.Text = "Costes Fijos"
        '
        'txtCostesIndirectosStd
        '
        Me.txtCostesIndirectosStd.DisabledBackColor = System.Drawing.Color.White
        Me.txtCostesIndirectosStd.Location = New System.Drawing.Point(495, 107)
        Me.txtCostesIndirectosStd.Name = "txtCostesIndirectosStd"
        Me.txtCostesIndirectosStd.ReadOnly = True
        Me.txtCostesIndirectosStd.Size = New System.Drawing.Size(94, 21)
        Me.txtCostesIndirectosStd.TabIndex = 25
        '
        'lblCostesIndirectosStd
        '
        Me.lblCostesIndirectosStd.Location = New System.Drawing.Point(379, 110)
        Me.lblCostesIndirectosStd.Name = "lblCostesIndirectosStd"
        Me.lblCostesIndirectosStd.Size = New System.Drawing.Size(107, 13)
        Me.lblCostesIndirectosStd.TabIndex = 24
        Me.lblCostesIndirectosStd.Text = "Costes Indirectos"
        '
        'txtCostesDirectosStd
        '
        Me.txtCostesDirectosStd.DisabledBackColor = System.Drawing.Color.White
        Me.txtCostesDirectosStd.Location = New System.Drawing.Point(495, 81)
        Me.txtCostesDirectosStd.Name = "txtCostesDirectosStd"
        Me.txtCostesDirectosStd.ReadOnly = True
        Me.txtCostesDirectosStd.Size = New System.Drawing.Size(94, 21)
        Me.txtCostesDirectosStd.TabIndex = 23
        '
        'lblCostesDirectosStd
        '
        Me.lblCostesDirectosStd.Location = New System.Drawing.Point(379, 84)
        Me.lblCostesDirectosStd.Name = "lblCostesDirectosStd"
        Me.lblCostesDirectosStd.Size = New System.Drawing.Size(97, 13)
        Me.lblCostesDirectosStd.TabIndex = 22
        Me.lblCostesDirectosStd.Text = "Costes Directos"
        '
        'FraLineStd
        '
        Me.FraLineStd.Enabled = False
        Me.FraLineStd.Location = New System.Drawing.Point(21, 185)
        Me.FraLineStd.Name = "FraLineStd"
        Me.FraLineStd.Size = New System.Drawing.Size(344, 2)
        Me.FraLineStd.TabIndex = 21
        Me.FraLineStd.TabStop = False
        '
        'txtTotalAcuStd
        '
        Me.txtTotalAcuStd.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalAcuStd.ForeColor = System.Drawing.Color.IndianRed
        Me.txtTotalAcuStd.Location = New System.Drawing.Point(258, 188)
        Me.txtTotalAcuStd.Name = "txtTotalAcuStd"
        Me.txtTotalAcuStd.ReadOnly = True
        Me.txtTotalAcuStd.Size = New System.Drawing.Size(94, 21)
        Me.txtTotalAcuStd.TabIndex = 20
        '
        'txtTotalPNStd
        '
        Me.txtTotalPNStd.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalPNStd.ForeColor = System.Drawing.Color.IndianRed
        Me.txtTotalPNStd.Location = New System.Drawing.Point(142, 187)
        Me.txtTotalPNStd.Name = "txtTotalPNStd"
        Me.txtTotalPNStd.ReadOnly = True
        Me.txtTotalPNStd.Size = New System.Drawing.Size(94, 21)
        Me.txtTotalPNStd.TabIndex = 19
        '
        'lblTotalStd
        '
        Me.lblTotalStd.Location = New System.Drawing.Point(26, 190)
        Me.lblTotalStd.Name = "lblTotalStd"
        Me.lblTotalStd.Size = New System.Drawing.Size(44, 13)
        Me.lblTotalStd.TabIndex = 18
        Me.lblTotalStd.Text = "TOTAL"
        '
        'lblAcumuladoStd
        '
        Me.lblAcumuladoStd.AutoSize = False
        Me.lblAcumuladoStd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAcumuladoStd.Location = New System.Drawing.Point(259, 57)
        Me.lblAcumuladoStd.Name = "lblAcumuladoStd"
        Me.lblAcumuladoStd.Size = New System.Drawing.Size(94, 17)
        Me.lblAcumuladoStd.TabIndex = 17
        Me.lblAcumuladoStd.Text = "Acumulado"
        Me.lblAcumuladoStd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPrimerNivelStd
        '
        Me.lblPrimerNivelStd.AutoSize = False
        Me.lblPrimerNivelStd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrimerNivelStd.Location = New System.Drawing.Point(142, 57)
        Me.lblPrimerNivelStd.Name = "lblPrimerNivelStd"
        Me.lblPrimerNivelStd.Size = New System.Drawing.Size(94, 17)
        Me.lblPrimerNivelStd.TabIndex = 16
        Me.lblPrimerNivelStd.Text = "Primer Nivel"
        Me.lblPrimerNivelStd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtVariosAcuStd
        '
        Me.txtVariosAcuStd.DisabledBackColor = System.Drawing.Color.White
        Me.txtVariosAcuStd.Location = New System.Drawing.Point(258, 159)
        Me.txtVariosAcuStd.Name = "txtVariosAcuStd"
        Me.txtVariosAcuStd.ReadOnly = True
        Me.txtVariosAcuStd.Size = New System.Drawing.Size(94, 21)
        Me.txtVariosAcuStd.TabIndex = 15
        '
        'txtVariosPNStd
        '
        Me.txtVariosPNStd.DisabledBackColor = System.Drawing.Color.White
        Me.txtVariosPNStd.Location = New System.Drawing.Point(142, 159)
        Me.txtVariosPNStd.Name = "txtVariosPNStd"
        Me.txtVariosPNStd.ReadOnly = True
        Me.txtVariosPNStd.Size = New System.Drawing.Size(94, 21)
        Me.txtVariosPNStd.TabIndex = 14
        '
        'lblVariosStd
        '
        Me.lblVariosStd.Location = New System.Drawing.Point(26, 162)
        Me.lblVariosStd.Name = "lblVariosStd"
        Me.lblVariosStd.Size = New System.Drawing.Size(43, 13)
        Me.lblVariosStd.TabIndex = 13
        Me.lblVariosStd.Text = "Varios"
        '
        'txtSubcontratacionesAcuStd
        '
        Me.txtSubcontratacionesAcuStd.DisabledBackColor = System.Drawing.Color.White
        Me.txtSubcontratacionesAcuStd.Location = New System.Drawing.Point(258, 133)
        Me.txtSubcontratacionesAcuStd.Name = "txtSubcontratacionesAcuStd"
        Me.txtSubcontratacionesAcuStd.ReadOnly = True
        Me.txtSubcontratacionesAcuStd.Size = New System.Drawing.Size(94, 21)
        Me.txtSubcontratacionesAcuStd.TabIndex = 12
        '
        'txtSubcontratacionesPNStd
        '
        Me.txtSubcontratacionesPNStd.DisabledBackColor = System.Drawing.Color.White
        Me.txtSubcontratacionesPNStd.Location = New System.Drawing.Point(142, 133)
        Me.txtSubcontratacionesPNStd.Name = "txtSubcontratacionesPNStd"
        Me.txtSubcontratacionesPNStd.ReadOnly = True
        Me.txtSubcontratacionesPNStd.Size = New System.Drawing.Size(94, 21)
        Me.txtSubcontratacionesPNStd.TabIndex = 11
        '
        'lblSubcontratacionesStd
        '
        Me.lblSubcontratacionesStd.Location = New System.Drawing.Point(26, 136)
        Me.lblSubcontratacionesStd.Name = "lblSubcontratacionesStd"
        Me.lblSubcontratacionesStd.Size = New System.Drawing.Size(112, 13)
        Me.lblSubcontratacionesStd.TabIndex = 10
        Me.lblSubcontratacionesStd.Text = "Subcontrataciones"
        '
        'txtProcesosAcuStd
        '
        Me.txtProcesosAcuStd.DisabledBackColor = System.Drawing.Color.White
        Me.txtProcesosAcuStd.Location = New System.Drawing.Point(258, 107)
        Me.txtProcesosAcuStd.Name = "txtProcesosAcuStd"
        Me.txtProcesosAcuStd.ReadOnly = True
        Me.txtProcesosAcuStd.Size = New System.Drawing.Size(94, 21)
        Me.txtProcesosAcuStd.TabIndex = 9
        '
        'txtProcesosPNStd
        '
        Me.txtProcesosPNStd.DisabledBackColor = System.Drawing.Color.White
        Me.txtProcesosPNStd.Location = New System.Drawing.Point(142, 107)
        Me.txtProcesosPNStd.Name = "txtProcesosPNStd"
        Me.txtProcesosPNStd.ReadOnly = True
        Me.txtProcesosPNStd.Size = New System.Drawing.Size(94, 21)
        Me.txtProcesosPNStd.TabIndex = 8
        '
        'lblProcesosStd
        '
        Me.lblProcesosStd.Location = New System.Drawing.Point(26, 110)
        Me.lblProcesosStd.Name = "lblProcesosStd"
        Me.lblProcesosStd.Size = New System.Drawing.Size(58, 13)
        Me.lblProcesosStd.TabIndex = 7
        Me.lblProcesosStd.Text = "Procesos"
        '
        'txtMaterialesAcuStd
        '
        Me.txtMaterialesAcuStd.DisabledBackColor = System.Drawing.Color.White
        Me.txtMaterialesAcuStd.Location = New System.Drawing.Point(258, 81)
        Me.txtMaterialesAcuStd.Name = "txtMaterialesAcuStd"
        Me.txtMaterialesAcuStd.ReadOnly = True
        Me.txtMaterialesAcuStd.Size = New System.Drawing.Size(94, 21)
        Me.txtMaterialesAcuStd.TabIndex = 6
        '
        'txtMaterialesPNStd
        '
        Me.txtMaterialesPNStd.DisabledBackColor = System.Drawing.Color.White
        Me.txtMaterialesPNStd.Location = New System.Drawing.Point(142, 81)
        Me.txtMaterialesPNStd.Name = "txtMaterialesPNStd"
        Me.txtMaterialesPNStd.ReadOnly = True
        Me.txtMaterialesPNStd.Size = New System.Drawing.Size(94, 21)
        Me.txtMaterialesPNStd.TabIndex = 5
        '
        'lblMaterialesStd
        '
        Me.lblMaterialesStd.Location = New System.Drawing.Point(26, 84)
        Me.lblMaterialesStd.Name = "lblMaterialesStd"
        Me.lblMaterialesStd.Size = New System.Drawing.Size(65, 13)
        Me.lblMaterialesStd.TabIndex = 4
        Me.lblMaterialesStd.Text = "Materiales"
        '
        'txtCosteEstandarStd
        '
        Me.txtCosteEstandarStd.DisabledBackColor = System.Drawing.Color.White
        Me.txtCosteEstandarStd.Location = New System.Drawing.Point(415, 26)
        Me.txtCosteEstandarStd.Name = "txtCosteEstandarStd"
        Me.txtCosteEstandarStd.ReadOnly = True
        Me.txtCosteEstandarStd.Size = New System.Drawing.Size(94, 21)
        Me.txtCosteEstandarStd.TabIndex = 3
        '
        'lblCosteEstandarStd
        '
        Me.lblCosteEstandarStd.Location = New System.Drawing.Point(311, 26)
        Me.lblCosteEstandarStd.Name = "lblCosteEstandarStd"
        Me.lblCosteEstandarStd.Size = New System.Drawing.Size(94, 13)
        Me.lblCosteEstandarStd.TabIndex = 2
        Me.lblCosteEstandarStd.Text = "Coste Estándar"
        '
        'cbxFechaCalculoStd
        '
        Me.cbxFechaCalculoStd.DateFormat = CType(3, Janus.Windows.CalendarCombo.DateFormat)
        Me.cbxFechaCalculoStd.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaCalculoStd.Location = New System.Drawing.Point(179, 24)
        Me.cbxFechaCalculoStd.Name = "cbxFechaCalculoStd"
        Me.cbxFechaCalculoStd.ReadOnly = True
        Me.cbxFechaCalculoStd.ShowDropDown = False
        Me.cbxFechaCalculoStd.Size = New System.Drawing.Size(122, 21)
        Me.cbxFechaCalculoStd.TabIndex = 1
        '
        'lblFechaCalculoStd
        '
        Me.lblFechaCalculoStd.Location = New System.Drawing.Point(87, 24)
        Me.lblFechaCalculoStd.Name = "lblFechaCalculoStd"
        Me.lblFechaCalculoStd.Size = New System.Drawing.Size(86, 13)
        Me.lblFechaCalculoStd.TabIndex = 0
        Me.lblFechaCalculoStd.Text = "Fecha Cálculo"
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(284, 176)
        Me.Panel2.TabIndex = 1
        '
        'UsrGroupPanel
        '
        Me.Controls.Add(Me.uiPanelRight)
        Me.Controls.Add(Me.uiPanelLeft)
        Me.Name = "UsrGroupPanel"
        Me.Size = New System.Drawing.Size(659, 469)
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanelLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanelLeft.ResumeLayout(False)
        CType(Me.uiPanelMateriales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanelMateriales.ResumeLayout(False)
        CType(Me.pnlMaterialesStd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMaterialesStd.ResumeLayout(False)
        Me.pnlMaterialesStdContainer.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.GridMaterialStd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlMaterialesUltimo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMaterialesUltimo.ResumeLayout(False)
        Me.pnlMaterialesUltimoContainer.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        CType(Me.GridMaterialUlt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanelProcesos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanelProcesos.ResumeLayout(False)
        CType(Me.pnlProcesosStd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlProcesosStd.ResumeLayout(False)
        Me.pnlProcesosStdContainer.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.GridOpInternasStd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlProcesosUltimo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlProcesosUltimo.ResumeLayout(False)
        Me.pnlProcesosUltimoContainer.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        CType(Me.GridOpInternasUlt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanelSubcontrataciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanelSubcontrataciones.ResumeLayout(False)
        CType(Me.pnlSubcontratacionesStd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSubcontratacionesStd.ResumeLayout(False)
        Me.pnlSubcontratacionesStdContainer.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.GridOpExternasStd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSubcontratacionesUltimo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSubcontratacionesUltimo.ResumeLayout(False)
        Me.pnlSubcontratacionesUltimoContainer.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        CType(Me.GridOpExternasUlt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanelVarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanelVarios.ResumeLayout(False)
        CType(Me.pnlVariosStd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlVariosStd.ResumeLayout(False)
        Me.pnlVariosStdContainer.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        CType(Me.GridVariosStd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlVariosUltimo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlVariosUltimo.ResumeLayout(False)
        Me.pnlVariosUltimoContainer.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        CType(Me.GridVariosUlt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanelRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanelRight.ResumeLayout(False)
        CType(Me.pnlCostes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCostes.ResumeLayout(False)
        Me.pnlCostesContainer.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.FraCosteUltimo.ResumeLayout(False)
        Me.FraCosteUltimo.PerformLayout()
        Me.FraCosteEstandar.ResumeLayout(False)
        Me.FraCosteEstandar.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
