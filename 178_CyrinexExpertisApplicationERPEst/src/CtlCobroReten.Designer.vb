Partial Class CtlCobroReten
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents advNFacturaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFacturaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents clbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents clbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advIdCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblIdCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advNFacturaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFacturaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxTotalBase As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblTotalBase As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxTotalReten As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents pnlTotales As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents nbxTotalPerceptores As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblTotalPerceptores As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTotalReten As Cyrinex.Expertis.Engine.UI.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEX1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CtlCobroReten))
        Me.advNFacturaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFacturaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.advNFacturaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFacturaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalBase = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalBase = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalReten = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalReten = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.nbxTotalPerceptores = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalPerceptores = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.pnlTotales.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblIdCliente)
        Me.FilterPanel.Controls.Add(Me.lblFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.advNFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.clbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.clbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.advIdCliente)
        Me.FilterPanel.Controls.Add(Me.advNFacturaHasta)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 246)
        Me.FilterPanel.Size = New System.Drawing.Size(656, 79)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlTotales)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(656, 246)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlTotales, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        GridEX1_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX1_DesignTimeLayout
        Me.Grid.EntityName = "FacturaVentaCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(656, 209)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCtlCIEstadisticaRetencionCobro"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(656, 325)
        '
        'advNFacturaDesde
        '
        Me.advNFacturaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advNFacturaDesde.EntityName = "FacturaVentaCabecera"
        Me.advNFacturaDesde.Location = New System.Drawing.Point(112, 20)
        Me.advNFacturaDesde.Name = "advNFacturaDesde"
        Me.advNFacturaDesde.PrimaryDataFields = "NFactura"
        Me.advNFacturaDesde.SecondaryDataFields = "NFactura"
        Me.advNFacturaDesde.Size = New System.Drawing.Size(104, 23)
        Me.advNFacturaDesde.TabIndex = 0
        '
        'lblFacturaDesde
        '
        Me.lblFacturaDesde.Location = New System.Drawing.Point(10, 25)
        Me.lblFacturaDesde.Name = "lblFacturaDesde"
        Me.lblFacturaDesde.Size = New System.Drawing.Size(86, 13)
        Me.lblFacturaDesde.TabIndex = 0
        Me.lblFacturaDesde.Text = "Factura desde"
        '
        'clbFechaHasta
        '
        Me.clbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaHasta.Location = New System.Drawing.Point(321, 46)
        Me.clbFechaHasta.Name = "clbFechaHasta"
        Me.clbFechaHasta.Size = New System.Drawing.Size(116, 21)
        Me.clbFechaHasta.TabIndex = 3
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(235, 49)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(75, 13)
        Me.lblFechaHasta.TabIndex = 2
        Me.lblFechaHasta.Text = "Fecha hasta"
        '
        'clbFechaDesde
        '
        Me.clbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaDesde.Location = New System.Drawing.Point(321, 20)
        Me.clbFechaDesde.Name = "clbFechaDesde"
        Me.clbFechaDesde.Size = New System.Drawing.Size(116, 21)
        Me.clbFechaDesde.TabIndex = 2
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(235, 25)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(78, 13)
        Me.lblFechaDesde.TabIndex = 5
        Me.lblFechaDesde.Text = "Fecha desde"
        '
        'advIdCliente
        '
        Me.advIdCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIdCliente.EntityName = "Cliente"
        Me.advIdCliente.Location = New System.Drawing.Point(541, 20)
        Me.advIdCliente.Name = "advIdCliente"
        Me.advIdCliente.PrimaryDataFields = "IDCliente"
        Me.advIdCliente.SecondaryDataFields = "IDCliente"
        Me.advIdCliente.Size = New System.Drawing.Size(117, 23)
        Me.advIdCliente.TabIndex = 4
        '
        'lblIdCliente
        '
        Me.lblIdCliente.Location = New System.Drawing.Point(488, 25)
        Me.lblIdCliente.Name = "lblIdCliente"
        Me.lblIdCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblIdCliente.TabIndex = 6
        Me.lblIdCliente.Text = "Cliente"
        '
        'advNFacturaHasta
        '
        Me.advNFacturaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advNFacturaHasta.EntityName = "FacturaVentaCabecera"
        Me.advNFacturaHasta.Location = New System.Drawing.Point(112, 44)
        Me.advNFacturaHasta.Name = "advNFacturaHasta"
        Me.advNFacturaHasta.PrimaryDataFields = "NFactura"
        Me.advNFacturaHasta.SecondaryDataFields = "NFactura"
        Me.advNFacturaHasta.Size = New System.Drawing.Size(104, 23)
        Me.advNFacturaHasta.TabIndex = 1
        '
        'lblFacturaHasta
        '
        Me.lblFacturaHasta.Location = New System.Drawing.Point(10, 49)
        Me.lblFacturaHasta.Name = "lblFacturaHasta"
        Me.lblFacturaHasta.Size = New System.Drawing.Size(83, 13)
        Me.lblFacturaHasta.TabIndex = 8
        Me.lblFacturaHasta.Text = "Factura hasta"
        '
        'nbxTotalBase
        '
        Me.nbxTotalBase.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalBase.Enabled = False
        Me.nbxTotalBase.Location = New System.Drawing.Point(306, 6)
        Me.nbxTotalBase.Name = "nbxTotalBase"
        Me.nbxTotalBase.Size = New System.Drawing.Size(120, 21)
        Me.nbxTotalBase.TabIndex = 8
        '
        'lblTotalBase
        '
        Me.lblTotalBase.Location = New System.Drawing.Point(230, 10)
        Me.lblTotalBase.Name = "lblTotalBase"
        Me.lblTotalBase.Size = New System.Drawing.Size(66, 13)
        Me.lblTotalBase.TabIndex = 10
        Me.lblTotalBase.Text = "Total Base"
        '
        'nbxTotalReten
        '
        Me.nbxTotalReten.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalReten.Enabled = False
        Me.nbxTotalReten.Location = New System.Drawing.Point(541, 6)
        Me.nbxTotalReten.Name = "nbxTotalReten"
        Me.nbxTotalReten.Size = New System.Drawing.Size(120, 21)
        Me.nbxTotalReten.TabIndex = 7
        '
        'lblTotalReten
        '
        Me.lblTotalReten.Location = New System.Drawing.Point(432, 10)
        Me.lblTotalReten.Name = "lblTotalReten"
        Me.lblTotalReten.Size = New System.Drawing.Size(107, 13)
        Me.lblTotalReten.TabIndex = 11
        Me.lblTotalReten.Text = "Total Retenciones"
        '
        'pnlTotales
        '
        Me.pnlTotales.Controls.Add(Me.nbxTotalPerceptores)
        Me.pnlTotales.Controls.Add(Me.lblTotalPerceptores)
        Me.pnlTotales.Controls.Add(Me.nbxTotalBase)
        Me.pnlTotales.Controls.Add(Me.lblTotalBase)
        Me.pnlTotales.Controls.Add(Me.lblTotalReten)
        Me.pnlTotales.Controls.Add(Me.nbxTotalReten)
        Me.pnlTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotales.Location = New System.Drawing.Point(0, 209)
        Me.pnlTotales.Name = "pnlTotales"
        Me.pnlTotales.Size = New System.Drawing.Size(656, 37)
        Me.pnlTotales.TabIndex = 1
        '
        'nbxTotalPerceptores
        '
        Me.nbxTotalPerceptores.DecimalDigits = 0
        Me.nbxTotalPerceptores.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalPerceptores.Enabled = False
        Me.nbxTotalPerceptores.Location = New System.Drawing.Point(120, 6)
        Me.nbxTotalPerceptores.Name = "nbxTotalPerceptores"
        Me.nbxTotalPerceptores.Size = New System.Drawing.Size(100, 21)
        Me.nbxTotalPerceptores.TabIndex = 13
        '
        'lblTotalPerceptores
        '
        Me.lblTotalPerceptores.Location = New System.Drawing.Point(8, 10)
        Me.lblTotalPerceptores.Name = "lblTotalPerceptores"
        Me.lblTotalPerceptores.Size = New System.Drawing.Size(106, 13)
        Me.lblTotalPerceptores.TabIndex = 12
        Me.lblTotalPerceptores.Text = "Total Perceptores"
        '
        'CtlCobroReten
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(664, 413)
        Me.EntityName = "FacturaVentaCabecera"
        Me.Name = "CtlCobroReten"
        Me.ViewName = "vCtlCIEstadisticaRetencionCobro"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.pnlTotales.ResumeLayout(False)
        Me.pnlTotales.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
