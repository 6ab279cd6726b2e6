<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgDgrmNave
    Inherits Expertis.Engine.UI.SimpleMnto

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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgDgrmNave))
        Me.BdgOrigenVino1 = New BdgOrigenVino
        Me.MnuCtxDpst = New System.Windows.Forms.ContextMenu
        Me.MnuCtxDpstLocked = New System.Windows.Forms.MenuItem
        Me.MnuCtxDpstColor = New System.Windows.Forms.MenuItem
        Me.MnuCtxDpstColorArt = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MnuCtxDesglose = New System.Windows.Forms.MenuItem
        Me.MnuCtxCostevendimia = New System.Windows.Forms.MenuItem
        Me.MnuCtxVerCostevendimia = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MnuCtxDpstDel = New System.Windows.Forms.MenuItem
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uiDataPanel = New Janus.Windows.UI.Dock.UIPanel
        Me.uiDataPanelContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.CabPanel = New Cyrinex.Expertis.Engine.UI.Panel
        Me.UnderLineLabel1 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PaintPanel = New Cyrinex.Expertis.Application.ERP.Bodega.PaintPanel
        Me.FilterCriteriaDiagrama1 = New Cyrinex.Expertis.Application.ERP.Bodega.FilterCriteriaDiagrama
        Me.ExecuteFilter = New Janus.Windows.UI.CommandBars.UICommand("ExecuteFilter")
        Me.ClearFilter = New Janus.Windows.UI.CommandBars.UICommand("ClearFilter")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.ExecuteFilter1 = New Janus.Windows.UI.CommandBars.UICommand("ExecuteFilter")
        Me.ClearFilter1 = New Janus.Windows.UI.CommandBars.UICommand("ClearFilter")
        Me.ShowFilterCriteria = New Janus.Windows.UI.CommandBars.UICommand("ShowFilterCriteria")
        Me.ShowFilterCriteria1 = New Janus.Windows.UI.CommandBars.UICommand("ShowFilterCriteria")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiDataPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiDataPanel.SuspendLayout()
        Me.uiDataPanelContainer.SuspendLayout()
        Me.CabPanel.suspendlayout()
        Me.Panel1.suspendlayout()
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
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Controls.Add(Me.uiDataPanel)
        Me.MainPanel.Size = New System.Drawing.Size(640, 348)
        '
        'BdgOrigenVino1
        '
        Me.BdgOrigenVino1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.BdgOrigenVino1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BdgOrigenVino1.Location = New System.Drawing.Point(0, 0)
        Me.BdgOrigenVino1.MaximizeControlEnabled = False
        Me.BdgOrigenVino1.Name = "BdgOrigenVino1"
        Me.BdgOrigenVino1.Size = New System.Drawing.Size(264, 318)
        Me.BdgOrigenVino1.TabIndex = 1
        Me.BdgOrigenVino1.VisibleAbrirLote = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MnuCtxDpst
        '
        Me.MnuCtxDpst.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuCtxDpstLocked, Me.MnuCtxDpstColor, Me.MnuCtxDpstColorArt, Me.MenuItem1, Me.MnuCtxDesglose, Me.MnuCtxCostevendimia, Me.MnuCtxVerCostevendimia, Me.MenuItem2, Me.MnuCtxDpstDel})
        '
        'MnuCtxDpstLocked
        '
        Me.MnuCtxDpstLocked.Index = 0
        Me.MnuCtxDpstLocked.Text = "Bloqueado"
        '
        'MnuCtxDpstColor
        '
        Me.MnuCtxDpstColor.Index = 1
        Me.MnuCtxDpstColor.Text = "Color del Depósito"
        '
        'MnuCtxDpstColorArt
        '
        Me.MnuCtxDpstColorArt.Index = 2
        Me.MnuCtxDpstColorArt.Text = "Color del Artículo"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = "-"
        '
        'MnuCtxDesglose
        '
        Me.MnuCtxDesglose.Index = 4
        Me.MnuCtxDesglose.Text = "Desglose de Costes"
        '
        'MnuCtxCostevendimia
        '
        Me.MnuCtxCostevendimia.Index = 5
        Me.MnuCtxCostevendimia.Text = "Lanzar Coste Elaboración"
        '
        'MnuCtxVerCostevendimia
        '
        Me.MnuCtxVerCostevendimia.Index = 6
        Me.MnuCtxVerCostevendimia.Text = "Ver Histórico Coste Vendimia"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 7
        Me.MenuItem2.Text = "-"
        '
        'MnuCtxDpstDel
        '
        Me.MnuCtxDpstDel.Index = 8
        Me.MnuCtxDpstDel.Text = "Quitar Depósito"
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me.MainPanel
        Me.uiDataPanel.Id = New System.Guid("ece296cc-5700-4093-8a04-0c3ae103d5ae")
        Me.UiPanelManager1.Panels.Add(Me.uiDataPanel)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("ece296cc-5700-4093-8a04-0c3ae103d5ae"), Janus.Windows.UI.Dock.PanelDockStyle.Right, New System.Drawing.Size(270, 342), True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("c8e07010-cc88-47a6-b10c-8d9dfafb9335"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("970cd847-0689-4448-9b0b-307e4d92afcb"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("5570806b-13a6-4ae9-ac0e-fd63e9b3c6f1"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("0ace89c2-fbd2-4488-8a03-0eed196400b8"), Janus.Windows.UI.Dock.PanelGroupStyle.LightTab, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("5c3b1e50-3c91-40a2-a07c-edb4994c3956"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("ece296cc-5700-4093-8a04-0c3ae103d5ae"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'uiDataPanel
        '
        Me.uiDataPanel.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiDataPanel.InnerContainer = Me.uiDataPanelContainer
        Me.uiDataPanel.Location = New System.Drawing.Point(367, 3)
        Me.uiDataPanel.Name = "uiDataPanel"
        Me.uiDataPanel.Size = New System.Drawing.Size(270, 342)
        Me.uiDataPanel.TabIndex = 4
        Me.uiDataPanel.Text = "Datos"
        '
        'uiDataPanelContainer
        '
        Me.uiDataPanelContainer.Controls.Add(Me.BdgOrigenVino1)
        Me.uiDataPanelContainer.Location = New System.Drawing.Point(5, 23)
        Me.uiDataPanelContainer.Name = "uiDataPanelContainer"
        Me.uiDataPanelContainer.Size = New System.Drawing.Size(264, 318)
        Me.uiDataPanelContainer.TabIndex = 0
        '
        'CabPanel
        '
        Me.CabPanel.Controls.Add(Me.UnderLineLabel1)
        Me.CabPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.CabPanel.Location = New System.Drawing.Point(0, 0)
        Me.CabPanel.Name = "CabPanel"
        Me.CabPanel.Size = New System.Drawing.Size(364, 24)
        Me.CabPanel.TabIndex = 9
        '
        'UnderLineLabel1
        '
        Me.TryDataBinding(Me.UnderLineLabel1, New System.Windows.Forms.Binding("Text", Me, "DescNave", True))
        Me.UnderLineLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UnderLineLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UnderLineLabel1.Name = "UnderLineLabel1"
        Me.UnderLineLabel1.Size = New System.Drawing.Size(364, 24)
        Me.UnderLineLabel1.TabIndex = 0
        Me.UnderLineLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PaintPanel)
        Me.Panel1.Controls.Add(Me.FilterCriteriaDiagrama1)
        Me.Panel1.Controls.Add(Me.CabPanel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(364, 342)
        Me.Panel1.TabIndex = 10
        '
        'PaintPanel
        '
        Me.PaintPanel.AutoScroll = True
        Me.PaintPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PaintPanel.HScroll = False
        Me.PaintPanel.Location = New System.Drawing.Point(0, 24)
        Me.PaintPanel.Name = "PaintPanel"
        Me.PaintPanel.Size = New System.Drawing.Size(364, 198)
        Me.PaintPanel.TabIndex = 15
        Me.PaintPanel.VScroll = False
        '
        'FilterCriteriaDiagrama1
        '
        Me.FilterCriteriaDiagrama1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FilterCriteriaDiagrama1.Location = New System.Drawing.Point(0, 222)
        Me.FilterCriteriaDiagrama1.Name = "FilterCriteriaDiagrama1"
        Me.FilterCriteriaDiagrama1.Size = New System.Drawing.Size(364, 120)
        Me.FilterCriteriaDiagrama1.TabIndex = 14
        Me.FilterCriteriaDiagrama1.Visible = False
        '
        'ExecuteFilter
        '
        Me.ExecuteFilter.Icon = CType(resources.GetObject("ExecuteFilter.Icon"), System.Drawing.Icon)
        Me.ExecuteFilter.Key = "ExecuteFilter"
        Me.ExecuteFilter.Name = "ExecuteFilter"
        Me.ExecuteFilter.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        Me.ClearFilter.Key = "ClearFilter"
        Me.ClearFilter.Name = "ClearFilter"
        Me.ClearFilter.Visible = Janus.Windows.UI.InheritableBoolean.[False]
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
        'BdgDgrmNave
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(648, 421)
        Me.EntityName = "BdgNave"
        Me.Name = "BdgDgrmNave"
        Me.NavigationFields = "IDNave"
        Me.ViewName = "tbBdgNave"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiDataPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiDataPanel.ResumeLayout(False)
        Me.uiDataPanelContainer.ResumeLayout(False)
        Me.CabPanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BdgOrigenVino1 As BdgOrigenVino
    Friend WithEvents MnuCtxDpst As System.Windows.Forms.ContextMenu
    Friend WithEvents MnuCtxDpstLocked As System.Windows.Forms.MenuItem
    Friend WithEvents MnuCtxDpstColor As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuCtxDesglose As System.Windows.Forms.MenuItem
    Friend WithEvents MnuCtxCostevendimia As System.Windows.Forms.MenuItem
    Friend WithEvents MnuCtxVerCostevendimia As System.Windows.Forms.MenuItem
    Friend WithEvents MnuCtxDpstColorArt As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuCtxDpstDel As System.Windows.Forms.MenuItem
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiDataPanel As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiDataPanelContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents CabPanel As Expertis.Engine.UI.Panel
    Friend WithEvents UnderLineLabel1 As Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Panel1 As Expertis.Engine.UI.Panel
    Friend WithEvents ExecuteFilter As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ClearFilter As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ExecuteFilter1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ClearFilter1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ShowFilterCriteria As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ShowFilterCriteria1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents FilterCriteriaDiagrama1 As Cyrinex.Expertis.Application.ERP.Bodega.FilterCriteriaDiagrama
    Friend WithEvents PaintPanel As Cyrinex.Expertis.Application.ERP.Bodega.PaintPanel

End Class
