<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class WebBrowser
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.wb = New System.Windows.Forms.WebBrowser
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.Toolbar = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.GoMainPage1 = New Janus.Windows.UI.CommandBars.UICommand("GoMainPage")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.GoBack1 = New Janus.Windows.UI.CommandBars.UICommand("GoBack")
        Me.GoForward1 = New Janus.Windows.UI.CommandBars.UICommand("GoForward")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.RefreshPage1 = New Janus.Windows.UI.CommandBars.UICommand("RefreshPage")
        Me.StopPage1 = New Janus.Windows.UI.CommandBars.UICommand("StopPage")
        Me.ExportToMail1 = New Janus.Windows.UI.CommandBars.UICommand("ExportToMail")
        Me.GoBack = New Janus.Windows.UI.CommandBars.UICommand("GoBack")
        Me.GoForward = New Janus.Windows.UI.CommandBars.UICommand("GoForward")
        Me.GoMainPage = New Janus.Windows.UI.CommandBars.UICommand("GoMainPage")
        Me.RefreshPage = New Janus.Windows.UI.CommandBars.UICommand("RefreshPage")
        Me.StopPage = New Janus.Windows.UI.CommandBars.UICommand("StopPage")
        Me.ExportToMail = New Janus.Windows.UI.CommandBars.UICommand("ExportToMail")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'wb
        '
        Me.wb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wb.Location = New System.Drawing.Point(0, 28)
        Me.wb.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb.Name = "wb"
        Me.wb.ScriptErrorsSuppressed = True
        Me.wb.Size = New System.Drawing.Size(667, 471)
        Me.wb.TabIndex = 0
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.AllowCustomize = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.Toolbar})
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.GoBack, Me.GoForward, Me.GoMainPage, Me.RefreshPage, Me.StopPage, Me.ExportToMail})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.Id = New System.Guid("e8ce96ef-c268-480c-bfa6-5b02dc65c48f")
        Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
        Me.UiCommandManager1.LockCommandBars = True
        Me.UiCommandManager1.RightRebar = Me.RightRebar1
        Me.UiCommandManager1.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UiCommandManager1
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 499)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(667, 0)
        '
        'Toolbar
        '
        Me.Toolbar.AllowCustomize = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Toolbar.AllowMerge = Janus.Windows.UI.InheritableBoolean.[True]
        Me.Toolbar.CommandManager = Me.UiCommandManager1
        Me.Toolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator3, Me.GoMainPage1, Me.Separator1, Me.GoBack1, Me.GoForward1, Me.Separator2, Me.RefreshPage1, Me.StopPage1, Me.Separator4, Me.ExportToMail1})
        Me.Toolbar.Key = "Toolbar"
        Me.Toolbar.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar.LockCommandBar = Janus.Windows.UI.InheritableBoolean.[True]
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.RowIndex = 0
        Me.Toolbar.ShowAddRemoveButton = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Toolbar.ShowCustomizeButton = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Toolbar.Size = New System.Drawing.Size(401, 28)
        Me.Toolbar.Text = "CommandBar1"
        '
        'Separator3
        '
        Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator3.Key = "Separator"
        Me.Separator3.Name = "Separator3"
        '
        'GoMainPage1
        '
        Me.GoMainPage1.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.GoMainPage1.Key = "GoMainPage"
        Me.GoMainPage1.Name = "GoMainPage1"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'GoBack1
        '
        Me.GoBack1.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.GoBack1.Key = "GoBack"
        Me.GoBack1.Name = "GoBack1"
        '
        'GoForward1
        '
        Me.GoForward1.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.GoForward1.Key = "GoForward"
        Me.GoForward1.Name = "GoForward1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'RefreshPage1
        '
        Me.RefreshPage1.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.RefreshPage1.Key = "RefreshPage"
        Me.RefreshPage1.Name = "RefreshPage1"
        '
        'StopPage1
        '
        Me.StopPage1.Key = "StopPage"
        Me.StopPage1.Name = "StopPage1"
        '
        'ExportToMail1
        '
        Me.ExportToMail1.Key = "ExportToMail"
        Me.ExportToMail1.Name = "ExportToMail1"
        '
        'GoBack
        '
        Me.GoBack.Key = "GoBack"
        Me.GoBack.Name = "GoBack"
        Me.GoBack.Text = "Atrás"
        '
        'GoForward
        '
        Me.GoForward.Key = "GoForward"
        Me.GoForward.Name = "GoForward"
        Me.GoForward.Text = "Adelante"
        '
        'GoMainPage
        '
        Me.GoMainPage.Key = "GoMainPage"
        Me.GoMainPage.Name = "GoMainPage"
        Me.GoMainPage.Text = "Ir a la página principal"
        '
        'RefreshPage
        '
        Me.RefreshPage.Key = "RefreshPage"
        Me.RefreshPage.Name = "RefreshPage"
        Me.RefreshPage.Text = "Actualizar"
        '
        'StopPage
        '
        Me.StopPage.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.StopPage.Key = "StopPage"
        Me.StopPage.Name = "StopPage"
        Me.StopPage.Text = "Detener"
        '
        'ExportToMail
        '
        Me.ExportToMail.Key = "ExportToMail"
        Me.ExportToMail.Name = "ExportToMail"
        Me.ExportToMail.Text = "ExportToMail"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 28)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 471)
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UiCommandManager1
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(667, 28)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 471)
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.Toolbar})
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Controls.Add(Me.Toolbar)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(667, 28)
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'WebBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(667, 499)
        Me.Controls.Add(Me.wb)
        Me.Controls.Add(Me.TopRebar1)
        Me.Name = "WebBrowser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WebBrowser"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wb As System.Windows.Forms.WebBrowser
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents GoBack As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GoForward As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GoMainPage As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Toolbar As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents GoMainPage1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GoBack1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GoForward1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents RefreshPage1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents RefreshPage As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents StopPage As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents StopPage1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ExportToMail1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ExportToMail As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
End Class
