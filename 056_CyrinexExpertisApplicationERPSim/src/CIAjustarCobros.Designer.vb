Partial Class CIAjustarCobros
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region " Código generado por el Diseñador de Windows Forms "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents PicTotales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FwiTotalAlbaran As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblFwiTotalAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiTotalFactura As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblFwiTotalFactura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiTotalPedido As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblFwiTotalPedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents picHorizSplit As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents picHorizSplit2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PicPedidos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PicAlbaranes As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PicFacturas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PicLeft As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents picRight As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIdCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIdCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiIdCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiIDTipoCobro As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDTipoCobro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiIDTipoCobro As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblCobros As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents picVertSplit As Cyrinex.Expertis.Engine.UI.Panel

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer = Nothing

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.PicTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FwiTotalAlbaran = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFwiTotalAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiTotalFactura = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFwiTotalFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiTotalPedido = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFwiTotalPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.picHorizSplit = New Cyrinex.Expertis.Engine.UI.Panel
        Me.picHorizSplit2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PicPedidos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PicAlbaranes = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PicFacturas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PicLeft = New Cyrinex.Expertis.Engine.UI.Panel
        Me.picRight = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIdCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIdCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIdCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiIDTipoCobro = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDTipoCobro = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIDTipoCobro = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblCobros = New Cyrinex.Expertis.Engine.UI.Label
        Me.picVertSplit = New Cyrinex.Expertis.Engine.UI.Panel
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
        Me.MainPanel.Controls.Add(Me.picHorizSplit)
        Me.MainPanel.Controls.Add(Me.picHorizSplit2)
        Me.MainPanel.Controls.Add(Me.PicPedidos)
        Me.MainPanel.Controls.Add(Me.PicAlbaranes)
        Me.MainPanel.Controls.Add(Me.PicFacturas)
        Me.MainPanel.Controls.Add(Me.PicLeft)
        Me.MainPanel.Controls.Add(Me.picRight)
        Me.MainPanel.Controls.Add(Me.picVertSplit)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(696, 457)
        Me.MainPanel.Controls.SetChildIndex(Me.picVertSplit, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.FilterPanel, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.picRight, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.PicLeft, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.PicFacturas, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.PicAlbaranes, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.PicPedidos, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.picHorizSplit2, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.picHorizSplit, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.PicTotales, 0)
        '
        'FilterPanel
        '
        Me.PicTotales.Controls.Add(Me.lblFwiTotalAlbaran)
        Me.PicTotales.Controls.Add(Me.FwiTotalAlbaran)
        Me.PicTotales.Controls.Add(Me.lblFwiTotalFactura)
        Me.PicTotales.Controls.Add(Me.FwiTotalFactura)
        Me.PicTotales.Controls.Add(Me.lblFwiTotalPedido)
        Me.PicTotales.Controls.Add(Me.FwiTotalPedido)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.FwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.FwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.lblcFwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.FwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDTipoCobro)
        Me.FilterPanel.Controls.Add(Me.lblcFwiIDTipoCobro)
        Me.FilterPanel.Controls.Add(Me.FwiIDTipoCobro)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 361)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(696, 96)
        '
        'Grid
        '
        Me.Grid.Location = New System.Drawing.Point(0, 777)
        Me.Grid.Name = "Grid"
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Grid_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
        "<Column0 ID=""IDCobro""><Caption>IDCobro</Caption><Bound>True</Bound><DataMember>IDCobro</DataMember><Key>IDCobro</Key><Position>0</Position><Visible>False</Visible><Width>47</Width><TextAlignment>Far</TextAlignment></Column0>" & _
        "<Column1 ID=""NFactura""><Caption>Factura</Caption><Bound>True</Bound><DataMember>NFactura</DataMember><Key>NFactura</Key><Position>1</Position><Visible>False</Visible><Width>73</Width><TextAlignment>Near</TextAlignment></Column1>" & _
        "<Column2 ID=""Titulo""><Caption>Título</Caption><Bound>True</Bound><DataMember>Titulo</DataMember><Key>Titulo</Key><Position>5</Position><Width>133</Width><TextAlignment>Near</TextAlignment></Column2>" & _
        "<Column3 ID=""IDCliente""><Caption>Cliente</Caption><Bound>True</Bound><DataMember>IDCliente</DataMember><Key>IDCliente</Key><Position>3</Position><Width>100</Width><TextAlignment>Near</TextAlignment></Column3>" & _
        "<Column4 ID=""IdTipoCobro""><Caption>IdTipoCobro</Caption><Bound>True</Bound><DataMember>IdTipoCobro</DataMember><Key>IdTipoCobro</Key><Position>4</Position><Visible>False</Visible><Width>100</Width><TextAlignment>Far</TextAlignment></Column4>" & _
        "<Column5 ID=""DescTipo""><Caption>Tipo Cobro</Caption><Bound>True</Bound><DataMember>DescTipo</DataMember><Key>DescTipo</Key><Position>6</Position><Width>100</Width><TextAlignment>Near</TextAlignment></Column5>" & _
        "<Column6 ID=""ImpVencimientoA""><Caption>Importe Vto. A</Caption><Bound>True</Bound><DataMember>ImpVencimientoA</DataMember><Key>ImpVencimientoA</Key><Position>7</Position><Width>87</Width><TextAlignment>Far</TextAlignment></Column6>" & _
        "<Column7 ID=""Fecha""><Caption>Fecha Vto.</Caption><Bound>True</Bound><DataMember>Fecha</DataMember><Key>Fecha</Key><Position>2</Position><Width>73</Width><TextAlignment>Near</TextAlignment></Column7>" & _
        "<Column8 ID=""Contabilizado""><Caption>Contabilizado</Caption><Bound>True</Bound><DataMember>Contabilizado</DataMember><Key>Contabilizado</Key><Position>8</Position><Visible>False</Visible><Width>100</Width><TextAlignment>Near</TextAlignment></Column8>" & _
        "<Column9 ID=""Situacion""><Caption>Situacion</Caption><Bound>True</Bound><DataMember>Situacion</DataMember><Key>Situacion</Key><Position>9</Position><Visible>False</Visible><Width>100</Width><TextAlignment>Far</TextAlignment></Column9>" & _
        "<Column10 ID=""IdPrograma""><Caption>IdPrograma</Caption><Bound>True</Bound><DataMember>IdPrograma</DataMember><Key>IdPrograma</Key><Position>10</Position><Visible>False</Visible><Width>100</Width><TextAlignment>Near</TextAlignment></Column10>" & _
        "<Column11 ID=""IdUsuario""><Caption>IdUsuario</Caption><Bound>True</Bound><DataMember>IdUsuario</DataMember><Key>IdUsuario</Key><Position>11</Position><Visible>False</Visible><Width>100</Width><TextAlignment>Near</TextAlignment></Column11>" & _
        "</Columns></RootTable></GridEXLayoutData>"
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
        'FwiTotalAlbaran
        '
        Me.FwiTotalAlbaran.Enabled = False
        Me.FwiTotalAlbaran.Location = New System.Drawing.Point(67, 42)
        Me.FwiTotalAlbaran.Name = "FwiTotalAlbaran"
        Me.FwiTotalAlbaran.Size = New System.Drawing.Size(154, 22)
        Me.FwiTotalAlbaran.TabIndex = 22
        '
        'lblFwiTotalAlbaran
        '
        Me.lblFwiTotalAlbaran.Location = New System.Drawing.Point(13, 42)
        Me.lblFwiTotalAlbaran.Name = "lblFwiTotalAlbaran"
        Me.lblFwiTotalAlbaran.Size = New System.Drawing.Size(53, 21)
        Me.lblFwiTotalAlbaran.TabIndex = 0
        Me.lblFwiTotalAlbaran.Text = "Albarán"
        '
        'FwiTotalFactura
        '
        Me.FwiTotalFactura.Enabled = False
        Me.FwiTotalFactura.Location = New System.Drawing.Point(67, 66)
        Me.FwiTotalFactura.Name = "FwiTotalFactura"
        Me.FwiTotalFactura.Size = New System.Drawing.Size(154, 22)
        Me.FwiTotalFactura.TabIndex = 21
        '
        'lblFwiTotalFactura
        '
        Me.lblFwiTotalFactura.Location = New System.Drawing.Point(13, 66)
        Me.lblFwiTotalFactura.Name = "lblFwiTotalFactura"
        Me.lblFwiTotalFactura.Size = New System.Drawing.Size(53, 21)
        Me.lblFwiTotalFactura.TabIndex = 23
        Me.lblFwiTotalFactura.Text = "Factura"
        '
        'FwiTotalPedido
        '
        Me.FwiTotalPedido.Enabled = False
        Me.FwiTotalPedido.Location = New System.Drawing.Point(67, 18)
        Me.FwiTotalPedido.Name = "FwiTotalPedido"
        Me.FwiTotalPedido.Size = New System.Drawing.Size(154, 22)
        Me.FwiTotalPedido.TabIndex = 20
        '
        'lblFwiTotalPedido
        '
        Me.lblFwiTotalPedido.Location = New System.Drawing.Point(13, 18)
        Me.lblFwiTotalPedido.Name = "lblFwiTotalPedido"
        Me.lblFwiTotalPedido.Size = New System.Drawing.Size(53, 21)
        Me.lblFwiTotalPedido.TabIndex = 24
        Me.lblFwiTotalPedido.Text = "Pedido"
        '
        'picHorizSplit
        '
        Me.picHorizSplit.Location = New System.Drawing.Point(0, 148)
        Me.picHorizSplit.Name = "picHorizSplit"
        Me.picHorizSplit.Size = New System.Drawing.Size(172, 3)
        Me.picHorizSplit.TabIndex = 4
        '
        'picHorizSplit2
        '
        Me.picHorizSplit2.Location = New System.Drawing.Point(0, 303)
        Me.picHorizSplit2.Name = "picHorizSplit2"
        Me.picHorizSplit2.Size = New System.Drawing.Size(172, 3)
        Me.picHorizSplit2.TabIndex = 5
        '
        'PicPedidos
        '
        Me.PicPedidos.Location = New System.Drawing.Point(6, 2)
        Me.PicPedidos.Name = "PicPedidos"
        Me.PicPedidos.Size = New System.Drawing.Size(166, 143)
        Me.PicPedidos.TabIndex = 6
        '
        'PicAlbaranes
        '
        Me.PicAlbaranes.Location = New System.Drawing.Point(6, 156)
        Me.PicAlbaranes.Name = "PicAlbaranes"
        Me.PicAlbaranes.Size = New System.Drawing.Size(166, 144)
        Me.PicAlbaranes.TabIndex = 7
        '
        'PicFacturas
        '
        Me.PicFacturas.Location = New System.Drawing.Point(5, 311)
        Me.PicFacturas.Name = "PicFacturas"
        Me.PicFacturas.Size = New System.Drawing.Size(167, 103)
        Me.PicFacturas.TabIndex = 8
        '
        'PicLeft
        '
        Me.PicLeft.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicLeft.Location = New System.Drawing.Point(0, 361)
        Me.PicLeft.Name = "PicLeft"
        Me.PicLeft.Size = New System.Drawing.Size(696, 416)
        Me.PicLeft.TabIndex = 9
        '
        'picRight
        '
        Me.picRight.Controls.Add(Me.LblCobros)
        Me.picRight.Location = New System.Drawing.Point(184, 10)
        Me.picRight.Name = "picRight"
        Me.picRight.Size = New System.Drawing.Size(506, 440)
        Me.picRight.TabIndex = 10
        '
        'FwiFechaDesde
        '
        Me.FwiFechaDesde.IsNullDate = True
        Me.FwiFechaDesde.Location = New System.Drawing.Point(390, 18)
        Me.FwiFechaDesde.Name = "FwiFechaDesde"
        Me.FwiFechaDesde.Size = New System.Drawing.Size(71, 20)
        Me.FwiFechaDesde.TabIndex = 2
        '
        'lblFwiFechaDesde
        '
        Me.lblFwiFechaDesde.Location = New System.Drawing.Point(336, 18)
        Me.lblFwiFechaDesde.Name = "lblFwiFechaDesde"
        Me.lblFwiFechaDesde.Size = New System.Drawing.Size(53, 20)
        Me.lblFwiFechaDesde.TabIndex = 25
        Me.lblFwiFechaDesde.Text = "F. Desde"
        '
        'FwiFechaHasta
        '
        Me.FwiFechaHasta.IsNullDate = True
        Me.FwiFechaHasta.Location = New System.Drawing.Point(390, 40)
        Me.FwiFechaHasta.Name = "FwiFechaHasta"
        Me.FwiFechaHasta.Size = New System.Drawing.Size(70, 21)
        Me.FwiFechaHasta.TabIndex = 3
        '
        'lblFwiFechaHasta
        '
        Me.lblFwiFechaHasta.Location = New System.Drawing.Point(336, 40)
        Me.lblFwiFechaHasta.Name = "lblFwiFechaHasta"
        Me.lblFwiFechaHasta.Size = New System.Drawing.Size(53, 21)
        Me.lblFwiFechaHasta.TabIndex = 26
        Me.lblFwiFechaHasta.Text = "F. Hasta"
        '
        'FwiIdCliente
        '
        Me.FwiIdCliente.EntityName = "Cliente"
        Me.FwiIdCliente.Location = New System.Drawing.Point(102, 18)
        Me.FwiIdCliente.Name = "FwiIdCliente"
        Me.FwiIdCliente.PredefinedFilter = Nothing
        Me.FwiIdCliente.PrimaryDataFields = "IDCliente"
        Me.FwiIdCliente.SecondaryDataFields = "IDCliente"
        Me.FwiIdCliente.Size = New System.Drawing.Size(73, 22)
        Me.FwiIdCliente.TabIndex = 0
        Me.FwiIdCliente.ViewName = "tbMaestroCliente"
        '
        'lblFwiIdCliente
        '
        Me.lblFwiIdCliente.Location = New System.Drawing.Point(15, 18)
        Me.lblFwiIdCliente.Name = "lblFwiIdCliente"
        Me.lblFwiIdCliente.Size = New System.Drawing.Size(87, 20)
        Me.lblFwiIdCliente.TabIndex = 27
        Me.lblFwiIdCliente.Text = "Cliente"
        '
        'lblcFwiIdCliente
        '
        Me.lblcFwiIdCliente.Location = New System.Drawing.Point(176, 18)
        Me.lblcFwiIdCliente.Name = "lblcFwiIdCliente"
        Me.lblcFwiIdCliente.Size = New System.Drawing.Size(100, 20)
        Me.lblcFwiIdCliente.TabIndex = 28
        '
        'FwiIDTipoCobro
        '
        Me.FwiIDTipoCobro.EntityName = "TipoCobro"
        Me.FwiIDTipoCobro.Location = New System.Drawing.Point(102, 40)
        Me.FwiIDTipoCobro.Name = "FwiIDTipoCobro"
        Me.FwiIDTipoCobro.PredefinedFilter = Nothing
        Me.FwiIDTipoCobro.PrimaryDataFields = "IdTipoCobro"
        Me.FwiIDTipoCobro.SecondaryDataFields = "IdTipoCobro"
        Me.FwiIDTipoCobro.Size = New System.Drawing.Size(73, 22)
        Me.FwiIDTipoCobro.TabIndex = 1
        Me.FwiIDTipoCobro.ViewName = "tbMaestroTipoCobro"
        '
        'lblFwiIDTipoCobro
        '
        Me.lblFwiIDTipoCobro.Location = New System.Drawing.Point(15, 40)
        Me.lblFwiIDTipoCobro.Name = "lblFwiIDTipoCobro"
        Me.lblFwiIDTipoCobro.Size = New System.Drawing.Size(87, 20)
        Me.lblFwiIDTipoCobro.TabIndex = 29
        Me.lblFwiIDTipoCobro.Text = "Tipo Cobro"
        '
        'lblcFwiIDTipoCobro
        '
        Me.lblcFwiIDTipoCobro.Location = New System.Drawing.Point(176, 40)
        Me.lblcFwiIDTipoCobro.Name = "lblcFwiIDTipoCobro"
        Me.lblcFwiIDTipoCobro.Size = New System.Drawing.Size(100, 20)
        Me.lblcFwiIDTipoCobro.TabIndex = 30
        '
        'LblCobros
        '
        Me.LblCobros.Location = New System.Drawing.Point(3, 6)
        Me.LblCobros.Name = "LblCobros"
        Me.LblCobros.Size = New System.Drawing.Size(80, 21)
        Me.LblCobros.TabIndex = 0
        Me.LblCobros.Text = "Cobros"
        '
        'picVertSplit
        '
        Me.picVertSplit.Dock = System.Windows.Forms.DockStyle.Top
        Me.picVertSplit.Location = New System.Drawing.Point(0, 0)
        Me.picVertSplit.Name = "picVertSplit"
        Me.picVertSplit.Size = New System.Drawing.Size(696, 361)
        Me.picVertSplit.TabIndex = 11
        '
        'CIAjustarCobros
        '
        Me.EntityName = "Cobro"
        Me.ViewName = "vFrmMntoAjustaCobros"
        Me.UseCheck = True
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CheckField0", "CheckField0", 0, "ImpVencimiento")})
        Me.KeyField = "IDCobro"
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.Name = "CIAjustarCobros"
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

#End Region

End Class
