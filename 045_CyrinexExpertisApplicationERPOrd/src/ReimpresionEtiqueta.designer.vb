<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReimpresionEtiqueta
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

    Friend WithEvents AdvOrden As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtFechaHasta As System.Windows.Forms.Label
    Friend WithEvents txtFechaDesde As System.Windows.Forms.Label
    Friend WithEvents LblOrdenHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOrdenHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents cnbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents txtArticulo As System.Windows.Forms.Label
    Public WithEvents CnbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblOrden As Cyrinex.Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReimpresionEtiqueta))
        Me.AdvOrden = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblOrdenHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOrdenHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtFechaDesde = New System.Windows.Forms.Label
        Me.txtFechaHasta = New System.Windows.Forms.Label
        Me.cnbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.CnbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.txtArticulo = New System.Windows.Forms.Label
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.AdvIDArticulo)
        Me.FilterPanel.Controls.Add(Me.txtArticulo)
        Me.FilterPanel.Controls.Add(Me.CnbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.cnbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.txtFechaHasta)
        Me.FilterPanel.Controls.Add(Me.txtFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.AdvOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.LblOrden)
        Me.FilterPanel.Controls.Add(Me.AdvOrden)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 244)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 89)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 244)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdOperario", "Operario", "IdOperario", "tbMaestroOperario")})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "OFControlEstructura"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Union
        Me.Grid.Size = New System.Drawing.Size(688, 244)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = ""
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        Me.Export.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(357, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(688, 333)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 333)
        '
        'AdvOrden
        '
        Me.AdvOrden.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrden.DisplayField = "NOrden"
        Me.AdvOrden.EntityName = "OrdenFabricacion"
        Me.AdvOrden.Location = New System.Drawing.Point(112, 19)
        Me.AdvOrden.Name = "AdvOrden"
        Me.AdvOrden.PrimaryDataFields = "IDOrden"
        Me.AdvOrden.SecondaryDataFields = "IDOrden"
        Me.AdvOrden.Size = New System.Drawing.Size(104, 23)
        Me.AdvOrden.TabIndex = 0
        Me.AdvOrden.ViewName = "tbOrdenFabricacion"
        '
        'LblOrden
        '
        Me.LblOrden.Location = New System.Drawing.Point(8, 24)
        Me.LblOrden.Name = "LblOrden"
        Me.LblOrden.Size = New System.Drawing.Size(98, 13)
        Me.LblOrden.TabIndex = 0
        Me.LblOrden.Text = "Nº Orden desde"
        Me.LblOrden.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblOrdenHasta
        '
        Me.LblOrdenHasta.Location = New System.Drawing.Point(8, 53)
        Me.LblOrdenHasta.Name = "LblOrdenHasta"
        Me.LblOrdenHasta.Size = New System.Drawing.Size(95, 13)
        Me.LblOrdenHasta.TabIndex = 2
        Me.LblOrdenHasta.Text = "Nº Orden hasta"
        Me.LblOrdenHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvOrdenHasta
        '
        Me.AdvOrdenHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrdenHasta.DisplayField = "NOrden"
        Me.AdvOrdenHasta.EntityName = "OrdenFabricacion"
        Me.AdvOrdenHasta.Location = New System.Drawing.Point(112, 48)
        Me.AdvOrdenHasta.Name = "AdvOrdenHasta"
        Me.AdvOrdenHasta.PrimaryDataFields = "IDOrden"
        Me.AdvOrdenHasta.SecondaryDataFields = "IDOrden"
        Me.AdvOrdenHasta.Size = New System.Drawing.Size(104, 23)
        Me.AdvOrdenHasta.TabIndex = 1
        Me.AdvOrdenHasta.ViewName = "tbOrdenFabricacion"
        '
        'txtFechaDesde
        '
        Me.txtFechaDesde.AutoSize = True
        Me.txtFechaDesde.Location = New System.Drawing.Point(226, 24)
        Me.txtFechaDesde.Name = "txtFechaDesde"
        Me.txtFechaDesde.Size = New System.Drawing.Size(78, 13)
        Me.txtFechaDesde.TabIndex = 3
        Me.txtFechaDesde.Text = "Fecha desde"
        '
        'txtFechaHasta
        '
        Me.txtFechaHasta.AutoSize = True
        Me.txtFechaHasta.Location = New System.Drawing.Point(226, 53)
        Me.txtFechaHasta.Name = "txtFechaHasta"
        Me.txtFechaHasta.Size = New System.Drawing.Size(75, 13)
        Me.txtFechaHasta.TabIndex = 4
        Me.txtFechaHasta.Text = "Fecha hasta"
        '
        'cnbFechaDesde
        '
        Me.cnbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cnbFechaDesde.Location = New System.Drawing.Point(307, 21)
        Me.cnbFechaDesde.Name = "cnbFechaDesde"
        Me.cnbFechaDesde.Size = New System.Drawing.Size(90, 21)
        Me.cnbFechaDesde.TabIndex = 51
        '
        'CnbFechaHasta
        '
        Me.CnbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.CnbFechaHasta.Location = New System.Drawing.Point(307, 50)
        Me.CnbFechaHasta.Name = "CnbFechaHasta"
        Me.CnbFechaHasta.Size = New System.Drawing.Size(90, 21)
        Me.CnbFechaHasta.TabIndex = 52
        '
        'txtArticulo
        '
        Me.txtArticulo.AutoSize = True
        Me.txtArticulo.Location = New System.Drawing.Point(433, 24)
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Size = New System.Drawing.Size(50, 13)
        Me.txtArticulo.TabIndex = 53
        Me.txtArticulo.Text = "Articulo"
        '
        'AdvIDArticulo
        '
        Me.AdvIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDArticulo.DisplayField = "IDArticulo"
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.Location = New System.Drawing.Point(489, 21)
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDArticulo.TabIndex = 54
        Me.AdvIDArticulo.ViewName = "tbMaestroArticulo"
        '
        'ReimpresionEtiqueta
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 421)
        Me.EntityName = "OFControlEstructura"
        Me.Name = "ReimpresionEtiqueta"
        Me.UseCheck = True
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
