Partial Class BdgAnalisisDeposito
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents PanelTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents clbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaFilterHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaFilterDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaFilter As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFilter1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDDeposito As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDDeposito As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents PnlAnalisisOrigen As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDAnalisis As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvObservatorio As Cyrinex.Expertis.Engine.UI.AdvSearch

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim layout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.PanelTop = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.PnlAnalisisOrigen = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.LblAnalisis = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDAnalisis = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.clbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label()
        Me.clbFechaFilterHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.clbFechaFilterDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaFilter = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFechaFilter1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblIDDeposito = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDDeposito = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvObservatorio = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.PanelTop.suspendlayout()
        Me.PnlAnalisisOrigen.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.AdvIDDeposito)
        Me.FilterPanel.Controls.Add(Me.clbFechaFilterHasta)
        Me.FilterPanel.Controls.Add(Me.clbFechaFilterDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaFilter)
        Me.FilterPanel.Controls.Add(Me.lblFechaFilter1)
        Me.FilterPanel.Controls.Add(Me.LblIDDeposito)
        Me.FilterPanel.Controls.Add(Me.AdvObservatorio)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 405)
        Me.FilterPanel.Size = New System.Drawing.Size(843, 83)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.PanelTop)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(843, 405)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.PanelTop, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        layout.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = layout
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Location = New System.Drawing.Point(0, 40)
        Me.Grid.Size = New System.Drawing.Size(843, 365)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(316, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(843, 488)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(843, 488)
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.PnlAnalisisOrigen)
        Me.PanelTop.Controls.Add(Me.clbFechaDesde)
        Me.PanelTop.Controls.Add(Me.lblFecha)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(843, 40)
        Me.PanelTop.TabIndex = 1
        '
        'PnlAnalisisOrigen
        '
        Me.PnlAnalisisOrigen.Controls.Add(Me.LblAnalisis)
        Me.PnlAnalisisOrigen.Controls.Add(Me.AdvIDAnalisis)
        Me.PnlAnalisisOrigen.Dock = System.Windows.Forms.DockStyle.Left
        Me.PnlAnalisisOrigen.Location = New System.Drawing.Point(0, 0)
        Me.PnlAnalisisOrigen.Name = "PnlAnalisisOrigen"
        Me.PnlAnalisisOrigen.Size = New System.Drawing.Size(387, 40)
        Me.PnlAnalisisOrigen.TabIndex = 17
        '
        'LblAnalisis
        '
        Me.LblAnalisis.Location = New System.Drawing.Point(3, 13)
        Me.LblAnalisis.Name = "LblAnalisis"
        Me.LblAnalisis.Size = New System.Drawing.Size(50, 13)
        Me.LblAnalisis.TabIndex = 15
        Me.LblAnalisis.Text = "Análisis"
        '
        'AdvIDAnalisis
        '
        Me.AdvIDAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDAnalisis.EntityName = "BdgAnalisis"
        Me.AdvIDAnalisis.Location = New System.Drawing.Point(59, 7)
        Me.AdvIDAnalisis.Name = "AdvIDAnalisis"
        Me.AdvIDAnalisis.SecondaryDataFields = "IDAnalisis"
        Me.AdvIDAnalisis.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDAnalisis.TabIndex = 16
        '
        'clbFechaDesde
        '
        Me.TryDataBinding(Me.clbFechaDesde, New System.Windows.Forms.Binding("BindableValue", Me, "Fecha", True))
        Me.clbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaDesde.Location = New System.Drawing.Point(483, 10)
        Me.clbFechaDesde.Name = "clbFechaDesde"
        Me.clbFechaDesde.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaDesde.TabIndex = 6
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(397, 14)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(40, 13)
        Me.lblFecha.TabIndex = 11
        Me.lblFecha.Text = "Fecha"
        '
        'clbFechaFilterHasta
        '
        Me.TryDataBinding(Me.clbFechaFilterHasta, New System.Windows.Forms.Binding("BindableValue", Me, "Fecha", True))
        Me.clbFechaFilterHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaFilterHasta.Location = New System.Drawing.Point(316, 52)
        Me.clbFechaFilterHasta.Name = "clbFechaFilterHasta"
        Me.clbFechaFilterHasta.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaFilterHasta.TabIndex = 3
        '
        'clbFechaFilterDesde
        '
        Me.TryDataBinding(Me.clbFechaFilterDesde, New System.Windows.Forms.Binding("BindableValue", Me, "Fecha", True))
        Me.clbFechaFilterDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaFilterDesde.Location = New System.Drawing.Point(316, 26)
        Me.clbFechaFilterDesde.Name = "clbFechaFilterDesde"
        Me.clbFechaFilterDesde.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaFilterDesde.TabIndex = 2
        '
        'lblFechaFilter
        '
        Me.lblFechaFilter.Location = New System.Drawing.Point(230, 28)
        Me.lblFechaFilter.Name = "lblFechaFilter"
        Me.lblFechaFilter.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaFilter.TabIndex = 7
        Me.lblFechaFilter.Text = "Fecha Desde"
        '
        'lblFechaFilter1
        '
        Me.lblFechaFilter1.Location = New System.Drawing.Point(230, 55)
        Me.lblFechaFilter1.Name = "lblFechaFilter1"
        Me.lblFechaFilter1.Size = New System.Drawing.Size(76, 13)
        Me.lblFechaFilter1.TabIndex = 9
        Me.lblFechaFilter1.Text = "Fecha Hasta"
        '
        'LblIDDeposito
        '
        Me.LblIDDeposito.Location = New System.Drawing.Point(8, 28)
        Me.LblIDDeposito.Name = "LblIDDeposito"
        Me.LblIDDeposito.Size = New System.Drawing.Size(57, 13)
        Me.LblIDDeposito.TabIndex = 12
        Me.LblIDDeposito.Text = "Depósito"
        '
        'AdvIDDeposito
        '
        Me.TryDataBinding(Me.AdvIDDeposito, New System.Windows.Forms.Binding("Text", Me, "IDFinca", True))
        Me.AdvIDDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDDeposito.EntityName = "BdgDeposito"
        Me.AdvIDDeposito.Location = New System.Drawing.Point(121, 24)
        Me.AdvIDDeposito.Name = "AdvIDDeposito"
        Me.AdvIDDeposito.SecondaryDataFields = "IDDeposito"
        Me.AdvIDDeposito.Size = New System.Drawing.Size(96, 23)
        Me.AdvIDDeposito.TabIndex = 0
        '
        'AdvObservatorio
        '
        Me.AdvObservatorio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvObservatorio.EntityName = "BdgObservatorio"
        Me.AdvObservatorio.Location = New System.Drawing.Point(121, 24)
        Me.AdvObservatorio.Name = "AdvObservatorio"
        Me.AdvObservatorio.SecondaryDataFields = "IDObservatorio"
        Me.AdvObservatorio.Size = New System.Drawing.Size(96, 23)
        Me.AdvObservatorio.TabIndex = 20
        Me.AdvObservatorio.Visible = False
        '
        'BdgAnalisisDeposito
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(851, 576)
        Me.EntityName = ""
        Me.KeyField = ""
        Me.Name = "BdgAnalisisDeposito"
        Me.Text = ""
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
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        Me.PnlAnalisisOrigen.ResumeLayout(False)
        Me.PnlAnalisisOrigen.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
