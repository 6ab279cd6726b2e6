<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlanifDetalle
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblfwiBruto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiNeto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiStock As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiEnCurso As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiNecesidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiAComprar As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiIdArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmCantidades As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmArticulos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents CmdHistorico As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CmdHistorico1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents TxtDenominacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents GridEstructura As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TxtBruto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TxtNeto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TxtStock As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TxtEnCurso As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TxtNecesidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TxtAComprar As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents CmdBArticulos As Janus.Windows.UI.CommandBars.UICommandBar

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPlanifDetalle))
        Me.FrmCantidades = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblfwiBruto = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtBruto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiNeto = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNeto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiStock = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtStock = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiEnCurso = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtEnCurso = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiNecesidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNecesidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiAComprar = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtAComprar = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.GridEstructura = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TxtDenominacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiIdArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmArticulos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.CmdBArticulos = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.CmdHistorico1 = New Janus.Windows.UI.CommandBars.UICommand("CmdHistorico")
        Me.CmdHistorico = New Janus.Windows.UI.CommandBars.UICommand("CmdHistorico")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.FrmCantidades.SuspendLayout()
        CType(Me.GridEstructura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmArticulos.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmdBArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrmCantidades
        '
        Me.FrmCantidades.Controls.Add(Me.lblfwiBruto)
        Me.FrmCantidades.Controls.Add(Me.TxtBruto)
        Me.FrmCantidades.Controls.Add(Me.lblfwiNeto)
        Me.FrmCantidades.Controls.Add(Me.TxtNeto)
        Me.FrmCantidades.Controls.Add(Me.lblfwiStock)
        Me.FrmCantidades.Controls.Add(Me.TxtStock)
        Me.FrmCantidades.Controls.Add(Me.lblfwiEnCurso)
        Me.FrmCantidades.Controls.Add(Me.TxtEnCurso)
        Me.FrmCantidades.Controls.Add(Me.lblfwiNecesidad)
        Me.FrmCantidades.Controls.Add(Me.TxtNecesidad)
        Me.FrmCantidades.Controls.Add(Me.lblfwiAComprar)
        Me.FrmCantidades.Controls.Add(Me.TxtAComprar)
        Me.FrmCantidades.Location = New System.Drawing.Point(8, 64)
        Me.FrmCantidades.Name = "FrmCantidades"
        Me.FrmCantidades.Size = New System.Drawing.Size(656, 80)
        Me.FrmCantidades.TabIndex = 3
        Me.FrmCantidades.TabStop = False
        Me.FrmCantidades.Text = "Cantidades"
        '
        'lblfwiBruto
        '
        Me.lblfwiBruto.Location = New System.Drawing.Point(8, 20)
        Me.lblfwiBruto.Name = "lblfwiBruto"
        Me.lblfwiBruto.Size = New System.Drawing.Size(35, 17)
        Me.lblfwiBruto.TabIndex = 0
        Me.lblfwiBruto.Text = "Bruto"
        Me.lblfwiBruto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtBruto
        '
        Me.TxtBruto.Enabled = False
        Me.TxtBruto.Location = New System.Drawing.Point(72, 16)
        Me.TxtBruto.Name = "TxtBruto"
        Me.TxtBruto.Size = New System.Drawing.Size(88, 21)
        Me.TxtBruto.TabIndex = 9
        '
        'lblfwiNeto
        '
        Me.lblfwiNeto.Location = New System.Drawing.Point(256, 20)
        Me.lblfwiNeto.Name = "lblfwiNeto"
        Me.lblfwiNeto.Size = New System.Drawing.Size(31, 17)
        Me.lblfwiNeto.TabIndex = 10
        Me.lblfwiNeto.Text = "Neto"
        Me.lblfwiNeto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtNeto
        '
        Me.TxtNeto.Enabled = False
        Me.TxtNeto.Location = New System.Drawing.Point(320, 16)
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.Size = New System.Drawing.Size(88, 21)
        Me.TxtNeto.TabIndex = 8
        '
        'lblfwiStock
        '
        Me.lblfwiStock.Location = New System.Drawing.Point(480, 20)
        Me.lblfwiStock.Name = "lblfwiStock"
        Me.lblfwiStock.Size = New System.Drawing.Size(36, 17)
        Me.lblfwiStock.TabIndex = 11
        Me.lblfwiStock.Text = "Stock"
        Me.lblfwiStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtStock
        '
        Me.TxtStock.Enabled = False
        Me.TxtStock.Location = New System.Drawing.Point(552, 16)
        Me.TxtStock.Name = "TxtStock"
        Me.TxtStock.Size = New System.Drawing.Size(88, 21)
        Me.TxtStock.TabIndex = 7
        '
        'lblfwiEnCurso
        '
        Me.lblfwiEnCurso.Location = New System.Drawing.Point(8, 52)
        Me.lblfwiEnCurso.Name = "lblfwiEnCurso"
        Me.lblfwiEnCurso.Size = New System.Drawing.Size(55, 17)
        Me.lblfwiEnCurso.TabIndex = 12
        Me.lblfwiEnCurso.Text = "En Curso"
        Me.lblfwiEnCurso.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtEnCurso
        '
        Me.TxtEnCurso.Enabled = False
        Me.TxtEnCurso.Location = New System.Drawing.Point(72, 48)
        Me.TxtEnCurso.Name = "TxtEnCurso"
        Me.TxtEnCurso.Size = New System.Drawing.Size(88, 21)
        Me.TxtEnCurso.TabIndex = 6
        '
        'lblfwiNecesidad
        '
        Me.lblfwiNecesidad.Location = New System.Drawing.Point(256, 52)
        Me.lblfwiNecesidad.Name = "lblfwiNecesidad"
        Me.lblfwiNecesidad.Size = New System.Drawing.Size(62, 17)
        Me.lblfwiNecesidad.TabIndex = 13
        Me.lblfwiNecesidad.Text = "Necesidad"
        Me.lblfwiNecesidad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtNecesidad
        '
        Me.TxtNecesidad.Enabled = False
        Me.TxtNecesidad.Location = New System.Drawing.Point(320, 48)
        Me.TxtNecesidad.Name = "TxtNecesidad"
        Me.TxtNecesidad.Size = New System.Drawing.Size(88, 21)
        Me.TxtNecesidad.TabIndex = 5
        '
        'lblfwiAComprar
        '
        Me.lblfwiAComprar.Location = New System.Drawing.Point(480, 52)
        Me.lblfwiAComprar.Name = "lblfwiAComprar"
        Me.lblfwiAComprar.Size = New System.Drawing.Size(65, 17)
        Me.lblfwiAComprar.TabIndex = 14
        Me.lblfwiAComprar.Text = "A Comprar"
        Me.lblfwiAComprar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtAComprar
        '
        Me.TxtAComprar.Enabled = False
        Me.TxtAComprar.Location = New System.Drawing.Point(552, 48)
        Me.TxtAComprar.Name = "TxtAComprar"
        Me.TxtAComprar.Size = New System.Drawing.Size(88, 21)
        Me.TxtAComprar.TabIndex = 4
        '
        'GridEstructura
        '
        Me.GridEstructura.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstructura.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEstructura.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDArticul" & _
            "o""><Caption>Artículo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticul" & _
            "o</Key><Position>0</Position><TextAlignment>Near</TextAlignment></Column0><Colum" & _
            "n1 ID=""DescArticulo""><Caption>Denominación Artículo</Caption><DataMember>Denomi" & _
            "nacionArticulo</DataMember><Key>DescArticulo</Key><Position>1</Position><TextAli" & _
            "gnment>Near</TextAlignment><Visible>False</Visible><Width>167</Width></Column1><" & _
            "Column2 ID=""Cantidad""><Caption>Cantidad</Caption><DataMember>Cantidad</DataMemb" & _
            "er><Key>Cantidad</Key><Position>2</Position><TextAlignment>Far</TextAlignment></" & _
            "Column2><Column3 ID=""Stock""><Caption>Stock</Caption><DataMember>Stock</DataMemb" & _
            "er><Key>Stock</Key><Position>3</Position><TextAlignment>Far</TextAlignment></Colu" & _
            "mn3><Column4 ID=""Bruto""><Caption>Bruto</Caption><DataMember>Bruto</DataMember><" & _
            "Key>Bruto</Key><Position>4</Position><CompareTarget>Text</CompareTarget><TextAlig" & _
            "nment>Far</TextAlignment></Column4><Column5 ID=""Neto""><Caption>Neto</Caption><D" & _
            "ataMember>Neto</DataMember><Key>Neto</Key><Position>5</Position><TextAlignment>Fa" & _
            "r</TextAlignment></Column5><Column6 ID=""EnCurso""><Caption>EnCurso</Caption><Data" & _
            "Member>EnCurso</DataMember><Key>EnCurso</Key><Position>6</Position><TextAlignment" & _
            ">Far</TextAlignment></Column6></Columns><GroupCondition ID="""" /></RootTable></GridE" & _
            "XLayoutData>"
        Me.GridEstructura.DesignTimeLayout = GridEXLayout1
        Me.GridEstructura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEstructura.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridEstructura.EntityName = Nothing
        Me.GridEstructura.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridEstructura.Location = New System.Drawing.Point(3, 17)
        Me.GridEstructura.Name = "GridEstructura"
        Me.GridEstructura.PrimaryDataFields = Nothing
        Me.GridEstructura.SecondaryDataFields = Nothing
        Me.GridEstructura.Size = New System.Drawing.Size(650, 164)
        Me.GridEstructura.TabIndex = 0
        Me.GridEstructura.UpdateMode = Janus.Windows.GridEX.UpdateMode.Continuous
        Me.GridEstructura.ViewName = Nothing
        '
        'TxtDenominacion
        '
        Me.TxtDenominacion.Enabled = False
        Me.TxtDenominacion.Location = New System.Drawing.Point(176, 40)
        Me.TxtDenominacion.Name = "TxtDenominacion"
        Me.TxtDenominacion.Size = New System.Drawing.Size(329, 21)
        Me.TxtDenominacion.TabIndex = 2
        '
        'TxtArticulo
        '
        Me.TxtArticulo.Enabled = False
        Me.TxtArticulo.Location = New System.Drawing.Point(64, 40)
        Me.TxtArticulo.Name = "TxtArticulo"
        Me.TxtArticulo.Size = New System.Drawing.Size(104, 21)
        Me.TxtArticulo.TabIndex = 1
        '
        'lblfwiIdArticulo
        '
        Me.lblfwiIdArticulo.Location = New System.Drawing.Point(8, 44)
        Me.lblfwiIdArticulo.Name = "lblfwiIdArticulo"
        Me.lblfwiIdArticulo.Size = New System.Drawing.Size(47, 17)
        Me.lblfwiIdArticulo.TabIndex = 12
        Me.lblfwiIdArticulo.Text = "Artículo"
        Me.lblfwiIdArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmArticulos
        '
        Me.FrmArticulos.Controls.Add(Me.GridEstructura)
        Me.FrmArticulos.Location = New System.Drawing.Point(8, 152)
        Me.FrmArticulos.Name = "FrmArticulos"
        Me.FrmArticulos.Size = New System.Drawing.Size(656, 184)
        Me.FrmArticulos.TabIndex = 13
        Me.FrmArticulos.TabStop = False
        Me.FrmArticulos.Text = "Artículos"
        '
        'ImgList
        '
        Me.ImgList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.CmdBArticulos})
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.CmdHistorico})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.Id = New System.Guid("816fee3d-279d-4491-abeb-96be108c028c")
        Me.UiCommandManager1.ImageList = Me.ImgList
        Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
        Me.UiCommandManager1.RightRebar = Me.RightRebar1
        Me.UiCommandManager1.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UiCommandManager1
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 397)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(712, 0)
        Me.BottomRebar1.TabIndex = 19
        '
        'CmdBArticulos
        '
        Me.CmdBArticulos.CommandManager = Me.UiCommandManager1
        Me.CmdBArticulos.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.CmdHistorico1})
        Me.CmdBArticulos.Key = "CmdBArticulos"
        Me.CmdBArticulos.Location = New System.Drawing.Point(0, 0)
        Me.CmdBArticulos.Name = "CmdBArticulos"
        Me.CmdBArticulos.RowIndex = 0
        Me.CmdBArticulos.Size = New System.Drawing.Size(152, 26)
        Me.CmdBArticulos.TabIndex = 0
        Me.CmdBArticulos.Text = "CommandBar1"
        '
        'CmdHistorico1
        '
        Me.CmdHistorico1.Key = "CmdHistorico"
        Me.CmdHistorico1.Name = "CmdHistorico1"
        '
        'CmdHistorico
        '
        Me.CmdHistorico.ImageIndex = 0
        Me.CmdHistorico.Key = "CmdHistorico"
        Me.CmdHistorico.Name = "CmdHistorico"
        Me.CmdHistorico.Text = "Histórico Artículos"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 397)
        Me.LeftRebar1.TabIndex = 20
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UiCommandManager1
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(712, 0)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 397)
        Me.RightRebar1.TabIndex = 21
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.CmdBArticulos})
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Controls.Add(Me.CmdBArticulos)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(674, 26)
        Me.TopRebar1.TabIndex = 18
        '
        'frmPlanifDetalle
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(674, 343)
        Me.Controls.Add(Me.FrmArticulos)
        Me.Controls.Add(Me.FrmCantidades)
        Me.Controls.Add(Me.TxtDenominacion)
        Me.Controls.Add(Me.lblfwiIdArticulo)
        Me.Controls.Add(Me.TxtArticulo)
        Me.Controls.Add(Me.TopRebar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPlanifDetalle"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Detalle por Artículo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.FrmCantidades.ResumeLayout(False)
        CType(Me.GridEstructura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmArticulos.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmdBArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
