Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Partial Public Class MntoSustitucion
    Inherits GridMnto

    'Descartar invalidaciones de formulario a dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Grid
        '
        Me.Grid.DataSource = Nothing
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdSustitucio" & _
            "n""><Caption>Código</Caption><DataMember>IdSustitucion</DataMember><Key>IdSustitu" & _
            "cion</Key><Position>0</Position><Width>76</Width></Column0><Column1 ID=""DescSus" & _
            "titucion""><Caption>Descripción</Caption><DataMember>DescSustitucion</DataMember>" & _
            "<Key>DescSustitucion</Key><Position>1</Position><Width>333</Width></Column1><Col" & _
            "umn2 ID=""IT""><Caption>I.T.</Caption><ColumnType>CheckBox</ColumnType><DataMembe" & _
            "r>IT</DataMember><EditType>CheckBox</EditType><HeaderAlignment>Center</HeaderAlig" & _
            "nment><Key>IT</Key><Position>2</Position><Width>83</Width></Column2></Columns><G" & _
            "roupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "RHSustitucion"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(512, 257)
        Me.Grid.ViewName = "vMntoRHSustitucion"
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(512, 257)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(544, 24)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        '
        'MntoSustitucion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 341)
        Me.EntityName = "RHSustitucion"
        Me.Name = "MntoSustitucion"
        Me.NavigationFields = "IdSustitucion"
        Me.Text = "MntoSustitucion"
        Me.ViewName = "vMntoRHSustitucion"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
