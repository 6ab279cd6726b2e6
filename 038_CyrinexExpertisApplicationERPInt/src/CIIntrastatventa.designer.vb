Partial Class CIIntrastatVenta
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents fwiFactDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiFactDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaMenor As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaMenor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaMayor As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaMayor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFactHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiFactHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiNDeclaracion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiNDeclaracion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAñoDeclaracion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiAñoDeclaracion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIdCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIdCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiIdCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiAñoFactura As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiAñoFactura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiPais As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiPais As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiPais As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiMesFactura As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiMesFactura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiNDeclaracion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIIntrastatVenta))
        Dim fwiAñoDeclaracion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiAñoFactura_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiMesFactura_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.fwiFactDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFactDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaMenor = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaMenor = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaMayor = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaMayor = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFactHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFactHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiNDeclaracion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiNDeclaracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAñoDeclaracion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiAñoDeclaracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIdCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcfwiIdCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiIdCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAñoFactura = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiAñoFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiPais = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcfwiPais = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiMesFactura = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiMesFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.fwiNDeclaracion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiAñoDeclaracion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiAñoFactura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiMesFactura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblfwiFactDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaMenor)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaMayor)
        Me.FilterPanel.Controls.Add(Me.lblfwiFactHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiNDeclaracion)
        Me.FilterPanel.Controls.Add(Me.lblfwiAñoDeclaracion)
        Me.FilterPanel.Controls.Add(Me.lblfwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.lblfwiAñoFactura)
        Me.FilterPanel.Controls.Add(Me.lblfwiPais)
        Me.FilterPanel.Controls.Add(Me.lblfwiMesFactura)
        Me.FilterPanel.Controls.Add(Me.fwiFactDesde)
        Me.FilterPanel.Controls.Add(Me.fwiFechaMenor)
        Me.FilterPanel.Controls.Add(Me.fwiFechaMayor)
        Me.FilterPanel.Controls.Add(Me.fwiFactHasta)
        Me.FilterPanel.Controls.Add(Me.fwiNDeclaracion)
        Me.FilterPanel.Controls.Add(Me.fwiAñoDeclaracion)
        Me.FilterPanel.Controls.Add(Me.lblcfwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.fwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.fwiAñoFactura)
        Me.FilterPanel.Controls.Add(Me.lblcfwiPais)
        Me.FilterPanel.Controls.Add(Me.fwiPais)
        Me.FilterPanel.Controls.Add(Me.fwiMesFactura)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 317)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 104)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 317)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "FacturaVentaCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "ID"
        Me.Grid.Size = New System.Drawing.Size(688, 317)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "VCtlCIIntrastatVenta"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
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
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'fwiFactDesde
        '
        Me.fwiFactDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFactDesde.EntityName = "FacturaVentaCabecera"
        Me.fwiFactDesde.Location = New System.Drawing.Point(80, 24)
        Me.fwiFactDesde.Name = "fwiFactDesde"
        Me.fwiFactDesde.PrimaryDataFields = "NFactura"
        Me.fwiFactDesde.SecondaryDataFields = "NFactura"
        Me.fwiFactDesde.Size = New System.Drawing.Size(71, 23)
        Me.fwiFactDesde.TabIndex = 0
        Me.fwiFactDesde.ViewName = "tbFacturaVentaCabecera"
        '
        'lblfwiFactDesde
        '
        Me.lblfwiFactDesde.Location = New System.Drawing.Point(8, 26)
        Me.lblfwiFactDesde.Name = "lblfwiFactDesde"
        Me.lblfwiFactDesde.Size = New System.Drawing.Size(69, 13)
        Me.lblfwiFactDesde.TabIndex = 0
        Me.lblfwiFactDesde.Tag = "IdRec=5216;"
        Me.lblfwiFactDesde.Text = "Fra. Desde"
        '
        'fwiFechaMenor
        '
        Me.fwiFechaMenor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaMenor.Location = New System.Drawing.Point(272, 48)
        Me.fwiFechaMenor.Name = "fwiFechaMenor"
        Me.fwiFechaMenor.Size = New System.Drawing.Size(75, 21)
        Me.fwiFechaMenor.TabIndex = 4
        '
        'lblfwiFechaMenor
        '
        Me.lblfwiFechaMenor.Location = New System.Drawing.Point(208, 50)
        Me.lblfwiFechaMenor.Name = "lblfwiFechaMenor"
        Me.lblfwiFechaMenor.Size = New System.Drawing.Size(62, 13)
        Me.lblfwiFechaMenor.TabIndex = 2
        Me.lblfwiFechaMenor.Tag = "IdRec=4726;"
        Me.lblfwiFechaMenor.Text = "Fecha <="
        '
        'fwiFechaMayor
        '
        Me.fwiFechaMayor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaMayor.Location = New System.Drawing.Point(272, 24)
        Me.fwiFechaMayor.Name = "fwiFechaMayor"
        Me.fwiFechaMayor.Size = New System.Drawing.Size(75, 21)
        Me.fwiFechaMayor.TabIndex = 3
        '
        'lblfwiFechaMayor
        '
        Me.lblfwiFechaMayor.Location = New System.Drawing.Point(208, 26)
        Me.lblfwiFechaMayor.Name = "lblfwiFechaMayor"
        Me.lblfwiFechaMayor.Size = New System.Drawing.Size(62, 13)
        Me.lblfwiFechaMayor.TabIndex = 5
        Me.lblfwiFechaMayor.Tag = "IdRec=4727;"
        Me.lblfwiFechaMayor.Text = "Fecha >="
        '
        'fwiFactHasta
        '
        Me.fwiFactHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFactHasta.EntityName = "FacturaVentaCabecera"
        Me.fwiFactHasta.Location = New System.Drawing.Point(80, 48)
        Me.fwiFactHasta.Name = "fwiFactHasta"
        Me.fwiFactHasta.PrimaryDataFields = "NFactura"
        Me.fwiFactHasta.SecondaryDataFields = "NFactura"
        Me.fwiFactHasta.Size = New System.Drawing.Size(71, 23)
        Me.fwiFactHasta.TabIndex = 1
        Me.fwiFactHasta.ViewName = "tbFacturaVentaCabecera"
        '
        'lblfwiFactHasta
        '
        Me.lblfwiFactHasta.Location = New System.Drawing.Point(8, 50)
        Me.lblfwiFactHasta.Name = "lblfwiFactHasta"
        Me.lblfwiFactHasta.Size = New System.Drawing.Size(65, 13)
        Me.lblfwiFactHasta.TabIndex = 6
        Me.lblfwiFactHasta.Tag = "IdRec=6859;"
        Me.lblfwiFactHasta.Text = "Fra. Hasta"
        '
        'fwiNDeclaracion
        '
        fwiNDeclaracion_DesignTimeLayout.LayoutString = resources.GetString("fwiNDeclaracion_DesignTimeLayout.LayoutString")
        Me.fwiNDeclaracion.DesignTimeLayout = fwiNDeclaracion_DesignTimeLayout
        Me.fwiNDeclaracion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNDeclaracion.Location = New System.Drawing.Point(619, 48)
        Me.fwiNDeclaracion.Name = "fwiNDeclaracion"
        Me.fwiNDeclaracion.SelectedIndex = -1
        Me.fwiNDeclaracion.SelectedItem = Nothing
        Me.fwiNDeclaracion.Size = New System.Drawing.Size(61, 21)
        Me.fwiNDeclaracion.TabIndex = 10
        '
        'lblfwiNDeclaracion
        '
        Me.lblfwiNDeclaracion.Location = New System.Drawing.Point(505, 50)
        Me.lblfwiNDeclaracion.Name = "lblfwiNDeclaracion"
        Me.lblfwiNDeclaracion.Size = New System.Drawing.Size(108, 13)
        Me.lblfwiNDeclaracion.TabIndex = 8
        Me.lblfwiNDeclaracion.Text = "Núm. Declaración"
        '
        'fwiAñoDeclaracion
        '
        fwiAñoDeclaracion_DesignTimeLayout.LayoutString = resources.GetString("fwiAñoDeclaracion_DesignTimeLayout.LayoutString")
        Me.fwiAñoDeclaracion.DesignTimeLayout = fwiAñoDeclaracion_DesignTimeLayout
        Me.fwiAñoDeclaracion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAñoDeclaracion.Location = New System.Drawing.Point(619, 24)
        Me.fwiAñoDeclaracion.Name = "fwiAñoDeclaracion"
        Me.fwiAñoDeclaracion.SelectedIndex = -1
        Me.fwiAñoDeclaracion.SelectedItem = Nothing
        Me.fwiAñoDeclaracion.Size = New System.Drawing.Size(61, 21)
        Me.fwiAñoDeclaracion.TabIndex = 9
        '
        'lblfwiAñoDeclaracion
        '
        Me.lblfwiAñoDeclaracion.Location = New System.Drawing.Point(505, 26)
        Me.lblfwiAñoDeclaracion.Name = "lblfwiAñoDeclaracion"
        Me.lblfwiAñoDeclaracion.Size = New System.Drawing.Size(100, 13)
        Me.lblfwiAñoDeclaracion.TabIndex = 11
        Me.lblfwiAñoDeclaracion.Text = "Año Declaración"
        '
        'fwiIdCliente
        '
        Me.fwiIdCliente.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCliente", Me.lblcfwiIdCliente)})
        Me.fwiIdCliente.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdCliente.EntityName = "Cliente"
        Me.fwiIdCliente.Location = New System.Drawing.Point(80, 72)
        Me.fwiIdCliente.Name = "fwiIdCliente"
        Me.fwiIdCliente.PrimaryDataFields = "IDCliente"
        Me.fwiIdCliente.SecondaryDataFields = "IDCliente"
        Me.fwiIdCliente.Size = New System.Drawing.Size(71, 23)
        Me.fwiIdCliente.TabIndex = 2
        Me.fwiIdCliente.ViewName = "tbMaestroCliente"
        '
        'lblcfwiIdCliente
        '
        Me.lblcfwiIdCliente.Location = New System.Drawing.Point(152, 72)
        Me.lblcfwiIdCliente.Name = "lblcfwiIdCliente"
        Me.lblcfwiIdCliente.Size = New System.Drawing.Size(160, 21)
        Me.lblcfwiIdCliente.TabIndex = 14
        '
        'lblfwiIdCliente
        '
        Me.lblfwiIdCliente.Location = New System.Drawing.Point(8, 74)
        Me.lblfwiIdCliente.Name = "lblfwiIdCliente"
        Me.lblfwiIdCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblfwiIdCliente.TabIndex = 13
        Me.lblfwiIdCliente.Tag = "IdRec=4365;"
        Me.lblfwiIdCliente.Text = "Cliente"
        '
        'fwiAñoFactura
        '
        fwiAñoFactura_DesignTimeLayout.LayoutString = resources.GetString("fwiAñoFactura_DesignTimeLayout.LayoutString")
        Me.fwiAñoFactura.DesignTimeLayout = fwiAñoFactura_DesignTimeLayout
        Me.fwiAñoFactura.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAñoFactura.Location = New System.Drawing.Point(432, 24)
        Me.fwiAñoFactura.Name = "fwiAñoFactura"
        Me.fwiAñoFactura.SelectedIndex = -1
        Me.fwiAñoFactura.SelectedItem = Nothing
        Me.fwiAñoFactura.Size = New System.Drawing.Size(64, 21)
        Me.fwiAñoFactura.TabIndex = 6
        '
        'lblfwiAñoFactura
        '
        Me.lblfwiAñoFactura.Location = New System.Drawing.Point(352, 26)
        Me.lblfwiAñoFactura.Name = "lblfwiAñoFactura"
        Me.lblfwiAñoFactura.Size = New System.Drawing.Size(75, 13)
        Me.lblfwiAñoFactura.TabIndex = 15
        Me.lblfwiAñoFactura.Tag = "IdRec=6857;"
        Me.lblfwiAñoFactura.Text = "Año Factura"
        '
        'fwiPais
        '
        Me.fwiPais.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescPais", Me.lblcfwiPais)})
        Me.fwiPais.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPais.EntityName = "Pais"
        Me.fwiPais.Location = New System.Drawing.Point(432, 72)
        Me.fwiPais.Name = "fwiPais"
        Me.fwiPais.PrimaryDataFields = "IDPais"
        Me.fwiPais.SecondaryDataFields = "IDPais"
        Me.fwiPais.Size = New System.Drawing.Size(64, 23)
        Me.fwiPais.TabIndex = 8
        Me.fwiPais.ViewName = "tbMaestroPais"
        '
        'lblcfwiPais
        '
        Me.TryDataBinding(Me.lblcfwiPais, New System.Windows.Forms.Binding("Text", Me.fwiPais, "DescPais", True))
        Me.lblcfwiPais.Location = New System.Drawing.Point(496, 72)
        Me.lblcfwiPais.Name = "lblcfwiPais"
        Me.lblcfwiPais.Size = New System.Drawing.Size(186, 21)
        Me.lblcfwiPais.TabIndex = 18
        '
        'lblfwiPais
        '
        Me.lblfwiPais.Location = New System.Drawing.Point(352, 74)
        Me.lblfwiPais.Name = "lblfwiPais"
        Me.lblfwiPais.Size = New System.Drawing.Size(30, 13)
        Me.lblfwiPais.TabIndex = 17
        Me.lblfwiPais.Tag = "IdRec=4627;"
        Me.lblfwiPais.Text = "País"
        '
        'fwiMesFactura
        '
        fwiMesFactura_DesignTimeLayout.LayoutString = resources.GetString("fwiMesFactura_DesignTimeLayout.LayoutString")
        Me.fwiMesFactura.DesignTimeLayout = fwiMesFactura_DesignTimeLayout
        Me.fwiMesFactura.DisabledBackColor = System.Drawing.Color.White
        Me.fwiMesFactura.Location = New System.Drawing.Point(432, 48)
        Me.fwiMesFactura.Name = "fwiMesFactura"
        Me.fwiMesFactura.SelectedIndex = -1
        Me.fwiMesFactura.SelectedItem = Nothing
        Me.fwiMesFactura.Size = New System.Drawing.Size(64, 21)
        Me.fwiMesFactura.TabIndex = 7
        '
        'lblfwiMesFactura
        '
        Me.lblfwiMesFactura.Location = New System.Drawing.Point(352, 50)
        Me.lblfwiMesFactura.Name = "lblfwiMesFactura"
        Me.lblfwiMesFactura.Size = New System.Drawing.Size(75, 13)
        Me.lblfwiMesFactura.TabIndex = 20
        Me.lblfwiMesFactura.Tag = "IdRec=6855;"
        Me.lblfwiMesFactura.Text = "Mes Factura"
        '
        'CIIntrastatVenta
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "FacturaVentaCabecera"
        Me.KeyField = "ID"
        Me.Name = "CIIntrastatVenta"
        Me.UseCheck = True
        Me.ViewName = "VCtlCIIntrastatVenta"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.fwiNDeclaracion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiAñoDeclaracion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiAñoFactura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiMesFactura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
