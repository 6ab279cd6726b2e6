Partial Public Class CIComOT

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIndice_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIComOT))
        Me.LblOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOT = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblEstadoOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvEstadoOT = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblTipoOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvTipoOT = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblPreventivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvPreventivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCentroCoste = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCentroCoste = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblClaseActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvClaseActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvZona = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblActivoComponente = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvActivoComponente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblRutaOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvRutaOT = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFechaRealizacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaRealizacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFPlanifHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaRealizacionHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaSolicitud = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaSolicitud = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaSolicitudHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFSolicitudHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaInicioHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFInicioHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaCierre = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaCierre = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaCierreHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFCierreHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDescOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDescOT = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblTexto = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.CmbIndice = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblIndice = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MainPanelCIMntoContainer, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.CmbIndice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblIndice)
        Me.FilterPanel.Controls.Add(Me.LblFCierreHasta)
        Me.FilterPanel.Controls.Add(Me.LblFInicioHasta)
        Me.FilterPanel.Controls.Add(Me.LblFSolicitudHasta)
        Me.FilterPanel.Controls.Add(Me.LblFPlanifHasta)
        Me.FilterPanel.Controls.Add(Me.LblOT)
        Me.FilterPanel.Controls.Add(Me.LblEstadoOT)
        Me.FilterPanel.Controls.Add(Me.LblTipoOT)
        Me.FilterPanel.Controls.Add(Me.LblPreventivo)
        Me.FilterPanel.Controls.Add(Me.LblContador)
        Me.FilterPanel.Controls.Add(Me.LblActivo)
        Me.FilterPanel.Controls.Add(Me.LblCentroCoste)
        Me.FilterPanel.Controls.Add(Me.LblClaseActivo)
        Me.FilterPanel.Controls.Add(Me.LblZona)
        Me.FilterPanel.Controls.Add(Me.LblActivoComponente)
        Me.FilterPanel.Controls.Add(Me.LblRutaOT)
        Me.FilterPanel.Controls.Add(Me.LblFechaRealizacion)
        Me.FilterPanel.Controls.Add(Me.LblFechaSolicitud)
        Me.FilterPanel.Controls.Add(Me.LblFechaInicio)
        Me.FilterPanel.Controls.Add(Me.LblFechaCierre)
        Me.FilterPanel.Controls.Add(Me.LblDescOT)
        Me.FilterPanel.Controls.Add(Me.LblTexto)
        Me.FilterPanel.Controls.Add(Me.CmbIndice)
        Me.FilterPanel.Controls.Add(Me.TxtTexto)
        Me.FilterPanel.Controls.Add(Me.TxtDescOT)
        Me.FilterPanel.Controls.Add(Me.ClbFechaCierreHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaCierre)
        Me.FilterPanel.Controls.Add(Me.ClbFechaInicioHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaInicio)
        Me.FilterPanel.Controls.Add(Me.ClbFechaSolicitudHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaSolicitud)
        Me.FilterPanel.Controls.Add(Me.ClbFechaRealizacionHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaRealizacion)
        Me.FilterPanel.Controls.Add(Me.AdvRutaOT)
        Me.FilterPanel.Controls.Add(Me.AdvActivoComponente)
        Me.FilterPanel.Controls.Add(Me.AdvZona)
        Me.FilterPanel.Controls.Add(Me.AdvClaseActivo)
        Me.FilterPanel.Controls.Add(Me.AdvCentroCoste)
        Me.FilterPanel.Controls.Add(Me.AdvActivo)
        Me.FilterPanel.Controls.Add(Me.AdvContador)
        Me.FilterPanel.Controls.Add(Me.AdvPreventivo)
        Me.FilterPanel.Controls.Add(Me.AdvTipoOT)
        Me.FilterPanel.Controls.Add(Me.AdvEstadoOT)
        Me.FilterPanel.Controls.Add(Me.AdvOT)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 173)
        Me.FilterPanel.Size = New System.Drawing.Size(760, 176)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(760, 173)
        '
        'Grid
        '
        grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "MntoOT"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(760, 173)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCTLCIOTComentarios"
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
        Me.MainPanel.Size = New System.Drawing.Size(760, 349)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(760, 349)
        '
        'LblOT
        '
        Me.LblOT.Location = New System.Drawing.Point(8, 24)
        Me.LblOT.Name = "LblOT"
        Me.LblOT.Size = New System.Drawing.Size(23, 13)
        Me.LblOT.TabIndex = 0
        Me.LblOT.Text = "OT"
        Me.LblOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvOT
        '
        Me.AdvOT.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOT.DisplayField = "NROT"
        Me.AdvOT.EntityName = "MntoOT"
        Me.AdvOT.Location = New System.Drawing.Point(80, 24)
        Me.AdvOT.Name = "AdvOT"
        Me.AdvOT.SecondaryDataFields = "IDOT"
        Me.AdvOT.Size = New System.Drawing.Size(96, 23)
        Me.AdvOT.TabIndex = 0
        '
        'LblEstadoOT
        '
        Me.LblEstadoOT.Location = New System.Drawing.Point(8, 48)
        Me.LblEstadoOT.Name = "LblEstadoOT"
        Me.LblEstadoOT.Size = New System.Drawing.Size(45, 13)
        Me.LblEstadoOT.TabIndex = 2
        Me.LblEstadoOT.Text = "Estado"
        Me.LblEstadoOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvEstadoOT
        '
        Me.AdvEstadoOT.DisabledBackColor = System.Drawing.Color.White
        Me.AdvEstadoOT.EntityName = "MntoOTEstado"
        Me.AdvEstadoOT.Location = New System.Drawing.Point(80, 48)
        Me.AdvEstadoOT.Name = "AdvEstadoOT"
        Me.AdvEstadoOT.SecondaryDataFields = "IDEstadoOT"
        Me.AdvEstadoOT.Size = New System.Drawing.Size(96, 23)
        Me.AdvEstadoOT.TabIndex = 1
        '
        'LblTipoOT
        '
        Me.LblTipoOT.Location = New System.Drawing.Point(8, 72)
        Me.LblTipoOT.Name = "LblTipoOT"
        Me.LblTipoOT.Size = New System.Drawing.Size(51, 13)
        Me.LblTipoOT.TabIndex = 4
        Me.LblTipoOT.Text = "Tipo OT"
        Me.LblTipoOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvTipoOT
        '
        Me.AdvTipoOT.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoOT.EntityName = "MntoOTTipo"
        Me.AdvTipoOT.Location = New System.Drawing.Point(80, 72)
        Me.AdvTipoOT.Name = "AdvTipoOT"
        Me.AdvTipoOT.SecondaryDataFields = "IDTipoOT"
        Me.AdvTipoOT.Size = New System.Drawing.Size(96, 23)
        Me.AdvTipoOT.TabIndex = 2
        '
        'LblPreventivo
        '
        Me.LblPreventivo.Location = New System.Drawing.Point(8, 120)
        Me.LblPreventivo.Name = "LblPreventivo"
        Me.LblPreventivo.Size = New System.Drawing.Size(68, 13)
        Me.LblPreventivo.TabIndex = 6
        Me.LblPreventivo.Text = "Preventivo"
        Me.LblPreventivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvPreventivo
        '
        Me.AdvPreventivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPreventivo.EntityName = "PreventivoCabecera"
        Me.AdvPreventivo.Location = New System.Drawing.Point(80, 120)
        Me.AdvPreventivo.Name = "AdvPreventivo"
        Me.AdvPreventivo.SecondaryDataFields = "IDPreventivo"
        Me.AdvPreventivo.Size = New System.Drawing.Size(96, 23)
        Me.AdvPreventivo.TabIndex = 4
        '
        'LblContador
        '
        Me.LblContador.Location = New System.Drawing.Point(8, 144)
        Me.LblContador.Name = "LblContador"
        Me.LblContador.Size = New System.Drawing.Size(60, 13)
        Me.LblContador.TabIndex = 8
        Me.LblContador.Text = "Contador"
        Me.LblContador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvContador
        '
        Me.AdvContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContador.EntityName = "EntidadContador"
        Me.AdvContador.Location = New System.Drawing.Point(80, 144)
        Me.AdvContador.Name = "AdvContador"
        Me.AdvContador.SecondaryDataFields = "IDContador"
        Me.AdvContador.Size = New System.Drawing.Size(96, 23)
        Me.AdvContador.TabIndex = 5
        Me.AdvContador.ViewName = "advEntidadContador"
        '
        'LblActivo
        '
        Me.LblActivo.Location = New System.Drawing.Point(200, 24)
        Me.LblActivo.Name = "LblActivo"
        Me.LblActivo.Size = New System.Drawing.Size(42, 13)
        Me.LblActivo.TabIndex = 10
        Me.LblActivo.Text = "Activo"
        Me.LblActivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvActivo
        '
        Me.AdvActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvActivo.EntityName = "Activo"
        Me.AdvActivo.Location = New System.Drawing.Point(288, 24)
        Me.AdvActivo.Name = "AdvActivo"
        Me.AdvActivo.SecondaryDataFields = "IDActivo"
        Me.AdvActivo.Size = New System.Drawing.Size(96, 23)
        Me.AdvActivo.TabIndex = 6
        '
        'LblCentroCoste
        '
        Me.LblCentroCoste.Location = New System.Drawing.Point(200, 48)
        Me.LblCentroCoste.Name = "LblCentroCoste"
        Me.LblCentroCoste.Size = New System.Drawing.Size(83, 13)
        Me.LblCentroCoste.TabIndex = 12
        Me.LblCentroCoste.Text = "Centro Coste"
        Me.LblCentroCoste.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCentroCoste
        '
        Me.AdvCentroCoste.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentroCoste.EntityName = "MntoCentroCoste"
        Me.AdvCentroCoste.Location = New System.Drawing.Point(288, 48)
        Me.AdvCentroCoste.Name = "AdvCentroCoste"
        Me.AdvCentroCoste.SecondaryDataFields = "IDCentroCoste"
        Me.AdvCentroCoste.Size = New System.Drawing.Size(96, 23)
        Me.AdvCentroCoste.TabIndex = 7
        '
        'LblClaseActivo
        '
        Me.LblClaseActivo.Location = New System.Drawing.Point(200, 72)
        Me.LblClaseActivo.Name = "LblClaseActivo"
        Me.LblClaseActivo.Size = New System.Drawing.Size(78, 13)
        Me.LblClaseActivo.TabIndex = 14
        Me.LblClaseActivo.Text = "Clase Activo"
        Me.LblClaseActivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvClaseActivo
        '
        Me.AdvClaseActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvClaseActivo.EntityName = "MntoClaseActivo"
        Me.AdvClaseActivo.Location = New System.Drawing.Point(288, 72)
        Me.AdvClaseActivo.Name = "AdvClaseActivo"
        Me.AdvClaseActivo.SecondaryDataFields = "IDClaseActivo"
        Me.AdvClaseActivo.Size = New System.Drawing.Size(96, 23)
        Me.AdvClaseActivo.TabIndex = 8
        '
        'LblZona
        '
        Me.LblZona.Location = New System.Drawing.Point(200, 96)
        Me.LblZona.Name = "LblZona"
        Me.LblZona.Size = New System.Drawing.Size(36, 13)
        Me.LblZona.TabIndex = 16
        Me.LblZona.Text = "Zona"
        Me.LblZona.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvZona
        '
        Me.AdvZona.DisabledBackColor = System.Drawing.Color.White
        Me.AdvZona.EntityName = "MntoZona"
        Me.AdvZona.Location = New System.Drawing.Point(288, 96)
        Me.AdvZona.Name = "AdvZona"
        Me.AdvZona.SecondaryDataFields = "IDZona"
        Me.AdvZona.Size = New System.Drawing.Size(96, 23)
        Me.AdvZona.TabIndex = 9
        '
        'LblActivoComponente
        '
        Me.LblActivoComponente.Location = New System.Drawing.Point(200, 120)
        Me.LblActivoComponente.Name = "LblActivoComponente"
        Me.LblActivoComponente.Size = New System.Drawing.Size(84, 13)
        Me.LblActivoComponente.TabIndex = 18
        Me.LblActivoComponente.Text = "Activo Comp."
        Me.LblActivoComponente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvActivoComponente
        '
        Me.AdvActivoComponente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvActivoComponente.EntityName = "Activo"
        Me.AdvActivoComponente.Location = New System.Drawing.Point(288, 120)
        Me.AdvActivoComponente.Name = "AdvActivoComponente"
        Me.AdvActivoComponente.SecondaryDataFields = "IDActivo"
        Me.AdvActivoComponente.Size = New System.Drawing.Size(96, 23)
        Me.AdvActivoComponente.TabIndex = 10
        '
        'LblRutaOT
        '
        Me.LblRutaOT.Location = New System.Drawing.Point(200, 144)
        Me.LblRutaOT.Name = "LblRutaOT"
        Me.LblRutaOT.Size = New System.Drawing.Size(33, 13)
        Me.LblRutaOT.TabIndex = 20
        Me.LblRutaOT.Text = "Ruta"
        Me.LblRutaOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvRutaOT
        '
        Me.AdvRutaOT.DisabledBackColor = System.Drawing.Color.White
        Me.AdvRutaOT.EntityName = "MntoOTRuta"
        Me.AdvRutaOT.Location = New System.Drawing.Point(288, 144)
        Me.AdvRutaOT.Name = "AdvRutaOT"
        Me.AdvRutaOT.SecondaryDataFields = "IDRutaOT"
        Me.AdvRutaOT.Size = New System.Drawing.Size(96, 23)
        Me.AdvRutaOT.TabIndex = 11
        '
        'LblFechaRealizacion
        '
        Me.LblFechaRealizacion.Location = New System.Drawing.Point(408, 24)
        Me.LblFechaRealizacion.Name = "LblFechaRealizacion"
        Me.LblFechaRealizacion.Size = New System.Drawing.Size(82, 13)
        Me.LblFechaRealizacion.TabIndex = 22
        Me.LblFechaRealizacion.Text = "F. Planificada"
        Me.LblFechaRealizacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaRealizacion
        '
        Me.ClbFechaRealizacion.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaRealizacion.Location = New System.Drawing.Point(496, 24)
        Me.ClbFechaRealizacion.Name = "ClbFechaRealizacion"
        Me.ClbFechaRealizacion.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaRealizacion.TabIndex = 12
        '
        'LblFPlanifHasta
        '
        Me.LblFPlanifHasta.Location = New System.Drawing.Point(600, 24)
        Me.LblFPlanifHasta.Name = "LblFPlanifHasta"
        Me.LblFPlanifHasta.Size = New System.Drawing.Size(48, 13)
        Me.LblFPlanifHasta.TabIndex = 24
        Me.LblFPlanifHasta.Text = "- Hasta"
        Me.LblFPlanifHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaRealizacionHasta
        '
        Me.TryDataBinding(Me.ClbFechaRealizacionHasta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaRealizacion", True))
        Me.ClbFechaRealizacionHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaRealizacionHasta.Location = New System.Drawing.Point(656, 24)
        Me.ClbFechaRealizacionHasta.Name = "ClbFechaRealizacionHasta"
        Me.ClbFechaRealizacionHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaRealizacionHasta.TabIndex = 13
        '
        'LblFechaSolicitud
        '
        Me.LblFechaSolicitud.Location = New System.Drawing.Point(408, 48)
        Me.LblFechaSolicitud.Name = "LblFechaSolicitud"
        Me.LblFechaSolicitud.Size = New System.Drawing.Size(69, 13)
        Me.LblFechaSolicitud.TabIndex = 26
        Me.LblFechaSolicitud.Text = "F. Solicitud"
        Me.LblFechaSolicitud.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaSolicitud
        '
        Me.ClbFechaSolicitud.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaSolicitud.Location = New System.Drawing.Point(496, 48)
        Me.ClbFechaSolicitud.Name = "ClbFechaSolicitud"
        Me.ClbFechaSolicitud.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaSolicitud.TabIndex = 14
        '
        'ClbFechaSolicitudHasta
        '
        Me.TryDataBinding(Me.ClbFechaSolicitudHasta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaRealizacion", True))
        Me.ClbFechaSolicitudHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaSolicitudHasta.Location = New System.Drawing.Point(656, 48)
        Me.ClbFechaSolicitudHasta.Name = "ClbFechaSolicitudHasta"
        Me.ClbFechaSolicitudHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaSolicitudHasta.TabIndex = 15
        '
        'LblFSolicitudHasta
        '
        Me.LblFSolicitudHasta.Location = New System.Drawing.Point(600, 48)
        Me.LblFSolicitudHasta.Name = "LblFSolicitudHasta"
        Me.LblFSolicitudHasta.Size = New System.Drawing.Size(48, 13)
        Me.LblFSolicitudHasta.TabIndex = 28
        Me.LblFSolicitudHasta.Text = "- Hasta"
        Me.LblFSolicitudHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaInicio
        '
        Me.LblFechaInicio.Location = New System.Drawing.Point(408, 72)
        Me.LblFechaInicio.Name = "LblFechaInicio"
        Me.LblFechaInicio.Size = New System.Drawing.Size(52, 13)
        Me.LblFechaInicio.TabIndex = 30
        Me.LblFechaInicio.Text = "F. Inicio"
        Me.LblFechaInicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaInicio
        '
        Me.ClbFechaInicio.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaInicio.Location = New System.Drawing.Point(496, 72)
        Me.ClbFechaInicio.Name = "ClbFechaInicio"
        Me.ClbFechaInicio.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaInicio.TabIndex = 16
        '
        'ClbFechaInicioHasta
        '
        Me.TryDataBinding(Me.ClbFechaInicioHasta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaRealizacion", True))
        Me.ClbFechaInicioHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaInicioHasta.Location = New System.Drawing.Point(656, 72)
        Me.ClbFechaInicioHasta.Name = "ClbFechaInicioHasta"
        Me.ClbFechaInicioHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaInicioHasta.TabIndex = 17
        '
        'LblFInicioHasta
        '
        Me.LblFInicioHasta.Location = New System.Drawing.Point(600, 72)
        Me.LblFInicioHasta.Name = "LblFInicioHasta"
        Me.LblFInicioHasta.Size = New System.Drawing.Size(48, 13)
        Me.LblFInicioHasta.TabIndex = 32
        Me.LblFInicioHasta.Text = "- Hasta"
        Me.LblFInicioHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaCierre
        '
        Me.LblFechaCierre.Location = New System.Drawing.Point(408, 96)
        Me.LblFechaCierre.Name = "LblFechaCierre"
        Me.LblFechaCierre.Size = New System.Drawing.Size(57, 13)
        Me.LblFechaCierre.TabIndex = 34
        Me.LblFechaCierre.Text = "F. Cierre"
        Me.LblFechaCierre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaCierre
        '
        Me.ClbFechaCierre.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCierre.Location = New System.Drawing.Point(496, 96)
        Me.ClbFechaCierre.Name = "ClbFechaCierre"
        Me.ClbFechaCierre.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaCierre.TabIndex = 18
        '
        'ClbFechaCierreHasta
        '
        Me.TryDataBinding(Me.ClbFechaCierreHasta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaRealizacion", True))
        Me.ClbFechaCierreHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCierreHasta.Location = New System.Drawing.Point(656, 96)
        Me.ClbFechaCierreHasta.Name = "ClbFechaCierreHasta"
        Me.ClbFechaCierreHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaCierreHasta.TabIndex = 19
        '
        'LblFCierreHasta
        '
        Me.LblFCierreHasta.Location = New System.Drawing.Point(600, 96)
        Me.LblFCierreHasta.Name = "LblFCierreHasta"
        Me.LblFCierreHasta.Size = New System.Drawing.Size(48, 13)
        Me.LblFCierreHasta.TabIndex = 36
        Me.LblFCierreHasta.Text = "- Hasta"
        Me.LblFCierreHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDescOT
        '
        Me.LblDescOT.Location = New System.Drawing.Point(408, 120)
        Me.LblDescOT.Name = "LblDescOT"
        Me.LblDescOT.Size = New System.Drawing.Size(73, 13)
        Me.LblDescOT.TabIndex = 38
        Me.LblDescOT.Text = "Descripción"
        Me.LblDescOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDescOT
        '
        Me.TxtDescOT.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescOT.Location = New System.Drawing.Point(496, 120)
        Me.TxtDescOT.Name = "TxtDescOT"
        Me.TxtDescOT.Size = New System.Drawing.Size(256, 21)
        Me.TxtDescOT.TabIndex = 20
        '
        'LblTexto
        '
        Me.LblTexto.Location = New System.Drawing.Point(408, 144)
        Me.LblTexto.Name = "LblTexto"
        Me.LblTexto.Size = New System.Drawing.Size(74, 13)
        Me.LblTexto.TabIndex = 40
        Me.LblTexto.Text = "Comentario"
        Me.LblTexto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtTexto
        '
        Me.TxtTexto.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTexto.Location = New System.Drawing.Point(496, 144)
        Me.TxtTexto.Name = "TxtTexto"
        Me.TxtTexto.Size = New System.Drawing.Size(256, 21)
        Me.TxtTexto.TabIndex = 21
        '
        'CmbIndice
        '
        Me.CmbIndice.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cmbIndice_DesignTimeLayout.LayoutString = resources.GetString("CmbIndice_DesignTimeLayout.LayoutString")
        Me.CmbIndice.DesignTimeLayout = cmbIndice_DesignTimeLayout
        Me.CmbIndice.DisabledBackColor = System.Drawing.Color.White
        Me.CmbIndice.DisplayMember = "Text"
        Me.CmbIndice.Location = New System.Drawing.Point(80, 96)
        Me.CmbIndice.Name = "CmbIndice"
        Me.CmbIndice.SelectedIndex = -1
        Me.CmbIndice.SelectedItem = Nothing
        Me.CmbIndice.Size = New System.Drawing.Size(96, 21)
        Me.CmbIndice.TabIndex = 3
        Me.CmbIndice.ValueMember = "Value"
        '
        'LblIndice
        '
        Me.LblIndice.Location = New System.Drawing.Point(8, 96)
        Me.LblIndice.Name = "LblIndice"
        Me.LblIndice.Size = New System.Drawing.Size(42, 13)
        Me.LblIndice.TabIndex = 43
        Me.LblIndice.Text = "Indice"
        Me.LblIndice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CIComOT
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(768, 437)
        Me.EntityName = "MntoOT"
        Me.Name = "CIComOT"
        Me.Text = "CIComOT"
        Me.ViewName = "vCTLCIOTComentarios"
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.FilterPanel, System.Windows.Forms.Control).PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MainPanelCIMntoContainer, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.CmbIndice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblFPlanifHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFSolicitudHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFInicioHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFCierreHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIndice As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblEstadoOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipoOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPreventivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvPreventivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents CmbIndice As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvOT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvEstadoOT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipoOT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCentroCoste As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCentroCoste As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblClaseActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvClaseActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblActivoComponente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvActivoComponente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblRutaOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvRutaOT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFechaRealizacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaRealizacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaRealizacionHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaSolicitud As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaSolicitud As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaSolicitudHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaInicioHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaCierre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaCierreHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblDescOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDescOT As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblTexto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtTexto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ClbFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaCierre As Cyrinex.Expertis.Engine.UI.CalendarBox
End Class
