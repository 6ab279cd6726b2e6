Partial Class DocSearch
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ExplorerBarGroup1 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarGroup2 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarGroup3 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarGroup4 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarGroup5 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Me.ExplorerBarContainerControl1 = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl
        Me.btnSearch = New Button
        Me.txtSearch = New TextBox
        Me.ExplorerBarContainerControl2 = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl
        Me.AlertManager1 = New AlertManager
        Me.ExplorerBarContainerControl3 = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl
        Me.Panel1 = New Panel
        Me.pnResults = New Panel
        Me.ExplorerBar1 = New Janus.Windows.ExplorerBar.ExplorerBar
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.eleAddToFavorite = New Janus.Windows.UI.CommandBars.UICommand("eleAddToFavorite")
        Me.eleRemoveFromFavorite = New Janus.Windows.UI.CommandBars.UICommand("eleRemoveFromFavorite")
        Me.eleOpenProgram = New Janus.Windows.UI.CommandBars.UICommand("eleOpenProgram")
        Me.grpResults = New Janus.Windows.UI.CommandBars.UICommand("grpResults")
        Me.grpLastUsed = New Janus.Windows.UI.CommandBars.UICommand("grpLastUsed")
        Me.grpFavorite = New Janus.Windows.UI.CommandBars.UICommand("grpFavorite")
        Me.ctmFavorite = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.eleOpenProgram1 = New Janus.Windows.UI.CommandBars.UICommand("eleOpenProgram")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.eleRemoveFromFavorite1 = New Janus.Windows.UI.CommandBars.UICommand("eleRemoveFromFavorite")
        Me.ctmSearch = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.eleOpenProgram2 = New Janus.Windows.UI.CommandBars.UICommand("eleOpenProgram")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.eleAddToFavorite1 = New Janus.Windows.UI.CommandBars.UICommand("eleAddToFavorite")
        Me.ctmExploreBar = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.grpResults1 = New Janus.Windows.UI.CommandBars.UICommand("grpResults")
        Me.grpFavorite1 = New Janus.Windows.UI.CommandBars.UICommand("grpFavorite")
        Me.grpLastUsed1 = New Janus.Windows.UI.CommandBars.UICommand("grpLastUsed")
        Me.ctmLastUsed = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.eleOpenProgram3 = New Janus.Windows.UI.CommandBars.UICommand("eleOpenProgram")
        Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.eleAddToFavorite2 = New Janus.Windows.UI.CommandBars.UICommand("eleAddToFavorite")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.ExplorerBarContainerControl1.SuspendLayout()
        Me.ExplorerBarContainerControl2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnResults.SuspendLayout()
        CType(Me.ExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExplorerBar1.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctmFavorite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctmSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctmExploreBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctmLastUsed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ExplorerBarContainerControl1
        '
        Me.ExplorerBarContainerControl1.Controls.Add(Me.btnSearch)
        Me.ExplorerBarContainerControl1.Controls.Add(Me.txtSearch)
        Me.ExplorerBarContainerControl1.Location = New System.Drawing.Point(8, 7)
        Me.ExplorerBarContainerControl1.Name = "ExplorerBarContainerControl1"
        Me.ExplorerBarContainerControl1.Size = New System.Drawing.Size(320, 35)
        Me.ExplorerBarContainerControl1.TabIndex = 1
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.BackColor = System.Drawing.Color.FromArgb(238, 238, 238)
        Me.btnSearch.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSearch.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.ForeColor = System.Drawing.Color.FromArgb(96, 96, 80)
        Me.btnSearch.Location = New System.Drawing.Point(259, 7)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(58, 21)
        Me.btnSearch.TabIndex = 12
        Me.btnSearch.Text = "Buscar"
        Me.btnSearch.UseThemes = True
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.DisabledBackColor = System.Drawing.Color.White
        Me.txtSearch.Location = New System.Drawing.Point(3, 7)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(255, 21)
        Me.txtSearch.TabIndex = 0
        '
        'ExplorerBarContainerControl2
        '
        Me.ExplorerBarContainerControl2.AutoSize = True
        Me.ExplorerBarContainerControl2.Controls.Add(Me.AlertManager1)
        Me.ExplorerBarContainerControl2.Location = New System.Drawing.Point(8, 173)
        Me.ExplorerBarContainerControl2.Name = "ExplorerBarContainerControl2"
        Me.ExplorerBarContainerControl2.Size = New System.Drawing.Size(320, 424)
        Me.ExplorerBarContainerControl2.TabIndex = 5
        '
        'AlertManager1
        '
        Me.AlertManager1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AlertManager1.Location = New System.Drawing.Point(0, 0)
        Me.AlertManager1.Name = "AlertManager1"
        Me.AlertManager1.Size = New System.Drawing.Size(320, 424)
        Me.AlertManager1.TabIndex = 0
        '
        'ExplorerBarContainerControl3
        '
        Me.ExplorerBarContainerControl3.Location = New System.Drawing.Point(0, 0)
        Me.ExplorerBarContainerControl3.Name = "ExplorerBarContainerControl3"
        Me.ExplorerBarContainerControl3.Size = New System.Drawing.Size(0, 0)
        Me.ExplorerBarContainerControl3.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pnResults)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(336, 600)
        Me.Panel1.TabIndex = 0
        '
        'pnResults
        '
        Me.pnResults.Controls.Add(Me.ExplorerBar1)
        Me.pnResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnResults.Location = New System.Drawing.Point(0, 0)
        Me.pnResults.Name = "pnResults"
        Me.pnResults.Size = New System.Drawing.Size(336, 600)
        Me.pnResults.TabIndex = 2
        '
        'ExplorerBar1
        '
        Me.ExplorerBar1.Controls.Add(Me.ExplorerBarContainerControl1)
        Me.ExplorerBar1.Controls.Add(Me.ExplorerBarContainerControl3)
        Me.ExplorerBar1.Controls.Add(Me.ExplorerBarContainerControl2)
        Me.ExplorerBar1.Dock = System.Windows.Forms.DockStyle.Fill
        ExplorerBarGroup1.Container = True
        ExplorerBarGroup1.ContainerControl = Me.ExplorerBarContainerControl1
        ExplorerBarGroup1.ContainerHeight = 36
        ExplorerBarGroup1.Key = "grpSearch"
        ExplorerBarGroup1.ShowGroupCaption = False
        ExplorerBarGroup1.Text = "Palabra a Buscar"
        ExplorerBarGroup2.ContainerHeight = 0
        ExplorerBarGroup2.Expanded = False
        ExplorerBarGroup2.Key = "grpResults"
        ExplorerBarGroup2.ShowGroupBorder = Janus.Windows.ExplorerBar.TriState.[False]
        ExplorerBarGroup2.StateStyles.FormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ExplorerBarGroup2.Text = "Resultados de la búsqueda"
        ExplorerBarGroup3.Expanded = False
        ExplorerBarGroup3.Key = "grpFavorite"
        ExplorerBarGroup3.StateStyles.FormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ExplorerBarGroup3.Text = "Favoritos"
        ExplorerBarGroup4.Expanded = False
        ExplorerBarGroup4.Key = "grpLastUsed"
        ExplorerBarGroup4.StateStyles.FormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ExplorerBarGroup4.Text = "Ultimos usados"
        ExplorerBarGroup5.Container = True
        ExplorerBarGroup5.ContainerControl = Me.ExplorerBarContainerControl2
        ExplorerBarGroup5.ContainerHeight = 425
        ExplorerBarGroup5.Key = "grpAlerts"
        ExplorerBarGroup5.StateStyles.FormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ExplorerBarGroup5.Text = "Alertas"
        Me.ExplorerBar1.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {ExplorerBarGroup1, ExplorerBarGroup2, ExplorerBarGroup3, ExplorerBarGroup4, ExplorerBarGroup5})
        Me.ExplorerBar1.Location = New System.Drawing.Point(0, 0)
        Me.ExplorerBar1.Name = "ExplorerBar1"
        Me.ExplorerBar1.Size = New System.Drawing.Size(336, 600)
        Me.ExplorerBar1.TabIndex = 1
        Me.ExplorerBar1.Text = "ExplorerBar1"
        Me.ExplorerBar1.VisualStyle = Janus.Windows.ExplorerBar.VisualStyle.VS2005
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.eleAddToFavorite, Me.eleRemoveFromFavorite, Me.eleOpenProgram, Me.grpResults, Me.grpLastUsed, Me.grpFavorite})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.ctmFavorite, Me.ctmSearch, Me.ctmExploreBar, Me.ctmLastUsed})
        Me.UiCommandManager1.Id = New System.Guid("c8d8c1fb-14bb-4ee4-b925-382d05209e8a")
        Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
        Me.UiCommandManager1.RightRebar = Me.RightRebar1
        Me.UiCommandManager1.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UiCommandManager1
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 0)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'eleAddToFavorite
        '
        Me.eleAddToFavorite.Key = "eleAddToFavorite"
        Me.eleAddToFavorite.Name = "eleAddToFavorite"
        Me.eleAddToFavorite.Text = "Añadir a Favoritos"
        '
        'eleRemoveFromFavorite
        '
        Me.eleRemoveFromFavorite.Key = "eleRemoveFromFavorite"
        Me.eleRemoveFromFavorite.Name = "eleRemoveFromFavorite"
        Me.eleRemoveFromFavorite.Text = "Eliminar"
        '
        'eleOpenProgram
        '
        Me.eleOpenProgram.Key = "eleOpenProgram"
        Me.eleOpenProgram.Name = "eleOpenProgram"
        Me.eleOpenProgram.Text = "Ir a"
        '
        'grpResults
        '
        Me.grpResults.Checked = Janus.Windows.UI.InheritableBoolean.[True]
        Me.grpResults.Key = "grpResults"
        Me.grpResults.Name = "grpResults"
        Me.grpResults.Text = "Búsqueda"
        '
        'grpLastUsed
        '
        Me.grpLastUsed.Checked = Janus.Windows.UI.InheritableBoolean.[True]
        Me.grpLastUsed.Key = "grpLastUsed"
        Me.grpLastUsed.Name = "grpLastUsed"
        Me.grpLastUsed.Text = "Ultimos usados"
        '
        'grpFavorite
        '
        Me.grpFavorite.Checked = Janus.Windows.UI.InheritableBoolean.[True]
        Me.grpFavorite.Key = "grpFavorite"
        Me.grpFavorite.Name = "grpFavorite"
        Me.grpFavorite.Text = "Favoritos"
        '
        'ctmFavorite
        '
        Me.ctmFavorite.CommandManager = Me.UiCommandManager1
        Me.ctmFavorite.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.eleOpenProgram1, Me.Separator1, Me.eleRemoveFromFavorite1})
        Me.ctmFavorite.Key = "ctmFavorite"
        '
        'eleOpenProgram1
        '
        Me.eleOpenProgram1.Key = "eleOpenProgram"
        Me.eleOpenProgram1.Name = "eleOpenProgram1"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'eleRemoveFromFavorite1
        '
        Me.eleRemoveFromFavorite1.Key = "eleRemoveFromFavorite"
        Me.eleRemoveFromFavorite1.Name = "eleRemoveFromFavorite1"
        '
        'ctmSearch
        '
        Me.ctmSearch.CommandManager = Me.UiCommandManager1
        Me.ctmSearch.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.eleOpenProgram2, Me.Separator2, Me.eleAddToFavorite1})
        Me.ctmSearch.Key = "ctmSearch"
        '
        'eleOpenProgram2
        '
        Me.eleOpenProgram2.Key = "eleOpenProgram"
        Me.eleOpenProgram2.Name = "eleOpenProgram2"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'eleAddToFavorite1
        '
        Me.eleAddToFavorite1.Key = "eleAddToFavorite"
        Me.eleAddToFavorite1.Name = "eleAddToFavorite1"
        '
        'ctmExploreBar
        '
        Me.ctmExploreBar.CommandManager = Me.UiCommandManager1
        Me.ctmExploreBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.grpResults1, Me.grpFavorite1, Me.grpLastUsed1})
        Me.ctmExploreBar.Key = "ctmExploreBar"
        '
        'grpResults1
        '
        Me.grpResults1.Key = "grpResults"
        Me.grpResults1.Name = "grpResults1"
        '
        'grpFavorite1
        '
        Me.grpFavorite1.Key = "grpFavorite"
        Me.grpFavorite1.Name = "grpFavorite1"
        '
        'grpLastUsed1
        '
        Me.grpLastUsed1.Key = "grpLastUsed"
        Me.grpLastUsed1.Name = "grpLastUsed1"
        '
        'ctmLastUsed
        '
        Me.ctmLastUsed.CommandManager = Me.UiCommandManager1
        Me.ctmLastUsed.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.eleOpenProgram3, Me.Separator3, Me.eleAddToFavorite2})
        Me.ctmLastUsed.Key = "ctmLastUsed"
        '
        'eleOpenProgram3
        '
        Me.eleOpenProgram3.Key = "eleOpenProgram"
        Me.eleOpenProgram3.Name = "eleOpenProgram3"
        '
        'Separator3
        '
        Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator3.Key = "Separator"
        Me.Separator3.Name = "Separator3"
        '
        'eleAddToFavorite2
        '
        Me.eleAddToFavorite2.Key = "eleAddToFavorite"
        Me.eleAddToFavorite2.Name = "eleAddToFavorite2"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UiCommandManager1
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(336, 0)
        '
        'DocSearch
        '
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TopRebar1)
        Me.Name = "DocSearch"
        Me.Size = New System.Drawing.Size(336, 600)
        Me.ExplorerBarContainerControl1.ResumeLayout(False)
        Me.ExplorerBarContainerControl1.PerformLayout()
        Me.ExplorerBarContainerControl2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pnResults.ResumeLayout(False)
        CType(Me.ExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExplorerBar1.ResumeLayout(False)
        Me.ExplorerBar1.PerformLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctmFavorite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctmSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctmExploreBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctmLastUsed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents pnResults As Panel
    Friend WithEvents ExplorerBar1 As Janus.Windows.ExplorerBar.ExplorerBar
    Friend WithEvents ExplorerBarContainerControl1 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents txtSearch As TextBox
    Friend WithEvents btnSearch As Button
    Friend WithEvents ExplorerBarContainerControl3 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents eleAddToFavorite As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleRemoveFromFavorite As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleOpenProgram As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleRemoveFromFavorite1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleOpenProgram1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleOpenProgram2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleAddToFavorite1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ctmFavorite As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents ctmSearch As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents grpResults As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents grpLastUsed As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents grpFavorite As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ctmExploreBar As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents grpResults1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents grpLastUsed1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents grpFavorite1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ctmLastUsed As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents eleAddToFavorite2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleOpenProgram3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ExplorerBarContainerControl2 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents AlertManager1 As AlertManager
    Friend WithEvents Separator3 As Janus.Windows.UI.CommandBars.UICommand
End Class
