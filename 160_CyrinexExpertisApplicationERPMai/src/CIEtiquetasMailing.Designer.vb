Partial Class CIEtiquetasMailing
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblIDZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblNombre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNombre As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chxEnvio As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chxFactura As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chxGiro As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chxGeneral As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chxPreEnvio As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chxPreFactura As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chxPreGiro As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTipoDistinto As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxTipoIgual As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCodigo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtRazonSocial As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDMercado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtPoblacion As Cyrinex.Expertis.Engine.UI.TextBox

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.lblIDZona = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDZona = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblNombre = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNombre = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chxPreGiro = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chxPreFactura = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chxPreEnvio = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chxGeneral = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chxGiro = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chxFactura = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chxEnvio = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxTipoDistinto = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cbxTipoIgual = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.txtCodigo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDMercado = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.txtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout
        CType(Me.Grid,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.UiCommandManager1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.MainPanelCIMntoContainer.SuspendLayout
        Me.MainPanel.SuspendLayout
        CType(Me.Toolbar,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Menubar,System.ComponentModel.ISupportInitialize).BeginInit
        Me.GroupBox1.SuspendLayout
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.advIDMercado)
        Me.FilterPanel.Controls.Add(Me.Label5)
        Me.FilterPanel.Controls.Add(Me.txtRazonSocial)
        Me.FilterPanel.Controls.Add(Me.Label4)
        Me.FilterPanel.Controls.Add(Me.txtCodigo)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.cbxTipoIgual)
        Me.FilterPanel.Controls.Add(Me.cbxTipoDistinto)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.GroupBox1)
        Me.FilterPanel.Controls.Add(Me.txtProvincia)
        Me.FilterPanel.Controls.Add(Me.txtPoblacion)
        Me.FilterPanel.Controls.Add(Me.txtNombre)
        Me.FilterPanel.Controls.Add(Me.lblProvincia)
        Me.FilterPanel.Controls.Add(Me.lblPoblacion)
        Me.FilterPanel.Controls.Add(Me.lblNombre)
        Me.FilterPanel.Controls.Add(Me.advIDZona)
        Me.FilterPanel.Controls.Add(Me.lblIDZona)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 306)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(776, 200)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(776, 306)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Codigo""><" & _
            "Caption>Codigo</Caption><DataMember>Codigo</DataMember><Key>Codigo</Key><Positio" & _
            "n>0</Position></Column0><Column1 ID=""Descripcion""><Caption>Descripcion</Captio" & _
            "n><DataMember>Descripcion</DataMember><Key>Descripcion</Key><Position>1</Positio" & _
            "n></Column1><Column2 ID=""RazonSocial""><Caption>RazonSocial</Caption><DataMembe" & _
            "r>RazonSocial</DataMember><EditType>NoEdit</EditType><Key>RazonSocial</Key><Posi" & _
            "tion>2</Position></Column2><Column3 ID=""Direccion""><Caption>Direccion</Caption" & _
            "><DataMember>Direccion</DataMember><EditType>NoEdit</EditType><Key>Direccion</Ke" & _
            "y><Position>3</Position></Column3><Column4 ID=""CodPostal""><Caption>CodPostal</" & _
            "Caption><DataMember>CodPostal</DataMember><EditType>NoEdit</EditType><Key>CodPos" & _
            "tal</Key><Position>4</Position></Column4><Column5 ID=""Poblacion""><Caption>Pobl" & _
            "acion</Caption><DataMember>Poblacion</DataMember><EditType>NoEdit</EditType><Key" & _
            ">Poblacion</Key><Position>5</Position></Column5><Column6 ID=""Provincia""><Capti" & _
            "on>Provincia</Caption><DataMember>Provincia</DataMember><EditType>NoEdit</EditTy" & _
            "pe><Key>Provincia</Key><Position>6</Position></Column6><Column7 ID=""Pais""><Cap" & _
            "tion>Pais</Caption><DataMember>Pais</DataMember><EditType>NoEdit</EditType><Key>" & _
            "Pais</Key><Position>7</Position></Column7><Column8 ID=""ID""><Caption>ID</Captio" & _
            "n><DataMember>ID</DataMember><EditType>NoEdit</EditType><Key>ID</Key><Position>8" & _
            "</Position><Visible>False</Visible></Column8></Columns><GroupCondition ID="""" /" & _
            "></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "Cliente"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "ID"
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(776, 306)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = true
        Me.Grid.ViewName = "vFrmCIEtiquetasMailing"
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(776, 506)
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(776, 506)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(256, 26)
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'lblIDZona
        '
        Me.lblIDZona.Location = New System.Drawing.Point(248, 106)
        Me.lblIDZona.Name = "lblIDZona"
        Me.lblIDZona.Size = New System.Drawing.Size(33, 17)
        Me.lblIDZona.TabIndex = 0
        Me.lblIDZona.Text = "Zona"
        '
        'advIDZona
        '
        Me.TryDataBinding(Me.advIDZona, New System.Windows.Forms.Binding("Text", Me, "IDZona"))
        Me.advIDZona.DisplayField = "DescZona"
        Me.advIDZona.EntityName = "Zona"
        Me.advIDZona.Location = New System.Drawing.Point(336, 104)
        Me.advIDZona.Name = "advIDZona"
        Me.advIDZona.SecondaryDataFields = "IDZona"
        Me.advIDZona.Size = New System.Drawing.Size(112, 23)
        Me.advIDZona.TabIndex = 8
        Me.advIDZona.ViewName = "tbMaestroZona"
        '
        'lblNombre
        '
        Me.lblNombre.Location = New System.Drawing.Point(16, 74)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(49, 17)
        Me.lblNombre.TabIndex = 2
        Me.lblNombre.Text = "Nombre"
        Me.ToolTip1.SetToolTip(Me.lblNombre, "Introducir el nombre a buscar")
        '
        'lblPoblacion
        '
        Me.lblPoblacion.Location = New System.Drawing.Point(16, 106)
        Me.lblPoblacion.Name = "lblPoblacion"
        Me.lblPoblacion.Size = New System.Drawing.Size(58, 17)
        Me.lblPoblacion.TabIndex = 3
        Me.lblPoblacion.Text = "Población"
        Me.ToolTip1.SetToolTip(Me.lblPoblacion, "Introducir la población a buscar")
        '
        'lblProvincia
        '
        Me.lblProvincia.Location = New System.Drawing.Point(16, 170)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(56, 17)
        Me.lblProvincia.TabIndex = 4
        Me.lblProvincia.Text = "Provincia"
        Me.ToolTip1.SetToolTip(Me.lblProvincia, "Introducir la provincia a buscar")
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(104, 72)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(112, 21)
        Me.txtNombre.TabIndex = 2
        '
        'txtProvincia
        '
        Me.txtProvincia.Location = New System.Drawing.Point(104, 168)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(112, 21)
        Me.txtProvincia.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 17)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Código"
        Me.ToolTip1.SetToolTip(Me.Label3, "Introducir el código a buscar")
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 138)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 17)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Razón Social"
        Me.ToolTip1.SetToolTip(Me.Label4, "Introducir la Razon Social a buscar")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chxPreGiro)
        Me.GroupBox1.Controls.Add(Me.chxPreFactura)
        Me.GroupBox1.Controls.Add(Me.chxPreEnvio)
        Me.GroupBox1.Controls.Add(Me.chxGeneral)
        Me.GroupBox1.Controls.Add(Me.chxGiro)
        Me.GroupBox1.Controls.Add(Me.chxFactura)
        Me.GroupBox1.Controls.Add(Me.chxEnvio)
        Me.GroupBox1.Location = New System.Drawing.Point(464, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(296, 160)
        Me.GroupBox1.TabIndex = 55
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Tipos de Dirección"
        '
        'chxPreGiro
        '
        Me.chxPreGiro.CheckedValue = false
        Me.chxPreGiro.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chxPreGiro.Location = New System.Drawing.Point(184, 128)
        Me.chxPreGiro.Name = "chxPreGiro"
        Me.chxPreGiro.Size = New System.Drawing.Size(104, 23)
        Me.chxPreGiro.TabIndex = 15
        Me.chxPreGiro.Text = "Pred. Giro"
        '
        'chxPreFactura
        '
        Me.chxPreFactura.CheckedValue = false
        Me.chxPreFactura.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chxPreFactura.Location = New System.Drawing.Point(184, 96)
        Me.chxPreFactura.Name = "chxPreFactura"
        Me.chxPreFactura.Size = New System.Drawing.Size(104, 23)
        Me.chxPreFactura.TabIndex = 15
        Me.chxPreFactura.Text = "Pred. Factura"
        '
        'chxPreEnvio
        '
        Me.chxPreEnvio.CheckedValue = false
        Me.chxPreEnvio.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chxPreEnvio.Location = New System.Drawing.Point(184, 64)
        Me.chxPreEnvio.Name = "chxPreEnvio"
        Me.chxPreEnvio.Size = New System.Drawing.Size(104, 23)
        Me.chxPreEnvio.TabIndex = 14
        Me.chxPreEnvio.Text = "Pred. Envío"
        '
        'chxGeneral
        '
        Me.chxGeneral.CheckedValue = false
        Me.chxGeneral.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chxGeneral.Location = New System.Drawing.Point(16, 32)
        Me.chxGeneral.Name = "chxGeneral"
        Me.chxGeneral.Size = New System.Drawing.Size(128, 23)
        Me.chxGeneral.TabIndex = 10
        Me.chxGeneral.Text = "Dirección General"
        '
        'chxGiro
        '
        Me.chxGiro.CheckedValue = false
        Me.chxGiro.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chxGiro.Location = New System.Drawing.Point(16, 128)
        Me.chxGiro.Name = "chxGiro"
        Me.chxGiro.Size = New System.Drawing.Size(104, 23)
        Me.chxGiro.TabIndex = 13
        Me.chxGiro.Text = "Dirección Giro"
        '
        'chxFactura
        '
        Me.chxFactura.CheckedValue = false
        Me.chxFactura.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chxFactura.Location = New System.Drawing.Point(16, 96)
        Me.chxFactura.Name = "chxFactura"
        Me.chxFactura.Size = New System.Drawing.Size(128, 23)
        Me.chxFactura.TabIndex = 12
        Me.chxFactura.Text = "Dirección Factura"
        '
        'chxEnvio
        '
        Me.chxEnvio.CheckedValue = false
        Me.chxEnvio.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chxEnvio.Location = New System.Drawing.Point(16, 64)
        Me.chxEnvio.Name = "chxEnvio"
        Me.chxEnvio.Size = New System.Drawing.Size(120, 23)
        Me.chxEnvio.TabIndex = 11
        Me.chxEnvio.Text = "Dirección Envío"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(248, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 17)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Tipo Distinto"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(248, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 17)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Tipo Igual"
        '
        'cbxTipoDistinto
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Tipo""><Ca" & _
            "ption>Tipo</Caption><DataMember>Tipo</DataMember><Key>Tipo</Key><Position>0</Pos" & _
            "ition></Column0></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFor" & _
            "matStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErr" & _
            "orsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyl" & _
            "e></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatSt" & _
            "yle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><Predefined" & _
            "Style>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBox" & _
            "InfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></Gr" & _
            "oupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyl" & _
            "e</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>Hea" & _
            "derFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><Prede" & _
            "finedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFo" & _
            "rmatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><Sel" & _
            "ectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></Selecte" & _
            "dFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveForma" & _
            "tStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderS" & _
            "tyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlS" & _
            "tyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standa" & _
            "rd</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableG" & _
            "roups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideS" & _
            "election><DisplayMember>Tipo</DisplayMember><ValueMember>Tipo</ValueMember></Gri" & _
            "dEXLayoutData>"
        Me.cbxTipoDistinto.DesignTimeLayout = GridEXLayout2
        Me.cbxTipoDistinto.DisplayMember = "Tipo"
        Me.cbxTipoDistinto.Location = New System.Drawing.Point(336, 40)
        Me.cbxTipoDistinto.Name = "cbxTipoDistinto"
        Me.cbxTipoDistinto.SelectedIndex = -1
        Me.cbxTipoDistinto.SelectedItem = Nothing
        Me.cbxTipoDistinto.Size = New System.Drawing.Size(112, 21)
        Me.cbxTipoDistinto.TabIndex = 6
        Me.cbxTipoDistinto.Value = Nothing
        Me.cbxTipoDistinto.ValueMember = "Tipo"
        '
        'cbxTipoIgual
        '
        GridEXLayout3.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Tipo""><Ca" & _
            "ption>Tipo</Caption><DataMember>Tipo</DataMember><Key>Tipo</Key><Position>0</Pos" & _
            "ition></Column0></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFor" & _
            "matStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErr" & _
            "orsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyl" & _
            "e></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatSt" & _
            "yle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><Predefined" & _
            "Style>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBox" & _
            "InfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></Gr" & _
            "oupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyl" & _
            "e</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>Hea" & _
            "derFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><Prede" & _
            "finedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFo" & _
            "rmatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><Sel" & _
            "ectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></Selecte" & _
            "dFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveForma" & _
            "tStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderS" & _
            "tyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlS" & _
            "tyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standa" & _
            "rd</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableG" & _
            "roups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideS" & _
            "election><DisplayMember>Tipo</DisplayMember><ValueMember>Tipo</ValueMember></Gri" & _
            "dEXLayoutData>"
        Me.cbxTipoIgual.DesignTimeLayout = GridEXLayout3
        Me.cbxTipoIgual.DisplayMember = "Tipo"
        Me.cbxTipoIgual.Location = New System.Drawing.Point(336, 72)
        Me.cbxTipoIgual.Name = "cbxTipoIgual"
        Me.cbxTipoIgual.SelectedIndex = -1
        Me.cbxTipoIgual.SelectedItem = Nothing
        Me.cbxTipoIgual.Size = New System.Drawing.Size(112, 21)
        Me.cbxTipoIgual.TabIndex = 7
        Me.cbxTipoIgual.Value = Nothing
        Me.cbxTipoIgual.ValueMember = "Tipo"
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(104, 40)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(112, 21)
        Me.txtCodigo.TabIndex = 1
        '
        'txtRazonSocial
        '
        Me.txtRazonSocial.Location = New System.Drawing.Point(104, 136)
        Me.txtRazonSocial.Name = "txtRazonSocial"
        Me.txtRazonSocial.Size = New System.Drawing.Size(112, 21)
        Me.txtRazonSocial.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(248, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 17)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Mercado"
        '
        'advIDMercado
        '
        Me.advIDMercado.DisplayField = "DescMercado"
        Me.advIDMercado.EntityName = "Mercado"
        Me.advIDMercado.Location = New System.Drawing.Point(336, 136)
        Me.advIDMercado.Name = "advIDMercado"
        Me.advIDMercado.SecondaryDataFields = "IDMercado"
        Me.advIDMercado.Size = New System.Drawing.Size(112, 23)
        Me.advIDMercado.TabIndex = 9
        Me.advIDMercado.ViewName = "tbMaestroMercado"
        '
        'txtPoblacion
        '
        Me.txtPoblacion.Location = New System.Drawing.Point(104, 104)
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.Size = New System.Drawing.Size(112, 21)
        Me.txtPoblacion.TabIndex = 3
        '
        'CIEtiquetasMailing
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(784, 590)
        Me.EntityName = "Cliente"
        Me.KeyField = "ID"
        Me.Name = "CIEtiquetasMailing"
        Me.Text = "CIEtiquetasMailing"
        Me.UseCheck = true
        Me.ViewName = "vFrmCIEtiquetasMailing"
        Me.FilterPanel.ResumeLayout(false)
        Me.CIMntoGridPanel.ResumeLayout(false)
        CType(Me.Grid,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.UiCommandManager1,System.ComponentModel.ISupportInitialize).EndInit
        Me.MainPanelCIMntoContainer.ResumeLayout(false)
        Me.MainPanel.ResumeLayout(false)
        CType(Me.Toolbar,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Menubar,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox1.ResumeLayout(false)

End Sub

End Class
