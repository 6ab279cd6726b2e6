Partial Public Class UsrTabCon
    Inherits System.Windows.Forms.UserControl

    'Componentes del diseñador
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim jngArticulos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngArtLinea_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngOfertas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jsGrid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UsrTabCon))
        Dim jngTarifa_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngFamilia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngTarifaCliente_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngTarifaArticuloLinea_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngPromociones_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uiPanel0 = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uiPanel1 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel1Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FwidArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblcFwidArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblFwIdCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwIdCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblcFwIdCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblFwidArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.uiPanel2 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel2Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.jsGrid = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.uiPanel3 = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uiPanel4 = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uiPanel5 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel5Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.jngArticulos = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.uiPanel6 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel6Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.jngArtLinea = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.uiPanel7 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel7Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.jngOfertas = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.uiPanel8 = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uiPanel9 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel9Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.fwiPrecioStdA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblfwiPrecioStdA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiPuntoVerde = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblfwiPuntoVerde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiPVPMinimo = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblfwiPVPMinimo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblfwiPrecioStdB = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiPrecioStdB = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblfwFechaStd = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwFechaStd = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.uiPanel20 = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uiPanel10 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel10Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.Panel3 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FwiFechaUltimo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiFechaEstandar = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.uiPanel21 = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uiPanel22 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel22Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.Panel5 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FwiCosteMatStdA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiCosteOpeStdA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiCosteStdA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiCosteExtStdA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiCosteVarStdA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.uiPanel23 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel23Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.Panel6 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FwiCosteAcuMatStdA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiCosteAcuOpeStdA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiCosteAcuExtStdA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiCosteAcuVarStdA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.uiPanel24 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel24Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.Panel7 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FwiCosteVarUltA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiCosteOpeUltA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiCosteMatUltA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiCosteUltimoA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.uiPanel25 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel25Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.Panel8 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FwiCosteAcuMatUltA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiCosteAcuOpeUltA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiCosteAcuExtUltA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiCosteAcuVarUltA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiCosteExtUltA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.uiPanel11 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel11Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.Panel4 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FwFecha = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblfwiProvUltCompra = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiProvUltCompra = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.FwInput1 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.fwiPrecUltCompra = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblFwInput1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblfwiPrecUltCompra = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwFecha = New Cyrinex.Expertis.Engine.UI.Label()
        Me.uiPanel12 = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uiPanel13 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel13Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.jngTarifa = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.uiPanel14 = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uiPanel15 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel15Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.Panel9 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblDto3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblDto2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblDto1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblPVP = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblPrecio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblUd = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblDesc = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblRef = New Cyrinex.Expertis.Engine.UI.Label()
        Me.uiPanel16 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel16Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.jngTarifaArticuloLinea = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.uiPanel17 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel17Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.jngTarifaCliente = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.uiPanel18 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel18Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.jngFamilia = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.uiPanel19 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel19Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.jngPromociones = New Cyrinex.Expertis.Engine.UI.Grid()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel0.SuspendLayout()
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel1.SuspendLayout()
        Me.uiPanel1Container.SuspendLayout()
        Me.Panel1.suspendlayout()
        CType(Me.uiPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel2.SuspendLayout()
        Me.uiPanel2Container.SuspendLayout()
        CType(Me.jsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel3.SuspendLayout()
        CType(Me.uiPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel4.SuspendLayout()
        CType(Me.uiPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel5.SuspendLayout()
        Me.uiPanel5Container.SuspendLayout()
        CType(Me.jngArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel6.SuspendLayout()
        Me.uiPanel6Container.SuspendLayout()
        CType(Me.jngArtLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel7.SuspendLayout()
        Me.uiPanel7Container.SuspendLayout()
        CType(Me.jngOfertas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel8.SuspendLayout()
        CType(Me.uiPanel9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel9.SuspendLayout()
        Me.uiPanel9Container.SuspendLayout()
        Me.Panel2.suspendlayout()
        CType(Me.uiPanel20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel20.SuspendLayout()
        CType(Me.uiPanel10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel10.SuspendLayout()
        Me.uiPanel10Container.SuspendLayout()
        Me.Panel3.suspendlayout()
        CType(Me.uiPanel21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel21.SuspendLayout()
        CType(Me.uiPanel22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel22.SuspendLayout()
        Me.uiPanel22Container.SuspendLayout()
        Me.Panel5.suspendlayout()
        CType(Me.uiPanel23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel23.SuspendLayout()
        Me.uiPanel23Container.SuspendLayout()
        Me.Panel6.suspendlayout()
        CType(Me.uiPanel24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel24.SuspendLayout()
        Me.uiPanel24Container.SuspendLayout()
        Me.Panel7.suspendlayout()
        CType(Me.uiPanel25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel25.SuspendLayout()
        Me.uiPanel25Container.SuspendLayout()
        Me.Panel8.suspendlayout()
        CType(Me.uiPanel11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel11.SuspendLayout()
        Me.uiPanel11Container.SuspendLayout()
        Me.Panel4.suspendlayout()
        CType(Me.uiPanel12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel12.SuspendLayout()
        CType(Me.uiPanel13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel13.SuspendLayout()
        Me.uiPanel13Container.SuspendLayout()
        CType(Me.jngTarifa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel14.SuspendLayout()
        CType(Me.uiPanel15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel15.SuspendLayout()
        Me.uiPanel15Container.SuspendLayout()
        Me.Panel9.suspendlayout()
        CType(Me.uiPanel16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel16.SuspendLayout()
        Me.uiPanel16Container.SuspendLayout()
        CType(Me.jngTarifaArticuloLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel17.SuspendLayout()
        Me.uiPanel17Container.SuspendLayout()
        CType(Me.jngTarifaCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel18.SuspendLayout()
        Me.uiPanel18Container.SuspendLayout()
        CType(Me.jngFamilia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel19.SuspendLayout()
        Me.uiPanel19Container.SuspendLayout()
        CType(Me.jngPromociones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.uiPanel0.Id = New System.Guid("62f58a77-f646-4fbe-b4b9-aba48480f702")
        Me.uiPanel0.StaticGroup = True
        Me.uiPanel1.Id = New System.Guid("da5f5c0c-b09e-443f-bf6e-dd88bad1f0cb")
        Me.uiPanel0.Panels.Add(Me.uiPanel1)
        Me.uiPanel2.Id = New System.Guid("dd77fa69-3b6f-4b37-8e65-8387b52018a2")
        Me.uiPanel0.Panels.Add(Me.uiPanel2)
        Me.uiPanel3.Id = New System.Guid("8d9c7392-446f-4a90-ad1b-a4643f696592")
        Me.uiPanel3.StaticGroup = True
        Me.uiPanel4.Id = New System.Guid("56d00321-e046-4690-989f-5b487beada60")
        Me.uiPanel4.StaticGroup = True
        Me.uiPanel5.Id = New System.Guid("5805fdd0-fb5d-40df-a6cd-1d1aaaaf4c06")
        Me.uiPanel4.Panels.Add(Me.uiPanel5)
        Me.uiPanel6.Id = New System.Guid("8cfd3697-8de0-44c0-b77d-897ccf9b316e")
        Me.uiPanel4.Panels.Add(Me.uiPanel6)
        Me.uiPanel3.Panels.Add(Me.uiPanel4)
        Me.uiPanel7.Id = New System.Guid("33a42282-5c82-4c20-82a1-33a8b9e6cb8f")
        Me.uiPanel3.Panels.Add(Me.uiPanel7)
        Me.uiPanel8.Id = New System.Guid("6f28726b-9545-4ea0-b98b-106c68d4ef4a")
        Me.uiPanel8.StaticGroup = True
        Me.uiPanel9.Id = New System.Guid("8eefc9f2-79f3-497a-97e9-4604e950619c")
        Me.uiPanel8.Panels.Add(Me.uiPanel9)
        Me.uiPanel20.Id = New System.Guid("af20ed41-2511-4726-8c43-ec62d16c9d1c")
        Me.uiPanel20.StaticGroup = True
        Me.uiPanel10.Id = New System.Guid("c34bcd48-922e-48ec-bb6d-1e4612675018")
        Me.uiPanel20.Panels.Add(Me.uiPanel10)
        Me.uiPanel21.Id = New System.Guid("a3e1fef5-1c63-4a02-8429-0c1139f4d147")
        Me.uiPanel21.StaticGroup = True
        Me.uiPanel22.Id = New System.Guid("e020b4d4-f23c-4a85-97ef-0b15d0260fda")
        Me.uiPanel21.Panels.Add(Me.uiPanel22)
        Me.uiPanel23.Id = New System.Guid("8c2655a2-e8ad-44d9-8343-b5669f420f60")
        Me.uiPanel21.Panels.Add(Me.uiPanel23)
        Me.uiPanel24.Id = New System.Guid("7dea8f45-7e57-427b-9897-2da009a24e1c")
        Me.uiPanel21.Panels.Add(Me.uiPanel24)
        Me.uiPanel25.Id = New System.Guid("f9295454-81b1-4cc8-a14d-6b21ee1226fd")
        Me.uiPanel21.Panels.Add(Me.uiPanel25)
        Me.uiPanel20.Panels.Add(Me.uiPanel21)
        Me.uiPanel8.Panels.Add(Me.uiPanel20)
        Me.uiPanel11.Id = New System.Guid("df15c948-5f6d-4cd2-8ded-6b6a5617023d")
        Me.uiPanel8.Panels.Add(Me.uiPanel11)
        Me.uiPanel3.Panels.Add(Me.uiPanel8)
        Me.uiPanel12.Id = New System.Guid("e65b1f9f-a29f-43a6-b52a-6071e4dcb169")
        Me.uiPanel12.StaticGroup = True
        Me.uiPanel13.Id = New System.Guid("93bede77-9286-44f0-848c-dcb481777872")
        Me.uiPanel12.Panels.Add(Me.uiPanel13)
        Me.uiPanel14.Id = New System.Guid("45a6cc12-941a-4748-a1d4-d170731725d9")
        Me.uiPanel14.StaticGroup = True
        Me.uiPanel15.Id = New System.Guid("a942f5b9-b3c7-49e9-839b-b9a087a7d665")
        Me.uiPanel14.Panels.Add(Me.uiPanel15)
        Me.uiPanel16.Id = New System.Guid("cb0fd138-b0d8-4a1b-99a8-1ca1467b69b2")
        Me.uiPanel14.Panels.Add(Me.uiPanel16)
        Me.uiPanel12.Panels.Add(Me.uiPanel14)
        Me.uiPanel3.Panels.Add(Me.uiPanel12)
        Me.uiPanel17.Id = New System.Guid("0cc54db4-2b93-47d0-86e9-225eb5da1e68")
        Me.uiPanel3.Panels.Add(Me.uiPanel17)
        Me.uiPanel18.Id = New System.Guid("b8baca17-b6a8-411a-a046-c8323c752fcc")
        Me.uiPanel3.Panels.Add(Me.uiPanel18)
        Me.uiPanel19.Id = New System.Guid("4eb12029-0993-4513-b722-0217cce5064e")
        Me.uiPanel3.Panels.Add(Me.uiPanel19)
        Me.uiPanel0.Panels.Add(Me.uiPanel3)
        Me.UiPanelManager1.Panels.Add(Me.uiPanel0)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("62f58a77-f646-4fbe-b4b9-aba48480f702"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(714, 466), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("da5f5c0c-b09e-443f-bf6e-dd88bad1f0cb"), New System.Guid("62f58a77-f646-4fbe-b4b9-aba48480f702"), 52, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("dd77fa69-3b6f-4b37-8e65-8387b52018a2"), New System.Guid("62f58a77-f646-4fbe-b4b9-aba48480f702"), 150, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("8d9c7392-446f-4a90-ad1b-a4643f696592"), New System.Guid("62f58a77-f646-4fbe-b4b9-aba48480f702"), Janus.Windows.UI.Dock.PanelGroupStyle.Tab, True, 256, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("56d00321-e046-4690-989f-5b487beada60"), New System.Guid("8d9c7392-446f-4a90-ad1b-a4643f696592"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("5805fdd0-fb5d-40df-a6cd-1d1aaaaf4c06"), New System.Guid("56d00321-e046-4690-989f-5b487beada60"), 115, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("8cfd3697-8de0-44c0-b77d-897ccf9b316e"), New System.Guid("56d00321-e046-4690-989f-5b487beada60"), 115, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("33a42282-5c82-4c20-82a1-33a8b9e6cb8f"), New System.Guid("8d9c7392-446f-4a90-ad1b-a4643f696592"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("6f28726b-9545-4ea0-b98b-106c68d4ef4a"), New System.Guid("8d9c7392-446f-4a90-ad1b-a4643f696592"), Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles, True, -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("8eefc9f2-79f3-497a-97e9-4604e950619c"), New System.Guid("6f28726b-9545-4ea0-b98b-106c68d4ef4a"), 208, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("af20ed41-2511-4726-8c43-ec62d16c9d1c"), New System.Guid("6f28726b-9545-4ea0-b98b-106c68d4ef4a"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, 322, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("c34bcd48-922e-48ec-bb6d-1e4612675018"), New System.Guid("af20ed41-2511-4726-8c43-ec62d16c9d1c"), 40, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("a3e1fef5-1c63-4a02-8429-0c1139f4d147"), New System.Guid("af20ed41-2511-4726-8c43-ec62d16c9d1c"), Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles, True, 149, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("e020b4d4-f23c-4a85-97ef-0b15d0260fda"), New System.Guid("a3e1fef5-1c63-4a02-8429-0c1139f4d147"), 270, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("8c2655a2-e8ad-44d9-8343-b5669f420f60"), New System.Guid("a3e1fef5-1c63-4a02-8429-0c1139f4d147"), 270, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("7dea8f45-7e57-427b-9897-2da009a24e1c"), New System.Guid("a3e1fef5-1c63-4a02-8429-0c1139f4d147"), 270, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("f9295454-81b1-4cc8-a14d-6b21ee1226fd"), New System.Guid("a3e1fef5-1c63-4a02-8429-0c1139f4d147"), 270, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("df15c948-5f6d-4cd2-8ded-6b6a5617023d"), New System.Guid("6f28726b-9545-4ea0-b98b-106c68d4ef4a"), 176, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("e65b1f9f-a29f-43a6-b52a-6071e4dcb169"), New System.Guid("8d9c7392-446f-4a90-ad1b-a4643f696592"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("93bede77-9286-44f0-848c-dcb481777872"), New System.Guid("e65b1f9f-a29f-43a6-b52a-6071e4dcb169"), 96, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("45a6cc12-941a-4748-a1d4-d170731725d9"), New System.Guid("e65b1f9f-a29f-43a6-b52a-6071e4dcb169"), Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles, True, 96, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("a942f5b9-b3c7-49e9-839b-b9a087a7d665"), New System.Guid("45a6cc12-941a-4748-a1d4-d170731725d9"), 196, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("cb0fd138-b0d8-4a1b-99a8-1ca1467b69b2"), New System.Guid("45a6cc12-941a-4748-a1d4-d170731725d9"), 196, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("0cc54db4-2b93-47d0-86e9-225eb5da1e68"), New System.Guid("8d9c7392-446f-4a90-ad1b-a4643f696592"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("b8baca17-b6a8-411a-a046-c8323c752fcc"), New System.Guid("8d9c7392-446f-4a90-ad1b-a4643f696592"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("4eb12029-0993-4513-b722-0217cce5064e"), New System.Guid("8d9c7392-446f-4a90-ad1b-a4643f696592"), -1, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("62f58a77-f646-4fbe-b4b9-aba48480f702"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("da5f5c0c-b09e-443f-bf6e-dd88bad1f0cb"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("dd77fa69-3b6f-4b37-8e65-8387b52018a2"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("8d9c7392-446f-4a90-ad1b-a4643f696592"), Janus.Windows.UI.Dock.PanelGroupStyle.Tab, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("56d00321-e046-4690-989f-5b487beada60"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("5805fdd0-fb5d-40df-a6cd-1d1aaaaf4c06"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("8cfd3697-8de0-44c0-b77d-897ccf9b316e"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("33a42282-5c82-4c20-82a1-33a8b9e6cb8f"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("6f28726b-9545-4ea0-b98b-106c68d4ef4a"), Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("8eefc9f2-79f3-497a-97e9-4604e950619c"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("8c13bc00-1f9d-4df2-af72-5ed2adb5d02d"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("df15c948-5f6d-4cd2-8ded-6b6a5617023d"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("e65b1f9f-a29f-43a6-b52a-6071e4dcb169"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("93bede77-9286-44f0-848c-dcb481777872"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("45a6cc12-941a-4748-a1d4-d170731725d9"), Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("a942f5b9-b3c7-49e9-839b-b9a087a7d665"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("cb0fd138-b0d8-4a1b-99a8-1ca1467b69b2"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("0cc54db4-2b93-47d0-86e9-225eb5da1e68"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("b8baca17-b6a8-411a-a046-c8323c752fcc"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("4eb12029-0993-4513-b722-0217cce5064e"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("af20ed41-2511-4726-8c43-ec62d16c9d1c"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("c34bcd48-922e-48ec-bb6d-1e4612675018"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("a3e1fef5-1c63-4a02-8429-0c1139f4d147"), Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("e020b4d4-f23c-4a85-97ef-0b15d0260fda"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("8c2655a2-e8ad-44d9-8343-b5669f420f60"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("7dea8f45-7e57-427b-9897-2da009a24e1c"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("f9295454-81b1-4cc8-a14d-6b21ee1226fd"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'uiPanel0
        '
        Me.uiPanel0.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel0.Location = New System.Drawing.Point(3, 3)
        Me.uiPanel0.Name = "uiPanel0"
        Me.uiPanel0.Size = New System.Drawing.Size(714, 466)
        Me.uiPanel0.TabIndex = 4
        Me.uiPanel0.Text = "Panel 0"
        '
        'uiPanel1
        '
        Me.uiPanel1.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel1.InnerContainer = Me.uiPanel1Container
        Me.uiPanel1.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel1.Name = "uiPanel1"
        Me.uiPanel1.Size = New System.Drawing.Size(714, 52)
        Me.uiPanel1.TabIndex = 4
        Me.uiPanel1.Text = "Panel 1"
        '
        'uiPanel1Container
        '
        Me.uiPanel1Container.Controls.Add(Me.Panel1)
        Me.uiPanel1Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel1Container.Name = "uiPanel1Container"
        Me.uiPanel1Container.Size = New System.Drawing.Size(712, 50)
        Me.uiPanel1Container.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FwidArticulo)
        Me.Panel1.Controls.Add(Me.lblFwIdCliente)
        Me.Panel1.Controls.Add(Me.FwIdCliente)
        Me.Panel1.Controls.Add(Me.lblcFwIdCliente)
        Me.Panel1.Controls.Add(Me.lblFwidArticulo)
        Me.Panel1.Controls.Add(Me.lblcFwidArticulo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(712, 50)
        Me.Panel1.TabIndex = 0
        '
        'FwidArticulo
        '
        Me.FwidArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.lblcFwidArticulo)})
        Me.FwidArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.FwidArticulo.EntityName = "Articulo"
        Me.FwidArticulo.Location = New System.Drawing.Point(413, 14)
        Me.FwidArticulo.Name = "FwidArticulo"
        Me.FwidArticulo.PrimaryDataFields = "IDArticulo"
        Me.FwidArticulo.SecondaryDataFields = "IDArticulo"
        Me.FwidArticulo.Size = New System.Drawing.Size(80, 23)
        Me.FwidArticulo.TabIndex = 66
        Me.FwidArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblcFwidArticulo
        '
        Me.lblcFwidArticulo.Location = New System.Drawing.Point(501, 14)
        Me.lblcFwidArticulo.Name = "lblcFwidArticulo"
        Me.lblcFwidArticulo.Size = New System.Drawing.Size(159, 23)
        Me.lblcFwidArticulo.TabIndex = 71
        '
        'lblFwIdCliente
        '
        Me.lblFwIdCliente.Location = New System.Drawing.Point(5, 14)
        Me.lblFwIdCliente.Name = "lblFwIdCliente"
        Me.lblFwIdCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblFwIdCliente.TabIndex = 68
        Me.lblFwIdCliente.Tag = "IdRec=4366;"
        Me.lblFwIdCliente.Text = "Cliente"
        '
        'FwIdCliente
        '
        Me.FwIdCliente.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCliente", Me.lblcFwIdCliente)})
        Me.FwIdCliente.DisabledBackColor = System.Drawing.Color.White
        Me.FwIdCliente.EntityName = "Cliente"
        Me.FwIdCliente.Location = New System.Drawing.Point(53, 14)
        Me.FwIdCliente.Name = "FwIdCliente"
        Me.FwIdCliente.PrimaryDataFields = "IDCliente"
        Me.FwIdCliente.SecondaryDataFields = "IDCliente"
        Me.FwIdCliente.Size = New System.Drawing.Size(80, 23)
        Me.FwIdCliente.TabIndex = 67
        Me.FwIdCliente.ViewName = "tbMaestroCliente"
        '
        'lblcFwIdCliente
        '
        Me.lblcFwIdCliente.Location = New System.Drawing.Point(141, 14)
        Me.lblcFwIdCliente.Name = "lblcFwIdCliente"
        Me.lblcFwIdCliente.Size = New System.Drawing.Size(214, 23)
        Me.lblcFwIdCliente.TabIndex = 69
        '
        'lblFwidArticulo
        '
        Me.lblFwidArticulo.Location = New System.Drawing.Point(365, 14)
        Me.lblFwidArticulo.Name = "lblFwidArticulo"
        Me.lblFwidArticulo.Size = New System.Drawing.Size(62, 13)
        Me.lblFwidArticulo.TabIndex = 70
        Me.lblFwidArticulo.Tag = "IdRec=4430;"
        Me.lblFwidArticulo.Text = "Artículo   "
        '
        'uiPanel2
        '
        Me.uiPanel2.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel2.InnerContainer = Me.uiPanel2Container
        Me.uiPanel2.Location = New System.Drawing.Point(0, 56)
        Me.uiPanel2.Name = "uiPanel2"
        Me.uiPanel2.Size = New System.Drawing.Size(714, 150)
        Me.uiPanel2.TabIndex = 4
        Me.uiPanel2.Text = "Panel 2"
        '
        'uiPanel2Container
        '
        Me.uiPanel2Container.Controls.Add(Me.jsGrid)
        Me.uiPanel2Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel2Container.Name = "uiPanel2Container"
        Me.uiPanel2Container.Size = New System.Drawing.Size(712, 148)
        Me.uiPanel2Container.TabIndex = 0
        '
        'jsGrid
        '
        Me.jsGrid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jsGrid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        jsGrid_DesignTimeLayout.LayoutString = resources.GetString("jsGrid_DesignTimeLayout.LayoutString")
        Me.jsGrid.DesignTimeLayout = jsGrid_DesignTimeLayout
        Me.jsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsGrid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsGrid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jsGrid.EntityName = "OfertaComercialCabecera"
        Me.jsGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jsGrid.Location = New System.Drawing.Point(0, 0)
        Me.jsGrid.Name = "jsGrid"
        Me.jsGrid.PrimaryDataFields = "IDCliente"
        Me.jsGrid.SecondaryDataFields = "IDCliente"
        Me.jsGrid.Size = New System.Drawing.Size(712, 148)
        Me.jsGrid.TabIndex = 58
        Me.jsGrid.Tag = "IdRec=5505:7466:47430:5921:5352:4376:9723:10141:10142:10143:10144:10145:8307:6" & _
            "594:7838:;"
        Me.jsGrid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jsGrid.ViewName = "VfrmClientesConsultaComerciales"
        '
        'uiPanel3
        '
        Me.uiPanel3.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel3.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.Tab
        Me.uiPanel3.Location = New System.Drawing.Point(0, 210)
        Me.uiPanel3.Name = "uiPanel3"
        Me.uiPanel3.SelectedPanel = Me.uiPanel19
        Me.uiPanel3.Size = New System.Drawing.Size(714, 256)
        Me.uiPanel3.TabIndex = 4
        Me.uiPanel3.Text = "Panel 3"
        '
        'uiPanel4
        '
        Me.uiPanel4.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel4.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel4.Name = "uiPanel4"
        Me.uiPanel4.Size = New System.Drawing.Size(714, 237)
        Me.uiPanel4.TabIndex = 4
        Me.uiPanel4.Text = "Artículos"
        '
        'uiPanel5
        '
        Me.uiPanel5.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel5.InnerContainer = Me.uiPanel5Container
        Me.uiPanel5.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel5.Name = "uiPanel5"
        Me.uiPanel5.Size = New System.Drawing.Size(714, 117)
        Me.uiPanel5.TabIndex = 4
        Me.uiPanel5.Text = "Panel 5"
        '
        'uiPanel5Container
        '
        Me.uiPanel5Container.Controls.Add(Me.jngArticulos)
        Me.uiPanel5Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel5Container.Name = "uiPanel5Container"
        Me.uiPanel5Container.Size = New System.Drawing.Size(712, 115)
        Me.uiPanel5Container.TabIndex = 0
        '
        'jngArticulos
        '
        Me.jngArticulos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngArticulos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        jngArticulos_DesignTimeLayout.LayoutString = resources.GetString("jngArticulos_DesignTimeLayout.LayoutString")
        Me.jngArticulos.DesignTimeLayout = jngArticulos_DesignTimeLayout
        Me.jngArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngArticulos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngArticulos.EntityName = "ArticuloClienteLinea"
        Me.jngArticulos.Location = New System.Drawing.Point(0, 0)
        Me.jngArticulos.Name = "jngArticulos"
        Me.jngArticulos.PrimaryDataFields = Nothing
        Me.jngArticulos.RequeryManually = True
        Me.jngArticulos.SecondaryDataFields = "IDCliente"
        Me.jngArticulos.Size = New System.Drawing.Size(712, 115)
        Me.jngArticulos.TabIndex = 9
        Me.jngArticulos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngArticulos.ViewName = "vfrmMntoClienteArticuloCliente"
        '
        'uiPanel6
        '
        Me.uiPanel6.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel6.InnerContainer = Me.uiPanel6Container
        Me.uiPanel6.Location = New System.Drawing.Point(0, 121)
        Me.uiPanel6.Name = "uiPanel6"
        Me.uiPanel6.Size = New System.Drawing.Size(714, 116)
        Me.uiPanel6.TabIndex = 4
        Me.uiPanel6.Text = "Panel 6"
        '
        'uiPanel6Container
        '
        Me.uiPanel6Container.Controls.Add(Me.jngArtLinea)
        Me.uiPanel6Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel6Container.Name = "uiPanel6Container"
        Me.uiPanel6Container.Size = New System.Drawing.Size(712, 114)
        Me.uiPanel6Container.TabIndex = 0
        '
        'jngArtLinea
        '
        Me.jngArtLinea.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngArtLinea.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        jngArtLinea_DesignTimeLayout.LayoutString = resources.GetString("jngArtLinea_DesignTimeLayout.LayoutString")
        Me.jngArtLinea.DesignTimeLayout = jngArtLinea_DesignTimeLayout
        Me.jngArtLinea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngArtLinea.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngArtLinea.EntityName = "ArticuloClienteLinea"
        Me.jngArtLinea.Location = New System.Drawing.Point(0, 0)
        Me.jngArtLinea.Name = "jngArtLinea"
        Me.jngArtLinea.PrimaryDataFields = Nothing
        Me.jngArtLinea.RequeryManually = True
        Me.jngArtLinea.SecondaryDataFields = "IDCliente"
        Me.jngArtLinea.Size = New System.Drawing.Size(712, 114)
        Me.jngArtLinea.TabIndex = 10
        Me.jngArtLinea.Tag = "IdRec=5505:4365:6910:4385:5946:5439:5440:5441:0:;"
        Me.jngArtLinea.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngArtLinea.ViewName = "tbArticuloClienteLinea"
        '
        'uiPanel7
        '
        Me.uiPanel7.InnerContainer = Me.uiPanel7Container
        Me.uiPanel7.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel7.Name = "uiPanel7"
        Me.uiPanel7.Size = New System.Drawing.Size(714, 237)
        Me.uiPanel7.TabIndex = 4
        Me.uiPanel7.Text = "Ofertas"
        '
        'uiPanel7Container
        '
        Me.uiPanel7Container.Controls.Add(Me.jngOfertas)
        Me.uiPanel7Container.Location = New System.Drawing.Point(1, 24)
        Me.uiPanel7Container.Name = "uiPanel7Container"
        Me.uiPanel7Container.Size = New System.Drawing.Size(712, 213)
        Me.uiPanel7Container.TabIndex = 0
        '
        'jngOfertas
        '
        Me.jngOfertas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngOfertas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        jngOfertas_DesignTimeLayout.LayoutString = resources.GetString("jngOfertas_DesignTimeLayout.LayoutString")
        Me.jngOfertas.DesignTimeLayout = jngOfertas_DesignTimeLayout
        Me.jngOfertas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngOfertas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngOfertas.EntityName = "OfertaComercialCabecera"
        Me.jngOfertas.Location = New System.Drawing.Point(0, 0)
        Me.jngOfertas.Name = "jngOfertas"
        Me.jngOfertas.PrimaryDataFields = Nothing
        Me.jngOfertas.RequeryManually = True
        Me.jngOfertas.SecondaryDataFields = "IDCliente"
        Me.jngOfertas.Size = New System.Drawing.Size(712, 213)
        Me.jngOfertas.TabIndex = 54
        Me.jngOfertas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngOfertas.ViewName = "vfrmclienteconsultacomercialesoferta"
        '
        'uiPanel8
        '
        Me.uiPanel8.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles
        Me.uiPanel8.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel8.Name = "uiPanel8"
        Me.uiPanel8.Size = New System.Drawing.Size(714, 237)
        Me.uiPanel8.TabIndex = 4
        Me.uiPanel8.Text = "Costes"
        '
        'uiPanel9
        '
        Me.uiPanel9.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel9.InnerContainer = Me.uiPanel9Container
        Me.uiPanel9.Location = New System.Drawing.Point(0, 23)
        Me.uiPanel9.Name = "uiPanel9"
        Me.uiPanel9.Size = New System.Drawing.Size(208, 214)
        Me.uiPanel9.TabIndex = 4
        Me.uiPanel9.Text = "Panel 9"
        '
        'uiPanel9Container
        '
        Me.uiPanel9Container.Controls.Add(Me.Panel2)
        Me.uiPanel9Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel9Container.Name = "uiPanel9Container"
        Me.uiPanel9Container.Size = New System.Drawing.Size(206, 212)
        Me.uiPanel9Container.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.fwiPrecioStdA)
        Me.Panel2.Controls.Add(Me.lblfwiPrecioStdA)
        Me.Panel2.Controls.Add(Me.fwiPuntoVerde)
        Me.Panel2.Controls.Add(Me.lblfwiPuntoVerde)
        Me.Panel2.Controls.Add(Me.fwiPVPMinimo)
        Me.Panel2.Controls.Add(Me.lblfwiPVPMinimo)
        Me.Panel2.Controls.Add(Me.lblfwiPrecioStdB)
        Me.Panel2.Controls.Add(Me.fwiPrecioStdB)
        Me.Panel2.Controls.Add(Me.lblfwFechaStd)
        Me.Panel2.Controls.Add(Me.fwFechaStd)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(206, 212)
        Me.Panel2.TabIndex = 0
        '
        'fwiPrecioStdA
        '
        Me.fwiPrecioStdA.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPrecioStdA.Enabled = False
        Me.fwiPrecioStdA.Location = New System.Drawing.Point(120, 32)
        Me.fwiPrecioStdA.Name = "fwiPrecioStdA"
        Me.fwiPrecioStdA.Size = New System.Drawing.Size(78, 21)
        Me.fwiPrecioStdA.TabIndex = 60
        '
        'lblfwiPrecioStdA
        '
        Me.lblfwiPrecioStdA.Location = New System.Drawing.Point(8, 32)
        Me.lblfwiPrecioStdA.Name = "lblfwiPrecioStdA"
        Me.lblfwiPrecioStdA.Size = New System.Drawing.Size(108, 13)
        Me.lblfwiPrecioStdA.TabIndex = 65
        Me.lblfwiPrecioStdA.Tag = "IdRec=5481;"
        Me.lblfwiPrecioStdA.Text = "Precio Estandar A"
        '
        'fwiPuntoVerde
        '
        Me.fwiPuntoVerde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPuntoVerde.Enabled = False
        Me.fwiPuntoVerde.Location = New System.Drawing.Point(120, 96)
        Me.fwiPuntoVerde.Name = "fwiPuntoVerde"
        Me.fwiPuntoVerde.Size = New System.Drawing.Size(78, 21)
        Me.fwiPuntoVerde.TabIndex = 59
        '
        'lblfwiPuntoVerde
        '
        Me.lblfwiPuntoVerde.Location = New System.Drawing.Point(8, 96)
        Me.lblfwiPuntoVerde.Name = "lblfwiPuntoVerde"
        Me.lblfwiPuntoVerde.Size = New System.Drawing.Size(77, 13)
        Me.lblfwiPuntoVerde.TabIndex = 66
        Me.lblfwiPuntoVerde.Tag = "IdRec=5563;"
        Me.lblfwiPuntoVerde.Text = "Punto Verde"
        '
        'fwiPVPMinimo
        '
        Me.fwiPVPMinimo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPVPMinimo.Enabled = False
        Me.fwiPVPMinimo.Location = New System.Drawing.Point(120, 128)
        Me.fwiPVPMinimo.Name = "fwiPVPMinimo"
        Me.fwiPVPMinimo.Size = New System.Drawing.Size(78, 21)
        Me.fwiPVPMinimo.TabIndex = 58
        '
        'lblfwiPVPMinimo
        '
        Me.lblfwiPVPMinimo.Location = New System.Drawing.Point(8, 128)
        Me.lblfwiPVPMinimo.Name = "lblfwiPVPMinimo"
        Me.lblfwiPVPMinimo.Size = New System.Drawing.Size(73, 13)
        Me.lblfwiPVPMinimo.TabIndex = 67
        Me.lblfwiPVPMinimo.Tag = "IdRec=6118;"
        Me.lblfwiPVPMinimo.Text = "PVP Mímino"
        '
        'lblfwiPrecioStdB
        '
        Me.lblfwiPrecioStdB.Location = New System.Drawing.Point(8, 64)
        Me.lblfwiPrecioStdB.Name = "lblfwiPrecioStdB"
        Me.lblfwiPrecioStdB.Size = New System.Drawing.Size(108, 13)
        Me.lblfwiPrecioStdB.TabIndex = 64
        Me.lblfwiPrecioStdB.Tag = "IdRec=5482;"
        Me.lblfwiPrecioStdB.Text = "Precio Estandar B"
        '
        'fwiPrecioStdB
        '
        Me.fwiPrecioStdB.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPrecioStdB.Enabled = False
        Me.fwiPrecioStdB.Location = New System.Drawing.Point(120, 64)
        Me.fwiPrecioStdB.Name = "fwiPrecioStdB"
        Me.fwiPrecioStdB.Size = New System.Drawing.Size(78, 21)
        Me.fwiPrecioStdB.TabIndex = 61
        '
        'lblfwFechaStd
        '
        Me.lblfwFechaStd.Location = New System.Drawing.Point(8, 160)
        Me.lblfwFechaStd.Name = "lblfwFechaStd"
        Me.lblfwFechaStd.Size = New System.Drawing.Size(106, 13)
        Me.lblfwFechaStd.TabIndex = 63
        Me.lblfwFechaStd.Tag = "IdRec=4576;"
        Me.lblfwFechaStd.Text = "Fecha Precio Std."
        '
        'fwFechaStd
        '
        Me.fwFechaStd.DisabledBackColor = System.Drawing.Color.White
        Me.fwFechaStd.Enabled = False
        Me.fwFechaStd.Location = New System.Drawing.Point(120, 160)
        Me.fwFechaStd.Name = "fwFechaStd"
        Me.fwFechaStd.Size = New System.Drawing.Size(78, 21)
        Me.fwFechaStd.TabIndex = 62
        '
        'uiPanel20
        '
        Me.uiPanel20.Location = New System.Drawing.Point(212, 23)
        Me.uiPanel20.Name = "uiPanel20"
        Me.uiPanel20.Size = New System.Drawing.Size(322, 214)
        Me.uiPanel20.TabIndex = 4
        Me.uiPanel20.Text = "Coste Estándar"
        '
        'uiPanel10
        '
        Me.uiPanel10.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel10.InnerContainer = Me.uiPanel10Container
        Me.uiPanel10.Location = New System.Drawing.Point(0, 22)
        Me.uiPanel10.Name = "uiPanel10"
        Me.uiPanel10.Size = New System.Drawing.Size(322, 40)
        Me.uiPanel10.TabIndex = 4
        Me.uiPanel10.Text = "Panel 10"
        '
        'uiPanel10Container
        '
        Me.uiPanel10Container.Controls.Add(Me.Panel3)
        Me.uiPanel10Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel10Container.Name = "uiPanel10Container"
        Me.uiPanel10Container.Size = New System.Drawing.Size(320, 38)
        Me.uiPanel10Container.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.FwiFechaUltimo)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.FwiFechaEstandar)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(320, 38)
        Me.Panel3.TabIndex = 0
        '
        'FwiFechaUltimo
        '
        Me.FwiFechaUltimo.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaUltimo.Enabled = False
        Me.FwiFechaUltimo.Location = New System.Drawing.Point(216, 8)
        Me.FwiFechaUltimo.Name = "FwiFechaUltimo"
        Me.FwiFechaUltimo.Size = New System.Drawing.Size(78, 21)
        Me.FwiFechaUltimo.TabIndex = 33
        Me.FwiFechaUltimo.Text = "Fecha"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(168, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 32
        Me.Label7.Tag = "IdRec=7455;"
        Me.Label7.Text = "Ultimo"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 30
        Me.Label5.Tag = "IdRec=7454;"
        Me.Label5.Text = "Estándar"
        '
        'FwiFechaEstandar
        '
        Me.FwiFechaEstandar.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaEstandar.Enabled = False
        Me.FwiFechaEstandar.Location = New System.Drawing.Point(72, 8)
        Me.FwiFechaEstandar.Name = "FwiFechaEstandar"
        Me.FwiFechaEstandar.Size = New System.Drawing.Size(78, 21)
        Me.FwiFechaEstandar.TabIndex = 31
        Me.FwiFechaEstandar.Text = "Fecha"
        '
        'uiPanel21
        '
        Me.uiPanel21.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel21.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles
        Me.uiPanel21.Location = New System.Drawing.Point(0, 66)
        Me.uiPanel21.Name = "uiPanel21"
        Me.uiPanel21.Size = New System.Drawing.Size(322, 148)
        Me.uiPanel21.TabIndex = 4
        Me.uiPanel21.Text = "Panel 21"
        '
        'uiPanel22
        '
        Me.uiPanel22.InnerContainer = Me.uiPanel22Container
        Me.uiPanel22.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel22.Name = "uiPanel22"
        Me.uiPanel22.Size = New System.Drawing.Size(78, 148)
        Me.uiPanel22.TabIndex = 4
        Me.uiPanel22.Text = "Primer Nivel"
        '
        'uiPanel22Container
        '
        Me.uiPanel22Container.Controls.Add(Me.Panel5)
        Me.uiPanel22Container.Location = New System.Drawing.Point(1, 23)
        Me.uiPanel22Container.Name = "uiPanel22Container"
        Me.uiPanel22Container.Size = New System.Drawing.Size(76, 124)
        Me.uiPanel22Container.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.FwiCosteMatStdA)
        Me.Panel5.Controls.Add(Me.FwiCosteOpeStdA)
        Me.Panel5.Controls.Add(Me.FwiCosteStdA)
        Me.Panel5.Controls.Add(Me.FwiCosteExtStdA)
        Me.Panel5.Controls.Add(Me.FwiCosteVarStdA)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(76, 124)
        Me.Panel5.TabIndex = 0
        '
        'FwiCosteMatStdA
        '
        Me.FwiCosteMatStdA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCosteMatStdA.Enabled = False
        Me.FwiCosteMatStdA.Location = New System.Drawing.Point(6, 4)
        Me.FwiCosteMatStdA.Name = "FwiCosteMatStdA"
        Me.FwiCosteMatStdA.Size = New System.Drawing.Size(60, 21)
        Me.FwiCosteMatStdA.TabIndex = 46
        '
        'FwiCosteOpeStdA
        '
        Me.FwiCosteOpeStdA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCosteOpeStdA.Enabled = False
        Me.FwiCosteOpeStdA.Location = New System.Drawing.Point(6, 28)
        Me.FwiCosteOpeStdA.Name = "FwiCosteOpeStdA"
        Me.FwiCosteOpeStdA.Size = New System.Drawing.Size(60, 21)
        Me.FwiCosteOpeStdA.TabIndex = 47
        '
        'FwiCosteStdA
        '
        Me.FwiCosteStdA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCosteStdA.Enabled = False
        Me.FwiCosteStdA.Location = New System.Drawing.Point(6, 100)
        Me.FwiCosteStdA.Name = "FwiCosteStdA"
        Me.FwiCosteStdA.Size = New System.Drawing.Size(60, 21)
        Me.FwiCosteStdA.TabIndex = 45
        '
        'FwiCosteExtStdA
        '
        Me.FwiCosteExtStdA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCosteExtStdA.Enabled = False
        Me.FwiCosteExtStdA.Location = New System.Drawing.Point(6, 52)
        Me.FwiCosteExtStdA.Name = "FwiCosteExtStdA"
        Me.FwiCosteExtStdA.Size = New System.Drawing.Size(60, 21)
        Me.FwiCosteExtStdA.TabIndex = 48
        '
        'FwiCosteVarStdA
        '
        Me.FwiCosteVarStdA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCosteVarStdA.Enabled = False
        Me.FwiCosteVarStdA.Location = New System.Drawing.Point(6, 76)
        Me.FwiCosteVarStdA.Name = "FwiCosteVarStdA"
        Me.FwiCosteVarStdA.Size = New System.Drawing.Size(60, 21)
        Me.FwiCosteVarStdA.TabIndex = 49
        '
        'uiPanel23
        '
        Me.uiPanel23.InnerContainer = Me.uiPanel23Container
        Me.uiPanel23.Location = New System.Drawing.Point(82, 0)
        Me.uiPanel23.Name = "uiPanel23"
        Me.uiPanel23.Size = New System.Drawing.Size(78, 148)
        Me.uiPanel23.TabIndex = 4
        Me.uiPanel23.Text = "Acumulado"
        '
        'uiPanel23Container
        '
        Me.uiPanel23Container.Controls.Add(Me.Panel6)
        Me.uiPanel23Container.Location = New System.Drawing.Point(1, 23)
        Me.uiPanel23Container.Name = "uiPanel23Container"
        Me.uiPanel23Container.Size = New System.Drawing.Size(76, 124)
        Me.uiPanel23Container.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.FwiCosteAcuMatStdA)
        Me.Panel6.Controls.Add(Me.FwiCosteAcuOpeStdA)
        Me.Panel6.Controls.Add(Me.FwiCosteAcuExtStdA)
        Me.Panel6.Controls.Add(Me.FwiCosteAcuVarStdA)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(76, 124)
        Me.Panel6.TabIndex = 0
        '
        'FwiCosteAcuMatStdA
        '
        Me.FwiCosteAcuMatStdA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCosteAcuMatStdA.Enabled = False
        Me.FwiCosteAcuMatStdA.Location = New System.Drawing.Point(6, 4)
        Me.FwiCosteAcuMatStdA.Name = "FwiCosteAcuMatStdA"
        Me.FwiCosteAcuMatStdA.Size = New System.Drawing.Size(60, 21)
        Me.FwiCosteAcuMatStdA.TabIndex = 46
        '
        'FwiCosteAcuOpeStdA
        '
        Me.FwiCosteAcuOpeStdA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCosteAcuOpeStdA.Enabled = False
        Me.FwiCosteAcuOpeStdA.Location = New System.Drawing.Point(6, 28)
        Me.FwiCosteAcuOpeStdA.Name = "FwiCosteAcuOpeStdA"
        Me.FwiCosteAcuOpeStdA.Size = New System.Drawing.Size(60, 21)
        Me.FwiCosteAcuOpeStdA.TabIndex = 47
        '
        'FwiCosteAcuExtStdA
        '
        Me.FwiCosteAcuExtStdA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCosteAcuExtStdA.Enabled = False
        Me.FwiCosteAcuExtStdA.Location = New System.Drawing.Point(6, 52)
        Me.FwiCosteAcuExtStdA.Name = "FwiCosteAcuExtStdA"
        Me.FwiCosteAcuExtStdA.Size = New System.Drawing.Size(60, 21)
        Me.FwiCosteAcuExtStdA.TabIndex = 48
        '
        'FwiCosteAcuVarStdA
        '
        Me.FwiCosteAcuVarStdA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCosteAcuVarStdA.Enabled = False
        Me.FwiCosteAcuVarStdA.Location = New System.Drawing.Point(6, 76)
        Me.FwiCosteAcuVarStdA.Name = "FwiCosteAcuVarStdA"
        Me.FwiCosteAcuVarStdA.Size = New System.Drawing.Size(60, 21)
        Me.FwiCosteAcuVarStdA.TabIndex = 49
        '
        'uiPanel24
        '
        Me.uiPanel24.InnerContainer = Me.uiPanel24Container
        Me.uiPanel24.Location = New System.Drawing.Point(164, 0)
        Me.uiPanel24.Name = "uiPanel24"
        Me.uiPanel24.Size = New System.Drawing.Size(77, 148)
        Me.uiPanel24.TabIndex = 4
        Me.uiPanel24.Text = "Primer Nivel"
        '
        'uiPanel24Container
        '
        Me.uiPanel24Container.Controls.Add(Me.Panel7)
        Me.uiPanel24Container.Location = New System.Drawing.Point(1, 23)
        Me.uiPanel24Container.Name = "uiPanel24Container"
        Me.uiPanel24Container.Size = New System.Drawing.Size(75, 124)
        Me.uiPanel24Container.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.FwiCosteVarUltA)
        Me.Panel7.Controls.Add(Me.FwiCosteOpeUltA)
        Me.Panel7.Controls.Add(Me.FwiCosteMatUltA)
        Me.Panel7.Controls.Add(Me.FwiCosteUltimoA)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(75, 124)
        Me.Panel7.TabIndex = 0
        '
        'FwiCosteVarUltA
        '
        Me.FwiCosteVarUltA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCosteVarUltA.Enabled = False
        Me.FwiCosteVarUltA.Location = New System.Drawing.Point(6, 52)
        Me.FwiCosteVarUltA.Name = "FwiCosteVarUltA"
        Me.FwiCosteVarUltA.Size = New System.Drawing.Size(60, 21)
        Me.FwiCosteVarUltA.TabIndex = 53
        '
        'FwiCosteOpeUltA
        '
        Me.FwiCosteOpeUltA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCosteOpeUltA.Enabled = False
        Me.FwiCosteOpeUltA.Location = New System.Drawing.Point(6, 28)
        Me.FwiCosteOpeUltA.Name = "FwiCosteOpeUltA"
        Me.FwiCosteOpeUltA.Size = New System.Drawing.Size(60, 21)
        Me.FwiCosteOpeUltA.TabIndex = 54
        '
        'FwiCosteMatUltA
        '
        Me.FwiCosteMatUltA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCosteMatUltA.Enabled = False
        Me.FwiCosteMatUltA.Location = New System.Drawing.Point(6, 4)
        Me.FwiCosteMatUltA.Name = "FwiCosteMatUltA"
        Me.FwiCosteMatUltA.Size = New System.Drawing.Size(60, 21)
        Me.FwiCosteMatUltA.TabIndex = 55
        '
        'FwiCosteUltimoA
        '
        Me.FwiCosteUltimoA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCosteUltimoA.Enabled = False
        Me.FwiCosteUltimoA.Location = New System.Drawing.Point(6, 76)
        Me.FwiCosteUltimoA.Name = "FwiCosteUltimoA"
        Me.FwiCosteUltimoA.Size = New System.Drawing.Size(60, 21)
        Me.FwiCosteUltimoA.TabIndex = 56
        '
        'uiPanel25
        '
        Me.uiPanel25.InnerContainer = Me.uiPanel25Container
        Me.uiPanel25.Location = New System.Drawing.Point(245, 0)
        Me.uiPanel25.Name = "uiPanel25"
        Me.uiPanel25.Size = New System.Drawing.Size(77, 148)
        Me.uiPanel25.TabIndex = 4
        Me.uiPanel25.Text = "Acumulado"
        '
        'uiPanel25Container
        '
        Me.uiPanel25Container.Controls.Add(Me.Panel8)
        Me.uiPanel25Container.Location = New System.Drawing.Point(1, 23)
        Me.uiPanel25Container.Name = "uiPanel25Container"
        Me.uiPanel25Container.Size = New System.Drawing.Size(75, 124)
        Me.uiPanel25Container.TabIndex = 0
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.FwiCosteAcuMatUltA)
        Me.Panel8.Controls.Add(Me.FwiCosteAcuOpeUltA)
        Me.Panel8.Controls.Add(Me.FwiCosteAcuExtUltA)
        Me.Panel8.Controls.Add(Me.FwiCosteAcuVarUltA)
        Me.Panel8.Controls.Add(Me.FwiCosteExtUltA)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(75, 124)
        Me.Panel8.TabIndex = 0
        '
        'FwiCosteAcuMatUltA
        '
        Me.FwiCosteAcuMatUltA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCosteAcuMatUltA.Enabled = False
        Me.FwiCosteAcuMatUltA.Location = New System.Drawing.Point(5, 4)
        Me.FwiCosteAcuMatUltA.Name = "FwiCosteAcuMatUltA"
        Me.FwiCosteAcuMatUltA.Size = New System.Drawing.Size(60, 21)
        Me.FwiCosteAcuMatUltA.TabIndex = 50
        '
        'FwiCosteAcuOpeUltA
        '
        Me.FwiCosteAcuOpeUltA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCosteAcuOpeUltA.Enabled = False
        Me.FwiCosteAcuOpeUltA.Location = New System.Drawing.Point(5, 28)
        Me.FwiCosteAcuOpeUltA.Name = "FwiCosteAcuOpeUltA"
        Me.FwiCosteAcuOpeUltA.Size = New System.Drawing.Size(60, 21)
        Me.FwiCosteAcuOpeUltA.TabIndex = 51
        '
        'FwiCosteAcuExtUltA
        '
        Me.FwiCosteAcuExtUltA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCosteAcuExtUltA.Enabled = False
        Me.FwiCosteAcuExtUltA.Location = New System.Drawing.Point(5, 52)
        Me.FwiCosteAcuExtUltA.Name = "FwiCosteAcuExtUltA"
        Me.FwiCosteAcuExtUltA.Size = New System.Drawing.Size(60, 21)
        Me.FwiCosteAcuExtUltA.TabIndex = 52
        '
        'FwiCosteAcuVarUltA
        '
        Me.FwiCosteAcuVarUltA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCosteAcuVarUltA.Enabled = False
        Me.FwiCosteAcuVarUltA.Location = New System.Drawing.Point(5, 76)
        Me.FwiCosteAcuVarUltA.Name = "FwiCosteAcuVarUltA"
        Me.FwiCosteAcuVarUltA.Size = New System.Drawing.Size(60, 21)
        Me.FwiCosteAcuVarUltA.TabIndex = 53
        '
        'FwiCosteExtUltA
        '
        Me.FwiCosteExtUltA.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCosteExtUltA.Enabled = False
        Me.FwiCosteExtUltA.Location = New System.Drawing.Point(5, 100)
        Me.FwiCosteExtUltA.Name = "FwiCosteExtUltA"
        Me.FwiCosteExtUltA.Size = New System.Drawing.Size(60, 21)
        Me.FwiCosteExtUltA.TabIndex = 54
        '
        'uiPanel11
        '
        Me.uiPanel11.InnerContainer = Me.uiPanel11Container
        Me.uiPanel11.Location = New System.Drawing.Point(538, 23)
        Me.uiPanel11.Name = "uiPanel11"
        Me.uiPanel11.Size = New System.Drawing.Size(176, 214)
        Me.uiPanel11.TabIndex = 4
        Me.uiPanel11.Text = "Última Compra"
        '
        'uiPanel11Container
        '
        Me.uiPanel11Container.Controls.Add(Me.Panel4)
        Me.uiPanel11Container.Location = New System.Drawing.Point(1, 23)
        Me.uiPanel11Container.Name = "uiPanel11Container"
        Me.uiPanel11Container.Size = New System.Drawing.Size(174, 190)
        Me.uiPanel11Container.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.FwFecha)
        Me.Panel4.Controls.Add(Me.lblfwiProvUltCompra)
        Me.Panel4.Controls.Add(Me.fwiProvUltCompra)
        Me.Panel4.Controls.Add(Me.FwInput1)
        Me.Panel4.Controls.Add(Me.fwiPrecUltCompra)
        Me.Panel4.Controls.Add(Me.lblFwInput1)
        Me.Panel4.Controls.Add(Me.lblfwiPrecUltCompra)
        Me.Panel4.Controls.Add(Me.lblFwFecha)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(174, 190)
        Me.Panel4.TabIndex = 0
        '
        'FwFecha
        '
        Me.FwFecha.DisabledBackColor = System.Drawing.Color.White
        Me.FwFecha.Enabled = False
        Me.FwFecha.Location = New System.Drawing.Point(80, 133)
        Me.FwFecha.Name = "FwFecha"
        Me.FwFecha.Size = New System.Drawing.Size(78, 21)
        Me.FwFecha.TabIndex = 63
        '
        'lblfwiProvUltCompra
        '
        Me.lblfwiProvUltCompra.Location = New System.Drawing.Point(8, 37)
        Me.lblfwiProvUltCompra.Name = "lblfwiProvUltCompra"
        Me.lblfwiProvUltCompra.Size = New System.Drawing.Size(66, 13)
        Me.lblfwiProvUltCompra.TabIndex = 69
        Me.lblfwiProvUltCompra.Tag = "IdRec=4352;"
        Me.lblfwiProvUltCompra.Text = "Proveedor"
        '
        'fwiProvUltCompra
        '
        Me.fwiProvUltCompra.DisabledBackColor = System.Drawing.Color.White
        Me.fwiProvUltCompra.Enabled = False
        Me.fwiProvUltCompra.Location = New System.Drawing.Point(80, 37)
        Me.fwiProvUltCompra.Name = "fwiProvUltCompra"
        Me.fwiProvUltCompra.Size = New System.Drawing.Size(78, 21)
        Me.fwiProvUltCompra.TabIndex = 62
        '
        'FwInput1
        '
        Me.FwInput1.DisabledBackColor = System.Drawing.Color.White
        Me.FwInput1.Location = New System.Drawing.Point(80, 69)
        Me.FwInput1.Name = "FwInput1"
        Me.FwInput1.Size = New System.Drawing.Size(78, 21)
        Me.FwInput1.TabIndex = 65
        '
        'fwiPrecUltCompra
        '
        Me.fwiPrecUltCompra.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPrecUltCompra.Enabled = False
        Me.fwiPrecUltCompra.Location = New System.Drawing.Point(80, 101)
        Me.fwiPrecUltCompra.Name = "fwiPrecUltCompra"
        Me.fwiPrecUltCompra.Size = New System.Drawing.Size(78, 21)
        Me.fwiPrecUltCompra.TabIndex = 64
        '
        'lblFwInput1
        '
        Me.lblFwInput1.Location = New System.Drawing.Point(8, 69)
        Me.lblFwInput1.Name = "lblFwInput1"
        Me.lblFwInput1.Size = New System.Drawing.Size(35, 13)
        Me.lblFwInput1.TabIndex = 66
        Me.lblFwInput1.Tag = "IdRec=8863;"
        Me.lblFwInput1.Text = "Desc"
        '
        'lblfwiPrecUltCompra
        '
        Me.lblfwiPrecUltCompra.Location = New System.Drawing.Point(8, 101)
        Me.lblfwiPrecUltCompra.Name = "lblfwiPrecUltCompra"
        Me.lblfwiPrecUltCompra.Size = New System.Drawing.Size(42, 13)
        Me.lblfwiPrecUltCompra.TabIndex = 67
        Me.lblfwiPrecUltCompra.Tag = "IdRec=4385;"
        Me.lblfwiPrecUltCompra.Text = "Precio"
        '
        'lblFwFecha
        '
        Me.lblFwFecha.Location = New System.Drawing.Point(8, 133)
        Me.lblFwFecha.Name = "lblFwFecha"
        Me.lblFwFecha.Size = New System.Drawing.Size(40, 13)
        Me.lblFwFecha.TabIndex = 68
        Me.lblFwFecha.Tag = "IdRec=4638;"
        Me.lblFwFecha.Text = "Fecha"
        '
        'uiPanel12
        '
        Me.uiPanel12.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel12.Name = "uiPanel12"
        Me.uiPanel12.Size = New System.Drawing.Size(714, 237)
        Me.uiPanel12.TabIndex = 4
        Me.uiPanel12.Text = "Artículos Tarifa"
        '
        'uiPanel13
        '
        Me.uiPanel13.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel13.InnerContainer = Me.uiPanel13Container
        Me.uiPanel13.Location = New System.Drawing.Point(0, 23)
        Me.uiPanel13.Name = "uiPanel13"
        Me.uiPanel13.Size = New System.Drawing.Size(714, 105)
        Me.uiPanel13.TabIndex = 4
        Me.uiPanel13.Text = "Panel 13"
        '
        'uiPanel13Container
        '
        Me.uiPanel13Container.Controls.Add(Me.jngTarifa)
        Me.uiPanel13Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel13Container.Name = "uiPanel13Container"
        Me.uiPanel13Container.Size = New System.Drawing.Size(712, 103)
        Me.uiPanel13Container.TabIndex = 0
        '
        'jngTarifa
        '
        Me.jngTarifa.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngTarifa.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        jngTarifa_DesignTimeLayout.LayoutString = resources.GetString("jngTarifa_DesignTimeLayout.LayoutString")
        Me.jngTarifa.DesignTimeLayout = jngTarifa_DesignTimeLayout
        Me.jngTarifa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngTarifa.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngTarifa.EntityName = "Tarifa"
        Me.jngTarifa.Location = New System.Drawing.Point(0, 0)
        Me.jngTarifa.Name = "jngTarifa"
        Me.jngTarifa.RequeryManually = True
        Me.jngTarifa.PrimaryDataFields = Nothing
        Me.jngTarifa.SecondaryDataFields = "IDTarifa"
        Me.jngTarifa.Size = New System.Drawing.Size(712, 103)
        Me.jngTarifa.TabIndex = 13
        Me.jngTarifa.Tag = "IdRec=4690:4691:4398:4400:;"
        Me.jngTarifa.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngTarifa.ViewName = "frmMntoTarifa"
        '
        'uiPanel14
        '
        Me.uiPanel14.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel14.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles
        Me.uiPanel14.Location = New System.Drawing.Point(0, 132)
        Me.uiPanel14.Name = "uiPanel14"
        Me.uiPanel14.Size = New System.Drawing.Size(714, 105)
        Me.uiPanel14.TabIndex = 4
        Me.uiPanel14.Text = "Panel 14"
        '
        'uiPanel15
        '
        Me.uiPanel15.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel15.InnerContainer = Me.uiPanel15Container
        Me.uiPanel15.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel15.Name = "uiPanel15"
        Me.uiPanel15.Size = New System.Drawing.Size(355, 105)
        Me.uiPanel15.TabIndex = 4
        Me.uiPanel15.Text = "Panel 15"
        '
        'uiPanel15Container
        '
        Me.uiPanel15Container.Controls.Add(Me.Panel9)
        Me.uiPanel15Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel15Container.Name = "uiPanel15Container"
        Me.uiPanel15Container.Size = New System.Drawing.Size(353, 103)
        Me.uiPanel15Container.TabIndex = 0
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Label9)
        Me.Panel9.Controls.Add(Me.Label8)
        Me.Panel9.Controls.Add(Me.Label6)
        Me.Panel9.Controls.Add(Me.Label4)
        Me.Panel9.Controls.Add(Me.Label3)
        Me.Panel9.Controls.Add(Me.Label2)
        Me.Panel9.Controls.Add(Me.Label1)
        Me.Panel9.Controls.Add(Me.Label11)
        Me.Panel9.Controls.Add(Me.lblDto3)
        Me.Panel9.Controls.Add(Me.lblDto2)
        Me.Panel9.Controls.Add(Me.lblDto1)
        Me.Panel9.Controls.Add(Me.lblPVP)
        Me.Panel9.Controls.Add(Me.lblPrecio)
        Me.Panel9.Controls.Add(Me.lblUd)
        Me.Panel9.Controls.Add(Me.lblDesc)
        Me.Panel9.Controls.Add(Me.lblRef)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(353, 103)
        Me.Panel9.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(240, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 13)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Dto.3:"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(240, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Dto.2:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(240, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Dto.1:"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(240, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "PVP:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Precio:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Ud. Valoración:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Desc. Ref.: "
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(16, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 13)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Ref. Cliente: "
        '
        'lblDto3
        '
        Me.lblDto3.Location = New System.Drawing.Point(296, 80)
        Me.lblDto3.Name = "lblDto3"
        Me.lblDto3.Size = New System.Drawing.Size(14, 13)
        Me.lblDto3.TabIndex = 15
        Me.lblDto3.Text = "0"
        '
        'lblDto2
        '
        Me.lblDto2.Location = New System.Drawing.Point(296, 56)
        Me.lblDto2.Name = "lblDto2"
        Me.lblDto2.Size = New System.Drawing.Size(14, 13)
        Me.lblDto2.TabIndex = 14
        Me.lblDto2.Text = "0"
        '
        'lblDto1
        '
        Me.lblDto1.Location = New System.Drawing.Point(296, 32)
        Me.lblDto1.Name = "lblDto1"
        Me.lblDto1.Size = New System.Drawing.Size(14, 13)
        Me.lblDto1.TabIndex = 13
        Me.lblDto1.Text = "0"
        '
        'lblPVP
        '
        Me.lblPVP.Location = New System.Drawing.Point(296, 8)
        Me.lblPVP.Name = "lblPVP"
        Me.lblPVP.Size = New System.Drawing.Size(14, 13)
        Me.lblPVP.TabIndex = 12
        Me.lblPVP.Text = "0"
        '
        'lblPrecio
        '
        Me.lblPrecio.Location = New System.Drawing.Point(112, 80)
        Me.lblPrecio.Name = "lblPrecio"
        Me.lblPrecio.Size = New System.Drawing.Size(14, 13)
        Me.lblPrecio.TabIndex = 11
        Me.lblPrecio.Text = "0"
        '
        'lblUd
        '
        Me.lblUd.Location = New System.Drawing.Point(112, 56)
        Me.lblUd.Name = "lblUd"
        Me.lblUd.Size = New System.Drawing.Size(14, 13)
        Me.lblUd.TabIndex = 10
        Me.lblUd.Text = "0"
        '
        'lblDesc
        '
        Me.lblDesc.Location = New System.Drawing.Point(112, 32)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(0, 13)
        Me.lblDesc.TabIndex = 9
        '
        'lblRef
        '
        Me.lblRef.Location = New System.Drawing.Point(112, 8)
        Me.lblRef.Name = "lblRef"
        Me.lblRef.Size = New System.Drawing.Size(0, 13)
        Me.lblRef.TabIndex = 8
        '
        'uiPanel16
        '
        Me.uiPanel16.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel16.InnerContainer = Me.uiPanel16Container
        Me.uiPanel16.Location = New System.Drawing.Point(359, 0)
        Me.uiPanel16.Name = "uiPanel16"
        Me.uiPanel16.Size = New System.Drawing.Size(355, 105)
        Me.uiPanel16.TabIndex = 4
        Me.uiPanel16.Text = "Panel 16"
        '
        'uiPanel16Container
        '
        Me.uiPanel16Container.Controls.Add(Me.jngTarifaArticuloLinea)
        Me.uiPanel16Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel16Container.Name = "uiPanel16Container"
        Me.uiPanel16Container.Size = New System.Drawing.Size(353, 103)
        Me.uiPanel16Container.TabIndex = 0
        '
        'jngTarifaArticuloLinea
        '
        Me.jngTarifaArticuloLinea.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngTarifaArticuloLinea.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        jngTarifaArticuloLinea_DesignTimeLayout.LayoutString = resources.GetString("jngTarifaArticuloLinea_DesignTimeLayout.LayoutString")
        Me.jngTarifaArticuloLinea.DesignTimeLayout = jngTarifaArticuloLinea_DesignTimeLayout
        Me.jngTarifaArticuloLinea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngTarifaArticuloLinea.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngTarifaArticuloLinea.EntityName = "TarifaArticuloLinea"
        Me.jngTarifaArticuloLinea.Location = New System.Drawing.Point(0, 0)
        Me.jngTarifaArticuloLinea.Name = "jngTarifaArticuloLinea"
        Me.jngTarifaArticuloLinea.PrimaryDataFields = Nothing
        Me.jngTarifaArticuloLinea.RequeryManually = True
        Me.jngTarifaArticuloLinea.SecondaryDataFields = "IDTarifa"
        Me.jngTarifaArticuloLinea.Size = New System.Drawing.Size(353, 103)
        Me.jngTarifaArticuloLinea.TabIndex = 12
        Me.jngTarifaArticuloLinea.Tag = "IdRec=4688:4385:5946:4386:4387:4388:0:0:;"
        Me.jngTarifaArticuloLinea.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngTarifaArticuloLinea.ViewName = "tbtarifaarticulolinea"
        '
        'uiPanel17
        '
        Me.uiPanel17.InnerContainer = Me.uiPanel17Container
        Me.uiPanel17.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel17.Name = "uiPanel17"
        Me.uiPanel17.Size = New System.Drawing.Size(714, 237)
        Me.uiPanel17.TabIndex = 4
        Me.uiPanel17.Text = "Tarifas asociadas al cliente"
        '
        'uiPanel17Container
        '
        Me.uiPanel17Container.Controls.Add(Me.jngTarifaCliente)
        Me.uiPanel17Container.Location = New System.Drawing.Point(1, 24)
        Me.uiPanel17Container.Name = "uiPanel17Container"
        Me.uiPanel17Container.Size = New System.Drawing.Size(712, 213)
        Me.uiPanel17Container.TabIndex = 0
        '
        'jngTarifaCliente
        '
        Me.jngTarifaCliente.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngTarifaCliente.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        jngTarifaCliente_DesignTimeLayout.LayoutString = resources.GetString("jngTarifaCliente_DesignTimeLayout.LayoutString")
        Me.jngTarifaCliente.DesignTimeLayout = jngTarifaCliente_DesignTimeLayout
        Me.jngTarifaCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngTarifaCliente.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngTarifaCliente.EntityName = "ClienteTarifa"
        Me.jngTarifaCliente.Location = New System.Drawing.Point(0, 0)
        Me.jngTarifaCliente.Name = "jngTarifaCliente"
        Me.jngTarifaCliente.PrimaryDataFields = Nothing
        Me.jngTarifaCliente.RequeryManually = True
        Me.jngTarifaCliente.SecondaryDataFields = "IDCliente"
        Me.jngTarifaCliente.Size = New System.Drawing.Size(712, 213)
        Me.jngTarifaCliente.TabIndex = 14
        Me.jngTarifaCliente.Tag = "IdRec=4689:4690:8348:4365:9039:9039:;"
        Me.jngTarifaCliente.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngTarifaCliente.ViewName = "vfrmMntoClienteTarifa"
        '
        'uiPanel18
        '
        Me.uiPanel18.InnerContainer = Me.uiPanel18Container
        Me.uiPanel18.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel18.Name = "uiPanel18"
        Me.uiPanel18.Size = New System.Drawing.Size(714, 237)
        Me.uiPanel18.TabIndex = 4
        Me.uiPanel18.Text = "Descuentos"
        '
        'uiPanel18Container
        '
        Me.uiPanel18Container.Controls.Add(Me.jngFamilia)
        Me.uiPanel18Container.Location = New System.Drawing.Point(1, 24)
        Me.uiPanel18Container.Name = "uiPanel18Container"
        Me.uiPanel18Container.Size = New System.Drawing.Size(712, 213)
        Me.uiPanel18Container.TabIndex = 0
        '
        'jngFamilia
        '
        Me.jngFamilia.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngFamilia.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        jngFamilia_DesignTimeLayout.LayoutString = resources.GetString("jngFamilia_DesignTimeLayout.LayoutString")
        Me.jngFamilia.DesignTimeLayout = jngFamilia_DesignTimeLayout
        Me.jngFamilia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngFamilia.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngFamilia.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngFamilia.EntityName = "ClienteDescuentoFamilia"
        Me.jngFamilia.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jngFamilia.Location = New System.Drawing.Point(0, 0)
        Me.jngFamilia.Name = "jngFamilia"
        Me.jngFamilia.PrimaryDataFields = Nothing
        Me.jngFamilia.RequeryManually = True
        Me.jngFamilia.SecondaryDataFields = "IDCliente"
        Me.jngFamilia.Size = New System.Drawing.Size(712, 213)
        Me.jngFamilia.TabIndex = 15
        Me.jngFamilia.Tag = "IdRec=8349:8307:4456:4990:4454:9296:4386:4387:4388:9039:9039:;"
        Me.jngFamilia.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngFamilia.ViewName = "VMntoClienteFamiliaDescuento"
        '
        'uiPanel19
        '
        Me.uiPanel19.InnerContainer = Me.uiPanel19Container
        Me.uiPanel19.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel19.Name = "uiPanel19"
        Me.uiPanel19.Size = New System.Drawing.Size(714, 237)
        Me.uiPanel19.TabIndex = 4
        Me.uiPanel19.Text = "Promociones"
        '
        'uiPanel19Container
        '
        Me.uiPanel19Container.Controls.Add(Me.jngPromociones)
        Me.uiPanel19Container.Location = New System.Drawing.Point(1, 24)
        Me.uiPanel19Container.Name = "uiPanel19Container"
        Me.uiPanel19Container.Size = New System.Drawing.Size(712, 213)
        Me.uiPanel19Container.TabIndex = 0
        '
        'jngPromociones
        '
        Me.jngPromociones.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngPromociones.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        jngPromociones_DesignTimeLayout.LayoutString = resources.GetString("jngPromociones_DesignTimeLayout.LayoutString")
        Me.jngPromociones.DesignTimeLayout = jngPromociones_DesignTimeLayout
        Me.jngPromociones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngPromociones.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngPromociones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngPromociones.EntityName = "ClientePromocion"
        Me.jngPromociones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jngPromociones.Location = New System.Drawing.Point(0, 0)
        Me.jngPromociones.Name = "jngPromociones"
        Me.jngPromociones.PrimaryDataFields = Nothing
        Me.jngPromociones.RequeryManually = True
        Me.jngPromociones.SecondaryDataFields = "IDCliente"
        Me.jngPromociones.Size = New System.Drawing.Size(712, 213)
        Me.jngPromociones.TabIndex = 26
        Me.jngPromociones.Tag = "IdRec=8307:6497:6498:4689:;"
        Me.jngPromociones.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngPromociones.ViewName = "vFrmMntoClientePromocion"
        '
        'UsrTabCon
        '
        Me.Controls.Add(Me.uiPanel0)
        Me.Name = "UsrTabCon"
        Me.Size = New System.Drawing.Size(720, 472)
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel0.ResumeLayout(False)
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel1.ResumeLayout(False)
        Me.uiPanel1Container.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.uiPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel2.ResumeLayout(False)
        Me.uiPanel2Container.ResumeLayout(False)
        CType(Me.jsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel3.ResumeLayout(False)
        CType(Me.uiPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel4.ResumeLayout(False)
        CType(Me.uiPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel5.ResumeLayout(False)
        Me.uiPanel5Container.ResumeLayout(False)
        CType(Me.jngArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel6.ResumeLayout(False)
        Me.uiPanel6Container.ResumeLayout(False)
        CType(Me.jngArtLinea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel7.ResumeLayout(False)
        Me.uiPanel7Container.ResumeLayout(False)
        CType(Me.jngOfertas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel8.ResumeLayout(False)
        CType(Me.uiPanel9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel9.ResumeLayout(False)
        Me.uiPanel9Container.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.uiPanel20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel20.ResumeLayout(False)
        CType(Me.uiPanel10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel10.ResumeLayout(False)
        Me.uiPanel10Container.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.uiPanel21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel21.ResumeLayout(False)
        CType(Me.uiPanel22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel22.ResumeLayout(False)
        Me.uiPanel22Container.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.uiPanel23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel23.ResumeLayout(False)
        Me.uiPanel23Container.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.uiPanel24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel24.ResumeLayout(False)
        Me.uiPanel24Container.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.uiPanel25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel25.ResumeLayout(False)
        Me.uiPanel25Container.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.uiPanel11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel11.ResumeLayout(False)
        Me.uiPanel11Container.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.uiPanel12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel12.ResumeLayout(False)
        CType(Me.uiPanel13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel13.ResumeLayout(False)
        Me.uiPanel13Container.ResumeLayout(False)
        CType(Me.jngTarifa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel14.ResumeLayout(False)
        CType(Me.uiPanel15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel15.ResumeLayout(False)
        Me.uiPanel15Container.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.uiPanel16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel16.ResumeLayout(False)
        Me.uiPanel16Container.ResumeLayout(False)
        CType(Me.jngTarifaArticuloLinea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel17.ResumeLayout(False)
        Me.uiPanel17Container.ResumeLayout(False)
        CType(Me.jngTarifaCliente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel18.ResumeLayout(False)
        Me.uiPanel18Container.ResumeLayout(False)
        CType(Me.jngFamilia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel19.ResumeLayout(False)
        Me.uiPanel19Container.ResumeLayout(False)
        CType(Me.jngPromociones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
