Imports Cyrinex.Expertis.Engine.UI.Resources

Partial Public Class CIMnto
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Descartar invalidaciones de formulario para limpiar la lista de componentes.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIMnto))
        Me.FilterPanel = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CIMntoGridPanel = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ShowFilterPanel = New Janus.Windows.UI.CommandBars.UICommand("ShowFilterPanel")
        Me.cmdShowFilterPanel1 = New Janus.Windows.UI.CommandBars.UICommand("ShowFilterPanel")
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ShowFilterPanel})
        Me.UiCommandManager1.ContainerControl = Me
        '
        'CheckAll
        '
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Text = ""
        '
        'UncheckAll
        '
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Text = ""
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        Me.ExecuteQuery.Text = ""
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Text = ""
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        Me.ClearFilter.Text = ""
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        Me.Export.Text = ""
        '
        'Toolbar
        '
        Me.Toolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdShowFilterPanel1})
        Me.Toolbar.Size = New System.Drawing.Size(241, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        Me.Menubar.Size = New System.Drawing.Size(49, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.CIMntoGridPanel)
        Me.MainPanel.Controls.Add(Me.FilterPanel)
        Me.MainPanel.Size = New System.Drawing.Size(536, 269)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(536, 269)

        '
        'FilterPanel
        '
        Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FilterPanel.Location = New System.Drawing.Point(0, 189)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(536, 80)
        Me.FilterPanel.TabIndex = 0
        Me.FilterPanel.TabStop = False
        Me.FilterPanel.Text = "Criterios de Selección"
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.Grid)
        Me.CIMntoGridPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CIMntoGridPanel.Location = New System.Drawing.Point(0, 0)
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(536, 189)
        Me.CIMntoGridPanel.TabIndex = 1
        '
        'Grid
        '
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EntityName = Nothing
        Me.Grid.Filter = CType(resources.GetObject("Grid.Filter"), Cyrinex.Expertis.Engine.Filter)
        Me.Grid.Location = New System.Drawing.Point(0, 0)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.Size = New System.Drawing.Size(536, 189)
        Me.Grid.TabIndex = 0
        Me.Grid.ViewName = Nothing
        '
        'ShowFilterPanel
        '
        Me.ShowFilterPanel.Key = "ShowFilterPanel"
        Me.ShowFilterPanel.Name = "ShowFilterPanel"
        Me.ShowFilterPanel.Text = "Ver Criterios"
        '
        'cmdShowFilterPanel1
        '
        Me.cmdShowFilterPanel1.Key = "ShowFilterPanel"
        Me.cmdShowFilterPanel1.Name = "cmdShowFilterPanel1"
        '
        'CIMnto
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 357)
        Me.Name = "CIMnto"
        Me.Text = "CIMnto"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents FilterPanel As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents CIMntoGridPanel As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents cmdShowFilterPanel1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ShowFilterPanel As Janus.Windows.UI.CommandBars.UICommand

End Class
