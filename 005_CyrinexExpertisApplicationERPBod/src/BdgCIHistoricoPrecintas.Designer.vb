Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIHistoricoPrecintas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIHistoricoPrecintas))
        Me.lblSerie = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSerie = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPeriodo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtEjercicio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtPeriodo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.txtPeriodo)
        Me.FilterPanel.Controls.Add(Me.txtEjercicio)
        Me.FilterPanel.Controls.Add(Me.lblPeriodo)
        Me.FilterPanel.Controls.Add(Me.lblEjercicio)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.txtLote)
        Me.FilterPanel.Controls.Add(Me.lblSerie)
        Me.FilterPanel.Controls.Add(Me.txtSerie)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 242)
        Me.FilterPanel.Size = New System.Drawing.Size(615, 60)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(615, 242)
        '
        'Grid
        '
        Me.Grid.ColumnAutoResize = True
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Size = New System.Drawing.Size(615, 242)
        Me.Grid.ViewName = "vBdgCIHistoricoPrecintas"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(615, 302)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(615, 302)
        '
        'lblSerie
        '
        Me.lblSerie.Location = New System.Drawing.Point(5, 26)
        Me.lblSerie.Name = "lblSerie"
        Me.lblSerie.Size = New System.Drawing.Size(55, 13)
        Me.lblSerie.TabIndex = 88
        Me.lblSerie.Text = "Nº Serie"
        '
        'txtSerie
        '
        Me.txtSerie.DisabledBackColor = System.Drawing.Color.White
        Me.txtSerie.Location = New System.Drawing.Point(68, 22)
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.Size = New System.Drawing.Size(74, 21)
        Me.txtSerie.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(157, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "Lote"
        '
        'txtLote
        '
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Location = New System.Drawing.Point(200, 22)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(74, 21)
        Me.txtLote.TabIndex = 2
        '
        'lblEjercicio
        '
        Me.lblEjercicio.Location = New System.Drawing.Point(293, 26)
        Me.lblEjercicio.Name = "lblEjercicio"
        Me.lblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblEjercicio.TabIndex = 104
        Me.lblEjercicio.Text = "Ejercicio"
        '
        'lblPeriodo
        '
        Me.lblPeriodo.Location = New System.Drawing.Point(455, 26)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(50, 13)
        Me.lblPeriodo.TabIndex = 106
        Me.lblPeriodo.Text = "Periodo"
        '
        'txtEjercicio
        '
        Me.txtEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.txtEjercicio.Location = New System.Drawing.Point(356, 22)
        Me.txtEjercicio.Name = "txtEjercicio"
        Me.txtEjercicio.Size = New System.Drawing.Size(74, 21)
        Me.txtEjercicio.TabIndex = 3
        '
        'txtPeriodo
        '
        Me.txtPeriodo.DisabledBackColor = System.Drawing.Color.White
        Me.txtPeriodo.Location = New System.Drawing.Point(517, 22)
        Me.txtPeriodo.Name = "txtPeriodo"
        Me.txtPeriodo.Size = New System.Drawing.Size(74, 21)
        Me.txtPeriodo.TabIndex = 4
        '
        'BdgCIHistoricoPrecintas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(623, 390)
        Me.Name = "BdgCIHistoricoPrecintas"
        Me.Text = "Consulta de Histórico de Precintas"
        Me.ViewName = "vBdgCIHistoricoPrecintas"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblSerie As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtSerie As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPeriodo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPeriodo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtEjercicio As Cyrinex.Expertis.Engine.UI.TextBox
End Class
