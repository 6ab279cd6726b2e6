<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DatosEmpresa
    Inherits Engine.UI.SimpleMnto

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

    Friend WithEvents PnlMain As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblImpuesto As Engine.UI.Label
    Friend WithEvents TxtEmail As Engine.UI.TextBox
    Friend WithEvents fwiFax As Engine.UI.TextBox
    Friend WithEvents LblFax As Engine.UI.Label
    Friend WithEvents TxtTelefono As Engine.UI.TextBox
    Friend WithEvents LblTelefono As Engine.UI.Label
    Friend WithEvents TxtProvincia As Engine.UI.TextBox
    Friend WithEvents LblProvincia As Engine.UI.Label
    Friend WithEvents fwiPoblacion As Engine.UI.TextBox
    Friend WithEvents LblPoblacion As Engine.UI.Label
    Friend WithEvents TxtCodPostal As Engine.UI.TextBox
    Friend WithEvents LblCodPostal As Engine.UI.Label
    Friend WithEvents TxtDireccion As Engine.UI.TextBox
    Friend WithEvents LblDireccion As Engine.UI.Label
    Friend WithEvents TxtCIF As Engine.UI.TextBox
    Friend WithEvents LblCIF As Engine.UI.Label
    Friend WithEvents TxtDescEmpresa As Engine.UI.TextBox
    Friend WithEvents LblDescEmpresa As Engine.UI.Label
    Friend WithEvents TxtDatosRegistrales As Engine.UI.TextBox
    Friend WithEvents LblDatosRegistrales As Engine.UI.Label
    Friend WithEvents CmbPais As Engine.UI.ComboBox
    Friend WithEvents LblPais As Engine.UI.Label
    Friend WithEvents ULblPais As Engine.UI.UnderLineLabel
    Friend WithEvents TxtConsignatario As Engine.UI.TextBox
    Friend WithEvents LblConsignatario As Engine.UI.Label
    Friend WithEvents TxtBuzonEDI As Engine.UI.TextBox
    Friend WithEvents LblBuzonEDI As Engine.UI.Label
    Friend WithEvents LblSYNOLOR As Engine.UI.Label
    Friend WithEvents TxtSYNOLOR As Engine.UI.TextBox
    Friend WithEvents NtbImpuesto As Engine.UI.NumericTextBox
    Friend WithEvents TxtZona As Engine.UI.TextBox
    Friend WithEvents LblZona As Engine.UI.Label
    Friend WithEvents LblWeb As Engine.UI.Label
    Friend WithEvents TxtWeb As Engine.UI.TextBox
    Friend WithEvents LblAutoridad As Engine.UI.Label
    Friend WithEvents TxtAutoridad As Engine.UI.TextBox
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents FlowPnlLogos As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents CtrlLogo1 As CtrlLogo
    Friend WithEvents CtrlLogo2 As CtrlLogo
    Friend WithEvents CtrlLogo3 As CtrlLogo
    Friend WithEvents CtrlLogo4 As CtrlLogo
    Friend WithEvents CtrlLogo5 As CtrlLogo
    Friend WithEvents CtrlLogo6 As CtrlLogo
    Friend WithEvents CtrlLogo7 As CtrlLogo
    Friend WithEvents PnblCabecera As Engine.UI.Panel
    Friend WithEvents FrmLogos As Engine.UI.Frame
    Friend WithEvents FrmDatoReg As Engine.UI.Frame
    Friend WithEvents TxtLibro As Engine.UI.TextBox
    Friend WithEvents LblLibro As Engine.UI.Label
    Friend WithEvents TxtTomo As Engine.UI.TextBox
    Friend WithEvents LblTomo As Engine.UI.Label
    Friend WithEvents TxtHoja As Engine.UI.TextBox
    Friend WithEvents LblHoja As Engine.UI.Label
    Friend WithEvents TxtSeccion As Engine.UI.TextBox
    Friend WithEvents LblSeccion As Engine.UI.Label
    Friend WithEvents TxtFolio As Engine.UI.TextBox
    Friend WithEvents LblFolio As Engine.UI.Label
    Friend WithEvents TxtRegMercan As Engine.UI.TextBox
    Friend WithEvents LblRegMercan As Engine.UI.Label
    Friend WithEvents ntbHorasOficiales As Engine.UI.NumericTextBox
    Friend WithEvents lblHorasOficiales As Engine.UI.Label
    Friend WithEvents advIDEmpresa As Engine.UI.AdvSearch
    Friend WithEvents lblIDEmpresa As Engine.UI.Label
    Friend WithEvents LblEMail As Engine.UI.Label

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DatosEmpresa))
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlMain = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmLogos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FlowPnlLogos = New System.Windows.Forms.FlowLayoutPanel
        Me.CtrlLogo1 = New CtrlLogo
        Me.CtrlLogo2 = New CtrlLogo
        Me.CtrlLogo3 = New CtrlLogo
        Me.CtrlLogo4 = New CtrlLogo
        Me.CtrlLogo5 = New CtrlLogo
        Me.CtrlLogo6 = New CtrlLogo
        Me.CtrlLogo7 = New CtrlLogo
        Me.PnblCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntbHorasOficiales = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblHorasOficiales = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmDatoReg = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtTomo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblTomo = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtHoja = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblHoja = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtSeccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtFolio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblFolio = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtRegMercan = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblRegMercan = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDatosRegistrales = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtLibro = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtDatosRegistrales = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblLibro = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDescEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblEMail = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtBuzonEDI = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblAutoridad = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtConsignatario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtAutoridad = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblConsignatario = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblWeb = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbPais = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.TxtWeb = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ULblPais = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtZona = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.NtbImpuesto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TxtSYNOLOR = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtDescEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblSYNOLOR = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtCIF = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblImpuesto = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCIF = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtEmail = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblFax = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFax = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtCodPostal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblTelefono = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCodPostal = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtTelefono = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblBuzonEDI = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.PnlMain.SuspendLayout()
        Me.FrmLogos.SuspendLayout()
        Me.FlowPnlLogos.SuspendLayout()
        Me.PnblCabecera.SuspendLayout()
        Me.FrmDatoReg.SuspendLayout()
        CType(Me.CmbPais, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(704, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PnlMain)
        Me.MainPanel.Size = New System.Drawing.Size(696, 548)
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "")
        Me.ImgList.Images.SetKeyName(2, "")
        Me.ImgList.Images.SetKeyName(3, "")
        Me.ImgList.Images.SetKeyName(4, "")
        '
        'PnlMain
        '
        Me.PnlMain.Controls.Add(Me.FrmLogos)
        Me.PnlMain.Controls.Add(Me.PnblCabecera)
        Me.PnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlMain.Location = New System.Drawing.Point(0, 0)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Size = New System.Drawing.Size(696, 548)
        Me.PnlMain.TabIndex = 1
        '
        'FrmLogos
        '
        Me.FrmLogos.Controls.Add(Me.FlowPnlLogos)
        Me.FrmLogos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmLogos.Location = New System.Drawing.Point(0, 343)
        Me.FrmLogos.Name = "FrmLogos"
        Me.FrmLogos.Size = New System.Drawing.Size(696, 205)
        Me.FrmLogos.TabIndex = 20
        Me.FrmLogos.TabStop = False
        Me.FrmLogos.Text = "Logotipos"
        '
        'FlowPnlLogos
        '
        Me.FlowPnlLogos.AutoScroll = True
        Me.FlowPnlLogos.Controls.Add(Me.CtrlLogo1)
        Me.FlowPnlLogos.Controls.Add(Me.CtrlLogo2)
        Me.FlowPnlLogos.Controls.Add(Me.CtrlLogo3)
        Me.FlowPnlLogos.Controls.Add(Me.CtrlLogo4)
        Me.FlowPnlLogos.Controls.Add(Me.CtrlLogo5)
        Me.FlowPnlLogos.Controls.Add(Me.CtrlLogo6)
        Me.FlowPnlLogos.Controls.Add(Me.CtrlLogo7)
        Me.FlowPnlLogos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowPnlLogos.Location = New System.Drawing.Point(3, 17)
        Me.FlowPnlLogos.Name = "FlowPnlLogos"
        Me.FlowPnlLogos.Size = New System.Drawing.Size(690, 185)
        Me.FlowPnlLogos.TabIndex = 26
        '
        'CtrlLogo1
        '
        Me.CtrlLogo1.ImageLogo = Nothing
        Me.CtrlLogo1.Location = New System.Drawing.Point(3, 3)
        Me.CtrlLogo1.Name = "CtrlLogo1"
        Me.CtrlLogo1.Size = New System.Drawing.Size(270, 175)
        Me.CtrlLogo1.TabIndex = 0
        Me.CtrlLogo1.Tag = "0"
        '
        'CtrlLogo2
        '
        Me.CtrlLogo2.ImageLogo = Nothing
        Me.CtrlLogo2.Location = New System.Drawing.Point(279, 3)
        Me.CtrlLogo2.Name = "CtrlLogo2"
        Me.CtrlLogo2.Size = New System.Drawing.Size(270, 175)
        Me.CtrlLogo2.TabIndex = 1
        Me.CtrlLogo2.Tag = "1"
        '
        'CtrlLogo3
        '
        Me.CtrlLogo3.ImageLogo = Nothing
        Me.CtrlLogo3.Location = New System.Drawing.Point(3, 184)
        Me.CtrlLogo3.Name = "CtrlLogo3"
        Me.CtrlLogo3.Size = New System.Drawing.Size(270, 175)
        Me.CtrlLogo3.TabIndex = 2
        Me.CtrlLogo3.Tag = "2"
        '
        'CtrlLogo4
        '
        Me.CtrlLogo4.ImageLogo = Nothing
        Me.CtrlLogo4.Location = New System.Drawing.Point(279, 184)
        Me.CtrlLogo4.Name = "CtrlLogo4"
        Me.CtrlLogo4.Size = New System.Drawing.Size(270, 175)
        Me.CtrlLogo4.TabIndex = 3
        Me.CtrlLogo4.Tag = "3"
        '
        'CtrlLogo5
        '
        Me.CtrlLogo5.ImageLogo = Nothing
        Me.CtrlLogo5.Location = New System.Drawing.Point(3, 365)
        Me.CtrlLogo5.Name = "CtrlLogo5"
        Me.CtrlLogo5.Size = New System.Drawing.Size(270, 175)
        Me.CtrlLogo5.TabIndex = 4
        Me.CtrlLogo5.Tag = "4"
        '
        'CtrlLogo6
        '
        Me.CtrlLogo6.ImageLogo = Nothing
        Me.CtrlLogo6.Location = New System.Drawing.Point(279, 365)
        Me.CtrlLogo6.Name = "CtrlLogo6"
        Me.CtrlLogo6.Size = New System.Drawing.Size(270, 175)
        Me.CtrlLogo6.TabIndex = 5
        Me.CtrlLogo6.Tag = "5"
        '
        'CtrlLogo7
        '
        Me.CtrlLogo7.ImageLogo = Nothing
        Me.CtrlLogo7.Location = New System.Drawing.Point(3, 546)
        Me.CtrlLogo7.Name = "CtrlLogo7"
        Me.CtrlLogo7.Size = New System.Drawing.Size(270, 175)
        Me.CtrlLogo7.TabIndex = 6
        Me.CtrlLogo7.Tag = "6"
        '
        'PnblCabecera
        '
        Me.PnblCabecera.Controls.Add(Me.ntbHorasOficiales)
        Me.PnblCabecera.Controls.Add(Me.lblHorasOficiales)
        Me.PnblCabecera.Controls.Add(Me.advIDEmpresa)
        Me.PnblCabecera.Controls.Add(Me.lblIDEmpresa)
        Me.PnblCabecera.Controls.Add(Me.FrmDatoReg)
        Me.PnblCabecera.Controls.Add(Me.LblDescEmpresa)
        Me.PnblCabecera.Controls.Add(Me.LblEMail)
        Me.PnblCabecera.Controls.Add(Me.TxtBuzonEDI)
        Me.PnblCabecera.Controls.Add(Me.LblAutoridad)
        Me.PnblCabecera.Controls.Add(Me.TxtConsignatario)
        Me.PnblCabecera.Controls.Add(Me.TxtAutoridad)
        Me.PnblCabecera.Controls.Add(Me.LblConsignatario)
        Me.PnblCabecera.Controls.Add(Me.LblWeb)
        Me.PnblCabecera.Controls.Add(Me.CmbPais)
        Me.PnblCabecera.Controls.Add(Me.TxtWeb)
        Me.PnblCabecera.Controls.Add(Me.ULblPais)
        Me.PnblCabecera.Controls.Add(Me.LblZona)
        Me.PnblCabecera.Controls.Add(Me.LblPais)
        Me.PnblCabecera.Controls.Add(Me.TxtZona)
        Me.PnblCabecera.Controls.Add(Me.NtbImpuesto)
        Me.PnblCabecera.Controls.Add(Me.TxtSYNOLOR)
        Me.PnblCabecera.Controls.Add(Me.TxtDescEmpresa)
        Me.PnblCabecera.Controls.Add(Me.LblSYNOLOR)
        Me.PnblCabecera.Controls.Add(Me.TxtCIF)
        Me.PnblCabecera.Controls.Add(Me.LblImpuesto)
        Me.PnblCabecera.Controls.Add(Me.LblCIF)
        Me.PnblCabecera.Controls.Add(Me.TxtEmail)
        Me.PnblCabecera.Controls.Add(Me.TxtDireccion)
        Me.PnblCabecera.Controls.Add(Me.LblFax)
        Me.PnblCabecera.Controls.Add(Me.LblDireccion)
        Me.PnblCabecera.Controls.Add(Me.fwiFax)
        Me.PnblCabecera.Controls.Add(Me.TxtCodPostal)
        Me.PnblCabecera.Controls.Add(Me.LblTelefono)
        Me.PnblCabecera.Controls.Add(Me.LblCodPostal)
        Me.PnblCabecera.Controls.Add(Me.TxtTelefono)
        Me.PnblCabecera.Controls.Add(Me.fwiPoblacion)
        Me.PnblCabecera.Controls.Add(Me.LblProvincia)
        Me.PnblCabecera.Controls.Add(Me.LblPoblacion)
        Me.PnblCabecera.Controls.Add(Me.TxtProvincia)
        Me.PnblCabecera.Controls.Add(Me.LblBuzonEDI)
        Me.PnblCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnblCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnblCabecera.Name = "PnblCabecera"
        Me.PnblCabecera.Size = New System.Drawing.Size(696, 343)
        Me.PnblCabecera.TabIndex = 96
        '
        'ntbHorasOficiales
        '
        Me.TryDataBinding(Me.ntbHorasOficiales, New System.Windows.Forms.Binding("Value", Me, "HorasOficiales", True))
        Me.ntbHorasOficiales.DisabledBackColor = System.Drawing.Color.White
        Me.ntbHorasOficiales.Location = New System.Drawing.Point(607, 180)
        Me.ntbHorasOficiales.Name = "ntbHorasOficiales"
        Me.ntbHorasOficiales.Size = New System.Drawing.Size(83, 21)
        Me.ntbHorasOficiales.TabIndex = 18
        '
        'lblHorasOficiales
        '
        Me.lblHorasOficiales.Location = New System.Drawing.Point(512, 184)
        Me.lblHorasOficiales.Name = "lblHorasOficiales"
        Me.lblHorasOficiales.Size = New System.Drawing.Size(92, 13)
        Me.lblHorasOficiales.TabIndex = 102
        Me.lblHorasOficiales.Text = "Horas Oficiales"
        '
        'advIDEmpresa
        '
        Me.TryDataBinding(Me.advIDEmpresa, New System.Windows.Forms.Binding("Text", Me, "IDEmpresa", True))
        Me.advIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEmpresa.EntityName = "RHEmpresa"
        Me.advIDEmpresa.Location = New System.Drawing.Point(333, 180)
        Me.advIDEmpresa.Name = "advIDEmpresa"
        Me.advIDEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.Size = New System.Drawing.Size(104, 23)
        Me.advIDEmpresa.TabIndex = 17
        '
        'lblIDEmpresa
        '
        Me.lblIDEmpresa.Location = New System.Drawing.Point(270, 185)
        Me.lblIDEmpresa.Name = "lblIDEmpresa"
        Me.lblIDEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblIDEmpresa.TabIndex = 101
        Me.lblIDEmpresa.Text = "Empresa"
        '
        'FrmDatoReg
        '
        Me.FrmDatoReg.Controls.Add(Me.TxtTomo)
        Me.FrmDatoReg.Controls.Add(Me.LblTomo)
        Me.FrmDatoReg.Controls.Add(Me.TxtHoja)
        Me.FrmDatoReg.Controls.Add(Me.LblHoja)
        Me.FrmDatoReg.Controls.Add(Me.TxtSeccion)
        Me.FrmDatoReg.Controls.Add(Me.LblSeccion)
        Me.FrmDatoReg.Controls.Add(Me.TxtFolio)
        Me.FrmDatoReg.Controls.Add(Me.LblFolio)
        Me.FrmDatoReg.Controls.Add(Me.TxtRegMercan)
        Me.FrmDatoReg.Controls.Add(Me.LblRegMercan)
        Me.FrmDatoReg.Controls.Add(Me.LblDatosRegistrales)
        Me.FrmDatoReg.Controls.Add(Me.TxtLibro)
        Me.FrmDatoReg.Controls.Add(Me.TxtDatosRegistrales)
        Me.FrmDatoReg.Controls.Add(Me.LblLibro)
        Me.FrmDatoReg.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrmDatoReg.Location = New System.Drawing.Point(0, 203)
        Me.FrmDatoReg.Name = "FrmDatoReg"
        Me.FrmDatoReg.Size = New System.Drawing.Size(696, 140)
        Me.FrmDatoReg.TabIndex = 19
        Me.FrmDatoReg.TabStop = False
        Me.FrmDatoReg.Text = "Datos Registrales"
        '
        'TxtTomo
        '
        Me.TryDataBinding(Me.TxtTomo, New System.Windows.Forms.Binding("Text", Me, "Tomo", True))
        Me.TxtTomo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTomo.Location = New System.Drawing.Point(536, 44)
        Me.TxtTomo.Name = "TxtTomo"
        Me.TxtTomo.Size = New System.Drawing.Size(154, 21)
        Me.TxtTomo.TabIndex = 23
        '
        'LblTomo
        '
        Me.LblTomo.Location = New System.Drawing.Point(491, 48)
        Me.LblTomo.Name = "LblTomo"
        Me.LblTomo.Size = New System.Drawing.Size(39, 13)
        Me.LblTomo.TabIndex = 105
        Me.LblTomo.Text = "Tomo"
        '
        'TxtHoja
        '
        Me.TryDataBinding(Me.TxtHoja, New System.Windows.Forms.Binding("Text", Me, "Hoja", True))
        Me.TxtHoja.DisabledBackColor = System.Drawing.Color.White
        Me.TxtHoja.Location = New System.Drawing.Point(536, 20)
        Me.TxtHoja.Name = "TxtHoja"
        Me.TxtHoja.Size = New System.Drawing.Size(154, 21)
        Me.TxtHoja.TabIndex = 20
        '
        'LblHoja
        '
        Me.LblHoja.Location = New System.Drawing.Point(491, 24)
        Me.LblHoja.Name = "LblHoja"
        Me.LblHoja.Size = New System.Drawing.Size(33, 13)
        Me.LblHoja.TabIndex = 103
        Me.LblHoja.Text = "Hoja"
        '
        'TxtSeccion
        '
        Me.TryDataBinding(Me.TxtSeccion, New System.Windows.Forms.Binding("Text", Me, "Seccion", True))
        Me.TxtSeccion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtSeccion.Location = New System.Drawing.Point(344, 44)
        Me.TxtSeccion.Name = "TxtSeccion"
        Me.TxtSeccion.Size = New System.Drawing.Size(141, 21)
        Me.TxtSeccion.TabIndex = 22
        '
        'LblSeccion
        '
        Me.LblSeccion.Location = New System.Drawing.Point(267, 48)
        Me.LblSeccion.Name = "LblSeccion"
        Me.LblSeccion.Size = New System.Drawing.Size(51, 13)
        Me.LblSeccion.TabIndex = 101
        Me.LblSeccion.Text = "Sección"
        '
        'TxtFolio
        '
        Me.TryDataBinding(Me.TxtFolio, New System.Windows.Forms.Binding("Text", Me, "Folio", True))
        Me.TxtFolio.DisabledBackColor = System.Drawing.Color.White
        Me.TxtFolio.Location = New System.Drawing.Point(122, 44)
        Me.TxtFolio.Name = "TxtFolio"
        Me.TxtFolio.Size = New System.Drawing.Size(139, 21)
        Me.TxtFolio.TabIndex = 21
        '
        'LblFolio
        '
        Me.LblFolio.Location = New System.Drawing.Point(6, 48)
        Me.LblFolio.Name = "LblFolio"
        Me.LblFolio.Size = New System.Drawing.Size(33, 13)
        Me.LblFolio.TabIndex = 99
        Me.LblFolio.Text = "Folio"
        '
        'TxtRegMercan
        '
        Me.TryDataBinding(Me.TxtRegMercan, New System.Windows.Forms.Binding("Text", Me, "RegistroMercantil", True))
        Me.TxtRegMercan.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRegMercan.Location = New System.Drawing.Point(344, 20)
        Me.TxtRegMercan.Name = "TxtRegMercan"
        Me.TxtRegMercan.Size = New System.Drawing.Size(141, 21)
        Me.TxtRegMercan.TabIndex = 19
        '
        'LblRegMercan
        '
        Me.LblRegMercan.Location = New System.Drawing.Point(267, 24)
        Me.LblRegMercan.Name = "LblRegMercan"
        Me.LblRegMercan.Size = New System.Drawing.Size(78, 13)
        Me.LblRegMercan.TabIndex = 97
        Me.LblRegMercan.Text = "Reg. Mercan"
        '
        'LblDatosRegistrales
        '
        Me.LblDatosRegistrales.Location = New System.Drawing.Point(6, 74)
        Me.LblDatosRegistrales.Name = "LblDatosRegistrales"
        Me.LblDatosRegistrales.Size = New System.Drawing.Size(107, 13)
        Me.LblDatosRegistrales.TabIndex = 31
        Me.LblDatosRegistrales.Text = "Datos Registrales"
        '
        'TxtLibro
        '
        Me.TryDataBinding(Me.TxtLibro, New System.Windows.Forms.Binding("Text", Me, "Libro", True))
        Me.TxtLibro.DisabledBackColor = System.Drawing.Color.White
        Me.TxtLibro.Location = New System.Drawing.Point(122, 20)
        Me.TxtLibro.Name = "TxtLibro"
        Me.TxtLibro.Size = New System.Drawing.Size(139, 21)
        Me.TxtLibro.TabIndex = 18
        '
        'TxtDatosRegistrales
        '
        Me.TryDataBinding(Me.TxtDatosRegistrales, New System.Windows.Forms.Binding("Text", Me, "DatosRegistrales", True))
        Me.TxtDatosRegistrales.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDatosRegistrales.Location = New System.Drawing.Point(122, 71)
        Me.TxtDatosRegistrales.Multiline = True
        Me.TxtDatosRegistrales.Name = "TxtDatosRegistrales"
        Me.TxtDatosRegistrales.Size = New System.Drawing.Size(568, 63)
        Me.TxtDatosRegistrales.TabIndex = 24
        '
        'LblLibro
        '
        Me.LblLibro.Location = New System.Drawing.Point(6, 24)
        Me.LblLibro.Name = "LblLibro"
        Me.LblLibro.Size = New System.Drawing.Size(35, 13)
        Me.LblLibro.TabIndex = 95
        Me.LblLibro.Text = "Libro"
        '
        'LblDescEmpresa
        '
        Me.LblDescEmpresa.Location = New System.Drawing.Point(6, 6)
        Me.LblDescEmpresa.Name = "LblDescEmpresa"
        Me.LblDescEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.LblDescEmpresa.TabIndex = 30
        Me.LblDescEmpresa.Text = "Empresa"
        '
        'LblEMail
        '
        Me.LblEMail.Location = New System.Drawing.Point(6, 107)
        Me.LblEMail.Name = "LblEMail"
        Me.LblEMail.Size = New System.Drawing.Size(38, 13)
        Me.LblEMail.TabIndex = 94
        Me.LblEMail.Text = "Email"
        '
        'TxtBuzonEDI
        '
        Me.TryDataBinding(Me.TxtBuzonEDI, New System.Windows.Forms.Binding("Text", Me, "IDBuzonEDI", True))
        Me.TxtBuzonEDI.DisabledBackColor = System.Drawing.Color.White
        Me.TxtBuzonEDI.Location = New System.Drawing.Point(442, 156)
        Me.TxtBuzonEDI.Name = "TxtBuzonEDI"
        Me.TxtBuzonEDI.Size = New System.Drawing.Size(248, 21)
        Me.TxtBuzonEDI.TabIndex = 15
        '
        'LblAutoridad
        '
        Me.LblAutoridad.Location = New System.Drawing.Point(377, 133)
        Me.LblAutoridad.Name = "LblAutoridad"
        Me.LblAutoridad.Size = New System.Drawing.Size(62, 13)
        Me.LblAutoridad.TabIndex = 93
        Me.LblAutoridad.Text = "Autoridad"
        '
        'TxtConsignatario
        '
        Me.TryDataBinding(Me.TxtConsignatario, New System.Windows.Forms.Binding("Text", Me, "IDConsignatario", True))
        Me.TxtConsignatario.DisabledBackColor = System.Drawing.Color.White
        Me.TxtConsignatario.Location = New System.Drawing.Point(122, 155)
        Me.TxtConsignatario.Name = "TxtConsignatario"
        Me.TxtConsignatario.Size = New System.Drawing.Size(254, 21)
        Me.TxtConsignatario.TabIndex = 14
        '
        'TxtAutoridad
        '
        Me.TryDataBinding(Me.TxtAutoridad, New System.Windows.Forms.Binding("Text", Me, "Autoridad", True))
        Me.TxtAutoridad.DisabledBackColor = System.Drawing.Color.White
        Me.TxtAutoridad.Location = New System.Drawing.Point(442, 130)
        Me.TxtAutoridad.Name = "TxtAutoridad"
        Me.TxtAutoridad.Size = New System.Drawing.Size(248, 21)
        Me.TxtAutoridad.TabIndex = 13
        '
        'LblConsignatario
        '
        Me.LblConsignatario.Location = New System.Drawing.Point(6, 157)
        Me.LblConsignatario.Name = "LblConsignatario"
        Me.LblConsignatario.Size = New System.Drawing.Size(86, 13)
        Me.LblConsignatario.TabIndex = 34
        Me.LblConsignatario.Text = "Consignatario"
        '
        'LblWeb
        '
        Me.LblWeb.Location = New System.Drawing.Point(6, 133)
        Me.LblWeb.Name = "LblWeb"
        Me.LblWeb.Size = New System.Drawing.Size(32, 13)
        Me.LblWeb.TabIndex = 91
        Me.LblWeb.Text = "Web"
        '
        'CmbPais
        '
        Me.TryDataBinding(Me.CmbPais, New System.Windows.Forms.Binding("Value", Me, "IDPais", True))
        GridEXLayout1.LayoutString = resources.GetString("CmbPais_DesignTimeLayout.LayoutString")
        Me.CmbPais.DesignTimeLayout = GridEXLayout1
        Me.CmbPais.DisabledBackColor = System.Drawing.Color.White
        Me.CmbPais.DisplayMember = "IDPais"
        Me.CmbPais.EntityName = "Pais"
        Me.CmbPais.Location = New System.Drawing.Point(442, 80)
        Me.CmbPais.Name = "CmbPais"
        Me.CmbPais.PrimaryDataFields = "IDPais"
        Me.CmbPais.SecondaryDataFields = "IDPais"
        Me.CmbPais.SelectedIndex = -1
        Me.CmbPais.SelectedItem = Nothing
        Me.CmbPais.Size = New System.Drawing.Size(64, 21)
        Me.CmbPais.TabIndex = 9
        Me.CmbPais.ValueMember = "IDPais"
        Me.CmbPais.ViewName = "tbMaestroPais"
        '
        'TxtWeb
        '
        Me.TryDataBinding(Me.TxtWeb, New System.Windows.Forms.Binding("Text", Me, "Web", True))
        Me.TxtWeb.DisabledBackColor = System.Drawing.Color.White
        Me.TxtWeb.Location = New System.Drawing.Point(122, 130)
        Me.TxtWeb.Name = "TxtWeb"
        Me.TxtWeb.Size = New System.Drawing.Size(254, 21)
        Me.TxtWeb.TabIndex = 12
        '
        'ULblPais
        '
        Me.TryDataBinding(Me.ULblPais, New System.Windows.Forms.Binding("Text", Me, "DescPais", True))
        Me.ULblPais.Location = New System.Drawing.Point(514, 80)
        Me.ULblPais.Name = "ULblPais"
        Me.ULblPais.Size = New System.Drawing.Size(176, 21)
        Me.ULblPais.TabIndex = 33
        '
        'LblZona
        '
        Me.LblZona.Location = New System.Drawing.Point(530, 31)
        Me.LblZona.Name = "LblZona"
        Me.LblZona.Size = New System.Drawing.Size(40, 13)
        Me.LblZona.TabIndex = 89
        Me.LblZona.Text = "Zona "
        '
        'LblPais
        '
        Me.LblPais.Location = New System.Drawing.Point(377, 82)
        Me.LblPais.Name = "LblPais"
        Me.LblPais.Size = New System.Drawing.Size(30, 13)
        Me.LblPais.TabIndex = 32
        Me.LblPais.Text = "País"
        '
        'TxtZona
        '
        Me.TryDataBinding(Me.TxtZona, New System.Windows.Forms.Binding("Text", Me, "ZonaVitivinicola", True))
        Me.TxtZona.DisabledBackColor = System.Drawing.Color.White
        Me.TxtZona.Location = New System.Drawing.Point(572, 29)
        Me.TxtZona.Name = "TxtZona"
        Me.TxtZona.Size = New System.Drawing.Size(118, 21)
        Me.TxtZona.TabIndex = 3
        '
        'NtbImpuesto
        '
        Me.TryDataBinding(Me.NtbImpuesto, New System.Windows.Forms.Binding("Value", Me, "PorcentajeImp", True))
        Me.NtbImpuesto.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImpuesto.Location = New System.Drawing.Point(122, 180)
        Me.NtbImpuesto.Name = "NtbImpuesto"
        Me.NtbImpuesto.Size = New System.Drawing.Size(64, 21)
        Me.NtbImpuesto.TabIndex = 16
        Me.NtbImpuesto.Visible = False
        '
        'TxtSYNOLOR
        '
        Me.TryDataBinding(Me.TxtSYNOLOR, New System.Windows.Forms.Binding("Text", Me, "IDCAE", True))
        Me.TxtSYNOLOR.DisabledBackColor = System.Drawing.Color.White
        Me.TxtSYNOLOR.Location = New System.Drawing.Point(442, 105)
        Me.TxtSYNOLOR.Name = "TxtSYNOLOR"
        Me.TxtSYNOLOR.Size = New System.Drawing.Size(248, 21)
        Me.TxtSYNOLOR.TabIndex = 11
        '
        'TxtDescEmpresa
        '
        Me.TryDataBinding(Me.TxtDescEmpresa, New System.Windows.Forms.Binding("Text", Me, "DescEmpresa", True))
        Me.TxtDescEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescEmpresa.Location = New System.Drawing.Point(122, 4)
        Me.TxtDescEmpresa.Name = "TxtDescEmpresa"
        Me.TxtDescEmpresa.Size = New System.Drawing.Size(400, 21)
        Me.TxtDescEmpresa.TabIndex = 0
        '
        'LblSYNOLOR
        '
        Me.LblSYNOLOR.Location = New System.Drawing.Point(377, 107)
        Me.LblSYNOLOR.Name = "LblSYNOLOR"
        Me.LblSYNOLOR.Size = New System.Drawing.Size(31, 13)
        Me.LblSYNOLOR.TabIndex = 86
        Me.LblSYNOLOR.Tag = "IdRec=12588;"
        Me.LblSYNOLOR.Text = "SYNOLOR"
        '
        'TxtCIF
        '
        Me.TryDataBinding(Me.TxtCIF, New System.Windows.Forms.Binding("Text", Me, "CIF", True))
        Me.TxtCIF.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCIF.Location = New System.Drawing.Point(572, 4)
        Me.TxtCIF.Name = "TxtCIF"
        Me.TxtCIF.Size = New System.Drawing.Size(118, 21)
        Me.TxtCIF.TabIndex = 1
        '
        'LblImpuesto
        '
        Me.LblImpuesto.AutoSize = False
        Me.LblImpuesto.Location = New System.Drawing.Point(6, 180)
        Me.LblImpuesto.Name = "LblImpuesto"
        Me.LblImpuesto.Size = New System.Drawing.Size(92, 24)
        Me.LblImpuesto.TabIndex = 0
        Me.LblImpuesto.Text = "% Impuestos Leasing"
        Me.LblImpuesto.Visible = False
        '
        'LblCIF
        '
        Me.LblCIF.Location = New System.Drawing.Point(530, 6)
        Me.LblCIF.Name = "LblCIF"
        Me.LblCIF.Size = New System.Drawing.Size(74, 13)
        Me.LblCIF.TabIndex = 29
        Me.LblCIF.Text = "Doc.Identif."
        '
        'TxtEmail
        '
        Me.TryDataBinding(Me.TxtEmail, New System.Windows.Forms.Binding("Text", Me, "EMail", True))
        Me.TxtEmail.DisabledBackColor = System.Drawing.Color.White
        Me.TxtEmail.Location = New System.Drawing.Point(122, 105)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(254, 21)
        Me.TxtEmail.TabIndex = 10
        '
        'TxtDireccion
        '
        Me.TryDataBinding(Me.TxtDireccion, New System.Windows.Forms.Binding("Text", Me, "Direccion", True))
        Me.TxtDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDireccion.Location = New System.Drawing.Point(122, 29)
        Me.TxtDireccion.Name = "TxtDireccion"
        Me.TxtDireccion.Size = New System.Drawing.Size(400, 21)
        Me.TxtDireccion.TabIndex = 2
        '
        'LblFax
        '
        Me.LblFax.Location = New System.Drawing.Point(234, 82)
        Me.LblFax.Name = "LblFax"
        Me.LblFax.Size = New System.Drawing.Size(27, 13)
        Me.LblFax.TabIndex = 23
        Me.LblFax.Text = "Fax"
        '
        'LblDireccion
        '
        Me.LblDireccion.Location = New System.Drawing.Point(6, 31)
        Me.LblDireccion.Name = "LblDireccion"
        Me.LblDireccion.Size = New System.Drawing.Size(60, 13)
        Me.LblDireccion.TabIndex = 28
        Me.LblDireccion.Text = "Dirección"
        '
        'fwiFax
        '
        Me.TryDataBinding(Me.fwiFax, New System.Windows.Forms.Binding("Text", Me, "Fax", True))
        Me.fwiFax.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFax.Location = New System.Drawing.Point(269, 80)
        Me.fwiFax.Name = "fwiFax"
        Me.fwiFax.Size = New System.Drawing.Size(107, 21)
        Me.fwiFax.TabIndex = 8
        '
        'TxtCodPostal
        '
        Me.TryDataBinding(Me.TxtCodPostal, New System.Windows.Forms.Binding("Text", Me, "CodPostal", True))
        Me.TxtCodPostal.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCodPostal.Location = New System.Drawing.Point(122, 55)
        Me.TxtCodPostal.Name = "TxtCodPostal"
        Me.TxtCodPostal.Size = New System.Drawing.Size(74, 21)
        Me.TxtCodPostal.TabIndex = 4
        '
        'LblTelefono
        '
        Me.LblTelefono.Location = New System.Drawing.Point(6, 82)
        Me.LblTelefono.Name = "LblTelefono"
        Me.LblTelefono.Size = New System.Drawing.Size(56, 13)
        Me.LblTelefono.TabIndex = 24
        Me.LblTelefono.Text = "Teléfono"
        '
        'LblCodPostal
        '
        Me.LblCodPostal.Location = New System.Drawing.Point(6, 57)
        Me.LblCodPostal.Name = "LblCodPostal"
        Me.LblCodPostal.Size = New System.Drawing.Size(85, 13)
        Me.LblCodPostal.TabIndex = 27
        Me.LblCodPostal.Text = "Codigo Postal"
        '
        'TxtTelefono
        '
        Me.TryDataBinding(Me.TxtTelefono, New System.Windows.Forms.Binding("Text", Me, "Telefono", True))
        Me.TxtTelefono.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTelefono.Location = New System.Drawing.Point(122, 80)
        Me.TxtTelefono.Name = "TxtTelefono"
        Me.TxtTelefono.Size = New System.Drawing.Size(107, 21)
        Me.TxtTelefono.TabIndex = 7
        '
        'fwiPoblacion
        '
        Me.TryDataBinding(Me.fwiPoblacion, New System.Windows.Forms.Binding("Text", Me, "Poblacion", True))
        Me.fwiPoblacion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPoblacion.Location = New System.Drawing.Point(269, 55)
        Me.fwiPoblacion.Name = "fwiPoblacion"
        Me.fwiPoblacion.Size = New System.Drawing.Size(237, 21)
        Me.fwiPoblacion.TabIndex = 5
        '
        'LblProvincia
        '
        Me.LblProvincia.Location = New System.Drawing.Point(512, 57)
        Me.LblProvincia.Name = "LblProvincia"
        Me.LblProvincia.Size = New System.Drawing.Size(59, 13)
        Me.LblProvincia.TabIndex = 25
        Me.LblProvincia.Text = "Provincia"
        '
        'LblPoblacion
        '
        Me.LblPoblacion.Location = New System.Drawing.Point(200, 57)
        Me.LblPoblacion.Name = "LblPoblacion"
        Me.LblPoblacion.Size = New System.Drawing.Size(61, 13)
        Me.LblPoblacion.TabIndex = 26
        Me.LblPoblacion.Text = "Población"
        '
        'TxtProvincia
        '
        Me.TryDataBinding(Me.TxtProvincia, New System.Windows.Forms.Binding("Text", Me, "Provincia", True))
        Me.TxtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.TxtProvincia.Location = New System.Drawing.Point(572, 55)
        Me.TxtProvincia.Name = "TxtProvincia"
        Me.TxtProvincia.Size = New System.Drawing.Size(118, 21)
        Me.TxtProvincia.TabIndex = 6
        '
        'LblBuzonEDI
        '
        Me.LblBuzonEDI.Location = New System.Drawing.Point(377, 156)
        Me.LblBuzonEDI.Name = "LblBuzonEDI"
        Me.LblBuzonEDI.Size = New System.Drawing.Size(67, 13)
        Me.LblBuzonEDI.TabIndex = 35
        Me.LblBuzonEDI.Text = "Buzón EDI"
        '
        'DatosEmpresa
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(704, 621)
        Me.EntityName = "DatosEmpresa"
        Me.Name = "DatosEmpresa"
        Me.NavigationFields = "ID"
        Me.ViewName = "vFrmDatosEmpresa"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PnlMain.ResumeLayout(False)
        Me.FrmLogos.ResumeLayout(False)
        Me.FlowPnlLogos.ResumeLayout(False)
        Me.PnblCabecera.ResumeLayout(False)
        Me.PnblCabecera.PerformLayout()
        Me.FrmDatoReg.ResumeLayout(False)
        Me.FrmDatoReg.PerformLayout()
        CType(Me.CmbPais, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
