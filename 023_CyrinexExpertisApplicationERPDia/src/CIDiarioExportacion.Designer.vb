Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class CIDiarioExportacion
    Inherits CIDiarioContBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PanelTotales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblfwiTotalDescuadre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalDescuadre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalDebe As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalDebe As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalHaber As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalHaber As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fwiNContador As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Contador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PanelDoc As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fwiNDocumento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiNDocumento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PanelObra As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FwiIDObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiExportado As Cyrinex.Expertis.Engine.UI.ComboBox

    'Requerido por el Diseñador de Windows Forms
    'No se puede modificar con el Diseñador de Windows Forms.
    'Se puede modificar con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CIDiarioExportacion))
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.PanelTotales = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblfwiTotalDescuadre = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiTotalDescuadre = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblfwiTotalDebe = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiTotalDebe = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblfwiTotalHaber = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiTotalHaber = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.fwiNContador = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.Contador = New Cyrinex.Expertis.Engine.UI.Label()
        Me.PanelDoc = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.fwiNDocumento = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblfwiNDocumento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.PanelObra = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FwiIDObra = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiIDObra = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiExportado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.PanelTipoAutoMoneda.suspendlayout()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTotales.suspendlayout()
        Me.Panel1.suspendlayout()
        Me.PanelDoc.suspendlayout()
        Me.PanelObra.suspendlayout()
        '
        'fwiMoneda
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Moneda"">" & _
        "<Caption>Moneda</Caption><DataMember>Moneda</DataMember><Key>Moneda</Key><Positio" & _
        "n>0</Position></Column0><Column1 ID=""Abreviatura""><Caption>Abreviatura</Caption" & _
        "><DataMember>Abreviatura</DataMember><Key>Abreviatura</Key><Position>1</Position" & _
        "></Column1><Column2 ID=""DescMoneda""><Caption>DescMoneda</Caption><DataMember>De" & _
        "scMoneda</DataMember><Key>DescMoneda</Key><Position>2</Position><Visible>False</" & _
        "Visible></Column2></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsF" & _
        "ormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithEr" & _
        "rorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyl" & _
        "e></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatSt" & _
        "yle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Predef" & _
        "inedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle>" & _
        "<GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></Grou" & _
        "pRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Predefined" & _
        "Style></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowForm" & _
        "atStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyl" & _
        "e>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><Predefin" & _
        "edStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInact" & _
        "iveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></Se" & _
        "lectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatB" & _
        "orderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</" & _
        "ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>Fa" & _
        "lse</AllowEdit><ColumnHeaders>False</ColumnHeaders><ExpandableGroups>False</Expa" & _
        "ndableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight" & _
        "</HideSelection><DisplayMember>MONEDA</DisplayMember><ValueMember>MONEDA</ValueM" & _
        "ember></GridEXLayoutData>"
        Me.fwiMoneda.DesignTimeLayout = GridEXLayout1
        Me.fwiMoneda.Location = New System.Drawing.Point(46, 58)
        Me.fwiMoneda.Name = "fwiMoneda"
        Me.fwiMoneda.Size = New System.Drawing.Size(31, 21)
        Me.lblfwiMoneda.Location = New System.Drawing.Point(2, 58)
        Me.lblfwiMoneda.Name = "lblfwiMoneda"
        '
        'fwiIDTipoApunte
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDTipoApun" & _
        "te""><Caption>IDTipoApunte</Caption><DataMember>IDTipoApunte</DataMember><Key>IDT" & _
        "ipoApunte</Key><Position>0</Position></Column0><Column1 ID=""Abreviatura""><Capti" & _
        "on>Abreviatura</Caption><DataMember>Abreviatura</DataMember><Key>Abreviatura</Ke" & _
        "y><Position>1</Position></Column1><Column2 ID=""DescTipoApunte""><Caption>DescTip" & _
        "oApunte</Caption><DataMember>DescTipoApunte</DataMember><Key>DescTipoApunte</Key>" & _
        "<Position>2</Position></Column2></Columns><GroupCondition ID="""" /></RootTable><R" & _
        "owWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyl" & _
        "e></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</P" & _
        "redefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCap" & _
        "tionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatSt" & _
        "yle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoF" & _
        "ormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedS" & _
        "tyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle<" & _
        "/PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>Prev" & _
        "iewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><Predef" & _
        "inedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><" & _
        "PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><Selec" & _
        "tedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedSt" & _
        "yle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyl" & _
        "e><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance" & _
        ">Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowE" & _
        "dit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible" & _
        ">False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>" & _
        "Abreviatura</DisplayMember><ValueMember>IDTipoApunte</ValueMember></GridEXLayoutD" & _
        "ata>"
        Me.fwiIDTipoApunte.DesignTimeLayout = GridEXLayout2
        Me.fwiIDTipoApunte.Location = New System.Drawing.Point(46, 4)
        Me.fwiIDTipoApunte.Name = "fwiIDTipoApunte"
        Me.fwiIDTipoApunte.Size = New System.Drawing.Size(31, 21)
        Me.lblfwiIDTipoApunte.Name = "lblfwiIDTipoApunte"
        '
        'fwiTipoGeneracion
        '
        GridEXLayout3.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsF" & _
        "ormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithEr" & _
        "rorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyl" & _
        "e></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatSt" & _
        "yle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Predef" & _
        "inedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle>" & _
        "<GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></Grou" & _
        "pRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Predefined" & _
        "Style></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowForm" & _
        "atStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyl" & _
        "e>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><Predefin" & _
        "edStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInact" & _
        "iveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></Se" & _
        "lectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatB" & _
        "orderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</" & _
        "ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>Fa" & _
        "lse</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False" & _
        "</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutData>"
        Me.fwiTipoGeneracion.DesignTimeLayout = GridEXLayout3
        Me.fwiTipoGeneracion.Location = New System.Drawing.Point(16, 64)
        Me.fwiTipoGeneracion.Name = "fwiTipoGeneracion"
        Me.fwiTipoGeneracion.Size = New System.Drawing.Size(64, 21)
        Me.fwiTipoGeneracion.Visible = False
        Me.lblfwiTipoGeneracion.Location = New System.Drawing.Point(2, 31)
        Me.lblfwiTipoGeneracion.Name = "lblfwiTipoGeneracion"
        '
        'PanelTipoAutoMoneda
        '
        Me.PanelTipoAutoMoneda.Controls.Add(Me.FwiExportado)
        Me.PanelTipoAutoMoneda.Location = New System.Drawing.Point(346, 75)
        Me.PanelTipoAutoMoneda.Name = "PanelTipoAutoMoneda"
        Me.PanelTipoAutoMoneda.Size = New System.Drawing.Size(118, 86)
        Me.PanelTipoAutoMoneda.Controls.SetChildIndex(Me.fwiMoneda, 0)
        Me.PanelTipoAutoMoneda.Controls.SetChildIndex(Me.lblfwiMoneda, 0)
        Me.PanelTipoAutoMoneda.Controls.SetChildIndex(Me.fwiIDTipoApunte, 0)
        Me.PanelTipoAutoMoneda.Controls.SetChildIndex(Me.lblfwiIDTipoApunte, 0)
        Me.PanelTipoAutoMoneda.Controls.SetChildIndex(Me.fwiTipoGeneracion, 0)
        Me.PanelTipoAutoMoneda.Controls.SetChildIndex(Me.lblfwiTipoGeneracion, 0)
        Me.PanelTipoAutoMoneda.Controls.SetChildIndex(Me.FwiExportado, 0)
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Panel1)
        Me.FilterPanel.Controls.Add(Me.PanelDoc)
        Me.FilterPanel.Controls.Add(Me.PanelObra)
        Me.FilterPanel.Controls.Add(Me.PanelTotales)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 270)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelTipoAutoMoneda, 0)
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelTotales, 0)
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelObra, 0)
        Me.FilterPanel.Controls.SetChildIndex(Me.PanelDoc, 0)
        Me.FilterPanel.Controls.SetChildIndex(Me.Panel1, 0)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 270)
        '
        'Grid
        '
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream", CType(resources.GetObject("resource"), System.Windows.Forms.ImageListStreamer))
        GridEXLayout4.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
        GridEXLayout4.LayoutString = "<GridEXLayoutData><RootTable><AllowEdit>True</AllowEdit><Columns Collection=""true"">" & _
        "<Column0 ID=""IDCContable""><Caption>C. Contable</Caption><DataMember>IDCContable</DataMember><EditType>NoEdit</EditType><Key>IDCContable</Key><Position>0</Position><TextAlignment>Near</TextAlignment><Width>73</Width></Column0>" & _
        "<Column1 ID=""FechaApunte""><Caption>FechaApunte</Caption><DataMember>FechaApunte</DataMember><EditTarget>Text</EditTarget><EditType>NoEdit</EditType><FormatString>dd/MM/yyyy</FormatString><Key>FechaApunte</Key><Position>1</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column1>" & _
        "<Column2 ID=""NAsiento""><Caption>Núm. Asiento</Caption><DataMember>NAsiento</DataMember><EditType>NoEdit</EditType><Key>NAsiento</Key><Position>2</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column2>" & _
        "<Column3 ID=""DescApunte""><Caption>Desc. Apunte</Caption><DataMember>DescApunte</DataMember><EditType>NoEdit</EditType><Key>DescApunte</Key><Position>3</Position><TextAlignment>Near</TextAlignment><Width>140</Width></Column3>" & _
        "<Column4 ID=""DH""><Caption>D.H.</Caption><DataMember>DH</DataMember><EditType>NoEdit</EditType><Key>DH</Key><Position>4</Position><TextAlignment>Near</TextAlignment><Width>30</Width></Column4>" & _
        "<Column5 ID=""NDocumento""><Caption>Núm. Documento</Caption><DataMember>NDocumento</DataMember><EditType>NoEdit</EditType><Key>NDocumento</Key><Position>5</Position><TextAlignment>Near</TextAlignment><Width>60</Width></Column5>" & _
        "<Column6 ID=""IdObra""><Caption>Obra</Caption><DataMember>IDObra</DataMember><EditType>NoEdit</EditType><Key>IdObra</Key><Position>6</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible><Width>40</Width></Column6>" & _
        "<Column7 ID=""NObra""><Caption>Obra</Caption><DataMember>NObra</DataMember><Key>NObra</Key><Position>7</Position><Width>60</Width></Column7>" & _
        "<Column8 ID=""AbreviaturaIDTipoApunte""><Caption>Tipo</Caption><DataMember>AbreviaturaIDTipoApunte</DataMember><EditType>NoEdit</EditType><Key>AbreviaturaIDTipoApunte</Key><Position>8</Position><TextAlignment>Near</TextAlignment></Column8>" & _
        "<Column9 ID=""IDTipoApunte""><Caption>IDTipoApunte</Caption><DataMember>IDTipoApunte</DataMember><EditType>NoEdit</EditType><Key>IDTipoApunte</Key><Position>9</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column9>" & _
        "<Column10 ID=""ImpDebeA""><Caption>Debe A</Caption><DataMember>ImpDebeA</DataMember><EditTarget>Text</EditTarget><EditType>NoEdit</EditType><Key>ImpDebeA</Key><Position>10</Position><TextAlignment>Far</TextAlignment><Width>80</Width></Column10>" & _
        "<Column11 ID=""ImpHaberA""><Caption>Haber A</Caption><DataMember>ImpHaberA</DataMember><EditTarget>Text</EditTarget><EditType>NoEdit</EditType><Key>ImpHaberA</Key><Position>11</Position><TextAlignment>Far</TextAlignment><Width>80</Width></Column11>" & _
        "<Column12 ID=""ImpDebeB""><Caption>Debe B</Caption><DataMember>ImpDebeB</DataMember><EditTarget>Text</EditTarget><EditType>NoEdit</EditType><FormatString>#,0.0#######</FormatString><Key>ImpDebeB</Key><Position>12</Position><TextAlignment>Far</TextAlignment><Width>80</Width></Column12>" & _
        "<Column13 ID=""ImpHaberB""><Caption>Haber B</Caption><DataMember>ImpHaberB</DataMember><EditTarget>Text</EditTarget><EditType>NoEdit</EditType><FormatString>#,0.0#######</FormatString><Key>ImpHaberB</Key><Position>13</Position><TextAlignment>Far</TextAlignment><Width>80</Width></Column13>" & _
        "<Column14 ID=""IDApunte""><Caption>IDApunte</Caption><DataMember>IDApunte</DataMember><EditType>NoEdit</EditType><Key>IDApunte</Key><Position>14</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column14>" & _
        "<Column15 ID=""IDEjercicio""><Caption>IDEjercicio</Caption><DataMember>IDEjercicio</DataMember><EditType>NoEdit</EditType><Key>IDEjercicio</Key><Position>15</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column15>" & _
        "<Column16 ID=""ImpApunteA""><Caption>ImpApunteA</Caption><DataMember>ImpApunteA</DataMember><EditTarget>Text</EditTarget><EditType>NoEdit</EditType><FormatString>#,0.0#######</FormatString><Key>ImpApunteA</Key><Position>16</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column16>" & _
        "<Column17 ID=""ImpApunteB""><Caption>ImpApunteB</Caption><DataMember>ImpApunteB</DataMember><EditTarget>Text</EditTarget><EditType>NoEdit</EditType><FormatString>#,0.0#######</FormatString><Key>ImpApunteB</Key><Position>17</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column17>" & _
        "<Column18 ID=""IDDocumento""><Caption>IDDocumento</Caption><DataMember>IDDocumento</DataMember><EditType>NoEdit</EditType><Key>IDDocumento</Key><Position>18</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column18>" & _
        "<Column19 ID=""Mayor1""><Caption>Mayor1</Caption><DataMember>Mayor1</DataMember><EditType>NoEdit</EditType><Key>Mayor1</Key><Position>19</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column19>" & _
        "<Column20 ID=""Mayor2""><Caption>Mayor2</Caption><DataMember>Mayor2</DataMember><EditType>NoEdit</EditType><Key>Mayor2</Key><Position>20</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column20>" & _
        "<Column21 ID=""Mayor3""><Caption>Mayor3</Caption><DataMember>Mayor3</DataMember><EditType>NoEdit</EditType><Key>Mayor3</Key><Position>21</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column21>" & _
        "<Column22 ID=""Mayor4""><Caption>Mayor4</Caption><DataMember>Mayor4</DataMember><EditType>NoEdit</EditType><Key>Mayor4</Key><Position>22</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column22>" & _
        "<Column23 ID=""Mayor5""><Caption>Mayor5</Caption><DataMember>Mayor5</DataMember><EditType>NoEdit</EditType><Key>Mayor5</Key><Position>23</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column23>" & _
        "<Column24 ID=""Mayor6""><Caption>Mayor6</Caption><DataMember>Mayor6</DataMember><EditType>NoEdit</EditType><Key>Mayor6</Key><Position>24</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column24>" & _
        "<Column25 ID=""Mes""><Caption>Mes</Caption><DataMember>Mes</DataMember><EditType>NoEdit</EditType><Key>Mes</Key><Position>25</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column25>" & _
        "<Column26 ID=""MesCierre""><Caption>MesCierre</Caption><DataMember>MesCierre</DataMember><EditType>NoEdit</EditType><Key>MesCierre</Key><Position>26</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column26>" & _
        "<Column27 ID=""FechaIntroduccion""><Caption>FechaIntroduccion</Caption><DataMember>FechaIntroduccion</DataMember><EditTarget>Text</EditTarget><EditType>NoEdit</EditType><FormatString>dd/MM/yy</FormatString><Key>FechaIntroduccion</Key><Position>27</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column27>" & _
        "<Column28 ID=""ConciliacionAutomatica""><Caption>ConciliacionAutomatica</Caption><DataMember>ConciliacionAutomatica</DataMember><EditType>NoEdit</EditType><Key>ConciliacionAutomatica</Key><Position>28</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column28>" & _
        "<Column29 ID=""ConciliacionManual""><Caption>ConciliacionManual</Caption><DataMember>ConciliacionManual</DataMember><EditType>NoEdit</EditType><Key>ConciliacionManual</Key><Position>29</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column29>" & _
        "<Column30 ID=""TipoGeneracion""><Caption>TipoGeneracion</Caption><DataMember>TipoGeneracion</DataMember><EditType>NoEdit</EditType><Key>TipoGeneracion</Key><Position>30</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column30>" & _
        "<Column31 ID=""ExisteDesglose""><Caption>ExisteDesglose</Caption><DataMember>ExisteDesglose</DataMember><EditType>NoEdit</EditType><HeaderImageIndex>0</HeaderImageIndex><Key>ExisteDesglose</Key><Position>31</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible><Width>20</Width></Column31>" & _
        "<Column32 ID=""Exportado""><Caption>Exportado</Caption><ColumnType>CheckBox</ColumnType><DataMember>Exportado</DataMember><EditType>CheckBox</EditType><Key>Exportado</Key><Position>32</Position><Width>70</Width></Column32>" & _
        "</Columns><GroupCondition ID="""" /></RootTable><ImageList.ColorDepth>Depth8Bit</ImageList.ColorDepth><ImageList.ImageSize>16, 16</ImageList.ImageSize>" & _
        "<ImageList.ImageStream Reference=""GridEXLayoutData.ImageList.ImageStream"" /><ImageList.TransparentColor>Transparent</ImageList.TransparentColor></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout4
        Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(688, 232)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCTLCIDiarioContExportacion"
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 425)
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(357, 26)
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(688, 425)
        '
        'PanelTotales
        '
        Me.PanelTotales.Controls.Add(Me.lblfwiTotalDescuadre)
        Me.PanelTotales.Controls.Add(Me.fwiTotalDescuadre)
        Me.PanelTotales.Controls.Add(Me.lblfwiTotalDebe)
        Me.PanelTotales.Controls.Add(Me.fwiTotalDebe)
        Me.PanelTotales.Controls.Add(Me.lblfwiTotalHaber)
        Me.PanelTotales.Controls.Add(Me.fwiTotalHaber)
        Me.PanelTotales.Location = New System.Drawing.Point(366, 17)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Size = New System.Drawing.Size(318, 48)
        Me.PanelTotales.TabIndex = 72
        '
        'lblfwiTotalDescuadre
        '
        Me.lblfwiTotalDescuadre.Location = New System.Drawing.Point(216, 2)
        Me.lblfwiTotalDescuadre.Name = "lblfwiTotalDescuadre"
        Me.lblfwiTotalDescuadre.Size = New System.Drawing.Size(64, 17)
        Me.lblfwiTotalDescuadre.TabIndex = 72
        Me.lblfwiTotalDescuadre.Text = "Descuadre"
        '
        'fwiTotalDescuadre
        '
        Me.fwiTotalDescuadre.Enabled = False
        Me.fwiTotalDescuadre.Location = New System.Drawing.Point(216, 23)
        Me.fwiTotalDescuadre.Name = "fwiTotalDescuadre"
        Me.fwiTotalDescuadre.ReadOnly = True
        Me.fwiTotalDescuadre.Size = New System.Drawing.Size(98, 21)
        Me.fwiTotalDescuadre.TabIndex = 71
        '
        'lblfwiTotalDebe
        '
        Me.lblfwiTotalDebe.Location = New System.Drawing.Point(8, 2)
        Me.lblfwiTotalDebe.Name = "lblfwiTotalDebe"
        Me.lblfwiTotalDebe.Size = New System.Drawing.Size(33, 17)
        Me.lblfwiTotalDebe.TabIndex = 69
        Me.lblfwiTotalDebe.Text = "Debe"
        '
        'fwiTotalDebe
        '
        Me.fwiTotalDebe.Enabled = False
        Me.fwiTotalDebe.Location = New System.Drawing.Point(8, 23)
        Me.fwiTotalDebe.Name = "fwiTotalDebe"
        Me.fwiTotalDebe.ReadOnly = True
        Me.fwiTotalDebe.Size = New System.Drawing.Size(98, 21)
        Me.fwiTotalDebe.TabIndex = 68
        '
        'lblfwiTotalHaber
        '
        Me.lblfwiTotalHaber.Location = New System.Drawing.Point(112, 2)
        Me.lblfwiTotalHaber.Name = "lblfwiTotalHaber"
        Me.lblfwiTotalHaber.Size = New System.Drawing.Size(38, 17)
        Me.lblfwiTotalHaber.TabIndex = 70
        Me.lblfwiTotalHaber.Text = "Haber"
        '
        'fwiTotalHaber
        '
        Me.fwiTotalHaber.Enabled = False
        Me.fwiTotalHaber.Location = New System.Drawing.Point(112, 23)
        Me.fwiTotalHaber.Name = "fwiTotalHaber"
        Me.fwiTotalHaber.ReadOnly = True
        Me.fwiTotalHaber.Size = New System.Drawing.Size(98, 21)
        Me.fwiTotalHaber.TabIndex = 67
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.fwiNContador)
        Me.Panel1.Controls.Add(Me.Contador)
        Me.Panel1.Location = New System.Drawing.Point(605, 85)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(80, 48)
        Me.Panel1.TabIndex = 79
        '
        'fwiNContador
        '
        Me.fwiNContador.Location = New System.Drawing.Point(8, 24)
        Me.fwiNContador.Name = "fwiNContador"
        Me.fwiNContador.Size = New System.Drawing.Size(64, 21)
        Me.fwiNContador.TabIndex = 1
        '
        'Contador
        '
        Me.Contador.Location = New System.Drawing.Point(8, 3)
        Me.Contador.Name = "Contador"
        Me.Contador.Size = New System.Drawing.Size(56, 17)
        Me.Contador.TabIndex = 0
        Me.Contador.Text = "Contador"
        '
        'PanelDoc
        '
        Me.PanelDoc.Controls.Add(Me.fwiNDocumento)
        Me.PanelDoc.Controls.Add(Me.lblfwiNDocumento)
        Me.PanelDoc.Location = New System.Drawing.Point(469, 109)
        Me.PanelDoc.Name = "PanelDoc"
        Me.PanelDoc.Size = New System.Drawing.Size(129, 24)
        Me.PanelDoc.TabIndex = 77
        '
        'fwiNDocumento
        '
        Me.fwiNDocumento.Location = New System.Drawing.Point(42, 2)
        Me.fwiNDocumento.Name = "fwiNDocumento"
        Me.fwiNDocumento.Size = New System.Drawing.Size(81, 21)
        Me.fwiNDocumento.TabIndex = 56
        '
        'lblfwiNDocumento
        '
        Me.lblfwiNDocumento.Location = New System.Drawing.Point(2, 2)
        Me.lblfwiNDocumento.Name = "lblfwiNDocumento"
        Me.lblfwiNDocumento.Size = New System.Drawing.Size(30, 17)
        Me.lblfwiNDocumento.TabIndex = 55
        Me.lblfwiNDocumento.Text = "Doc."
        '
        'PanelObra
        '
        Me.PanelObra.Controls.Add(Me.FwiIDObra)
        Me.PanelObra.Controls.Add(Me.lblFwiIDObra)
        Me.PanelObra.Location = New System.Drawing.Point(469, 83)
        Me.PanelObra.Name = "PanelObra"
        Me.PanelObra.Size = New System.Drawing.Size(129, 26)
        Me.PanelObra.TabIndex = 76
        '
        'FwiIDObra
        '
        Me.FwiIDObra.DisplayField = "NObra"
        Me.FwiIDObra.EntityName = "ObraCabecera"
        Me.FwiIDObra.Location = New System.Drawing.Point(42, 2)
        Me.FwiIDObra.Name = "FwiIDObra"
        Me.FwiIDObra.PrimaryDataFields = "IDObra"
        Me.FwiIDObra.SecondaryDataFields = "IDObra"
        Me.FwiIDObra.Size = New System.Drawing.Size(81, 21)
        Me.FwiIDObra.TabIndex = 52
        Me.FwiIDObra.ViewName = "tbObraCabecera"
        '
        'lblFwiIDObra
        '
        Me.lblFwiIDObra.Location = New System.Drawing.Point(2, 2)
        Me.lblFwiIDObra.Name = "lblFwiIDObra"
        Me.lblFwiIDObra.Size = New System.Drawing.Size(32, 17)
        Me.lblFwiIDObra.TabIndex = 50
        Me.lblFwiIDObra.Text = "Obra"
        '
        'FwiExportado
        '
        GridEXLayout5.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsF" & _
        "ormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithEr" & _
        "rorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyl" & _
        "e></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatSt" & _
        "yle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Predef" & _
        "inedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle>" & _
        "<GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></Grou" & _
        "pRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Predefined" & _
        "Style></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowForm" & _
        "atStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyl" & _
        "e>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><Predefin" & _
        "edStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInact" & _
        "iveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></Se" & _
        "lectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatB" & _
        "orderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</" & _
        "ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>Fa" & _
        "lse</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False" & _
        "</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutData>"
        Me.FwiExportado.DesignTimeLayout = GridEXLayout5
        Me.FwiExportado.Location = New System.Drawing.Point(46, 31)
        Me.FwiExportado.Name = "FwiExportado"
        Me.FwiExportado.SelectedIndex = -1
        Me.FwiExportado.SelectedItem = Nothing
        Me.FwiExportado.Size = New System.Drawing.Size(69, 38)
        Me.FwiExportado.TabIndex = 66
        Me.FwiExportado.Value = Nothing
        '
        'CIDiarioExportacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "CIDiarioExportacion"
        Me.UseCheck = True
        Me.ViewName = "vCTLCIDiarioContExportacion"
        Me.PanelTipoAutoMoneda.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTotales.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.PanelDoc.ResumeLayout(False)
        Me.PanelObra.ResumeLayout(False)

    End Sub

End Class
End Namespace
