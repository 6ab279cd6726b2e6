<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIPPMClienteArticulo
    Inherits Expertis.Engine.UI.CIMnto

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
    Friend WithEvents LblCliente As Expertis.Engine.UI.Label
    Friend WithEvents LblArticulo As Expertis.Engine.UI.Label
    Friend WithEvents TxtAño As Expertis.Engine.UI.TextBox
    Friend WithEvents LblAño As Expertis.Engine.UI.Label
    Friend WithEvents LblMesHasta As Expertis.Engine.UI.Label
    Friend WithEvents AdvCliente As Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblMesDesde As Expertis.Engine.UI.Label
    Friend WithEvents AdvArticulo As Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblDescCliente As Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblDescArticulo As Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents CmbMesHasta As Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbMesDesde As Expertis.Engine.UI.ComboBox
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.TxtAño = New Expertis.Engine.UI.TextBox
        Me.LblAño = New Expertis.Engine.UI.Label
        Me.CmbMesHasta = New Expertis.Engine.UI.ComboBox
        Me.LblMesHasta = New Expertis.Engine.UI.Label
        Me.AdvCliente = New Expertis.Engine.UI.AdvSearch
        Me.ULblDescCliente = New Expertis.Engine.UI.UnderLineLabel
        Me.LblCliente = New Expertis.Engine.UI.Label
        Me.CmbMesDesde = New Expertis.Engine.UI.ComboBox
        Me.LblMesDesde = New Expertis.Engine.UI.Label
        Me.AdvArticulo = New Expertis.Engine.UI.AdvSearch
        Me.ULblDescArticulo = New Expertis.Engine.UI.UnderLineLabel
        Me.LblArticulo = New Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblAño)
        Me.FilterPanel.Controls.Add(Me.LblMesHasta)
        Me.FilterPanel.Controls.Add(Me.LblCliente)
        Me.FilterPanel.Controls.Add(Me.LblMesDesde)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.TxtAño)
        Me.FilterPanel.Controls.Add(Me.CmbMesHasta)
        Me.FilterPanel.Controls.Add(Me.ULblDescCliente)
        Me.FilterPanel.Controls.Add(Me.AdvCliente)
        Me.FilterPanel.Controls.Add(Me.CmbMesDesde)
        Me.FilterPanel.Controls.Add(Me.ULblDescArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 353)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(696, 72)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
            "<Column0 ID=""IDCliente""><Caption>Cliente</Caption><DataMember>IDCliente</DataMember><Key>IDCliente</Key><Position>0</Position><TextAlignment>Near</TextAlignment><Width>87</Width></Column0>" & _
            "<Column1 ID=""DescCliente""><Caption>Razón Social</Caption><DataMember>DescCliente</DataMember><Key>DescCliente</Key><Position>1</Position><TextAlignment>Near</TextAlignment><Width>160</Width></Column1>" & _
            "<Column2 ID=""IDArticulo""><Caption>Referencia</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>2</Position><TextAlignment>Near</TextAlignment></Column2>" & _
            "<Column3 ID=""DescArticulo""><Caption>DescArticulo</Caption><DataMember>DescArticulo</DataMember><Key>DescArticulo</Key><Position>3</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column3>" & _
            "<Column4 ID=""CantidadReclamada""><Caption>Piezas Devueltas</Caption><DataMember>CantidadReclamada</DataMember><Key>CantidadReclamada</Key><Position>4</Position><TextAlignment>Far</TextAlignment><Width>87</Width></Column4>" & _
            "<Column5 ID=""CantidadFacturada""><Caption>Piezas Facturadas</Caption><DataMember>CantidadFacturada</DataMember><Key>CantidadFacturada</Key><Position>5</Position><TextAlignment>Far</TextAlignment><Width>93</Width></Column5>" & _
            "<Column6 ID=""Diferencia""><Caption>Diferencia</Caption><DataMember>Diferencia</DataMember><Key>Diferencia</Key><Position>6</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column6>" & _
            "<Column7 ID=""ppm""><Caption>PPM</Caption><DataMember>ppm</DataMember><Key>ppm</Key><Position>7</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column7>" & _
            "</Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = ""
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(696, 353)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(696, 353)
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 26)
        Me.Menubar.Name = "Menubar"
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(696, 425)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(184, 26)
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(696, 425)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'TxtAño
        '
        Me.TxtAño.Location = New System.Drawing.Point(480, 40)
        Me.TxtAño.Name = "TxtAño"
        Me.TxtAño.Size = New System.Drawing.Size(95, 21)
        Me.TxtAño.TabIndex = 4
        '
        'LblAño
        '
        Me.LblAño.Location = New System.Drawing.Point(408, 40)
        Me.LblAño.Name = "LblAño"
        Me.LblAño.Size = New System.Drawing.Size(26, 17)
        Me.LblAño.TabIndex = 0
        Me.LblAño.Text = "Año"
        Me.LblAño.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbMesHasta
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Caption>Meses</Caption>" & _
            "<DataMember>Text</DataMember><Key>Text</Key><Position>0</Position></Column0><Column1 ID=""Value""><Caption>value</Caption>" & _
            "<DataMember>Value</DataMember><Key>Value</Key><Position>1</Position><Visible>False</Visible></Column1></Columns>" & _
            "<GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle>" & _
            "<LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle>" & _
            "<CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle>" & _
            "<GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle>" & _
            "<GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle>" & _
            "<HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle>" & _
            "<PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle>" & _
            "<RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle>" & _
            "<SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle>" & _
            "<SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle>" & _
            "<WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor>" & _
            "<ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle>" & _
            "<AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible>" & _
            "<HideSelection>Highlight</HideSelection><DisplayMember>text</DisplayMember><ValueMember>value</ValueMember></GridEXLayoutData>"
        Me.CmbMesHasta.DesignTimeLayout = GridEXLayout2
        Me.CmbMesHasta.DisplayMember = "text"
        Me.CmbMesHasta.Location = New System.Drawing.Point(592, 16)
        Me.CmbMesHasta.Name = "CmbMesHasta"
        Me.CmbMesHasta.SelectedIndex = -1
        Me.CmbMesHasta.SelectedItem = Nothing
        Me.CmbMesHasta.Size = New System.Drawing.Size(95, 21)
        Me.CmbMesHasta.TabIndex = 3
        Me.CmbMesHasta.Value = Nothing
        Me.CmbMesHasta.ValueMember = "value"
        '
        'LblMesHasta
        '
        Me.LblMesHasta.Location = New System.Drawing.Point(576, 16)
        Me.LblMesHasta.Name = "LblMesHasta"
        Me.LblMesHasta.Size = New System.Drawing.Size(9, 17)
        Me.LblMesHasta.TabIndex = 5
        Me.LblMesHasta.Text = "-"
        Me.LblMesHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCliente
        '
        Me.AdvCliente.ASSelectedFields = New Expertis.Engine.UI.ASSelectedFields(New Expertis.Engine.UI.ASSelectedField() {New Expertis.Engine.UI.ASSelectedField("DescCliente", Me.ULblDescCliente)})
        Me.AdvCliente.DisplayField = "IDCliente"
        Me.AdvCliente.EntityName = "Cliente"
        Me.AdvCliente.Location = New System.Drawing.Point(79, 40)
        Me.AdvCliente.Name = "AdvCliente"
        Me.AdvCliente.SecondaryDataFields = "IDCliente"
        Me.AdvCliente.Size = New System.Drawing.Size(105, 21)
        Me.AdvCliente.TabIndex = 1
        '
        'ULblDescCliente
        '
        Me.ULblDescCliente.Location = New System.Drawing.Point(192, 40)
        Me.ULblDescCliente.Name = "ULblDescCliente"
        Me.ULblDescCliente.Size = New System.Drawing.Size(192, 21)
        Me.ULblDescCliente.TabIndex = 7
        '
        'LblCliente
        '
        Me.LblCliente.Location = New System.Drawing.Point(8, 40)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(43, 17)
        Me.LblCliente.TabIndex = 6
        Me.LblCliente.Text = "Cliente"
        Me.LblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbMesDesde
        '
        GridEXLayout3.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Caption>Meses</Caption>" & _
            "<DataMember>Text</DataMember><Key>Text</Key><Position>0</Position></Column0><Column1 ID=""value""><Caption>Valor</Caption>" & _
            "<DataMember>value</DataMember><Key>value</Key><Position>1</Position><Visible>False</Visible></Column1></Columns>" & _
            "<GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle>" & _
            "<LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle>" & _
            "<CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle>" & _
            "<GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle>" & _
            "<GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle>" & _
            "<HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle>" & _
            "<PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle>" & _
            "<RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle>" & _
            "<SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle>" & _
            "<SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle>" & _
            "<WatermarkImage /><DefaultForeColorAlphaMode>Opaque</DefaultForeColorAlphaMode><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor>" & _
            "<ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle>" & _
            "<AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible>" & _
            "<HideSelection>Highlight</HideSelection><DisplayMember>Text</DisplayMember><ValueMember>value</ValueMember></GridEXLayoutData>"
        Me.CmbMesDesde.DesignTimeLayout = GridEXLayout3
        Me.CmbMesDesde.DisplayMember = "Text"
        Me.CmbMesDesde.Location = New System.Drawing.Point(480, 16)
        Me.CmbMesDesde.Name = "CmbMesDesde"
        Me.CmbMesDesde.SelectedIndex = -1
        Me.CmbMesDesde.SelectedItem = Nothing
        Me.CmbMesDesde.Size = New System.Drawing.Size(95, 21)
        Me.CmbMesDesde.TabIndex = 2
        Me.CmbMesDesde.Value = Nothing
        Me.CmbMesDesde.ValueMember = "value"
        '
        'LblMesDesde
        '
        Me.LblMesDesde.Location = New System.Drawing.Point(408, 16)
        Me.LblMesDesde.Name = "LblMesDesde"
        Me.LblMesDesde.Size = New System.Drawing.Size(66, 17)
        Me.LblMesDesde.TabIndex = 8
        Me.LblMesDesde.Text = "Mes Desde"
        Me.LblMesDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvArticulo
        '
        Me.AdvArticulo.ASSelectedFields = New Expertis.Engine.UI.ASSelectedFields(New Expertis.Engine.UI.ASSelectedField() {New Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.ULblDescArticulo)})
        Me.AdvArticulo.DisplayField = "IDArticulo"
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(79, 16)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(105, 21)
        Me.AdvArticulo.TabIndex = 0
        '
        'ULblDescArticulo
        '
        Me.ULblDescArticulo.Location = New System.Drawing.Point(192, 16)
        Me.ULblDescArticulo.Name = "ULblDescArticulo"
        Me.ULblDescArticulo.Size = New System.Drawing.Size(192, 21)
        Me.ULblDescArticulo.TabIndex = 10
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(8, 16)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(64, 17)
        Me.LblArticulo.TabIndex = 9
        Me.LblArticulo.Text = "Referencia"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CIPPMClienteArticulo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(704, 509)
        Me.EntityName = ""
        Me.KeyField = ""
        Me.Name = "CIPPMClienteArticulo"
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
