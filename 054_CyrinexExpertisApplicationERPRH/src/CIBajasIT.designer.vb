Partial Class CIBajasIT
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents AdvEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents cbxAbierto As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblAbierto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxDiscapacidad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblDiscapacidad As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cboAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.AdvEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ulbDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxAbierto = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblAbierto = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxDiscapacidad = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblDiscapacidad = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboAño = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cboAño)
        Me.FilterPanel.Controls.Add(Me.lblDiscapacidad)
        Me.FilterPanel.Controls.Add(Me.cbxDiscapacidad)
        Me.FilterPanel.Controls.Add(Me.lblAbierto)
        Me.FilterPanel.Controls.Add(Me.cbxAbierto)
        Me.FilterPanel.Controls.Add(Me.lblAño)
        Me.FilterPanel.Controls.Add(Me.ulbDescEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblEmpresa)
        Me.FilterPanel.Controls.Add(Me.AdvEmpresa)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 314)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(696, 80)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDEmpresa""><Caption>IDEmpresa</Caption><DataMember>IDEmpresa</DataMember><Key>IDEmpresa</Key><Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""DescEmpresa""><Caption>Empresa</Caption><DataMember>DescEmpresa</DataMember><Key>DescEmpresa</Key><Position>1</Position><Width>230</Width></Column1><Column2 ID=""IdOperarioIT""><Caption>IdOperarioIT</Caption><DataMember>IdOperarioIT</DataMember><Key>IdOperarioIT</Key><Position>2</Position><Visible>False</Visible></Column2><Column3 ID=""IdOperario""><Caption>Trabajador</Caption><DataMember>IdOperario</DataMember><Key>IdOperario</Key><Position>3</Position><Width>74</Width></Column3><Column4 ID=""DescOperario""><Caption>Apellidos y Nombre</Caption><DataMember>DescOperario</DataMember><Key>DescOperario</Key><Position>4</Position><Width>182</Width></Column4><Column5 ID=""IDTipoIT""><Caption>Contingencia</Caption><DataMember>IDTipoIT</DataMember><Key>IDTipoIT</Key><Position>5</Position><Width>84</Width></Column5><Column6 ID=""DescTipoIT""><Caption>Contingencia</Caption><DataMember>DescTipoIT</DataMember><Key>DescTipoIT</Key><Position>6</Position><Visible>False</Visible></Column6><Column7 ID=""FechaInicioIT""><Caption>Fecha Baja</Caption><DataMember>FechaInicioIT</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><FormatString>dd/MM/yyyy</FormatString><Key>FechaInicioIT</Key><Position>7</Position><Width>89</Width></Column7><Column8 ID=""FechaFinIT""><Caption>Fecha Alta</Caption><DataMember>FechaFinIT</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><FormatString>dd/MM/yyyy</FormatString><Key>FechaFinIT</Key><Position>8</Position><Width>68</Width></Column8><Column9 ID=""NumDias""><Caption>Dias Perdidos</Caption><DataMember>NumDias</DataMember><Key>NumDias</Key><Position>9</Position><TextAlignment>Center</TextAlignment><Width>85</Width></Column9><Column10 ID=""IDContratoSS""><Caption>IDContratoSS</Caption><DataMember>IDContratoSS</DataMember><Key>IDContratoSS</Key><Position>10</Position><Visible>False</Visible></Column10><Column11 ID=""DescContratoSS""><Caption>Tipo contrato</Caption><DataMember>DescContratoSS</DataMember><DefaultGroupPrefix>DescContratoSS:</DefaultGroupPrefix><Key>DescContratoSS</Key><Position>11</Position><Width>149</Width></Column11><Column12 ID=""Abierta""><Caption>Abierta</Caption><ColumnType>CheckBox</ColumnType><DataMember>Abierta</DataMember><EditType>CheckBox</EditType><Key>Abierta</Key><Position>12</Position><Width>50</Width></Column12><Column13 ID=""Color""><Caption>Color</Caption><DataMember>Color</DataMember><Key>Color</Key><Position>13</Position><Visible>False</Visible></Column13><Column14 ID=""IDSeccion""><Caption>IDSeccion</Caption><DataMember>IDSeccion</DataMember><Key>IDSeccion</Key><Position>14</Position><Visible>False</Visible></Column14><Column15 ID=""DescSeccion""><Caption>Centro Trabajo</Caption><DataMember>DescSeccion</DataMember><Key>DescSeccion</Key><Position>15</Position><Width>145</Width></Column15><Column16 ID=""IDDiscapacidad""><Caption>IDDiscapacidad</Caption><DataMember>IDDiscapacidad</DataMember><Key>IDDiscapacidad</Key><Position>16</Position><Visible>False</Visible></Column16><Column17 ID=""DescDiscapacidad""><Caption>Tipo Minusvalia</Caption><DataMember>DescDiscapacidad</DataMember><Key>DescDiscapacidad</Key><Position>17</Position><Width>128</Width></Column17></Columns><GroupCondition ID="""" /><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>0</ColIndex></SortKey0><SortKey1 ID=""SortKey1""><ColIndex>7</ColIndex></SortKey1><SortKey2 ID=""SortKey2""><ColIndex>4</ColIndex></SortKey2></SortKeys></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "RHOperarioIT"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(696, 314)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCIRHBajasIT"
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(696, 314)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(202, 26)
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(696, 394)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(696, 394)
        '
        'AdvEmpresa
        '
        Me.AdvEmpresa.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEmpresa", Me.ulbDescEmpresa)})
        Me.AdvEmpresa.DisplayField = "IDEmpresa"
        Me.AdvEmpresa.EntityName = "RHEmpresa"
        Me.AdvEmpresa.Location = New System.Drawing.Point(72, 24)
        Me.AdvEmpresa.Name = "AdvEmpresa"
        Me.AdvEmpresa.Size = New System.Drawing.Size(104, 23)
        Me.AdvEmpresa.TabIndex = 0
        '
        'ulbDescEmpresa
        '
        Me.ulbDescEmpresa.Location = New System.Drawing.Point(184, 24)
        Me.ulbDescEmpresa.Name = "ulbDescEmpresa"
        Me.ulbDescEmpresa.Size = New System.Drawing.Size(504, 23)
        Me.ulbDescEmpresa.TabIndex = 2
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(8, 27)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(54, 17)
        Me.lblEmpresa.TabIndex = 1
        Me.lblEmpresa.Text = "Empresa"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(8, 52)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(26, 17)
        Me.lblAño.TabIndex = 4
        Me.lblAño.Text = "Año"
        '
        'cbxAbierto
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutData>"
        Me.cbxAbierto.DesignTimeLayout = GridEXLayout2
        Me.cbxAbierto.Location = New System.Drawing.Point(320, 51)
        Me.cbxAbierto.Name = "cbxAbierto"
        Me.cbxAbierto.SelectedIndex = -1
        Me.cbxAbierto.SelectedItem = Nothing
        Me.cbxAbierto.Size = New System.Drawing.Size(104, 21)
        Me.cbxAbierto.TabIndex = 3
        Me.cbxAbierto.Value = Nothing
        '
        'lblAbierto
        '
        Me.lblAbierto.Location = New System.Drawing.Point(267, 52)
        Me.lblAbierto.Name = "lblAbierto"
        Me.lblAbierto.Size = New System.Drawing.Size(45, 17)
        Me.lblAbierto.TabIndex = 19
        Me.lblAbierto.Text = "Abierto"
        '
        'cbxDiscapacidad
        '
        GridEXLayout3.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutData>"
        Me.cbxDiscapacidad.DesignTimeLayout = GridEXLayout3
        Me.cbxDiscapacidad.Location = New System.Drawing.Point(584, 51)
        Me.cbxDiscapacidad.Name = "cbxDiscapacidad"
        Me.cbxDiscapacidad.SelectedIndex = -1
        Me.cbxDiscapacidad.SelectedItem = Nothing
        Me.cbxDiscapacidad.Size = New System.Drawing.Size(104, 21)
        Me.cbxDiscapacidad.TabIndex = 4
        Me.cbxDiscapacidad.Value = Nothing
        '
        'lblDiscapacidad
        '
        Me.lblDiscapacidad.Location = New System.Drawing.Point(472, 52)
        Me.lblDiscapacidad.Name = "lblDiscapacidad"
        Me.lblDiscapacidad.Size = New System.Drawing.Size(104, 17)
        Me.lblDiscapacidad.TabIndex = 21
        Me.lblDiscapacidad.Text = "Con Discapacidad"
        '
        'cboAño
        '
        Me.cboAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout4.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Año""><Caption>Año</Caption><DataMember>Año</DataMember><Key>Año</Key><Position>0</Position></Column0></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>Año</DisplayMember><ValueMember>Año</ValueMember></GridEXLayoutData>"
        Me.cboAño.DesignTimeLayout = GridEXLayout4
        Me.cboAño.DisplayMember = "Año"
        Me.cboAño.Location = New System.Drawing.Point(72, 51)
        Me.cboAño.MaxLength = 4
        Me.cboAño.Name = "cboAño"
        Me.cboAño.SelectedIndex = -1
        Me.cboAño.SelectedItem = Nothing
        Me.cboAño.Size = New System.Drawing.Size(104, 21)
        Me.cboAño.TabIndex = 2
        Me.cboAño.Value = Nothing
        Me.cboAño.ValueMember = "Año"
        '
        'CIBajasIT
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(704, 478)
        Me.EntityName = "RHOperarioIT"
        Me.Name = "CIBajasIT"
        Me.Text = "Listado de Bajas por IT"
        Me.ViewName = "vCIRHBajasIT"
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
