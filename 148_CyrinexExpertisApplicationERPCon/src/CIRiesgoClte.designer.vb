Option Strict Off
Option Explicit On

Partial Class CIRiesgoClte
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    Friend WithEvents fwiPendienteHasta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiPendienteHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiPendienteDesde As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiPendienteDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiConsumidoHasta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiConsumidoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiConsumidoDesde As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiConsumidoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiConcedidoHasta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiConcedidoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiConcedidoDesde As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiConcedidoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiDescCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiDescCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.fwiPendienteHasta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiPendienteHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiPendienteDesde = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiPendienteDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiConsumidoHasta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiConsumidoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiConsumidoDesde = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiConsumidoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiConcedidoHasta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiConcedidoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiConcedidoDesde = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiConcedidoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDescCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiDescCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(696, 353)
        '
        'Grid
        '
        resources.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDCliente" & _
            """><Caption>Cliente</Caption><DataMember>IDCliente</DataMember><Key>IDCliente</Key" & _
            "><Position>0</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Colu" & _
            "mn0><Column1 ID=""DescCliente""><Caption>DescCliente</Caption><DataMember>DescClie" & _
            "nte</DataMember><Key>DescCliente</Key><Position>1</Position><TextAlignment>Near</" & _
            "TextAlignment><Width>133</Width></Column1><Column2 ID=""ImportePedidos""><Caption>" & _
            "Imp.Pedidos Pdtes</Caption><DataMember>ImportePedidos</DataMember><Key>ImportePedi" & _
            "dos</Key><Position>2</Position><TextAlignment>Far</TextAlignment></Column2><Colum" & _
            "n3 ID=""ImporteAlbaranes""><Caption>Imp.Albaranes Pdtes</Caption><DataMember>Impor" & _
            "teAlbaranes</DataMember><Key>ImporteAlbaranes</Key><Position>3</Position><TextAli" & _
            "gnment>Far</TextAlignment><Width>105</Width></Column3><Column4 ID=""ImporteFactur" & _
            "as""><Caption>Imp.Facturas Pdtes</Caption><DataMember>ImporteFacturas</DataMember>" & _
            "<Key>ImporteFacturas</Key><Position>4</Position><TextAlignment>Far</TextAlignment" & _
            "></Column4><Column5 ID=""ImporteCobros""><Caption>Imp.Cobros Pdtes</Caption><DataM" & _
            "ember>ImporteCobros</DataMember><Key>ImporteCobros</Key><Position>5</Position><Te" & _
            "xtAlignment>Far</TextAlignment></Column5><Column6 ID=""RiesgoConcedido""><Caption>" & _
            "Riesgo Concedido</Caption><DataMember>RiesgoConcedido</DataMember><Key>RiesgoConc" & _
            "edido</Key><Position>6</Position><TextAlignment>Far</TextAlignment></Column6><Col" & _
            "umn7 ID=""RiesgoConsumido""><Caption>Riesgo Consumido</Caption><DataMember>Riesgo" & _
            "Consumido</DataMember><Key>RiesgoConsumido</Key><Position>7</Position><TextAlignm" & _
            "ent>Far</TextAlignment></Column7><Column8 ID=""RiesgoPendiente""><Caption>Riesgo " & _
            "Pendiente</Caption><DataMember>RiesgoPendiente</DataMember><Key>RiesgoPendiente</K" & _
            "ey><Position>8</Position><TextAlignment>Far</TextAlignment></Column8></Columns><G" & _
            "roupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = resources
        Me.Grid.EntityName = "Cliente"
        Me.Grid.KeyField = "IDCliente"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(696, 353)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "VCtlCIRiesgoCliente"
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblfwiPendienteHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiPendienteDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiConsumidoHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiConsumidoDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiConcedidoHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiConcedidoDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiDescCliente)
        Me.FilterPanel.Controls.Add(Me.lblfwiCliente)
        Me.FilterPanel.Controls.Add(Me.fwiPendienteHasta)
        Me.FilterPanel.Controls.Add(Me.fwiPendienteDesde)
        Me.FilterPanel.Controls.Add(Me.fwiConsumidoHasta)
        Me.FilterPanel.Controls.Add(Me.fwiConsumidoDesde)
        Me.FilterPanel.Controls.Add(Me.fwiConcedidoHasta)
        Me.FilterPanel.Controls.Add(Me.fwiConcedidoDesde)
        Me.FilterPanel.Controls.Add(Me.fwiDescCliente)
        Me.FilterPanel.Controls.Add(Me.lblcfwiCliente)
        Me.FilterPanel.Controls.Add(Me.fwiCliente)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 353)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(696, 104)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 26)
        Me.Menubar.Name = "Menubar"
        Me.Menubar.Size = New System.Drawing.Size(87, 26)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanel
        '
        Me.MainPanel.Location = New System.Drawing.Point(0, 52)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(696, 457)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(222, 26)
        '
        'fwiPendienteHasta
        '
        Me.fwiPendienteHasta.Location = New System.Drawing.Point(616, 24)
        Me.fwiPendienteHasta.Name = "fwiPendienteHasta"
        Me.fwiPendienteHasta.Size = New System.Drawing.Size(76, 21)
        Me.fwiPendienteHasta.TabIndex = 3
        '
        'lblfwiPendienteHasta
        '
        Me.lblfwiPendienteHasta.Location = New System.Drawing.Point(512, 26)
        Me.lblfwiPendienteHasta.Name = "lblfwiPendienteHasta"
        Me.lblfwiPendienteHasta.Size = New System.Drawing.Size(99, 17)
        Me.lblfwiPendienteHasta.TabIndex = 0
        Me.lblfwiPendienteHasta.Text = "R. Pendiente <="
        '
        'fwiPendienteDesde
        '
        Me.fwiPendienteDesde.Location = New System.Drawing.Point(424, 24)
        Me.fwiPendienteDesde.Name = "fwiPendienteDesde"
        Me.fwiPendienteDesde.Size = New System.Drawing.Size(76, 21)
        Me.fwiPendienteDesde.TabIndex = 2
        '
        'lblfwiPendienteDesde
        '
        Me.lblfwiPendienteDesde.Location = New System.Drawing.Point(312, 26)
        Me.lblfwiPendienteDesde.Name = "lblfwiPendienteDesde"
        Me.lblfwiPendienteDesde.Size = New System.Drawing.Size(99, 17)
        Me.lblfwiPendienteDesde.TabIndex = 4
        Me.lblfwiPendienteDesde.Text = "R. Pendiente >="
        '
        'fwiConsumidoHasta
        '
        Me.fwiConsumidoHasta.Location = New System.Drawing.Point(616, 48)
        Me.fwiConsumidoHasta.Name = "fwiConsumidoHasta"
        Me.fwiConsumidoHasta.Size = New System.Drawing.Size(76, 21)
        Me.fwiConsumidoHasta.TabIndex = 5
        '
        'lblfwiConsumidoHasta
        '
        Me.lblfwiConsumidoHasta.Location = New System.Drawing.Point(512, 50)
        Me.lblfwiConsumidoHasta.Name = "lblfwiConsumidoHasta"
        Me.lblfwiConsumidoHasta.Size = New System.Drawing.Size(102, 17)
        Me.lblfwiConsumidoHasta.TabIndex = 5
        Me.lblfwiConsumidoHasta.Text = "R.Consumido <="
        '
        'fwiConsumidoDesde
        '
        Me.fwiConsumidoDesde.Location = New System.Drawing.Point(424, 48)
        Me.fwiConsumidoDesde.Name = "fwiConsumidoDesde"
        Me.fwiConsumidoDesde.Size = New System.Drawing.Size(76, 21)
        Me.fwiConsumidoDesde.TabIndex = 4
        '
        'lblfwiConsumidoDesde
        '
        Me.lblfwiConsumidoDesde.Location = New System.Drawing.Point(312, 50)
        Me.lblfwiConsumidoDesde.Name = "lblfwiConsumidoDesde"
        Me.lblfwiConsumidoDesde.Size = New System.Drawing.Size(102, 17)
        Me.lblfwiConsumidoDesde.TabIndex = 6
        Me.lblfwiConsumidoDesde.Text = "R.Consumido >="
        '
        'fwiConcedidoHasta
        '
        Me.fwiConcedidoHasta.Location = New System.Drawing.Point(616, 72)
        Me.fwiConcedidoHasta.Name = "fwiConcedidoHasta"
        Me.fwiConcedidoHasta.Size = New System.Drawing.Size(76, 21)
        Me.fwiConcedidoHasta.TabIndex = 7
        '
        'lblfwiConcedidoHasta
        '
        Me.lblfwiConcedidoHasta.Location = New System.Drawing.Point(512, 74)
        Me.lblfwiConcedidoHasta.Name = "lblfwiConcedidoHasta"
        Me.lblfwiConcedidoHasta.Size = New System.Drawing.Size(97, 17)
        Me.lblfwiConcedidoHasta.TabIndex = 7
        Me.lblfwiConcedidoHasta.Text = "R.Concedido <="
        '
        'fwiConcedidoDesde
        '
        Me.fwiConcedidoDesde.Location = New System.Drawing.Point(424, 72)
        Me.fwiConcedidoDesde.Name = "fwiConcedidoDesde"
        Me.fwiConcedidoDesde.Size = New System.Drawing.Size(76, 21)
        Me.fwiConcedidoDesde.TabIndex = 6
        '
        'lblfwiConcedidoDesde
        '
        Me.lblfwiConcedidoDesde.Location = New System.Drawing.Point(312, 74)
        Me.lblfwiConcedidoDesde.Name = "lblfwiConcedidoDesde"
        Me.lblfwiConcedidoDesde.Size = New System.Drawing.Size(97, 17)
        Me.lblfwiConcedidoDesde.TabIndex = 8
        Me.lblfwiConcedidoDesde.Text = "R.Concedido >="
        '
        'fwiDescCliente
        '
        Me.fwiDescCliente.Location = New System.Drawing.Point(88, 48)
        Me.fwiDescCliente.Name = "fwiDescCliente"
        Me.fwiDescCliente.Size = New System.Drawing.Size(218, 21)
        Me.fwiDescCliente.TabIndex = 1
        '
        'lblfwiDescCliente
        '
        Me.lblfwiDescCliente.Location = New System.Drawing.Point(8, 50)
        Me.lblfwiDescCliente.Name = "lblfwiDescCliente"
        Me.lblfwiDescCliente.Size = New System.Drawing.Size(79, 17)
        Me.lblfwiDescCliente.TabIndex = 9
        Me.lblfwiDescCliente.Text = "Desc. Cliente"
        '
        'fwiCliente
        '
        Me.fwiCliente.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCliente", Me.lblcfwiCliente)})
        Me.fwiCliente.EntityName = "Cliente"
        Me.fwiCliente.Location = New System.Drawing.Point(88, 24)
        Me.fwiCliente.Name = "fwiCliente"
        Me.fwiCliente.PrimaryDataFields = "IDCliente"
        Me.fwiCliente.SecondaryDataFields = "IDCliente"
        Me.fwiCliente.Size = New System.Drawing.Size(76, 21)
        Me.fwiCliente.TabIndex = 0
        Me.fwiCliente.ViewName = "tbMaestroCliente"
        '
        'lblfwiCliente
        '
        Me.lblfwiCliente.Location = New System.Drawing.Point(8, 26)
        Me.lblfwiCliente.Name = "lblfwiCliente"
        Me.lblfwiCliente.Size = New System.Drawing.Size(43, 17)
        Me.lblfwiCliente.TabIndex = 10
        Me.lblfwiCliente.Tag = "IdRec=4365;"
        Me.lblfwiCliente.Text = "Cliente"
        '
        'lblcfwiCliente
        '
        Me.TryDataBinding(Me.lblcfwiCliente, New System.Windows.Forms.Binding("Text", Me.fwiCliente, "DescCliente"))
        Me.lblcfwiCliente.Location = New System.Drawing.Point(168, 24)
        Me.lblcfwiCliente.Name = "lblcfwiCliente"
        Me.lblcfwiCliente.Size = New System.Drawing.Size(136, 21)
        Me.lblcfwiCliente.TabIndex = 11
        '
        'CIRiesgoClte
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "Cliente"
        Me.KeyField = "IDCliente"
        Me.Name = "CIRiesgoClte"
        Me.UseCheck = True
        Me.ViewName = "VCtlCIRiesgoCliente"
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
