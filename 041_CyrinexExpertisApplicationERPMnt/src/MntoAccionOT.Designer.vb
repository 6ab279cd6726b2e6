Partial Class MntoAccionOT
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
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
        Dim AdvSearchColumn1() As Cyrinex.Expertis.Engine.UI.AdvSearchColumn = New Cyrinex.Expertis.Engine.UI.AdvSearchColumn(0) {}
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoAccionOT))
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(465, 28)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 28)
        Me.MenuBar.Size = New System.Drawing.Size(616, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(368, 269)
        '
        'Grid
        '
        AdvSearchColumn1(0) = New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDClaseActivo", "MntoClaseActivo", "IDClaseActivo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDClaseActivo", "IDClaseActivo")}))
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(AdvSearchColumn1)
        Me.Grid.ColumnAutoResize = False
        Me.Grid.DataSource = Nothing
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "MntoAccionOT"
        Me.Grid.Size = New System.Drawing.Size(368, 269)
        Me.Grid.ViewName = "vFrmMntoAccionOT"
        '
        'MntoAccionOT
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(616, 357)
        Me.EntityName = "MntoAccionOT"
        Me.Name = "MntoAccionOT"
        Me.NavigationFields = "IDAccionOT"
        Me.ViewName = "vFrmMntoAccionOT"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
