Partial Class MntoPrintAV
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Protected WithEvents FwiIdCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents lblFwiIdCliente As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents FwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents lblFwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents FwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents lblFwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents FwiAlbaranDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents lblFwiAlbaranDesde As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents FwiAlbaranHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents lblFwiAlbaranHasta As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents FwiContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents lblFwiContador As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents FwiValorado As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents lblFwiValorado As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents FwiIdDireccion As Cyrinex.Expertis.Engine.UI.AdvSearch

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim FwiValorado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPrintAV))
        Me.FwiIdCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIdCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiAlbaranDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiAlbaranDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiAlbaranHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiAlbaranHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiValorado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFwiValorado = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIdDireccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.FwiValorado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.FwiIdDireccion)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiContador)
        Me.FilterPanel.Controls.Add(Me.lblFwiValorado)
        Me.FilterPanel.Controls.Add(Me.FwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.FwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.FwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.FwiAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.FwiAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.FwiContador)
        Me.FilterPanel.Controls.Add(Me.FwiValorado)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 341)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 341)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("NumeroCopiasAlbaranes", "Num. Copias", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, "NumeroCopiasAlbaranes")})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "AlbaranVentaCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDAlbaran"
        Me.Grid.Size = New System.Drawing.Size(688, 341)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "VFrmMntoPrintAV"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MantenimientoEstandardToolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'MantenimientoEstandardMenubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'FwiIdCliente
        '
        Me.FwiIdCliente.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdCliente.EntityName = "Cliente"
        Me.FwiIdCliente.Location = New System.Drawing.Point(536, 21)
        Me.FwiIdCliente.Name = "FwiIdCliente"
        Me.FwiIdCliente.PrimaryDataFields = "IDCliente"
        Me.FwiIdCliente.SecondaryDataFields = "IDCliente"
        Me.FwiIdCliente.Size = New System.Drawing.Size(144, 23)
        Me.FwiIdCliente.TabIndex = 7
        Me.FwiIdCliente.ViewName = "tbMaestroCliente"
        '
        'lblFwiIdCliente
        '
        Me.lblFwiIdCliente.Location = New System.Drawing.Point(466, 26)
        Me.lblFwiIdCliente.Name = "lblFwiIdCliente"
        Me.lblFwiIdCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblFwiIdCliente.TabIndex = 0
        Me.lblFwiIdCliente.Text = "Cliente"
        '
        'FwiFechaDesde
        '
        Me.FwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaDesde.Location = New System.Drawing.Point(119, 49)
        Me.FwiFechaDesde.Name = "FwiFechaDesde"
        Me.FwiFechaDesde.Size = New System.Drawing.Size(80, 21)
        Me.FwiFechaDesde.TabIndex = 2
        '
        'lblFwiFechaDesde
        '
        Me.lblFwiFechaDesde.Location = New System.Drawing.Point(11, 52)
        Me.lblFwiFechaDesde.Name = "lblFwiFechaDesde"
        Me.lblFwiFechaDesde.Size = New System.Drawing.Size(105, 13)
        Me.lblFwiFechaDesde.TabIndex = 9
        Me.lblFwiFechaDesde.Text = "Fecha Desde - H."
        '
        'FwiFechaHasta
        '
        Me.FwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaHasta.Location = New System.Drawing.Point(217, 49)
        Me.FwiFechaHasta.Name = "FwiFechaHasta"
        Me.FwiFechaHasta.Size = New System.Drawing.Size(80, 21)
        Me.FwiFechaHasta.TabIndex = 3
        '
        'lblFwiFechaHasta
        '
        Me.lblFwiFechaHasta.Location = New System.Drawing.Point(203, 47)
        Me.lblFwiFechaHasta.Name = "lblFwiFechaHasta"
        Me.lblFwiFechaHasta.Size = New System.Drawing.Size(12, 13)
        Me.lblFwiFechaHasta.TabIndex = 10
        Me.lblFwiFechaHasta.Text = "-"
        '
        'FwiAlbaranDesde
        '
        Me.FwiAlbaranDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiAlbaranDesde.EntityName = "AlbaranVentaCabecera"
        Me.FwiAlbaranDesde.Location = New System.Drawing.Point(119, 21)
        Me.FwiAlbaranDesde.Name = "FwiAlbaranDesde"
        Me.FwiAlbaranDesde.SecondaryDataFields = "NAlbaran"
        Me.FwiAlbaranDesde.Size = New System.Drawing.Size(80, 23)
        Me.FwiAlbaranDesde.TabIndex = 0
        '
        'lblFwiAlbaranDesde
        '
        Me.lblFwiAlbaranDesde.Location = New System.Drawing.Point(11, 26)
        Me.lblFwiAlbaranDesde.Name = "lblFwiAlbaranDesde"
        Me.lblFwiAlbaranDesde.Size = New System.Drawing.Size(116, 13)
        Me.lblFwiAlbaranDesde.TabIndex = 11
        Me.lblFwiAlbaranDesde.Text = "Albarán Desde - H."
        '
        'FwiAlbaranHasta
        '
        Me.FwiAlbaranHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiAlbaranHasta.EntityName = "AlbaranVentaCabecera"
        Me.FwiAlbaranHasta.Location = New System.Drawing.Point(217, 21)
        Me.FwiAlbaranHasta.Name = "FwiAlbaranHasta"
        Me.FwiAlbaranHasta.SecondaryDataFields = "NAlbaran"
        Me.FwiAlbaranHasta.Size = New System.Drawing.Size(80, 23)
        Me.FwiAlbaranHasta.TabIndex = 1
        '
        'lblFwiAlbaranHasta
        '
        Me.lblFwiAlbaranHasta.Location = New System.Drawing.Point(203, 21)
        Me.lblFwiAlbaranHasta.Name = "lblFwiAlbaranHasta"
        Me.lblFwiAlbaranHasta.Size = New System.Drawing.Size(12, 13)
        Me.lblFwiAlbaranHasta.TabIndex = 13
        Me.lblFwiAlbaranHasta.Text = "-"
        '
        'FwiContador
        '
        Me.FwiContador.DisabledBackColor = System.Drawing.Color.White
        Me.FwiContador.EntityName = "EntidadContador"
        Me.FwiContador.Location = New System.Drawing.Point(394, 47)
        Me.FwiContador.Name = "FwiContador"
        Me.FwiContador.PrimaryDataFields = "IDContador"
        Me.FwiContador.SecondaryDataFields = "IDContador"
        Me.FwiContador.Size = New System.Drawing.Size(62, 23)
        Me.FwiContador.TabIndex = 6
        Me.FwiContador.ViewName = "tbEntidadContador"
        '
        'lblFwiContador
        '
        Me.lblFwiContador.Location = New System.Drawing.Point(305, 52)
        Me.lblFwiContador.Name = "lblFwiContador"
        Me.lblFwiContador.Size = New System.Drawing.Size(60, 13)
        Me.lblFwiContador.TabIndex = 15
        Me.lblFwiContador.Text = "Contador"
        '
        'FwiValorado
        '
        Me.TryDataBinding(Me.FwiValorado, New System.Windows.Forms.Binding("Value", Me, "Prioridad", True))
        FwiValorado_DesignTimeLayout.LayoutString = resources.GetString("FwiValorado_DesignTimeLayout.LayoutString")
        Me.FwiValorado.DesignTimeLayout = FwiValorado_DesignTimeLayout
        Me.FwiValorado.DisabledBackColor = System.Drawing.Color.White
        Me.FwiValorado.Location = New System.Drawing.Point(394, 22)
        Me.FwiValorado.Name = "FwiValorado"
        Me.FwiValorado.SelectedIndex = -1
        Me.FwiValorado.SelectedItem = Nothing
        Me.FwiValorado.Size = New System.Drawing.Size(62, 21)
        Me.FwiValorado.TabIndex = 4
        '
        'lblFwiValorado
        '
        Me.lblFwiValorado.Location = New System.Drawing.Point(305, 26)
        Me.lblFwiValorado.Name = "lblFwiValorado"
        Me.lblFwiValorado.Size = New System.Drawing.Size(89, 13)
        Me.lblFwiValorado.TabIndex = 17
        Me.lblFwiValorado.Text = "Albar.Valorado"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(466, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Razon Social"
        '
        'FwiIdDireccion
        '
        Me.FwiIdDireccion.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdDireccion.DisplayField = "RazonSocial"
        Me.FwiIdDireccion.EntityName = "ClienteDireccion"
        Me.FwiIdDireccion.Location = New System.Drawing.Point(536, 47)
        Me.FwiIdDireccion.Name = "FwiIdDireccion"
        Me.FwiIdDireccion.PrimaryDataFields = "IdDireccion"
        Me.FwiIdDireccion.SecondaryDataFields = "IDDireccion"
        Me.FwiIdDireccion.Size = New System.Drawing.Size(144, 23)
        Me.FwiIdDireccion.TabIndex = 8
        Me.FwiIdDireccion.ViewName = "tbClienteDireccion"
        '
        'MntoPrintAV
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("NumeroCopiasAlbaranes", "Num. Copias", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, "NumeroCopiasAlbaranes")})
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "AlbaranVentaCabecera"
        Me.KeyField = "IDAlbaran"
        Me.Name = "MntoPrintAV"
        Me.UseCheck = True
        Me.ViewName = "VFrmMntoPrintAV"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.FwiValorado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
