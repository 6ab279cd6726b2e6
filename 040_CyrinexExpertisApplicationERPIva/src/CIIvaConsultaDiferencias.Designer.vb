Imports Cyrinex.Expertis.Engine.UI

Partial Class CIIvaConsultaDiferencias
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    Friend WithEvents fwiFechaFacturaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaFacturaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiNFacturaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiNFacturaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiNFacturaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiNFacturaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaFacturaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaFacturaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiDifFechaUltimoVto As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiDifFechaUltimoVto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiDifFechaFact As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiDifFechaFact As Cyrinex.Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim grid_Layout_Grid As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.fwiFechaFacturaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaFacturaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiNFacturaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiNFacturaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiNFacturaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiNFacturaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaFacturaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaFacturaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDifFechaUltimoVto = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiDifFechaUltimoVto = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDifFechaFact = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiDifFechaFact = New Cyrinex.Expertis.Engine.UI.Label
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(696, 377)
        '
        'Grid
        '
        grid_Layout_Grid.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDFactura""" & _
            "><Caption>IDFactura</Caption><DataMember>IDFactura</DataMember><Key>IDFactura</Ke" & _
            "y><Position>0</Position><TextAlignment>Near</TextAlignment><Visible>False</Visib" & _
            "le></Column0><Column1 ID=""NFactura""><Caption>Nº. Factura</Caption><DataMember>N" & _
            "Factura</DataMember><Key>NFactura</Key><Position>1</Position><TextAlignment>Near" & _
            "</TextAlignment><Width>80</Width></Column1><Column2 ID=""FechaFactura""><Caption>" & _
            "Fecha Factura</Caption><DataMember>FechaFactura</DataMember><Key>FechaFactura</K" & _
            "ey><Position>2</Position><TextAlignment>Near</TextAlignment><Width>93</Width></C" & _
            "olumn2><Column3 ID=""FechaParaDeclaracion""><Caption>Fecha Declaración</Caption><" & _
            "DataMember>FechaParaDeclaracion</DataMember><Key>FechaParaDeclaracion</Key><Posi" & _
            "tion>3</Position><TextAlignment>Near</TextAlignment><Width>93</Width></Column3><" & _
            "Column4 ID=""FechaUltimoVto""><Caption>Fecha Ultimo Vto.</Caption><DataMember>Fec" & _
            "haUltimoVto</DataMember><Key>FechaUltimoVto</Key><Position>4</Position><TextAlign" & _
            "ment>Near</TextAlignment><Width>93</Width></Column4><Column5 ID=""Situacion""><Cap" & _
            "tion>Situación</Caption><DataMember>Situacion</DataMember><Key>Situacion</Key><Po" & _
            "sition>5</Position><TextAlignment>Near</TextAlignment><Width>87</Width></Column5" & _
            "><Column6 ID=""DifConFechaFactura""><Caption>Dif. Días Con Fecha Factura</Caption" & _
            "><DataMember>DifConFechaFactura</DataMember><Key>DifConFechaFactura</Key><Positio" & _
            "n>6</Position><TextAlignment>Far</TextAlignment></Column6><Column7 ID=""DifConFec" & _
            "haUltimoVto""><Caption>Dif. Días Con Fecha Ultimo Vto.</Caption><DataMember>DifCo" & _
            "nFechaUltimoVto</DataMember><Key>DifConFechaUltimoVto</Key><Position>7</Position>" & _
            "<TextAlignment>Far</TextAlignment></Column7></Columns><GroupCondition ID="""" /><" & _
            "/RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = grid_Layout_Grid
        Me.Grid.EntityName = "FacturaCompraCabecera"
        Me.Grid.KeyField = "IDFactura"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(696, 377)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCtlCIIvaCompraConsultaDiferencias"
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.fwiFechaFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiNFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.fwiNFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiNFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiNFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiFechaFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiDifFechaUltimoVto)
        Me.FilterPanel.Controls.Add(Me.fwiDifFechaUltimoVto)
        Me.FilterPanel.Controls.Add(Me.lblfwiDifFechaFact)
        Me.FilterPanel.Controls.Add(Me.fwiDifFechaFact)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 377)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(696, 80)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(150, 26)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'MainPanel
        '
        Me.MainPanel.Location = New System.Drawing.Point(0, 52)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(696, 457)
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 26)
        Me.Menubar.Name = "Menubar"
        Me.Menubar.Size = New System.Drawing.Size(87, 26)
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'fwiFechaFacturaHasta
        '
        Me.fwiFechaFacturaHasta.Location = New System.Drawing.Point(284, 48)
        Me.fwiFechaFacturaHasta.Name = "fwiFechaFacturaHasta"
        Me.fwiFechaFacturaHasta.Size = New System.Drawing.Size(91, 21)
        Me.fwiFechaFacturaHasta.TabIndex = 3
        '
        'lblfwiFechaFacturaHasta
        '
        Me.lblfwiFechaFacturaHasta.Location = New System.Drawing.Point(232, 50)
        Me.lblfwiFechaFacturaHasta.Name = "lblfwiFechaFacturaHasta"
        Me.lblfwiFechaFacturaHasta.Size = New System.Drawing.Size(46, 17)
        Me.lblfwiFechaFacturaHasta.TabIndex = 0
        Me.lblfwiFechaFacturaHasta.Text = "- Hasta"
        '
        'fwiNFacturaHasta
        '
        Me.fwiNFacturaHasta.Location = New System.Drawing.Point(284, 24)
        Me.fwiNFacturaHasta.Name = "fwiNFacturaHasta"
        Me.fwiNFacturaHasta.Size = New System.Drawing.Size(91, 21)
        Me.fwiNFacturaHasta.TabIndex = 1
        '
        'lblfwiNFacturaHasta
        '
        Me.lblfwiNFacturaHasta.Location = New System.Drawing.Point(232, 26)
        Me.lblfwiNFacturaHasta.Name = "lblfwiNFacturaHasta"
        Me.lblfwiNFacturaHasta.Size = New System.Drawing.Size(46, 17)
        Me.lblfwiNFacturaHasta.TabIndex = 8
        Me.lblfwiNFacturaHasta.Text = "- Hasta"
        '
        'fwiNFacturaDesde
        '
        Me.fwiNFacturaDesde.Location = New System.Drawing.Point(136, 24)
        Me.fwiNFacturaDesde.Name = "fwiNFacturaDesde"
        Me.fwiNFacturaDesde.Size = New System.Drawing.Size(91, 21)
        Me.fwiNFacturaDesde.TabIndex = 0
        '
        'lblfwiNFacturaDesde
        '
        Me.lblfwiNFacturaDesde.Location = New System.Drawing.Point(8, 26)
        Me.lblfwiNFacturaDesde.Name = "lblfwiNFacturaDesde"
        Me.lblfwiNFacturaDesde.Size = New System.Drawing.Size(104, 17)
        Me.lblfwiNFacturaDesde.TabIndex = 10
        Me.lblfwiNFacturaDesde.Text = "Nº Factura Desde"
        '
        'fwiFechaFacturaDesde
        '
        Me.fwiFechaFacturaDesde.Location = New System.Drawing.Point(136, 48)
        Me.fwiFechaFacturaDesde.Name = "fwiFechaFacturaDesde"
        Me.fwiFechaFacturaDesde.Size = New System.Drawing.Size(91, 21)
        Me.fwiFechaFacturaDesde.TabIndex = 2
        '
        'lblfwiFechaFacturaDesde
        '
        Me.lblfwiFechaFacturaDesde.Location = New System.Drawing.Point(8, 50)
        Me.lblfwiFechaFacturaDesde.Name = "lblfwiFechaFacturaDesde"
        Me.lblfwiFechaFacturaDesde.Size = New System.Drawing.Size(123, 17)
        Me.lblfwiFechaFacturaDesde.TabIndex = 12
        Me.lblfwiFechaFacturaDesde.Text = "Fecha Factura Desde"
        '
        'fwiDifFechaUltimoVto
        '
        Me.fwiDifFechaUltimoVto.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout4.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Ca" & _
            "ption>Diferencia Vencimiento</Caption><DataMember>Text</DataMember><Key>Text</Ke" & _
            "y><Position>0</Position><Width>140</Width></Column0><Column1 ID=""Value""><Captio" & _
            "n>Value</Caption><DataMember>Value</DataMember><Key>Value</Key><Position>1</Posi" & _
            "tion><Visible>False</Visible></Column1></Columns><GroupCondition ID="""" /></RootT" & _
            "able><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</Predef" & _
            "inedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkForma" & _
            "tStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedSty" & _
            "le>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxIn" & _
            "foFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></Group" & _
            "ByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</" & _
            "PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>Header" & _
            "FormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><Predefin" & _
            "edStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormat" & _
            "Style><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><Selected" & _
            "FormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedForma" & _
            "tStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle<" & _
            "/PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Fl" & _
            "at</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><Bu" & _
            "ttonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</Visu" & _
            "alStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><G" & _
            "roupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection" & _
            "><DisplayMember>Text</DisplayMember><ValueMember>Value</ValueMember></GridEXLayo" & _
            "utData>"
        Me.fwiDifFechaUltimoVto.DesignTimeLayout = GridEXLayout4
        Me.fwiDifFechaUltimoVto.DisplayMember = "Text"
        Me.fwiDifFechaUltimoVto.Location = New System.Drawing.Point(616, 48)
        Me.fwiDifFechaUltimoVto.Name = "fwiDifFechaUltimoVto"
        Me.fwiDifFechaUltimoVto.Size = New System.Drawing.Size(60, 21)
        Me.fwiDifFechaUltimoVto.TabIndex = 5
        Me.fwiDifFechaUltimoVto.ValueMember = "Value"
        '
        'lblfwiDifFechaUltimoVto
        '
        Me.lblfwiDifFechaUltimoVto.Location = New System.Drawing.Point(384, 50)
        Me.lblfwiDifFechaUltimoVto.Name = "lblfwiDifFechaUltimoVto"
        Me.lblfwiDifFechaUltimoVto.Size = New System.Drawing.Size(226, 17)
        Me.lblfwiDifFechaUltimoVto.TabIndex = 13
        Me.lblfwiDifFechaUltimoVto.Text = "Diferencia respecto a fecha último Vto."
        '
        'fwiDifFechaFact
        '
        Me.fwiDifFechaFact.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Ca" & _
            "ption>Diferencia Factura</Caption><DataMember>Text</DataMember><Key>Text</Key><" & _
            "Position>0</Position><Width>140</Width></Column0><Column1 ID=""Value""><Caption>V" & _
            "alue</Caption><DataMember>Value</DataMember><Key>Value</Key><Position>1</Positio" & _
            "n><Visible>False</Visible></Column1></Columns><GroupCondition ID="""" /></RootTabl" & _
            "e><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</Predefine" & _
            "dStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatSt" & _
            "yle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>" & _
            "CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoF" & _
            "ormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByB" & _
            "oxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</Pred" & _
            "efinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderForm" & _
            "atStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedSt" & _
            "yle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyl" & _
            "e><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedForm" & _
            "atStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatSty" & _
            "le><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</Pre" & _
            "definedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</B" & _
            "orderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonA" & _
            "ppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyl" & _
            "e><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupBy" & _
            "BoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><Disp" & _
            "layMember>Text</DisplayMember><ValueMember>Value</ValueMember></GridEXLayoutData>"
        Me.fwiDifFechaFact.DesignTimeLayout = GridEXLayout1
        Me.fwiDifFechaFact.DisplayMember = "Text"
        Me.fwiDifFechaFact.Location = New System.Drawing.Point(616, 24)
        Me.fwiDifFechaFact.Name = "fwiDifFechaFact"
        Me.fwiDifFechaFact.Size = New System.Drawing.Size(60, 21)
        Me.fwiDifFechaFact.TabIndex = 4
        Me.fwiDifFechaFact.ValueMember = "Value"
        '
        'lblfwiDifFechaFact
        '
        Me.lblfwiDifFechaFact.Location = New System.Drawing.Point(384, 26)
        Me.lblfwiDifFechaFact.Name = "lblfwiDifFechaFact"
        Me.lblfwiDifFechaFact.Size = New System.Drawing.Size(203, 17)
        Me.lblfwiDifFechaFact.TabIndex = 14
        Me.lblfwiDifFechaFact.Text = "Diferencia respecto a fecha factura"
        '
        'CIIvaConsultaDiferencias
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "FacturaCompraCabecera"
        Me.KeyField = "IDFactura"
        Me.Name = "CIIvaConsultaDiferencias"
        Me.ViewName = "vCtlCIIvaCompraConsultaDiferencias"
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class
