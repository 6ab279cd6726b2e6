Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoVendedor
    Inherits GridMnto

#Region " Windows Form Designer generated code "

    Private components As IContainer
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Se usa para limpiar los recursos que está utilizando el form.
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim layout_2 As New Janus.Windows.GridEX.GridEXLayout
        Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(MntoVendedor))
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(465, 28)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 28)
        Me.MenuBar.Size = New System.Drawing.Size(544, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(512, 269)
        '
        'Grid
        '
        Me.Grid.DataSource = Nothing
        layout_2.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = layout_2
        Me.Grid.EntityName = "Vendedor"
        Me.Grid.Size = New System.Drawing.Size(512, 269)
        Me.Grid.ViewName = "tbMaestroVendedor"
        '
        'MntoVendedor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 357)
        Me.EntityName = "Vendedor"
        Me.Name = "MntoVendedor"
        Me.NavigationFields = "IDVendedor"
        Me.ViewName = "tbMaestroVendedor"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
