<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIDeclaracionAnual
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim NetronGrid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIDeclaracionAnual))
        Me.pnlTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fwiTotalContribucionAnual = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalCantidadAnualKgs = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalCantidadAnualKgs = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalCantidadAnualEnvases = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalCantidadAnualEnvases = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.pnlTotales.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 422)
        Me.FilterPanel.Size = New System.Drawing.Size(888, 64)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlTotales)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(888, 422)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlTotales, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        NetronGrid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = NetronGrid_DesignTimeLayout
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 1
        Me.Grid.KeyField = "IDMarca"
        Me.Grid.Size = New System.Drawing.Size(888, 380)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.Inherit
        Me.Grid.ViewName = ""
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(203, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(888, 486)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(888, 486)
        '
        'pnlTotales
        '
        Me.pnlTotales.Controls.Add(Me.fwiTotalContribucionAnual)
        Me.pnlTotales.Controls.Add(Me.Label1)
        Me.pnlTotales.Controls.Add(Me.fwiTotalCantidadAnualKgs)
        Me.pnlTotales.Controls.Add(Me.lblfwiTotalCantidadAnualKgs)
        Me.pnlTotales.Controls.Add(Me.fwiTotalCantidadAnualEnvases)
        Me.pnlTotales.Controls.Add(Me.lblfwiTotalCantidadAnualEnvases)
        Me.pnlTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotales.Location = New System.Drawing.Point(0, 380)
        Me.pnlTotales.Name = "pnlTotales"
        Me.pnlTotales.Size = New System.Drawing.Size(888, 42)
        Me.pnlTotales.TabIndex = 4
        '
        'fwiTotalContribucionAnual
        '
        Me.fwiTotalContribucionAnual.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalContribucionAnual.Enabled = False
        Me.fwiTotalContribucionAnual.Location = New System.Drawing.Point(768, 12)
        Me.fwiTotalContribucionAnual.Name = "fwiTotalContribucionAnual"
        Me.fwiTotalContribucionAnual.Size = New System.Drawing.Size(112, 21)
        Me.fwiTotalContribucionAnual.TabIndex = 45
        '
        'Label1
        '
        Me.Label1.AutoSize = False
        Me.Label1.Location = New System.Drawing.Point(642, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 17)
        Me.Label1.TabIndex = 44
        Me.Label1.Tag = ""
        Me.Label1.Text = "Contribución Anual"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fwiTotalCantidadAnualKgs
        '
        Me.fwiTotalCantidadAnualKgs.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalCantidadAnualKgs.Enabled = False
        Me.fwiTotalCantidadAnualKgs.Location = New System.Drawing.Point(524, 14)
        Me.fwiTotalCantidadAnualKgs.Name = "fwiTotalCantidadAnualKgs"
        Me.fwiTotalCantidadAnualKgs.Size = New System.Drawing.Size(112, 21)
        Me.fwiTotalCantidadAnualKgs.TabIndex = 43
        '
        'lblfwiTotalCantidadAnualKgs
        '
        Me.lblfwiTotalCantidadAnualKgs.AutoSize = False
        Me.lblfwiTotalCantidadAnualKgs.Location = New System.Drawing.Point(398, 14)
        Me.lblfwiTotalCantidadAnualKgs.Name = "lblfwiTotalCantidadAnualKgs"
        Me.lblfwiTotalCantidadAnualKgs.Size = New System.Drawing.Size(120, 17)
        Me.lblfwiTotalCantidadAnualKgs.TabIndex = 42
        Me.lblfwiTotalCantidadAnualKgs.Tag = ""
        Me.lblfwiTotalCantidadAnualKgs.Text = "Cantidad Anual Kgs"
        Me.lblfwiTotalCantidadAnualKgs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fwiTotalCantidadAnualEnvases
        '
        Me.fwiTotalCantidadAnualEnvases.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalCantidadAnualEnvases.Enabled = False
        Me.fwiTotalCantidadAnualEnvases.Location = New System.Drawing.Point(280, 14)
        Me.fwiTotalCantidadAnualEnvases.Name = "fwiTotalCantidadAnualEnvases"
        Me.fwiTotalCantidadAnualEnvases.Size = New System.Drawing.Size(112, 21)
        Me.fwiTotalCantidadAnualEnvases.TabIndex = 39
        '
        'lblfwiTotalCantidadAnualEnvases
        '
        Me.lblfwiTotalCantidadAnualEnvases.Location = New System.Drawing.Point(129, 16)
        Me.lblfwiTotalCantidadAnualEnvases.Name = "lblfwiTotalCantidadAnualEnvases"
        Me.lblfwiTotalCantidadAnualEnvases.Size = New System.Drawing.Size(145, 13)
        Me.lblfwiTotalCantidadAnualEnvases.TabIndex = 37
        Me.lblfwiTotalCantidadAnualEnvases.Tag = ""
        Me.lblfwiTotalCantidadAnualEnvases.Text = "Cantidad Anual Envases"
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(230, 27)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(96, 13)
        Me.LblFechaHasta.TabIndex = 17
        Me.LblFechaHasta.Text = "F. Factura Hasta"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(8, 27)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(100, 13)
        Me.LblFechaDesde.TabIndex = 16
        Me.LblFechaDesde.Text = "F. Factura Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(342, 27)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaHasta.TabIndex = 1
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(114, 27)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaDesde.TabIndex = 0
        '
        'CIDeclaracionAnual
        '
        Me.AllowDynamicFilter = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(896, 574)
        Me.EntityName = ""
        Me.KeyField = "IDMarca"
        Me.Name = "CIDeclaracionAnual"
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.pnlTotales.ResumeLayout(False)
        Me.pnlTotales.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#Disable Warning BC40005
    Friend WithEvents pnlTotales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fwiTotalCantidadAnualEnvases As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiTotalCantidadAnualKgs As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalCantidadAnualEnvases As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiTotalCantidadAnualKgs As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalContribucionAnual As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
#Enable Warning BC40005

End Class
