Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIPlanAnualPreventivo
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents FwiFechaInicioHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblcFwiIDActivo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblCentroCoste As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPreventivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCentroCoste As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advPreventivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTipoPeriodo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaUltima As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaUltimaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaInicioHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPeriodo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPeriodo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents frmCriterio As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtAño As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents CmbTipoPeriodo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents ClbFechaInicioDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaInicioHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaUltimaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaUltimaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbTipoPeriodo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIPlanAnualPreventivo))
        Me.lblCentroCoste = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblPreventivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblActivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advCentroCoste = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.advPreventivo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.advActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblTipoPeriodo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFechaUltima = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbTipoPeriodo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.ClbFechaInicioDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.ClbFechaUltimaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.ClbFechaUltimaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.ClbFechaInicioHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaUltimaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblFechaInicioHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblPeriodo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtPeriodo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.frmCriterio = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.txtAño = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbTipoPeriodo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmCriterio.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.txtPeriodo)
        Me.FilterPanel.Controls.Add(Me.lblPeriodo)
        Me.FilterPanel.Controls.Add(Me.LblFechaInicioHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaUltimaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaUltima)
        Me.FilterPanel.Controls.Add(Me.lblFechaInicio)
        Me.FilterPanel.Controls.Add(Me.lblTipoPeriodo)
        Me.FilterPanel.Controls.Add(Me.lblActivo)
        Me.FilterPanel.Controls.Add(Me.lblPreventivo)
        Me.FilterPanel.Controls.Add(Me.lblCentroCoste)
        Me.FilterPanel.Controls.Add(Me.ClbFechaUltimaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaInicioHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaUltimaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaInicioDesde)
        Me.FilterPanel.Controls.Add(Me.CmbTipoPeriodo)
        Me.FilterPanel.Controls.Add(Me.advActivo)
        Me.FilterPanel.Controls.Add(Me.advPreventivo)
        Me.FilterPanel.Controls.Add(Me.advCentroCoste)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 317)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 104)
        Me.FilterPanel.TabIndex = 2
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.frmCriterio)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 317)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.frmCriterio, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Flat
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Location = New System.Drawing.Point(0, 64)
        Me.Grid.Size = New System.Drawing.Size(688, 253)
        Me.Grid.TabIndex = 1
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'Toolbar
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'lblCentroCoste
        '
        Me.lblCentroCoste.Location = New System.Drawing.Point(16, 24)
        Me.lblCentroCoste.Name = "lblCentroCoste"
        Me.lblCentroCoste.Size = New System.Drawing.Size(83, 13)
        Me.lblCentroCoste.TabIndex = 14
        Me.lblCentroCoste.Text = "Centro Coste"
        Me.lblCentroCoste.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPreventivo
        '
        Me.lblPreventivo.Location = New System.Drawing.Point(16, 72)
        Me.lblPreventivo.Name = "lblPreventivo"
        Me.lblPreventivo.Size = New System.Drawing.Size(68, 13)
        Me.lblPreventivo.TabIndex = 15
        Me.lblPreventivo.Text = "Preventivo"
        Me.lblPreventivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblActivo
        '
        Me.lblActivo.Location = New System.Drawing.Point(16, 48)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblActivo.TabIndex = 16
        Me.lblActivo.Text = "Activo"
        Me.lblActivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'advCentroCoste
        '
        Me.advCentroCoste.DisabledBackColor = System.Drawing.Color.White
        Me.advCentroCoste.EntityName = "MntoCentroCoste"
        Me.advCentroCoste.Location = New System.Drawing.Point(104, 24)
        Me.advCentroCoste.Name = "advCentroCoste"
        Me.advCentroCoste.SecondaryDataFields = "IDCentroCoste"
        Me.advCentroCoste.Size = New System.Drawing.Size(100, 23)
        Me.advCentroCoste.TabIndex = 2
        '
        'advPreventivo
        '
        Me.advPreventivo.DisabledBackColor = System.Drawing.Color.White
        Me.advPreventivo.EntityName = "PreventivoCabecera"
        Me.advPreventivo.Location = New System.Drawing.Point(104, 72)
        Me.advPreventivo.Name = "advPreventivo"
        Me.advPreventivo.SecondaryDataFields = "IDPreventivo"
        Me.advPreventivo.Size = New System.Drawing.Size(100, 23)
        Me.advPreventivo.TabIndex = 4
        '
        'advActivo
        '
        Me.advActivo.DisabledBackColor = System.Drawing.Color.White
        Me.advActivo.EntityName = "Activo"
        Me.advActivo.Location = New System.Drawing.Point(104, 48)
        Me.advActivo.Name = "advActivo"
        Me.advActivo.SecondaryDataFields = "Idactivo"
        Me.advActivo.Size = New System.Drawing.Size(100, 23)
        Me.advActivo.TabIndex = 3
        '
        'lblTipoPeriodo
        '
        Me.lblTipoPeriodo.Location = New System.Drawing.Point(376, 24)
        Me.lblTipoPeriodo.Name = "lblTipoPeriodo"
        Me.lblTipoPeriodo.Size = New System.Drawing.Size(78, 13)
        Me.lblTipoPeriodo.TabIndex = 20
        Me.lblTipoPeriodo.Text = "Tipo Periodo"
        Me.lblTipoPeriodo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFechaInicio
        '
        Me.lblFechaInicio.Location = New System.Drawing.Point(376, 48)
        Me.lblFechaInicio.Name = "lblFechaInicio"
        Me.lblFechaInicio.Size = New System.Drawing.Size(75, 13)
        Me.lblFechaInicio.TabIndex = 21
        Me.lblFechaInicio.Text = "Fecha Inicio"
        Me.lblFechaInicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFechaUltima
        '
        Me.lblFechaUltima.Location = New System.Drawing.Point(376, 72)
        Me.lblFechaUltima.Name = "lblFechaUltima"
        Me.lblFechaUltima.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaUltima.TabIndex = 22
        Me.lblFechaUltima.Text = "Fecha Ultima"
        Me.lblFechaUltima.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbTipoPeriodo
        '
        CmbTipoPeriodo_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoPeriodo_DesignTimeLayout.LayoutString")
        Me.CmbTipoPeriodo.DesignTimeLayout = CmbTipoPeriodo_DesignTimeLayout
        Me.CmbTipoPeriodo.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoPeriodo.DisplayMember = "Text"
        Me.CmbTipoPeriodo.Location = New System.Drawing.Point(456, 24)
        Me.CmbTipoPeriodo.Name = "CmbTipoPeriodo"
        Me.CmbTipoPeriodo.SelectedIndex = -1
        Me.CmbTipoPeriodo.SelectedItem = Nothing
        Me.CmbTipoPeriodo.Size = New System.Drawing.Size(100, 21)
        Me.CmbTipoPeriodo.TabIndex = 5
        Me.CmbTipoPeriodo.ValueMember = "Value"
        '
        'ClbFechaInicioDesde
        '
        Me.ClbFechaInicioDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaInicioDesde.Location = New System.Drawing.Point(456, 48)
        Me.ClbFechaInicioDesde.Name = "ClbFechaInicioDesde"
        Me.ClbFechaInicioDesde.Size = New System.Drawing.Size(100, 21)
        Me.ClbFechaInicioDesde.TabIndex = 7
        '
        'ClbFechaUltimaDesde
        '
        Me.ClbFechaUltimaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaUltimaDesde.Location = New System.Drawing.Point(456, 72)
        Me.ClbFechaUltimaDesde.Name = "ClbFechaUltimaDesde"
        Me.ClbFechaUltimaDesde.Size = New System.Drawing.Size(100, 21)
        Me.ClbFechaUltimaDesde.TabIndex = 9
        '
        'ClbFechaUltimaHasta
        '
        Me.ClbFechaUltimaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaUltimaHasta.Location = New System.Drawing.Point(576, 72)
        Me.ClbFechaUltimaHasta.Name = "ClbFechaUltimaHasta"
        Me.ClbFechaUltimaHasta.Size = New System.Drawing.Size(100, 21)
        Me.ClbFechaUltimaHasta.TabIndex = 10
        '
        'ClbFechaInicioHasta
        '
        Me.ClbFechaInicioHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaInicioHasta.Location = New System.Drawing.Point(576, 48)
        Me.ClbFechaInicioHasta.Name = "ClbFechaInicioHasta"
        Me.ClbFechaInicioHasta.Size = New System.Drawing.Size(100, 21)
        Me.ClbFechaInicioHasta.TabIndex = 8
        '
        'LblFechaUltimaHasta
        '
        Me.LblFechaUltimaHasta.Location = New System.Drawing.Point(560, 72)
        Me.LblFechaUltimaHasta.Name = "LblFechaUltimaHasta"
        Me.LblFechaUltimaHasta.Size = New System.Drawing.Size(12, 13)
        Me.LblFechaUltimaHasta.TabIndex = 28
        Me.LblFechaUltimaHasta.Text = "-"
        Me.LblFechaUltimaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaInicioHasta
        '
        Me.LblFechaInicioHasta.Location = New System.Drawing.Point(560, 48)
        Me.LblFechaInicioHasta.Name = "LblFechaInicioHasta"
        Me.LblFechaInicioHasta.Size = New System.Drawing.Size(12, 13)
        Me.LblFechaInicioHasta.TabIndex = 6
        Me.LblFechaInicioHasta.Text = "-"
        Me.LblFechaInicioHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPeriodo
        '
        Me.lblPeriodo.Location = New System.Drawing.Point(576, 24)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(50, 13)
        Me.lblPeriodo.TabIndex = 30
        Me.lblPeriodo.Text = "Periodo"
        Me.lblPeriodo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPeriodo
        '
        Me.txtPeriodo.DisabledBackColor = System.Drawing.Color.White
        Me.txtPeriodo.Location = New System.Drawing.Point(624, 24)
        Me.txtPeriodo.Name = "txtPeriodo"
        Me.txtPeriodo.Size = New System.Drawing.Size(52, 21)
        Me.txtPeriodo.TabIndex = 6
        '
        'frmCriterio
        '
        Me.frmCriterio.Controls.Add(Me.txtAño)
        Me.frmCriterio.Controls.Add(Me.lblAño)
        Me.frmCriterio.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmCriterio.Location = New System.Drawing.Point(0, 0)
        Me.frmCriterio.Name = "frmCriterio"
        Me.frmCriterio.Size = New System.Drawing.Size(688, 64)
        Me.frmCriterio.TabIndex = 0
        Me.frmCriterio.TabStop = False
        Me.frmCriterio.Text = "Criterios de Seleccion"
        '
        'txtAño
        '
        Me.txtAño.DisabledBackColor = System.Drawing.Color.White
        Me.txtAño.Location = New System.Drawing.Point(56, 24)
        Me.txtAño.Name = "txtAño"
        Me.txtAño.Size = New System.Drawing.Size(100, 21)
        Me.txtAño.TabIndex = 0
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(24, 24)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 0
        Me.lblAño.Text = "Año"
        Me.lblAño.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CIPlanAnualPreventivo
        '
        Me.AllowDynamicFilter = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = ""
        Me.KeyField = ""
        Me.Name = "CIPlanAnualPreventivo"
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
        CType(Me.CmbTipoPeriodo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmCriterio.ResumeLayout(False)
        Me.frmCriterio.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
