Partial Class CIPrevRealizado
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

    Public WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents AdvContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblContador As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblTipoTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblInidice As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblAnoFiltro As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvTipoTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents CmbIndice As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents TxtAnoFiltro As Cyrinex.Expertis.Engine.UI.TextBox
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbIndice_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIPrevRealizado))
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtAnoFiltro = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblAnoFiltro = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTipoTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblInidice = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvTipoTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.CmbIndice = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.CmbIndice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.CmbIndice)
        Me.FilterPanel.Controls.Add(Me.AdvTipoTrabajo)
        Me.FilterPanel.Controls.Add(Me.LblInidice)
        Me.FilterPanel.Controls.Add(Me.LblTipoTrabajo)
        Me.FilterPanel.Controls.Add(Me.LblContador)
        Me.FilterPanel.Controls.Add(Me.AdvContador)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 293)
        Me.FilterPanel.Size = New System.Drawing.Size(592, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.Frame1)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(592, 293)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Frame1, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "MntoOT"
        Me.Grid.Location = New System.Drawing.Point(0, 48)
        Me.Grid.Size = New System.Drawing.Size(592, 245)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vMntoAnalisisPrevRealizado"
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
        Me.MainPanel.Size = New System.Drawing.Size(592, 373)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(592, 373)
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.TxtAnoFiltro)
        Me.Frame1.Controls.Add(Me.LblAnoFiltro)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(592, 48)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        '
        'TxtAnoFiltro
        '
        Me.TxtAnoFiltro.DisabledBackColor = System.Drawing.Color.White
        Me.TxtAnoFiltro.Location = New System.Drawing.Point(48, 16)
        Me.TxtAnoFiltro.MaxLength = 4
        Me.TxtAnoFiltro.Name = "TxtAnoFiltro"
        Me.TxtAnoFiltro.Size = New System.Drawing.Size(75, 21)
        Me.TxtAnoFiltro.TabIndex = 5
        '
        'LblAnoFiltro
        '
        Me.LblAnoFiltro.Location = New System.Drawing.Point(8, 16)
        Me.LblAnoFiltro.Name = "LblAnoFiltro"
        Me.LblAnoFiltro.Size = New System.Drawing.Size(29, 13)
        Me.LblAnoFiltro.TabIndex = 4
        Me.LblAnoFiltro.Text = "Año"
        Me.LblAnoFiltro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvContador
        '
        Me.AdvContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContador.EntityName = "Contador"
        Me.AdvContador.Location = New System.Drawing.Point(96, 24)
        Me.AdvContador.Name = "AdvContador"
        Me.AdvContador.SecondaryDataFields = "IDContador"
        Me.AdvContador.Size = New System.Drawing.Size(88, 23)
        Me.AdvContador.TabIndex = 0
        Me.AdvContador.ViewName = "advEntidadContador"
        '
        'LblContador
        '
        Me.LblContador.Location = New System.Drawing.Point(16, 24)
        Me.LblContador.Name = "LblContador"
        Me.LblContador.Size = New System.Drawing.Size(60, 13)
        Me.LblContador.TabIndex = 1
        Me.LblContador.Text = "Contador"
        Me.LblContador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTipoTrabajo
        '
        Me.LblTipoTrabajo.Location = New System.Drawing.Point(16, 48)
        Me.LblTipoTrabajo.Name = "LblTipoTrabajo"
        Me.LblTipoTrabajo.Size = New System.Drawing.Size(78, 13)
        Me.LblTipoTrabajo.TabIndex = 2
        Me.LblTipoTrabajo.Text = "Tipo Trabajo"
        Me.LblTipoTrabajo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblInidice
        '
        Me.LblInidice.Location = New System.Drawing.Point(256, 24)
        Me.LblInidice.Name = "LblInidice"
        Me.LblInidice.Size = New System.Drawing.Size(42, 13)
        Me.LblInidice.TabIndex = 3
        Me.LblInidice.Text = "Índice"
        Me.LblInidice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvTipoTrabajo
        '
        Me.AdvTipoTrabajo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoTrabajo.EntityName = "MntoOTTipo"
        Me.AdvTipoTrabajo.Location = New System.Drawing.Point(96, 48)
        Me.AdvTipoTrabajo.Name = "AdvTipoTrabajo"
        Me.AdvTipoTrabajo.SecondaryDataFields = "IDTipoOT"
        Me.AdvTipoTrabajo.Size = New System.Drawing.Size(88, 23)
        Me.AdvTipoTrabajo.TabIndex = 1
        '
        'CmbIndice
        '
        Me.CmbIndice.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbIndice_DesignTimeLayout.LayoutString = resources.GetString("CmbIndice_DesignTimeLayout.LayoutString")
        Me.CmbIndice.DesignTimeLayout = CmbIndice_DesignTimeLayout
        Me.CmbIndice.DisabledBackColor = System.Drawing.Color.White
        Me.CmbIndice.DisplayMember = "Text"
        Me.CmbIndice.Location = New System.Drawing.Point(304, 24)
        Me.CmbIndice.Name = "CmbIndice"
        Me.CmbIndice.SelectedIndex = -1
        Me.CmbIndice.SelectedItem = Nothing
        Me.CmbIndice.Size = New System.Drawing.Size(96, 21)
        Me.CmbIndice.TabIndex = 2
        Me.CmbIndice.ValueMember = "Value"
        '
        'CIPrevRealizado
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(600, 461)
        Me.EntityName = "MntoOT"
        Me.Name = "CIPrevRealizado"
        Me.Text = "CIPrevRealizado"
        Me.ViewName = "vMntoAnalisisPrevRealizado"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.CmbIndice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
