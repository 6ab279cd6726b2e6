Option Explicit On 
Option Strict On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIGastosPendientes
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

    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents fwiIdFacturaOtros As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents fwiIdFacturaDespacho As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents fwiIdFacturaPortes As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents fwiIdAlbaranDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiIdAlbaranHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIdCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim _Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim _fwiIdFacturaOtros_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim _fwiIdFacturaDespacho_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim _fwiIdFacturaPortes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIdFacturaOtros = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.fwiIdFacturaDespacho = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.fwiIdFacturaPortes = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.fwiIdAlbaranDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiIdAlbaranHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIdCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterPanel.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(656, 233)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NFacturaPortes", "FacturaCompraCabecera", "NFactura", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFactura", "IDFacturaPortes")}), CType(Nothing, String)), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NFacturaDespacho", "FacturaCompraCabecera", "NFactura", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFactura", "IDFacturaDespacho")}), CType(Nothing, String)), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NFacturaOtros", "FacturaCompraCabecera", "NFactura", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFactura", "IDFacturaOtros")}), CType(Nothing, String))})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        _Grid_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDAlbaran""" & _
            "><Caption>IDAlbaran</Caption><DataMember>IDAlbaran</DataMember><EditType>NoEdit<" & _
            "/EditType><Key>IDAlbaran</Key><Position>0</Position><Visible>False</Visible></Co" & _
            "lumn0><Column1 ID=""NAlbaran""><Caption>Albarán</Caption><DataMember>NAlbaran</Dat" & _
            "aMember><EditType>NoEdit</EditType><Key>NAlbaran</Key><Position>1</Position></Co" & _
            "lumn1><Column2 ID=""IDCliente""><Caption>Cliente</Caption><DataMember>DescCliente" & _
            "</DataMember><EditType>NoEdit</EditType><Key>IDCliente</Key><Position>2</Position" & _
            "></Column2><Column3 ID=""FechaAlbaran""><Caption>Fecha</Caption><DataMember>Fecha" & _
            "Albaran</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditT" & _
            "ype>NoEdit</EditType><FormatString>d</FormatString><Key>FechaAlbaran</Key><Posit" & _
            "ion>3</Position><Width>78</Width></Column3><Column4 ID=""IDCondicionEnvio""><Capt" & _
            "ion>IDCondicionEnvio</Caption><DataMember>IDCondicionEnvio</DataMember><EditType" & _
            ">NoEdit</EditType><Key>IDCondicionEnvio</Key><Position>4</Position><Visible>Fals" & _
            "e</Visible></Column4><Column5 ID=""DescCondicionEnvio""><Caption>DescCondicionEn" & _
            "vio</Caption><DataMember>DescCondicionEnvio</DataMember><EditType>NoEdit</EditTy" & _
            "pe><Key>DescCondicionEnvio</Key><Position>5</Position><Visible>False</Visible></" & _
            "Column5><Column6 ID=""FacturaPortes""><Caption>FacturaPortes</Caption><ColumnType" & _
            ">CheckBox</ColumnType><DataMember>FacturaPortes</DataMember><EditType>NoEdit</Ed" & _
            "itType><Key>FacturaPortes</Key><Position>6</Position><Visible>False</Visible></C" & _
            "olumn6><Column7 ID=""FacturaDespacho""><Caption>FacturaDespacho</Caption><ColumnT" & _
            "ype>CheckBox</ColumnType><DataMember>FacturaDespacho</DataMember><EditType>NoEdi" & _
            "t</EditType><Key>FacturaDespacho</Key><Position>7</Position><Visible>False</Visib" & _
            "le></Column7><Column8 ID=""FacturaOtros""><Caption>FacturaOtros</Caption><ColumnT" & _
            "ype>CheckBox</ColumnType><DataMember>FacturaOtros</DataMember><EditType>NoEdit</" & _
            "EditType><Key>FacturaOtros</Key><Position>8</Position><Visible>False</Visible></C" & _
            "olumn8><Column9 ID=""IDFacturaPortes""><Caption>IDFactura Portes</Caption><DataMe" & _
            "mber>IDFacturaPortes</DataMember><EditType>NoEdit</EditType><Key>IDFacturaPortes<" & _
            "/Key><Position>9</Position><Visible>False</Visible></Column9><Column10 ID=""IDFac" & _
            "turaDespacho""><Caption>IDFactura Despacho</Caption><DataMember>IDFacturaDespacho" & _
            "</DataMember><EditType>NoEdit</EditType><Key>IDFacturaDespacho</Key><Position>10<" & _
            "/Position><Visible>False</Visible></Column10><Column11 ID=""IDFacturaOtros""><Cap" & _
            "tion>IDFactura Otros</Caption><DataMember>IDFacturaOtros</DataMember><EditType>N" & _
            "oEdit</EditType><Key>IDFacturaOtros</Key><Position>11</Position><Visible>False</V" & _
            "isible></Column11><Column12 ID=""NFacturaPortes""><Caption>Factura Portes</Captio" & _
            "n><DataMember>NFacturaPortes</DataMember><Key>NFacturaPortes</Key><Position>12</P" & _
            "osition></Column12><Column13 ID=""NFacturaDespacho""><Caption>Factura Despacho</Ca" & _
            "ption><DataMember>NFacturaDespacho</DataMember><Key>NFacturaDespacho</Key><Positi" & _
            "on>13</Position><Width>119</Width></Column13><Column14 ID=""NFacturaOtros""><Capt" & _
            "ion>Factura Otros</Caption><DataMember>NFacturaOtros</DataMember><Key>NFacturaOt" & _
            "ros</Key><Position>14</Position></Column14></Columns><GroupCondition ID="""" /></" & _
            "RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = _Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Flat
        Me.Grid.EntityName = "AlbaranVentaCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDAlbaran"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(656, 233)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCTLCIFacturasGastoPendientes"
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.fwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.Label8)
        Me.FilterPanel.Controls.Add(Me.Label7)
        Me.FilterPanel.Controls.Add(Me.Label6)
        Me.FilterPanel.Controls.Add(Me.Label5)
        Me.FilterPanel.Controls.Add(Me.Label4)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.fwiIdAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.fwiIdAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.fwiIdFacturaOtros)
        Me.FilterPanel.Controls.Add(Me.fwiIdFacturaDespacho)
        Me.FilterPanel.Controls.Add(Me.fwiIdFacturaPortes)
        Me.FilterPanel.Controls.Add(Me.fwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiFechaHasta)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 233)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(656, 104)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(224, 26)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 26)
        Me.Menubar.Name = "Menubar"
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(656, 337)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(656, 337)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(146, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Factura Portes Pendiente"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(142, 17)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Factura Otros Pendiente"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(295, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Albarán desde"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(503, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 17)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "hasta"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(295, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 17)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Fecha desde"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.Location = New System.Drawing.Point(543, 48)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(104, 21)
        Me.fwiFechaHasta.TabIndex = 6
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.Location = New System.Drawing.Point(391, 48)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(104, 21)
        Me.fwiFechaDesde.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(166, 17)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Factura Despacho Pendiente"
        '
        'fwiIdFacturaOtros
        '
        _fwiIdFacturaOtros_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Ca" & _
            "ption>Pendiente</Caption><DataMember>Text</DataMember><Key>Text</Key><Position>0" & _
            "</Position></Column0><Column1 ID=""Value""><Caption>Value</Caption><DataMember>Va" & _
            "lue</DataMember><Key>Value</Key><Position>1</Position><Visible>False</Visible></" & _
            "Column1></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle>" & _
            "<PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormat" & _
            "Style><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkF" & _
            "ormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</Pred" & _
            "efinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle" & _
            ">GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRow" & _
            "FormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowForma" & _
            "tStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></H" & _
            "eaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</P" & _
            "redefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormat" & _
            "Style</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>Sel" & _
            "ectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatSt" & _
            "yle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInact" & _
            "iveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>" & _
            "125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppear" & _
            "ance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdi" & _
            "t><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxV" & _
            "isible><HideSelection>Highlight</HideSelection><DisplayMember>Text</DisplayMember" & _
            "><ValueMember>Value</ValueMember></GridEXLayoutData>"
        Me.fwiIdFacturaOtros.DesignTimeLayout = _fwiIdFacturaOtros_DesignTimeLayout
        Me.fwiIdFacturaOtros.DisplayMember = "Text"
        Me.fwiIdFacturaOtros.Location = New System.Drawing.Point(183, 72)
        Me.fwiIdFacturaOtros.Name = "fwiIdFacturaOtros"
        Me.fwiIdFacturaOtros.SelectedIndex = -1
        Me.fwiIdFacturaOtros.SelectedItem = Nothing
        Me.fwiIdFacturaOtros.Size = New System.Drawing.Size(104, 21)
        Me.fwiIdFacturaOtros.TabIndex = 2
        Me.fwiIdFacturaOtros.Value = Nothing
        Me.fwiIdFacturaOtros.ValueMember = "Value"
        '
        'fwiIdFacturaDespacho
        '
        _fwiIdFacturaDespacho_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Ca" & _
            "ption>Pendiente</Caption><DataMember>Text</DataMember><Key>Text</Key><Position>0" & _
            "</Position></Column0><Column1 ID=""Value""><Caption>Value</Caption><DataMember>Va" & _
            "lue</DataMember><Key>Value</Key><Position>1</Position><Visible>False</Visible></" & _
            "Column1></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle>" & _
            "<PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormat" & _
            "Style><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkF" & _
            "ormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</Pred" & _
            "efinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle" & _
            ">GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRow" & _
            "FormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowForma" & _
            "tStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></H" & _
            "eaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</P" & _
            "redefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormat" & _
            "Style</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>Sel" & _
            "ectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatSt" & _
            "yle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInact" & _
            "iveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>" & _
            "125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppear" & _
            "ance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdi" & _
            "t><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxV" & _
            "isible><HideSelection>Highlight</HideSelection><DisplayMember>Text</DisplayMember" & _
            "><ValueMember>Value</ValueMember></GridEXLayoutData>"
        Me.fwiIdFacturaDespacho.DesignTimeLayout = _fwiIdFacturaDespacho_DesignTimeLayout
        Me.fwiIdFacturaDespacho.DisplayMember = "Text"
        Me.fwiIdFacturaDespacho.Location = New System.Drawing.Point(183, 48)
        Me.fwiIdFacturaDespacho.Name = "fwiIdFacturaDespacho"
        Me.fwiIdFacturaDespacho.SelectedIndex = -1
        Me.fwiIdFacturaDespacho.SelectedItem = Nothing
        Me.fwiIdFacturaDespacho.Size = New System.Drawing.Size(104, 21)
        Me.fwiIdFacturaDespacho.TabIndex = 1
        Me.fwiIdFacturaDespacho.Value = Nothing
        Me.fwiIdFacturaDespacho.ValueMember = "Value"
        '
        'fwiIdFacturaPortes
        '
        _fwiIdFacturaPortes_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Ca" & _
            "ption>Pendiente</Caption><DataMember>Text</DataMember><Key>Text</Key><Position>0" & _
            "</Position></Column0><Column1 ID=""Value""><Caption>Value</Caption><DataMember>Va" & _
            "lue</DataMember><Key>Value</Key><Position>1</Position><Visible>False</Visible></" & _
            "Column1></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle>" & _
            "<PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormat" & _
            "Style><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkF" & _
            "ormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</Pred" & _
            "efinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle" & _
            ">GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRow" & _
            "FormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowForma" & _
            "tStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></H" & _
            "eaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</P" & _
            "redefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormat" & _
            "Style</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>Sel" & _
            "ectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatSt" & _
            "yle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInact" & _
            "iveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>" & _
            "125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppear" & _
            "ance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdi" & _
            "t><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxV" & _
            "isible><HideSelection>Highlight</HideSelection><DisplayMember>Text</DisplayMember" & _
            "><ValueMember>Value</ValueMember></GridEXLayoutData>"
        Me.fwiIdFacturaPortes.DesignTimeLayout = _fwiIdFacturaPortes_DesignTimeLayout
        Me.fwiIdFacturaPortes.DisplayMember = "Text"
        Me.fwiIdFacturaPortes.Location = New System.Drawing.Point(183, 24)
        Me.fwiIdFacturaPortes.Name = "fwiIdFacturaPortes"
        Me.fwiIdFacturaPortes.SelectedIndex = -1
        Me.fwiIdFacturaPortes.SelectedItem = Nothing
        Me.fwiIdFacturaPortes.Size = New System.Drawing.Size(104, 21)
        Me.fwiIdFacturaPortes.TabIndex = 0
        Me.fwiIdFacturaPortes.Value = Nothing
        Me.fwiIdFacturaPortes.ValueMember = "Value"
        '
        'fwiIdAlbaranDesde
        '
        Me.fwiIdAlbaranDesde.DisplayField = "NAlbaran"
        Me.fwiIdAlbaranDesde.EntityName = "AlbaranVentaCabecera"
        Me.fwiIdAlbaranDesde.Location = New System.Drawing.Point(391, 24)
        Me.fwiIdAlbaranDesde.Name = "fwiIdAlbaranDesde"
        Me.fwiIdAlbaranDesde.SecondaryDataFields = "IDAlbaran"
        Me.fwiIdAlbaranDesde.Size = New System.Drawing.Size(104, 21)
        Me.fwiIdAlbaranDesde.TabIndex = 3
        Me.fwiIdAlbaranDesde.ViewName = "tbAlbaranVentaCabecera"
        '
        'fwiIdAlbaranHasta
        '
        Me.fwiIdAlbaranHasta.DisplayField = "NAlbaran"
        Me.fwiIdAlbaranHasta.EntityName = "AlbaranVentaCabecera"
        Me.fwiIdAlbaranHasta.Location = New System.Drawing.Point(543, 24)
        Me.fwiIdAlbaranHasta.Name = "fwiIdAlbaranHasta"
        Me.fwiIdAlbaranHasta.SecondaryDataFields = "IDAlbaran"
        Me.fwiIdAlbaranHasta.Size = New System.Drawing.Size(104, 21)
        Me.fwiIdAlbaranHasta.TabIndex = 4
        Me.fwiIdAlbaranHasta.ViewName = "tbAlbaranVentaCabecera"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(503, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 17)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "hasta"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(295, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 17)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Cliente"
        '
        'fwiIdCliente
        '
        Me.fwiIdCliente.DisplayField = "IDCliente"
        Me.fwiIdCliente.EntityName = "Cliente"
        Me.fwiIdCliente.Location = New System.Drawing.Point(391, 72)
        Me.fwiIdCliente.Name = "fwiIdCliente"
        Me.fwiIdCliente.SecondaryDataFields = "IDCliente"
        Me.fwiIdCliente.Size = New System.Drawing.Size(104, 21)
        Me.fwiIdCliente.TabIndex = 7
        Me.fwiIdCliente.ViewName = "tbMaestroCliente"
        '
        'CIGastosPendientes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(664, 421)
        Me.EntityName = "AlbaranVentaCabecera"
        Me.KeyField = "IDAlbaran"
        Me.Name = "CIGastosPendientes"
        Me.ViewName = "vCTLCIFacturasGastoPendientes"
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)

    End Sub

End Class
