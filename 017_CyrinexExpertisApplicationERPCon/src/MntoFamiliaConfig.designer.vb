Imports Janus.Windows
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoFamiliaConfig
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lbFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescFamiliaConfiguracion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblNota As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNota As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents pnlValor As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pnlCaracteristicas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlLblCaracteristica As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblCaracteristica As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlLblValores As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblValores As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridCaracteristicas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridValores As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents txtIDFamiliaConfiguracion As Cyrinex.Expertis.Engine.UI.TextBox
    
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridCaracteristicas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridValores_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtNota = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescFamiliaConfiguracion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtIDFamiliaConfiguracion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lbFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNota = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlValor = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridValores = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlLblValores = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblValores = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pnlCaracteristicas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridCaracteristicas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlLblCaracteristica = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblCaracteristica = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        Me.pnlValor.SuspendLayout()
        CType(Me.GridValores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLblValores.SuspendLayout()
        Me.pnlCaracteristicas.SuspendLayout()
        CType(Me.GridCaracteristicas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLblCaracteristica.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(651, 42)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(651, 24)
        '
        'MainPanel
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.MainPanel.Controls.Add(Me.pnlCaracteristicas)
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.pnlValor)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(643, 336)
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.txtNota)
        Me.pnlTop.Controls.Add(Me.txtDescFamiliaConfiguracion)
        Me.pnlTop.Controls.Add(Me.txtIDFamiliaConfiguracion)
        Me.pnlTop.Controls.Add(Me.lbFamilia)
        Me.pnlTop.Controls.Add(Me.lblNota)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(643, 64)
        Me.pnlTop.TabIndex = 0
        '
        'txtNota
        '
        Me.TryDataBinding(Me.txtNota, New System.Windows.Forms.Binding("Text", Me, "Nota"))
        Me.txtNota.Location = New System.Drawing.Point(66, 35)
        Me.txtNota.Name = "txtNota"
        Me.txtNota.Size = New System.Drawing.Size(571, 21)
        Me.txtNota.TabIndex = 5
        '
        'txtDescFamiliaConfiguracion
        '
        Me.TryDataBinding(Me.txtDescFamiliaConfiguracion, New System.Windows.Forms.Binding("Text", Me, "DescFamiliaConfiguracion"))
        Me.txtDescFamiliaConfiguracion.Location = New System.Drawing.Point(190, 9)
        Me.txtDescFamiliaConfiguracion.Name = "txtDescFamiliaConfiguracion"
        Me.txtDescFamiliaConfiguracion.Size = New System.Drawing.Size(447, 21)
        Me.txtDescFamiliaConfiguracion.TabIndex = 3
        '
        'txtIDFamiliaConfiguracion
        '
        Me.TryDataBinding(Me.txtIDFamiliaConfiguracion, New System.Windows.Forms.Binding("Text", Me, "IdFamiliaConfiguracion"))
        Me.txtIDFamiliaConfiguracion.Location = New System.Drawing.Point(66, 9)
        Me.txtIDFamiliaConfiguracion.Name = "txtIDFamiliaConfiguracion"
        Me.txtIDFamiliaConfiguracion.Size = New System.Drawing.Size(121, 21)
        Me.txtIDFamiliaConfiguracion.TabIndex = 1
        '
        'lbFamilia
        '
        Me.lbFamilia.Location = New System.Drawing.Point(8, 9)
        Me.lbFamilia.Name = "lbFamilia"
        Me.lbFamilia.Size = New System.Drawing.Size(45, 17)
        Me.lbFamilia.TabIndex = 0
        Me.lbFamilia.Text = "Familia"
        '
        'lblNota
        '
        Me.lblNota.Location = New System.Drawing.Point(8, 35)
        Me.lblNota.Name = "lblNota"
        Me.lblNota.Size = New System.Drawing.Size(31, 17)
        Me.lblNota.TabIndex = 4
        Me.lblNota.Text = "Nota"
        '
        'pnlValor
        '
        Me.pnlValor.Controls.Add(Me.GridValores)
        Me.pnlValor.Controls.Add(Me.pnlLblValores)
        Me.pnlValor.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlValor.Location = New System.Drawing.Point(0, 176)
        Me.pnlValor.Name = "pnlValor"
        Me.pnlValor.Size = New System.Drawing.Size(643, 160)
        Me.pnlValor.TabIndex = 1
        '
        'GridValores
        '
        Me.GridValores.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdValor", "CaracteristicaValor", "IdValor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescValor", "DescValor")}))})
        GridValores_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdFamilia" & _
            "Configuracion""><Caption>IdFamiliaConfiguracion</Caption><DataMember>IdFamiliaConf" & _
            "iguracion</DataMember><Key>IdFamiliaConfiguracion</Key><Position>0</Position><Vi" & _
            "sible>False</Visible></Column0><Column1 ID=""IdCaracteristica""><Caption>IdCaract" & _
            "eristica</Caption><DataMember>IdCaracteristica</DataMember><Key>IdCaracteristica<" & _
            "/Key><Position>1</Position><Visible>False</Visible></Column1><Column2 ID=""IdValo" & _
            "r""><Caption>Valor</Caption><DataMember>IdValor</DataMember><Key>IdValor</Key><Pos" & _
            "ition>2</Position><Width>135</Width></Column2><Column3 ID=""DescValor""><Caption>" & _
            "Descripción</Caption><DataMember>DescValor</DataMember><Key>DescValor</Key><Posit" & _
            "ion>3</Position><Width>302</Width></Column3></Columns><GroupCondition ID="""" /></" & _
            "RootTable></GridEXLayoutData>"
        Me.GridValores.DesignTimeLayout = GridValores_DesignTimeLayout
        Me.GridValores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridValores.EntityName = "CfgFamiliaCaracteristicaValor"
        Me.GridValores.Location = New System.Drawing.Point(0, 23)
        Me.GridValores.Name = "GridValores"
        Me.GridValores.PrimaryDataFields = Nothing
        Me.GridValores.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Normal
        Me.GridValores.RequeryManually = True
        Me.GridValores.SecondaryDataFields = Nothing
        Me.GridValores.Size = New System.Drawing.Size(643, 137)
        Me.GridValores.TabIndex = 1
        Me.GridValores.ViewName = "vfrmMntoFamiliaConfigCaracteristicasValor"
        '
        'pnlLblValores
        '
        Me.pnlLblValores.Controls.Add(Me.lblValores)
        Me.pnlLblValores.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblValores.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblValores.Name = "pnlLblValores"
        Me.pnlLblValores.Size = New System.Drawing.Size(643, 23)
        Me.pnlLblValores.TabIndex = 0
        '
        'lblValores
        '
        Me.lblValores.Location = New System.Drawing.Point(4, 3)
        Me.lblValores.Name = "lblValores"
        Me.lblValores.Size = New System.Drawing.Size(46, 17)
        Me.lblValores.TabIndex = 0
        Me.lblValores.Text = "Valores"
        '
        'Splitter1
        '
        Me.Splitter1.Cursor = System.Windows.Forms.Cursors.HSplit
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 171)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(643, 5)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'pnlCaracteristicas
        '
        Me.pnlCaracteristicas.Controls.Add(Me.GridCaracteristicas)
        Me.pnlCaracteristicas.Controls.Add(Me.pnlLblCaracteristica)
        Me.pnlCaracteristicas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCaracteristicas.Location = New System.Drawing.Point(0, 64)
        Me.pnlCaracteristicas.Name = "pnlCaracteristicas"
        Me.pnlCaracteristicas.Size = New System.Drawing.Size(643, 107)
        Me.pnlCaracteristicas.TabIndex = 3
        '
        'GridCaracteristicas
        '
        Me.GridCaracteristicas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdCaracteristica", "Caracteristica", "IdCaracteristica", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("TipoCaracteristica", "TipoCaracteristica"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDUdMedida", "IDUdMedida"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("TipoValor", "TipoValor"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("TipoDato", "TipoDato")}))})
        GridCaracteristicas_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
            "<Column0 ID=""IDFamiliaConfiguracion""><Caption>IDFamiliaConfiguracion</Caption><DataMember>IDFamiliaConfiguracion</DataMember>" & _
            "<EditType>NoEdit</EditType><Key>IDFamiliaConfiguracion</Key><Position>0</Position><Visible>False</Visible></Column0>" & _
            "<Column1 ID=""IDCaracteristica""><Caption>Característica</Caption><DataMember>IDCaracteristica</DataMember>" & _
            "<Key>IDCaracteristica</Key><Position>1</Position><Width>112</Width></Column1>" & _
            "<Column2 ID=""TipoCaracteristica""><Caption>Tipo Característica</Caption><DataMember>TipoCaracteristica</DataMember>" & _
            "<EditType>NoEdit</EditType><Key>TipoCaracteristica</Key><Position>2</Position><Width>119</Width></Column2>" & _
            "<Column3 ID=""IDUdMedida""><Caption>UD. Medida</Caption><DataMember>IDUdMedida</DataMember>" & _
            "<EditType>NoEdit</EditType><Key>IDUdMedida</Key><Position>3</Position><Width>78</Width></Column3>" & _
            "<Column4 ID=""TipoValor""><Caption>Tipo Valor</Caption><DataMember>TipoValor</DataMember>" & _
            "<Key>TipoValor</Key><Position>4</Position><Visible>False</Visible></Column4>" & _
            "<Column5 ID=""ValorMin""><Caption>Valor Mínimo</Caption><DataMember>ValorMin</DataMember>" & _
            "<HeaderAlignment>Far</HeaderAlignment><Key>ValorMin</Key><Position>5</Position><TextAlignment>Far</TextAlignment><Width>91</Width></Column5>" & _
            "<Column6 ID=""ValorMax""><Caption>Valor Máximo</Caption><DataMember>ValorMax</DataMember>" & _
            "<HeaderAlignment>Far</HeaderAlignment><Key>ValorMax</Key><Position>6</Position><TextAlignment>Far</TextAlignment><Width>91</Width></Column6>" & _
            "<Column7 ID=""ValorPredeterminado""><Caption>Valor Predeterminado</Caption><DataMember>ValorPredeterminado</DataMember>" & _
            "<DefaultGroupInterval>Text</DefaultGroupInterval><EditType>MultiColumnCombo</EditType><Key>ValorPredeterminado</Key>" & _
            "<Position>7</Position><CompareTarget>Text</CompareTarget><Width>108</Width><DropDownIndex>0</DropDownIndex></Column7>" & _
            "<Column8 ID=""OrdenAplicacion""><Caption>Orden aplicación</Caption><DataMember>OrdenAplicacion</DataMember>" & _
            "<Key>OrdenAplicacion</Key><Position>8</Position></Column8>" & _
            "<Column9 ID=""Nota""><ButtonStyle>Ellipsis</ButtonStyle><Caption>Nota</Caption><DataMember>Nota</DataMember>" & _
            "<Key>Nota</Key><Position>9</Position></Column9>" & _
            "<Column10 ID=""TipoDato""><Caption>Tipo Dato</Caption><DataMember>TipoDato</DataMember>" & _
            "<Key>TipoDato</Key><Position>10</Position><Visible>False</Visible></Column10>" & _
            "<Column11 ID=""SignificativaArticulo""><Caption>Significativa Art.</Caption><ColumnType>CheckBox</ColumnType>" & _
            "<DataMember>SignificativaArticulo</DataMember><EditType>CheckBox</EditType><Key>SignificativaArticulo</Key>" & _
            "<Position>11</Position><Width>70</Width></Column11></Columns><GroupCondition ID="""" /></RootTable>" & _
            "<DropDowns Collection=""true""><DropDown0><RootTable><Columns Collection=""true"">" & _
            "<Column0 ID=""IDValor""><Caption>Valor</Caption><DataMember>IDValor</DataMember><Key>IDValor</Key>" & _
            "<Position>0</Position><Width>70</Width></Column0>" & _
            "<Column1 ID=""DescValor""><Caption>Desc. Valor</Caption><DataMember>DescValor</DataMember><Key>DescValor</Key>" & _
            "<Position>1</Position><Width>200</Width></Column1></Columns><GroupCondition ID="""" /></RootTable>" & _
            "<RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle>" & _
            "<LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle>" & _
            "<CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle>" & _
            "<GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle>" & _
            "<GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle>" & _
            "<HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle>" & _
            "<PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle>" & _
            "<RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle>" & _
            "<SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle>" & _
            "<SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle>" & _
            "<WatermarkImage /><Font>Microsoft Sans Serif, 8.25pt</Font><ControlStyle /><VisualStyle>Standard</VisualStyle>" & _
            "<AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible>" & _
            "<HideSelection>Highlight</HideSelection><Key>DropDownValor</Key><DisplayMember>IDValor</DisplayMember>" & _
            "<ValueMember>IDValor</ValueMember></DropDown0></DropDowns></GridEXLayoutData>"
        Me.GridCaracteristicas.DesignTimeLayout = GridCaracteristicas_DesignTimeLayout
        Me.GridCaracteristicas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCaracteristicas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridCaracteristicas.EntityName = "CfgFamiliaCaractConfig"
        Me.GridCaracteristicas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridCaracteristicas.Location = New System.Drawing.Point(0, 23)
        Me.GridCaracteristicas.Name = "GridCaracteristicas"
        Me.GridCaracteristicas.PrimaryDataFields = "IdFamiliaConfiguracion"
        Me.GridCaracteristicas.SecondaryDataFields = "IdFamiliaConfiguracion"
        Me.GridCaracteristicas.Size = New System.Drawing.Size(643, 84)
        Me.GridCaracteristicas.TabIndex = 1
        Me.GridCaracteristicas.ViewName = "vfrmMntoFamiliaConfigCaracteristicas"
        '
        'pnlLblCaracteristica
        '
        Me.pnlLblCaracteristica.Controls.Add(Me.lblCaracteristica)
        Me.pnlLblCaracteristica.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblCaracteristica.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblCaracteristica.Name = "pnlLblCaracteristica"
        Me.pnlLblCaracteristica.Size = New System.Drawing.Size(643, 23)
        Me.pnlLblCaracteristica.TabIndex = 0
        '
        'lblCaracteristica
        '
        Me.lblCaracteristica.Location = New System.Drawing.Point(4, 3)
        Me.lblCaracteristica.Name = "lblCaracteristica"
        Me.lblCaracteristica.Size = New System.Drawing.Size(88, 17)
        Me.lblCaracteristica.TabIndex = 0
        Me.lblCaracteristica.Text = "Características"
        '
        'MntoFamiliaConfig
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(651, 436)
        Me.EntityName = "CfgMaestroFamiliaConfiguracion"
        Me.Name = "MntoFamiliaConfig"
        Me.NavigationFields = "IDFamiliaConfiguracion"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtIDFamiliaConfiguracion})
        Me.Text = "MntoFamiliaConfiguracion"
        Me.ViewName = "frmMntoFamiliaConfig"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        Me.pnlValor.ResumeLayout(False)
        CType(Me.GridValores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLblValores.ResumeLayout(False)
        Me.pnlCaracteristicas.ResumeLayout(False)
        CType(Me.GridCaracteristicas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLblCaracteristica.ResumeLayout(False)

    End Sub

End Class
