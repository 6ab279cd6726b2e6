Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIActualizarPrecioStd
#Region "Windows Form Designer generated code "
  <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
    MyBase.New()
    'This call is required by the Windows Form Designer.
    InitializeComponent()
  End Sub
  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
    Try
      If Disposing Then
        If Not components Is Nothing Then
          components.Dispose()
        End If
      End If
    Finally
      MyBase.Dispose(Disposing)
    End Try
  End Sub
  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer
  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim grdLayout1 As New Janus.Windows.GridEX.GridEXLayout
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIActualizarPrecioStd))
    Me.lbladvFamilia = New Cyrinex.Expertis.Engine.UI.Label
    Me.lbladvTipo = New Cyrinex.Expertis.Engine.UI.Label
    Me.lbladvArticulo = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.FraTop = New Cyrinex.Expertis.Engine.UI.Frame
    Me.cbxFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
    Me.FilterPanel.SuspendLayout()
    Me.CIMntoGridPanel.suspendlayout()
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainPanel.SuspendLayout()
    Me.MainPanelCIMntoContainer.SuspendLayout()
    Me.FraTop.SuspendLayout()
    Me.SuspendLayout()
    '
    'FilterPanel
    '
    Me.FilterPanel.Controls.Add(Me.lbladvFamilia)
    Me.FilterPanel.Controls.Add(Me.lbladvTipo)
    Me.FilterPanel.Controls.Add(Me.lbladvArticulo)
    Me.FilterPanel.Controls.Add(Me.AdvFamilia)
    Me.FilterPanel.Controls.Add(Me.AdvTipo)
    Me.FilterPanel.Controls.Add(Me.AdvArticulo)
    Me.FilterPanel.Location = New System.Drawing.Point(0, 294)
    Me.FilterPanel.Size = New System.Drawing.Size(698, 80)
    '
    'CIMntoGridPanel
    '
    Me.CIMntoGridPanel.Controls.Add(Me.FraTop)
    Me.CIMntoGridPanel.Size = New System.Drawing.Size(698, 294)
    Me.CIMntoGridPanel.Controls.SetChildIndex(Me.FraTop, 0)
    Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
    '
    'Grid
    '
    grdLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
    Me.Grid.DesignTimeLayout = grdLayout1
    Me.Grid.EntityName = "Articulo"
    Me.Grid.KeyField = "IDArticulo"
    Me.Grid.Location = New System.Drawing.Point(0, 53)
    Me.Grid.Size = New System.Drawing.Size(698, 241)
    Me.Grid.UseCheck = True
    Me.Grid.ViewName = "frmMntoActualizarCosteEstandar"
    '
    'CheckAll
    '
    Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
    '
    'UncheckAll
    '
    Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
    '
    'ShowAllCheckedItems
    '
    Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
    '
    'Toolbar
    '
    Me.Toolbar.Size = New System.Drawing.Size(320, 28)
    '
    'Menubar
    '
    Me.Menubar.Location = New System.Drawing.Point(0, 28)
    '
    'MainPanel
    '
    Me.MainPanel.Size = New System.Drawing.Size(698, 374)
    '
    'MainPanelCIMntoContainer
    '
    Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(698, 374)
    '
    'lbladvFamilia
    '
    Me.lbladvFamilia.Location = New System.Drawing.Point(539, 34)
    Me.lbladvFamilia.Name = "lbladvFamilia"
    Me.lbladvFamilia.Size = New System.Drawing.Size(47, 13)
    Me.lbladvFamilia.TabIndex = 13
    Me.lbladvFamilia.Text = "Familia"
    '
    'lbladvTipo
    '
    Me.lbladvTipo.Location = New System.Drawing.Point(291, 34)
    Me.lbladvTipo.Name = "lbladvTipo"
    Me.lbladvTipo.Size = New System.Drawing.Size(31, 13)
    Me.lbladvTipo.TabIndex = 14
    Me.lbladvTipo.Text = "Tipo"
    '
    'lbladvArticulo
    '
    Me.lbladvArticulo.Location = New System.Drawing.Point(12, 34)
    Me.lbladvArticulo.Name = "lbladvArticulo"
    Me.lbladvArticulo.Size = New System.Drawing.Size(50, 13)
    Me.lbladvArticulo.TabIndex = 15
    Me.lbladvArticulo.Text = "Artículo"
    '
    'AdvFamilia
    '
    Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
    Me.AdvFamilia.EntityName = "Familia"
    Me.AdvFamilia.Location = New System.Drawing.Point(595, 29)
    Me.AdvFamilia.Name = "AdvFamilia"
    Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
    Me.AdvFamilia.Size = New System.Drawing.Size(80, 23)
    Me.AdvFamilia.TabIndex = 12
    Me.AdvFamilia.ViewName = "tbMaestroFamilia"
    '
    'AdvTipo
    '
    Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
    Me.AdvTipo.EntityName = "TipoArticulo"
    Me.AdvTipo.Location = New System.Drawing.Point(347, 29)
    Me.AdvTipo.Name = "AdvTipo"
    Me.AdvTipo.SecondaryDataFields = "IDTipo"
    Me.AdvTipo.Size = New System.Drawing.Size(80, 23)
    Me.AdvTipo.TabIndex = 11
    Me.AdvTipo.ViewName = "tbMaestroTipoArticulo"
    '
    'AdvArticulo
    '
    Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
    Me.AdvArticulo.EntityName = "Articulo"
    Me.AdvArticulo.Location = New System.Drawing.Point(63, 29)
    Me.AdvArticulo.Name = "AdvArticulo"
    Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
    Me.AdvArticulo.Size = New System.Drawing.Size(133, 23)
    Me.AdvArticulo.TabIndex = 10
    Me.AdvArticulo.ViewName = "tbMaestroArticulo"
    '
    'FraTop
    '
    Me.FraTop.Controls.Add(Me.cbxFecha)
    Me.FraTop.Controls.Add(Me.lblFecha)
    Me.FraTop.Dock = System.Windows.Forms.DockStyle.Top
    Me.FraTop.Location = New System.Drawing.Point(0, 0)
    Me.FraTop.Name = "FraTop"
    Me.FraTop.Size = New System.Drawing.Size(698, 53)
    Me.FraTop.TabIndex = 1
    Me.FraTop.TabStop = False
    '
    'cbxFecha
    '
    Me.cbxFecha.DisabledBackColor = System.Drawing.Color.White
    Me.cbxFecha.Location = New System.Drawing.Point(73, 20)
    Me.cbxFecha.Name = "cbxFecha"
    Me.cbxFecha.Size = New System.Drawing.Size(90, 21)
    Me.cbxFecha.TabIndex = 15
    '
    'lblFecha
    '
    Me.lblFecha.Location = New System.Drawing.Point(20, 24)
    Me.lblFecha.Name = "lblFecha"
    Me.lblFecha.Size = New System.Drawing.Size(40, 13)
    Me.lblFecha.TabIndex = 14
    Me.lblFecha.Text = "Fecha"
    '
    'CIActualizarPrecioStd
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(706, 462)
    Me.EntityName = "Articulo"
    Me.KeyField = "IDArticulo"
    Me.Name = "CIActualizarPrecioStd"
    Me.Text = "Actualizar Coste Std"
    Me.UseCheck = True
    Me.ViewName = "frmMntoActualizarCosteEstandar"
    Me.FilterPanel.ResumeLayout(False)
    Me.FilterPanel.PerformLayout()
    Me.CIMntoGridPanel.ResumeLayout(False)
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainPanel.ResumeLayout(False)
    Me.MainPanelCIMntoContainer.ResumeLayout(False)
    Me.FraTop.ResumeLayout(False)
    Me.FraTop.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents lbladvFamilia As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents lbladvTipo As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents lbladvArticulo As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents FraTop As Cyrinex.Expertis.Engine.UI.Frame
  Friend WithEvents cbxFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
  Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label

#End Region
End Class
