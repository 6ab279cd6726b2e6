Partial Class MntoPuntoAveria
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

#Region " Código generado por el Diseñador de Windows Forms "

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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPuntoAveria))
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim AdvSearchColumn1 As Cyrinex.Expertis.Engine.UI.AdvSearchColumn = New Cyrinex.Expertis.Engine.UI.AdvSearchColumn
        Dim ASSelectedColumnArray1 As Cyrinex.Expertis.Engine.UI.ASSelectedColumn() = New Cyrinex.Expertis.Engine.UI.ASSelectedColumn(0) {}
        Dim ASSelectedColumn1 As Cyrinex.Expertis.Engine.UI.ASSelectedColumn = New Cyrinex.Expertis.Engine.UI.ASSelectedColumn
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.FullRow = True
        Me.Toolbar.Size = New System.Drawing.Size(465, 28)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 28)
        Me.MenuBar.Size = New System.Drawing.Size(720, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(472, 269)
        '
        'Grid
        '
        ASSelectedColumn1.GridColumn = "DescClaseActivo"
        ASSelectedColumn1.SelectedColumn = "DescClaseActivo"
        ASSelectedColumnArray1(0) = ASSelectedColumn1
        AdvSearchColumn1.Key = "IDClaseActivo"
        AdvSearchColumn1.SelectedColumns = New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(ASSelectedColumnArray1)
        AdvSearchColumn1.Key = "IDClaseActivo"
        AdvSearchColumn1.SelectedField = "IDClaseActivo"
        AdvSearchColumn1.EntityName = "MntoClaseActivo"
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {AdvSearchColumn1})
        Me.Grid.ColumnAutoResize = False
        Me.Grid.DataSource = Nothing
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "MntoPuntoAveria"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Size = New System.Drawing.Size(472, 269)
        Me.Grid.ViewName = "vFrmMntoPuntoAveria"
        '
        'MntoPuntoAveria
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(720, 357)
        Me.EntityName = "MntoPuntoAveria"
        Me.Name = "MntoPuntoAveria"
        Me.NavigationFields = "IDPuntoAveria"
        Me.ViewName = "vFrmMntoPuntoAveria"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
