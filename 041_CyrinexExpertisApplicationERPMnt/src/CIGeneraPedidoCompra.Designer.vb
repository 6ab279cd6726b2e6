Imports Cyrinex.Expertis.Engine.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIGeneraPedidoCompra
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

    Friend WithEvents FwiIdMaterial As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblcFwiIdProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtPendiente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPendiente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column5.ButtonImage")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIGeneraPedidoCompra))
        Me.TxtPendiente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPendiente = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOT = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.AdvContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.PnlCabecera.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.TxtPendiente)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblOT)
        Me.FilterPanel.Controls.Add(Me.LblProveedor)
        Me.FilterPanel.Controls.Add(Me.LblPendiente)
        Me.FilterPanel.Controls.Add(Me.AdvOT)
        Me.FilterPanel.Controls.Add(Me.AdvProveedor)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 213)
        Me.FilterPanel.Size = New System.Drawing.Size(560, 104)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.PnlCabecera)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(560, 213)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.PnlCabecera, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedor", "Proveedor", "IDProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProveedor", "DescProveedor")}), "tbMaestroProveedor")})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cant. a pedir", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "Pendiente")})
        Grid_DesignTimeLayout_Reference_0.Instance = resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance")
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "MntoOTPrevLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 2
        Me.Grid.KeyField = "IDMntoOTPrev"
        Me.Grid.Location = New System.Drawing.Point(0, 32)
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(560, 181)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vFrmMntoOTGeneraCompra"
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
        Me.Toolbar.Size = New System.Drawing.Size(391, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(560, 317)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(560, 317)
        '
        'TxtPendiente
        '
        Me.TxtPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.TxtPendiente.Location = New System.Drawing.Point(448, 74)
        Me.TxtPendiente.Name = "TxtPendiente"
        Me.TxtPendiente.Size = New System.Drawing.Size(96, 21)
        Me.TxtPendiente.TabIndex = 7
        Me.TxtPendiente.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(16, 74)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 39
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.ForeColor = System.Drawing.Color.FromArgb(CType(96, Byte), CType(96, Byte), CType(80, Byte))
        Me.ClbFechaHasta.Location = New System.Drawing.Point(448, 50)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaHasta.TabIndex = 6
        '
        'LblOT
        '
        Me.LblOT.Location = New System.Drawing.Point(16, 26)
        Me.LblOT.Name = "LblOT"
        Me.LblOT.Size = New System.Drawing.Size(31, 13)
        Me.LblOT.TabIndex = 38
        Me.LblOT.Text = "O.T."
        Me.LblOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProveedor
        '
        Me.LblProveedor.Location = New System.Drawing.Point(16, 50)
        Me.LblProveedor.Name = "LblProveedor"
        Me.LblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.LblProveedor.TabIndex = 37
        Me.LblProveedor.Text = "Proveedor"
        Me.LblProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPendiente
        '
        Me.LblPendiente.Location = New System.Drawing.Point(352, 74)
        Me.LblPendiente.Name = "LblPendiente"
        Me.LblPendiente.Size = New System.Drawing.Size(93, 13)
        Me.LblPendiente.TabIndex = 34
        Me.LblPendiente.Text = "C. Pendiente >"
        '
        'AdvOT
        '
        Me.AdvOT.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOT.DisplayField = "NROT"
        Me.AdvOT.EntityName = "MntoOT"
        Me.AdvOT.Location = New System.Drawing.Point(88, 26)
        Me.AdvOT.Name = "AdvOT"
        Me.AdvOT.SecondaryDataFields = "IDOT"
        Me.AdvOT.Size = New System.Drawing.Size(120, 23)
        Me.AdvOT.TabIndex = 2
        '
        'AdvProveedor
        '
        Me.AdvProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvProveedor.EntityName = "Proveedor"
        Me.AdvProveedor.Location = New System.Drawing.Point(88, 50)
        Me.AdvProveedor.Name = "AdvProveedor"
        Me.AdvProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvProveedor.Size = New System.Drawing.Size(120, 23)
        Me.AdvProveedor.TabIndex = 3
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.ForeColor = System.Drawing.Color.FromArgb(CType(96, Byte), CType(96, Byte), CType(80, Byte))
        Me.ClbFechaDesde.Location = New System.Drawing.Point(448, 26)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaDesde.TabIndex = 5
        '
        'AdvArticulo
        '
        Me.TryDataBinding(Me.AdvArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(88, 74)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(120, 23)
        Me.AdvArticulo.TabIndex = 4
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(352, 26)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaDesde.TabIndex = 35
        Me.LblFechaDesde.Text = "Fecha Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(352, 50)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.LblFechaHasta.TabIndex = 36
        Me.LblFechaHasta.Text = "Fecha Hasta"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.AdvContador)
        Me.PnlCabecera.Controls.Add(Me.LblContador)
        Me.PnlCabecera.Controls.Add(Me.LblOperario)
        Me.PnlCabecera.Controls.Add(Me.AdvOperario)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(560, 32)
        Me.PnlCabecera.TabIndex = 2
        '
        'AdvContador
        '
        Me.AdvContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContador.EntityName = "EntidadContador"
        Me.AdvContador.Location = New System.Drawing.Point(75, 6)
        Me.AdvContador.Name = "AdvContador"
        Me.AdvContador.SecondaryDataFields = "IDContador"
        Me.AdvContador.Size = New System.Drawing.Size(80, 23)
        Me.AdvContador.TabIndex = 0
        '
        'LblContador
        '
        Me.LblContador.Location = New System.Drawing.Point(11, 6)
        Me.LblContador.Name = "LblContador"
        Me.LblContador.Size = New System.Drawing.Size(60, 13)
        Me.LblContador.TabIndex = 14
        Me.LblContador.Text = "Contador"
        Me.LblContador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblOperario
        '
        Me.LblOperario.Location = New System.Drawing.Point(187, 6)
        Me.LblOperario.Name = "LblOperario"
        Me.LblOperario.Size = New System.Drawing.Size(57, 13)
        Me.LblOperario.TabIndex = 13
        Me.LblOperario.Text = "Operario"
        Me.LblOperario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvOperario
        '
        Me.AdvOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOperario.EntityName = "Operario"
        Me.AdvOperario.Location = New System.Drawing.Point(251, 6)
        Me.AdvOperario.Name = "AdvOperario"
        Me.AdvOperario.SecondaryDataFields = "IDOperario"
        Me.AdvOperario.Size = New System.Drawing.Size(81, 23)
        Me.AdvOperario.TabIndex = 1
        '
        'CIGeneraPedidoCompra
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cant. a pedir", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "Pendiente")})
        Me.ClientSize = New System.Drawing.Size(568, 405)
        Me.EntityName = "MntoOTPrevLinea"
        Me.KeyField = "IDMntoOTPrev"
        Me.Name = "CIGeneraPedidoCompra"
        Me.UseCheck = True
        Me.ViewName = "vFrmMntoOTGeneraCompra"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.PnlCabecera.ResumeLayout(False)
        Me.PnlCabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
