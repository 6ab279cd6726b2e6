Imports Cyrinex.Expertis.Application.ERP.Bodega
Namespace Global.Cyrinex.Lornezo.Application.ERP.Bodega
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgZonasFinca
  Inherits Cyrinex.Expertis.Engine.UI.GridMnto

  'Control reemplaza a Dispose para limpiar la lista de componentes.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Requerido por el Diseñador de Windows Forms
  Private components As System.ComponentModel.IContainer

  'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
  'Se puede modificar usando el Diseñador de Windows Forms.  
  'No lo modifique con el editor de código.
  <System.Diagnostics.DebuggerStepThrough()> _
 Private Sub InitializeComponent()
    Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgZonasFinca))
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainPanel.SuspendLayout()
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
    'Grid
    '
    Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDExplotacionFinca", "BdgExplotacionFinca", "IDExplotacionFinca", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescExplotacionFinca", "DescExplotacionFinca")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAlmacen", "Almacen", "IDAlmacen", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescAlmacen", "DescAlmacen")}))})
    Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
    Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
    Me.Grid.EntityName = "BdgZonaFinca"
    Me.Grid.ViewName = "frmBdgZonaFinca"
    '
    'BdgZonasFinca
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(544, 341)
    Me.EntityName = "BdgZonaFinca"
    Me.Name = "BdgZonasFinca"
    Me.Text = "BdgZonasFincas"
    Me.NavigationFields = "IDZonaFinca"
    Me.ViewName = "frmBdgZonaFinca"
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainPanel.ResumeLayout(False)
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
End Class
End Namespace
