<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class CIFacturacionVentaOT
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIFacturacionVentaOT))
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ClbFechaFactura = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOTHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOTDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.AdvIDOTHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDOTDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblImporte)
        Me.FilterPanel.Controls.Add(Me.lblOTHasta)
        Me.FilterPanel.Controls.Add(Me.lblOTDesde)
        Me.FilterPanel.Controls.Add(Me.lblCliente)
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.nbxImporte)
        Me.FilterPanel.Controls.Add(Me.AdvIDOTHasta)
        Me.FilterPanel.Controls.Add(Me.AdvIDOTDesde)
        Me.FilterPanel.Controls.Add(Me.AdvIDCliente)
        Me.FilterPanel.Controls.Add(Me.cbxFechaHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 302)
        Me.FilterPanel.Size = New System.Drawing.Size(710, 111)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlTop)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(710, 302)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlTop, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDMntoOTControl"
        Me.Grid.Location = New System.Drawing.Point(0, 46)
        Me.Grid.Size = New System.Drawing.Size(710, 256)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = ""
        '
        'CheckAll
        '
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        '
        'Toolbar
        '
        Me.Toolbar.Location = New System.Drawing.Point(49, 0)
        Me.Toolbar.Size = New System.Drawing.Size(272, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(710, 413)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(710, 413)
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.ClbFechaFactura)
        Me.pnlTop.Controls.Add(Me.LblFechaFactura)
        Me.pnlTop.Controls.Add(Me.lblContador)
        Me.pnlTop.Controls.Add(Me.AdvIDContador)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(710, 46)
        Me.pnlTop.TabIndex = 1
        '
        'ClbFechaFactura
        '
        Me.ClbFechaFactura.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaFactura.Location = New System.Drawing.Point(380, 12)
        Me.ClbFechaFactura.Name = "ClbFechaFactura"
        Me.ClbFechaFactura.Size = New System.Drawing.Size(120, 21)
        Me.ClbFechaFactura.TabIndex = 1
        '
        'LblFechaFactura
        '
        Me.LblFechaFactura.Location = New System.Drawing.Point(284, 15)
        Me.LblFechaFactura.Name = "LblFechaFactura"
        Me.LblFechaFactura.Size = New System.Drawing.Size(85, 13)
        Me.LblFechaFactura.TabIndex = 107
        Me.LblFechaFactura.Text = "Fecha Factura"
        Me.LblFechaFactura.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContador
        '
        Me.lblContador.Location = New System.Drawing.Point(8, 15)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(60, 13)
        Me.lblContador.TabIndex = 106
        Me.lblContador.Text = "Contador"
        Me.lblContador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvIDContador
        '
        Me.AdvIDContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDContador.EntityName = "EntidadContador"
        Me.AdvIDContador.Location = New System.Drawing.Point(72, 11)
        Me.AdvIDContador.Name = "AdvIDContador"
        Me.AdvIDContador.SecondaryDataFields = "IDContador"
        Me.AdvIDContador.Size = New System.Drawing.Size(124, 23)
        Me.AdvIDContador.TabIndex = 0
        Me.AdvIDContador.ViewName = "tbEntidadContador"
        '
        'lblImporte
        '
        Me.lblImporte.Location = New System.Drawing.Point(534, 32)
        Me.lblImporte.Name = "lblImporte"
        Me.lblImporte.Size = New System.Drawing.Size(66, 13)
        Me.lblImporte.TabIndex = 26
        Me.lblImporte.Text = "Importe >"
        '
        'lblOTHasta
        '
        Me.lblOTHasta.Location = New System.Drawing.Point(21, 77)
        Me.lblOTHasta.Name = "lblOTHasta"
        Me.lblOTHasta.Size = New System.Drawing.Size(69, 13)
        Me.lblOTHasta.TabIndex = 27
        Me.lblOTHasta.Text = "O.T.  Hasta"
        '
        'lblOTDesde
        '
        Me.lblOTDesde.Location = New System.Drawing.Point(21, 53)
        Me.lblOTDesde.Name = "lblOTDesde"
        Me.lblOTDesde.Size = New System.Drawing.Size(69, 13)
        Me.lblOTDesde.TabIndex = 28
        Me.lblOTDesde.Text = "O.T. Desde"
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(21, 29)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 29
        Me.lblCliente.Text = "Cliente"
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(239, 78)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblFechaHasta.TabIndex = 30
        Me.lblFechaHasta.Text = "Fecha Hasta"
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(239, 54)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaDesde.TabIndex = 31
        Me.lblFechaDesde.Text = "Fecha Desde"
        '
        'nbxImporte
        '
        Me.nbxImporte.DisabledBackColor = System.Drawing.Color.White
        Me.nbxImporte.Location = New System.Drawing.Point(606, 29)
        Me.nbxImporte.Name = "nbxImporte"
        Me.nbxImporte.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.EmptyString
        Me.nbxImporte.Size = New System.Drawing.Size(96, 21)
        Me.nbxImporte.TabIndex = 5
        '
        'AdvIDOTHasta
        '
        Me.AdvIDOTHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOTHasta.DisplayField = "NROT"
        Me.AdvIDOTHasta.EntityName = "MntoOT"
        Me.AdvIDOTHasta.Location = New System.Drawing.Point(120, 78)
        Me.AdvIDOTHasta.Name = "AdvIDOTHasta"
        Me.AdvIDOTHasta.SecondaryDataFields = "IDOT"
        Me.AdvIDOTHasta.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDOTHasta.TabIndex = 2
        '
        'AdvIDOTDesde
        '
        Me.AdvIDOTDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOTDesde.DisplayField = "NROT"
        Me.AdvIDOTDesde.EntityName = "MntoOT"
        Me.AdvIDOTDesde.Location = New System.Drawing.Point(120, 53)
        Me.AdvIDOTDesde.Name = "AdvIDOTDesde"
        Me.AdvIDOTDesde.SecondaryDataFields = "IDOT"
        Me.AdvIDOTDesde.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDOTDesde.TabIndex = 1
        '
        'AdvIDCliente
        '
        Me.AdvIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCliente.EntityName = "Cliente"
        Me.AdvIDCliente.Location = New System.Drawing.Point(120, 29)
        Me.AdvIDCliente.Name = "AdvIDCliente"
        Me.AdvIDCliente.SecondaryDataFields = "IDCliente"
        Me.AdvIDCliente.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDCliente.TabIndex = 0
        Me.AdvIDCliente.ViewName = "tbMaestroCliente"
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(324, 78)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaHasta.TabIndex = 4
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(324, 54)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaDesde.TabIndex = 3
        '
        'CIFacturacionVentaOT
        '
        Me.AllowDynamicFilter = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(718, 501)
        Me.EntityName = ""
        Me.KeyField = "IDMntoOTControl"
        Me.Name = "CIFacturacionVentaOT"
        Me.Text = "Facturación de Ordenes de Trabajo"
        Me.UseCheck = True
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ClbFechaFactura As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaFactura As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblContador As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOTHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOTDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents AdvIDOTHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDOTDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox

End Class
