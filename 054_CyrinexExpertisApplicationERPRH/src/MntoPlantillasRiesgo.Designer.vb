Partial Class MntoPlantillasRiesgo

    'Métodos y variables de formularios de mantenimiento
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlLblDetalle As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblDetalle As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridPlantillaDetalle As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pnlRevision As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlLblRevision As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblRevision As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridPlantillaRevision As Cyrinex.Expertis.Engine.UI.Grid
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim JanusLayoutReference2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPlantillasRiesgo))
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.GridPlantillaDetalle = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlLblDetalle = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblDetalle = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.pnlRevision = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.GridPlantillaRevision = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlLblRevision = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblRevision = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.suspendlayout()
        CType(Me.GridPlantillaDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLblDetalle.suspendlayout()
        Me.pnlRevision.suspendlayout()
        CType(Me.GridPlantillaRevision, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLblRevision.suspendlayout()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(465, 28)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 28)
        Me.MenuBar.Size = New System.Drawing.Size(808, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Splitter2)
        Me.MainPanel.Controls.Add(Me.pnlRevision)
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.pnlBottom)
        Me.MainPanel.Size = New System.Drawing.Size(776, 502)
        Me.MainPanel.Controls.SetChildIndex(Me.pnlBottom, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Splitter1, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.pnlRevision, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Splitter2, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdEmpresa", "RHEmpresa", "IdEmpresa", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescEmpresa", "DescEmpresa")}))})
        Me.Grid.DataSource = Nothing
        JanusLayoutReference1.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "RHPlantillaCabecera"
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.Size = New System.Drawing.Size(776, 76)
        Me.Grid.ViewName = "vMntoRHPlantillaCabecera"
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.GridPlantillaDetalle)
        Me.pnlBottom.Controls.Add(Me.pnlLblDetalle)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 294)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(776, 208)
        Me.pnlBottom.TabIndex = 4
        '
        'GridPlantillaDetalle
        '
        Me.GridPlantillaDetalle.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdAccion", "RHRiesgoAccionCorrectora", "IdAccion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescAccion", "DescAccion")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdRiesgo", "RHRiesgo", "IdRiesgo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescRiesgo", "DescRiesgo")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdProbabilidad", "RHRiesgoProbabilidad", "IdProbabilidad", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Nivel", "NivelProbabilidad")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdConsecuencia", "RHRiesgoConsecuencia", "IdConsecuencia", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Nivel", "NivelConsecuencia")}))})
        Me.GridPlantillaDetalle.AlternatingColors = True
        JanusLayoutReference2.Instance = CType(resources.GetObject("GridPlantillaDetalle_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout2.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference2})
        GridEXLayout2.LayoutString = resources.GetString("GridPlantillaDetalle_DesignTimeLayout.LayoutString")
        Me.GridPlantillaDetalle.DesignTimeLayout = GridEXLayout2
        Me.GridPlantillaDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPlantillaDetalle.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPlantillaDetalle.EntityName = "RHPlantillaDetalle"
        Me.GridPlantillaDetalle.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridPlantillaDetalle.Location = New System.Drawing.Point(0, 24)
        Me.GridPlantillaDetalle.Name = "GridPlantillaDetalle"
        Me.GridPlantillaDetalle.PrimaryDataFields = Nothing
        Me.GridPlantillaDetalle.RelationMode = Cyrinex.Expertis.Engine.RelationMode.NoIdentityInChild
        Me.GridPlantillaDetalle.RequeryManually = True
        Me.GridPlantillaDetalle.SecondaryDataFields = Nothing
        Me.GridPlantillaDetalle.Size = New System.Drawing.Size(776, 184)
        Me.GridPlantillaDetalle.TabIndex = 3
        Me.GridPlantillaDetalle.ViewName = "vMntoRHPlantillaDetalle"
        '
        'pnlLblDetalle
        '
        Me.pnlLblDetalle.Controls.Add(Me.lblDetalle)
        Me.pnlLblDetalle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblDetalle.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblDetalle.Name = "pnlLblDetalle"
        Me.pnlLblDetalle.Size = New System.Drawing.Size(776, 24)
        Me.pnlLblDetalle.TabIndex = 0
        '
        'lblDetalle
        '
        Me.lblDetalle.Location = New System.Drawing.Point(5, 5)
        Me.lblDetalle.Name = "lblDetalle"
        Me.lblDetalle.Size = New System.Drawing.Size(121, 13)
        Me.lblDetalle.TabIndex = 0
        Me.lblDetalle.Text = "Detalle Revisión Nº "
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 289)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(776, 5)
        Me.Splitter1.TabIndex = 5
        Me.Splitter1.TabStop = False
        '
        'pnlRevision
        '
        Me.pnlRevision.Controls.Add(Me.GridPlantillaRevision)
        Me.pnlRevision.Controls.Add(Me.pnlLblRevision)
        Me.pnlRevision.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlRevision.Location = New System.Drawing.Point(0, 81)
        Me.pnlRevision.Name = "pnlRevision"
        Me.pnlRevision.Size = New System.Drawing.Size(776, 208)
        Me.pnlRevision.TabIndex = 6
        '
        'GridPlantillaRevision
        '
        Me.GridPlantillaRevision.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdOperarioAutor", "RHOperario", "IDoperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperario", "DescOperario")}))})
        Me.GridPlantillaRevision.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout3.LayoutString = resources.GetString("GridPlantillaRevision_DesignTimeLayout.LayoutString")
        Me.GridPlantillaRevision.DesignTimeLayout = GridEXLayout3
        Me.GridPlantillaRevision.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPlantillaRevision.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPlantillaRevision.EntityName = "RHPlantillaRevision"
        Me.GridPlantillaRevision.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridPlantillaRevision.Location = New System.Drawing.Point(0, 24)
        Me.GridPlantillaRevision.Name = "GridPlantillaRevision"
        Me.GridPlantillaRevision.PrimaryDataFields = Nothing
        Me.GridPlantillaRevision.RelationMode = Cyrinex.Expertis.Engine.RelationMode.NoIdentityInChild
        Me.GridPlantillaRevision.RequeryManually = True
        Me.GridPlantillaRevision.SecondaryDataFields = Nothing
        Me.GridPlantillaRevision.Size = New System.Drawing.Size(776, 184)
        Me.GridPlantillaRevision.TabIndex = 4
        Me.GridPlantillaRevision.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridPlantillaRevision.ViewName = "vMntoRHPlantillaRevision"
        '
        'pnlLblRevision
        '
        Me.pnlLblRevision.Controls.Add(Me.lblRevision)
        Me.pnlLblRevision.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblRevision.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblRevision.Name = "pnlLblRevision"
        Me.pnlLblRevision.Size = New System.Drawing.Size(776, 24)
        Me.pnlLblRevision.TabIndex = 0
        '
        'lblRevision
        '
        Me.lblRevision.Location = New System.Drawing.Point(5, 5)
        Me.lblRevision.Name = "lblRevision"
        Me.lblRevision.Size = New System.Drawing.Size(68, 13)
        Me.lblRevision.TabIndex = 0
        Me.lblRevision.Text = "Revisiones"
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter2.Location = New System.Drawing.Point(0, 76)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(776, 5)
        Me.Splitter2.TabIndex = 7
        Me.Splitter2.TabStop = False
        '
        'MntoPlantillasRiesgo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(808, 590)
        Me.EntityName = "RHPlantillaCabecera"
        Me.Name = "MntoPlantillasRiesgo"
        Me.NavigationFields = "IdPlantilla"
        Me.Text = "MntoPlantillasRiesgo"
        Me.ViewName = "vMntoRHPlantillaCabecera"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.GridPlantillaDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLblDetalle.ResumeLayout(False)
        Me.pnlLblDetalle.PerformLayout()
        Me.pnlRevision.ResumeLayout(False)
        CType(Me.GridPlantillaRevision, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLblRevision.ResumeLayout(False)
        Me.pnlLblRevision.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
