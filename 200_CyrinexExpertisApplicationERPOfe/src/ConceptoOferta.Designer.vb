Partial Public Class ConceptoOferta
  Inherits Cyrinex.Expertis.Engine.UI.GridMnto

  Private components As System.ComponentModel.IContainer

  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not components Is Nothing Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ConceptoOferta))
    Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainPanel.SuspendLayout()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'MenuBar
    '
    Me.MenuBar.Location = New System.Drawing.Point(0, 26)
    Me.MenuBar.Name = "MenuBar"
    Me.MenuBar.Size = New System.Drawing.Size(544, 24)
    '
    'MainPanel
    '
    Me.MainPanel.Name = "MainPanel"
    '
    'Grid
    '
    GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
    Me.Grid.DesignTimeLayout = GridEXLayout1
    Me.Grid.EntityName = "OfertaComercialConcepto"
    Me.Grid.Name = "Grid"
    Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.Default
    Me.Grid.ViewName = "vFrmOfertaComercialConcepto"
    '
    'Toolbar
    '
    Me.Toolbar.Name = "Toolbar"
    Me.Toolbar.Size = New System.Drawing.Size(408, 26)
    '
    'ConceptoOferta
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(544, 357)
    Me.EntityName = "OfertaComercialConcepto"
    Me.Name = "ConceptoOferta"
    Me.NavigationFields = "IDConceptoOferta"
    Me.ViewName = "vFrmOfertaComercialConcepto"
    CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainPanel.ResumeLayout(False)
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()

  End Sub

End Class
