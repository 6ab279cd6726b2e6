<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class BdgCIHistVino
  Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

  'Form overrides dispose to clean up the component list.
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  Public WithEvents FilterPanel As Cyrinex.Expertis.Engine.UI.Frame
  Public WithEvents BdgVinoOrigen1 As Cyrinex.Expertis.Application.ERP.Bodega.BdgOrigenVino
  Public WithEvents Splitter1 As System.Windows.Forms.Splitter
  Public WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
  Public WithEvents IDDepositoD As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents IDDepositoH As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents FechaD As Cyrinex.Expertis.Engine.UI.CalendarBox
  Public WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents FechaH As Cyrinex.Expertis.Engine.UI.CalendarBox
  Public WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents LblIDEstadoVino As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents lblFueraInventario As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents cboFueraInventario As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents advIDEstadoVino As Cyrinex.Expertis.Engine.UI.AdvSearch
  'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
  'Se puede modificar usando el Diseñador de Windows Forms.  
  'No lo modifique con el editor de código.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim cboFueraInventario_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
    Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIHistVino))
    cboFueraInventario_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
    Me.FilterPanel = New Cyrinex.Expertis.Engine.UI.Frame
    Me.LblIDEstadoVino = New Cyrinex.Expertis.Engine.UI.Label
    Me.advIDEstadoVino = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
    Me.FechaH = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
    Me.FechaD = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
    Me.IDDepositoH = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
    Me.IDDepositoD = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.Splitter1 = New System.Windows.Forms.Splitter
    Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
    Me.BdgVinoOrigen1 = New Cyrinex.Expertis.Application.ERP.Bodega.BdgOrigenVino
    Me.lblFueraInventario = New Cyrinex.Expertis.Engine.UI.Label
    Me.cboFueraInventario = New Cyrinex.Expertis.Engine.UI.ComboBox
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainPanel.SuspendLayout()
    Me.MainPanelCIMntoContainer.SuspendLayout()
    Me.FilterPanel.SuspendLayout()
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboFueraInventario, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Toolbar
    '
    Me.Toolbar.Size = New System.Drawing.Size(298, 28)
    '
    'Menubar
    '
    Me.Menubar.Location = New System.Drawing.Point(0, 28)
    '
    'MainPanel
    '
    Me.MainPanel.Controls.Add(Me.Grid)
    Me.MainPanel.Controls.Add(Me.Splitter1)
    Me.MainPanel.Controls.Add(Me.BdgVinoOrigen1)
    Me.MainPanel.Controls.Add(Me.FilterPanel)
    Me.MainPanel.Size = New System.Drawing.Size(624, 381)
    '
    'MainPanelCIMntoContainer
    '
    Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(624, 381)
    '
    'FilterPanel
    '
    Me.FilterPanel.Controls.Add(Me.cboFueraInventario)
    Me.FilterPanel.Controls.Add(Me.lblFueraInventario)
    Me.FilterPanel.Controls.Add(Me.LblIDEstadoVino)
    Me.FilterPanel.Controls.Add(Me.advIDEstadoVino)
    Me.FilterPanel.Controls.Add(Me.lblArticulo)
    Me.FilterPanel.Controls.Add(Me.AdvArticulo)
    Me.FilterPanel.Controls.Add(Me.Label4)
    Me.FilterPanel.Controls.Add(Me.FechaH)
    Me.FilterPanel.Controls.Add(Me.Label3)
    Me.FilterPanel.Controls.Add(Me.FechaD)
    Me.FilterPanel.Controls.Add(Me.Label2)
    Me.FilterPanel.Controls.Add(Me.IDDepositoH)
    Me.FilterPanel.Controls.Add(Me.Label1)
    Me.FilterPanel.Controls.Add(Me.IDDepositoD)
    Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.FilterPanel.Location = New System.Drawing.Point(0, 278)
    Me.FilterPanel.Name = "FilterPanel"
    Me.FilterPanel.Size = New System.Drawing.Size(624, 103)
    Me.FilterPanel.TabIndex = 0
    Me.FilterPanel.TabStop = False
    Me.FilterPanel.Text = "Criterios de Selección"
    '
    'LblIDEstadoVino
    '
    Me.LblIDEstadoVino.Location = New System.Drawing.Point(448, 51)
    Me.LblIDEstadoVino.Name = "LblIDEstadoVino"
    Me.LblIDEstadoVino.Size = New System.Drawing.Size(45, 13)
    Me.LblIDEstadoVino.TabIndex = 25
    Me.LblIDEstadoVino.Text = "Estado"
    '
    'advIDEstadoVino
    '
    Me.advIDEstadoVino.DisabledBackColor = System.Drawing.Color.White
    Me.advIDEstadoVino.EntityName = "BdgEstadoVino"
    Me.advIDEstadoVino.Location = New System.Drawing.Point(504, 51)
    Me.advIDEstadoVino.Name = "advIDEstadoVino"
    Me.advIDEstadoVino.SecondaryDataFields = "IDEstadoVino"
    Me.advIDEstadoVino.Size = New System.Drawing.Size(104, 23)
    Me.advIDEstadoVino.TabIndex = 5
    '
    'lblArticulo
    '
    Me.lblArticulo.Location = New System.Drawing.Point(448, 24)
    Me.lblArticulo.Name = "lblArticulo"
    Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
    Me.lblArticulo.TabIndex = 9
    Me.lblArticulo.Text = "Artículo"
    '
    'AdvArticulo
    '
    Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
    Me.AdvArticulo.EntityName = "Articulo"
    Me.AdvArticulo.Location = New System.Drawing.Point(504, 24)
    Me.AdvArticulo.Name = "AdvArticulo"
    Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
    Me.AdvArticulo.Size = New System.Drawing.Size(104, 23)
    Me.AdvArticulo.TabIndex = 4
    '
    'Label4
    '
    Me.Label4.Location = New System.Drawing.Point(240, 51)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(76, 13)
    Me.Label4.TabIndex = 7
    Me.Label4.Text = "Fecha Hasta"
    '
    'FechaH
    '
    Me.FechaH.DisabledBackColor = System.Drawing.Color.White
    Me.FechaH.Location = New System.Drawing.Point(328, 51)
    Me.FechaH.Name = "FechaH"
    Me.FechaH.Size = New System.Drawing.Size(104, 21)
    Me.FechaH.TabIndex = 3
    '
    'Label3
    '
    Me.Label3.Location = New System.Drawing.Point(240, 28)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(80, 13)
    Me.Label3.TabIndex = 5
    Me.Label3.Text = "Fecha Desde"
    '
    'FechaD
    '
    Me.FechaD.DisabledBackColor = System.Drawing.Color.White
    Me.FechaD.Location = New System.Drawing.Point(328, 24)
    Me.FechaD.Name = "FechaD"
    Me.FechaD.Size = New System.Drawing.Size(104, 21)
    Me.FechaD.TabIndex = 2
    '
    'Label2
    '
    Me.Label2.Location = New System.Drawing.Point(16, 56)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(93, 13)
    Me.Label2.TabIndex = 3
    Me.Label2.Text = "Depósito Hasta"
    '
    'IDDepositoH
    '
    Me.IDDepositoH.DisabledBackColor = System.Drawing.Color.White
    Me.IDDepositoH.EntityName = "BdgDeposito"
    Me.IDDepositoH.Location = New System.Drawing.Point(120, 51)
    Me.IDDepositoH.Name = "IDDepositoH"
    Me.IDDepositoH.SecondaryDataFields = "IDDeposito"
    Me.IDDepositoH.Size = New System.Drawing.Size(104, 23)
    Me.IDDepositoH.TabIndex = 1
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(16, 29)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(97, 13)
    Me.Label1.TabIndex = 1
    Me.Label1.Text = "Depósito Desde"
    '
    'IDDepositoD
    '
    Me.IDDepositoD.DisabledBackColor = System.Drawing.Color.White
    Me.IDDepositoD.EntityName = "BdgDeposito"
    Me.IDDepositoD.Location = New System.Drawing.Point(120, 24)
    Me.IDDepositoD.Name = "IDDepositoD"
    Me.IDDepositoD.SecondaryDataFields = "IDDeposito"
    Me.IDDepositoD.Size = New System.Drawing.Size(104, 23)
    Me.IDDepositoD.TabIndex = 0
    '
    'Splitter1
    '
    Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
    Me.Splitter1.Location = New System.Drawing.Point(371, 0)
    Me.Splitter1.Name = "Splitter1"
    Me.Splitter1.Size = New System.Drawing.Size(3, 278)
    Me.Splitter1.TabIndex = 2
    Me.Splitter1.TabStop = False
    '
    'Grid
    '
    Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
    Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
    Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
    Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
    Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
    Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
    Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
    Me.Grid.EntityName = "BdgVino"
    Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Grid.Location = New System.Drawing.Point(0, 0)
    Me.Grid.Name = "Grid"
    Me.Grid.PrimaryDataFields = Nothing
    Me.Grid.SecondaryDataFields = Nothing
    Me.Grid.Size = New System.Drawing.Size(371, 278)
    Me.Grid.TabIndex = 3
    Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.Grid.ViewName = "frmBdgHisVino"
    '
    'BdgVinoOrigen1
    '
    Me.BdgVinoOrigen1.BackColor = System.Drawing.Color.White
    Me.BdgVinoOrigen1.DescDeposito = Nothing
    Me.BdgVinoOrigen1.Dock = System.Windows.Forms.DockStyle.Right
    Me.BdgVinoOrigen1.IDDeposito = Nothing
    Me.BdgVinoOrigen1.Location = New System.Drawing.Point(374, 0)
    Me.BdgVinoOrigen1.MaximizeControlEnabled = False
    Me.BdgVinoOrigen1.Name = "BdgVinoOrigen1"
    Me.BdgVinoOrigen1.Size = New System.Drawing.Size(250, 278)
    Me.BdgVinoOrigen1.TabIndex = 1
    Me.BdgVinoOrigen1.VisibleAbrirLote = Janus.Windows.UI.InheritableBoolean.[False]
    '
    'lblFueraInventario
    '
    Me.lblFueraInventario.Location = New System.Drawing.Point(16, 81)
    Me.lblFueraInventario.Name = "lblFueraInventario"
    Me.lblFueraInventario.Size = New System.Drawing.Size(102, 13)
    Me.lblFueraInventario.TabIndex = 26
    Me.lblFueraInventario.Text = "Fuera Inventario"
    '
    'cboFueraInventario
    '
    cboFueraInventario_DesignTimeLayout.LayoutString = resources.GetString("cboFueraInventario_DesignTimeLayout.LayoutString")
    Me.cboFueraInventario.DesignTimeLayout = cboFueraInventario_DesignTimeLayout
    Me.cboFueraInventario.DisabledBackColor = System.Drawing.Color.White
    Me.cboFueraInventario.DisplayMember = "Text"
    Me.cboFueraInventario.Location = New System.Drawing.Point(120, 77)
    Me.cboFueraInventario.Name = "cboFueraInventario"
    Me.cboFueraInventario.SelectedIndex = -1
    Me.cboFueraInventario.SelectedItem = Nothing
    Me.cboFueraInventario.Size = New System.Drawing.Size(104, 21)
    Me.cboFueraInventario.TabIndex = 27
    Me.cboFueraInventario.ValueMember = "Value"
    '
    'BdgCIHistVino
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(632, 469)
    Me.Name = "BdgCIHistVino"
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainPanel.ResumeLayout(False)
    Me.MainPanelCIMntoContainer.ResumeLayout(False)
    Me.FilterPanel.ResumeLayout(False)
    Me.FilterPanel.PerformLayout()
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cboFueraInventario, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
