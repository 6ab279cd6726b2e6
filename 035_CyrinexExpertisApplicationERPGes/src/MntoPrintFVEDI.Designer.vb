<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoPrintFVEDI
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblFomato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblGenerado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFacturaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFacturaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDFacturaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDFacturaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxGenerado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents PnlFormato As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cbxEDIFormato As Cyrinex.Expertis.Engine.UI.ComboBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxGenerado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPrintFVEDI))
        Dim cbxEDIFormato_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.lblFomato = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxGenerado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblGenerado = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDFacturaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDFacturaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFacturaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFacturaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEDIFormato = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.PnlFormato = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxGenerado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxEDIFormato, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlFormato.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.lblGenerado)
        Me.FilterPanel.Controls.Add(Me.lblContador)
        Me.FilterPanel.Controls.Add(Me.lblFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblCliente)
        Me.FilterPanel.Controls.Add(Me.cbxGenerado)
        Me.FilterPanel.Controls.Add(Me.AdvIDContador)
        Me.FilterPanel.Controls.Add(Me.AdvIDFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.AdvIDFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvIDCliente)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 341)
        Me.FilterPanel.Size = New System.Drawing.Size(768, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.PnlFormato)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(768, 341)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.PnlFormato, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "FacturaVentaCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 3
        Me.Grid.KeyField = "IDFactura"
        Me.Grid.Location = New System.Drawing.Point(0, 38)
        Me.Grid.Size = New System.Drawing.Size(768, 303)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "VFrmMntoPrintFVEDI"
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
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(768, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(768, 421)
        '
        'lblFomato
        '
        Me.lblFomato.Location = New System.Drawing.Point(8, 11)
        Me.lblFomato.Name = "lblFomato"
        Me.lblFomato.Size = New System.Drawing.Size(49, 13)
        Me.lblFomato.TabIndex = 0
        Me.lblFomato.Tag = ""
        Me.lblFomato.Text = "Fomato"
        '
        'cbxGenerado
        '
        cbxGenerado_DesignTimeLayout.LayoutString = resources.GetString("cbxGenerado_DesignTimeLayout.LayoutString")
        Me.cbxGenerado.DesignTimeLayout = cbxGenerado_DesignTimeLayout
        Me.cbxGenerado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxGenerado.Location = New System.Drawing.Point(280, 50)
        Me.cbxGenerado.Name = "cbxGenerado"
        Me.cbxGenerado.SelectedIndex = -1
        Me.cbxGenerado.SelectedItem = Nothing
        Me.cbxGenerado.Size = New System.Drawing.Size(100, 21)
        Me.cbxGenerado.TabIndex = 5
        '
        'lblGenerado
        '
        Me.lblGenerado.Location = New System.Drawing.Point(208, 51)
        Me.lblGenerado.Name = "lblGenerado"
        Me.lblGenerado.Size = New System.Drawing.Size(63, 13)
        Me.lblGenerado.TabIndex = 12
        Me.lblGenerado.Text = "Generado"
        '
        'AdvIDContador
        '
        Me.AdvIDContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDContador.EntityName = "EntidadContador"
        Me.AdvIDContador.Location = New System.Drawing.Point(80, 48)
        Me.AdvIDContador.Name = "AdvIDContador"
        Me.AdvIDContador.PrimaryDataFields = "IDContador"
        Me.AdvIDContador.SecondaryDataFields = "IDContador"
        Me.AdvIDContador.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDContador.TabIndex = 4
        '
        'lblContador
        '
        Me.lblContador.Location = New System.Drawing.Point(16, 50)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(60, 13)
        Me.lblContador.TabIndex = 13
        Me.lblContador.Text = "Contador"
        '
        'AdvIDFacturaHasta
        '
        Me.AdvIDFacturaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDFacturaHasta.DisplayField = "NFactura"
        Me.AdvIDFacturaHasta.EntityName = "FacturaVentaCabecera"
        Me.AdvIDFacturaHasta.Location = New System.Drawing.Point(656, 24)
        Me.AdvIDFacturaHasta.Name = "AdvIDFacturaHasta"
        Me.AdvIDFacturaHasta.PrimaryDataFields = "IDFactura"
        Me.AdvIDFacturaHasta.SecondaryDataFields = "IDFactura"
        Me.AdvIDFacturaHasta.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDFacturaHasta.TabIndex = 3
        '
        'AdvIDFacturaDesde
        '
        Me.AdvIDFacturaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDFacturaDesde.DisplayField = "NFactura"
        Me.AdvIDFacturaDesde.EntityName = "FacturaVentaCabecera"
        Me.AdvIDFacturaDesde.Location = New System.Drawing.Point(496, 24)
        Me.AdvIDFacturaDesde.Name = "AdvIDFacturaDesde"
        Me.AdvIDFacturaDesde.PrimaryDataFields = "IDFactura"
        Me.AdvIDFacturaDesde.SecondaryDataFields = "IDFactura"
        Me.AdvIDFacturaDesde.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDFacturaDesde.TabIndex = 2
        '
        'lblFacturaDesde
        '
        Me.lblFacturaDesde.Location = New System.Drawing.Point(400, 27)
        Me.lblFacturaDesde.Name = "lblFacturaDesde"
        Me.lblFacturaDesde.Size = New System.Drawing.Size(89, 13)
        Me.lblFacturaDesde.TabIndex = 16
        Me.lblFacturaDesde.Text = "Factura Desde"
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(656, 50)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(100, 21)
        Me.cbxFechaHasta.TabIndex = 7
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(496, 50)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(100, 21)
        Me.cbxFechaDesde.TabIndex = 6
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(400, 51)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaDesde.TabIndex = 18
        Me.lblFechaDesde.Text = "Fecha Desde"
        '
        'AdvIDCliente
        '
        Me.AdvIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCliente.EntityName = "Cliente"
        Me.AdvIDCliente.Location = New System.Drawing.Point(80, 21)
        Me.AdvIDCliente.Name = "AdvIDCliente"
        Me.AdvIDCliente.PrimaryDataFields = "IDCliente"
        Me.AdvIDCliente.SecondaryDataFields = "IDCliente"
        Me.AdvIDCliente.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDCliente.TabIndex = 0
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(16, 24)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 19
        Me.lblCliente.Text = "Cliente"
        '
        'lblFacturaHasta
        '
        Me.lblFacturaHasta.Location = New System.Drawing.Point(603, 28)
        Me.lblFacturaHasta.Name = "lblFacturaHasta"
        Me.lblFacturaHasta.Size = New System.Drawing.Size(48, 13)
        Me.lblFacturaHasta.TabIndex = 21
        Me.lblFacturaHasta.Text = "- Hasta"
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(603, 52)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(48, 13)
        Me.lblFechaHasta.TabIndex = 22
        Me.lblFechaHasta.Text = "- Hasta"
        '
        'cbxEDIFormato
        '
        cbxEDIFormato_DesignTimeLayout.LayoutString = resources.GetString("cbxEDIFormato_DesignTimeLayout.LayoutString")
        Me.cbxEDIFormato.DesignTimeLayout = cbxEDIFormato_DesignTimeLayout
        Me.cbxEDIFormato.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEDIFormato.Location = New System.Drawing.Point(80, 9)
        Me.cbxEDIFormato.Name = "cbxEDIFormato"
        Me.cbxEDIFormato.PrimaryDataFields = "IDEDIFormato"
        Me.cbxEDIFormato.SecondaryDataFields = "IDEDIFormato"
        Me.cbxEDIFormato.SelectedIndex = -1
        Me.cbxEDIFormato.SelectedItem = Nothing
        Me.cbxEDIFormato.Size = New System.Drawing.Size(100, 21)
        Me.cbxEDIFormato.TabIndex = 1
        '
        'PnlFormato
        '
        Me.PnlFormato.Controls.Add(Me.cbxEDIFormato)
        Me.PnlFormato.Controls.Add(Me.lblFomato)
        Me.PnlFormato.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlFormato.Location = New System.Drawing.Point(0, 0)
        Me.PnlFormato.Name = "PnlFormato"
        Me.PnlFormato.Size = New System.Drawing.Size(768, 38)
        Me.PnlFormato.TabIndex = 1
        '
        'MntoPrintFVEDI
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(776, 509)
        Me.EntityName = "FacturaVentaCabecera"
        Me.KeyField = "IDFactura"
        Me.Name = "MntoPrintFVEDI"
        Me.UseCheck = True
        Me.ViewName = "VFrmMntoPrintFVEDI"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxGenerado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEDIFormato, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlFormato.ResumeLayout(False)
        Me.PnlFormato.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
