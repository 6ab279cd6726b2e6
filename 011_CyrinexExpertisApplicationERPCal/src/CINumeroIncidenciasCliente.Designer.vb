Partial Class CINumeroIncidenciasCliente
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

    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CIMntoGridPanel.suspendlayout()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDCliente""" & _
        "><Caption>Cliente</Caption><DataMember>IDCliente</DataMember><Key>IDCliente</Key" & _
        "><Position>0</Position><TextAlignment>Near</TextAlignment></Column0><Column1 ID=" & _
        """DescCliente""><Caption>Razón Social</Caption><DataMember>DescCliente</DataMemb" & _
        "er><Key>DescCliente</Key><Position>1</Position><TextAlignment>Near</TextAlignmen" & _
        "t><Width>450</Width></Column1><Column2 ID=""TotIncidencias""><Caption>Nº Reclama" & _
        "ciones</Caption><DataMember>TotIncidencias</DataMember><Key>TotIncidencias</Key>" & _
        "<Position>2</Position><TextAlignment>Far</TextAlignment></Column2></Columns><Gro" & _
        "upCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = ""
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(688, 367)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 367)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblCliente)
        Me.FilterPanel.Controls.Add(Me.ULblCliente)
        Me.FilterPanel.Controls.Add(Me.AdvCliente)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 367)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(688, 56)
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(184, 26)
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Menubar.Name = "Menubar"
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 423)
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(688, 423)
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.Location = New System.Drawing.Point(576, 24)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaHasta.TabIndex = 2
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(560, 24)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(9, 17)
        Me.LblFechaHasta.TabIndex = 0
        Me.LblFechaHasta.Text = "-"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCliente
        '
        Me.AdvCliente.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCliente", Me.ULblCliente)})
        Me.AdvCliente.DisplayField = "IDCliente"
        Me.AdvCliente.EntityName = "Cliente"
        Me.AdvCliente.Location = New System.Drawing.Point(56, 24)
        Me.AdvCliente.Name = "AdvCliente"
        Me.AdvCliente.SecondaryDataFields = "IDCliente"
        Me.AdvCliente.Size = New System.Drawing.Size(104, 21)
        Me.AdvCliente.TabIndex = 0
        '
        'ULblCliente
        '
        Me.ULblCliente.Location = New System.Drawing.Point(168, 22)
        Me.ULblCliente.Name = "ULblCliente"
        Me.ULblCliente.Size = New System.Drawing.Size(192, 21)
        Me.ULblCliente.TabIndex = 4
        '
        'LblCliente
        '
        Me.LblCliente.Location = New System.Drawing.Point(8, 24)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(43, 17)
        Me.LblCliente.TabIndex = 3
        Me.LblCliente.Text = "Cliente"
        Me.LblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.Location = New System.Drawing.Point(456, 24)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaDesde.TabIndex = 1
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(376, 24)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(76, 17)
        Me.LblFechaDesde.TabIndex = 5
        Me.LblFechaDesde.Text = "Fecha Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CINumeroIncidenciasCliente
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = ""
        Me.KeyField = ""
        Me.Name = "CINumeroIncidenciasCliente"
        Me.ViewName = ""
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CIMntoGridPanel.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)

    End Sub

End Class
