Option Strict Off
Option Explicit On

Partial Class CIOTImpresion
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Frame2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Frame3 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Frame4 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Frame5 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lbladvIDEstadoOT As Engine.UI.Label
    Friend WithEvents lbladvActivoComp As Engine.UI.Label
    Friend WithEvents lbladvZona As Engine.UI.Label
    Friend WithEvents lbladvClaseActivo As Engine.UI.Label
    Friend WithEvents lbladvCentroCoste As Engine.UI.Label
    Friend WithEvents AdvRuta As Engine.UI.AdvSearch
    Friend WithEvents LblRuta As Engine.UI.Label
    Friend WithEvents AdvActivoComp As Engine.UI.AdvSearch
    Friend WithEvents ClbFechaInicio As Engine.UI.CalendarBox
    Friend WithEvents LblFechaInicio As Engine.UI.Label
    Friend WithEvents ClbFechaInicioHasta As Engine.UI.CalendarBox
    Friend WithEvents LblFechaInicioHasta As Engine.UI.Label
    Friend WithEvents AdvZona As Engine.UI.AdvSearch
    Friend WithEvents AdvClaseActivo As Engine.UI.AdvSearch
    Friend WithEvents AdvCentroCoste As Engine.UI.AdvSearch
    Friend WithEvents CmbIndiceOT As Engine.UI.ComboBox
    Friend WithEvents LblIndiceOT As Engine.UI.Label
    Friend WithEvents ClbFechaRealizacionHasta As Engine.UI.CalendarBox
    Friend WithEvents LblFechaRealizacionHasta As Engine.UI.Label
    Friend WithEvents ClbFechaSolicitudHasta As Engine.UI.CalendarBox
    Friend WithEvents LblFechaSolicituHasta As Engine.UI.Label
    Friend WithEvents AdvPrioridad As Engine.UI.AdvSearch
    Friend WithEvents LblPrioridad As Engine.UI.Label
    Friend WithEvents CmbImpresa As Engine.UI.ComboBox
    Friend WithEvents LblImpresa As Engine.UI.Label
    Friend WithEvents AdvPreventivo As Engine.UI.AdvSearch
    Friend WithEvents LblPreventivo As Engine.UI.Label
    Friend WithEvents AdvTipoOT As Engine.UI.AdvSearch
    Friend WithEvents LblTipoOT As Engine.UI.Label
    Friend WithEvents AdvActivo As Engine.UI.AdvSearch
    Friend WithEvents LblActivo As Engine.UI.Label
    Friend WithEvents ClbFechaRealizacion As Engine.UI.CalendarBox
    Friend WithEvents LblFechaRealizacion As Engine.UI.Label
    Friend WithEvents ClbFechaSolicitud As Engine.UI.CalendarBox
    Friend WithEvents LblFechaSolicitud As Engine.UI.Label
    Friend WithEvents AdvEstadoOT As Engine.UI.AdvSearch
    Friend WithEvents AdvOT As Engine.UI.AdvSearch
    Friend WithEvents LblOT As Engine.UI.Label
    Friend WithEvents LblFechaCierre As Engine.UI.Label
    Friend WithEvents ClbFechaCierre As Engine.UI.CalendarBox
    Friend WithEvents LblFechaCierreHasta As Engine.UI.Label
    Friend WithEvents ClbFechaCierreHasta As Engine.UI.CalendarBox
    Friend WithEvents AdvContador As Engine.UI.AdvSearch
    Friend WithEvents LblContador As Engine.UI.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbIndiceOT_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIOTImpresion))
        Dim CmbImpresa_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.AdvRuta = New Engine.UI.AdvSearch
        Me.LblRuta = New Engine.UI.Label
        Me.AdvActivoComp = New Engine.UI.AdvSearch
        Me.lbladvActivoComp = New Engine.UI.Label
        Me.ClbFechaInicio = New Engine.UI.CalendarBox
        Me.LblFechaInicio = New Engine.UI.Label
        Me.ClbFechaInicioHasta = New Engine.UI.CalendarBox
        Me.LblFechaInicioHasta = New Engine.UI.Label
        Me.AdvZona = New Engine.UI.AdvSearch
        Me.lbladvZona = New Engine.UI.Label
        Me.AdvClaseActivo = New Engine.UI.AdvSearch
        Me.lbladvClaseActivo = New Engine.UI.Label
        Me.AdvCentroCoste = New Engine.UI.AdvSearch
        Me.lbladvCentroCoste = New Engine.UI.Label
        Me.CmbIndiceOT = New Engine.UI.ComboBox
        Me.LblIndiceOT = New Engine.UI.Label
        Me.ClbFechaRealizacionHasta = New Engine.UI.CalendarBox
        Me.LblFechaRealizacionHasta = New Engine.UI.Label
        Me.ClbFechaSolicitudHasta = New Engine.UI.CalendarBox
        Me.LblFechaSolicituHasta = New Engine.UI.Label
        Me.AdvPrioridad = New Engine.UI.AdvSearch
        Me.LblPrioridad = New Engine.UI.Label
        Me.CmbImpresa = New Engine.UI.ComboBox
        Me.LblImpresa = New Engine.UI.Label
        Me.AdvPreventivo = New Engine.UI.AdvSearch
        Me.LblPreventivo = New Engine.UI.Label
        Me.AdvTipoOT = New Engine.UI.AdvSearch
        Me.LblTipoOT = New Engine.UI.Label
        Me.AdvActivo = New Engine.UI.AdvSearch
        Me.LblActivo = New Engine.UI.Label
        Me.ClbFechaRealizacion = New Engine.UI.CalendarBox
        Me.LblFechaRealizacion = New Engine.UI.Label
        Me.ClbFechaSolicitud = New Engine.UI.CalendarBox
        Me.LblFechaSolicitud = New Engine.UI.Label
        Me.AdvEstadoOT = New Engine.UI.AdvSearch
        Me.lbladvIDEstadoOT = New Engine.UI.Label
        Me.AdvOT = New Engine.UI.AdvSearch
        Me.LblOT = New Engine.UI.Label
        Me.LblFechaCierre = New Engine.UI.Label
        Me.ClbFechaCierre = New Engine.UI.CalendarBox
        Me.LblFechaCierreHasta = New Engine.UI.Label
        Me.ClbFechaCierreHasta = New Engine.UI.CalendarBox
        Me.AdvContador = New Engine.UI.AdvSearch
        Me.LblContador = New Engine.UI.Label
        Me.Frame1 = New Engine.UI.Frame
        Me.Frame2 = New Engine.UI.Frame
        Me.Frame3 = New Engine.UI.Frame
        Me.Frame4 = New Engine.UI.Frame
        Me.Frame5 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbIndiceOT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbImpresa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Frame5)
        Me.FilterPanel.Controls.Add(Me.Frame4)
        Me.FilterPanel.Controls.Add(Me.Frame3)
        Me.FilterPanel.Controls.Add(Me.Frame2)
        Me.FilterPanel.Controls.Add(Me.Frame1)
        Me.FilterPanel.Controls.Add(Me.LblContador)
        Me.FilterPanel.Controls.Add(Me.AdvContador)
        Me.FilterPanel.Controls.Add(Me.LblFechaCierre)
        Me.FilterPanel.Controls.Add(Me.ClbFechaCierre)
        Me.FilterPanel.Controls.Add(Me.LblFechaCierreHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaCierreHasta)
        Me.FilterPanel.Controls.Add(Me.LblRuta)
        Me.FilterPanel.Controls.Add(Me.AdvRuta)
        Me.FilterPanel.Controls.Add(Me.lbladvActivoComp)
        Me.FilterPanel.Controls.Add(Me.AdvActivoComp)
        Me.FilterPanel.Controls.Add(Me.LblFechaInicio)
        Me.FilterPanel.Controls.Add(Me.ClbFechaInicio)
        Me.FilterPanel.Controls.Add(Me.LblFechaInicioHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaInicioHasta)
        Me.FilterPanel.Controls.Add(Me.lbladvZona)
        Me.FilterPanel.Controls.Add(Me.AdvZona)
        Me.FilterPanel.Controls.Add(Me.lbladvClaseActivo)
        Me.FilterPanel.Controls.Add(Me.AdvClaseActivo)
        Me.FilterPanel.Controls.Add(Me.lbladvCentroCoste)
        Me.FilterPanel.Controls.Add(Me.AdvCentroCoste)
        Me.FilterPanel.Controls.Add(Me.LblIndiceOT)
        Me.FilterPanel.Controls.Add(Me.CmbIndiceOT)
        Me.FilterPanel.Controls.Add(Me.LblFechaRealizacionHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaRealizacionHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaSolicituHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaSolicitudHasta)
        Me.FilterPanel.Controls.Add(Me.LblPrioridad)
        Me.FilterPanel.Controls.Add(Me.AdvPrioridad)
        Me.FilterPanel.Controls.Add(Me.LblImpresa)
        Me.FilterPanel.Controls.Add(Me.CmbImpresa)
        Me.FilterPanel.Controls.Add(Me.LblPreventivo)
        Me.FilterPanel.Controls.Add(Me.AdvPreventivo)
        Me.FilterPanel.Controls.Add(Me.LblTipoOT)
        Me.FilterPanel.Controls.Add(Me.AdvTipoOT)
        Me.FilterPanel.Controls.Add(Me.LblActivo)
        Me.FilterPanel.Controls.Add(Me.AdvActivo)
        Me.FilterPanel.Controls.Add(Me.LblFechaRealizacion)
        Me.FilterPanel.Controls.Add(Me.ClbFechaRealizacion)
        Me.FilterPanel.Controls.Add(Me.LblFechaSolicitud)
        Me.FilterPanel.Controls.Add(Me.ClbFechaSolicitud)
        Me.FilterPanel.Controls.Add(Me.lbladvIDEstadoOT)
        Me.FilterPanel.Controls.Add(Me.AdvEstadoOT)
        Me.FilterPanel.Controls.Add(Me.LblOT)
        Me.FilterPanel.Controls.Add(Me.AdvOT)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 237)
        Me.FilterPanel.Size = New System.Drawing.Size(768, 192)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(768, 237)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "MntoOT"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDOT"
        Me.Grid.Size = New System.Drawing.Size(768, 237)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCTLCIOTImpresionAgrupada"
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
        Me.MainPanel.Size = New System.Drawing.Size(768, 429)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(768, 429)
        '
        'AdvRuta
        '
        Me.AdvRuta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvRuta.EntityName = "MntoOTRuta"
        Me.AdvRuta.Location = New System.Drawing.Point(656, 128)
        Me.AdvRuta.Name = "AdvRuta"
        Me.AdvRuta.SecondaryDataFields = "IDRutaOT"
        Me.AdvRuta.Size = New System.Drawing.Size(96, 23)
        Me.AdvRuta.TabIndex = 20
        '
        'LblRuta
        '
        Me.LblRuta.Location = New System.Drawing.Point(616, 128)
        Me.LblRuta.Name = "LblRuta"
        Me.LblRuta.Size = New System.Drawing.Size(33, 13)
        Me.LblRuta.TabIndex = 0
        Me.LblRuta.Text = "Ruta"
        Me.LblRuta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvActivoComp
        '
        Me.AdvActivoComp.DisabledBackColor = System.Drawing.Color.White
        Me.AdvActivoComp.EntityName = "Activo"
        Me.AdvActivoComp.Location = New System.Drawing.Point(288, 163)
        Me.AdvActivoComp.Name = "AdvActivoComp"
        Me.AdvActivoComp.SecondaryDataFields = "IDActivo"
        Me.AdvActivoComp.Size = New System.Drawing.Size(96, 23)
        Me.AdvActivoComp.TabIndex = 10
        '
        'lbladvActivoComp
        '
        Me.lbladvActivoComp.Location = New System.Drawing.Point(200, 163)
        Me.lbladvActivoComp.Name = "lbladvActivoComp"
        Me.lbladvActivoComp.Size = New System.Drawing.Size(84, 13)
        Me.lbladvActivoComp.TabIndex = 26
        Me.lbladvActivoComp.Text = "Activo Comp."
        Me.lbladvActivoComp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaInicio
        '
        Me.ClbFechaInicio.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaInicio.Location = New System.Drawing.Point(504, 64)
        Me.ClbFechaInicio.Name = "ClbFechaInicio"
        Me.ClbFechaInicio.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaInicio.TabIndex = 15
        '
        'LblFechaInicio
        '
        Me.LblFechaInicio.Location = New System.Drawing.Point(416, 64)
        Me.LblFechaInicio.Name = "LblFechaInicio"
        Me.LblFechaInicio.Size = New System.Drawing.Size(50, 13)
        Me.LblFechaInicio.TabIndex = 28
        Me.LblFechaInicio.Text = "F. Inicio"
        Me.LblFechaInicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaInicioHasta
        '
        Me.ClbFechaInicioHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaInicioHasta.Location = New System.Drawing.Point(656, 64)
        Me.ClbFechaInicioHasta.Name = "ClbFechaInicioHasta"
        Me.ClbFechaInicioHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaInicioHasta.TabIndex = 16
        '
        'LblFechaInicioHasta
        '
        Me.LblFechaInicioHasta.Location = New System.Drawing.Point(608, 64)
        Me.LblFechaInicioHasta.Name = "LblFechaInicioHasta"
        Me.LblFechaInicioHasta.Size = New System.Drawing.Size(48, 13)
        Me.LblFechaInicioHasta.TabIndex = 29
        Me.LblFechaInicioHasta.Text = "- Hasta"
        Me.LblFechaInicioHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'lbladvZona
        '
        Me.lbladvZona.Location = New System.Drawing.Point(200, 96)
        Me.lbladvZona.Name = "lbladvZona"
        Me.lbladvZona.Size = New System.Drawing.Size(36, 13)
        Me.lbladvZona.TabIndex = 30
        Me.lbladvZona.Text = "Zona"
        Me.lbladvZona.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'lbladvClaseActivo
        '
        Me.lbladvClaseActivo.Location = New System.Drawing.Point(200, 72)
        Me.lbladvClaseActivo.Name = "lbladvClaseActivo"
        Me.lbladvClaseActivo.Size = New System.Drawing.Size(78, 13)
        Me.lbladvClaseActivo.TabIndex = 32
        Me.lbladvClaseActivo.Text = "Clase Activo"
        Me.lbladvClaseActivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCentroCoste
        '
        Me.AdvCentroCoste.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentroCoste.EntityName = "MntoCentroCoste"
        Me.AdvCentroCoste.Location = New System.Drawing.Point(288, 40)
        Me.AdvCentroCoste.Name = "AdvCentroCoste"
        Me.AdvCentroCoste.SecondaryDataFields = "IDCentroCoste"
        Me.AdvCentroCoste.Size = New System.Drawing.Size(96, 23)
        Me.AdvCentroCoste.TabIndex = 7
        '
        'lbladvCentroCoste
        '
        Me.lbladvCentroCoste.Location = New System.Drawing.Point(200, 40)
        Me.lbladvCentroCoste.Name = "lbladvCentroCoste"
        Me.lbladvCentroCoste.Size = New System.Drawing.Size(83, 13)
        Me.lbladvCentroCoste.TabIndex = 34
        Me.lbladvCentroCoste.Text = "Centro Coste"
        Me.lbladvCentroCoste.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbIndiceOT
        '
        Me.CmbIndiceOT.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbIndiceOT_DesignTimeLayout.LayoutString = resources.GetString("CmbIndiceOT_DesignTimeLayout.LayoutString")
        Me.CmbIndiceOT.DesignTimeLayout = CmbIndiceOT_DesignTimeLayout
        Me.CmbIndiceOT.DisabledBackColor = System.Drawing.Color.White
        Me.CmbIndiceOT.DisplayMember = "Text"
        Me.CmbIndiceOT.Location = New System.Drawing.Point(72, 104)
        Me.CmbIndiceOT.Name = "CmbIndiceOT"
        Me.CmbIndiceOT.SelectedIndex = -1
        Me.CmbIndiceOT.SelectedItem = Nothing
        Me.CmbIndiceOT.Size = New System.Drawing.Size(104, 21)
        Me.CmbIndiceOT.TabIndex = 3
        Me.CmbIndiceOT.ValueMember = "Value"
        '
        'LblIndiceOT
        '
        Me.LblIndiceOT.Location = New System.Drawing.Point(8, 104)
        Me.LblIndiceOT.Name = "LblIndiceOT"
        Me.LblIndiceOT.Size = New System.Drawing.Size(42, 13)
        Me.LblIndiceOT.TabIndex = 36
        Me.LblIndiceOT.Text = "Indice"
        Me.LblIndiceOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaRealizacionHasta
        '
        Me.ClbFechaRealizacionHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaRealizacionHasta.Location = New System.Drawing.Point(656, 16)
        Me.ClbFechaRealizacionHasta.Name = "ClbFechaRealizacionHasta"
        Me.ClbFechaRealizacionHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaRealizacionHasta.TabIndex = 12
        '
        'LblFechaRealizacionHasta
        '
        Me.LblFechaRealizacionHasta.Location = New System.Drawing.Point(608, 16)
        Me.LblFechaRealizacionHasta.Name = "LblFechaRealizacionHasta"
        Me.LblFechaRealizacionHasta.Size = New System.Drawing.Size(48, 13)
        Me.LblFechaRealizacionHasta.TabIndex = 37
        Me.LblFechaRealizacionHasta.Text = "- Hasta"
        Me.LblFechaRealizacionHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaSolicitudHasta
        '
        Me.ClbFechaSolicitudHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaSolicitudHasta.Location = New System.Drawing.Point(656, 40)
        Me.ClbFechaSolicitudHasta.Name = "ClbFechaSolicitudHasta"
        Me.ClbFechaSolicitudHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaSolicitudHasta.TabIndex = 14
        '
        'LblFechaSolicituHasta
        '
        Me.LblFechaSolicituHasta.Location = New System.Drawing.Point(608, 40)
        Me.LblFechaSolicituHasta.Name = "LblFechaSolicituHasta"
        Me.LblFechaSolicituHasta.Size = New System.Drawing.Size(48, 13)
        Me.LblFechaSolicituHasta.TabIndex = 38
        Me.LblFechaSolicituHasta.Text = "- Hasta"
        Me.LblFechaSolicituHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvPrioridad
        '
        Me.AdvPrioridad.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPrioridad.EntityName = "MntoOTPrioridad"
        Me.AdvPrioridad.Location = New System.Drawing.Point(72, 128)
        Me.AdvPrioridad.Name = "AdvPrioridad"
        Me.AdvPrioridad.SecondaryDataFields = "IDPrioridad"
        Me.AdvPrioridad.Size = New System.Drawing.Size(104, 23)
        Me.AdvPrioridad.TabIndex = 4
        '
        'LblPrioridad
        '
        Me.LblPrioridad.Location = New System.Drawing.Point(8, 128)
        Me.LblPrioridad.Name = "LblPrioridad"
        Me.LblPrioridad.Size = New System.Drawing.Size(58, 13)
        Me.LblPrioridad.TabIndex = 39
        Me.LblPrioridad.Text = "Prioridad"
        Me.LblPrioridad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbImpresa
        '
        Me.CmbImpresa.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbImpresa_DesignTimeLayout.LayoutString = resources.GetString("CmbImpresa_DesignTimeLayout.LayoutString")
        Me.CmbImpresa.DesignTimeLayout = CmbImpresa_DesignTimeLayout
        Me.CmbImpresa.DisabledBackColor = System.Drawing.Color.White
        Me.CmbImpresa.DisplayMember = "Text"
        Me.CmbImpresa.Location = New System.Drawing.Point(504, 163)
        Me.CmbImpresa.Name = "CmbImpresa"
        Me.CmbImpresa.SelectedIndex = -1
        Me.CmbImpresa.SelectedItem = Nothing
        Me.CmbImpresa.Size = New System.Drawing.Size(96, 21)
        Me.CmbImpresa.TabIndex = 21
        Me.CmbImpresa.ValueMember = "Value"
        '
        'LblImpresa
        '
        Me.LblImpresa.Location = New System.Drawing.Point(416, 163)
        Me.LblImpresa.Name = "LblImpresa"
        Me.LblImpresa.Size = New System.Drawing.Size(55, 13)
        Me.LblImpresa.TabIndex = 41
        Me.LblImpresa.Text = "Impresa"
        Me.LblImpresa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvPreventivo
        '
        Me.AdvPreventivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPreventivo.EntityName = "PreventivoCabecera"
        Me.AdvPreventivo.Location = New System.Drawing.Point(504, 128)
        Me.AdvPreventivo.Name = "AdvPreventivo"
        Me.AdvPreventivo.SecondaryDataFields = "IDPreventivo"
        Me.AdvPreventivo.Size = New System.Drawing.Size(96, 23)
        Me.AdvPreventivo.TabIndex = 19
        '
        'LblPreventivo
        '
        Me.LblPreventivo.Location = New System.Drawing.Point(416, 128)
        Me.LblPreventivo.Name = "LblPreventivo"
        Me.LblPreventivo.Size = New System.Drawing.Size(68, 13)
        Me.LblPreventivo.TabIndex = 42
        Me.LblPreventivo.Text = "Preventivo"
        Me.LblPreventivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvTipoOT
        '
        Me.AdvTipoOT.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoOT.EntityName = "MntoOTTipo"
        Me.AdvTipoOT.Location = New System.Drawing.Point(72, 80)
        Me.AdvTipoOT.Name = "AdvTipoOT"
        Me.AdvTipoOT.SecondaryDataFields = "IDTipoOT"
        Me.AdvTipoOT.Size = New System.Drawing.Size(104, 23)
        Me.AdvTipoOT.TabIndex = 2
        '
        'LblTipoOT
        '
        Me.LblTipoOT.Location = New System.Drawing.Point(8, 80)
        Me.LblTipoOT.Name = "LblTipoOT"
        Me.LblTipoOT.Size = New System.Drawing.Size(51, 13)
        Me.LblTipoOT.TabIndex = 44
        Me.LblTipoOT.Text = "Tipo OT"
        Me.LblTipoOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvActivo
        '
        Me.AdvActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvActivo.EntityName = "Activo"
        Me.AdvActivo.Location = New System.Drawing.Point(288, 16)
        Me.AdvActivo.Name = "AdvActivo"
        Me.AdvActivo.SecondaryDataFields = "IDActivo"
        Me.AdvActivo.Size = New System.Drawing.Size(96, 23)
        Me.AdvActivo.TabIndex = 6
        '
        'LblActivo
        '
        Me.LblActivo.Location = New System.Drawing.Point(200, 16)
        Me.LblActivo.Name = "LblActivo"
        Me.LblActivo.Size = New System.Drawing.Size(42, 13)
        Me.LblActivo.TabIndex = 6
        Me.LblActivo.Text = "Activo"
        Me.LblActivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaRealizacion
        '
        Me.ClbFechaRealizacion.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaRealizacion.Location = New System.Drawing.Point(504, 16)
        Me.ClbFechaRealizacion.Name = "ClbFechaRealizacion"
        Me.ClbFechaRealizacion.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaRealizacion.TabIndex = 11
        '
        'LblFechaRealizacion
        '
        Me.LblFechaRealizacion.Location = New System.Drawing.Point(416, 16)
        Me.LblFechaRealizacion.Name = "LblFechaRealizacion"
        Me.LblFechaRealizacion.Size = New System.Drawing.Size(84, 13)
        Me.LblFechaRealizacion.TabIndex = 48
        Me.LblFechaRealizacion.Text = "F. Planificada "
        Me.LblFechaRealizacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaSolicitud
        '
        Me.ClbFechaSolicitud.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaSolicitud.Location = New System.Drawing.Point(504, 40)
        Me.ClbFechaSolicitud.Name = "ClbFechaSolicitud"
        Me.ClbFechaSolicitud.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaSolicitud.TabIndex = 13
        '
        'LblFechaSolicitud
        '
        Me.LblFechaSolicitud.Location = New System.Drawing.Point(416, 40)
        Me.LblFechaSolicitud.Name = "LblFechaSolicitud"
        Me.LblFechaSolicitud.Size = New System.Drawing.Size(67, 13)
        Me.LblFechaSolicitud.TabIndex = 49
        Me.LblFechaSolicitud.Text = "F. Solicitud"
        Me.LblFechaSolicitud.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvEstadoOT
        '
        Me.AdvEstadoOT.DisabledBackColor = System.Drawing.Color.White
        Me.AdvEstadoOT.EntityName = "MntoOTEstado"
        Me.AdvEstadoOT.Location = New System.Drawing.Point(72, 56)
        Me.AdvEstadoOT.Name = "AdvEstadoOT"
        Me.AdvEstadoOT.SecondaryDataFields = "IDEstadoOT"
        Me.AdvEstadoOT.Size = New System.Drawing.Size(104, 23)
        Me.AdvEstadoOT.TabIndex = 1
        '
        'lbladvIDEstadoOT
        '
        Me.lbladvIDEstadoOT.Location = New System.Drawing.Point(8, 56)
        Me.lbladvIDEstadoOT.Name = "lbladvIDEstadoOT"
        Me.lbladvIDEstadoOT.Size = New System.Drawing.Size(45, 13)
        Me.lbladvIDEstadoOT.TabIndex = 50
        Me.lbladvIDEstadoOT.Text = "Estado"
        Me.lbladvIDEstadoOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvOT
        '
        Me.AdvOT.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOT.DisplayField = "NROT"
        Me.AdvOT.EntityName = "MntoOT"
        Me.AdvOT.Location = New System.Drawing.Point(72, 32)
        Me.AdvOT.Name = "AdvOT"
        Me.AdvOT.SecondaryDataFields = "IDOT"
        Me.AdvOT.Size = New System.Drawing.Size(104, 23)
        Me.AdvOT.TabIndex = 0
        '
        'LblOT
        '
        Me.LblOT.Location = New System.Drawing.Point(8, 32)
        Me.LblOT.Name = "LblOT"
        Me.LblOT.Size = New System.Drawing.Size(23, 13)
        Me.LblOT.TabIndex = 52
        Me.LblOT.Text = "OT"
        Me.LblOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaCierre
        '
        Me.LblFechaCierre.Location = New System.Drawing.Point(416, 88)
        Me.LblFechaCierre.Name = "LblFechaCierre"
        Me.LblFechaCierre.Size = New System.Drawing.Size(55, 13)
        Me.LblFechaCierre.TabIndex = 55
        Me.LblFechaCierre.Text = "F. Cierre"
        Me.LblFechaCierre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaCierre
        '
        Me.ClbFechaCierre.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCierre.Location = New System.Drawing.Point(504, 88)
        Me.ClbFechaCierre.Name = "ClbFechaCierre"
        Me.ClbFechaCierre.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaCierre.TabIndex = 17
        '
        'LblFechaCierreHasta
        '
        Me.LblFechaCierreHasta.Location = New System.Drawing.Point(608, 88)
        Me.LblFechaCierreHasta.Name = "LblFechaCierreHasta"
        Me.LblFechaCierreHasta.Size = New System.Drawing.Size(48, 13)
        Me.LblFechaCierreHasta.TabIndex = 56
        Me.LblFechaCierreHasta.Text = "- Hasta"
        Me.LblFechaCierreHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaCierreHasta
        '
        Me.ClbFechaCierreHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCierreHasta.Location = New System.Drawing.Point(656, 88)
        Me.ClbFechaCierreHasta.Name = "ClbFechaCierreHasta"
        Me.ClbFechaCierreHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaCierreHasta.TabIndex = 18
        '
        'AdvContador
        '
        Me.AdvContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContador.EntityName = "EntidadContador"
        Me.AdvContador.Location = New System.Drawing.Point(72, 152)
        Me.AdvContador.Name = "AdvContador"
        Me.AdvContador.SecondaryDataFields = "IDContador"
        Me.AdvContador.Size = New System.Drawing.Size(104, 23)
        Me.AdvContador.TabIndex = 5
        '
        'LblContador
        '
        Me.LblContador.Location = New System.Drawing.Point(8, 152)
        Me.LblContador.Name = "LblContador"
        Me.LblContador.Size = New System.Drawing.Size(60, 13)
        Me.LblContador.TabIndex = 59
        Me.LblContador.Text = "Contador"
        Me.LblContador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frame1
        '
        Me.Frame1.Location = New System.Drawing.Point(184, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(3, 192)
        Me.Frame1.TabIndex = 60
        Me.Frame1.TabStop = False
        '
        'Frame2
        '
        Me.Frame2.Location = New System.Drawing.Point(399, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(3, 192)
        Me.Frame2.TabIndex = 61
        Me.Frame2.TabStop = False
        '
        'Frame3
        '
        Me.Frame3.Location = New System.Drawing.Point(184, 152)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(248, 3)
        Me.Frame3.TabIndex = 62
        Me.Frame3.TabStop = False
        '
        'Frame4
        '
        Me.Frame4.Location = New System.Drawing.Point(399, 120)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(368, 3)
        Me.Frame4.TabIndex = 63
        Me.Frame4.TabStop = False
        '
        'Frame5
        '
        Me.Frame5.Location = New System.Drawing.Point(399, 152)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(368, 3)
        Me.Frame5.TabIndex = 64
        Me.Frame5.TabStop = False
        '
        'CIOTImpresion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(776, 517)
        Me.EntityName = "MntoOT"
        Me.KeyField = "IDOT"
        Me.Name = "CIOTImpresion"
        Me.UseCheck = True
        Me.ViewName = "vCTLCIOTImpresionAgrupada"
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
        Me.ResumeLayout(False)

    End Sub
End Class
