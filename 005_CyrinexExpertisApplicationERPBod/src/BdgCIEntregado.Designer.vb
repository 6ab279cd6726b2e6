Partial Class BdgCIEntregado
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse usando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim fwiVendimia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbTipoCartillista_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.FwiIDCartillista = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiIDCartillista = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiIDProveedor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiEntregadoT = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblfwiEntregadoT = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiEntregadoB = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblfwiEntregadoB = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiMaxT = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblfwiMaxT = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiMaxB = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblfwiMaxB = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.fwiVendimia = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LbTipoCartillista = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbTipoCartillista = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.CIMntoGridPanel.suspendlayout()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.Panel1)
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 345)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Panel1, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LbTipoCartillista)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDCartillista)
        Me.FilterPanel.Controls.Add(Me.lblfwiIDProveedor)
        Me.FilterPanel.Controls.Add(Me.CmbTipoCartillista)
        Me.FilterPanel.Controls.Add(Me.fwiVendimia)
        Me.FilterPanel.Controls.Add(Me.FwiIDCartillista)
        Me.FilterPanel.Controls.Add(Me.fwiIDProveedor)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 345)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(688, 80)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDCartillist" & _
        "a""><Caption>Cartillista</Caption><DataMember>IDCartillista</DataMember><Key>IDCar" & _
        "tillista</Key><Position>0</Position><TextAlignment>Near</TextAlignment></Column0>" & _
        "<Column1 ID=""IDProveedor""><Caption>Proveedor</Caption><DataMember>IDProveedor</" & _
        "DataMember><Key>IDProveedor</Key><Position>1</Position><TextAlignment>Near</Text" & _
        "Alignment><Width>67</Width></Column1><Column2 ID=""DescCartillista""><Caption>Nom" & _
        "bre</Caption><DataMember>DescCartillista</DataMember><Key>DescCartillista</Key><" & _
        "Position>2</Position><TextAlignment>Near</TextAlignment><Width>133</Width></Colu" & _
        "mn2><Column3 ID=""TipoCartillista""><Caption>Tipo Cartillista</Caption><DataMembe" & _
        "r>TipoCartillista</DataMember><Key>TipoCartillista</Key><Position>3</Position><W" & _
        "idth>90</Width></Column3><Column4 ID=""IDGrupo""><Caption>Grupo</Caption><DataMem" & _
        "ber>IDGrupo</DataMember><Key>IDGrupo</Key><Position>4</Position><TextAlignment>Ne" & _
        "ar</TextAlignment><Width>33</Width></Column4><Column5 ID=""HaT""><Caption>Ha. T.<" & _
        "/Caption><DataMember>HaT</DataMember><Key>HaT</Key><Position>5</Position><TextAl" & _
        "ignment>Far</TextAlignment><Width>53</Width></Column5><Column6 ID=""MaxT""><Capti" & _
        "on>Max. T.</Caption><DataMember>MaxT</DataMember><Key>MaxT</Key><Position>6</Pos" & _
        "ition><TextAlignment>Far</TextAlignment><Width>53</Width></Column6><Column7 ID=""" & _
        "EntrgdT""><Caption>Entr. T.</Caption><DataMember>EntrgdT</DataMember><Key>EntrgdT" & _
        "</Key><Position>7</Position><TextAlignment>Far</TextAlignment><Width>53</Width></" & _
        "Column7><Column8 ID=""HaB""><Caption>Ha. B.</Caption><DataMember>HaB</DataMember>" & _
        "<Key>HaB</Key><Position>8</Position><TextAlignment>Far</TextAlignment><Width>53<" & _
        "/Width></Column8><Column9 ID=""MaxB""><Caption>Max. B.</Caption><DataMember>MaxB<" & _
        "/DataMember><Key>MaxB</Key><Position>9</Position><TextAlignment>Far</TextAlignmen" & _
        "t><Width>53</Width></Column9><Column10 ID=""EntrgdB""><Caption>Entr. B.</Caption>" & _
        "<DataMember>EntrgdB</DataMember><Key>EntrgdB</Key><Position>10</Position><TextAli" & _
        "gnment>Far</TextAlignment><Width>53</Width></Column10></Columns><GroupCondition I" & _
        "D="""" /><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>6</ColIndex>" & _
        "</SortKey0></SortKeys></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "BdgCartillistaVendimia"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDCartillista"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(688, 313)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.Static
        Me.Grid.ViewName = "frmBdgCIEntregado"
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(688, 425)
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(224, 26)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 425)
        '
        'FwiIDCartillista
        '
        Me.FwiIDCartillista.EntityName = "BdgCartillista"
        Me.FwiIDCartillista.Location = New System.Drawing.Point(88, 46)
        Me.FwiIDCartillista.Name = "FwiIDCartillista"
        Me.FwiIDCartillista.PrimaryDataFields = "IDCartillista"
        Me.FwiIDCartillista.SecondaryDataFields = "IDCartillista"
        Me.FwiIDCartillista.Size = New System.Drawing.Size(88, 21)
        Me.FwiIDCartillista.TabIndex = 1
        Me.FwiIDCartillista.ViewName = "tbBdgCartillista"
        '
        'lblFwiIDCartillista
        '
        Me.lblFwiIDCartillista.Location = New System.Drawing.Point(9, 46)
        Me.lblFwiIDCartillista.Name = "lblFwiIDCartillista"
        Me.lblFwiIDCartillista.Size = New System.Drawing.Size(44, 17)
        Me.lblFwiIDCartillista.TabIndex = 5
        Me.lblFwiIDCartillista.Text = "Cartilla"
        '
        'fwiIDProveedor
        '
        Me.fwiIDProveedor.EntityName = "Proveedor"
        Me.fwiIDProveedor.Location = New System.Drawing.Point(336, 24)
        Me.fwiIDProveedor.Name = "fwiIDProveedor"
        Me.fwiIDProveedor.PrimaryDataFields = "IDProveedor"
        Me.fwiIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.fwiIDProveedor.Size = New System.Drawing.Size(88, 21)
        Me.fwiIDProveedor.TabIndex = 2
        Me.fwiIDProveedor.ViewName = "tbMaestroProveedor"
        '
        'lblfwiIDProveedor
        '
        Me.lblfwiIDProveedor.Location = New System.Drawing.Point(248, 24)
        Me.lblfwiIDProveedor.Name = "lblfwiIDProveedor"
        Me.lblfwiIDProveedor.Size = New System.Drawing.Size(62, 17)
        Me.lblfwiIDProveedor.TabIndex = 7
        Me.lblfwiIDProveedor.Text = "Proveedor"
        '
        'fwiEntregadoT
        '
        Me.fwiEntregadoT.Enabled = False
        Me.fwiEntregadoT.Location = New System.Drawing.Point(360, 8)
        Me.fwiEntregadoT.Name = "fwiEntregadoT"
        Me.fwiEntregadoT.Size = New System.Drawing.Size(67, 21)
        Me.fwiEntregadoT.TabIndex = 8
        '
        'lblfwiEntregadoT
        '
        Me.lblfwiEntregadoT.Location = New System.Drawing.Point(304, 8)
        Me.lblfwiEntregadoT.Name = "lblfwiEntregadoT"
        Me.lblfwiEntregadoT.Size = New System.Drawing.Size(50, 17)
        Me.lblfwiEntregadoT.TabIndex = 9
        Me.lblfwiEntregadoT.Text = "Entrg. T"
        '
        'fwiEntregadoB
        '
        Me.fwiEntregadoB.Enabled = False
        Me.fwiEntregadoB.Location = New System.Drawing.Point(616, 8)
        Me.fwiEntregadoB.Name = "fwiEntregadoB"
        Me.fwiEntregadoB.Size = New System.Drawing.Size(67, 21)
        Me.fwiEntregadoB.TabIndex = 7
        '
        'lblfwiEntregadoB
        '
        Me.lblfwiEntregadoB.Location = New System.Drawing.Point(560, 8)
        Me.lblfwiEntregadoB.Name = "lblfwiEntregadoB"
        Me.lblfwiEntregadoB.Size = New System.Drawing.Size(51, 17)
        Me.lblfwiEntregadoB.TabIndex = 10
        Me.lblfwiEntregadoB.Text = "Entrg. B"
        '
        'fwiMaxT
        '
        Me.fwiMaxT.Enabled = False
        Me.fwiMaxT.Location = New System.Drawing.Point(224, 8)
        Me.fwiMaxT.Name = "fwiMaxT"
        Me.fwiMaxT.Size = New System.Drawing.Size(67, 21)
        Me.fwiMaxT.TabIndex = 2
        '
        'lblfwiMaxT
        '
        Me.lblfwiMaxT.Location = New System.Drawing.Point(168, 8)
        Me.lblfwiMaxT.Name = "lblfwiMaxT"
        Me.lblfwiMaxT.Size = New System.Drawing.Size(42, 17)
        Me.lblfwiMaxT.TabIndex = 11
        Me.lblfwiMaxT.Text = "Max. T"
        '
        'fwiMaxB
        '
        Me.fwiMaxB.Enabled = False
        Me.fwiMaxB.Location = New System.Drawing.Point(488, 8)
        Me.fwiMaxB.Name = "fwiMaxB"
        Me.fwiMaxB.Size = New System.Drawing.Size(67, 21)
        Me.fwiMaxB.TabIndex = 5
        '
        'lblfwiMaxB
        '
        Me.lblfwiMaxB.Location = New System.Drawing.Point(432, 8)
        Me.lblfwiMaxB.Name = "lblfwiMaxB"
        Me.lblfwiMaxB.Size = New System.Drawing.Size(43, 17)
        Me.lblfwiMaxB.TabIndex = 12
        Me.lblfwiMaxB.Text = "Max. B"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblfwiMaxB)
        Me.Panel1.Controls.Add(Me.fwiEntregadoB)
        Me.Panel1.Controls.Add(Me.lblfwiEntregadoB)
        Me.Panel1.Controls.Add(Me.fwiMaxT)
        Me.Panel1.Controls.Add(Me.lblfwiMaxT)
        Me.Panel1.Controls.Add(Me.fwiEntregadoT)
        Me.Panel1.Controls.Add(Me.fwiMaxB)
        Me.Panel1.Controls.Add(Me.lblfwiEntregadoT)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 313)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(688, 32)
        Me.Panel1.TabIndex = 1
        '
        'fwiVendimia
        '
        fwiVendimia_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Vendimia""" & _
        "><Caption>Vendimia</Caption><DataMember>Vendimia</DataMember><Key>Vendimia</Key>" & _
        "<Position>0</Position></Column0></Columns><GroupCondition ID="""" /></RootTable><R" & _
        "owWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedSty" & _
        "le></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle<" & _
        "/PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>Card" & _
        "CaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoForm" & _
        "atStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBox" & _
        "InfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</Prede" & _
        "finedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderForma" & _
        "tStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedSt" & _
        "yle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatSty" & _
        "le><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFo" & _
        "rmatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatS" & _
        "tyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</" & _
        "PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Fla" & _
        "t</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><Bu" & _
        "ttonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</Visu" & _
        "alStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><G" & _
        "roupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection" & _
        "><DisplayMember>Vendimia</DisplayMember><ValueMember>Vendimia</ValueMember></Grid" & _
        "EXLayoutData>"
        Me.fwiVendimia.DesignTimeLayout = fwiVendimia_DesignTimeLayout
        Me.fwiVendimia.DisplayMember = "Vendimia"
        Me.fwiVendimia.Location = New System.Drawing.Point(88, 24)
        Me.fwiVendimia.Name = "fwiVendimia"
        Me.fwiVendimia.SecondaryDataFields = "Vendimia"
        Me.fwiVendimia.SelectedIndex = -1
        Me.fwiVendimia.SelectedItem = Nothing
        Me.fwiVendimia.Size = New System.Drawing.Size(67, 21)
        Me.fwiVendimia.TabIndex = 0
        Me.fwiVendimia.Value = Nothing
        Me.fwiVendimia.ValueMember = "Vendimia"
        Me.fwiVendimia.ViewName = "tbBdgVendimia"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 17)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Vendimia"
        '
        'LbTipoCartillista
        '
        Me.LbTipoCartillista.Location = New System.Drawing.Point(248, 46)
        Me.LbTipoCartillista.Name = "LbTipoCartillista"
        Me.LbTipoCartillista.Size = New System.Drawing.Size(86, 17)
        Me.LbTipoCartillista.TabIndex = 33
        Me.LbTipoCartillista.Text = "Tipo Cartillista"
        '
        'CmbTipoCartillista
        '
        CmbTipoCartillista_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrors" & _
        "FormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWith" & _
        "ErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedS" & _
        "tyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionForma" & _
        "tStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Pre" & _
        "definedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatSt" & _
        "yle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle><" & _
        "/GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Pred" & _
        "efinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewR" & _
        "owFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><Predefine" & _
        "dStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><Pre" & _
        "definedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><Selected" & _
        "InactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle" & _
        "></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><" & _
        "FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>F" & _
        "lat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEd" & _
        "it>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible" & _
        ">False</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutD" & _
        "ata>"
        Me.CmbTipoCartillista.DesignTimeLayout = CmbTipoCartillista_DesignTimeLayout
        Me.CmbTipoCartillista.Location = New System.Drawing.Point(336, 46)
        Me.CmbTipoCartillista.Name = "CmbTipoCartillista"
        Me.CmbTipoCartillista.SelectedIndex = -1
        Me.CmbTipoCartillista.SelectedItem = Nothing
        Me.CmbTipoCartillista.Size = New System.Drawing.Size(88, 21)
        Me.CmbTipoCartillista.TabIndex = 3
        Me.CmbTipoCartillista.Value = Nothing
        '
        'BdgCIEntregado
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "BdgCartillistaVendimia"
        Me.KeyField = "IDCartillista"
        Me.Name = "BdgCIEntregado"
        Me.ViewName = "frmBdgCIEntregado"
        Me.CIMntoGridPanel.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)

    End Sub

    Friend WithEvents FwiIDCartillista As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDCartillista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIDProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiEntregadoT As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiEntregadoT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiEntregadoB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiEntregadoB As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiMaxT As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiMaxT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiMaxB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiMaxB As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fwiVendimia As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LbTipoCartillista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTipoCartillista As Cyrinex.Expertis.Engine.UI.ComboBox
End Class
