<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgMntoDisenos
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoDisenos))
        Dim grdVariables_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.ExecuteFilter = New Janus.Windows.UI.CommandBars.UICommand("ExecuteFilter")
        Me.ClearFilter = New Janus.Windows.UI.CommandBars.UICommand("ClearFilter")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.ExecuteFilter1 = New Janus.Windows.UI.CommandBars.UICommand("ExecuteFilter")
        Me.ClearFilter1 = New Janus.Windows.UI.CommandBars.UICommand("ClearFilter")
        Me.ShowFilterCriteria = New Janus.Windows.UI.CommandBars.UICommand("ShowFilterCriteria")
        Me.ShowFilterCriteria1 = New Janus.Windows.UI.CommandBars.UICommand("ShowFilterCriteria")
        Me.CabPanel = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtDescDiagrama = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDDiagrama = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.grdVariables = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CabPanel.suspendlayout()
        CType(Me.grdVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator4, Me.ExecuteFilter1, Me.ClearFilter1, Me.ShowFilterCriteria1})
        Me.ToolBar.Size = New System.Drawing.Size(648, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ExecuteFilter, Me.ClearFilter, Me.ShowFilterCriteria})
        '
        'GoFirst
        '
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        '
        'GoPrevious
        '
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        '
        'GoNext
        '
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        '
        'Delete
        '
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        '
        'Ok
        '
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        '
        'Print
        '
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Search
        '
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        '
        'Find
        '
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        '
        'Requery
        '
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.grdVariables)
        Me.MainPanel.Controls.Add(Me.CabPanel)
        Me.MainPanel.Size = New System.Drawing.Size(640, 348)
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me.MainPanel
        '
        'ExecuteFilter
        '
        Me.ExecuteFilter.Icon = CType(resources.GetObject("ExecuteFilter.Icon"), System.Drawing.Icon)
        Me.ExecuteFilter.Key = "ExecuteFilter"
        Me.ExecuteFilter.Name = "ExecuteFilter"
        Me.ExecuteFilter.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        Me.ClearFilter.Key = "ClearFilter"
        Me.ClearFilter.Name = "ClearFilter"
        Me.ClearFilter.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'ExecuteFilter1
        '
        Me.ExecuteFilter1.Key = "ExecuteFilter"
        Me.ExecuteFilter1.Name = "ExecuteFilter1"
        '
        'ClearFilter1
        '
        Me.ClearFilter1.Key = "ClearFilter"
        Me.ClearFilter1.Name = "ClearFilter1"
        '
        'ShowFilterCriteria
        '
        Me.ShowFilterCriteria.Icon = CType(resources.GetObject("ShowFilterCriteria.Icon"), System.Drawing.Icon)
        Me.ShowFilterCriteria.Key = "ShowFilterCriteria"
        Me.ShowFilterCriteria.Name = "ShowFilterCriteria"
        '
        'ShowFilterCriteria1
        '
        Me.ShowFilterCriteria1.Key = "ShowFilterCriteria"
        Me.ShowFilterCriteria1.Name = "ShowFilterCriteria1"
        '
        'CabPanel
        '
        Me.CabPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CabPanel.Controls.Add(Me.txtDescDiagrama)
        Me.CabPanel.Controls.Add(Me.Label1)
        Me.CabPanel.Controls.Add(Me.txtIDDiagrama)
        Me.CabPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.CabPanel.Location = New System.Drawing.Point(0, 0)
        Me.CabPanel.Name = "CabPanel"
        Me.CabPanel.Size = New System.Drawing.Size(640, 37)
        Me.CabPanel.TabIndex = 10
        '
        'txtDescDiagrama
        '
        Me.TryDataBinding(Me.txtDescDiagrama, New System.Windows.Forms.Binding("Text", Me, "DescConfiguracion", True))
        Me.txtDescDiagrama.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescDiagrama.Location = New System.Drawing.Point(113, 5)
        Me.txtDescDiagrama.Name = "txtDescDiagrama"
        Me.txtDescDiagrama.Size = New System.Drawing.Size(518, 21)
        Me.txtDescDiagrama.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Cód.:"
        '
        'txtIDDiagrama
        '
        Me.TryDataBinding(Me.txtIDDiagrama, New System.Windows.Forms.Binding("Text", Me, "Abreviatura", True))
        Me.txtIDDiagrama.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDDiagrama.Location = New System.Drawing.Point(48, 5)
        Me.txtIDDiagrama.MaxLength = 10
        Me.txtIDDiagrama.Name = "txtIDDiagrama"
        Me.txtIDDiagrama.Size = New System.Drawing.Size(59, 21)
        Me.txtIDDiagrama.TabIndex = 1
        '
        'grdVariables
        '
        Me.grdVariables.ColumnAutoResize = True
        grdVariables_DesignTimeLayout.LayoutString = resources.GetString("grdVariables_DesignTimeLayout.LayoutString")
        Me.grdVariables.DesignTimeLayout = grdVariables_DesignTimeLayout
        Me.grdVariables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdVariables.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdVariables.EntityName = "BdgDiagramaConfiguracionVariable"
        Me.grdVariables.KeyField = "IDConfiguracionVariable"
        Me.grdVariables.Location = New System.Drawing.Point(3, 40)
        Me.grdVariables.Name = "grdVariables"
        Me.grdVariables.PrimaryDataFields = "IDConfiguracion"
        Me.grdVariables.SecondaryDataFields = "IDConfiguracion"
        Me.grdVariables.Size = New System.Drawing.Size(634, 305)
        Me.grdVariables.TabIndex = 86
        Me.grdVariables.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grdVariables.ViewName = "vfrmBdgConfiguracionVariable"
        '
        'BdgMntoDiseños
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(648, 421)
        Me.EntityName = "BdgDiagramaConfiguracion"
        Me.FindTextField = "Abreviatura"
        Me.LastUsedDescFields = "Abreviatura"
        Me.Name = "BdgMntoDiseños"
        Me.NavigationFields = "Abreviatura"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CabPanel.ResumeLayout(False)
        Me.CabPanel.PerformLayout()
        CType(Me.grdVariables, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents ExecuteFilter As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ClearFilter As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ExecuteFilter1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ClearFilter1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ShowFilterCriteria As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CabPanel As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtDescDiagrama As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDDiagrama As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents grdVariables As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ShowFilterCriteria1 As Janus.Windows.UI.CommandBars.UICommand

End Class
