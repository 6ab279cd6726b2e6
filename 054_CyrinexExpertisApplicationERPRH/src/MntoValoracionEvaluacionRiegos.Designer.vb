Partial Class MntoValoracionEvaluacionRiegos
#Region " Código generado por el Diseñador de Windows Forms "

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout6 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridEXLayout7 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoValoracionEvaluacionRiegos))
        Dim GridEXLayout8 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.GridConsecuencia = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridEvaluacion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridProbabilidad = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.GridConsecuencia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridEvaluacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        CType(Me.GridProbabilidad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(107, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'GoFirst
        '
        Me.GoFirst.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'GoPrevious
        '
        Me.GoPrevious.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'GoNext
        '
        Me.GoNext.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Delete
        '
        Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Print
        '
        Me.Print.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Search
        '
        Me.Search.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'GoLast
        '
        Me.GoLast.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'FindText
        '
        Me.FindText.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Find
        '
        Me.Find.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'NewRow
        '
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Grid)
        Me.MainPanel.Controls.Add(Me.Splitter2)
        Me.MainPanel.Controls.Add(Me.Splitter3)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Controls.Add(Me.GridEvaluacion)
        Me.MainPanel.Size = New System.Drawing.Size(880, 549)
        '
        'GridConsecuencia
        '
        GridEXLayout5.LayoutString = resources.GetString("GridConsecuencia_DesignTimeLayout.LayoutString")
        Me.GridConsecuencia.DesignTimeLayout = GridEXLayout5
        Me.GridConsecuencia.Dock = System.Windows.Forms.DockStyle.Left
        Me.GridConsecuencia.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridConsecuencia.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.EnterInEditOnly
        Me.GridConsecuencia.EntityName = "RHRiesgoConsecuencia"
        Me.GridConsecuencia.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridConsecuencia.Location = New System.Drawing.Point(0, 0)
        Me.GridConsecuencia.Name = "GridConsecuencia"
        Me.GridConsecuencia.PrimaryDataFields = ""
        Me.GridConsecuencia.RelationMode = Cyrinex.Expertis.Engine.RelationMode.NoneRelation
        Me.GridConsecuencia.SecondaryDataFields = ""
        Me.GridConsecuencia.Size = New System.Drawing.Size(424, 200)
        Me.GridConsecuencia.TabIndex = 16
        Me.GridConsecuencia.ViewName = "vMntoRHRiesgoConsecuencia"
        '
        'GridEvaluacion
        '
        JanusLayoutReference2.Instance = CType(resources.GetObject("GridEvaluacion_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout6.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference2})
        GridEXLayout6.LayoutString = resources.GetString("GridEvaluacion_DesignTimeLayout.LayoutString")
        Me.GridEvaluacion.DesignTimeLayout = GridEXLayout6
        Me.GridEvaluacion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GridEvaluacion.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridEvaluacion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.EnterInEditOnly
        Me.GridEvaluacion.EntityName = "RHRiesgoEvaluacion"
        Me.GridEvaluacion.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEvaluacion.ImageList = Me.ImageList1
        Me.GridEvaluacion.Location = New System.Drawing.Point(0, 349)
        Me.GridEvaluacion.Name = "GridEvaluacion"
        Me.GridEvaluacion.PrimaryDataFields = Nothing
        Me.GridEvaluacion.RelationMode = Cyrinex.Expertis.Engine.RelationMode.NoneRelation
        Me.GridEvaluacion.SecondaryDataFields = Nothing
        Me.GridEvaluacion.Size = New System.Drawing.Size(880, 200)
        Me.GridEvaluacion.TabIndex = 18
        Me.GridEvaluacion.ViewName = "vMntoRHRiesgoEvaluacion"
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.GridProbabilidad)
        Me.pnlTop.Controls.Add(Me.Splitter1)
        Me.pnlTop.Controls.Add(Me.GridConsecuencia)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(880, 200)
        Me.pnlTop.TabIndex = 19
        '
        'GridProbabilidad
        '
        GridEXLayout7.LayoutString = resources.GetString("GridProbabilidad_DesignTimeLayout.LayoutString")
        Me.GridProbabilidad.DesignTimeLayout = GridEXLayout7
        Me.GridProbabilidad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridProbabilidad.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.EnterInEditOnly
        Me.GridProbabilidad.EntityName = "RHRiesgoProbabilidad"
        Me.GridProbabilidad.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridProbabilidad.Location = New System.Drawing.Point(427, 0)
        Me.GridProbabilidad.Name = "GridProbabilidad"
        Me.GridProbabilidad.PrimaryDataFields = Nothing
        Me.GridProbabilidad.RelationMode = Cyrinex.Expertis.Engine.RelationMode.NoneRelation
        Me.GridProbabilidad.SecondaryDataFields = Nothing
        Me.GridProbabilidad.Size = New System.Drawing.Size(453, 200)
        Me.GridProbabilidad.TabIndex = 15
        Me.GridProbabilidad.ViewName = "vMntoRHRiesgoProbabilidad"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(424, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 200)
        Me.Splitter1.TabIndex = 17
        Me.Splitter1.TabStop = False
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter2.Location = New System.Drawing.Point(0, 346)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(880, 3)
        Me.Splitter2.TabIndex = 20
        Me.Splitter2.TabStop = False
        '
        'Splitter3
        '
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter3.Location = New System.Drawing.Point(0, 200)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(880, 3)
        Me.Splitter3.TabIndex = 21
        Me.Splitter3.TabStop = False
        '
        'Grid
        '
        GridEXLayout8.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout8
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.EnterInEditOnly
        Me.Grid.EntityName = Nothing
        Me.Grid.Location = New System.Drawing.Point(0, 203)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.Size = New System.Drawing.Size(880, 143)
        Me.Grid.TabIndex = 22
        Me.Grid.ViewName = Nothing
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "colors.ico")
        '
        'MntoValoracionEvaluacionRiegos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(888, 622)
        Me.Name = "MntoValoracionEvaluacionRiegos"
        Me.NavigationFields = ""
        Me.Text = "MntoValoracionEvaluacionRiegos"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.GridConsecuencia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridEvaluacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        CType(Me.GridProbabilidad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents GridConsecuencia As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents GridEvaluacion As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GoLast2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents FindText2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Find2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GridProbabilidad As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
#End Region

End Class
