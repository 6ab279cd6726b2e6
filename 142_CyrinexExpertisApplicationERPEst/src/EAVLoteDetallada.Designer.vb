<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EAVLoteDetallada
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FwILote As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwILote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwIIDTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwIIDTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwIIdObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwIIdObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwIFacturable As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFwIFacturable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwITipoAlbaran As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwITipoAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiFacturaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiFacturaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiArticuloDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiArticuloDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiDescArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiArticuloHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiArticuloHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PicTotales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblFwiTotalCantidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiTotalImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiTotalImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiTotalCantidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEmpresaGrupo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbEmpresaGrupo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fwiAlbaranDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiAlbaranHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbLote As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim FwIFacturable_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEmpresaGrupo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbLote_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FwILote = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwILote = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIIDTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwIIDTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIIdObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwIIdObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIFacturable = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFwIFacturable = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwITipoAlbaran = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwITipoAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAlbaranDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFacturaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAlbaranHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFacturaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiArticuloDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiArticuloDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiDescArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiArticuloHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiArticuloHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.PicTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblFwiTotalCantidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiTotalImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiTotalImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FwiTotalCantidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiMonedaB = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbLote = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.CIMntoGridPanel.SuspendLayout()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PicTotales.SuspendLayout()
        Me.Panel1.SuspendLayout()
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.Panel1)
        Me.CIMntoGridPanel.Controls.Add(Me.PicTotales)
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(864, 321)
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.cmbLote)
        Me.FilterPanel.Controls.Add(Me.lblLote)
        Me.FilterPanel.Controls.Add(Me.txtLote)
        Me.FilterPanel.Controls.Add(Me.cmbEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaB)
        Me.FilterPanel.Controls.Add(Me.lblFwiFamilia)
        Me.FilterPanel.Controls.Add(Me.lblFwILote)
        Me.FilterPanel.Controls.Add(Me.lblFwIIDTrabajo)
        Me.FilterPanel.Controls.Add(Me.lblFwIIdObra)
        Me.FilterPanel.Controls.Add(Me.lblFwIFacturable)
        Me.FilterPanel.Controls.Add(Me.lblFwITipoAlbaran)
        Me.FilterPanel.Controls.Add(Me.lblfwiFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiTipo)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticuloDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiCliente)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticuloHasta)
        Me.FilterPanel.Controls.Add(Me.FwILote)
        Me.FilterPanel.Controls.Add(Me.FwIIDTrabajo)
        Me.FilterPanel.Controls.Add(Me.FwIIdObra)
        Me.FilterPanel.Controls.Add(Me.FwIFacturable)
        Me.FilterPanel.Controls.Add(Me.FwITipoAlbaran)
        Me.FilterPanel.Controls.Add(Me.fwiAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.fwiAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.fwiTipo)
        Me.FilterPanel.Controls.Add(Me.fwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.fwiArticuloDesde)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaA)
        Me.FilterPanel.Controls.Add(Me.fwiDescArticulo)
        Me.FilterPanel.Controls.Add(Me.FwiFamilia)
        Me.FilterPanel.Controls.Add(Me.fwiCliente)
        Me.FilterPanel.Controls.Add(Me.fwiArticuloHasta)
        Me.FilterPanel.Controls.Add(Me.lblEmpresaGrupo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 321)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(864, 152)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDCliente""><Caption>Cliente</Caption><DataMember>IDCliente</DataMember><Key>IDCliente</Key><Position>0</Position><TextAlignment>Near</TextAlignment><Width>73</Width></Column0><Column1 ID=""DescCliente""><Caption>Desc. Cliente</Caption><DataMember>DescCliente</DataMember><Key>DescCliente</Key><Position>1</Position><TextAlignment>Near</TextAlignment><Width>133</Width></Column1><Column2 ID=""IDAlbaran""><Caption>Albaran</Caption><DataMember>IDAlbaran</DataMember><Key>IDAlbaran</Key><Position>2</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible><Width>47</Width></Column2><Column3 ID=""NAlbaran""><Caption>Albarán</Caption><DataMember>NAlbaran</DataMember><Key>NAlbaran</Key><Position>3</Position><Width>91</Width></Column3><Column4 ID=""FechaAlbaran""><Caption>Fecha Albarán</Caption><DataMember>FechaAlbaran</DataMember><EditTarget>Text</EditTarget><FormatString>dd/MM/yy</FormatString><Key>FechaAlbaran</Key><Position>4</Position><TextAlignment>Near</TextAlignment><Width>102</Width></Column4><Column5 ID=""IDArticulo""><Caption>Artículo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>5</Position><TextAlignment>Near</TextAlignment><Width>98</Width></Column5><Column6 ID=""DescArticulo""><Caption>Desc. Artículo</Caption><DataMember>DescArticulo</DataMember><Key>DescArticulo</Key><Position>6</Position><TextAlignment>Near</TextAlignment><Width>140</Width></Column6><Column7 ID=""QServida""><Caption>Cant. Serv.</Caption><DataMember>QServida</DataMember><EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>QServida</Key><Position>7</Position><TextAlignment>Far</TextAlignment><Width>80</Width></Column7><Column8 ID=""Lote""><Caption>Lote</Caption><DataMember>Lote</DataMember><Key>Lote</Key><Position>8</Position></Column8><Column9 ID=""LoteUbicacion""><Caption>LoteUbicacion</Caption><DataMember>LoteUbicacion</DataMember><Key>LoteUbicacion</Key><Position>9</Position></Column9><Column10 ID=""QLote""><Caption>QLote</Caption><DataMember>QLote</DataMember><Key>QLote</Key><Position>10</Position></Column10><Column11 ID=""Precio""><Caption>Precio</Caption><DataMember>Precio</DataMember><EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>Precio</Key><Position>11</Position><TextAlignment>Far</TextAlignment><Width>77</Width></Column11><Column12 ID=""Dto1""><Caption>Dto. 1</Caption><DataMember>Dto1</DataMember><EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>Dto1</Key><Position>12</Position><TextAlignment>Far</TextAlignment><Width>40</Width></Column12><Column13 ID=""Dto2""><Caption>Dto. 2</Caption><DataMember>Dto2</DataMember><EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>Dto2</Key><Position>13</Position><TextAlignment>Far</TextAlignment><Width>40</Width></Column13><Column14 ID=""Dto3""><Caption>Dto. 3</Caption><DataMember>Dto3</DataMember><EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>Dto3</Key><Position>14</Position><TextAlignment>Far</TextAlignment><Width>40</Width></Column14><Column15 ID=""Importe""><Caption>Importe</Caption><DataMember>Importe</DataMember><EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>Importe</Key><Position>15</Position><TextAlignment>Far</TextAlignment><Width>87</Width></Column15><Column16 ID=""ImpDtoA""><Caption>Imp. Dto.A</Caption><DataMember>ImpDtoA</DataMember><EditType>NoEdit</EditType><Key>ImpDtoA</Key><Position>16</Position></Column16><Column17 ID=""ImporteTotal""><Caption>Importe Total</Caption><DataMember>ImporteTotal</DataMember><EditType>NoEdit</EditType><Key>ImporteTotal</Key><Position>17</Position></Column17><Column18 ID=""IDTipo""><Caption>IDTipo</Caption><DataMember>IDTipo</DataMember><Key>IDTipo</Key><Position>18</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column18><Column19 ID=""IDFamilia""><Caption>IDFamilia</Caption><DataMember>IDFamilia</DataMember><Key>IDFamilia</Key><Position>19</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column19><Column20 ID=""IdObra""><Caption>Obra</Caption><DataMember>IdObra</DataMember><Key>IdObra</Key><Position>20</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible><Width>80</Width></Column20><Column21 ID=""NObra""><Caption>Obra</Caption><DataMember>NObra</DataMember><Key>NObra</Key><Position>21</Position><Width>88</Width></Column21><Column22 ID=""IDTrabajo""><Caption>IDTrabajo</Caption><DataMember>IDTrabajo</DataMember><Key>IDTrabajo</Key><Position>22</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column22><Column23 ID=""CodTrabajo""><Caption>O.Servicio</Caption><DataMember>CodTrabajo</DataMember><Key>CodTrabajo</Key><Position>23</Position><TextAlignment>Near</TextAlignment></Column23><Column24 ID=""NSerie""><Caption>NºSerie</Caption><DataMember>Lote</DataMember><Key>NSerie</Key><Position>24</Position><TextAlignment>Near</TextAlignment><Width>80</Width></Column24><Column25 ID=""EmpresaGrupo""><Caption>EmpresaGrupo</Caption><DataMember>EmpresaGrupo</DataMember><Key>EmpresaGrupo</Key><Position>25</Position><Visible>False</Visible></Column25></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "FacturaVentaLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(864, 289)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VFrmEstadisticaAVDetalladaA"
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(864, 473)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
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
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(864, 473)
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'FwILote
        '
        Me.FwILote.EntityName = "ArticuloNSerie"
        Me.FwILote.Location = New System.Drawing.Point(344, 24)
        Me.FwILote.Name = "FwILote"
        Me.FwILote.PrimaryDataFields = "NSerie"
        Me.FwILote.SecondaryDataFields = "NSerie"
        Me.FwILote.Size = New System.Drawing.Size(100, 21)
        Me.FwILote.TabIndex = 5
        Me.FwILote.ViewName = "tbArticuloNSerie"
        '
        'lblFwILote
        '
        Me.lblFwILote.Location = New System.Drawing.Point(240, 24)
        Me.lblFwILote.Name = "lblFwILote"
        Me.lblFwILote.Size = New System.Drawing.Size(48, 17)
        Me.lblFwILote.TabIndex = 0
        Me.lblFwILote.Text = "NºSerie"
        '
        'FwIIDTrabajo
        '
        Me.FwIIDTrabajo.DisplayField = "CodTrabajo"
        Me.FwIIDTrabajo.EntityName = "ObraTrabajo"
        Me.FwIIDTrabajo.Location = New System.Drawing.Point(752, 72)
        Me.FwIIDTrabajo.Name = "FwIIDTrabajo"
        Me.FwIIDTrabajo.PrimaryDataFields = "IDTrabajo"
        Me.FwIIDTrabajo.SecondaryDataFields = "IDTrabajo"
        Me.FwIIDTrabajo.Size = New System.Drawing.Size(104, 21)
        Me.FwIIDTrabajo.TabIndex = 17
        Me.FwIIDTrabajo.ViewName = "tbObraTrabajo"
        '
        'lblFwIIDTrabajo
        '
        Me.lblFwIIDTrabajo.Location = New System.Drawing.Point(688, 72)
        Me.lblFwIIDTrabajo.Name = "lblFwIIDTrabajo"
        Me.lblFwIIDTrabajo.Size = New System.Drawing.Size(47, 17)
        Me.lblFwIIDTrabajo.TabIndex = 22
        Me.lblFwIIDTrabajo.Text = "Trabajo"
        '
        'FwIIdObra
        '
        Me.FwIIdObra.DisplayField = "NObra"
        Me.FwIIdObra.EntityName = "ObraCabecera"
        Me.FwIIdObra.Location = New System.Drawing.Point(560, 120)
        Me.FwIIdObra.Name = "FwIIdObra"
        Me.FwIIdObra.SecondaryDataFields = "IDObra"
        Me.FwIIdObra.Size = New System.Drawing.Size(104, 21)
        Me.FwIIdObra.TabIndex = 14
        Me.FwIIdObra.ViewName = "tbObraCabecera"
        '
        'lblFwIIdObra
        '
        Me.lblFwIIdObra.Location = New System.Drawing.Point(464, 120)
        Me.lblFwIIdObra.Name = "lblFwIIdObra"
        Me.lblFwIIdObra.Size = New System.Drawing.Size(32, 17)
        Me.lblFwIIdObra.TabIndex = 24
        Me.lblFwIIdObra.Text = "Obra"
        '
        'FwIFacturable
        '
        Me.FwIFacturable.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        FwIFacturable_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Text""><Caption>Facturable</Caption><DataMember>Text</DataMember><Key>Text</Key><Position>0</Position></Column0><Column1 ID=""Value""><Caption>Valor</Caption><DataMember>Value</DataMember><Key>Value</Key><Position>1</Position><Visible>False</Visible></Column1></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>Text</DisplayMember><ValueMember>Value</ValueMember></GridEXLayoutData>"
        Me.FwIFacturable.DesignTimeLayout = FwIFacturable_DesignTimeLayout
        Me.FwIFacturable.DisplayMember = "Text"
        Me.FwIFacturable.Location = New System.Drawing.Point(560, 96)
        Me.FwIFacturable.Name = "FwIFacturable"
        Me.FwIFacturable.SelectedIndex = -1
        Me.FwIFacturable.SelectedItem = Nothing
        Me.FwIFacturable.Size = New System.Drawing.Size(104, 21)
        Me.FwIFacturable.TabIndex = 13
        Me.FwIFacturable.Value = Nothing
        Me.FwIFacturable.ValueMember = "Value"
        '
        'lblFwIFacturable
        '
        Me.lblFwIFacturable.Location = New System.Drawing.Point(464, 96)
        Me.lblFwIFacturable.Name = "lblFwIFacturable"
        Me.lblFwIFacturable.Size = New System.Drawing.Size(64, 17)
        Me.lblFwIFacturable.TabIndex = 26
        Me.lblFwIFacturable.Text = "Facturable"
        '
        'FwITipoAlbaran
        '
        Me.FwITipoAlbaran.EntityName = "TipoAlbaran"
        Me.FwITipoAlbaran.Location = New System.Drawing.Point(560, 72)
        Me.FwITipoAlbaran.Name = "FwITipoAlbaran"
        Me.FwITipoAlbaran.PrimaryDataFields = "IDTipoAlbaran"
        Me.FwITipoAlbaran.SecondaryDataFields = "IDTipoAlbaran"
        Me.FwITipoAlbaran.Size = New System.Drawing.Size(104, 21)
        Me.FwITipoAlbaran.TabIndex = 12
        Me.FwITipoAlbaran.ViewName = "tbMaestroTipoAlbaran"
        '
        'lblFwITipoAlbaran
        '
        Me.lblFwITipoAlbaran.Location = New System.Drawing.Point(464, 72)
        Me.lblFwITipoAlbaran.Name = "lblFwITipoAlbaran"
        Me.lblFwITipoAlbaran.Size = New System.Drawing.Size(76, 17)
        Me.lblFwITipoAlbaran.TabIndex = 27
        Me.lblFwITipoAlbaran.Text = "Tipo Albaran"
        '
        'fwiAlbaranDesde
        '
        Me.fwiAlbaranDesde.DisplayField = "NAlbaran"
        Me.fwiAlbaranDesde.EntityName = "AlbaranVentaCabecera"
        Me.fwiAlbaranDesde.Location = New System.Drawing.Point(560, 24)
        Me.fwiAlbaranDesde.Name = "fwiAlbaranDesde"
        Me.fwiAlbaranDesde.PrimaryDataFields = "IDAlbaran"
        Me.fwiAlbaranDesde.SecondaryDataFields = "IDAlbaran"
        Me.fwiAlbaranDesde.Size = New System.Drawing.Size(104, 21)
        Me.fwiAlbaranDesde.TabIndex = 10
        Me.fwiAlbaranDesde.ViewName = "tbAlbaranVentaCabecera"
        '
        'lblfwiFacturaDesde
        '
        Me.lblfwiFacturaDesde.Location = New System.Drawing.Point(464, 24)
        Me.lblfwiFacturaDesde.Name = "lblfwiFacturaDesde"
        Me.lblfwiFacturaDesde.Size = New System.Drawing.Size(87, 17)
        Me.lblfwiFacturaDesde.TabIndex = 29
        Me.lblfwiFacturaDesde.Text = "Albarán Desde"
        '
        'fwiAlbaranHasta
        '
        Me.fwiAlbaranHasta.DisplayField = "NAlbaran"
        Me.fwiAlbaranHasta.EntityName = "AlbaranVentaCabecera"
        Me.fwiAlbaranHasta.Location = New System.Drawing.Point(560, 48)
        Me.fwiAlbaranHasta.Name = "fwiAlbaranHasta"
        Me.fwiAlbaranHasta.PrimaryDataFields = "IDAlbaran"
        Me.fwiAlbaranHasta.SecondaryDataFields = "IDAlbaran"
        Me.fwiAlbaranHasta.Size = New System.Drawing.Size(104, 21)
        Me.fwiAlbaranHasta.TabIndex = 11
        Me.fwiAlbaranHasta.ViewName = "tbAlbaranVentaCabecera"
        '
        'lblfwiFacturaHasta
        '
        Me.lblfwiFacturaHasta.Location = New System.Drawing.Point(464, 48)
        Me.lblfwiFacturaHasta.Name = "lblfwiFacturaHasta"
        Me.lblfwiFacturaHasta.Size = New System.Drawing.Size(84, 17)
        Me.lblfwiFacturaHasta.TabIndex = 31
        Me.lblfwiFacturaHasta.Text = "Albarán Hasta"
        '
        'fwiTipo
        '
        Me.fwiTipo.EntityName = "TipoArticulo"
        Me.fwiTipo.Location = New System.Drawing.Point(120, 120)
        Me.fwiTipo.Name = "fwiTipo"
        Me.fwiTipo.PrimaryDataFields = "IDTipo"
        Me.fwiTipo.SecondaryDataFields = "IDTipo"
        Me.fwiTipo.Size = New System.Drawing.Size(100, 21)
        Me.fwiTipo.TabIndex = 4
        Me.fwiTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'lblfwiTipo
        '
        Me.lblfwiTipo.Location = New System.Drawing.Point(16, 120)
        Me.lblfwiTipo.Name = "lblfwiTipo"
        Me.lblfwiTipo.Size = New System.Drawing.Size(28, 17)
        Me.lblfwiTipo.TabIndex = 33
        Me.lblfwiTipo.Text = "Tipo"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.Location = New System.Drawing.Point(344, 96)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(100, 21)
        Me.fwiFechaDesde.TabIndex = 8
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(240, 96)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(80, 17)
        Me.lblfwiFechaDesde.TabIndex = 35
        Me.lblfwiFechaDesde.Text = "Fecha  Desde"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.Location = New System.Drawing.Point(344, 120)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(100, 21)
        Me.fwiFechaHasta.TabIndex = 9
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(240, 120)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(74, 17)
        Me.lblfwiFechaHasta.TabIndex = 36
        Me.lblfwiFechaHasta.Text = "Fecha Hasta"
        '
        'fwiArticuloDesde
        '
        Me.fwiArticuloDesde.EntityName = "Articulo"
        Me.fwiArticuloDesde.Location = New System.Drawing.Point(120, 24)
        Me.fwiArticuloDesde.Name = "fwiArticuloDesde"
        Me.fwiArticuloDesde.PrimaryDataFields = "IDArticulo"
        Me.fwiArticuloDesde.SecondaryDataFields = "IDArticulo"
        Me.fwiArticuloDesde.Size = New System.Drawing.Size(100, 21)
        Me.fwiArticuloDesde.TabIndex = 0
        Me.fwiArticuloDesde.ViewName = "tbMaestroArticulo"
        '
        'lblfwiArticuloDesde
        '
        Me.lblfwiArticuloDesde.Location = New System.Drawing.Point(16, 24)
        Me.lblfwiArticuloDesde.Name = "lblfwiArticuloDesde"
        Me.lblfwiArticuloDesde.Size = New System.Drawing.Size(87, 17)
        Me.lblfwiArticuloDesde.TabIndex = 37
        Me.lblfwiArticuloDesde.Text = "Artículo Desde"
        '
        'fwiMonedaA
        '
        Me.fwiMonedaA.Location = New System.Drawing.Point(752, 96)
        Me.fwiMonedaA.Name = "fwiMonedaA"
        Me.fwiMonedaA.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaA.TabIndex = 18
        Me.fwiMonedaA.Text = "Moneda A"
        '
        'fwiDescArticulo
        '
        Me.fwiDescArticulo.Location = New System.Drawing.Point(120, 72)
        Me.fwiDescArticulo.Name = "fwiDescArticulo"
        Me.fwiDescArticulo.Size = New System.Drawing.Size(100, 21)
        Me.fwiDescArticulo.TabIndex = 2
        '
        'FwiFamilia
        '
        Me.FwiFamilia.EntityName = "Familia"
        Me.FwiFamilia.Location = New System.Drawing.Point(120, 96)
        Me.FwiFamilia.Name = "FwiFamilia"
        Me.FwiFamilia.PrimaryDataFields = "IDFamilia"
        Me.FwiFamilia.SecondaryDataFields = "IDFamilia"
        Me.FwiFamilia.Size = New System.Drawing.Size(100, 21)
        Me.FwiFamilia.TabIndex = 3
        Me.FwiFamilia.ViewName = "tbMaestroFamilia"
        '
        'lblFwiFamilia
        '
        Me.lblFwiFamilia.Location = New System.Drawing.Point(16, 96)
        Me.lblFwiFamilia.Name = "lblFwiFamilia"
        Me.lblFwiFamilia.Size = New System.Drawing.Size(45, 17)
        Me.lblFwiFamilia.TabIndex = 39
        Me.lblFwiFamilia.Text = "Familia"
        '
        'fwiCliente
        '
        Me.fwiCliente.EntityName = "Cliente"
        Me.fwiCliente.Location = New System.Drawing.Point(344, 48)
        Me.fwiCliente.Name = "fwiCliente"
        Me.fwiCliente.PrimaryDataFields = "IDCliente"
        Me.fwiCliente.SecondaryDataFields = "IDCliente"
        Me.fwiCliente.Size = New System.Drawing.Size(100, 21)
        Me.fwiCliente.TabIndex = 6
        Me.fwiCliente.ViewName = "tbMaestroCliente"
        '
        'lblfwiCliente
        '
        Me.lblfwiCliente.Location = New System.Drawing.Point(240, 48)
        Me.lblfwiCliente.Name = "lblfwiCliente"
        Me.lblfwiCliente.Size = New System.Drawing.Size(43, 17)
        Me.lblfwiCliente.TabIndex = 41
        Me.lblfwiCliente.Text = "Cliente"
        '
        'fwiArticuloHasta
        '
        Me.fwiArticuloHasta.EntityName = "Articulo"
        Me.fwiArticuloHasta.Location = New System.Drawing.Point(120, 48)
        Me.fwiArticuloHasta.Name = "fwiArticuloHasta"
        Me.fwiArticuloHasta.PrimaryDataFields = "IDArticulo"
        Me.fwiArticuloHasta.SecondaryDataFields = "IDArticulo"
        Me.fwiArticuloHasta.Size = New System.Drawing.Size(100, 21)
        Me.fwiArticuloHasta.TabIndex = 1
        Me.fwiArticuloHasta.ViewName = "tbMaestroArticulo"
        '
        'lblfwiArticuloHasta
        '
        Me.lblfwiArticuloHasta.Location = New System.Drawing.Point(16, 48)
        Me.lblfwiArticuloHasta.Name = "lblfwiArticuloHasta"
        Me.lblfwiArticuloHasta.Size = New System.Drawing.Size(84, 17)
        Me.lblfwiArticuloHasta.TabIndex = 43
        Me.lblfwiArticuloHasta.Text = "Artículo Hasta"
        '
        'PicTotales
        '
        Me.PicTotales.Controls.Add(Me.lblFwiTotalCantidad)
        Me.PicTotales.Controls.Add(Me.lblFwiTotalImporte)
        Me.PicTotales.Controls.Add(Me.FwiTotalImporte)
        Me.PicTotales.Controls.Add(Me.FwiTotalCantidad)
        Me.PicTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PicTotales.Location = New System.Drawing.Point(0, 289)
        Me.PicTotales.Name = "PicTotales"
        Me.PicTotales.Size = New System.Drawing.Size(864, 32)
        Me.PicTotales.TabIndex = 46
        '
        'lblFwiTotalCantidad
        '
        Me.lblFwiTotalCantidad.Location = New System.Drawing.Point(424, 8)
        Me.lblFwiTotalCantidad.Name = "lblFwiTotalCantidad"
        Me.lblFwiTotalCantidad.Size = New System.Drawing.Size(87, 17)
        Me.lblFwiTotalCantidad.TabIndex = 49
        Me.lblFwiTotalCantidad.Text = "Total Cantidad"
        '
        'lblFwiTotalImporte
        '
        Me.lblFwiTotalImporte.Location = New System.Drawing.Point(656, 8)
        Me.lblFwiTotalImporte.Name = "lblFwiTotalImporte"
        Me.lblFwiTotalImporte.Size = New System.Drawing.Size(82, 17)
        Me.lblFwiTotalImporte.TabIndex = 48
        Me.lblFwiTotalImporte.Text = "Total Importe"
        '
        'FwiTotalImporte
        '
        Me.FwiTotalImporte.Enabled = False
        Me.FwiTotalImporte.Location = New System.Drawing.Point(744, 8)
        Me.FwiTotalImporte.Name = "FwiTotalImporte"
        Me.FwiTotalImporte.Size = New System.Drawing.Size(113, 21)
        Me.FwiTotalImporte.TabIndex = 47
        '
        'FwiTotalCantidad
        '
        Me.FwiTotalCantidad.Enabled = False
        Me.FwiTotalCantidad.Location = New System.Drawing.Point(520, 8)
        Me.FwiTotalCantidad.Name = "FwiTotalCantidad"
        Me.FwiTotalCantidad.Size = New System.Drawing.Size(113, 21)
        Me.FwiTotalCantidad.TabIndex = 46
        '
        'fwiMonedaB
        '
        Me.fwiMonedaB.Location = New System.Drawing.Point(752, 120)
        Me.fwiMonedaB.Name = "fwiMonedaB"
        Me.fwiMonedaB.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaB.TabIndex = 19
        Me.fwiMonedaB.Text = "Moneda B"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 17)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Desc. Articulo"
        '
        'lblEmpresaGrupo
        '
        Me.lblEmpresaGrupo.Location = New System.Drawing.Point(240, 72)
        Me.lblEmpresaGrupo.Name = "lblEmpresaGrupo"
        Me.lblEmpresaGrupo.Size = New System.Drawing.Size(98, 17)
        Me.lblEmpresaGrupo.TabIndex = 46
        Me.lblEmpresaGrupo.Text = "Empresas Grupo"
        '
        'cmbEmpresaGrupo
        '
        Me.TryDataBinding(Me.cmbEmpresaGrupo, New System.Windows.Forms.Binding("Value", Me, "EmpresaGrupo"))
        cmbEmpresaGrupo_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutData>"
        Me.cmbEmpresaGrupo.DesignTimeLayout = cmbEmpresaGrupo_DesignTimeLayout
        Me.cmbEmpresaGrupo.Location = New System.Drawing.Point(344, 72)
        Me.cmbEmpresaGrupo.Name = "cmbEmpresaGrupo"
        Me.cmbEmpresaGrupo.SelectedIndex = -1
        Me.cmbEmpresaGrupo.SelectedItem = Nothing
        Me.cmbEmpresaGrupo.Size = New System.Drawing.Size(100, 21)
        Me.cmbEmpresaGrupo.TabIndex = 7
        Me.cmbEmpresaGrupo.Value = Nothing
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Grid)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(864, 289)
        Me.Panel1.TabIndex = 47
        '
        'txtLote
        '
        Me.txtLote.Location = New System.Drawing.Point(752, 48)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(104, 21)
        Me.txtLote.TabIndex = 16
        '
        'lblLote
        '
        Me.lblLote.Location = New System.Drawing.Point(688, 48)
        Me.lblLote.Name = "lblLote"
        Me.lblLote.Size = New System.Drawing.Size(47, 17)
        Me.lblLote.TabIndex = 55
        Me.lblLote.Text = "Nº Lote"
        '
        'cmbLote
        '
        Me.TryDataBinding(Me.cmbLote, New System.Windows.Forms.Binding("Value", Me, "EmpresaGrupo"))
        cmbLote_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutData>"
        Me.cmbLote.DesignTimeLayout = cmbLote_DesignTimeLayout
        Me.cmbLote.Location = New System.Drawing.Point(752, 24)
        Me.cmbLote.Name = "cmbLote"
        Me.cmbLote.SelectedIndex = -1
        Me.cmbLote.SelectedItem = Nothing
        Me.cmbLote.Size = New System.Drawing.Size(104, 21)
        Me.cmbLote.TabIndex = 15
        Me.cmbLote.Value = Nothing
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(688, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 17)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "Lote"
        '
        'EAVLoteDetallada
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(872, 557)
        Me.EntityName = "AlbaranVentaLote"
        Me.Name = "EAVLoteDetallada"
        Me.ViewName = "VFrmEstadisticaAVDetalladaLoteA"
        Me.CIMntoGridPanel.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PicTotales.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
    End Sub
End Class
