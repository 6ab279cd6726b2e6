Partial Class MntoLineaAval
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabAvales As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TbCabecera As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TbAvales As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FrameDatosFormalizacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrameIntereses As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblFechaApertura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaApertura As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaFinalizacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaFinalizacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrameComisionGasto As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblComApertura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbComApertura As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblAperturaMinimo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbAperturaMinimo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblComEstudio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbComEstudio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblEstudioMinimo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbEstudioMinimo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblMesesCargo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbMesesCargo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents GridAvalInteres As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridAvalLinea As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents FrameAval As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtIDLineaAval As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblIDLineaAval As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNumAval As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblNumAval As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDBanco As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblImpAval1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDBanco As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulbDescBanco As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ntbImpAval As Cyrinex.Expertis.Engine.UI.NumericTextBox

    'El Windows Form Designer requiere el siguiente procedimiento
    'Puede modificarse utilizando el Windows Form Designer. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridAvalInteres_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoLineaAval))
        Dim GridAvalLinea_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridAvalLinea_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Me.TabAvales = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.TbCabecera = New Janus.Windows.UI.Tab.UITabPage()
        Me.FrameIntereses = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.GridAvalInteres = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.FrameComisionGasto = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ntbEstudioMinimo = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.ntbComEstudio = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.ntbAperturaMinimo = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.ntbComApertura = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblEstudioMinimo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblComEstudio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblAperturaMinimo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblComApertura = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FrameDatosFormalizacion = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ntbMesesCargo = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.clbFechaFinalizacion = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.clbFechaApertura = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaApertura = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFechaFinalizacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblMesesCargo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TbAvales = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridAvalLinea = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FrameAval = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.txtIDLineaAval = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblIDLineaAval = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNumAval = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblNumAval = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIDBanco = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblImpAval1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDBanco = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ulbDescBanco = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ntbImpAval = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.TabAvales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAvales.SuspendLayout()
        Me.TbCabecera.SuspendLayout()
        Me.FrameIntereses.SuspendLayout()
        Me.Panel2.suspendlayout()
        CType(Me.GridAvalInteres, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameComisionGasto.SuspendLayout()
        Me.FrameDatosFormalizacion.SuspendLayout()
        Me.TbAvales.SuspendLayout()
        CType(Me.GridAvalLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameAval.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(688, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabAvales)
        Me.MainPanel.Controls.Add(Me.FrameAval)
        Me.MainPanel.Size = New System.Drawing.Size(680, 476)
        '
        'TabAvales
        '
        Me.TabAvales.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabAvales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabAvales.Location = New System.Drawing.Point(0, 72)
        Me.TabAvales.Name = "TabAvales"
        Me.TabAvales.Size = New System.Drawing.Size(680, 404)
        Me.TabAvales.TabIndex = 16
        Me.TabAvales.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TbCabecera, Me.TbAvales})
        Me.TabAvales.UseThemes = True
        '
        'TbCabecera
        '
        Me.TbCabecera.Controls.Add(Me.FrameIntereses)
        Me.TbCabecera.Controls.Add(Me.FrameDatosFormalizacion)
        Me.TbCabecera.Location = New System.Drawing.Point(1, 21)
        Me.TbCabecera.Name = "TbCabecera"
        Me.TbCabecera.Size = New System.Drawing.Size(678, 382)
        Me.TbCabecera.TabStop = True
        Me.TbCabecera.Text = "Cabecera"
        '
        'FrameIntereses
        '
        Me.FrameIntereses.Controls.Add(Me.Panel2)
        Me.FrameIntereses.Controls.Add(Me.FrameComisionGasto)
        Me.FrameIntereses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrameIntereses.Location = New System.Drawing.Point(0, 56)
        Me.FrameIntereses.Name = "FrameIntereses"
        Me.FrameIntereses.Size = New System.Drawing.Size(678, 326)
        Me.FrameIntereses.TabIndex = 11
        Me.FrameIntereses.TabStop = False
        Me.FrameIntereses.Text = "Intereses"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GridAvalInteres)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 80)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(672, 243)
        Me.Panel2.TabIndex = 2
        '
        'GridAvalInteres
        '
        GridAvalInteres_DesignTimeLayout.LayoutString = resources.GetString("GridAvalInteres_DesignTimeLayout.LayoutString")
        Me.GridAvalInteres.DesignTimeLayout = GridAvalInteres_DesignTimeLayout
        Me.GridAvalInteres.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAvalInteres.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridAvalInteres.EntityName = "LineaAvalIntereses"
        Me.GridAvalInteres.Location = New System.Drawing.Point(0, 0)
        Me.GridAvalInteres.Name = "GridAvalInteres"
        Me.GridAvalInteres.PrimaryDataFields = "IDLineaAval"
        Me.GridAvalInteres.SecondaryDataFields = "IDLineaAval"
        Me.GridAvalInteres.Size = New System.Drawing.Size(672, 243)
        Me.GridAvalInteres.TabIndex = 15
        Me.GridAvalInteres.ViewName = "tbMaestroLineaAvalIntereses"
        '
        'FrameComisionGasto
        '
        Me.FrameComisionGasto.Controls.Add(Me.ntbEstudioMinimo)
        Me.FrameComisionGasto.Controls.Add(Me.ntbComEstudio)
        Me.FrameComisionGasto.Controls.Add(Me.ntbAperturaMinimo)
        Me.FrameComisionGasto.Controls.Add(Me.ntbComApertura)
        Me.FrameComisionGasto.Controls.Add(Me.lblEstudioMinimo)
        Me.FrameComisionGasto.Controls.Add(Me.lblComEstudio)
        Me.FrameComisionGasto.Controls.Add(Me.lblAperturaMinimo)
        Me.FrameComisionGasto.Controls.Add(Me.lblComApertura)
        Me.FrameComisionGasto.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameComisionGasto.Location = New System.Drawing.Point(3, 17)
        Me.FrameComisionGasto.Name = "FrameComisionGasto"
        Me.FrameComisionGasto.Size = New System.Drawing.Size(672, 63)
        Me.FrameComisionGasto.TabIndex = 11
        Me.FrameComisionGasto.TabStop = False
        Me.FrameComisionGasto.Text = "Comisiones y Gastos"
        '
        'ntbEstudioMinimo
        '
        Me.TryDataBinding(Me.ntbEstudioMinimo, New System.Windows.Forms.Binding("Value", Me, "EstudioMinimo", True))
        Me.ntbEstudioMinimo.DisabledBackColor = System.Drawing.Color.White
        Me.ntbEstudioMinimo.Location = New System.Drawing.Point(544, 32)
        Me.ntbEstudioMinimo.Name = "ntbEstudioMinimo"
        Me.ntbEstudioMinimo.Size = New System.Drawing.Size(121, 21)
        Me.ntbEstudioMinimo.TabIndex = 14
        '
        'ntbComEstudio
        '
        Me.TryDataBinding(Me.ntbComEstudio, New System.Windows.Forms.Binding("Value", Me, "ComEstudio", True))
        Me.ntbComEstudio.DisabledBackColor = System.Drawing.Color.White
        Me.ntbComEstudio.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.Number
        Me.ntbComEstudio.Location = New System.Drawing.Point(400, 32)
        Me.ntbComEstudio.Name = "ntbComEstudio"
        Me.ntbComEstudio.Size = New System.Drawing.Size(121, 21)
        Me.ntbComEstudio.TabIndex = 13
        '
        'ntbAperturaMinimo
        '
        Me.TryDataBinding(Me.ntbAperturaMinimo, New System.Windows.Forms.Binding("Value", Me, "AperturaMinimo", True))
        Me.ntbAperturaMinimo.DisabledBackColor = System.Drawing.Color.White
        Me.ntbAperturaMinimo.Location = New System.Drawing.Point(152, 32)
        Me.ntbAperturaMinimo.Name = "ntbAperturaMinimo"
        Me.ntbAperturaMinimo.Size = New System.Drawing.Size(121, 21)
        Me.ntbAperturaMinimo.TabIndex = 12
        '
        'ntbComApertura
        '
        Me.TryDataBinding(Me.ntbComApertura, New System.Windows.Forms.Binding("Value", Me, "ComApertura", True))
        Me.ntbComApertura.DisabledBackColor = System.Drawing.Color.White
        Me.ntbComApertura.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.Number
        Me.ntbComApertura.Location = New System.Drawing.Point(8, 32)
        Me.ntbComApertura.Name = "ntbComApertura"
        Me.ntbComApertura.Size = New System.Drawing.Size(120, 21)
        Me.ntbComApertura.TabIndex = 11
        '
        'lblEstudioMinimo
        '
        Me.lblEstudioMinimo.Location = New System.Drawing.Point(544, 16)
        Me.lblEstudioMinimo.Name = "lblEstudioMinimo"
        Me.lblEstudioMinimo.Size = New System.Drawing.Size(103, 13)
        Me.lblEstudioMinimo.TabIndex = 6
        Me.lblEstudioMinimo.Text = "Com Est. Mínimo"
        Me.lblEstudioMinimo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblComEstudio
        '
        Me.lblComEstudio.Location = New System.Drawing.Point(400, 16)
        Me.lblComEstudio.Name = "lblComEstudio"
        Me.lblComEstudio.Size = New System.Drawing.Size(83, 13)
        Me.lblComEstudio.TabIndex = 4
        Me.lblComEstudio.Text = "Com. Estudio"
        Me.lblComEstudio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAperturaMinimo
        '
        Me.lblAperturaMinimo.Location = New System.Drawing.Point(152, 16)
        Me.lblAperturaMinimo.Name = "lblAperturaMinimo"
        Me.lblAperturaMinimo.Size = New System.Drawing.Size(105, 13)
        Me.lblAperturaMinimo.TabIndex = 2
        Me.lblAperturaMinimo.Text = "Com. Ap. Mínimo"
        Me.lblAperturaMinimo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblComApertura
        '
        Me.lblComApertura.Location = New System.Drawing.Point(8, 16)
        Me.lblComApertura.Name = "lblComApertura"
        Me.lblComApertura.Size = New System.Drawing.Size(92, 13)
        Me.lblComApertura.TabIndex = 0
        Me.lblComApertura.Text = "Com. Apertura"
        Me.lblComApertura.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrameDatosFormalizacion
        '
        Me.FrameDatosFormalizacion.Controls.Add(Me.ntbMesesCargo)
        Me.FrameDatosFormalizacion.Controls.Add(Me.clbFechaFinalizacion)
        Me.FrameDatosFormalizacion.Controls.Add(Me.clbFechaApertura)
        Me.FrameDatosFormalizacion.Controls.Add(Me.lblFechaApertura)
        Me.FrameDatosFormalizacion.Controls.Add(Me.lblFechaFinalizacion)
        Me.FrameDatosFormalizacion.Controls.Add(Me.lblMesesCargo)
        Me.FrameDatosFormalizacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameDatosFormalizacion.Location = New System.Drawing.Point(0, 0)
        Me.FrameDatosFormalizacion.Name = "FrameDatosFormalizacion"
        Me.FrameDatosFormalizacion.Size = New System.Drawing.Size(678, 56)
        Me.FrameDatosFormalizacion.TabIndex = 5
        Me.FrameDatosFormalizacion.TabStop = False
        Me.FrameDatosFormalizacion.Text = "Datos Formalización"
        '
        'ntbMesesCargo
        '
        Me.TryDataBinding(Me.ntbMesesCargo, New System.Windows.Forms.Binding("Value", Me, "MesesCargo", True))
        Me.ntbMesesCargo.DecimalDigits = 0
        Me.ntbMesesCargo.DisabledBackColor = System.Drawing.Color.White
        Me.ntbMesesCargo.Location = New System.Drawing.Point(600, 24)
        Me.ntbMesesCargo.Name = "ntbMesesCargo"
        Me.ntbMesesCargo.Size = New System.Drawing.Size(48, 21)
        Me.ntbMesesCargo.TabIndex = 7
        '
        'clbFechaFinalizacion
        '
        Me.TryDataBinding(Me.clbFechaFinalizacion, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFinalizacion", True))
        Me.clbFechaFinalizacion.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaFinalizacion.Location = New System.Drawing.Point(368, 24)
        Me.clbFechaFinalizacion.Name = "clbFechaFinalizacion"
        Me.clbFechaFinalizacion.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaFinalizacion.TabIndex = 6
        '
        'clbFechaApertura
        '
        Me.TryDataBinding(Me.clbFechaApertura, New System.Windows.Forms.Binding("BindableValue", Me, "FechaApertura", True))
        Me.clbFechaApertura.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaApertura.Location = New System.Drawing.Point(112, 24)
        Me.clbFechaApertura.Name = "clbFechaApertura"
        Me.clbFechaApertura.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaApertura.TabIndex = 5
        '
        'lblFechaApertura
        '
        Me.lblFechaApertura.Location = New System.Drawing.Point(8, 24)
        Me.lblFechaApertura.Name = "lblFechaApertura"
        Me.lblFechaApertura.Size = New System.Drawing.Size(94, 13)
        Me.lblFechaApertura.TabIndex = 0
        Me.lblFechaApertura.Text = "Fecha Apertura"
        '
        'lblFechaFinalizacion
        '
        Me.lblFechaFinalizacion.Location = New System.Drawing.Point(248, 24)
        Me.lblFechaFinalizacion.Name = "lblFechaFinalizacion"
        Me.lblFechaFinalizacion.Size = New System.Drawing.Size(109, 13)
        Me.lblFechaFinalizacion.TabIndex = 4
        Me.lblFechaFinalizacion.Text = "Fecha Finalización"
        '
        'lblMesesCargo
        '
        Me.lblMesesCargo.Location = New System.Drawing.Point(504, 24)
        Me.lblMesesCargo.Name = "lblMesesCargo"
        Me.lblMesesCargo.Size = New System.Drawing.Size(86, 13)
        Me.lblMesesCargo.TabIndex = 6
        Me.lblMesesCargo.Text = "Plazo (Meses)"
        Me.lblMesesCargo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbAvales
        '
        Me.TbAvales.Controls.Add(Me.GridAvalLinea)
        Me.TbAvales.Location = New System.Drawing.Point(1, 21)
        Me.TbAvales.Name = "TbAvales"
        Me.TbAvales.Size = New System.Drawing.Size(678, 382)
        Me.TbAvales.TabStop = True
        Me.TbAvales.Text = "Avales"
        '
        'GridAvalLinea
        '
        Me.GridAvalLinea.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NObra", "ObraCabecera", "NObra", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDObra", "IDObra"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescObra", "DescObra")}), "tbObraCabecera"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAvalClase", "ClaseAval", "IDAvalClase", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDAvalClase", "IDAvalClase"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescAvalClase", "DescAvalClase")}), "tbMaestroAvalClase"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAvalEstado", "EstadoAval", "IDAvalEstado", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDAvalEstado", "IDAvalEstado"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescAvalEstado", "DescAvalEstado")}), "tbMaestroAvalEstado")})
        GridAvalLinea_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GridAvalLinea_DesignTimeLayout_Reference_0.Instance")
        GridAvalLinea_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridAvalLinea_DesignTimeLayout_Reference_0})
        GridAvalLinea_DesignTimeLayout.LayoutString = resources.GetString("GridAvalLinea_DesignTimeLayout.LayoutString")
        Me.GridAvalLinea.DesignTimeLayout = GridAvalLinea_DesignTimeLayout
        Me.GridAvalLinea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAvalLinea.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridAvalLinea.EntityName = "LineaAvalLinea"
        Me.GridAvalLinea.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridAvalLinea.ImageList = Me.ImageList1
        Me.GridAvalLinea.Location = New System.Drawing.Point(0, 0)
        Me.GridAvalLinea.Name = "GridAvalLinea"
        Me.GridAvalLinea.PrimaryDataFields = "IDLineaAval"
        Me.GridAvalLinea.SecondaryDataFields = "IDLineaAval"
        Me.GridAvalLinea.Size = New System.Drawing.Size(678, 382)
        Me.GridAvalLinea.TabIndex = 16
        Me.GridAvalLinea.ViewName = "vlineaavallinea"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "note_edit.ico")
        '
        'FrameAval
        '
        Me.FrameAval.Controls.Add(Me.txtIDLineaAval)
        Me.FrameAval.Controls.Add(Me.lblIDLineaAval)
        Me.FrameAval.Controls.Add(Me.txtNumAval)
        Me.FrameAval.Controls.Add(Me.lblNumAval)
        Me.FrameAval.Controls.Add(Me.lblIDBanco)
        Me.FrameAval.Controls.Add(Me.lblImpAval1)
        Me.FrameAval.Controls.Add(Me.advIDBanco)
        Me.FrameAval.Controls.Add(Me.ulbDescBanco)
        Me.FrameAval.Controls.Add(Me.ntbImpAval)
        Me.FrameAval.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameAval.Location = New System.Drawing.Point(0, 0)
        Me.FrameAval.Name = "FrameAval"
        Me.FrameAval.Size = New System.Drawing.Size(680, 72)
        Me.FrameAval.TabIndex = 1
        Me.FrameAval.TabStop = False
        Me.FrameAval.Text = "Datos Aval"
        '
        'txtIDLineaAval
        '
        Me.TryDataBinding(Me.txtIDLineaAval, New System.Windows.Forms.Binding("Text", Me, "IDLineaAval", True))
        Me.txtIDLineaAval.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDLineaAval.Enabled = False
        Me.txtIDLineaAval.Location = New System.Drawing.Point(80, 16)
        Me.txtIDLineaAval.Name = "txtIDLineaAval"
        Me.txtIDLineaAval.Size = New System.Drawing.Size(121, 21)
        Me.txtIDLineaAval.TabIndex = 1
        Me.txtIDLineaAval.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'lblIDLineaAval
        '
        Me.lblIDLineaAval.Location = New System.Drawing.Point(8, 16)
        Me.lblIDLineaAval.Name = "lblIDLineaAval"
        Me.lblIDLineaAval.Size = New System.Drawing.Size(21, 13)
        Me.lblIDLineaAval.TabIndex = 0
        Me.lblIDLineaAval.Text = "ID"
        Me.lblIDLineaAval.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumAval
        '
        Me.TryDataBinding(Me.txtNumAval, New System.Windows.Forms.Binding("Text", Me, "NumAval", True))
        Me.txtNumAval.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumAval.Location = New System.Drawing.Point(80, 40)
        Me.txtNumAval.Name = "txtNumAval"
        Me.txtNumAval.Size = New System.Drawing.Size(121, 21)
        Me.txtNumAval.TabIndex = 3
        Me.txtNumAval.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'lblNumAval
        '
        Me.lblNumAval.Location = New System.Drawing.Point(8, 40)
        Me.lblNumAval.Name = "lblNumAval"
        Me.lblNumAval.Size = New System.Drawing.Size(66, 13)
        Me.lblNumAval.TabIndex = 3
        Me.lblNumAval.Text = "Num. Aval"
        Me.lblNumAval.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIDBanco
        '
        Me.lblIDBanco.Location = New System.Drawing.Point(216, 16)
        Me.lblIDBanco.Name = "lblIDBanco"
        Me.lblIDBanco.Size = New System.Drawing.Size(42, 13)
        Me.lblIDBanco.TabIndex = 5
        Me.lblIDBanco.Text = "Banco"
        Me.lblIDBanco.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblImpAval1
        '
        Me.lblImpAval1.Location = New System.Drawing.Point(216, 40)
        Me.lblImpAval1.Name = "lblImpAval1"
        Me.lblImpAval1.Size = New System.Drawing.Size(70, 13)
        Me.lblImpAval1.TabIndex = 7
        Me.lblImpAval1.Text = "Límite Aval"
        '
        'advIDBanco
        '
        Me.TryDataBinding(Me.advIDBanco, New System.Windows.Forms.Binding("Text", Me, "IDBanco", True))
        Me.advIDBanco.DisabledBackColor = System.Drawing.Color.White
        Me.advIDBanco.EntityName = "BancoPropio"
        Me.advIDBanco.Location = New System.Drawing.Point(296, 16)
        Me.advIDBanco.Name = "advIDBanco"
        Me.advIDBanco.PrimaryDataFields = "IDBanco"
        Me.advIDBanco.SecondaryDataFields = "IDBancoPropio"
        Me.advIDBanco.Size = New System.Drawing.Size(121, 23)
        Me.advIDBanco.TabIndex = 2
        '
        'ulbDescBanco
        '
        Me.TryDataBinding(Me.ulbDescBanco, New System.Windows.Forms.Binding("Text", Me.advIDBanco, "DescBancoPropio", True))
        Me.ulbDescBanco.Location = New System.Drawing.Point(424, 16)
        Me.ulbDescBanco.Name = "ulbDescBanco"
        Me.ulbDescBanco.Size = New System.Drawing.Size(232, 23)
        Me.ulbDescBanco.TabIndex = 9
        Me.ulbDescBanco.UseMnemonic = False
        '
        'ntbImpAval
        '
        Me.TryDataBinding(Me.ntbImpAval, New System.Windows.Forms.Binding("Value", Me, "ImpAval", True))
        Me.ntbImpAval.DisabledBackColor = System.Drawing.Color.White
        Me.ntbImpAval.Location = New System.Drawing.Point(296, 40)
        Me.ntbImpAval.Name = "ntbImpAval"
        Me.ntbImpAval.Size = New System.Drawing.Size(121, 21)
        Me.ntbImpAval.TabIndex = 4
        '
        'MntoLineaAval
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(688, 549)
        Me.EntityName = "LineaAvalCabecera"
        Me.Name = "MntoLineaAval"
        Me.NavigationFields = "IDLineaAval"
        Me.Text = "MntoLineaAval"
        Me.ViewName = "tbMaestroLineaAvalCabecera"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TabAvales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAvales.ResumeLayout(False)
        Me.TbCabecera.ResumeLayout(False)
        Me.FrameIntereses.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.GridAvalInteres, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameComisionGasto.ResumeLayout(False)
        Me.FrameComisionGasto.PerformLayout()
        Me.FrameDatosFormalizacion.ResumeLayout(False)
        Me.FrameDatosFormalizacion.PerformLayout()
        Me.TbAvales.ResumeLayout(False)
        CType(Me.GridAvalLinea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameAval.ResumeLayout(False)
        Me.FrameAval.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
