<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIFacturasVenta
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Public WithEvents CmbClaveOperacion As Global.Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents LblClaveOperacion As Global.Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvFactRectif As Global.Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblFactRectif As Global.Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvPais As Global.Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblPais As Global.Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ClbFechaFactHasta As Global.Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents LblFechaHasta As Global.Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ClbFechaFactDesde As Global.Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents LblFechaDesde As Global.Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvFacturaHasta As Global.Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvFacturaDesde As Global.Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblFacturaHasta As Global.Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblFacturaDesde As Global.Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvCliente As Global.Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblCliente As Global.Cyrinex.Expertis.Engine.UI.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Global.Janus.Windows.GridEX.GridEXLayout = New Global.Janus.Windows.GridEX.GridEXLayout
        Dim CmbClaveOperacion_DesignTimeLayout As Global.Janus.Windows.GridEX.GridEXLayout = New Global.Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIFacturasVenta))
        Me.AdvCliente = New Global.Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCliente = New Global.Cyrinex.Expertis.Engine.UI.Label
        Me.CmbClaveOperacion = New Global.Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblClaveOperacion = New Global.Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFactRectif = New Global.Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFactRectif = New Global.Cyrinex.Expertis.Engine.UI.Label
        Me.AdvPais = New Global.Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblPais = New Global.Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaFactHasta = New Global.Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHasta = New Global.Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaFactDesde = New Global.Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaDesde = New Global.Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFacturaHasta = New Global.Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvFacturaDesde = New Global.Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFacturaHasta = New Global.Cyrinex.Expertis.Engine.UI.Label
        Me.LblFacturaDesde = New Global.Cyrinex.Expertis.Engine.UI.Label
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
        Me.FilterPanel.Controls.Add(Me.AdvCliente)
        Me.FilterPanel.Controls.Add(Me.LblCliente)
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
        Me.FilterPanel.Location = New System.Drawing.Point(0, 302)
        Me.FilterPanel.Size = New System.Drawing.Size(752, 120)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(752, 302)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFacturaRectificada", "FacturaVentaCabecera", "IDFactura"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOficinaContable", "OficinaContable", "IDOficinaContable"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUnidadTramitadora", "UnidadTramitadora", "IDUnidadTramitadora"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOrganoGestor", "OrganoGestor", "IDOrganoGestor"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDPais", "Pais", "IDPais")})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "FacturaVentaCabecera"
        Me.Grid.KeyField = "IDFactura"
        Me.Grid.Size = New System.Drawing.Size(752, 302)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "tbFacturaVentaCabecera"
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
        Me.MainPanel.Size = New System.Drawing.Size(752, 422)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(752, 422)
        '
        'AdvCliente
        '
        Me.AdvCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCliente.EntityName = "Cliente"
        Me.AdvCliente.Location = New System.Drawing.Point(104, 88)
        Me.AdvCliente.Name = "AdvCliente"
        Me.AdvCliente.SecondaryDataFields = "IDCliente"
        Me.AdvCliente.Size = New System.Drawing.Size(120, 23)
        Me.AdvCliente.TabIndex = 4
        '
        'LblCliente
        '
        Me.LblCliente.Location = New System.Drawing.Point(8, 88)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(47, 13)
        Me.LblCliente.TabIndex = 31
        Me.LblCliente.Text = "Cliente"
        Me.LblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'LblClaveOperacion
        '
        Me.LblClaveOperacion.Location = New System.Drawing.Point(504, 56)
        Me.LblClaveOperacion.Name = "LblClaveOperacion"
        Me.LblClaveOperacion.Size = New System.Drawing.Size(102, 13)
        Me.LblClaveOperacion.TabIndex = 29
        Me.LblClaveOperacion.Text = "Clave Operación"
        Me.LblClaveOperacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvFactRectif
        '
        Me.AdvFactRectif.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFactRectif.DisplayField = "NFactura"
        Me.AdvFactRectif.EntityName = "FacturaVentaCabecera"
        Me.AdvFactRectif.Location = New System.Drawing.Point(624, 24)
        Me.AdvFactRectif.Name = "AdvFactRectif"
        Me.AdvFactRectif.SecondaryDataFields = "IDFactura"
        Me.AdvFactRectif.Size = New System.Drawing.Size(120, 23)
        Me.AdvFactRectif.TabIndex = 6
        '
        'LblFactRectif
        '
        Me.LblFactRectif.Location = New System.Drawing.Point(504, 24)
        Me.LblFactRectif.Name = "LblFactRectif"
        Me.LblFactRectif.Size = New System.Drawing.Size(114, 13)
        Me.LblFactRectif.TabIndex = 28
        Me.LblFactRectif.Text = "Factura Rectificada"
        Me.LblFactRectif.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'LblPais
        '
        Me.LblPais.Location = New System.Drawing.Point(256, 88)
        Me.LblPais.Name = "LblPais"
        Me.LblPais.Size = New System.Drawing.Size(30, 13)
        Me.LblPais.TabIndex = 27
        Me.LblPais.Text = "País"
        Me.LblPais.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaFactHasta
        '
        Me.ClbFechaFactHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaFactHasta.Location = New System.Drawing.Point(352, 56)
        Me.ClbFechaFactHasta.Name = "ClbFechaFactHasta"
        Me.ClbFechaFactHasta.Size = New System.Drawing.Size(120, 21)
        Me.ClbFechaFactHasta.TabIndex = 3
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(256, 56)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.LblFechaHasta.TabIndex = 26
        Me.LblFechaHasta.Text = "Fecha Hasta"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaFactDesde
        '
        Me.ClbFechaFactDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaFactDesde.Location = New System.Drawing.Point(104, 56)
        Me.ClbFechaFactDesde.Name = "ClbFechaFactDesde"
        Me.ClbFechaFactDesde.Size = New System.Drawing.Size(120, 21)
        Me.ClbFechaFactDesde.TabIndex = 2
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(8, 56)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaDesde.TabIndex = 24
        Me.LblFechaDesde.Text = "Fecha Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvFacturaHasta
        '
        Me.AdvFacturaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFacturaHasta.DisplayField = "NFactura"
        Me.AdvFacturaHasta.EntityName = "FacturaVentaCabecera"
        Me.AdvFacturaHasta.Location = New System.Drawing.Point(352, 24)
        Me.AdvFacturaHasta.Name = "AdvFacturaHasta"
        Me.AdvFacturaHasta.SecondaryDataFields = "IDFactura"
        Me.AdvFacturaHasta.Size = New System.Drawing.Size(120, 23)
        Me.AdvFacturaHasta.TabIndex = 1
        '
        'AdvFacturaDesde
        '
        Me.AdvFacturaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFacturaDesde.DisplayField = "NFactura"
        Me.AdvFacturaDesde.EntityName = "FacturaVentaCabecera"
        Me.AdvFacturaDesde.Location = New System.Drawing.Point(104, 24)
        Me.AdvFacturaDesde.Name = "AdvFacturaDesde"
        Me.AdvFacturaDesde.SecondaryDataFields = "IDFactura"
        Me.AdvFacturaDesde.Size = New System.Drawing.Size(120, 23)
        Me.AdvFacturaDesde.TabIndex = 0
        '
        'LblFacturaHasta
        '
        Me.LblFacturaHasta.Location = New System.Drawing.Point(256, 24)
        Me.LblFacturaHasta.Name = "LblFacturaHasta"
        Me.LblFacturaHasta.Size = New System.Drawing.Size(84, 13)
        Me.LblFacturaHasta.TabIndex = 20
        Me.LblFacturaHasta.Text = "Factura Hasta"
        Me.LblFacturaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFacturaDesde
        '
        Me.LblFacturaDesde.Location = New System.Drawing.Point(8, 24)
        Me.LblFacturaDesde.Name = "LblFacturaDesde"
        Me.LblFacturaDesde.Size = New System.Drawing.Size(88, 13)
        Me.LblFacturaDesde.TabIndex = 18
        Me.LblFacturaDesde.Text = "Factura Desde"
        Me.LblFacturaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CIFacturasVenta
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(760, 510)
        Me.EntityName = "FacturaVentaCabecera"
        Me.KeyField = "IDFactura"
        Me.Name = "CIFacturasVenta"
        Me.Text = "Actualización de Factura de Venta"
        Me.UseCheck = True
        Me.ViewName = "tbFacturaVentaCabecera"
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
End Class
