Partial Class MntoPrintPC
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form invalida a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents lblFwiContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwITCompra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiPedidoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIdProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwITCompra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiPedidoHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiPedidoDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblEnviado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboEnviado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FwiIdProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de WIndows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboEnviado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPrintPC))
        Me.lblFwiContador = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiContador = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwITCompra = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiPedidoDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiIdProveedor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwITCompra = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FwiPedidoHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FwiPedidoDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.FwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.FwiIdProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.cboEnviado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblEnviado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboEnviado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblEnviado)
        Me.FilterPanel.Controls.Add(Me.cboEnviado)
        Me.FilterPanel.Controls.Add(Me.lblFwiContador)
        Me.FilterPanel.Controls.Add(Me.FwiContador)
        Me.FilterPanel.Controls.Add(Me.lblFwITCompra)
        Me.FilterPanel.Controls.Add(Me.lblFwiPedidoDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdProveedor)
        Me.FilterPanel.Controls.Add(Me.FwITCompra)
        Me.FilterPanel.Controls.Add(Me.FwiPedidoHasta)
        Me.FilterPanel.Controls.Add(Me.FwiPedidoDesde)
        Me.FilterPanel.Controls.Add(Me.FwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.FwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.FwiIdProveedor)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 317)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 104)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 317)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Num. Copias", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, "")})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "PedidoCompraCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDPedido"
        Me.Grid.Size = New System.Drawing.Size(688, 317)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "VFrmMntoPrintPC"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'lblFwiContador
        '
        Me.lblFwiContador.Location = New System.Drawing.Point(8, 72)
        Me.lblFwiContador.Name = "lblFwiContador"
        Me.lblFwiContador.Size = New System.Drawing.Size(88, 13)
        Me.lblFwiContador.TabIndex = 30
        Me.lblFwiContador.Text = "Tipo Contador"
        Me.lblFwiContador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FwiContador
        '
        Me.FwiContador.DisabledBackColor = System.Drawing.Color.White
        Me.FwiContador.EntityName = "EntidadContador"
        Me.FwiContador.Location = New System.Drawing.Point(104, 72)
        Me.FwiContador.Name = "FwiContador"
        Me.FwiContador.PrimaryDataFields = "IDContador"
        Me.FwiContador.SecondaryDataFields = "IDContador"
        Me.FwiContador.Size = New System.Drawing.Size(104, 23)
        Me.FwiContador.TabIndex = 2
        Me.FwiContador.ViewName = "tbEntidadContador"
        '
        'lblFwITCompra
        '
        Me.lblFwITCompra.Location = New System.Drawing.Point(8, 48)
        Me.lblFwITCompra.Name = "lblFwITCompra"
        Me.lblFwITCompra.Size = New System.Drawing.Size(62, 13)
        Me.lblFwITCompra.TabIndex = 18
        Me.lblFwITCompra.Text = "T.Compra"
        Me.lblFwITCompra.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFwiPedidoDesde
        '
        Me.lblFwiPedidoDesde.Location = New System.Drawing.Point(336, 24)
        Me.lblFwiPedidoDesde.Name = "lblFwiPedidoDesde"
        Me.lblFwiPedidoDesde.Size = New System.Drawing.Size(110, 13)
        Me.lblFwiPedidoDesde.TabIndex = 26
        Me.lblFwiPedidoDesde.Text = "Pedido Desde - H."
        Me.lblFwiPedidoDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFwiFechaDesde
        '
        Me.lblFwiFechaDesde.Location = New System.Drawing.Point(336, 48)
        Me.lblFwiFechaDesde.Name = "lblFwiFechaDesde"
        Me.lblFwiFechaDesde.Size = New System.Drawing.Size(105, 13)
        Me.lblFwiFechaDesde.TabIndex = 27
        Me.lblFwiFechaDesde.Text = "Fecha Desde - H."
        Me.lblFwiFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFwiIdProveedor
        '
        Me.lblFwiIdProveedor.Location = New System.Drawing.Point(8, 24)
        Me.lblFwiIdProveedor.Name = "lblFwiIdProveedor"
        Me.lblFwiIdProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblFwiIdProveedor.TabIndex = 28
        Me.lblFwiIdProveedor.Text = "Proveedor"
        Me.lblFwiIdProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FwITCompra
        '
        Me.FwITCompra.DisabledBackColor = System.Drawing.Color.White
        Me.FwITCompra.EntityName = "TipoCompra"
        Me.FwITCompra.Location = New System.Drawing.Point(104, 48)
        Me.FwITCompra.Name = "FwITCompra"
        Me.FwITCompra.SecondaryDataFields = "IDTipoCompra"
        Me.FwITCompra.Size = New System.Drawing.Size(104, 23)
        Me.FwITCompra.TabIndex = 1
        Me.FwITCompra.ViewName = "tbMaestroTipoCompra"
        '
        'FwiPedidoHasta
        '
        Me.FwiPedidoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiPedidoHasta.DisplayField = "NPedido"
        Me.FwiPedidoHasta.EntityName = "PedidoCompraCabecera"
        Me.FwiPedidoHasta.Location = New System.Drawing.Point(576, 24)
        Me.FwiPedidoHasta.Name = "FwiPedidoHasta"
        Me.FwiPedidoHasta.SecondaryDataFields = "IDPedido"
        Me.FwiPedidoHasta.Size = New System.Drawing.Size(104, 23)
        Me.FwiPedidoHasta.TabIndex = 4
        Me.FwiPedidoHasta.ViewName = "tbPedidoCompraCabecera"
        '
        'FwiPedidoDesde
        '
        Me.FwiPedidoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiPedidoDesde.DisplayField = "NPedido"
        Me.FwiPedidoDesde.EntityName = "PedidoCompraCabecera"
        Me.FwiPedidoDesde.Location = New System.Drawing.Point(456, 24)
        Me.FwiPedidoDesde.Name = "FwiPedidoDesde"
        Me.FwiPedidoDesde.SecondaryDataFields = "IDPedido"
        Me.FwiPedidoDesde.Size = New System.Drawing.Size(104, 23)
        Me.FwiPedidoDesde.TabIndex = 3
        Me.FwiPedidoDesde.ViewName = "tbPedidoCompraCabecera"
        '
        'FwiFechaHasta
        '
        Me.FwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaHasta.Location = New System.Drawing.Point(576, 48)
        Me.FwiFechaHasta.Name = "FwiFechaHasta"
        Me.FwiFechaHasta.Size = New System.Drawing.Size(104, 21)
        Me.FwiFechaHasta.TabIndex = 6
        '
        'FwiFechaDesde
        '
        Me.FwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaDesde.Location = New System.Drawing.Point(456, 48)
        Me.FwiFechaDesde.Name = "FwiFechaDesde"
        Me.FwiFechaDesde.Size = New System.Drawing.Size(104, 21)
        Me.FwiFechaDesde.TabIndex = 5
        '
        'FwiIdProveedor
        '
        Me.FwiIdProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdProveedor.EntityName = "Proveedor"
        Me.FwiIdProveedor.Location = New System.Drawing.Point(104, 24)
        Me.FwiIdProveedor.Name = "FwiIdProveedor"
        Me.FwiIdProveedor.SecondaryDataFields = "IDProveedor"
        Me.FwiIdProveedor.Size = New System.Drawing.Size(104, 23)
        Me.FwiIdProveedor.TabIndex = 0
        Me.FwiIdProveedor.ViewName = "tbMaestroProveedor"
        '
        'cboEnviado
        '
        Me.cboEnviado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboEnviado_DesignTimeLayout.LayoutString = resources.GetString("cboEnviado_DesignTimeLayout.LayoutString")
        Me.cboEnviado.DesignTimeLayout = cboEnviado_DesignTimeLayout
        Me.cboEnviado.DisabledBackColor = System.Drawing.Color.White
        Me.cboEnviado.Location = New System.Drawing.Point(456, 70)
        Me.cboEnviado.Name = "cboEnviado"
        Me.cboEnviado.SelectedIndex = -1
        Me.cboEnviado.SelectedItem = Nothing
        Me.cboEnviado.Size = New System.Drawing.Size(104, 21)
        Me.cboEnviado.TabIndex = 31
        '
        'lblEnviado
        '
        Me.lblEnviado.Location = New System.Drawing.Point(336, 72)
        Me.lblEnviado.Name = "lblEnviado"
        Me.lblEnviado.Size = New System.Drawing.Size(52, 13)
        Me.lblEnviado.TabIndex = 32
        Me.lblEnviado.Text = "Enviado"
        Me.lblEnviado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MntoPrintPC
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Num. Copias", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, "")})
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "PedidoCompraCabecera"
        Me.KeyField = "IDPedido"
        Me.Name = "MntoPrintPC"
        Me.UseCheck = True
        Me.ViewName = "VFrmMntoPrintPC"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboEnviado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
