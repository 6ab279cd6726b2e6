Partial Class CIRechazosProveedor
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

    Friend WithEvents CmbRecepcionado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblRecepcionado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaRecepDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaRecepDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaRecepHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaRecepHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbIncluir8D As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblIncluir8D As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvProblema As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblProblema As Cyrinex.Expertis.Engine.UI.Label

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.CmbRecepcionado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblRecepcionado = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaRecepDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaRecepDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaRecepHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaRecepHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbIncluir8D = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblIncluir8D = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvProblema = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblProblema = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CIMntoGridPanel.suspendlayout()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDDemeritoReactividad", "Demerito", "IDDemerito", "tbMaestroDemerito")})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""DescArticu" & _
            "lo""><Caption>Referencia</Caption><DataMember>DescArticulo</DataMember><EditType>" & _
            "NoEdit</EditType><Key>DescArticulo</Key><Position>0</Position><TextAlignment>Nea" & _
            "r</TextAlignment></Column0><Column1 ID=""DescProveedor""><Caption>Proveedor</Capt" & _
            "ion><DataMember>DescProveedor</DataMember><EditType>NoEdit</EditType><Key>Desc" & _
            "Proveedor</Key><Position>1</Position><TextAlignment>Near</TextAlignment></Col" & _
            "umn1><Column2 ID=""IDIncidencia""><Caption>Problema</Caption><DataMember>IDIncide" & _
            "ncia</DataMember><EditType>NoEdit</EditType><Key>IDIncidencia</Key><Position>2</P" & _
            "osition><TextAlignment>Near</TextAlignment><Width>60</Width></Column2><Column3 I" & _
            "D=""DescIncidencia""><Caption>Descripción</Caption><DataMember>DescIncidencia</Da" & _
            "taMember><EditType>NoEdit</EditType><Key>DescIncidencia</Key><Position>3</Positio" & _
            "n><TextAlignment>Near</TextAlignment><Width>147</Width></Column3><Column4 ID=""ID" & _
            "Proveedor""><Caption>Proveedor</Caption><DataMember>IDProveedor</DataMember><Edit" & _
            "Type>NoEdit</EditType><Key>IDProveedor</Key><Position>4</Position><TextAlignment>" & _
            "Near</TextAlignment><Visible>False</Visible><Width>73</Width></Column4><Column5 " & _
            "ID=""IDArticulo""><Caption>Referencia</Caption><DataMember>IDArticulo</DataMember>" & _
            "<EditType>NoEdit</EditType><Key>IDArticulo</Key><Position>5</Position><TextAlignm" & _
            "ent>Near</TextAlignment><Visible>False</Visible></Column5><Column6 ID=""Texto""><" & _
            "Caption>Texto</Caption><DataMember>Texto</DataMember><EditType>NoEdit</EditType><" & _
            "Key>Texto</Key><Position>6</Position><TextAlignment>Near</TextAlignment><Visible>" & _
            "False</Visible></Column6><Column7 ID=""FechaReal""><Caption>FechaReal</Caption><D" & _
            "ataMember>FechaReal</DataMember><EditType>NoEdit</EditType><Key>FechaReal</Key><P" & _
            "osition>7</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></" & _
            "Column7><Column8 ID=""Cerrada""><Caption>Cerrada</Caption><DataMember>Cerrada</Dat" & _
            "aMember><EditType>NoEdit</EditType><Key>Cerrada</Key><Position>8</Position><TextA" & _
            "lignment>Near</TextAlignment><Visible>False</Visible></Column8><Column9 ID=""Incl" & _
            "uirDocumentacion""><Caption>Incluir8D</Caption><ColumnType>CheckBox</ColumnType><" & _
            "DataMember>IncluirDocumentacion</DataMember><EditType>NoEdit</EditType><Key>Inclu" & _
            "irDocumentacion</Key><Position>9</Position><TextAlignment>Near</TextAlignment><Wi" & _
            "dth>47</Width></Column9><Column10 ID=""FechaEntregaDocumentacion""><Caption>F.Ent" & _
            "re.Prev.</Caption><DataMember>FechaEntregaDocumentacion</DataMember><EditType>NoE" & _
            "dit</EditType><Key>FechaEntregaDocumentacion</Key><Position>10</Position><TextAli" & _
            "gnment>Near</TextAlignment><Width>67</Width></Column10><Column11 ID=""FechaRealDo" & _
            "cumentacion""><Caption>F.Recep.</Caption><DataMember>FechaRealDocumentacion</DataM" & _
            "ember><EditType>CalendarDropDown</EditType><Key>FechaRealDocumentacion</Key><Posi" & _
            "tion>11</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column11>" & _
            "<Column12 ID=""IDDemeritoReactividad""><Caption>Demeritos</Caption><DataMember>ID" & _
            "DemeritoReactividad</DataMember><Key>IDDemeritoReactividad</Key><Position>12</Posi" & _
            "tion><TextAlignment>Far</TextAlignment><Width>60</Width></Column12></Columns><Gro" & _
            "upCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "IncidenciaProveedor"
        Me.Grid.KeyField = "IDIncidencia"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(688, 319)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VfrmCIIncidenciasProveedor"
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 319)
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblRecepcionado)
        Me.FilterPanel.Controls.Add(Me.CmbRecepcionado)
        Me.FilterPanel.Controls.Add(Me.LblFechaRecepDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaRecepDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaRecepHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaRecepHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblIncluir8D)
        Me.FilterPanel.Controls.Add(Me.CmbIncluir8D)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.LblProveedor)
        Me.FilterPanel.Controls.Add(Me.AdvProveedor)
        Me.FilterPanel.Controls.Add(Me.LblProblema)
        Me.FilterPanel.Controls.Add(Me.AdvProblema)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 319)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(688, 104)
        '
        'Toolbar
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(246, 26)
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 26)
        Me.Menubar.Name = "Menubar"
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 423)
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(688, 423)
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'CmbRecepcionado
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Cap" & _
            "tion>Descripción</Caption><DataMember>Text</DataMember><Key>Text</Key><Position>" & _
            "0</Position><Width>120</Width></Column0><Column1 ID=""Value""><Caption>Value</Cap" & _
            "tion><DataMember>Value</DataMember><Key>Value</Key><Position>1</Position><Visibl" & _
            "e>False</Visible></Column1></Columns><GroupCondition ID="""" /></RootTable><RowWi" & _
            "thErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></" & _
            "RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</Predef" & _
            "inedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFo" & _
            "rmatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Pr" & _
            "edefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatSty" & _
            "le><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></Gr" & _
            "oupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Predefine" & _
            "dStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowForma" & _
            "tStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>R" & _
            "owFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedSt" & _
            "yle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFo" & _
            "rmatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></Selected" & _
            "InactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderCo" & _
            "lor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAp" & _
            "pearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</Allo" & _
            "wEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByB" & _
            "oxVisible><HideSelection>Highlight</HideSelection><DisplayMember>Text</DisplayMemb" & _
            "er><ValueMember>Value</ValueMember></GridEXLayoutData>"
        Me.CmbRecepcionado.DesignTimeLayout = GridEXLayout2
        Me.CmbRecepcionado.DisplayMember = "Text"
        Me.CmbRecepcionado.Location = New System.Drawing.Point(552, 72)
        Me.CmbRecepcionado.Name = "CmbRecepcionado"
        Me.CmbRecepcionado.SelectedIndex = -1
        Me.CmbRecepcionado.SelectedItem = Nothing
        Me.CmbRecepcionado.Size = New System.Drawing.Size(87, 21)
        Me.CmbRecepcionado.TabIndex = 8
        Me.CmbRecepcionado.Value = Nothing
        Me.CmbRecepcionado.ValueMember = "Value"
        '
        'LblRecepcionado
        '
        Me.LblRecepcionado.Location = New System.Drawing.Point(464, 72)
        Me.LblRecepcionado.Name = "LblRecepcionado"
        Me.LblRecepcionado.Size = New System.Drawing.Size(82, 17)
        Me.LblRecepcionado.TabIndex = 0
        Me.LblRecepcionado.Text = "Recepcionado"
        Me.LblRecepcionado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaRecepDesde
        '
        Me.ClbFechaRecepDesde.Location = New System.Drawing.Point(352, 48)
        Me.ClbFechaRecepDesde.Name = "ClbFechaRecepDesde"
        Me.ClbFechaRecepDesde.Size = New System.Drawing.Size(88, 21)
        Me.ClbFechaRecepDesde.TabIndex = 5
        '
        'LblFechaRecepDesde
        '
        Me.LblFechaRecepDesde.Location = New System.Drawing.Point(208, 48)
        Me.LblFechaRecepDesde.Name = "LblFechaRecepDesde"
        Me.LblFechaRecepDesde.Size = New System.Drawing.Size(111, 17)
        Me.LblFechaRecepDesde.TabIndex = 5
        Me.LblFechaRecepDesde.Text = "F.Recepción Desde"
        Me.LblFechaRecepDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaRecepHasta
        '
        Me.ClbFechaRecepHasta.Location = New System.Drawing.Point(464, 48)
        Me.ClbFechaRecepHasta.Name = "ClbFechaRecepHasta"
        Me.ClbFechaRecepHasta.Size = New System.Drawing.Size(88, 21)
        Me.ClbFechaRecepHasta.TabIndex = 6
        '
        'LblFechaRecepHasta
        '
        Me.LblFechaRecepHasta.Location = New System.Drawing.Point(448, 48)
        Me.LblFechaRecepHasta.Name = "LblFechaRecepHasta"
        Me.LblFechaRecepHasta.Size = New System.Drawing.Size(9, 17)
        Me.LblFechaRecepHasta.TabIndex = 8
        Me.LblFechaRecepHasta.Text = "-"
        Me.LblFechaRecepHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.Location = New System.Drawing.Point(464, 24)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(88, 21)
        Me.ClbFechaHasta.TabIndex = 4
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(448, 24)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(9, 17)
        Me.LblFechaHasta.TabIndex = 9
        Me.LblFechaHasta.Text = "-"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.Location = New System.Drawing.Point(352, 24)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(88, 21)
        Me.ClbFechaDesde.TabIndex = 3
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(208, 24)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(131, 17)
        Me.LblFechaDesde.TabIndex = 10
        Me.LblFechaDesde.Text = "F.Entrada Prev. Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbIncluir8D
        '
        GridEXLayout3.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Cap" & _
            "tion>Descripción</Caption><DataMember>Text</DataMember><Key>Text</Key><Position>" & _
            "0</Position><Width>120</Width></Column0><Column1 ID=""Value""><Caption>Value</Cap" & _
            "tion><DataMember>Value</DataMember><Key>Value</Key><Position>1</Position><Visibl" & _
            "e>False</Visible></Column1></Columns><GroupCondition ID="""" /></RootTable><RowWi" & _
            "thErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></" & _
            "RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</Predef" & _
            "inedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFo" & _
            "rmatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Pr" & _
            "edefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatSty" & _
            "le><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></Gr" & _
            "oupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Predefine" & _
            "dStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowForma" & _
            "tStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>R" & _
            "owFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedSt" & _
            "yle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFo" & _
            "rmatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></Selected" & _
            "InactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderCo" & _
            "lor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAp" & _
            "pearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</Allo" & _
            "wEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByB" & _
            "oxVisible><HideSelection>Highlight</HideSelection><DisplayMember>Text</DisplayMemb" & _
            "er><ValueMember>Value</ValueMember></GridEXLayoutData>"
        Me.CmbIncluir8D.DesignTimeLayout = GridEXLayout3
        Me.CmbIncluir8D.DisplayMember = "Text"
        Me.CmbIncluir8D.Location = New System.Drawing.Point(352, 72)
        Me.CmbIncluir8D.Name = "CmbIncluir8D"
        Me.CmbIncluir8D.SelectedIndex = -1
        Me.CmbIncluir8D.SelectedItem = Nothing
        Me.CmbIncluir8D.Size = New System.Drawing.Size(88, 21)
        Me.CmbIncluir8D.TabIndex = 7
        Me.CmbIncluir8D.Value = Nothing
        Me.CmbIncluir8D.ValueMember = "Value"
        '
        'LblIncluir8D
        '
        Me.LblIncluir8D.Location = New System.Drawing.Point(208, 72)
        Me.LblIncluir8D.Name = "LblIncluir8D"
        Me.LblIncluir8D.Size = New System.Drawing.Size(60, 17)
        Me.LblIncluir8D.TabIndex = 11
        Me.LblIncluir8D.Text = "Incluir 8D"
        Me.LblIncluir8D.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisplayField = "IDArticulo"
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(88, 72)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(104, 21)
        Me.AdvArticulo.TabIndex = 2
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(8, 72)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(69, 17)
        Me.LblArticulo.TabIndex = 12
        Me.LblArticulo.Text = "Ref.Interna"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvProveedor
        '
        Me.AdvProveedor.DisplayField = "IDProveedor"
        Me.AdvProveedor.EntityName = "Proveedor"
        Me.AdvProveedor.Location = New System.Drawing.Point(88, 48)
        Me.AdvProveedor.Name = "AdvProveedor"
        Me.AdvProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvProveedor.Size = New System.Drawing.Size(104, 21)
        Me.AdvProveedor.TabIndex = 1
        Me.AdvProveedor.ViewName = "tbMaestroProveedor"
        '
        'LblProveedor
        '
        Me.LblProveedor.Location = New System.Drawing.Point(8, 48)
        Me.LblProveedor.Name = "LblProveedor"
        Me.LblProveedor.Size = New System.Drawing.Size(62, 17)
        Me.LblProveedor.TabIndex = 14
        Me.LblProveedor.Text = "Proveedor"
        Me.LblProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvProblema
        '
        Me.AdvProblema.DisplayField = "IDIncidencia"
        Me.AdvProblema.EntityName = "IncidenciaProveedor"
        Me.AdvProblema.Location = New System.Drawing.Point(88, 24)
        Me.AdvProblema.Name = "AdvProblema"
        Me.AdvProblema.SecondaryDataFields = "IDIncidencia"
        Me.AdvProblema.Size = New System.Drawing.Size(104, 21)
        Me.AdvProblema.TabIndex = 0
        Me.AdvProblema.ViewName = "tbIncidenciaProveedor"
        '
        'LblProblema
        '
        Me.LblProblema.Location = New System.Drawing.Point(8, 24)
        Me.LblProblema.Name = "LblProblema"
        Me.LblProblema.Size = New System.Drawing.Size(57, 17)
        Me.LblProblema.TabIndex = 16
        Me.LblProblema.Text = "Problema"
        Me.LblProblema.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CIRechazosProveedor
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "IncidenciaProveedor"
        Me.KeyField = "IDIncidencia"
        Me.Name = "CIRechazosProveedor"
        Me.ViewName = "VfrmCIIncidenciasProveedor"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CIMntoGridPanel.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)

    End Sub

End Class
