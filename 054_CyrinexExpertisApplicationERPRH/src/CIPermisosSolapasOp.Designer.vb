<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIPermisosSolapasOp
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
    Friend WithEvents lblRol As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxIDGrupo As Cyrinex.Expertis.Engine.UI.ComboBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.lblRol = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxIDGrupo = New Cyrinex.Expertis.Engine.UI.ComboBox()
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
        Me.FilterPanel.Controls.Add(Me.lblRol)
        Me.FilterPanel.Controls.Add(Me.cbxIDGrupo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 346)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(712, 56)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDGrupo""" & _
            "><Caption>Rol</Caption><DataMember>IDGrupo</DataMember><DefaultGroupInterval>Tex" & _
            "t</DefaultGroupInterval><EditType>MultiColumnDropDown</EditType><Key>IDGrupo</Ke" & _
            "y><Position>0</Position><CompareTarget>Text</CompareTarget><Width>148</Width><Dr" & _
            "opDownIndex>0</DropDownIndex></Column0><Column1 ID=""TabPageCabecera""><Caption>" & _
            "Datos Generales</Caption><ColumnType>CheckBox</ColumnType><DataMember>TabPageCab" & _
            "ecera</DataMember><EditType>CheckBox</EditType><HeaderAlignment>Center</HeaderAl" & _
            "ignment><Key>TabPageCabecera</Key><Position>1</Position><TextAlignment>Center</T" & _
            "extAlignment><Width>110</Width></Column1><Column2 ID=""TabPageDiscapacidad""><Cap" & _
            "tion>Datos Discapacidad</Caption><ColumnType>CheckBox</ColumnType><DataMember>Ta" & _
            "bPageDiscapacidad</DataMember><EditType>CheckBox</EditType><HeaderAlignment>Cent" & _
            "er</HeaderAlignment><Key>TabPageDiscapacidad</Key><Position>2</Position><TextAli" & _
            "gnment>Center</TextAlignment><Width>135</Width></Column2><Column3 ID=""TabPagePer" & _
            "sonaContacto""><Caption>Personas Contacto</Caption><ColumnType>CheckBox</ColumnT" & _
            "ype><DataMember>TabPagePersonaContacto</DataMember><EditType>CheckBox</EditType>" & _
            "<HeaderAlignment>Center</HeaderAlignment><Key>TabPagePersonaContacto</Key><Posit" & _
            "ion>3</Position><TextAlignment>Center</TextAlignment><Width>128</Width></Column3" & _
            "><Column4 ID=""TabPagePerfil""><Caption>Perfil Profesional</Caption><ColumnType>C" & _
            "heckBox</ColumnType><DataMember>TabPagePerfil</DataMember><EditType>CheckBox</Ed" & _
            "itType><HeaderAlignment>Center</HeaderAlignment><Key>TabPagePerfil</Key><Positio" & _
            "n>4</Position><TextAlignment>Center</TextAlignment><Width>115</Width></Column4><" & _
            "Column5 ID=""TabPageFormacion""><Caption>Formación</Caption><ColumnType>CheckBox<" & _
            "/ColumnType><DataMember>TabPageFormacion</DataMember><EditType>CheckBox</EditTyp" & _
            "e><HeaderAlignment>Center</HeaderAlignment><Key>TabPageFormacion</Key><Position>" & _
            "5</Position><TextAlignment>Center</TextAlignment><Width>80</Width></Column5><Col" & _
            "umn6 ID=""TabPageContratos""><Caption>Contratos</Caption><ColumnType>CheckBox</Co" & _
            "lumnType><DataMember>TabPageContratos</DataMember><EditType>CheckBox</EditType><" & _
            "HeaderAlignment>Center</HeaderAlignment><Key>TabPageContratos</Key><Position>6</" & _
            "Position><TextAlignment>Center</TextAlignment><Width>80</Width></Column6><Column" & _
            "7 ID=""TabPageAbsentismo""><Caption>Absentismo</Caption><ColumnType>CheckBox</Col" & _
            "umnType><DataMember>TabPageAbsentismo</DataMember><EditType>CheckBox</EditType><" & _
            "HeaderAlignment>Center</HeaderAlignment><Key>TabPageAbsentismo</Key><Position>7<" & _
            "/Position><TextAlignment>Center</TextAlignment><Width>86</Width></Column7><Column" & _
            "8 ID=""TabPageReconocimientos""><Caption>Reconocimientos</Caption><ColumnType>Che" & _
            "ckBox</ColumnType><DataMember>TabPageReconocimientos</DataMember><EditType>Check" & _
            "Box</EditType><HeaderAlignment>Center</HeaderAlignment><Key>TabPageReconocimient" & _
            "os</Key><Position>8</Position><TextAlignment>Center</TextAlignment><Width>114</W" & _
            "idth></Column8><Column9 ID=""TabPageSeguimiento""><Caption>Seguimiento</Caption><" & _
            "ColumnType>CheckBox</ColumnType><DataMember>TabPageSeguimiento</DataMember><Edit" & _
            "Type>CheckBox</EditType><HeaderAlignment>Center</HeaderAlignment><Key>TabPageSe" & _
            "guimiento</Key><Position>9</Position><TextAlignment>Center</TextAlignment><Width" & _
            ">92</Width></Column9><Column10 ID=""TabPageSatisfaccion""><Caption>Satisfacción<" & _
            "/Caption><ColumnType>CheckBox</ColumnType><DataMember>TabPageSatisfaccion</DataM" & _
            "ember><EditType>CheckBox</EditType><HeaderAlignment>Center</HeaderAlignment><Key" & _
            ">TabPageSatisfaccion</Key><Position>10</Position><TextAlignment>Center</TextAlig" & _
            "nment><Width>83</Width></Column10></Columns><GroupCondition ID="""" /></RootTable" & _
            "><DropDowns Collection=""true""><DropDown0><RootTable><Columns Collection=""true"">" & _
            "<Column0 ID=""IDGrupo""><Caption>IDGrupo</Caption><DataMember>IDGrupo</DataMember>" & _
            "<Key>IDGrupo</Key><Position>0</Position><Visible>False</Visible></Column0><Colum" & _
            "n1 ID=""DescGrupo""><Caption>Rol</Caption><DataMember>DescGrupo</DataMember><Key>" & _
            "DescGrupo</Key><Position>1</Position></Column1></Columns><GroupCondition ID="""" " & _
            "/></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyl" & _
            "e</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>" & _
            "LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><Pred" & _
            "efinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><Gr" & _
            "oupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></Gr" & _
            "oupByBoxFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFo" & _
            "rmatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><Pred" & _
            "efinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFo" & _
            "rmatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle" & _
            "><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle><" & _
            "/PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</Predefine" & _
            "dStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyl" & _
            "e</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><Predefined" & _
            "Style>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle" & _
            "><WatermarkImage /><ControlStyle /><VisualStyle>Standard</VisualStyle><AllowEdit>" & _
            "False</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><ExpandableGroups>Fals" & _
            "e</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>H" & _
            "ighlight</HideSelection><Key>DropDownGrupo</Key><DisplayMember>DescGrupo</Displa" & _
            "yMember><ValueMember>IDGrupo</ValueMember></DropDown0></DropDowns></GridEXLayout" & _
            "Data>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "RHRolSolapaOperario"
        Me.Grid.FrozenColumns = 1
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(712, 346)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "tbRHRolSolapaOperario"
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(712, 346)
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
        Me.MainPanel.Size = New System.Drawing.Size(712, 402)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(712, 402)
        '
        'lblRol
        '
        Me.lblRol.Location = New System.Drawing.Point(16, 24)
        Me.lblRol.Name = "lblRol"
        Me.lblRol.Size = New System.Drawing.Size(22, 17)
        Me.lblRol.TabIndex = 107
        Me.lblRol.Tag = ""
        Me.lblRol.Text = "Rol"
        '
        'cbxIDGrupo
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDGrupo"">" & _
            "<Caption>IDGrupo</Caption><DataMember>IDGrupo</DataMember><Key>IDGrupo</Key><Pos" & _
            "ition>0</Position><Visible>False</Visible></Column0><Column1 ID=""DescGrupo""><Ca" & _
            "ption>Rol</Caption><DataMember>DescGrupo</DataMember><Key>DescGrupo</Key><Positio" & _
            "n>1</Position><Width>175</Width></Column1></Columns><GroupCondition ID="""" /></Ro" & _
            "otTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</Pre" & _
            "definedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFo" & _
            "rmatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><Predefined" & _
            "Style>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBo" & _
            "xFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBox" & _
            "FormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyl" & _
            "e</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedSt" & _
            "yle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle" & _
            "><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><Preview" & _
            "RowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewR" & _
            "owFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></" & _
            "RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</Predefi" & _
            "nedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>Sele" & _
            "ctedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><Watermark" & _
            "Image /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorder" & _
            "Color><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><Visu" & _
            "alStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ColumnAutoResize>True<" & _
            "/ColumnAutoResize><ColumnHeaders>False</ColumnHeaders><ExpandableGroups>False</E" & _
            "xpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highli" & _
            "ght</HideSelection><DisplayMember>DescGrupo</DisplayMember><ValueMember>IDGrupo<" & _
            "/ValueMember></GridEXLayoutData>"
        Me.cbxIDGrupo.DesignTimeLayout = GridEXLayout2
        Me.cbxIDGrupo.DisplayMember = "DescGrupo"
        Me.cbxIDGrupo.Location = New System.Drawing.Point(72, 24)
        Me.cbxIDGrupo.Name = "cbxIDGrupo"
        Me.cbxIDGrupo.SelectedIndex = -1
        Me.cbxIDGrupo.SelectedItem = Nothing
        Me.cbxIDGrupo.Size = New System.Drawing.Size(272, 21)
        Me.cbxIDGrupo.TabIndex = 106
        Me.cbxIDGrupo.Value = Nothing
        Me.cbxIDGrupo.ValueMember = "IDGrupo"
        '
        'CIPermisosSolapasOp
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(720, 486)
        Me.EntityName = "RHRolSolapaOperario"
        Me.Name = "CIPermisosSolapasOp"
        Me.Text = "CIPermisosSolapasOp"
        Me.ViewName = "tbRHRolSolapaOperario"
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
