Partial Class MntoEmpresaSeccion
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
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents GridSeccion As Cyrinex.Expertis.Engine.UI.Grid

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoEmpresaSeccion))
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.GridSeccion = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridSeccion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(465, 28)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 28)
        Me.MenuBar.Size = New System.Drawing.Size(816, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.GridSeccion)
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Size = New System.Drawing.Size(568, 430)
        Me.MainPanel.Controls.SetChildIndex(Me.Grid, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Splitter1, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.GridSeccion, 0)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCalendario", "CalendarioReferencia", "IDCalendario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCalendario", "DescCalendario")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("EmpresaPadre", "RHEmpresa", "IDEmpresa")})
        Me.Grid.ColumnAutoResize = False
        Me.Grid.DataSource = Nothing
        GridEXLayout4.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout4
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Top
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "RHEmpresa"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 2
        Me.Grid.PrimaryDataFields = "IDEmpresa"
        Me.Grid.SecondaryDataFields = "IDEmpresa"
        Me.Grid.Size = New System.Drawing.Size(568, 257)
        Me.Grid.ViewName = "vMntoRHEmpresa"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 257)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(568, 5)
        Me.Splitter1.TabIndex = 3
        Me.Splitter1.TabStop = False
        '
        'GridSeccion
        '
        GridEXLayout1.LayoutString = resources.GetString("GridSeccion_DesignTimeLayout.LayoutString")
        Me.GridSeccion.DesignTimeLayout = GridEXLayout1
        Me.GridSeccion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSeccion.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridSeccion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextControl
        Me.GridSeccion.EntityName = "RHSeccion"
        Me.GridSeccion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridSeccion.Location = New System.Drawing.Point(0, 262)
        Me.GridSeccion.Name = "GridSeccion"
        Me.GridSeccion.PrimaryDataFields = ""
        Me.GridSeccion.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Dynamic
        Me.GridSeccion.RequeryManually = True
        Me.GridSeccion.SecondaryDataFields = ""
        Me.GridSeccion.Size = New System.Drawing.Size(568, 168)
        Me.GridSeccion.TabIndex = 4
        Me.GridSeccion.ViewName = "vMntoRHSeccion"
        '
        'MntoEmpresaSeccion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(816, 518)
        Me.EntityName = "RHEmpresa"
        Me.Name = "MntoEmpresaSeccion"
        Me.NavigationFields = "IdEmpresa"
        Me.Text = "MntoEmpresaSeccion"
        Me.ViewName = "vMntoRHEmpresa"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridSeccion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub 
End Class
