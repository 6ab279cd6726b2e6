Imports Cyrinex.Expertis.Engine.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIResumenDeEntregas
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents PCriterioCalificacion As Engine.UI.Panel
    Friend WithEvents FCriterioCalificacion As Engine.UI.Frame
    Friend WithEvents CmbDetalle As Engine.UI.Button
    Friend WithEvents CmbCriterioCalif As Engine.UI.ComboBox
    Friend WithEvents AdvCliente As Engine.UI.AdvSearch
    Friend WithEvents LblCliente As Engine.UI.Label
    Friend WithEvents ClbFechaDesde As Engine.UI.CalendarBox
    Friend WithEvents LblFechaDesde As Engine.UI.Label
    Friend WithEvents ClbFechaHasta As Engine.UI.CalendarBox
    Friend WithEvents LblFechaHasta As Engine.UI.Label
    Friend WithEvents AdvArticulo As Engine.UI.AdvSearch
    Friend WithEvents LblArticulo As Engine.UI.Label
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents ULblDescCritSel As Engine.UI.UnderLineLabel

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container

        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim CmbCriterioCalif_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIResumenDeEntregas))
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.PCriterioCalificacion = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FCriterioCalificacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ULblDescCritSel = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.CmbDetalle = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbCriterioCalif = New Cyrinex.Expertis.Engine.UI.ComboBox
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
        Me.FCriterioCalificacion.SuspendLayout()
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
        Me.FilterPanel.Controls.Add(Me.AdvCliente)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 365)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 56)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.PCriterioCalificacion)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 365)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.PCriterioCalificacion, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout_Reference_0.Instance = resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance")
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.ImageList = Me.ImgList
        Me.Grid.Size = New System.Drawing.Size(688, 309)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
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
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(464, 24)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaDesde.TabIndex = 4
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(384, 24)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaDesde.TabIndex = 1
        Me.LblFechaDesde.Text = "Fecha Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(584, 24)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaHasta.TabIndex = 5
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(568, 24)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(12, 13)
        Me.LblFechaHasta.TabIndex = 5
        Me.LblFechaHasta.Text = "-"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCliente
        '
        Me.AdvCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCliente.DisplayField = "IDCliente"
        Me.AdvCliente.EntityName = "Cliente"
        Me.AdvCliente.Location = New System.Drawing.Point(64, 24)
        Me.AdvCliente.Name = "AdvCliente"
        Me.AdvCliente.PrimaryDataFields = "IDCliente"
        Me.AdvCliente.SecondaryDataFields = "IDCliente"
        Me.AdvCliente.Size = New System.Drawing.Size(106, 23)
        Me.AdvCliente.TabIndex = 2
        Me.AdvCliente.ViewName = "tbMaestroCliente"
        '
        'LblCliente
        '
        Me.LblCliente.Location = New System.Drawing.Point(8, 24)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(47, 13)
        Me.LblCliente.TabIndex = 6
        Me.LblCliente.Text = "Cliente"
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.DisplayField = "IDArticulo"
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(256, 24)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(106, 23)
        Me.AdvArticulo.TabIndex = 3
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(208, 24)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 8
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PCriterioCalificacion
        '
        Me.PCriterioCalificacion.Controls.Add(Me.FCriterioCalificacion)
        Me.PCriterioCalificacion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PCriterioCalificacion.Location = New System.Drawing.Point(0, 309)
        Me.PCriterioCalificacion.Name = "PCriterioCalificacion"
        Me.PCriterioCalificacion.Size = New System.Drawing.Size(688, 56)
        Me.PCriterioCalificacion.TabIndex = 1
        '
        'FCriterioCalificacion
        '
        Me.FCriterioCalificacion.Controls.Add(Me.ULblDescCritSel)
        Me.FCriterioCalificacion.Controls.Add(Me.CmbDetalle)
        Me.FCriterioCalificacion.Controls.Add(Me.CmbCriterioCalif)
        Me.FCriterioCalificacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FCriterioCalificacion.Location = New System.Drawing.Point(0, 0)
        Me.FCriterioCalificacion.Name = "FCriterioCalificacion"
        Me.FCriterioCalificacion.Size = New System.Drawing.Size(688, 56)
        Me.FCriterioCalificacion.TabIndex = 0
        Me.FCriterioCalificacion.TabStop = False
        Me.FCriterioCalificacion.Text = "Criterio de Calificacion"
        '
        'ULblDescCritSel
        '
        Me.ULblDescCritSel.Location = New System.Drawing.Point(144, 24)
        Me.ULblDescCritSel.Name = "ULblDescCritSel"
        Me.ULblDescCritSel.Size = New System.Drawing.Size(288, 21)
        Me.ULblDescCritSel.TabIndex = 5
        '
        'CmbDetalle
        '
        Me.CmbDetalle.Location = New System.Drawing.Point(520, 16)
        Me.CmbDetalle.Name = "CmbDetalle"
        Me.CmbDetalle.Size = New System.Drawing.Size(159, 24)
        Me.CmbDetalle.TabIndex = 1
        Me.CmbDetalle.TabStop = False
        Me.CmbDetalle.Text = "Detalle del criterio"
        '
        'CmbCriterioCalif
        '
        CmbCriterioCalif_DesignTimeLayout.LayoutString = resources.GetString("CmbCriterioCalif_DesignTimeLayout.LayoutString")
        Me.CmbCriterioCalif.DesignTimeLayout = CmbCriterioCalif_DesignTimeLayout
        Me.CmbCriterioCalif.DisabledBackColor = System.Drawing.Color.White
        Me.CmbCriterioCalif.DisplayMember = "IDCriterio"
        Me.CmbCriterioCalif.Location = New System.Drawing.Point(16, 24)
        Me.CmbCriterioCalif.Name = "CmbCriterioCalif"
        Me.CmbCriterioCalif.SelectedIndex = -1
        Me.CmbCriterioCalif.SelectedItem = Nothing
        Me.CmbCriterioCalif.Size = New System.Drawing.Size(120, 21)
        Me.CmbCriterioCalif.TabIndex = 0
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "check2.ico")
        Me.ImgList.Images.SetKeyName(1, "warning.ico")
        '
        'CIResumenDeEntregas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = ""
        Me.Name = "CIResumenDeEntregas"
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
        Me.PCriterioCalificacion.ResumeLayout(False)
        Me.FCriterioCalificacion.ResumeLayout(False)
        Me.FCriterioCalificacion.PerformLayout()
        CType(Me.CmbCriterioCalif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
