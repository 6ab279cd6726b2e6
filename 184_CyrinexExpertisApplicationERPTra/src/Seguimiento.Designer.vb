Partial Class seguimiento
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents TvSeg As System.Windows.Forms.TreeView
    Friend WithEvents LblFechaFactura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblNumeroFactura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblInfo1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblInfo2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblInfo3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvSolicitante As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblSolicitante As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CTxtSeg As System.Windows.Forms.ContextMenu
    Friend WithEvents AdvContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvNumFacturaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvNumFacturaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvComercial As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblComercial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblImpHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaFacturaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaFacturaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents NtbImpFacturaDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents AdvObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents NtbImpFacturaHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(seguimiento))
        Me.AdvContador = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblContador = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaFacturaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.AdvNumFacturaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ClbFechaFacturaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.AdvNumFacturaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbImpFacturaDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.AdvObra = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblObra = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvComercial = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblComercial = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbImpFacturaHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblImpHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblProveedor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.TvSeg = New System.Windows.Forms.TreeView()
        Me.CTxtSeg = New System.Windows.Forms.ContextMenu()
        Me.LblFechaFactura = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblNumeroFactura = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblInfo1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblInfo2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblInfo3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblSolicitante = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvSolicitante = New Cyrinex.Expertis.Engine.UI.AdvSearch()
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
        Me.FilterPanel.Controls.Add(Me.LblInfo3)
        Me.FilterPanel.Controls.Add(Me.LblInfo2)
        Me.FilterPanel.Controls.Add(Me.LblInfo1)
        Me.FilterPanel.Controls.Add(Me.LblNumeroFactura)
        Me.FilterPanel.Controls.Add(Me.LblFechaFactura)
        Me.FilterPanel.Controls.Add(Me.LblContador)
        Me.FilterPanel.Controls.Add(Me.LblCliente)
        Me.FilterPanel.Controls.Add(Me.LblObra)
        Me.FilterPanel.Controls.Add(Me.LblComercial)
        Me.FilterPanel.Controls.Add(Me.LblImpHasta)
        Me.FilterPanel.Controls.Add(Me.LblProveedor)
        Me.FilterPanel.Controls.Add(Me.LblSolicitante)
        Me.FilterPanel.Controls.Add(Me.AdvContador)
        Me.FilterPanel.Controls.Add(Me.ClbFechaFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvNumFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.AdvNumFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.AdvCliente)
        Me.FilterPanel.Controls.Add(Me.NtbImpFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvObra)
        Me.FilterPanel.Controls.Add(Me.AdvComercial)
        Me.FilterPanel.Controls.Add(Me.NtbImpFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.AdvProveedor)
        Me.FilterPanel.Controls.Add(Me.AdvSolicitante)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 317)
        Me.FilterPanel.Size = New System.Drawing.Size(712, 104)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.TvSeg)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(712, 317)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.TvSeg, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "FacturaCompraCabecera"
        Me.Grid.KeyField = "IDFactura"
        Me.Grid.Size = New System.Drawing.Size(712, 317)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VfrmTrazabilidadCompra"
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
        Me.Toolbar.Size = New System.Drawing.Size(222, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(712, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(712, 421)
        '
        'AdvContador
        '
        Me.AdvContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContador.DisplayField = "IDContador"
        Me.AdvContador.EntityName = "EntidadContador"
        Me.AdvContador.Location = New System.Drawing.Point(624, 48)
        Me.AdvContador.Name = "AdvContador"
        Me.AdvContador.PrimaryDataFields = "IDContador"
        Me.AdvContador.SecondaryDataFields = "IDContador"
        Me.AdvContador.Size = New System.Drawing.Size(80, 23)
        Me.AdvContador.TabIndex = 9
        Me.AdvContador.ViewName = "tbEntidadContador"
        '
        'LblContador
        '
        Me.LblContador.Location = New System.Drawing.Point(560, 48)
        Me.LblContador.Name = "LblContador"
        Me.LblContador.Size = New System.Drawing.Size(60, 13)
        Me.LblContador.TabIndex = 0
        Me.LblContador.Text = "Contador"
        Me.LblContador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaFacturaDesde
        '
        Me.ClbFechaFacturaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaFacturaDesde.Location = New System.Drawing.Point(112, 24)
        Me.ClbFechaFacturaDesde.Name = "ClbFechaFacturaDesde"
        Me.ClbFechaFacturaDesde.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaFacturaDesde.TabIndex = 0
        '
        'AdvNumFacturaDesde
        '
        Me.AdvNumFacturaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvNumFacturaDesde.DisplayField = "NFactura"
        Me.AdvNumFacturaDesde.EntityName = "FacturaCompraCabecera"
        Me.AdvNumFacturaDesde.Location = New System.Drawing.Point(112, 48)
        Me.AdvNumFacturaDesde.Name = "AdvNumFacturaDesde"
        Me.AdvNumFacturaDesde.SecondaryDataFields = "NFactura"
        Me.AdvNumFacturaDesde.Size = New System.Drawing.Size(96, 23)
        Me.AdvNumFacturaDesde.TabIndex = 2
        '
        'ClbFechaFacturaHasta
        '
        Me.ClbFechaFacturaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaFacturaHasta.Location = New System.Drawing.Point(248, 24)
        Me.ClbFechaFacturaHasta.Name = "ClbFechaFacturaHasta"
        Me.ClbFechaFacturaHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaFacturaHasta.TabIndex = 1
        '
        'AdvNumFacturaHasta
        '
        Me.AdvNumFacturaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvNumFacturaHasta.DisplayField = "NFactura"
        Me.AdvNumFacturaHasta.EntityName = "FacturaCompraCabecera"
        Me.AdvNumFacturaHasta.Location = New System.Drawing.Point(248, 48)
        Me.AdvNumFacturaHasta.Name = "AdvNumFacturaHasta"
        Me.AdvNumFacturaHasta.SecondaryDataFields = "NFactura"
        Me.AdvNumFacturaHasta.Size = New System.Drawing.Size(96, 23)
        Me.AdvNumFacturaHasta.TabIndex = 3
        '
        'AdvCliente
        '
        Me.AdvCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCliente.DisplayField = "IDCliente"
        Me.AdvCliente.EntityName = "Cliente"
        Me.AdvCliente.Location = New System.Drawing.Point(440, 24)
        Me.AdvCliente.Name = "AdvCliente"
        Me.AdvCliente.PrimaryDataFields = "IDCliente"
        Me.AdvCliente.SecondaryDataFields = "IDCliente"
        Me.AdvCliente.Size = New System.Drawing.Size(96, 23)
        Me.AdvCliente.TabIndex = 6
        Me.AdvCliente.ViewName = "tbMaestroCliente"
        Me.AdvCliente.Visible = False
        '
        'LblCliente
        '
        Me.LblCliente.Location = New System.Drawing.Point(367, 24)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(47, 13)
        Me.LblCliente.TabIndex = 21
        Me.LblCliente.Text = "Cliente"
        Me.LblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblCliente.Visible = False
        '
        'NtbImpFacturaDesde
        '
        Me.NtbImpFacturaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImpFacturaDesde.Location = New System.Drawing.Point(112, 72)
        Me.NtbImpFacturaDesde.Name = "NtbImpFacturaDesde"
        Me.NtbImpFacturaDesde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbImpFacturaDesde.Size = New System.Drawing.Size(96, 21)
        Me.NtbImpFacturaDesde.TabIndex = 4
        '
        'AdvObra
        '
        Me.AdvObra.DisabledBackColor = System.Drawing.Color.White
        Me.AdvObra.DisplayField = "NObra"
        Me.AdvObra.EntityName = "ObraCabecera"
        Me.AdvObra.Location = New System.Drawing.Point(440, 72)
        Me.AdvObra.Name = "AdvObra"
        Me.AdvObra.PrimaryDataFields = "IDObra"
        Me.AdvObra.SecondaryDataFields = "IDObra"
        Me.AdvObra.Size = New System.Drawing.Size(96, 23)
        Me.AdvObra.TabIndex = 8
        Me.AdvObra.ViewName = "tbObraCabecera"
        '
        'LblObra
        '
        Me.LblObra.Location = New System.Drawing.Point(367, 72)
        Me.LblObra.Name = "LblObra"
        Me.LblObra.Size = New System.Drawing.Size(57, 13)
        Me.LblObra.TabIndex = 23
        Me.LblObra.Text = "Proyecto"
        Me.LblObra.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvComercial
        '
        Me.AdvComercial.DisabledBackColor = System.Drawing.Color.White
        Me.AdvComercial.DisplayField = "IDUsuario"
        Me.AdvComercial.EntityName = "Operario"
        Me.AdvComercial.Location = New System.Drawing.Point(440, 48)
        Me.AdvComercial.Name = "AdvComercial"
        Me.AdvComercial.PrimaryDataFields = "IDUsuario"
        Me.AdvComercial.SecondaryDataFields = "IDUsuario"
        Me.AdvComercial.Size = New System.Drawing.Size(96, 23)
        Me.AdvComercial.TabIndex = 7
        Me.AdvComercial.ViewName = "tbMaestroOperario"
        Me.AdvComercial.Visible = False
        '
        'LblComercial
        '
        Me.LblComercial.Location = New System.Drawing.Point(367, 48)
        Me.LblComercial.Name = "LblComercial"
        Me.LblComercial.Size = New System.Drawing.Size(65, 13)
        Me.LblComercial.TabIndex = 25
        Me.LblComercial.Text = "Comercial"
        Me.LblComercial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblComercial.Visible = False
        '
        'NtbImpFacturaHasta
        '
        Me.NtbImpFacturaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImpFacturaHasta.Location = New System.Drawing.Point(248, 72)
        Me.NtbImpFacturaHasta.Name = "NtbImpFacturaHasta"
        Me.NtbImpFacturaHasta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbImpFacturaHasta.Size = New System.Drawing.Size(96, 21)
        Me.NtbImpFacturaHasta.TabIndex = 5
        '
        'LblImpHasta
        '
        Me.LblImpHasta.Location = New System.Drawing.Point(8, 72)
        Me.LblImpHasta.Name = "LblImpHasta"
        Me.LblImpHasta.Size = New System.Drawing.Size(103, 13)
        Me.LblImpHasta.TabIndex = 27
        Me.LblImpHasta.Text = "Importe Factura "
        Me.LblImpHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvProveedor
        '
        Me.AdvProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvProveedor.DisplayField = "IDProveedor"
        Me.AdvProveedor.EntityName = "Proveedor"
        Me.AdvProveedor.Location = New System.Drawing.Point(440, 24)
        Me.AdvProveedor.Name = "AdvProveedor"
        Me.AdvProveedor.PrimaryDataFields = "IDProveedor"
        Me.AdvProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvProveedor.Size = New System.Drawing.Size(96, 23)
        Me.AdvProveedor.TabIndex = 15
        Me.AdvProveedor.ViewName = "tbMaestroProveedor"
        Me.AdvProveedor.Visible = False
        '
        'LblProveedor
        '
        Me.LblProveedor.Location = New System.Drawing.Point(367, 24)
        Me.LblProveedor.Name = "LblProveedor"
        Me.LblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.LblProveedor.TabIndex = 28
        Me.LblProveedor.Text = "Proveedor"
        Me.LblProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblProveedor.Visible = False
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "")
        Me.ImgList.Images.SetKeyName(2, "")
        Me.ImgList.Images.SetKeyName(3, "")
        Me.ImgList.Images.SetKeyName(4, "")
        Me.ImgList.Images.SetKeyName(5, "")
        '
        'TvSeg
        '
        Me.TvSeg.ContextMenu = Me.CTxtSeg
        Me.TvSeg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TvSeg.ImageIndex = 0
        Me.TvSeg.ImageList = Me.ImgList
        Me.TvSeg.Location = New System.Drawing.Point(0, 0)
        Me.TvSeg.Name = "TvSeg"
        Me.TvSeg.SelectedImageIndex = 0
        Me.TvSeg.Size = New System.Drawing.Size(712, 317)
        Me.TvSeg.TabIndex = 1
        '
        'LblFechaFactura
        '
        Me.LblFechaFactura.Location = New System.Drawing.Point(8, 24)
        Me.LblFechaFactura.Name = "LblFechaFactura"
        Me.LblFechaFactura.Size = New System.Drawing.Size(86, 13)
        Me.LblFechaFactura.TabIndex = 32
        Me.LblFechaFactura.Text = "Fecha Factura"
        Me.LblFechaFactura.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblNumeroFactura
        '
        Me.LblNumeroFactura.Location = New System.Drawing.Point(8, 48)
        Me.LblNumeroFactura.Name = "LblNumeroFactura"
        Me.LblNumeroFactura.Size = New System.Drawing.Size(98, 13)
        Me.LblNumeroFactura.TabIndex = 33
        Me.LblNumeroFactura.Text = "Numero Factura"
        Me.LblNumeroFactura.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblInfo1
        '
        Me.LblInfo1.Location = New System.Drawing.Point(216, 24)
        Me.LblInfo1.Name = "LblInfo1"
        Me.LblInfo1.Size = New System.Drawing.Size(25, 13)
        Me.LblInfo1.TabIndex = 34
        Me.LblInfo1.Text = "<="
        '
        'LblInfo2
        '
        Me.LblInfo2.Location = New System.Drawing.Point(216, 48)
        Me.LblInfo2.Name = "LblInfo2"
        Me.LblInfo2.Size = New System.Drawing.Size(25, 13)
        Me.LblInfo2.TabIndex = 35
        Me.LblInfo2.Text = "<="
        '
        'LblInfo3
        '
        Me.LblInfo3.Location = New System.Drawing.Point(216, 72)
        Me.LblInfo3.Name = "LblInfo3"
        Me.LblInfo3.Size = New System.Drawing.Size(25, 13)
        Me.LblInfo3.TabIndex = 36
        Me.LblInfo3.Text = "<="
        '
        'LblSolicitante
        '
        Me.LblSolicitante.Location = New System.Drawing.Point(367, 48)
        Me.LblSolicitante.Name = "LblSolicitante"
        Me.LblSolicitante.Size = New System.Drawing.Size(66, 13)
        Me.LblSolicitante.TabIndex = 37
        Me.LblSolicitante.Text = "Solicitante"
        Me.LblSolicitante.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblSolicitante.Visible = False
        '
        'AdvSolicitante
        '
        Me.AdvSolicitante.DisabledBackColor = System.Drawing.Color.White
        Me.AdvSolicitante.DisplayField = "IDOperario"
        Me.AdvSolicitante.EntityName = "Operario"
        Me.AdvSolicitante.Location = New System.Drawing.Point(440, 48)
        Me.AdvSolicitante.Name = "AdvSolicitante"
        Me.AdvSolicitante.PrimaryDataFields = "IDOperario"
        Me.AdvSolicitante.SecondaryDataFields = "IDOperario"
        Me.AdvSolicitante.Size = New System.Drawing.Size(96, 23)
        Me.AdvSolicitante.TabIndex = 38
        Me.AdvSolicitante.ViewName = "tbMaestroOperario"
        Me.AdvSolicitante.Visible = False
        '
        'seguimiento
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(720, 509)
        Me.EntityName = "FacturaCompraCabecera"
        Me.KeyField = "IDFactura"
        Me.Name = "seguimiento"
        Me.ViewName = "VfrmTrazabilidadCompra"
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
