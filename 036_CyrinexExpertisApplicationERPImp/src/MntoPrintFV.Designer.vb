Partial Class MntoPrintFV
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region " Windows Forms Designer generated code "

    'Descartar correctamente las referencias dispuestas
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

    Friend WithEvents AdvContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvFacturaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFacturaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFacturaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaFacturaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbPermiso As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblPermiso As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbFichGen As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblEnviado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label

    'Requerido por el Diseñador de Windows Forms
    'Puede modificarse usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbPermiso_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbFichGen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPrintFV))
        Me.AdvContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFacturaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvFacturaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFacturaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaFacturaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPermiso = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbPermiso = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblEnviado = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbFichGen = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbPermiso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbFichGen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.CmbFichGen)
        Me.FilterPanel.Controls.Add(Me.LblEnviado)
        Me.FilterPanel.Controls.Add(Me.CmbPermiso)
        Me.FilterPanel.Controls.Add(Me.LblPermiso)
        Me.FilterPanel.Controls.Add(Me.LblFechaFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblContador)
        Me.FilterPanel.Controls.Add(Me.AdvContador)
        Me.FilterPanel.Controls.Add(Me.AdvFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblCliente)
        Me.FilterPanel.Controls.Add(Me.AdvCliente)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 320)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 101)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 320)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("NumberOfCopies", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numerica, "NumeroCopias")})
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "FacturaVentaCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 2
        Me.Grid.KeyField = "IDFactura"
        Me.Grid.Size = New System.Drawing.Size(688, 320)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "frmMntoPrintFV"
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
        'AdvContador
        '
        Me.AdvContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContador.EntityName = "EntidadContador"
        Me.AdvContador.Location = New System.Drawing.Point(125, 48)
        Me.AdvContador.Name = "AdvContador"
        Me.AdvContador.SecondaryDataFields = "IDContador"
        Me.AdvContador.Size = New System.Drawing.Size(132, 23)
        Me.AdvContador.TabIndex = 1
        '
        'LblContador
        '
        Me.LblContador.Location = New System.Drawing.Point(8, 48)
        Me.LblContador.Name = "LblContador"
        Me.LblContador.Size = New System.Drawing.Size(88, 13)
        Me.LblContador.TabIndex = 0
        Me.LblContador.Text = "Tipo Contador"
        Me.LblContador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvFacturaHasta
        '
        Me.AdvFacturaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFacturaHasta.DisplayField = "NFactura"
        Me.AdvFacturaHasta.EntityName = "FacturaVentaCabecera"
        Me.AdvFacturaHasta.Location = New System.Drawing.Point(576, 24)
        Me.AdvFacturaHasta.Name = "AdvFacturaHasta"
        Me.AdvFacturaHasta.SecondaryDataFields = "IDFactura"
        Me.AdvFacturaHasta.Size = New System.Drawing.Size(104, 23)
        Me.AdvFacturaHasta.TabIndex = 4
        '
        'AdvFacturaDesde
        '
        Me.AdvFacturaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFacturaDesde.DisplayField = "NFactura"
        Me.AdvFacturaDesde.EntityName = "FacturaVentaCabecera"
        Me.AdvFacturaDesde.Location = New System.Drawing.Point(416, 24)
        Me.AdvFacturaDesde.Name = "AdvFacturaDesde"
        Me.AdvFacturaDesde.SecondaryDataFields = "IDFactura"
        Me.AdvFacturaDesde.Size = New System.Drawing.Size(104, 23)
        Me.AdvFacturaDesde.TabIndex = 3
        '
        'LblFacturaDesde
        '
        Me.LblFacturaDesde.Location = New System.Drawing.Point(320, 24)
        Me.LblFacturaDesde.Name = "LblFacturaDesde"
        Me.LblFacturaDesde.Size = New System.Drawing.Size(86, 13)
        Me.LblFacturaDesde.TabIndex = 5
        Me.LblFacturaDesde.Text = "Factura desde"
        Me.LblFacturaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(576, 48)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaHasta.TabIndex = 6
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(416, 48)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaDesde.TabIndex = 5
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(320, 48)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(78, 13)
        Me.LblFechaDesde.TabIndex = 7
        Me.LblFechaDesde.Text = "Fecha desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCliente
        '
        Me.AdvCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCliente.EntityName = "Cliente"
        Me.AdvCliente.Location = New System.Drawing.Point(125, 24)
        Me.AdvCliente.Name = "AdvCliente"
        Me.AdvCliente.SecondaryDataFields = "IDCliente"
        Me.AdvCliente.Size = New System.Drawing.Size(132, 23)
        Me.AdvCliente.TabIndex = 0
        '
        'LblCliente
        '
        Me.LblCliente.Location = New System.Drawing.Point(8, 24)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(47, 13)
        Me.LblCliente.TabIndex = 8
        Me.LblCliente.Text = "Cliente"
        Me.LblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaFacturaHasta
        '
        Me.LblFechaFacturaHasta.Location = New System.Drawing.Point(528, 24)
        Me.LblFechaFacturaHasta.Name = "LblFechaFacturaHasta"
        Me.LblFechaFacturaHasta.Size = New System.Drawing.Size(38, 13)
        Me.LblFechaFacturaHasta.TabIndex = 10
        Me.LblFechaFacturaHasta.Text = "hasta"
        Me.LblFechaFacturaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(528, 48)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(38, 13)
        Me.LblFechaHasta.TabIndex = 11
        Me.LblFechaHasta.Text = "hasta"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPermiso
        '
        Me.LblPermiso.Location = New System.Drawing.Point(8, 76)
        Me.LblPermiso.Name = "LblPermiso"
        Me.LblPermiso.Size = New System.Drawing.Size(110, 13)
        Me.LblPermiso.TabIndex = 12
        Me.LblPermiso.Text = "Permiso Fact. Elec"
        '
        'CmbPermiso
        '
        Me.CmbPermiso.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbPermiso_DesignTimeLayout.LayoutString = resources.GetString("CmbPermiso_DesignTimeLayout.LayoutString")
        Me.CmbPermiso.DesignTimeLayout = CmbPermiso_DesignTimeLayout
        Me.CmbPermiso.DisabledBackColor = System.Drawing.Color.White
        Me.CmbPermiso.DisplayMember = "Text"
        Me.CmbPermiso.Location = New System.Drawing.Point(125, 72)
        Me.CmbPermiso.Name = "CmbPermiso"
        Me.CmbPermiso.SelectedIndex = -1
        Me.CmbPermiso.SelectedItem = Nothing
        Me.CmbPermiso.Size = New System.Drawing.Size(132, 21)
        Me.CmbPermiso.TabIndex = 2
        Me.CmbPermiso.ValueMember = "Value"
        '
        'LblEnviado
        '
        Me.LblEnviado.Location = New System.Drawing.Point(320, 76)
        Me.LblEnviado.Name = "LblEnviado"
        Me.LblEnviado.Size = New System.Drawing.Size(76, 13)
        Me.LblEnviado.TabIndex = 14
        Me.LblEnviado.Text = "Fichero Env."
        '
        'CmbFichGen
        '
        Me.CmbFichGen.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbFichGen_DesignTimeLayout.LayoutString = resources.GetString("CmbFichGen_DesignTimeLayout.LayoutString")
        Me.CmbFichGen.DesignTimeLayout = CmbFichGen_DesignTimeLayout
        Me.CmbFichGen.DisabledBackColor = System.Drawing.Color.White
        Me.CmbFichGen.DisplayMember = "Text"
        Me.CmbFichGen.Location = New System.Drawing.Point(416, 72)
        Me.CmbFichGen.Name = "CmbFichGen"
        Me.CmbFichGen.SelectedIndex = -1
        Me.CmbFichGen.SelectedItem = Nothing
        Me.CmbFichGen.Size = New System.Drawing.Size(104, 21)
        Me.CmbFichGen.TabIndex = 7
        Me.CmbFichGen.ValueMember = "Value"
        '
        'MntoPrintFV
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("NumberOfCopies", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numerica, "NumeroCopias")})
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "FacturaVentaCabecera"
        Me.KeyField = "IDFactura"
        Me.Name = "MntoPrintFV"
        Me.UseCheck = True
        Me.ViewName = "frmMntoPrintFV"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbPermiso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbFichGen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
