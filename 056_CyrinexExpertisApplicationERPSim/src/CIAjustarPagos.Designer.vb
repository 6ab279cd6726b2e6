<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIAjustarPagos
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PicTotales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FwiTotalPedido As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblFwiTotalPedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiTotalFactura As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblFwiTotalFactura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiTotalAlbaran As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblFwiTotalAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents picVertSplit As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PicFacturas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PicAlbaranes As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PicPedidos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents picHorizSplit2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents picHorizSplit As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PicLeft As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents picRight As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FwiIDTipoPago As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDTipoPago As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiIDTipoPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiIdProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIdProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiIdProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiIdTipoClasif As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIdTipoClasif As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiIdTipoClasif As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPagos As Cyrinex.Expertis.Engine.UI.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PicTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FwiTotalPedido = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFwiTotalPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiTotalFactura = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFwiTotalFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiTotalAlbaran = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFwiTotalAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.picVertSplit = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PicFacturas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PicAlbaranes = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PicPedidos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.picHorizSplit2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.picHorizSplit = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PicLeft = New Cyrinex.Expertis.Engine.UI.Panel
        Me.picRight = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FwiIDTipoPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDTipoPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIDTipoPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiIdProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIdProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIdProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiIdTipoClasif = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIdTipoClasif = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIdTipoClasif = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPagos = New Cyrinex.Expertis.Engine.UI.Label
        Me.MainPanel.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FilterPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picRight.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PicTotales)
        Me.MainPanel.Controls.Add(Me.picVertSplit)
        Me.MainPanel.Controls.Add(Me.PicFacturas)
        Me.MainPanel.Controls.Add(Me.PicAlbaranes)
        Me.MainPanel.Controls.Add(Me.PicPedidos)
        Me.MainPanel.Controls.Add(Me.picHorizSplit2)
        Me.MainPanel.Controls.Add(Me.picHorizSplit)
        Me.MainPanel.Controls.Add(Me.PicLeft)
        Me.MainPanel.Controls.Add(Me.picRight)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(696, 457)
        Me.MainPanel.Controls.SetChildIndex(Me.FilterPanel, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.picRight, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.PicLeft, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.picHorizSplit, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.picHorizSplit2, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.PicPedidos, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.PicAlbaranes, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.PicFacturas, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.picVertSplit, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.PicTotales, 0)
        '
        'FilterPanel
        '
        Me.PicTotales.Controls.Add(Me.lblFwiTotalPedido)
        Me.PicTotales.Controls.Add(Me.FwiTotalPedido)
        Me.PicTotales.Controls.Add(Me.lblFwiTotalFactura)
        Me.PicTotales.Controls.Add(Me.FwiTotalFactura)
        Me.PicTotales.Controls.Add(Me.lblFwiTotalAlbaran)
        Me.PicTotales.Controls.Add(Me.FwiTotalAlbaran)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDTipoPago)
        Me.FilterPanel.Controls.Add(Me.lblcFwiIDTipoPago)
        Me.FilterPanel.Controls.Add(Me.FwiIDTipoPago)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdProveedor)
        Me.FilterPanel.Controls.Add(Me.lblcFwiIdProveedor)
        Me.FilterPanel.Controls.Add(Me.FwiIdProveedor)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdTipoClasif)
        Me.FilterPanel.Controls.Add(Me.lblcFwiIdTipoClasif)
        Me.FilterPanel.Controls.Add(Me.FwiIdTipoClasif)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.FwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.FwiFechaDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 361)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(696, 96)
        '
        'Grid
        '
        Me.Grid.Location = New System.Drawing.Point(0, 816)
        Me.Grid.Name = "Grid"
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Grid_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDPago""><Caption>Pago</Caption><Bound>True</Bound><DataMember>IDPago</DataMember><Key>IDPago</Key><Position>0</Position><Visible>False</Visible><Width>47</Width><TextAlignment>Far</TextAlignment></Column0><Column1 ID=""NFactura""><Caption>Factura</Caption><Bound>True</Bound><DataMember>NFactura</DataMember><Key>NFactura</Key><Position>1</Position><Visible>False</Visible><Width>73</Width><TextAlignment>Near</TextAlignment></Column1><Column2 ID=""Titulo""><Caption>Título</Caption><Bound>True</Bound><DataMember>Titulo</DataMember><Key>Titulo</Key><Position>5</Position><Width>133</Width><TextAlignment>Near</TextAlignment></Column2><Column3 ID=""IDProveedor""><Caption>Proveedor</Caption><Bound>True</Bound><DataMember>IDProveedor</DataMember><Key>IDProveedor</Key><Position>3</Position><Width>100</Width><TextAlignment>Near</TextAlignment></Column3><Column4 ID=""IdTipoPago""><Caption>IdTipoPago</Caption><Bound>True</Bound><DataMember>IdTipoPago</DataMember><Key>IdTipoPago</Key><Position>4</Position><Visible>False</Visible><Width>100</Width><TextAlignment>Far</TextAlignment></Column4><Column5 ID=""DescTipo""><Caption>Tipo Pago</Caption><Bound>True</Bound><DataMember>DescTipo</DataMember><Key>DescTipo</Key><Position>6</Position><Width>100</Width><TextAlignment>Near</TextAlignment></Column5><Column6 ID=""ImpVencimientoA""><Caption>Importe Vto. A</Caption><Bound>True</Bound><DataMember>ImpVencimientoA</DataMember><Key>ImpVencimientoA</Key><Position>7</Position><Width>87</Width><TextAlignment>Far</TextAlignment></Column6><Column7 ID=""Fecha""><Caption>Fecha Vto.</Caption><Bound>True</Bound><DataMember>Fecha</DataMember><Key>Fecha</Key><Position>2</Position><Width>73</Width><TextAlignment>Near</TextAlignment></Column7><Column8 ID=""Contabilizado""><Caption>Contabilizado</Caption><Bound>True</Bound><DataMember>Contabilizado</DataMember><Key>Contabilizado</Key><Position>8</Position><Visible>False</Visible><Width>100</Width><TextAlignment>Near</TextAlignment></Column8><Column9 ID=""IDTipoClasif""><Caption>Tipo Clasificación</Caption><Bound>True</Bound><DataMember>IDTipoClasif</DataMember><Key>IDTipoClasif</Key><Position>9</Position><Visible>False</Visible><Width>100</Width><TextAlignment>Near</TextAlignment></Column9><Column10 ID=""Situacion""><Caption>Situacion</Caption><Bound>True</Bound><DataMember>Situacion</DataMember><Key>Situacion</Key><Position>10</Position><Visible>False</Visible><Width>100</Width><TextAlignment>Far</TextAlignment></Column10><Column11 ID=""IdPrograma""><Caption>IdPrograma</Caption><Bound>True</Bound><DataMember>IdPrograma</DataMember><Key>IdPrograma</Key><Position>11</Position><Visible>False</Visible><Width>100</Width><TextAlignment>Near</TextAlignment></Column11><Column12 ID=""IdUsuario""><Caption>IdUsuario</Caption><Bound>True</Bound><DataMember>IdUsuario</DataMember><Key>IdUsuario</Key><Position>12</Position><Visible>False</Visible><Width>100</Width><TextAlignment>Near</TextAlignment></Column12></Columns></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Size = New System.Drawing.Size(696, 0)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 26)
        Me.Menubar.Name = "Menubar"
        Me.Menubar.Size = New System.Drawing.Size(87, 26)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(106, 26)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'PicTotales
        '
        Me.PicTotales.Location = New System.Drawing.Point(0, 358)
        Me.PicTotales.Name = "PicTotales"
        Me.PicTotales.Size = New System.Drawing.Size(237, 95)
        Me.PicTotales.TabIndex = 3
        '
        'FwiTotalPedido
        '
        Me.FwiTotalPedido.Enabled = False
        Me.FwiTotalPedido.Location = New System.Drawing.Point(67, 18)
        Me.FwiTotalPedido.Name = "FwiTotalPedido"
        Me.FwiTotalPedido.Size = New System.Drawing.Size(154, 22)
        Me.FwiTotalPedido.TabIndex = 23
        '
        'lblFwiTotalPedido
        '
        Me.lblFwiTotalPedido.Location = New System.Drawing.Point(13, 18)
        Me.lblFwiTotalPedido.Name = "lblFwiTotalPedido"
        Me.lblFwiTotalPedido.Size = New System.Drawing.Size(53, 21)
        Me.lblFwiTotalPedido.TabIndex = 0
        Me.lblFwiTotalPedido.Text = "Pedido"
        '
        'FwiTotalFactura
        '
        Me.FwiTotalFactura.Enabled = False
        Me.FwiTotalFactura.Location = New System.Drawing.Point(67, 66)
        Me.FwiTotalFactura.Name = "FwiTotalFactura"
        Me.FwiTotalFactura.Size = New System.Drawing.Size(154, 22)
        Me.FwiTotalFactura.TabIndex = 22
        '
        'lblFwiTotalFactura
        '
        Me.lblFwiTotalFactura.Location = New System.Drawing.Point(13, 66)
        Me.lblFwiTotalFactura.Name = "lblFwiTotalFactura"
        Me.lblFwiTotalFactura.Size = New System.Drawing.Size(53, 21)
        Me.lblFwiTotalFactura.TabIndex = 24
        Me.lblFwiTotalFactura.Text = "Factura"
        '
        'FwiTotalAlbaran
        '
        Me.FwiTotalAlbaran.Enabled = False
        Me.FwiTotalAlbaran.Location = New System.Drawing.Point(67, 42)
        Me.FwiTotalAlbaran.Name = "FwiTotalAlbaran"
        Me.FwiTotalAlbaran.Size = New System.Drawing.Size(154, 22)
        Me.FwiTotalAlbaran.TabIndex = 21
        '
        'lblFwiTotalAlbaran
        '
        Me.lblFwiTotalAlbaran.Location = New System.Drawing.Point(13, 42)
        Me.lblFwiTotalAlbaran.Name = "lblFwiTotalAlbaran"
        Me.lblFwiTotalAlbaran.Size = New System.Drawing.Size(53, 21)
        Me.lblFwiTotalAlbaran.TabIndex = 25
        Me.lblFwiTotalAlbaran.Text = "Albarán"
        '
        'picVertSplit
        '
        Me.picVertSplit.Dock = System.Windows.Forms.DockStyle.Top
        Me.picVertSplit.Location = New System.Drawing.Point(0, 455)
        Me.picVertSplit.Name = "picVertSplit"
        Me.picVertSplit.Size = New System.Drawing.Size(696, 361)
        Me.picVertSplit.TabIndex = 4
        '
        'PicFacturas
        '
        Me.PicFacturas.Location = New System.Drawing.Point(5, 311)
        Me.PicFacturas.Name = "PicFacturas"
        Me.PicFacturas.Size = New System.Drawing.Size(167, 148)
        Me.PicFacturas.TabIndex = 5
        '
        'PicAlbaranes
        '
        Me.PicAlbaranes.Location = New System.Drawing.Point(6, 156)
        Me.PicAlbaranes.Name = "PicAlbaranes"
        Me.PicAlbaranes.Size = New System.Drawing.Size(166, 144)
        Me.PicAlbaranes.TabIndex = 6
        '
        'PicPedidos
        '
        Me.PicPedidos.Location = New System.Drawing.Point(6, 2)
        Me.PicPedidos.Name = "PicPedidos"
        Me.PicPedidos.Size = New System.Drawing.Size(166, 143)
        Me.PicPedidos.TabIndex = 7
        '
        'picHorizSplit2
        '
        Me.picHorizSplit2.Location = New System.Drawing.Point(0, 303)
        Me.picHorizSplit2.Name = "picHorizSplit2"
        Me.picHorizSplit2.Size = New System.Drawing.Size(172, 3)
        Me.picHorizSplit2.TabIndex = 8
        '
        'picHorizSplit
        '
        Me.picHorizSplit.Location = New System.Drawing.Point(0, 148)
        Me.picHorizSplit.Name = "picHorizSplit"
        Me.picHorizSplit.Size = New System.Drawing.Size(172, 3)
        Me.picHorizSplit.TabIndex = 9
        '
        'PicLeft
        '
        Me.PicLeft.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicLeft.Location = New System.Drawing.Point(0, 0)
        Me.PicLeft.Name = "PicLeft"
        Me.PicLeft.Size = New System.Drawing.Size(696, 455)
        Me.PicLeft.TabIndex = 10
        '
        'picRight
        '
        Me.picRight.Controls.Add(Me.LblPagos)
        Me.picRight.Location = New System.Drawing.Point(184, 10)
        Me.picRight.Name = "picRight"
        Me.picRight.Size = New System.Drawing.Size(505, 436)
        Me.picRight.TabIndex = 11
        '
        'FwiIDTipoPago
        '
        Me.FwiIDTipoPago.EntityName = "TipoPago"
        Me.FwiIDTipoPago.Location = New System.Drawing.Point(102, 62)
        Me.FwiIDTipoPago.Name = "FwiIDTipoPago"
        Me.FwiIDTipoPago.PredefinedFilter = Nothing
        Me.FwiIDTipoPago.PrimaryDataFields = "IdTipoPago"
        Me.FwiIDTipoPago.SecondaryDataFields = "IdTipoPago"
        Me.FwiIDTipoPago.Size = New System.Drawing.Size(73, 22)
        Me.FwiIDTipoPago.TabIndex = 2
        Me.FwiIDTipoPago.ViewName = "tbMaestroTipoPago"
        '
        'lblFwiIDTipoPago
        '
        Me.lblFwiIDTipoPago.Location = New System.Drawing.Point(15, 62)
        Me.lblFwiIDTipoPago.Name = "lblFwiIDTipoPago"
        Me.lblFwiIDTipoPago.Size = New System.Drawing.Size(87, 20)
        Me.lblFwiIDTipoPago.TabIndex = 26
        Me.lblFwiIDTipoPago.Text = "Tipo Pago"
        '
        'lblcFwiIDTipoPago
        '
        Me.lblcFwiIDTipoPago.Location = New System.Drawing.Point(176, 62)
        Me.lblcFwiIDTipoPago.Name = "lblcFwiIDTipoPago"
        Me.lblcFwiIDTipoPago.Size = New System.Drawing.Size(100, 20)
        Me.lblcFwiIDTipoPago.TabIndex = 27
        '
        'FwiIdProveedor
        '
        Me.FwiIdProveedor.EntityName = "Proveedor"
        Me.FwiIdProveedor.Location = New System.Drawing.Point(102, 18)
        Me.FwiIdProveedor.Name = "FwiIdProveedor"
        Me.FwiIdProveedor.PredefinedFilter = Nothing
        Me.FwiIdProveedor.PrimaryDataFields = "IDProveedor"
        Me.FwiIdProveedor.SecondaryDataFields = "IDProveedor"
        Me.FwiIdProveedor.Size = New System.Drawing.Size(73, 22)
        Me.FwiIdProveedor.TabIndex = 0
        Me.FwiIdProveedor.ViewName = "tbMaestroProveedor"
        '
        'lblFwiIdProveedor
        '
        Me.lblFwiIdProveedor.Location = New System.Drawing.Point(15, 18)
        Me.lblFwiIdProveedor.Name = "lblFwiIdProveedor"
        Me.lblFwiIdProveedor.Size = New System.Drawing.Size(87, 20)
        Me.lblFwiIdProveedor.TabIndex = 28
        Me.lblFwiIdProveedor.Text = "Proveedor"
        '
        'lblcFwiIdProveedor
        '
        Me.lblcFwiIdProveedor.Location = New System.Drawing.Point(176, 18)
        Me.lblcFwiIdProveedor.Name = "lblcFwiIdProveedor"
        Me.lblcFwiIdProveedor.Size = New System.Drawing.Size(100, 20)
        Me.lblcFwiIdProveedor.TabIndex = 29
        '
        'FwiIdTipoClasif
        '
        Me.FwiIdTipoClasif.EntityName = "TipoClasif"
        Me.FwiIdTipoClasif.Location = New System.Drawing.Point(102, 40)
        Me.FwiIdTipoClasif.Name = "FwiIdTipoClasif"
        Me.FwiIdTipoClasif.PredefinedFilter = Nothing
        Me.FwiIdTipoClasif.PrimaryDataFields = "IDTipoClasif"
        Me.FwiIdTipoClasif.SecondaryDataFields = "IDTipoClasif"
        Me.FwiIdTipoClasif.Size = New System.Drawing.Size(73, 22)
        Me.FwiIdTipoClasif.TabIndex = 1
        Me.FwiIdTipoClasif.ViewName = "tbMaestroTipoClasif"
        '
        'lblFwiIdTipoClasif
        '
        Me.lblFwiIdTipoClasif.Location = New System.Drawing.Point(15, 40)
        Me.lblFwiIdTipoClasif.Name = "lblFwiIdTipoClasif"
        Me.lblFwiIdTipoClasif.Size = New System.Drawing.Size(87, 20)
        Me.lblFwiIdTipoClasif.TabIndex = 30
        Me.lblFwiIdTipoClasif.Text = "Tipo Clasificación"
        '
        'lblcFwiIdTipoClasif
        '
        Me.lblcFwiIdTipoClasif.Location = New System.Drawing.Point(176, 40)
        Me.lblcFwiIdTipoClasif.Name = "lblcFwiIdTipoClasif"
        Me.lblcFwiIdTipoClasif.Size = New System.Drawing.Size(100, 20)
        Me.lblcFwiIdTipoClasif.TabIndex = 31
        '
        'FwiFechaHasta
        '
        Me.FwiFechaHasta.IsNullDate = True
        Me.FwiFechaHasta.Location = New System.Drawing.Point(390, 40)
        Me.FwiFechaHasta.Name = "FwiFechaHasta"
        Me.FwiFechaHasta.Size = New System.Drawing.Size(70, 21)
        Me.FwiFechaHasta.TabIndex = 4
        '
        'lblFwiFechaHasta
        '
        Me.lblFwiFechaHasta.Location = New System.Drawing.Point(336, 40)
        Me.lblFwiFechaHasta.Name = "lblFwiFechaHasta"
        Me.lblFwiFechaHasta.Size = New System.Drawing.Size(53, 21)
        Me.lblFwiFechaHasta.TabIndex = 32
        Me.lblFwiFechaHasta.Text = "F. Hasta"
        '
        'FwiFechaDesde
        '
        Me.FwiFechaDesde.IsNullDate = True
        Me.FwiFechaDesde.Location = New System.Drawing.Point(390, 18)
        Me.FwiFechaDesde.Name = "FwiFechaDesde"
        Me.FwiFechaDesde.Size = New System.Drawing.Size(71, 20)
        Me.FwiFechaDesde.TabIndex = 3
        '
        'lblFwiFechaDesde
        '
        Me.lblFwiFechaDesde.Location = New System.Drawing.Point(336, 18)
        Me.lblFwiFechaDesde.Name = "lblFwiFechaDesde"
        Me.lblFwiFechaDesde.Size = New System.Drawing.Size(53, 20)
        Me.lblFwiFechaDesde.TabIndex = 33
        Me.lblFwiFechaDesde.Text = "F. Desde"
        '
        'LblPagos
        '
        Me.LblPagos.Location = New System.Drawing.Point(3, 6)
        Me.LblPagos.Name = "LblPagos"
        Me.LblPagos.Size = New System.Drawing.Size(80, 21)
        Me.LblPagos.TabIndex = 0
        Me.LblPagos.Text = "Pagos"
        '
        'CIAjustarPagos
        '
        Me.EntityName = "Pago"
        Me.ViewName = "vFrmMntoAjustaPagos"
        Me.UseCheck = True
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CheckField0", "CheckField0", 0, "ImpVencimiento")})
        Me.KeyField = "IDPago"
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.Name = "CIAjustarPagos"
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FilterPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picRight.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
