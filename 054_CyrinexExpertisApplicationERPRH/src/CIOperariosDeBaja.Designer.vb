<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIOperariosDeBaja
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ulDescSeccion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIdSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIdEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblAbierto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxAbierto As Cyrinex.Expertis.Engine.UI.ComboBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ulDescSeccion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIdSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIdEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblAbierto = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxAbierto = New Cyrinex.Expertis.Engine.UI.ComboBox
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
        Me.FilterPanel.Controls.Add(Me.cbxAbierto)
        Me.FilterPanel.Controls.Add(Me.lblAbierto)
        Me.FilterPanel.Controls.Add(Me.cbxHasta)
        Me.FilterPanel.Controls.Add(Me.lblHasta)
        Me.FilterPanel.Controls.Add(Me.cbxDesde)
        Me.FilterPanel.Controls.Add(Me.lblDesde)
        Me.FilterPanel.Controls.Add(Me.ulDescSeccion)
        Me.FilterPanel.Controls.Add(Me.lblIdSeccion)
        Me.FilterPanel.Controls.Add(Me.advIdSeccion)
        Me.FilterPanel.Controls.Add(Me.ulDescEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblIdEmpresa)
        Me.FilterPanel.Controls.Add(Me.advIdEmpresa)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 193)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(764, 80)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDOperari" & _
            "oIT""><Caption>IDOperarioIT</Caption><DataMember>IDOperarioIT</DataMember><EditTyp" & _
            "e>NoEdit</EditType><Key>IDOperarioIT</Key><Position>0</Position><Visible>False</V" & _
            "isible></Column0><Column1 ID=""IdOperario""><Caption>Operario</Caption><DataMembe" & _
            "r>IdOperario</DataMember><Key>IdOperario</Key><Position>1</Position><Width>77</Wi" & _
            "dth></Column1><Column2 ID=""DescOperario""><Caption>Desc. Operario</Caption><Data" & _
            "Member>DescOperario</DataMember><Key>DescOperario</Key><Position>2</Position><Wid" & _
            "th>150</Width></Column2><Column3 ID=""IDEmpresa""><Caption>IDEmpresa</Caption><Da" & _
            "taMember>IDEmpresa</DataMember><Key>IDEmpresa</Key><Position>3</Position><Visible" & _
            ">False</Visible></Column3><Column4 ID=""DescEmpresa""><Caption>Desc. Empresa</Cap" & _
            "tion><DataMember>DescEmpresa</DataMember><Key>DescEmpresa</Key><Position>4</Posit" & _
            "ion><Width>126</Width></Column4><Column5 ID=""IDSeccion""><Caption>IDSeccion</Cap" & _
            "tion><DataMember>IDSeccion</DataMember><Key>IDSeccion</Key><Position>5</Position>" & _
            "<Visible>False</Visible></Column5><Column6 ID=""DescSeccion""><Caption>Desc. Secc" & _
            "ión</Caption><DataMember>DescSeccion</DataMember><Key>DescSeccion</Key><Position>" & _
            "6</Position><Width>126</Width></Column6><Column7 ID=""IdTipoIT""><Caption>Tipo IT<" & _
            "/Caption><DataMember>IdTipoIT</DataMember><Key>IdTipoIT</Key><Position>7</Positio" & _
            "n><Width>50</Width></Column7><Column8 ID=""FechaInicioIT""><Caption>Fecha Inicio<" & _
            "/Caption><DataMember>FechaInicioIT</DataMember><DefaultGroupFormatString>d</Defau" & _
            "ltGroupFormatString><EditType>CalendarCombo</EditType><FormatString>dd/MM/yyyy</F" & _
            "ormatString><Key>FechaInicioIT</Key><Position>8</Position><Width>80</Width></Colu" & _
            "mn8><Column9 ID=""FechaFinIT""><Caption>Fecha Fin</Caption><DataMember>FechaFinIT" & _
            "</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>Calen" & _
            "darCombo</EditType><FormatString>dd/MM/yyyy</FormatString><Key>FechaFinIT</Key><P" & _
            "osition>9</Position><Width>80</Width></Column9><Column10 ID=""Sustituto""><Captio" & _
            "n>Sustituto</Caption><DataMember>Sustituto</DataMember><Key>Sustituto</Key><Posit" & _
            "ion>10</Position><Width>150</Width></Column10><Column11 ID=""Abierta""><Caption>A" & _
            "bierta</Caption><ColumnType>CheckBox</ColumnType><DataMember>Abierta</DataMember>" & _
            "<EditType>CheckBox</EditType><HeaderAlignment>Far</HeaderAlignment><Key>Abierta</" & _
            "Key><Position>11</Position><Width>56</Width></Column11><Column12 ID=""PropuestaIn" & _
            "capacidad""><Caption>Propuesta Incapacidad</Caption><ColumnType>CheckBox</ColumnT" & _
            "ype><DataMember>PropuestaIncapacidad</DataMember><EditType>CheckBox</EditType><Hea" & _
            "derAlignment>Far</HeaderAlignment><Key>PropuestaIncapacidad</Key><Position>12</Po" & _
            "sition><Width>113</Width></Column12><Column13 ID=""FechaPropuestaIncapacidad""><Ca" & _
            "ption>Fecha Propuesta Incapacidad</Caption><DataMember>FechaPropuestaIncapacidad<" & _
            "/DataMember><FormatString>dd/MM/yyyy</FormatString><Key>FechaPropuestaIncapacidad" & _
            "</Key><Position>13</Position><Width>182</Width></Column13><Column14 ID=""PagoDire" & _
            "ctoINS""><Caption>Pago Directo INS</Caption><ColumnType>CheckBox</ColumnType><Dat" & _
            "aMember>PagoDirectoINS</DataMember><EditType>CheckBox</EditType><HeaderAlignment>" & _
            "Far</HeaderAlignment><Key>PagoDirectoINS</Key><Position>14</Position><Width>113</" & _
            "Width></Column14><Column15 ID=""FechaPagoDirectoINS""><Caption>Fecha Pago Directo" & _
            " INS</Caption><DataMember>FechaPagoDirectoINS</DataMember><FormatString>dd/MM/yyyy" & _
            "</FormatString><Key>FechaPagoDirectoINS</Key><Position>15</Position><Width>144</W" & _
            "idth></Column15></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData" & _
            ">"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "RHOperarioIT"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(764, 193)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCIRHOperariosDeBaja"
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(764, 193)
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
        Me.MainPanel.Size = New System.Drawing.Size(764, 273)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(764, 273)
        '
        'ulDescSeccion
        '
        Me.TryDataBinding(Me.ulDescSeccion, New System.Windows.Forms.Binding("Text", Me.advIdSeccion, "DescSeccion"))
        Me.ulDescSeccion.Location = New System.Drawing.Point(167, 47)
        Me.ulDescSeccion.Name = "ulDescSeccion"
        Me.ulDescSeccion.Size = New System.Drawing.Size(289, 24)
        Me.ulDescSeccion.TabIndex = 11
        Me.ulDescSeccion.Visible = False
        '
        'lblIdSeccion
        '
        Me.lblIdSeccion.Location = New System.Drawing.Point(12, 50)
        Me.lblIdSeccion.Name = "lblIdSeccion"
        Me.lblIdSeccion.Size = New System.Drawing.Size(48, 17)
        Me.lblIdSeccion.TabIndex = 10
        Me.lblIdSeccion.Text = "Sección"
        Me.lblIdSeccion.Visible = False
        '
        'advIdSeccion
        '
        Me.advIdSeccion.EntityName = "RHSeccion"
        Me.advIdSeccion.Location = New System.Drawing.Point(74, 48)
        Me.advIdSeccion.Name = "advIdSeccion"
        Me.advIdSeccion.PrimaryDataFields = "IdSeccion"
        Me.advIdSeccion.SecondaryDataFields = "IdSeccion"
        Me.advIdSeccion.Size = New System.Drawing.Size(86, 23)
        Me.advIdSeccion.TabIndex = 1
        Me.advIdSeccion.Visible = False
        '
        'ulDescEmpresa
        '
        Me.TryDataBinding(Me.ulDescEmpresa, New System.Windows.Forms.Binding("Text", Me.advIdEmpresa, "DescEmpresa"))
        Me.ulDescEmpresa.Location = New System.Drawing.Point(167, 22)
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescEmpresa.Size = New System.Drawing.Size(289, 23)
        Me.ulDescEmpresa.TabIndex = 8
        '
        'lblIdEmpresa
        '
        Me.lblIdEmpresa.Location = New System.Drawing.Point(12, 25)
        Me.lblIdEmpresa.Name = "lblIdEmpresa"
        Me.lblIdEmpresa.Size = New System.Drawing.Size(54, 17)
        Me.lblIdEmpresa.TabIndex = 7
        Me.lblIdEmpresa.Text = "Empresa"
        '
        'advIdEmpresa
        '
        Me.advIdEmpresa.DisplayField = "IDEmpresa"
        Me.advIdEmpresa.EntityName = "RHEmpresa"
        Me.advIdEmpresa.Location = New System.Drawing.Point(74, 22)
        Me.advIdEmpresa.Name = "advIdEmpresa"
        Me.advIdEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.Size = New System.Drawing.Size(86, 23)
        Me.advIdEmpresa.TabIndex = 0
        '
        'lblDesde
        '
        Me.lblDesde.Location = New System.Drawing.Point(467, 26)
        Me.lblDesde.Name = "lblDesde"
        Me.lblDesde.Size = New System.Drawing.Size(39, 17)
        Me.lblDesde.TabIndex = 12
        Me.lblDesde.Text = "Desde"
        '
        'cbxDesde
        '
        Me.cbxDesde.Location = New System.Drawing.Point(515, 24)
        Me.cbxDesde.Name = "cbxDesde"
        Me.cbxDesde.Size = New System.Drawing.Size(96, 21)
        Me.cbxDesde.TabIndex = 2
        '
        'lblHasta
        '
        Me.lblHasta.Location = New System.Drawing.Point(467, 52)
        Me.lblHasta.Name = "lblHasta"
        Me.lblHasta.Size = New System.Drawing.Size(37, 17)
        Me.lblHasta.TabIndex = 14
        Me.lblHasta.Text = "Hasta"
        '
        'cbxHasta
        '
        Me.cbxHasta.Location = New System.Drawing.Point(515, 50)
        Me.cbxHasta.Name = "cbxHasta"
        Me.cbxHasta.Size = New System.Drawing.Size(96, 21)
        Me.cbxHasta.TabIndex = 3
        '
        'lblAbierto
        '
        Me.lblAbierto.Location = New System.Drawing.Point(627, 26)
        Me.lblAbierto.Name = "lblAbierto"
        Me.lblAbierto.Size = New System.Drawing.Size(45, 17)
        Me.lblAbierto.TabIndex = 16
        Me.lblAbierto.Text = "Abierto"
        '
        'cbxAbierto
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsF" & _
            "ormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithEr" & _
            "rorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyl" & _
            "e></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatSty" & _
            "le</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><PredefinedSt" & _
            "yle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBoxInf" & _
            "oFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupB" & _
            "yBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</Pr" & _
            "edefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFor" & _
            "matStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedS" & _
            "tyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatSty" & _
            "le><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFor" & _
            "matStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatSt" & _
            "yle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</Pr" & _
            "edefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</" & _
            "BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><Button" & _
            "Appearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualSty" & _
            "le><AllowEdit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><Expandab" & _
            "leGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><Hide" & _
            "Selection>Highlight</HideSelection></GridEXLayoutData>"
        Me.cbxAbierto.DesignTimeLayout = GridEXLayout2
        Me.cbxAbierto.Location = New System.Drawing.Point(683, 24)
        Me.cbxAbierto.Name = "cbxAbierto"
        Me.cbxAbierto.SelectedIndex = -1
        Me.cbxAbierto.SelectedItem = Nothing
        Me.cbxAbierto.Size = New System.Drawing.Size(72, 21)
        Me.cbxAbierto.TabIndex = 4
        Me.cbxAbierto.Value = Nothing
        '
        'CIOperariosDeBaja
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(772, 357)
        Me.EntityName = "RHOperarioIT"
        Me.Name = "CIOperariosDeBaja"
        Me.Text = "CIOperariosDeBaja"
        Me.ViewName = "vCIRHOperariosDeBaja"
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
