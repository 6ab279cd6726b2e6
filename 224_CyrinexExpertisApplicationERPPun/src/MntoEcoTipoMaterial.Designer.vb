<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoEcoTipoMaterial
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdTipoSubMaterial_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoEcoTipoMaterial))
        Me.GrdTipoSubMaterial = New Cyrinex.Expertis.Engine.UI.Grid
        Me.SplMain = New System.Windows.Forms.Splitter
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdTipoSubMaterial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(465, 28)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 28)
        Me.MenuBar.Size = New System.Drawing.Size(687, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.SplMain)
        Me.MainPanel.Controls.Add(Me.GrdTipoSubMaterial)
        Me.MainPanel.Size = New System.Drawing.Size(439, 427)
        Me.MainPanel.Controls.SetChildIndex(Me.GrdTipoSubMaterial, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.SplMain, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "EcoTipoMaterial"
        Me.Grid.Size = New System.Drawing.Size(158, 427)
        '
        'GrdTipoSubMaterial
        '
        Me.GrdTipoSubMaterial.ColumnAutoResize = True
        GrdTipoSubMaterial_DesignTimeLayout.LayoutString = resources.GetString("GrdTipoSubMaterial_DesignTimeLayout.LayoutString")
        Me.GrdTipoSubMaterial.DesignTimeLayout = GrdTipoSubMaterial_DesignTimeLayout
        Me.GrdTipoSubMaterial.Dock = System.Windows.Forms.DockStyle.Right
        Me.GrdTipoSubMaterial.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdTipoSubMaterial.EntityName = "EcoTipoSubMaterial"
        Me.GrdTipoSubMaterial.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdTipoSubMaterial.Location = New System.Drawing.Point(161, 0)
        Me.GrdTipoSubMaterial.Name = "GrdTipoSubMaterial"
        Me.GrdTipoSubMaterial.PrimaryDataFields = ""
        Me.GrdTipoSubMaterial.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Detail
        Me.GrdTipoSubMaterial.SecondaryDataFields = ""
        Me.GrdTipoSubMaterial.Size = New System.Drawing.Size(278, 427)
        Me.GrdTipoSubMaterial.TabIndex = 1
        Me.GrdTipoSubMaterial.ViewName = Nothing
        '
        'SplMain
        '
        Me.SplMain.Dock = System.Windows.Forms.DockStyle.Right
        Me.SplMain.Location = New System.Drawing.Point(158, 0)
        Me.SplMain.Name = "SplMain"
        Me.SplMain.Size = New System.Drawing.Size(3, 427)
        Me.SplMain.TabIndex = 2
        Me.SplMain.TabStop = False
        '
        'MntoEcoTipoMaterial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(687, 515)
        Me.EntityName = "EcoTipoMaterial"
        Me.Name = "MntoEcoTipoMaterial"
        Me.Text = "MntoEcoTipoMaterial"
        Me.NavigationFields = "IDTipoMaterial"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdTipoSubMaterial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplMain As System.Windows.Forms.Splitter
    Friend WithEvents GrdTipoSubMaterial As Cyrinex.Expertis.Engine.UI.Grid
End Class
