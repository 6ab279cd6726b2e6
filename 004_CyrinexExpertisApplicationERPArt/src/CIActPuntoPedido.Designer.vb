Partial Class CIActPuntoPedido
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

    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlOperaciones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblIDFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIdSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPuntoPedido As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPuntoPedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbOperacion As Cyrinex.Expertis.Engine.UI.ComboBox

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlOperaciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtPuntoPedido = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPuntoPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIdArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIdSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbOperacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterPanel.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.suspendlayout()
        Me.pnlOperaciones.suspendlayout()
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlBottom)
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(784, 423)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlBottom, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Nuevo Punto Pedido", Cyrinex.Expertis.Engine.UI.CheckFieldType.CheckBox, "")})
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""PuntoPedi" & _
            "do""><Caption>Punto Pedido</Caption><DataMember>PuntoPedido</DataMember><Key>Punto" & _
            "Pedido</Key><Position>0</Position><TextAlignment>Near</TextAlignment><Width>80</" & _
            "Width></Column0><Column1 ID=""IDArticulo""><Caption>Articulo</Caption><DataMember" & _
            ">IDArticulo</DataMember><Key>IDArticulo</Key><Position>1</Position><TextAlignmen" & _
            "t>Near</TextAlignment><Width>73</Width></Column1><Column2 ID=""DescArticulo""><Ca" & _
            "ption>Desc. Articulo</Caption><DataMember>DescArticulo</DataMember><Key>DescArtic" & _
            "ulo</Key><Position>2</Position><TextAlignment>Near</TextAlignment><Width>133</Wi" & _
            "dth></Column2><Column3 ID=""IDTipo""><Caption>Tipo</Caption><DataMember>IDTipo</Da" & _
            "taMember><Key>IDTipo</Key><Position>3</Position><TextAlignment>Near</TextAlignmen" & _
            "t><Width>33</Width></Column3><Column4 ID=""IDFamilia""><Caption>Familia</Caption><" & _
            "DataMember>IDFamilia</DataMember><Key>IDFamilia</Key><Position>4</Position><TextA" & _
            "lignment>Near</TextAlignment><Width>46</Width></Column4><Column5 ID=""IDSubfamili" & _
            "a""><Caption>Subfamilia</Caption><DataMember>IDSubfamilia</DataMember><Key>IDSubfa" & _
            "milia</Key><Position>5</Position><TextAlignment>Near</TextAlignment><Width>53</Wi" & _
            "dth></Column5><Column6 ID=""Compra""><Caption>Compra</Caption><ColumnType>CheckBo" & _
            "x</ColumnType><DataMember>Compra</DataMember><Key>Compra</Key><Position>6</Posit" & _
            "ion><TextAlignment>Center</TextAlignment><Width>67</Width></Column6><Column7 ID=" & _
            """IdPrograma""><Caption>IdPrograma</Caption><DataMember>IdPrograma</DataMember><Ke" & _
            "y>IdPrograma</Key><Position>7</Position><TextAlignment>Near</TextAlignment><Visib" & _
            "le>False</Visible></Column7><Column8 ID=""IdUsuario""><Caption>IdUsuario</Caption>" & _
            "<DataMember>IdUsuario</DataMember><Key>IdUsuario</Key><Position>8</Position><Tex" & _
            "tAlignment>Near</TextAlignment><Visible>False</Visible></Column8><Column9 ID=""Fa" & _
            "brica""><Caption>Fabrica</Caption><ColumnType>CheckBox</ColumnType><DataMember>fa" & _
            "brica</DataMember><Key>Fabrica</Key><Position>9</Position><TextAlignment>Center<" & _
            "/TextAlignment><Width>67</Width></Column9><Column10 ID=""IDAlmacen""><Caption>Alm" & _
            "acen</Caption><DataMember>IDAlmacen</DataMember><Key>IDAlmacen</Key><Position>10<" & _
            "/Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column10><Column" & _
            "11 ID=""MarcaAuto""><Caption>MarcaAuto</Caption><DataMember>MarcaAuto</DataMember>" & _
            "<Key>MarcaAuto</Key><Position>11</Position><TextAlignment>Near</TextAlignment><Vi" & _
            "sible>False</Visible></Column11><Column12 ID=""ID""><Caption>ID</Caption><DataMem" & _
            "ber>ID</DataMember><Key>ID</Key><Position>12</Position><Visible>False</Visible><" & _
            "/Column12></Columns><GroupCondition ID="""" /><SortKeys Collection=""true""><SortK" & _
            "ey0 ID=""SortKey0""><ColIndex>2</ColIndex></SortKey0></SortKeys></RootTable></GridE" & _
            "XLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "Articuloalmacen"
        Me.Grid.KeyField = "ID"
        Me.Grid.Name = "Grid"
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(784, 335)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vFrmCIActualizarPuntoPedido"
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
        Me.FilterPanel.Size = New System.Drawing.Size(432, 88)
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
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
        Me.MainPanel.Size = New System.Drawing.Size(784, 423)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(784, 423)
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.FilterPanel)
        Me.pnlBottom.Controls.Add(Me.pnlOperaciones)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 335)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(784, 88)
        Me.pnlBottom.TabIndex = 1
        Me.pnlBottom.Controls.SetChildIndex(Me.pnlOperaciones, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.FilterPanel, 0)
        '
        'pnlOperaciones
        '
        Me.pnlOperaciones.Controls.Add(Me.cbOperacion)
        Me.pnlOperaciones.Controls.Add(Me.txtPuntoPedido)
        Me.pnlOperaciones.Controls.Add(Me.lblPuntoPedido)
        Me.pnlOperaciones.Controls.Add(Me.lblOperacion)
        Me.pnlOperaciones.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlOperaciones.Location = New System.Drawing.Point(432, 0)
        Me.pnlOperaciones.Name = "pnlOperaciones"
        Me.pnlOperaciones.Size = New System.Drawing.Size(352, 88)
        Me.pnlOperaciones.TabIndex = 2
        '
        'txtPuntoPedido
        '
        Me.txtPuntoPedido.Location = New System.Drawing.Point(120, 48)
        Me.txtPuntoPedido.Name = "txtPuntoPedido"
        Me.txtPuntoPedido.Size = New System.Drawing.Size(100, 21)
        Me.txtPuntoPedido.TabIndex = 19
        '
        'lblPuntoPedido
        '
        Me.lblPuntoPedido.Location = New System.Drawing.Point(32, 48)
        Me.lblPuntoPedido.Name = "lblPuntoPedido"
        Me.lblPuntoPedido.Size = New System.Drawing.Size(78, 17)
        Me.lblPuntoPedido.TabIndex = 18
        Me.lblPuntoPedido.Text = "Punto Pedido"
        '
        'lblOperacion
        '
        Me.lblOperacion.Location = New System.Drawing.Point(32, 24)
        Me.lblOperacion.Name = "lblOperacion"
        Me.lblOperacion.Size = New System.Drawing.Size(62, 17)
        Me.lblOperacion.TabIndex = 17
        Me.lblOperacion.Text = "Operacion"
        '
        'lblIDFamilia
        '
        Me.lblIDFamilia.Location = New System.Drawing.Point(224, 24)
        Me.lblIDFamilia.Name = "lblIDFamilia"
        Me.lblIDFamilia.Size = New System.Drawing.Size(45, 17)
        Me.lblIDFamilia.TabIndex = 14
        Me.lblIDFamilia.Text = "Familia"
        '
        'lblIDSubFamilia
        '
        Me.lblIDSubFamilia.Location = New System.Drawing.Point(224, 48)
        Me.lblIDSubFamilia.Name = "lblIDSubFamilia"
        Me.lblIDSubFamilia.Size = New System.Drawing.Size(67, 17)
        Me.lblIDSubFamilia.TabIndex = 13
        Me.lblIDSubFamilia.Text = "SubFamilia"
        '
        'lblIdArticulo
        '
        Me.lblIdArticulo.Location = New System.Drawing.Point(24, 24)
        Me.lblIdArticulo.Name = "lblIdArticulo"
        Me.lblIdArticulo.Size = New System.Drawing.Size(47, 17)
        Me.lblIdArticulo.TabIndex = 7
        Me.lblIdArticulo.Text = "Artículo"
        '
        'advIdArticulo
        '
        Me.advIdArticulo.DisplayField = "IDArticulo"
        Me.advIdArticulo.EntityName = "Articulo"
        Me.advIdArticulo.Location = New System.Drawing.Point(80, 24)
        Me.advIdArticulo.Name = "advIdArticulo"
        Me.advIdArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIdArticulo.Size = New System.Drawing.Size(100, 21)
        Me.advIdArticulo.TabIndex = 8
        Me.advIdArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblIdTipo
        '
        Me.lblIdTipo.Location = New System.Drawing.Point(24, 48)
        Me.lblIdTipo.Name = "lblIdTipo"
        Me.lblIdTipo.Size = New System.Drawing.Size(28, 17)
        Me.lblIdTipo.TabIndex = 11
        Me.lblIdTipo.Tag = "IdRec=4456;"
        Me.lblIdTipo.Text = "Tipo"
        '
        'advIdTipo
        '
        Me.advIdTipo.DisplayField = "IDTipo"
        Me.advIdTipo.EntityName = "TipoArticulo"
        Me.advIdTipo.Location = New System.Drawing.Point(80, 48)
        Me.advIdTipo.Name = "advIdTipo"
        Me.advIdTipo.SecondaryDataFields = "IDTipo"
        Me.advIdTipo.Size = New System.Drawing.Size(100, 21)
        Me.advIdTipo.TabIndex = 9
        Me.advIdTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'advIdSubFamilia
        '
        Me.advIdSubFamilia.DisplayField = "IDSubfamilia"
        Me.advIdSubFamilia.EntityName = "Subfamilia"
        Me.advIdSubFamilia.Location = New System.Drawing.Point(296, 48)
        Me.advIdSubFamilia.Name = "advIdSubFamilia"
        Me.advIdSubFamilia.SecondaryDataFields = "IDSubfamilia"
        Me.advIdSubFamilia.Size = New System.Drawing.Size(100, 21)
        Me.advIdSubFamilia.TabIndex = 12
        Me.advIdSubFamilia.ViewName = "tbMaestroSubfamilia"
        '
        'advIDFamilia
        '
        Me.advIDFamilia.DisplayField = "IDFamilia"
        Me.advIDFamilia.EntityName = "Familia"
        Me.advIDFamilia.Location = New System.Drawing.Point(296, 24)
        Me.advIDFamilia.Name = "advIDFamilia"
        Me.advIDFamilia.SecondaryDataFields = "IDFamilia"
        Me.advIDFamilia.Size = New System.Drawing.Size(100, 21)
        Me.advIDFamilia.TabIndex = 10
        Me.advIDFamilia.ViewName = "tbMaestroFamilia"
        '
        'cbOperacion
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsF" & _
            "ormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithE" & _
            "rrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedSty" & _
            "le></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatS" & _
            "tyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Predef" & _
            "inedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle>" & _
            "<GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></Grou" & _
            "pRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Predefined" & _
            "Style></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowForm" & _
            "atStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle" & _
            ">RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><Predefine" & _
            "dStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInacti" & _
            "veFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></Sel" & _
            "ectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatB" & _
            "orderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</B" & _
            "uttonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>Fals" & _
            "e</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><ExpandableGroups>False</Ex" & _
            "pandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlig" & _
            "ht</HideSelection></GridEXLayoutData>"
        Me.cbOperacion.DesignTimeLayout = GridEXLayout2
        Me.cbOperacion.Location = New System.Drawing.Point(120, 24)
        Me.cbOperacion.Name = "cbOperacion"
        Me.cbOperacion.SelectedIndex = -1
        Me.cbOperacion.SelectedItem = Nothing
        Me.cbOperacion.Size = New System.Drawing.Size(200, 21)
        Me.cbOperacion.TabIndex = 20
        Me.cbOperacion.Value = Nothing
        '
        'CIActPuntoPedido
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Nuevo Punto Pedido", Cyrinex.Expertis.Engine.UI.CheckFieldType.CheckBox, "")})
        Me.ClientSize = New System.Drawing.Size(792, 509)
        Me.EntityName = "Articuloalmacen"
        Me.KeyField = "ID"
        Me.Name = "CIActPuntoPedido"
        Me.UseCheck = True
        Me.ViewName = "vFrmCIActualizarPuntoPedido"
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterPanel.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlOperaciones.ResumeLayout(False)

    End Sub

End Class
