Partial Class CIFichActuaIVAInversion

#Region " Código generado por el Diseñador de Windows Forms "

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

    Friend WithEvents LblFacturaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFacturaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvFacturaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFacturaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblTipoIVA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvTipoIVA As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaFactHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIFichActuaIVAInversion))
        Me.LblFacturaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblFacturaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvFacturaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvFacturaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaFactHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.AdvProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblProveedor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblTipoIVA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvTipoIVA = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FilterPanel.SuspendLayout
        Me.CIMntoGridPanel.suspendlayout
        CType(Me.Grid,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.UiCommandManager1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Toolbar,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Menubar,System.ComponentModel.ISupportInitialize).BeginInit
        Me.MainPanel.SuspendLayout
        Me.MainPanelCIMntoContainer.SuspendLayout
        Me.SuspendLayout
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.AdvTipoIVA)
        Me.FilterPanel.Controls.Add(Me.LblTipoIVA)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.LblProveedor)
        Me.FilterPanel.Controls.Add(Me.AdvProveedor)
        Me.FilterPanel.Controls.Add(Me.ClbFechaFactHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.AdvFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.LblFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFacturaDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 310)
        Me.FilterPanel.Size = New System.Drawing.Size(736, 120)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(736, 310)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoIVA", "TipoIVA", "IDTipoIVA")})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = ""
        Me.Grid.KeyField = "IDFacturaCompraLinea"
        Me.Grid.Size = New System.Drawing.Size(736, 310)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(268, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(736, 430)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(736, 430)
        '
        'LblFacturaDesde
        '
        Me.LblFacturaDesde.Location = New System.Drawing.Point(8, 24)
        Me.LblFacturaDesde.Name = "LblFacturaDesde"
        Me.LblFacturaDesde.Size = New System.Drawing.Size(89, 13)
        Me.LblFacturaDesde.TabIndex = 0
        Me.LblFacturaDesde.Text = "Factura Desde"
        Me.LblFacturaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFacturaHasta
        '
        Me.LblFacturaHasta.Location = New System.Drawing.Point(264, 24)
        Me.LblFacturaHasta.Name = "LblFacturaHasta"
        Me.LblFacturaHasta.Size = New System.Drawing.Size(85, 13)
        Me.LblFacturaHasta.TabIndex = 1
        Me.LblFacturaHasta.Text = "Factura Hasta"
        Me.LblFacturaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvFacturaDesde
        '
        Me.AdvFacturaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFacturaDesde.DisplayField = "NFactura"
        Me.AdvFacturaDesde.EntityName = "FacturaCompraCabecera"
        Me.AdvFacturaDesde.Location = New System.Drawing.Point(104, 24)
        Me.AdvFacturaDesde.Name = "AdvFacturaDesde"
        Me.AdvFacturaDesde.SecondaryDataFields = "IDFactura"
        Me.AdvFacturaDesde.Size = New System.Drawing.Size(144, 23)
        Me.AdvFacturaDesde.TabIndex = 0
        '
        'AdvFacturaHasta
        '
        Me.AdvFacturaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFacturaHasta.DisplayField = "NFactura"
        Me.AdvFacturaHasta.EntityName = "FacturaCompraCabecera"
        Me.AdvFacturaHasta.Location = New System.Drawing.Point(360, 24)
        Me.AdvFacturaHasta.Name = "AdvFacturaHasta"
        Me.AdvFacturaHasta.SecondaryDataFields = "IDFactura"
        Me.AdvFacturaHasta.Size = New System.Drawing.Size(144, 23)
        Me.AdvFacturaHasta.TabIndex = 1
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(104, 56)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(144, 21)
        Me.ClbFechaDesde.TabIndex = 2
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(8, 56)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaDesde.TabIndex = 5
        Me.LblFechaDesde.Text = "Fecha Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(264, 56)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.LblFechaHasta.TabIndex = 6
        Me.LblFechaHasta.Text = "Fecha Hasta"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaFactHasta
        '
        Me.ClbFechaFactHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaFactHasta.Location = New System.Drawing.Point(360, 56)
        Me.ClbFechaFactHasta.Name = "ClbFechaFactHasta"
        Me.ClbFechaFactHasta.Size = New System.Drawing.Size(144, 21)
        Me.ClbFechaFactHasta.TabIndex = 3
        '
        'AdvProveedor
        '
        Me.AdvProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvProveedor.EntityName = "Proveedor"
        Me.AdvProveedor.Location = New System.Drawing.Point(104, 88)
        Me.AdvProveedor.Name = "AdvProveedor"
        Me.AdvProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvProveedor.Size = New System.Drawing.Size(144, 23)
        Me.AdvProveedor.TabIndex = 4
        '
        'LblProveedor
        '
        Me.LblProveedor.Location = New System.Drawing.Point(8, 88)
        Me.LblProveedor.Name = "LblProveedor"
        Me.LblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.LblProveedor.TabIndex = 9
        Me.LblProveedor.Text = "Proveedor"
        Me.LblProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(264, 88)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 10
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(360, 88)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(144, 23)
        Me.AdvArticulo.TabIndex = 5
        '
        'LblTipoIVA
        '
        Me.LblTipoIVA.Location = New System.Drawing.Point(520, 24)
        Me.LblTipoIVA.Name = "LblTipoIVA"
        Me.LblTipoIVA.Size = New System.Drawing.Size(56, 13)
        Me.LblTipoIVA.TabIndex = 12
        Me.LblTipoIVA.Text = "Tipo IVA"
        Me.LblTipoIVA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvTipoIVA
        '
        Me.AdvTipoIVA.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoIVA.EntityName = "TipoIVA"
        Me.AdvTipoIVA.Location = New System.Drawing.Point(584, 24)
        Me.AdvTipoIVA.Name = "AdvTipoIVA"
        Me.AdvTipoIVA.SecondaryDataFields = "IDTipoIVA"
        Me.AdvTipoIVA.Size = New System.Drawing.Size(144, 23)
        Me.AdvTipoIVA.TabIndex = 6
        '
        'CIFichActuaIVAInversion
        '
        Me.AllowDynamicFilter = false
        Me.AllowUpdate = true
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(744, 518)
        Me.EntityName = ""
        Me.KeyField = "IDFacturaCompraLinea"
        Me.Name = "CIFichActuaIVAInversion"
        Me.Text = "CIFichActuaIVAInversion"
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(false)
        Me.FilterPanel.PerformLayout
        Me.CIMntoGridPanel.ResumeLayout(false)
        CType(Me.Grid,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.UiCommandManager1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Toolbar,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Menubar,System.ComponentModel.ISupportInitialize).EndInit
        Me.MainPanel.ResumeLayout(false)
        Me.MainPanelCIMntoContainer.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub

#End Region

End Class
