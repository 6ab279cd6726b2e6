<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgTarifa
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Public WithEvents FraCabecera As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents txtIDTarifa As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblIDTarifa As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtDescTarifa As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblDescTarifa As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FraFormula As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents txtTextoFormula As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblTextoFormula As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cmbTipoTarifa As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents PicSinForm As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents FraGradoGrados As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents pnlIncPrecioGrado As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents txtIncGrado As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblIncGrado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblIncPrecio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtIncPrecio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents GridBdgTarifaGrado As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents FraPremioPenal As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblMenosGrado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtMenosGrado As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblGradoInf As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtGradoInf As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblMasGrado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtMasGrado As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblGradoSup As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtGradoSup As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents FraGrados As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents Panel5 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents pnlGradosVariable As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblVariable As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvVariable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents Grid1 As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents ulblDescVariable As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents TabConfiguraTarifa As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents TabPageVariables As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageFormula As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageGrado As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents cmdValidate As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents pnlTopFormula As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblTipoTarifa As Cyrinex.Expertis.Engine.UI.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridBdgTarifaGrado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbTipoTarifa_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgTarifa))
        Me.FraCabecera = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmbTipoTarifa = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoTarifa = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDTarifa = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDTarifa = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescTarifa = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescTarifa = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FraFormula = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtTextoFormula = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlTopFormula = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTextoFormula = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmdValidate = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraPremioPenal = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblMenosGrado = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtMenosGrado = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblGradoInf = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtGradoInf = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblMasGrado = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtMasGrado = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblGradoSup = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtGradoSup = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FraGradoGrados = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridBdgTarifaGrado = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlIncPrecioGrado = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtIncGrado = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIncGrado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIncPrecio = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIncPrecio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.PicSinForm = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraGrados = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Panel5 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Grid1 = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlGradosVariable = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulblDescVariable = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblVariable = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvVariable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TabConfiguraTarifa = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageVariables = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageFormula = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageGrado = New Janus.Windows.UI.Tab.UITabPage
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.FraCabecera.SuspendLayout()
        CType(Me.cmbTipoTarifa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraFormula.SuspendLayout()
        Me.pnlTopFormula.SuspendLayout()
        Me.FraPremioPenal.SuspendLayout()
        Me.FraGradoGrados.SuspendLayout()
        CType(Me.GridBdgTarifaGrado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIncPrecioGrado.SuspendLayout()
        Me.PicSinForm.SuspendLayout()
        Me.FraGrados.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGradosVariable.SuspendLayout()
        CType(Me.TabConfiguraTarifa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabConfiguraTarifa.SuspendLayout()
        Me.TabPageVariables.SuspendLayout()
        Me.TabPageFormula.SuspendLayout()
        Me.TabPageGrado.SuspendLayout()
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
        Me.MainPanel.Controls.Add(Me.TabConfiguraTarifa)
        Me.MainPanel.Controls.Add(Me.FraCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(688, 476)
        '
        'FraCabecera
        '
        Me.FraCabecera.Controls.Add(Me.cmbTipoTarifa)
        Me.FraCabecera.Controls.Add(Me.lblTipoTarifa)
        Me.FraCabecera.Controls.Add(Me.lblIDTarifa)
        Me.FraCabecera.Controls.Add(Me.txtIDTarifa)
        Me.FraCabecera.Controls.Add(Me.lblDescTarifa)
        Me.FraCabecera.Controls.Add(Me.txtDescTarifa)
        Me.FraCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraCabecera.Location = New System.Drawing.Point(0, 0)
        Me.FraCabecera.Name = "FraCabecera"
        Me.FraCabecera.Size = New System.Drawing.Size(688, 105)
        Me.FraCabecera.TabIndex = 13
        Me.FraCabecera.TabStop = False
        '
        'cmbTipoTarifa
        '
        Me.TryDataBinding(Me.cmbTipoTarifa, New System.Windows.Forms.Binding("Value", Me, "TipoTarifa", True))
        cmbTipoTarifa_DesignTimeLayout.LayoutString = resources.GetString("cmbTipoTarifa_DesignTimeLayout.LayoutString")
        Me.cmbTipoTarifa.DesignTimeLayout = cmbTipoTarifa_DesignTimeLayout
        Me.cmbTipoTarifa.DisabledBackColor = System.Drawing.Color.White
        Me.cmbTipoTarifa.Location = New System.Drawing.Point(76, 70)
        Me.cmbTipoTarifa.Name = "cmbTipoTarifa"
        Me.cmbTipoTarifa.SelectedIndex = -1
        Me.cmbTipoTarifa.SelectedItem = Nothing
        Me.cmbTipoTarifa.Size = New System.Drawing.Size(129, 21)
        Me.cmbTipoTarifa.TabIndex = 20
        '
        'lblTipoTarifa
        '
        Me.lblTipoTarifa.Location = New System.Drawing.Point(10, 74)
        Me.lblTipoTarifa.Name = "lblTipoTarifa"
        Me.lblTipoTarifa.Size = New System.Drawing.Size(67, 13)
        Me.lblTipoTarifa.TabIndex = 19
        Me.lblTipoTarifa.Text = "Tipo Tarifa"
        '
        'lblIDTarifa
        '
        Me.lblIDTarifa.Location = New System.Drawing.Point(10, 17)
        Me.lblIDTarifa.Name = "lblIDTarifa"
        Me.lblIDTarifa.Size = New System.Drawing.Size(39, 13)
        Me.lblIDTarifa.TabIndex = 0
        Me.lblIDTarifa.Text = "Tarifa"
        '
        'txtIDTarifa
        '
        Me.TryDataBinding(Me.txtIDTarifa, New System.Windows.Forms.Binding("Text", Me, "IDTarifa", True))
        Me.txtIDTarifa.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDTarifa.Location = New System.Drawing.Point(76, 13)
        Me.txtIDTarifa.Name = "txtIDTarifa"
        Me.txtIDTarifa.Size = New System.Drawing.Size(80, 21)
        Me.txtIDTarifa.TabIndex = 17
        '
        'lblDescTarifa
        '
        Me.lblDescTarifa.Location = New System.Drawing.Point(10, 45)
        Me.lblDescTarifa.Name = "lblDescTarifa"
        Me.lblDescTarifa.Size = New System.Drawing.Size(52, 13)
        Me.lblDescTarifa.TabIndex = 18
        Me.lblDescTarifa.Text = "Nombre"
        '
        'txtDescTarifa
        '
        Me.TryDataBinding(Me.txtDescTarifa, New System.Windows.Forms.Binding("Text", Me, "DescTarifa", True))
        Me.txtDescTarifa.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescTarifa.Location = New System.Drawing.Point(76, 41)
        Me.txtDescTarifa.Name = "txtDescTarifa"
        Me.txtDescTarifa.Size = New System.Drawing.Size(600, 21)
        Me.txtDescTarifa.TabIndex = 18
        '
        'FraFormula
        '
        Me.FraFormula.Controls.Add(Me.txtTextoFormula)
        Me.FraFormula.Controls.Add(Me.pnlTopFormula)
        Me.FraFormula.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraFormula.Location = New System.Drawing.Point(0, 0)
        Me.FraFormula.Name = "FraFormula"
        Me.FraFormula.Size = New System.Drawing.Size(686, 349)
        Me.FraFormula.TabIndex = 22
        Me.FraFormula.TabStop = False
        '
        'txtTextoFormula
        '
        Me.TryDataBinding(Me.txtTextoFormula, New System.Windows.Forms.Binding("Text", Me, "TextoFormula", True))
        Me.txtTextoFormula.DisabledBackColor = System.Drawing.Color.White
        Me.txtTextoFormula.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTextoFormula.Location = New System.Drawing.Point(3, 56)
        Me.txtTextoFormula.Multiline = True
        Me.txtTextoFormula.Name = "txtTextoFormula"
        Me.txtTextoFormula.Size = New System.Drawing.Size(680, 290)
        Me.txtTextoFormula.TabIndex = 11
        '
        'pnlTopFormula
        '
        Me.pnlTopFormula.Controls.Add(Me.lblTextoFormula)
        Me.pnlTopFormula.Controls.Add(Me.cmdValidate)
        Me.pnlTopFormula.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopFormula.Location = New System.Drawing.Point(3, 17)
        Me.pnlTopFormula.Name = "pnlTopFormula"
        Me.pnlTopFormula.Size = New System.Drawing.Size(680, 39)
        Me.pnlTopFormula.TabIndex = 21
        '
        'lblTextoFormula
        '
        Me.lblTextoFormula.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTextoFormula.Location = New System.Drawing.Point(4, 13)
        Me.lblTextoFormula.Name = "lblTextoFormula"
        Me.lblTextoFormula.Size = New System.Drawing.Size(62, 13)
        Me.lblTextoFormula.TabIndex = 19
        Me.lblTextoFormula.Text = "Fórmula :"
        '
        'cmdValidate
        '
        Me.cmdValidate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdValidate.Location = New System.Drawing.Point(576, 7)
        Me.cmdValidate.Name = "cmdValidate"
        Me.cmdValidate.Size = New System.Drawing.Size(101, 24)
        Me.cmdValidate.TabIndex = 20
        Me.cmdValidate.Text = "Validar"
        '
        'FraPremioPenal
        '
        Me.FraPremioPenal.Controls.Add(Me.lblMenosGrado)
        Me.FraPremioPenal.Controls.Add(Me.txtMenosGrado)
        Me.FraPremioPenal.Controls.Add(Me.lblGradoInf)
        Me.FraPremioPenal.Controls.Add(Me.txtGradoInf)
        Me.FraPremioPenal.Controls.Add(Me.lblMasGrado)
        Me.FraPremioPenal.Controls.Add(Me.txtMasGrado)
        Me.FraPremioPenal.Controls.Add(Me.lblGradoSup)
        Me.FraPremioPenal.Controls.Add(Me.txtGradoSup)
        Me.FraPremioPenal.Location = New System.Drawing.Point(1, 8)
        Me.FraPremioPenal.Name = "FraPremioPenal"
        Me.FraPremioPenal.Size = New System.Drawing.Size(341, 330)
        Me.FraPremioPenal.TabIndex = 1
        Me.FraPremioPenal.TabStop = False
        Me.FraPremioPenal.Text = "Premio / Penalización"
        '
        'lblMenosGrado
        '
        Me.lblMenosGrado.Location = New System.Drawing.Point(64, 191)
        Me.lblMenosGrado.Name = "lblMenosGrado"
        Me.lblMenosGrado.Size = New System.Drawing.Size(87, 13)
        Me.lblMenosGrado.TabIndex = 0
        Me.lblMenosGrado.Text = "Grado - Tarifa"
        '
        'txtMenosGrado
        '
        Me.txtMenosGrado.DisabledBackColor = System.Drawing.Color.White
        Me.txtMenosGrado.Location = New System.Drawing.Point(161, 187)
        Me.txtMenosGrado.Name = "txtMenosGrado"
        Me.txtMenosGrado.Size = New System.Drawing.Size(67, 21)
        Me.txtMenosGrado.TabIndex = 9
        '
        'lblGradoInf
        '
        Me.lblGradoInf.Location = New System.Drawing.Point(64, 164)
        Me.lblGradoInf.Name = "lblGradoInf"
        Me.lblGradoInf.Size = New System.Drawing.Size(51, 13)
        Me.lblGradoInf.TabIndex = 10
        Me.lblGradoInf.Text = "Grado -"
        '
        'txtGradoInf
        '
        Me.txtGradoInf.DisabledBackColor = System.Drawing.Color.White
        Me.txtGradoInf.Location = New System.Drawing.Point(161, 160)
        Me.txtGradoInf.Name = "txtGradoInf"
        Me.txtGradoInf.Size = New System.Drawing.Size(67, 21)
        Me.txtGradoInf.TabIndex = 8
        '
        'lblMasGrado
        '
        Me.lblMasGrado.Location = New System.Drawing.Point(64, 124)
        Me.lblMasGrado.Name = "lblMasGrado"
        Me.lblMasGrado.Size = New System.Drawing.Size(91, 13)
        Me.lblMasGrado.TabIndex = 11
        Me.lblMasGrado.Text = "Grado + Tarifa"
        '
        'txtMasGrado
        '
        Me.txtMasGrado.DisabledBackColor = System.Drawing.Color.White
        Me.txtMasGrado.Location = New System.Drawing.Point(161, 120)
        Me.txtMasGrado.Name = "txtMasGrado"
        Me.txtMasGrado.Size = New System.Drawing.Size(67, 21)
        Me.txtMasGrado.TabIndex = 7
        '
        'lblGradoSup
        '
        Me.lblGradoSup.Location = New System.Drawing.Point(64, 98)
        Me.lblGradoSup.Name = "lblGradoSup"
        Me.lblGradoSup.Size = New System.Drawing.Size(55, 13)
        Me.lblGradoSup.TabIndex = 12
        Me.lblGradoSup.Text = "Grado +"
        '
        'txtGradoSup
        '
        Me.txtGradoSup.DisabledBackColor = System.Drawing.Color.White
        Me.txtGradoSup.Location = New System.Drawing.Point(161, 94)
        Me.txtGradoSup.Name = "txtGradoSup"
        Me.txtGradoSup.Size = New System.Drawing.Size(67, 21)
        Me.txtGradoSup.TabIndex = 6
        '
        'FraGradoGrados
        '
        Me.FraGradoGrados.Controls.Add(Me.GridBdgTarifaGrado)
        Me.FraGradoGrados.Controls.Add(Me.pnlIncPrecioGrado)
        Me.FraGradoGrados.Location = New System.Drawing.Point(345, 8)
        Me.FraGradoGrados.Name = "FraGradoGrados"
        Me.FraGradoGrados.Size = New System.Drawing.Size(341, 330)
        Me.FraGradoGrados.TabIndex = 3
        Me.FraGradoGrados.TabStop = False
        Me.FraGradoGrados.Text = "Grados"
        '
        'GridBdgTarifaGrado
        '
        GridBdgTarifaGrado_DesignTimeLayout.LayoutString = resources.GetString("GridBdgTarifaGrado_DesignTimeLayout.LayoutString")
        Me.GridBdgTarifaGrado.DesignTimeLayout = GridBdgTarifaGrado_DesignTimeLayout
        Me.GridBdgTarifaGrado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridBdgTarifaGrado.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridBdgTarifaGrado.EntityName = "BdgTarifaGrado"
        Me.GridBdgTarifaGrado.Location = New System.Drawing.Point(3, 17)
        Me.GridBdgTarifaGrado.Name = "GridBdgTarifaGrado"
        Me.GridBdgTarifaGrado.PrimaryDataFields = "IDTarifa"
        Me.GridBdgTarifaGrado.SecondaryDataFields = "IDTarifa"
        Me.GridBdgTarifaGrado.Size = New System.Drawing.Size(335, 264)
        Me.GridBdgTarifaGrado.TabIndex = 2
        Me.GridBdgTarifaGrado.ViewName = "tbBdgTarifaGrado"
        '
        'pnlIncPrecioGrado
        '
        Me.pnlIncPrecioGrado.Controls.Add(Me.txtIncGrado)
        Me.pnlIncPrecioGrado.Controls.Add(Me.lblIncGrado)
        Me.pnlIncPrecioGrado.Controls.Add(Me.lblIncPrecio)
        Me.pnlIncPrecioGrado.Controls.Add(Me.txtIncPrecio)
        Me.pnlIncPrecioGrado.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlIncPrecioGrado.Location = New System.Drawing.Point(3, 281)
        Me.pnlIncPrecioGrado.Name = "pnlIncPrecioGrado"
        Me.pnlIncPrecioGrado.Size = New System.Drawing.Size(335, 46)
        Me.pnlIncPrecioGrado.TabIndex = 8
        '
        'txtIncGrado
        '
        Me.txtIncGrado.DisabledBackColor = System.Drawing.Color.White
        Me.txtIncGrado.Location = New System.Drawing.Point(81, 13)
        Me.txtIncGrado.Name = "txtIncGrado"
        Me.txtIncGrado.Size = New System.Drawing.Size(53, 21)
        Me.txtIncGrado.TabIndex = 4
        '
        'lblIncGrado
        '
        Me.lblIncGrado.Location = New System.Drawing.Point(22, 17)
        Me.lblIncGrado.Name = "lblIncGrado"
        Me.lblIncGrado.Size = New System.Drawing.Size(55, 13)
        Me.lblIncGrado.TabIndex = 6
        Me.lblIncGrado.Text = "Grado +"
        '
        'lblIncPrecio
        '
        Me.lblIncPrecio.Location = New System.Drawing.Point(150, 17)
        Me.lblIncPrecio.Name = "lblIncPrecio"
        Me.lblIncPrecio.Size = New System.Drawing.Size(55, 13)
        Me.lblIncPrecio.TabIndex = 0
        Me.lblIncPrecio.Text = "Precio +"
        '
        'txtIncPrecio
        '
        Me.TryDataBinding(Me.txtIncPrecio, New System.Windows.Forms.Binding("Value", Me, "IncPrecio", True))
        Me.txtIncPrecio.DisabledBackColor = System.Drawing.Color.White
        Me.txtIncPrecio.Location = New System.Drawing.Point(208, 13)
        Me.txtIncPrecio.Name = "txtIncPrecio"
        Me.txtIncPrecio.Size = New System.Drawing.Size(53, 21)
        Me.txtIncPrecio.TabIndex = 5
        '
        'PicSinForm
        '
        Me.PicSinForm.Controls.Add(Me.FraGradoGrados)
        Me.PicSinForm.Controls.Add(Me.FraPremioPenal)
        Me.PicSinForm.Location = New System.Drawing.Point(0, 0)
        Me.PicSinForm.Name = "PicSinForm"
        Me.PicSinForm.Size = New System.Drawing.Size(687, 340)
        Me.PicSinForm.TabIndex = 16
        '
        'FraGrados
        '
        Me.FraGrados.Controls.Add(Me.Panel5)
        Me.FraGrados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraGrados.Location = New System.Drawing.Point(0, 0)
        Me.FraGrados.Name = "FraGrados"
        Me.FraGrados.Size = New System.Drawing.Size(686, 349)
        Me.FraGrados.TabIndex = 3
        Me.FraGrados.TabStop = False
        Me.FraGrados.Text = "Grados"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Grid1)
        Me.Panel5.Controls.Add(Me.pnlGradosVariable)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 17)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(680, 329)
        Me.Panel5.TabIndex = 7
        '
        'Grid1
        '
        Grid1_DesignTimeLayout.LayoutString = resources.GetString("Grid1_DesignTimeLayout.LayoutString")
        Me.Grid1.DesignTimeLayout = Grid1_DesignTimeLayout
        Me.Grid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid1.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid1.EntityName = "BdgTarifaGrado"
        Me.Grid1.Location = New System.Drawing.Point(0, 40)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.PrimaryDataFields = "IDTarifa"
        Me.Grid1.SecondaryDataFields = "IDTarifa"
        Me.Grid1.Size = New System.Drawing.Size(680, 289)
        Me.Grid1.TabIndex = 2
        Me.Grid1.ViewName = "tbBdgTarifaGrado"
        '
        'pnlGradosVariable
        '
        Me.pnlGradosVariable.Controls.Add(Me.ulblDescVariable)
        Me.pnlGradosVariable.Controls.Add(Me.lblVariable)
        Me.pnlGradosVariable.Controls.Add(Me.AdvVariable)
        Me.pnlGradosVariable.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlGradosVariable.Location = New System.Drawing.Point(0, 0)
        Me.pnlGradosVariable.Name = "pnlGradosVariable"
        Me.pnlGradosVariable.Size = New System.Drawing.Size(680, 40)
        Me.pnlGradosVariable.TabIndex = 3
        '
        'ulblDescVariable
        '
        Me.ulblDescVariable.AutoSize = True
        Me.TryDataBinding(Me.ulblDescVariable, New System.Windows.Forms.Binding("Text", Me.AdvVariable, "DescVariable", True))
        Me.ulblDescVariable.Location = New System.Drawing.Point(202, 18)
        Me.ulblDescVariable.MinimumSize = New System.Drawing.Size(200, 0)
        Me.ulblDescVariable.Name = "ulblDescVariable"
        Me.ulblDescVariable.Size = New System.Drawing.Size(200, 13)
        Me.ulblDescVariable.TabIndex = 2
        '
        'lblVariable
        '
        Me.lblVariable.Location = New System.Drawing.Point(11, 13)
        Me.lblVariable.Name = "lblVariable"
        Me.lblVariable.Size = New System.Drawing.Size(53, 13)
        Me.lblVariable.TabIndex = 1
        Me.lblVariable.Text = "Variable"
        '
        'AdvVariable
        '
        Me.TryDataBinding(Me.AdvVariable, New System.Windows.Forms.Binding("Value", Me, "IDVariable", True))
        Me.AdvVariable.DisabledBackColor = System.Drawing.Color.White
        Me.AdvVariable.EntityName = "BdgVariable"
        Me.AdvVariable.Location = New System.Drawing.Point(70, 8)
        Me.AdvVariable.Name = "AdvVariable"
        Me.AdvVariable.PrimaryDataFields = "IDVariable"
        Me.AdvVariable.SecondaryDataFields = "IDVariable"
        Me.AdvVariable.Size = New System.Drawing.Size(126, 23)
        Me.AdvVariable.TabIndex = 0
        '
        'TabConfiguraTarifa
        '
        Me.TabConfiguraTarifa.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabConfiguraTarifa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabConfiguraTarifa.Location = New System.Drawing.Point(0, 105)
        Me.TabConfiguraTarifa.Name = "TabConfiguraTarifa"
        Me.TabConfiguraTarifa.Size = New System.Drawing.Size(688, 371)
        Me.TabConfiguraTarifa.TabIndex = 21
        Me.TabConfiguraTarifa.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageVariables, Me.TabPageFormula, Me.TabPageGrado})
        Me.TabConfiguraTarifa.UseThemes = True
        '
        'TabPageVariables
        '
        Me.TabPageVariables.Controls.Add(Me.FraGrados)
        Me.TabPageVariables.Key = "TabPageVariables"
        Me.TabPageVariables.Location = New System.Drawing.Point(1, 21)
        Me.TabPageVariables.Name = "TabPageVariables"
        Me.TabPageVariables.Size = New System.Drawing.Size(686, 349)
        Me.TabPageVariables.TabStop = True
        Me.TabPageVariables.Text = "Variables"
        '
        'TabPageFormula
        '
        Me.TabPageFormula.Controls.Add(Me.FraFormula)
        Me.TabPageFormula.Key = "TabPageFormula"
        Me.TabPageFormula.Location = New System.Drawing.Point(1, 21)
        Me.TabPageFormula.Name = "TabPageFormula"
        Me.TabPageFormula.Size = New System.Drawing.Size(686, 349)
        Me.TabPageFormula.TabStop = True
        Me.TabPageFormula.Text = "Fórmula"
        '
        'TabPageGrado
        '
        Me.TabPageGrado.Controls.Add(Me.PicSinForm)
        Me.TabPageGrado.Key = "TabPageGrado"
        Me.TabPageGrado.Location = New System.Drawing.Point(1, 21)
        Me.TabPageGrado.Name = "TabPageGrado"
        Me.TabPageGrado.Size = New System.Drawing.Size(686, 349)
        Me.TabPageGrado.TabStop = True
        Me.TabPageGrado.Text = "Grado"
        '
        'BdgTarifa
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 549)
        Me.EntityName = "BdgTarifa"
        Me.Name = "BdgTarifa"
        Me.NavigationFields = "IDTarifa"
        Me.ViewName = "tbBdgTarifa"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.FraCabecera.ResumeLayout(False)
        Me.FraCabecera.PerformLayout()
        CType(Me.cmbTipoTarifa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraFormula.ResumeLayout(False)
        Me.FraFormula.PerformLayout()
        Me.pnlTopFormula.ResumeLayout(False)
        Me.pnlTopFormula.PerformLayout()
        Me.FraPremioPenal.ResumeLayout(False)
        Me.FraPremioPenal.PerformLayout()
        Me.FraGradoGrados.ResumeLayout(False)
        CType(Me.GridBdgTarifaGrado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIncPrecioGrado.ResumeLayout(False)
        Me.pnlIncPrecioGrado.PerformLayout()
        Me.PicSinForm.ResumeLayout(False)
        Me.FraGrados.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGradosVariable.ResumeLayout(False)
        Me.pnlGradosVariable.PerformLayout()
        CType(Me.TabConfiguraTarifa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabConfiguraTarifa.ResumeLayout(False)
        Me.TabPageVariables.ResumeLayout(False)
        Me.TabPageFormula.ResumeLayout(False)
        Me.TabPageGrado.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
