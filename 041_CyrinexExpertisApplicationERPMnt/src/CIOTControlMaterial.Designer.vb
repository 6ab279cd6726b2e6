Option Explicit On
Option Strict Off

Partial Class CIOTControlMaterial
    Inherits Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblContador As Engine.UI.Label
    Friend WithEvents LblZona As Engine.UI.Label
    Friend WithEvents LblClaseActivo As Engine.UI.Label
    Friend WithEvents LblCentroCoste As Engine.UI.Label
    Friend WithEvents LblFechaControlHasta As Engine.UI.Label
    Friend WithEvents LblIDTipoOT As Engine.UI.Label
    Friend WithEvents LblIDActivo As Engine.UI.Label
    Friend WithEvents LblFechaControl As Engine.UI.Label
    Friend WithEvents LblIDEstadoOT As Engine.UI.Label
    Friend WithEvents LblIDOT As Engine.UI.Label
    Friend WithEvents LblIndiceOT As Engine.UI.Label
    Friend WithEvents LblFechaSolicitudDesde As Engine.UI.Label
    Friend WithEvents LblFechaSolicitudHasta As Engine.UI.Label
    Friend WithEvents LblFechaPlanifDesde As Engine.UI.Label
    Friend WithEvents LblFechaPlanifHasta As Engine.UI.Label
    Friend WithEvents LblFechaCierreDesde As Engine.UI.Label
    Friend WithEvents LblFechaCierreHasta As Engine.UI.Label
    Friend WithEvents AdvTipoOT As Engine.UI.AdvSearch
    Friend WithEvents AdvEstadoOT As Engine.UI.AdvSearch
    Friend WithEvents AdvNROT As Engine.UI.AdvSearch
    Friend WithEvents AdvIndiceOT As Engine.UI.ComboBox
    Friend WithEvents AdvContador As Engine.UI.AdvSearch
    Friend WithEvents AdvZona As Engine.UI.AdvSearch
    Friend WithEvents AdvClaseActivo As Engine.UI.AdvSearch
    Friend WithEvents AdvCentroCoste As Engine.UI.AdvSearch
    Friend WithEvents AdvActivo As Engine.UI.AdvSearch
    Friend WithEvents FrameTotales As Engine.UI.Frame
    Friend WithEvents FrameSeparador As Engine.UI.Frame
    Friend WithEvents FrameSeparador2 As Engine.UI.Frame
    Friend WithEvents ClbFechaControlHasta As Engine.UI.CalendarBox
    Friend WithEvents ClbFechaControl As Engine.UI.CalendarBox
    Friend WithEvents ClbFechaSolicitudDesde As Engine.UI.CalendarBox
    Friend WithEvents ClbFechaSolicitudHasta As Engine.UI.CalendarBox
    Friend WithEvents ClbFechaPlanifDesde As Engine.UI.CalendarBox
    Friend WithEvents ClbFechaPlanifHasta As Engine.UI.CalendarBox
    Friend WithEvents ClbFechaCierreDesde As Engine.UI.CalendarBox
    Friend WithEvents ClbFechaCierreHasta As Engine.UI.CalendarBox

    Friend WithEvents LblTotalImporte As Engine.UI.Label
    Friend WithEvents LblTotalCantidad As Engine.UI.Label
    Friend WithEvents LblTipo As Engine.UI.Label
    Friend WithEvents LblIdFamilia As Engine.UI.Label
    Friend WithEvents LblArticulo As Engine.UI.Label
    Friend WithEvents AdvTipo As Engine.UI.AdvSearch
    Friend WithEvents AdvFamilia As Engine.UI.AdvSearch
    Friend WithEvents AdvArticulo As Engine.UI.AdvSearch
    Friend WithEvents nbxGridCantidad As Engine.UI.NumericTextBox
    Friend WithEvents LblEstadoStock As Engine.UI.Label
    Friend WithEvents CmbEstado As Engine.UI.ComboBox
    Friend WithEvents nbxGridImporte As Engine.UI.NumericTextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim AdvIndiceOT_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIOTControlMaterial))
        Me.AdvContador = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblContador = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblIdFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvZona = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblZona = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvClaseActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblClaseActivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvCentroCoste = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblCentroCoste = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaControlHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaControlHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvTipoOT = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblIDTipoOT = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblIDActivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaControl = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaControl = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvEstadoOT = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblIDEstadoOT = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvNROT = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblIDOT = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIndiceOT = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblIndiceOT = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaSolicitudDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaSolicitudDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaSolicitudHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaSolicitudHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaPlanifDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaPlanifDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaPlanifHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaPlanifHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaCierreDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaCierreDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaCierreHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaCierreHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FrameTotales = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.nbxGridCantidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxGridImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblTotalImporte = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblTotalCantidad = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FrameSeparador = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.FrameSeparador2 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblEstadoStock = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbEstado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.AdvIndiceOT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameTotales.SuspendLayout()
        CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.CmbEstado)
        Me.FilterPanel.Controls.Add(Me.LblEstadoStock)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.FrameSeparador2)
        Me.FilterPanel.Controls.Add(Me.FrameSeparador)
        Me.FilterPanel.Controls.Add(Me.LblContador)
        Me.FilterPanel.Controls.Add(Me.LblTipo)
        Me.FilterPanel.Controls.Add(Me.LblIdFamilia)
        Me.FilterPanel.Controls.Add(Me.LblZona)
        Me.FilterPanel.Controls.Add(Me.LblClaseActivo)
        Me.FilterPanel.Controls.Add(Me.LblCentroCoste)
        Me.FilterPanel.Controls.Add(Me.LblFechaControlHasta)
        Me.FilterPanel.Controls.Add(Me.LblIDTipoOT)
        Me.FilterPanel.Controls.Add(Me.LblIDActivo)
        Me.FilterPanel.Controls.Add(Me.LblFechaControl)
        Me.FilterPanel.Controls.Add(Me.LblIDEstadoOT)
        Me.FilterPanel.Controls.Add(Me.LblIDOT)
        Me.FilterPanel.Controls.Add(Me.LblIndiceOT)
        Me.FilterPanel.Controls.Add(Me.LblFechaSolicitudHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaPlanifDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaPlanifHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaCierreDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaCierreHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaSolicitudDesde)
        Me.FilterPanel.Controls.Add(Me.AdvContador)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvZona)
        Me.FilterPanel.Controls.Add(Me.AdvClaseActivo)
        Me.FilterPanel.Controls.Add(Me.AdvCentroCoste)
        Me.FilterPanel.Controls.Add(Me.ClbFechaControlHasta)
        Me.FilterPanel.Controls.Add(Me.AdvTipoOT)
        Me.FilterPanel.Controls.Add(Me.AdvActivo)
        Me.FilterPanel.Controls.Add(Me.ClbFechaControl)
        Me.FilterPanel.Controls.Add(Me.AdvEstadoOT)
        Me.FilterPanel.Controls.Add(Me.AdvNROT)
        Me.FilterPanel.Controls.Add(Me.AdvIndiceOT)
        Me.FilterPanel.Controls.Add(Me.ClbFechaSolicitudDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaSolicitudHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaPlanifDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaPlanifHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaCierreDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaCierreHasta)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 245)
        Me.FilterPanel.Size = New System.Drawing.Size(1020, 176)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.FrameTotales)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(1020, 245)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.FrameTotales, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "MntoOTControlLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDMntoOTControl"
        Me.Grid.Size = New System.Drawing.Size(1020, 181)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vMntoOTCIControlMat"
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
        Me.MainPanel.Size = New System.Drawing.Size(1020, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(1020, 421)
        '
        'AdvContador
        '
        Me.AdvContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContador.EntityName = "EntidadContador"
        Me.AdvContador.Location = New System.Drawing.Point(102, 112)
        Me.AdvContador.Name = "AdvContador"
        Me.AdvContador.SecondaryDataFields = "IDContador"
        Me.AdvContador.Size = New System.Drawing.Size(100, 23)
        Me.AdvContador.TabIndex = 4
        Me.AdvContador.ViewName = "tbEntidadContador"
        '
        'LblContador
        '
        Me.LblContador.Location = New System.Drawing.Point(16, 112)
        Me.LblContador.Name = "LblContador"
        Me.LblContador.Size = New System.Drawing.Size(60, 13)
        Me.LblContador.TabIndex = 0
        Me.LblContador.Text = "Contador"
        Me.LblContador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(672, 128)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(96, 23)
        Me.AdvTipo.TabIndex = 17
        Me.AdvTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(600, 128)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(31, 13)
        Me.LblTipo.TabIndex = 30
        Me.LblTipo.Text = "Tipo"
        Me.LblTipo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(840, 128)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(96, 23)
        Me.AdvFamilia.TabIndex = 19
        Me.AdvFamilia.ViewName = "tbMaestroFamilia"
        '
        'LblIdFamilia
        '
        Me.LblIdFamilia.Location = New System.Drawing.Point(784, 128)
        Me.LblIdFamilia.Name = "LblIdFamilia"
        Me.LblIdFamilia.Size = New System.Drawing.Size(46, 13)
        Me.LblIdFamilia.TabIndex = 32
        Me.LblIdFamilia.Text = "Familia"
        Me.LblIdFamilia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvZona
        '
        Me.AdvZona.DisabledBackColor = System.Drawing.Color.White
        Me.AdvZona.EntityName = "MntoZona"
        Me.AdvZona.Location = New System.Drawing.Point(400, 88)
        Me.AdvZona.Name = "AdvZona"
        Me.AdvZona.SecondaryDataFields = "IDZona"
        Me.AdvZona.Size = New System.Drawing.Size(88, 23)
        Me.AdvZona.TabIndex = 8
        Me.AdvZona.ViewName = "tbMntoZona"
        '
        'LblZona
        '
        Me.LblZona.Location = New System.Drawing.Point(304, 88)
        Me.LblZona.Name = "LblZona"
        Me.LblZona.Size = New System.Drawing.Size(36, 13)
        Me.LblZona.TabIndex = 34
        Me.LblZona.Text = "Zona"
        Me.LblZona.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvClaseActivo
        '
        Me.AdvClaseActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvClaseActivo.EntityName = "MntoClaseActivo"
        Me.AdvClaseActivo.Location = New System.Drawing.Point(400, 64)
        Me.AdvClaseActivo.Name = "AdvClaseActivo"
        Me.AdvClaseActivo.SecondaryDataFields = "IDClaseActivo"
        Me.AdvClaseActivo.Size = New System.Drawing.Size(88, 23)
        Me.AdvClaseActivo.TabIndex = 7
        Me.AdvClaseActivo.ViewName = "tbMntoClaseActivo"
        '
        'LblClaseActivo
        '
        Me.LblClaseActivo.Location = New System.Drawing.Point(304, 64)
        Me.LblClaseActivo.Name = "LblClaseActivo"
        Me.LblClaseActivo.Size = New System.Drawing.Size(78, 13)
        Me.LblClaseActivo.TabIndex = 36
        Me.LblClaseActivo.Text = "Clase Activo"
        Me.LblClaseActivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCentroCoste
        '
        Me.AdvCentroCoste.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentroCoste.EntityName = "MntoCentroCoste"
        Me.AdvCentroCoste.Location = New System.Drawing.Point(400, 40)
        Me.AdvCentroCoste.Name = "AdvCentroCoste"
        Me.AdvCentroCoste.SecondaryDataFields = "IDCentroCoste"
        Me.AdvCentroCoste.Size = New System.Drawing.Size(88, 23)
        Me.AdvCentroCoste.TabIndex = 6
        Me.AdvCentroCoste.ViewName = "tbMntoCentroCoste"
        '
        'LblCentroCoste
        '
        Me.LblCentroCoste.Location = New System.Drawing.Point(304, 40)
        Me.LblCentroCoste.Name = "LblCentroCoste"
        Me.LblCentroCoste.Size = New System.Drawing.Size(83, 13)
        Me.LblCentroCoste.TabIndex = 38
        Me.LblCentroCoste.Text = "Centro Coste"
        Me.LblCentroCoste.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaControlHasta
        '
        Me.ClbFechaControlHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaControlHasta.Location = New System.Drawing.Point(840, 16)
        Me.ClbFechaControlHasta.Name = "ClbFechaControlHasta"
        Me.ClbFechaControlHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaControlHasta.TabIndex = 10
        '
        'LblFechaControlHasta
        '
        Me.LblFechaControlHasta.Location = New System.Drawing.Point(776, 16)
        Me.LblFechaControlHasta.Name = "LblFechaControlHasta"
        Me.LblFechaControlHasta.Size = New System.Drawing.Size(48, 13)
        Me.LblFechaControlHasta.TabIndex = 40
        Me.LblFechaControlHasta.Text = "- Hasta"
        Me.LblFechaControlHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvTipoOT
        '
        Me.AdvTipoOT.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoOT.EntityName = "MntoOTTipo"
        Me.AdvTipoOT.Location = New System.Drawing.Point(102, 64)
        Me.AdvTipoOT.Name = "AdvTipoOT"
        Me.AdvTipoOT.SecondaryDataFields = "IDTipoOT"
        Me.AdvTipoOT.Size = New System.Drawing.Size(100, 23)
        Me.AdvTipoOT.TabIndex = 2
        Me.AdvTipoOT.ViewName = "tbMntoOTTipo"
        '
        'LblIDTipoOT
        '
        Me.LblIDTipoOT.Location = New System.Drawing.Point(16, 64)
        Me.LblIDTipoOT.Name = "LblIDTipoOT"
        Me.LblIDTipoOT.Size = New System.Drawing.Size(51, 13)
        Me.LblIDTipoOT.TabIndex = 41
        Me.LblIDTipoOT.Text = "Tipo OT"
        Me.LblIDTipoOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvActivo
        '
        Me.AdvActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvActivo.EntityName = "Activo"
        Me.AdvActivo.Location = New System.Drawing.Point(400, 16)
        Me.AdvActivo.Name = "AdvActivo"
        Me.AdvActivo.SecondaryDataFields = "IDActivo"
        Me.AdvActivo.Size = New System.Drawing.Size(88, 23)
        Me.AdvActivo.TabIndex = 5
        Me.AdvActivo.ViewName = "tbMaestroActivo"
        '
        'LblIDActivo
        '
        Me.LblIDActivo.Location = New System.Drawing.Point(304, 16)
        Me.LblIDActivo.Name = "LblIDActivo"
        Me.LblIDActivo.Size = New System.Drawing.Size(42, 13)
        Me.LblIDActivo.TabIndex = 43
        Me.LblIDActivo.Text = "Activo"
        Me.LblIDActivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaControl
        '
        Me.ClbFechaControl.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaControl.Location = New System.Drawing.Point(672, 16)
        Me.ClbFechaControl.Name = "ClbFechaControl"
        Me.ClbFechaControl.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaControl.TabIndex = 9
        '
        'LblFechaControl
        '
        Me.LblFechaControl.Location = New System.Drawing.Point(592, 16)
        Me.LblFechaControl.Name = "LblFechaControl"
        Me.LblFechaControl.Size = New System.Drawing.Size(61, 13)
        Me.LblFechaControl.TabIndex = 45
        Me.LblFechaControl.Text = "F. Control"
        Me.LblFechaControl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvEstadoOT
        '
        Me.AdvEstadoOT.DisabledBackColor = System.Drawing.Color.White
        Me.AdvEstadoOT.EntityName = "MntoOTEstado"
        Me.AdvEstadoOT.Location = New System.Drawing.Point(102, 40)
        Me.AdvEstadoOT.Name = "AdvEstadoOT"
        Me.AdvEstadoOT.SecondaryDataFields = "IDEstadoOT"
        Me.AdvEstadoOT.Size = New System.Drawing.Size(100, 23)
        Me.AdvEstadoOT.TabIndex = 1
        Me.AdvEstadoOT.ViewName = "tbMntoOTEstado"
        '
        'LblIDEstadoOT
        '
        Me.LblIDEstadoOT.Location = New System.Drawing.Point(16, 40)
        Me.LblIDEstadoOT.Name = "LblIDEstadoOT"
        Me.LblIDEstadoOT.Size = New System.Drawing.Size(65, 13)
        Me.LblIDEstadoOT.TabIndex = 46
        Me.LblIDEstadoOT.Text = "Estado OT"
        Me.LblIDEstadoOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvNROT
        '
        Me.AdvNROT.DisabledBackColor = System.Drawing.Color.White
        Me.AdvNROT.DisplayField = "NROT"
        Me.AdvNROT.EntityName = "MntoOT"
        Me.AdvNROT.Location = New System.Drawing.Point(102, 16)
        Me.AdvNROT.Name = "AdvNROT"
        Me.AdvNROT.SecondaryDataFields = "IDOT"
        Me.AdvNROT.Size = New System.Drawing.Size(100, 23)
        Me.AdvNROT.TabIndex = 0
        Me.AdvNROT.ViewName = "tbMntoOT"
        '
        'LblIDOT
        '
        Me.LblIDOT.Location = New System.Drawing.Point(16, 16)
        Me.LblIDOT.Name = "LblIDOT"
        Me.LblIDOT.Size = New System.Drawing.Size(23, 13)
        Me.LblIDOT.TabIndex = 48
        Me.LblIDOT.Text = "OT"
        Me.LblIDOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvIndiceOT
        '
        Me.AdvIndiceOT.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        AdvIndiceOT_DesignTimeLayout.LayoutString = resources.GetString("AdvIndiceOT_DesignTimeLayout.LayoutString")
        Me.AdvIndiceOT.DesignTimeLayout = AdvIndiceOT_DesignTimeLayout
        Me.AdvIndiceOT.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIndiceOT.Location = New System.Drawing.Point(102, 88)
        Me.AdvIndiceOT.Name = "AdvIndiceOT"
        Me.AdvIndiceOT.SelectedIndex = -1
        Me.AdvIndiceOT.SelectedItem = Nothing
        Me.AdvIndiceOT.Size = New System.Drawing.Size(100, 21)
        Me.AdvIndiceOT.TabIndex = 3
        '
        'LblIndiceOT
        '
        Me.LblIndiceOT.Location = New System.Drawing.Point(16, 88)
        Me.LblIndiceOT.Name = "LblIndiceOT"
        Me.LblIndiceOT.Size = New System.Drawing.Size(42, 13)
        Me.LblIndiceOT.TabIndex = 52
        Me.LblIndiceOT.Text = "Indice"
        Me.LblIndiceOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaSolicitudDesde
        '
        Me.ClbFechaSolicitudDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaSolicitudDesde.Location = New System.Drawing.Point(672, 40)
        Me.ClbFechaSolicitudDesde.Name = "ClbFechaSolicitudDesde"
        Me.ClbFechaSolicitudDesde.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaSolicitudDesde.TabIndex = 11
        '
        'LblFechaSolicitudDesde
        '
        Me.LblFechaSolicitudDesde.Location = New System.Drawing.Point(592, 40)
        Me.LblFechaSolicitudDesde.Name = "LblFechaSolicitudDesde"
        Me.LblFechaSolicitudDesde.Size = New System.Drawing.Size(67, 13)
        Me.LblFechaSolicitudDesde.TabIndex = 53
        Me.LblFechaSolicitudDesde.Text = "F. Solicitud"
        Me.LblFechaSolicitudDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaSolicitudHasta
        '
        Me.ClbFechaSolicitudHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaSolicitudHasta.Location = New System.Drawing.Point(840, 40)
        Me.ClbFechaSolicitudHasta.Name = "ClbFechaSolicitudHasta"
        Me.ClbFechaSolicitudHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaSolicitudHasta.TabIndex = 12
        '
        'LblFechaSolicitudHasta
        '
        Me.LblFechaSolicitudHasta.Location = New System.Drawing.Point(776, 40)
        Me.LblFechaSolicitudHasta.Name = "LblFechaSolicitudHasta"
        Me.LblFechaSolicitudHasta.Size = New System.Drawing.Size(48, 13)
        Me.LblFechaSolicitudHasta.TabIndex = 54
        Me.LblFechaSolicitudHasta.Text = "- Hasta"
        Me.LblFechaSolicitudHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaPlanifDesde
        '
        Me.ClbFechaPlanifDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaPlanifDesde.Location = New System.Drawing.Point(672, 64)
        Me.ClbFechaPlanifDesde.Name = "ClbFechaPlanifDesde"
        Me.ClbFechaPlanifDesde.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaPlanifDesde.TabIndex = 13
        '
        'LblFechaPlanifDesde
        '
        Me.LblFechaPlanifDesde.Location = New System.Drawing.Point(592, 64)
        Me.LblFechaPlanifDesde.Name = "LblFechaPlanifDesde"
        Me.LblFechaPlanifDesde.Size = New System.Drawing.Size(53, 13)
        Me.LblFechaPlanifDesde.TabIndex = 55
        Me.LblFechaPlanifDesde.Text = "F. Planif."
        Me.LblFechaPlanifDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaPlanifHasta
        '
        Me.ClbFechaPlanifHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaPlanifHasta.Location = New System.Drawing.Point(840, 64)
        Me.ClbFechaPlanifHasta.Name = "ClbFechaPlanifHasta"
        Me.ClbFechaPlanifHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaPlanifHasta.TabIndex = 14
        '
        'LblFechaPlanifHasta
        '
        Me.LblFechaPlanifHasta.Location = New System.Drawing.Point(776, 64)
        Me.LblFechaPlanifHasta.Name = "LblFechaPlanifHasta"
        Me.LblFechaPlanifHasta.Size = New System.Drawing.Size(48, 13)
        Me.LblFechaPlanifHasta.TabIndex = 56
        Me.LblFechaPlanifHasta.Text = "- Hasta"
        Me.LblFechaPlanifHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaCierreDesde
        '
        Me.ClbFechaCierreDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCierreDesde.Location = New System.Drawing.Point(672, 88)
        Me.ClbFechaCierreDesde.Name = "ClbFechaCierreDesde"
        Me.ClbFechaCierreDesde.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaCierreDesde.TabIndex = 15
        '
        'LblFechaCierreDesde
        '
        Me.LblFechaCierreDesde.Location = New System.Drawing.Point(592, 88)
        Me.LblFechaCierreDesde.Name = "LblFechaCierreDesde"
        Me.LblFechaCierreDesde.Size = New System.Drawing.Size(55, 13)
        Me.LblFechaCierreDesde.TabIndex = 57
        Me.LblFechaCierreDesde.Text = "F. Cierre"
        Me.LblFechaCierreDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaCierreHasta
        '
        Me.ClbFechaCierreHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCierreHasta.Location = New System.Drawing.Point(840, 88)
        Me.ClbFechaCierreHasta.Name = "ClbFechaCierreHasta"
        Me.ClbFechaCierreHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaCierreHasta.TabIndex = 16
        '
        'LblFechaCierreHasta
        '
        Me.LblFechaCierreHasta.Location = New System.Drawing.Point(776, 88)
        Me.LblFechaCierreHasta.Name = "LblFechaCierreHasta"
        Me.LblFechaCierreHasta.Size = New System.Drawing.Size(48, 13)
        Me.LblFechaCierreHasta.TabIndex = 58
        Me.LblFechaCierreHasta.Text = "- Hasta"
        Me.LblFechaCierreHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrameTotales
        '
        Me.FrameTotales.Controls.Add(Me.nbxGridCantidad)
        Me.FrameTotales.Controls.Add(Me.nbxGridImporte)
        Me.FrameTotales.Controls.Add(Me.LblTotalImporte)
        Me.FrameTotales.Controls.Add(Me.LblTotalCantidad)
        Me.FrameTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameTotales.Location = New System.Drawing.Point(0, 181)
        Me.FrameTotales.Name = "FrameTotales"
        Me.FrameTotales.Size = New System.Drawing.Size(1020, 64)
        Me.FrameTotales.TabIndex = 4
        Me.FrameTotales.TabStop = False
        '
        'nbxGridCantidad
        '
        Me.nbxGridCantidad.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridCantidad.Enabled = False
        Me.nbxGridCantidad.Location = New System.Drawing.Point(792, 30)
        Me.nbxGridCantidad.Name = "nbxGridCantidad"
        Me.nbxGridCantidad.Size = New System.Drawing.Size(96, 21)
        Me.nbxGridCantidad.TabIndex = 46
        Me.nbxGridCantidad.TabStop = False
        '
        'nbxGridImporte
        '
        Me.nbxGridImporte.DisabledBackColor = System.Drawing.Color.White
        Me.nbxGridImporte.Enabled = False
        Me.nbxGridImporte.Location = New System.Drawing.Point(912, 30)
        Me.nbxGridImporte.Name = "nbxGridImporte"
        Me.nbxGridImporte.Size = New System.Drawing.Size(96, 21)
        Me.nbxGridImporte.TabIndex = 52
        Me.nbxGridImporte.TabStop = False
        '
        'LblTotalImporte
        '
        Me.LblTotalImporte.Location = New System.Drawing.Point(912, 14)
        Me.LblTotalImporte.Name = "LblTotalImporte"
        Me.LblTotalImporte.Size = New System.Drawing.Size(53, 13)
        Me.LblTotalImporte.TabIndex = 47
        Me.LblTotalImporte.Text = "Importe"
        Me.LblTotalImporte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTotalCantidad
        '
        Me.LblTotalCantidad.Location = New System.Drawing.Point(792, 14)
        Me.LblTotalCantidad.Name = "LblTotalCantidad"
        Me.LblTotalCantidad.Size = New System.Drawing.Size(58, 13)
        Me.LblTotalCantidad.TabIndex = 57
        Me.LblTotalCantidad.Text = "Cantidad"
        Me.LblTotalCantidad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrameSeparador
        '
        Me.FrameSeparador.Location = New System.Drawing.Point(296, 0)
        Me.FrameSeparador.Name = "FrameSeparador"
        Me.FrameSeparador.Size = New System.Drawing.Size(3, 176)
        Me.FrameSeparador.TabIndex = 59
        Me.FrameSeparador.TabStop = False
        '
        'FrameSeparador2
        '
        Me.FrameSeparador2.Location = New System.Drawing.Point(296, 120)
        Me.FrameSeparador2.Name = "FrameSeparador2"
        Me.FrameSeparador2.Size = New System.Drawing.Size(720, 3)
        Me.FrameSeparador2.TabIndex = 60
        Me.FrameSeparador2.TabStop = False
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(304, 128)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 62
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(400, 128)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(88, 23)
        Me.AdvArticulo.TabIndex = 61
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'LblEstadoStock
        '
        Me.LblEstadoStock.Location = New System.Drawing.Point(16, 138)
        Me.LblEstadoStock.Name = "LblEstadoStock"
        Me.LblEstadoStock.Size = New System.Drawing.Size(81, 13)
        Me.LblEstadoStock.TabIndex = 63
        Me.LblEstadoStock.Text = "Estado Stock"
        Me.LblEstadoStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbEstado
        '
        Me.CmbEstado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbEstado_DesignTimeLayout.LayoutString = resources.GetString("CmbEstado_DesignTimeLayout.LayoutString")
        Me.CmbEstado.DesignTimeLayout = CmbEstado_DesignTimeLayout
        Me.CmbEstado.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstado.Location = New System.Drawing.Point(102, 138)
        Me.CmbEstado.Name = "CmbEstado"
        Me.CmbEstado.SelectedIndex = -1
        Me.CmbEstado.SelectedItem = Nothing
        Me.CmbEstado.Size = New System.Drawing.Size(100, 21)
        Me.CmbEstado.TabIndex = 64
        '
        'CIOTControlMaterial
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(1028, 509)
        Me.EntityName = "MntoOTControlLinea"
        Me.KeyField = "IDMntoOTControl"
        Me.Name = "CIOTControlMaterial"
        Me.Text = ""
        Me.UseCheck = True
        Me.ViewName = "vMntoOTCIControlMat"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.AdvIndiceOT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameTotales.ResumeLayout(False)
        Me.FrameTotales.PerformLayout()
        CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
