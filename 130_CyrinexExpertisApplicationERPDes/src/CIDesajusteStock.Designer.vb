Partial Class CIDesajusteStock
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    Friend WithEvents lblfwiTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiFUltimoInventario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiFUltimoInventario2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiInventariados As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiStockMayorQue As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiStockMenorQue As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents StockDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents StockHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Icons As System.Windows.Forms.ImageList
    Friend WithEvents advAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cboInventariados As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents optLotes As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents optSeries As Cyrinex.Expertis.Engine.UI.RadioButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CIDesajusteStock))
        Me.FechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFUltimoInventario = New Cyrinex.Expertis.Engine.UI.Label
        Me.advAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.advArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFUltimoInventario2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboInventariados = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiInventariados = New Cyrinex.Expertis.Engine.UI.Label
        Me.StockDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiStockMayorQue = New Cyrinex.Expertis.Engine.UI.Label
        Me.StockHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiStockMenorQue = New Cyrinex.Expertis.Engine.UI.Label
        Me.Icons = New System.Windows.Forms.ImageList(Me.components)
        Me.optLotes = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.optSeries = New Cyrinex.Expertis.Engine.UI.RadioButton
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
        Me.FilterPanel.Controls.Add(Me.optSeries)
        Me.FilterPanel.Controls.Add(Me.optLotes)
        Me.FilterPanel.Controls.Add(Me.lblfwiFUltimoInventario)
        Me.FilterPanel.Controls.Add(Me.lblfwiAlmacen)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticulo)
        Me.FilterPanel.Controls.Add(Me.lblfwiFUltimoInventario2)
        Me.FilterPanel.Controls.Add(Me.lblfwiInventariados)
        Me.FilterPanel.Controls.Add(Me.lblfwiStockMayorQue)
        Me.FilterPanel.Controls.Add(Me.lblfwiStockMenorQue)
        Me.FilterPanel.Controls.Add(Me.FechaDesde)
        Me.FilterPanel.Controls.Add(Me.advAlmacen)
        Me.FilterPanel.Controls.Add(Me.advArticulo)
        Me.FilterPanel.Controls.Add(Me.FechaHasta)
        Me.FilterPanel.Controls.Add(Me.cboInventariados)
        Me.FilterPanel.Controls.Add(Me.StockDesde)
        Me.FilterPanel.Controls.Add(Me.StockHasta)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 329)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(688, 96)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDArticulo""><Caption>Artículo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>0</Position><Width>79</Width></Column0>" & _
            "<Column1 ID=""DescArticulo""><Caption>Descripción</Caption><DataMember>DescArticulo</DataMember><Key>DescArticulo</Key><Position>1</Position><Width>117</Width></Column1>" & _
            "<Column2 ID=""IDAlmacen""><Caption>Almacén</Caption><DataMember>IDAlmacen</DataMember><Key>IDAlmacen</Key><Position>2</Position><Width>69</Width></Column2>" & _
            "<Column3 ID=""DescAlmacen""><Caption>Descripción</Caption><DataMember>DescAlmacen</DataMember><Key>DescAlmacen</Key><Position>3</Position><Width>120</Width></Column3>" & _
            "<Column4 ID=""StockFisico""><Caption>Stock Físico</Caption><DataMember>StockFisico</DataMember><Key>StockFisico</Key><Position>4</Position><TextAlignment>Far</TextAlignment><Width>101</Width></Column4>" & _
            "<Column5 ID=""StockAlmacen""><Caption>Stock (Almacén)</Caption><DataMember>StockAlmacen</DataMember><Key>StockAlmacen</Key><Position>5</Position></Column5>" & _
            "<Column6 ID=""Inventariado""><AllowSize>False</AllowSize><Caption>Inv.</Caption><ColumnType>CheckBox</ColumnType><DataMember>Inventariado</DataMember><EditType>NoEdit</EditType><Key>Inventariado</Key><Position>6</Position><Width>40</Width></Column6>" & _
            "<Column7 ID=""FechaUltimoInventario""><Caption>Ultimo Inventario</Caption><DataMember>FechaUltimoInventario</DataMember><DefaultGroupFormatString /><EditType>CalendarCombo</EditType><FormatString>dd/MM/yy</FormatString><Key>FechaUltimoInventario</Key><Position>7</Position></Column7>" & _
            "<Column8 ID=""GestionStockPorLotes""><Caption>GestionStockPorLotes</Caption><ColumnType>CheckBox</ColumnType><DataMember>GestionStockPorLotes</DataMember><EditType>CheckBox</EditType><Key>GestionStockPorLotes</Key><Position>8</Position><Visible>False</Visible></Column8>" & _
            "<Column9 ID=""NSerieObligatorio""><Caption>NSerieObligatorio</Caption><ColumnType>CheckBox</ColumnType><DataMember>NSerieObligatorio</DataMember><EditType>CheckBox</EditType><Key>NSerieObligatorio</Key><Position>9</Position><Visible>False</Visible></Column9></Columns><GroupCondition ID="""" /></RootTable>" & _
            "<FormatStyles Collection=""true""><Style0 ID=""StockFisicoNegativo""><ForeColor>Red</ForeColor><Key>StockFisicoNegativo</Key></Style0></FormatStyles></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = ""
        Me.Grid.ExternalImageList = Me.Icons
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Details
        Me.Grid.RequeryManually = True
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(688, 329)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 329)
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(688, 425)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(184, 26)
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 425)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'FechaDesde
        '
        Me.FechaDesde.Location = New System.Drawing.Point(288, 18)
        Me.FechaDesde.Name = "FechaDesde"
        Me.FechaDesde.Size = New System.Drawing.Size(88, 21)
        Me.FechaDesde.TabIndex = 11
        '
        'lblfwiFUltimoInventario
        '
        Me.lblfwiFUltimoInventario.Location = New System.Drawing.Point(192, 16)
        Me.lblfwiFUltimoInventario.Name = "lblfwiFUltimoInventario"
        Me.lblfwiFUltimoInventario.Size = New System.Drawing.Size(88, 17)
        Me.lblfwiFUltimoInventario.TabIndex = 10
        Me.lblfwiFUltimoInventario.Tag = "IdRec=5254;"
        Me.lblfwiFUltimoInventario.Text = "F. Ult. Inv. >="
        '
        'advAlmacen
        '
        Me.advAlmacen.EntityName = "Almacen"
        Me.advAlmacen.Location = New System.Drawing.Point(72, 40)
        Me.advAlmacen.Name = "advAlmacen"
        Me.advAlmacen.PrimaryDataFields = "IDAlmacen"
        Me.advAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.advAlmacen.Size = New System.Drawing.Size(112, 23)
        Me.advAlmacen.TabIndex = 3
        Me.advAlmacen.ViewName = "tbMaestroAlmacen"
        '
        'lblfwiAlmacen
        '
        Me.lblfwiAlmacen.Location = New System.Drawing.Point(10, 41)
        Me.lblfwiAlmacen.Name = "lblfwiAlmacen"
        Me.lblfwiAlmacen.Size = New System.Drawing.Size(53, 17)
        Me.lblfwiAlmacen.TabIndex = 2
        Me.lblfwiAlmacen.Tag = "IdRec=4408;"
        Me.lblfwiAlmacen.Text = "Almacén"
        '
        'advArticulo
        '
        Me.advArticulo.EntityName = "Articulo"
        Me.advArticulo.Location = New System.Drawing.Point(72, 16)
        Me.advArticulo.Name = "advArticulo"
        Me.advArticulo.PrimaryDataFields = "IDArticulo"
        Me.advArticulo.SecondaryDataFields = "IDArticulo"
        Me.advArticulo.Size = New System.Drawing.Size(112, 23)
        Me.advArticulo.TabIndex = 1
        Me.advArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblfwiArticulo
        '
        Me.lblfwiArticulo.Location = New System.Drawing.Point(10, 18)
        Me.lblfwiArticulo.Name = "lblfwiArticulo"
        Me.lblfwiArticulo.Size = New System.Drawing.Size(47, 17)
        Me.lblfwiArticulo.TabIndex = 0
        Me.lblfwiArticulo.Tag = "IdRec=4430;"
        Me.lblfwiArticulo.Text = "Artículo"
        '
        'FechaHasta
        '
        Me.FechaHasta.Location = New System.Drawing.Point(288, 40)
        Me.FechaHasta.Name = "FechaHasta"
        Me.FechaHasta.Size = New System.Drawing.Size(88, 21)
        Me.FechaHasta.TabIndex = 13
        '
        'lblfwiFUltimoInventario2
        '
        Me.lblfwiFUltimoInventario2.Location = New System.Drawing.Point(192, 40)
        Me.lblfwiFUltimoInventario2.Name = "lblfwiFUltimoInventario2"
        Me.lblfwiFUltimoInventario2.Size = New System.Drawing.Size(88, 17)
        Me.lblfwiFUltimoInventario2.TabIndex = 12
        Me.lblfwiFUltimoInventario2.Tag = "IdRec=5253;"
        Me.lblfwiFUltimoInventario2.Text = "F. Ult. Inv. <="
        '
        'cboInventariados
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrors" & _
            "FormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWith" & _
            "ErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedS" & _
            "tyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionForma" & _
            "tStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><Predefi" & _
            "nedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupBy" & _
            "BoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle><" & _
            "/GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatS" & _
            "tyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>" & _
            "HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><P" & _
            "redefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><R" & _
            "owFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle>" & _
            "<SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></Sel" & _
            "ectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveF" & _
            "ormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><Bor" & _
            "derStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><Cont" & _
            "rolStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>S" & _
            "tandard</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</Expand" & _
            "ableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight<" & _
            "/HideSelection></GridEXLayoutData>"
        Me.cboInventariados.DesignTimeLayout = GridEXLayout2
        Me.cboInventariados.Location = New System.Drawing.Point(288, 63)
        Me.cboInventariados.Name = "cboInventariados"
        Me.cboInventariados.SelectedIndex = -1
        Me.cboInventariados.SelectedItem = Nothing
        Me.cboInventariados.Size = New System.Drawing.Size(88, 21)
        Me.cboInventariados.TabIndex = 23
        Me.cboInventariados.Value = Nothing
        '
        'lblfwiInventariados
        '
        Me.lblfwiInventariados.Location = New System.Drawing.Point(192, 64)
        Me.lblfwiInventariados.Name = "lblfwiInventariados"
        Me.lblfwiInventariados.Size = New System.Drawing.Size(83, 17)
        Me.lblfwiInventariados.TabIndex = 22
        Me.lblfwiInventariados.Tag = "IdRec=5486;"
        Me.lblfwiInventariados.Text = "Inventariados"
        '
        'StockDesde
        '
        Me.StockDesde.Location = New System.Drawing.Point(504, 18)
        Me.StockDesde.Name = "StockDesde"
        Me.StockDesde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.SetToDBNull
        Me.StockDesde.Size = New System.Drawing.Size(80, 21)
        Me.StockDesde.TabIndex = 19
        '
        'lblfwiStockMayorQue
        '
        Me.lblfwiStockMayorQue.Location = New System.Drawing.Point(392, 23)
        Me.lblfwiStockMayorQue.Name = "lblfwiStockMayorQue"
        Me.lblfwiStockMayorQue.Size = New System.Drawing.Size(111, 17)
        Me.lblfwiStockMayorQue.TabIndex = 18
        Me.lblfwiStockMayorQue.Tag = "IdRec=5268;"
        Me.lblfwiStockMayorQue.Text = "Stock Almacén >="
        '
        'StockHasta
        '
        Me.StockHasta.Location = New System.Drawing.Point(504, 40)
        Me.StockHasta.Name = "StockHasta"
        Me.StockHasta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.SetToDBNull
        Me.StockHasta.Size = New System.Drawing.Size(80, 21)
        Me.StockHasta.TabIndex = 21
        '
        'lblfwiStockMenorQue
        '
        Me.lblfwiStockMenorQue.Location = New System.Drawing.Point(392, 43)
        Me.lblfwiStockMenorQue.Name = "lblfwiStockMenorQue"
        Me.lblfwiStockMenorQue.Size = New System.Drawing.Size(111, 17)
        Me.lblfwiStockMenorQue.TabIndex = 20
        Me.lblfwiStockMenorQue.Tag = "IdRec=5264;"
        Me.lblfwiStockMenorQue.Text = "Stock Almacén <="
        '
        'Icons
        '
        Me.Icons.ImageSize = New System.Drawing.Size(16, 16)
        Me.Icons.ImageStream = CType(resources.GetObject("Icons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Icons.TransparentColor = System.Drawing.Color.Transparent
        '
        'optLotes
        '
        Me.optLotes.Location = New System.Drawing.Point(608, 23)
        Me.optLotes.Name = "optLotes"
        Me.optLotes.Size = New System.Drawing.Size(56, 16)
        Me.optLotes.TabIndex = 24
        Me.optLotes.Text = "Lotes"
        '
        'optSeries
        '
        Me.optSeries.Location = New System.Drawing.Point(608, 43)
        Me.optSeries.Name = "optSeries"
        Me.optSeries.Size = New System.Drawing.Size(56, 16)
        Me.optSeries.TabIndex = 25
        Me.optSeries.Text = "Series"
        '
        'CIDesajusteStock
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = ""
        Me.KeyField = ""
        Me.Name = "CIDesajusteStock"
        Me.Text = ""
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
