Imports Cyrinex.Expertis.Application.ERP.Bodega
Namespace Global.Cyrinex.Lornezo.Application.ERP.Bodega
Partial Class BdgProveedor
    Inherits Cyrinex.Lornezo.Engine.UI.GridMnto

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents GridProveedorVariedades As Cyrinex.Lornezo.Engine.UI.Grid
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents fraVariedad As Cyrinex.Lornezo.Engine.UI.Frame

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridProveedorVariedades_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgProveedor))
        Me.GridProveedorVariedades = New Cyrinex.Lornezo.Engine.UI.Grid()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.fraVariedad = New Cyrinex.Lornezo.Engine.UI.Frame()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridProveedorVariedades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraVariedad.SuspendLayout()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(465, 28)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 28)
        Me.MenuBar.Size = New System.Drawing.Size(701, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.fraVariedad)
        Me.MainPanel.Size = New System.Drawing.Size(669, 456)
        Me.MainPanel.Controls.SetChildIndex(Me.fraVariedad, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Splitter1, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Lornezo.Engine.UI.AdvSearchColumns(New Cyrinex.Lornezo.Engine.UI.AdvSearchColumn() {New Cyrinex.Lornezo.Engine.UI.AdvSearchColumn("IDTarifaT", "BdgTarifa", "IDTarifa", ""), New Cyrinex.Lornezo.Engine.UI.AdvSearchColumn("IDTarifaB", "BdgTarifa", "IDTarifa"), New Cyrinex.Lornezo.Engine.UI.AdvSearchColumn("IDGrupo", "BdgGrupo", "IDGrupo"), New Cyrinex.Lornezo.Engine.UI.AdvSearchColumn("IDProveedor", "Proveedor", "IDProveedor", New Cyrinex.Lornezo.Engine.UI.ASSelectedColumns(New Cyrinex.Lornezo.Engine.UI.ASSelectedColumn() {New Cyrinex.Lornezo.Engine.UI.ASSelectedColumn("DescProveedor", "DescProveedor")}))})
        Me.Grid.DataSource = Nothing
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "BdgProveedor"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(669, 298)
        Me.Grid.ViewName = "frmBdgProveedor"
        '
        'GridProveedorVariedades
        '
        Me.GridProveedorVariedades.AdvSearchColumns = New Cyrinex.Lornezo.Engine.UI.AdvSearchColumns(New Cyrinex.Lornezo.Engine.UI.AdvSearchColumn() {New Cyrinex.Lornezo.Engine.UI.AdvSearchColumn("IDTarifaT", "BdgTarifa", "IDTarifa"), New Cyrinex.Lornezo.Engine.UI.AdvSearchColumn("IDTarifaB", "BdgTarifa", "IDTarifa"), New Cyrinex.Lornezo.Engine.UI.AdvSearchColumn("IDVariedad", "BdgVariedad", "IDVariedad", New Cyrinex.Lornezo.Engine.UI.ASSelectedColumns(New Cyrinex.Lornezo.Engine.UI.ASSelectedColumn() {New Cyrinex.Lornezo.Engine.UI.ASSelectedColumn("DescVariedad", "DescVariedad")}))})
        GridProveedorVariedades_DesignTimeLayout.LayoutString = resources.GetString("GridProveedorVariedades_DesignTimeLayout.LayoutString")
        Me.GridProveedorVariedades.DesignTimeLayout = GridProveedorVariedades_DesignTimeLayout
        Me.GridProveedorVariedades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridProveedorVariedades.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridProveedorVariedades.EntityName = "BdgProveedorVariedad"
        Me.GridProveedorVariedades.Location = New System.Drawing.Point(3, 17)
        Me.GridProveedorVariedades.Name = "GridProveedorVariedades"
        Me.GridProveedorVariedades.PrimaryDataFields = Nothing
        Me.GridProveedorVariedades.RelationMode = Cyrinex.Lornezo.Engine.RelationMode.None
        Me.GridProveedorVariedades.SecondaryDataFields = Nothing
        Me.GridProveedorVariedades.Size = New System.Drawing.Size(663, 132)
        Me.GridProveedorVariedades.TabIndex = 0
        Me.GridProveedorVariedades.ViewName = "vBdgProveedorVariedad"
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.RoyalBlue
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 298)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(669, 6)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'fraVariedad
        '
        Me.fraVariedad.Controls.Add(Me.GridProveedorVariedades)
        Me.fraVariedad.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.fraVariedad.Location = New System.Drawing.Point(0, 304)
        Me.fraVariedad.Name = "fraVariedad"
        Me.fraVariedad.Size = New System.Drawing.Size(669, 152)
        Me.fraVariedad.TabIndex = 1
        Me.fraVariedad.TabStop = False
        Me.fraVariedad.Text = "Variedades"
        '
        'BdgProveedor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(701, 544)
        Me.EntityName = "BdgProveedor"
        Me.Name = "BdgProveedor"
        Me.NavigationFields = "IDProveedor"
        Me.ViewName = "frmBdgProveedor"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridProveedorVariedades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraVariedad.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
