Option Compare Text

Partial Public Class MntoTipoArticulos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents jngFamilia As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents fwiIDTipo As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents FraDatos As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents fwiEspecial As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblfwiRecalcularValoracion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiRecalcularValoracion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents fwiEmbalaje As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblfwiCriterioValoracion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiCriterioValoracion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents fwiSubcontratacion As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiDescTipo As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiIDTipo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiFantasma As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiVenta As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiFabrica As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiCompra As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiGenerico As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiGestionStock As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiServicio As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiKitVenta As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiUtillaje As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiSubproducto As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents ImgList As System.Windows.Forms.ImageList
    Public WithEvents ColorDiagTipo As System.Windows.Forms.ColorDialog
    Public WithEvents FrmColor As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents BtnColor As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents CtrlImage1 As Cyrinex.Expertis.Application.ERP.CommonClasses.CtrlImage
    Public WithEvents TxtColor As System.Windows.Forms.TextBox
    Public WithEvents ChkBodega As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents TxtDescConfig As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents TxtIDConfig As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents LblCodigo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblDescConfig As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblConfig As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents CmbCodigo As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
#Region "Windows.Forms.Designers"
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim jngFamilia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim jngFamilia_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoTipoArticulos))
        Dim CmbCodigo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiRecalcularValoracion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiCriterioValoracion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.jngFamilia = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.FraDatos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CmbCodigo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.TxtDescConfig = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtIDConfig = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCodigo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDescConfig = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblConfig = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkBodega = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.CtrlImage1 = New Cyrinex.Expertis.Application.ERP.CommonClasses.CtrlImage
        Me.FrmColor = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtColor = New System.Windows.Forms.TextBox
        Me.BtnColor = New Cyrinex.Expertis.Engine.UI.Button
        Me.fwiEspecial = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiRecalcularValoracion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.fwiEmbalaje = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblfwiCriterioValoracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCriterioValoracion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.fwiSubcontratacion = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiDescTipo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiIDTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIDTipo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiFantasma = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiVenta = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiFabrica = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiCompra = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiGenerico = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiGestionStock = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiServicio = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiKitVenta = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiUtillaje = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiSubproducto = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblfwiRecalcularValoracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ColorDiagTipo = New System.Windows.Forms.ColorDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.jngFamilia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraDatos.SuspendLayout()
        CType(Me.CmbCodigo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmColor.SuspendLayout()
        CType(Me.fwiRecalcularValoracion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiCriterioValoracion, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.MainPanel.Controls.Add(Me.jngFamilia)
        Me.MainPanel.Controls.Add(Me.FraDatos)
        Me.MainPanel.Size = New System.Drawing.Size(688, 436)
        '
        'jngFamilia
        '
        jngFamilia_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("jngFamilia_DesignTimeLayout_Reference_0.Instance"), Object)
        jngFamilia_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {jngFamilia_DesignTimeLayout_Reference_0})
        jngFamilia_DesignTimeLayout.LayoutString = resources.GetString("jngFamilia_DesignTimeLayout.LayoutString")
        Me.jngFamilia.DesignTimeLayout = jngFamilia_DesignTimeLayout
        Me.jngFamilia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngFamilia.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngFamilia.EntityName = "Familia"
        Me.jngFamilia.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngFamilia.ImageList = Me.ImgList
        Me.jngFamilia.Location = New System.Drawing.Point(0, 235)
        Me.jngFamilia.Name = "jngFamilia"
        Me.jngFamilia.PrimaryDataFields = "IDTipo"
        Me.jngFamilia.SecondaryDataFields = "IDTipo"
        Me.jngFamilia.Size = New System.Drawing.Size(688, 201)
        Me.jngFamilia.TabIndex = 25
        Me.jngFamilia.ViewName = "vMntoTipoFamilia"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "branch.ico")
        Me.ImgList.Images.SetKeyName(2, "cubes.ico")
        Me.ImgList.Images.SetKeyName(3, "percent.ico")
        Me.ImgList.Images.SetKeyName(4, "folder_document.ico")
        Me.ImgList.Images.SetKeyName(5, "component_view.ico")
        '
        'FraDatos
        '
        Me.FraDatos.Controls.Add(Me.CmbCodigo)
        Me.FraDatos.Controls.Add(Me.TxtDescConfig)
        Me.FraDatos.Controls.Add(Me.TxtIDConfig)
        Me.FraDatos.Controls.Add(Me.LblCodigo)
        Me.FraDatos.Controls.Add(Me.LblDescConfig)
        Me.FraDatos.Controls.Add(Me.LblConfig)
        Me.FraDatos.Controls.Add(Me.ChkBodega)
        Me.FraDatos.Controls.Add(Me.CtrlImage1)
        Me.FraDatos.Controls.Add(Me.FrmColor)
        Me.FraDatos.Controls.Add(Me.fwiEspecial)
        Me.FraDatos.Controls.Add(Me.fwiRecalcularValoracion)
        Me.FraDatos.Controls.Add(Me.fwiEmbalaje)
        Me.FraDatos.Controls.Add(Me.lblfwiCriterioValoracion)
        Me.FraDatos.Controls.Add(Me.fwiCriterioValoracion)
        Me.FraDatos.Controls.Add(Me.fwiSubcontratacion)
        Me.FraDatos.Controls.Add(Me.fwiDescTipo)
        Me.FraDatos.Controls.Add(Me.lblfwiIDTipo)
        Me.FraDatos.Controls.Add(Me.fwiIDTipo)
        Me.FraDatos.Controls.Add(Me.fwiFantasma)
        Me.FraDatos.Controls.Add(Me.fwiVenta)
        Me.FraDatos.Controls.Add(Me.fwiFabrica)
        Me.FraDatos.Controls.Add(Me.fwiCompra)
        Me.FraDatos.Controls.Add(Me.fwiGenerico)
        Me.FraDatos.Controls.Add(Me.fwiGestionStock)
        Me.FraDatos.Controls.Add(Me.fwiServicio)
        Me.FraDatos.Controls.Add(Me.fwiKitVenta)
        Me.FraDatos.Controls.Add(Me.fwiUtillaje)
        Me.FraDatos.Controls.Add(Me.fwiSubproducto)
        Me.FraDatos.Controls.Add(Me.lblfwiRecalcularValoracion)
        Me.FraDatos.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDatos.Location = New System.Drawing.Point(0, 0)
        Me.FraDatos.Name = "FraDatos"
        Me.FraDatos.Size = New System.Drawing.Size(688, 235)
        Me.FraDatos.TabIndex = 0
        Me.FraDatos.TabStop = False
        Me.FraDatos.Text = "Datos del Tipo de Artículo"
        '
        'CmbCodigo
        '
        Me.TryDataBinding(Me.CmbCodigo, New System.Windows.Forms.Binding("Value", Me, "IDCodigo", True))
        CmbCodigo_DesignTimeLayout.LayoutString = resources.GetString("CmbCodigo_DesignTimeLayout.LayoutString")
        Me.CmbCodigo.DesignTimeLayout = CmbCodigo_DesignTimeLayout
        Me.CmbCodigo.DisabledBackColor = System.Drawing.Color.White
        Me.CmbCodigo.DisplayMember = "DescCodigo"
        Me.CmbCodigo.EntityName = "CodificacionCabecera"
        Me.CmbCodigo.Location = New System.Drawing.Point(62, 206)
        Me.CmbCodigo.Name = "CmbCodigo"
        Me.CmbCodigo.PrimaryDataFields = "IDCodigo"
        Me.CmbCodigo.SecondaryDataFields = "IDCodigo"
        Me.CmbCodigo.SelectedIndex = -1
        Me.CmbCodigo.SelectedItem = Nothing
        Me.CmbCodigo.Size = New System.Drawing.Size(211, 21)
        Me.CmbCodigo.TabIndex = 20
        Me.CmbCodigo.ValueMember = "IDCodigo"
        '
        'TxtDescConfig
        '
        Me.TryDataBinding(Me.TxtDescConfig, New System.Windows.Forms.Binding("Text", Me, "DescConfig", True))
        Me.TxtDescConfig.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescConfig.Location = New System.Drawing.Point(552, 206)
        Me.TxtDescConfig.Name = "TxtDescConfig"
        Me.TxtDescConfig.Size = New System.Drawing.Size(128, 21)
        Me.TxtDescConfig.TabIndex = 22
        '
        'TxtIDConfig
        '
        Me.TryDataBinding(Me.TxtIDConfig, New System.Windows.Forms.Binding("Text", Me, "IDConfig", True))
        Me.TxtIDConfig.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIDConfig.Location = New System.Drawing.Point(381, 206)
        Me.TxtIDConfig.Name = "TxtIDConfig"
        Me.TxtIDConfig.Size = New System.Drawing.Size(39, 21)
        Me.TxtIDConfig.TabIndex = 21
        '
        'LblCodigo
        '
        Me.LblCodigo.Location = New System.Drawing.Point(9, 210)
        Me.LblCodigo.Name = "LblCodigo"
        Me.LblCodigo.Size = New System.Drawing.Size(47, 13)
        Me.LblCodigo.TabIndex = 28
        Me.LblCodigo.Text = "Código"
        '
        'LblDescConfig
        '
        Me.LblDescConfig.Location = New System.Drawing.Point(434, 210)
        Me.LblDescConfig.Name = "LblDescConfig"
        Me.LblDescConfig.Size = New System.Drawing.Size(101, 13)
        Me.LblDescConfig.TabIndex = 27
        Me.LblDescConfig.Text = "Desc. Abreviada"
        '
        'LblConfig
        '
        Me.LblConfig.Location = New System.Drawing.Point(279, 210)
        Me.LblConfig.Name = "LblConfig"
        Me.LblConfig.Size = New System.Drawing.Size(96, 13)
        Me.LblConfig.TabIndex = 26
        Me.LblConfig.Text = "Cod. Abreviado"
        '
        'ChkBodega
        '
        Me.ChkBodega.Location = New System.Drawing.Point(552, 73)
        Me.ChkBodega.Name = "ChkBodega"
        Me.ChkBodega.Size = New System.Drawing.Size(104, 23)
        Me.ChkBodega.TabIndex = 15
        Me.ChkBodega.Text = "Bodega"
        '
        'CtrlImage1
        '
        Me.CtrlImage1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlImage1.Location = New System.Drawing.Point(460, 125)
        Me.CtrlImage1.Name = "CtrlImage1"
        Me.CtrlImage1.Size = New System.Drawing.Size(75, 75)
        Me.CtrlImage1.TabIndex = 18
        Me.CtrlImage1.TipoRedimensionamientoImagen = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'FrmColor
        '
        Me.FrmColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrmColor.Controls.Add(Me.TxtColor)
        Me.FrmColor.Controls.Add(Me.BtnColor)
        Me.FrmColor.Location = New System.Drawing.Point(552, 125)
        Me.FrmColor.Name = "FrmColor"
        Me.FrmColor.Size = New System.Drawing.Size(128, 75)
        Me.FrmColor.TabIndex = 19
        Me.FrmColor.TabStop = False
        Me.FrmColor.Text = "Color"
        '
        'TxtColor
        '
        Me.TxtColor.BackColor = System.Drawing.Color.White
        Me.TxtColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtColor.Enabled = False
        Me.TxtColor.Location = New System.Drawing.Point(6, 13)
        Me.TxtColor.Name = "TxtColor"
        Me.TxtColor.ReadOnly = True
        Me.TxtColor.Size = New System.Drawing.Size(116, 21)
        Me.TxtColor.TabIndex = 0
        Me.TxtColor.TabStop = False
        '
        'BtnColor
        '
        Me.BtnColor.ImageIndex = 0
        Me.BtnColor.ImageList = Me.ImgList
        Me.BtnColor.Location = New System.Drawing.Point(47, 37)
        Me.BtnColor.Name = "BtnColor"
        Me.BtnColor.Size = New System.Drawing.Size(40, 32)
        Me.BtnColor.TabIndex = 1
        '
        'fwiEspecial
        '
        Me.TryDataBinding(Me.fwiEspecial, New System.Windows.Forms.Binding("BindableValue", Me, "Especial", True))
        Me.fwiEspecial.Location = New System.Drawing.Point(284, 94)
        Me.fwiEspecial.Name = "fwiEspecial"
        Me.fwiEspecial.Size = New System.Drawing.Size(100, 19)
        Me.fwiEspecial.TabIndex = 10
        Me.fwiEspecial.Text = "Especial"
        '
        'fwiRecalcularValoracion
        '
        Me.TryDataBinding(Me.fwiRecalcularValoracion, New System.Windows.Forms.Binding("Value", Me, "RecalcularValoracion", True))
        fwiRecalcularValoracion_DesignTimeLayout.LayoutString = resources.GetString("fwiRecalcularValoracion_DesignTimeLayout.LayoutString")
        Me.fwiRecalcularValoracion.DesignTimeLayout = fwiRecalcularValoracion_DesignTimeLayout
        Me.fwiRecalcularValoracion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiRecalcularValoracion.DisplayMember = "Value"
        Me.fwiRecalcularValoracion.Location = New System.Drawing.Point(205, 130)
        Me.fwiRecalcularValoracion.Name = "fwiRecalcularValoracion"
        Me.fwiRecalcularValoracion.PrimaryDataFields = "RecalcularValoracion"
        Me.fwiRecalcularValoracion.SecondaryDataFields = "Value"
        Me.fwiRecalcularValoracion.SelectedIndex = -1
        Me.fwiRecalcularValoracion.SelectedItem = Nothing
        Me.fwiRecalcularValoracion.Size = New System.Drawing.Size(238, 21)
        Me.fwiRecalcularValoracion.TabIndex = 16
        '
        'fwiEmbalaje
        '
        Me.TryDataBinding(Me.fwiEmbalaje, New System.Windows.Forms.Binding("BindableValue", Me, "Embalaje", True))
        Me.fwiEmbalaje.Location = New System.Drawing.Point(149, 52)
        Me.fwiEmbalaje.Name = "fwiEmbalaje"
        Me.fwiEmbalaje.Size = New System.Drawing.Size(100, 19)
        Me.fwiEmbalaje.TabIndex = 5
        Me.fwiEmbalaje.Text = "Embalaje"
        '
        'lblfwiCriterioValoracion
        '
        Me.lblfwiCriterioValoracion.Location = New System.Drawing.Point(9, 158)
        Me.lblfwiCriterioValoracion.Name = "lblfwiCriterioValoracion"
        Me.lblfwiCriterioValoracion.Size = New System.Drawing.Size(113, 13)
        Me.lblfwiCriterioValoracion.TabIndex = 20
        Me.lblfwiCriterioValoracion.Text = "Criterio Valoración"
        '
        'fwiCriterioValoracion
        '
        Me.TryDataBinding(Me.fwiCriterioValoracion, New System.Windows.Forms.Binding("Value", Me, "CriterioValoracion", True))
        fwiCriterioValoracion_DesignTimeLayout.LayoutString = resources.GetString("fwiCriterioValoracion_DesignTimeLayout.LayoutString")
        Me.fwiCriterioValoracion.DesignTimeLayout = fwiCriterioValoracion_DesignTimeLayout
        Me.fwiCriterioValoracion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCriterioValoracion.DisplayMember = "Value"
        Me.fwiCriterioValoracion.Location = New System.Drawing.Point(205, 154)
        Me.fwiCriterioValoracion.Name = "fwiCriterioValoracion"
        Me.fwiCriterioValoracion.PrimaryDataFields = "CriterioValoracion"
        Me.fwiCriterioValoracion.SecondaryDataFields = "Value"
        Me.fwiCriterioValoracion.SelectedIndex = -1
        Me.fwiCriterioValoracion.SelectedItem = Nothing
        Me.fwiCriterioValoracion.Size = New System.Drawing.Size(238, 21)
        Me.fwiCriterioValoracion.TabIndex = 17
        '
        'fwiSubcontratacion
        '
        Me.TryDataBinding(Me.fwiSubcontratacion, New System.Windows.Forms.Binding("BindableValue", Me, "Subcontratacion", True))
        Me.fwiSubcontratacion.Location = New System.Drawing.Point(284, 73)
        Me.fwiSubcontratacion.Name = "fwiSubcontratacion"
        Me.fwiSubcontratacion.Size = New System.Drawing.Size(127, 19)
        Me.fwiSubcontratacion.TabIndex = 9
        Me.fwiSubcontratacion.Text = "Subcontratación"
        '
        'fwiDescTipo
        '
        Me.TryDataBinding(Me.fwiDescTipo, New System.Windows.Forms.Binding("Text", Me, "DescTipo", True))
        Me.fwiDescTipo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescTipo.Location = New System.Drawing.Point(148, 24)
        Me.fwiDescTipo.Name = "fwiDescTipo"
        Me.fwiDescTipo.Size = New System.Drawing.Size(532, 21)
        Me.fwiDescTipo.TabIndex = 1
        '
        'lblfwiIDTipo
        '
        Me.lblfwiIDTipo.Location = New System.Drawing.Point(12, 28)
        Me.lblfwiIDTipo.Name = "lblfwiIDTipo"
        Me.lblfwiIDTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblfwiIDTipo.TabIndex = 22
        Me.lblfwiIDTipo.Text = "Tipo"
        '
        'fwiIDTipo
        '
        Me.TryDataBinding(Me.fwiIDTipo, New System.Windows.Forms.Binding("Text", Me, "IDTipo", True))
        Me.fwiIDTipo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDTipo.Location = New System.Drawing.Point(46, 24)
        Me.fwiIDTipo.Name = "fwiIDTipo"
        Me.fwiIDTipo.Size = New System.Drawing.Size(98, 21)
        Me.fwiIDTipo.TabIndex = 0
        '
        'fwiFantasma
        '
        Me.TryDataBinding(Me.fwiFantasma, New System.Windows.Forms.Binding("BindableValue", Me, "Fantasma", True))
        Me.fwiFantasma.Location = New System.Drawing.Point(552, 52)
        Me.fwiFantasma.Name = "fwiFantasma"
        Me.fwiFantasma.Size = New System.Drawing.Size(100, 19)
        Me.fwiFantasma.TabIndex = 14
        Me.fwiFantasma.Text = "Fantasma"
        '
        'fwiVenta
        '
        Me.TryDataBinding(Me.fwiVenta, New System.Windows.Forms.Binding("BindableValue", Me, "Venta", True))
        Me.fwiVenta.Location = New System.Drawing.Point(12, 52)
        Me.fwiVenta.Name = "fwiVenta"
        Me.fwiVenta.Size = New System.Drawing.Size(100, 19)
        Me.fwiVenta.TabIndex = 2
        Me.fwiVenta.Text = "Venta"
        '
        'fwiFabrica
        '
        Me.TryDataBinding(Me.fwiFabrica, New System.Windows.Forms.Binding("BindableValue", Me, "Fabrica", True))
        Me.fwiFabrica.Location = New System.Drawing.Point(431, 94)
        Me.fwiFabrica.Name = "fwiFabrica"
        Me.fwiFabrica.Size = New System.Drawing.Size(100, 19)
        Me.fwiFabrica.TabIndex = 13
        Me.fwiFabrica.Text = "Fábrica"
        '
        'fwiCompra
        '
        Me.TryDataBinding(Me.fwiCompra, New System.Windows.Forms.Binding("BindableValue", Me, "Compra", True))
        Me.fwiCompra.Location = New System.Drawing.Point(12, 73)
        Me.fwiCompra.Name = "fwiCompra"
        Me.fwiCompra.Size = New System.Drawing.Size(100, 19)
        Me.fwiCompra.TabIndex = 3
        Me.fwiCompra.Text = "Compra"
        '
        'fwiGenerico
        '
        Me.TryDataBinding(Me.fwiGenerico, New System.Windows.Forms.Binding("BindableValue", Me, "Generico", True))
        Me.fwiGenerico.Location = New System.Drawing.Point(149, 94)
        Me.fwiGenerico.Name = "fwiGenerico"
        Me.fwiGenerico.Size = New System.Drawing.Size(100, 19)
        Me.fwiGenerico.TabIndex = 7
        Me.fwiGenerico.Text = "Genérico"
        '
        'fwiGestionStock
        '
        Me.TryDataBinding(Me.fwiGestionStock, New System.Windows.Forms.Binding("BindableValue", Me, "GestionStock", True))
        Me.fwiGestionStock.Location = New System.Drawing.Point(12, 94)
        Me.fwiGestionStock.Name = "fwiGestionStock"
        Me.fwiGestionStock.Size = New System.Drawing.Size(119, 19)
        Me.fwiGestionStock.TabIndex = 4
        Me.fwiGestionStock.Text = "Gestión Stock"
        '
        'fwiServicio
        '
        Me.TryDataBinding(Me.fwiServicio, New System.Windows.Forms.Binding("BindableValue", Me, "Servicio", True))
        Me.fwiServicio.Location = New System.Drawing.Point(149, 73)
        Me.fwiServicio.Name = "fwiServicio"
        Me.fwiServicio.Size = New System.Drawing.Size(100, 19)
        Me.fwiServicio.TabIndex = 6
        Me.fwiServicio.Text = "Servicio"
        '
        'fwiKitVenta
        '
        Me.TryDataBinding(Me.fwiKitVenta, New System.Windows.Forms.Binding("BindableValue", Me, "KitVenta", True))
        Me.fwiKitVenta.Location = New System.Drawing.Point(284, 52)
        Me.fwiKitVenta.Name = "fwiKitVenta"
        Me.fwiKitVenta.Size = New System.Drawing.Size(100, 19)
        Me.fwiKitVenta.TabIndex = 8
        Me.fwiKitVenta.Text = "Kit"
        '
        'fwiUtillaje
        '
        Me.TryDataBinding(Me.fwiUtillaje, New System.Windows.Forms.Binding("BindableValue", Me, "Utillaje", True))
        Me.fwiUtillaje.Location = New System.Drawing.Point(431, 73)
        Me.fwiUtillaje.Name = "fwiUtillaje"
        Me.fwiUtillaje.Size = New System.Drawing.Size(100, 19)
        Me.fwiUtillaje.TabIndex = 12
        Me.fwiUtillaje.Text = "Utillaje"
        '
        'fwiSubproducto
        '
        Me.TryDataBinding(Me.fwiSubproducto, New System.Windows.Forms.Binding("BindableValue", Me, "Subproducto", True))
        Me.fwiSubproducto.Location = New System.Drawing.Point(431, 52)
        Me.fwiSubproducto.Name = "fwiSubproducto"
        Me.fwiSubproducto.Size = New System.Drawing.Size(100, 19)
        Me.fwiSubproducto.TabIndex = 11
        Me.fwiSubproducto.Text = "Subproducto"
        '
        'lblfwiRecalcularValoracion
        '
        Me.lblfwiRecalcularValoracion.Location = New System.Drawing.Point(9, 134)
        Me.lblfwiRecalcularValoracion.Name = "lblfwiRecalcularValoracion"
        Me.lblfwiRecalcularValoracion.Size = New System.Drawing.Size(234, 13)
        Me.lblfwiRecalcularValoracion.TabIndex = 19
        Me.lblfwiRecalcularValoracion.Text = "Recalcular Valoración en Mov. de Salida"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'MntoTipoArticulos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "TipoArticulo"
        Me.Name = "MntoTipoArticulos"
        Me.NavigationFields = "IDTipo"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(Me.fwiIDTipo)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.jngFamilia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraDatos.ResumeLayout(False)
        Me.FraDatos.PerformLayout()
        CType(Me.CmbCodigo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmColor.ResumeLayout(False)
        Me.FrmColor.PerformLayout()
        CType(Me.fwiRecalcularValoracion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiCriterioValoracion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
