Option Compare Text

Partial Class CIOTControlContrata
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
    Friend WithEvents LblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblClaseActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCentroCoste As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaControlHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDTipoOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDEstadoOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIndiceOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaSolicitudDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaSolicitudHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaPlanifDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaPlanifHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaCierreDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaCierreHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvTipoOT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvEstadoOT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvNROT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIndiceOT As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvClaseActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvCentroCoste As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FrameTotales As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrameSeparador As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrameSeparador2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ClbFechaControlHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaControl As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaSolicitudDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaSolicitudHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaPlanifDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaPlanifHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaCierreDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaCierreHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIdCategoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvCategoria As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblContrata As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvContrata As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents nbxGridContratasCtlImpParadas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxGridContratasCtlHoras As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxGridContratasCtlGastos As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxGridContratasCtlParadas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxGridContratasCtlMat As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxGridContratasCtl As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTotalTiempoOP As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTotalMateriales As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTotalTiempoParada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTotalGastos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTotalImpParadas As Cyrinex.Expertis.Engine.UI.Label
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
    Dim AdvIndiceOT_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIOTControlContrata))
    Me.AdvContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblContador = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblOperario = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvCategoria = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblIdCategoria = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvZona = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblZona = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvClaseActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblClaseActivo = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvCentroCoste = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblCentroCoste = New Cyrinex.Expertis.Engine.UI.Label
    Me.ClbFechaControlHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaControlHasta = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvTipoOT = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblIDTipoOT = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblIDActivo = New Cyrinex.Expertis.Engine.UI.Label
    Me.ClbFechaControl = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaControl = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvEstadoOT = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblIDEstadoOT = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvNROT = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblIDOT = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvIndiceOT = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.LblIndiceOT = New Cyrinex.Expertis.Engine.UI.Label
    Me.ClbFechaSolicitudDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaSolicitudDesde = New Cyrinex.Expertis.Engine.UI.Label
    Me.ClbFechaSolicitudHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaSolicitudHasta = New Cyrinex.Expertis.Engine.UI.Label
    Me.ClbFechaPlanifDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaPlanifDesde = New Cyrinex.Expertis.Engine.UI.Label
    Me.ClbFechaPlanifHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaPlanifHasta = New Cyrinex.Expertis.Engine.UI.Label
    Me.ClbFechaCierreDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaCierreDesde = New Cyrinex.Expertis.Engine.UI.Label
    Me.ClbFechaCierreHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaCierreHasta = New Cyrinex.Expertis.Engine.UI.Label
    Me.FrameTotales = New Cyrinex.Expertis.Engine.UI.Frame
    Me.nbxGridContratasCtlImpParadas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.nbxGridContratasCtlHoras = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.nbxGridContratasCtlGastos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.nbxGridContratasCtlParadas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.nbxGridContratasCtlMat = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.nbxGridContratasCtl = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.LblTotal = New Cyrinex.Expertis.Engine.UI.Label
    Me.LblTotalTiempoOP = New Cyrinex.Expertis.Engine.UI.Label
    Me.LblTotalMateriales = New Cyrinex.Expertis.Engine.UI.Label
    Me.LblTotalTiempoParada = New Cyrinex.Expertis.Engine.UI.Label
    Me.LblTotalGastos = New Cyrinex.Expertis.Engine.UI.Label
    Me.LblTotalImpParadas = New Cyrinex.Expertis.Engine.UI.Label
    Me.FrameSeparador = New Cyrinex.Expertis.Engine.UI.Frame
    Me.FrameSeparador2 = New Cyrinex.Expertis.Engine.UI.Frame
    Me.LblContrata = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvContrata = New Cyrinex.Expertis.Engine.UI.AdvSearch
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
    Me.SuspendLayout()
    '
    'FilterPanel
    '
    Me.FilterPanel.Controls.Add(Me.LblContrata)
    Me.FilterPanel.Controls.Add(Me.AdvContrata)
    Me.FilterPanel.Controls.Add(Me.FrameSeparador2)
    Me.FilterPanel.Controls.Add(Me.FrameSeparador)
    Me.FilterPanel.Controls.Add(Me.LblContador)
    Me.FilterPanel.Controls.Add(Me.LblOperario)
    Me.FilterPanel.Controls.Add(Me.LblIdCategoria)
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
    Me.FilterPanel.Controls.Add(Me.AdvOperario)
    Me.FilterPanel.Controls.Add(Me.AdvCategoria)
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
    Me.FilterPanel.Location = New System.Drawing.Point(0, 261)
    Me.FilterPanel.Size = New System.Drawing.Size(1020, 160)
    '
    'CIMntoGridPanel
    '
    Me.CIMntoGridPanel.Controls.Add(Me.FrameTotales)
    Me.CIMntoGridPanel.Size = New System.Drawing.Size(1020, 261)
    Me.CIMntoGridPanel.Controls.SetChildIndex(Me.FrameTotales, 0)
    Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
    '
    'Grid
    '
    Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
    Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
    Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Default
    Me.Grid.EntityName = "MntoOTControlLinea"
    Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
    Me.Grid.Size = New System.Drawing.Size(1020, 197)
    Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.Grid.ViewName = "vMntoOTCIControlContrata"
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
    Me.AdvContador.Location = New System.Drawing.Point(96, 112)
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
    'AdvOperario
    '
    Me.AdvOperario.DisabledBackColor = System.Drawing.Color.White
    Me.AdvOperario.EntityName = "Operario"
    Me.AdvOperario.Location = New System.Drawing.Point(680, 128)
    Me.AdvOperario.Name = "AdvOperario"
    Me.AdvOperario.SecondaryDataFields = "IDOperario"
    Me.AdvOperario.Size = New System.Drawing.Size(88, 23)
    Me.AdvOperario.TabIndex = 17
    Me.AdvOperario.ViewName = "tbMaestroOperario"
    '
    'LblOperario
    '
    Me.LblOperario.Location = New System.Drawing.Point(584, 128)
    Me.LblOperario.Name = "LblOperario"
    Me.LblOperario.Size = New System.Drawing.Size(57, 13)
    Me.LblOperario.TabIndex = 30
    Me.LblOperario.Text = "Operario"
    Me.LblOperario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'AdvCategoria
    '
    Me.AdvCategoria.DisabledBackColor = System.Drawing.Color.White
    Me.AdvCategoria.EntityName = "Categoria"
    Me.AdvCategoria.Location = New System.Drawing.Point(888, 128)
    Me.AdvCategoria.Name = "AdvCategoria"
    Me.AdvCategoria.SecondaryDataFields = "IdCategoria"
    Me.AdvCategoria.Size = New System.Drawing.Size(96, 23)
    Me.AdvCategoria.TabIndex = 19
    Me.AdvCategoria.ViewName = "tbMaestroCategoria"
    '
    'LblIdCategoria
    '
    Me.LblIdCategoria.Location = New System.Drawing.Point(816, 128)
    Me.LblIdCategoria.Name = "LblIdCategoria"
    Me.LblIdCategoria.Size = New System.Drawing.Size(63, 13)
    Me.LblIdCategoria.TabIndex = 32
    Me.LblIdCategoria.Text = "Categoria"
    Me.LblIdCategoria.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
    Me.AdvTipoOT.Location = New System.Drawing.Point(96, 64)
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
    Me.LblFechaControl.Size = New System.Drawing.Size(63, 13)
    Me.LblFechaControl.TabIndex = 45
    Me.LblFechaControl.Text = "F. Control"
    Me.LblFechaControl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'AdvEstadoOT
    '
    Me.AdvEstadoOT.DisabledBackColor = System.Drawing.Color.White
    Me.AdvEstadoOT.EntityName = "MntoOTEstado"
    Me.AdvEstadoOT.Location = New System.Drawing.Point(96, 40)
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
    Me.LblIDEstadoOT.Size = New System.Drawing.Size(45, 13)
    Me.LblIDEstadoOT.TabIndex = 46
    Me.LblIDEstadoOT.Text = "Estado"
    Me.LblIDEstadoOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'AdvNROT
    '
    Me.AdvNROT.DisabledBackColor = System.Drawing.Color.White
    Me.AdvNROT.DisplayField = "NROT"
    Me.AdvNROT.EntityName = "MntoOT"
    Me.AdvNROT.Location = New System.Drawing.Point(96, 16)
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
    Me.AdvIndiceOT.Location = New System.Drawing.Point(96, 88)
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
    Me.LblFechaSolicitudDesde.Size = New System.Drawing.Size(69, 13)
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
    Me.LblFechaPlanifDesde.Size = New System.Drawing.Size(56, 13)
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
    Me.LblFechaCierreDesde.Size = New System.Drawing.Size(57, 13)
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
    Me.FrameTotales.Controls.Add(Me.nbxGridContratasCtlImpParadas)
    Me.FrameTotales.Controls.Add(Me.nbxGridContratasCtlHoras)
    Me.FrameTotales.Controls.Add(Me.nbxGridContratasCtlGastos)
    Me.FrameTotales.Controls.Add(Me.nbxGridContratasCtlParadas)
    Me.FrameTotales.Controls.Add(Me.nbxGridContratasCtlMat)
    Me.FrameTotales.Controls.Add(Me.nbxGridContratasCtl)
    Me.FrameTotales.Controls.Add(Me.LblTotal)
    Me.FrameTotales.Controls.Add(Me.LblTotalTiempoOP)
    Me.FrameTotales.Controls.Add(Me.LblTotalMateriales)
    Me.FrameTotales.Controls.Add(Me.LblTotalTiempoParada)
    Me.FrameTotales.Controls.Add(Me.LblTotalGastos)
    Me.FrameTotales.Controls.Add(Me.LblTotalImpParadas)
    Me.FrameTotales.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.FrameTotales.Location = New System.Drawing.Point(0, 197)
    Me.FrameTotales.Name = "FrameTotales"
    Me.FrameTotales.Size = New System.Drawing.Size(1020, 64)
    Me.FrameTotales.TabIndex = 4
    Me.FrameTotales.TabStop = False
    '
    'nbxGridContratasCtlImpParadas
    '
    Me.nbxGridContratasCtlImpParadas.DisabledBackColor = System.Drawing.Color.White
    Me.nbxGridContratasCtlImpParadas.Enabled = False
    Me.nbxGridContratasCtlImpParadas.Location = New System.Drawing.Point(552, 30)
    Me.nbxGridContratasCtlImpParadas.Name = "nbxGridContratasCtlImpParadas"
    Me.nbxGridContratasCtlImpParadas.Size = New System.Drawing.Size(96, 21)
    Me.nbxGridContratasCtlImpParadas.TabIndex = 58
    Me.nbxGridContratasCtlImpParadas.TabStop = False
    '
    'nbxGridContratasCtlHoras
    '
    Me.nbxGridContratasCtlHoras.DisabledBackColor = System.Drawing.Color.White
    Me.nbxGridContratasCtlHoras.Enabled = False
    Me.nbxGridContratasCtlHoras.Location = New System.Drawing.Point(312, 30)
    Me.nbxGridContratasCtlHoras.Name = "nbxGridContratasCtlHoras"
    Me.nbxGridContratasCtlHoras.Size = New System.Drawing.Size(96, 21)
    Me.nbxGridContratasCtlHoras.TabIndex = 48
    Me.nbxGridContratasCtlHoras.TabStop = False
    '
    'nbxGridContratasCtlGastos
    '
    Me.nbxGridContratasCtlGastos.DisabledBackColor = System.Drawing.Color.White
    Me.nbxGridContratasCtlGastos.Enabled = False
    Me.nbxGridContratasCtlGastos.Location = New System.Drawing.Point(792, 30)
    Me.nbxGridContratasCtlGastos.Name = "nbxGridContratasCtlGastos"
    Me.nbxGridContratasCtlGastos.Size = New System.Drawing.Size(96, 21)
    Me.nbxGridContratasCtlGastos.TabIndex = 46
    Me.nbxGridContratasCtlGastos.TabStop = False
    '
    'nbxGridContratasCtlParadas
    '
    Me.nbxGridContratasCtlParadas.DisabledBackColor = System.Drawing.Color.White
    Me.nbxGridContratasCtlParadas.Enabled = False
    Me.nbxGridContratasCtlParadas.Location = New System.Drawing.Point(432, 30)
    Me.nbxGridContratasCtlParadas.Name = "nbxGridContratasCtlParadas"
    Me.nbxGridContratasCtlParadas.Size = New System.Drawing.Size(96, 21)
    Me.nbxGridContratasCtlParadas.TabIndex = 49
    Me.nbxGridContratasCtlParadas.TabStop = False
    '
    'nbxGridContratasCtlMat
    '
    Me.nbxGridContratasCtlMat.DisabledBackColor = System.Drawing.Color.White
    Me.nbxGridContratasCtlMat.Enabled = False
    Me.nbxGridContratasCtlMat.Location = New System.Drawing.Point(672, 30)
    Me.nbxGridContratasCtlMat.Name = "nbxGridContratasCtlMat"
    Me.nbxGridContratasCtlMat.Size = New System.Drawing.Size(96, 21)
    Me.nbxGridContratasCtlMat.TabIndex = 50
    Me.nbxGridContratasCtlMat.TabStop = False
    '
    'nbxGridContratasCtl
    '
    Me.nbxGridContratasCtl.DisabledBackColor = System.Drawing.Color.White
    Me.nbxGridContratasCtl.Enabled = False
    Me.nbxGridContratasCtl.Location = New System.Drawing.Point(912, 30)
    Me.nbxGridContratasCtl.Name = "nbxGridContratasCtl"
    Me.nbxGridContratasCtl.Size = New System.Drawing.Size(96, 21)
    Me.nbxGridContratasCtl.TabIndex = 52
    Me.nbxGridContratasCtl.TabStop = False
    '
    'LblTotal
    '
    Me.LblTotal.Location = New System.Drawing.Point(912, 14)
    Me.LblTotal.Name = "LblTotal"
    Me.LblTotal.Size = New System.Drawing.Size(35, 13)
    Me.LblTotal.TabIndex = 47
    Me.LblTotal.Text = "Total"
    Me.LblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'LblTotalTiempoOP
    '
    Me.LblTotalTiempoOP.Location = New System.Drawing.Point(312, 14)
    Me.LblTotalTiempoOP.Name = "LblTotalTiempoOP"
    Me.LblTotalTiempoOP.Size = New System.Drawing.Size(73, 13)
    Me.LblTotalTiempoOP.TabIndex = 56
    Me.LblTotalTiempoOP.Text = "Tiempo Op."
    Me.LblTotalTiempoOP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'LblTotalMateriales
    '
    Me.LblTotalMateriales.Location = New System.Drawing.Point(672, 14)
    Me.LblTotalMateriales.Name = "LblTotalMateriales"
    Me.LblTotalMateriales.Size = New System.Drawing.Size(65, 13)
    Me.LblTotalMateriales.TabIndex = 54
    Me.LblTotalMateriales.Text = "Materiales"
    Me.LblTotalMateriales.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'LblTotalTiempoParada
    '
    Me.LblTotalTiempoParada.Location = New System.Drawing.Point(432, 14)
    Me.LblTotalTiempoParada.Name = "LblTotalTiempoParada"
    Me.LblTotalTiempoParada.Size = New System.Drawing.Size(93, 13)
    Me.LblTotalTiempoParada.TabIndex = 55
    Me.LblTotalTiempoParada.Text = "Tiempo Parada"
    Me.LblTotalTiempoParada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'LblTotalGastos
    '
    Me.LblTotalGastos.Location = New System.Drawing.Point(792, 14)
    Me.LblTotalGastos.Name = "LblTotalGastos"
    Me.LblTotalGastos.Size = New System.Drawing.Size(46, 13)
    Me.LblTotalGastos.TabIndex = 57
    Me.LblTotalGastos.Text = "Gastos"
    Me.LblTotalGastos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'LblTotalImpParadas
    '
    Me.LblTotalImpParadas.Location = New System.Drawing.Point(552, 14)
    Me.LblTotalImpParadas.Name = "LblTotalImpParadas"
    Me.LblTotalImpParadas.Size = New System.Drawing.Size(84, 13)
    Me.LblTotalImpParadas.TabIndex = 59
    Me.LblTotalImpParadas.Text = "Imp. Paradas"
    Me.LblTotalImpParadas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'FrameSeparador
    '
    Me.FrameSeparador.Location = New System.Drawing.Point(296, 0)
    Me.FrameSeparador.Name = "FrameSeparador"
    Me.FrameSeparador.Size = New System.Drawing.Size(3, 160)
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
    'LblContrata
    '
    Me.LblContrata.Location = New System.Drawing.Point(304, 128)
    Me.LblContrata.Name = "LblContrata"
    Me.LblContrata.Size = New System.Drawing.Size(57, 13)
    Me.LblContrata.TabIndex = 62
    Me.LblContrata.Text = "Contrata"
    Me.LblContrata.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'AdvContrata
    '
    Me.AdvContrata.DisabledBackColor = System.Drawing.Color.White
    Me.AdvContrata.EntityName = "Proveedor"
    Me.AdvContrata.Location = New System.Drawing.Point(400, 128)
    Me.AdvContrata.Name = "AdvContrata"
    Me.AdvContrata.SecondaryDataFields = "IdProveedor"
    Me.AdvContrata.Size = New System.Drawing.Size(88, 23)
    Me.AdvContrata.TabIndex = 61
    Me.AdvContrata.ViewName = "tbMaestroProveedor"
    '
    'CIOTControlContrata
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(1028, 509)
    Me.EntityName = "MntoOTControlLinea"
    Me.KeyField = ""
    Me.Name = "CIOTControlContrata"
    Me.Text = ""
    Me.ViewName = "vMntoOTCIControlContrata"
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
    Me.ResumeLayout(False)

  End Sub

End Class
