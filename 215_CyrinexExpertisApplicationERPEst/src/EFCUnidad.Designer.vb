Partial Class EFCUnidad
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'Nota: el Diseñador de Windows Forms necesita el siguiente procedimiento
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

    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FwiTotalImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiTotalCantidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblUnidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblArticuloHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblArticuloDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFacturaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFacturaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalCantidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDCentrogestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvArticuloHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvArticuloDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFacturaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFacturaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxUnidad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents txtDescArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.AdvIDCentrogestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxUnidad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblUnidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticuloHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblArticuloHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.AdvArticuloDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblArticuloDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFacturaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFacturaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFacturaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFacturaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTotalImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiTotalImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalCantidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiTotalCantidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.Panel1.suspendlayout()
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.Panel1)
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(752, 299)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Panel1, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=" & Chr(34) & "true" & Chr(34) & "><Column0 ID=" & Chr(34) & "IDProveedor" & Chr(34) & "><Caption>Proveedor</Caption><DataMember>IDProveedor<" & _
        "/DataMember><Key>IDProveedor</Key><Position>0</Position><TextAlignment>Near</Text" & _
        "Alignment><Width>80</Width></Column0><Column1 ID=" & Chr(34) & "DescProveedor" & Chr(34) & "><Caption>Desc. Proveedor</Caption><DataMember>DescProveedor</DataMember><Key>" & _
        "DescProveedor</Key><Position>1</Position><TextAlignment>Near</TextAlignment><Visi" & _
        "ble>False</Visible><Width>133</Width></Column1><Column2 ID=" & Chr(34) & "IDFactura" & Chr(34) & "><Caption>IDFactura</Caption><DataMember>IDFactura</DataMember><EditType" & _
        ">NoEdit</EditType><Key>IDFactura</Key><Position>2</Position><Visible>False</Visib" & _
        "le></Column2><Column3 ID=" & Chr(34) & "NFactura" & Chr(34) & "><Caption>Nº Factura</Caption><DataMember>NFactura</DataMember><Key>NFactura</Key" & _
        "><Position>3</Position><TextAlignment>Near</TextAlignment><Width>80</Width></Col" & _
        "umn3><Column4 ID=" & Chr(34) & "FechaFactura" & Chr(34) & "><Caption>Fecha Fact.</Caption><DataMember>FechaFactura</DataMember><Key>FechaFactur" & _
        "a</Key><Position>4</Position><TextAlignment>Near</TextAlignment><Width>83</Width" & _
        "></Column4><Column5 ID=" & Chr(34) & "IDArticulo" & Chr(34) & "><Caption>Artículo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</K" & _
        "ey><Position>5</Position><TextAlignment>Near</TextAlignment><Width>80</Width></C" & _
        "olumn5><Column6 ID=" & Chr(34) & "DescArticulo" & Chr(34) & "><Caption>Desc. Articulo</Caption><DataMember>DescArticulo</DataMember><Key>DescA" & _
        "rticulo</Key><Position>6</Position><TextAlignment>Near</TextAlignment><Width>133" & _
        "</Width></Column6><Column7 ID=" & Chr(34) & "Cantidad" & Chr(34) & "><Caption>Cantidad</Caption><DataMember>Cantidad</DataMember><HeaderAlignm" & _
        "ent>Far</HeaderAlignment><Key>Cantidad</Key><Position>7</Position><TextAlignment" & _
        ">Far</TextAlignment><Width>72</Width></Column7><Column8 ID=" & Chr(34) & "DescUdMedida" & Chr(34) & "><Caption>Unidad</Caption><DataMember>DescUdMedida</DataMember><Key" & _
        ">DescUdMedida</Key><Position>8</Position><TextAlignment>Near</TextAlignment></Co" & _
        "lumn8><Column9 ID=" & Chr(34) & "CantidadU" & Chr(34) & "><Caption>Cantidad U</Caption><DataMember>CantidadU</DataMember><HeaderAlignment>F" & _
        "ar</HeaderAlignment><Key>CantidadU</Key><Position>9</Position><TextAlignment>Far" & _
        "</TextAlignment><Width>73</Width></Column9><Column10 ID=" & Chr(34) & "DescUdMedidaB" & Chr(34) & "><Caption>UnidadB</Caption><DataMember>DescUdMedidaB</DataMember><Key>Des" & _
        "cUdMedidaB</Key><Position>10</Position><TextAlignment>Near</TextAlignment></Colu" & _
        "mn10><Column11 ID=" & Chr(34) & "Precio" & Chr(34) & "><Caption>Precio</Caption><DataMember>Precio</DataMember><HeaderAlignment>Far</HeaderA" & _
        "lignment><Key>Precio</Key><Position>11</Position><TextAlignment>Far</TextAlignmen" & _
        "t><Width>80</Width></Column11><Column12 ID=" & Chr(34) & "Importe" & Chr(34) & "><Caption>Importe</Caption><DataMember>Importe</DataMember><Hea" & _
        "derAlignment>Far</HeaderAlignment><Key>Importe</Key><Position>12</Position><Text" & _
        "Alignment>Far</TextAlignment></Column12></Columns><GroupCondition ID=" & Chr(34) & Chr(34) & " /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "FacturaCompraLinea"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(752, 267)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vfrmEstadisticaFCUnidad"
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblCentroGestion)
        Me.FilterPanel.Controls.Add(Me.lblUnidad)
        Me.FilterPanel.Controls.Add(Me.lblArticuloHasta)
        Me.FilterPanel.Controls.Add(Me.lblProveedor)
        Me.FilterPanel.Controls.Add(Me.lblFamilia)
        Me.FilterPanel.Controls.Add(Me.lblArticuloDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblTipo)
        Me.FilterPanel.Controls.Add(Me.lblFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvIDCentrogestion)
        Me.FilterPanel.Controls.Add(Me.cbxUnidad)
        Me.FilterPanel.Controls.Add(Me.AdvArticuloHasta)
        Me.FilterPanel.Controls.Add(Me.AdvProveedor)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.txtDescArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvArticuloDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
        Me.FilterPanel.Controls.Add(Me.AdvFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.AdvFacturaDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 299)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(752, 102)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(224, 26)
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(752, 401)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(752, 401)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'AdvIDCentrogestion
        '
        Me.AdvIDCentrogestion.EntityName = "CentroGestion"
        Me.AdvIDCentrogestion.Location = New System.Drawing.Point(448, 72)
        Me.AdvIDCentrogestion.Name = "AdvIDCentrogestion"
        Me.AdvIDCentrogestion.PrimaryDataFields = "IDCentroGestion"
        Me.AdvIDCentrogestion.SecondaryDataFields = "IDCentroGestion"
        Me.AdvIDCentrogestion.Size = New System.Drawing.Size(104, 21)
        Me.AdvIDCentrogestion.TabIndex = 8
        '
        'lblCentroGestion
        '
        Me.lblCentroGestion.Location = New System.Drawing.Point(376, 74)
        Me.lblCentroGestion.Name = "lblCentroGestion"
        Me.lblCentroGestion.Size = New System.Drawing.Size(63, 17)
        Me.lblCentroGestion.TabIndex = 0
        Me.lblCentroGestion.Text = "C. Gestión"
        '
        'cbxUnidad
        '
        Me.cbxUnidad.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=" & Chr(34) & "true" & Chr(34) & "><Column0 ID=" & Chr(34) & "IdUdMedida" & Chr(34) & "><Caption" & _
        ">Código</Caption><DataMember>IdUdMedida</DataMember><Key>IdUdMedida</Key><Positio" & _
        "n>0</Position></Column0><Column1 ID=" & Chr(34) & "DescUdMedida" & Chr(34) & "><Caption>Descripción</Caption><DataMember>DescUdMedida</DataMember>" & _
        "<Key>DescUdMedida</Key><Position>1</Position></Column1></Columns><GroupCondition" & _
        " ID=" & Chr(34) & Chr(34) & " /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle" & _
        "</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>L" & _
        "inkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><Predef" & _
        "inedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><Group" & _
        "ByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle>" & _
        "</GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormat" & _
        "Style</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle" & _
        ">HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><P" & _
        "redefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><Ro" & _
        "wFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><S" & _
        "electedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></Select" & _
        "edFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveForm" & _
        "atStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderS" & _
        "tyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlS" & _
        "tyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standa" & _
        "rd</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableG" & _
        "roups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideS" & _
        "election><DisplayMember>DescUdMedida</DisplayMember><ValueMember>IdUdMedida</Valu" & _
        "eMember></GridEXLayoutData>"
        Me.cbxUnidad.DesignTimeLayout = GridEXLayout2
        Me.cbxUnidad.DisplayMember = "DescUdMedida"
        Me.cbxUnidad.EntityName = "UdMedida"
        Me.cbxUnidad.Location = New System.Drawing.Point(654, 72)
        Me.cbxUnidad.Name = "cbxUnidad"
        Me.cbxUnidad.PrimaryDataFields = "IDUdMedida"
        Me.cbxUnidad.SecondaryDataFields = "IDUdMedida"
        Me.cbxUnidad.SelectedIndex = -1
        Me.cbxUnidad.SelectedItem = Nothing
        Me.cbxUnidad.Size = New System.Drawing.Size(90, 21)
        Me.cbxUnidad.TabIndex = 11
        Me.cbxUnidad.Value = Nothing
        Me.cbxUnidad.ValueMember = "IdUdMedida"
        Me.cbxUnidad.ViewName = "tbMaestroUdMedida"
        '
        'lblUnidad
        '
        Me.lblUnidad.Location = New System.Drawing.Point(563, 74)
        Me.lblUnidad.Name = "lblUnidad"
        Me.lblUnidad.Size = New System.Drawing.Size(44, 17)
        Me.lblUnidad.TabIndex = 16
        Me.lblUnidad.Text = "Unidad"
        '
        'AdvArticuloHasta
        '
        Me.AdvArticuloHasta.EntityName = "Articulo"
        Me.AdvArticuloHasta.Location = New System.Drawing.Point(80, 48)
        Me.AdvArticuloHasta.Name = "AdvArticuloHasta"
        Me.AdvArticuloHasta.PrimaryDataFields = "IDArticulo"
        Me.AdvArticuloHasta.SecondaryDataFields = "IDArticulo"
        Me.AdvArticuloHasta.Size = New System.Drawing.Size(104, 21)
        Me.AdvArticuloHasta.TabIndex = 1
        '
        'lblArticuloHasta
        '
        Me.lblArticuloHasta.Location = New System.Drawing.Point(8, 50)
        Me.lblArticuloHasta.Name = "lblArticuloHasta"
        Me.lblArticuloHasta.Size = New System.Drawing.Size(61, 17)
        Me.lblArticuloHasta.TabIndex = 18
        Me.lblArticuloHasta.Text = "Artículo <"
        '
        'AdvProveedor
        '
        Me.AdvProveedor.EntityName = "Proveedor"
        Me.AdvProveedor.Location = New System.Drawing.Point(261, 72)
        Me.AdvProveedor.Name = "AdvProveedor"
        Me.AdvProveedor.PrimaryDataFields = "IDProveedor"
        Me.AdvProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvProveedor.Size = New System.Drawing.Size(104, 21)
        Me.AdvProveedor.TabIndex = 5
        '
        'lblProveedor
        '
        Me.lblProveedor.Location = New System.Drawing.Point(192, 74)
        Me.lblProveedor.Name = "lblProveedor"
        Me.lblProveedor.Size = New System.Drawing.Size(62, 17)
        Me.lblProveedor.TabIndex = 22
        Me.lblProveedor.Text = "Proveedor"
        '
        'AdvFamilia
        '
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(261, 48)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.PrimaryDataFields = "IDFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(104, 21)
        Me.AdvFamilia.TabIndex = 4
        '
        'lblFamilia
        '
        Me.lblFamilia.Location = New System.Drawing.Point(192, 50)
        Me.lblFamilia.Name = "lblFamilia"
        Me.lblFamilia.Size = New System.Drawing.Size(45, 17)
        Me.lblFamilia.TabIndex = 24
        Me.lblFamilia.Text = "Familia"
        '
        'txtDescArticulo
        '
        Me.txtDescArticulo.Location = New System.Drawing.Point(8, 72)
        Me.txtDescArticulo.Name = "txtDescArticulo"
        Me.txtDescArticulo.Size = New System.Drawing.Size(176, 21)
        Me.txtDescArticulo.TabIndex = 2
        '
        'AdvArticuloDesde
        '
        Me.AdvArticuloDesde.EntityName = "Articulo"
        Me.AdvArticuloDesde.Location = New System.Drawing.Point(80, 24)
        Me.AdvArticuloDesde.Name = "AdvArticuloDesde"
        Me.AdvArticuloDesde.PrimaryDataFields = "IDArticulo"
        Me.AdvArticuloDesde.SecondaryDataFields = "IDArticulo"
        Me.AdvArticuloDesde.Size = New System.Drawing.Size(104, 21)
        Me.AdvArticuloDesde.TabIndex = 0
        '
        'lblArticuloDesde
        '
        Me.lblArticuloDesde.Location = New System.Drawing.Point(8, 26)
        Me.lblArticuloDesde.Name = "lblArticuloDesde"
        Me.lblArticuloDesde.Size = New System.Drawing.Size(61, 17)
        Me.lblArticuloDesde.TabIndex = 26
        Me.lblArticuloDesde.Text = "Artículo >"
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.Location = New System.Drawing.Point(654, 48)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(90, 21)
        Me.cbxFechaHasta.TabIndex = 10
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(563, 50)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(83, 17)
        Me.lblFechaHasta.TabIndex = 28
        Me.lblFechaHasta.Text = "F. Fact. Hasta"
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.Location = New System.Drawing.Point(654, 24)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(90, 21)
        Me.cbxFechaDesde.TabIndex = 9
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(563, 26)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(86, 17)
        Me.lblFechaDesde.TabIndex = 29
        Me.lblFechaDesde.Text = "F. Fact. Desde"
        '
        'AdvTipo
        '
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(261, 24)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.PrimaryDataFields = "IDTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(104, 21)
        Me.AdvTipo.TabIndex = 3
        '
        'lblTipo
        '
        Me.lblTipo.Location = New System.Drawing.Point(192, 26)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(28, 17)
        Me.lblTipo.TabIndex = 30
        Me.lblTipo.Text = "Tipo"
        '
        'AdvFacturaHasta
        '
        Me.AdvFacturaHasta.DisplayField = "NFactura"
        Me.AdvFacturaHasta.EntityName = "FacturaCompraCabecera"
        Me.AdvFacturaHasta.Location = New System.Drawing.Point(448, 48)
        Me.AdvFacturaHasta.Name = "AdvFacturaHasta"
        Me.AdvFacturaHasta.PrimaryDataFields = "IDFactura"
        Me.AdvFacturaHasta.SecondaryDataFields = "IDFactura"
        Me.AdvFacturaHasta.Size = New System.Drawing.Size(104, 21)
        Me.AdvFacturaHasta.TabIndex = 7
        '
        'lblFacturaHasta
        '
        Me.lblFacturaHasta.Location = New System.Drawing.Point(376, 50)
        Me.lblFacturaHasta.Name = "lblFacturaHasta"
        Me.lblFacturaHasta.Size = New System.Drawing.Size(69, 17)
        Me.lblFacturaHasta.TabIndex = 32
        Me.lblFacturaHasta.Text = "Factura <="
        '
        'AdvFacturaDesde
        '
        Me.AdvFacturaDesde.DisplayField = "NFactura"
        Me.AdvFacturaDesde.EntityName = "FacturaCompraCabecera"
        Me.AdvFacturaDesde.Location = New System.Drawing.Point(448, 24)
        Me.AdvFacturaDesde.Name = "AdvFacturaDesde"
        Me.AdvFacturaDesde.PrimaryDataFields = "IDFactura"
        Me.AdvFacturaDesde.SecondaryDataFields = "IDFactura"
        Me.AdvFacturaDesde.Size = New System.Drawing.Size(104, 21)
        Me.AdvFacturaDesde.TabIndex = 6
        '
        'lblFacturaDesde
        '
        Me.lblFacturaDesde.Location = New System.Drawing.Point(376, 26)
        Me.lblFacturaDesde.Name = "lblFacturaDesde"
        Me.lblFacturaDesde.Size = New System.Drawing.Size(69, 17)
        Me.lblFacturaDesde.TabIndex = 34
        Me.lblFacturaDesde.Text = "Factura >="
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblTotalImporte)
        Me.Panel1.Controls.Add(Me.FwiTotalImporte)
        Me.Panel1.Controls.Add(Me.lblTotalCantidad)
        Me.Panel1.Controls.Add(Me.FwiTotalCantidad)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 267)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(752, 32)
        Me.Panel1.TabIndex = 39
        '
        'lblTotalImporte
        '
        Me.lblTotalImporte.Location = New System.Drawing.Point(544, 8)
        Me.lblTotalImporte.Name = "lblTotalImporte"
        Me.lblTotalImporte.Size = New System.Drawing.Size(82, 17)
        Me.lblTotalImporte.TabIndex = 24
        Me.lblTotalImporte.Text = "Total Importe"
        '
        'FwiTotalImporte
        '
        Me.FwiTotalImporte.Enabled = False
        Me.FwiTotalImporte.Location = New System.Drawing.Point(632, 6)
        Me.FwiTotalImporte.Name = "FwiTotalImporte"
        Me.FwiTotalImporte.Size = New System.Drawing.Size(113, 21)
        Me.FwiTotalImporte.TabIndex = 23
        '
        'lblTotalCantidad
        '
        Me.lblTotalCantidad.Location = New System.Drawing.Point(320, 8)
        Me.lblTotalCantidad.Name = "lblTotalCantidad"
        Me.lblTotalCantidad.Size = New System.Drawing.Size(87, 17)
        Me.lblTotalCantidad.TabIndex = 25
        Me.lblTotalCantidad.Text = "Total Cantidad"
        '
        'FwiTotalCantidad
        '
        Me.FwiTotalCantidad.Enabled = False
        Me.FwiTotalCantidad.Location = New System.Drawing.Point(416, 6)
        Me.FwiTotalCantidad.Name = "FwiTotalCantidad"
        Me.FwiTotalCantidad.Size = New System.Drawing.Size(113, 21)
        Me.FwiTotalCantidad.TabIndex = 22
        '
        'EFCUnidad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(760, 485)
        Me.EntityName = "FacturaCompraLinea"
        Me.Name = "EFCUnidad"
        Me.ViewName = "vfrmEstadisticaFCUnidad"
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)

    End Sub

End Class
