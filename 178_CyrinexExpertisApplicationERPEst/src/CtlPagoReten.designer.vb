Partial Class CtlPagoReten
    Inherits Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    Public WithEvents cboTipoFactura As Engine.UI.ComboBox
    Public WithEvents lblTipoFactura As Engine.UI.Label
    Public WithEvents advNFacturaDesde As Engine.UI.AdvSearch
    Public WithEvents lblfwiNFacturaDesde As Engine.UI.Label
    Public WithEvents clbFechaHasta As Engine.UI.CalendarBox
    Public WithEvents lblFechaHasta As Engine.UI.Label
    Public WithEvents clbFechaDesde As Engine.UI.CalendarBox
    Public WithEvents lblFechaDesde As Engine.UI.Label
    Public WithEvents advIdProveedor As Engine.UI.AdvSearch
    Public WithEvents lblIdProveedor As Engine.UI.Label
    Public WithEvents lblcfwiIdProveedor As Engine.UI.UnderLineLabel
    Public WithEvents advNFacturaHasta As Engine.UI.AdvSearch
    Public WithEvents lblFacturaHasta As Engine.UI.Label
    Public WithEvents nbxTotalBase As Engine.UI.NumericTextBox
    Public WithEvents lblTotalBase As Engine.UI.Label
    Public WithEvents nbxTotalReten As Engine.UI.NumericTextBox
    Public WithEvents lblTotalReten As Engine.UI.Label
    Public WithEvents lblRepresentantes As Expertis.Engine.UI.Label
    Public WithEvents cboRepresentantes As Expertis.Engine.UI.ComboBox
    Public WithEvents pnlTotales As Expertis.Engine.UI.Panel
    Public WithEvents nbxTotalPerceptores As Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblTotalPerceptores As Expertis.Engine.UI.Label
    Public WithEvents lblFacturaDesde As Expertis.Engine.UI.Label

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboTipoFactura_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboRepresentantes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CtlPagoReten))
        Me.cboTipoFactura = New Expertis.Engine.UI.ComboBox
        Me.lblTipoFactura = New Expertis.Engine.UI.Label
        Me.advNFacturaDesde = New Expertis.Engine.UI.AdvSearch
        Me.clbFechaHasta = New Expertis.Engine.UI.CalendarBox
        Me.lblFechaHasta = New Expertis.Engine.UI.Label
        Me.clbFechaDesde = New Expertis.Engine.UI.CalendarBox
        Me.lblFechaDesde = New Expertis.Engine.UI.Label
        Me.advIdProveedor = New Expertis.Engine.UI.AdvSearch
        Me.lblIdProveedor = New Expertis.Engine.UI.Label
        Me.advNFacturaHasta = New Expertis.Engine.UI.AdvSearch
        Me.lblFacturaHasta = New Expertis.Engine.UI.Label
        Me.nbxTotalBase = New Expertis.Engine.UI.NumericTextBox
        Me.lblTotalBase = New Expertis.Engine.UI.Label
        Me.nbxTotalReten = New Expertis.Engine.UI.NumericTextBox
        Me.lblTotalReten = New Expertis.Engine.UI.Label
        Me.lblFacturaDesde = New Expertis.Engine.UI.Label
        Me.lblRepresentantes = New Expertis.Engine.UI.Label
        Me.cboRepresentantes = New Expertis.Engine.UI.ComboBox
        Me.pnlTotales = New Expertis.Engine.UI.Panel
        Me.nbxTotalPerceptores = New Expertis.Engine.UI.NumericTextBox
        Me.lblTotalPerceptores = New Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboTipoFactura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRepresentantes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTotales.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cboRepresentantes)
        Me.FilterPanel.Controls.Add(Me.lblRepresentantes)
        Me.FilterPanel.Controls.Add(Me.lblFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.lblTipoFactura)
        Me.FilterPanel.Controls.Add(Me.cboTipoFactura)
        Me.FilterPanel.Controls.Add(Me.advNFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.clbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.clbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblIdProveedor)
        Me.FilterPanel.Controls.Add(Me.advIdProveedor)
        Me.FilterPanel.Controls.Add(Me.lblFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.advNFacturaHasta)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 220)
        Me.FilterPanel.Size = New System.Drawing.Size(656, 105)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlTotales)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(656, 220)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlTotales, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "FacturaCompraCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Size = New System.Drawing.Size(656, 181)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCtlCIEstadisticaRetencionPago"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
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
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(656, 325)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(656, 325)
        '
        'cboTipoFactura
        '
        Me.cboTipoFactura.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cboTipoFactura_DesignTimeLayout.LayoutString = resources.GetString("cboTipoFactura_DesignTimeLayout.LayoutString")
        Me.cboTipoFactura.DesignTimeLayout = cboTipoFactura_DesignTimeLayout
        Me.cboTipoFactura.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoFactura.DisplayMember = "DescTipoFactura"
        Me.cboTipoFactura.EntityName = "TipoFactura"
        Me.cboTipoFactura.Location = New System.Drawing.Point(103, 74)
        Me.cboTipoFactura.Name = "cboTipoFactura"
        Me.cboTipoFactura.PrimaryDataFields = "IDTipoFactura"
        Me.cboTipoFactura.SecondaryDataFields = "IDTipoFactura"
        Me.cboTipoFactura.SelectedIndex = -1
        Me.cboTipoFactura.SelectedItem = Nothing
        Me.cboTipoFactura.Size = New System.Drawing.Size(96, 21)
        Me.cboTipoFactura.TabIndex = 2
        Me.cboTipoFactura.ValueMember = "IDTipoFactura"
        '
        'lblTipoFactura
        '
        Me.lblTipoFactura.Location = New System.Drawing.Point(7, 77)
        Me.lblTipoFactura.Name = "lblTipoFactura"
        Me.lblTipoFactura.Size = New System.Drawing.Size(76, 13)
        Me.lblTipoFactura.TabIndex = 0
        Me.lblTipoFactura.Text = "Tipo Factura"
        '
        'advNFacturaDesde
        '
        Me.advNFacturaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advNFacturaDesde.EntityName = "FacturaCompraCabecera"
        Me.advNFacturaDesde.Location = New System.Drawing.Point(103, 24)
        Me.advNFacturaDesde.Name = "advNFacturaDesde"
        Me.advNFacturaDesde.SecondaryDataFields = "NFactura"
        Me.advNFacturaDesde.Size = New System.Drawing.Size(96, 23)
        Me.advNFacturaDesde.TabIndex = 0
        '
        'clbFechaHasta
        '
        Me.clbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaHasta.Location = New System.Drawing.Point(297, 48)
        Me.clbFechaHasta.Name = "clbFechaHasta"
        Me.clbFechaHasta.Size = New System.Drawing.Size(120, 21)
        Me.clbFechaHasta.TabIndex = 4
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(216, 53)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(75, 13)
        Me.lblFechaHasta.TabIndex = 14
        Me.lblFechaHasta.Text = "Fecha hasta"
        '
        'clbFechaDesde
        '
        Me.clbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaDesde.Location = New System.Drawing.Point(297, 24)
        Me.clbFechaDesde.Name = "clbFechaDesde"
        Me.clbFechaDesde.Size = New System.Drawing.Size(120, 21)
        Me.clbFechaDesde.TabIndex = 3
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(216, 29)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(78, 13)
        Me.lblFechaDesde.TabIndex = 15
        Me.lblFechaDesde.Text = "Fecha desde"
        '
        'advIdProveedor
        '
        Me.advIdProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.advIdProveedor.EntityName = "Proveedor"
        Me.advIdProveedor.Location = New System.Drawing.Point(529, 24)
        Me.advIdProveedor.Name = "advIdProveedor"
        Me.advIdProveedor.SecondaryDataFields = "IDProveedor"
        Me.advIdProveedor.Size = New System.Drawing.Size(120, 23)
        Me.advIdProveedor.TabIndex = 5
        '
        'lblIdProveedor
        '
        Me.lblIdProveedor.Location = New System.Drawing.Point(427, 29)
        Me.lblIdProveedor.Name = "lblIdProveedor"
        Me.lblIdProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblIdProveedor.TabIndex = 16
        Me.lblIdProveedor.Text = "Proveedor"
        '
        'advNFacturaHasta
        '
        Me.advNFacturaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advNFacturaHasta.EntityName = "FacturaCompraCabecera"
        Me.advNFacturaHasta.Location = New System.Drawing.Point(103, 48)
        Me.advNFacturaHasta.Name = "advNFacturaHasta"
        Me.advNFacturaHasta.SecondaryDataFields = "NFactura"
        Me.advNFacturaHasta.Size = New System.Drawing.Size(96, 23)
        Me.advNFacturaHasta.TabIndex = 1
        '
        'lblFacturaHasta
        '
        Me.lblFacturaHasta.Location = New System.Drawing.Point(7, 53)
        Me.lblFacturaHasta.Name = "lblFacturaHasta"
        Me.lblFacturaHasta.Size = New System.Drawing.Size(83, 13)
        Me.lblFacturaHasta.TabIndex = 18
        Me.lblFacturaHasta.Text = "Factura hasta"
        '
        'nbxTotalBase
        '
        Me.nbxTotalBase.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalBase.Enabled = False
        Me.nbxTotalBase.Location = New System.Drawing.Point(298, 6)
        Me.nbxTotalBase.Name = "nbxTotalBase"
        Me.nbxTotalBase.Size = New System.Drawing.Size(120, 21)
        Me.nbxTotalBase.TabIndex = 6
        '
        'lblTotalBase
        '
        Me.lblTotalBase.Location = New System.Drawing.Point(228, 10)
        Me.lblTotalBase.Name = "lblTotalBase"
        Me.lblTotalBase.Size = New System.Drawing.Size(66, 13)
        Me.lblTotalBase.TabIndex = 20
        Me.lblTotalBase.Text = "Total Base"
        '
        'nbxTotalReten
        '
        Me.nbxTotalReten.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalReten.Enabled = False
        Me.nbxTotalReten.Location = New System.Drawing.Point(533, 6)
        Me.nbxTotalReten.Name = "nbxTotalReten"
        Me.nbxTotalReten.Size = New System.Drawing.Size(120, 21)
        Me.nbxTotalReten.TabIndex = 7
        '
        'lblTotalReten
        '
        Me.lblTotalReten.Location = New System.Drawing.Point(421, 10)
        Me.lblTotalReten.Name = "lblTotalReten"
        Me.lblTotalReten.Size = New System.Drawing.Size(107, 13)
        Me.lblTotalReten.TabIndex = 21
        Me.lblTotalReten.Text = "Total Retenciones"
        '
        'lblFacturaDesde
        '
        Me.lblFacturaDesde.Location = New System.Drawing.Point(7, 29)
        Me.lblFacturaDesde.Name = "lblFacturaDesde"
        Me.lblFacturaDesde.Size = New System.Drawing.Size(86, 13)
        Me.lblFacturaDesde.TabIndex = 22
        Me.lblFacturaDesde.Text = "Factura desde"
        '
        'lblRepresentantes
        '
        Me.lblRepresentantes.Location = New System.Drawing.Point(427, 53)
        Me.lblRepresentantes.Name = "lblRepresentantes"
        Me.lblRepresentantes.Size = New System.Drawing.Size(96, 13)
        Me.lblRepresentantes.TabIndex = 23
        Me.lblRepresentantes.Text = "Representantes"
        '
        'cboRepresentantes
        '
        cboRepresentantes_DesignTimeLayout.LayoutString = resources.GetString("cboRepresentantes_DesignTimeLayout.LayoutString")
        Me.cboRepresentantes.DesignTimeLayout = cboRepresentantes_DesignTimeLayout
        Me.cboRepresentantes.DisabledBackColor = System.Drawing.Color.White
        Me.cboRepresentantes.Location = New System.Drawing.Point(529, 48)
        Me.cboRepresentantes.Name = "cboRepresentantes"
        Me.cboRepresentantes.SelectedIndex = -1
        Me.cboRepresentantes.SelectedItem = Nothing
        Me.cboRepresentantes.Size = New System.Drawing.Size(120, 21)
        Me.cboRepresentantes.TabIndex = 6
        '
        'pnlTotales
        '
        Me.pnlTotales.Controls.Add(Me.nbxTotalPerceptores)
        Me.pnlTotales.Controls.Add(Me.lblTotalPerceptores)
        Me.pnlTotales.Controls.Add(Me.nbxTotalBase)
        Me.pnlTotales.Controls.Add(Me.nbxTotalReten)
        Me.pnlTotales.Controls.Add(Me.lblTotalReten)
        Me.pnlTotales.Controls.Add(Me.lblTotalBase)
        Me.pnlTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotales.Location = New System.Drawing.Point(0, 181)
        Me.pnlTotales.Name = "pnlTotales"
        Me.pnlTotales.Size = New System.Drawing.Size(656, 39)
        Me.pnlTotales.TabIndex = 1
        '
        'nbxTotalPerceptores
        '
        Me.nbxTotalPerceptores.DecimalDigits = 0
        Me.nbxTotalPerceptores.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalPerceptores.Enabled = False
        Me.nbxTotalPerceptores.Location = New System.Drawing.Point(121, 6)
        Me.nbxTotalPerceptores.Name = "nbxTotalPerceptores"
        Me.nbxTotalPerceptores.Size = New System.Drawing.Size(100, 21)
        Me.nbxTotalPerceptores.TabIndex = 1
        '
        'lblTotalPerceptores
        '
        Me.lblTotalPerceptores.Location = New System.Drawing.Point(9, 10)
        Me.lblTotalPerceptores.Name = "lblTotalPerceptores"
        Me.lblTotalPerceptores.Size = New System.Drawing.Size(106, 13)
        Me.lblTotalPerceptores.TabIndex = 0
        Me.lblTotalPerceptores.Text = "Total Perceptores"
        '
        'CtlPagoReten
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(664, 413)
        Me.EntityName = "FacturaCompraCabecera"
        Me.Name = "CtlPagoReten"
        Me.ViewName = "vCtlCIEstadisticaRetencionPago"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboTipoFactura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRepresentantes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTotales.ResumeLayout(False)
        Me.pnlTotales.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
