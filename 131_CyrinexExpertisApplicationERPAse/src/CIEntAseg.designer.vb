<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIEntAseg
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region " Código generado por el Diseñador de Windows Forms "

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents FwiEntidadAseguradora As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFwiEntidadAseguradora As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiCapitalDesde As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiCapitalDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiCapitalHasta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiCapitalHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiDescCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiDescCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiCIF As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiCIF As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiClienteDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiClienteDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiClienteDesde As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiClienteHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiClienteHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiClienteHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblfwiIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAseguradora As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIDAseguradora As Cyrinex.Expertis.Engine.UI.AdvSearch
#End Region


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIEntAseg))
        Me.FwiEntidadAseguradora = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFwiEntidadAseguradora = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiCapitalDesde = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiCapitalDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiCapitalHasta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiCapitalHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiDescCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiDescCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiCIF = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiCIF = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiClienteDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiClienteDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiClienteDesde = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiClienteHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiClienteHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiClienteHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiIDCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAseguradora = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIDAseguradora = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.FwiEntidadAseguradora, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblAseguradora)
        Me.FilterPanel.Controls.Add(Me.lblfwiIDCliente)
        Me.FilterPanel.Controls.Add(Me.lblFwiEntidadAseguradora)
        Me.FilterPanel.Controls.Add(Me.lblFwiCapitalDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiCapitalHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiDescCliente)
        Me.FilterPanel.Controls.Add(Me.lblFwiCIF)
        Me.FilterPanel.Controls.Add(Me.lblFwiClienteDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiClienteHasta)
        Me.FilterPanel.Controls.Add(Me.fwiIDAseguradora)
        Me.FilterPanel.Controls.Add(Me.fwiIDCliente)
        Me.FilterPanel.Controls.Add(Me.FwiEntidadAseguradora)
        Me.FilterPanel.Controls.Add(Me.FwiCapitalDesde)
        Me.FilterPanel.Controls.Add(Me.FwiCapitalHasta)
        Me.FilterPanel.Controls.Add(Me.FwiDescCliente)
        Me.FilterPanel.Controls.Add(Me.FwiCIF)
        Me.FilterPanel.Controls.Add(Me.lblcFwiClienteDesde)
        Me.FilterPanel.Controls.Add(Me.FwiClienteDesde)
        Me.FilterPanel.Controls.Add(Me.lblcFwiClienteHasta)
        Me.FilterPanel.Controls.Add(Me.FwiClienteHasta)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 341)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 341)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAseguradora", "Aseguradora", "IDAseguradora", "frmMntoAseguradora")})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "Cliente"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Size = New System.Drawing.Size(688, 341)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "tbMaestroCliente"
        '
        'CheckAll
        '
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        '
        'UncheckAll
        '
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(316, 28)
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
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'FwiEntidadAseguradora
        '
        GridEXLayout2.LayoutString = resources.GetString("FwiEntidadAseguradora_DesignTimeLayout.LayoutString")
        Me.FwiEntidadAseguradora.DesignTimeLayout = GridEXLayout2
        Me.FwiEntidadAseguradora.DisabledBackColor = System.Drawing.Color.White
        Me.FwiEntidadAseguradora.Location = New System.Drawing.Point(603, 416)
        Me.FwiEntidadAseguradora.Name = "FwiEntidadAseguradora"
        Me.FwiEntidadAseguradora.SelectedIndex = -1
        Me.FwiEntidadAseguradora.SelectedItem = Nothing
        Me.FwiEntidadAseguradora.Size = New System.Drawing.Size(67, 21)
        Me.FwiEntidadAseguradora.TabIndex = 7
        '
        'lblFwiEntidadAseguradora
        '
        Me.lblFwiEntidadAseguradora.Location = New System.Drawing.Point(496, 416)
        Me.lblFwiEntidadAseguradora.Name = "lblFwiEntidadAseguradora"
        Me.lblFwiEntidadAseguradora.Size = New System.Drawing.Size(129, 13)
        Me.lblFwiEntidadAseguradora.TabIndex = 0
        Me.lblFwiEntidadAseguradora.Text = "Cliente con Ent.Aseg."
        '
        'FwiCapitalDesde
        '
        Me.FwiCapitalDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCapitalDesde.Location = New System.Drawing.Point(262, 416)
        Me.FwiCapitalDesde.Name = "FwiCapitalDesde"
        Me.FwiCapitalDesde.Size = New System.Drawing.Size(69, 21)
        Me.FwiCapitalDesde.TabIndex = 4
        '
        'lblFwiCapitalDesde
        '
        Me.lblFwiCapitalDesde.Location = New System.Drawing.Point(184, 416)
        Me.lblFwiCapitalDesde.Name = "lblFwiCapitalDesde"
        Me.lblFwiCapitalDesde.Size = New System.Drawing.Size(97, 13)
        Me.lblFwiCapitalDesde.TabIndex = 8
        Me.lblFwiCapitalDesde.Text = "L.Capital Desde"
        '
        'FwiCapitalHasta
        '
        Me.FwiCapitalHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCapitalHasta.Location = New System.Drawing.Point(414, 416)
        Me.FwiCapitalHasta.Name = "FwiCapitalHasta"
        Me.FwiCapitalHasta.Size = New System.Drawing.Size(69, 21)
        Me.FwiCapitalHasta.TabIndex = 6
        '
        'lblFwiCapitalHasta
        '
        Me.lblFwiCapitalHasta.Location = New System.Drawing.Point(336, 416)
        Me.lblFwiCapitalHasta.Name = "lblFwiCapitalHasta"
        Me.lblFwiCapitalHasta.Size = New System.Drawing.Size(93, 13)
        Me.lblFwiCapitalHasta.TabIndex = 9
        Me.lblFwiCapitalHasta.Text = "L.Capital Hasta"
        '
        'FwiDescCliente
        '
        Me.FwiDescCliente.DisabledBackColor = System.Drawing.Color.White
        Me.FwiDescCliente.Location = New System.Drawing.Point(326, 384)
        Me.FwiDescCliente.Name = "FwiDescCliente"
        Me.FwiDescCliente.Size = New System.Drawing.Size(125, 21)
        Me.FwiDescCliente.TabIndex = 3
        '
        'lblFwiDescCliente
        '
        Me.lblFwiDescCliente.Location = New System.Drawing.Point(256, 384)
        Me.lblFwiDescCliente.Name = "lblFwiDescCliente"
        Me.lblFwiDescCliente.Size = New System.Drawing.Size(79, 13)
        Me.lblFwiDescCliente.TabIndex = 10
        Me.lblFwiDescCliente.Text = "Desc.Cliente"
        '
        'FwiCIF
        '
        Me.FwiCIF.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCIF.Location = New System.Drawing.Point(542, 384)
        Me.FwiCIF.Name = "FwiCIF"
        Me.FwiCIF.Size = New System.Drawing.Size(91, 21)
        Me.FwiCIF.TabIndex = 5
        '
        'lblFwiCIF
        '
        Me.lblFwiCIF.Location = New System.Drawing.Point(512, 384)
        Me.lblFwiCIF.Name = "lblFwiCIF"
        Me.lblFwiCIF.Size = New System.Drawing.Size(27, 13)
        Me.lblFwiCIF.TabIndex = 11
        Me.lblFwiCIF.Text = "CIF"
        '
        'FwiClienteDesde
        '
        Me.FwiClienteDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiClienteDesde.EntityName = "Cliente"
        Me.FwiClienteDesde.Location = New System.Drawing.Point(86, 384)
        Me.FwiClienteDesde.Name = "FwiClienteDesde"
        Me.FwiClienteDesde.PrimaryDataFields = "IDCliente"
        Me.FwiClienteDesde.SecondaryDataFields = "IDCliente"
        Me.FwiClienteDesde.Size = New System.Drawing.Size(77, 23)
        Me.FwiClienteDesde.TabIndex = 1
        Me.FwiClienteDesde.ViewName = "tbMaestroCliente"
        '
        'lblFwiClienteDesde
        '
        Me.lblFwiClienteDesde.Location = New System.Drawing.Point(16, 384)
        Me.lblFwiClienteDesde.Name = "lblFwiClienteDesde"
        Me.lblFwiClienteDesde.Size = New System.Drawing.Size(83, 13)
        Me.lblFwiClienteDesde.TabIndex = 12
        Me.lblFwiClienteDesde.Text = "ClienteDesde"
        '
        'lblcFwiClienteDesde
        '
        Me.lblcFwiClienteDesde.Location = New System.Drawing.Point(163, 384)
        Me.lblcFwiClienteDesde.Name = "lblcFwiClienteDesde"
        Me.lblcFwiClienteDesde.Size = New System.Drawing.Size(100, 21)
        Me.lblcFwiClienteDesde.TabIndex = 13
        Me.lblcFwiClienteDesde.UseMnemonic = False
        '
        'FwiClienteHasta
        '
        Me.FwiClienteHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiClienteHasta.EntityName = "Cliente"
        Me.FwiClienteHasta.Location = New System.Drawing.Point(86, 416)
        Me.FwiClienteHasta.Name = "FwiClienteHasta"
        Me.FwiClienteHasta.PrimaryDataFields = "IDCliente"
        Me.FwiClienteHasta.SecondaryDataFields = "IDCliente"
        Me.FwiClienteHasta.Size = New System.Drawing.Size(77, 23)
        Me.FwiClienteHasta.TabIndex = 2
        Me.FwiClienteHasta.ViewName = "tbMaestroCliente"
        '
        'lblFwiClienteHasta
        '
        Me.lblFwiClienteHasta.Location = New System.Drawing.Point(16, 416)
        Me.lblFwiClienteHasta.Name = "lblFwiClienteHasta"
        Me.lblFwiClienteHasta.Size = New System.Drawing.Size(83, 13)
        Me.lblFwiClienteHasta.TabIndex = 14
        Me.lblFwiClienteHasta.Text = "Cliente Hasta"
        '
        'lblcFwiClienteHasta
        '
        Me.lblcFwiClienteHasta.Location = New System.Drawing.Point(163, 416)
        Me.lblcFwiClienteHasta.Name = "lblcFwiClienteHasta"
        Me.lblcFwiClienteHasta.Size = New System.Drawing.Size(100, 21)
        Me.lblcFwiClienteHasta.TabIndex = 15
        Me.lblcFwiClienteHasta.UseMnemonic = False
        '
        'lblfwiIDCliente
        '
        Me.lblfwiIDCliente.Location = New System.Drawing.Point(24, 32)
        Me.lblfwiIDCliente.Name = "lblfwiIDCliente"
        Me.lblfwiIDCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblfwiIDCliente.TabIndex = 17
        Me.lblfwiIDCliente.Tag = "IdRec=4365;"
        Me.lblfwiIDCliente.Text = "Cliente"
        '
        'fwiIDCliente
        '
        Me.fwiIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDCliente.EntityName = "Cliente"
        Me.fwiIDCliente.Location = New System.Drawing.Point(88, 32)
        Me.fwiIDCliente.Name = "fwiIDCliente"
        Me.fwiIDCliente.PrimaryDataFields = "IDCliente"
        Me.fwiIDCliente.SecondaryDataFields = "IDCliente"
        Me.fwiIDCliente.Size = New System.Drawing.Size(80, 23)
        Me.fwiIDCliente.TabIndex = 16
        Me.fwiIDCliente.ViewName = "tbMaestroCliente"
        '
        'lblAseguradora
        '
        Me.lblAseguradora.Location = New System.Drawing.Point(304, 35)
        Me.lblAseguradora.Name = "lblAseguradora"
        Me.lblAseguradora.Size = New System.Drawing.Size(80, 13)
        Me.lblAseguradora.TabIndex = 19
        Me.lblAseguradora.Tag = "IdRec=4365;"
        Me.lblAseguradora.Text = "Aseguradora"
        '
        'fwiIDAseguradora
        '
        Me.fwiIDAseguradora.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDAseguradora.DisplayField = "DescAseguradora"
        Me.fwiIDAseguradora.EntityName = "Aseguradora"
        Me.fwiIDAseguradora.Location = New System.Drawing.Point(398, 35)
        Me.fwiIDAseguradora.Name = "fwiIDAseguradora"
        Me.fwiIDAseguradora.PrimaryDataFields = "IDAseguradora"
        Me.fwiIDAseguradora.SecondaryDataFields = "IDAseguradora"
        Me.fwiIDAseguradora.Size = New System.Drawing.Size(218, 23)
        Me.fwiIDAseguradora.TabIndex = 18
        Me.fwiIDAseguradora.ViewName = "frmMntoAseguradora"
        '
        'CIEntAseg
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "Cliente"
        Me.Name = "CIEntAseg"
        Me.ViewName = "tbMaestroCliente"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.FwiEntidadAseguradora, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class
