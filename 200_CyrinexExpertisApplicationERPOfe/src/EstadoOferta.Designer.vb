Partial Public Class EstadoOferta
  Inherits Cyrinex.Expertis.Engine.UI.GridMnto

  'Descartar las instancias de Dispose para limpiar los recursos originales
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

  'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
  'Se puede modificar mediante el Diseñador de Windows Forms.  
  'No lo modifique con el editor de código.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EstadoOferta))
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainPanel.SuspendLayout()
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Toolbar
    '
    Me.Toolbar.Size = New System.Drawing.Size(442, 28)
    '
    'MenuBar
    '
    Me.MenuBar.Location = New System.Drawing.Point(0, 28)
    Me.MenuBar.Size = New System.Drawing.Size(792, 26)
    '
    'MainPanel
    '
    Me.MainPanel.Size = New System.Drawing.Size(760, 374)
    '
    'Grid
    '
    Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDEstadoVenta", "CRMEstadoVenta", "IDEstadoVenta", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescEstadoVenta", "DescEstado")}))})
    Me.Grid.ColumnAutoResize = False
    GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
    Me.Grid.DesignTimeLayout = GridEXLayout1
    Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
    Me.Grid.EntityName = "OfertaComercialEstado"
    Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Grid.Size = New System.Drawing.Size(760, 374)
    Me.Grid.ViewName = "vFrmOfertaComercialEstado"
    '
    'EstadoOferta
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(792, 462)
    Me.EntityName = "OfertaComercialEstado"
    Me.Name = "EstadoOferta"
    Me.NavigationFields = "IDEstado"
    Me.ViewName = "vFrmOfertaComercialEstado"
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainPanel.ResumeLayout(False)
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
