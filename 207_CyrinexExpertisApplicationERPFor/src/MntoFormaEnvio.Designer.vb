Partial Class MntoFormaEnvio
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

#Region " Código generado por el Diseñador de Windows Forms "

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents fraDetallesTransporte As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridDetalles As Cyrinex.Expertis.Engine.UI.Grid

    'Descartar los recursos utilizados.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoFormaEnvio))
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.fraDetallesTransporte = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.GridDetalles = New Cyrinex.Expertis.Engine.UI.Grid()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraDetallesTransporte.SuspendLayout()
        CType(Me.GridDetalles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(465, 28)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 28)
        Me.MenuBar.Size = New System.Drawing.Size(544, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.fraDetallesTransporte)
        Me.MainPanel.Size = New System.Drawing.Size(296, 269)
        Me.MainPanel.Controls.SetChildIndex(Me.fraDetallesTransporte, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Splitter1, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedor", "Proveedor", "IDProveedor")})
        Me.Grid.DataSource = Nothing
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "FormaEnvio"
        Me.Grid.Size = New System.Drawing.Size(296, 140)
        Me.Grid.ViewName = "tbMaestroFormaEnvio"
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.RoyalBlue
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 140)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(296, 10)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'fraDetallesTransporte
        '
        Me.fraDetallesTransporte.Controls.Add(Me.GridDetalles)
        Me.fraDetallesTransporte.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.fraDetallesTransporte.Location = New System.Drawing.Point(0, 150)
        Me.fraDetallesTransporte.Name = "fraDetallesTransporte"
        Me.fraDetallesTransporte.Size = New System.Drawing.Size(296, 119)
        Me.fraDetallesTransporte.TabIndex = 2
        Me.fraDetallesTransporte.TabStop = False
        Me.fraDetallesTransporte.Text = "Detalles Transporte"
        '
        'GridDetalles
        '
        Me.GridDetalles.ColumnAutoResize = True
        GridEXLayout2.LayoutString = resources.GetString("GridDetalles_DesignTimeLayout.LayoutString")
        Me.GridDetalles.DesignTimeLayout = GridEXLayout2
        Me.GridDetalles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDetalles.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridDetalles.EntityName = "FormaEnvioDetalle"
        Me.GridDetalles.Location = New System.Drawing.Point(3, 17)
        Me.GridDetalles.Name = "GridDetalles"
        Me.GridDetalles.PrimaryDataFields = Nothing
        Me.GridDetalles.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridDetalles.RequeryManually = True
        Me.GridDetalles.SecondaryDataFields = Nothing
        Me.GridDetalles.Size = New System.Drawing.Size(290, 99)
        Me.GridDetalles.TabIndex = 0
        Me.GridDetalles.ViewName = "tbMaestroFormaEnvioDetalle"
        '
        'MntoFormaEnvio
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 357)
        Me.EntityName = "FormaEnvio"
        Me.Name = "MntoFormaEnvio"
        Me.NavigationFields = "IDFormaEnvio"
        Me.ViewName = "tbMaestroFormaEnvio"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraDetallesTransporte.ResumeLayout(False)
        CType(Me.GridDetalles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
