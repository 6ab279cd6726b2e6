Partial Class CICalificacionSuministro

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbCriterioCalif_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CICalificacionSuministro))
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.UlblDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.PCriterioCalificacion = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FCiterioCalificacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ULblDescCritSel = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.CmbCriterioCalif = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CmdDetalleCrit = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.PCriterioCalificacion.suspendlayout()
        Me.FCiterioCalificacion.SuspendLayout()
        CType(Me.CmbCriterioCalif, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblCliente)
        Me.FilterPanel.Controls.Add(Me.ULblDescCliente)
        Me.FilterPanel.Controls.Add(Me.AdvCliente)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.UlblDescArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 349)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 72)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.PCriterioCalificacion)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 349)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.PCriterioCalificacion, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "PedidoVentaLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(688, 301)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.WhenRequired
        Me.Grid.ViewName = "vCTLCICumplimientoEntregas"
        '
        'Toolbar
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(560, 21)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(113, 21)
        Me.ClbFechaDesde.TabIndex = 2
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(480, 21)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaDesde.TabIndex = 1
        Me.LblFechaDesde.Text = "Fecha Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(560, 46)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(113, 21)
        Me.ClbFechaHasta.TabIndex = 3
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(480, 48)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.LblFechaHasta.TabIndex = 5
        Me.LblFechaHasta.Text = "Fecha Hasta"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCliente
        '
        Me.AdvCliente.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCliente", Me.ULblDescCliente)})
        Me.AdvCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCliente.DisplayField = "IDCliente"
        Me.AdvCliente.EntityName = "Cliente"
        Me.AdvCliente.Location = New System.Drawing.Point(70, 21)
        Me.AdvCliente.Name = "AdvCliente"
        Me.AdvCliente.PrimaryDataFields = "IDCliente"
        Me.AdvCliente.SecondaryDataFields = "IDCliente"
        Me.AdvCliente.Size = New System.Drawing.Size(133, 23)
        Me.AdvCliente.TabIndex = 0
        Me.AdvCliente.ViewName = "tbMaestroCliente"
        '
        'ULblDescCliente
        '
        Me.TryDataBinding(Me.ULblDescCliente, New System.Windows.Forms.Binding("Text", Me, "DescCliente", True))
        Me.ULblDescCliente.Location = New System.Drawing.Point(203, 21)
        Me.ULblDescCliente.Name = "ULblDescCliente"
        Me.ULblDescCliente.Size = New System.Drawing.Size(261, 21)
        Me.ULblDescCliente.TabIndex = 7
        '
        'LblCliente
        '
        Me.LblCliente.Location = New System.Drawing.Point(9, 21)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(47, 13)
        Me.LblCliente.TabIndex = 6
        Me.LblCliente.Text = "Cliente"
        Me.LblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvArticulo
        '
        Me.AdvArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.UlblDescArticulo)})
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.DisplayField = "IDArticulo"
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(70, 46)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(133, 23)
        Me.AdvArticulo.TabIndex = 1
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'UlblDescArticulo
        '
        Me.TryDataBinding(Me.UlblDescArticulo, New System.Windows.Forms.Binding("Text", Me, "DescArticulo", True))
        Me.UlblDescArticulo.Location = New System.Drawing.Point(203, 46)
        Me.UlblDescArticulo.Name = "UlblDescArticulo"
        Me.UlblDescArticulo.Size = New System.Drawing.Size(261, 21)
        Me.UlblDescArticulo.TabIndex = 9
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(9, 46)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 8
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PCriterioCalificacion
        '
        Me.PCriterioCalificacion.Controls.Add(Me.FCiterioCalificacion)
        Me.PCriterioCalificacion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PCriterioCalificacion.Location = New System.Drawing.Point(0, 301)
        Me.PCriterioCalificacion.Name = "PCriterioCalificacion"
        Me.PCriterioCalificacion.Size = New System.Drawing.Size(688, 48)
        Me.PCriterioCalificacion.TabIndex = 1
        '
        'FCiterioCalificacion
        '
        Me.FCiterioCalificacion.Controls.Add(Me.ULblDescCritSel)
        Me.FCiterioCalificacion.Controls.Add(Me.CmbCriterioCalif)
        Me.FCiterioCalificacion.Controls.Add(Me.CmdDetalleCrit)
        Me.FCiterioCalificacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FCiterioCalificacion.Location = New System.Drawing.Point(0, 0)
        Me.FCiterioCalificacion.Name = "FCiterioCalificacion"
        Me.FCiterioCalificacion.Size = New System.Drawing.Size(688, 48)
        Me.FCiterioCalificacion.TabIndex = 0
        Me.FCiterioCalificacion.TabStop = False
        Me.FCiterioCalificacion.Text = "Criterio de Calificación"
        '
        'ULblDescCritSel
        '
        Me.ULblDescCritSel.Location = New System.Drawing.Point(168, 16)
        Me.ULblDescCritSel.Name = "ULblDescCritSel"
        Me.ULblDescCritSel.Size = New System.Drawing.Size(288, 21)
        Me.ULblDescCritSel.TabIndex = 4
        '
        'CmbCriterioCalif
        '
        CmbCriterioCalif_DesignTimeLayout.LayoutString = resources.GetString("CmbCriterioCalif_DesignTimeLayout.LayoutString")
        Me.CmbCriterioCalif.DesignTimeLayout = CmbCriterioCalif_DesignTimeLayout
        Me.CmbCriterioCalif.DisabledBackColor = System.Drawing.Color.White
        Me.CmbCriterioCalif.DisplayMember = "IDCriterio"
        Me.CmbCriterioCalif.Location = New System.Drawing.Point(24, 16)
        Me.CmbCriterioCalif.Name = "CmbCriterioCalif"
        Me.CmbCriterioCalif.SelectedIndex = -1
        Me.CmbCriterioCalif.SelectedItem = Nothing
        Me.CmbCriterioCalif.Size = New System.Drawing.Size(136, 21)
        Me.CmbCriterioCalif.TabIndex = 4
        '
        'CmdDetalleCrit
        '
        Me.CmdDetalleCrit.Location = New System.Drawing.Point(520, 16)
        Me.CmdDetalleCrit.Name = "CmdDetalleCrit"
        Me.CmdDetalleCrit.Size = New System.Drawing.Size(159, 24)
        Me.CmdDetalleCrit.TabIndex = 5
        Me.CmdDetalleCrit.TabStop = False
        Me.CmdDetalleCrit.Text = "Detalle del criterio"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "")
        '
        'CICalificacionSuministro
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "PedidoVentaLinea"
        Me.Name = "CICalificacionSuministro"
        Me.ViewName = "vCTLCICumplimientoEntregas"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.PCriterioCalificacion.ResumeLayout(False)
        Me.FCiterioCalificacion.ResumeLayout(False)
        Me.FCiterioCalificacion.PerformLayout()
        CType(Me.CmbCriterioCalif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

#Region "Declaraciones"
    Friend WithEvents PCriterioCalificacion As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FCiterioCalificacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AdvCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents CmbCriterioCalif As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmdDetalleCrit As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ULblDescCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents UlblDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblDescCritSel As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
#End Region

End Class
