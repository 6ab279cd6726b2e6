Partial Class CIEquiposControl
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    Friend WithEvents FwIActivo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFwIActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwIFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwIFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwIFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwIFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwIIDCalibracionEquipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwIIDCalibracionEquipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwIIDCalibracionEquipo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIEquiposControl))
        Me.FwIActivo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFwIActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwIFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwIFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIIDCalibracionEquipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcFwIIDCalibracionEquipo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFwIIDCalibracionEquipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIIDCalibracionFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcFwIIDCalibracionFamilia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFwIIDCalibracionFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.FwIActivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblFwIActivo)
        Me.FilterPanel.Controls.Add(Me.FwIActivo)
        Me.FilterPanel.Controls.Add(Me.lblFwIFechaDesde)
        Me.FilterPanel.Controls.Add(Me.FwIFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwIFechaHasta)
        Me.FilterPanel.Controls.Add(Me.FwIFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwIIDCalibracionEquipo)
        Me.FilterPanel.Controls.Add(Me.lblcFwIIDCalibracionEquipo)
        Me.FilterPanel.Controls.Add(Me.FwIIDCalibracionEquipo)
        Me.FilterPanel.Controls.Add(Me.lblFwIIDCalibracionFamilia)
        Me.FilterPanel.Controls.Add(Me.lblcFwIIDCalibracionFamilia)
        Me.FilterPanel.Controls.Add(Me.FwIIDCalibracionFamilia)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 325)
        Me.FilterPanel.Size = New System.Drawing.Size(760, 96)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(760, 325)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "CalibracionEquipo"
        Me.Grid.KeyField = "IDCalibracionEquipo"
        Me.Grid.Size = New System.Drawing.Size(760, 325)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VfrmCalibraciones"
        '
        'UiCommandManager1
        '
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
        Me.MainPanel.Size = New System.Drawing.Size(760, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(760, 421)
        '
        'FwIActivo
        '
        GridEXLayout2.LayoutString = resources.GetString("FwIActivo_DesignTimeLayout.LayoutString")
        Me.FwIActivo.DesignTimeLayout = GridEXLayout2
        Me.FwIActivo.DisabledBackColor = System.Drawing.Color.White
        Me.FwIActivo.Location = New System.Drawing.Point(624, 70)
        Me.FwIActivo.Name = "FwIActivo"
        Me.FwIActivo.SelectedIndex = -1
        Me.FwIActivo.SelectedItem = Nothing
        Me.FwIActivo.Size = New System.Drawing.Size(104, 21)
        Me.FwIActivo.TabIndex = 11
        '
        'lblFwIActivo
        '
        Me.lblFwIActivo.AutoSize = False
        Me.lblFwIActivo.Location = New System.Drawing.Point(430, 74)
        Me.lblFwIActivo.Name = "lblFwIActivo"
        Me.lblFwIActivo.Size = New System.Drawing.Size(191, 17)
        Me.lblFwIActivo.TabIndex = 10
        Me.lblFwIActivo.Text = "Activo"
        Me.lblFwIActivo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FwIFechaDesde
        '
        Me.FwIFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwIFechaDesde.Location = New System.Drawing.Point(624, 16)
        Me.FwIFechaDesde.Name = "FwIFechaDesde"
        Me.FwIFechaDesde.Size = New System.Drawing.Size(104, 21)
        Me.FwIFechaDesde.TabIndex = 7
        '
        'lblFwIFechaDesde
        '
        Me.lblFwIFechaDesde.AutoSize = False
        Me.lblFwIFechaDesde.Location = New System.Drawing.Point(430, 20)
        Me.lblFwIFechaDesde.Name = "lblFwIFechaDesde"
        Me.lblFwIFechaDesde.Size = New System.Drawing.Size(191, 17)
        Me.lblFwIFechaDesde.TabIndex = 6
        Me.lblFwIFechaDesde.Text = "Desde Fecha Próxima Calibración"
        Me.lblFwIFechaDesde.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FwIFechaHasta
        '
        Me.FwIFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwIFechaHasta.Location = New System.Drawing.Point(624, 43)
        Me.FwIFechaHasta.Name = "FwIFechaHasta"
        Me.FwIFechaHasta.Size = New System.Drawing.Size(104, 21)
        Me.FwIFechaHasta.TabIndex = 9
        '
        'lblFwIFechaHasta
        '
        Me.lblFwIFechaHasta.AutoSize = False
        Me.lblFwIFechaHasta.Location = New System.Drawing.Point(430, 47)
        Me.lblFwIFechaHasta.Name = "lblFwIFechaHasta"
        Me.lblFwIFechaHasta.Size = New System.Drawing.Size(191, 17)
        Me.lblFwIFechaHasta.TabIndex = 8
        Me.lblFwIFechaHasta.Text = "Hasta Fecha Próxima Calibración"
        Me.lblFwIFechaHasta.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FwIIDCalibracionEquipo
        '
        Me.FwIIDCalibracionEquipo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCalibracionEquipo", Me.lblcFwIIDCalibracionEquipo)})
        Me.FwIIDCalibracionEquipo.DisabledBackColor = System.Drawing.Color.White
        Me.FwIIDCalibracionEquipo.EntityName = "CalibracionEquipo"
        Me.FwIIDCalibracionEquipo.Location = New System.Drawing.Point(68, 16)
        Me.FwIIDCalibracionEquipo.Name = "FwIIDCalibracionEquipo"
        Me.FwIIDCalibracionEquipo.PrimaryDataFields = "IDCalibracionEquipo"
        Me.FwIIDCalibracionEquipo.SecondaryDataFields = "IDCalibracionEquipo"
        Me.FwIIDCalibracionEquipo.Size = New System.Drawing.Size(80, 23)
        Me.FwIIDCalibracionEquipo.TabIndex = 1
        Me.FwIIDCalibracionEquipo.ViewName = "tbCalibracionEquipo"
        '
        'lblcFwIIDCalibracionEquipo
        '
        Me.lblcFwIIDCalibracionEquipo.Location = New System.Drawing.Point(154, 17)
        Me.lblcFwIIDCalibracionEquipo.Name = "lblcFwIIDCalibracionEquipo"
        Me.lblcFwIIDCalibracionEquipo.Size = New System.Drawing.Size(236, 21)
        Me.lblcFwIIDCalibracionEquipo.TabIndex = 2
        '
        'lblFwIIDCalibracionEquipo
        '
        Me.lblFwIIDCalibracionEquipo.Location = New System.Drawing.Point(17, 21)
        Me.lblFwIIDCalibracionEquipo.Name = "lblFwIIDCalibracionEquipo"
        Me.lblFwIIDCalibracionEquipo.Size = New System.Drawing.Size(45, 13)
        Me.lblFwIIDCalibracionEquipo.TabIndex = 0
        Me.lblFwIIDCalibracionEquipo.Text = "Equipo"
        '
        'FwIIDCalibracionFamilia
        '
        Me.FwIIDCalibracionFamilia.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCalibracionFamilia", Me.lblcFwIIDCalibracionFamilia)})
        Me.FwIIDCalibracionFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.FwIIDCalibracionFamilia.EntityName = "CalibracionFamilia"
        Me.FwIIDCalibracionFamilia.Location = New System.Drawing.Point(68, 43)
        Me.FwIIDCalibracionFamilia.Name = "FwIIDCalibracionFamilia"
        Me.FwIIDCalibracionFamilia.PrimaryDataFields = "IDCalibracionFamilia"
        Me.FwIIDCalibracionFamilia.SecondaryDataFields = "IDCalibracionFamilia"
        Me.FwIIDCalibracionFamilia.Size = New System.Drawing.Size(80, 23)
        Me.FwIIDCalibracionFamilia.TabIndex = 4
        Me.FwIIDCalibracionFamilia.ViewName = "tbMaestroCalibracionFamilia"
        '
        'lblcFwIIDCalibracionFamilia
        '
        Me.lblcFwIIDCalibracionFamilia.Location = New System.Drawing.Point(154, 44)
        Me.lblcFwIIDCalibracionFamilia.Name = "lblcFwIIDCalibracionFamilia"
        Me.lblcFwIIDCalibracionFamilia.Size = New System.Drawing.Size(237, 21)
        Me.lblcFwIIDCalibracionFamilia.TabIndex = 5
        '
        'lblFwIIDCalibracionFamilia
        '
        Me.lblFwIIDCalibracionFamilia.Location = New System.Drawing.Point(17, 48)
        Me.lblFwIIDCalibracionFamilia.Name = "lblFwIIDCalibracionFamilia"
        Me.lblFwIIDCalibracionFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFwIIDCalibracionFamilia.TabIndex = 3
        Me.lblFwIIDCalibracionFamilia.Text = "Familia"
        '
        'CIEquiposControl
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(768, 509)
        Me.EntityName = "CalibracionEquipo"
        Me.KeyField = "IDCalibracionEquipo"
        Me.Name = "CIEquiposControl"
        Me.ViewName = "VfrmCalibraciones"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.FwIActivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FwIIDCalibracionFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwIIDCalibracionFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwIIDCalibracionFamilia As Cyrinex.Expertis.Engine.UI.UnderLineLabel

End Class
