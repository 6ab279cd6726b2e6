Partial Public Class MntoValeMateriales
    Inherits Engine.UI.CIMnto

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

    Friend WithEvents LblIDArticulo As Engine.UI.Label
    Friend WithEvents AdvArticulo As Engine.UI.AdvSearch
    Friend WithEvents LblOrdenDesde As Engine.UI.Label
    Friend WithEvents AdvOrdenDesde As Engine.UI.AdvSearch
    Friend WithEvents LblOrdenHasta As Engine.UI.Label
    Friend WithEvents AdvOrdenHasta As Engine.UI.AdvSearch
    Friend WithEvents LblAlmacen As Engine.UI.Label
    Friend WithEvents AdvAlmacen As Engine.UI.AdvSearch
    Friend WithEvents LblFechaDesde As Engine.UI.Label
    Friend WithEvents ClbFechaDesde As Engine.UI.CalendarBox
    Friend WithEvents LblFechaHasta As Engine.UI.Label
    Friend WithEvents ClbFechaHasta As Engine.UI.CalendarBox
    Friend WithEvents LblPendiente As Engine.UI.Label
    Friend WithEvents NtbPendiente As Engine.UI.NumericTextBox
    Friend WithEvents LblLotes As Engine.UI.Label
    Friend WithEvents CmbLotes As Engine.UI.ComboBox
    Friend WithEvents LblFechaMov As Engine.UI.Label
    Friend WithEvents DataPanel As Engine.UI.Panel
    Friend WithEvents clbFechaDocumento As Engine.UI.CalendarBox
    Shadows Friend WithEvents Icons As System.Windows.Forms.ImageList

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim CmbLotes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        CmbLotes_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoValeMateriales))
        Me.LblIDArticulo = New Engine.UI.Label
        Me.AdvArticulo = New Engine.UI.AdvSearch
        Me.LblOrdenDesde = New Engine.UI.Label
        Me.AdvOrdenDesde = New Engine.UI.AdvSearch
        Me.LblOrdenHasta = New Engine.UI.Label
        Me.AdvOrdenHasta = New Engine.UI.AdvSearch
        Me.LblFechaDesde = New Engine.UI.Label
        Me.ClbFechaDesde = New Engine.UI.CalendarBox
        Me.LblFechaHasta = New Engine.UI.Label
        Me.ClbFechaHasta = New Engine.UI.CalendarBox
        Me.LblAlmacen = New Engine.UI.Label
        Me.AdvAlmacen = New Engine.UI.AdvSearch
        Me.LblPendiente = New Engine.UI.Label
        Me.NtbPendiente = New Engine.UI.NumericTextBox
        Me.LblLotes = New Engine.UI.Label
        Me.CmbLotes = New Engine.UI.ComboBox
        Me.clbFechaDocumento = New Engine.UI.CalendarBox
        Me.LblFechaMov = New Engine.UI.Label
        Me.DataPanel = New Engine.UI.Panel
        Me.Icons = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbLotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DataPanel.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.CmbLotes)
        Me.FilterPanel.Controls.Add(Me.NtbPendiente)
        Me.FilterPanel.Controls.Add(Me.AdvAlmacen)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.AdvOrdenDesde)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.LblIDArticulo)
        Me.FilterPanel.Controls.Add(Me.LblOrdenDesde)
        Me.FilterPanel.Controls.Add(Me.LblOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblAlmacen)
        Me.FilterPanel.Controls.Add(Me.LblPendiente)
        Me.FilterPanel.Controls.Add(Me.LblLotes)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 309)
        Me.FilterPanel.Size = New System.Drawing.Size(808, 88)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.DataPanel)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(808, 309)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.DataPanel, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Engine.UI.CheckFields(New Engine.UI.CheckField() {New Engine.UI.CheckField("CantidadMarca1", "Cantidad a descontar", Engine.UI.CheckFieldType.Cantidad, "QPendiente"), New Engine.UI.CheckField("CantidadMarca2", "Cantidad a descontar Seg. Ud.", Engine.UI.CheckFieldType.Cantidad, "")})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "OrdenEstructura"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDOrdenEstructura"
        Me.Grid.Location = New System.Drawing.Point(0, 40)
        Me.Grid.Size = New System.Drawing.Size(808, 269)
        Me.Grid.TabIndex = 1
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vFrmValeMateriales"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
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
        Me.MainPanel.Size = New System.Drawing.Size(808, 397)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(808, 397)
        '
        'LblIDArticulo
        '
        Me.LblIDArticulo.Location = New System.Drawing.Point(8, 24)
        Me.LblIDArticulo.Name = "LblIDArticulo"
        Me.LblIDArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblIDArticulo.TabIndex = 0
        Me.LblIDArticulo.Text = "Articulo"
        Me.LblIDArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.DisplayField = "IDArticulo"
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(96, 24)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(104, 23)
        Me.AdvArticulo.TabIndex = 0
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'LblOrdenDesde
        '
        Me.LblOrdenDesde.Location = New System.Drawing.Point(8, 48)
        Me.LblOrdenDesde.Name = "LblOrdenDesde"
        Me.LblOrdenDesde.Size = New System.Drawing.Size(82, 13)
        Me.LblOrdenDesde.TabIndex = 2
        Me.LblOrdenDesde.Text = "Orden Desde"
        Me.LblOrdenDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvOrdenDesde
        '
        Me.AdvOrdenDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrdenDesde.DisplayField = "NOrden"
        Me.AdvOrdenDesde.EntityName = "OrdenFabricacion"
        Me.AdvOrdenDesde.Location = New System.Drawing.Point(96, 48)
        Me.AdvOrdenDesde.Name = "AdvOrdenDesde"
        Me.AdvOrdenDesde.PrimaryDataFields = "NOrden"
        Me.AdvOrdenDesde.SecondaryDataFields = "NOrden"
        Me.AdvOrdenDesde.Size = New System.Drawing.Size(104, 23)
        Me.AdvOrdenDesde.TabIndex = 1
        Me.AdvOrdenDesde.ViewName = "tbOrdenFabricacion"
        '
        'LblOrdenHasta
        '
        Me.LblOrdenHasta.Location = New System.Drawing.Point(208, 48)
        Me.LblOrdenHasta.Name = "LblOrdenHasta"
        Me.LblOrdenHasta.Size = New System.Drawing.Size(78, 13)
        Me.LblOrdenHasta.TabIndex = 4
        Me.LblOrdenHasta.Text = "Orden Hasta"
        Me.LblOrdenHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvOrdenHasta
        '
        Me.AdvOrdenHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrdenHasta.DisplayField = "NOrden"
        Me.AdvOrdenHasta.EntityName = "OrdenFabricacion"
        Me.AdvOrdenHasta.Location = New System.Drawing.Point(288, 48)
        Me.AdvOrdenHasta.Name = "AdvOrdenHasta"
        Me.AdvOrdenHasta.PrimaryDataFields = "NOrden"
        Me.AdvOrdenHasta.SecondaryDataFields = "NOrden"
        Me.AdvOrdenHasta.Size = New System.Drawing.Size(104, 23)
        Me.AdvOrdenHasta.TabIndex = 3
        Me.AdvOrdenHasta.ViewName = "tbOrdenFabricacion"
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(408, 48)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaDesde.TabIndex = 6
        Me.LblFechaDesde.Text = "Fecha Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(496, 48)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaDesde.TabIndex = 6
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(608, 48)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.LblFechaHasta.TabIndex = 8
        Me.LblFechaHasta.Text = "Fecha Hasta"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(688, 48)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaHasta.TabIndex = 7
        '
        'LblAlmacen
        '
        Me.LblAlmacen.Location = New System.Drawing.Point(208, 24)
        Me.LblAlmacen.Name = "LblAlmacen"
        Me.LblAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.LblAlmacen.TabIndex = 10
        Me.LblAlmacen.Text = "Almacén"
        Me.LblAlmacen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvAlmacen
        '
        Me.AdvAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.AdvAlmacen.DisplayField = "IDAlmacen"
        Me.AdvAlmacen.EntityName = "Almacen"
        Me.AdvAlmacen.Location = New System.Drawing.Point(288, 24)
        Me.AdvAlmacen.Name = "AdvAlmacen"
        Me.AdvAlmacen.PrimaryDataFields = "IDAlmacen"
        Me.AdvAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.AdvAlmacen.Size = New System.Drawing.Size(104, 23)
        Me.AdvAlmacen.TabIndex = 2
        Me.AdvAlmacen.ViewName = "tbMaestroAlmacen"
        '
        'LblPendiente
        '
        Me.LblPendiente.Location = New System.Drawing.Point(608, 24)
        Me.LblPendiente.Name = "LblPendiente"
        Me.LblPendiente.Size = New System.Drawing.Size(76, 13)
        Me.LblPendiente.TabIndex = 12
        Me.LblPendiente.Text = "Pendiente >"
        Me.LblPendiente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbPendiente
        '
        Me.NtbPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPendiente.Location = New System.Drawing.Point(688, 24)
        Me.NtbPendiente.Name = "NtbPendiente"
        Me.NtbPendiente.Size = New System.Drawing.Size(104, 21)
        Me.NtbPendiente.TabIndex = 5
        '
        'LblLotes
        '
        Me.LblLotes.Location = New System.Drawing.Point(408, 24)
        Me.LblLotes.Name = "LblLotes"
        Me.LblLotes.Size = New System.Drawing.Size(84, 13)
        Me.LblLotes.TabIndex = 14
        Me.LblLotes.Text = "Gestión Lotes"
        Me.LblLotes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbLotes
        '
        CmbLotes_DesignTimeLayout.LayoutString = resources.GetString("CmbLotes_DesignTimeLayout.LayoutString")
        Me.CmbLotes.DesignTimeLayout = CmbLotes_DesignTimeLayout
        Me.CmbLotes.DisabledBackColor = System.Drawing.Color.White
        Me.CmbLotes.Location = New System.Drawing.Point(496, 24)
        Me.CmbLotes.Name = "CmbLotes"
        Me.CmbLotes.SelectedIndex = -1
        Me.CmbLotes.SelectedItem = Nothing
        Me.CmbLotes.Size = New System.Drawing.Size(104, 21)
        Me.CmbLotes.TabIndex = 4
        '
        'clbFechaDocumento
        '
        Me.clbFechaDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaDocumento.Location = New System.Drawing.Point(120, 8)
        Me.clbFechaDocumento.Name = "clbFechaDocumento"
        Me.clbFechaDocumento.Size = New System.Drawing.Size(104, 21)
        Me.clbFechaDocumento.TabIndex = 0
        '
        'LblFechaMov
        '
        Me.LblFechaMov.Location = New System.Drawing.Point(8, 8)
        Me.LblFechaMov.Name = "LblFechaMov"
        Me.LblFechaMov.Size = New System.Drawing.Size(109, 13)
        Me.LblFechaMov.TabIndex = 17
        Me.LblFechaMov.Text = "Fecha Documento"
        Me.LblFechaMov.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataPanel
        '
        Me.DataPanel.Controls.Add(Me.clbFechaDocumento)
        Me.DataPanel.Controls.Add(Me.LblFechaMov)
        Me.DataPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.DataPanel.Location = New System.Drawing.Point(0, 0)
        Me.DataPanel.Name = "DataPanel"
        Me.DataPanel.Size = New System.Drawing.Size(808, 40)
        Me.DataPanel.TabIndex = 0
        '
        'Icons
        '
        Me.Icons.ImageStream = CType(resources.GetObject("Icons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Icons.TransparentColor = System.Drawing.Color.Transparent
        Me.Icons.Images.SetKeyName(0, "")
        Me.Icons.Images.SetKeyName(1, "")
        '
        'MntoValeMateriales
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Engine.UI.CheckFields(New Engine.UI.CheckField() {New Engine.UI.CheckField("CantidadMarca1", "Cantidad a descontar", Engine.UI.CheckFieldType.Cantidad, "QPendiente"), New Engine.UI.CheckField("CantidadMarca2", "Cantidad a descontar Seg. Ud.", Engine.UI.CheckFieldType.Cantidad, "")})
        Me.ClientSize = New System.Drawing.Size(816, 485)
        Me.EntityName = "OrdenEstructura"
        Me.KeyField = "IDOrdenEstructura"
        Me.Name = "MntoValeMateriales"
        Me.Text = "MntoValeMateriales"
        Me.UseCheck = True
        Me.ViewName = "vFrmValeMateriales"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbLotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DataPanel.ResumeLayout(False)
        Me.DataPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
