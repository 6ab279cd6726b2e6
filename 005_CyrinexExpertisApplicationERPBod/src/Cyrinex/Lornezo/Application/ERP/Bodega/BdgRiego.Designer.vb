Imports Cyrinex.Expertis.Application.ERP.Bodega
Namespace Global.Cyrinex.Lornezo.Application.ERP.Bodega
Partial Class BdgRiego
  Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        '
        'Grid
        '
        Me.Grid.DataSource = Nothing
        Grid_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDRiego""><Ca" & _
        "ption>Riego</Caption><DataMember>IDRiego</DataMember><Key>IDRiego</Key><Position" & _
        ">0</Position><Width>76</Width></Column0><Column1 ID=""DescRiego""><Caption>Descri" & _
        "pción</Caption><DataMember>DescRiego</DataMember><Key>DescRiego</Key><Position>1" & _
        "</Position><Width>246</Width></Column1></Columns><GroupCondition ID="""" /></RootT" & _
        "able></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "BdgRiego"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(342, 210)
        Me.Grid.ViewName = "tbBdgRiego"
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(350, 26)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(350, 24)
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(342, 210)
        '
        'BdgRiego
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(350, 294)
        Me.EntityName = "BdgRiego"
        Me.Name = "BdgRiego"
        Me.NavigationFields = "IDRiego"
        Me.ViewName = "tbBdgRiego"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)

    End Sub

End Class
End Namespace
