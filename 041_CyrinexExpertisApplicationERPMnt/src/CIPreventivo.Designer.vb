Partial Class CIPreventivo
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
    Public WithEvents LblUdTiempo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblCentroCoste As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblZona As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblFechaUltimaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblActivo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblClaseActivo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblPreventivo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblFechaUltimaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents CmbUdTiempo As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents AdvCentroCoste As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ClbFechaUltimaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents AdvActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvClaseActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvPreventivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ClbFechaUltimaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIPreventivo))
        Dim CmbUdTiempo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.CmbUdTiempo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblUdTiempo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCentroCoste = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCentroCoste = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvZona = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaUltimaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaUltimaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvClaseActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblClaseActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvPreventivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblPreventivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaUltimaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaUltimaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbUdTiempo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.add(Me.LblUdTiempo)
        Me.FilterPanel.Controls.add(Me.LblCentroCoste)
        Me.FilterPanel.Controls.add(Me.LblZona)
        Me.FilterPanel.Controls.add(Me.LblFechaUltimaDesde)
        Me.FilterPanel.Controls.add(Me.LblActivo)
        Me.FilterPanel.Controls.add(Me.LblClaseActivo)
        Me.FilterPanel.Controls.add(Me.LblPreventivo)
        Me.FilterPanel.Controls.add(Me.LblFechaUltimaHasta)
        Me.FilterPanel.Controls.add(Me.CmbUdTiempo)
        Me.FilterPanel.Controls.add(Me.AdvCentroCoste)
        Me.FilterPanel.Controls.add(Me.AdvZona)
        Me.FilterPanel.Controls.add(Me.ClbFechaUltimaDesde)
        Me.FilterPanel.Controls.add(Me.AdvActivo)
        Me.FilterPanel.Controls.add(Me.AdvClaseActivo)
        Me.FilterPanel.Controls.add(Me.AdvPreventivo)
        Me.FilterPanel.Controls.add(Me.ClbFechaUltimaHasta)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 325)
        Me.FilterPanel.Size = New System.Drawing.Size(728, 96)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(728, 325)
        '
        'Grid
        '
        Me.Grid.DelayEditionOnClick = True
        Grid_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "PreventivoCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.FrozenColumns = 2
        Me.Grid.Size = New System.Drawing.Size(728, 325)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vMntoEstadisticaPreventivo"
        '
        'UiCommandManager1
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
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
        Me.MainPanel.Size = New System.Drawing.Size(728, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(728, 421)
        '
        'CmbUdTiempo
        '
        CmbUdTiempo_DesignTimeLayout.LayoutString = resources.GetString("CmbUdTiempo_DesignTimeLayout.LayoutString")
        Me.CmbUdTiempo.DesignTimeLayout = CmbUdTiempo_DesignTimeLayout
        Me.CmbUdTiempo.DisabledBackColor = System.Drawing.Color.White
        Me.CmbUdTiempo.DisplayMember = "Text"
        Me.CmbUdTiempo.Location = New System.Drawing.Point(360, 64)
        Me.CmbUdTiempo.Name = "CmbUdTiempo"
        Me.CmbUdTiempo.SelectedIndex = -1
        Me.CmbUdTiempo.SelectedItem = Nothing
        Me.CmbUdTiempo.Size = New System.Drawing.Size(96, 21)
        Me.CmbUdTiempo.TabIndex = 5
        Me.CmbUdTiempo.ValueMember = "Value"
        '
        'LblUdTiempo
        '
        Me.LblUdTiempo.Location = New System.Drawing.Point(272, 64)
        Me.LblUdTiempo.Name = "LblUdTiempo"
        Me.LblUdTiempo.Size = New System.Drawing.Size(72, 13)
        Me.LblUdTiempo.TabIndex = 0
        Me.LblUdTiempo.Text = "Ud. Tiempo"
        Me.LblUdTiempo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCentroCoste
        '
        Me.AdvCentroCoste.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentroCoste.EntityName = "MntoCentroCoste"
        Me.AdvCentroCoste.Location = New System.Drawing.Point(96, 64)
        Me.AdvCentroCoste.Name = "AdvCentroCoste"
        Me.AdvCentroCoste.SecondaryDataFields = "IDCentroCoste"
        Me.AdvCentroCoste.Size = New System.Drawing.Size(96, 23)
        Me.AdvCentroCoste.TabIndex = 2
        '
        'LblCentroCoste
        '
        Me.LblCentroCoste.Location = New System.Drawing.Point(8, 64)
        Me.LblCentroCoste.Name = "LblCentroCoste"
        Me.LblCentroCoste.Size = New System.Drawing.Size(83, 13)
        Me.LblCentroCoste.TabIndex = 6
        Me.LblCentroCoste.Text = "Centro Coste"
        Me.LblCentroCoste.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvZona
        '
        Me.AdvZona.DisabledBackColor = System.Drawing.Color.White
        Me.AdvZona.EntityName = "MntoZona"
        Me.AdvZona.Location = New System.Drawing.Point(360, 40)
        Me.AdvZona.Name = "AdvZona"
        Me.AdvZona.SecondaryDataFields = "IDZona"
        Me.AdvZona.Size = New System.Drawing.Size(96, 23)
        Me.AdvZona.TabIndex = 4
        '
        'LblZona
        '
        Me.LblZona.Location = New System.Drawing.Point(272, 40)
        Me.LblZona.Name = "LblZona"
        Me.LblZona.Size = New System.Drawing.Size(36, 13)
        Me.LblZona.TabIndex = 8
        Me.LblZona.Text = "Zona"
        Me.LblZona.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaUltimaDesde
        '
        Me.ClbFechaUltimaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaUltimaDesde.Location = New System.Drawing.Point(624, 16)
        Me.ClbFechaUltimaDesde.Name = "ClbFechaUltimaDesde"
        Me.ClbFechaUltimaDesde.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaUltimaDesde.TabIndex = 6
        '
        'LblFechaUltimaDesde
        '
        Me.LblFechaUltimaDesde.Location = New System.Drawing.Point(520, 16)
        Me.LblFechaUltimaDesde.Name = "LblFechaUltimaDesde"
        Me.LblFechaUltimaDesde.Size = New System.Drawing.Size(95, 13)
        Me.LblFechaUltimaDesde.TabIndex = 10
        Me.LblFechaUltimaDesde.Text = "F. Ultima Desde"
        Me.LblFechaUltimaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvActivo
        '
        Me.AdvActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvActivo.EntityName = "Activo"
        Me.AdvActivo.Location = New System.Drawing.Point(96, 40)
        Me.AdvActivo.Name = "AdvActivo"
        Me.AdvActivo.SecondaryDataFields = "IDActivo"
        Me.AdvActivo.Size = New System.Drawing.Size(96, 23)
        Me.AdvActivo.TabIndex = 1
        '
        'LblActivo
        '
        Me.LblActivo.Location = New System.Drawing.Point(8, 40)
        Me.LblActivo.Name = "LblActivo"
        Me.LblActivo.Size = New System.Drawing.Size(42, 13)
        Me.LblActivo.TabIndex = 11
        Me.LblActivo.Text = "Activo"
        Me.LblActivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvClaseActivo
        '
        Me.AdvClaseActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvClaseActivo.EntityName = "MntoClaseActivo"
        Me.AdvClaseActivo.Location = New System.Drawing.Point(360, 16)
        Me.AdvClaseActivo.Name = "AdvClaseActivo"
        Me.AdvClaseActivo.SecondaryDataFields = "IDClaseActivo"
        Me.AdvClaseActivo.Size = New System.Drawing.Size(96, 23)
        Me.AdvClaseActivo.TabIndex = 3
        '
        'LblClaseActivo
        '
        Me.LblClaseActivo.Location = New System.Drawing.Point(272, 16)
        Me.LblClaseActivo.Name = "LblClaseActivo"
        Me.LblClaseActivo.Size = New System.Drawing.Size(78, 13)
        Me.LblClaseActivo.TabIndex = 13
        Me.LblClaseActivo.Text = "Clase Activo"
        Me.LblClaseActivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvPreventivo
        '
        Me.AdvPreventivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPreventivo.EntityName = "PreventivoCabecera"
        Me.AdvPreventivo.Location = New System.Drawing.Point(96, 16)
        Me.AdvPreventivo.Name = "AdvPreventivo"
        Me.AdvPreventivo.SecondaryDataFields = "IDPreventivo"
        Me.AdvPreventivo.Size = New System.Drawing.Size(96, 23)
        Me.AdvPreventivo.TabIndex = 0
        '
        'LblPreventivo
        '
        Me.LblPreventivo.Location = New System.Drawing.Point(8, 16)
        Me.LblPreventivo.Name = "LblPreventivo"
        Me.LblPreventivo.Size = New System.Drawing.Size(68, 13)
        Me.LblPreventivo.TabIndex = 15
        Me.LblPreventivo.Text = "Preventivo"
        Me.LblPreventivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaUltimaHasta
        '
        Me.ClbFechaUltimaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaUltimaHasta.Location = New System.Drawing.Point(624, 40)
        Me.ClbFechaUltimaHasta.Name = "ClbFechaUltimaHasta"
        Me.ClbFechaUltimaHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaUltimaHasta.TabIndex = 7
        '
        'LblFechaUltimaHasta
        '
        Me.LblFechaUltimaHasta.Location = New System.Drawing.Point(520, 40)
        Me.LblFechaUltimaHasta.Name = "LblFechaUltimaHasta"
        Me.LblFechaUltimaHasta.Size = New System.Drawing.Size(91, 13)
        Me.LblFechaUltimaHasta.TabIndex = 17
        Me.LblFechaUltimaHasta.Text = "F. Ultima Hasta"
        Me.LblFechaUltimaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CIPreventivo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(736, 509)
        Me.EntityName = "PreventivoCabecera"
        Me.Name = "CIPreventivo"
        Me.ViewName = "vMntoEstadisticaPreventivo"
        Me.FilterPanel.ResumeLayout(false)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(false)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(false)
        Me.MainPanelCIMntoContainer.ResumeLayout(false)
        CType(Me.CmbUdTiempo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(false)

End Sub

End Class
