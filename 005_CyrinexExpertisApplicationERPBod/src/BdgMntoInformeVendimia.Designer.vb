Option Compare Text

Partial Class BdgMntoInformeVendimia
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    'Reemplazar a Dispose en el formulario base para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents OpenSearchDlg As System.Windows.Forms.OpenFileDialog
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoInformeVendimia))
        Me.OpenSearchDlg = New System.Windows.Forms.OpenFileDialog
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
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
        Me.MenuBar.Size = New System.Drawing.Size(752, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(504, 301)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "BdgInformeVendimia"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.PrimaryDataFields = "IDInformeVendimia"
        Me.Grid.SecondaryDataFields = "IDInformeVendimia"
        Me.Grid.Size = New System.Drawing.Size(504, 301)
        Me.Grid.ViewName = "tbBdgMaestroInformeVendimia"
        '
        'OpenSearchDlg
        '
        Me.OpenSearchDlg.AddExtension = False
        Me.OpenSearchDlg.Filter = "Archivos Rpt|*.rpt"
        Me.OpenSearchDlg.InitialDirectory = "C:\"
        Me.OpenSearchDlg.Title = "Seleccione el fichero para tipo de Etiqueta"
        '
        'BdgMntoInformeVendimia
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(752, 389)
        Me.EntityName = "BdgInformeVendimia"
        Me.Name = "BdgMntoInformeVendimia"
        Me.NavigationFields = "IDInformeVendimia"
        Me.ViewName = "tbBdgMaestroInformeVendimia"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
