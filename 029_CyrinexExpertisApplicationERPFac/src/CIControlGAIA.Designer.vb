<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIControlGAIA
    Inherits CIMntoBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not components Is Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIControlGAIA))
        Dim GrdDatosGAIA_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbDocFormat_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbDocEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbDocRole_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdDatosParties_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdClientesRegistrados_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdDatosPreferences_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbTipoReenvioAviso_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbTipoEnvioCorreo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim UIStatusPanel1 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel
        Dim UIStatusPanel2 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel
        Me.TbcDatos = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UITbDatosGAIA = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdDatosGAIA = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.FrmFiltrosDatosGAIA = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtReceptor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtEmisor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblDocEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPartyReceiver = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPartySender = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDocFormat = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDocRole = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbDocFormat = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CmbDocEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CmbDocRole = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.NtbIDDocumento = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblIDDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.UITbDatosParties = New Janus.Windows.UI.Tab.UITabPage
        Me.SplClientes = New System.Windows.Forms.SplitContainer
        Me.FrmClientesEnviados = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdDatosParties = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FrmClientesReg = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdClientesRegistrados = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UITbDatosPreferences = New Janus.Windows.UI.Tab.UITabPage
        Me.SplPreferencias = New System.Windows.Forms.SplitContainer
        Me.FrmFicherosPrefEnviados = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdDatosPreferences = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FrmPreferenciasRegistradas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PnlEmailHuella = New Cyrinex.Expertis.Engine.UI.Panel
        Me.SplInfoMails = New System.Windows.Forms.SplitContainer
        Me.PnlMensaje = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TxtMensaje = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblMensaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlHuella = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TxtHuella = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblHuella = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlAsunto = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TxtAsunto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblAsunto = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlEmail = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TxtEmail = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblEmailOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmEnvioReenvio = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CmbTipoReenvioAviso = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblTipoReenvioAviso = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbDiasReenvioAviso = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblDiasReenvioAviso = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipoEnvioCorreo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblTipoEnvioCorreo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkConGarantiasVideo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.UIStatus = New Janus.Windows.UI.StatusBar.UIStatusBar
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.TbcDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbcDatos.SuspendLayout()
        Me.UITbDatosGAIA.SuspendLayout()
        CType(Me.GrdDatosGAIA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmFiltrosDatosGAIA.SuspendLayout()
        CType(Me.CmbDocFormat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbDocEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbDocRole, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UITbDatosParties.SuspendLayout()
        Me.SplClientes.Panel1.SuspendLayout()
        Me.SplClientes.Panel2.SuspendLayout()
        Me.SplClientes.SuspendLayout()
        Me.FrmClientesEnviados.SuspendLayout()
        CType(Me.GrdDatosParties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmClientesReg.SuspendLayout()
        CType(Me.GrdClientesRegistrados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UITbDatosPreferences.SuspendLayout()
        Me.SplPreferencias.Panel1.SuspendLayout()
        Me.SplPreferencias.Panel2.SuspendLayout()
        Me.SplPreferencias.SuspendLayout()
        Me.FrmFicherosPrefEnviados.SuspendLayout()
        CType(Me.GrdDatosPreferences, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmPreferenciasRegistradas.SuspendLayout()
        Me.PnlEmailHuella.suspendlayout()
        Me.SplInfoMails.Panel1.SuspendLayout()
        Me.SplInfoMails.Panel2.SuspendLayout()
        Me.SplInfoMails.SuspendLayout()
        Me.PnlMensaje.suspendlayout()
        Me.PnlHuella.suspendlayout()
        Me.PnlAsunto.suspendlayout()
        Me.PnlEmail.suspendlayout()
        Me.FrmEnvioReenvio.SuspendLayout()
        CType(Me.CmbTipoReenvioAviso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTipoEnvioCorreo, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Toolbar.Location = New System.Drawing.Point(49, 0)
        Me.Toolbar.Size = New System.Drawing.Size(222, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TbcDatos)
        Me.MainPanel.Controls.Add(Me.UIStatus)
        Me.MainPanel.Size = New System.Drawing.Size(755, 441)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(755, 441)
        '
        'TbcDatos
        '
        Me.TbcDatos.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TbcDatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbcDatos.Location = New System.Drawing.Point(0, 0)
        Me.TbcDatos.Name = "TbcDatos"
        Me.TbcDatos.Size = New System.Drawing.Size(755, 418)
        Me.TbcDatos.TabIndex = 0
        Me.TbcDatos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UITbDatosGAIA, Me.UITbDatosParties, Me.UITbDatosPreferences})
        Me.TbcDatos.UseThemes = True
        '
        'UITbDatosGAIA
        '
        Me.UITbDatosGAIA.Controls.Add(Me.GrdDatosGAIA)
        Me.UITbDatosGAIA.Controls.Add(Me.FrmFiltrosDatosGAIA)
        Me.UITbDatosGAIA.Key = "tbDatosGaia"
        Me.UITbDatosGAIA.Location = New System.Drawing.Point(1, 21)
        Me.UITbDatosGAIA.Name = "UITbDatosGAIA"
        Me.UITbDatosGAIA.Size = New System.Drawing.Size(753, 396)
        Me.UITbDatosGAIA.TabStop = True
        Me.UITbDatosGAIA.Text = "Documentos"
        '
        'GrdDatosGAIA
        '
        Me.GrdDatosGAIA.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdDatosGAIA.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdDatosGAIA.AllowDrop = True
        Me.GrdDatosGAIA.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdDatosGAIA.AlternatingColors = True
        GrdDatosGAIA_DesignTimeLayout.LayoutString = resources.GetString("GrdDatosGAIA_DesignTimeLayout.LayoutString")
        Me.GrdDatosGAIA.DesignTimeLayout = GrdDatosGAIA_DesignTimeLayout
        Me.GrdDatosGAIA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdDatosGAIA.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextControl
        Me.GrdDatosGAIA.EntityName = Nothing
        Me.GrdDatosGAIA.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdDatosGAIA.ImageList = Me.ImgList
        Me.GrdDatosGAIA.KeyField = "IDDocumento"
        Me.GrdDatosGAIA.Location = New System.Drawing.Point(0, 0)
        Me.GrdDatosGAIA.Name = "GrdDatosGAIA"
        Me.GrdDatosGAIA.PrimaryDataFields = Nothing
        Me.GrdDatosGAIA.SecondaryDataFields = Nothing
        Me.GrdDatosGAIA.Size = New System.Drawing.Size(753, 274)
        Me.GrdDatosGAIA.TabIndex = 0
        Me.GrdDatosGAIA.UseCheck = True
        Me.GrdDatosGAIA.ViewName = Nothing
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "delete.ico")
        Me.ImgList.Images.SetKeyName(1, "Add.ico")
        Me.ImgList.Images.SetKeyName(2, "arrow_right_blue.ico")
        Me.ImgList.Images.SetKeyName(3, "arrow_down_green.ico")
        Me.ImgList.Images.SetKeyName(4, "check2.ico")
        Me.ImgList.Images.SetKeyName(5, "forbidden.ico")
        Me.ImgList.Images.SetKeyName(6, "brush1.ico")
        Me.ImgList.Images.SetKeyName(7, "breakpoints_delete.ico")
        Me.ImgList.Images.SetKeyName(8, "error.ico")
        '
        'FrmFiltrosDatosGAIA
        '
        Me.FrmFiltrosDatosGAIA.Controls.Add(Me.TxtReceptor)
        Me.FrmFiltrosDatosGAIA.Controls.Add(Me.TxtEmisor)
        Me.FrmFiltrosDatosGAIA.Controls.Add(Me.LblDocEstado)
        Me.FrmFiltrosDatosGAIA.Controls.Add(Me.LblPartyReceiver)
        Me.FrmFiltrosDatosGAIA.Controls.Add(Me.LblPartySender)
        Me.FrmFiltrosDatosGAIA.Controls.Add(Me.LblDocFormat)
        Me.FrmFiltrosDatosGAIA.Controls.Add(Me.LblDocRole)
        Me.FrmFiltrosDatosGAIA.Controls.Add(Me.CmbDocFormat)
        Me.FrmFiltrosDatosGAIA.Controls.Add(Me.CmbDocEstado)
        Me.FrmFiltrosDatosGAIA.Controls.Add(Me.CmbDocRole)
        Me.FrmFiltrosDatosGAIA.Controls.Add(Me.NtbIDDocumento)
        Me.FrmFiltrosDatosGAIA.Controls.Add(Me.LblIDDocumento)
        Me.FrmFiltrosDatosGAIA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrmFiltrosDatosGAIA.Location = New System.Drawing.Point(0, 274)
        Me.FrmFiltrosDatosGAIA.Name = "FrmFiltrosDatosGAIA"
        Me.FrmFiltrosDatosGAIA.Size = New System.Drawing.Size(753, 122)
        Me.FrmFiltrosDatosGAIA.TabIndex = 1
        Me.FrmFiltrosDatosGAIA.TabStop = False
        Me.FrmFiltrosDatosGAIA.Text = "Filtros"
        '
        'TxtReceptor
        '
        Me.TxtReceptor.DisabledBackColor = System.Drawing.Color.White
        Me.TxtReceptor.Location = New System.Drawing.Point(529, 44)
        Me.TxtReceptor.Name = "TxtReceptor"
        Me.TxtReceptor.Size = New System.Drawing.Size(213, 21)
        Me.TxtReceptor.TabIndex = 5
        '
        'TxtEmisor
        '
        Me.TxtEmisor.DisabledBackColor = System.Drawing.Color.White
        Me.TxtEmisor.Location = New System.Drawing.Point(529, 17)
        Me.TxtEmisor.Name = "TxtEmisor"
        Me.TxtEmisor.Size = New System.Drawing.Size(213, 21)
        Me.TxtEmisor.TabIndex = 4
        '
        'LblDocEstado
        '
        Me.LblDocEstado.Location = New System.Drawing.Point(6, 99)
        Me.LblDocEstado.Name = "LblDocEstado"
        Me.LblDocEstado.Size = New System.Drawing.Size(114, 13)
        Me.LblDocEstado.TabIndex = 11
        Me.LblDocEstado.Text = "Documento Estado"
        '
        'LblPartyReceiver
        '
        Me.LblPartyReceiver.Location = New System.Drawing.Point(462, 48)
        Me.LblPartyReceiver.Name = "LblPartyReceiver"
        Me.LblPartyReceiver.Size = New System.Drawing.Size(58, 13)
        Me.LblPartyReceiver.TabIndex = 10
        Me.LblPartyReceiver.Text = "Receptor"
        '
        'LblPartySender
        '
        Me.LblPartySender.Location = New System.Drawing.Point(462, 21)
        Me.LblPartySender.Name = "LblPartySender"
        Me.LblPartySender.Size = New System.Drawing.Size(46, 13)
        Me.LblPartySender.TabIndex = 9
        Me.LblPartySender.Text = "Emisor"
        '
        'LblDocFormat
        '
        Me.LblDocFormat.Location = New System.Drawing.Point(6, 75)
        Me.LblDocFormat.Name = "LblDocFormat"
        Me.LblDocFormat.Size = New System.Drawing.Size(123, 13)
        Me.LblDocFormat.TabIndex = 8
        Me.LblDocFormat.Text = "Documento Formato"
        '
        'LblDocRole
        '
        Me.LblDocRole.Location = New System.Drawing.Point(6, 48)
        Me.LblDocRole.Name = "LblDocRole"
        Me.LblDocRole.Size = New System.Drawing.Size(94, 13)
        Me.LblDocRole.TabIndex = 7
        Me.LblDocRole.Text = "Documento Rol"
        '
        'CmbDocFormat
        '
        CmbDocFormat_DesignTimeLayout.LayoutString = resources.GetString("CmbDocFormat_DesignTimeLayout.LayoutString")
        Me.CmbDocFormat.DesignTimeLayout = CmbDocFormat_DesignTimeLayout
        Me.CmbDocFormat.DisabledBackColor = System.Drawing.Color.White
        Me.CmbDocFormat.DisplayMember = "Text"
        Me.CmbDocFormat.Location = New System.Drawing.Point(135, 71)
        Me.CmbDocFormat.Name = "CmbDocFormat"
        Me.CmbDocFormat.SelectedIndex = -1
        Me.CmbDocFormat.SelectedItem = Nothing
        Me.CmbDocFormat.Size = New System.Drawing.Size(216, 21)
        Me.CmbDocFormat.TabIndex = 2
        Me.CmbDocFormat.ValueMember = "Value"
        '
        'CmbDocEstado
        '
        CmbDocEstado_DesignTimeLayout.LayoutString = resources.GetString("CmbDocEstado_DesignTimeLayout.LayoutString")
        Me.CmbDocEstado.DesignTimeLayout = CmbDocEstado_DesignTimeLayout
        Me.CmbDocEstado.DisabledBackColor = System.Drawing.Color.White
        Me.CmbDocEstado.DisplayMember = "DescEstado"
        Me.CmbDocEstado.Location = New System.Drawing.Point(135, 95)
        Me.CmbDocEstado.Name = "CmbDocEstado"
        Me.CmbDocEstado.SelectedIndex = -1
        Me.CmbDocEstado.SelectedItem = Nothing
        Me.CmbDocEstado.Size = New System.Drawing.Size(216, 21)
        Me.CmbDocEstado.TabIndex = 3
        Me.CmbDocEstado.ValueMember = "IDEstado"
        '
        'CmbDocRole
        '
        CmbDocRole_DesignTimeLayout.LayoutString = resources.GetString("CmbDocRole_DesignTimeLayout.LayoutString")
        Me.CmbDocRole.DesignTimeLayout = CmbDocRole_DesignTimeLayout
        Me.CmbDocRole.DisabledBackColor = System.Drawing.Color.White
        Me.CmbDocRole.DisplayMember = "Text"
        Me.CmbDocRole.Location = New System.Drawing.Point(135, 44)
        Me.CmbDocRole.Name = "CmbDocRole"
        Me.CmbDocRole.SelectedIndex = -1
        Me.CmbDocRole.SelectedItem = Nothing
        Me.CmbDocRole.Size = New System.Drawing.Size(216, 21)
        Me.CmbDocRole.TabIndex = 1
        Me.CmbDocRole.ValueMember = "Value"
        '
        'NtbIDDocumento
        '
        Me.NtbIDDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.NtbIDDocumento.Location = New System.Drawing.Point(135, 17)
        Me.NtbIDDocumento.Name = "NtbIDDocumento"
        Me.NtbIDDocumento.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.SetDBNullValue
        Me.NtbIDDocumento.Size = New System.Drawing.Size(216, 21)
        Me.NtbIDDocumento.TabIndex = 0
        Me.NtbIDDocumento.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.NtbIDDocumento.ValueType = Janus.Windows.GridEX.NumericEditValueType.Integer
        '
        'LblIDDocumento
        '
        Me.LblIDDocumento.Location = New System.Drawing.Point(6, 21)
        Me.LblIDDocumento.Name = "LblIDDocumento"
        Me.LblIDDocumento.Size = New System.Drawing.Size(72, 13)
        Me.LblIDDocumento.TabIndex = 0
        Me.LblIDDocumento.Text = "Documento"
        '
        'UITbDatosParties
        '
        Me.UITbDatosParties.Controls.Add(Me.SplClientes)
        Me.UITbDatosParties.Key = "tbDatosParties"
        Me.UITbDatosParties.Location = New System.Drawing.Point(1, 21)
        Me.UITbDatosParties.Name = "UITbDatosParties"
        Me.UITbDatosParties.Size = New System.Drawing.Size(803, 396)
        Me.UITbDatosParties.TabStop = True
        Me.UITbDatosParties.Text = "Clientes"
        '
        'SplClientes
        '
        Me.SplClientes.BackColor = System.Drawing.Color.DodgerBlue
        Me.SplClientes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplClientes.Location = New System.Drawing.Point(0, 0)
        Me.SplClientes.Name = "SplClientes"
        Me.SplClientes.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplClientes.Panel1
        '
        Me.SplClientes.Panel1.Controls.Add(Me.FrmClientesEnviados)
        '
        'SplClientes.Panel2
        '
        Me.SplClientes.Panel2.Controls.Add(Me.FrmClientesReg)
        Me.SplClientes.Size = New System.Drawing.Size(803, 396)
        Me.SplClientes.SplitterDistance = 190
        Me.SplClientes.SplitterWidth = 6
        Me.SplClientes.TabIndex = 2
        '
        'FrmClientesEnviados
        '
        Me.FrmClientesEnviados.Controls.Add(Me.GrdDatosParties)
        Me.FrmClientesEnviados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmClientesEnviados.Location = New System.Drawing.Point(0, 0)
        Me.FrmClientesEnviados.Name = "FrmClientesEnviados"
        Me.FrmClientesEnviados.Size = New System.Drawing.Size(803, 190)
        Me.FrmClientesEnviados.TabIndex = 2
        Me.FrmClientesEnviados.TabStop = False
        Me.FrmClientesEnviados.Text = "Ficheros de Clientes Enviados"
        '
        'GrdDatosParties
        '
        Me.GrdDatosParties.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdDatosParties.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdDatosParties.AllowDrop = True
        Me.GrdDatosParties.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdDatosParties.AlternatingColors = True
        GrdDatosParties_DesignTimeLayout.LayoutString = resources.GetString("GrdDatosParties_DesignTimeLayout.LayoutString")
        Me.GrdDatosParties.DesignTimeLayout = GrdDatosParties_DesignTimeLayout
        Me.GrdDatosParties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdDatosParties.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextControl
        Me.GrdDatosParties.EntityName = Nothing
        Me.GrdDatosParties.ImageList = Me.ImgList
        Me.GrdDatosParties.Location = New System.Drawing.Point(3, 17)
        Me.GrdDatosParties.Name = "GrdDatosParties"
        Me.GrdDatosParties.PrimaryDataFields = Nothing
        Me.GrdDatosParties.SecondaryDataFields = Nothing
        Me.GrdDatosParties.Size = New System.Drawing.Size(797, 170)
        Me.GrdDatosParties.TabIndex = 1
        Me.GrdDatosParties.ViewName = Nothing
        '
        'FrmClientesReg
        '
        Me.FrmClientesReg.Controls.Add(Me.GrdClientesRegistrados)
        Me.FrmClientesReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmClientesReg.Location = New System.Drawing.Point(0, 0)
        Me.FrmClientesReg.Name = "FrmClientesReg"
        Me.FrmClientesReg.Size = New System.Drawing.Size(803, 200)
        Me.FrmClientesReg.TabIndex = 1
        Me.FrmClientesReg.TabStop = False
        Me.FrmClientesReg.Text = "Clientes Registrados"
        '
        'GrdClientesRegistrados
        '
        Me.GrdClientesRegistrados.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdClientesRegistrados.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdClientesRegistrados.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GrdClientesRegistrados_DesignTimeLayout.LayoutString = resources.GetString("GrdClientesRegistrados_DesignTimeLayout.LayoutString")
        Me.GrdClientesRegistrados.DesignTimeLayout = GrdClientesRegistrados_DesignTimeLayout
        Me.GrdClientesRegistrados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdClientesRegistrados.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextControl
        Me.GrdClientesRegistrados.EntityName = ""
        Me.GrdClientesRegistrados.KeyField = "IDCliente"
        Me.GrdClientesRegistrados.Location = New System.Drawing.Point(3, 17)
        Me.GrdClientesRegistrados.Name = "GrdClientesRegistrados"
        Me.GrdClientesRegistrados.PrimaryDataFields = Nothing
        Me.GrdClientesRegistrados.RelationMode = Expertis.Engine.RelationMode.None
        Me.GrdClientesRegistrados.SecondaryDataFields = Nothing
        Me.GrdClientesRegistrados.Size = New System.Drawing.Size(797, 180)
        Me.GrdClientesRegistrados.TabIndex = 0
        Me.GrdClientesRegistrados.ViewName = ""
        '
        'UITbDatosPreferences
        '
        Me.UITbDatosPreferences.Controls.Add(Me.SplPreferencias)
        Me.UITbDatosPreferences.Key = "tbDatosPreferences"
        Me.UITbDatosPreferences.Location = New System.Drawing.Point(1, 21)
        Me.UITbDatosPreferences.Name = "UITbDatosPreferences"
        Me.UITbDatosPreferences.Size = New System.Drawing.Size(753, 396)
        Me.UITbDatosPreferences.TabStop = True
        Me.UITbDatosPreferences.Text = "Preferencias"
        '
        'SplPreferencias
        '
        Me.SplPreferencias.BackColor = System.Drawing.Color.DodgerBlue
        Me.SplPreferencias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplPreferencias.Location = New System.Drawing.Point(0, 0)
        Me.SplPreferencias.Name = "SplPreferencias"
        Me.SplPreferencias.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplPreferencias.Panel1
        '
        Me.SplPreferencias.Panel1.Controls.Add(Me.FrmFicherosPrefEnviados)
        '
        'SplPreferencias.Panel2
        '
        Me.SplPreferencias.Panel2.Controls.Add(Me.FrmPreferenciasRegistradas)
        Me.SplPreferencias.Size = New System.Drawing.Size(753, 396)
        Me.SplPreferencias.SplitterDistance = 117
        Me.SplPreferencias.SplitterWidth = 6
        Me.SplPreferencias.TabIndex = 2
        '
        'FrmFicherosPrefEnviados
        '
        Me.FrmFicherosPrefEnviados.Controls.Add(Me.GrdDatosPreferences)
        Me.FrmFicherosPrefEnviados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmFicherosPrefEnviados.Location = New System.Drawing.Point(0, 0)
        Me.FrmFicherosPrefEnviados.Name = "FrmFicherosPrefEnviados"
        Me.FrmFicherosPrefEnviados.Size = New System.Drawing.Size(753, 117)
        Me.FrmFicherosPrefEnviados.TabIndex = 2
        Me.FrmFicherosPrefEnviados.TabStop = False
        Me.FrmFicherosPrefEnviados.Text = "Fichero preferencias enviados a GAIA"
        '
        'GrdDatosPreferences
        '
        Me.GrdDatosPreferences.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdDatosPreferences.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdDatosPreferences.AllowDrop = True
        Me.GrdDatosPreferences.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdDatosPreferences.AlternatingColors = True
        GrdDatosPreferences_DesignTimeLayout.LayoutString = resources.GetString("GrdDatosPreferences_DesignTimeLayout.LayoutString")
        Me.GrdDatosPreferences.DesignTimeLayout = GrdDatosPreferences_DesignTimeLayout
        Me.GrdDatosPreferences.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdDatosPreferences.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextControl
        Me.GrdDatosPreferences.EntityName = Nothing
        Me.GrdDatosPreferences.ImageList = Me.ImgList
        Me.GrdDatosPreferences.Location = New System.Drawing.Point(3, 17)
        Me.GrdDatosPreferences.Name = "GrdDatosPreferences"
        Me.GrdDatosPreferences.PrimaryDataFields = Nothing
        Me.GrdDatosPreferences.SecondaryDataFields = Nothing
        Me.GrdDatosPreferences.Size = New System.Drawing.Size(747, 97)
        Me.GrdDatosPreferences.TabIndex = 1
        Me.GrdDatosPreferences.ViewName = Nothing
        '
        'FrmPreferenciasRegistradas
        '
        Me.FrmPreferenciasRegistradas.Controls.Add(Me.PnlEmailHuella)
        Me.FrmPreferenciasRegistradas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmPreferenciasRegistradas.Location = New System.Drawing.Point(0, 0)
        Me.FrmPreferenciasRegistradas.Name = "FrmPreferenciasRegistradas"
        Me.FrmPreferenciasRegistradas.Size = New System.Drawing.Size(753, 273)
        Me.FrmPreferenciasRegistradas.TabIndex = 0
        Me.FrmPreferenciasRegistradas.TabStop = False
        Me.FrmPreferenciasRegistradas.Text = "Últimas preferencias registradas"
        '
        'PnlEmailHuella
        '
        Me.PnlEmailHuella.Controls.Add(Me.SplInfoMails)
        Me.PnlEmailHuella.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlEmailHuella.Location = New System.Drawing.Point(3, 17)
        Me.PnlEmailHuella.Name = "PnlEmailHuella"
        Me.PnlEmailHuella.Size = New System.Drawing.Size(747, 253)
        Me.PnlEmailHuella.TabIndex = 10
        '
        'SplInfoMails
        '
        Me.SplInfoMails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplInfoMails.IsSplitterFixed = True
        Me.SplInfoMails.Location = New System.Drawing.Point(0, 0)
        Me.SplInfoMails.Name = "SplInfoMails"
        '
        'SplInfoMails.Panel1
        '
        Me.SplInfoMails.Panel1.Controls.Add(Me.PnlMensaje)
        Me.SplInfoMails.Panel1.Controls.Add(Me.PnlHuella)
        Me.SplInfoMails.Panel1.Controls.Add(Me.PnlAsunto)
        Me.SplInfoMails.Panel1.Controls.Add(Me.PnlEmail)
        '
        'SplInfoMails.Panel2
        '
        Me.SplInfoMails.Panel2.Controls.Add(Me.FrmEnvioReenvio)
        Me.SplInfoMails.Size = New System.Drawing.Size(747, 253)
        Me.SplInfoMails.SplitterDistance = 472
        Me.SplInfoMails.SplitterWidth = 6
        Me.SplInfoMails.TabIndex = 3
        '
        'PnlMensaje
        '
        Me.PnlMensaje.Controls.Add(Me.TxtMensaje)
        Me.PnlMensaje.Controls.Add(Me.LblMensaje)
        Me.PnlMensaje.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlMensaje.Location = New System.Drawing.Point(0, 80)
        Me.PnlMensaje.Name = "PnlMensaje"
        Me.PnlMensaje.Size = New System.Drawing.Size(472, 120)
        Me.PnlMensaje.TabIndex = 12
        '
        'TxtMensaje
        '
        Me.TxtMensaje.DisabledBackColor = System.Drawing.Color.White
        Me.TxtMensaje.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtMensaje.Location = New System.Drawing.Point(0, 15)
        Me.TxtMensaje.Multiline = True
        Me.TxtMensaje.Name = "TxtMensaje"
        Me.TxtMensaje.ReadOnly = True
        Me.TxtMensaje.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxtMensaje.Size = New System.Drawing.Size(472, 105)
        Me.TxtMensaje.TabIndex = 7
        '
        'LblMensaje
        '
        Me.LblMensaje.AutoSize = False
        Me.LblMensaje.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblMensaje.Location = New System.Drawing.Point(0, 0)
        Me.LblMensaje.Name = "LblMensaje"
        Me.LblMensaje.Size = New System.Drawing.Size(472, 15)
        Me.LblMensaje.TabIndex = 6
        Me.LblMensaje.Text = "Mensaje"
        '
        'PnlHuella
        '
        Me.PnlHuella.Controls.Add(Me.TxtHuella)
        Me.PnlHuella.Controls.Add(Me.LblHuella)
        Me.PnlHuella.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlHuella.Location = New System.Drawing.Point(0, 200)
        Me.PnlHuella.Name = "PnlHuella"
        Me.PnlHuella.Size = New System.Drawing.Size(472, 53)
        Me.PnlHuella.TabIndex = 18
        '
        'TxtHuella
        '
        Me.TxtHuella.DisabledBackColor = System.Drawing.Color.White
        Me.TxtHuella.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtHuella.Location = New System.Drawing.Point(0, 13)
        Me.TxtHuella.Multiline = True
        Me.TxtHuella.Name = "TxtHuella"
        Me.TxtHuella.ReadOnly = True
        Me.TxtHuella.Size = New System.Drawing.Size(472, 40)
        Me.TxtHuella.TabIndex = 5
        '
        'LblHuella
        '
        Me.LblHuella.AutoSize = False
        Me.LblHuella.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblHuella.Location = New System.Drawing.Point(0, 0)
        Me.LblHuella.Name = "LblHuella"
        Me.LblHuella.Size = New System.Drawing.Size(472, 13)
        Me.LblHuella.TabIndex = 4
        Me.LblHuella.Text = "Huella Digital"
        '
        'PnlAsunto
        '
        Me.PnlAsunto.Controls.Add(Me.TxtAsunto)
        Me.PnlAsunto.Controls.Add(Me.LblAsunto)
        Me.PnlAsunto.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlAsunto.Location = New System.Drawing.Point(0, 34)
        Me.PnlAsunto.Name = "PnlAsunto"
        Me.PnlAsunto.Size = New System.Drawing.Size(472, 46)
        Me.PnlAsunto.TabIndex = 17
        '
        'TxtAsunto
        '
        Me.TxtAsunto.DisabledBackColor = System.Drawing.Color.White
        Me.TxtAsunto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtAsunto.Location = New System.Drawing.Point(0, 13)
        Me.TxtAsunto.Multiline = True
        Me.TxtAsunto.Name = "TxtAsunto"
        Me.TxtAsunto.ReadOnly = True
        Me.TxtAsunto.Size = New System.Drawing.Size(472, 33)
        Me.TxtAsunto.TabIndex = 5
        '
        'LblAsunto
        '
        Me.LblAsunto.AutoSize = False
        Me.LblAsunto.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblAsunto.Location = New System.Drawing.Point(0, 0)
        Me.LblAsunto.Name = "LblAsunto"
        Me.LblAsunto.Size = New System.Drawing.Size(472, 13)
        Me.LblAsunto.TabIndex = 4
        Me.LblAsunto.Text = "Asunto"
        '
        'PnlEmail
        '
        Me.PnlEmail.Controls.Add(Me.TxtEmail)
        Me.PnlEmail.Controls.Add(Me.LblEmailOrigen)
        Me.PnlEmail.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlEmail.Location = New System.Drawing.Point(0, 0)
        Me.PnlEmail.Name = "PnlEmail"
        Me.PnlEmail.Size = New System.Drawing.Size(472, 34)
        Me.PnlEmail.TabIndex = 16
        '
        'TxtEmail
        '
        Me.TxtEmail.DisabledBackColor = System.Drawing.Color.White
        Me.TxtEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtEmail.Location = New System.Drawing.Point(0, 13)
        Me.TxtEmail.Multiline = True
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.ReadOnly = True
        Me.TxtEmail.Size = New System.Drawing.Size(472, 21)
        Me.TxtEmail.TabIndex = 3
        '
        'LblEmailOrigen
        '
        Me.LblEmailOrigen.AutoSize = False
        Me.LblEmailOrigen.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblEmailOrigen.Location = New System.Drawing.Point(0, 0)
        Me.LblEmailOrigen.Name = "LblEmailOrigen"
        Me.LblEmailOrigen.Size = New System.Drawing.Size(472, 13)
        Me.LblEmailOrigen.TabIndex = 2
        Me.LblEmailOrigen.Text = "E-Mail"
        '
        'FrmEnvioReenvio
        '
        Me.FrmEnvioReenvio.Controls.Add(Me.CmbTipoReenvioAviso)
        Me.FrmEnvioReenvio.Controls.Add(Me.LblTipoReenvioAviso)
        Me.FrmEnvioReenvio.Controls.Add(Me.NtbDiasReenvioAviso)
        Me.FrmEnvioReenvio.Controls.Add(Me.LblDiasReenvioAviso)
        Me.FrmEnvioReenvio.Controls.Add(Me.CmbTipoEnvioCorreo)
        Me.FrmEnvioReenvio.Controls.Add(Me.LblTipoEnvioCorreo)
        Me.FrmEnvioReenvio.Controls.Add(Me.ChkConGarantiasVideo)
        Me.FrmEnvioReenvio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmEnvioReenvio.Location = New System.Drawing.Point(0, 0)
        Me.FrmEnvioReenvio.Name = "FrmEnvioReenvio"
        Me.FrmEnvioReenvio.Size = New System.Drawing.Size(269, 253)
        Me.FrmEnvioReenvio.TabIndex = 13
        Me.FrmEnvioReenvio.TabStop = False
        Me.FrmEnvioReenvio.Text = "Opciones de Envío y Reenvío"
        '
        'CmbTipoReenvioAviso
        '
        Me.CmbTipoReenvioAviso.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbTipoReenvioAviso_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoReenvioAviso_DesignTimeLayout.LayoutString")
        Me.CmbTipoReenvioAviso.DesignTimeLayout = CmbTipoReenvioAviso_DesignTimeLayout
        Me.CmbTipoReenvioAviso.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoReenvioAviso.DisplayMember = "DescTipo"
        Me.CmbTipoReenvioAviso.Enabled = False
        Me.CmbTipoReenvioAviso.Location = New System.Drawing.Point(6, 128)
        Me.CmbTipoReenvioAviso.Name = "CmbTipoReenvioAviso"
        Me.CmbTipoReenvioAviso.SelectedIndex = -1
        Me.CmbTipoReenvioAviso.SelectedItem = Nothing
        Me.CmbTipoReenvioAviso.Size = New System.Drawing.Size(257, 21)
        Me.CmbTipoReenvioAviso.TabIndex = 7
        Me.CmbTipoReenvioAviso.ValueMember = "EnumValue"
        '
        'LblTipoReenvioAviso
        '
        Me.LblTipoReenvioAviso.Location = New System.Drawing.Point(3, 112)
        Me.LblTipoReenvioAviso.Name = "LblTipoReenvioAviso"
        Me.LblTipoReenvioAviso.Size = New System.Drawing.Size(116, 13)
        Me.LblTipoReenvioAviso.TabIndex = 5
        Me.LblTipoReenvioAviso.Text = "Tipo Reenvío Aviso"
        '
        'NtbDiasReenvioAviso
        '
        Me.NtbDiasReenvioAviso.DecimalDigits = 0
        Me.NtbDiasReenvioAviso.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDiasReenvioAviso.Enabled = False
        Me.NtbDiasReenvioAviso.Location = New System.Drawing.Point(6, 183)
        Me.NtbDiasReenvioAviso.Name = "NtbDiasReenvioAviso"
        Me.NtbDiasReenvioAviso.Size = New System.Drawing.Size(257, 21)
        Me.NtbDiasReenvioAviso.TabIndex = 8
        Me.NtbDiasReenvioAviso.ValueType = Janus.Windows.GridEX.NumericEditValueType.Integer
        '
        'LblDiasReenvioAviso
        '
        Me.LblDiasReenvioAviso.Location = New System.Drawing.Point(3, 167)
        Me.LblDiasReenvioAviso.Name = "LblDiasReenvioAviso"
        Me.LblDiasReenvioAviso.Size = New System.Drawing.Size(117, 13)
        Me.LblDiasReenvioAviso.TabIndex = 3
        Me.LblDiasReenvioAviso.Text = "Días Reenvío Aviso"
        '
        'CmbTipoEnvioCorreo
        '
        Me.CmbTipoEnvioCorreo.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbTipoEnvioCorreo_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoEnvioCorreo_DesignTimeLayout.LayoutString")
        Me.CmbTipoEnvioCorreo.DesignTimeLayout = CmbTipoEnvioCorreo_DesignTimeLayout
        Me.CmbTipoEnvioCorreo.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoEnvioCorreo.DisplayMember = "Text"
        Me.CmbTipoEnvioCorreo.Enabled = False
        Me.CmbTipoEnvioCorreo.Location = New System.Drawing.Point(6, 47)
        Me.CmbTipoEnvioCorreo.Name = "CmbTipoEnvioCorreo"
        Me.CmbTipoEnvioCorreo.SelectedIndex = -1
        Me.CmbTipoEnvioCorreo.SelectedItem = Nothing
        Me.CmbTipoEnvioCorreo.Size = New System.Drawing.Size(257, 21)
        Me.CmbTipoEnvioCorreo.TabIndex = 5
        Me.CmbTipoEnvioCorreo.ValueMember = "Value"
        '
        'LblTipoEnvioCorreo
        '
        Me.LblTipoEnvioCorreo.Location = New System.Drawing.Point(3, 27)
        Me.LblTipoEnvioCorreo.Name = "LblTipoEnvioCorreo"
        Me.LblTipoEnvioCorreo.Size = New System.Drawing.Size(110, 13)
        Me.LblTipoEnvioCorreo.TabIndex = 1
        Me.LblTipoEnvioCorreo.Text = "Tipo Envío Correo"
        '
        'ChkConGarantiasVideo
        '
        Me.ChkConGarantiasVideo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkConGarantiasVideo.Enabled = False
        Me.ChkConGarantiasVideo.Location = New System.Drawing.Point(6, 74)
        Me.ChkConGarantiasVideo.Name = "ChkConGarantiasVideo"
        Me.ChkConGarantiasVideo.Size = New System.Drawing.Size(214, 23)
        Me.ChkConGarantiasVideo.TabIndex = 6
        Me.ChkConGarantiasVideo.Text = "Adjuntar doc. Garantías  y Vídeo"
        '
        'UIStatus
        '
        Me.UIStatus.Location = New System.Drawing.Point(0, 418)
        Me.UIStatus.Name = "UIStatus"
        UIStatusPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        UIStatusPanel1.BorderColor = System.Drawing.Color.Empty
        UIStatusPanel1.FormatStyle.ForeColor = System.Drawing.Color.Red
        UIStatusPanel1.Key = "PnlConectado"
        UIStatusPanel1.ProgressBarValue = 0
        UIStatusPanel1.Text = "NO Conectado"
        UIStatusPanel1.Width = 97
        UIStatusPanel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        UIStatusPanel2.BorderColor = System.Drawing.Color.Empty
        UIStatusPanel2.FormatStyle.ForeColor = System.Drawing.Color.Red
        UIStatusPanel2.Key = "PnlCertificado"
        UIStatusPanel2.ProgressBarValue = 0
        UIStatusPanel2.Text = "NO se ha seleccionado un certificado digital"
        UIStatusPanel2.Width = 650
        Me.UIStatus.Panels.AddRange(New Janus.Windows.UI.StatusBar.UIStatusBarPanel() {UIStatusPanel1, UIStatusPanel2})
        Me.UIStatus.Size = New System.Drawing.Size(755, 23)
        Me.UIStatus.TabIndex = 1
        '
        'CIControlGAIA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(763, 529)
        Me.Name = "CIControlGAIA"
        Me.Text = "CIControlGAIA"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.TbcDatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbcDatos.ResumeLayout(False)
        Me.UITbDatosGAIA.ResumeLayout(False)
        CType(Me.GrdDatosGAIA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmFiltrosDatosGAIA.ResumeLayout(False)
        Me.FrmFiltrosDatosGAIA.PerformLayout()
        CType(Me.CmbDocFormat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbDocEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbDocRole, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UITbDatosParties.ResumeLayout(False)
        Me.SplClientes.Panel1.ResumeLayout(False)
        Me.SplClientes.Panel2.ResumeLayout(False)
        Me.SplClientes.ResumeLayout(False)
        Me.FrmClientesEnviados.ResumeLayout(False)
        CType(Me.GrdDatosParties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmClientesReg.ResumeLayout(False)
        CType(Me.GrdClientesRegistrados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UITbDatosPreferences.ResumeLayout(False)
        Me.SplPreferencias.Panel1.ResumeLayout(False)
        Me.SplPreferencias.Panel2.ResumeLayout(False)
        Me.SplPreferencias.ResumeLayout(False)
        Me.FrmFicherosPrefEnviados.ResumeLayout(False)
        CType(Me.GrdDatosPreferences, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmPreferenciasRegistradas.ResumeLayout(False)
        Me.PnlEmailHuella.ResumeLayout(False)
        Me.SplInfoMails.Panel1.ResumeLayout(False)
        Me.SplInfoMails.Panel2.ResumeLayout(False)
        Me.SplInfoMails.ResumeLayout(False)
        Me.PnlMensaje.ResumeLayout(False)
        Me.PnlMensaje.PerformLayout()
        Me.PnlHuella.ResumeLayout(False)
        Me.PnlHuella.PerformLayout()
        Me.PnlAsunto.ResumeLayout(False)
        Me.PnlAsunto.PerformLayout()
        Me.PnlEmail.ResumeLayout(False)
        Me.PnlEmail.PerformLayout()
        Me.FrmEnvioReenvio.ResumeLayout(False)
        Me.FrmEnvioReenvio.PerformLayout()
        CType(Me.CmbTipoReenvioAviso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoEnvioCorreo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TbcDatos As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents UITbDatosGAIA As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GrdDatosGAIA As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents FrmFiltrosDatosGAIA As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents CmbDocEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbDocRole As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents NtbIDDocumento As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblIDDocumento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbDocFormat As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblDocRole As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDocFormat As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPartySender As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDocEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPartyReceiver As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtReceptor As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtEmisor As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents UIStatus As Janus.Windows.UI.StatusBar.UIStatusBar
    Friend WithEvents UITbDatosParties As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UITbDatosPreferences As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GrdDatosParties As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GrdDatosPreferences As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents SplClientes As System.Windows.Forms.SplitContainer
    Friend WithEvents GrdClientesRegistrados As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents SplPreferencias As System.Windows.Forms.SplitContainer
    Friend WithEvents FrmFicherosPrefEnviados As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmPreferenciasRegistradas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmClientesEnviados As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmClientesReg As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlEmailHuella As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents SplInfoMails As System.Windows.Forms.SplitContainer
    Friend WithEvents FrmEnvioReenvio As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents CmbTipoReenvioAviso As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblTipoReenvioAviso As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbDiasReenvioAviso As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblDiasReenvioAviso As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTipoEnvioCorreo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblTipoEnvioCorreo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ChkConGarantiasVideo As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents PnlMensaje As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TxtMensaje As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblMensaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PnlHuella As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TxtHuella As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblHuella As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PnlAsunto As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TxtAsunto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblAsunto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PnlEmail As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TxtEmail As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblEmailOrigen As Cyrinex.Expertis.Engine.UI.Label
End Class
