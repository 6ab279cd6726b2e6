Partial Friend Class ReportViewer
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents crv As CrystalDecisions.Windows.Forms.CrystalReportViewer

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents ExportToMail As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ExportToMail1 As Janus.Windows.UI.CommandBars.UICommand
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.crv = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.ReportViewerCommandManager = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.ReportViewerToolbar = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.Export1 = New Janus.Windows.UI.CommandBars.UICommand("Export")
        Me.Print1 = New Janus.Windows.UI.CommandBars.UICommand("Print")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.GoFirstPage1 = New Janus.Windows.UI.CommandBars.UICommand("GoFirstPage")
        Me.GoPreviousPage1 = New Janus.Windows.UI.CommandBars.UICommand("GoPreviousPage")
        Me.GoNextPage1 = New Janus.Windows.UI.CommandBars.UICommand("GoNextPage")
        Me.GoLastPage1 = New Janus.Windows.UI.CommandBars.UICommand("GoLastPage")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Label11 = New Janus.Windows.UI.CommandBars.UICommand("Label1")
        Me.GoToPage1 = New Janus.Windows.UI.CommandBars.UICommand("GoToPage")
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.SearchText1 = New Janus.Windows.UI.CommandBars.UICommand("SearchText")
        Me.Search1 = New Janus.Windows.UI.CommandBars.UICommand("Search")
        Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Zoom1 = New Janus.Windows.UI.CommandBars.UICommand("Zoom")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Export = New Janus.Windows.UI.CommandBars.UICommand("Export")
        Me.Print = New Janus.Windows.UI.CommandBars.UICommand("Print")
        Me.GoFirstPage = New Janus.Windows.UI.CommandBars.UICommand("GoFirstPage")
        Me.GoPreviousPage = New Janus.Windows.UI.CommandBars.UICommand("GoPreviousPage")
        Me.GoNextPage = New Janus.Windows.UI.CommandBars.UICommand("GoNextPage")
        Me.GoLastPage = New Janus.Windows.UI.CommandBars.UICommand("GoLastPage")
        Me.SearchText = New Janus.Windows.UI.CommandBars.UICommand("SearchText")
        Me.Search = New Janus.Windows.UI.CommandBars.UICommand("Search")
        Me.Zoom = New Janus.Windows.UI.CommandBars.UICommand("Zoom")
        Me.GoToPage = New Janus.Windows.UI.CommandBars.UICommand("GoToPage")
        Me.Label1 = New Janus.Windows.UI.CommandBars.UICommand("Label1")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.ExportToMail = New Janus.Windows.UI.CommandBars.UICommand("ExportToMail")
        Me.ExportToMail1 = New Janus.Windows.UI.CommandBars.UICommand("ExportToMail")
        CType(Me.ReportViewerCommandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportViewerToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'crv
        '
        Me.crv.ActiveViewIndex = -1
        Me.crv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crv.DisplayGroupTree = False
        Me.crv.DisplayToolbar = False
        Me.crv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crv.Location = New System.Drawing.Point(0, 28)
        Me.crv.Name = "crv"
        Me.crv.ShowGroupTreeButton = False
        Me.crv.Size = New System.Drawing.Size(708, 333)
        Me.crv.TabIndex = 4
        Me.crv.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        '
        'ReportViewerCommandManager
        '
        Me.ReportViewerCommandManager.AllowCustomize = Janus.Windows.UI.InheritableBoolean.False
        Me.ReportViewerCommandManager.AllowMerge = False
        Me.ReportViewerCommandManager.BottomRebar = Me.BottomRebar1
        Me.ReportViewerCommandManager.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.ReportViewerToolbar})
        Me.ReportViewerCommandManager.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Export, Me.Print, Me.GoFirstPage, Me.GoPreviousPage, Me.GoNextPage, Me.GoLastPage, Me.SearchText, Me.Search, Me.Zoom, Me.GoToPage, Me.Label1, Me.ExportToMail})
        Me.ReportViewerCommandManager.ContainerControl = Me
        Me.ReportViewerCommandManager.Id = New System.Guid("ff5b75e6-c875-4e49-96b4-c78ce7aac41d")
        Me.ReportViewerCommandManager.LeftRebar = Me.LeftRebar1
        Me.ReportViewerCommandManager.RightRebar = Me.RightRebar1
        Me.ReportViewerCommandManager.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.ReportViewerCommandManager
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 361)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(708, 0)
        '
        'ReportViewerToolbar
        '
        Me.ReportViewerToolbar.AllowClose = Janus.Windows.UI.InheritableBoolean.False
        Me.ReportViewerToolbar.AllowCustomize = Janus.Windows.UI.InheritableBoolean.False
        Me.ReportViewerToolbar.CommandManager = Me.ReportViewerCommandManager
        Me.ReportViewerToolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Export1, Me.Print1, Me.ExportToMail1, Me.Separator1, Me.GoFirstPage1, Me.GoPreviousPage1, Me.GoNextPage1, Me.GoLastPage1, Me.Separator2, Me.Label11, Me.GoToPage1, Me.Separator5, Me.SearchText1, Me.Search1, Me.Separator3, Me.Zoom1, Me.Separator4})
        Me.ReportViewerToolbar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
        Me.ReportViewerToolbar.Key = "ReportViewerToolbar"
        Me.ReportViewerToolbar.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewerToolbar.LockCommandBar = Janus.Windows.UI.InheritableBoolean.True
        Me.ReportViewerToolbar.Name = "ReportViewerToolbar"
        Me.ReportViewerToolbar.RowIndex = 0
        Me.ReportViewerToolbar.ShowAddRemoveButton = Janus.Windows.UI.InheritableBoolean.False
        Me.ReportViewerToolbar.ShowCustomizeButton = Janus.Windows.UI.InheritableBoolean.False
        Me.ReportViewerToolbar.ShowToolTips = Janus.Windows.UI.InheritableBoolean.True
        Me.ReportViewerToolbar.Size = New System.Drawing.Size(489, 28)
        Me.ReportViewerToolbar.Text = "CommandBar1"
        '
        'Export1
        '
        Me.Export1.Key = "Export"
        Me.Export1.Name = "Export1"
        '
        'Print1
        '
        Me.Print1.Key = "Print"
        Me.Print1.Name = "Print1"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'GoFirstPage1
        '
        Me.GoFirstPage1.Key = "GoFirstPage"
        Me.GoFirstPage1.Name = "GoFirstPage1"
        '
        'GoPreviousPage1
        '
        Me.GoPreviousPage1.Key = "GoPreviousPage"
        Me.GoPreviousPage1.Name = "GoPreviousPage1"
        '
        'GoNextPage1
        '
        Me.GoNextPage1.Key = "GoNextPage"
        Me.GoNextPage1.Name = "GoNextPage1"
        '
        'GoLastPage1
        '
        Me.GoLastPage1.Key = "GoLastPage"
        Me.GoLastPage1.Name = "GoLastPage1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'Label11
        '
        Me.Label11.Key = "Label1"
        Me.Label11.Name = "Label11"
        '
        'GoToPage1
        '
        Me.GoToPage1.ControlValue = ""
        Me.GoToPage1.Key = "GoToPage"
        Me.GoToPage1.Name = "GoToPage1"
        '
        'Separator5
        '
        Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator5.Key = "Separator"
        Me.Separator5.Name = "Separator5"
        '
        'SearchText1
        '
        Me.SearchText1.ControlValue = ""
        Me.SearchText1.Key = "SearchText"
        Me.SearchText1.Name = "SearchText1"
        '
        'Search1
        '
        Me.Search1.Key = "Search"
        Me.Search1.Name = "Search1"
        '
        'Separator3
        '
        Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator3.Key = "Separator"
        Me.Separator3.Name = "Separator3"
        '
        'Zoom1
        '
        Me.Zoom1.Key = "Zoom"
        Me.Zoom1.Name = "Zoom1"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'Export
        '
        Me.Export.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.Export.Key = "Export"
        Me.Export.Name = "Export"
        Me.Export.Text = "Exportar a disco"
        Me.Export.ToolTipText = "Exportar a disco"
        '
        'Print
        '
        Me.Print.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.Print.Key = "Print"
        Me.Print.Name = "Print"
        Me.Print.Text = "Imprimir"
        Me.Print.ToolTipText = "Imprimir"
        '
        'GoFirstPage
        '
        Me.GoFirstPage.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.GoFirstPage.Key = "GoFirstPage"
        Me.GoFirstPage.Name = "GoFirstPage"
        Me.GoFirstPage.Text = "Ir a la primera página"
        Me.GoFirstPage.ToolTipText = "Ir a la primera página"
        '
        'GoPreviousPage
        '
        Me.GoPreviousPage.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.GoPreviousPage.Key = "GoPreviousPage"
        Me.GoPreviousPage.Name = "GoPreviousPage"
        Me.GoPreviousPage.Text = "Ir a la página anterior"
        Me.GoPreviousPage.ToolTipText = "Ir a la página anterior"
        '
        'GoNextPage
        '
        Me.GoNextPage.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.GoNextPage.Key = "GoNextPage"
        Me.GoNextPage.Name = "GoNextPage"
        Me.GoNextPage.Text = "Ir a la página siguiente"
        Me.GoNextPage.ToolTipText = "Ir a la página siguiente"
        '
        'GoLastPage
        '
        Me.GoLastPage.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.GoLastPage.Key = "GoLastPage"
        Me.GoLastPage.Name = "GoLastPage"
        Me.GoLastPage.Text = "Ir a la última página"
        Me.GoLastPage.ToolTipText = "Ir a la última página"
        '
        'SearchText
        '
        Me.SearchText.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.SearchText.CommandType = Janus.Windows.UI.CommandBars.CommandType.TextBoxCommand
        Me.SearchText.ControlValue = ""
        Me.SearchText.IsEditableControl = Janus.Windows.UI.InheritableBoolean.True
        Me.SearchText.Key = "SearchText"
        Me.SearchText.Name = "SearchText"
        Me.SearchText.Text = "Buscar texto"
        Me.SearchText.ToolTipText = "Buscar texto"
        '
        'Search
        '
        Me.Search.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.Search.Key = "Search"
        Me.Search.Name = "Search"
        Me.Search.Text = "Buscar"
        Me.Search.ToolTipText = "Buscar"
        '
        'Zoom
        '
        Me.Zoom.CommandType = Janus.Windows.UI.CommandBars.CommandType.ComboBoxCommand
        Me.Zoom.IsEditableControl = Janus.Windows.UI.InheritableBoolean.True
        Me.Zoom.Key = "Zoom"
        Me.Zoom.Name = "Zoom"
        Me.Zoom.Text = "Zoom"
        Me.Zoom.ToolTipText = "Zoom"
        '
        'GoToPage
        '
        Me.GoToPage.CommandType = Janus.Windows.UI.CommandBars.CommandType.TextBoxCommand
        Me.GoToPage.ControlValue = ""
        Me.GoToPage.ControlWidth = 40
        Me.GoToPage.IsEditableControl = Janus.Windows.UI.InheritableBoolean.True
        Me.GoToPage.Key = "GoToPage"
        Me.GoToPage.Name = "GoToPage"
        Me.GoToPage.Text = "Ir a la página"
        Me.GoToPage.ToolTipText = "Ir a la página"
        '
        'Label1
        '
        Me.Label1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Label
        Me.Label1.Key = "Label1"
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Página Nº"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.ReportViewerCommandManager
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 361)
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.ReportViewerCommandManager
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(708, 0)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 361)
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.ReportViewerToolbar})
        Me.TopRebar1.CommandManager = Me.ReportViewerCommandManager
        Me.TopRebar1.Controls.Add(Me.ReportViewerToolbar)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(708, 28)
        '
        'ExportToMail
        '
        Me.ExportToMail.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.ExportToMail.Key = "ExportToMail"
        Me.ExportToMail.Name = "ExportToMail"
        Me.ExportToMail.Text = "Enviar por EMail"
        Me.ExportToMail.ToolTipText = "Enviar por EMail"
        '
        'ExportToMail1
        '
        Me.ExportToMail1.Key = "ExportToMail"
        Me.ExportToMail1.Name = "ExportToMail1"
        '
        'ReportViewer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(708, 361)
        Me.Controls.Add(Me.crv)
        Me.Controls.Add(Me.TopRebar1)
        Me.Name = "ReportViewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ReportViewer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ReportViewerCommandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportViewerToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ReportViewerCommandManager As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents Export As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Print As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GoFirstPage As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GoPreviousPage As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GoNextPage As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GoLastPage As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents SearchText As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Zoom As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ReportViewerToolbar As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents Export1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Print1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GoFirstPage1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GoPreviousPage1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GoNextPage1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GoLastPage1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents SearchText1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Zoom1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Search As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Search1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GoToPage As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GoToPage1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Label1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Label11 As Janus.Windows.UI.CommandBars.UICommand
End Class
