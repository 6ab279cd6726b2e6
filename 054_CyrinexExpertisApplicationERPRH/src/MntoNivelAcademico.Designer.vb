Partial Class MntoNivelAcademico
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

#Region " Código generado por el Diseñador de Windows Forms "

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents GridEstudios As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim layout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim layout_1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.GridEstudios = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridEstudios, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Grid
        '
        Me.Grid.DataSource = Nothing
        layout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDNivelAcade" & _
            "mico""><Caption>Código</Caption><DataMember>IDNivelAcademico</DataMember><Key>IDNi" & _
            "velAcademico</Key><Position>0</Position><Width>65</Width></Column0><Column1 ID=""" & _
            "DescNivelAcademico""><Caption>Nivel académico</Caption><DataMember>DescNivelAcad" & _
            "emico</DataMember><Key>DescNivelAcademico</Key><Position>1</Position><Width>190<" & _
            "/Width></Column1></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutDa" & _
            "ta>"
        Me.Grid.DesignTimeLayout = layout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "RHNivelAcademico"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(275, 314)
        Me.Grid.ViewName = "vRHMntoNivelAcademico"
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(680, 24)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.GridEstudios)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(648, 314)
        Me.MainPanel.Controls.SetChildIndex(Me.GridEstudios, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Splitter1, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        '
        'GridEstudios
        '
        layout_1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDEstudio" & _
            """><Caption>Código</Caption><DataMember>IDEstudio</DataMember><Key>IDEstudio</Key" & _
            "><Position>0</Position><Width>78</Width></Column0><Column1 ID=""IDNivelAcademico" & _
            """><Caption>IDNivelAcademico</Caption><DataMember>IDNivelAcademico</DataMember><K" & _
            "ey>IDNivelAcademico</Key><Position>1</Position><Visible>False</Visible></Column1" & _
            "><Column2 ID=""DescEstudio""><Caption>Estudio</Caption><DataMember>DescEstudio</D" & _
            "ataMember><Key>DescEstudio</Key><Position>2</Position><Width>248</Width></Column" & _
            "2></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridEstudios.DesignTimeLayout = layout_1
        Me.GridEstudios.Dock = System.Windows.Forms.DockStyle.Right
        Me.GridEstudios.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridEstudios.EntityName = "RHNivelEstudio"
        Me.GridEstudios.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEstudios.Location = New System.Drawing.Point(280, 0)
        Me.GridEstudios.Name = "GridEstudios"
        Me.GridEstudios.PrimaryDataFields = Nothing
        Me.GridEstudios.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Master
        Me.GridEstudios.RequeryManually = True
        Me.GridEstudios.SecondaryDataFields = Nothing
        Me.GridEstudios.Size = New System.Drawing.Size(368, 314)
        Me.GridEstudios.TabIndex = 1
        Me.GridEstudios.ViewName = "vRHMntoNivelEstudios"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(275, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(5, 314)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'MntoNivelAcademico
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(680, 398)
        Me.EntityName = "RHNivelAcademico"
        Me.Name = "MntoNivelAcademico"
        Me.NavigationFields = "IdNivelAcademico"
        Me.Text = "MntoNivelAcademico"
        Me.ViewName = "vRHMntoNivelAcademico"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridEstudios, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
