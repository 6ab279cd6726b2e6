<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoArticuloCaracteristicas
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoArticuloCaracteristicas))
        Me.FrmCaract = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CmbCaracteristica = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblCaracteristica = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmCaract.SuspendLayout()
        CType(Me.CmbCaracteristica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(465, 28)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 28)
        Me.MenuBar.Size = New System.Drawing.Size(781, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.FrmCaract)
        Me.MainPanel.Size = New System.Drawing.Size(749, 399)
        Me.MainPanel.Controls.SetChildIndex(Me.FrmCaract, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout2
        Me.Grid.EntityName = "CaracteristicaArticulo1"
        Me.Grid.Location = New System.Drawing.Point(0, 48)
        Me.Grid.Size = New System.Drawing.Size(749, 351)
        Me.Grid.TabIndex = 2
        Me.Grid.ViewName = "tbCaracteristicaArticulo1"
        '
        'FrmCaract
        '
        Me.FrmCaract.Controls.Add(Me.CmbCaracteristica)
        Me.FrmCaract.Controls.Add(Me.LblCaracteristica)
        Me.FrmCaract.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCaract.Location = New System.Drawing.Point(0, 0)
        Me.FrmCaract.Name = "FrmCaract"
        Me.FrmCaract.Size = New System.Drawing.Size(749, 48)
        Me.FrmCaract.TabIndex = 0
        Me.FrmCaract.TabStop = False
        Me.FrmCaract.Text = "Tabla de Característica Actual"
        '
        'CmbCaracteristica
        '
        Me.CmbCaracteristica.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout1.LayoutString = resources.GetString("CmbCaracteristica_DesignTimeLayout.LayoutString")
        Me.CmbCaracteristica.DesignTimeLayout = GridEXLayout1
        Me.CmbCaracteristica.DisabledBackColor = System.Drawing.Color.White
        Me.CmbCaracteristica.DisplayMember = "DescCaracteristica"
        Me.CmbCaracteristica.Location = New System.Drawing.Point(119, 21)
        Me.CmbCaracteristica.Name = "CmbCaracteristica"
        Me.CmbCaracteristica.SelectedIndex = -1
        Me.CmbCaracteristica.SelectedItem = Nothing
        Me.CmbCaracteristica.Size = New System.Drawing.Size(208, 21)
        Me.CmbCaracteristica.TabIndex = 1
        Me.CmbCaracteristica.ValueMember = "IDCaracteristica"
        '
        'LblCaracteristica
        '
        Me.LblCaracteristica.Location = New System.Drawing.Point(8, 25)
        Me.LblCaracteristica.Name = "LblCaracteristica"
        Me.LblCaracteristica.Size = New System.Drawing.Size(86, 13)
        Me.LblCaracteristica.TabIndex = 0
        Me.LblCaracteristica.Text = "Característica"
        '
        'MntoArticuloCaracteristicas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(781, 487)
        Me.EntityName = "CaracteristicaArticulo1"
        Me.Name = "MntoArticuloCaracteristicas"
        Me.NavigationFields = "IDCaracteristica1"
        Me.Text = "MntoArticuloCaracteristicas"
        Me.ViewName = "tbCaracteristicaArticulo1"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmCaract.ResumeLayout(False)
        Me.FrmCaract.PerformLayout()
        CType(Me.CmbCaracteristica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmCaract As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents CmbCaracteristica As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblCaracteristica As Cyrinex.Expertis.Engine.UI.Label
End Class
