Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class MntoIdiomaTitulo
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GridTituloIdioma As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridTituloIdioma_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.GridTituloIdioma = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter1 = New System.Windows.Forms.Splitter
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridTituloIdioma, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Grid
        '
        CType(Me.Grid, Cyrinex.Expertis.Engine.UI.GridBase).DataSource = Nothing
        Grid_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDIdioma""><C" & _
            "aption>Idioma</Caption><DataMember>IDIdioma</DataMember><Key>IDIdioma</Key><Posi" & _
            "tion>0</Position><Width>66</Width></Column0><Column1 ID=""DescIdioma""><Caption>D" & _
            "escripción</Caption><DataMember>DescIdioma</DataMember><Key>DescIdioma</Key><Pos" & _
            "ition>1</Position><Width>157</Width></Column1></Columns><GroupCondition ID="""" /" & _
            "></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "Idioma"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(243, 257)
        Me.Grid.ViewName = "vMntoRHIdioma"
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(544, 24)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.GridTituloIdioma)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(512, 257)
        Me.MainPanel.Controls.SetChildIndex(Me.GridTituloIdioma, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Splitter1, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        '
        'GridTituloIdioma
        '
        GridTituloIdioma_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDIdiomaTi" & _
            "tulo""><Caption>Título</Caption><DataMember>IDIdiomaTitulo</DataMember><Key>IDId" & _
            "iomaTitulo</Key><Position>0</Position><Width>97</Width></Column0><Column1 ID=""I" & _
            "DIdioma""><Caption>IDIdioma</Caption><DataMember>IDIdioma</DataMember><EditType>N" & _
            "oEdit</EditType><Key>IDIdioma</Key><Position>1</Position><Visible>False</Visible" & _
            "></Column1><Column2 ID=""DescIdiomaTitulo""><Caption>Descripción Título</Caption>" & _
            "<DataMember>DescIdiomaTitulo</DataMember><Key>DescIdiomaTitulo</Key><Position>2<" & _
            "/Position><Width>244</Width></Column2></Columns><GroupCondition ID="""" /></RootT" & _
            "able></GridEXLayoutData>"
        Me.GridTituloIdioma.DesignTimeLayout = GridTituloIdioma_DesignTimeLayout
        Me.GridTituloIdioma.Dock = System.Windows.Forms.DockStyle.Right
        Me.GridTituloIdioma.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridTituloIdioma.EntityName = "RHIdiomaTitulo"
        Me.GridTituloIdioma.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridTituloIdioma.Location = New System.Drawing.Point(248, 0)
        Me.GridTituloIdioma.Name = "GridTituloIdioma"
        Me.GridTituloIdioma.PrimaryDataFields = Nothing
        Me.GridTituloIdioma.RelationMode = Cyrinex.Expertis.Engine.RelationMode.TwoObjects
        Me.GridTituloIdioma.RequeryManually = True
        Me.GridTituloIdioma.SecondaryDataFields = Nothing
        Me.GridTituloIdioma.Size = New System.Drawing.Size(264, 257)
        Me.GridTituloIdioma.TabIndex = 1
        Me.GridTituloIdioma.ViewName = "vMntoRHIdiomaTitulo"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(243, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(5, 257)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'MntoIdiomaTitulo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 341)
        Me.EntityName = "Idioma"
        Me.Name = "MntoIdiomaTitulo"
        Me.NavigationFields = "IdIdioma"
        Me.Text = "MntoIdiomaTitulo"
        Me.ViewName = "vMntoRHIdioma"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTituloIdioma, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
