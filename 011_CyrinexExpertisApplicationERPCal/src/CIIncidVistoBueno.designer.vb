<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIIncidVistoBueno
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents CmbContAdmon As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblContAdmon As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvAlbaran As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOF As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblOF As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbContCalidad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblContCalidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIncidencia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblIncidencia As Cyrinex.Expertis.Engine.UI.Label

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_Layout_0 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbContAdmon_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbContCalidad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.CmbContAdmon = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblContAdmon = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvAlbaran = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOF = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblOF = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbContCalidad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblContCalidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIncidencia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblIncidencia = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.FilterPanel, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainPanelCIMntoContainer, System.Windows.Forms.Control).SuspendLayout()
        Me.MainPanel.SuspendLayout()
        CType(Me.Grid, Cyrinex.Expertis.Engine.UI.GridBase).AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Grid_Layout_0.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDIncidencia""><Caption>Nº Inc.</Caption><DataMember>IDIncidencia</DataMember><EditType>NoEdit</EditType><Key>IDIncidencia</Key><Position>0</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column0><Column1 ID=""DescIncidencia""><Caption>Descripción</Caption><DataMember>DescIncidencia</DataMember><EditType>NoEdit</EditType><Key>DescIncidencia</Key><Position>1</Position><TextAlignment>Near</TextAlignment></Column1><Column2 ID=""FechaIncidencia""><Caption>Fecha</Caption><DataMember>FechaIncidencia</DataMember><EditType>NoEdit</EditType><Key>FechaIncidencia</Key><Position>2</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column2><Column3 ID=""DescCliente""><Caption>Cliente</Caption><DataMember>DescCliente</DataMember><EditType>NoEdit</EditType><Key>DescCliente</Key><Position>3</Position><TextAlignment>Near</TextAlignment><Width>80</Width></Column3><Column4 ID=""IDArticulo""><Caption>Referencia</Caption><DataMember>IDArticulo</DataMember><EditType>NoEdit</EditType><Key>IDArticulo</Key><Position>4</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column4><Column5 ID=""IDOrden""><Caption>IDOrden</Caption><DataMember>IDOrden</DataMember><EditType>NoEdit</EditType><Key>IDOrden</Key><Position>5</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column5><Column6 ID=""IDAlbaran""><Caption>Albarán</Caption><DataMember>IDAlbaran</DataMember><EditType>NoEdit</EditType><Key>IDAlbaran</Key><Position>6</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column6><Column7 ID=""NOrden""><Caption>O.F.</Caption><DataMember>NOrden</DataMember><EditType>NoEdit</EditType><Key>NOrden</Key><Position>7</Position><TextAlignment>Near</TextAlignment><Width>60</Width></Column7><Column8 ID=""Lote""><Caption>Lote</Caption><DataMember>Lote</DataMember><EditType>NoEdit</EditType><Key>Lote</Key><Position>8</Position><TextAlignment>Near</TextAlignment><Width>53</Width></Column8><Column9 ID=""ImporteAbono""><Caption>Abono</Caption><DataMember>ImporteAbono</DataMember><EditType>NoEdit</EditType><Key>ImporteAbono</Key><Position>9</Position><TextAlignment>Near</TextAlignment><Width>60</Width></Column9><Column10 ID=""ControladoCalidad""><Caption>CC</Caption><ColumnType>CheckBox</ColumnType><DataMember>ControladoCalidad</DataMember><EditType>CheckBox</EditType><Key>ControladoCalidad</Key><Position>10</Position><TextAlignment>Near</TextAlignment><Width>23</Width></Column10><Column11 ID=""ControladoAdmon""><Caption>CA</Caption><ColumnType>CheckBox</ColumnType><DataMember>ControladoAdmon</DataMember><EditType>CheckBox</EditType><Key>ControladoAdmon</Key><Position>11</Position><TextAlignment>Near</TextAlignment><Width>23</Width></Column11></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        CType(Me.Grid, Janus.Windows.GridEX.GridEX).DesignTimeLayout = Grid_Layout_0
        Me.Grid.EntityName = "IncidenciaInterna"
        CType(Me.Grid, System.Windows.Forms.Control).Name = "Grid"
        CType(Me.Grid, System.Windows.Forms.Control).Size = New System.Drawing.Size(760, 319)
        CType(Me.Grid, Janus.Windows.GridEX.GridEX).UpdateMode = Janus.Windows.GridEX.UpdateMode.RowUpdate
        Me.Grid.ViewName = "vfrmCIIncidenciasInternas"
        CType(Me.CIMntoGridPanel, System.Windows.Forms.Control).Name = "CIMntoGridPanel"
        CType(Me.CIMntoGridPanel, System.Windows.Forms.Control).Size = New System.Drawing.Size(760, 319)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.LblContAdmon)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.CmbContAdmon)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.LblAlbaran)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.AdvAlbaran)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.LblOF)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.AdvOF)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.LblFechaDesde)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.ClbFechaDesde)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.LblLote)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.TxtLote)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.LblFechaHasta)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.ClbFechaHasta)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.LblContCalidad)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.CmbContCalidad)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.LblArticulo)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.AdvArticulo)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.LblCliente)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.AdvCliente)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.LblIncidencia)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Controls.Add(Me.AdvIncidencia)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 319)
        CType(Me.FilterPanel, System.Windows.Forms.Control).Name = "FilterPanel"
        CType(Me.FilterPanel, System.Windows.Forms.Control).Size = New System.Drawing.Size(760, 104)
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.Default
        CType(Me.Toolbar, System.Windows.Forms.Control).Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(246, 26)
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.Default
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.Default
        CType(Me.Menubar, System.Windows.Forms.Control).Name = "Menubar"
        CType(Me.MainPanelCIMntoContainer, System.Windows.Forms.Control).Name = "MainPanelCIMntoContainer"
        CType(Me.MainPanelCIMntoContainer, System.Windows.Forms.Control).Size = New System.Drawing.Size(760, 423)
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.Default
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(760, 423)
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.Default
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.Default
        CmbContAdmon_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Caption>Descripción</Caption><DataMember>Text</DataMember><Key>Text</Key><Position>0</Position><Width>120</Width></Column0><Column1 ID=""Value""><Caption>Value</Caption><DataMember>Value</DataMember><Key>Value</Key><Position>1</Position><Visible>False</Visible></Column1></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>Text</DisplayMember><ValueMember>Value</ValueMember></GridEXLayoutData>"
        Me.CmbContAdmon.DesignTimeLayout = CmbContAdmon_DesignTimeLayout
        CType(Me.CmbContAdmon, Janus.Windows.GridEX.EditControls.MultiColumnCombo).DisplayMember = "Text"
        CType(Me.CmbContAdmon, System.Windows.Forms.Control).Location = New System.Drawing.Point(648, 72)
        CType(Me.CmbContAdmon, System.Windows.Forms.Control).Name = "CmbContAdmon"
        CType(Me.CmbContAdmon, Janus.Windows.GridEX.EditControls.MultiColumnCombo).SelectedIndex = -1
        CType(Me.CmbContAdmon, Janus.Windows.GridEX.EditControls.MultiColumnCombo).SelectedItem = Nothing
        CType(Me.CmbContAdmon, System.Windows.Forms.Control).Size = New System.Drawing.Size(104, 21)
        CType(Me.CmbContAdmon, System.Windows.Forms.Control).TabIndex = 9
        Me.CmbContAdmon.Value = Nothing
        CType(Me.CmbContAdmon, Janus.Windows.GridEX.EditControls.MultiColumnCombo).ValueMember = "Value"
        CType(Me.LblContAdmon, System.Windows.Forms.Control).Location = New System.Drawing.Point(560, 72)
        CType(Me.LblContAdmon, System.Windows.Forms.Control).Name = "LblContAdmon"
        CType(Me.LblContAdmon, System.Windows.Forms.Control).Size = New System.Drawing.Size(83, 17)
        CType(Me.LblContAdmon, System.Windows.Forms.Control).TabIndex = 0
        Me.LblContAdmon.Text = "Cont. Admón."
        CType(Me.LblContAdmon, System.Windows.Forms.Label).TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AdvAlbaran.DisplayField = "NAlbaran"
        Me.AdvAlbaran.EntityName = "AlbaranVentaCabecera"
        CType(Me.AdvAlbaran, System.Windows.Forms.Control).Location = New System.Drawing.Point(648, 24)
        CType(Me.AdvAlbaran, System.Windows.Forms.Control).Name = "AdvAlbaran"
        Me.AdvAlbaran.PrimaryDataFields = "IDAlbaran"
        Me.AdvAlbaran.SecondaryDataFields = "IDAlbaran"
        CType(Me.AdvAlbaran, System.Windows.Forms.Control).Size = New System.Drawing.Size(104, 21)
        CType(Me.AdvAlbaran, System.Windows.Forms.Control).TabIndex = 7
        Me.AdvAlbaran.ViewName = "tbAlbaranVentaCabecera"
        CType(Me.LblAlbaran, System.Windows.Forms.Control).Location = New System.Drawing.Point(560, 24)
        CType(Me.LblAlbaran, System.Windows.Forms.Control).Name = "LblAlbaran"
        CType(Me.LblAlbaran, System.Windows.Forms.Control).Size = New System.Drawing.Size(48, 17)
        CType(Me.LblAlbaran, System.Windows.Forms.Control).TabIndex = 10
        Me.LblAlbaran.Text = "Albarán"
        CType(Me.LblAlbaran, System.Windows.Forms.Label).TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AdvOF.DisplayField = "NOrden"
        Me.AdvOF.EntityName = "OrdenFabricacion"
        CType(Me.AdvOF, System.Windows.Forms.Control).Location = New System.Drawing.Point(288, 48)
        CType(Me.AdvOF, System.Windows.Forms.Control).Name = "AdvOF"
        Me.AdvOF.PrimaryDataFields = "IDOrden"
        Me.AdvOF.SecondaryDataFields = "IDOrden"
        CType(Me.AdvOF, System.Windows.Forms.Control).Size = New System.Drawing.Size(104, 21)
        CType(Me.AdvOF, System.Windows.Forms.Control).TabIndex = 5
        Me.AdvOF.ViewName = "tbOrdenFabricacion"
        CType(Me.LblOF, System.Windows.Forms.Control).Location = New System.Drawing.Point(200, 48)
        CType(Me.LblOF, System.Windows.Forms.Control).Name = "LblOF"
        CType(Me.LblOF, System.Windows.Forms.Control).Size = New System.Drawing.Size(28, 17)
        CType(Me.LblOF, System.Windows.Forms.Control).TabIndex = 12
        Me.LblOF.Text = "O.F."
        CType(Me.LblOF, System.Windows.Forms.Label).TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.ClbFechaDesde, System.Windows.Forms.Control).Location = New System.Drawing.Point(288, 24)
        CType(Me.ClbFechaDesde, System.Windows.Forms.Control).Name = "ClbFechaDesde"
        CType(Me.ClbFechaDesde, System.Windows.Forms.Control).Size = New System.Drawing.Size(104, 21)
        CType(Me.ClbFechaDesde, System.Windows.Forms.Control).TabIndex = 3
        CType(Me.LblFechaDesde, System.Windows.Forms.Control).Location = New System.Drawing.Point(200, 24)
        CType(Me.LblFechaDesde, System.Windows.Forms.Control).Name = "LblFechaDesde"
        CType(Me.LblFechaDesde, System.Windows.Forms.Control).Size = New System.Drawing.Size(76, 17)
        CType(Me.LblFechaDesde, System.Windows.Forms.Control).TabIndex = 14
        Me.LblFechaDesde.Text = "Fecha Desde"
        CType(Me.LblFechaDesde, System.Windows.Forms.Label).TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.TxtLote, System.Windows.Forms.Control).Location = New System.Drawing.Point(288, 72)
        CType(Me.TxtLote, System.Windows.Forms.Control).Name = "TxtLote"
        CType(Me.TxtLote, System.Windows.Forms.Control).Size = New System.Drawing.Size(104, 21)
        CType(Me.TxtLote, System.Windows.Forms.Control).TabIndex = 6
        CType(Me.LblLote, System.Windows.Forms.Control).Location = New System.Drawing.Point(200, 72)
        CType(Me.LblLote, System.Windows.Forms.Control).Name = "LblLote"
        CType(Me.LblLote, System.Windows.Forms.Control).Size = New System.Drawing.Size(29, 17)
        CType(Me.LblLote, System.Windows.Forms.Control).TabIndex = 15
        Me.LblLote.Text = "Lote"
        CType(Me.LblLote, System.Windows.Forms.Label).TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.ClbFechaHasta, System.Windows.Forms.Control).Location = New System.Drawing.Point(408, 24)
        CType(Me.ClbFechaHasta, System.Windows.Forms.Control).Name = "ClbFechaHasta"
        CType(Me.ClbFechaHasta, System.Windows.Forms.Control).Size = New System.Drawing.Size(104, 21)
        CType(Me.ClbFechaHasta, System.Windows.Forms.Control).TabIndex = 4
        CType(Me.LblFechaHasta, System.Windows.Forms.Control).Location = New System.Drawing.Point(392, 24)
        CType(Me.LblFechaHasta, System.Windows.Forms.Control).Name = "LblFechaHasta"
        CType(Me.LblFechaHasta, System.Windows.Forms.Control).Size = New System.Drawing.Size(9, 17)
        CType(Me.LblFechaHasta, System.Windows.Forms.Control).TabIndex = 16
        Me.LblFechaHasta.Text = "-"
        CmbContCalidad_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Caption>Descripción</Caption><DataMember>Text</DataMember><Key>Text</Key><Position>0</Position><Width>120</Width></Column0><Column1 ID=""Value""><Caption>Value</Caption><DataMember>Value</DataMember><Key>Value</Key><Position>1</Position><Visible>False</Visible></Column1></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>Text</DisplayMember><ValueMember>Value</ValueMember></GridEXLayoutData>"
        Me.CmbContCalidad.DesignTimeLayout = CmbContCalidad_DesignTimeLayout
        CType(Me.CmbContCalidad, Janus.Windows.GridEX.EditControls.MultiColumnCombo).DisplayMember = "Text"
        CType(Me.CmbContCalidad, System.Windows.Forms.Control).Location = New System.Drawing.Point(648, 48)
        CType(Me.CmbContCalidad, System.Windows.Forms.Control).Name = "CmbContCalidad"
        CType(Me.CmbContCalidad, Janus.Windows.GridEX.EditControls.MultiColumnCombo).SelectedIndex = -1
        CType(Me.CmbContCalidad, Janus.Windows.GridEX.EditControls.MultiColumnCombo).SelectedItem = Nothing
        CType(Me.CmbContCalidad, System.Windows.Forms.Control).Size = New System.Drawing.Size(104, 21)
        CType(Me.CmbContCalidad, System.Windows.Forms.Control).TabIndex = 8
        Me.CmbContCalidad.Value = Nothing
        CType(Me.CmbContCalidad, Janus.Windows.GridEX.EditControls.MultiColumnCombo).ValueMember = "Value"
        CType(Me.LblContCalidad, System.Windows.Forms.Control).Location = New System.Drawing.Point(560, 48)
        CType(Me.LblContCalidad, System.Windows.Forms.Control).Name = "LblContCalidad"
        CType(Me.LblContCalidad, System.Windows.Forms.Control).Size = New System.Drawing.Size(77, 17)
        CType(Me.LblContCalidad, System.Windows.Forms.Control).TabIndex = 17
        Me.LblContCalidad.Text = "Cont.Calidad"
        CType(Me.LblContCalidad, System.Windows.Forms.Label).TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AdvArticulo.DisplayField = "IDArticulo"
        Me.AdvArticulo.EntityName = "Articulo"
        CType(Me.AdvArticulo, System.Windows.Forms.Control).Location = New System.Drawing.Point(88, 48)
        CType(Me.AdvArticulo, System.Windows.Forms.Control).Name = "AdvArticulo"
        Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        CType(Me.AdvArticulo, System.Windows.Forms.Control).Size = New System.Drawing.Size(104, 21)
        CType(Me.AdvArticulo, System.Windows.Forms.Control).TabIndex = 1
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        CType(Me.LblArticulo, System.Windows.Forms.Control).Location = New System.Drawing.Point(8, 48)
        CType(Me.LblArticulo, System.Windows.Forms.Control).Name = "LblArticulo"
        CType(Me.LblArticulo, System.Windows.Forms.Control).Size = New System.Drawing.Size(64, 17)
        CType(Me.LblArticulo, System.Windows.Forms.Control).TabIndex = 18
        Me.LblArticulo.Text = "Referencia"
        CType(Me.LblArticulo, System.Windows.Forms.Label).TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AdvCliente.DisplayField = "IDCliente"
        Me.AdvCliente.EntityName = "Cliente"
        CType(Me.AdvCliente, System.Windows.Forms.Control).Location = New System.Drawing.Point(88, 72)
        CType(Me.AdvCliente, System.Windows.Forms.Control).Name = "AdvCliente"
        Me.AdvCliente.PrimaryDataFields = "IDCliente"
        Me.AdvCliente.SecondaryDataFields = "IDCliente"
        CType(Me.AdvCliente, System.Windows.Forms.Control).Size = New System.Drawing.Size(104, 21)
        CType(Me.AdvCliente, System.Windows.Forms.Control).TabIndex = 2
        Me.AdvCliente.ViewName = "tbMaestroCliente"
        CType(Me.LblCliente, System.Windows.Forms.Control).Location = New System.Drawing.Point(8, 72)
        CType(Me.LblCliente, System.Windows.Forms.Control).Name = "LblCliente"
        CType(Me.LblCliente, System.Windows.Forms.Control).Size = New System.Drawing.Size(43, 17)
        CType(Me.LblCliente, System.Windows.Forms.Control).TabIndex = 20
        Me.LblCliente.Text = "Cliente"
        CType(Me.LblCliente, System.Windows.Forms.Label).TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AdvIncidencia.DisplayField = "IDIncidencia"
        Me.AdvIncidencia.EntityName = "IncidenciaInterna"
        CType(Me.AdvIncidencia, System.Windows.Forms.Control).Location = New System.Drawing.Point(88, 24)
        CType(Me.AdvIncidencia, System.Windows.Forms.Control).Name = "AdvIncidencia"
        Me.AdvIncidencia.PrimaryDataFields = "IDIncidencia"
        Me.AdvIncidencia.SecondaryDataFields = "IDIncidencia"
        CType(Me.AdvIncidencia, System.Windows.Forms.Control).Size = New System.Drawing.Size(104, 21)
        CType(Me.AdvIncidencia, System.Windows.Forms.Control).TabIndex = 0
        Me.AdvIncidencia.ViewName = "tbIncidenciaInterna"
        CType(Me.LblIncidencia, System.Windows.Forms.Control).Location = New System.Drawing.Point(8, 24)
        CType(Me.LblIncidencia, System.Windows.Forms.Control).Name = "LblIncidencia"
        CType(Me.LblIncidencia, System.Windows.Forms.Control).Size = New System.Drawing.Size(50, 17)
        CType(Me.LblIncidencia, System.Windows.Forms.Control).TabIndex = 22
        Me.LblIncidencia.Text = "Reclam."
        CType(Me.LblIncidencia, System.Windows.Forms.Label).TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(768, 509)
        Me.EntityName = "IncidenciaInterna"
        Me.Name = "CIIncidVistoBueno"
        Me.Text = " "
        Me.ViewName = "vfrmCIIncidenciasInternas"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CIMntoGridPanel.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainPanelCIMntoContainer, System.Windows.Forms.Control).ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)

    End Sub

End Class
