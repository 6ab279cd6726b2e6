Imports Cyrinex.Expertis.Engine.UI

Partial Class CIOFCtrlEstructura
    Inherits CIMnto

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

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents LblOperario As Label
    Friend WithEvents LblArticulo As Label
    Friend WithEvents LblComponente As Label
    Friend WithEvents LblFechaDesde As Label
    Friend WithEvents LblFechaHasta As Label
    Friend WithEvents LblNOrden As Label
    Friend WithEvents LblAlmacen As Label
    Friend WithEvents LblTipoMovimiento As Label
    Friend WithEvents LblGestionPorLotes As Label
    Friend WithEvents AdvOperario As AdvSearch
    Friend WithEvents AdvArticulo As AdvSearch
    Friend WithEvents AdvComponente As AdvSearch
    Friend WithEvents ClbFechaDesde As CalendarBox
    Friend WithEvents ClbFechaHasta As CalendarBox
    Friend WithEvents AdvNOrden As AdvSearch
    Friend WithEvents AdvAlmacen As AdvSearch
    Friend WithEvents cboEstadoStock As ComboBox
    Friend WithEvents cboGestionPorLotes As ComboBox
    Friend WithEvents cboTipoMov As ComboBox
    Friend WithEvents LblEstadoStock As Label

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim cboEstadoStock_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIOFCtrlEstructura))
        Dim cboGestionPorLotes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboTipoMov_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.AdvOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvComponente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblComponente = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvNOrden = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblNOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboEstadoStock = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboGestionPorLotes = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboTipoMov = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblTipoMovimiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblGestionPorLotes = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblEstadoStock = New Cyrinex.Expertis.Engine.UI.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboEstadoStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboGestionPorLotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTipoMov, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblEstadoStock)
        Me.FilterPanel.Controls.Add(Me.LblOperario)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.LblComponente)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblNOrden)
        Me.FilterPanel.Controls.Add(Me.LblAlmacen)
        Me.FilterPanel.Controls.Add(Me.LblTipoMovimiento)
        Me.FilterPanel.Controls.Add(Me.AdvOperario)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvComponente)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.AdvNOrden)
        Me.FilterPanel.Controls.Add(Me.AdvAlmacen)
        Me.FilterPanel.Controls.Add(Me.cboEstadoStock)
        Me.FilterPanel.Controls.Add(Me.LblGestionPorLotes)
        Me.FilterPanel.Controls.Add(Me.cboGestionPorLotes)
        Me.FilterPanel.Controls.Add(Me.cboTipoMov)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 317)
        Me.FilterPanel.Size = New System.Drawing.Size(784, 104)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(784, 317)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "QMovimiento"), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca2", "Cantidad 2", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "QMovimiento2")})
        Grid_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEX_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        GridEX_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX_DesignTimeLayout
        Me.Grid.EntityName = "OFControlEstructura"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.KeyField = "IDOFControlEstructura"
        Me.Grid.Size = New System.Drawing.Size(784, 317)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCTLCIOFControlEstructura"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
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
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(784, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(784, 421)
        '
        'AdvOperario
        '
        Me.AdvOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOperario.EntityName = "Operario"
        Me.AdvOperario.Location = New System.Drawing.Point(96, 24)
        Me.AdvOperario.Name = "AdvOperario"
        Me.AdvOperario.PrimaryDataFields = "IDOperario"
        Me.AdvOperario.SecondaryDataFields = "IDOperario"
        Me.AdvOperario.Size = New System.Drawing.Size(96, 23)
        Me.AdvOperario.TabIndex = 0
        Me.AdvOperario.ViewName = "tbMaestroOperario"
        '
        'LblOperario
        '
        Me.LblOperario.Location = New System.Drawing.Point(8, 24)
        Me.LblOperario.Name = "LblOperario"
        Me.LblOperario.Size = New System.Drawing.Size(57, 13)
        Me.LblOperario.TabIndex = 0
        Me.LblOperario.Text = "Operario"
        Me.LblOperario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(488, 24)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(80, 23)
        Me.AdvArticulo.TabIndex = 2
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(424, 24)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 2
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvComponente
        '
        Me.AdvComponente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvComponente.EntityName = "Articulo"
        Me.AdvComponente.Location = New System.Drawing.Point(688, 24)
        Me.AdvComponente.Name = "AdvComponente"
        Me.AdvComponente.PrimaryDataFields = "IDArticulo"
        Me.AdvComponente.SecondaryDataFields = "IDArticulo"
        Me.AdvComponente.Size = New System.Drawing.Size(88, 23)
        Me.AdvComponente.TabIndex = 3
        Me.AdvComponente.ViewName = "tbMaestroArticulo"
        '
        'LblComponente
        '
        Me.LblComponente.Location = New System.Drawing.Point(584, 24)
        Me.LblComponente.Name = "LblComponente"
        Me.LblComponente.Size = New System.Drawing.Size(80, 13)
        Me.LblComponente.TabIndex = 4
        Me.LblComponente.Text = "Componente"
        Me.LblComponente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(96, 48)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaDesde.TabIndex = 4
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(8, 48)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaDesde.TabIndex = 6
        Me.LblFechaDesde.Text = "Fecha Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(312, 48)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaHasta.TabIndex = 5
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(208, 48)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(39, 13)
        Me.LblFechaHasta.TabIndex = 7
        Me.LblFechaHasta.Text = "Hasta"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvNOrden
        '
        Me.AdvNOrden.DisabledBackColor = System.Drawing.Color.White
        Me.AdvNOrden.EntityName = "OrdenFabricacion"
        Me.AdvNOrden.Location = New System.Drawing.Point(312, 24)
        Me.AdvNOrden.Name = "AdvNOrden"
        Me.AdvNOrden.PrimaryDataFields = "NOrden"
        Me.AdvNOrden.SecondaryDataFields = "NOrden"
        Me.AdvNOrden.Size = New System.Drawing.Size(96, 23)
        Me.AdvNOrden.TabIndex = 1
        Me.AdvNOrden.ViewName = "tbOrdenFabricacion"
        '
        'LblNOrden
        '
        Me.LblNOrden.Location = New System.Drawing.Point(208, 24)
        Me.LblNOrden.Name = "LblNOrden"
        Me.LblNOrden.Size = New System.Drawing.Size(60, 13)
        Me.LblNOrden.TabIndex = 8
        Me.LblNOrden.Text = "Nº Orden"
        Me.LblNOrden.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvAlmacen
        '
        Me.AdvAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.AdvAlmacen.EntityName = "Almacen"
        Me.AdvAlmacen.Location = New System.Drawing.Point(488, 48)
        Me.AdvAlmacen.Name = "AdvAlmacen"
        Me.AdvAlmacen.PrimaryDataFields = "IDAlmacen"
        Me.AdvAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.AdvAlmacen.Size = New System.Drawing.Size(80, 23)
        Me.AdvAlmacen.TabIndex = 6
        Me.AdvAlmacen.ViewName = "tbMaestroAlmacen"
        '
        'LblAlmacen
        '
        Me.LblAlmacen.Location = New System.Drawing.Point(424, 48)
        Me.LblAlmacen.Name = "LblAlmacen"
        Me.LblAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.LblAlmacen.TabIndex = 10
        Me.LblAlmacen.Text = "Almacén"
        Me.LblAlmacen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboEstadoStock
        '
        cboEstadoStock_DesignTimeLayout.LayoutString = resources.GetString("cboEstadoStock_DesignTimeLayout.LayoutString")
        Me.cboEstadoStock.DesignTimeLayout = cboEstadoStock_DesignTimeLayout
        Me.cboEstadoStock.DisabledBackColor = System.Drawing.Color.White
        Me.cboEstadoStock.DisplayMember = "Text"
        Me.cboEstadoStock.Location = New System.Drawing.Point(96, 72)
        Me.cboEstadoStock.Name = "cboEstadoStock"
        Me.cboEstadoStock.SelectedIndex = -1
        Me.cboEstadoStock.SelectedItem = Nothing
        Me.cboEstadoStock.Size = New System.Drawing.Size(96, 21)
        Me.cboEstadoStock.TabIndex = 8
        Me.cboEstadoStock.ValueMember = "Value"
        '
        'cboGestionPorLotes
        '
        cboGestionPorLotes_DesignTimeLayout.LayoutString = resources.GetString("cboGestionPorLotes_DesignTimeLayout.LayoutString")
        Me.cboGestionPorLotes.DesignTimeLayout = cboGestionPorLotes_DesignTimeLayout
        Me.cboGestionPorLotes.DisabledBackColor = System.Drawing.Color.White
        Me.cboGestionPorLotes.DisplayMember = "Text"
        Me.cboGestionPorLotes.Location = New System.Drawing.Point(688, 48)
        Me.cboGestionPorLotes.Name = "cboGestionPorLotes"
        Me.cboGestionPorLotes.SelectedIndex = -1
        Me.cboGestionPorLotes.SelectedItem = Nothing
        Me.cboGestionPorLotes.Size = New System.Drawing.Size(88, 21)
        Me.cboGestionPorLotes.TabIndex = 7
        Me.cboGestionPorLotes.ValueMember = "Value"
        '
        'cboTipoMov
        '
        cboTipoMov_DesignTimeLayout.LayoutString = resources.GetString("cboTipoMov_DesignTimeLayout.LayoutString")
        Me.cboTipoMov.DesignTimeLayout = cboTipoMov_DesignTimeLayout
        Me.cboTipoMov.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoMov.DisplayMember = "Text"
        Me.cboTipoMov.Location = New System.Drawing.Point(312, 72)
        Me.cboTipoMov.Name = "cboTipoMov"
        Me.cboTipoMov.SelectedIndex = -1
        Me.cboTipoMov.SelectedItem = Nothing
        Me.cboTipoMov.Size = New System.Drawing.Size(256, 21)
        Me.cboTipoMov.TabIndex = 9
        Me.cboTipoMov.ValueMember = "Value"
        '
        'LblTipoMovimiento
        '
        Me.LblTipoMovimiento.Location = New System.Drawing.Point(208, 72)
        Me.LblTipoMovimiento.Name = "LblTipoMovimiento"
        Me.LblTipoMovimiento.Size = New System.Drawing.Size(100, 13)
        Me.LblTipoMovimiento.TabIndex = 14
        Me.LblTipoMovimiento.Text = "Tipo Movimiento"
        Me.LblTipoMovimiento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblGestionPorLotes
        '
        Me.LblGestionPorLotes.AutoSize = False
        Me.LblGestionPorLotes.Location = New System.Drawing.Point(584, 40)
        Me.LblGestionPorLotes.Name = "LblGestionPorLotes"
        Me.LblGestionPorLotes.Size = New System.Drawing.Size(96, 32)
        Me.LblGestionPorLotes.TabIndex = 13
        Me.LblGestionPorLotes.Text = "Gestión Por Lotes/Ubicación"
        Me.LblGestionPorLotes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblEstadoStock
        '
        Me.LblEstadoStock.Location = New System.Drawing.Point(8, 72)
        Me.LblEstadoStock.Name = "LblEstadoStock"
        Me.LblEstadoStock.Size = New System.Drawing.Size(79, 13)
        Me.LblEstadoStock.TabIndex = 16
        Me.LblEstadoStock.Text = "Estado stock"
        Me.LblEstadoStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "xOrdenesFabricacion.ico")
        Me.ImageList1.Images.SetKeyName(1, "check2.ico")
        Me.ImageList1.Images.SetKeyName(2, "xEstructuraProyecto.ico")
        Me.ImageList1.Images.SetKeyName(3, "BarCode.ico")
        Me.ImageList1.Images.SetKeyName(4, "down_minus.ico")
        '
        'CIOFCtrlEstructura
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "QMovimiento"), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca2", "Cantidad 2", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "QMovimiento2")})
        Me.ClientSize = New System.Drawing.Size(792, 509)
        Me.EntityName = "OFControlEstructura"
        Me.KeyField = "IDOFControlEstructura"
        Me.Name = "CIOFCtrlEstructura"
        Me.UseCheck = True
        Me.ViewName = "vCTLCIOFControlEstructura"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboEstadoStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboGestionPorLotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTipoMov, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
