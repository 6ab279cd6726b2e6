<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIControlTurnosOperario
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboMes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIControlTurnosOperario))
        Dim cboAño_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.cboMes = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblMes = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboAño = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmdDiaLaborable = New Janus.Windows.UI.CommandBars.UICommand("cmdDiaLaborable")
        Me.cmdDiaFestivo = New Janus.Windows.UI.CommandBars.UICommand("cmdDiaFestivo")
        Me.cmdDiaVacacion = New Janus.Windows.UI.CommandBars.UICommand("cmdDiaVacacion")
        Me.cmdTipoDia = New Janus.Windows.UI.CommandBars.UICommand("cmdTipoDia")
        Me.cmdDiaLaborable1 = New Janus.Windows.UI.CommandBars.UICommand("cmdDiaLaborable")
        Me.cmdDiaFestivo1 = New Janus.Windows.UI.CommandBars.UICommand("cmdDiaFestivo")
        Me.cmdDiaVacacion1 = New Janus.Windows.UI.CommandBars.UICommand("cmdDiaVacacion")
        Me.MiContextMenu = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.cmdTipoDia1 = New Janus.Windows.UI.CommandBars.UICommand("cmdTipoDia")
        Me.cmAceptar = New Janus.Windows.UI.CommandBars.UICommand("cmAceptar")
        Me.cmdCancelar = New Janus.Windows.UI.CommandBars.UICommand("cmdCancelar")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmAceptar1 = New Janus.Windows.UI.CommandBars.UICommand("cmAceptar")
        Me.cmdCancelar1 = New Janus.Windows.UI.CommandBars.UICommand("cmdCancelar")
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboMes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MiContextMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cboMes)
        Me.FilterPanel.Controls.Add(Me.lblMes)
        Me.FilterPanel.Controls.Add(Me.cboAño)
        Me.FilterPanel.Controls.Add(Me.lblAño)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 230)
        Me.FilterPanel.Size = New System.Drawing.Size(647, 62)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(647, 230)
        '
        'Grid
        '
        GridEX_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX_DesignTimeLayout
        Me.Grid.EntityName = "CalendarioOperario"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Size = New System.Drawing.Size(647, 230)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdDiaLaborable, Me.cmdDiaFestivo, Me.cmdDiaVacacion, Me.cmdTipoDia, Me.cmAceptar, Me.cmdCancelar})
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.MiContextMenu})
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        '
        'Toolbar
        '
        Me.Toolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator2, Me.cmAceptar1, Me.cmdCancelar1})
        Me.Toolbar.Location = New System.Drawing.Point(49, 0)
        Me.Toolbar.Size = New System.Drawing.Size(255, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(647, 292)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(647, 292)
        '
        'cboMes
        '
        cboMes_DesignTimeLayout.LayoutString = resources.GetString("cboMes_DesignTimeLayout.LayoutString")
        Me.cboMes.DesignTimeLayout = cboMes_DesignTimeLayout
        Me.cboMes.DisabledBackColor = System.Drawing.Color.White
        Me.cboMes.Location = New System.Drawing.Point(164, 29)
        Me.cboMes.Name = "cboMes"
        Me.cboMes.SelectedIndex = -1
        Me.cboMes.SelectedItem = Nothing
        Me.cboMes.Size = New System.Drawing.Size(112, 21)
        Me.cboMes.TabIndex = 12
        '
        'lblMes
        '
        Me.lblMes.Location = New System.Drawing.Point(128, 31)
        Me.lblMes.Name = "lblMes"
        Me.lblMes.Size = New System.Drawing.Size(29, 13)
        Me.lblMes.TabIndex = 14
        Me.lblMes.Text = "Mes"
        '
        'cboAño
        '
        Me.cboAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDown
        cboAño_DesignTimeLayout.LayoutString = resources.GetString("cboAño_DesignTimeLayout.LayoutString")
        Me.cboAño.DesignTimeLayout = cboAño_DesignTimeLayout
        Me.cboAño.DisabledBackColor = System.Drawing.Color.White
        Me.cboAño.DisplayMember = "Año"
        Me.cboAño.Location = New System.Drawing.Point(48, 29)
        Me.cboAño.MaxLength = 4
        Me.cboAño.Name = "cboAño"
        Me.cboAño.SelectedIndex = -1
        Me.cboAño.SelectedItem = Nothing
        Me.cboAño.Size = New System.Drawing.Size(72, 21)
        Me.cboAño.TabIndex = 11
        Me.cboAño.ValueMember = "Año"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(15, 31)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 13
        Me.lblAño.Text = "Año"
        '
        'cmdDiaLaborable
        '
        Me.cmdDiaLaborable.Key = "cmdDiaLaborable"
        Me.cmdDiaLaborable.Name = "cmdDiaLaborable"
        Me.cmdDiaLaborable.Text = "Laborable"
        '
        'cmdDiaFestivo
        '
        Me.cmdDiaFestivo.Key = "cmdDiaFestivo"
        Me.cmdDiaFestivo.Name = "cmdDiaFestivo"
        Me.cmdDiaFestivo.Text = "Festivo"
        '
        'cmdDiaVacacion
        '
        Me.cmdDiaVacacion.Key = "cmdDiaVacacion"
        Me.cmdDiaVacacion.Name = "cmdDiaVacacion"
        Me.cmdDiaVacacion.Text = "Vacación"
        '
        'cmdTipoDia
        '
        Me.cmdTipoDia.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdDiaLaborable1, Me.cmdDiaFestivo1, Me.cmdDiaVacacion1})
        Me.cmdTipoDia.Key = "cmdTipoDia"
        Me.cmdTipoDia.Name = "cmdTipoDia"
        Me.cmdTipoDia.Text = "Tipo día"
        '
        'cmdDiaLaborable1
        '
        Me.cmdDiaLaborable1.Key = "cmdDiaLaborable"
        Me.cmdDiaLaborable1.Name = "cmdDiaLaborable1"
        '
        'cmdDiaFestivo1
        '
        Me.cmdDiaFestivo1.Key = "cmdDiaFestivo"
        Me.cmdDiaFestivo1.Name = "cmdDiaFestivo1"
        '
        'cmdDiaVacacion1
        '
        Me.cmdDiaVacacion1.Key = "cmdDiaVacacion"
        Me.cmdDiaVacacion1.Name = "cmdDiaVacacion1"
        '
        'MiContextMenu
        '
        Me.MiContextMenu.CommandManager = Me.UiCommandManager1
        Me.MiContextMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdTipoDia1})
        Me.MiContextMenu.Key = "MiContextMenu"
        '
        'cmdTipoDia1
        '
        Me.cmdTipoDia1.Key = "cmdTipoDia"
        Me.cmdTipoDia1.Name = "cmdTipoDia1"
        '
        'cmAceptar
        '
        Me.cmAceptar.Icon = CType(resources.GetObject("cmAceptar.Icon"), System.Drawing.Icon)
        Me.cmAceptar.Key = "cmAceptar"
        Me.cmAceptar.Name = "cmAceptar"
        Me.cmAceptar.ToolTipText = "Aceptar los cambios (F9)"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Icon = CType(resources.GetObject("cmdCancelar.Icon"), System.Drawing.Icon)
        Me.cmdCancelar.Key = "cmdCancelar"
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.ToolTipText = "Cancelar los cambios (F10)"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'cmAceptar1
        '
        Me.cmAceptar1.Key = "cmAceptar"
        Me.cmAceptar1.Name = "cmAceptar1"
        '
        'cmdCancelar1
        '
        Me.cmdCancelar1.Key = "cmdCancelar"
        Me.cmdCancelar1.Name = "cmdCancelar1"
        '
        'CIControlTurnosOperario
        '
        Me.AllowDynamicFilter = False
        Me.ClientSize = New System.Drawing.Size(655, 380)
        Me.EntityName = "CalendarioOperario"
        Me.Name = "CIControlTurnosOperario"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboMes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MiContextMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboMes As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblMes As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cboAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmdDiaLaborable As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdDiaFestivo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdDiaVacacion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdTipoDia As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdDiaLaborable1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdDiaFestivo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdDiaVacacion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MiContextMenu As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents cmdTipoDia1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmAceptar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdCancelar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmAceptar1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdCancelar1 As Janus.Windows.UI.CommandBars.UICommand

End Class
