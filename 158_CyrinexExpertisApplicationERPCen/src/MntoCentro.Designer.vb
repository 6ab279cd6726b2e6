Partial Class MntoCentro
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabLineas As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPagePicTasas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FraTasas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FwiTotalEjecucion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiTotalPreparacion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiTotalMOD As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents jngTasa As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPagePicSubcontratistas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents jngSub As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents fwiTiempoParada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTiempoParada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIDTipoCaptura As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIDTipoCaptura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiIDTipoCaptura As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwIRendimiento As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblFwIRendimiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFactorAfectaTP As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents fwiProgramable As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents fwiCritico As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents FwiDescCentro As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiDescCentro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiSeccion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiTipoCentro As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFwiTipoCentro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiTipoCentro As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiIDCentro As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiIDCentro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents UDTiempo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblTasaEjecucion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTasaPreparacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTasaManosObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblOrdenProgramador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ProgOrden As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Visible As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents CtrlImage1 As Cyrinex.Expertis.Application.ERP.CommonClasses.CtrlImage
    Public WithEvents PicCabecera As Cyrinex.Expertis.Engine.UI.Panel
    'Requerido por el Diseñador de Windows Forms
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoCentro))
        Dim gridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim gridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim gridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim gridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.TabLineas = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.TabPagePicTasas = New Janus.Windows.UI.Tab.UITabPage()
        Me.FraTasas = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblTasaManosObra = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTasaPreparacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTasaEjecucion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiTotalEjecucion = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiTotalPreparacion = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.fwiTotalMOD = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.jngTasa = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPagePicSubcontratistas = New Janus.Windows.UI.Tab.UITabPage()
        Me.jngSub = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.CtrlImage1 = New Cyrinex.Expertis.Application.ERP.CommonClasses.CtrlImage()
        Me.Visible = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.LblOrdenProgramador = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ProgOrden = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.UDTiempo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblfwiTiempoParada = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiTiempoParada = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblfwiIDTipoCaptura = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcfwiIDTipoCaptura = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.fwiIDTipoCaptura = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwIRendimiento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwIRendimiento = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.fwiFactorAfectaTP = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiProgramable = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.fwiCritico = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.lblFwiDescCentro = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiDescCentro = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblFwiSeccion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcFwiSeccion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.FwiSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiTipoCentro = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcFwiTipoCentro = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.FwiTipoCentro = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblFwiIDCentro = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiIDCentro = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.ToolBar.BeginInit()
        Me.MenuBar.BeginInit()
        Me.UiCommandManager1.BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.TabLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabLineas.SuspendLayout()
        Me.TabPagePicTasas.SuspendLayout()
        Me.FraTasas.SuspendLayout()
        CType(Me.jngTasa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePicSubcontratistas.SuspendLayout()
        CType(Me.jngSub, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PicCabecera.suspendlayout()
        CType(Me.UDTiempo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FwiTipoCentro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(720, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabLineas)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(712, 436)
        '
        'TabLineas
        '
        Me.TabLineas.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabLineas.Location = New System.Drawing.Point(0, 151)
        Me.TabLineas.Name = "TabLineas"
        Me.TabLineas.Size = New System.Drawing.Size(712, 285)
        Me.TabLineas.TabIndex = 0
        Me.TabLineas.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagePicTasas, Me.TabPagePicSubcontratistas})
        Me.TabLineas.Text = "Subcontratistas"
        Me.TabLineas.UseThemes = True
        '
        'TabPagePicTasas
        '
        Me.TabPagePicTasas.Controls.Add(Me.FraTasas)
        Me.TabPagePicTasas.Controls.Add(Me.jngTasa)
        Me.TabPagePicTasas.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicTasas.Name = "TabPagePicTasas"
        Me.TabPagePicTasas.Size = New System.Drawing.Size(710, 263)
        Me.TabPagePicTasas.TabStop = True
        Me.TabPagePicTasas.Text = "Tasas"
        '
        'FraTasas
        '
        Me.FraTasas.Controls.Add(Me.lblTasaManosObra)
        Me.FraTasas.Controls.Add(Me.lblTasaPreparacion)
        Me.FraTasas.Controls.Add(Me.lblTasaEjecucion)
        Me.FraTasas.Controls.Add(Me.FwiTotalEjecucion)
        Me.FraTasas.Controls.Add(Me.FwiTotalPreparacion)
        Me.FraTasas.Controls.Add(Me.fwiTotalMOD)
        Me.FraTasas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraTasas.Location = New System.Drawing.Point(0, 200)
        Me.FraTasas.Name = "FraTasas"
        Me.FraTasas.Size = New System.Drawing.Size(710, 63)
        Me.FraTasas.TabIndex = 16
        Me.FraTasas.TabStop = False
        Me.FraTasas.Tag = "IdRec=7407;"
        Me.FraTasas.Text = "Tasas Totales"
        '
        'lblTasaManosObra
        '
        Me.lblTasaManosObra.Location = New System.Drawing.Point(480, 24)
        Me.lblTasaManosObra.Name = "lblTasaManosObra"
        Me.lblTasaManosObra.Size = New System.Drawing.Size(122, 13)
        Me.lblTasaManosObra.TabIndex = 22
        Me.lblTasaManosObra.Text = "Tasa Manos de obra"
        '
        'lblTasaPreparacion
        '
        Me.lblTasaPreparacion.Location = New System.Drawing.Point(240, 24)
        Me.lblTasaPreparacion.Name = "lblTasaPreparacion"
        Me.lblTasaPreparacion.Size = New System.Drawing.Size(106, 13)
        Me.lblTasaPreparacion.TabIndex = 21
        Me.lblTasaPreparacion.Text = "Tasa Preparacion"
        '
        'lblTasaEjecucion
        '
        Me.lblTasaEjecucion.Location = New System.Drawing.Point(32, 24)
        Me.lblTasaEjecucion.Name = "lblTasaEjecucion"
        Me.lblTasaEjecucion.Size = New System.Drawing.Size(92, 13)
        Me.lblTasaEjecucion.TabIndex = 20
        Me.lblTasaEjecucion.Text = "Tasa Ejecución"
        '
        'FwiTotalEjecucion
        '
        Me.FwiTotalEjecucion.DisabledBackColor = System.Drawing.Color.White
        Me.FwiTotalEjecucion.Enabled = False
        Me.FwiTotalEjecucion.Location = New System.Drawing.Point(120, 24)
        Me.FwiTotalEjecucion.Name = "FwiTotalEjecucion"
        Me.FwiTotalEjecucion.Size = New System.Drawing.Size(93, 21)
        Me.FwiTotalEjecucion.TabIndex = 19
        '
        'FwiTotalPreparacion
        '
        Me.FwiTotalPreparacion.DisabledBackColor = System.Drawing.Color.White
        Me.FwiTotalPreparacion.Enabled = False
        Me.FwiTotalPreparacion.Location = New System.Drawing.Point(344, 24)
        Me.FwiTotalPreparacion.Name = "FwiTotalPreparacion"
        Me.FwiTotalPreparacion.Size = New System.Drawing.Size(93, 21)
        Me.FwiTotalPreparacion.TabIndex = 18
        '
        'fwiTotalMOD
        '
        Me.fwiTotalMOD.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalMOD.Enabled = False
        Me.fwiTotalMOD.Location = New System.Drawing.Point(600, 24)
        Me.fwiTotalMOD.Name = "fwiTotalMOD"
        Me.fwiTotalMOD.Size = New System.Drawing.Size(93, 21)
        Me.fwiTotalMOD.TabIndex = 17
        '
        'jngTasa
        '
        Me.jngTasa.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTasa", "Tasa", "IDTasa", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("TipoCosteFV", "TipoCosteFV"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("TipoCosteDI", "TipoCosteDI"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTasa", "DescTasa"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("ValorTasaA", "EjecucionValorA"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("ValorTasaA", "PreparacionValorA"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("ValorTasaA", "ManoObraValorA")}))})
        Me.jngTasa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        gridEXLayout2.LayoutString = resources.GetString("jngTasa_DesignTimeLayout.LayoutString")
        Me.jngTasa.DesignTimeLayout = gridEXLayout2
        Me.jngTasa.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngTasa.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngTasa.EntityName = "CentroTasa"
        Me.jngTasa.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngTasa.Location = New System.Drawing.Point(0, 0)
        Me.jngTasa.Name = "jngTasa"
        Me.jngTasa.PrimaryDataFields = "IDCentro"
        Me.jngTasa.SecondaryDataFields = "IDCentro"
        Me.jngTasa.Size = New System.Drawing.Size(710, 196)
        Me.jngTasa.TabIndex = 11
        Me.jngTasa.Tag = ""
        Me.jngTasa.ViewName = "vFrmMntoCentroTasa"
        '
        'TabPagePicSubcontratistas
        '
        Me.TabPagePicSubcontratistas.Controls.Add(Me.jngSub)
        Me.TabPagePicSubcontratistas.Location = New System.Drawing.Point(1, 22)
        Me.TabPagePicSubcontratistas.Name = "TabPagePicSubcontratistas"
        Me.TabPagePicSubcontratistas.Size = New System.Drawing.Size(710, 235)
        Me.TabPagePicSubcontratistas.TabStop = True
        Me.TabPagePicSubcontratistas.Text = "Subcontratistas"
        '
        'jngSub
        '
        Me.jngSub.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("idProveedor", "proveedor", "IDProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProveedor", "DescProveedor")}), "tbmaestroproveedor")})
        gridEXLayout5.LayoutString = resources.GetString("jngSub_DesignTimeLayout.LayoutString")
        Me.jngSub.DesignTimeLayout = gridEXLayout5
        Me.jngSub.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngSub.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngSub.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngSub.EntityName = "CentroProveedor"
        Me.jngSub.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jngSub.Location = New System.Drawing.Point(0, 0)
        Me.jngSub.Name = "jngSub"
        Me.jngSub.PrimaryDataFields = "IDCentro"
        Me.jngSub.SecondaryDataFields = "IDCentro"
        Me.jngSub.Size = New System.Drawing.Size(710, 235)
        Me.jngSub.TabIndex = 12
        Me.jngSub.Tag = "IdRec=7408:4352:4358:4489:;"
        Me.jngSub.ViewName = "vfrmMntoCentros"
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.CtrlImage1)
        Me.PicCabecera.Controls.Add(Me.Visible)
        Me.PicCabecera.Controls.Add(Me.LblOrdenProgramador)
        Me.PicCabecera.Controls.Add(Me.ProgOrden)
        Me.PicCabecera.Controls.Add(Me.Label1)
        Me.PicCabecera.Controls.Add(Me.UDTiempo)
        Me.PicCabecera.Controls.Add(Me.lblfwiTiempoParada)
        Me.PicCabecera.Controls.Add(Me.fwiTiempoParada)
        Me.PicCabecera.Controls.Add(Me.lblfwiIDTipoCaptura)
        Me.PicCabecera.Controls.Add(Me.lblcfwiIDTipoCaptura)
        Me.PicCabecera.Controls.Add(Me.fwiIDTipoCaptura)
        Me.PicCabecera.Controls.Add(Me.lblFwIRendimiento)
        Me.PicCabecera.Controls.Add(Me.FwIRendimiento)
        Me.PicCabecera.Controls.Add(Me.fwiFactorAfectaTP)
        Me.PicCabecera.Controls.Add(Me.fwiProgramable)
        Me.PicCabecera.Controls.Add(Me.fwiCritico)
        Me.PicCabecera.Controls.Add(Me.lblFwiDescCentro)
        Me.PicCabecera.Controls.Add(Me.FwiDescCentro)
        Me.PicCabecera.Controls.Add(Me.lblFwiSeccion)
        Me.PicCabecera.Controls.Add(Me.lblcFwiSeccion)
        Me.PicCabecera.Controls.Add(Me.FwiSeccion)
        Me.PicCabecera.Controls.Add(Me.lblFwiTipoCentro)
        Me.PicCabecera.Controls.Add(Me.lblcFwiTipoCentro)
        Me.PicCabecera.Controls.Add(Me.FwiTipoCentro)
        Me.PicCabecera.Controls.Add(Me.lblFwiIDCentro)
        Me.PicCabecera.Controls.Add(Me.FwiIDCentro)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(712, 151)
        Me.PicCabecera.TabIndex = 1
        '
        'CtrlImage1
        '
        Me.CtrlImage1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlImage1.Location = New System.Drawing.Point(636, 0)
        Me.CtrlImage1.Name = "CtrlImage1"
        Me.CtrlImage1.Size = New System.Drawing.Size(75, 75)
        Me.CtrlImage1.TabIndex = 176
        Me.CtrlImage1.TipoRedimensionamientoImagen = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'Visible
        '
        Me.TryDataBinding(Me.Visible, New System.Windows.Forms.Binding("BindableValue", Me, "ProgVisible", True))
        Me.Visible.Location = New System.Drawing.Point(514, 125)
        Me.Visible.Name = "Visible"
        Me.Visible.Size = New System.Drawing.Size(57, 21)
        Me.Visible.TabIndex = 23
        Me.Visible.Text = "Visible"
        '
        'LblOrdenProgramador
        '
        Me.LblOrdenProgramador.Location = New System.Drawing.Point(414, 129)
        Me.LblOrdenProgramador.Name = "LblOrdenProgramador"
        Me.LblOrdenProgramador.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblOrdenProgramador.Size = New System.Drawing.Size(76, 13)
        Me.LblOrdenProgramador.TabIndex = 21
        Me.LblOrdenProgramador.Text = "Prog. Orden"
        '
        'ProgOrden
        '
        Me.TryDataBinding(Me.ProgOrden, New System.Windows.Forms.Binding("Value", Me, "ProgOrden", True))
        Me.ProgOrden.DisabledBackColor = System.Drawing.Color.White
        Me.ProgOrden.Location = New System.Drawing.Point(463, 125)
        Me.ProgOrden.Name = "ProgOrden"
        Me.ProgOrden.Size = New System.Drawing.Size(45, 21)
        Me.ProgOrden.TabIndex = 22
        Me.ProgOrden.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int32
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Ud. Tiempo"
        '
        'UDTiempo
        '
        Me.TryDataBinding(Me.UDTiempo, New System.Windows.Forms.Binding("Value", Me, "UDTiempo", True))
        gridEXLayout1.LayoutString = resources.GetString("UDTiempo_DesignTimeLayout.LayoutString")
        Me.UDTiempo.DesignTimeLayout = gridEXLayout1
        Me.UDTiempo.DisabledBackColor = System.Drawing.Color.White
        Me.UDTiempo.DisplayMember = "Value"
        Me.UDTiempo.Location = New System.Drawing.Point(88, 125)
        Me.UDTiempo.Name = "UDTiempo"
        Me.UDTiempo.PrimaryDataFields = "TipoCentro"
        Me.UDTiempo.SecondaryDataFields = "Value"
        Me.UDTiempo.SelectedIndex = -1
        Me.UDTiempo.SelectedItem = Nothing
        Me.UDTiempo.Size = New System.Drawing.Size(59, 21)
        Me.UDTiempo.TabIndex = 8
        '
        'lblfwiTiempoParada
        '
        Me.lblfwiTiempoParada.Location = New System.Drawing.Point(275, 129)
        Me.lblfwiTiempoParada.Name = "lblfwiTiempoParada"
        Me.lblfwiTiempoParada.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblfwiTiempoParada.Size = New System.Drawing.Size(98, 13)
        Me.lblfwiTiempoParada.TabIndex = 0
        Me.lblfwiTiempoParada.Text = "Tmp. de Parada"
        '
        'fwiTiempoParada
        '
        Me.TryDataBinding(Me.fwiTiempoParada, New System.Windows.Forms.Binding("Value", Me, "TiempoParada", True))
        Me.fwiTiempoParada.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTiempoParada.Location = New System.Drawing.Point(345, 125)
        Me.fwiTiempoParada.Name = "fwiTiempoParada"
        Me.fwiTiempoParada.Size = New System.Drawing.Size(63, 21)
        Me.fwiTiempoParada.TabIndex = 9
        '
        'lblfwiIDTipoCaptura
        '
        Me.lblfwiIDTipoCaptura.Location = New System.Drawing.Point(7, 105)
        Me.lblfwiIDTipoCaptura.Name = "lblfwiIDTipoCaptura"
        Me.lblfwiIDTipoCaptura.Size = New System.Drawing.Size(81, 13)
        Me.lblfwiIDTipoCaptura.TabIndex = 10
        Me.lblfwiIDTipoCaptura.Text = "Tipo Captura"
        '
        'lblcfwiIDTipoCaptura
        '
        Me.TryDataBinding(Me.lblcfwiIDTipoCaptura, New System.Windows.Forms.Binding("Text", Me, "DescCaptura", True))
        Me.lblcfwiIDTipoCaptura.Location = New System.Drawing.Point(160, 101)
        Me.lblcfwiIDTipoCaptura.Name = "lblcfwiIDTipoCaptura"
        Me.lblcfwiIDTipoCaptura.Size = New System.Drawing.Size(224, 21)
        Me.lblcfwiIDTipoCaptura.TabIndex = 11
        '
        'fwiIDTipoCaptura
        '
        Me.TryDataBinding(Me.fwiIDTipoCaptura, New System.Windows.Forms.Binding("Text", Me, "IDCaptura", True))
        Me.fwiIDTipoCaptura.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDTipoCaptura.EntityName = "TipoCaptura"
        Me.fwiIDTipoCaptura.Location = New System.Drawing.Point(88, 101)
        Me.fwiIDTipoCaptura.Name = "fwiIDTipoCaptura"
        Me.fwiIDTipoCaptura.PrimaryDataFields = "IDCaptura"
        Me.fwiIDTipoCaptura.SecondaryDataFields = "IDCaptura"
        Me.fwiIDTipoCaptura.Size = New System.Drawing.Size(67, 23)
        Me.fwiIDTipoCaptura.TabIndex = 7
        Me.fwiIDTipoCaptura.ViewName = "tbMaestroTipoCaptura"
        '
        'lblFwIRendimiento
        '
        Me.lblFwIRendimiento.Location = New System.Drawing.Point(153, 129)
        Me.lblFwIRendimiento.Name = "lblFwIRendimiento"
        Me.lblFwIRendimiento.Size = New System.Drawing.Size(78, 13)
        Me.lblFwIRendimiento.TabIndex = 12
        Me.lblFwIRendimiento.Text = "Rendimiento"
        '
        'FwIRendimiento
        '
        Me.TryDataBinding(Me.FwIRendimiento, New System.Windows.Forms.Binding("Value", Me, "Rendimiento", True))
        Me.FwIRendimiento.DisabledBackColor = System.Drawing.Color.White
        Me.FwIRendimiento.Location = New System.Drawing.Point(205, 125)
        Me.FwIRendimiento.Name = "FwIRendimiento"
        Me.FwIRendimiento.Size = New System.Drawing.Size(64, 21)
        Me.FwIRendimiento.TabIndex = 9
        '
        'fwiFactorAfectaTP
        '
        Me.TryDataBinding(Me.fwiFactorAfectaTP, New System.Windows.Forms.Binding("BindableValue", Me, "FactorAfectaTP", True))
        Me.fwiFactorAfectaTP.Location = New System.Drawing.Point(536, 73)
        Me.fwiFactorAfectaTP.Name = "fwiFactorAfectaTP"
        Me.fwiFactorAfectaTP.Size = New System.Drawing.Size(151, 28)
        Me.fwiFactorAfectaTP.TabIndex = 6
        Me.fwiFactorAfectaTP.Text = "El Factor del turno afecta al tiempo de preparación"
        '
        'fwiProgramable
        '
        Me.TryDataBinding(Me.fwiProgramable, New System.Windows.Forms.Binding("BindableValue", Me, "Programable", True))
        Me.fwiProgramable.Location = New System.Drawing.Point(440, 77)
        Me.fwiProgramable.Name = "fwiProgramable"
        Me.fwiProgramable.Size = New System.Drawing.Size(96, 21)
        Me.fwiProgramable.TabIndex = 5
        Me.fwiProgramable.Text = "Programable"
        '
        'fwiCritico
        '
        Me.TryDataBinding(Me.fwiCritico, New System.Windows.Forms.Binding("BindableValue", Me, "Critico", True))
        Me.fwiCritico.Location = New System.Drawing.Point(372, 77)
        Me.fwiCritico.Name = "fwiCritico"
        Me.fwiCritico.Size = New System.Drawing.Size(60, 21)
        Me.fwiCritico.TabIndex = 4
        Me.fwiCritico.Text = "Crítico"
        '
        'lblFwiDescCentro
        '
        Me.lblFwiDescCentro.Location = New System.Drawing.Point(7, 33)
        Me.lblFwiDescCentro.Name = "lblFwiDescCentro"
        Me.lblFwiDescCentro.Size = New System.Drawing.Size(82, 13)
        Me.lblFwiDescCentro.TabIndex = 13
        Me.lblFwiDescCentro.Tag = "IdRec=4565;"
        Me.lblFwiDescCentro.Text = "Desc. Centro"
        '
        'FwiDescCentro
        '
        Me.TryDataBinding(Me.FwiDescCentro, New System.Windows.Forms.Binding("Text", Me, "DescCentro", True))
        Me.FwiDescCentro.DisabledBackColor = System.Drawing.Color.White
        Me.FwiDescCentro.Location = New System.Drawing.Point(88, 29)
        Me.FwiDescCentro.Name = "FwiDescCentro"
        Me.FwiDescCentro.Size = New System.Drawing.Size(420, 21)
        Me.FwiDescCentro.TabIndex = 1
        '
        'lblFwiSeccion
        '
        Me.lblFwiSeccion.Location = New System.Drawing.Point(7, 57)
        Me.lblFwiSeccion.Name = "lblFwiSeccion"
        Me.lblFwiSeccion.Size = New System.Drawing.Size(51, 13)
        Me.lblFwiSeccion.TabIndex = 14
        Me.lblFwiSeccion.Tag = "IdRec=7412;"
        Me.lblFwiSeccion.Text = "Seccion"
        '
        'lblcFwiSeccion
        '
        Me.TryDataBinding(Me.lblcFwiSeccion, New System.Windows.Forms.Binding("Text", Me, "DescSeccion", True))
        Me.lblcFwiSeccion.Location = New System.Drawing.Point(184, 53)
        Me.lblcFwiSeccion.Name = "lblcFwiSeccion"
        Me.lblcFwiSeccion.Size = New System.Drawing.Size(304, 21)
        Me.lblcFwiSeccion.TabIndex = 15
        '
        'FwiSeccion
        '
        Me.TryDataBinding(Me.FwiSeccion, New System.Windows.Forms.Binding("Text", Me, "IDSeccion", True))
        Me.FwiSeccion.DisabledBackColor = System.Drawing.Color.White
        Me.FwiSeccion.EntityName = "Seccion"
        Me.FwiSeccion.Location = New System.Drawing.Point(88, 53)
        Me.FwiSeccion.Name = "FwiSeccion"
        Me.FwiSeccion.PrimaryDataFields = "IDSeccion"
        Me.FwiSeccion.SecondaryDataFields = "IDSeccion"
        Me.FwiSeccion.Size = New System.Drawing.Size(92, 23)
        Me.FwiSeccion.TabIndex = 2
        Me.FwiSeccion.ViewName = "tbMaestroSeccion"
        '
        'lblFwiTipoCentro
        '
        Me.lblFwiTipoCentro.Location = New System.Drawing.Point(7, 81)
        Me.lblFwiTipoCentro.Name = "lblFwiTipoCentro"
        Me.lblFwiTipoCentro.Size = New System.Drawing.Size(74, 13)
        Me.lblFwiTipoCentro.TabIndex = 16
        Me.lblFwiTipoCentro.Tag = "IdRec=7413;"
        Me.lblFwiTipoCentro.Text = "Tipo Centro"
        '
        'lblcFwiTipoCentro
        '
        Me.TryDataBinding(Me.lblcFwiTipoCentro, New System.Windows.Forms.Binding("Text", Me.FwiTipoCentro, "Text", True))
        Me.lblcFwiTipoCentro.Location = New System.Drawing.Point(128, 77)
        Me.lblcFwiTipoCentro.Name = "lblcFwiTipoCentro"
        Me.lblcFwiTipoCentro.Size = New System.Drawing.Size(176, 21)
        Me.lblcFwiTipoCentro.TabIndex = 17
        '
        'FwiTipoCentro
        '
        Me.TryDataBinding(Me.FwiTipoCentro, New System.Windows.Forms.Binding("Value", Me, "TipoCentro", True))
        gridEXLayout4.LayoutString = resources.GetString("FwiTipoCentro_DesignTimeLayout.LayoutString")
        Me.FwiTipoCentro.DesignTimeLayout = gridEXLayout4
        Me.FwiTipoCentro.DisabledBackColor = System.Drawing.Color.White
        Me.FwiTipoCentro.DisplayMember = "Value"
        Me.FwiTipoCentro.Location = New System.Drawing.Point(88, 77)
        Me.FwiTipoCentro.Name = "FwiTipoCentro"
        Me.FwiTipoCentro.PrimaryDataFields = "TipoCentro"
        Me.FwiTipoCentro.SecondaryDataFields = "Value"
        Me.FwiTipoCentro.SelectedIndex = -1
        Me.FwiTipoCentro.SelectedItem = Nothing
        Me.FwiTipoCentro.Size = New System.Drawing.Size(32, 21)
        Me.FwiTipoCentro.TabIndex = 3
        Me.FwiTipoCentro.ValueMember = "Value"
        '
        'lblFwiIDCentro
        '
        Me.lblFwiIDCentro.Location = New System.Drawing.Point(7, 9)
        Me.lblFwiIDCentro.Name = "lblFwiIDCentro"
        Me.lblFwiIDCentro.Size = New System.Drawing.Size(46, 13)
        Me.lblFwiIDCentro.TabIndex = 18
        Me.lblFwiIDCentro.Tag = "IdRec=4564;"
        Me.lblFwiIDCentro.Text = "Centro"
        '
        'FwiIDCentro
        '
        Me.TryDataBinding(Me.FwiIDCentro, New System.Windows.Forms.Binding("Text", Me, "IDCentro", True))
        Me.FwiIDCentro.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDCentro.Location = New System.Drawing.Point(88, 5)
        Me.FwiIDCentro.Name = "FwiIDCentro"
        Me.FwiIDCentro.Size = New System.Drawing.Size(92, 21)
        Me.FwiIDCentro.TabIndex = 0
        '
        'MntoCentro
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(720, 509)
        Me.EntityName = "Centro"
        Me.Name = "MntoCentro"
        Me.NavigationFields = "IDCentro"
        Me.ViewName = "frmMntoCentro"
        Me.ToolBar.EndInit()
        Me.MenuBar.EndInit()
        Me.UiCommandManager1.EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TabLineas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabLineas.ResumeLayout(False)
        Me.TabPagePicTasas.ResumeLayout(False)
        Me.FraTasas.ResumeLayout(False)
        Me.FraTasas.PerformLayout()
        CType(Me.jngTasa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePicSubcontratistas.ResumeLayout(False)
        CType(Me.jngSub, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PicCabecera.ResumeLayout(False)
        Me.PicCabecera.PerformLayout()
        CType(Me.UDTiempo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FwiTipoCentro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
