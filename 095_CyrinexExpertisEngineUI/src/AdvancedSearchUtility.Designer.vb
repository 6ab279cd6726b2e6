<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdvancedSearchUtility
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uiPanel1 = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.uipAdvSearch = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.uiPanel0 = New Janus.Windows.UI.Dock.UIPanel
        Me.uiPanel0Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.uipFilterResult = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.uiPanel2 = New Janus.Windows.UI.Dock.UIPanel
        Me.uiPanel2Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.AdvancedSearchPropertiesCtr1 = New AdvancedSearchPropertiesCtr
        Me.uiPanel3 = New Janus.Windows.UI.Dock.UIPanel
        Me.uiPanel3Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.AdvancedSearchCtr2 = New AdvancedSearchCtr
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel1.SuspendLayout()
        CType(Me.uipAdvSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipAdvSearch.SuspendLayout()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel0.SuspendLayout()
        Me.uiPanel0Container.SuspendLayout()
        CType(Me.uipFilterResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipFilterResult.SuspendLayout()
        CType(Me.uiPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel2.SuspendLayout()
        Me.uiPanel2Container.SuspendLayout()
        CType(Me.uiPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.uiPanel1.Id = New System.Guid("7ec56fda-5040-4001-a7ff-fe808f3c9fe1")
        Me.uiPanel1.StaticGroup = True
        Me.uipAdvSearch.Id = New System.Guid("f105b25c-7345-4113-9f64-0c82e97dfbd8")
        Me.uipAdvSearch.StaticGroup = True
        Me.uiPanel0.Id = New System.Guid("01a0aa93-8165-4866-bcaa-dc1f1d372966")
        Me.uipAdvSearch.Panels.Add(Me.uiPanel0)
        Me.uiPanel1.Panels.Add(Me.uipAdvSearch)
        Me.uipFilterResult.Id = New System.Guid("cef82b6d-dbea-4272-a5d1-3cf234fd63d9")
        Me.uipFilterResult.StaticGroup = True
        Me.uiPanel2.Id = New System.Guid("cc41f057-44df-4695-aeba-00b3d31b3b37")
        Me.uipFilterResult.Panels.Add(Me.uiPanel2)
        Me.uiPanel1.Panels.Add(Me.uipFilterResult)
        Me.UiPanelManager1.Panels.Add(Me.uiPanel1)
        '
        'Design Time Panel Info:
        '
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("7ec56fda-5040-4001-a7ff-fe808f3c9fe1"), Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigator, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(378, 274), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("f105b25c-7345-4113-9f64-0c82e97dfbd8"), New System.Guid("7ec56fda-5040-4001-a7ff-fe808f3c9fe1"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("01a0aa93-8165-4866-bcaa-dc1f1d372966"), New System.Guid("f105b25c-7345-4113-9f64-0c82e97dfbd8"), 118, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("cef82b6d-dbea-4272-a5d1-3cf234fd63d9"), New System.Guid("7ec56fda-5040-4001-a7ff-fe808f3c9fe1"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("cc41f057-44df-4695-aeba-00b3d31b3b37"), New System.Guid("cef82b6d-dbea-4272-a5d1-3cf234fd63d9"), 118, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("7ec56fda-5040-4001-a7ff-fe808f3c9fe1"), Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigator, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("f105b25c-7345-4113-9f64-0c82e97dfbd8"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("01a0aa93-8165-4866-bcaa-dc1f1d372966"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("cef82b6d-dbea-4272-a5d1-3cf234fd63d9"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("cc41f057-44df-4695-aeba-00b3d31b3b37"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("063dde67-df02-46d4-9f35-02627cb6a9e0"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("2b6f1e25-7a1e-46d4-9690-58c54347dfc2"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'uiPanel1
        '
        Me.uiPanel1.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.False
        Me.uiPanel1.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiPanel1.CaptionVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiPanel1.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiPanel1.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigator
        Me.uiPanel1.Location = New System.Drawing.Point(3, 3)
        Me.uiPanel1.Name = "uiPanel1"
        Me.uiPanel1.Size = New System.Drawing.Size(378, 274)
        Me.uiPanel1.TabIndex = 4
        '
        'uipAdvSearch
        '
        Me.uipAdvSearch.CaptionVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uipAdvSearch.Location = New System.Drawing.Point(0, 0)
        Me.uipAdvSearch.Name = "uipAdvSearch"
        Me.uipAdvSearch.Size = New System.Drawing.Size(378, 172)
        Me.uipAdvSearch.TabIndex = 4
        Me.uipAdvSearch.Text = "B. Avanzada"
        '
        'uiPanel0
        '
        Me.uiPanel0.CaptionVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiPanel0.InnerContainer = Me.uiPanel0Container
        Me.uiPanel0.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel0.Name = "uiPanel0"
        Me.uiPanel0.Size = New System.Drawing.Size(378, 172)
        Me.uiPanel0.TabIndex = 4
        Me.uiPanel0.Text = "Panel 0"
        '
        'uiPanel0Container
        '
        Me.uiPanel0Container.Controls.Add(Me.AdvancedSearchCtr2)
        Me.uiPanel0Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel0Container.Name = "uiPanel0Container"
        Me.uiPanel0Container.Size = New System.Drawing.Size(376, 170)
        Me.uiPanel0Container.TabIndex = 0
        '
        'uipFilterResult
        '
        Me.uipFilterResult.CaptionVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uipFilterResult.Location = New System.Drawing.Point(0, 0)
        Me.uipFilterResult.Name = "uipFilterResult"
        Me.uipFilterResult.Size = New System.Drawing.Size(378, 172)
        Me.uipFilterResult.TabIndex = 4
        Me.uipFilterResult.Text = "Configuración"
        '
        'uiPanel2
        '
        Me.uiPanel2.CaptionVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiPanel2.InnerContainer = Me.uiPanel2Container
        Me.uiPanel2.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel2.Name = "uiPanel2"
        Me.uiPanel2.Size = New System.Drawing.Size(378, 172)
        Me.uiPanel2.TabIndex = 4
        Me.uiPanel2.Text = "Panel 2"
        '
        'uiPanel2Container
        '
        Me.uiPanel2Container.Controls.Add(Me.AdvancedSearchPropertiesCtr1)
        Me.uiPanel2Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel2Container.Name = "uiPanel2Container"
        Me.uiPanel2Container.Size = New System.Drawing.Size(376, 170)
        Me.uiPanel2Container.TabIndex = 0
        '
        'AdvancedSearchPropertiesCtr1
        '
        Me.AdvancedSearchPropertiesCtr1.AdvancedSearchFields = Nothing
        Me.AdvancedSearchPropertiesCtr1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AdvancedSearchPropertiesCtr1.Location = New System.Drawing.Point(0, 0)
        Me.AdvancedSearchPropertiesCtr1.Name = "AdvancedSearchPropertiesCtr1"
        Me.AdvancedSearchPropertiesCtr1.Size = New System.Drawing.Size(376, 170)
        Me.AdvancedSearchPropertiesCtr1.TabIndex = 0
        '
        'uiPanel3
        '
        Me.uiPanel3.CaptionVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiPanel3.InnerContainer = Me.uiPanel3Container
        Me.uiPanel3.Location = New System.Drawing.Point(0, 22)
        Me.uiPanel3.Name = "uiPanel3"
        Me.uiPanel3.Size = New System.Drawing.Size(378, 118)
        Me.uiPanel3.TabIndex = 4
        Me.uiPanel3.Text = "Panel 3"
        '
        'uiPanel3Container
        '
        Me.uiPanel3Container.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel3Container.Name = "uiPanel3Container"
        Me.uiPanel3Container.Size = New System.Drawing.Size(378, 118)
        Me.uiPanel3Container.TabIndex = 0
        '
        'AdvancedSearchCtr2
        '
        Me.AdvancedSearchCtr2.AutoHideFilter = False
        Me.AdvancedSearchCtr2.BackColor = System.Drawing.Color.White
        Me.AdvancedSearchCtr2.DFFILENAME = Nothing
        Me.AdvancedSearchCtr2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AdvancedSearchCtr2.EntityName = Nothing
        Me.AdvancedSearchCtr2.KeepDataOnClose = True
        Me.AdvancedSearchCtr2.Location = New System.Drawing.Point(0, 0)
        Me.AdvancedSearchCtr2.Name = "AdvancedSearchCtr2"
        Me.AdvancedSearchCtr2.PredefinedFilter = Nothing
        Me.AdvancedSearchCtr2.RecursiveSearchField = Nothing
        Me.AdvancedSearchCtr2.Size = New System.Drawing.Size(376, 170)
        Me.AdvancedSearchCtr2.SourceObject = Nothing
        Me.AdvancedSearchCtr2.TabIndex = 0
        Me.AdvancedSearchCtr2.ViewName = Nothing
        '
        'AdvancedSearchUtility
        '
        Me.Controls.Add(Me.uiPanel1)
        Me.Name = "AdvancedSearchUtility"
        Me.Size = New System.Drawing.Size(384, 280)
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel1.ResumeLayout(False)
        CType(Me.uipAdvSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipAdvSearch.ResumeLayout(False)
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel0.ResumeLayout(False)
        Me.uiPanel0Container.ResumeLayout(False)
        CType(Me.uipFilterResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipFilterResult.ResumeLayout(False)
        CType(Me.uiPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel2.ResumeLayout(False)
        Me.uiPanel2Container.ResumeLayout(False)
        CType(Me.uiPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiPanel1 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uipAdvSearch As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uipFilterResult As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiPanel0 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel0Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel2 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel2Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel3 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel3Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents AdvancedSearchPropertiesCtr1 As AdvancedSearchPropertiesCtr
    Friend WithEvents AdvancedSearchCtr2 As AdvancedSearchCtr
End Class
