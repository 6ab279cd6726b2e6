<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIConfProgramaCompra
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblfwiFEntregaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiPrograma As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Public WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFEntregaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblcbxFEntregaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFEntregaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblcboCGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcboConfirmado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtRefProv As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lbltxtRefProv As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lbladvArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advPrograma As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lbladvPrograma As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lbladvIDProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcbxFEntregaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboCGestion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cboConfirmado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents advContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
    Dim cboCGestion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
    Dim cboConfirmado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIConfProgramaCompra))
    Me.cbxFEntregaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
    Me.lblcbxFEntregaDesde = New Cyrinex.Expertis.Engine.UI.Label()
    Me.cbxFEntregaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
    Me.lblcboCGestion = New Cyrinex.Expertis.Engine.UI.Label()
    Me.lblcboConfirmado = New Cyrinex.Expertis.Engine.UI.Label()
    Me.txtRefProv = New Cyrinex.Expertis.Engine.UI.TextBox()
    Me.lbltxtRefProv = New Cyrinex.Expertis.Engine.UI.Label()
    Me.advArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
    Me.lbladvArticulo = New Cyrinex.Expertis.Engine.UI.Label()
    Me.advPrograma = New Cyrinex.Expertis.Engine.UI.AdvSearch()
    Me.lbladvPrograma = New Cyrinex.Expertis.Engine.UI.Label()
    Me.advIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
    Me.lbladvIDProveedor = New Cyrinex.Expertis.Engine.UI.Label()
    Me.lblcbxFEntregaHasta = New Cyrinex.Expertis.Engine.UI.Label()
    Me.cboCGestion = New Cyrinex.Expertis.Engine.UI.ComboBox()
    Me.cboConfirmado = New Cyrinex.Expertis.Engine.UI.ComboBox()
    Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
    Me.lblContador = New Cyrinex.Expertis.Engine.UI.Label()
    Me.advContador = New Cyrinex.Expertis.Engine.UI.AdvSearch()
    Me.FilterPanel.SuspendLayout()
    Me.CIMntoGridPanel.SuspendLayout()
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainPanel.SuspendLayout()
    Me.MainPanelCIMntoContainer.SuspendLayout()
    CType(Me.cboCGestion, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboConfirmado, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel1.SuspendLayout()
    Me.SuspendLayout()
    '
    'FilterPanel
    '
    Me.FilterPanel.Controls.Add(Me.cboConfirmado)
    Me.FilterPanel.Controls.Add(Me.cboCGestion)
    Me.FilterPanel.Controls.Add(Me.lblcbxFEntregaHasta)
    Me.FilterPanel.Controls.Add(Me.lblcbxFEntregaDesde)
    Me.FilterPanel.Controls.Add(Me.lblcboCGestion)
    Me.FilterPanel.Controls.Add(Me.lblcboConfirmado)
    Me.FilterPanel.Controls.Add(Me.lbltxtRefProv)
    Me.FilterPanel.Controls.Add(Me.lbladvArticulo)
    Me.FilterPanel.Controls.Add(Me.lbladvPrograma)
    Me.FilterPanel.Controls.Add(Me.lbladvIDProveedor)
    Me.FilterPanel.Controls.Add(Me.txtRefProv)
    Me.FilterPanel.Controls.Add(Me.cbxFEntregaDesde)
    Me.FilterPanel.Controls.Add(Me.cbxFEntregaHasta)
    Me.FilterPanel.Controls.Add(Me.advArticulo)
    Me.FilterPanel.Controls.Add(Me.advPrograma)
    Me.FilterPanel.Controls.Add(Me.advIDProveedor)
    Me.FilterPanel.Location = New System.Drawing.Point(0, 261)
    Me.FilterPanel.Size = New System.Drawing.Size(640, 96)
    '
    'CIMntoGridPanel
    '
    Me.CIMntoGridPanel.Controls.Add(Me.Panel1)
    Me.CIMntoGridPanel.Size = New System.Drawing.Size(640, 261)
    Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Panel1, 0)
    Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
    '
    'Grid
    '
    Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("Cantidad", "C. Confirmar", 0, "QPendiente"), New Cyrinex.Expertis.Engine.UI.CheckField("FechaConfirmacionNew", "Fecha Confirmación", 1, "FechaConfirmacion")})
    Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
    Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
    Me.Grid.EntityName = "ProgramaCompraLinea"
    Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
    Me.Grid.KeyField = "IDLineaPrograma"
    Me.Grid.Location = New System.Drawing.Point(0, 40)
    Me.Grid.Size = New System.Drawing.Size(640, 221)
    Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.Grid.UseCheck = True
    Me.Grid.ViewName = "vFrmConfirmacionProgramaCompra"
    '
    'CheckAll
    '
    Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
    Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
    '
    'UncheckAll
    '
    Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
    Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
    '
    'ShowAllCheckedItems
    '
    Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
    Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
    '
    'ClearFilter
    '
    Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
    '
    'Export
    '
    Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
    '
    'Toolbar
    '
    Me.Toolbar.Size = New System.Drawing.Size(391, 28)
    '
    'Menubar
    '
    Me.Menubar.Location = New System.Drawing.Point(0, 28)
    '
    'MainPanel
    '
    Me.MainPanel.Size = New System.Drawing.Size(640, 357)
    '
    'ExecuteActions
    '
    Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
    '
    'MainPanelCIMntoContainer
    '
    Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(640, 357)
    '
    'cbxFEntregaDesde
    '
    Me.cbxFEntregaDesde.DisabledBackColor = System.Drawing.Color.White
    Me.cbxFEntregaDesde.Location = New System.Drawing.Point(371, 18)
    Me.cbxFEntregaDesde.Name = "cbxFEntregaDesde"
    Me.cbxFEntregaDesde.Size = New System.Drawing.Size(93, 21)
    Me.cbxFEntregaDesde.TabIndex = 4
    '
    'lblcbxFEntregaDesde
    '
    Me.lblcbxFEntregaDesde.Location = New System.Drawing.Point(195, 18)
    Me.lblcbxFEntregaDesde.Name = "lblcbxFEntregaDesde"
    Me.lblcbxFEntregaDesde.Size = New System.Drawing.Size(178, 13)
    Me.lblcbxFEntregaDesde.TabIndex = 0
    Me.lblcbxFEntregaDesde.Text = "Fecha Entrega Prevista Desde"
    '
    'cbxFEntregaHasta
    '
    Me.cbxFEntregaHasta.DisabledBackColor = System.Drawing.Color.White
    Me.cbxFEntregaHasta.Location = New System.Drawing.Point(371, 42)
    Me.cbxFEntregaHasta.Name = "cbxFEntregaHasta"
    Me.cbxFEntregaHasta.Size = New System.Drawing.Size(93, 21)
    Me.cbxFEntregaHasta.TabIndex = 5
    '
    'lblcboCGestion
    '
    Me.lblcboCGestion.Location = New System.Drawing.Point(472, 42)
    Me.lblcboCGestion.Name = "lblcboCGestion"
    Me.lblcboCGestion.Size = New System.Drawing.Size(93, 13)
    Me.lblcboCGestion.TabIndex = 5
    Me.lblcboCGestion.Tag = "IdRec=4409;"
    Me.lblcboCGestion.Text = "Centro Gestión"
    '
    'lblcboConfirmado
    '
    Me.lblcboConfirmado.Location = New System.Drawing.Point(472, 18)
    Me.lblcboConfirmado.Name = "lblcboConfirmado"
    Me.lblcboConfirmado.Size = New System.Drawing.Size(74, 13)
    Me.lblcboConfirmado.TabIndex = 8
    Me.lblcboConfirmado.Tag = "IdRec=6466;"
    Me.lblcboConfirmado.Text = "Confirmado"
    '
    'txtRefProv
    '
    Me.txtRefProv.DisabledBackColor = System.Drawing.Color.White
    Me.txtRefProv.Location = New System.Drawing.Point(291, 66)
    Me.txtRefProv.Name = "txtRefProv"
    Me.txtRefProv.Size = New System.Drawing.Size(173, 21)
    Me.txtRefProv.TabIndex = 6
    '
    'lbltxtRefProv
    '
    Me.lbltxtRefProv.Location = New System.Drawing.Point(195, 66)
    Me.lbltxtRefProv.Name = "lbltxtRefProv"
    Me.lbltxtRefProv.Size = New System.Drawing.Size(93, 13)
    Me.lbltxtRefProv.TabIndex = 9
    Me.lbltxtRefProv.Text = "Ref. Proveedor"
    '
    'advArticulo
    '
    Me.advArticulo.DisabledBackColor = System.Drawing.Color.White
    Me.advArticulo.EntityName = "Articulo"
    Me.advArticulo.Location = New System.Drawing.Point(71, 42)
    Me.advArticulo.Name = "advArticulo"
    Me.advArticulo.SecondaryDataFields = "IDArticulo"
    Me.advArticulo.Size = New System.Drawing.Size(113, 23)
    Me.advArticulo.TabIndex = 2
    '
    'lbladvArticulo
    '
    Me.lbladvArticulo.Location = New System.Drawing.Point(5, 42)
    Me.lbladvArticulo.Name = "lbladvArticulo"
    Me.lbladvArticulo.Size = New System.Drawing.Size(50, 13)
    Me.lbladvArticulo.TabIndex = 10
    Me.lbladvArticulo.Tag = "IdRec=4377;"
    Me.lbladvArticulo.Text = "Artículo"
    '
    'advPrograma
    '
    Me.advPrograma.DisabledBackColor = System.Drawing.Color.White
    Me.advPrograma.EntityName = "ProgramaCompraCabecera"
    Me.advPrograma.Location = New System.Drawing.Point(71, 18)
    Me.advPrograma.Name = "advPrograma"
    Me.advPrograma.SecondaryDataFields = "IDPrograma"
    Me.advPrograma.Size = New System.Drawing.Size(113, 23)
    Me.advPrograma.TabIndex = 1
    '
    'lbladvPrograma
    '
    Me.lbladvPrograma.Location = New System.Drawing.Point(5, 18)
    Me.lbladvPrograma.Name = "lbladvPrograma"
    Me.lbladvPrograma.Size = New System.Drawing.Size(63, 13)
    Me.lbladvPrograma.TabIndex = 12
    Me.lbladvPrograma.Tag = "IdRec=4458;"
    Me.lbladvPrograma.Text = "Programa"
    '
    'advIDProveedor
    '
    Me.advIDProveedor.DisabledBackColor = System.Drawing.Color.White
    Me.advIDProveedor.EntityName = "Proveedor"
    Me.advIDProveedor.Location = New System.Drawing.Point(71, 66)
    Me.advIDProveedor.Name = "advIDProveedor"
    Me.advIDProveedor.SecondaryDataFields = "IDProveedor"
    Me.advIDProveedor.Size = New System.Drawing.Size(113, 23)
    Me.advIDProveedor.TabIndex = 3
    '
    'lbladvIDProveedor
    '
    Me.lbladvIDProveedor.Location = New System.Drawing.Point(5, 66)
    Me.lbladvIDProveedor.Name = "lbladvIDProveedor"
    Me.lbladvIDProveedor.Size = New System.Drawing.Size(66, 13)
    Me.lbladvIDProveedor.TabIndex = 14
    Me.lbladvIDProveedor.Text = "Proveedor"
    '
    'lblcbxFEntregaHasta
    '
    Me.lblcbxFEntregaHasta.Location = New System.Drawing.Point(195, 42)
    Me.lblcbxFEntregaHasta.Name = "lblcbxFEntregaHasta"
    Me.lblcbxFEntregaHasta.Size = New System.Drawing.Size(174, 13)
    Me.lblcbxFEntregaHasta.TabIndex = 17
    Me.lblcbxFEntregaHasta.Tag = "IdRec=6466;"
    Me.lblcbxFEntregaHasta.Text = "Fecha Entrega Prevista Hasta"
    '
    'cboCGestion
    '
    Me.cboCGestion.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
    cboCGestion_DesignTimeLayout.LayoutString = resources.GetString("cboCGestion_DesignTimeLayout.LayoutString")
    Me.cboCGestion.DesignTimeLayout = cboCGestion_DesignTimeLayout
    Me.cboCGestion.DisabledBackColor = System.Drawing.Color.White
    Me.cboCGestion.DisplayMember = "IDCentroGestion"
    Me.cboCGestion.EntityName = "CentroGestion"
    Me.cboCGestion.Location = New System.Drawing.Point(568, 42)
    Me.cboCGestion.Name = "cboCGestion"
    Me.cboCGestion.SecondaryDataFields = "IDCentroGestion"
    Me.cboCGestion.SelectedIndex = -1
    Me.cboCGestion.SelectedItem = Nothing
    Me.cboCGestion.Size = New System.Drawing.Size(63, 21)
    Me.cboCGestion.TabIndex = 8
    Me.cboCGestion.ValueMember = "IDCentroGestion"
    Me.cboCGestion.ViewName = "tbMaestroCentroGestion"
    '
    'cboConfirmado
    '
    Me.cboConfirmado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
    cboConfirmado_DesignTimeLayout.LayoutString = resources.GetString("cboConfirmado_DesignTimeLayout.LayoutString")
    Me.cboConfirmado.DesignTimeLayout = cboConfirmado_DesignTimeLayout
    Me.cboConfirmado.DisabledBackColor = System.Drawing.Color.White
    Me.cboConfirmado.DisplayMember = "Text"
    Me.cboConfirmado.Location = New System.Drawing.Point(568, 18)
    Me.cboConfirmado.Name = "cboConfirmado"
    Me.cboConfirmado.SelectedIndex = -1
    Me.cboConfirmado.SelectedItem = Nothing
    Me.cboConfirmado.Size = New System.Drawing.Size(63, 21)
    Me.cboConfirmado.TabIndex = 7
    Me.cboConfirmado.ValueMember = "Value"
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.lblContador)
    Me.Panel1.Controls.Add(Me.advContador)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel1.Location = New System.Drawing.Point(0, 0)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(640, 40)
    Me.Panel1.TabIndex = 2
    '
    'lblContador
    '
    Me.lblContador.Location = New System.Drawing.Point(13, 11)
    Me.lblContador.Name = "lblContador"
    Me.lblContador.Size = New System.Drawing.Size(60, 13)
    Me.lblContador.TabIndex = 23
    Me.lblContador.Text = "Contador"
    '
    'advContador
    '
    Me.advContador.DisabledBackColor = System.Drawing.Color.White
    Me.advContador.EntityName = "EntidadContador"
    Me.advContador.Location = New System.Drawing.Point(77, 9)
    Me.advContador.Name = "advContador"
    Me.advContador.SecondaryDataFields = "IDContador"
    Me.advContador.Size = New System.Drawing.Size(87, 23)
    Me.advContador.TabIndex = 24
    '
    'CIConfProgramaCompra
    '
    Me.AllowUpdate = True
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("Cantidad", "C. Confirmar", 0, "QPendiente"), New Cyrinex.Expertis.Engine.UI.CheckField("FechaConfirmacionNew", "Fecha Confirmación", 1, "FechaConfirmacion")})
    Me.ClientSize = New System.Drawing.Size(648, 445)
    Me.EntityName = "ProgramaCompraLinea"
    Me.KeyField = "IDLineaPrograma"
    Me.Name = "CIConfProgramaCompra"
    Me.UseCheck = True
    Me.ViewName = "vFrmConfirmacionProgramaCompra"
    Me.FilterPanel.ResumeLayout(False)
    Me.FilterPanel.PerformLayout()
    Me.CIMntoGridPanel.ResumeLayout(False)
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainPanel.ResumeLayout(False)
    Me.MainPanelCIMntoContainer.ResumeLayout(False)
    CType(Me.cboCGestion, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cboConfirmado, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.ResumeLayout(False)

  End Sub

End Class
