Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General

Partial Public Class CIDetalladaLote
    Inherits Engine.UI.CIMnto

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

    Friend WithEvents FwiNSerie As Engine.UI.AdvSearch
    Friend WithEvents lblFwiNSerie As Engine.UI.Label
    Friend WithEvents FwiIDObra As Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDObra As Engine.UI.Label
    Friend WithEvents fwiArticulo As Engine.UI.AdvSearch
    Friend WithEvents lblfwiArticulo As Engine.UI.Label
    Friend WithEvents FwiIDPedido As Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDPedido As Engine.UI.Label
    Friend WithEvents fwiAlbaranHasta As Engine.UI.AdvSearch
    Friend WithEvents lblfwiAlbaranHasta As Engine.UI.Label
    Friend WithEvents fwiAlbaranDesde As Engine.UI.AdvSearch
    Friend WithEvents lblfwiAlbaranDesde As Engine.UI.Label
    Friend WithEvents fwiTipo As Engine.UI.AdvSearch
    Friend WithEvents lblfwiTipo As Engine.UI.Label
    Friend WithEvents fwiFechaDesde As Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaDesde As Engine.UI.Label
    Friend WithEvents fwiFechaHasta As Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaHasta As Engine.UI.Label
    Friend WithEvents FwiFamilia As Engine.UI.AdvSearch
    Friend WithEvents lblFwiFamilia As Engine.UI.Label
    Friend WithEvents fwiProveedor As Engine.UI.AdvSearch
    Friend WithEvents lblfwiProveedor As Engine.UI.Label
    Friend WithEvents PicTotales As Engine.UI.Panel
    Friend WithEvents lblFwiTotalImporte As Engine.UI.Label
    Friend WithEvents FwiTotalImporte As Engine.UI.NumericTextBox
    Friend WithEvents lblFwiTotalCantidad As Engine.UI.Label
    Friend WithEvents FwiTotalCantidad As Engine.UI.NumericTextBox
    Friend WithEvents cmbEmpresaGrupo As Engine.UI.ComboBox
    Friend WithEvents lblEmpresaGrupo As Engine.UI.Label
    Friend WithEvents fwiMonedaB As Engine.UI.RadioButton
    Friend WithEvents fwiMonedaA As Engine.UI.RadioButton
    Friend WithEvents lblLote As Engine.UI.Label
    Friend WithEvents txtLote As Engine.UI.TextBox
    Friend WithEvents cmbLote As Engine.UI.ComboBox
    Friend WithEvents Label1 As Engine.UI.Label

    'Requerido por el Diseñador de Windows Forms
    'Puede modificarse usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FwiNSerie = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiNSerie = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDPedido = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAlbaranHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiAlbaranHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAlbaranDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiAlbaranDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.PicTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblFwiTotalImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiTotalImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFwiTotalCantidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiTotalCantidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cmbEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiMonedaB = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.lblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cmbLote = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.CIMntoGridPanel.suspendlayout()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PicTotales.suspendlayout()
        Me.CIMntoGridPanel.Controls.Add(Me.PicTotales)
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(784, 297)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.PicTotales, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cmbLote)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.txtLote)
        Me.FilterPanel.Controls.Add(Me.lblLote)
        Me.FilterPanel.Controls.Add(Me.cmbEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.lblEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaB)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaA)
        Me.FilterPanel.Controls.Add(Me.fwiAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.fwiAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.FwiIDPedido)
        Me.FilterPanel.Controls.Add(Me.lblFwiNSerie)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDObra)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticulo)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDPedido)
        Me.FilterPanel.Controls.Add(Me.lblfwiAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiTipo)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiFamilia)
        Me.FilterPanel.Controls.Add(Me.lblfwiProveedor)
        Me.FilterPanel.Controls.Add(Me.FwiNSerie)
        Me.FilterPanel.Controls.Add(Me.FwiIDObra)
        Me.FilterPanel.Controls.Add(Me.fwiArticulo)
        Me.FilterPanel.Controls.Add(Me.fwiTipo)
        Me.FilterPanel.Controls.Add(Me.fwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.FwiFamilia)
        Me.FilterPanel.Controls.Add(Me.fwiProveedor)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 297)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(784, 128)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Caption>Grid</Caption><Columns Collection=""true""><" & _
            "Column0 ID=""IDProveedor""><Caption>Proveedor</Caption><DataMember>IDProveedor</D" & _
            "ataMember><Key>IDProveedor</Key><Position>0</Position></Column0><Column1 ID=""De" & _
            "scProveedor""><Caption>Desc. Proveedor</Caption><DataMember>DescProveedor</DataMe" & _
            "mber><Key>DescProveedor</Key><Position>1</Position></Column1><Column2 ID=""NAlba" & _
            "ran""><Caption>NAlbaran</Caption><DataMember>NAlbaran</DataMember><Key>NAlbaran</" & _
            "Key><Position>2</Position></Column2><Column3 ID=""IDAlbaran""><Caption>Albarán</C" & _
            "aption><DataMember>IDAlbaran</DataMember><Key>IDAlbaran</Key><Position>3</Positio" & _
            "n><Visible>False</Visible></Column3><Column4 ID=""FechaAlbaran""><Caption>Fecha A" & _
            "lbaran</Caption><DataMember>FechaAlbaran</DataMember><DefaultGroupFormatString>d<" & _
            "/DefaultGroupFormatString><EditTarget>Text</EditTarget><EditType>CalendarCombo</E" & _
            "ditType><FormatString>d</FormatString><Key>FechaAlbaran</Key><Position>4</Positio" & _
            "n></Column4><Column5 ID=""IDArticulo""><Caption>Artículo</Caption><DataMember>IDAr" & _
            "ticulo</DataMember><Key>IDArticulo</Key><Position>5</Position></Column5><Column6" & _
            " ID=""DescArticulo""><Caption>Desc. Articulo</Caption><DataMember>DescArticulo</Dat" & _
            "aMember><Key>DescArticulo</Key><Position>6</Position></Column6><Column7 ID=""QSer" & _
            "vida""><Caption>Cant. Serv.</Caption><DataMember>QServida</DataMember><EditTarget" & _
            ">Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>QServida</Key><Po" & _
            "sition>7</Position><TextAlignment>Far</TextAlignment></Column7><Column8 ID=""Lote" & _
            """><Caption>Lote</Caption><DataMember>Lote</DataMember><Key>Lote</Key><Position>8" & _
            "</Position></Column8><Column9 ID=""LoteUbicacion""><Caption>Ubicación Lote</Capti" & _
            "on><DataMember>LoteUbicacion</DataMember><Key>LoteUbicacion</Key><Position>9</Posi" & _
            "tion></Column9><Column10 ID=""QLote""><Caption>Cant. Lote</Caption><DataMember>QLo" & _
            "te</DataMember><Key>QLote</Key><Position>10</Position></Column10><Column11 ID=""P" & _
            "recio""><Caption>Precio</Caption><DataMember>Precio</DataMember><EditTarget>Text</" & _
            "EditTarget><FormatString>#,0.0#######</FormatString><Key>Precio</Key><Position>11<" & _
            "/Position><TextAlignment>Far</TextAlignment></Column11><Column12 ID=""Dto1""><Capt" & _
            "ion>Dto. 1</Caption><DataMember>Dto1</DataMember><EditTarget>Text</EditTarget><Fo" & _
            "rmatString>#,0.0#######</FormatString><Key>Dto1</Key><Position>12</Position><Text" & _
            "Alignment>Far</TextAlignment></Column12><Column13 ID=""Dto2""><Caption>Dto. 2</Ca" & _
            "ption><DataMember>Dto2</DataMember><EditTarget>Text</EditTarget><FormatString>#,0" & _
            ".0#######</FormatString><Key>Dto2</Key><Position>13</Position><TextAlignment>Far<" & _
            "/TextAlignment></Column13><Column14 ID=""Dto3""><Caption>Dto. 3</Caption><DataMemb" & _
            "er>Dto3</DataMember><EditTarget>Text</EditTarget><FormatString>#,0.0#######</Forma" & _
            "tString><Key>Dto3</Key><Position>14</Position><TextAlignment>Far</TextAlignment><" & _
            "/Column14><Column15 ID=""Importe""><Caption>Importe</Caption><DataMember>Importe</" & _
            "DataMember><EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><" & _
            "Key>Importe</Key><Position>15</Position><TextAlignment>Far</TextAlignment></Colum" & _
            "n15><Column16 ID=""IDTipo""><Caption>Tipo</Caption><DataMember>IDTipo</DataMember>" & _
            "<Key>IDTipo</Key><Position>16</Position></Column16><Column17 ID=""IDFamilia""><Cap" & _
            "tion>Familia</Caption><DataMember>IDFamilia</DataMember><Key>IDFamilia</Key><Posi" & _
            "tion>17</Position></Column17><Column18 ID=""IDObra""><Caption>Obra</Caption><Data" & _
            "Member>IDObra</DataMember><Key>IDObra</Key><Position>18</Position></Column18><Col" & _
            "umn19 ID=""IDLineaAlbaran""><Caption>IDLineaAlbaran</Caption><DataMember>IDLineaAl" & _
            "baran</DataMember><EditType>NoEdit</EditType><Key>IDLineaAlbaran</Key><Position>1" & _
            "9</Position><Visible>False</Visible></Column19></Columns><GroupCondition ID="""" /" & _
            "><Key>Grid</Key></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Flat
        Me.Grid.EntityName = "AlbaranCompraLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(784, 265)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VFrmEstadisticaACDetalladaA"
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(784, 425)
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
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(784, 425)
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'FwiNSerie
        '
        Me.FwiNSerie.EntityName = "ArticuloNSerie"
        Me.FwiNSerie.Location = New System.Drawing.Point(304, 96)
        Me.FwiNSerie.Name = "FwiNSerie"
        Me.FwiNSerie.SecondaryDataFields = "NSerie"
        Me.FwiNSerie.Size = New System.Drawing.Size(90, 21)
        Me.FwiNSerie.TabIndex = 7
        '
        'lblFwiNSerie
        '
        Me.lblFwiNSerie.Location = New System.Drawing.Point(232, 96)
        Me.lblFwiNSerie.Name = "lblFwiNSerie"
        Me.lblFwiNSerie.Size = New System.Drawing.Size(52, 17)
        Me.lblFwiNSerie.TabIndex = 0
        Me.lblFwiNSerie.Text = "Nº Serie"
        '
        'FwiIDObra
        '
        Me.FwiIDObra.DisplayField = "NObra"
        Me.FwiIDObra.EntityName = "ObraCabecera"
        Me.FwiIDObra.Location = New System.Drawing.Point(528, 72)
        Me.FwiIDObra.Name = "FwiIDObra"
        Me.FwiIDObra.SecondaryDataFields = "IDObra"
        Me.FwiIDObra.Size = New System.Drawing.Size(90, 21)
        Me.FwiIDObra.TabIndex = 10
        '
        'lblFwiIDObra
        '
        Me.lblFwiIDObra.Location = New System.Drawing.Point(424, 72)
        Me.lblFwiIDObra.Name = "lblFwiIDObra"
        Me.lblFwiIDObra.Size = New System.Drawing.Size(32, 17)
        Me.lblFwiIDObra.TabIndex = 18
        Me.lblFwiIDObra.Text = "Obra"
        '
        'fwiArticulo
        '
        Me.fwiArticulo.EntityName = "Articulo"
        Me.fwiArticulo.Location = New System.Drawing.Point(304, 24)
        Me.fwiArticulo.Name = "fwiArticulo"
        Me.fwiArticulo.SecondaryDataFields = "IDArticulo"
        Me.fwiArticulo.Size = New System.Drawing.Size(90, 21)
        Me.fwiArticulo.TabIndex = 4
        '
        'lblfwiArticulo
        '
        Me.lblfwiArticulo.Location = New System.Drawing.Point(232, 24)
        Me.lblfwiArticulo.Name = "lblfwiArticulo"
        Me.lblfwiArticulo.Size = New System.Drawing.Size(47, 17)
        Me.lblfwiArticulo.TabIndex = 20
        Me.lblfwiArticulo.Text = "Artículo"
        '
        'FwiIDPedido
        '
        Me.FwiIDPedido.DisplayField = "NPedido"
        Me.FwiIDPedido.EntityName = "PedidoCompraCabecera"
        Me.FwiIDPedido.Location = New System.Drawing.Point(112, 72)
        Me.FwiIDPedido.Name = "FwiIDPedido"
        Me.FwiIDPedido.SecondaryDataFields = "IDPedido"
        Me.FwiIDPedido.Size = New System.Drawing.Size(90, 21)
        Me.FwiIDPedido.TabIndex = 2
        '
        'lblFwiIDPedido
        '
        Me.lblFwiIDPedido.Location = New System.Drawing.Point(16, 72)
        Me.lblFwiIDPedido.Name = "lblFwiIDPedido"
        Me.lblFwiIDPedido.Size = New System.Drawing.Size(42, 17)
        Me.lblFwiIDPedido.TabIndex = 22
        Me.lblFwiIDPedido.Text = "Pedido"
        '
        'fwiAlbaranHasta
        '
        Me.fwiAlbaranHasta.DisplayField = "NAlbaran"
        Me.fwiAlbaranHasta.EntityName = "AlbaranCompraCabecera"
        Me.fwiAlbaranHasta.Location = New System.Drawing.Point(112, 48)
        Me.fwiAlbaranHasta.Name = "fwiAlbaranHasta"
        Me.fwiAlbaranHasta.SecondaryDataFields = "IDAlbaran"
        Me.fwiAlbaranHasta.Size = New System.Drawing.Size(90, 21)
        Me.fwiAlbaranHasta.TabIndex = 1
        '
        'lblfwiAlbaranHasta
        '
        Me.lblfwiAlbaranHasta.Location = New System.Drawing.Point(16, 48)
        Me.lblfwiAlbaranHasta.Name = "lblfwiAlbaranHasta"
        Me.lblfwiAlbaranHasta.Size = New System.Drawing.Size(84, 17)
        Me.lblfwiAlbaranHasta.TabIndex = 24
        Me.lblfwiAlbaranHasta.Text = "Albaran Hasta"
        '
        'fwiAlbaranDesde
        '
        Me.fwiAlbaranDesde.DisplayField = "NAlbaran"
        Me.fwiAlbaranDesde.EntityName = "AlbaranCompraCabecera"
        Me.fwiAlbaranDesde.Location = New System.Drawing.Point(112, 24)
        Me.fwiAlbaranDesde.Name = "fwiAlbaranDesde"
        Me.fwiAlbaranDesde.SecondaryDataFields = "IDAlbaran"
        Me.fwiAlbaranDesde.Size = New System.Drawing.Size(90, 21)
        Me.fwiAlbaranDesde.TabIndex = 0
        '
        'lblfwiAlbaranDesde
        '
        Me.lblfwiAlbaranDesde.Location = New System.Drawing.Point(16, 24)
        Me.lblfwiAlbaranDesde.Name = "lblfwiAlbaranDesde"
        Me.lblfwiAlbaranDesde.Size = New System.Drawing.Size(87, 17)
        Me.lblfwiAlbaranDesde.TabIndex = 26
        Me.lblfwiAlbaranDesde.Text = "Albaran Desde"
        '
        'fwiTipo
        '
        Me.fwiTipo.EntityName = "TipoArticulo"
        Me.fwiTipo.Location = New System.Drawing.Point(304, 48)
        Me.fwiTipo.Name = "fwiTipo"
        Me.fwiTipo.SecondaryDataFields = "IDTipo"
        Me.fwiTipo.Size = New System.Drawing.Size(90, 21)
        Me.fwiTipo.TabIndex = 5
        '
        'lblfwiTipo
        '
        Me.lblfwiTipo.Location = New System.Drawing.Point(232, 48)
        Me.lblfwiTipo.Name = "lblfwiTipo"
        Me.lblfwiTipo.Size = New System.Drawing.Size(28, 17)
        Me.lblfwiTipo.TabIndex = 28
        Me.lblfwiTipo.Text = "Tipo"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.Location = New System.Drawing.Point(528, 24)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(90, 21)
        Me.fwiFechaDesde.TabIndex = 8
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(424, 24)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(76, 17)
        Me.lblfwiFechaDesde.TabIndex = 30
        Me.lblfwiFechaDesde.Text = "Fecha Desde"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.Location = New System.Drawing.Point(528, 48)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(90, 21)
        Me.fwiFechaHasta.TabIndex = 9
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(424, 48)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(74, 17)
        Me.lblfwiFechaHasta.TabIndex = 31
        Me.lblfwiFechaHasta.Text = "Fecha Hasta"
        '
        'FwiFamilia
        '
        Me.FwiFamilia.EntityName = "Familia"
        Me.FwiFamilia.Location = New System.Drawing.Point(304, 72)
        Me.FwiFamilia.Name = "FwiFamilia"
        Me.FwiFamilia.SecondaryDataFields = "IDFamilia"
        Me.FwiFamilia.Size = New System.Drawing.Size(90, 21)
        Me.FwiFamilia.TabIndex = 6
        '
        'lblFwiFamilia
        '
        Me.lblFwiFamilia.Location = New System.Drawing.Point(232, 72)
        Me.lblFwiFamilia.Name = "lblFwiFamilia"
        Me.lblFwiFamilia.Size = New System.Drawing.Size(45, 17)
        Me.lblFwiFamilia.TabIndex = 32
        Me.lblFwiFamilia.Text = "Familia"
        '
        'fwiProveedor
        '
        Me.fwiProveedor.EntityName = "Proveedor"
        Me.fwiProveedor.Location = New System.Drawing.Point(112, 96)
        Me.fwiProveedor.Name = "fwiProveedor"
        Me.fwiProveedor.SecondaryDataFields = "IDProveedor"
        Me.fwiProveedor.Size = New System.Drawing.Size(90, 21)
        Me.fwiProveedor.TabIndex = 3
        '
        'lblfwiProveedor
        '
        Me.lblfwiProveedor.Location = New System.Drawing.Point(16, 96)
        Me.lblfwiProveedor.Name = "lblfwiProveedor"
        Me.lblfwiProveedor.Size = New System.Drawing.Size(62, 17)
        Me.lblfwiProveedor.TabIndex = 34
        Me.lblfwiProveedor.Text = "Proveedor"
        '
        'PicTotales
        '
        Me.PicTotales.Controls.Add(Me.lblFwiTotalImporte)
        Me.PicTotales.Controls.Add(Me.FwiTotalImporte)
        Me.PicTotales.Controls.Add(Me.lblFwiTotalCantidad)
        Me.PicTotales.Controls.Add(Me.FwiTotalCantidad)
        Me.PicTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PicTotales.Location = New System.Drawing.Point(0, 265)
        Me.PicTotales.Name = "PicTotales"
        Me.PicTotales.Size = New System.Drawing.Size(784, 32)
        Me.PicTotales.TabIndex = 37
        '
        'lblFwiTotalImporte
        '
        Me.lblFwiTotalImporte.Location = New System.Drawing.Point(560, 8)
        Me.lblFwiTotalImporte.Name = "lblFwiTotalImporte"
        Me.lblFwiTotalImporte.Size = New System.Drawing.Size(82, 17)
        Me.lblFwiTotalImporte.TabIndex = 40
        Me.lblFwiTotalImporte.Text = "Total Importe"
        '
        'FwiTotalImporte
        '
        Me.FwiTotalImporte.Enabled = False
        Me.FwiTotalImporte.Location = New System.Drawing.Point(648, 8)
        Me.FwiTotalImporte.Name = "FwiTotalImporte"
        Me.FwiTotalImporte.Size = New System.Drawing.Size(113, 21)
        Me.FwiTotalImporte.TabIndex = 39
        '
        'lblFwiTotalCantidad
        '
        Me.lblFwiTotalCantidad.Location = New System.Drawing.Point(344, 8)
        Me.lblFwiTotalCantidad.Name = "lblFwiTotalCantidad"
        Me.lblFwiTotalCantidad.Size = New System.Drawing.Size(87, 17)
        Me.lblFwiTotalCantidad.TabIndex = 41
        Me.lblFwiTotalCantidad.Text = "Total Cantidad"
        '
        'FwiTotalCantidad
        '
        Me.FwiTotalCantidad.Enabled = False
        Me.FwiTotalCantidad.Location = New System.Drawing.Point(440, 8)
        Me.FwiTotalCantidad.Name = "FwiTotalCantidad"
        Me.FwiTotalCantidad.Size = New System.Drawing.Size(113, 21)
        Me.FwiTotalCantidad.TabIndex = 38
        '
        'cmbEmpresaGrupo
        '
        Me.TryDataBinding(Me.cmbEmpresaGrupo, New System.Windows.Forms.Binding("Value", Me, "EmpresaGrupo"))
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
            "yle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveF" & _
            "ormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></Select" & _
            "edInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorde" & _
            "rColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</Butto" & _
            "nAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</A" & _
            "llowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</Group" & _
            "ByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutData>"
        Me.cmbEmpresaGrupo.DesignTimeLayout = GridEXLayout2
        Me.cmbEmpresaGrupo.Location = New System.Drawing.Point(528, 96)
        Me.cmbEmpresaGrupo.Name = "cmbEmpresaGrupo"
        Me.cmbEmpresaGrupo.SelectedIndex = -1
        Me.cmbEmpresaGrupo.SelectedItem = Nothing
        Me.cmbEmpresaGrupo.Size = New System.Drawing.Size(90, 21)
        Me.cmbEmpresaGrupo.TabIndex = 11
        Me.cmbEmpresaGrupo.Value = Nothing
        '
        'lblEmpresaGrupo
        '
        Me.lblEmpresaGrupo.Location = New System.Drawing.Point(424, 96)
        Me.lblEmpresaGrupo.Name = "lblEmpresaGrupo"
        Me.lblEmpresaGrupo.Size = New System.Drawing.Size(98, 17)
        Me.lblEmpresaGrupo.TabIndex = 53
        Me.lblEmpresaGrupo.Text = "Empresas Grupo"
        '
        'fwiMonedaB
        '
        Me.fwiMonedaB.Location = New System.Drawing.Point(680, 96)
        Me.fwiMonedaB.Name = "fwiMonedaB"
        Me.fwiMonedaB.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaB.TabIndex = 15
        Me.fwiMonedaB.Text = "Moneda B"
        '
        'fwiMonedaA
        '
        Me.fwiMonedaA.Location = New System.Drawing.Point(680, 72)
        Me.fwiMonedaA.Name = "fwiMonedaA"
        Me.fwiMonedaA.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaA.TabIndex = 14
        Me.fwiMonedaA.Text = "Moneda A"
        '
        'lblLote
        '
        Me.lblLote.Location = New System.Drawing.Point(632, 24)
        Me.lblLote.Name = "lblLote"
        Me.lblLote.Size = New System.Drawing.Size(29, 17)
        Me.lblLote.TabIndex = 54
        Me.lblLote.Text = "Lote"
        '
        'txtLote
        '
        Me.txtLote.Location = New System.Drawing.Point(680, 48)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(90, 21)
        Me.txtLote.TabIndex = 13
        '
        'cmbLote
        '
        Me.TryDataBinding(Me.cmbLote, New System.Windows.Forms.Binding("Value", Me, "EmpresaGrupo"))
        GridEXLayout3.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsF" & _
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
            "yle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveF" & _
            "ormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></Select" & _
            "edInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorde" & _
            "rColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</Butto" & _
            "nAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</A" & _
            "llowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</Group" & _
            "ByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutData>"
        Me.cmbLote.DesignTimeLayout = GridEXLayout3
        Me.cmbLote.Location = New System.Drawing.Point(680, 24)
        Me.cmbLote.Name = "cmbLote"
        Me.cmbLote.SelectedIndex = -1
        Me.cmbLote.SelectedItem = Nothing
        Me.cmbLote.Size = New System.Drawing.Size(88, 21)
        Me.cmbLote.TabIndex = 12
        Me.cmbLote.Value = Nothing
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(632, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 17)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Nº Lote"
        '
        'CIDetalladaLote
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 509)
        Me.EntityName = "AlbaranCompraLinea"
        Me.Name = "CIDetalladaLote"
        Me.ViewName = "VFrmEstadisticaACDetalladaA"
        Me.CIMntoGridPanel.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PicTotales.ResumeLayout(False)

    End Sub

End Class
