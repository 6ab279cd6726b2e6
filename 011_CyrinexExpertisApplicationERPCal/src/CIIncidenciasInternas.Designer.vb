Partial Class CIIncidenciasInternas
#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblFechaCierreHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaCierreDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIncidencia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblIncidencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCausa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaCierreHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AdvSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaCierreDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents CmbCerrada As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvCuenta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvLocalizacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCausa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblSubfamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCerrada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCuenta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblLocalizacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.AdvCausa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCausa = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaCierreHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaCierreHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblSubfamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaCierreDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaCierreDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbCerrada = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblCerrada = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCuenta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCuenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvLocalizacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblLocalizacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIncidencia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblIncidencia = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CIMntoGridPanel.suspendlayout()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.suspendlayout()
        Me.MainPanel.SuspendLayout()
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDInciden" & _
        "cia""><Caption>Número</Caption><DataMember>IDIncidencia</DataMember><Key>IDInciden" & _
        "cia</Key><Position>0</Position><TextAlignment>Near</TextAlignment><Width>67</Wid" & _
        "th></Column0><Column1 ID=""DescIncidencia""><Caption>Descripción</Caption><DataMe" & _
        "mber>DescIncidencia</DataMember><Key>DescIncidencia</Key><Position>1</Position><" & _
        "TextAlignment>Near</TextAlignment><Width>267</Width></Column1><Column2 ID=""Texto" & _
        """><Caption>Texto</Caption><DataMember>Texto</DataMember><Key>Texto</Key><Positio" & _
        "n>2</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column" & _
        "2><Column3 ID=""IDCliente""><Caption>IDCliente</Caption><DataMember>IDCliente</Da" & _
        "taMember><Key>IDCliente</Key><Position>3</Position><TextAlignment>Near</TextAlign" & _
        "ment><Visible>False</Visible></Column3><Column4 ID=""IDAlbaran""><Caption>IDAlbar" & _
        "an</Caption><DataMember>IDAlbaran</DataMember><Key>IDAlbaran</Key><Position>4</Po" & _
        "sition><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column4><Colum" & _
        "n5 ID=""IDArticulo""><Caption>Referencia</Caption><DataMember>IDArticulo</DataMemb" & _
        "er><Key>IDArticulo</Key><Position>5</Position><TextAlignment>Near</TextAlignment>" & _
        "<Width>87</Width></Column5><Column6 ID=""IDOrden""><Caption>IDOrden</Caption><Data" & _
        "Member>IDOrden</DataMember><Key>IDOrden</Key><Position>6</Position><TextAlignment" & _
        ">Far</TextAlignment><Visible>False</Visible></Column6><Column7 ID=""IDLocalizacio" & _
        "n""><Caption>IDLocalizacion</Caption><DataMember>IDLocalizacion</DataMember><Key>ID" & _
        "Localizacion</Key><Position>7</Position><TextAlignment>Near</TextAlignment><Visib" & _
        "le>False</Visible></Column7><Column8 ID=""IDCausa""><Caption>IDCausa</Caption><Dat" & _
        "aMember>IDCausa</DataMember><Key>IDCausa</Key><Position>8</Position><TextAlignment" & _
        ">Near</TextAlignment><Visible>False</Visible></Column8><Column9 ID=""IDCuenta""><Ca" & _
        "ption>IDCuenta</Caption><DataMember>IDCuenta</DataMember><Key>IDCuenta</Key><Posit" & _
        "ion>9</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Colum" & _
        "n9><Column10 ID=""Cerrada""><Caption>Cerrada</Caption><DataMember>Cerrada</DataMemb" & _
        "er><Key>Cerrada</Key><Position>10</Position><TextAlignment>Near</TextAlignment><Vi" & _
        "sible>False</Visible></Column10><Column11 ID=""FechaCierre""><Caption>F.Cierre</Ca" & _
        "ption><DataMember>FechaCierre</DataMember><Key>FechaCierre</Key><Position>11</Posi" & _
        "tion><TextAlignment>Near</TextAlignment><Width>67</Width></Column11><Column12 ID=" & _
        """DescArticulo""><Caption>DescArticulo</Caption><DataMember>DescArticulo</DataMembe" & _
        "r><Key>DescArticulo</Key><Position>12</Position><TextAlignment>Near</TextAlignmen" & _
        "t><Visible>False</Visible></Column12><Column13 ID=""DescCausa""><Caption>DescCausa" & _
        "</Caption><DataMember>DescCausa</DataMember><Key>DescCausa</Key><Position>13</Posi" & _
        "tion><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column13><Colum" & _
        "n14 ID=""DescLocalizacion""><Caption>DescLocalizacion</Caption><DataMember>DescLoca" & _
        "lizacion</DataMember><Key>DescLocalizacion</Key><Position>14</Position><TextAlign" & _
        "ment>Near</TextAlignment><Visible>False</Visible></Column14><Column15 ID=""DescCl" & _
        "iente""><Caption>Cliente</Caption><DataMember>DescCliente</DataMember><Key>DescCli" & _
        "ente</Key><Position>15</Position><TextAlignment>Near</TextAlignment><Width>160</W" & _
        "idth></Column15></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "IncidenciaInterna"
        Me.Grid.KeyField = "IDIncidencia"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(696, 343)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vfrmCIIncidenciasInternas"
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(696, 343)
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblCausa)
        Me.FilterPanel.Controls.Add(Me.AdvCausa)
        Me.FilterPanel.Controls.Add(Me.LblFechaCierreHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaCierreHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblSubfamilia)
        Me.FilterPanel.Controls.Add(Me.AdvSubFamilia)
        Me.FilterPanel.Controls.Add(Me.LblTipo)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
        Me.FilterPanel.Controls.Add(Me.LblFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.LblCliente)
        Me.FilterPanel.Controls.Add(Me.AdvCliente)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaCierreDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaCierreDesde)
        Me.FilterPanel.Controls.Add(Me.LblCerrada)
        Me.FilterPanel.Controls.Add(Me.CmbCerrada)
        Me.FilterPanel.Controls.Add(Me.LblCuenta)
        Me.FilterPanel.Controls.Add(Me.AdvCuenta)
        Me.FilterPanel.Controls.Add(Me.LblLocalizacion)
        Me.FilterPanel.Controls.Add(Me.AdvLocalizacion)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.LblIncidencia)
        Me.FilterPanel.Controls.Add(Me.AdvIncidencia)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 343)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(696, 120)
        '
        'Toolbar
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(184, 26)
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(696, 463)
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(696, 463)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'AdvCausa
        '
        Me.AdvCausa.DisplayField = "IDCausa"
        Me.AdvCausa.EntityName = "CausaNoCalidad"
        Me.AdvCausa.Location = New System.Drawing.Point(400, 64)
        Me.AdvCausa.Name = "AdvCausa"
        Me.AdvCausa.PrimaryDataFields = "IDCausa"
        Me.AdvCausa.SecondaryDataFields = "IDCausa"
        Me.AdvCausa.Size = New System.Drawing.Size(97, 21)
        Me.AdvCausa.TabIndex = 8
        Me.AdvCausa.ViewName = "tbMaestroCausaNoCalidad"
        '
        'LblCausa
        '
        Me.LblCausa.Location = New System.Drawing.Point(328, 64)
        Me.LblCausa.Name = "LblCausa"
        Me.LblCausa.Size = New System.Drawing.Size(39, 17)
        Me.LblCausa.TabIndex = 0
        Me.LblCausa.Text = "Causa"
        Me.LblCausa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaCierreHasta
        '
        Me.ClbFechaCierreHasta.Location = New System.Drawing.Point(216, 64)
        Me.ClbFechaCierreHasta.Name = "ClbFechaCierreHasta"
        Me.ClbFechaCierreHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaCierreHasta.TabIndex = 4
        '
        'LblFechaCierreHasta
        '
        Me.LblFechaCierreHasta.Location = New System.Drawing.Point(200, 64)
        Me.LblFechaCierreHasta.Name = "LblFechaCierreHasta"
        Me.LblFechaCierreHasta.Size = New System.Drawing.Size(9, 17)
        Me.LblFechaCierreHasta.TabIndex = 9
        Me.LblFechaCierreHasta.Text = "-"
        Me.LblFechaCierreHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.Location = New System.Drawing.Point(216, 40)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaHasta.TabIndex = 2
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(200, 40)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(9, 17)
        Me.LblFechaHasta.TabIndex = 10
        Me.LblFechaHasta.Text = "-"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvSubFamilia
        '
        Me.AdvSubFamilia.DisplayField = "IDSubFamilia"
        Me.AdvSubFamilia.EntityName = "Subfamilia"
        Me.AdvSubFamilia.Location = New System.Drawing.Point(592, 88)
        Me.AdvSubFamilia.Name = "AdvSubFamilia"
        Me.AdvSubFamilia.PrimaryDataFields = "IDSubfamilia"
        Me.AdvSubFamilia.SecondaryDataFields = "IDSubfamilia"
        Me.AdvSubFamilia.Size = New System.Drawing.Size(96, 21)
        Me.AdvSubFamilia.TabIndex = 13
        Me.AdvSubFamilia.ViewName = "tbMaestroSubfamilia"
        '
        'LblSubfamilia
        '
        Me.LblSubfamilia.Location = New System.Drawing.Point(520, 88)
        Me.LblSubfamilia.Name = "LblSubfamilia"
        Me.LblSubfamilia.Size = New System.Drawing.Size(52, 17)
        Me.LblSubfamilia.TabIndex = 11
        Me.LblSubfamilia.Text = "Subfam."
        Me.LblSubfamilia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvTipo
        '
        Me.AdvTipo.DisplayField = "IDTipo"
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(592, 40)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.PrimaryDataFields = "IDTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(96, 21)
        Me.AdvTipo.TabIndex = 11
        Me.AdvTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(520, 40)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(28, 17)
        Me.LblTipo.TabIndex = 14
        Me.LblTipo.Text = "Tipo"
        Me.LblTipo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisplayField = "IDFamilia"
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(592, 64)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.PrimaryDataFields = "IDFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(96, 21)
        Me.AdvFamilia.TabIndex = 12
        Me.AdvFamilia.ViewName = "tbMaestroFamilia"
        '
        'LblFamilia
        '
        Me.LblFamilia.Location = New System.Drawing.Point(520, 64)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(45, 17)
        Me.LblFamilia.TabIndex = 16
        Me.LblFamilia.Text = "Familia"
        Me.LblFamilia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCliente
        '
        Me.AdvCliente.DisplayField = "IDCliente"
        Me.AdvCliente.EntityName = "Cliente"
        Me.AdvCliente.Location = New System.Drawing.Point(104, 88)
        Me.AdvCliente.Name = "AdvCliente"
        Me.AdvCliente.PrimaryDataFields = "IDCliente"
        Me.AdvCliente.SecondaryDataFields = "IDCliente"
        Me.AdvCliente.Size = New System.Drawing.Size(96, 21)
        Me.AdvCliente.TabIndex = 5
        Me.AdvCliente.ViewName = "tbMaestroCliente"
        '
        'LblCliente
        '
        Me.LblCliente.Location = New System.Drawing.Point(8, 88)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(43, 17)
        Me.LblCliente.TabIndex = 18
        Me.LblCliente.Text = "Cliente"
        Me.LblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.Location = New System.Drawing.Point(104, 40)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaDesde.TabIndex = 1
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(8, 43)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(76, 17)
        Me.LblFechaDesde.TabIndex = 20
        Me.LblFechaDesde.Text = "Fecha Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaCierreDesde
        '
        Me.ClbFechaCierreDesde.Location = New System.Drawing.Point(104, 64)
        Me.ClbFechaCierreDesde.Name = "ClbFechaCierreDesde"
        Me.ClbFechaCierreDesde.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaCierreDesde.TabIndex = 3
        '
        'LblFechaCierreDesde
        '
        Me.LblFechaCierreDesde.Location = New System.Drawing.Point(8, 64)
        Me.LblFechaCierreDesde.Name = "LblFechaCierreDesde"
        Me.LblFechaCierreDesde.Size = New System.Drawing.Size(92, 17)
        Me.LblFechaCierreDesde.TabIndex = 21
        Me.LblFechaCierreDesde.Text = "F. Cierre Desde"
        Me.LblFechaCierreDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbCerrada
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsF" & _
        "ormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithEr" & _
        "rorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyl" & _
        "e></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatSty" & _
        "le</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Predefin" & _
        "edStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><G" & _
        "roupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupR" & _
        "owFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedSt" & _
        "yle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatS" & _
        "tyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>Ro" & _
        "wFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedSt" & _
        "yle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFo" & _
        "rmatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></Selected" & _
        "InactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderC" & _
        "olor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonA" & _
        "ppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</All" & _
        "owEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupB" & _
        "yBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutData>"
        Me.CmbCerrada.DesignTimeLayout = GridEXLayout2
        Me.CmbCerrada.Location = New System.Drawing.Point(400, 16)
        Me.CmbCerrada.Name = "CmbCerrada"
        Me.CmbCerrada.SelectedIndex = -1
        Me.CmbCerrada.SelectedItem = Nothing
        Me.CmbCerrada.Size = New System.Drawing.Size(97, 21)
        Me.CmbCerrada.TabIndex = 6
        Me.CmbCerrada.Value = Nothing
        '
        'LblCerrada
        '
        Me.LblCerrada.Location = New System.Drawing.Point(328, 16)
        Me.LblCerrada.Name = "LblCerrada"
        Me.LblCerrada.Size = New System.Drawing.Size(49, 17)
        Me.LblCerrada.TabIndex = 22
        Me.LblCerrada.Text = "Cerrada"
        Me.LblCerrada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCuenta
        '
        Me.AdvCuenta.DisplayField = "IDCuenta"
        Me.AdvCuenta.EntityName = "CuentaNoCalidad"
        Me.AdvCuenta.Location = New System.Drawing.Point(400, 88)
        Me.AdvCuenta.Name = "AdvCuenta"
        Me.AdvCuenta.PrimaryDataFields = "IDCuenta"
        Me.AdvCuenta.SecondaryDataFields = "IDCuenta"
        Me.AdvCuenta.Size = New System.Drawing.Size(97, 21)
        Me.AdvCuenta.TabIndex = 9
        Me.AdvCuenta.ViewName = "tbMaestroCuentaNoCalidad"
        '
        'LblCuenta
        '
        Me.LblCuenta.Location = New System.Drawing.Point(328, 88)
        Me.LblCuenta.Name = "LblCuenta"
        Me.LblCuenta.Size = New System.Drawing.Size(57, 17)
        Me.LblCuenta.TabIndex = 23
        Me.LblCuenta.Text = "Cuenta I."
        Me.LblCuenta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvLocalizacion
        '
        Me.AdvLocalizacion.DisplayField = "IDLocalizacion"
        Me.AdvLocalizacion.EntityName = "Localizacion"
        Me.AdvLocalizacion.Location = New System.Drawing.Point(400, 40)
        Me.AdvLocalizacion.Name = "AdvLocalizacion"
        Me.AdvLocalizacion.PrimaryDataFields = "IDLocalizacion"
        Me.AdvLocalizacion.SecondaryDataFields = "IDLocalizacion"
        Me.AdvLocalizacion.Size = New System.Drawing.Size(97, 21)
        Me.AdvLocalizacion.TabIndex = 7
        Me.AdvLocalizacion.ViewName = "tbMaestroLocalizacion"
        '
        'LblLocalizacion
        '
        Me.LblLocalizacion.Location = New System.Drawing.Point(328, 40)
        Me.LblLocalizacion.Name = "LblLocalizacion"
        Me.LblLocalizacion.Size = New System.Drawing.Size(72, 17)
        Me.LblLocalizacion.TabIndex = 25
        Me.LblLocalizacion.Text = "Localización"
        Me.LblLocalizacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisplayField = "IDArticulo"
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(592, 16)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(96, 21)
        Me.AdvArticulo.TabIndex = 10
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(520, 16)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(64, 17)
        Me.LblArticulo.TabIndex = 27
        Me.LblArticulo.Text = "Referencia"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvIncidencia
        '
        Me.AdvIncidencia.DisplayField = "IDIncidencia"
        Me.AdvIncidencia.EntityName = "IncidenciaInterna"
        Me.AdvIncidencia.Location = New System.Drawing.Point(104, 16)
        Me.AdvIncidencia.Name = "AdvIncidencia"
        Me.AdvIncidencia.PrimaryDataFields = "IDIncidencia"
        Me.AdvIncidencia.SecondaryDataFields = "IDIncidencia"
        Me.AdvIncidencia.Size = New System.Drawing.Size(96, 21)
        Me.AdvIncidencia.TabIndex = 0
        Me.AdvIncidencia.ViewName = "tbIncidenciaInterna"
        '
        'LblIncidencia
        '
        Me.LblIncidencia.Location = New System.Drawing.Point(8, 20)
        Me.LblIncidencia.Name = "LblIncidencia"
        Me.LblIncidencia.Size = New System.Drawing.Size(76, 17)
        Me.LblIncidencia.TabIndex = 29
        Me.LblIncidencia.Text = "Reclamación"
        Me.LblIncidencia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CIIncidenciasInternas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(704, 549)
        Me.EntityName = "IncidenciaInterna"
        Me.KeyField = "IDIncidencia"
        Me.Name = "CIIncidenciasInternas"
        Me.ViewName = "vfrmCIIncidenciasInternas"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CIMntoGridPanel.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)

    End Sub

#End Region
End Class
