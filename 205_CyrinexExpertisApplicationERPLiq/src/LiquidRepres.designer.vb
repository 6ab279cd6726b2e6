Partial Class LiquidRepres
    Inherits Engine.UI.CIMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents fwiLiquidado As Engine.UI.ComboBox
    Friend WithEvents fwiEstado As Engine.UI.ComboBox
    Friend WithEvents fwiRepresentante As Engine.UI.AdvSearch
    Friend WithEvents lblcfwiRepresentante As Engine.UI.UnderLineLabel
    Friend WithEvents fwiArticulo As Engine.UI.AdvSearch
    Friend WithEvents lblcfwiArticulo As Engine.UI.UnderLineLabel
    Friend WithEvents FwiFacturaHasta As Engine.UI.AdvSearch
    Friend WithEvents FwiFacturaDesde As Engine.UI.AdvSearch
    Friend WithEvents FwiIdCliente As Engine.UI.AdvSearch
    Friend WithEvents lblcFwiIdCliente As Engine.UI.UnderLineLabel
    Friend WithEvents fwiFechaHasta As Engine.UI.CalendarBox
    Friend WithEvents fwiFechaDesde As Engine.UI.CalendarBox
    Friend WithEvents AdvIDContador As Engine.UI.AdvSearch
    Friend WithEvents lblContador As Engine.UI.Label
    Friend WithEvents lblLiquidado As Engine.UI.Label
    Friend WithEvents lblEstado As Engine.UI.Label
    Friend WithEvents lblRepresentante As Engine.UI.Label
    Friend WithEvents lblArticulo As Engine.UI.Label
    Friend WithEvents lblFacturaHasta As Engine.UI.Label
    Friend WithEvents lblFacturaDesde As Engine.UI.Label
    Friend WithEvents lblCliente As Engine.UI.Label
    Friend WithEvents lblFechaHasta As Engine.UI.Label
    Friend WithEvents lblFechaDesde As Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiLiquidado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LiquidRepres))
        Dim fwiEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.AdvIDContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiLiquidado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblLiquidado = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiRepresentante = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcfwiRepresentante = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblRepresentante = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcfwiArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFacturaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFacturaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFacturaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFacturaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIdCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcFwiIdCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.fwiLiquidado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblContador)
        Me.FilterPanel.Controls.Add(Me.lblLiquidado)
        Me.FilterPanel.Controls.Add(Me.lblEstado)
        Me.FilterPanel.Controls.Add(Me.lblRepresentante)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Controls.Add(Me.lblFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.lblCliente)
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvIDContador)
        Me.FilterPanel.Controls.Add(Me.fwiLiquidado)
        Me.FilterPanel.Controls.Add(Me.fwiEstado)
        Me.FilterPanel.Controls.Add(Me.lblcfwiRepresentante)
        Me.FilterPanel.Controls.Add(Me.fwiRepresentante)
        Me.FilterPanel.Controls.Add(Me.lblcfwiArticulo)
        Me.FilterPanel.Controls.Add(Me.fwiArticulo)
        Me.FilterPanel.Controls.Add(Me.FwiFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.FwiFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.lblcFwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.FwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.fwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.fwiFechaDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 301)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 120)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 301)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "FacturaVentaRepresentante"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDLineaFactura;IDRepresentante"
        Me.Grid.Size = New System.Drawing.Size(688, 301)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "VFrmLiquidacionRepresentante"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UnCheckAll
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
        'AdvIDContador
        '
        Me.AdvIDContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDContador.EntityName = "EntidadContador"
        Me.AdvIDContador.Location = New System.Drawing.Point(72, 88)
        Me.AdvIDContador.Name = "AdvIDContador"
        Me.AdvIDContador.PrimaryDataFields = "IDContador"
        Me.AdvIDContador.SecondaryDataFields = "IDContador"
        Me.AdvIDContador.Size = New System.Drawing.Size(80, 23)
        Me.AdvIDContador.TabIndex = 3
        Me.AdvIDContador.ViewName = "tbEntidadContador"
        '
        'lblContador
        '
        Me.lblContador.Location = New System.Drawing.Point(7, 90)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(60, 13)
        Me.lblContador.TabIndex = 0
        Me.lblContador.Text = "Contador"
        '
        'fwiLiquidado
        '
        Me.fwiLiquidado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        fwiLiquidado_DesignTimeLayout.LayoutString = resources.GetString("fwiLiquidado_DesignTimeLayout.LayoutString")
        Me.fwiLiquidado.DesignTimeLayout = fwiLiquidado_DesignTimeLayout
        Me.fwiLiquidado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiLiquidado.DisplayMember = "Text"
        Me.fwiLiquidado.Location = New System.Drawing.Point(576, 40)
        Me.fwiLiquidado.Name = "fwiLiquidado"
        Me.fwiLiquidado.SelectedIndex = -1
        Me.fwiLiquidado.SelectedItem = Nothing
        Me.fwiLiquidado.Size = New System.Drawing.Size(104, 21)
        Me.fwiLiquidado.TabIndex = 9
        Me.fwiLiquidado.ValueMember = "Value"
        '
        'lblLiquidado
        '
        Me.lblLiquidado.Location = New System.Drawing.Point(512, 42)
        Me.lblLiquidado.Name = "lblLiquidado"
        Me.lblLiquidado.Size = New System.Drawing.Size(61, 13)
        Me.lblLiquidado.TabIndex = 12
        Me.lblLiquidado.Tag = "IdRec=5238;"
        Me.lblLiquidado.Text = "Liquidado"
        '
        'fwiEstado
        '
        Me.fwiEstado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        fwiEstado_DesignTimeLayout.LayoutString = resources.GetString("fwiEstado_DesignTimeLayout.LayoutString")
        Me.fwiEstado.DesignTimeLayout = fwiEstado_DesignTimeLayout
        Me.fwiEstado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEstado.DisplayMember = "Text"
        Me.fwiEstado.Location = New System.Drawing.Point(576, 16)
        Me.fwiEstado.Name = "fwiEstado"
        Me.fwiEstado.SelectedIndex = -1
        Me.fwiEstado.SelectedItem = Nothing
        Me.fwiEstado.Size = New System.Drawing.Size(104, 21)
        Me.fwiEstado.TabIndex = 8
        Me.fwiEstado.ValueMember = "Value"
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(512, 18)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 13
        Me.lblEstado.Tag = "IdRec=4405;"
        Me.lblEstado.Text = "Estado"
        '
        'fwiRepresentante
        '
        Me.fwiRepresentante.DisabledBackColor = System.Drawing.Color.White
        Me.fwiRepresentante.EntityName = "Representante"
        Me.fwiRepresentante.Location = New System.Drawing.Point(432, 88)
        Me.fwiRepresentante.Name = "fwiRepresentante"
        Me.fwiRepresentante.PrimaryDataFields = "IDRepresentante"
        Me.fwiRepresentante.SecondaryDataFields = "IDRepresentante"
        Me.fwiRepresentante.Size = New System.Drawing.Size(75, 23)
        Me.fwiRepresentante.TabIndex = 7
        Me.fwiRepresentante.ViewName = "tbMaestroRepresentante"
        '
        'lblcfwiRepresentante
        '
        Me.lblcfwiRepresentante.Location = New System.Drawing.Point(512, 88)
        Me.lblcfwiRepresentante.Name = "lblcfwiRepresentante"
        Me.lblcfwiRepresentante.Size = New System.Drawing.Size(168, 21)
        Me.lblcfwiRepresentante.TabIndex = 16
        '
        'lblRepresentante
        '
        Me.lblRepresentante.Location = New System.Drawing.Point(337, 90)
        Me.lblRepresentante.Name = "lblRepresentante"
        Me.lblRepresentante.Size = New System.Drawing.Size(90, 13)
        Me.lblRepresentante.TabIndex = 15
        Me.lblRepresentante.Tag = ""
        Me.lblRepresentante.Text = "Representante"
        '
        'fwiArticulo
        '
        Me.fwiArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiArticulo.EntityName = "Articulo"
        Me.fwiArticulo.Location = New System.Drawing.Point(432, 64)
        Me.fwiArticulo.Name = "fwiArticulo"
        Me.fwiArticulo.PrimaryDataFields = "IDArticulo"
        Me.fwiArticulo.SecondaryDataFields = "IDArticulo"
        Me.fwiArticulo.Size = New System.Drawing.Size(75, 23)
        Me.fwiArticulo.TabIndex = 6
        Me.fwiArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblcfwiArticulo
        '
        Me.lblcfwiArticulo.Location = New System.Drawing.Point(512, 64)
        Me.lblcfwiArticulo.Name = "lblcfwiArticulo"
        Me.lblcfwiArticulo.Size = New System.Drawing.Size(168, 21)
        Me.lblcfwiArticulo.TabIndex = 18
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(337, 66)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 17
        Me.lblArticulo.Tag = "IdRec=4430;"
        Me.lblArticulo.Text = "Artículo"
        '
        'FwiFacturaHasta
        '
        Me.FwiFacturaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFacturaHasta.DisplayField = "NFactura"
        Me.FwiFacturaHasta.EntityName = "FacturaVentaCabecera"
        Me.FwiFacturaHasta.Location = New System.Drawing.Point(72, 64)
        Me.FwiFacturaHasta.Name = "FwiFacturaHasta"
        Me.FwiFacturaHasta.PrimaryDataFields = "IDFactura"
        Me.FwiFacturaHasta.SecondaryDataFields = "IDFactura"
        Me.FwiFacturaHasta.Size = New System.Drawing.Size(80, 23)
        Me.FwiFacturaHasta.TabIndex = 2
        Me.FwiFacturaHasta.ViewName = "tbFacturaVentaCabecera"
        '
        'lblFacturaHasta
        '
        Me.lblFacturaHasta.Location = New System.Drawing.Point(7, 66)
        Me.lblFacturaHasta.Name = "lblFacturaHasta"
        Me.lblFacturaHasta.Size = New System.Drawing.Size(62, 13)
        Me.lblFacturaHasta.TabIndex = 19
        Me.lblFacturaHasta.Tag = "IdRec=4996;"
        Me.lblFacturaHasta.Text = "Factura <"
        '
        'FwiFacturaDesde
        '
        Me.FwiFacturaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFacturaDesde.DisplayField = "NFactura"
        Me.FwiFacturaDesde.EntityName = "FacturaVentaCabecera"
        Me.FwiFacturaDesde.Location = New System.Drawing.Point(72, 40)
        Me.FwiFacturaDesde.Name = "FwiFacturaDesde"
        Me.FwiFacturaDesde.PrimaryDataFields = "IDFactura"
        Me.FwiFacturaDesde.SecondaryDataFields = "IDFactura"
        Me.FwiFacturaDesde.Size = New System.Drawing.Size(80, 23)
        Me.FwiFacturaDesde.TabIndex = 1
        Me.FwiFacturaDesde.ViewName = "tbFacturaVentaCabecera"
        '
        'lblFacturaDesde
        '
        Me.lblFacturaDesde.Location = New System.Drawing.Point(7, 42)
        Me.lblFacturaDesde.Name = "lblFacturaDesde"
        Me.lblFacturaDesde.Size = New System.Drawing.Size(62, 13)
        Me.lblFacturaDesde.TabIndex = 21
        Me.lblFacturaDesde.Tag = "IdRec=4997;"
        Me.lblFacturaDesde.Text = "Factura >"
        '
        'FwiIdCliente
        '
        Me.FwiIdCliente.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdCliente.EntityName = "Cliente"
        Me.FwiIdCliente.Location = New System.Drawing.Point(72, 16)
        Me.FwiIdCliente.Name = "FwiIdCliente"
        Me.FwiIdCliente.PrimaryDataFields = "IDCliente"
        Me.FwiIdCliente.SecondaryDataFields = "IDCliente"
        Me.FwiIdCliente.Size = New System.Drawing.Size(80, 23)
        Me.FwiIdCliente.TabIndex = 0
        Me.FwiIdCliente.ViewName = "tbMaestroCliente"
        '
        'lblcFwiIdCliente
        '
        Me.lblcFwiIdCliente.Location = New System.Drawing.Point(155, 16)
        Me.lblcFwiIdCliente.Name = "lblcFwiIdCliente"
        Me.lblcFwiIdCliente.Size = New System.Drawing.Size(173, 21)
        Me.lblcFwiIdCliente.TabIndex = 24
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(7, 18)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 23
        Me.lblCliente.Tag = "IdRec=4365;"
        Me.lblCliente.Text = "Cliente"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaHasta.Location = New System.Drawing.Point(432, 40)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(75, 21)
        Me.fwiFechaHasta.TabIndex = 5
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(337, 42)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblFechaHasta.TabIndex = 25
        Me.lblFechaHasta.Tag = "IdRec=4353;"
        Me.lblFechaHasta.Text = "Fecha Hasta"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaDesde.Location = New System.Drawing.Point(432, 16)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(75, 21)
        Me.fwiFechaDesde.TabIndex = 4
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(337, 18)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaDesde.TabIndex = 26
        Me.lblFechaDesde.Tag = "IdRec=4354;"
        Me.lblFechaDesde.Text = "Fecha Desde"
        '
        'LiquidRepres
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "FacturaVentaRepresentante"
        Me.KeyField = "IDLineaFactura;IDRepresentante"
        Me.Name = "LiquidRepres"
        Me.UseCheck = True
        Me.ViewName = "VFrmLiquidacionRepresentante"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.fwiLiquidado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
