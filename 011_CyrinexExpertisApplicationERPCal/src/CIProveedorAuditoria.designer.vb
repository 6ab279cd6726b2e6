Partial Class CIProveedorAuditoria
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Descartar invalidaciones de formulario reemplazadas para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ClbFechaAuditoriaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaAuditoriaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbCerrada As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblCerrada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaAuditoriaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaAuditoriaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblProveedor As Cyrinex.Expertis.Engine.UI.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ClbFechaAuditoriaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaAuditoriaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbCerrada = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblCerrada = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaAuditoriaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaAuditoriaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblProveedor = New Cyrinex.Expertis.Engine.UI.Label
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
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDDemerito", "Demerito", "IDDemerito", "tbMAestroDemerito")})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDProveedo" & _
            "r""><Caption>Proveedor</Caption><DataMember>IDProveedor</DataMember><EditType>NoE" & _
            "dit</EditType><Key>IDProveedor</Key><Position>0</Position><TextAlignment>Near</T" & _
            "extAlignment><Width>67</Width></Column0><Column1 ID=""DescProveedor""><Caption>De" & _
            "scripción</Caption><DataMember>DescProveedor</DataMember><EditType>NoEdit</EditTy" & _
            "pe><Key>DescProveedor</Key><Position>1</Position><TextAlignment>Near</TextAlignme" & _
            "nt><Width>133</Width></Column1><Column2 ID=""FechaAuditoria""><Caption>Fecha</Cap" & _
            "tion><DataMember>FechaAuditoria</DataMember><EditType>NoEdit</EditType><Key>Fecha" & _
            "Auditoria</Key><Position>2</Position><TextAlignment>Near</TextAlignment><Width>67" & _
            "</Width></Column2><Column3 ID=""FechaProximaAuditoria""><Caption>Próxima Auditorí" & _
            "a</Caption><DataMember>FechaProximaAuditoria</DataMember><EditType>CalendarDropDo" & _
            "wn</EditType><Key>FechaProximaAuditoria</Key><Position>3</Position><TextAlignment" & _
            ">Near</TextAlignment><Width>80</Width></Column3><Column4 ID=""IDMetodo""><Caption" & _
            ">Método</Caption><DataMember>IDMetodo</DataMember><Key>IDMetodo</Key><Position>4<" & _
            "/Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column4><C" & _
            "olumn5 ID=""DescMetodo""><Caption>Método</Caption><DataMember>DescMetodo</DataMem" & _
            "ber><EditType>NoEdit</EditType><Key>DescMetodo</Key><Position>5</Position><TextA" & _
            "lignment>Near</TextAlignment><Width>133</Width></Column5><Column6 ID=""IDDemerito" & _
            """><Caption>Deméritos</Caption><DataMember>IDDemerito</DataMember><Key>IDDemerito" & _
            "</Key><Position>6</Position><TextAlignment>Far</TextAlignment><Width>60</Width></" & _
            "Column6><Column7 ID=""IDAuditor""><Caption>Auditor</Caption><DataMember>IDAuditor<" & _
            "/DataMember><Key>IDAuditor</Key><Position>7</Position><TextAlignment>Near</TextAl" & _
            "ignment><Visible>False</Visible><Width>107</Width></Column7><Column8 ID=""DescAud" & _
            "itor""><Caption>Auditor</Caption><DataMember>DescAuditor</DataMember><EditType>No" & _
            "Edit</EditType><Key>DescAuditor</Key><Position>8</Position><TextAlignment>Near</T" & _
            "extAlignment></Column8><Column9 ID=""Apto""><Caption>Apto</Caption><ColumnType>Ch" & _
            "eckBox</ColumnType><DataMember>Apto</DataMember><EditType>CheckBox</EditType><Key" & _
            ">Apto</Key><Position>9</Position><TextAlignment>Center</TextAlignment><Width>40</" & _
            "Width></Column9><Column10 ID=""Cerrada""><Caption>Cerrada</Caption><ColumnType>Che" & _
            "ckBox</ColumnType><DataMember>Cerrada</DataMember><EditType>CheckBox</EditType><K" & _
            "ey>Cerrada</Key><Position>10</Position><TextAlignment>Center</TextAlignment><Widt" & _
            "h>47</Width></Column10><Column11 ID=""IDAuditoria""><Caption>IDAuditoria</Caption" & _
            "><DataMember>IDAuditoria</DataMember><Key>IDAuditoria</Key><Position>11</Position" & _
            "><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column11></Columns>" & _
            "<GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "ProveedorAuditoria"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(688, 367)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vfrmCIProveedorAuditoria"
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 367)
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblFechaAuditoriaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaAuditoriaHasta)
        Me.FilterPanel.Controls.Add(Me.LblCerrada)
        Me.FilterPanel.Controls.Add(Me.CmbCerrada)
        Me.FilterPanel.Controls.Add(Me.LblFechaAuditoriaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaAuditoriaDesde)
        Me.FilterPanel.Controls.Add(Me.LblProveedor)
        Me.FilterPanel.Controls.Add(Me.AdvProveedor)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 367)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(688, 56)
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
        'ClbFechaAuditoriaHasta
        '
        Me.ClbFechaAuditoriaHasta.Location = New System.Drawing.Point(448, 24)
        Me.ClbFechaAuditoriaHasta.Name = "ClbFechaAuditoriaHasta"
        Me.ClbFechaAuditoriaHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaAuditoriaHasta.TabIndex = 2
        '
        'LblFechaAuditoriaHasta
        '
        Me.LblFechaAuditoriaHasta.Location = New System.Drawing.Point(432, 24)
        Me.LblFechaAuditoriaHasta.Name = "LblFechaAuditoriaHasta"
        Me.LblFechaAuditoriaHasta.Size = New System.Drawing.Size(9, 17)
        Me.LblFechaAuditoriaHasta.TabIndex = 0
        Me.LblFechaAuditoriaHasta.Text = "-"
        Me.LblFechaAuditoriaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbCerrada
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Cap" & _
            "tion>Descripción</Caption><DataMember>Text</DataMember><Key>Text</Key><Position>" & _
            "0</Position><Width>120</Width></Column0><Column1 ID=""Value""><Caption>Value</Cap" & _
            "tion><DataMember>Value</DataMember><Key>Value</Key><Position>1</Position><Visible" & _
            ">False</Visible></Column1></Columns><GroupCondition ID="""" /></RootTable><RowWith" & _
            "ErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></Ro" & _
            "wWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</Predef" & _
            "inedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionF" & _
            "ormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><" & _
            "PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormat" & _
            "Style><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle>" & _
            "</GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Pred" & _
            "efinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRo" & _
            "wFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><Predefined" & _
            "Style>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><Pred" & _
            "efinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedI" & _
            "nactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle>" & _
            "</SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><F" & _
            "latBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Fla" & _
            "t</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit" & _
            ">False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>Fa" & _
            "lse</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>Tex" & _
            "t</DisplayMember><ValueMember>Value</ValueMember></GridEXLayoutData>"
        Me.CmbCerrada.DesignTimeLayout = GridEXLayout2
        Me.CmbCerrada.DisplayMember = "Text"
        Me.CmbCerrada.Location = New System.Drawing.Point(608, 24)
        Me.CmbCerrada.Name = "CmbCerrada"
        Me.CmbCerrada.SelectedIndex = -1
        Me.CmbCerrada.SelectedItem = Nothing
        Me.CmbCerrada.Size = New System.Drawing.Size(72, 21)
        Me.CmbCerrada.TabIndex = 3
        Me.CmbCerrada.Value = Nothing
        Me.CmbCerrada.ValueMember = "Value"
        '
        'LblCerrada
        '
        Me.LblCerrada.Location = New System.Drawing.Point(552, 24)
        Me.LblCerrada.Name = "LblCerrada"
        Me.LblCerrada.Size = New System.Drawing.Size(49, 17)
        Me.LblCerrada.TabIndex = 3
        Me.LblCerrada.Text = "Cerrada"
        Me.LblCerrada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaAuditoriaDesde
        '
        Me.ClbFechaAuditoriaDesde.Location = New System.Drawing.Point(328, 24)
        Me.ClbFechaAuditoriaDesde.Name = "ClbFechaAuditoriaDesde"
        Me.ClbFechaAuditoriaDesde.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaAuditoriaDesde.TabIndex = 1
        '
        'LblFechaAuditoriaDesde
        '
        Me.LblFechaAuditoriaDesde.Location = New System.Drawing.Point(192, 24)
        Me.LblFechaAuditoriaDesde.Name = "LblFechaAuditoriaDesde"
        Me.LblFechaAuditoriaDesde.Size = New System.Drawing.Size(132, 17)
        Me.LblFechaAuditoriaDesde.TabIndex = 4
        Me.LblFechaAuditoriaDesde.Text = "Fecha Auditoría Desde"
        Me.LblFechaAuditoriaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvProveedor
        '
        Me.AdvProveedor.DisplayField = "IDProveedor"
        Me.AdvProveedor.EntityName = "Proveedor"
        Me.AdvProveedor.Location = New System.Drawing.Point(80, 24)
        Me.AdvProveedor.Name = "AdvProveedor"
        Me.AdvProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvProveedor.Size = New System.Drawing.Size(104, 21)
        Me.AdvProveedor.TabIndex = 0
        Me.AdvProveedor.ViewName = "tbMaestroProveedor"
        '
        'LblProveedor
        '
        Me.LblProveedor.Location = New System.Drawing.Point(8, 24)
        Me.LblProveedor.Name = "LblProveedor"
        Me.LblProveedor.Size = New System.Drawing.Size(62, 17)
        Me.LblProveedor.TabIndex = 5
        Me.LblProveedor.Text = "Proveedor"
        Me.LblProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CIProveedorAuditoria
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "ProveedorAuditoria"
        Me.Name = "CIProveedorAuditoria"
        Me.ViewName = "vfrmCIProveedorAuditoria"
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
