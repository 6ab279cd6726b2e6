<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class CIActLoteMinimo
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlOperacion As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblIDFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIdSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtLoteMinimo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblLoteMinimo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbOperacion As Cyrinex.Expertis.Engine.UI.ComboBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlOperacion = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cbOperacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtLoteMinimo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblLoteMinimo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIdArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIdSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterPanel.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.SuspendLayout()
        Me.pnlOperacion.SuspendLayout()
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlBottom)
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(776, 423)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlBottom, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Nuevo Lote Minimo", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "")})
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""LoteMinimo""><Caption>Lote Minimo</Caption><DataMember>LoteMinimo</DataMember><Key>LoteMinimo</Key><Position>0</Position><TextAlignment>Near</TextAlignment><Width>73</Width></Column0><Column1 ID=""IDArticulo""><Caption>Articulo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>1</Position><TextAlignment>Near</TextAlignment><Width>73</Width></Column1><Column2 ID=""DescArticulo""><Caption>Desc. Articulo</Caption><DataMember>DescArticulo</DataMember><Key>DescArticulo</Key><Position>2</Position><TextAlignment>Near</TextAlignment><Width>133</Width></Column2><Column3 ID=""IDTipo""><Caption>Tipo</Caption><DataMember>IDTipo</DataMember><Key>IDTipo</Key><Position>3</Position><TextAlignment>Near</TextAlignment><Width>33</Width></Column3><Column4 ID=""IDFamilia""><Caption>Familia</Caption><DataMember>IDFamilia</DataMember><Key>IDFamilia</Key><Position>4</Position><TextAlignment>Near</TextAlignment><Width>46</Width></Column4><Column5 ID=""IDSubfamilia""><Caption>Subfamilia</Caption><DataMember>IDSubfamilia</DataMember><Key>IDSubfamilia</Key><Position>5</Position><TextAlignment>Near</TextAlignment><Width>53</Width></Column5><Column6 ID=""Compra""><Caption>Compra</Caption><ColumnType>CheckBox</ColumnType><DataMember>Compra</DataMember><Key>Compra</Key><Position>6</Position><TextAlignment>Center</TextAlignment><Width>67</Width></Column6><Column7 ID=""IdPrograma""><Caption>IdPrograma</Caption><DataMember>IdPrograma</DataMember><Key>IdPrograma</Key><Position>7</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column7><Column8 ID=""IdUsuario""><Caption>IdUsuario</Caption><DataMember>IdUsuario</DataMember><Key>IdUsuario</Key><Position>8</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column8><Column9 ID=""Fabrica""><Caption>Fabrica</Caption><ColumnType>CheckBox</ColumnType><DataMember>fabrica</DataMember><Key>Fabrica</Key><Position>9</Position><TextAlignment>Center</TextAlignment><Width>67</Width></Column9><Column10 ID=""IDAlmacen""><Caption>Almacen</Caption><DataMember>IDAlmacen</DataMember><Key>IDAlmacen</Key><Position>10</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column10><Column11 ID=""MarcaAuto""><Caption>MarcaAuto</Caption><DataMember>MarcaAuto</DataMember><Key>MarcaAuto</Key><Position>11</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column11></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "Articuloalmacen"
        Me.Grid.KeyField = "ID"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(776, 335)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vFrmCIActualizarLoteMnimo"
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblIDFamilia)
        Me.FilterPanel.Controls.Add(Me.lblIDSubFamilia)
        Me.FilterPanel.Controls.Add(Me.lblIdArticulo)
        Me.FilterPanel.Controls.Add(Me.advIdArticulo)
        Me.FilterPanel.Controls.Add(Me.lblIdTipo)
        Me.FilterPanel.Controls.Add(Me.advIdTipo)
        Me.FilterPanel.Controls.Add(Me.advIdSubFamilia)
        Me.FilterPanel.Controls.Add(Me.advIDFamilia)
        Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FilterPanel.Location = New System.Drawing.Point(0, 0)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(464, 88)
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(776, 423)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(256, 26)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(776, 423)
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.FilterPanel)
        Me.pnlBottom.Controls.Add(Me.pnlOperacion)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 335)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(776, 88)
        Me.pnlBottom.TabIndex = 1
        Me.pnlBottom.Controls.SetChildIndex(Me.pnlOperacion, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.FilterPanel, 0)
        '
        'pnlOperacion
        '
        Me.pnlOperacion.Controls.Add(Me.cbOperacion)
        Me.pnlOperacion.Controls.Add(Me.txtLoteMinimo)
        Me.pnlOperacion.Controls.Add(Me.lblLoteMinimo)
        Me.pnlOperacion.Controls.Add(Me.lblOperacion)
        Me.pnlOperacion.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlOperacion.Location = New System.Drawing.Point(464, 0)
        Me.pnlOperacion.Name = "pnlOperacion"
        Me.pnlOperacion.Size = New System.Drawing.Size(312, 88)
        Me.pnlOperacion.TabIndex = 2
        '
        'cbOperacion
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutData>"
        Me.cbOperacion.DesignTimeLayout = GridEXLayout2
        Me.cbOperacion.Location = New System.Drawing.Point(112, 24)
        Me.cbOperacion.Name = "cbOperacion"
        Me.cbOperacion.SelectedIndex = -1
        Me.cbOperacion.SelectedItem = Nothing
        Me.cbOperacion.Size = New System.Drawing.Size(160, 21)
        Me.cbOperacion.TabIndex = 25
        Me.cbOperacion.Value = Nothing
        '
        'txtLoteMinimo
        '
        Me.txtLoteMinimo.Location = New System.Drawing.Point(112, 48)
        Me.txtLoteMinimo.Name = "txtLoteMinimo"
        Me.txtLoteMinimo.Size = New System.Drawing.Size(100, 21)
        Me.txtLoteMinimo.TabIndex = 24
        '
        'lblLoteMinimo
        '
        Me.lblLoteMinimo.Location = New System.Drawing.Point(32, 48)
        Me.lblLoteMinimo.Name = "lblLoteMinimo"
        Me.lblLoteMinimo.Size = New System.Drawing.Size(73, 17)
        Me.lblLoteMinimo.TabIndex = 23
        Me.lblLoteMinimo.Text = "Lote Minimo"
        '
        'lblOperacion
        '
        Me.lblOperacion.Location = New System.Drawing.Point(32, 24)
        Me.lblOperacion.Name = "lblOperacion"
        Me.lblOperacion.Size = New System.Drawing.Size(62, 17)
        Me.lblOperacion.TabIndex = 22
        Me.lblOperacion.Text = "Operacion"
        '
        'lblIDFamilia
        '
        Me.lblIDFamilia.Location = New System.Drawing.Point(248, 24)
        Me.lblIDFamilia.Name = "lblIDFamilia"
        Me.lblIDFamilia.Size = New System.Drawing.Size(45, 17)
        Me.lblIDFamilia.TabIndex = 22
        Me.lblIDFamilia.Text = "Familia"
        '
        'lblIDSubFamilia
        '
        Me.lblIDSubFamilia.Location = New System.Drawing.Point(248, 48)
        Me.lblIDSubFamilia.Name = "lblIDSubFamilia"
        Me.lblIDSubFamilia.Size = New System.Drawing.Size(67, 17)
        Me.lblIDSubFamilia.TabIndex = 21
        Me.lblIDSubFamilia.Text = "SubFamilia"
        '
        'lblIdArticulo
        '
        Me.lblIdArticulo.Location = New System.Drawing.Point(32, 24)
        Me.lblIdArticulo.Name = "lblIdArticulo"
        Me.lblIdArticulo.Size = New System.Drawing.Size(47, 17)
        Me.lblIdArticulo.TabIndex = 15
        Me.lblIdArticulo.Text = "Artículo"
        '
        'advIdArticulo
        '
        Me.advIdArticulo.DisplayField = "IDArticulo"
        Me.advIdArticulo.EntityName = "Articulo"
        Me.advIdArticulo.Location = New System.Drawing.Point(88, 24)
        Me.advIdArticulo.Name = "advIdArticulo"
        Me.advIdArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIdArticulo.Size = New System.Drawing.Size(100, 21)
        Me.advIdArticulo.TabIndex = 16
        Me.advIdArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblIdTipo
        '
        Me.lblIdTipo.Location = New System.Drawing.Point(32, 48)
        Me.lblIdTipo.Name = "lblIdTipo"
        Me.lblIdTipo.Size = New System.Drawing.Size(28, 17)
        Me.lblIdTipo.TabIndex = 19
        Me.lblIdTipo.Tag = "IdRec=4456;"
        Me.lblIdTipo.Text = "Tipo"
        '
        'advIdTipo
        '
        Me.advIdTipo.DisplayField = "IDTipo"
        Me.advIdTipo.EntityName = "TipoArticulo"
        Me.advIdTipo.Location = New System.Drawing.Point(88, 48)
        Me.advIdTipo.Name = "advIdTipo"
        Me.advIdTipo.SecondaryDataFields = "IDTipo"
        Me.advIdTipo.Size = New System.Drawing.Size(100, 21)
        Me.advIdTipo.TabIndex = 17
        Me.advIdTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'advIdSubFamilia
        '
        Me.advIdSubFamilia.DisplayField = "IDSubfamilia"
        Me.advIdSubFamilia.EntityName = "Subfamilia"
        Me.advIdSubFamilia.Location = New System.Drawing.Point(320, 48)
        Me.advIdSubFamilia.Name = "advIdSubFamilia"
        Me.advIdSubFamilia.SecondaryDataFields = "IDSubfamilia"
        Me.advIdSubFamilia.Size = New System.Drawing.Size(100, 21)
        Me.advIdSubFamilia.TabIndex = 20
        Me.advIdSubFamilia.ViewName = "tbMaestroSubfamilia"
        '
        'advIDFamilia
        '
        Me.advIDFamilia.DisplayField = "IDFamilia"
        Me.advIDFamilia.EntityName = "Familia"
        Me.advIDFamilia.Location = New System.Drawing.Point(320, 24)
        Me.advIDFamilia.Name = "advIDFamilia"
        Me.advIDFamilia.SecondaryDataFields = "IDFamilia"
        Me.advIDFamilia.Size = New System.Drawing.Size(100, 21)
        Me.advIDFamilia.TabIndex = 18
        Me.advIDFamilia.ViewName = "tbMaestroFamilia"
        '
        'CIActLoteMinimo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Nuevo Lote Minimo", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "")})
        Me.ClientSize = New System.Drawing.Size(784, 509)
        Me.EntityName = "Articuloalmacen"
        Me.KeyField = "ID"
        Me.Name = "CIActLoteMinimo"
        Me.UseCheck = True
        Me.ViewName = "vFrmCIActualizarLoteMnimo"
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterPanel.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlOperacion.ResumeLayout(False)

    End Sub
End Class
