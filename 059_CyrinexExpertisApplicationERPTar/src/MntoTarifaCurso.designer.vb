Partial Class MntoTarifaCurso
  Inherits Cyrinex.Expertis.Engine.UI.GridMnto

#Region " Windows Form Designer generated code "

  Private components As System.ComponentModel.IContainer

  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Note: la programaciůn siguiente de procedimientos es necesaria para el diseŮador de Windows Forms
  'Se puede modificar utilizando el diseŮador de Windows Forms.  
  'No lo modifique con el editor de código.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.ButtonImage")
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoTarifaCurso))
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
    Me.MenuBar.Size = New System.Drawing.Size(536, 26)
    '
    'MainPanel
    '
    Me.MainPanel.Size = New System.Drawing.Size(288, 269)
    '
    'Grid
    '
    Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTarifa", "Tarifa", "IDTarifa", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTarifa", "DescTarifa")}), "")})
    Me.Grid.ColumnAutoResize = False
    JanusLayoutReference1.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
    GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
    GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
    Me.Grid.DesignTimeLayout = GridEXLayout1
    Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
    Me.Grid.EntityName = "TarifaOrden"
    Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
    Me.Grid.SecondaryDataFields = ""
    Me.Grid.Size = New System.Drawing.Size(288, 269)
    Me.Grid.ViewName = "vFrmMntoTarifaCurso"
    '
    'MntoTarifaCurso
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(536, 357)
    Me.EntityName = "TarifaOrden"
    Me.Name = "MntoTarifaCurso"
    Me.NavigationFields = "IDTarifa"
    Me.ViewName = "vFrmMntoTarifaCurso"
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainPanel.ResumeLayout(False)
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

#End Region

End Class
