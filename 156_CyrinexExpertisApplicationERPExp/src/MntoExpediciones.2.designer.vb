Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Tipos
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Cyrinex.Expertis.Engine.DatosGenerales
Imports Cyrinex.Expertis.Business.Documentos

Partial Public Class MntoExpediciones
    Inherits CIMnto

#Region " Código generado por el Diseñador de Windows Forms "

'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
'Puede modificarse utilizando el Diseñador de Windows Forms. 
'No lo modifique con el editor de código.
<System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoExpediciones))
Dim cbxConfirmado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
Dim cbxDeposito_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
Dim cbxAño_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
Dim cbxNSerie_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
Dim cbxArticuloPorLotes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
Dim cbxEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
Dim cbxEstadoServido_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
Dim cbxEstadoCerrado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
Dim cbxExpedible_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
Dim cbxDistribucion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
Me.lblExpedible = New Cyrinex.Expertis.Engine.UI.Label
Me.cbxConfirmado = New Cyrinex.Expertis.Engine.UI.ComboBox
Me.lblConfirmado = New Cyrinex.Expertis.Engine.UI.Label
Me.AdvIDContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
Me.lblContador = New Cyrinex.Expertis.Engine.UI.Label
Me.cbxDeposito = New Cyrinex.Expertis.Engine.UI.ComboBox
Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
Me.ChkRepartoLotes = New Cyrinex.Expertis.Engine.UI.CheckBox
Me.cbxAño = New Cyrinex.Expertis.Engine.UI.ComboBox
Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
Me.cbxFechaAlbaran = New Cyrinex.Expertis.Engine.UI.CalendarBox
Me.lblFechaAlbaran = New Cyrinex.Expertis.Engine.UI.Label
Me.Icons = New System.Windows.Forms.ImageList(Me.components)
Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
Me.AdvPedidoHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
Me.lblNSerie = New Cyrinex.Expertis.Engine.UI.Label
Me.lblArticuloPorLotes = New Cyrinex.Expertis.Engine.UI.Label
Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
Me.lblRefCliente = New Cyrinex.Expertis.Engine.UI.Label
Me.lblPedidoDesde = New Cyrinex.Expertis.Engine.UI.Label
Me.lblPedidoHasta = New Cyrinex.Expertis.Engine.UI.Label
Me.lblAlmacen = New Cyrinex.Expertis.Engine.UI.Label
Me.lblPendiente = New Cyrinex.Expertis.Engine.UI.Label
Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
Me.lblEstadoCerrado = New Cyrinex.Expertis.Engine.UI.Label
Me.cbxNSerie = New Cyrinex.Expertis.Engine.UI.ComboBox
Me.cbxArticuloPorLotes = New Cyrinex.Expertis.Engine.UI.ComboBox
Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
Me.AdvIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
Me.AdvRefCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
Me.AdvPedidoDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
Me.AdvIDAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
Me.txtPendiente = New Cyrinex.Expertis.Engine.UI.NumericTextBox
Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
Me.lblFwiEstadoServido = New Cyrinex.Expertis.Engine.UI.Label
Me.cbxEstadoServido = New Cyrinex.Expertis.Engine.UI.ComboBox
Me.cbxEstadoCerrado = New Cyrinex.Expertis.Engine.UI.ComboBox
Me.cbxExpedible = New Cyrinex.Expertis.Engine.UI.ComboBox
Me.lblDeposito = New Cyrinex.Expertis.Engine.UI.Label
Me.LblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
Me.AdvCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
Me.lblDistribucion = New Cyrinex.Expertis.Engine.UI.Label
Me.cbxDistribucion = New Cyrinex.Expertis.Engine.UI.ComboBox
Me.lblDistribuidor = New Cyrinex.Expertis.Engine.UI.Label
Me.AdvIDClienteDistribuidor = New Cyrinex.Expertis.Engine.UI.AdvSearch
Me.FilterPanel.SuspendLayout()
Me.CIMntoGridPanel.suspendlayout()
CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
Me.MainPanel.SuspendLayout()
Me.MainPanelCIMntoContainer.SuspendLayout()
CType(Me.cbxConfirmado, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.cbxDeposito, System.ComponentModel.ISupportInitialize).BeginInit()
Me.Panel1.suspendlayout()
CType(Me.cbxAño, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.cbxNSerie, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.cbxArticuloPorLotes, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.cbxEstadoServido, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.cbxEstadoCerrado, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.cbxExpedible, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.cbxDistribucion, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'FilterPanel
'
Me.FilterPanel.Controls.Add(Me.AdvIDClienteDistribuidor)
Me.FilterPanel.Controls.Add(Me.lblDistribuidor)
Me.FilterPanel.Controls.Add(Me.lblDistribucion)
Me.FilterPanel.Controls.Add(Me.cbxDistribucion)
Me.FilterPanel.Controls.Add(Me.AdvCentroGestion)
Me.FilterPanel.Controls.Add(Me.LblCentroGestion)
Me.FilterPanel.Controls.Add(Me.lblDeposito)
Me.FilterPanel.Controls.Add(Me.Label1)
Me.FilterPanel.Controls.Add(Me.lblNSerie)
Me.FilterPanel.Controls.Add(Me.lblArticuloPorLotes)
Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
Me.FilterPanel.Controls.Add(Me.lblCliente)
Me.FilterPanel.Controls.Add(Me.lblArticulo)
Me.FilterPanel.Controls.Add(Me.lblRefCliente)
Me.FilterPanel.Controls.Add(Me.lblPedidoDesde)
Me.FilterPanel.Controls.Add(Me.lblPedidoHasta)
Me.FilterPanel.Controls.Add(Me.lblAlmacen)
Me.FilterPanel.Controls.Add(Me.lblPendiente)
Me.FilterPanel.Controls.Add(Me.lblEstado)
Me.FilterPanel.Controls.Add(Me.lblEstadoCerrado)
Me.FilterPanel.Controls.Add(Me.lblExpedible)
Me.FilterPanel.Controls.Add(Me.lblConfirmado)
Me.FilterPanel.Controls.Add(Me.cbxExpedible)
Me.FilterPanel.Controls.Add(Me.AdvPedidoHasta)
Me.FilterPanel.Controls.Add(Me.cbxNSerie)
Me.FilterPanel.Controls.Add(Me.cbxArticuloPorLotes)
Me.FilterPanel.Controls.Add(Me.cbxFechaDesde)
Me.FilterPanel.Controls.Add(Me.cbxFechaHasta)
Me.FilterPanel.Controls.Add(Me.AdvIDCliente)
Me.FilterPanel.Controls.Add(Me.AdvIDArticulo)
Me.FilterPanel.Controls.Add(Me.AdvRefCliente)
Me.FilterPanel.Controls.Add(Me.AdvPedidoDesde)
Me.FilterPanel.Controls.Add(Me.AdvIDAlmacen)
Me.FilterPanel.Controls.Add(Me.txtPendiente)
Me.FilterPanel.Controls.Add(Me.cbxEstado)
Me.FilterPanel.Controls.Add(Me.lblFwiEstadoServido)
Me.FilterPanel.Controls.Add(Me.cbxEstadoServido)
Me.FilterPanel.Controls.Add(Me.cbxEstadoCerrado)
Me.FilterPanel.Controls.Add(Me.cbxDeposito)
Me.FilterPanel.Controls.Add(Me.cbxConfirmado)
Me.FilterPanel.Location = New System.Drawing.Point(0, 269)
Me.FilterPanel.Size = New System.Drawing.Size(704, 152)
'
'CIMntoGridPanel
'
Me.CIMntoGridPanel.Location = New System.Drawing.Point(0, 32)
Me.CIMntoGridPanel.Size = New System.Drawing.Size(704, 237)
'
'Grid
'
Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, ""), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca2", "Cantidad Int. 2", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, ""), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca3", "Cantidad Int.", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, ""), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarcaFecha2", "Fecha Entrega", Cyrinex.Expertis.Engine.UI.CheckFieldType.Date, "")})
JanusLayoutReference1.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
GridEXLayout4.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
GridEXLayout4.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
Me.Grid.DesignTimeLayout = GridEXLayout4
Me.Grid.EntityName = "PedidoVentaLinea"
Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
Me.Grid.ImageList = Me.Icons
Me.Grid.KeyField = "IDLineaPedido"
Me.Grid.Size = New System.Drawing.Size(704, 237)
Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
Me.Grid.UseCheck = True
Me.Grid.ViewName = "FrmMntoExpediciones"
'
'CheckAll
'
Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.False
'
'UncheckAll
'
Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.False
'
'ShowAllCheckedItems
'
Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.False
'
'ClearFilter
'
Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
'
'Export
'
Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
'
'Toolbar
'
Me.Toolbar.Size = New System.Drawing.Size(320, 28)
'
'Menubar
'
Me.Menubar.Location = New System.Drawing.Point(0, 28)
'
'MainPanel
'
Me.MainPanel.Controls.Add(Me.Panel1)
Me.MainPanel.Size = New System.Drawing.Size(704, 421)
Me.MainPanel.Controls.SetChildIndex(Me.Panel1, 0)
Me.MainPanel.Controls.SetChildIndex(Me.FilterPanel, 0)
Me.MainPanel.Controls.SetChildIndex(Me.CIMntoGridPanel, 0)
'
'ExecuteActions
'
Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
'
'MainPanelCIMntoContainer
'
Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(704, 421)
'
'lblExpedible
'
Me.lblExpedible.Location = New System.Drawing.Point(200, 124)
Me.lblExpedible.Name = "lblExpedible"
Me.lblExpedible.Size = New System.Drawing.Size(62, 13)
Me.lblExpedible.TabIndex = 23
Me.lblExpedible.Text = "Expedible"
'
'cbxConfirmado
'
cbxConfirmado_DesignTimeLayout.LayoutString = resources.GetString("cbxConfirmado_DesignTimeLayout.LayoutString")
Me.cbxConfirmado.DesignTimeLayout = cbxConfirmado_DesignTimeLayout
Me.cbxConfirmado.DisabledBackColor = System.Drawing.Color.White
Me.cbxConfirmado.Location = New System.Drawing.Point(608, 48)
Me.cbxConfirmado.Name = "cbxConfirmado"
Me.cbxConfirmado.SelectedIndex = -1
Me.cbxConfirmado.SelectedItem = Nothing
Me.cbxConfirmado.Size = New System.Drawing.Size(87, 21)
Me.cbxConfirmado.TabIndex = 16
'
'lblConfirmado
'
Me.lblConfirmado.Location = New System.Drawing.Point(528, 52)
Me.lblConfirmado.Name = "lblConfirmado"
Me.lblConfirmado.Size = New System.Drawing.Size(74, 13)
Me.lblConfirmado.TabIndex = 24
Me.lblConfirmado.Text = "Confirmado"
'
'AdvIDContador
'
Me.AdvIDContador.DisabledBackColor = System.Drawing.Color.White
Me.AdvIDContador.EntityName = "EntidadContador"
Me.AdvIDContador.Location = New System.Drawing.Point(309, 6)
Me.AdvIDContador.Name = "AdvIDContador"
Me.AdvIDContador.SecondaryDataFields = "IDContador"
Me.AdvIDContador.Size = New System.Drawing.Size(94, 23)
Me.AdvIDContador.TabIndex = 1
Me.AdvIDContador.ViewName = "tbEntidadContador"
'
'lblContador
'
Me.lblContador.Location = New System.Drawing.Point(245, 11)
Me.lblContador.Name = "lblContador"
Me.lblContador.Size = New System.Drawing.Size(60, 13)
Me.lblContador.TabIndex = 41
Me.lblContador.Text = "Contador"
'
'cbxDeposito
'
cbxDeposito_DesignTimeLayout.LayoutString = resources.GetString("cbxDeposito_DesignTimeLayout.LayoutString")
Me.cbxDeposito.DesignTimeLayout = cbxDeposito_DesignTimeLayout
Me.cbxDeposito.DisabledBackColor = System.Drawing.Color.White
Me.cbxDeposito.Location = New System.Drawing.Point(608, 96)
Me.cbxDeposito.Name = "cbxDeposito"
Me.cbxDeposito.SelectedIndex = -1
Me.cbxDeposito.SelectedItem = Nothing
Me.cbxDeposito.Size = New System.Drawing.Size(87, 21)
Me.cbxDeposito.TabIndex = 18
'
'Panel1
'
Me.Panel1.Controls.Add(Me.ChkRepartoLotes)
Me.Panel1.Controls.Add(Me.cbxAño)
Me.Panel1.Controls.Add(Me.lblAño)
Me.Panel1.Controls.Add(Me.cbxFechaAlbaran)
Me.Panel1.Controls.Add(Me.lblFechaAlbaran)
Me.Panel1.Controls.Add(Me.lblContador)
Me.Panel1.Controls.Add(Me.AdvIDContador)
Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
Me.Panel1.Location = New System.Drawing.Point(0, 0)
Me.Panel1.Name = "Panel1"
Me.Panel1.Size = New System.Drawing.Size(704, 32)
Me.Panel1.TabIndex = 2
'
'ChkRepartoLotes
'
Me.ChkRepartoLotes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
Me.ChkRepartoLotes.Location = New System.Drawing.Point(414, 5)
Me.ChkRepartoLotes.Name = "ChkRepartoLotes"
Me.ChkRepartoLotes.Size = New System.Drawing.Size(148, 23)
Me.ChkRepartoLotes.TabIndex = 105
Me.ChkRepartoLotes.Text = "Reparto Auto. Lotes"
'
'cbxAño
'
Me.cbxAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
cbxAño_DesignTimeLayout.LayoutString = resources.GetString("cbxAño_DesignTimeLayout.LayoutString")
Me.cbxAño.DesignTimeLayout = cbxAño_DesignTimeLayout
Me.cbxAño.DisabledBackColor = System.Drawing.Color.White
Me.cbxAño.DisplayMember = "Año"
Me.cbxAño.Location = New System.Drawing.Point(608, 6)
Me.cbxAño.MaxLength = 4
Me.cbxAño.Name = "cbxAño"
Me.cbxAño.SelectedIndex = -1
Me.cbxAño.SelectedItem = Nothing
Me.cbxAño.Size = New System.Drawing.Size(87, 21)
Me.cbxAño.TabIndex = 103
Me.cbxAño.ValueMember = "Año"
'
'lblAño
'
Me.lblAño.Location = New System.Drawing.Point(568, 10)
Me.lblAño.Name = "lblAño"
Me.lblAño.Size = New System.Drawing.Size(29, 13)
Me.lblAño.TabIndex = 104
Me.lblAño.Text = "Año"
'
'cbxFechaAlbaran
'
Me.cbxFechaAlbaran.DisabledBackColor = System.Drawing.Color.White
Me.cbxFechaAlbaran.Location = New System.Drawing.Point(109, 6)
Me.cbxFechaAlbaran.Name = "cbxFechaAlbaran"
Me.cbxFechaAlbaran.Size = New System.Drawing.Size(96, 21)
Me.cbxFechaAlbaran.TabIndex = 0
'
'lblFechaAlbaran
'
Me.lblFechaAlbaran.Location = New System.Drawing.Point(16, 10)
Me.lblFechaAlbaran.Name = "lblFechaAlbaran"
Me.lblFechaAlbaran.Size = New System.Drawing.Size(88, 13)
Me.lblFechaAlbaran.TabIndex = 49
Me.lblFechaAlbaran.Text = "Fecha Albarán"
'
'Icons
'
Me.Icons.ImageStream = CType(resources.GetObject("Icons.ImageStream"), System.Windows.Forms.ImageListStreamer)
Me.Icons.TransparentColor = System.Drawing.Color.Transparent
Me.Icons.Images.SetKeyName(0, "")
Me.Icons.Images.SetKeyName(1, "")
Me.Icons.Images.SetKeyName(2, "index_up.ico")
Me.Icons.Images.SetKeyName(3, "xArticulos.ico")
'
'Label1
'
Me.Label1.Location = New System.Drawing.Point(384, 100)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(29, 13)
Me.Label1.TabIndex = 76
Me.Label1.Text = " <>"
'
'AdvPedidoHasta
'
Me.AdvPedidoHasta.DisabledBackColor = System.Drawing.Color.White
Me.AdvPedidoHasta.DisplayField = "NPedido"
Me.AdvPedidoHasta.EntityName = "PedidoVentaCabecera"
Me.AdvPedidoHasta.Location = New System.Drawing.Point(425, 24)
Me.AdvPedidoHasta.Name = "AdvPedidoHasta"
Me.AdvPedidoHasta.SecondaryDataFields = "IDPedido"
Me.AdvPedidoHasta.Size = New System.Drawing.Size(93, 23)
Me.AdvPedidoHasta.TabIndex = 6
Me.AdvPedidoHasta.ViewName = "tbPedidoVentaCabecera"
'
'lblNSerie
'
Me.lblNSerie.Location = New System.Drawing.Point(528, 77)
Me.lblNSerie.Name = "lblNSerie"
Me.lblNSerie.Size = New System.Drawing.Size(55, 13)
Me.lblNSerie.TabIndex = 62
Me.lblNSerie.Text = "Nº Serie"
'
'lblArticuloPorLotes
'
Me.lblArticuloPorLotes.Location = New System.Drawing.Point(388, 76)
Me.lblArticuloPorLotes.Name = "lblArticuloPorLotes"
Me.lblArticuloPorLotes.Size = New System.Drawing.Size(37, 13)
Me.lblArticuloPorLotes.TabIndex = 63
Me.lblArticuloPorLotes.Text = "Lotes"
'
'lblFechaDesde
'
Me.lblFechaDesde.Location = New System.Drawing.Point(200, 52)
Me.lblFechaDesde.Name = "lblFechaDesde"
Me.lblFechaDesde.Size = New System.Drawing.Size(80, 13)
Me.lblFechaDesde.TabIndex = 64
Me.lblFechaDesde.Text = "Fecha Desde"
'
'lblFechaHasta
'
Me.lblFechaHasta.Location = New System.Drawing.Point(382, 48)
Me.lblFechaHasta.Name = "lblFechaHasta"
Me.lblFechaHasta.Size = New System.Drawing.Size(44, 13)
Me.lblFechaHasta.TabIndex = 65
Me.lblFechaHasta.Text = "-Hasta"
'
'lblCliente
'
Me.lblCliente.Location = New System.Drawing.Point(8, 28)
Me.lblCliente.Name = "lblCliente"
Me.lblCliente.Size = New System.Drawing.Size(47, 13)
Me.lblCliente.TabIndex = 66
Me.lblCliente.Text = "Cliente"
'
'lblArticulo
'
Me.lblArticulo.Location = New System.Drawing.Point(8, 52)
Me.lblArticulo.Name = "lblArticulo"
Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
Me.lblArticulo.TabIndex = 67
Me.lblArticulo.Text = "Artículo"
'
'lblRefCliente
'
Me.lblRefCliente.Location = New System.Drawing.Point(8, 76)
Me.lblRefCliente.Name = "lblRefCliente"
Me.lblRefCliente.Size = New System.Drawing.Size(48, 13)
Me.lblRefCliente.TabIndex = 68
Me.lblRefCliente.Text = "Su Ref."
'
'lblPedidoDesde
'
Me.lblPedidoDesde.Location = New System.Drawing.Point(200, 28)
Me.lblPedidoDesde.Name = "lblPedidoDesde"
Me.lblPedidoDesde.Size = New System.Drawing.Size(85, 13)
Me.lblPedidoDesde.TabIndex = 69
Me.lblPedidoDesde.Text = "Pedido Desde"
'
'lblPedidoHasta
'
Me.lblPedidoHasta.Location = New System.Drawing.Point(382, 24)
Me.lblPedidoHasta.Name = "lblPedidoHasta"
Me.lblPedidoHasta.Size = New System.Drawing.Size(44, 13)
Me.lblPedidoHasta.TabIndex = 70
Me.lblPedidoHasta.Text = "-Hasta"
'
'lblAlmacen
'
Me.lblAlmacen.Location = New System.Drawing.Point(200, 77)
Me.lblAlmacen.Name = "lblAlmacen"
Me.lblAlmacen.Size = New System.Drawing.Size(56, 13)
Me.lblAlmacen.TabIndex = 71
Me.lblAlmacen.Text = "Almacén"
'
'lblPendiente
'
Me.lblPendiente.Location = New System.Drawing.Point(528, 29)
Me.lblPendiente.Name = "lblPendiente"
Me.lblPendiente.Size = New System.Drawing.Size(76, 13)
Me.lblPendiente.TabIndex = 72
Me.lblPendiente.Text = "Pendiente >"
'
'lblEstado
'
Me.lblEstado.Location = New System.Drawing.Point(8, 100)
Me.lblEstado.Name = "lblEstado"
Me.lblEstado.Size = New System.Drawing.Size(45, 13)
Me.lblEstado.TabIndex = 73
Me.lblEstado.Text = "Estado"
'
'lblEstadoCerrado
'
Me.lblEstadoCerrado.Location = New System.Drawing.Point(200, 100)
Me.lblEstadoCerrado.Name = "lblEstadoCerrado"
Me.lblEstadoCerrado.Size = New System.Drawing.Size(67, 13)
Me.lblEstadoCerrado.TabIndex = 75
Me.lblEstadoCerrado.Text = "Estado <>"
'
'cbxNSerie
'
cbxNSerie_DesignTimeLayout.LayoutString = resources.GetString("cbxNSerie_DesignTimeLayout.LayoutString")
Me.cbxNSerie.DesignTimeLayout = cbxNSerie_DesignTimeLayout
Me.cbxNSerie.DisabledBackColor = System.Drawing.Color.White
Me.cbxNSerie.Location = New System.Drawing.Point(608, 72)
Me.cbxNSerie.Name = "cbxNSerie"
Me.cbxNSerie.SelectedIndex = -1
Me.cbxNSerie.SelectedItem = Nothing
Me.cbxNSerie.Size = New System.Drawing.Size(87, 21)
Me.cbxNSerie.TabIndex = 17
'
'cbxArticuloPorLotes
'
cbxArticuloPorLotes_DesignTimeLayout.LayoutString = resources.GetString("cbxArticuloPorLotes_DesignTimeLayout.LayoutString")
Me.cbxArticuloPorLotes.DesignTimeLayout = cbxArticuloPorLotes_DesignTimeLayout
Me.cbxArticuloPorLotes.DisabledBackColor = System.Drawing.Color.White
Me.cbxArticuloPorLotes.Location = New System.Drawing.Point(425, 72)
Me.cbxArticuloPorLotes.Name = "cbxArticuloPorLotes"
Me.cbxArticuloPorLotes.SelectedIndex = -1
Me.cbxArticuloPorLotes.SelectedItem = Nothing
Me.cbxArticuloPorLotes.Size = New System.Drawing.Size(93, 21)
Me.cbxArticuloPorLotes.TabIndex = 10
'
'cbxFechaDesde
'
Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
Me.cbxFechaDesde.Location = New System.Drawing.Point(288, 48)
Me.cbxFechaDesde.Name = "cbxFechaDesde"
Me.cbxFechaDesde.Size = New System.Drawing.Size(93, 21)
Me.cbxFechaDesde.TabIndex = 7
'
'cbxFechaHasta
'
Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
Me.cbxFechaHasta.Location = New System.Drawing.Point(425, 48)
Me.cbxFechaHasta.Name = "cbxFechaHasta"
Me.cbxFechaHasta.Size = New System.Drawing.Size(93, 21)
Me.cbxFechaHasta.TabIndex = 8
'
'AdvIDCliente
'
Me.AdvIDCliente.DisabledBackColor = System.Drawing.Color.White
Me.AdvIDCliente.EntityName = "Cliente"
Me.AdvIDCliente.Location = New System.Drawing.Point(79, 24)
Me.AdvIDCliente.Name = "AdvIDCliente"
Me.AdvIDCliente.SecondaryDataFields = "IDCliente"
Me.AdvIDCliente.Size = New System.Drawing.Size(112, 23)
Me.AdvIDCliente.TabIndex = 0
Me.AdvIDCliente.ViewName = "tbMaestroCliente"
'
'AdvIDArticulo
'
Me.AdvIDArticulo.DisabledBackColor = System.Drawing.Color.White
Me.AdvIDArticulo.EntityName = "Articulo"
Me.AdvIDArticulo.Location = New System.Drawing.Point(79, 48)
Me.AdvIDArticulo.Name = "AdvIDArticulo"
Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
Me.AdvIDArticulo.Size = New System.Drawing.Size(112, 23)
Me.AdvIDArticulo.TabIndex = 1
Me.AdvIDArticulo.ViewName = "tbMaestroArticulo"
'
'AdvRefCliente
'
Me.AdvRefCliente.DisabledBackColor = System.Drawing.Color.White
Me.AdvRefCliente.EntityName = "ArticuloCliente"
Me.AdvRefCliente.Location = New System.Drawing.Point(79, 72)
Me.AdvRefCliente.Name = "AdvRefCliente"
Me.AdvRefCliente.SecondaryDataFields = "RefCliente"
Me.AdvRefCliente.Size = New System.Drawing.Size(112, 23)
Me.AdvRefCliente.TabIndex = 2
Me.AdvRefCliente.ViewName = "tbArticuloCliente"
'
'AdvPedidoDesde
'
Me.AdvPedidoDesde.DisabledBackColor = System.Drawing.Color.White
Me.AdvPedidoDesde.DisplayField = "NPedido"
Me.AdvPedidoDesde.EntityName = "PedidoVentaCabecera"
Me.AdvPedidoDesde.Location = New System.Drawing.Point(288, 24)
Me.AdvPedidoDesde.Name = "AdvPedidoDesde"
Me.AdvPedidoDesde.SecondaryDataFields = "IDPedido"
Me.AdvPedidoDesde.Size = New System.Drawing.Size(93, 23)
Me.AdvPedidoDesde.TabIndex = 5
Me.AdvPedidoDesde.ViewName = "tbPedidoVentaCabecera"
'
'AdvIDAlmacen
'
Me.AdvIDAlmacen.DisabledBackColor = System.Drawing.Color.White
Me.AdvIDAlmacen.EntityName = "Almacen"
Me.AdvIDAlmacen.Location = New System.Drawing.Point(288, 72)
Me.AdvIDAlmacen.Name = "AdvIDAlmacen"
Me.AdvIDAlmacen.PrimaryDataFields = "IDAlmacen"
Me.AdvIDAlmacen.SecondaryDataFields = "IDAlmacen"
Me.AdvIDAlmacen.Size = New System.Drawing.Size(93, 23)
Me.AdvIDAlmacen.TabIndex = 9
Me.AdvIDAlmacen.ViewName = "tbMaestroAlmacen"
'
'txtPendiente
'
Me.txtPendiente.DisabledBackColor = System.Drawing.Color.White
Me.txtPendiente.Location = New System.Drawing.Point(608, 24)
Me.txtPendiente.Name = "txtPendiente"
Me.txtPendiente.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.ZeroValue
Me.txtPendiente.Size = New System.Drawing.Size(87, 21)
Me.txtPendiente.TabIndex = 15
'
'cbxEstado
'
cbxEstado_DesignTimeLayout.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
Me.cbxEstado.DesignTimeLayout = cbxEstado_DesignTimeLayout
Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
Me.cbxEstado.Location = New System.Drawing.Point(79, 96)
Me.cbxEstado.Name = "cbxEstado"
Me.cbxEstado.SelectedIndex = -1
Me.cbxEstado.SelectedItem = Nothing
Me.cbxEstado.Size = New System.Drawing.Size(112, 21)
Me.cbxEstado.TabIndex = 3
'
'lblFwiEstadoServido
'
Me.lblFwiEstadoServido.Location = New System.Drawing.Point(400, 93)
Me.lblFwiEstadoServido.Name = "lblFwiEstadoServido"
Me.lblFwiEstadoServido.Size = New System.Drawing.Size(0, 13)
Me.lblFwiEstadoServido.TabIndex = 74
'
'cbxEstadoServido
'
cbxEstadoServido_DesignTimeLayout.LayoutString = resources.GetString("cbxEstadoServido_DesignTimeLayout.LayoutString")
Me.cbxEstadoServido.DesignTimeLayout = cbxEstadoServido_DesignTimeLayout
Me.cbxEstadoServido.DisabledBackColor = System.Drawing.Color.White
Me.cbxEstadoServido.Location = New System.Drawing.Point(425, 96)
Me.cbxEstadoServido.Name = "cbxEstadoServido"
Me.cbxEstadoServido.SelectedIndex = -1
Me.cbxEstadoServido.SelectedItem = Nothing
Me.cbxEstadoServido.Size = New System.Drawing.Size(93, 21)
Me.cbxEstadoServido.TabIndex = 12
'
'cbxEstadoCerrado
'
cbxEstadoCerrado_DesignTimeLayout.LayoutString = resources.GetString("cbxEstadoCerrado_DesignTimeLayout.LayoutString")
Me.cbxEstadoCerrado.DesignTimeLayout = cbxEstadoCerrado_DesignTimeLayout
Me.cbxEstadoCerrado.DisabledBackColor = System.Drawing.Color.White
Me.cbxEstadoCerrado.Location = New System.Drawing.Point(288, 96)
Me.cbxEstadoCerrado.Name = "cbxEstadoCerrado"
Me.cbxEstadoCerrado.SelectedIndex = -1
Me.cbxEstadoCerrado.SelectedItem = Nothing
Me.cbxEstadoCerrado.Size = New System.Drawing.Size(93, 21)
Me.cbxEstadoCerrado.TabIndex = 11
'
'cbxExpedible
'
cbxExpedible_DesignTimeLayout.LayoutString = resources.GetString("cbxExpedible_DesignTimeLayout.LayoutString")
Me.cbxExpedible.DesignTimeLayout = cbxExpedible_DesignTimeLayout
Me.cbxExpedible.DisabledBackColor = System.Drawing.Color.White
Me.cbxExpedible.Location = New System.Drawing.Point(288, 120)
Me.cbxExpedible.Name = "cbxExpedible"
Me.cbxExpedible.SelectedIndex = -1
Me.cbxExpedible.SelectedItem = Nothing
Me.cbxExpedible.Size = New System.Drawing.Size(93, 21)
Me.cbxExpedible.TabIndex = 13
'
'lblDeposito
'
Me.lblDeposito.Location = New System.Drawing.Point(528, 100)
Me.lblDeposito.Name = "lblDeposito"
Me.lblDeposito.Size = New System.Drawing.Size(57, 13)
Me.lblDeposito.TabIndex = 78
Me.lblDeposito.Text = "Depósito"
'
'LblCentroGestion
'
Me.LblCentroGestion.Location = New System.Drawing.Point(8, 125)
Me.LblCentroGestion.Name = "LblCentroGestion"
Me.LblCentroGestion.Size = New System.Drawing.Size(67, 13)
Me.LblCentroGestion.TabIndex = 79
Me.LblCentroGestion.Text = "C. Gestión"
'
'AdvCentroGestion
'
Me.AdvCentroGestion.DisabledBackColor = System.Drawing.Color.White
Me.AdvCentroGestion.DisplayField = "IDCentroGestion"
Me.AdvCentroGestion.EntityName = "CentroGestion"
Me.AdvCentroGestion.Location = New System.Drawing.Point(79, 120)
Me.AdvCentroGestion.Name = "AdvCentroGestion"
Me.AdvCentroGestion.SecondaryDataFields = "IDCentroGestion"
Me.AdvCentroGestion.Size = New System.Drawing.Size(112, 23)
Me.AdvCentroGestion.TabIndex = 4
'
'lblDistribucion
'
Me.lblDistribucion.Location = New System.Drawing.Point(384, 124)
Me.lblDistribucion.Name = "lblDistribucion"
Me.lblDistribucion.Size = New System.Drawing.Size(74, 13)
Me.lblDistribucion.TabIndex = 81
Me.lblDistribucion.Text = "Distribución"
'
'cbxDistribucion
'
cbxDistribucion_DesignTimeLayout.LayoutString = resources.GetString("cbxDistribucion_DesignTimeLayout.LayoutString")
Me.cbxDistribucion.DesignTimeLayout = cbxDistribucion_DesignTimeLayout
Me.cbxDistribucion.DisabledBackColor = System.Drawing.Color.White
Me.cbxDistribucion.Location = New System.Drawing.Point(425, 120)
Me.cbxDistribucion.Name = "cbxDistribucion"
Me.cbxDistribucion.SelectedIndex = -1
Me.cbxDistribucion.SelectedItem = Nothing
Me.cbxDistribucion.Size = New System.Drawing.Size(93, 21)
Me.cbxDistribucion.TabIndex = 14
'
'lblDistribuidor
'
Me.lblDistribuidor.Location = New System.Drawing.Point(528, 125)
Me.lblDistribuidor.Name = "lblDistribuidor"
Me.lblDistribuidor.Size = New System.Drawing.Size(73, 13)
Me.lblDistribuidor.TabIndex = 82
Me.lblDistribuidor.Text = "Distribuidor"
'
'AdvIDClienteDistribuidor
'
Me.AdvIDClienteDistribuidor.DisabledBackColor = System.Drawing.Color.White
Me.AdvIDClienteDistribuidor.EntityName = "ClienteDistribuidor"
Me.AdvIDClienteDistribuidor.Location = New System.Drawing.Point(608, 119)
Me.AdvIDClienteDistribuidor.Name = "AdvIDClienteDistribuidor"
Me.AdvIDClienteDistribuidor.SecondaryDataFields = "IDClienteDistribuidor"
Me.AdvIDClienteDistribuidor.Size = New System.Drawing.Size(88, 23)
Me.AdvIDClienteDistribuidor.TabIndex = 19
Me.AdvIDClienteDistribuidor.ViewName = "advClienteDistribuidor"
'
'MntoExpediciones
'
Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, ""), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca2", "Cantidad Int. 2", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, ""), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca3", "Cantidad Int.", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, ""), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarcaFecha2", "Fecha Entrega", Cyrinex.Expertis.Engine.UI.CheckFieldType.Date, "")})
Me.ClientSize = New System.Drawing.Size(712, 509)
Me.EntityName = "PedidoVentaLinea"
Me.KeyField = "IDLineaPedido"
Me.Name = "MntoExpediciones"
Me.UseCheck = True
Me.ViewName = "FrmMntoExpediciones"
Me.FilterPanel.ResumeLayout(False)
Me.FilterPanel.PerformLayout()
Me.CIMntoGridPanel.ResumeLayout(False)
CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
Me.MainPanel.ResumeLayout(False)
Me.MainPanelCIMntoContainer.ResumeLayout(False)
CType(Me.cbxConfirmado, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.cbxDeposito, System.ComponentModel.ISupportInitialize).EndInit()
Me.Panel1.ResumeLayout(False)
Me.Panel1.PerformLayout()
CType(Me.cbxAño, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.cbxNSerie, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.cbxArticuloPorLotes, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.cbxEstadoServido, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.cbxEstadoCerrado, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.cbxExpedible, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.cbxDistribucion, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)

End Sub

#End Region

End Class
