Partial Class MntoCIPedidoAFabrica
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CmbEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbEstadoDif2 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblEstadoDif2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbEstadoDif1 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblEstadoDif1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDCentro As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCentro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblIDCentro As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblIDArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvOrdenDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblOrdenDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOrdenHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblOrdenHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblIDCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvNOrigen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblNOrigen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblEstadoig As Cyrinex.Expertis.Engine.UI.Label

#Region " Windows Form  Designer generated code "

    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoCIPedidoAFabrica))
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout8 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.CmbEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CmbEstadoDif2 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblEstadoDif2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbEstadoDif1 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblEstadoDif1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDCentro = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblIDCentro = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblCentro = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblIDArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOrdenDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblOrdenDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOrdenHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblOrdenHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblIDCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblIDCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvNOrigen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblNOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblEstadoig = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEstadoDif2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEstadoDif1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblEstadoig)
        Me.FilterPanel.Controls.Add(Me.LblEstadoDif2)
        Me.FilterPanel.Controls.Add(Me.LblEstadoDif1)
        Me.FilterPanel.Controls.Add(Me.LblCentro)
        Me.FilterPanel.Controls.Add(Me.LblIDArticulo)
        Me.FilterPanel.Controls.Add(Me.LblOrdenDesde)
        Me.FilterPanel.Controls.Add(Me.LblOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.LblIDCliente)
        Me.FilterPanel.Controls.Add(Me.LblNOrigen)
        Me.FilterPanel.Controls.Add(Me.CmbEstado)
        Me.FilterPanel.Controls.Add(Me.CmbEstadoDif2)
        Me.FilterPanel.Controls.Add(Me.CmbEstadoDif1)
        Me.FilterPanel.Controls.Add(Me.ULblIDCentro)
        Me.FilterPanel.Controls.Add(Me.AdvIDCentro)
        Me.FilterPanel.Controls.Add(Me.ULblIDArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvIDArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvOrdenDesde)
        Me.FilterPanel.Controls.Add(Me.AdvOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.ULblIDCliente)
        Me.FilterPanel.Controls.Add(Me.AdvIDCliente)
        Me.FilterPanel.Controls.Add(Me.AdvNOrigen)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 293)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 128)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 293)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "OrdenFabricacionOrigen"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDOrdenOrigen"
        Me.Grid.Size = New System.Drawing.Size(688, 293)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCtlCIPedidosAFabrica"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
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
        'CmbEstado
        '
        CmbEstado_DesignTimeLayout.LayoutString = resources.GetString("CmbEstado_DesignTimeLayout.LayoutString")
        Me.CmbEstado.DesignTimeLayout = CmbEstado_DesignTimeLayout
        Me.CmbEstado.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstado.Location = New System.Drawing.Point(592, 96)
        Me.CmbEstado.Name = "CmbEstado"
        Me.CmbEstado.SelectedIndex = -1
        Me.CmbEstado.SelectedItem = Nothing
        Me.CmbEstado.Size = New System.Drawing.Size(88, 21)
        Me.CmbEstado.TabIndex = 8
        '
        'CmbEstadoDif2
        '
        GridEXLayout8.LayoutString = resources.GetString("CmbEstadoDif2_DesignTimeLayout.LayoutString")
        Me.CmbEstadoDif2.DesignTimeLayout = GridEXLayout8
        Me.CmbEstadoDif2.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstadoDif2.Location = New System.Drawing.Point(592, 72)
        Me.CmbEstadoDif2.Name = "CmbEstadoDif2"
        Me.CmbEstadoDif2.SelectedIndex = -1
        Me.CmbEstadoDif2.SelectedItem = Nothing
        Me.CmbEstadoDif2.Size = New System.Drawing.Size(88, 21)
        Me.CmbEstadoDif2.TabIndex = 7
        '
        'LblEstadoDif2
        '
        Me.LblEstadoDif2.Location = New System.Drawing.Point(520, 72)
        Me.LblEstadoDif2.Name = "LblEstadoDif2"
        Me.LblEstadoDif2.Size = New System.Drawing.Size(67, 13)
        Me.LblEstadoDif2.TabIndex = 9
        Me.LblEstadoDif2.Text = "Estado <>"
        Me.LblEstadoDif2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbEstadoDif1
        '
        GridEXLayout2.LayoutString = resources.GetString("CmbEstadoDif1_DesignTimeLayout.LayoutString")
        Me.CmbEstadoDif1.DesignTimeLayout = GridEXLayout2
        Me.CmbEstadoDif1.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstadoDif1.Location = New System.Drawing.Point(592, 48)
        Me.CmbEstadoDif1.Name = "CmbEstadoDif1"
        Me.CmbEstadoDif1.SelectedIndex = -1
        Me.CmbEstadoDif1.SelectedItem = Nothing
        Me.CmbEstadoDif1.Size = New System.Drawing.Size(88, 21)
        Me.CmbEstadoDif1.TabIndex = 6
        '
        'LblEstadoDif1
        '
        Me.LblEstadoDif1.Location = New System.Drawing.Point(520, 48)
        Me.LblEstadoDif1.Name = "LblEstadoDif1"
        Me.LblEstadoDif1.Size = New System.Drawing.Size(67, 13)
        Me.LblEstadoDif1.TabIndex = 10
        Me.LblEstadoDif1.Text = "Estado <>"
        Me.LblEstadoDif1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvIDCentro
        '
        Me.AdvIDCentro.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCentro", Me.ULblIDCentro)})
        Me.AdvIDCentro.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCentro.EntityName = "Centro"
        Me.AdvIDCentro.Location = New System.Drawing.Point(80, 96)
        Me.AdvIDCentro.Name = "AdvIDCentro"
        Me.AdvIDCentro.PrimaryDataFields = "IDCentro"
        Me.AdvIDCentro.SecondaryDataFields = "IDCentro"
        Me.AdvIDCentro.Size = New System.Drawing.Size(80, 23)
        Me.AdvIDCentro.TabIndex = 4
        Me.AdvIDCentro.ViewName = "tbMaestroCentro"
        '
        'ULblIDCentro
        '
        Me.ULblIDCentro.Location = New System.Drawing.Point(168, 96)
        Me.ULblIDCentro.Name = "ULblIDCentro"
        Me.ULblIDCentro.Size = New System.Drawing.Size(280, 21)
        Me.ULblIDCentro.TabIndex = 12
        '
        'LblCentro
        '
        Me.LblCentro.Location = New System.Drawing.Point(8, 96)
        Me.LblCentro.Name = "LblCentro"
        Me.LblCentro.Size = New System.Drawing.Size(46, 13)
        Me.LblCentro.TabIndex = 11
        Me.LblCentro.Text = "Centro"
        Me.LblCentro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvIDArticulo
        '
        Me.AdvIDArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.ULblIDArticulo)})
        Me.AdvIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.Location = New System.Drawing.Point(80, 72)
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(80, 23)
        Me.AdvIDArticulo.TabIndex = 3
        Me.AdvIDArticulo.ViewName = "tbMaestroArticulo"
        '
        'ULblIDArticulo
        '
        Me.ULblIDArticulo.Location = New System.Drawing.Point(168, 72)
        Me.ULblIDArticulo.Name = "ULblIDArticulo"
        Me.ULblIDArticulo.Size = New System.Drawing.Size(280, 21)
        Me.ULblIDArticulo.TabIndex = 14
        '
        'LblIDArticulo
        '
        Me.LblIDArticulo.Location = New System.Drawing.Point(8, 72)
        Me.LblIDArticulo.Name = "LblIDArticulo"
        Me.LblIDArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblIDArticulo.TabIndex = 13
        Me.LblIDArticulo.Text = "Artículo"
        Me.LblIDArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvOrdenDesde
        '
        Me.AdvOrdenDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrdenDesde.DisplayField = "NOrden"
        Me.AdvOrdenDesde.EntityName = "OrdenFabricacion"
        Me.AdvOrdenDesde.Location = New System.Drawing.Point(96, 24)
        Me.AdvOrdenDesde.Name = "AdvOrdenDesde"
        Me.AdvOrdenDesde.SecondaryDataFields = "IDOrden"
        Me.AdvOrdenDesde.Size = New System.Drawing.Size(65, 23)
        Me.AdvOrdenDesde.TabIndex = 0
        '
        'LblOrdenDesde
        '
        Me.LblOrdenDesde.Location = New System.Drawing.Point(8, 24)
        Me.LblOrdenDesde.Name = "LblOrdenDesde"
        Me.LblOrdenDesde.Size = New System.Drawing.Size(82, 13)
        Me.LblOrdenDesde.TabIndex = 15
        Me.LblOrdenDesde.Text = "Orden Desde"
        Me.LblOrdenDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvOrdenHasta
        '
        Me.AdvOrdenHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrdenHasta.DisplayField = "NOrden"
        Me.AdvOrdenHasta.EntityName = "OrdenFabricacion"
        Me.AdvOrdenHasta.Location = New System.Drawing.Point(264, 24)
        Me.AdvOrdenHasta.Name = "AdvOrdenHasta"
        Me.AdvOrdenHasta.SecondaryDataFields = "IDOrden"
        Me.AdvOrdenHasta.Size = New System.Drawing.Size(65, 23)
        Me.AdvOrdenHasta.TabIndex = 1
        '
        'LblOrdenHasta
        '
        Me.LblOrdenHasta.Location = New System.Drawing.Point(176, 24)
        Me.LblOrdenHasta.Name = "LblOrdenHasta"
        Me.LblOrdenHasta.Size = New System.Drawing.Size(78, 13)
        Me.LblOrdenHasta.TabIndex = 17
        Me.LblOrdenHasta.Text = "Orden Hasta"
        Me.LblOrdenHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvIDCliente
        '
        Me.AdvIDCliente.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCliente", Me.ULblIDCliente)})
        Me.AdvIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCliente.EntityName = "Cliente"
        Me.AdvIDCliente.Location = New System.Drawing.Point(80, 48)
        Me.AdvIDCliente.Name = "AdvIDCliente"
        Me.AdvIDCliente.PrimaryDataFields = "IdCliente"
        Me.AdvIDCliente.SecondaryDataFields = "IdCliente"
        Me.AdvIDCliente.Size = New System.Drawing.Size(80, 23)
        Me.AdvIDCliente.TabIndex = 2
        Me.AdvIDCliente.ViewName = "tbMaestroCliente"
        '
        'ULblIDCliente
        '
        Me.ULblIDCliente.Location = New System.Drawing.Point(168, 48)
        Me.ULblIDCliente.Name = "ULblIDCliente"
        Me.ULblIDCliente.Size = New System.Drawing.Size(280, 21)
        Me.ULblIDCliente.TabIndex = 20
        '
        'LblIDCliente
        '
        Me.LblIDCliente.Location = New System.Drawing.Point(8, 48)
        Me.LblIDCliente.Name = "LblIDCliente"
        Me.LblIDCliente.Size = New System.Drawing.Size(47, 13)
        Me.LblIDCliente.TabIndex = 19
        Me.LblIDCliente.Text = "Cliente"
        Me.LblIDCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvNOrigen
        '
        Me.AdvNOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.AdvNOrigen.EntityName = "OrdenFabricacionOrigen"
        Me.AdvNOrigen.Location = New System.Drawing.Point(592, 24)
        Me.AdvNOrigen.Name = "AdvNOrigen"
        Me.AdvNOrigen.PrimaryDataFields = "NOrigen"
        Me.AdvNOrigen.SecondaryDataFields = "NOrigen"
        Me.AdvNOrigen.Size = New System.Drawing.Size(88, 23)
        Me.AdvNOrigen.TabIndex = 5
        Me.AdvNOrigen.ViewName = "tbOrdenFabricacionOrigen"
        '
        'LblNOrigen
        '
        Me.LblNOrigen.Location = New System.Drawing.Point(520, 24)
        Me.LblNOrigen.Name = "LblNOrigen"
        Me.LblNOrigen.Size = New System.Drawing.Size(45, 13)
        Me.LblNOrigen.TabIndex = 21
        Me.LblNOrigen.Text = "Pedido"
        Me.LblNOrigen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblEstadoig
        '
        Me.LblEstadoig.Location = New System.Drawing.Point(520, 96)
        Me.LblEstadoig.Name = "LblEstadoig"
        Me.LblEstadoig.Size = New System.Drawing.Size(58, 13)
        Me.LblEstadoig.TabIndex = 22
        Me.LblEstadoig.Text = "Estado ="
        Me.LblEstadoig.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MntoCIPedidoAFabrica
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "OrdenFabricacionOrigen"
        Me.KeyField = "IDOrdenOrigen"
        Me.Name = "MntoCIPedidoAFabrica"
        Me.ViewName = "vCtlCIPedidosAFabrica"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEstadoDif2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEstadoDif1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
