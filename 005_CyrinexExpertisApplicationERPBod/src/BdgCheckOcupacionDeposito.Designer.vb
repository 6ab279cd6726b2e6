<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCheckOcupacionDeposito
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbOcuVino_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbVinoStock_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCheckOcupacionDeposito))
        Me.lblfwiDeposito = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIDDeposito = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cmbOcuVino = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cmbVinoStock = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cmbOcuVino, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVinoStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.cmbVinoStock)
        Me.FilterPanel.Controls.Add(Me.cmbOcuVino)
        Me.FilterPanel.Controls.Add(Me.lblfwiDeposito)
        Me.FilterPanel.Controls.Add(Me.fwiIDDeposito)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 239)
        Me.FilterPanel.Size = New System.Drawing.Size(677, 63)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(677, 239)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(677, 239)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vBdgCheckOcupacionDeposito"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(677, 302)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(677, 302)
        '
        'lblfwiDeposito
        '
        Me.lblfwiDeposito.Location = New System.Drawing.Point(2, 26)
        Me.lblfwiDeposito.Name = "lblfwiDeposito"
        Me.lblfwiDeposito.Size = New System.Drawing.Size(57, 13)
        Me.lblfwiDeposito.TabIndex = 16
        Me.lblfwiDeposito.Text = "Depósito"
        '
        'fwiIDDeposito
        '
        Me.fwiIDDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDDeposito.EntityName = "BdgDeposito"
        Me.fwiIDDeposito.Location = New System.Drawing.Point(66, 21)
        Me.fwiIDDeposito.Name = "fwiIDDeposito"
        Me.fwiIDDeposito.SecondaryDataFields = "IDDeposito"
        Me.fwiIDDeposito.Size = New System.Drawing.Size(67, 23)
        Me.fwiIDDeposito.TabIndex = 1
        Me.fwiIDDeposito.ViewName = "tbBdgDeposito"
        '
        'cmbOcuVino
        '
        cmbOcuVino_DesignTimeLayout.LayoutString = resources.GetString("cmbOcuVino_DesignTimeLayout.LayoutString")
        Me.cmbOcuVino.DesignTimeLayout = cmbOcuVino_DesignTimeLayout
        Me.cmbOcuVino.DisabledBackColor = System.Drawing.Color.White
        Me.cmbOcuVino.Location = New System.Drawing.Point(563, 22)
        Me.cmbOcuVino.Name = "cmbOcuVino"
        Me.cmbOcuVino.SelectedIndex = -1
        Me.cmbOcuVino.SelectedItem = Nothing
        Me.cmbOcuVino.Size = New System.Drawing.Size(63, 21)
        Me.cmbOcuVino.TabIndex = 6
        '
        'cmbVinoStock
        '
        cmbVinoStock_DesignTimeLayout.LayoutString = resources.GetString("cmbVinoStock_DesignTimeLayout.LayoutString")
        Me.cmbVinoStock.DesignTimeLayout = cmbVinoStock_DesignTimeLayout
        Me.cmbVinoStock.DisabledBackColor = System.Drawing.Color.White
        Me.cmbVinoStock.Location = New System.Drawing.Point(316, 22)
        Me.cmbVinoStock.Name = "cmbVinoStock"
        Me.cmbVinoStock.SelectedIndex = -1
        Me.cmbVinoStock.SelectedItem = Nothing
        Me.cmbVinoStock.Size = New System.Drawing.Size(63, 21)
        Me.cmbVinoStock.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(391, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Diferencias Ocupación-Vino"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(160, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Diferencias Vino-Stock"
        '
        'BdgCheckOcupacionDeposito
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(685, 390)
        Me.Name = "BdgCheckOcupacionDeposito"
        Me.Text = "Comprobar Ocupación Depósito"
        Me.UseCheck = True
        Me.ViewName = "vBdgCheckOcupacionDeposito"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cmbOcuVino, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVinoStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblfwiDeposito As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIDDeposito As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbVinoStock As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbOcuVino As Cyrinex.Expertis.Engine.UI.ComboBox
End Class
