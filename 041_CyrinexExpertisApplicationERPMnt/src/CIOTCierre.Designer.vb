Partial Class CIOTCierre
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region " Código generado por el Diseñador de Windows Forms "

    'Control anula a Dispose para limpiar la lista de componentes.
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

    Protected WithEvents Frame5 As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents Frame4 As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents Frame3 As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents Frame2 As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents LblActivoComp As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents AdvActivoComp As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents LblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents ClbFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents LblZona As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents AdvZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents LblClaseActivo As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents AdvClaseActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents LblCentroCoste As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents AdvCentroCoste As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents LblIndiceOT As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents CmbIndiceOT As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents LblIDPrioridad As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents AdvIDPrioridad As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents LblImpresa As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents CmbImpresa As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents LblIDPreventivo As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents AdvIDPreventivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents LblIDTipoOT As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents AdvIDTipoOT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents LblIDActivo As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents LblIDEstadoOT As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents AdvIDEstadoOT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents LblIDOT As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents AdvIDOT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents LblFechaRealizacionHasta As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents ClbFechaRealizacionHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents LblFechaSolicituHasta As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents ClbFechaSolicitudHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents LblFechaRealizacion As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents ClbFechaRealizacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents LblFechaSolicitud As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents ClbFechaSolicitud As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents LblFechaInicioHasta As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents ClbFechaInicioHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents LblRuta As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents AdvRuta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents AdvIDActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents FrameCierre As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents LblFechaCierre As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents ClbFechaCierre As Cyrinex.Expertis.Engine.UI.CalendarBox

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbIndiceOT_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIOTCierre))
        Dim CmbImpresa_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Frame5 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Frame4 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Frame3 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Frame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblActivoComp = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvActivoComp = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvZona = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblClaseActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvClaseActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCentroCoste = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCentroCoste = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblIndiceOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbIndiceOT = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblIDPrioridad = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDPrioridad = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblImpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbImpresa = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblIDPreventivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDPreventivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblIDTipoOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDTipoOT = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblIDActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblIDEstadoOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDEstadoOT = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblIDOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDOT = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFechaRealizacionHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaRealizacionHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaSolicituHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaSolicitudHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaRealizacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaRealizacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaSolicitud = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaSolicitud = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaInicioHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaInicioHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvRuta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FrameCierre = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblFechaCierre = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaCierre = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbIndiceOT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbImpresa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameCierre.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblRuta)
        Me.FilterPanel.Controls.Add(Me.AdvRuta)
        Me.FilterPanel.Controls.Add(Me.LblFechaInicioHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaInicioHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaRealizacionHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaRealizacionHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaSolicituHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaSolicitudHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaRealizacion)
        Me.FilterPanel.Controls.Add(Me.ClbFechaRealizacion)
        Me.FilterPanel.Controls.Add(Me.LblFechaSolicitud)
        Me.FilterPanel.Controls.Add(Me.ClbFechaSolicitud)
        Me.FilterPanel.Controls.Add(Me.AdvIDActivo)
        Me.FilterPanel.Controls.Add(Me.LblIDEstadoOT)
        Me.FilterPanel.Controls.Add(Me.AdvIDEstadoOT)
        Me.FilterPanel.Controls.Add(Me.LblIDOT)
        Me.FilterPanel.Controls.Add(Me.AdvIDOT)
        Me.FilterPanel.Controls.Add(Me.Frame5)
        Me.FilterPanel.Controls.Add(Me.Frame4)
        Me.FilterPanel.Controls.Add(Me.Frame3)
        Me.FilterPanel.Controls.Add(Me.Frame2)
        Me.FilterPanel.Controls.Add(Me.Frame1)
        Me.FilterPanel.Controls.Add(Me.LblActivoComp)
        Me.FilterPanel.Controls.Add(Me.AdvActivoComp)
        Me.FilterPanel.Controls.Add(Me.LblFechaInicio)
        Me.FilterPanel.Controls.Add(Me.ClbFechaInicio)
        Me.FilterPanel.Controls.Add(Me.LblZona)
        Me.FilterPanel.Controls.Add(Me.AdvZona)
        Me.FilterPanel.Controls.Add(Me.LblClaseActivo)
        Me.FilterPanel.Controls.Add(Me.AdvClaseActivo)
        Me.FilterPanel.Controls.Add(Me.LblCentroCoste)
        Me.FilterPanel.Controls.Add(Me.AdvCentroCoste)
        Me.FilterPanel.Controls.Add(Me.LblIndiceOT)
        Me.FilterPanel.Controls.Add(Me.CmbIndiceOT)
        Me.FilterPanel.Controls.Add(Me.LblIDPrioridad)
        Me.FilterPanel.Controls.Add(Me.AdvIDPrioridad)
        Me.FilterPanel.Controls.Add(Me.LblImpresa)
        Me.FilterPanel.Controls.Add(Me.CmbImpresa)
        Me.FilterPanel.Controls.Add(Me.LblIDPreventivo)
        Me.FilterPanel.Controls.Add(Me.AdvIDPreventivo)
        Me.FilterPanel.Controls.Add(Me.LblIDTipoOT)
        Me.FilterPanel.Controls.Add(Me.AdvIDTipoOT)
        Me.FilterPanel.Controls.Add(Me.LblIDActivo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 261)
        Me.FilterPanel.Size = New System.Drawing.Size(760, 160)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.FrameCierre)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(760, 261)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.FrameCierre, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "MntoOT"
        Me.Grid.KeyField = "IDOT"
        Me.Grid.Location = New System.Drawing.Point(0, 48)
        Me.Grid.Size = New System.Drawing.Size(760, 213)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCTLCIOTCierre"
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
        Me.MainPanel.Size = New System.Drawing.Size(760, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(760, 421)
        '
        'Frame5
        '
        Me.Frame5.Location = New System.Drawing.Point(400, 120)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(360, 3)
        Me.Frame5.TabIndex = 64
        Me.Frame5.TabStop = False
        '
        'Frame4
        '
        Me.Frame4.Location = New System.Drawing.Point(400, 88)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(360, 3)
        Me.Frame4.TabIndex = 63
        Me.Frame4.TabStop = False
        '
        'Frame3
        '
        Me.Frame3.Location = New System.Drawing.Point(190, 120)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(248, 3)
        Me.Frame3.TabIndex = 62
        Me.Frame3.TabStop = False
        '
        'Frame2
        '
        Me.Frame2.Location = New System.Drawing.Point(400, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(3, 160)
        Me.Frame2.TabIndex = 61
        Me.Frame2.TabStop = False
        '
        'Frame1
        '
        Me.Frame1.Location = New System.Drawing.Point(190, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(3, 160)
        Me.Frame1.TabIndex = 60
        Me.Frame1.TabStop = False
        '
        'LblActivoComp
        '
        Me.LblActivoComp.Location = New System.Drawing.Point(200, 128)
        Me.LblActivoComp.Name = "LblActivoComp"
        Me.LblActivoComp.Size = New System.Drawing.Size(84, 13)
        Me.LblActivoComp.TabIndex = 26
        Me.LblActivoComp.Text = "Activo Comp."
        '
        'AdvActivoComp
        '
        Me.AdvActivoComp.DisabledBackColor = System.Drawing.Color.White
        Me.AdvActivoComp.EntityName = "Activo"
        Me.AdvActivoComp.Location = New System.Drawing.Point(296, 128)
        Me.AdvActivoComp.Name = "AdvActivoComp"
        Me.AdvActivoComp.SecondaryDataFields = "IDActivo"
        Me.AdvActivoComp.Size = New System.Drawing.Size(96, 23)
        Me.AdvActivoComp.TabIndex = 10
        '
        'LblFechaInicio
        '
        Me.LblFechaInicio.Location = New System.Drawing.Point(415, 64)
        Me.LblFechaInicio.Name = "LblFechaInicio"
        Me.LblFechaInicio.Size = New System.Drawing.Size(52, 13)
        Me.LblFechaInicio.TabIndex = 28
        Me.LblFechaInicio.Text = "F. Inicio"
        '
        'ClbFechaInicio
        '
        Me.ClbFechaInicio.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaInicio.Location = New System.Drawing.Point(503, 64)
        Me.ClbFechaInicio.Name = "ClbFechaInicio"
        Me.ClbFechaInicio.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaInicio.TabIndex = 15
        '
        'LblZona
        '
        Me.LblZona.Location = New System.Drawing.Point(200, 96)
        Me.LblZona.Name = "LblZona"
        Me.LblZona.Size = New System.Drawing.Size(36, 13)
        Me.LblZona.TabIndex = 30
        Me.LblZona.Text = "Zona"
        '
        'AdvZona
        '
        Me.AdvZona.DisabledBackColor = System.Drawing.Color.White
        Me.AdvZona.EntityName = "MntoZona"
        Me.AdvZona.Location = New System.Drawing.Point(296, 96)
        Me.AdvZona.Name = "AdvZona"
        Me.AdvZona.SecondaryDataFields = "IDZona"
        Me.AdvZona.Size = New System.Drawing.Size(96, 23)
        Me.AdvZona.TabIndex = 9
        '
        'LblClaseActivo
        '
        Me.LblClaseActivo.Location = New System.Drawing.Point(200, 72)
        Me.LblClaseActivo.Name = "LblClaseActivo"
        Me.LblClaseActivo.Size = New System.Drawing.Size(78, 13)
        Me.LblClaseActivo.TabIndex = 32
        Me.LblClaseActivo.Text = "Clase Activo"
        '
        'AdvClaseActivo
        '
        Me.AdvClaseActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvClaseActivo.EntityName = "MntoClaseActivo"
        Me.AdvClaseActivo.Location = New System.Drawing.Point(296, 72)
        Me.AdvClaseActivo.Name = "AdvClaseActivo"
        Me.AdvClaseActivo.SecondaryDataFields = "IDClaseActivo"
        Me.AdvClaseActivo.Size = New System.Drawing.Size(96, 23)
        Me.AdvClaseActivo.TabIndex = 8
        '
        'LblCentroCoste
        '
        Me.LblCentroCoste.Location = New System.Drawing.Point(200, 40)
        Me.LblCentroCoste.Name = "LblCentroCoste"
        Me.LblCentroCoste.Size = New System.Drawing.Size(83, 13)
        Me.LblCentroCoste.TabIndex = 34
        Me.LblCentroCoste.Text = "Centro Coste"
        '
        'AdvCentroCoste
        '
        Me.AdvCentroCoste.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentroCoste.EntityName = "MntoCentroCoste"
        Me.AdvCentroCoste.Location = New System.Drawing.Point(296, 40)
        Me.AdvCentroCoste.Name = "AdvCentroCoste"
        Me.AdvCentroCoste.SecondaryDataFields = "IDCentroCoste"
        Me.AdvCentroCoste.Size = New System.Drawing.Size(96, 23)
        Me.AdvCentroCoste.TabIndex = 7
        '
        'LblIndiceOT
        '
        Me.LblIndiceOT.Location = New System.Drawing.Point(11, 100)
        Me.LblIndiceOT.Name = "LblIndiceOT"
        Me.LblIndiceOT.Size = New System.Drawing.Size(42, 13)
        Me.LblIndiceOT.TabIndex = 36
        Me.LblIndiceOT.Text = "Indice"
        '
        'CmbIndiceOT
        '
        Me.CmbIndiceOT.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbIndiceOT_DesignTimeLayout.LayoutString = resources.GetString("CmbIndiceOT_DesignTimeLayout.LayoutString")
        Me.CmbIndiceOT.DesignTimeLayout = CmbIndiceOT_DesignTimeLayout
        Me.CmbIndiceOT.DisabledBackColor = System.Drawing.Color.White
        Me.CmbIndiceOT.DisplayMember = "Text"
        Me.CmbIndiceOT.Location = New System.Drawing.Point(75, 100)
        Me.CmbIndiceOT.Name = "CmbIndiceOT"
        Me.CmbIndiceOT.SelectedIndex = -1
        Me.CmbIndiceOT.SelectedItem = Nothing
        Me.CmbIndiceOT.Size = New System.Drawing.Size(104, 21)
        Me.CmbIndiceOT.TabIndex = 4
        Me.CmbIndiceOT.ValueMember = "Value"
        '
        'LblIDPrioridad
        '
        Me.LblIDPrioridad.Location = New System.Drawing.Point(11, 124)
        Me.LblIDPrioridad.Name = "LblIDPrioridad"
        Me.LblIDPrioridad.Size = New System.Drawing.Size(58, 13)
        Me.LblIDPrioridad.TabIndex = 39
        Me.LblIDPrioridad.Text = "Prioridad"
        '
        'AdvIDPrioridad
        '
        Me.AdvIDPrioridad.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDPrioridad.EntityName = "MntoOTPrioridad"
        Me.AdvIDPrioridad.Location = New System.Drawing.Point(75, 124)
        Me.AdvIDPrioridad.Name = "AdvIDPrioridad"
        Me.AdvIDPrioridad.SecondaryDataFields = "IDPrioridad"
        Me.AdvIDPrioridad.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDPrioridad.TabIndex = 5
        '
        'LblImpresa
        '
        Me.LblImpresa.Location = New System.Drawing.Point(415, 128)
        Me.LblImpresa.Name = "LblImpresa"
        Me.LblImpresa.Size = New System.Drawing.Size(55, 13)
        Me.LblImpresa.TabIndex = 41
        Me.LblImpresa.Text = "Impresa"
        '
        'CmbImpresa
        '
        Me.CmbImpresa.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbImpresa_DesignTimeLayout.LayoutString = resources.GetString("CmbImpresa_DesignTimeLayout.LayoutString")
        Me.CmbImpresa.DesignTimeLayout = CmbImpresa_DesignTimeLayout
        Me.CmbImpresa.DisabledBackColor = System.Drawing.Color.White
        Me.CmbImpresa.DisplayMember = "Text"
        Me.CmbImpresa.Location = New System.Drawing.Point(503, 128)
        Me.CmbImpresa.Name = "CmbImpresa"
        Me.CmbImpresa.SelectedIndex = -1
        Me.CmbImpresa.SelectedItem = Nothing
        Me.CmbImpresa.Size = New System.Drawing.Size(96, 21)
        Me.CmbImpresa.TabIndex = 19
        Me.CmbImpresa.ValueMember = "Value"
        '
        'LblIDPreventivo
        '
        Me.LblIDPreventivo.Location = New System.Drawing.Point(415, 96)
        Me.LblIDPreventivo.Name = "LblIDPreventivo"
        Me.LblIDPreventivo.Size = New System.Drawing.Size(68, 13)
        Me.LblIDPreventivo.TabIndex = 42
        Me.LblIDPreventivo.Text = "Preventivo"
        '
        'AdvIDPreventivo
        '
        Me.AdvIDPreventivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDPreventivo.EntityName = "PreventivoCabecera"
        Me.AdvIDPreventivo.Location = New System.Drawing.Point(503, 96)
        Me.AdvIDPreventivo.Name = "AdvIDPreventivo"
        Me.AdvIDPreventivo.SecondaryDataFields = "IDPreventivo"
        Me.AdvIDPreventivo.Size = New System.Drawing.Size(96, 23)
        Me.AdvIDPreventivo.TabIndex = 17
        '
        'LblIDTipoOT
        '
        Me.LblIDTipoOT.Location = New System.Drawing.Point(11, 76)
        Me.LblIDTipoOT.Name = "LblIDTipoOT"
        Me.LblIDTipoOT.Size = New System.Drawing.Size(51, 13)
        Me.LblIDTipoOT.TabIndex = 44
        Me.LblIDTipoOT.Text = "Tipo OT"
        '
        'AdvIDTipoOT
        '
        Me.AdvIDTipoOT.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoOT.EntityName = "MntoOTTipo"
        Me.AdvIDTipoOT.Location = New System.Drawing.Point(75, 76)
        Me.AdvIDTipoOT.Name = "AdvIDTipoOT"
        Me.AdvIDTipoOT.SecondaryDataFields = "IDTipoOT"
        Me.AdvIDTipoOT.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDTipoOT.TabIndex = 3
        '
        'LblIDActivo
        '
        Me.LblIDActivo.Location = New System.Drawing.Point(200, 16)
        Me.LblIDActivo.Name = "LblIDActivo"
        Me.LblIDActivo.Size = New System.Drawing.Size(42, 13)
        Me.LblIDActivo.TabIndex = 46
        Me.LblIDActivo.Text = "Activo"
        '
        'LblIDEstadoOT
        '
        Me.LblIDEstadoOT.Location = New System.Drawing.Point(11, 52)
        Me.LblIDEstadoOT.Name = "LblIDEstadoOT"
        Me.LblIDEstadoOT.Size = New System.Drawing.Size(45, 13)
        Me.LblIDEstadoOT.TabIndex = 67
        Me.LblIDEstadoOT.Text = "Estado"
        '
        'AdvIDEstadoOT
        '
        Me.AdvIDEstadoOT.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDEstadoOT.EntityName = "MntoOTEstado"
        Me.AdvIDEstadoOT.Location = New System.Drawing.Point(75, 52)
        Me.AdvIDEstadoOT.Name = "AdvIDEstadoOT"
        Me.AdvIDEstadoOT.SecondaryDataFields = "IDEstadoOT"
        Me.AdvIDEstadoOT.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDEstadoOT.TabIndex = 2
        '
        'LblIDOT
        '
        Me.LblIDOT.Location = New System.Drawing.Point(11, 28)
        Me.LblIDOT.Name = "LblIDOT"
        Me.LblIDOT.Size = New System.Drawing.Size(23, 13)
        Me.LblIDOT.TabIndex = 68
        Me.LblIDOT.Text = "OT"
        '
        'AdvIDOT
        '
        Me.AdvIDOT.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOT.DisplayField = "NROT"
        Me.AdvIDOT.EntityName = "MntoOT"
        Me.AdvIDOT.Location = New System.Drawing.Point(75, 28)
        Me.AdvIDOT.Name = "AdvIDOT"
        Me.AdvIDOT.SecondaryDataFields = "IDOT"
        Me.AdvIDOT.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDOT.TabIndex = 1
        '
        'AdvIDActivo
        '
        Me.AdvIDActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDActivo.EntityName = "Activo"
        Me.AdvIDActivo.Location = New System.Drawing.Point(296, 16)
        Me.AdvIDActivo.Name = "AdvIDActivo"
        Me.AdvIDActivo.SecondaryDataFields = "IDActivo"
        Me.AdvIDActivo.Size = New System.Drawing.Size(96, 23)
        Me.AdvIDActivo.TabIndex = 6
        '
        'LblFechaRealizacionHasta
        '
        Me.LblFechaRealizacionHasta.Location = New System.Drawing.Point(607, 16)
        Me.LblFechaRealizacionHasta.Name = "LblFechaRealizacionHasta"
        Me.LblFechaRealizacionHasta.Size = New System.Drawing.Size(48, 13)
        Me.LblFechaRealizacionHasta.TabIndex = 74
        Me.LblFechaRealizacionHasta.Text = "- Hasta"
        '
        'ClbFechaRealizacionHasta
        '
        Me.ClbFechaRealizacionHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaRealizacionHasta.Location = New System.Drawing.Point(655, 16)
        Me.ClbFechaRealizacionHasta.Name = "ClbFechaRealizacionHasta"
        Me.ClbFechaRealizacionHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaRealizacionHasta.TabIndex = 12
        '
        'LblFechaSolicituHasta
        '
        Me.LblFechaSolicituHasta.Location = New System.Drawing.Point(607, 40)
        Me.LblFechaSolicituHasta.Name = "LblFechaSolicituHasta"
        Me.LblFechaSolicituHasta.Size = New System.Drawing.Size(48, 13)
        Me.LblFechaSolicituHasta.TabIndex = 75
        Me.LblFechaSolicituHasta.Text = "- Hasta"
        '
        'ClbFechaSolicitudHasta
        '
        Me.ClbFechaSolicitudHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaSolicitudHasta.Location = New System.Drawing.Point(655, 40)
        Me.ClbFechaSolicitudHasta.Name = "ClbFechaSolicitudHasta"
        Me.ClbFechaSolicitudHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaSolicitudHasta.TabIndex = 14
        '
        'LblFechaRealizacion
        '
        Me.LblFechaRealizacion.Location = New System.Drawing.Point(415, 16)
        Me.LblFechaRealizacion.Name = "LblFechaRealizacion"
        Me.LblFechaRealizacion.Size = New System.Drawing.Size(86, 13)
        Me.LblFechaRealizacion.TabIndex = 76
        Me.LblFechaRealizacion.Text = "F. Planificada "
        '
        'ClbFechaRealizacion
        '
        Me.ClbFechaRealizacion.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaRealizacion.Location = New System.Drawing.Point(503, 16)
        Me.ClbFechaRealizacion.Name = "ClbFechaRealizacion"
        Me.ClbFechaRealizacion.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaRealizacion.TabIndex = 11
        '
        'LblFechaSolicitud
        '
        Me.LblFechaSolicitud.Location = New System.Drawing.Point(415, 40)
        Me.LblFechaSolicitud.Name = "LblFechaSolicitud"
        Me.LblFechaSolicitud.Size = New System.Drawing.Size(69, 13)
        Me.LblFechaSolicitud.TabIndex = 77
        Me.LblFechaSolicitud.Text = "F. Solicitud"
        '
        'ClbFechaSolicitud
        '
        Me.ClbFechaSolicitud.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaSolicitud.Location = New System.Drawing.Point(503, 40)
        Me.ClbFechaSolicitud.Name = "ClbFechaSolicitud"
        Me.ClbFechaSolicitud.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaSolicitud.TabIndex = 13
        '
        'LblFechaInicioHasta
        '
        Me.LblFechaInicioHasta.Location = New System.Drawing.Point(607, 64)
        Me.LblFechaInicioHasta.Name = "LblFechaInicioHasta"
        Me.LblFechaInicioHasta.Size = New System.Drawing.Size(48, 13)
        Me.LblFechaInicioHasta.TabIndex = 79
        Me.LblFechaInicioHasta.Text = "- Hasta"
        '
        'ClbFechaInicioHasta
        '
        Me.ClbFechaInicioHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaInicioHasta.Location = New System.Drawing.Point(655, 64)
        Me.ClbFechaInicioHasta.Name = "ClbFechaInicioHasta"
        Me.ClbFechaInicioHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaInicioHasta.TabIndex = 16
        '
        'LblRuta
        '
        Me.LblRuta.Location = New System.Drawing.Point(615, 96)
        Me.LblRuta.Name = "LblRuta"
        Me.LblRuta.Size = New System.Drawing.Size(33, 13)
        Me.LblRuta.TabIndex = 82
        Me.LblRuta.Text = "Ruta"
        '
        'AdvRuta
        '
        Me.AdvRuta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvRuta.EntityName = "MntoOTRuta"
        Me.AdvRuta.Location = New System.Drawing.Point(655, 96)
        Me.AdvRuta.Name = "AdvRuta"
        Me.AdvRuta.SecondaryDataFields = "IDRutaOT"
        Me.AdvRuta.Size = New System.Drawing.Size(96, 23)
        Me.AdvRuta.TabIndex = 18
        '
        'FrameCierre
        '
        Me.FrameCierre.Controls.Add(Me.LblFechaCierre)
        Me.FrameCierre.Controls.Add(Me.ClbFechaCierre)
        Me.FrameCierre.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameCierre.Location = New System.Drawing.Point(0, 0)
        Me.FrameCierre.Name = "FrameCierre"
        Me.FrameCierre.Size = New System.Drawing.Size(760, 48)
        Me.FrameCierre.TabIndex = 1
        Me.FrameCierre.TabStop = False
        Me.FrameCierre.Text = "FechaCierre"
        '
        'LblFechaCierre
        '
        Me.LblFechaCierre.Location = New System.Drawing.Point(8, 16)
        Me.LblFechaCierre.Name = "LblFechaCierre"
        Me.LblFechaCierre.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaCierre.TabIndex = 1
        Me.LblFechaCierre.Text = "Fecha Cierre"
        Me.LblFechaCierre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaCierre
        '
        Me.ClbFechaCierre.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCierre.Location = New System.Drawing.Point(96, 16)
        Me.ClbFechaCierre.Name = "ClbFechaCierre"
        Me.ClbFechaCierre.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaCierre.TabIndex = 0
        '
        'CIOTCierre
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(768, 509)
        Me.EntityName = "MntoOT"
        Me.KeyField = "IDOT"
        Me.Name = "CIOTCierre"
        Me.UseCheck = True
        Me.ViewName = "vCTLCIOTCierre"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbIndiceOT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbImpresa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameCierre.ResumeLayout(False)
        Me.FrameCierre.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
