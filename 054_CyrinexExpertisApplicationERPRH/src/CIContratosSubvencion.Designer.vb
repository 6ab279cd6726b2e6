Partial Public Class CIContratosSubvencion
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
    Friend WithEvents lblIdEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIdSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaInicioContratoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaInicioContratoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaInicioContratoHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaInicioContratoDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaFinContratoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFinContratoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaFinContratoHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaFinContratoDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxVigente As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblVigente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdSubvencion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdSubvencion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFinSubvencionHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFinSubvencionDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaFinSubvencionHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaFinSubvencionDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaInicioSubvencionHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaInicioSubvencionDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaInicioSubvencionHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaInicioSubvencionDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblDiscapacidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxDiscapacidad As Cyrinex.Expertis.Engine.UI.ComboBox

    'NOTE: El Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIContratosSubvencion))
        Me.lblIdEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIdSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaInicioContratoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaInicioContratoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaInicioContratoHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaInicioContratoDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaFinContratoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFinContratoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaFinContratoHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaFinContratoDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxVigente = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblVigente = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdSubvencion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdSubvencion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFinSubvencionHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFinSubvencionDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaFinSubvencionHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaFinSubvencionDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaInicioSubvencionHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaInicioSubvencionDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaInicioSubvencionHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaInicioSubvencionDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblDiscapacidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxDiscapacidad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxVigente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxDiscapacidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblDiscapacidad)
        Me.FilterPanel.Controls.Add(Me.cbxDiscapacidad)
        Me.FilterPanel.Controls.Add(Me.lblFechaFinSubvencionHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaFinSubvencionDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaFinSubvencionHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaFinSubvencionDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaInicioSubvencionHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaInicioSubvencionDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaInicioSubvencionHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaInicioSubvencionDesde)
        Me.FilterPanel.Controls.Add(Me.advIdSubvencion)
        Me.FilterPanel.Controls.Add(Me.lblIdSubvencion)
        Me.FilterPanel.Controls.Add(Me.cbxVigente)
        Me.FilterPanel.Controls.Add(Me.lblVigente)
        Me.FilterPanel.Controls.Add(Me.lblFechaFinContratoHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaFinContratoDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaFinContratoHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaFinContratoDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaInicioContratoHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaInicioContratoDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaInicioContratoHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaInicioContratoDesde)
        Me.FilterPanel.Controls.Add(Me.cbxEstado)
        Me.FilterPanel.Controls.Add(Me.lblEstado)
        Me.FilterPanel.Controls.Add(Me.advIdSeccion)
        Me.FilterPanel.Controls.Add(Me.lblSeccion)
        Me.FilterPanel.Controls.Add(Me.lblIdEmpresa)
        Me.FilterPanel.Controls.Add(Me.advIdEmpresa)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 234)
        Me.FilterPanel.Size = New System.Drawing.Size(752, 148)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(752, 234)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "RHOperarioContrato"
        Me.Grid.Size = New System.Drawing.Size(752, 234)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "CIRHContratosSubvencionados"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(222, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(752, 382)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(752, 382)
        '
        'lblIdEmpresa
        '
        Me.lblIdEmpresa.Location = New System.Drawing.Point(8, 23)
        Me.lblIdEmpresa.Name = "lblIdEmpresa"
        Me.lblIdEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblIdEmpresa.TabIndex = 12
        Me.lblIdEmpresa.Text = "Empresa"
        '
        'advIdEmpresa
        '
        Me.advIdEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIdEmpresa.EntityName = "RHEmpresa"
        Me.advIdEmpresa.Location = New System.Drawing.Point(76, 21)
        Me.advIdEmpresa.Name = "advIdEmpresa"
        Me.advIdEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIdEmpresa.Size = New System.Drawing.Size(100, 23)
        Me.advIdEmpresa.TabIndex = 11
        '
        'advIdSeccion
        '
        Me.advIdSeccion.DisabledBackColor = System.Drawing.Color.White
        Me.advIdSeccion.EntityName = "RHSeccion"
        Me.advIdSeccion.Location = New System.Drawing.Point(76, 47)
        Me.advIdSeccion.Name = "advIdSeccion"
        Me.advIdSeccion.PrimaryDataFields = "IdSeccion"
        Me.advIdSeccion.SecondaryDataFields = "IdSeccion"
        Me.advIdSeccion.Size = New System.Drawing.Size(100, 23)
        Me.advIdSeccion.TabIndex = 13
        '
        'lblSeccion
        '
        Me.lblSeccion.Location = New System.Drawing.Point(8, 50)
        Me.lblSeccion.Name = "lblSeccion"
        Me.lblSeccion.Size = New System.Drawing.Size(51, 13)
        Me.lblSeccion.TabIndex = 14
        Me.lblSeccion.Text = "Sección"
        '
        'cbxEstado
        '
        GridEXLayout3.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = GridEXLayout3
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.Location = New System.Drawing.Point(76, 72)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(100, 21)
        Me.cbxEstado.TabIndex = 15
        '
        'lblEstado
        '
        Me.lblEstado.AutoSize = False
        Me.lblEstado.Location = New System.Drawing.Point(8, 69)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(62, 29)
        Me.lblEstado.TabIndex = 16
        Me.lblEstado.Text = "Estado Contrato"
        '
        'lblFechaInicioContratoHasta
        '
        Me.lblFechaInicioContratoHasta.Location = New System.Drawing.Point(186, 48)
        Me.lblFechaInicioContratoHasta.Name = "lblFechaInicioContratoHasta"
        Me.lblFechaInicioContratoHasta.Size = New System.Drawing.Size(165, 13)
        Me.lblFechaInicioContratoHasta.TabIndex = 20
        Me.lblFechaInicioContratoHasta.Text = "Fecha Inicio Contrato Hasta"
        '
        'lblFechaInicioContratoDesde
        '
        Me.lblFechaInicioContratoDesde.Location = New System.Drawing.Point(186, 24)
        Me.lblFechaInicioContratoDesde.Name = "lblFechaInicioContratoDesde"
        Me.lblFechaInicioContratoDesde.Size = New System.Drawing.Size(169, 13)
        Me.lblFechaInicioContratoDesde.TabIndex = 19
        Me.lblFechaInicioContratoDesde.Text = "Fecha Inicio Contrato Desde"
        '
        'cbxFechaInicioContratoHasta
        '
        Me.cbxFechaInicioContratoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicioContratoHasta.Location = New System.Drawing.Point(358, 48)
        Me.cbxFechaInicioContratoHasta.Name = "cbxFechaInicioContratoHasta"
        Me.cbxFechaInicioContratoHasta.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaInicioContratoHasta.TabIndex = 18
        '
        'cbxFechaInicioContratoDesde
        '
        Me.cbxFechaInicioContratoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicioContratoDesde.Location = New System.Drawing.Point(358, 24)
        Me.cbxFechaInicioContratoDesde.Name = "cbxFechaInicioContratoDesde"
        Me.cbxFechaInicioContratoDesde.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaInicioContratoDesde.TabIndex = 17
        '
        'lblFechaFinContratoHasta
        '
        Me.lblFechaFinContratoHasta.Location = New System.Drawing.Point(186, 96)
        Me.lblFechaFinContratoHasta.Name = "lblFechaFinContratoHasta"
        Me.lblFechaFinContratoHasta.Size = New System.Drawing.Size(150, 13)
        Me.lblFechaFinContratoHasta.TabIndex = 24
        Me.lblFechaFinContratoHasta.Text = "Fecha Fin Contrato Hasta"
        '
        'lblFechaFinContratoDesde
        '
        Me.lblFechaFinContratoDesde.Location = New System.Drawing.Point(186, 72)
        Me.lblFechaFinContratoDesde.Name = "lblFechaFinContratoDesde"
        Me.lblFechaFinContratoDesde.Size = New System.Drawing.Size(154, 13)
        Me.lblFechaFinContratoDesde.TabIndex = 23
        Me.lblFechaFinContratoDesde.Text = "Fecha Fin Contrato Desde"
        '
        'cbxFechaFinContratoHasta
        '
        Me.cbxFechaFinContratoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFinContratoHasta.Location = New System.Drawing.Point(358, 96)
        Me.cbxFechaFinContratoHasta.Name = "cbxFechaFinContratoHasta"
        Me.cbxFechaFinContratoHasta.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaFinContratoHasta.TabIndex = 22
        '
        'cbxFechaFinContratoDesde
        '
        Me.cbxFechaFinContratoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFinContratoDesde.Location = New System.Drawing.Point(358, 72)
        Me.cbxFechaFinContratoDesde.Name = "cbxFechaFinContratoDesde"
        Me.cbxFechaFinContratoDesde.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaFinContratoDesde.TabIndex = 21
        '
        'cbxVigente
        '
        GridEXLayout2.LayoutString = resources.GetString("cbxVigente_DesignTimeLayout.LayoutString")
        Me.cbxVigente.DesignTimeLayout = GridEXLayout2
        Me.cbxVigente.DisabledBackColor = System.Drawing.Color.White
        Me.cbxVigente.Location = New System.Drawing.Point(76, 120)
        Me.cbxVigente.Name = "cbxVigente"
        Me.cbxVigente.SelectedIndex = -1
        Me.cbxVigente.SelectedItem = Nothing
        Me.cbxVigente.Size = New System.Drawing.Size(100, 21)
        Me.cbxVigente.TabIndex = 25
        '
        'lblVigente
        '
        Me.lblVigente.Location = New System.Drawing.Point(8, 120)
        Me.lblVigente.Name = "lblVigente"
        Me.lblVigente.Size = New System.Drawing.Size(50, 13)
        Me.lblVigente.TabIndex = 26
        Me.lblVigente.Text = "Vigente"
        '
        'advIdSubvencion
        '
        Me.advIdSubvencion.DisabledBackColor = System.Drawing.Color.White
        Me.advIdSubvencion.EntityName = "RHSubvencion"
        Me.advIdSubvencion.Location = New System.Drawing.Point(110, 95)
        Me.advIdSubvencion.Name = "advIdSubvencion"
        Me.advIdSubvencion.PrimaryDataFields = "IDSubvencion"
        Me.advIdSubvencion.SecondaryDataFields = "IDSubvencion"
        Me.advIdSubvencion.Size = New System.Drawing.Size(66, 23)
        Me.advIdSubvencion.TabIndex = 102
        '
        'lblIdSubvencion
        '
        Me.lblIdSubvencion.Location = New System.Drawing.Point(8, 99)
        Me.lblIdSubvencion.Name = "lblIdSubvencion"
        Me.lblIdSubvencion.Size = New System.Drawing.Size(101, 13)
        Me.lblIdSubvencion.TabIndex = 101
        Me.lblIdSubvencion.Text = "Tipo Subvención"
        '
        'lblFechaFinSubvencionHasta
        '
        Me.lblFechaFinSubvencionHasta.Location = New System.Drawing.Point(464, 96)
        Me.lblFechaFinSubvencionHasta.Name = "lblFechaFinSubvencionHasta"
        Me.lblFechaFinSubvencionHasta.Size = New System.Drawing.Size(166, 13)
        Me.lblFechaFinSubvencionHasta.TabIndex = 110
        Me.lblFechaFinSubvencionHasta.Text = "Fecha Fin Subvención Hasta"
        '
        'lblFechaFinSubvencionDesde
        '
        Me.lblFechaFinSubvencionDesde.Location = New System.Drawing.Point(464, 72)
        Me.lblFechaFinSubvencionDesde.Name = "lblFechaFinSubvencionDesde"
        Me.lblFechaFinSubvencionDesde.Size = New System.Drawing.Size(170, 13)
        Me.lblFechaFinSubvencionDesde.TabIndex = 109
        Me.lblFechaFinSubvencionDesde.Text = "Fecha Fin Subvención Desde"
        '
        'cbxFechaFinSubvencionHasta
        '
        Me.cbxFechaFinSubvencionHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFinSubvencionHasta.Location = New System.Drawing.Point(648, 96)
        Me.cbxFechaFinSubvencionHasta.Name = "cbxFechaFinSubvencionHasta"
        Me.cbxFechaFinSubvencionHasta.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaFinSubvencionHasta.TabIndex = 108
        '
        'cbxFechaFinSubvencionDesde
        '
        Me.cbxFechaFinSubvencionDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFinSubvencionDesde.Location = New System.Drawing.Point(648, 72)
        Me.cbxFechaFinSubvencionDesde.Name = "cbxFechaFinSubvencionDesde"
        Me.cbxFechaFinSubvencionDesde.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaFinSubvencionDesde.TabIndex = 107
        '
        'lblFechaInicioSubvencionHasta
        '
        Me.lblFechaInicioSubvencionHasta.Location = New System.Drawing.Point(464, 48)
        Me.lblFechaInicioSubvencionHasta.Name = "lblFechaInicioSubvencionHasta"
        Me.lblFechaInicioSubvencionHasta.Size = New System.Drawing.Size(181, 13)
        Me.lblFechaInicioSubvencionHasta.TabIndex = 106
        Me.lblFechaInicioSubvencionHasta.Text = "Fecha Inicio Subvención Hasta"
        '
        'lblFechaInicioSubvencionDesde
        '
        Me.lblFechaInicioSubvencionDesde.Location = New System.Drawing.Point(464, 24)
        Me.lblFechaInicioSubvencionDesde.Name = "lblFechaInicioSubvencionDesde"
        Me.lblFechaInicioSubvencionDesde.Size = New System.Drawing.Size(185, 13)
        Me.lblFechaInicioSubvencionDesde.TabIndex = 105
        Me.lblFechaInicioSubvencionDesde.Text = "Fecha Inicio Subvención Desde"
        '
        'cbxFechaInicioSubvencionHasta
        '
        Me.cbxFechaInicioSubvencionHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicioSubvencionHasta.Location = New System.Drawing.Point(648, 48)
        Me.cbxFechaInicioSubvencionHasta.Name = "cbxFechaInicioSubvencionHasta"
        Me.cbxFechaInicioSubvencionHasta.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaInicioSubvencionHasta.TabIndex = 104
        '
        'cbxFechaInicioSubvencionDesde
        '
        Me.cbxFechaInicioSubvencionDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicioSubvencionDesde.Location = New System.Drawing.Point(648, 24)
        Me.cbxFechaInicioSubvencionDesde.Name = "cbxFechaInicioSubvencionDesde"
        Me.cbxFechaInicioSubvencionDesde.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaInicioSubvencionDesde.TabIndex = 103
        '
        'lblDiscapacidad
        '
        Me.lblDiscapacidad.Location = New System.Drawing.Point(536, 120)
        Me.lblDiscapacidad.Name = "lblDiscapacidad"
        Me.lblDiscapacidad.Size = New System.Drawing.Size(109, 13)
        Me.lblDiscapacidad.TabIndex = 112
        Me.lblDiscapacidad.Text = "Con Discapacidad"
        '
        'cbxDiscapacidad
        '
        GridEXLayout4.LayoutString = resources.GetString("cbxDiscapacidad_DesignTimeLayout.LayoutString")
        Me.cbxDiscapacidad.DesignTimeLayout = GridEXLayout4
        Me.cbxDiscapacidad.DisabledBackColor = System.Drawing.Color.White
        Me.cbxDiscapacidad.Location = New System.Drawing.Point(648, 120)
        Me.cbxDiscapacidad.Name = "cbxDiscapacidad"
        Me.cbxDiscapacidad.SelectedIndex = -1
        Me.cbxDiscapacidad.SelectedItem = Nothing
        Me.cbxDiscapacidad.Size = New System.Drawing.Size(96, 21)
        Me.cbxDiscapacidad.TabIndex = 111
        '
        'CIContratosSubvencion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(760, 470)
        Me.EntityName = "RHOperarioContrato"
        Me.Name = "CIContratosSubvencion"
        Me.Text = "CIContratosSubvencion"
        Me.ViewName = "CIRHContratosSubvencionados"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxVigente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxDiscapacidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
