Partial Class AnalisisFinca
  Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

  'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
  'Puede modificarse utilizando el Diseñador de Windows Forms.  
  'No lo modifique con el editor de código.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim Execute_Design_Time_Layout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim cboMes2_Design_Time_Layout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim cboDia2_Design_Time_Layout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim cboMes1_Design_Time_Layout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim cboDia1_Design_Time_Layout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim grdVariables_Design_Time_Layout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Me.pnlFechas = New Cyrinex.Expertis.Engine.UI.Panel
    Me.Frame5 = New Cyrinex.Expertis.Engine.UI.Frame
    Me.txtXLTPath = New Cyrinex.Expertis.Engine.UI.TextBox
    Me.cmdXLTPath = New Cyrinex.Expertis.Engine.UI.Button
    Me.rdbPlantilla = New Cyrinex.Expertis.Engine.UI.RadioButton
    Me.rdbPorDefecto = New Cyrinex.Expertis.Engine.UI.RadioButton
    Me.Frame4 = New Cyrinex.Expertis.Engine.UI.Frame
    Me.grdVendimias = New Cyrinex.Expertis.Engine.UI.Grid
    Me.Frame3 = New Cyrinex.Expertis.Engine.UI.Frame
    Me.cboMes2 = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.cboDia2 = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.cboMes1 = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.cboDia1 = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
    Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
    Me.pnlFincas = New Cyrinex.Expertis.Engine.UI.Panel
    Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
    Me.tvwFincas = New System.Windows.Forms.TreeView
    Me.pnlVariables = New Cyrinex.Expertis.Engine.UI.Panel
    Me.Frame2 = New Cyrinex.Expertis.Engine.UI.Frame
    Me.grdVariables = New Cyrinex.Expertis.Engine.UI.Grid
    Me.splttr = New System.Windows.Forms.Splitter
    Me.cmdMngr = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
    Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
    Me.UiCommandBar1 = New Janus.Windows.UI.CommandBars.UICommandBar
    Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.RefreshView1 = New Janus.Windows.UI.CommandBars.UICommand("RefreshView")
    Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.Execute1 = New Janus.Windows.UI.CommandBars.UICommand("Execute")
    Me.RefreshView = New Janus.Windows.UI.CommandBars.UICommand("RefreshView")
    Me.Execute = New Janus.Windows.UI.CommandBars.UICommand("Execute")
    Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
    Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
    Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
    Me.pnlFechas.SuspendLayout()
    Me.Frame5.SuspendLayout()
    Me.Frame4.SuspendLayout()
    CType(Me.grdVendimias, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Frame3.SuspendLayout()
    Me.pnlFincas.SuspendLayout()
    Me.Frame1.SuspendLayout()
    Me.pnlVariables.SuspendLayout()
    Me.Frame2.SuspendLayout()
    CType(Me.grdVariables, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmdMngr, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UiCommandBar1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TopRebar1.SuspendLayout()
    Me.SuspendLayout()
    '
    'pnlFechas
    '
    Me.pnlFechas.Controls.Add(Me.Frame5)
    Me.pnlFechas.Controls.Add(Me.Frame4)
    Me.pnlFechas.Controls.Add(Me.Frame3)
    Me.pnlFechas.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.pnlFechas.Location = New System.Drawing.Point(0, 390)
    Me.pnlFechas.Name = "pnlFechas"
    Me.pnlFechas.Size = New System.Drawing.Size(936, 120)
    Me.pnlFechas.TabIndex = 0
    '
    'Frame5
    '
    Me.Frame5.Controls.Add(Me.txtXLTPath)
    Me.Frame5.Controls.Add(Me.cmdXLTPath)
    Me.Frame5.Controls.Add(Me.rdbPlantilla)
    Me.Frame5.Controls.Add(Me.rdbPorDefecto)
    Me.Frame5.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Frame5.Location = New System.Drawing.Point(392, 0)
    Me.Frame5.Name = "Frame5"
    Me.Frame5.Size = New System.Drawing.Size(544, 120)
    Me.Frame5.TabIndex = 2
    Me.Frame5.TabStop = False
    Me.Frame5.Text = "Opciones Excel"
    '
    'txtXLTPath
    '
    Me.txtXLTPath.Location = New System.Drawing.Point(16, 80)
    Me.txtXLTPath.Name = "txtXLTPath"
    Me.txtXLTPath.Size = New System.Drawing.Size(408, 21)
    Me.txtXLTPath.TabIndex = 3
    '
    'cmdXLTPath
    '
    Me.cmdXLTPath.Location = New System.Drawing.Point(432, 80)
    Me.cmdXLTPath.Name = "cmdXLTPath"
    Me.cmdXLTPath.Size = New System.Drawing.Size(32, 23)
    Me.cmdXLTPath.TabIndex = 2
    '
    'rdbPlantilla
    '
    Me.rdbPlantilla.Location = New System.Drawing.Point(16, 48)
    Me.rdbPlantilla.Name = "rdbPlantilla"
    Me.rdbPlantilla.Size = New System.Drawing.Size(432, 23)
    Me.rdbPlantilla.TabIndex = 1
    Me.rdbPlantilla.Text = "Cargar los datos en una plantilla de Excel"
    '
    'rdbPorDefecto
    '
    Me.rdbPorDefecto.Location = New System.Drawing.Point(16, 24)
    Me.rdbPorDefecto.Name = "rdbPorDefecto"
    Me.rdbPorDefecto.Size = New System.Drawing.Size(432, 23)
    Me.rdbPorDefecto.TabIndex = 0
    Me.rdbPorDefecto.Text = "Mostrar el gráfico por defecto"
    '
    'Frame4
    '
    Me.Frame4.Controls.Add(Me.grdVendimias)
    Me.Frame4.Dock = System.Windows.Forms.DockStyle.Left
    Me.Frame4.Location = New System.Drawing.Point(232, 0)
    Me.Frame4.Name = "Frame4"
    Me.Frame4.Size = New System.Drawing.Size(160, 120)
    Me.Frame4.TabIndex = 1
    Me.Frame4.TabStop = False
    Me.Frame4.Text = "Vendimias/Años"
    '
    'grdVendimias
    '
    Me.grdVendimias.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
    Me.grdVendimias.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
    Me.grdVendimias.ColumnAutoResize = True
    Execute_Design_Time_Layout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Selector"">" & _
        "<AllowSize>False</AllowSize><ColumnType>CheckBox</ColumnType><DataMember>Selecto" & _
        "r</DataMember><EditType>CheckBox</EditType><Key>Selector</Key><Position>0</Posit" & _
        "ion><Width>22</Width></Column0><Column1 ID=""Vendimia""><AllowSize>False</AllowSi" & _
        "ze><Caption>Vendimia</Caption><DataMember>Vendimia</DataMember><EditType>NoEdit</" & _
        "EditType><HeaderAlignment>Center</HeaderAlignment><Key>Vendimia</Key><Position>1" & _
        "</Position><TextAlignment>Center</TextAlignment><Visible>False</Visible><Width>9" & _
        "0</Width></Column1><Column2 ID=""Año""><Caption>Año</Caption><DataMember>Año</Dat" & _
        "aMember><EditType>NoEdit</EditType><HeaderAlignment>Center</HeaderAlignment><Key>" & _
        "Año</Key><Position>2</Position><TextAlignment>Center</TextAlignment><Width>130</W" & _
        "idth></Column2></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
    Me.grdVendimias.DesignTimeLayout = Execute_Design_Time_Layout
    Me.grdVendimias.Dock = System.Windows.Forms.DockStyle.Fill
    Me.grdVendimias.EntityName = Nothing
    Me.grdVendimias.GridLines = Janus.Windows.GridEX.GridLines.Both
    Me.grdVendimias.Location = New System.Drawing.Point(3, 17)
    Me.grdVendimias.Name = "grdVendimias"
    Me.grdVendimias.PrimaryDataFields = Nothing
    Me.grdVendimias.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
    Me.grdVendimias.SecondaryDataFields = Nothing
    Me.grdVendimias.Size = New System.Drawing.Size(154, 100)
    Me.grdVendimias.TabIndex = 1
    Me.grdVendimias.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.grdVendimias.ViewName = Nothing
    '
    'Frame3
    '
    Me.Frame3.Controls.Add(Me.cboMes2)
    Me.Frame3.Controls.Add(Me.cboDia2)
    Me.Frame3.Controls.Add(Me.cboMes1)
    Me.Frame3.Controls.Add(Me.cboDia1)
    Me.Frame3.Controls.Add(Me.Label2)
    Me.Frame3.Controls.Add(Me.Label1)
    Me.Frame3.Dock = System.Windows.Forms.DockStyle.Left
    Me.Frame3.Location = New System.Drawing.Point(0, 0)
    Me.Frame3.Name = "Frame3"
    Me.Frame3.Size = New System.Drawing.Size(232, 120)
    Me.Frame3.TabIndex = 0
    Me.Frame3.TabStop = False
    Me.Frame3.Text = "Intervalo de tiempo"
    '
    'cboMes2
    '
    Me.cboMes2.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
    cboMes2_Design_Time_Layout.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsF" & _
        "ormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithE" & _
        "rrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedSt" & _
        "yle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormat" & _
        "Style</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><Predefin" & _
        "edStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByB" & _
        "oxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></" & _
        "GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatSt" & _
        "yle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>H" & _
        "eaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><Pr" & _
        "edefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><Ro" & _
        "wFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><" & _
        "SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></Sele" & _
        "ctedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFo" & _
        "rmatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><Bord" & _
        "erStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><Contr" & _
        "olStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Sta" & _
        "ndard</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</Expandab" & _
        "leGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</Hi" & _
        "deSelection></GridEXLayoutData>"
    Me.cboMes2.DesignTimeLayout = cboMes2_Design_Time_Layout
    Me.cboMes2.Location = New System.Drawing.Point(112, 56)
    Me.cboMes2.Name = "cboMes2"
    Me.cboMes2.SelectedIndex = -1
    Me.cboMes2.SelectedItem = Nothing
    Me.cboMes2.Size = New System.Drawing.Size(88, 21)
    Me.cboMes2.TabIndex = 14
    Me.cboMes2.Value = Nothing
    '
    'cboDia2
    '
    Me.cboDia2.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
    cboDia2_Design_Time_Layout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Dia""><Capt" & _
        "ion>Dia</Caption><DataMember>Dia</DataMember><Key>Dia</Key><Position>0</Position" & _
        "><Width>25</Width></Column0></Columns><GroupCondition ID="""" /></RootTable><RowW" & _
        "ithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle>" & _
        "</RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</Pr" & _
        "edefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCap" & _
        "tionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle" & _
        "><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle" & _
        "><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</Predefin" & _
        "edStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupR" & _
        "owFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><Predefin" & _
        "edStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormat" & _
        "Style><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormat" & _
        "Style><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowForma" & _
        "tStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyl" & _
        "e></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedIn" & _
        "activeFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage" & _
        " /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor" & _
        "><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualSt" & _
        "yle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ColumnHeaders>False</Colu" & _
        "mnHeaders><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</Gr" & _
        "oupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>Dia</Disp" & _
        "layMember><ValueMember>Dia</ValueMember></GridEXLayoutData>"
    Me.cboDia2.DesignTimeLayout = cboDia2_Design_Time_Layout
    Me.cboDia2.DisplayMember = "Dia"
    Me.cboDia2.Location = New System.Drawing.Point(56, 56)
    Me.cboDia2.Name = "cboDia2"
    Me.cboDia2.SelectedIndex = -1
    Me.cboDia2.SelectedItem = Nothing
    Me.cboDia2.Size = New System.Drawing.Size(48, 21)
    Me.cboDia2.TabIndex = 13
    Me.cboDia2.Value = Nothing
    Me.cboDia2.ValueMember = "Dia"
    '
    'cboMes1
    '
    Me.cboMes1.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
    cboMes1_Design_Time_Layout.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsF" & _
        "ormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithE" & _
        "rrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedSt" & _
        "yle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormat" & _
        "Style</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><Predefin" & _
        "edStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByB" & _
        "oxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></" & _
        "GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatSt" & _
        "yle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>H" & _
        "eaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><Pr" & _
        "edefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><Ro" & _
        "wFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><" & _
        "SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></Sele" & _
        "ctedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFo" & _
        "rmatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><Bord" & _
        "erStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><Contr" & _
        "olStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Sta" & _
        "ndard</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</Expandab" & _
        "leGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</Hi" & _
        "deSelection></GridEXLayoutData>"
    Me.cboMes1.DesignTimeLayout = cboMes1_Design_Time_Layout
    Me.cboMes1.Location = New System.Drawing.Point(112, 32)
    Me.cboMes1.Name = "cboMes1"
    Me.cboMes1.SelectedIndex = -1
    Me.cboMes1.SelectedItem = Nothing
    Me.cboMes1.Size = New System.Drawing.Size(88, 21)
    Me.cboMes1.TabIndex = 12
    Me.cboMes1.Value = Nothing
    '
    'cboDia1
    '
    Me.cboDia1.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
    cboDia1_Design_Time_Layout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Dia""><Capt" & _
        "ion>Dia</Caption><DataMember>Dia</DataMember><Key>Dia</Key><Position>0</Position" & _
        "><Width>25</Width></Column0></Columns><GroupCondition ID="""" /></RootTable><RowW" & _
        "ithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle>" & _
        "</RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</Pr" & _
        "edefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCap" & _
        "tionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle" & _
        "><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle" & _
        "><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</Predefin" & _
        "edStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupR" & _
        "owFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><Predefin" & _
        "edStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormat" & _
        "Style><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormat" & _
        "Style><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowForma" & _
        "tStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyl" & _
        "e></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedIn" & _
        "activeFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage" & _
        " /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor" & _
        "><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualSt" & _
        "yle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ColumnHeaders>False</Colu" & _
        "mnHeaders><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</Gr" & _
        "oupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>Dia</Disp" & _
        "layMember><ValueMember>Dia</ValueMember></GridEXLayoutData>"
    Me.cboDia1.DesignTimeLayout = cboDia1_Design_Time_Layout
    Me.cboDia1.DisplayMember = "Dia"
    Me.cboDia1.Location = New System.Drawing.Point(56, 32)
    Me.cboDia1.Name = "cboDia1"
    Me.cboDia1.SelectedIndex = -1
    Me.cboDia1.SelectedItem = Nothing
    Me.cboDia1.Size = New System.Drawing.Size(48, 21)
    Me.cboDia1.TabIndex = 11
    Me.cboDia1.Value = Nothing
    Me.cboDia1.ValueMember = "Dia"
    '
    'Label2
    '
    Me.Label2.Location = New System.Drawing.Point(8, 56)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(37, 17)
    Me.Label2.TabIndex = 6
    Me.Label2.Text = "Hasta"
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(8, 32)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(39, 17)
    Me.Label1.TabIndex = 5
    Me.Label1.Text = "Desde"
    '
    'pnlFincas
    '
    Me.pnlFincas.Controls.Add(Me.Frame1)
    Me.pnlFincas.Dock = System.Windows.Forms.DockStyle.Left
    Me.pnlFincas.Location = New System.Drawing.Point(0, 26)
    Me.pnlFincas.Name = "pnlFincas"
    Me.pnlFincas.Size = New System.Drawing.Size(264, 364)
    Me.pnlFincas.TabIndex = 1
    '
    'Frame1
    '
    Me.Frame1.Controls.Add(Me.tvwFincas)
    Me.Frame1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Frame1.Location = New System.Drawing.Point(0, 0)
    Me.Frame1.Name = "Frame1"
    Me.Frame1.Size = New System.Drawing.Size(264, 364)
    Me.Frame1.TabIndex = 0
    Me.Frame1.TabStop = False
    Me.Frame1.Text = "Fincas"
    '
    'tvwFincas
    '
    Me.tvwFincas.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.tvwFincas.CheckBoxes = True
    Me.tvwFincas.Dock = System.Windows.Forms.DockStyle.Fill
    Me.tvwFincas.ImageIndex = -1
    Me.tvwFincas.Location = New System.Drawing.Point(3, 17)
    Me.tvwFincas.Name = "tvwFincas"
    Me.tvwFincas.SelectedImageIndex = -1
    Me.tvwFincas.Size = New System.Drawing.Size(258, 344)
    Me.tvwFincas.TabIndex = 0
    '
    'pnlVariables
    '
    Me.pnlVariables.Controls.Add(Me.Frame2)
    Me.pnlVariables.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlVariables.Location = New System.Drawing.Point(264, 26)
    Me.pnlVariables.Name = "pnlVariables"
    Me.pnlVariables.Size = New System.Drawing.Size(672, 364)
    Me.pnlVariables.TabIndex = 2
    '
    'Frame2
    '
    Me.Frame2.Controls.Add(Me.grdVariables)
    Me.Frame2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Frame2.Location = New System.Drawing.Point(0, 0)
    Me.Frame2.Name = "Frame2"
    Me.Frame2.Size = New System.Drawing.Size(672, 364)
    Me.Frame2.TabIndex = 0
    Me.Frame2.TabStop = False
    Me.Frame2.Text = "Variables"
    '
    'grdVariables
    '
    Me.grdVariables.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
    Me.grdVariables.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
    grdVariables_Design_Time_Layout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDVariable"">" & _
        "<Caption>IDVariable</Caption><DataMember>IDVariable</DataMember><Key>IDVariable</" & _
        "Key><Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""Select" & _
        "or""><AllowSize>False</AllowSize><ColumnType>CheckBox</ColumnType><DataMember>Sel" & _
        "ector</DataMember><EditType>CheckBox</EditType><Key>Selector</Key><Position>1</Po" & _
        "sition><Width>22</Width></Column1><Column2 ID=""Abreviatura""><AllowSize>False</A" & _
        "llowSize><Caption>Variable</Caption><DataMember>Abreviatura</DataMember><EditType" & _
        ">NoEdit</EditType><Key>Abreviatura</Key><Position>2</Position><Width>90</Width></" & _
        "Column2><Column3 ID=""DescVariable""><AllowSize>False</AllowSize><DataMember>DescV" & _
        "ariable</DataMember><EditType>NoEdit</EditType><Key>DescVariable</Key><Position>3" & _
        "</Position><Width>200</Width></Column3><Column4 ID=""Maximo""><AllowSize>False</A" & _
        "llowSize><Caption>Máx.</Caption><DataMember>Maximo</DataMember><EditType>NoEdit</" & _
        "EditType><Key>Maximo</Key><Position>4</Position><Width>90</Width></Column4><Colu" & _
        "mn5 ID=""Minimo""><AllowSize>False</AllowSize><Caption>Mín.</Caption><DataMember>" & _
        "Minimo</DataMember><EditType>NoEdit</EditType><Key>Minimo</Key><Position>5</Posit" & _
        "ion><Width>90</Width></Column5><Column6 ID=""UDMedida""><AllowSize>False</AllowSiz" & _
        "e><Caption>Unidad</Caption><DataMember>UDMedida</DataMember><EditType>NoEdit</Edi" & _
        "tType><Key>UDMedida</Key><Position>6</Position><Width>60</Width></Column6><Column" & _
        "7 ID=""FactorEscala""><AllowSize>False</AllowSize><Caption>Escala</Caption><DataM" & _
        "ember>FactorEscala</DataMember><Key>FactorEscala</Key><Position>7</Position><Widt" & _
        "h>90</Width></Column7></Columns><GroupCondition ID="""" /></RootTable></GridEXLayo" & _
        "utData>"
    Me.grdVariables.DesignTimeLayout = grdVariables_Design_Time_Layout
    Me.grdVariables.Dock = System.Windows.Forms.DockStyle.Fill
    Me.grdVariables.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
    Me.grdVariables.EntityName = Nothing
    Me.grdVariables.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.grdVariables.GridLines = Janus.Windows.GridEX.GridLines.Both
    Me.grdVariables.Location = New System.Drawing.Point(3, 17)
    Me.grdVariables.Name = "grdVariables"
    Me.grdVariables.PrimaryDataFields = Nothing
    Me.grdVariables.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
    Me.grdVariables.SecondaryDataFields = Nothing
    Me.grdVariables.Size = New System.Drawing.Size(666, 344)
    Me.grdVariables.TabIndex = 0
    Me.grdVariables.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.grdVariables.ViewName = Nothing
    '
    'splttr
    '
    Me.splttr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.splttr.Location = New System.Drawing.Point(264, 26)
    Me.splttr.MinExtra = 200
    Me.splttr.MinSize = 200
    Me.splttr.Name = "splttr"
    Me.splttr.Size = New System.Drawing.Size(6, 364)
    Me.splttr.TabIndex = 3
    Me.splttr.TabStop = False
    '
    'cmdMngr
    '
    Me.cmdMngr.AllowCustomize = Janus.Windows.UI.InheritableBoolean.[False]
    Me.cmdMngr.BottomRebar = Me.BottomRebar1
    Me.cmdMngr.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UiCommandBar1})
    Me.cmdMngr.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.RefreshView, Me.Execute})
    Me.cmdMngr.ContainerControl = Me
    Me.cmdMngr.Id = New System.Guid("1ab0ecb3-ad26-417d-87e1-18e6c22f2451")
    Me.cmdMngr.LeftRebar = Me.LeftRebar1
    Me.cmdMngr.RightRebar = Me.RightRebar1
    Me.cmdMngr.TopRebar = Me.TopRebar1
    '
    'BottomRebar1
    '
    Me.BottomRebar1.CommandManager = Me.cmdMngr
    Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.BottomRebar1.Location = New System.Drawing.Point(0, 0)
    Me.BottomRebar1.Name = "BottomRebar1"
    Me.BottomRebar1.TabIndex = 0
    '
    'UiCommandBar1
    '
    Me.UiCommandBar1.AllowCustomize = Janus.Windows.UI.InheritableBoolean.[False]
    Me.UiCommandBar1.CommandManager = Me.cmdMngr
    Me.UiCommandBar1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator2, Me.RefreshView1, Me.Separator1, Me.Execute1})
    Me.UiCommandBar1.Key = "toolbar"
    Me.UiCommandBar1.Location = New System.Drawing.Point(0, 0)
    Me.UiCommandBar1.Name = "UiCommandBar1"
    Me.UiCommandBar1.RowIndex = 0
    Me.UiCommandBar1.Size = New System.Drawing.Size(165, 26)
    Me.UiCommandBar1.TabIndex = 0
    Me.UiCommandBar1.Text = "CommandBar1"
    '
    'Separator2
    '
    Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator2.Key = "Separator"
    Me.Separator2.Name = "Separator2"
    '
    'RefreshView1
    '
    Me.RefreshView1.Key = "RefreshView"
    Me.RefreshView1.Name = "RefreshView1"
    '
    'Separator1
    '
    Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator1.Key = "Separator"
    Me.Separator1.Name = "Separator1"
    '
    'Execute1
    '
    Me.Execute1.Key = "Execute"
    Me.Execute1.Name = "Execute1"
    '
    'RefreshView
    '
    Me.RefreshView.Key = "RefreshView"
    Me.RefreshView.Name = "RefreshView"
    Me.RefreshView.Text = "Actualizar vista"
    Me.RefreshView.ToolTipText = "Actualizar vista"
    '
    'Execute
    '
    Me.Execute.Key = "Execute"
    Me.Execute.Name = "Execute"
    Me.Execute.Text = "Acción"
    Me.Execute.ToolTipText = "Mostrar gráfico"
    '
    'LeftRebar1
    '
    Me.LeftRebar1.CommandManager = Me.cmdMngr
    Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
    Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
    Me.LeftRebar1.Name = "LeftRebar1"
    Me.LeftRebar1.TabIndex = 0
    '
    'RightRebar1
    '
    Me.RightRebar1.CommandManager = Me.cmdMngr
    Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
    Me.RightRebar1.Location = New System.Drawing.Point(0, 0)
    Me.RightRebar1.Name = "RightRebar1"
    Me.RightRebar1.TabIndex = 0
    '
    'TopRebar1
    '
    Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UiCommandBar1})
    Me.TopRebar1.CommandManager = Me.cmdMngr
    Me.TopRebar1.Controls.Add(Me.UiCommandBar1)
    Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
    Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
    Me.TopRebar1.Name = "TopRebar1"
    Me.TopRebar1.Size = New System.Drawing.Size(936, 26)
    Me.TopRebar1.TabIndex = 4
    '
    'AnalisisFinca
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(936, 510)
    Me.Controls.Add(Me.splttr)
    Me.Controls.Add(Me.pnlVariables)
    Me.Controls.Add(Me.pnlFincas)
    Me.Controls.Add(Me.pnlFechas)
    Me.Controls.Add(Me.TopRebar1)
    Me.Name = "AnalisisFinca"
    Me.Text = "Análisis de Fincas"
    Me.pnlFechas.ResumeLayout(False)
    Me.Frame5.ResumeLayout(False)
    Me.Frame4.ResumeLayout(False)
    CType(Me.grdVendimias, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Frame3.ResumeLayout(False)
    Me.pnlFincas.ResumeLayout(False)
    Me.Frame1.ResumeLayout(False)
    Me.pnlVariables.ResumeLayout(False)
    Me.Frame2.ResumeLayout(False)
    CType(Me.grdVariables, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmdMngr, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UiCommandBar1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TopRebar1.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents pnlFechas As Cyrinex.Expertis.Engine.UI.Panel
  Friend WithEvents pnlFincas As Cyrinex.Expertis.Engine.UI.Panel
  Friend WithEvents pnlVariables As Cyrinex.Expertis.Engine.UI.Panel
  Friend WithEvents splttr As System.Windows.Forms.Splitter
  Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
  Friend WithEvents tvwFincas As System.Windows.Forms.TreeView
  Friend WithEvents Frame2 As Cyrinex.Expertis.Engine.UI.Frame
  Friend WithEvents grdVariables As Cyrinex.Expertis.Engine.UI.Grid
  Friend WithEvents Frame3 As Cyrinex.Expertis.Engine.UI.Frame
  Friend WithEvents Frame4 As Cyrinex.Expertis.Engine.UI.Frame
  Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents UiCommandBar1 As Janus.Windows.UI.CommandBars.UICommandBar
  Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
  Friend WithEvents Execute As Janus.Windows.UI.CommandBars.UICommand
  Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
  Friend WithEvents Execute1 As Janus.Windows.UI.CommandBars.UICommand
  Friend WithEvents cmdMngr As Janus.Windows.UI.CommandBars.UICommandManager
  Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
  Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
  Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
  Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
  Friend WithEvents RefreshView1 As Janus.Windows.UI.CommandBars.UICommand
  Friend WithEvents RefreshView As Janus.Windows.UI.CommandBars.UICommand
  Friend WithEvents cboDia1 As Cyrinex.Expertis.Engine.UI.ComboBox
  Friend WithEvents cboDia2 As Cyrinex.Expertis.Engine.UI.ComboBox
  Friend WithEvents Frame5 As Cyrinex.Expertis.Engine.UI.Frame
  Friend WithEvents cboMes2 As Cyrinex.Expertis.Engine.UI.ComboBox
  Friend WithEvents cboMes1 As Cyrinex.Expertis.Engine.UI.ComboBox
  Friend WithEvents grdVendimias As Cyrinex.Expertis.Engine.UI.Grid
  Friend WithEvents rdbPorDefecto As Cyrinex.Expertis.Engine.UI.RadioButton
  Friend WithEvents rdbPlantilla As Cyrinex.Expertis.Engine.UI.RadioButton
  Friend WithEvents cmdXLTPath As Cyrinex.Expertis.Engine.UI.Button
  Friend WithEvents txtXLTPath As Cyrinex.Expertis.Engine.UI.TextBox

End Class
