Partial Class RegEx
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlCriterios As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoApunte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblUltimoCierre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulblUltimoCierre As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulblTipoApunte As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIDEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbEjercicio As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbTipoApunte As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbUltimoCierre As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RegEx))
        Dim cmbEjercicio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbTipoApunte_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbUltimoCierre_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayoutData_ImageList_ImageStream_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Me.pnlCriterios = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.cmbEjercicio = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.ulblTipoApunte = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulblUltimoCierre = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.cmbTipoApunte = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cmbUltimoCierre = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblUltimoCierre = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTipoApunte = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cmbFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblIDEjercicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.pnlCriterios.SuspendLayout()
        Me.FraCriterios.SuspendLayout()
        CType(Me.cmbEjercicio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoApunte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUltimoCierre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Text = ""
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Text = ""
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        Me.ExecuteQuery.Text = ""
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Text = ""
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        Me.ClearFilter.Text = ""
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        Me.Export.Text = ""
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(222, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Grid)
        Me.MainPanel.Controls.Add(Me.pnlCriterios)
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'pnlCriterios
        '
        Me.pnlCriterios.Controls.Add(Me.FraCriterios)
        Me.pnlCriterios.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCriterios.Location = New System.Drawing.Point(0, 0)
        Me.pnlCriterios.Name = "pnlCriterios"
        Me.pnlCriterios.Size = New System.Drawing.Size(688, 89)
        Me.pnlCriterios.TabIndex = 1
        '
        'FraCriterios
        '
        Me.FraCriterios.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.FraCriterios.Controls.Add(Me.cmbEjercicio)
        Me.FraCriterios.Controls.Add(Me.ulblTipoApunte)
        Me.FraCriterios.Controls.Add(Me.ulblUltimoCierre)
        Me.FraCriterios.Controls.Add(Me.cmbTipoApunte)
        Me.FraCriterios.Controls.Add(Me.cmbUltimoCierre)
        Me.FraCriterios.Controls.Add(Me.lblUltimoCierre)
        Me.FraCriterios.Controls.Add(Me.lblTipoApunte)
        Me.FraCriterios.Controls.Add(Me.lblFecha)
        Me.FraCriterios.Controls.Add(Me.cmbFecha)
        Me.FraCriterios.Controls.Add(Me.lblIDEjercicio)
        Me.FraCriterios.Location = New System.Drawing.Point(6, 2)
        Me.FraCriterios.Name = "FraCriterios"
        Me.FraCriterios.Size = New System.Drawing.Size(679, 80)
        Me.FraCriterios.TabIndex = 0
        Me.FraCriterios.TabStop = False
        '
        'cmbEjercicio
        '
        Me.TryDataBinding(Me.cmbEjercicio, New System.Windows.Forms.Binding("Value", Me, "IDEjercicio", True))
        cmbEjercicio_DesignTimeLayout.LayoutString = resources.GetString("cmbEjercicio_DesignTimeLayout.LayoutString")
        Me.cmbEjercicio.DesignTimeLayout = cmbEjercicio_DesignTimeLayout
        Me.cmbEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEjercicio.EntityName = "EjercicioContable"
        Me.cmbEjercicio.Location = New System.Drawing.Point(72, 48)
        Me.cmbEjercicio.Name = "cmbEjercicio"
        Me.cmbEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.cmbEjercicio.SelectedIndex = -1
        Me.cmbEjercicio.SelectedItem = Nothing
        Me.cmbEjercicio.Size = New System.Drawing.Size(88, 21)
        Me.cmbEjercicio.TabIndex = 11
        Me.cmbEjercicio.ValueMember = "IDEjercicio"
        Me.cmbEjercicio.ViewName = "tbMaestroEjercicio"
        '
        'ulblTipoApunte
        '
        Me.TryDataBinding(Me.ulblTipoApunte, New System.Windows.Forms.Binding("Text", Me.cmbTipoApunte, "DescTipoApunte", True))
        Me.ulblTipoApunte.Location = New System.Drawing.Point(395, 52)
        Me.ulblTipoApunte.Name = "ulblTipoApunte"
        Me.ulblTipoApunte.Size = New System.Drawing.Size(160, 21)
        Me.ulblTipoApunte.TabIndex = 9
        '
        'ulblUltimoCierre
        '
        Me.TryDataBinding(Me.ulblUltimoCierre, New System.Windows.Forms.Binding("Text", Me.cmbUltimoCierre, "DescMesCierre", True))
        Me.ulblUltimoCierre.Location = New System.Drawing.Point(395, 16)
        Me.ulblUltimoCierre.Name = "ulblUltimoCierre"
        Me.ulblUltimoCierre.Size = New System.Drawing.Size(160, 21)
        Me.ulblUltimoCierre.TabIndex = 8
        '
        'cmbTipoApunte
        '
        cmbTipoApunte_DesignTimeLayout.LayoutString = resources.GetString("cmbTipoApunte_DesignTimeLayout.LayoutString")
        Me.cmbTipoApunte.DesignTimeLayout = cmbTipoApunte_DesignTimeLayout
        Me.cmbTipoApunte.DisabledBackColor = System.Drawing.Color.White
        Me.cmbTipoApunte.EntityName = "TipoApunte"
        Me.cmbTipoApunte.Location = New System.Drawing.Point(304, 52)
        Me.cmbTipoApunte.Name = "cmbTipoApunte"
        Me.cmbTipoApunte.SecondaryDataFields = "IDTipoApunte"
        Me.cmbTipoApunte.SelectedIndex = -1
        Me.cmbTipoApunte.SelectedItem = Nothing
        Me.cmbTipoApunte.Size = New System.Drawing.Size(88, 21)
        Me.cmbTipoApunte.TabIndex = 7
        Me.cmbTipoApunte.ValueMember = "IDTipoApunte"
        Me.cmbTipoApunte.ViewName = "tbMaestroTipoApunte"
        '
        'cmbUltimoCierre
        '
        cmbUltimoCierre_DesignTimeLayout.LayoutString = resources.GetString("cmbUltimoCierre_DesignTimeLayout.LayoutString")
        Me.cmbUltimoCierre.DesignTimeLayout = cmbUltimoCierre_DesignTimeLayout
        Me.cmbUltimoCierre.DisabledBackColor = System.Drawing.Color.White
        Me.cmbUltimoCierre.Location = New System.Drawing.Point(304, 16)
        Me.cmbUltimoCierre.Name = "cmbUltimoCierre"
        Me.cmbUltimoCierre.SelectedIndex = -1
        Me.cmbUltimoCierre.SelectedItem = Nothing
        Me.cmbUltimoCierre.Size = New System.Drawing.Size(88, 21)
        Me.cmbUltimoCierre.TabIndex = 6
        '
        'lblUltimoCierre
        '
        Me.lblUltimoCierre.Location = New System.Drawing.Point(217, 16)
        Me.lblUltimoCierre.Name = "lblUltimoCierre"
        Me.lblUltimoCierre.Size = New System.Drawing.Size(83, 13)
        Me.lblUltimoCierre.TabIndex = 4
        Me.lblUltimoCierre.Text = "Ultimo Cierre"
        '
        'lblTipoApunte
        '
        Me.lblTipoApunte.Location = New System.Drawing.Point(217, 52)
        Me.lblTipoApunte.Name = "lblTipoApunte"
        Me.lblTipoApunte.Size = New System.Drawing.Size(75, 13)
        Me.lblTipoApunte.TabIndex = 2
        Me.lblTipoApunte.Text = "Tipo Apunte"
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(14, 16)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(40, 13)
        Me.lblFecha.TabIndex = 1
        Me.lblFecha.Text = "Fecha"
        '
        'cmbFecha
        '
        Me.cmbFecha.DisabledBackColor = System.Drawing.Color.White
        Me.cmbFecha.Location = New System.Drawing.Point(72, 16)
        Me.cmbFecha.Name = "cmbFecha"
        Me.cmbFecha.Size = New System.Drawing.Size(88, 21)
        Me.cmbFecha.TabIndex = 0
        '
        'lblIDEjercicio
        '
        Me.lblIDEjercicio.Location = New System.Drawing.Point(14, 48)
        Me.lblIDEjercicio.Name = "lblIDEjercicio"
        Me.lblIDEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblIDEjercicio.TabIndex = 10
        Me.lblIDEjercicio.Text = "Ejercicio"
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCCOrigen", "PlanContable", "IDCContable"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCCDestino", "PlanContable", "IDCContable")})
        GridEXLayoutData_ImageList_ImageStream_Reference_0.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEXLayoutData_ImageList_ImageStream_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid.EntityName = "RegularizacionExistencias"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.ImageSource = Janus.Windows.GridEX.ImageSource.ImageList
        Me.Grid.Location = New System.Drawing.Point(0, 89)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.Size = New System.Drawing.Size(688, 332)
        Me.Grid.TabIndex = 2
        Me.Grid.ViewName = ""
        '
        'RegEx
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "RegularizacionExistencias"
        Me.Name = "RegEx"
        Me.ViewName = "tbRegularizacionExistencias"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.pnlCriterios.ResumeLayout(False)
        Me.FraCriterios.ResumeLayout(False)
        Me.FraCriterios.PerformLayout()
        CType(Me.cmbEjercicio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoApunte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUltimoCierre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
