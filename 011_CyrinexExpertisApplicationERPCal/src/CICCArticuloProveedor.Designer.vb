<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CICCArticuloProveedor
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Friend WithEvents CmbCertificadoCalidad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblCertificadoCalidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbControlCalidad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblControlCalidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblProveedor As Cyrinex.Expertis.Engine.UI.Label

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.CmbCertificadoCalidad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblCertificadoCalidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbControlCalidad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblControlCalidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(720, 337)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDProvee" & _
            "dor""><Caption>Proveedor</Caption><DataMember>IDProveedor</DataMember><EditType>N" & _
            "oEdit</EditType><Key>IDProveedor</Key><Position>0</Position><TextAlignment>Near<" & _
            "/TextAlignment><Width>87</Width></Column0><Column1 ID=""DescProveedor""><Caption" & _
            ">Desc. Proveedor</Caption><DataMember>DescProveedor</DataMember><EditType>NoEdit<" & _
            "/EditType><Key>DescProveedor</Key><Position>1</Position><TextAlignment>Near</Tex" & _
            "tAlignment><Width>176</Width></Column1><Column2 ID=""IDArticulo""><Caption>Artícu" & _
            "lo</Caption><DataMember>IDArticulo</DataMember><EditType>NoEdit</EditType><Key>ID" & _
            "Articulo</Key><Position>2</Position><TextAlignment>Near</TextAlignment><Width>87" & _
            "</Width></Column2><Column3 ID=""DescArticulo""><Caption>Desc. Artículo</Caption><" & _
            "DataMember>DescArticulo</DataMember><EditType>NoEdit</EditType><Key>DescArticulo<" & _
            "/Key><Position>3</Position><TextAlignment>Near</TextAlignment><Width>176</Width><" & _
            "/Column3><Column4 ID=""ControlCalidad""><Caption>Control Calidad</Caption><Column" & _
            "Type>CheckBox</ColumnType><DataMember>ControlCalidad</DataMember><EditType>Check" & _
            "Box</EditType><Key>ControlCalidad</Key><Position>4</Position><TextAlignment>Cent" & _
            "er</TextAlignment><Width>103</Width></Column4><Column5 ID=""CertificadoCalidad""><" & _
            "Caption>Certificado Calidad</Caption><ColumnType>CheckBox</ColumnType><DataMember" & _
            ">CertificadoCalidad</DataMember><EditType>CheckBox</EditType><Key>CertificadoCali" & _
            "dad</Key><Position>5</Position><TextAlignment>Center</TextAlignment><Width>118</" & _
            "Width></Column5></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutDat" & _
            "a>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "ArticuloProveedor"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDProveedor"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(720, 337)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VfrmCICCArticuloProveedor"
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblCertificadoCalidad)
        Me.FilterPanel.Controls.Add(Me.CmbCertificadoCalidad)
        Me.FilterPanel.Controls.Add(Me.LblControlCalidad)
        Me.FilterPanel.Controls.Add(Me.CmbControlCalidad)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.LblProveedor)
        Me.FilterPanel.Controls.Add(Me.AdvProveedor)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 337)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(720, 80)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(286, 26)
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(720, 417)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(720, 417)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'CmbCertificadoCalidad
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Cap" & _
            "tion>Descripción</Caption><DataMember>Text</DataMember><Key>Text</Key><Position>" & _
            "0</Position><Width>150</Width></Column0><Column1 ID=""Value""><Caption>Value</Cap" & _
            "tion><DataMember>Value</DataMember><Key>Value</Key><Position>1</Position><Visible" & _
            ">False</Visible></Column1></Columns><GroupCondition ID="""" /></RootTable><RowWit" & _
            "hErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></R" & _
            "owWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</Predef" & _
            "inedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionF" & _
            "ormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><" & _
            "PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormat" & _
            "Style><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle>" & _
            "</GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Pred" & _
            "efinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRo" & _
            "wFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedS" & _
            "tyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><Predef" & _
            "inedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInac" & _
            "tiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></Se" & _
            "lectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBo" & _
            "rderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</But" & _
            "tonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False<" & _
            "/AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</Gro" & _
            "upByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>Text</Displa" & _
            "yMember><ValueMember>Value</ValueMember></GridEXLayoutData>"
        Me.CmbCertificadoCalidad.DesignTimeLayout = GridEXLayout2
        Me.CmbCertificadoCalidad.DisplayMember = "Text"
        Me.CmbCertificadoCalidad.Location = New System.Drawing.Point(632, 21)
        Me.CmbCertificadoCalidad.Name = "CmbCertificadoCalidad"
        Me.CmbCertificadoCalidad.SelectedIndex = -1
        Me.CmbCertificadoCalidad.SelectedItem = Nothing
        Me.CmbCertificadoCalidad.Size = New System.Drawing.Size(80, 21)
        Me.CmbCertificadoCalidad.TabIndex = 2
        Me.CmbCertificadoCalidad.Value = Nothing
        Me.CmbCertificadoCalidad.ValueMember = "Value"
        '
        'LblCertificadoCalidad
        '
        Me.LblCertificadoCalidad.Location = New System.Drawing.Point(489, 21)
        Me.LblCertificadoCalidad.Name = "LblCertificadoCalidad"
        Me.LblCertificadoCalidad.Size = New System.Drawing.Size(129, 17)
        Me.LblCertificadoCalidad.TabIndex = 0
        Me.LblCertificadoCalidad.Text = "Certificado de Calidad"
        Me.LblCertificadoCalidad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbControlCalidad
        '
        GridEXLayout3.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Cap" & _
            "tion>Descripción</Caption><DataMember>Text</DataMember><Key>Text</Key><Position>" & _
            "0</Position><Width>150</Width></Column0><Column1 ID=""Value""><Caption>Value</Cap" & _
            "tion><DataMember>Value</DataMember><Key>Value</Key><Position>1</Position><Visible" & _
            ">False</Visible></Column1></Columns><GroupCondition ID="""" /></RootTable><RowWit" & _
            "hErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></R" & _
            "owWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</Predef" & _
            "inedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionF" & _
            "ormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><" & _
            "PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormat" & _
            "Style><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle>" & _
            "</GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Pred" & _
            "efinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRo" & _
            "wFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedS" & _
            "tyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><Predef" & _
            "inedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInac" & _
            "tiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></Se" & _
            "lectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBo" & _
            "rderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</But" & _
            "tonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False<" & _
            "/AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</Gro" & _
            "upByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>Text</Displa" & _
            "yMember><ValueMember>Value</ValueMember></GridEXLayoutData>"
        Me.CmbControlCalidad.DesignTimeLayout = GridEXLayout3
        Me.CmbControlCalidad.DisplayMember = "Text"
        Me.CmbControlCalidad.Location = New System.Drawing.Point(632, 45)
        Me.CmbControlCalidad.Name = "CmbControlCalidad"
        Me.CmbControlCalidad.SelectedIndex = -1
        Me.CmbControlCalidad.SelectedItem = Nothing
        Me.CmbControlCalidad.Size = New System.Drawing.Size(80, 21)
        Me.CmbControlCalidad.TabIndex = 3
        Me.CmbControlCalidad.Value = Nothing
        Me.CmbControlCalidad.ValueMember = "Value"
        '
        'LblControlCalidad
        '
        Me.LblControlCalidad.Location = New System.Drawing.Point(489, 45)
        Me.LblControlCalidad.Name = "LblControlCalidad"
        Me.LblControlCalidad.Size = New System.Drawing.Size(109, 17)
        Me.LblControlCalidad.TabIndex = 3
        Me.LblControlCalidad.Text = "Control de Calidad"
        Me.LblControlCalidad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisplayField = "IDArticulo"
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(80, 45)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(104, 21)
        Me.AdvArticulo.TabIndex = 1
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(11, 45)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(47, 17)
        Me.LblArticulo.TabIndex = 4
        Me.LblArticulo.Text = "Articulo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvProveedor
        '
        Me.AdvProveedor.DisplayField = "IDProveedor"
        Me.AdvProveedor.EntityName = "Proveedor"
        Me.AdvProveedor.Location = New System.Drawing.Point(80, 21)
        Me.AdvProveedor.Name = "AdvProveedor"
        Me.AdvProveedor.PrimaryDataFields = "IDProveedor"
        Me.AdvProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvProveedor.Size = New System.Drawing.Size(104, 21)
        Me.AdvProveedor.TabIndex = 0
        Me.AdvProveedor.ViewName = "tbMaestroProveedor"
        '
        'LblProveedor
        '
        Me.LblProveedor.Location = New System.Drawing.Point(11, 21)
        Me.LblProveedor.Name = "LblProveedor"
        Me.LblProveedor.Size = New System.Drawing.Size(62, 17)
        Me.LblProveedor.TabIndex = 6
        Me.LblProveedor.Text = "Proveedor"
        Me.LblProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CICCArticuloProveedor
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(728, 501)
        Me.EntityName = "ArticuloProveedor"
        Me.KeyField = "IDProveedor"
        Me.Name = "CICCArticuloProveedor"
        Me.ViewName = "VfrmCICCArticuloProveedor"
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)

    End Sub

End Class
