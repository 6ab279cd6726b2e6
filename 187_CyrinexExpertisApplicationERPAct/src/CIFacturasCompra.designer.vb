Partial Class CIFacturasCompra
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'Requerido por el Diseñador de Windows Forms
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CmbClaveOperacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim GridEX1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        CmbClaveOperacion_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIFacturasCompra))
        Me.LblFacturaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFacturaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFacturaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvFacturaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaFactDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaFactHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvPais = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFactRectif = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFactRectif = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblClaveOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbClaveOperacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbClaveOperacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.AdvProveedor)
        Me.FilterPanel.Controls.Add(Me.LblProveedor)
        Me.FilterPanel.Controls.Add(Me.CmbClaveOperacion)
        Me.FilterPanel.Controls.Add(Me.LblClaveOperacion)
        Me.FilterPanel.Controls.Add(Me.AdvFactRectif)
        Me.FilterPanel.Controls.Add(Me.LblFactRectif)
        Me.FilterPanel.Controls.Add(Me.AdvPais)
        Me.FilterPanel.Controls.Add(Me.LblPais)
        Me.FilterPanel.Controls.Add(Me.ClbFechaFactHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaFactDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.AdvFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.LblFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFacturaDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 371)
        Me.FilterPanel.Size = New System.Drawing.Size(953, 120)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(953, 371)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFacturaRectificada", "FacturaCompraCabecera", "IDFactura"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDPais", "Pais", "IDPais")})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GridEX1_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX1_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "FacturaCompraCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDFactura"
        Me.Grid.Size = New System.Drawing.Size(953, 371)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "tbFacturaCompraCabecera"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(391, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(953, 491)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(953, 491)
        '
        'LblFacturaDesde
        '
        Me.LblFacturaDesde.Location = New System.Drawing.Point(8, 24)
        Me.LblFacturaDesde.Name = "LblFacturaDesde"
        Me.LblFacturaDesde.Size = New System.Drawing.Size(88, 13)
        Me.LblFacturaDesde.TabIndex = 0
        Me.LblFacturaDesde.Text = "Factura Desde"
        Me.LblFacturaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFacturaHasta
        '
        Me.LblFacturaHasta.Location = New System.Drawing.Point(256, 24)
        Me.LblFacturaHasta.Name = "LblFacturaHasta"
        Me.LblFacturaHasta.Size = New System.Drawing.Size(84, 13)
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
        Me.AdvFacturaDesde.Size = New System.Drawing.Size(120, 23)
        Me.AdvFacturaDesde.TabIndex = 0
        '
        'AdvFacturaHasta
        '
        Me.AdvFacturaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFacturaHasta.DisplayField = "NFactura"
        Me.AdvFacturaHasta.EntityName = "FacturaCompraCabecera"
        Me.AdvFacturaHasta.Location = New System.Drawing.Point(352, 24)
        Me.AdvFacturaHasta.Name = "AdvFacturaHasta"
        Me.AdvFacturaHasta.SecondaryDataFields = "IDFactura"
        Me.AdvFacturaHasta.Size = New System.Drawing.Size(120, 23)
        Me.AdvFacturaHasta.TabIndex = 1
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(8, 56)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaDesde.TabIndex = 4
        Me.LblFechaDesde.Text = "Fecha Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaFactDesde
        '
        Me.ClbFechaFactDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaFactDesde.Location = New System.Drawing.Point(104, 56)
        Me.ClbFechaFactDesde.Name = "ClbFechaFactDesde"
        Me.ClbFechaFactDesde.Size = New System.Drawing.Size(120, 21)
        Me.ClbFechaFactDesde.TabIndex = 2
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(256, 56)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.LblFechaHasta.TabIndex = 6
        Me.LblFechaHasta.Text = "Fecha Hasta"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaFactHasta
        '
        Me.ClbFechaFactHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaFactHasta.Location = New System.Drawing.Point(352, 56)
        Me.ClbFechaFactHasta.Name = "ClbFechaFactHasta"
        Me.ClbFechaFactHasta.Size = New System.Drawing.Size(120, 21)
        Me.ClbFechaFactHasta.TabIndex = 3
        '
        'LblPais
        '
        Me.LblPais.Location = New System.Drawing.Point(256, 88)
        Me.LblPais.Name = "LblPais"
        Me.LblPais.Size = New System.Drawing.Size(30, 13)
        Me.LblPais.TabIndex = 8
        Me.LblPais.Text = "País"
        Me.LblPais.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvPais
        '
        Me.AdvPais.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPais.EntityName = "Pais"
        Me.AdvPais.Location = New System.Drawing.Point(352, 88)
        Me.AdvPais.Name = "AdvPais"
        Me.AdvPais.SecondaryDataFields = "IDPais"
        Me.AdvPais.Size = New System.Drawing.Size(120, 23)
        Me.AdvPais.TabIndex = 5
        '
        'LblFactRectif
        '
        Me.LblFactRectif.Location = New System.Drawing.Point(504, 24)
        Me.LblFactRectif.Name = "LblFactRectif"
        Me.LblFactRectif.Size = New System.Drawing.Size(114, 13)
        Me.LblFactRectif.TabIndex = 10
        Me.LblFactRectif.Text = "Factura Rectificada"
        Me.LblFactRectif.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvFactRectif
        '
        Me.AdvFactRectif.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFactRectif.DisplayField = "NFactura"
        Me.AdvFactRectif.EntityName = "FacturaCompraCabecera"
        Me.AdvFactRectif.Location = New System.Drawing.Point(624, 24)
        Me.AdvFactRectif.Name = "AdvFactRectif"
        Me.AdvFactRectif.SecondaryDataFields = "IDFactura"
        Me.AdvFactRectif.Size = New System.Drawing.Size(120, 23)
        Me.AdvFactRectif.TabIndex = 6
        '
        'LblClaveOperacion
        '
        Me.LblClaveOperacion.Location = New System.Drawing.Point(504, 56)
        Me.LblClaveOperacion.Name = "LblClaveOperacion"
        Me.LblClaveOperacion.Size = New System.Drawing.Size(102, 13)
        Me.LblClaveOperacion.TabIndex = 13
        Me.LblClaveOperacion.Text = "Clave Operación"
        Me.LblClaveOperacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbClaveOperacion
        '
        CmbClaveOperacion_DesignTimeLayout.LayoutString = resources.GetString("CmbClaveOperacion_DesignTimeLayout.LayoutString")
        Me.CmbClaveOperacion.DesignTimeLayout = CmbClaveOperacion_DesignTimeLayout
        Me.CmbClaveOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.CmbClaveOperacion.DisplayMember = "Text"
        Me.CmbClaveOperacion.Location = New System.Drawing.Point(624, 56)
        Me.CmbClaveOperacion.Name = "CmbClaveOperacion"
        Me.CmbClaveOperacion.SelectedIndex = -1
        Me.CmbClaveOperacion.SelectedItem = Nothing
        Me.CmbClaveOperacion.Size = New System.Drawing.Size(120, 21)
        Me.CmbClaveOperacion.TabIndex = 7
        Me.CmbClaveOperacion.ValueMember = "Value"
        '
        'LblProveedor
        '
        Me.LblProveedor.Location = New System.Drawing.Point(8, 88)
        Me.LblProveedor.Name = "LblProveedor"
        Me.LblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.LblProveedor.TabIndex = 15
        Me.LblProveedor.Text = "Proveedor"
        Me.LblProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvProveedor
        '
        Me.AdvProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvProveedor.EntityName = "Proveedor"
        Me.AdvProveedor.Location = New System.Drawing.Point(104, 88)
        Me.AdvProveedor.Name = "AdvProveedor"
        Me.AdvProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvProveedor.Size = New System.Drawing.Size(120, 23)
        Me.AdvProveedor.TabIndex = 4
        '
        'CIFacturasCompra
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(961, 579)
        Me.EntityName = "FacturaCompraCabecera"
        Me.KeyField = "IDFactura"
        Me.Name = "CIFacturasCompra"
        Me.Text = "Actualización de Factura de Compra"
        Me.UseCheck = True
        Me.ViewName = "tbFacturaCompraCabecera"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbClaveOperacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents LblFacturaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblFacturaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvFacturaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvFacturaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ClbFechaFactDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ClbFechaFactHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents LblPais As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvPais As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblFactRectif As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvFactRectif As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblClaveOperacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents CmbClaveOperacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents LblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
