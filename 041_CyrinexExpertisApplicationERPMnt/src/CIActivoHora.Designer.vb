<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIActivoHora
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblRuta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblActivoComp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblClaseActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCentroCoste As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaControlHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDTipoOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDEstadoOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDPreventivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIndiceOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaSolicitudDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaSolicitudHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaPlanifDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaPlanifHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaCierreDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaCierreHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTotalGastos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTotalMat As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTotalMOD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTotalContrata As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTotalParadas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvTipoOT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvEstadoOT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvNROT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIndiceOT As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvRuta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvClaseActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvCentroCoste As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FrameTotales As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrameSeparador As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrameSeparador2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents AdvActivoComp As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaControlHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaControl As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AdvPreventivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaSolicitudDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaSolicitudHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaPlanifDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaPlanifHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaCierreDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaCierreHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents nbxTotalGastos As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxTotalMat As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxTotalContrata As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxTotalMOD As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxTotalParadas As Cyrinex.Expertis.Engine.UI.NumericTextBox

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim AdvIndiceOT_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        AdvIndiceOT_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIActivoHora))
        Me.AdvContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvRuta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvActivoComp = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblActivoComp = New Cyrinex.Expertis.Engine.UI.Label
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
        Me.AdvPreventivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblIDPreventivo = New Cyrinex.Expertis.Engine.UI.Label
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
        Me.LblTotalMOD = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTotalMat = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTotalContrata = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTotalGastos = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTotalParadas = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalGastos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxTotalMat = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxTotalContrata = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxTotalMOD = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxTotalParadas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FrameTotales = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FrameSeparador = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FrameSeparador2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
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
        Me.FilterPanel.Controls.Add(Me.FrameSeparador2)
        Me.FilterPanel.Controls.Add(Me.FrameSeparador)
        Me.FilterPanel.Controls.Add(Me.LblContador)
        Me.FilterPanel.Controls.Add(Me.LblRuta)
        Me.FilterPanel.Controls.Add(Me.LblActivoComp)
        Me.FilterPanel.Controls.Add(Me.LblZona)
        Me.FilterPanel.Controls.Add(Me.LblClaseActivo)
        Me.FilterPanel.Controls.Add(Me.LblCentroCoste)
        Me.FilterPanel.Controls.Add(Me.LblFechaControlHasta)
        Me.FilterPanel.Controls.Add(Me.LblIDTipoOT)
        Me.FilterPanel.Controls.Add(Me.LblIDActivo)
        Me.FilterPanel.Controls.Add(Me.LblFechaControl)
        Me.FilterPanel.Controls.Add(Me.LblIDEstadoOT)
        Me.FilterPanel.Controls.Add(Me.LblIDOT)
        Me.FilterPanel.Controls.Add(Me.LblIDPreventivo)
        Me.FilterPanel.Controls.Add(Me.LblIndiceOT)
        Me.FilterPanel.Controls.Add(Me.LblFechaSolicitudHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaPlanifDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaPlanifHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaCierreDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaCierreHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaSolicitudDesde)
        Me.FilterPanel.Controls.Add(Me.AdvContador)
        Me.FilterPanel.Controls.Add(Me.AdvRuta)
        Me.FilterPanel.Controls.Add(Me.AdvActivoComp)
        Me.FilterPanel.Controls.Add(Me.AdvZona)
        Me.FilterPanel.Controls.Add(Me.AdvClaseActivo)
        Me.FilterPanel.Controls.Add(Me.AdvCentroCoste)
        Me.FilterPanel.Controls.Add(Me.ClbFechaControlHasta)
        Me.FilterPanel.Controls.Add(Me.AdvTipoOT)
        Me.FilterPanel.Controls.Add(Me.AdvActivo)
        Me.FilterPanel.Controls.Add(Me.ClbFechaControl)
        Me.FilterPanel.Controls.Add(Me.AdvEstadoOT)
        Me.FilterPanel.Controls.Add(Me.AdvNROT)
        Me.FilterPanel.Controls.Add(Me.AdvPreventivo)
        Me.FilterPanel.Controls.Add(Me.AdvIndiceOT)
        Me.FilterPanel.Controls.Add(Me.ClbFechaSolicitudDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaSolicitudHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaPlanifDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaPlanifHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaCierreDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaCierreHasta)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 261)
        Me.FilterPanel.Size = New System.Drawing.Size(760, 160)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.FrameTotales)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(760, 261)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.FrameTotales, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(760, 197)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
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
        Me.MainPanel.Size = New System.Drawing.Size(760, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(760, 421)
        '
        'AdvContador
        '
        Me.AdvContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContador.EntityName = "EntidadContador"
        Me.AdvContador.Location = New System.Drawing.Point(80, 127)
        Me.AdvContador.Name = "AdvContador"
        Me.AdvContador.SecondaryDataFields = "IDContador"
        Me.AdvContador.Size = New System.Drawing.Size(100, 23)
        Me.AdvContador.TabIndex = 4
        Me.AdvContador.ViewName = "tbEntidadContador"
        '
        'LblContador
        '
        Me.LblContador.Location = New System.Drawing.Point(16, 127)
        Me.LblContador.Name = "LblContador"
        Me.LblContador.Size = New System.Drawing.Size(60, 13)
        Me.LblContador.TabIndex = 0
        Me.LblContador.Text = "Contador"
        Me.LblContador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvRuta
        '
        Me.AdvRuta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvRuta.EntityName = "MntoOTRuta"
        Me.AdvRuta.Location = New System.Drawing.Point(296, 128)
        Me.AdvRuta.Name = "AdvRuta"
        Me.AdvRuta.SecondaryDataFields = "IDRutaOT"
        Me.AdvRuta.Size = New System.Drawing.Size(96, 23)
        Me.AdvRuta.TabIndex = 17
        Me.AdvRuta.ViewName = "tbMntoOTRuta"
        '
        'LblRuta
        '
        Me.LblRuta.Location = New System.Drawing.Point(208, 128)
        Me.LblRuta.Name = "LblRuta"
        Me.LblRuta.Size = New System.Drawing.Size(33, 13)
        Me.LblRuta.TabIndex = 30
        Me.LblRuta.Text = "Ruta"
        Me.LblRuta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvActivoComp
        '
        Me.AdvActivoComp.DisabledBackColor = System.Drawing.Color.White
        Me.AdvActivoComp.EntityName = "Activo"
        Me.AdvActivoComp.Location = New System.Drawing.Point(656, 128)
        Me.AdvActivoComp.Name = "AdvActivoComp"
        Me.AdvActivoComp.SecondaryDataFields = "IDActivo"
        Me.AdvActivoComp.Size = New System.Drawing.Size(96, 23)
        Me.AdvActivoComp.TabIndex = 19
        Me.AdvActivoComp.ViewName = "tbMaestroActivo"
        '
        'LblActivoComp
        '
        Me.LblActivoComp.Location = New System.Drawing.Point(600, 128)
        Me.LblActivoComp.Name = "LblActivoComp"
        Me.LblActivoComp.Size = New System.Drawing.Size(45, 13)
        Me.LblActivoComp.TabIndex = 32
        Me.LblActivoComp.Text = "Comp."
        Me.LblActivoComp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvZona
        '
        Me.AdvZona.DisabledBackColor = System.Drawing.Color.White
        Me.AdvZona.EntityName = "MntoZona"
        Me.AdvZona.Location = New System.Drawing.Point(296, 88)
        Me.AdvZona.Name = "AdvZona"
        Me.AdvZona.SecondaryDataFields = "IDZona"
        Me.AdvZona.Size = New System.Drawing.Size(96, 23)
        Me.AdvZona.TabIndex = 8
        Me.AdvZona.ViewName = "tbMntoZona"
        '
        'LblZona
        '
        Me.LblZona.Location = New System.Drawing.Point(208, 88)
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
        Me.AdvClaseActivo.Location = New System.Drawing.Point(296, 64)
        Me.AdvClaseActivo.Name = "AdvClaseActivo"
        Me.AdvClaseActivo.SecondaryDataFields = "IDClaseActivo"
        Me.AdvClaseActivo.Size = New System.Drawing.Size(96, 23)
        Me.AdvClaseActivo.TabIndex = 7
        Me.AdvClaseActivo.ViewName = "tbMntoClaseActivo"
        '
        'LblClaseActivo
        '
        Me.LblClaseActivo.Location = New System.Drawing.Point(208, 64)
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
        Me.AdvCentroCoste.Location = New System.Drawing.Point(296, 40)
        Me.AdvCentroCoste.Name = "AdvCentroCoste"
        Me.AdvCentroCoste.SecondaryDataFields = "IDCentroCoste"
        Me.AdvCentroCoste.Size = New System.Drawing.Size(96, 23)
        Me.AdvCentroCoste.TabIndex = 6
        Me.AdvCentroCoste.ViewName = "tbMntoCentroCoste"
        '
        'LblCentroCoste
        '
        Me.LblCentroCoste.Location = New System.Drawing.Point(208, 40)
        Me.LblCentroCoste.Name = "LblCentroCoste"
        Me.LblCentroCoste.Size = New System.Drawing.Size(83, 13)
        Me.LblCentroCoste.TabIndex = 38
        Me.LblCentroCoste.Text = "Centro Coste"
        Me.LblCentroCoste.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaControlHasta
        '
        Me.ClbFechaControlHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaControlHasta.Location = New System.Drawing.Point(656, 16)
        Me.ClbFechaControlHasta.Name = "ClbFechaControlHasta"
        Me.ClbFechaControlHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaControlHasta.TabIndex = 10
        '
        'LblFechaControlHasta
        '
        Me.LblFechaControlHasta.Location = New System.Drawing.Point(592, 16)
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
        Me.AdvTipoOT.Location = New System.Drawing.Point(80, 79)
        Me.AdvTipoOT.Name = "AdvTipoOT"
        Me.AdvTipoOT.SecondaryDataFields = "IDTipoOT"
        Me.AdvTipoOT.Size = New System.Drawing.Size(100, 23)
        Me.AdvTipoOT.TabIndex = 2
        Me.AdvTipoOT.ViewName = "tbMntoOTTipo"
        '
        'LblIDTipoOT
        '
        Me.LblIDTipoOT.Location = New System.Drawing.Point(16, 79)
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
        Me.AdvActivo.Location = New System.Drawing.Point(296, 16)
        Me.AdvActivo.Name = "AdvActivo"
        Me.AdvActivo.SecondaryDataFields = "IDActivo"
        Me.AdvActivo.Size = New System.Drawing.Size(96, 23)
        Me.AdvActivo.TabIndex = 5
        Me.AdvActivo.ViewName = "tbMaestroActivo"
        '
        'LblIDActivo
        '
        Me.LblIDActivo.Location = New System.Drawing.Point(208, 16)
        Me.LblIDActivo.Name = "LblIDActivo"
        Me.LblIDActivo.Size = New System.Drawing.Size(42, 13)
        Me.LblIDActivo.TabIndex = 43
        Me.LblIDActivo.Text = "Activo"
        Me.LblIDActivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaControl
        '
        Me.ClbFechaControl.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaControl.Location = New System.Drawing.Point(488, 16)
        Me.ClbFechaControl.Name = "ClbFechaControl"
        Me.ClbFechaControl.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaControl.TabIndex = 9
        '
        'LblFechaControl
        '
        Me.LblFechaControl.Location = New System.Drawing.Point(408, 16)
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
        Me.AdvEstadoOT.Location = New System.Drawing.Point(80, 55)
        Me.AdvEstadoOT.Name = "AdvEstadoOT"
        Me.AdvEstadoOT.SecondaryDataFields = "IDEstadoOT"
        Me.AdvEstadoOT.Size = New System.Drawing.Size(100, 23)
        Me.AdvEstadoOT.TabIndex = 1
        Me.AdvEstadoOT.ViewName = "tbMntoOTEstado"
        '
        'LblIDEstadoOT
        '
        Me.LblIDEstadoOT.Location = New System.Drawing.Point(16, 55)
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
        Me.AdvNROT.Location = New System.Drawing.Point(80, 31)
        Me.AdvNROT.Name = "AdvNROT"
        Me.AdvNROT.SecondaryDataFields = "IDOT"
        Me.AdvNROT.Size = New System.Drawing.Size(100, 23)
        Me.AdvNROT.TabIndex = 0
        Me.AdvNROT.ViewName = "tbMntoOT"
        '
        'LblIDOT
        '
        Me.LblIDOT.Location = New System.Drawing.Point(16, 31)
        Me.LblIDOT.Name = "LblIDOT"
        Me.LblIDOT.Size = New System.Drawing.Size(23, 13)
        Me.LblIDOT.TabIndex = 48
        Me.LblIDOT.Text = "OT"
        Me.LblIDOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvPreventivo
        '
        Me.AdvPreventivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPreventivo.EntityName = "PreventivoCabecera"
        Me.AdvPreventivo.Location = New System.Drawing.Point(488, 128)
        Me.AdvPreventivo.Name = "AdvPreventivo"
        Me.AdvPreventivo.SecondaryDataFields = "IDPreventivo"
        Me.AdvPreventivo.Size = New System.Drawing.Size(96, 23)
        Me.AdvPreventivo.TabIndex = 18
        Me.AdvPreventivo.ViewName = "tbPreventivoCabecera"
        '
        'LblIDPreventivo
        '
        Me.LblIDPreventivo.Location = New System.Drawing.Point(408, 128)
        Me.LblIDPreventivo.Name = "LblIDPreventivo"
        Me.LblIDPreventivo.Size = New System.Drawing.Size(68, 13)
        Me.LblIDPreventivo.TabIndex = 50
        Me.LblIDPreventivo.Text = "Preventivo"
        Me.LblIDPreventivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvIndiceOT
        '
        Me.AdvIndiceOT.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        AdvIndiceOT_DesignTimeLayout.LayoutString = resources.GetString("AdvIndiceOT_DesignTimeLayout.LayoutString")
        Me.AdvIndiceOT.DesignTimeLayout = AdvIndiceOT_DesignTimeLayout
        Me.AdvIndiceOT.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIndiceOT.Location = New System.Drawing.Point(80, 103)
        Me.AdvIndiceOT.Name = "AdvIndiceOT"
        Me.AdvIndiceOT.SelectedIndex = -1
        Me.AdvIndiceOT.SelectedItem = Nothing
        Me.AdvIndiceOT.Size = New System.Drawing.Size(100, 21)
        Me.AdvIndiceOT.TabIndex = 3
        '
        'LblIndiceOT
        '
        Me.LblIndiceOT.Location = New System.Drawing.Point(16, 103)
        Me.LblIndiceOT.Name = "LblIndiceOT"
        Me.LblIndiceOT.Size = New System.Drawing.Size(42, 13)
        Me.LblIndiceOT.TabIndex = 52
        Me.LblIndiceOT.Text = "Indice"
        Me.LblIndiceOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaSolicitudDesde
        '
        Me.ClbFechaSolicitudDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaSolicitudDesde.Location = New System.Drawing.Point(488, 40)
        Me.ClbFechaSolicitudDesde.Name = "ClbFechaSolicitudDesde"
        Me.ClbFechaSolicitudDesde.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaSolicitudDesde.TabIndex = 11
        '
        'LblFechaSolicitudDesde
        '
        Me.LblFechaSolicitudDesde.Location = New System.Drawing.Point(408, 40)
        Me.LblFechaSolicitudDesde.Name = "LblFechaSolicitudDesde"
        Me.LblFechaSolicitudDesde.Size = New System.Drawing.Size(69, 13)
        Me.LblFechaSolicitudDesde.TabIndex = 53
        Me.LblFechaSolicitudDesde.Text = "F. Solicitud"
        Me.LblFechaSolicitudDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaSolicitudHasta
        '
        Me.ClbFechaSolicitudHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaSolicitudHasta.Location = New System.Drawing.Point(656, 40)
        Me.ClbFechaSolicitudHasta.Name = "ClbFechaSolicitudHasta"
        Me.ClbFechaSolicitudHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaSolicitudHasta.TabIndex = 12
        '
        'LblFechaSolicitudHasta
        '
        Me.LblFechaSolicitudHasta.Location = New System.Drawing.Point(592, 40)
        Me.LblFechaSolicitudHasta.Name = "LblFechaSolicitudHasta"
        Me.LblFechaSolicitudHasta.Size = New System.Drawing.Size(48, 13)
        Me.LblFechaSolicitudHasta.TabIndex = 54
        Me.LblFechaSolicitudHasta.Text = "- Hasta"
        Me.LblFechaSolicitudHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaPlanifDesde
        '
        Me.ClbFechaPlanifDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaPlanifDesde.Location = New System.Drawing.Point(488, 64)
        Me.ClbFechaPlanifDesde.Name = "ClbFechaPlanifDesde"
        Me.ClbFechaPlanifDesde.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaPlanifDesde.TabIndex = 13
        '
        'LblFechaPlanifDesde
        '
        Me.LblFechaPlanifDesde.Location = New System.Drawing.Point(408, 64)
        Me.LblFechaPlanifDesde.Name = "LblFechaPlanifDesde"
        Me.LblFechaPlanifDesde.Size = New System.Drawing.Size(56, 13)
        Me.LblFechaPlanifDesde.TabIndex = 55
        Me.LblFechaPlanifDesde.Text = "F. Planif."
        Me.LblFechaPlanifDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaPlanifHasta
        '
        Me.ClbFechaPlanifHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaPlanifHasta.Location = New System.Drawing.Point(656, 64)
        Me.ClbFechaPlanifHasta.Name = "ClbFechaPlanifHasta"
        Me.ClbFechaPlanifHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaPlanifHasta.TabIndex = 14
        '
        'LblFechaPlanifHasta
        '
        Me.LblFechaPlanifHasta.Location = New System.Drawing.Point(592, 64)
        Me.LblFechaPlanifHasta.Name = "LblFechaPlanifHasta"
        Me.LblFechaPlanifHasta.Size = New System.Drawing.Size(48, 13)
        Me.LblFechaPlanifHasta.TabIndex = 56
        Me.LblFechaPlanifHasta.Text = "- Hasta"
        Me.LblFechaPlanifHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaCierreDesde
        '
        Me.ClbFechaCierreDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCierreDesde.Location = New System.Drawing.Point(488, 88)
        Me.ClbFechaCierreDesde.Name = "ClbFechaCierreDesde"
        Me.ClbFechaCierreDesde.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaCierreDesde.TabIndex = 15
        '
        'LblFechaCierreDesde
        '
        Me.LblFechaCierreDesde.Location = New System.Drawing.Point(408, 88)
        Me.LblFechaCierreDesde.Name = "LblFechaCierreDesde"
        Me.LblFechaCierreDesde.Size = New System.Drawing.Size(57, 13)
        Me.LblFechaCierreDesde.TabIndex = 57
        Me.LblFechaCierreDesde.Text = "F. Cierre"
        Me.LblFechaCierreDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaCierreHasta
        '
        Me.ClbFechaCierreHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCierreHasta.Location = New System.Drawing.Point(656, 88)
        Me.ClbFechaCierreHasta.Name = "ClbFechaCierreHasta"
        Me.ClbFechaCierreHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaCierreHasta.TabIndex = 16
        '
        'LblFechaCierreHasta
        '
        Me.LblFechaCierreHasta.Location = New System.Drawing.Point(592, 88)
        Me.LblFechaCierreHasta.Name = "LblFechaCierreHasta"
        Me.LblFechaCierreHasta.Size = New System.Drawing.Size(48, 13)
        Me.LblFechaCierreHasta.TabIndex = 58
        Me.LblFechaCierreHasta.Text = "- Hasta"
        Me.LblFechaCierreHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTotalMOD
        '
        Me.LblTotalMOD.AutoSize = False
        Me.LblTotalMOD.Location = New System.Drawing.Point(88, 16)
        Me.LblTotalMOD.Name = "LblTotalMOD"
        Me.LblTotalMOD.Size = New System.Drawing.Size(120, 17)
        Me.LblTotalMOD.TabIndex = 61
        Me.LblTotalMOD.Text = "Total Mano Obra"
        Me.LblTotalMOD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTotalMat
        '
        Me.LblTotalMat.AutoSize = False
        Me.LblTotalMat.Location = New System.Drawing.Point(224, 16)
        Me.LblTotalMat.Name = "LblTotalMat"
        Me.LblTotalMat.Size = New System.Drawing.Size(120, 17)
        Me.LblTotalMat.TabIndex = 60
        Me.LblTotalMat.Text = "Total Materiales"
        Me.LblTotalMat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTotalContrata
        '
        Me.LblTotalContrata.AutoSize = False
        Me.LblTotalContrata.Location = New System.Drawing.Point(360, 16)
        Me.LblTotalContrata.Name = "LblTotalContrata"
        Me.LblTotalContrata.Size = New System.Drawing.Size(120, 17)
        Me.LblTotalContrata.TabIndex = 62
        Me.LblTotalContrata.Text = "Total Contrata"
        Me.LblTotalContrata.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTotalGastos
        '
        Me.LblTotalGastos.AutoSize = False
        Me.LblTotalGastos.Location = New System.Drawing.Point(496, 16)
        Me.LblTotalGastos.Name = "LblTotalGastos"
        Me.LblTotalGastos.Size = New System.Drawing.Size(120, 17)
        Me.LblTotalGastos.TabIndex = 59
        Me.LblTotalGastos.Text = "Total Gastos"
        Me.LblTotalGastos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTotalParadas
        '
        Me.LblTotalParadas.AutoSize = False
        Me.LblTotalParadas.Location = New System.Drawing.Point(632, 16)
        Me.LblTotalParadas.Name = "LblTotalParadas"
        Me.LblTotalParadas.Size = New System.Drawing.Size(120, 17)
        Me.LblTotalParadas.TabIndex = 63
        Me.LblTotalParadas.Text = "Total Paradas"
        Me.LblTotalParadas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nbxTotalGastos
        '
        Me.nbxTotalGastos.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalGastos.Enabled = False
        Me.nbxTotalGastos.Location = New System.Drawing.Point(496, 32)
        Me.nbxTotalGastos.Name = "nbxTotalGastos"
        Me.nbxTotalGastos.ReadOnly = True
        Me.nbxTotalGastos.Size = New System.Drawing.Size(120, 21)
        Me.nbxTotalGastos.TabIndex = 7
        '
        'nbxTotalMat
        '
        Me.nbxTotalMat.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalMat.Enabled = False
        Me.nbxTotalMat.Location = New System.Drawing.Point(224, 32)
        Me.nbxTotalMat.Name = "nbxTotalMat"
        Me.nbxTotalMat.ReadOnly = True
        Me.nbxTotalMat.Size = New System.Drawing.Size(120, 21)
        Me.nbxTotalMat.TabIndex = 6
        '
        'nbxTotalContrata
        '
        Me.nbxTotalContrata.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalContrata.Enabled = False
        Me.nbxTotalContrata.Location = New System.Drawing.Point(360, 32)
        Me.nbxTotalContrata.Name = "nbxTotalContrata"
        Me.nbxTotalContrata.ReadOnly = True
        Me.nbxTotalContrata.Size = New System.Drawing.Size(120, 21)
        Me.nbxTotalContrata.TabIndex = 4
        '
        'nbxTotalMOD
        '
        Me.nbxTotalMOD.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalMOD.Enabled = False
        Me.nbxTotalMOD.Location = New System.Drawing.Point(88, 32)
        Me.nbxTotalMOD.Name = "nbxTotalMOD"
        Me.nbxTotalMOD.ReadOnly = True
        Me.nbxTotalMOD.Size = New System.Drawing.Size(120, 21)
        Me.nbxTotalMOD.TabIndex = 5
        '
        'nbxTotalParadas
        '
        Me.nbxTotalParadas.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalParadas.Enabled = False
        Me.nbxTotalParadas.Location = New System.Drawing.Point(632, 32)
        Me.nbxTotalParadas.Name = "nbxTotalParadas"
        Me.nbxTotalParadas.ReadOnly = True
        Me.nbxTotalParadas.Size = New System.Drawing.Size(120, 21)
        Me.nbxTotalParadas.TabIndex = 3
        '
        'FrameTotales
        '
        Me.FrameTotales.Controls.Add(Me.nbxTotalContrata)
        Me.FrameTotales.Controls.Add(Me.nbxTotalMOD)
        Me.FrameTotales.Controls.Add(Me.nbxTotalGastos)
        Me.FrameTotales.Controls.Add(Me.nbxTotalParadas)
        Me.FrameTotales.Controls.Add(Me.nbxTotalMat)
        Me.FrameTotales.Controls.Add(Me.LblTotalContrata)
        Me.FrameTotales.Controls.Add(Me.LblTotalParadas)
        Me.FrameTotales.Controls.Add(Me.LblTotalMOD)
        Me.FrameTotales.Controls.Add(Me.LblTotalGastos)
        Me.FrameTotales.Controls.Add(Me.LblTotalMat)
        Me.FrameTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameTotales.Location = New System.Drawing.Point(0, 197)
        Me.FrameTotales.Name = "FrameTotales"
        Me.FrameTotales.Size = New System.Drawing.Size(760, 64)
        Me.FrameTotales.TabIndex = 4
        Me.FrameTotales.TabStop = False
        '
        'FrameSeparador
        '
        Me.FrameSeparador.Location = New System.Drawing.Point(200, 0)
        Me.FrameSeparador.Name = "FrameSeparador"
        Me.FrameSeparador.Size = New System.Drawing.Size(3, 160)
        Me.FrameSeparador.TabIndex = 59
        Me.FrameSeparador.TabStop = False
        '
        'FrameSeparador2
        '
        Me.FrameSeparador2.Location = New System.Drawing.Point(200, 120)
        Me.FrameSeparador2.Name = "FrameSeparador2"
        Me.FrameSeparador2.Size = New System.Drawing.Size(560, 3)
        Me.FrameSeparador2.TabIndex = 60
        Me.FrameSeparador2.TabStop = False
        '
        'CIActivoHora
        '
        Me.AllowDynamicFilter = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(768, 509)
        Me.EntityName = ""
        Me.KeyField = ""
        Me.Name = "CIActivoHora"
        Me.ViewName = ""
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
