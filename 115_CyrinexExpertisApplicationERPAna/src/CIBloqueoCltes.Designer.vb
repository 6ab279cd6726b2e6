Partial Class CIBloqueoCltes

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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. No lo modifique
    'con el editor de código.
    Friend WithEvents FwRiesgoAplicarH As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwRiesgoAplicarD As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwRiesgoAceptadoH As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwRiesgoAceptadoD As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblFwRiesgoAplicarD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwRiesgoAceptadoD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwIIdCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwIIdCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwIExcedidos As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFwIExcedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fraFechas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fwiFechaUltimoLanzamiento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiHoraUltimoLanzamiento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiRiesgo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents fwiBloqueado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column10.ButtonImage")
        Dim fwiBloqueado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiRiesgo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim FwIExcedidos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIBloqueoCltes))
        Me.FwRiesgoAplicarH = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FwRiesgoAplicarD = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FwRiesgoAceptadoH = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FwRiesgoAceptadoD = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFwRiesgoAplicarD = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwRiesgoAceptadoD = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwIIdCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIIdCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FwIExcedidos = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFwIExcedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.fraFechas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiFechaUltimoLanzamiento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiHoraUltimoLanzamiento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiRiesgo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.fwiBloqueado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.FwIExcedidos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraFechas.SuspendLayout()
        CType(Me.fwiRiesgo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiBloqueado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Label4)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.lblFwIExcedido)
        Me.FilterPanel.Controls.Add(Me.lblFwRiesgoAplicarD)
        Me.FilterPanel.Controls.Add(Me.lblFwRiesgoAceptadoD)
        Me.FilterPanel.Controls.Add(Me.lblFwIIdCliente)
        Me.FilterPanel.Controls.Add(Me.fwiBloqueado)
        Me.FilterPanel.Controls.Add(Me.fwiRiesgo)
        Me.FilterPanel.Controls.Add(Me.fraFechas)
        Me.FilterPanel.Controls.Add(Me.FwIExcedidos)
        Me.FilterPanel.Controls.Add(Me.FwRiesgoAplicarH)
        Me.FilterPanel.Controls.Add(Me.FwRiesgoAplicarD)
        Me.FilterPanel.Controls.Add(Me.FwRiesgoAceptadoH)
        Me.FilterPanel.Controls.Add(Me.FwRiesgoAceptadoD)
        Me.FilterPanel.Controls.Add(Me.FwIIdCliente)
        Me.FilterPanel.Size = New System.Drawing.Size(680, 112)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(680, 189)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperarioBloqueo", "Operario", "IDOperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperario", "DescOperarioBloqueo")}))})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.Grid.AutoEdit = True
        Grid_DesignTimeLayout_Reference_0.Instance = resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance")
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "Cliente"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDCliente"
        Me.Grid.Size = New System.Drawing.Size(680, 189)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCIClientesRiesgoBloqueoCltes"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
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
        Me.MainPanel.Size = New System.Drawing.Size(680, 301)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(680, 301)
        '
        'FwRiesgoAplicarH
        '
        Me.FwRiesgoAplicarH.DisabledBackColor = System.Drawing.Color.White
        Me.FwRiesgoAplicarH.Location = New System.Drawing.Point(258, 76)
        Me.FwRiesgoAplicarH.MaxLength = 15
        Me.FwRiesgoAplicarH.Name = "FwRiesgoAplicarH"
        Me.FwRiesgoAplicarH.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.FwRiesgoAplicarH.Size = New System.Drawing.Size(77, 21)
        Me.FwRiesgoAplicarH.TabIndex = 40
        '
        'FwRiesgoAplicarD
        '
        Me.FwRiesgoAplicarD.DisabledBackColor = System.Drawing.Color.White
        Me.FwRiesgoAplicarD.Location = New System.Drawing.Point(152, 76)
        Me.FwRiesgoAplicarD.MaxLength = 15
        Me.FwRiesgoAplicarD.Name = "FwRiesgoAplicarD"
        Me.FwRiesgoAplicarD.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.FwRiesgoAplicarD.Size = New System.Drawing.Size(77, 21)
        Me.FwRiesgoAplicarD.TabIndex = 39
        '
        'FwRiesgoAceptadoH
        '
        Me.FwRiesgoAceptadoH.DisabledBackColor = System.Drawing.Color.White
        Me.FwRiesgoAceptadoH.Location = New System.Drawing.Point(258, 52)
        Me.FwRiesgoAceptadoH.MaxLength = 15
        Me.FwRiesgoAceptadoH.Name = "FwRiesgoAceptadoH"
        Me.FwRiesgoAceptadoH.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.FwRiesgoAceptadoH.Size = New System.Drawing.Size(77, 21)
        Me.FwRiesgoAceptadoH.TabIndex = 38
        '
        'FwRiesgoAceptadoD
        '
        Me.FwRiesgoAceptadoD.DisabledBackColor = System.Drawing.Color.White
        Me.FwRiesgoAceptadoD.Location = New System.Drawing.Point(152, 52)
        Me.FwRiesgoAceptadoD.MaxLength = 15
        Me.FwRiesgoAceptadoD.Name = "FwRiesgoAceptadoD"
        Me.FwRiesgoAceptadoD.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.FwRiesgoAceptadoD.Size = New System.Drawing.Size(77, 21)
        Me.FwRiesgoAceptadoD.TabIndex = 37
        '
        'lblFwRiesgoAplicarD
        '
        Me.lblFwRiesgoAplicarD.Location = New System.Drawing.Point(16, 76)
        Me.lblFwRiesgoAplicarD.Name = "lblFwRiesgoAplicarD"
        Me.lblFwRiesgoAplicarD.Size = New System.Drawing.Size(135, 13)
        Me.lblFwRiesgoAplicarD.TabIndex = 34
        Me.lblFwRiesgoAplicarD.Text = "Riesgo Consumido >="
        '
        'lblFwRiesgoAceptadoD
        '
        Me.lblFwRiesgoAceptadoD.Location = New System.Drawing.Point(16, 52)
        Me.lblFwRiesgoAceptadoD.Name = "lblFwRiesgoAceptadoD"
        Me.lblFwRiesgoAceptadoD.Size = New System.Drawing.Size(131, 13)
        Me.lblFwRiesgoAceptadoD.TabIndex = 35
        Me.lblFwRiesgoAceptadoD.Text = "Riesgo Concedido >="
        '
        'lblFwIIdCliente
        '
        Me.lblFwIIdCliente.Location = New System.Drawing.Point(16, 31)
        Me.lblFwIIdCliente.Name = "lblFwIIdCliente"
        Me.lblFwIIdCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblFwIIdCliente.TabIndex = 36
        Me.lblFwIIdCliente.Text = "Cliente"
        '
        'FwIIdCliente
        '
        Me.FwIIdCliente.DisabledBackColor = System.Drawing.Color.White
        Me.FwIIdCliente.EntityName = "Cliente"
        Me.FwIIdCliente.Location = New System.Drawing.Point(80, 26)
        Me.FwIIdCliente.Name = "FwIIdCliente"
        Me.FwIIdCliente.PrimaryDataFields = "IDCliente"
        Me.FwIIdCliente.SecondaryDataFields = "IDCliente"
        Me.FwIIdCliente.Size = New System.Drawing.Size(112, 23)
        Me.FwIIdCliente.TabIndex = 33
        Me.FwIIdCliente.ViewName = "tbMaestroCliente"
        '
        'FwIExcedidos
        '
        Me.FwIExcedidos.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        FwIExcedidos_DesignTimeLayout.LayoutString = resources.GetString("FwIExcedidos_DesignTimeLayout.LayoutString")
        Me.FwIExcedidos.DesignTimeLayout = FwIExcedidos_DesignTimeLayout
        Me.FwIExcedidos.DisabledBackColor = System.Drawing.Color.White
        Me.FwIExcedidos.DisplayMember = "Text"
        Me.FwIExcedidos.Location = New System.Drawing.Point(424, 28)
        Me.FwIExcedidos.Name = "FwIExcedidos"
        Me.FwIExcedidos.SelectedIndex = -1
        Me.FwIExcedidos.SelectedItem = Nothing
        Me.FwIExcedidos.Size = New System.Drawing.Size(64, 21)
        Me.FwIExcedidos.TabIndex = 42
        Me.FwIExcedidos.ValueMember = "Value"
        '
        'lblFwIExcedido
        '
        Me.lblFwIExcedido.Location = New System.Drawing.Point(344, 29)
        Me.lblFwIExcedido.Name = "lblFwIExcedido"
        Me.lblFwIExcedido.Size = New System.Drawing.Size(68, 13)
        Me.lblFwIExcedido.TabIndex = 41
        Me.lblFwIExcedido.Text = " Excedidos"
        '
        'fraFechas
        '
        Me.fraFechas.Controls.Add(Me.fwiFechaUltimoLanzamiento)
        Me.fraFechas.Controls.Add(Me.fwiHoraUltimoLanzamiento)
        Me.fraFechas.Location = New System.Drawing.Point(496, 8)
        Me.fraFechas.Name = "fraFechas"
        Me.fraFechas.Size = New System.Drawing.Size(176, 96)
        Me.fraFechas.TabIndex = 43
        Me.fraFechas.TabStop = False
        Me.fraFechas.Text = "Fecha Ultimo Lanzamiento"
        Me.fraFechas.Visible = False
        '
        'fwiFechaUltimoLanzamiento
        '
        Me.fwiFechaUltimoLanzamiento.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaUltimoLanzamiento.Enabled = False
        Me.fwiFechaUltimoLanzamiento.Location = New System.Drawing.Point(43, 32)
        Me.fwiFechaUltimoLanzamiento.Name = "fwiFechaUltimoLanzamiento"
        Me.fwiFechaUltimoLanzamiento.Size = New System.Drawing.Size(90, 21)
        Me.fwiFechaUltimoLanzamiento.TabIndex = 12
        '
        'fwiHoraUltimoLanzamiento
        '
        Me.fwiHoraUltimoLanzamiento.DisabledBackColor = System.Drawing.Color.White
        Me.fwiHoraUltimoLanzamiento.Enabled = False
        Me.fwiHoraUltimoLanzamiento.Location = New System.Drawing.Point(43, 64)
        Me.fwiHoraUltimoLanzamiento.Name = "fwiHoraUltimoLanzamiento"
        Me.fwiHoraUltimoLanzamiento.Size = New System.Drawing.Size(90, 21)
        Me.fwiHoraUltimoLanzamiento.TabIndex = 11
        '
        'fwiRiesgo
        '
        fwiRiesgo_DesignTimeLayout.LayoutString = resources.GetString("fwiRiesgo_DesignTimeLayout.LayoutString")
        Me.fwiRiesgo.DesignTimeLayout = fwiRiesgo_DesignTimeLayout
        Me.fwiRiesgo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiRiesgo.Location = New System.Drawing.Point(424, 52)
        Me.fwiRiesgo.Name = "fwiRiesgo"
        Me.fwiRiesgo.SelectedIndex = -1
        Me.fwiRiesgo.SelectedItem = Nothing
        Me.fwiRiesgo.Size = New System.Drawing.Size(64, 21)
        Me.fwiRiesgo.TabIndex = 44
        '
        'fwiBloqueado
        '
        fwiBloqueado_DesignTimeLayout.LayoutString = resources.GetString("fwiBloqueado_DesignTimeLayout.LayoutString")
        Me.fwiBloqueado.DesignTimeLayout = fwiBloqueado_DesignTimeLayout
        Me.fwiBloqueado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiBloqueado.Location = New System.Drawing.Point(424, 76)
        Me.fwiBloqueado.Name = "fwiBloqueado"
        Me.fwiBloqueado.SelectedIndex = -1
        Me.fwiBloqueado.SelectedItem = Nothing
        Me.fwiBloqueado.Size = New System.Drawing.Size(64, 21)
        Me.fwiBloqueado.TabIndex = 45
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(344, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = " Riesgo"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(344, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = " Bloqueado"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(232, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 13)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "<="
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(232, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 13)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "<="
        '
        'CIBloqueoCltes
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(688, 389)
        Me.EntityName = "Cliente"
        Me.KeyField = "IDCliente"
        Me.Name = "CIBloqueoCltes"
        Me.UseCheck = True
        Me.ViewName = "vCIClientesRiesgoBloqueoCltes"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.FwIExcedidos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraFechas.ResumeLayout(False)
        Me.fraFechas.PerformLayout()
        CType(Me.fwiRiesgo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiBloqueado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
