Imports Cyrinex.Expertis.Application.ERP.RH
Imports Cyrinex.Lornezo.Engine.UI

Namespace Global.Cyrinex.Lornezo.Application.ERP.RH
Partial Class MntoBajas
    Inherits GridMnto

#Region " Windows Form Designer generated code "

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
    Friend WithEvents GridCausasBaja As Cyrinex.Lornezo.Engine.UI.Grid
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter


    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoBajas))
        Me.GridCausasBaja = New Cyrinex.Lornezo.Engine.UI.Grid()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridCausasBaja, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.MainPanel.Controls.Add(Me.GridCausasBaja)
        Me.MainPanel.Size = New System.Drawing.Size(512, 253)
        Me.MainPanel.Controls.SetChildIndex(Me.GridCausasBaja, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Splitter1, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.DataSource = Nothing
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "RHTipoBaja"
        Me.Grid.Size = New System.Drawing.Size(147, 253)
        Me.Grid.ViewName = "vMntoRHTipoBaja"
        '
        'GridCausasBaja
        '
        Me.GridCausasBaja.AdvSearchColumns = New Cyrinex.Lornezo.Engine.UI.AdvSearchColumns(New Cyrinex.Lornezo.Engine.UI.AdvSearchColumn() { _
            New Cyrinex.Lornezo.Engine.UI.AdvSearchColumn("IdSituacion", "RHSituacion", "IdSituacion", New Cyrinex.Lornezo.Engine.UI.ASSelectedColumns(New Cyrinex.Lornezo.Engine.UI.ASSelectedColumn() {New Cyrinex.Lornezo.Engine.UI.ASSelectedColumn("DescSituacion", "DescSituacion")})), _
            New Cyrinex.Lornezo.Engine.UI.AdvSearchColumn("IdsituacionDetalle", "RHSituacionDetalle", "IdsituacionDetalle", New Cyrinex.Lornezo.Engine.UI.ASSelectedColumns(New Cyrinex.Lornezo.Engine.UI.ASSelectedColumn() {New Cyrinex.Lornezo.Engine.UI.ASSelectedColumn("DescSituacionDetalle", "DescSituacionDetalle")}))})
        GridEXLayout2.LayoutString = resources.GetString("GridCausasBaja_DesignTimeLayout.LayoutString")
        Me.GridCausasBaja.DesignTimeLayout = GridEXLayout2
        Me.GridCausasBaja.Dock = System.Windows.Forms.DockStyle.Right
        Me.GridCausasBaja.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridCausasBaja.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCausasBaja.EntityName = "RHCausaBaja"
        Me.GridCausasBaja.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridCausasBaja.Location = New System.Drawing.Point(152, 0)
        Me.GridCausasBaja.Name = "GridCausasBaja"
        Me.GridCausasBaja.PrimaryDataFields = Nothing
        Me.GridCausasBaja.RelationMode = Cyrinex.Lornezo.Engine.RelationMode.OneToMany
        Me.GridCausasBaja.RequeryManually = True
        Me.GridCausasBaja.SecondaryDataFields = Nothing
        Me.GridCausasBaja.Size = New System.Drawing.Size(360, 253)
        Me.GridCausasBaja.TabIndex = 1
        Me.GridCausasBaja.ViewName = "vMntoRHCausaBaja"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(147, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(5, 253)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'MntoBajas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 341)
        Me.EntityName = "RHTipoBaja"
        Me.Name = "MntoBajas"
        Me.NavigationFields = "IdTipoBaja"
        Me.Text = "MntoBajas"
        Me.ViewName = "vMntoRHTipoBaja"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridCausasBaja, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
