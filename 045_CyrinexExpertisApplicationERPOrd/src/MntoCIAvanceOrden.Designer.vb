<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoCIAvanceOrden
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    Friend WithEvents LblIDArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblIDCentro As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvOrdenHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvOrdenDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvCentro As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents CmbEstadoDif1 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbEstadoDif2 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbEstadoEq As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblOrdenHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblOrdenDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCentro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblEstadoDif1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblEstadoDif2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblEstado As Cyrinex.Expertis.Engine.UI.Label

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbEstadoDif1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoCIAvanceOrden))
        Dim CmbEstadoDif2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbEstadoEq_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.AdvOrdenHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblOrdenHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOrdenDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblOrdenDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblIDArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCentro = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCentro = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblIDCentro = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.CmbEstadoDif1 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblEstadoDif1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbEstadoDif2 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblEstadoDif2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbEstadoEq = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbEstadoDif1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEstadoDif2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEstadoEq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.AdvOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.LblOrdenDesde)
        Me.FilterPanel.Controls.Add(Me.AdvOrdenDesde)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.LblIDArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.LblCentro)
        Me.FilterPanel.Controls.Add(Me.LblIDCentro)
        Me.FilterPanel.Controls.Add(Me.AdvCentro)
        Me.FilterPanel.Controls.Add(Me.LblEstadoDif1)
        Me.FilterPanel.Controls.Add(Me.CmbEstadoDif1)
        Me.FilterPanel.Controls.Add(Me.LblEstadoDif2)
        Me.FilterPanel.Controls.Add(Me.CmbEstadoDif2)
        Me.FilterPanel.Controls.Add(Me.LblEstado)
        Me.FilterPanel.Controls.Add(Me.CmbEstadoEq)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 317)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 104)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 317)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "OrdenRuta"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDOrdenRuta"
        Me.Grid.Size = New System.Drawing.Size(688, 317)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCtlCIAvanceOrden"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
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
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'AdvOrdenHasta
        '
        Me.AdvOrdenHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrdenHasta.DisplayField = "NOrden"
        Me.AdvOrdenHasta.EntityName = "OrdenFabricacion"
        Me.AdvOrdenHasta.Location = New System.Drawing.Point(272, 24)
        Me.AdvOrdenHasta.Name = "AdvOrdenHasta"
        Me.AdvOrdenHasta.SecondaryDataFields = "IDOrden"
        Me.AdvOrdenHasta.Size = New System.Drawing.Size(80, 23)
        Me.AdvOrdenHasta.TabIndex = 1
        '
        'LblOrdenHasta
        '
        Me.LblOrdenHasta.Location = New System.Drawing.Point(192, 24)
        Me.LblOrdenHasta.Name = "LblOrdenHasta"
        Me.LblOrdenHasta.Size = New System.Drawing.Size(78, 13)
        Me.LblOrdenHasta.TabIndex = 0
        Me.LblOrdenHasta.Text = "Orden Hasta"
        Me.LblOrdenHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvOrdenDesde
        '
        Me.AdvOrdenDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrdenDesde.DisplayField = "NOrden"
        Me.AdvOrdenDesde.EntityName = "OrdenFabricacion"
        Me.AdvOrdenDesde.Location = New System.Drawing.Point(96, 24)
        Me.AdvOrdenDesde.Name = "AdvOrdenDesde"
        Me.AdvOrdenDesde.SecondaryDataFields = "IDOrden"
        Me.AdvOrdenDesde.Size = New System.Drawing.Size(88, 23)
        Me.AdvOrdenDesde.TabIndex = 0
        '
        'LblOrdenDesde
        '
        Me.LblOrdenDesde.Location = New System.Drawing.Point(8, 24)
        Me.LblOrdenDesde.Name = "LblOrdenDesde"
        Me.LblOrdenDesde.Size = New System.Drawing.Size(82, 13)
        Me.LblOrdenDesde.TabIndex = 2
        Me.LblOrdenDesde.Text = "Orden Desde"
        Me.LblOrdenDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(96, 48)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(88, 23)
        Me.AdvArticulo.TabIndex = 2
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(8, 48)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 4
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblIDArticulo
        '
        Me.LblIDArticulo.Location = New System.Drawing.Point(192, 48)
        Me.LblIDArticulo.Name = "LblIDArticulo"
        Me.LblIDArticulo.Size = New System.Drawing.Size(288, 21)
        Me.LblIDArticulo.TabIndex = 5
        '
        'AdvCentro
        '
        Me.AdvCentro.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentro.EntityName = "Centro"
        Me.AdvCentro.Location = New System.Drawing.Point(96, 72)
        Me.AdvCentro.Name = "AdvCentro"
        Me.AdvCentro.PrimaryDataFields = "IDCentro"
        Me.AdvCentro.SecondaryDataFields = "IDCentro"
        Me.AdvCentro.Size = New System.Drawing.Size(88, 23)
        Me.AdvCentro.TabIndex = 3
        Me.AdvCentro.ViewName = "tbMaestroCentro"
        '
        'LblCentro
        '
        Me.LblCentro.Location = New System.Drawing.Point(8, 72)
        Me.LblCentro.Name = "LblCentro"
        Me.LblCentro.Size = New System.Drawing.Size(46, 13)
        Me.LblCentro.TabIndex = 6
        Me.LblCentro.Text = "Centro"
        Me.LblCentro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblIDCentro
        '
        Me.TryDataBinding(Me.LblIDCentro, New System.Windows.Forms.Binding("Text", Me.AdvCentro, "DescCentro", True))
        Me.LblIDCentro.Location = New System.Drawing.Point(192, 72)
        Me.LblIDCentro.Name = "LblIDCentro"
        Me.LblIDCentro.Size = New System.Drawing.Size(288, 21)
        Me.LblIDCentro.TabIndex = 7
        '
        'CmbEstadoDif1
        '
        CmbEstadoDif1_DesignTimeLayout.LayoutString = resources.GetString("CmbEstadoDif1_DesignTimeLayout.LayoutString")
        Me.CmbEstadoDif1.DesignTimeLayout = CmbEstadoDif1_DesignTimeLayout
        Me.CmbEstadoDif1.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstadoDif1.Location = New System.Drawing.Point(592, 24)
        Me.CmbEstadoDif1.Name = "CmbEstadoDif1"
        Me.CmbEstadoDif1.SelectedIndex = -1
        Me.CmbEstadoDif1.SelectedItem = Nothing
        Me.CmbEstadoDif1.Size = New System.Drawing.Size(88, 21)
        Me.CmbEstadoDif1.TabIndex = 4
        '
        'LblEstadoDif1
        '
        Me.LblEstadoDif1.Location = New System.Drawing.Point(512, 24)
        Me.LblEstadoDif1.Name = "LblEstadoDif1"
        Me.LblEstadoDif1.Size = New System.Drawing.Size(67, 13)
        Me.LblEstadoDif1.TabIndex = 8
        Me.LblEstadoDif1.Text = "Estado <>"
        Me.LblEstadoDif1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbEstadoDif2
        '
        CmbEstadoDif2_DesignTimeLayout.LayoutString = resources.GetString("CmbEstadoDif2_DesignTimeLayout.LayoutString")
        Me.CmbEstadoDif2.DesignTimeLayout = CmbEstadoDif2_DesignTimeLayout
        Me.CmbEstadoDif2.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstadoDif2.Location = New System.Drawing.Point(592, 48)
        Me.CmbEstadoDif2.Name = "CmbEstadoDif2"
        Me.CmbEstadoDif2.SelectedIndex = -1
        Me.CmbEstadoDif2.SelectedItem = Nothing
        Me.CmbEstadoDif2.Size = New System.Drawing.Size(88, 21)
        Me.CmbEstadoDif2.TabIndex = 5
        '
        'LblEstadoDif2
        '
        Me.LblEstadoDif2.Location = New System.Drawing.Point(512, 48)
        Me.LblEstadoDif2.Name = "LblEstadoDif2"
        Me.LblEstadoDif2.Size = New System.Drawing.Size(67, 13)
        Me.LblEstadoDif2.TabIndex = 9
        Me.LblEstadoDif2.Text = "Estado <>"
        Me.LblEstadoDif2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbEstadoEq
        '
        CmbEstadoEq_DesignTimeLayout.LayoutString = resources.GetString("CmbEstadoEq_DesignTimeLayout.LayoutString")
        Me.CmbEstadoEq.DesignTimeLayout = CmbEstadoEq_DesignTimeLayout
        Me.CmbEstadoEq.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstadoEq.Location = New System.Drawing.Point(592, 72)
        Me.CmbEstadoEq.Name = "CmbEstadoEq"
        Me.CmbEstadoEq.SelectedIndex = -1
        Me.CmbEstadoEq.SelectedItem = Nothing
        Me.CmbEstadoEq.Size = New System.Drawing.Size(88, 21)
        Me.CmbEstadoEq.TabIndex = 6
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(512, 72)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(58, 13)
        Me.LblEstado.TabIndex = 10
        Me.LblEstado.Text = "Estado ="
        Me.LblEstado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MntoCIAvanceOrden
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "OrdenRuta"
        Me.KeyField = "IDOrdenRuta"
        Me.Name = "MntoCIAvanceOrden"
        Me.ViewName = "vCtlCIAvanceOrden"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbEstadoDif1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEstadoDif2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEstadoEq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
