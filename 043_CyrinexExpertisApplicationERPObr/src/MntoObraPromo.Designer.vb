Partial Class MntoObraPromo
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabPromo As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageTipoLocal As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageLocales As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageCabeceraObra As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridTipoLocal As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridLocales As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlTotalTipoLocal As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlTotalLocales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtNObra As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblNObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescObra As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTotalObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalObra As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalVentas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalVentas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents OpenDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fraDireccion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtiPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblCodPostal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCodPostal As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDireccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDireccion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fraFechas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaFin As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaFin As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblIDTipoObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescTipoObra As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIdTipoObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fraCContables As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblCCAnticipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescCCAnticipo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblCCPrestamoHip As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescCCPrestamoHip As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblCCCompCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescCCCompCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fraContratos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblPathContrato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblURLContrato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fraIRPF As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblPathIRPF As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblURLPath As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPathContrato As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents CmdPathContrato As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdContratoWord As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdUrlContrato As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents txtURLContrato As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtPathIRPF As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents CmdPathIRPF As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdIRPFWord As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdUrlIRPF As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents txtUrlIRPF As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents AdvCCAnticipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvCCPrestamoHip As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvCCCompCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoObraPromo))
        Dim GridTipoLocal_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridTipoLocal_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridLocales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridLocales_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim cmbEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.TabPromo = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageCabeceraObra = New Janus.Windows.UI.Tab.UITabPage
        Me.fraContratos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblPathContrato = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPathContrato = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.CmdPathContrato = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdContratoWord = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmdUrlContrato = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblURLContrato = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtURLContrato = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fraIRPF = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblPathIRPF = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPathIRPF = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.CmdPathIRPF = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdIRPFWord = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmdUrlIRPF = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblURLPath = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtUrlIRPF = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fraCContables = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblCCAnticipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescCCAnticipo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCCAnticipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCCPrestamoHip = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescCCPrestamoHip = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCCPrestamoHip = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCCCompCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescCCCompCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCCCompCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fraDireccion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtiPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCodPostal = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCodPostal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fraFechas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaFin = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaFin = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblIDTipoObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescTipoObra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdTipoObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TabPageTipoLocal = New Janus.Windows.UI.Tab.UITabPage
        Me.GridTipoLocal = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlTotalTipoLocal = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTotalObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalObra = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TabPageLocales = New Janus.Windows.UI.Tab.UITabPage
        Me.GridLocales = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlTotalLocales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTotalVentas = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalVentas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblNObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNObra = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.txtDescObra = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.OpenDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.FolderDialog1 = New System.Windows.Forms.FolderBrowserDialog
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.TabPromo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPromo.SuspendLayout()
        Me.TabPageCabeceraObra.SuspendLayout()
        Me.fraContratos.SuspendLayout()
        Me.fraIRPF.SuspendLayout()
        Me.fraCContables.SuspendLayout()
        Me.Panel1.suspendlayout()
        Me.fraDireccion.SuspendLayout()
        Me.fraFechas.SuspendLayout()
        Me.TabPageTipoLocal.SuspendLayout()
        CType(Me.GridTipoLocal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTotalTipoLocal.suspendlayout()
        Me.TabPageLocales.SuspendLayout()
        CType(Me.GridLocales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTotalLocales.suspendlayout()
        Me.pnlCabecera.suspendlayout()
        CType(Me.cmbEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(696, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabPromo)
        Me.MainPanel.Controls.Add(Me.pnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(688, 436)
        '
        'TabPromo
        '
        Me.TabPromo.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabPromo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPromo.Location = New System.Drawing.Point(0, 27)
        Me.TabPromo.Name = "TabPromo"
        Me.TabPromo.Size = New System.Drawing.Size(688, 409)
        Me.TabPromo.TabIndex = 0
        Me.TabPromo.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageCabeceraObra, Me.TabPageTipoLocal, Me.TabPageLocales})
        Me.TabPromo.Text = "Contratos"
        Me.TabPromo.UseThemes = True
        '
        'TabPageCabeceraObra
        '
        Me.TabPageCabeceraObra.Controls.Add(Me.fraContratos)
        Me.TabPageCabeceraObra.Controls.Add(Me.fraIRPF)
        Me.TabPageCabeceraObra.Controls.Add(Me.fraCContables)
        Me.TabPageCabeceraObra.Controls.Add(Me.Panel1)
        Me.TabPageCabeceraObra.Key = "CabeceraObra"
        Me.TabPageCabeceraObra.Location = New System.Drawing.Point(1, 21)
        Me.TabPageCabeceraObra.Name = "TabPageCabeceraObra"
        Me.TabPageCabeceraObra.Size = New System.Drawing.Size(686, 387)
        Me.TabPageCabeceraObra.TabStop = True
        Me.TabPageCabeceraObra.Text = "Cabecera Obra"
        '
        'fraContratos
        '
        Me.fraContratos.Controls.Add(Me.lblPathContrato)
        Me.fraContratos.Controls.Add(Me.txtPathContrato)
        Me.fraContratos.Controls.Add(Me.CmdPathContrato)
        Me.fraContratos.Controls.Add(Me.cmdContratoWord)
        Me.fraContratos.Controls.Add(Me.CmdUrlContrato)
        Me.fraContratos.Controls.Add(Me.lblURLContrato)
        Me.fraContratos.Controls.Add(Me.txtURLContrato)
        Me.fraContratos.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraContratos.Location = New System.Drawing.Point(0, 302)
        Me.fraContratos.Name = "fraContratos"
        Me.fraContratos.Size = New System.Drawing.Size(686, 72)
        Me.fraContratos.TabIndex = 44
        Me.fraContratos.TabStop = False
        Me.fraContratos.Text = "Contratos"
        '
        'lblPathContrato
        '
        Me.lblPathContrato.Location = New System.Drawing.Point(8, 48)
        Me.lblPathContrato.Name = "lblPathContrato"
        Me.lblPathContrato.Size = New System.Drawing.Size(86, 13)
        Me.lblPathContrato.TabIndex = 22
        Me.lblPathContrato.Text = "Path Contrato"
        '
        'txtPathContrato
        '
        Me.TryDataBinding(Me.txtPathContrato, New System.Windows.Forms.Binding("Text", Me, "PathContrato", True))
        Me.txtPathContrato.DisabledBackColor = System.Drawing.Color.White
        Me.txtPathContrato.Location = New System.Drawing.Point(96, 44)
        Me.txtPathContrato.Name = "txtPathContrato"
        Me.txtPathContrato.Size = New System.Drawing.Size(536, 21)
        Me.txtPathContrato.TabIndex = 17
        '
        'CmdPathContrato
        '
        Me.CmdPathContrato.ImageIndex = 0
        Me.CmdPathContrato.ImageList = Me.ImageList1
        Me.CmdPathContrato.Location = New System.Drawing.Point(636, 44)
        Me.CmdPathContrato.Name = "CmdPathContrato"
        Me.CmdPathContrato.Size = New System.Drawing.Size(21, 21)
        Me.CmdPathContrato.TabIndex = 18
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "note_pinned.ico")
        Me.ImageList1.Images.SetKeyName(3, "note_add.ico")
        Me.ImageList1.Images.SetKeyName(4, "note_find.ico")
        '
        'cmdContratoWord
        '
        Me.cmdContratoWord.ImageIndex = 1
        Me.cmdContratoWord.ImageList = Me.ImageList1
        Me.cmdContratoWord.Location = New System.Drawing.Point(660, 19)
        Me.cmdContratoWord.Name = "cmdContratoWord"
        Me.cmdContratoWord.Size = New System.Drawing.Size(21, 21)
        Me.cmdContratoWord.TabIndex = 16
        '
        'CmdUrlContrato
        '
        Me.CmdUrlContrato.ImageIndex = 0
        Me.CmdUrlContrato.ImageList = Me.ImageList1
        Me.CmdUrlContrato.Location = New System.Drawing.Point(636, 19)
        Me.CmdUrlContrato.Name = "CmdUrlContrato"
        Me.CmdUrlContrato.Size = New System.Drawing.Size(21, 21)
        Me.CmdUrlContrato.TabIndex = 15
        '
        'lblURLContrato
        '
        Me.lblURLContrato.Location = New System.Drawing.Point(8, 23)
        Me.lblURLContrato.Name = "lblURLContrato"
        Me.lblURLContrato.Size = New System.Drawing.Size(77, 13)
        Me.lblURLContrato.TabIndex = 28
        Me.lblURLContrato.Text = "Url Contrato"
        '
        'txtURLContrato
        '
        Me.TryDataBinding(Me.txtURLContrato, New System.Windows.Forms.Binding("Text", Me, "URLContratoTipo", True))
        Me.txtURLContrato.DisabledBackColor = System.Drawing.Color.White
        Me.txtURLContrato.Location = New System.Drawing.Point(96, 19)
        Me.txtURLContrato.Name = "txtURLContrato"
        Me.txtURLContrato.Size = New System.Drawing.Size(536, 21)
        Me.txtURLContrato.TabIndex = 14
        '
        'fraIRPF
        '
        Me.fraIRPF.Controls.Add(Me.lblPathIRPF)
        Me.fraIRPF.Controls.Add(Me.txtPathIRPF)
        Me.fraIRPF.Controls.Add(Me.CmdPathIRPF)
        Me.fraIRPF.Controls.Add(Me.cmdIRPFWord)
        Me.fraIRPF.Controls.Add(Me.CmdUrlIRPF)
        Me.fraIRPF.Controls.Add(Me.lblURLPath)
        Me.fraIRPF.Controls.Add(Me.txtUrlIRPF)
        Me.fraIRPF.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraIRPF.Location = New System.Drawing.Point(0, 230)
        Me.fraIRPF.Name = "fraIRPF"
        Me.fraIRPF.Size = New System.Drawing.Size(686, 72)
        Me.fraIRPF.TabIndex = 43
        Me.fraIRPF.TabStop = False
        Me.fraIRPF.Text = "I.R.P.F."
        '
        'lblPathIRPF
        '
        Me.lblPathIRPF.Location = New System.Drawing.Point(8, 48)
        Me.lblPathIRPF.Name = "lblPathIRPF"
        Me.lblPathIRPF.Size = New System.Drawing.Size(78, 13)
        Me.lblPathIRPF.TabIndex = 22
        Me.lblPathIRPF.Text = "Path I.R.P.F."
        '
        'txtPathIRPF
        '
        Me.TryDataBinding(Me.txtPathIRPF, New System.Windows.Forms.Binding("Text", Me, "PathIRPF", True))
        Me.txtPathIRPF.DisabledBackColor = System.Drawing.Color.White
        Me.txtPathIRPF.Location = New System.Drawing.Point(96, 44)
        Me.txtPathIRPF.Name = "txtPathIRPF"
        Me.txtPathIRPF.Size = New System.Drawing.Size(536, 21)
        Me.txtPathIRPF.TabIndex = 22
        '
        'CmdPathIRPF
        '
        Me.CmdPathIRPF.ImageIndex = 0
        Me.CmdPathIRPF.ImageList = Me.ImageList1
        Me.CmdPathIRPF.Location = New System.Drawing.Point(636, 44)
        Me.CmdPathIRPF.Name = "CmdPathIRPF"
        Me.CmdPathIRPF.Size = New System.Drawing.Size(21, 21)
        Me.CmdPathIRPF.TabIndex = 23
        '
        'cmdIRPFWord
        '
        Me.cmdIRPFWord.ImageIndex = 1
        Me.cmdIRPFWord.ImageList = Me.ImageList1
        Me.cmdIRPFWord.Location = New System.Drawing.Point(660, 19)
        Me.cmdIRPFWord.Name = "cmdIRPFWord"
        Me.cmdIRPFWord.Size = New System.Drawing.Size(21, 21)
        Me.cmdIRPFWord.TabIndex = 21
        '
        'CmdUrlIRPF
        '
        Me.CmdUrlIRPF.ImageIndex = 0
        Me.CmdUrlIRPF.ImageList = Me.ImageList1
        Me.CmdUrlIRPF.Location = New System.Drawing.Point(636, 19)
        Me.CmdUrlIRPF.Name = "CmdUrlIRPF"
        Me.CmdUrlIRPF.Size = New System.Drawing.Size(21, 21)
        Me.CmdUrlIRPF.TabIndex = 20
        '
        'lblURLPath
        '
        Me.lblURLPath.Location = New System.Drawing.Point(8, 23)
        Me.lblURLPath.Name = "lblURLPath"
        Me.lblURLPath.Size = New System.Drawing.Size(69, 13)
        Me.lblURLPath.TabIndex = 28
        Me.lblURLPath.Text = "Url I.R.P.F."
        '
        'txtUrlIRPF
        '
        Me.TryDataBinding(Me.txtUrlIRPF, New System.Windows.Forms.Binding("Text", Me, "URLIRPFTipo", True))
        Me.txtUrlIRPF.DisabledBackColor = System.Drawing.Color.White
        Me.txtUrlIRPF.Location = New System.Drawing.Point(96, 19)
        Me.txtUrlIRPF.Name = "txtUrlIRPF"
        Me.txtUrlIRPF.Size = New System.Drawing.Size(536, 21)
        Me.txtUrlIRPF.TabIndex = 19
        '
        'fraCContables
        '
        Me.fraCContables.Controls.Add(Me.lblCCAnticipo)
        Me.fraCContables.Controls.Add(Me.ulDescCCAnticipo)
        Me.fraCContables.Controls.Add(Me.AdvCCAnticipo)
        Me.fraCContables.Controls.Add(Me.lblCCPrestamoHip)
        Me.fraCContables.Controls.Add(Me.ulDescCCPrestamoHip)
        Me.fraCContables.Controls.Add(Me.AdvCCPrestamoHip)
        Me.fraCContables.Controls.Add(Me.lblCCCompCliente)
        Me.fraCContables.Controls.Add(Me.ulDescCCCompCliente)
        Me.fraCContables.Controls.Add(Me.AdvCCCompCliente)
        Me.fraCContables.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraCContables.Location = New System.Drawing.Point(0, 124)
        Me.fraCContables.Name = "fraCContables"
        Me.fraCContables.Size = New System.Drawing.Size(686, 106)
        Me.fraCContables.TabIndex = 45
        Me.fraCContables.TabStop = False
        Me.fraCContables.Text = "Cuentas Contables"
        '
        'lblCCAnticipo
        '
        Me.lblCCAnticipo.Location = New System.Drawing.Point(8, 28)
        Me.lblCCAnticipo.Name = "lblCCAnticipo"
        Me.lblCCAnticipo.Size = New System.Drawing.Size(86, 13)
        Me.lblCCAnticipo.TabIndex = 0
        Me.lblCCAnticipo.Text = "C. C. Anticipo"
        '
        'ulDescCCAnticipo
        '
        Me.ulDescCCAnticipo.Location = New System.Drawing.Point(291, 23)
        Me.ulDescCCAnticipo.Name = "ulDescCCAnticipo"
        Me.ulDescCCAnticipo.Size = New System.Drawing.Size(389, 23)
        Me.ulDescCCAnticipo.TabIndex = 1
        '
        'AdvCCAnticipo
        '
        Me.TryDataBinding(Me.AdvCCAnticipo, New System.Windows.Forms.Binding("Text", Me, "CCAnticipo", True))
        Me.AdvCCAnticipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCCAnticipo.EntityName = "PlanContable"
        Me.AdvCCAnticipo.Location = New System.Drawing.Point(170, 23)
        Me.AdvCCAnticipo.Name = "AdvCCAnticipo"
        Me.AdvCCAnticipo.PrimaryDataFields = "CCAnticipo"
        Me.AdvCCAnticipo.SecondaryDataFields = "IDCContable"
        Me.AdvCCAnticipo.Size = New System.Drawing.Size(117, 23)
        Me.AdvCCAnticipo.TabIndex = 11
        Me.AdvCCAnticipo.ViewName = "tbPlanContable"
        '
        'lblCCPrestamoHip
        '
        Me.lblCCPrestamoHip.Location = New System.Drawing.Point(8, 54)
        Me.lblCCPrestamoHip.Name = "lblCCPrestamoHip"
        Me.lblCCPrestamoHip.Size = New System.Drawing.Size(121, 13)
        Me.lblCCPrestamoHip.TabIndex = 12
        Me.lblCCPrestamoHip.Text = "C. C. Prestamo Hip."
        '
        'ulDescCCPrestamoHip
        '
        Me.ulDescCCPrestamoHip.Location = New System.Drawing.Point(291, 49)
        Me.ulDescCCPrestamoHip.Name = "ulDescCCPrestamoHip"
        Me.ulDescCCPrestamoHip.Size = New System.Drawing.Size(389, 23)
        Me.ulDescCCPrestamoHip.TabIndex = 13
        '
        'AdvCCPrestamoHip
        '
        Me.TryDataBinding(Me.AdvCCPrestamoHip, New System.Windows.Forms.Binding("Text", Me, "CCPrestamoHip", True))
        Me.AdvCCPrestamoHip.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCCPrestamoHip.EntityName = "PlanContable"
        Me.AdvCCPrestamoHip.Location = New System.Drawing.Point(170, 49)
        Me.AdvCCPrestamoHip.Name = "AdvCCPrestamoHip"
        Me.AdvCCPrestamoHip.PrimaryDataFields = "CCPrestamoHip"
        Me.AdvCCPrestamoHip.SecondaryDataFields = "IDCContable"
        Me.AdvCCPrestamoHip.Size = New System.Drawing.Size(117, 23)
        Me.AdvCCPrestamoHip.TabIndex = 12
        Me.AdvCCPrestamoHip.ViewName = "tbPlanContable"
        '
        'lblCCCompCliente
        '
        Me.lblCCCompCliente.Location = New System.Drawing.Point(8, 80)
        Me.lblCCCompCliente.Name = "lblCCCompCliente"
        Me.lblCCCompCliente.Size = New System.Drawing.Size(162, 13)
        Me.lblCCCompCliente.TabIndex = 14
        Me.lblCCCompCliente.Text = "C. C. Compromiso  Cliente"
        '
        'ulDescCCCompCliente
        '
        Me.ulDescCCCompCliente.Location = New System.Drawing.Point(291, 75)
        Me.ulDescCCCompCliente.Name = "ulDescCCCompCliente"
        Me.ulDescCCCompCliente.Size = New System.Drawing.Size(389, 23)
        Me.ulDescCCCompCliente.TabIndex = 15
        '
        'AdvCCCompCliente
        '
        Me.TryDataBinding(Me.AdvCCCompCliente, New System.Windows.Forms.Binding("Text", Me, "CCCompCliente", True))
        Me.AdvCCCompCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCCCompCliente.EntityName = "PlanContable"
        Me.AdvCCCompCliente.Location = New System.Drawing.Point(170, 75)
        Me.AdvCCCompCliente.Name = "AdvCCCompCliente"
        Me.AdvCCCompCliente.PrimaryDataFields = "CCCompCliente"
        Me.AdvCCCompCliente.SecondaryDataFields = "IDCContable"
        Me.AdvCCCompCliente.Size = New System.Drawing.Size(117, 23)
        Me.AdvCCCompCliente.TabIndex = 13
        Me.AdvCCCompCliente.ViewName = "tbPlanContable"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.fraDireccion)
        Me.Panel1.Controls.Add(Me.fraFechas)
        Me.Panel1.Controls.Add(Me.lblIDTipoObra)
        Me.Panel1.Controls.Add(Me.ulDescTipoObra)
        Me.Panel1.Controls.Add(Me.advIdTipoObra)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(686, 124)
        Me.Panel1.TabIndex = 35
        '
        'fraDireccion
        '
        Me.fraDireccion.Controls.Add(Me.lblPoblacion)
        Me.fraDireccion.Controls.Add(Me.txtiPoblacion)
        Me.fraDireccion.Controls.Add(Me.lblCodPostal)
        Me.fraDireccion.Controls.Add(Me.txtCodPostal)
        Me.fraDireccion.Controls.Add(Me.lblProvincia)
        Me.fraDireccion.Controls.Add(Me.txtProvincia)
        Me.fraDireccion.Controls.Add(Me.lblDireccion)
        Me.fraDireccion.Controls.Add(Me.txtDireccion)
        Me.fraDireccion.Location = New System.Drawing.Point(115, 34)
        Me.fraDireccion.Name = "fraDireccion"
        Me.fraDireccion.Size = New System.Drawing.Size(570, 86)
        Me.fraDireccion.TabIndex = 36
        Me.fraDireccion.TabStop = False
        Me.fraDireccion.Text = "Dirección de la Obra"
        '
        'lblPoblacion
        '
        Me.lblPoblacion.Location = New System.Drawing.Point(130, 56)
        Me.lblPoblacion.Name = "lblPoblacion"
        Me.lblPoblacion.Size = New System.Drawing.Size(61, 13)
        Me.lblPoblacion.TabIndex = 0
        Me.lblPoblacion.Text = "Población"
        '
        'txtiPoblacion
        '
        Me.TryDataBinding(Me.txtiPoblacion, New System.Windows.Forms.Binding("Text", Me, "Poblacion", True))
        Me.txtiPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtiPoblacion.Location = New System.Drawing.Point(191, 52)
        Me.txtiPoblacion.Name = "txtiPoblacion"
        Me.txtiPoblacion.Size = New System.Drawing.Size(194, 21)
        Me.txtiPoblacion.TabIndex = 9
        '
        'lblCodPostal
        '
        Me.lblCodPostal.Location = New System.Drawing.Point(8, 56)
        Me.lblCodPostal.Name = "lblCodPostal"
        Me.lblCodPostal.Size = New System.Drawing.Size(58, 13)
        Me.lblCodPostal.TabIndex = 10
        Me.lblCodPostal.Text = "C. Postal"
        '
        'txtCodPostal
        '
        Me.TryDataBinding(Me.txtCodPostal, New System.Windows.Forms.Binding("Text", Me, "CodPostal", True))
        Me.txtCodPostal.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodPostal.Location = New System.Drawing.Point(69, 52)
        Me.txtCodPostal.Name = "txtCodPostal"
        Me.txtCodPostal.Size = New System.Drawing.Size(55, 21)
        Me.txtCodPostal.TabIndex = 8
        '
        'lblProvincia
        '
        Me.lblProvincia.Location = New System.Drawing.Point(391, 56)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(59, 13)
        Me.lblProvincia.TabIndex = 11
        Me.lblProvincia.Text = "Provincia"
        '
        'txtProvincia
        '
        Me.TryDataBinding(Me.txtProvincia, New System.Windows.Forms.Binding("Text", Me, "Provincia", True))
        Me.txtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.txtProvincia.Location = New System.Drawing.Point(456, 52)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(110, 21)
        Me.txtProvincia.TabIndex = 10
        '
        'lblDireccion
        '
        Me.lblDireccion.Location = New System.Drawing.Point(8, 30)
        Me.lblDireccion.Name = "lblDireccion"
        Me.lblDireccion.Size = New System.Drawing.Size(60, 13)
        Me.lblDireccion.TabIndex = 12
        Me.lblDireccion.Text = "Dirección"
        '
        'txtDireccion
        '
        Me.TryDataBinding(Me.txtDireccion, New System.Windows.Forms.Binding("Text", Me, "Direccion", True))
        Me.txtDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.txtDireccion.Location = New System.Drawing.Point(69, 26)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(497, 21)
        Me.txtDireccion.TabIndex = 7
        '
        'fraFechas
        '
        Me.fraFechas.Controls.Add(Me.lblFechaInicio)
        Me.fraFechas.Controls.Add(Me.cbxFechaInicio)
        Me.fraFechas.Controls.Add(Me.lblFechaFin)
        Me.fraFechas.Controls.Add(Me.fwiFechaFin)
        Me.fraFechas.Location = New System.Drawing.Point(1, 0)
        Me.fraFechas.Name = "fraFechas"
        Me.fraFechas.Size = New System.Drawing.Size(112, 120)
        Me.fraFechas.TabIndex = 35
        Me.fraFechas.TabStop = False
        Me.fraFechas.Text = "Fechas"
        '
        'lblFechaInicio
        '
        Me.lblFechaInicio.Location = New System.Drawing.Point(8, 18)
        Me.lblFechaInicio.Name = "lblFechaInicio"
        Me.lblFechaInicio.Size = New System.Drawing.Size(75, 13)
        Me.lblFechaInicio.TabIndex = 0
        Me.lblFechaInicio.Text = "Fecha Inicio"
        '
        'cbxFechaInicio
        '
        Me.TryDataBinding(Me.cbxFechaInicio, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicio", True))
        Me.cbxFechaInicio.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicio.Location = New System.Drawing.Point(8, 39)
        Me.cbxFechaInicio.Name = "cbxFechaInicio"
        Me.cbxFechaInicio.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaInicio.TabIndex = 3
        '
        'lblFechaFin
        '
        Me.lblFechaFin.Location = New System.Drawing.Point(8, 66)
        Me.lblFechaFin.Name = "lblFechaFin"
        Me.lblFechaFin.Size = New System.Drawing.Size(60, 13)
        Me.lblFechaFin.TabIndex = 4
        Me.lblFechaFin.Text = "Fecha Fin"
        '
        'fwiFechaFin
        '
        Me.TryDataBinding(Me.fwiFechaFin, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFin", True))
        Me.fwiFechaFin.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaFin.Location = New System.Drawing.Point(8, 87)
        Me.fwiFechaFin.Name = "fwiFechaFin"
        Me.fwiFechaFin.Size = New System.Drawing.Size(96, 21)
        Me.fwiFechaFin.TabIndex = 4
        '
        'lblIDTipoObra
        '
        Me.lblIDTipoObra.Location = New System.Drawing.Point(117, 12)
        Me.lblIDTipoObra.Name = "lblIDTipoObra"
        Me.lblIDTipoObra.Size = New System.Drawing.Size(63, 13)
        Me.lblIDTipoObra.TabIndex = 37
        Me.lblIDTipoObra.Text = "Tipo Obra"
        '
        'ulDescTipoObra
        '
        Me.TryDataBinding(Me.ulDescTipoObra, New System.Windows.Forms.Binding("Text", Me.advIdTipoObra, "DescTipoObra", True))
        Me.ulDescTipoObra.Location = New System.Drawing.Point(248, 7)
        Me.ulDescTipoObra.Name = "ulDescTipoObra"
        Me.ulDescTipoObra.Size = New System.Drawing.Size(433, 23)
        Me.ulDescTipoObra.TabIndex = 38
        '
        'advIdTipoObra
        '
        Me.TryDataBinding(Me.advIdTipoObra, New System.Windows.Forms.Binding("Text", Me, "IDTipoObra", True))
        Me.advIdTipoObra.DisabledBackColor = System.Drawing.Color.White
        Me.advIdTipoObra.EntityName = "ObraTipo"
        Me.advIdTipoObra.Location = New System.Drawing.Point(184, 7)
        Me.advIdTipoObra.Name = "advIdTipoObra"
        Me.advIdTipoObra.PrimaryDataFields = "IDTipoObra"
        Me.advIdTipoObra.SecondaryDataFields = "IDTipoObra"
        Me.advIdTipoObra.Size = New System.Drawing.Size(60, 23)
        Me.advIdTipoObra.TabIndex = 34
        Me.advIdTipoObra.ViewName = "tbObraTipo"
        '
        'TabPageTipoLocal
        '
        Me.TabPageTipoLocal.Controls.Add(Me.GridTipoLocal)
        Me.TabPageTipoLocal.Controls.Add(Me.pnlTotalTipoLocal)
        Me.TabPageTipoLocal.Key = "TipoLocal"
        Me.TabPageTipoLocal.Location = New System.Drawing.Point(1, 21)
        Me.TabPageTipoLocal.Name = "TabPageTipoLocal"
        Me.TabPageTipoLocal.Size = New System.Drawing.Size(686, 387)
        Me.TabPageTipoLocal.TabStop = True
        Me.TabPageTipoLocal.Text = "Composición de la Obra"
        '
        'GridTipoLocal
        '
        Me.GridTipoLocal.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDClaseLocal", "ObraPromoClaseLocal", "IDClaseLocal", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescClaseLocal", "DescTipoLocal")}))})
        GridTipoLocal_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GridTipoLocal_DesignTimeLayout_Reference_0.Instance")
        GridTipoLocal_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridTipoLocal_DesignTimeLayout_Reference_0})
        GridTipoLocal_DesignTimeLayout.LayoutString = resources.GetString("GridTipoLocal_DesignTimeLayout.LayoutString")
        Me.GridTipoLocal.DesignTimeLayout = GridTipoLocal_DesignTimeLayout
        Me.GridTipoLocal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridTipoLocal.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridTipoLocal.EntityName = "ObraPromoTipoLocal"
        Me.GridTipoLocal.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridTipoLocal.FrozenColumns = 7
        Me.GridTipoLocal.ImageList = Me.ImageList1
        Me.GridTipoLocal.Location = New System.Drawing.Point(0, 0)
        Me.GridTipoLocal.Name = "GridTipoLocal"
        Me.GridTipoLocal.PrimaryDataFields = "IDObra"
        Me.GridTipoLocal.SecondaryDataFields = "IDObra"
        Me.GridTipoLocal.Size = New System.Drawing.Size(686, 355)
        Me.GridTipoLocal.TabIndex = 24
        Me.GridTipoLocal.ViewName = "vObraPromoMntoObraPromoLocalesModelo"
        '
        'pnlTotalTipoLocal
        '
        Me.pnlTotalTipoLocal.Controls.Add(Me.lblTotalObra)
        Me.pnlTotalTipoLocal.Controls.Add(Me.txtTotalObra)
        Me.pnlTotalTipoLocal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotalTipoLocal.Location = New System.Drawing.Point(0, 355)
        Me.pnlTotalTipoLocal.Name = "pnlTotalTipoLocal"
        Me.pnlTotalTipoLocal.Size = New System.Drawing.Size(686, 32)
        Me.pnlTotalTipoLocal.TabIndex = 23
        '
        'lblTotalObra
        '
        Me.lblTotalObra.Location = New System.Drawing.Point(493, 10)
        Me.lblTotalObra.Name = "lblTotalObra"
        Me.lblTotalObra.Size = New System.Drawing.Size(67, 13)
        Me.lblTotalObra.TabIndex = 23
        Me.lblTotalObra.Text = "Total Obra"
        '
        'txtTotalObra
        '
        Me.txtTotalObra.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalObra.Enabled = False
        Me.txtTotalObra.Location = New System.Drawing.Point(565, 6)
        Me.txtTotalObra.Name = "txtTotalObra"
        Me.txtTotalObra.Size = New System.Drawing.Size(116, 21)
        Me.txtTotalObra.TabIndex = 24
        '
        'TabPageLocales
        '
        Me.TabPageLocales.Controls.Add(Me.GridLocales)
        Me.TabPageLocales.Controls.Add(Me.pnlTotalLocales)
        Me.TabPageLocales.Key = "Locales"
        Me.TabPageLocales.Location = New System.Drawing.Point(1, 21)
        Me.TabPageLocales.Name = "TabPageLocales"
        Me.TabPageLocales.Size = New System.Drawing.Size(686, 387)
        Me.TabPageLocales.TabStop = True
        Me.TabPageLocales.Text = "Locales"
        '
        'GridLocales
        '
        Me.GridLocales.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        GridLocales_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GridLocales_DesignTimeLayout_Reference_0.Instance")
        GridLocales_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridLocales_DesignTimeLayout_Reference_0})
        GridLocales_DesignTimeLayout.LayoutString = resources.GetString("GridLocales_DesignTimeLayout.LayoutString")
        Me.GridLocales.DesignTimeLayout = GridLocales_DesignTimeLayout
        Me.GridLocales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridLocales.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridLocales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridLocales.EntityName = "ObraPromoLocal"
        Me.GridLocales.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLocales.ImageList = Me.ImageList1
        Me.GridLocales.Location = New System.Drawing.Point(0, 0)
        Me.GridLocales.Name = "GridLocales"
        Me.GridLocales.PrimaryDataFields = "IDObra"
        Me.GridLocales.SecondaryDataFields = "IDObra"
        Me.GridLocales.Size = New System.Drawing.Size(686, 355)
        Me.GridLocales.TabIndex = 28
        Me.GridLocales.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridLocales.ViewName = "vObraPromoMntoObraPromoLocalesVendidos"
        '
        'pnlTotalLocales
        '
        Me.pnlTotalLocales.Controls.Add(Me.lblTotalVentas)
        Me.pnlTotalLocales.Controls.Add(Me.txtTotalVentas)
        Me.pnlTotalLocales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotalLocales.Location = New System.Drawing.Point(0, 355)
        Me.pnlTotalLocales.Name = "pnlTotalLocales"
        Me.pnlTotalLocales.Size = New System.Drawing.Size(686, 32)
        Me.pnlTotalLocales.TabIndex = 27
        '
        'lblTotalVentas
        '
        Me.lblTotalVentas.Location = New System.Drawing.Point(413, 10)
        Me.lblTotalVentas.Name = "lblTotalVentas"
        Me.lblTotalVentas.Size = New System.Drawing.Size(147, 13)
        Me.lblTotalVentas.TabIndex = 28
        Me.lblTotalVentas.Text = "Total Ventas (Sin I.V.A.)"
        '
        'txtTotalVentas
        '
        Me.txtTotalVentas.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalVentas.Enabled = False
        Me.txtTotalVentas.Location = New System.Drawing.Point(565, 6)
        Me.txtTotalVentas.Name = "txtTotalVentas"
        Me.txtTotalVentas.Size = New System.Drawing.Size(116, 21)
        Me.txtTotalVentas.TabIndex = 27
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.lblEstado)
        Me.pnlCabecera.Controls.Add(Me.cmbEstado)
        Me.pnlCabecera.Controls.Add(Me.lblNObra)
        Me.pnlCabecera.Controls.Add(Me.txtNObra)
        Me.pnlCabecera.Controls.Add(Me.txtDescObra)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(688, 27)
        Me.pnlCabecera.TabIndex = 1
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(520, 7)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 36
        Me.lblEstado.Text = "Estado"
        '
        'cmbEstado
        '
        Me.TryDataBinding(Me.cmbEstado, New System.Windows.Forms.Binding("Value", Me, "Estado", True))
        cmbEstado_DesignTimeLayout.LayoutString = resources.GetString("cmbEstado_DesignTimeLayout.LayoutString")
        Me.cmbEstado.DesignTimeLayout = cmbEstado_DesignTimeLayout
        Me.cmbEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEstado.DisplayMember = "Value"
        Me.cmbEstado.Location = New System.Drawing.Point(568, 3)
        Me.cmbEstado.Name = "cmbEstado"
        Me.cmbEstado.PrimaryDataFields = "Estado"
        Me.cmbEstado.SecondaryDataFields = "Value"
        Me.cmbEstado.SelectedIndex = -1
        Me.cmbEstado.SelectedItem = Nothing
        Me.cmbEstado.Size = New System.Drawing.Size(117, 21)
        Me.cmbEstado.TabIndex = 35
        '
        'lblNObra
        '
        Me.lblNObra.Location = New System.Drawing.Point(6, 8)
        Me.lblNObra.Name = "lblNObra"
        Me.lblNObra.Size = New System.Drawing.Size(53, 13)
        Me.lblNObra.TabIndex = 0
        Me.lblNObra.Text = "Nº Obra"
        '
        'txtNObra
        '
        Me.TryDataBinding(Me.txtNObra, New System.Windows.Forms.Binding("Text", Me, "NObra", True))
        Me.txtNObra.DisabledBackColor = System.Drawing.Color.White
        Me.txtNObra.Location = New System.Drawing.Point(64, 3)
        Me.txtNObra.Name = "txtNObra"
        Me.txtNObra.Size = New System.Drawing.Size(108, 23)
        Me.txtNObra.TabIndex = 0
        '
        'txtDescObra
        '
        Me.TryDataBinding(Me.txtDescObra, New System.Windows.Forms.Binding("Text", Me, "DescObra", True))
        Me.txtDescObra.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescObra.Location = New System.Drawing.Point(176, 3)
        Me.txtDescObra.Name = "txtDescObra"
        Me.txtDescObra.Size = New System.Drawing.Size(340, 21)
        Me.txtDescObra.TabIndex = 1
        '
        'OpenDialog1
        '
        Me.OpenDialog1.DefaultExt = "*.doc"
        '
        'MntoObraPromo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "ObraCabecera"
        Me.Name = "MntoObraPromo"
        Me.NavigationFields = "NObra"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtNObra})
        Me.ViewName = "frmMntoObraPromo"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TabPromo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPromo.ResumeLayout(False)
        Me.TabPageCabeceraObra.ResumeLayout(False)
        Me.fraContratos.ResumeLayout(False)
        Me.fraContratos.PerformLayout()
        Me.fraIRPF.ResumeLayout(False)
        Me.fraIRPF.PerformLayout()
        Me.fraCContables.ResumeLayout(False)
        Me.fraCContables.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.fraDireccion.ResumeLayout(False)
        Me.fraDireccion.PerformLayout()
        Me.fraFechas.ResumeLayout(False)
        Me.fraFechas.PerformLayout()
        Me.TabPageTipoLocal.ResumeLayout(False)
        CType(Me.GridTipoLocal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTotalTipoLocal.ResumeLayout(False)
        Me.pnlTotalTipoLocal.PerformLayout()
        Me.TabPageLocales.ResumeLayout(False)
        CType(Me.GridLocales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTotalLocales.ResumeLayout(False)
        Me.pnlTotalLocales.PerformLayout()
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlCabecera.PerformLayout()
        CType(Me.cmbEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
