Option Strict On
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIFichFacturasCompra
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents LblFacturaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblFacturaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvFacturaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvFacturaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ClbFechaFactDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ClbFechaFactHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents LblPais As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvPais As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblFactRectif As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvFactRectif As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblClaveOperacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents CmbClaveOperacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents LblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CmbClaveOperacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.LblFacturaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFacturaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFacturaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvFacturaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaFactDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaFactHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvPais = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFactRectif = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFactRectif = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblClaveOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbClaveOperacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.AdvProveedor)
        Me.FilterPanel.Controls.Add(Me.LblProveedor)
        Me.FilterPanel.Controls.Add(Me.CmbClaveOperacion)
        Me.FilterPanel.Controls.Add(Me.LblClaveOperacion)
        Me.FilterPanel.Controls.Add(Me.AdvFactRectif)
        Me.FilterPanel.Controls.Add(Me.LblFactRectif)
        Me.FilterPanel.Controls.Add(Me.AdvPais)
        Me.FilterPanel.Controls.Add(Me.LblPais)
        Me.FilterPanel.Controls.Add(Me.ClbFechaFactHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaFactDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.AdvFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.LblFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFacturaDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 314)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(752, 120)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFacturaRectificada", "FacturaCompraCabecera", "IDFactura")})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Grid_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDFactura""><Caption>IDFactura</Caption><DataMember>IDFactura</DataMember><EditType>NoEdit</EditType><Key>IDFactura</Key><Position>0</Position><Visible>False</Visible></Column0>" & _
    "<Column1 ID=""NFactura""><Caption>Factura</Caption><DataMember>NFactura</DataMember><EditType>NoEdit</EditType><Key>NFactura</Key><Position>1</Position><Width>95</Width></Column1>" & _
    "<Column2 ID=""FechaFactura""><Caption>Fecha Factura</Caption><DataMember>FechaFactura</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>NoEdit</EditType><Key>FechaFactura</Key><Position>2</Position><Width>90</Width></Column2>" & _
    "<Column3 ID=""IDProveedor""><Caption>Proveedor</Caption><DataMember>IDProveedor</DataMember><EditType>NoEdit</EditType><Key>IDProveedor</Key><Position>3</Position><Width>80</Width></Column3>" & _
    "<Column4 ID=""CifProveedor""><Caption>Cif Proveedor</Caption><DataMember>CifProveedor</DataMember><Key>CifProveedor</Key><Position>4</Position><Width>115</Width></Column4>" & _
    "<Column5 ID=""RazonSocial""><Caption>Razon Social Proveedor</Caption><DataMember>RazonSocial</DataMember><Key>RazonSocial</Key><Position>5</Position><Width>220</Width></Column5>" & _
    "<Column6 ID=""IDPais""><Caption>Pais</Caption><DataMember>IDPais</DataMember><EditType>NoEdit</EditType><Key>IDPais</Key><Position>6</Position><Visible>False</Visible></Column6>" & _
    "<Column7 ID=""DescPais""><Caption>País</Caption><DataMember>DescPais</DataMember><Key>DescPais</Key><Position>7</Position><Width>80</Width></Column7>" & _
    "<Column8 ID=""ClaveOperacion""><Caption>Clave Operación</Caption><DataMember>ClaveOperacion</DataMember><DefaultGroupInterval>Text</DefaultGroupInterval><EditType>MultiColumnCombo</EditType><Key>ClaveOperacion</Key><Position>8</Position><CompareTarget>Text</CompareTarget><Width>120</Width><DropDownIndex>0</DropDownIndex></Column8>" & _
    "<Column9 ID=""IDFacturaRectificada""><Caption>Factura Rectificada</Caption><DataMember>IDFacturaRectificada</DataMember><Key>IDFacturaRectificada</Key><Position>9</Position><Width>130</Width></Column9>" & _
    "<Column10 ID=""TipoOperIntra""><Caption>Tipo Oper. Intra.</Caption><DataMember>TipoOperIntra</DataMember><DefaultGroupInterval>Text</DefaultGroupInterval><EditType>MultiColumnCombo</EditType><Key>TipoOperIntra</Key><Position>10</Position><CompareTarget>Text</CompareTarget><DropDownIndex>1</DropDownIndex></Column10></Columns><GroupCondition ID="""" /></RootTable>" & _
    "<DropDowns Collection=""true""><DropDown0><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Caption>Clave Operación</Caption><DataMember>Text</DataMember><Key>Text</Key><Position>0</Position></Column0><Column1 ID=""Value""><Caption>Value</Caption><DataMember>Value</DataMember><Key>Value</Key><Position>1</Position><Visible>False</Visible></Column1></Columns><GroupCondition ID="""" /></RootTable>" & _
    "<RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle>" & _
    "<GroupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle>" & _
    "<HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle>" & _
    "<SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle>" & _
    "<WatermarkImage /><Font>Verdana, 8.25pt</Font><ControlStyle /><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><Key>DrpClaveOperacion</Key><DisplayMember>Text</DisplayMember><ValueMember>Value</ValueMember></DropDown0>" & _
    "<DropDown1><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Caption>Tipo Oper. Intra.</Caption><DataMember>Text</DataMember><Key>Text</Key><Position>0</Position></Column0><Column1 ID=""Value""><Caption>Value</Caption><DataMember>Value</DataMember><Key>Value</Key><Position>1</Position><Visible>False</Visible></Column1></Columns><GroupCondition ID="""" /></RootTable>" & _
    "<RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle>" & _
    "<GroupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle>" & _
    "<HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle>" & _
    "<SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle>" & _
    "<WatermarkImage /><Font>Verdana, 8.25pt</Font><ControlStyle /><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><Key>DrpTipoOperIntra</Key><DisplayMember>Text</DisplayMember><ValueMember>Value</ValueMember></DropDown1></DropDowns></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDFactura"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(752, 314)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(752, 314)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(286, 26)
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(752, 434)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(752, 434)
        '
        'LblFacturaDesde
        '
        Me.LblFacturaDesde.Location = New System.Drawing.Point(8, 24)
        Me.LblFacturaDesde.Name = "LblFacturaDesde"
        Me.LblFacturaDesde.Size = New System.Drawing.Size(86, 17)
        Me.LblFacturaDesde.TabIndex = 0
        Me.LblFacturaDesde.Text = "Factura Desde"
        Me.LblFacturaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFacturaHasta
        '
        Me.LblFacturaHasta.Location = New System.Drawing.Point(256, 24)
        Me.LblFacturaHasta.Name = "LblFacturaHasta"
        Me.LblFacturaHasta.Size = New System.Drawing.Size(83, 17)
        Me.LblFacturaHasta.TabIndex = 1
        Me.LblFacturaHasta.Text = "Factura Hasta"
        Me.LblFacturaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvFacturaDesde
        '
        Me.AdvFacturaDesde.DisplayField = "NFactura"
        Me.AdvFacturaDesde.EntityName = "FacturaCompraCabecera"
        Me.AdvFacturaDesde.Location = New System.Drawing.Point(104, 24)
        Me.AdvFacturaDesde.Name = "AdvFacturaDesde"
        Me.AdvFacturaDesde.SecondaryDataFields = "IDFactura"
        Me.AdvFacturaDesde.Size = New System.Drawing.Size(120, 23)
        Me.AdvFacturaDesde.TabIndex = 0
        '
        'AdvFacturaHasta
        '
        Me.AdvFacturaHasta.DisplayField = "NFactura"
        Me.AdvFacturaHasta.EntityName = "FacturaCompraCabecera"
        Me.AdvFacturaHasta.Location = New System.Drawing.Point(352, 24)
        Me.AdvFacturaHasta.Name = "AdvFacturaHasta"
        Me.AdvFacturaHasta.SecondaryDataFields = "IDFactura"
        Me.AdvFacturaHasta.Size = New System.Drawing.Size(120, 23)
        Me.AdvFacturaHasta.TabIndex = 1
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(8, 56)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(76, 17)
        Me.LblFechaDesde.TabIndex = 4
        Me.LblFechaDesde.Text = "Fecha Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaFactDesde
        '
        Me.ClbFechaFactDesde.Location = New System.Drawing.Point(104, 56)
        Me.ClbFechaFactDesde.Name = "ClbFechaFactDesde"
        Me.ClbFechaFactDesde.Size = New System.Drawing.Size(120, 21)
        Me.ClbFechaFactDesde.TabIndex = 2
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(256, 56)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(74, 17)
        Me.LblFechaHasta.TabIndex = 6
        Me.LblFechaHasta.Text = "Fecha Hasta"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaFactHasta
        '
        Me.ClbFechaFactHasta.Location = New System.Drawing.Point(352, 56)
        Me.ClbFechaFactHasta.Name = "ClbFechaFactHasta"
        Me.ClbFechaFactHasta.Size = New System.Drawing.Size(120, 21)
        Me.ClbFechaFactHasta.TabIndex = 3
        '
        'LblPais
        '
        Me.LblPais.Location = New System.Drawing.Point(256, 88)
        Me.LblPais.Name = "LblPais"
        Me.LblPais.Size = New System.Drawing.Size(27, 17)
        Me.LblPais.TabIndex = 8
        Me.LblPais.Text = "País"
        Me.LblPais.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvPais
        '
        Me.AdvPais.EntityName = "Pais"
        Me.AdvPais.Location = New System.Drawing.Point(352, 88)
        Me.AdvPais.Name = "AdvPais"
        Me.AdvPais.SecondaryDataFields = "IDPais"
        Me.AdvPais.Size = New System.Drawing.Size(120, 23)
        Me.AdvPais.TabIndex = 5
        '
        'LblFactRectif
        '
        Me.LblFactRectif.Location = New System.Drawing.Point(504, 24)
        Me.LblFactRectif.Name = "LblFactRectif"
        Me.LblFactRectif.Size = New System.Drawing.Size(112, 17)
        Me.LblFactRectif.TabIndex = 10
        Me.LblFactRectif.Text = "Factura Rectificada"
        Me.LblFactRectif.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvFactRectif
        '
        Me.AdvFactRectif.DisplayField = "NFactura"
        Me.AdvFactRectif.EntityName = "FacturaCompraCabecera"
        Me.AdvFactRectif.Location = New System.Drawing.Point(624, 24)
        Me.AdvFactRectif.Name = "AdvFactRectif"
        Me.AdvFactRectif.SecondaryDataFields = "IDFactura"
        Me.AdvFactRectif.Size = New System.Drawing.Size(120, 23)
        Me.AdvFactRectif.TabIndex = 6
        '
        'LblClaveOperacion
        '
        Me.LblClaveOperacion.Location = New System.Drawing.Point(504, 56)
        Me.LblClaveOperacion.Name = "LblClaveOperacion"
        Me.LblClaveOperacion.Size = New System.Drawing.Size(97, 17)
        Me.LblClaveOperacion.TabIndex = 13
        Me.LblClaveOperacion.Text = "Clave Operación"
        Me.LblClaveOperacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbClaveOperacion
        '
        CmbClaveOperacion_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Caption>Clave Operación</Caption><DataMember>Text</DataMember><Key>Text</Key><Position>0</Position><Width>300</Width></Column0><Column1 ID=""Value""><Caption>Value</Caption><DataMember>Value</DataMember><Key>Value</Key><Position>1</Position><Visible>False</Visible></Column1></Columns><GroupCondition ID="""" /></RootTable>" & _
    "<RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle>" & _
    "<GroupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle>" & _
    "<HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle>" & _
    "<SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle>" & _
    "<WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>Text</DisplayMember><ValueMember>Value</ValueMember></GridEXLayoutData>"
        Me.CmbClaveOperacion.DesignTimeLayout = CmbClaveOperacion_DesignTimeLayout
        Me.CmbClaveOperacion.DisplayMember = "Text"
        Me.CmbClaveOperacion.Location = New System.Drawing.Point(624, 56)
        Me.CmbClaveOperacion.Name = "CmbClaveOperacion"
        Me.CmbClaveOperacion.SelectedIndex = -1
        Me.CmbClaveOperacion.SelectedItem = Nothing
        Me.CmbClaveOperacion.Size = New System.Drawing.Size(120, 21)
        Me.CmbClaveOperacion.TabIndex = 7
        Me.CmbClaveOperacion.Value = Nothing
        Me.CmbClaveOperacion.ValueMember = "Value"
        '
        'LblProveedor
        '
        Me.LblProveedor.Location = New System.Drawing.Point(8, 88)
        Me.LblProveedor.Name = "LblProveedor"
        Me.LblProveedor.Size = New System.Drawing.Size(62, 17)
        Me.LblProveedor.TabIndex = 15
        Me.LblProveedor.Text = "Proveedor"
        Me.LblProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvProveedor
        '
        Me.AdvProveedor.EntityName = "Proveedor"
        Me.AdvProveedor.Location = New System.Drawing.Point(104, 88)
        Me.AdvProveedor.Name = "AdvProveedor"
        Me.AdvProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvProveedor.Size = New System.Drawing.Size(120, 23)
        Me.AdvProveedor.TabIndex = 4
        '
        'CIFichFacturasCompra
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(760, 518)
        Me.EntityName = ""
        Me.KeyField = "IDFactura"
        Me.Name = "CIFichFacturasCompra"
        Me.Text = "CIFichFacturasCompra"
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)

    End Sub

End Class
