#Region "Imports necessaires"

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
#End Region

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> Partial Class InformeTesoreria
    Inherits FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents lblcfwiTrimestre As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcfwiDeclaracionHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcfwiDeclaracionDesde As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcfwiAño2 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblcfwiAño As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents WLFrame6 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents WLFrame5 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents WLFrame4 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents WLFrame3 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents WLFrame2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cmbCancelar2 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar2 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents fwiDisquete349 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents fwiInformeProv349 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents fwiInformeClte349 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblfwiTrimestre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTrimestre As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiDeclaracionHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiDeclaracionHasta As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiDeclaracionDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiDeclaracionDesde As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiAño2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAño2 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents fwiInformeClte347 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents fwiInformeProv347 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents fwiDisquete347 As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblfwiAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ActualizarParametros3471 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents ActualizarParametros347 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommandBar1 As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents ActualizarParametros3472 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    'NOTA: El Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim UiCommandCategory1 As Janus.Windows.UI.CommandBars.UICommandCategory = New Janus.Windows.UI.CommandBars.UICommandCategory
        Dim res As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(InformeTesoreria))
        Me.lblcfwiTrimestre = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblcfwiDeclaracionHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblcfwiDeclaracionDesde = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblcfwiAño2 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblcfwiAño = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.WLFrame6 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblfwiAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAño = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.WLFrame5 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmbCancelar2 = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAceptar2 = New Cyrinex.Expertis.Engine.UI.Button
        Me.WLFrame4 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.WLFrame3 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiDisquete349 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiInformeProv349 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiInformeClte349 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.WLFrame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblfwiTrimestre = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTrimestre = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiDeclaracionHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDeclaracionHasta = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiDeclaracionDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDeclaracionDesde = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiAño2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAño2 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiInformeClte347 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiInformeProv347 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiDisquete347 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ActualizarParametros3471 = New Janus.Windows.UI.CommandBars.UICommand("ActualizarParametros347")
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.UiCommandBar1 = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.ActualizarParametros3472 = New Janus.Windows.UI.CommandBars.UICommand("ActualizarParametros347")
        Me.ActualizarParametros347 = New Janus.Windows.UI.CommandBars.UICommand("ActualizarParametros347")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.WLFrame6.SuspendLayout()
        Me.WLFrame5.SuspendLayout()
        Me.WLFrame4.SuspendLayout()
        Me.WLFrame3.SuspendLayout()
        Me.WLFrame2.SuspendLayout()
        Me.WLFrame1.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblcfwiTrimestre
        '
        Me.lblcfwiTrimestre.Location = New System.Drawing.Point(448, 136)
        Me.lblcfwiTrimestre.Name = "lblcfwiTrimestre"
        Me.lblcfwiTrimestre.Size = New System.Drawing.Size(1, 21)
        Me.lblcfwiTrimestre.TabIndex = 21
        '
        'lblcfwiDeclaracionHasta
        '
        Me.lblcfwiDeclaracionHasta.Location = New System.Drawing.Point(448, 104)
        Me.lblcfwiDeclaracionHasta.Name = "lblcfwiDeclaracionHasta"
        Me.lblcfwiDeclaracionHasta.Size = New System.Drawing.Size(1, 21)
        Me.lblcfwiDeclaracionHasta.TabIndex = 23
        '
        'lblcfwiDeclaracionDesde
        '
        Me.lblcfwiDeclaracionDesde.Location = New System.Drawing.Point(448, 80)
        Me.lblcfwiDeclaracionDesde.Name = "lblcfwiDeclaracionDesde"
        Me.lblcfwiDeclaracionDesde.Size = New System.Drawing.Size(1, 21)
        Me.lblcfwiDeclaracionDesde.TabIndex = 25
        '
        'lblcfwiAño2
        '
        Me.lblcfwiAño2.Location = New System.Drawing.Point(448, 48)
        Me.lblcfwiAño2.Name = "lblcfwiAño2"
        Me.lblcfwiAño2.Size = New System.Drawing.Size(1, 21)
        Me.lblcfwiAño2.TabIndex = 27
        '
        'lblcfwiAño
        '
        Me.lblcfwiAño.Location = New System.Drawing.Point(149, 48)
        Me.lblcfwiAño.Name = "lblcfwiAño"
        Me.lblcfwiAño.Size = New System.Drawing.Size(1, 21)
        Me.lblcfwiAño.TabIndex = 29
        '
        'WLFrame6
        '
        Me.WLFrame6.Controls.Add(Me.lblfwiAño)
        Me.WLFrame6.Controls.Add(Me.fwiAño)
        Me.WLFrame6.Location = New System.Drawing.Point(15, 40)
        Me.WLFrame6.Name = "WLFrame6"
        Me.WLFrame6.Size = New System.Drawing.Size(248, 48)
        Me.WLFrame6.TabIndex = 17
        Me.WLFrame6.TabStop = False
        Me.WLFrame6.Tag = "IdRec=0;"
        '
        'lblfwiAño
        '
        Me.lblfwiAño.Location = New System.Drawing.Point(35, 18)
        Me.lblfwiAño.Name = "lblfwiAño"
        Me.lblfwiAño.Size = New System.Drawing.Size(26, 17)
        Me.lblfwiAño.TabIndex = 30
        Me.lblfwiAño.Tag = "IdRec=4639;"
        Me.lblfwiAño.Text = "Año"
        '
        'fwiAño
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Año""><Ca" & _
            "ption>Año</Caption><DataMember>Año</DataMember><Key>Año</Key><Position>0</Posit" & _
            "ion></Column0></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsForm" & _
            "atStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErro" & _
            "rsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle" & _
            "></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatSty" & _
            "le</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Predefi" & _
            "nedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle>" & _
            "<GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></Gro" & _
            "upRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Predefin" & _
            "edStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFo" & _
            "rmatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedSt" & _
            "yle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><Predef" & _
            "inedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedIn" & _
            "activeFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle>" & _
            "</SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><" & _
            "FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>F" & _
            "lat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEd" & _
            "it>False</AllowEdit><ColumnHeaders>False</ColumnHeaders><ExpandableGroups>False<" & _
            "/ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Hig" & _
            "hlight</HideSelection><DisplayMember>Año</DisplayMember><ValueMember>Año</ValueM" & _
            "ember></GridEXLayoutData>"
        Me.fwiAño.DesignTimeLayout = GridEXLayout1
        Me.fwiAño.DisplayMember = "Año"
        Me.fwiAño.Location = New System.Drawing.Point(88, 16)
        Me.fwiAño.Name = "fwiAño"
        Me.fwiAño.SelectedIndex = -1
        Me.fwiAño.SelectedItem = Nothing
        Me.fwiAño.Size = New System.Drawing.Size(80, 21)
        Me.fwiAño.TabIndex = 29
        Me.fwiAño.Value = Nothing
        Me.fwiAño.ValueMember = "Año"
        '
        'WLFrame5
        '
        Me.WLFrame5.Controls.Add(Me.cmbCancelar2)
        Me.WLFrame5.Controls.Add(Me.cmbAceptar2)
        Me.WLFrame5.Location = New System.Drawing.Point(304, 325)
        Me.WLFrame5.Name = "WLFrame5"
        Me.WLFrame5.Size = New System.Drawing.Size(248, 56)
        Me.WLFrame5.TabIndex = 15
        Me.WLFrame5.TabStop = False
        Me.WLFrame5.Tag = "IdRec=0;"
        '
        'cmbCancelar2
        '
        Me.cmbCancelar2.Location = New System.Drawing.Point(140, 14)
        Me.cmbCancelar2.Name = "cmbCancelar2"
        Me.cmbCancelar2.Size = New System.Drawing.Size(59, 32)
        Me.cmbCancelar2.TabIndex = 21
        Me.cmbCancelar2.Text = "Cancelar"
        '
        'cmbAceptar2
        '
        Me.cmbAceptar2.Location = New System.Drawing.Point(47, 14)
        Me.cmbAceptar2.Name = "cmbAceptar2"
        Me.cmbAceptar2.Size = New System.Drawing.Size(59, 32)
        Me.cmbAceptar2.TabIndex = 20
        Me.cmbAceptar2.Text = "Aceptar"
        '
        'WLFrame4
        '
        Me.WLFrame4.Controls.Add(Me.cmbAceptar)
        Me.WLFrame4.Controls.Add(Me.cmbCancelar)
        Me.WLFrame4.Location = New System.Drawing.Point(16, 228)
        Me.WLFrame4.Name = "WLFrame4"
        Me.WLFrame4.Size = New System.Drawing.Size(248, 56)
        Me.WLFrame4.TabIndex = 6
        Me.WLFrame4.TabStop = False
        Me.WLFrame4.Tag = "IdRec=0;"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.Location = New System.Drawing.Point(52, 14)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(59, 32)
        Me.cmbAceptar.TabIndex = 10
        Me.cmbAceptar.Text = "Aceptar"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.Location = New System.Drawing.Point(137, 14)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(59, 32)
        Me.cmbCancelar.TabIndex = 9
        Me.cmbCancelar.Text = "Cancelar"
        '
        'WLFrame3
        '
        Me.WLFrame3.Controls.Add(Me.fwiDisquete349)
        Me.WLFrame3.Controls.Add(Me.fwiInformeProv349)
        Me.WLFrame3.Controls.Add(Me.fwiInformeClte349)
        Me.WLFrame3.Location = New System.Drawing.Point(304, 197)
        Me.WLFrame3.Name = "WLFrame3"
        Me.WLFrame3.Size = New System.Drawing.Size(248, 128)
        Me.WLFrame3.TabIndex = 5
        Me.WLFrame3.TabStop = False
        Me.WLFrame3.Tag = "IdRec=0;"
        '
        'fwiDisquete349
        '
        Me.fwiDisquete349.Location = New System.Drawing.Point(22, 96)
        Me.fwiDisquete349.Name = "fwiDisquete349"
        Me.fwiDisquete349.Size = New System.Drawing.Size(162, 21)
        Me.fwiDisquete349.TabIndex = 17
        Me.fwiDisquete349.Text = "Informe 349 a Fichero"
        '
        'fwiInformeProv349
        '
        Me.fwiInformeProv349.Location = New System.Drawing.Point(21, 56)
        Me.fwiInformeProv349.Name = "fwiInformeProv349"
        Me.fwiInformeProv349.Size = New System.Drawing.Size(155, 21)
        Me.fwiInformeProv349.TabIndex = 16
        Me.fwiInformeProv349.Text = "Informe 349 Proveedor"
        '
        'fwiInformeClte349
        '
        Me.fwiInformeClte349.Location = New System.Drawing.Point(21, 16)
        Me.fwiInformeClte349.Name = "fwiInformeClte349"
        Me.fwiInformeClte349.Size = New System.Drawing.Size(147, 21)
        Me.fwiInformeClte349.TabIndex = 15
        Me.fwiInformeClte349.Text = "Informe 349 Cliente"
        '
        'WLFrame2
        '
        Me.WLFrame2.Controls.Add(Me.lblfwiTrimestre)
        Me.WLFrame2.Controls.Add(Me.fwiTrimestre)
        Me.WLFrame2.Controls.Add(Me.lblfwiDeclaracionHasta)
        Me.WLFrame2.Controls.Add(Me.fwiDeclaracionHasta)
        Me.WLFrame2.Controls.Add(Me.lblfwiDeclaracionDesde)
        Me.WLFrame2.Controls.Add(Me.fwiDeclaracionDesde)
        Me.WLFrame2.Controls.Add(Me.lblfwiAño2)
        Me.WLFrame2.Controls.Add(Me.fwiAño2)
        Me.WLFrame2.Location = New System.Drawing.Point(304, 40)
        Me.WLFrame2.Name = "WLFrame2"
        Me.WLFrame2.Size = New System.Drawing.Size(248, 157)
        Me.WLFrame2.TabIndex = 4
        Me.WLFrame2.TabStop = False
        Me.WLFrame2.Tag = "IdRec=0;"
        '
        'lblfwiTrimestre
        '
        Me.lblfwiTrimestre.Location = New System.Drawing.Point(21, 120)
        Me.lblfwiTrimestre.Name = "lblfwiTrimestre"
        Me.lblfwiTrimestre.Size = New System.Drawing.Size(59, 17)
        Me.lblfwiTrimestre.TabIndex = 31
        Me.lblfwiTrimestre.Text = "Trimestre"
        '
        'fwiTrimestre
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Trimestre" & _
            """><Caption>Trimestre</Caption><DataMember>Trimestre</DataMember><Key>Trimestre" & _
            "</Key><Position>0</Position></Column0></Columns><GroupCondition ID="""" /></RootT" & _
            "able><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</Predef" & _
            "inedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkForma" & _
            "tStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedSty" & _
            "le>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxI" & _
            "nfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></Gro" & _
            "upByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle" & _
            "</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>Head" & _
            "erFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><Predef" & _
            "inedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFor" & _
            "matStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><Selec" & _
            "tedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFo" & _
            "rmatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatSt" & _
            "yle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyl" & _
            "e>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyl" & _
            "e><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard<" & _
            "/VisualStyle><AllowEdit>False</AllowEdit><ColumnHeaders>False</ColumnHeaders><Ex" & _
            "pandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisibl" & _
            "e><HideSelection>Highlight</HideSelection><DisplayMember>Trimestre</DisplayMember" & _
            "><ValueMember>Trimestre</ValueMember></GridEXLayoutData>"
        Me.fwiTrimestre.DesignTimeLayout = GridEXLayout2
        Me.fwiTrimestre.DisplayMember = "Trimestre"
        Me.fwiTrimestre.Enabled = False
        Me.fwiTrimestre.Location = New System.Drawing.Point(136, 118)
        Me.fwiTrimestre.Name = "fwiTrimestre"
        Me.fwiTrimestre.SelectedIndex = -1
        Me.fwiTrimestre.SelectedItem = Nothing
        Me.fwiTrimestre.Size = New System.Drawing.Size(80, 21)
        Me.fwiTrimestre.TabIndex = 30
        Me.fwiTrimestre.Value = Nothing
        Me.fwiTrimestre.ValueMember = "Trimestre"
        '
        'lblfwiDeclaracionHasta
        '
        Me.lblfwiDeclaracionHasta.Location = New System.Drawing.Point(21, 88)
        Me.lblfwiDeclaracionHasta.Name = "lblfwiDeclaracionHasta"
        Me.lblfwiDeclaracionHasta.Size = New System.Drawing.Size(107, 17)
        Me.lblfwiDeclaracionHasta.TabIndex = 32
        Me.lblfwiDeclaracionHasta.Tag = "IdRec=5112;"
        Me.lblfwiDeclaracionHasta.Text = "Declaracion Hasta"
        '
        'fwiDeclaracionHasta
        '
        GridEXLayout3.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""NDeclaraci" & _
            "onIVA""><Caption>NDeclaracionIVA</Caption><DataMember>NDeclaracionIVA</DataMember" & _
            "><Key>NDeclaracionIVA</Key><Position>0</Position></Column0></Columns><GroupCondi" & _
            "tion ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErro" & _
            "rsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><Prede" & _
            "finedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionForma" & _
            "tStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFor" & _
            "matStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</" & _
            "PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyl" & _
            "e>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle>" & _
            "<PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><Preview" & _
            "RowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></Preview" & _
            "RowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle>" & _
            "</RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</Pred" & _
            "efinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>" & _
            "SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><Water" & _
            "markImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBo" & _
            "rderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle>" & _
            "<VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ColumnHeaders>Fa" & _
            "lse</ColumnHeaders><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>" & _
            "False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>" & _
            "NDeclaracionIVA</DisplayMember><ValueMember>NDeclaracionIVA</ValueMember></GridE" & _
            "XLayoutData>"
        Me.fwiDeclaracionHasta.DesignTimeLayout = GridEXLayout3
        Me.fwiDeclaracionHasta.DisplayMember = "NDeclaracionIVA"
        Me.fwiDeclaracionHasta.Location = New System.Drawing.Point(136, 86)
        Me.fwiDeclaracionHasta.Name = "fwiDeclaracionHasta"
        Me.fwiDeclaracionHasta.SelectedIndex = -1
        Me.fwiDeclaracionHasta.SelectedItem = Nothing
        Me.fwiDeclaracionHasta.Size = New System.Drawing.Size(80, 21)
        Me.fwiDeclaracionHasta.TabIndex = 29
        Me.fwiDeclaracionHasta.Value = Nothing
        Me.fwiDeclaracionHasta.ValueMember = "NDeclaracionIVA"
        '
        'lblfwiDeclaracionDesde
        '
        Me.lblfwiDeclaracionDesde.Location = New System.Drawing.Point(21, 56)
        Me.lblfwiDeclaracionDesde.Name = "lblfwiDeclaracionDesde"
        Me.lblfwiDeclaracionDesde.Size = New System.Drawing.Size(109, 17)
        Me.lblfwiDeclaracionDesde.TabIndex = 33
        Me.lblfwiDeclaracionDesde.Tag = "IdRec=5113;"
        Me.lblfwiDeclaracionDesde.Text = "Declaracion Desde"
        '
        'fwiDeclaracionDesde
        '
        GridEXLayout4.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""NDeclaraci" & _
            "onIVA""><Caption>NDeclaracionIVA</Caption><DataMember>NDeclaracionIVA</DataMember" & _
            "><Key>NDeclaracionIVA</Key><Position>0</Position></Column0></Columns><GroupCondi" & _
            "tion ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErro" & _
            "rsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><Prede" & _
            "finedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionForma" & _
            "tStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFor" & _
            "matStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</" & _
            "PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyl" & _
            "e>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle>" & _
            "<PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><Preview" & _
            "RowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></Preview" & _
            "RowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle>" & _
            "</RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</Pred" & _
            "efinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>" & _
            "SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><Water" & _
            "markImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBo" & _
            "rderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle>" & _
            "<VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ColumnHeaders>Fa" & _
            "lse</ColumnHeaders><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>" & _
            "False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>" & _
            "NDeclaracionIVA</DisplayMember><ValueMember>NDeclaracionIVA</ValueMember></GridE" & _
            "XLayoutData>"
        Me.fwiDeclaracionDesde.DesignTimeLayout = GridEXLayout4
        Me.fwiDeclaracionDesde.DisplayMember = "NDeclaracionIVA"
        Me.fwiDeclaracionDesde.Location = New System.Drawing.Point(136, 54)
        Me.fwiDeclaracionDesde.Name = "fwiDeclaracionDesde"
        Me.fwiDeclaracionDesde.SelectedIndex = -1
        Me.fwiDeclaracionDesde.SelectedItem = Nothing
        Me.fwiDeclaracionDesde.Size = New System.Drawing.Size(80, 21)
        Me.fwiDeclaracionDesde.TabIndex = 28
        Me.fwiDeclaracionDesde.Value = Nothing
        Me.fwiDeclaracionDesde.ValueMember = "NDeclaracionIVA"
        '
        'lblfwiAño2
        '
        Me.lblfwiAño2.Location = New System.Drawing.Point(21, 24)
        Me.lblfwiAño2.Name = "lblfwiAño2"
        Me.lblfwiAño2.Size = New System.Drawing.Size(26, 17)
        Me.lblfwiAño2.TabIndex = 34
        Me.lblfwiAño2.Tag = "IdRec=4639;"
        Me.lblfwiAño2.Text = "Año"
        '
        'fwiAño2
        '
        GridEXLayout5.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Año""><Ca" & _
            "ption>Año</Caption><DataMember>AñoDeclaracionIVA</DataMember><Key>Año</Key><Posi" & _
            "tion>0</Position></Column0></Columns><GroupCondition ID="""" /></RootTable><RowWit" & _
            "hErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></" & _
            "RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</Pred" & _
            "efinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCapti" & _
            "onFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatSty" & _
            "le><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoF" & _
            "ormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</Predefined" & _
            "Style></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyl" & _
            "e</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>P" & _
            "reviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><Pr" & _
            "edefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatSt" & _
            "yle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><" & _
            "SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</Predefi" & _
            "nedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</Borde" & _
            "rStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppea" & _
            "rance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><" & _
            "AllowEdit>False</AllowEdit><ColumnHeaders>False</ColumnHeaders><ExpandableGroups" & _
            ">False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelecti" & _
            "on>Highlight</HideSelection><DisplayMember>Año</DisplayMember><ValueMember>AñoDe" & _
            "claracionIVA</ValueMember></GridEXLayoutData>"
        Me.fwiAño2.DesignTimeLayout = GridEXLayout5
        Me.fwiAño2.DisplayMember = "Año"
        Me.fwiAño2.Location = New System.Drawing.Point(136, 22)
        Me.fwiAño2.Name = "fwiAño2"
        Me.fwiAño2.SelectedIndex = -1
        Me.fwiAño2.SelectedItem = Nothing
        Me.fwiAño2.Size = New System.Drawing.Size(80, 21)
        Me.fwiAño2.TabIndex = 27
        Me.fwiAño2.Value = Nothing
        Me.fwiAño2.ValueMember = "AñoDeclaracionIVA"
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.fwiInformeClte347)
        Me.WLFrame1.Controls.Add(Me.fwiInformeProv347)
        Me.WLFrame1.Controls.Add(Me.fwiDisquete347)
        Me.WLFrame1.Location = New System.Drawing.Point(16, 88)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(248, 139)
        Me.WLFrame1.TabIndex = 0
        Me.WLFrame1.TabStop = False
        Me.WLFrame1.Tag = "IdRec=0;"
        '
        'fwiInformeClte347
        '
        Me.fwiInformeClte347.Location = New System.Drawing.Point(21, 16)
        Me.fwiInformeClte347.Name = "fwiInformeClte347"
        Me.fwiInformeClte347.Size = New System.Drawing.Size(134, 25)
        Me.fwiInformeClte347.TabIndex = 4
        Me.fwiInformeClte347.Text = "Informe 347 Cliente"
        '
        'fwiInformeProv347
        '
        Me.fwiInformeProv347.Location = New System.Drawing.Point(21, 56)
        Me.fwiInformeProv347.Name = "fwiInformeProv347"
        Me.fwiInformeProv347.Size = New System.Drawing.Size(166, 22)
        Me.fwiInformeProv347.TabIndex = 5
        Me.fwiInformeProv347.Text = "Informe 347 Proveedor"
        '
        'fwiDisquete347
        '
        Me.fwiDisquete347.Location = New System.Drawing.Point(21, 96)
        Me.fwiDisquete347.Name = "fwiDisquete347"
        Me.fwiDisquete347.Size = New System.Drawing.Size(174, 25)
        Me.fwiDisquete347.TabIndex = 6
        Me.fwiDisquete347.Text = "Informe 347 a Fichero"
        '
        'ActualizarParametros3471
        '
        Me.ActualizarParametros3471.Key = "ActualizarParametros347"
        Me.ActualizarParametros3471.Name = "ActualizarParametros3471"
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        UiCommandCategory1.CategoryName = "Edición"
        Me.UiCommandManager1.Categories.AddRange(New Janus.Windows.UI.CommandBars.UICommandCategory() {UiCommandCategory1})
        Me.UiCommandManager1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UiCommandBar1})
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ActualizarParametros347})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.Id = New System.Guid("78f3e3d9-248e-4314-afd7-9e6e02d07bfc")
        Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
        Me.UiCommandManager1.RightRebar = Me.RightRebar1
        Me.UiCommandManager1.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UiCommandManager1
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 405)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(683, 0)
        Me.BottomRebar1.TabIndex = 35
        '
        'UiCommandBar1
        '
        Me.UiCommandBar1.CommandManager = Me.UiCommandManager1
        Me.UiCommandBar1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator1, Me.ActualizarParametros3472})
        Me.UiCommandBar1.Key = "Toolbar"
        Me.UiCommandBar1.Location = New System.Drawing.Point(0, 0)
        Me.UiCommandBar1.Name = "UiCommandBar1"
        Me.UiCommandBar1.RowIndex = 0
        Me.UiCommandBar1.Size = New System.Drawing.Size(45, 26)
        Me.UiCommandBar1.TabIndex = 0
        Me.UiCommandBar1.Text = "CommandBar1"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'ActualizarParametros3472
        '
        Me.ActualizarParametros3472.Key = "ActualizarParametros347"
        Me.ActualizarParametros3472.Name = "ActualizarParametros3472"
        '
        'ActualizarParametros347
        '
        Me.ActualizarParametros347.Icon = CType(res.GetObject("ActualizarParametros347.Icon"), System.Drawing.Icon)
        Me.ActualizarParametros347.Key = "ActualizarParametros347"
        Me.ActualizarParametros347.Name = "ActualizarParametros347"
        Me.ActualizarParametros347.ToolTipText = "Actualizar Campos 347 de Parámetros"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 405)
        Me.LeftRebar1.TabIndex = 36
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UiCommandManager1
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(683, 0)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 405)
        Me.RightRebar1.TabIndex = 37
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UiCommandBar1})
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Controls.Add(Me.UiCommandBar1)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(683, 26)
        Me.TopRebar1.TabIndex = 34
        '
        'InformeTesoreria
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(683, 405)
        Me.Controls.Add(Me.lblcfwiTrimestre)
        Me.Controls.Add(Me.lblcfwiDeclaracionHasta)
        Me.Controls.Add(Me.lblcfwiDeclaracionDesde)
        Me.Controls.Add(Me.lblcfwiAño2)
        Me.Controls.Add(Me.lblcfwiAño)
        Me.Controls.Add(Me.WLFrame6)
        Me.Controls.Add(Me.WLFrame5)
        Me.Controls.Add(Me.WLFrame4)
        Me.Controls.Add(Me.WLFrame3)
        Me.Controls.Add(Me.WLFrame2)
        Me.Controls.Add(Me.WLFrame1)
        Me.Controls.Add(Me.TopRebar1)
        Me.Name = "InformeTesoreria"
        Me.WLFrame6.ResumeLayout(False)
        Me.WLFrame5.ResumeLayout(False)
        Me.WLFrame4.ResumeLayout(False)
        Me.WLFrame3.ResumeLayout(False)
        Me.WLFrame2.ResumeLayout(False)
        Me.WLFrame1.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
