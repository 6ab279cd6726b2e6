<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIDevolucionesPrecintas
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
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIDevolucionesPrecintas))
        Me.lblSerie = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtSerie = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CldFechaH = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.CldFechaD = New Cyrinex.Expertis.Engine.UI.CalendarBox()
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
        Me.FilterPanel.Controls.Add(Me.Label9)
        Me.FilterPanel.Controls.Add(Me.Label8)
        Me.FilterPanel.Controls.Add(Me.CldFechaH)
        Me.FilterPanel.Controls.Add(Me.CldFechaD)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.txtLote)
        Me.FilterPanel.Controls.Add(Me.lblSerie)
        Me.FilterPanel.Controls.Add(Me.txtSerie)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 245)
        Me.FilterPanel.Size = New System.Drawing.Size(694, 60)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(694, 245)
        '
        'Grid
        '
        Me.Grid.ColumnAutoResize = True
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.KeyField = "IDDevolucionPrecinta"
        Me.Grid.Size = New System.Drawing.Size(694, 245)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vBdgCIDevolucionesPrecintas"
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
        Me.MainPanel.Size = New System.Drawing.Size(694, 305)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(694, 305)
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
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(492, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 94
        Me.Label9.Text = "Fecha Hasta"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(281, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 93
        Me.Label8.Text = "Fecha Desde"
        '
        'CldFechaH
        '
        Me.CldFechaH.DisabledBackColor = System.Drawing.Color.White
        Me.CldFechaH.Location = New System.Drawing.Point(577, 22)
        Me.CldFechaH.Name = "CldFechaH"
        Me.CldFechaH.Size = New System.Drawing.Size(106, 21)
        Me.CldFechaH.TabIndex = 4
        '
        'CldFechaD
        '
        Me.CldFechaD.DisabledBackColor = System.Drawing.Color.White
        Me.CldFechaD.Location = New System.Drawing.Point(366, 22)
        Me.CldFechaD.Name = "CldFechaD"
        Me.CldFechaD.Size = New System.Drawing.Size(106, 21)
        Me.CldFechaD.TabIndex = 3
        '
        'BdgCIDevolucionesPrecintas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(702, 393)
        Me.KeyField = "IDDevolucionPrecinta"
        Me.Name = "BdgCIDevolucionesPrecintas"
        Me.Text = "Consulta de Devoluciones de Precintas"
        Me.UseCheck = True
        Me.ViewName = "vBdgCIDevolucionesPrecintas"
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
    Friend WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CldFechaH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents CldFechaD As Cyrinex.Expertis.Engine.UI.CalendarBox
End Class
