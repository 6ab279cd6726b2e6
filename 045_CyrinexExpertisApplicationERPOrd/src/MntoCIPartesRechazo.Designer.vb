Partial Class MntoCIPartesRechazo

#Region " Windows Form Designer generated code "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents AdvIDSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblIDSeccion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ULblIDSeccion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvOrdenHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblOrdenHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvOrdenDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblOrdenDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ULblIDArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvIDIncidencia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblIDIncidencia As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents CmbEstadoDif1 As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents LblEstadoDif1 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents CmbEstadoDif2 As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents LblEstadoDif2 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents CmbEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents LblEstado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDCentro As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblIDCentro As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblIDCausaRechazo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ULblIDCausaRechazo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvIDCausaRechazo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ULblIDCentro As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    <DebuggerStepThrough()> Protected Overridable Sub InitializeComponent()
        Dim GridEX1 As New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbEstadoDif1_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoCIPartesRechazo))
        Dim CmbEstadoDif2_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbEstado_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout()
        Me.ULblIDSeccion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ULblIDArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ULblIDCentro = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvIDSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblIDSeccion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvOrdenHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblOrdenHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvOrdenDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblOrdenDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDIncidencia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblIDIncidencia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbEstadoDif1 = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblEstadoDif1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbEstadoDif2 = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblEstadoDif2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbEstado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblEstado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDCentro = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblIDCentro = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIDCausaRechazo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ULblIDCausaRechazo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvIDCausaRechazo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbEstadoDif1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEstadoDif2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblIDCausaRechazo)
        Me.FilterPanel.Controls.Add(Me.ULblIDCausaRechazo)
        Me.FilterPanel.Controls.Add(Me.AdvIDCausaRechazo)
        Me.FilterPanel.Controls.Add(Me.LblIDSeccion)
        Me.FilterPanel.Controls.Add(Me.ULblIDSeccion)
        Me.FilterPanel.Controls.Add(Me.AdvIDSeccion)
        Me.FilterPanel.Controls.Add(Me.LblOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.AdvOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.LblOrdenDesde)
        Me.FilterPanel.Controls.Add(Me.AdvOrdenDesde)
        Me.FilterPanel.Controls.Add(Me.LblIDArticulo)
        Me.FilterPanel.Controls.Add(Me.ULblIDArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvIDArticulo)
        Me.FilterPanel.Controls.Add(Me.LblIDIncidencia)
        Me.FilterPanel.Controls.Add(Me.AdvIDIncidencia)
        Me.FilterPanel.Controls.Add(Me.LblEstadoDif1)
        Me.FilterPanel.Controls.Add(Me.CmbEstadoDif1)
        Me.FilterPanel.Controls.Add(Me.LblEstadoDif2)
        Me.FilterPanel.Controls.Add(Me.CmbEstadoDif2)
        Me.FilterPanel.Controls.Add(Me.LblEstado)
        Me.FilterPanel.Controls.Add(Me.CmbEstado)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblIDCentro)
        Me.FilterPanel.Controls.Add(Me.ULblIDCentro)
        Me.FilterPanel.Controls.Add(Me.AdvIDCentro)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 244)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 177)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 244)
        '
        'Grid
        '
        GridEX1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX1
        Me.Grid.EntityName = "OFControl"
        Me.Grid.KeyField = "IDOFControl"
        Me.Grid.Size = New System.Drawing.Size(688, 244)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCtlCIPartesRechazo"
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
        'ULblIDSeccion
        '
        Me.ULblIDSeccion.Location = New System.Drawing.Point(192, 120)
        Me.ULblIDSeccion.Name = "ULblIDSeccion"
        Me.ULblIDSeccion.Size = New System.Drawing.Size(280, 21)
        Me.ULblIDSeccion.TabIndex = 1
        '
        'ULblIDArticulo
        '
        Me.ULblIDArticulo.Location = New System.Drawing.Point(192, 72)
        Me.ULblIDArticulo.Name = "ULblIDArticulo"
        Me.ULblIDArticulo.Size = New System.Drawing.Size(280, 21)
        Me.ULblIDArticulo.TabIndex = 18
        '
        'ULblIDCentro
        '
        Me.ULblIDCentro.Location = New System.Drawing.Point(192, 96)
        Me.ULblIDCentro.Name = "ULblIDCentro"
        Me.ULblIDCentro.Size = New System.Drawing.Size(280, 21)
        Me.ULblIDCentro.TabIndex = 27
        '
        'AdvIDSeccion
        '
        Me.AdvIDSeccion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescSeccion", Me.ULblIDSeccion)})
        Me.AdvIDSeccion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDSeccion.EntityName = "Seccion"
        Me.AdvIDSeccion.Location = New System.Drawing.Point(104, 120)
        Me.AdvIDSeccion.Name = "AdvIDSeccion"
        Me.AdvIDSeccion.PrimaryDataFields = "IDSeccion"
        Me.AdvIDSeccion.SecondaryDataFields = "IDSeccion"
        Me.AdvIDSeccion.Size = New System.Drawing.Size(80, 23)
        Me.AdvIDSeccion.TabIndex = 6
        Me.AdvIDSeccion.ViewName = "tbMaestroSeccion"
        '
        'LblIDSeccion
        '
        Me.LblIDSeccion.Location = New System.Drawing.Point(8, 120)
        Me.LblIDSeccion.Name = "LblIDSeccion"
        Me.LblIDSeccion.Size = New System.Drawing.Size(51, 13)
        Me.LblIDSeccion.TabIndex = 0
        Me.LblIDSeccion.Text = "Sección"
        Me.LblIDSeccion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvOrdenHasta
        '
        Me.AdvOrdenHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrdenHasta.DisplayField = "NOrden"
        Me.AdvOrdenHasta.EntityName = "OrdenFabricacion"
        Me.AdvOrdenHasta.Location = New System.Drawing.Point(296, 24)
        Me.AdvOrdenHasta.Name = "AdvOrdenHasta"
        Me.AdvOrdenHasta.SecondaryDataFields = "IDOrden"
        Me.AdvOrdenHasta.Size = New System.Drawing.Size(80, 23)
        Me.AdvOrdenHasta.TabIndex = 1
        '
        'LblOrdenHasta
        '
        Me.LblOrdenHasta.Location = New System.Drawing.Point(200, 24)
        Me.LblOrdenHasta.Name = "LblOrdenHasta"
        Me.LblOrdenHasta.Size = New System.Drawing.Size(78, 13)
        Me.LblOrdenHasta.TabIndex = 13
        Me.LblOrdenHasta.Text = "Orden Hasta"
        Me.LblOrdenHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvOrdenDesde
        '
        Me.AdvOrdenDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrdenDesde.DisplayField = "NOrden"
        Me.AdvOrdenDesde.EntityName = "OrdenFabricacion"
        Me.AdvOrdenDesde.Location = New System.Drawing.Point(104, 24)
        Me.AdvOrdenDesde.Name = "AdvOrdenDesde"
        Me.AdvOrdenDesde.SecondaryDataFields = "IDOrden"
        Me.AdvOrdenDesde.Size = New System.Drawing.Size(80, 23)
        Me.AdvOrdenDesde.TabIndex = 0
        '
        'LblOrdenDesde
        '
        Me.LblOrdenDesde.Location = New System.Drawing.Point(8, 24)
        Me.LblOrdenDesde.Name = "LblOrdenDesde"
        Me.LblOrdenDesde.Size = New System.Drawing.Size(82, 13)
        Me.LblOrdenDesde.TabIndex = 15
        Me.LblOrdenDesde.Text = "Orden Desde"
        Me.LblOrdenDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvIDArticulo
        '
        Me.AdvIDArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.ULblIDArticulo)})
        Me.AdvIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.Location = New System.Drawing.Point(104, 72)
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(80, 23)
        Me.AdvIDArticulo.TabIndex = 4
        Me.AdvIDArticulo.ViewName = "tbMaestroArticulo"
        '
        'LblIDArticulo
        '
        Me.LblIDArticulo.Location = New System.Drawing.Point(8, 72)
        Me.LblIDArticulo.Name = "LblIDArticulo"
        Me.LblIDArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblIDArticulo.TabIndex = 17
        Me.LblIDArticulo.Text = "Artículo"
        Me.LblIDArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvIDIncidencia
        '
        Me.AdvIDIncidencia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDIncidencia.EntityName = "Incidencia"
        Me.AdvIDIncidencia.Location = New System.Drawing.Point(592, 24)
        Me.AdvIDIncidencia.Name = "AdvIDIncidencia"
        Me.AdvIDIncidencia.PrimaryDataFields = "IDIncidencia"
        Me.AdvIDIncidencia.SecondaryDataFields = "IDIncidencia"
        Me.AdvIDIncidencia.Size = New System.Drawing.Size(85, 23)
        Me.AdvIDIncidencia.TabIndex = 7
        Me.AdvIDIncidencia.ViewName = "tbMaestroIncidencia"
        '
        'LblIDIncidencia
        '
        Me.LblIDIncidencia.Location = New System.Drawing.Point(520, 24)
        Me.LblIDIncidencia.Name = "LblIDIncidencia"
        Me.LblIDIncidencia.Size = New System.Drawing.Size(65, 13)
        Me.LblIDIncidencia.TabIndex = 19
        Me.LblIDIncidencia.Text = "Incidencia"
        Me.LblIDIncidencia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbEstadoDif1
        '
        CmbEstadoDif1_DesignTimeLayout.LayoutString = resources.GetString("CmbEstadoDif1_DesignTimeLayout.LayoutString")
        Me.CmbEstadoDif1.DesignTimeLayout = CmbEstadoDif1_DesignTimeLayout
        Me.CmbEstadoDif1.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstadoDif1.Location = New System.Drawing.Point(592, 48)
        Me.CmbEstadoDif1.Name = "CmbEstadoDif1"
        Me.CmbEstadoDif1.SelectedIndex = -1
        Me.CmbEstadoDif1.SelectedItem = Nothing
        Me.CmbEstadoDif1.Size = New System.Drawing.Size(85, 21)
        Me.CmbEstadoDif1.TabIndex = 8
        '
        'LblEstadoDif1
        '
        Me.LblEstadoDif1.Location = New System.Drawing.Point(520, 48)
        Me.LblEstadoDif1.Name = "LblEstadoDif1"
        Me.LblEstadoDif1.Size = New System.Drawing.Size(67, 13)
        Me.LblEstadoDif1.TabIndex = 21
        Me.LblEstadoDif1.Text = "Estado <>"
        Me.LblEstadoDif1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbEstadoDif2
        '
        CmbEstadoDif2_DesignTimeLayout.LayoutString = resources.GetString("CmbEstadoDif2_DesignTimeLayout.LayoutString")
        Me.CmbEstadoDif2.DesignTimeLayout = CmbEstadoDif2_DesignTimeLayout
        Me.CmbEstadoDif2.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstadoDif2.Location = New System.Drawing.Point(592, 72)
        Me.CmbEstadoDif2.Name = "CmbEstadoDif2"
        Me.CmbEstadoDif2.SelectedIndex = -1
        Me.CmbEstadoDif2.SelectedItem = Nothing
        Me.CmbEstadoDif2.Size = New System.Drawing.Size(85, 21)
        Me.CmbEstadoDif2.TabIndex = 9
        '
        'LblEstadoDif2
        '
        Me.LblEstadoDif2.Location = New System.Drawing.Point(520, 72)
        Me.LblEstadoDif2.Name = "LblEstadoDif2"
        Me.LblEstadoDif2.Size = New System.Drawing.Size(67, 13)
        Me.LblEstadoDif2.TabIndex = 22
        Me.LblEstadoDif2.Text = "Estado <>"
        Me.LblEstadoDif2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbEstado
        '
        CmbEstado_DesignTimeLayout.LayoutString = resources.GetString("CmbEstado_DesignTimeLayout.LayoutString")
        Me.CmbEstado.DesignTimeLayout = CmbEstado_DesignTimeLayout
        Me.CmbEstado.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstado.Location = New System.Drawing.Point(592, 96)
        Me.CmbEstado.Name = "CmbEstado"
        Me.CmbEstado.SelectedIndex = -1
        Me.CmbEstado.SelectedItem = Nothing
        Me.CmbEstado.Size = New System.Drawing.Size(85, 21)
        Me.CmbEstado.TabIndex = 10
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(520, 96)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(58, 13)
        Me.LblEstado.TabIndex = 23
        Me.LblEstado.Text = "Estado ="
        Me.LblEstado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(104, 48)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(80, 21)
        Me.ClbFechaDesde.TabIndex = 2
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(8, 48)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaDesde.TabIndex = 24
        Me.LblFechaDesde.Text = "Fecha Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(296, 48)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(80, 21)
        Me.ClbFechaHasta.TabIndex = 3
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(200, 48)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.LblFechaHasta.TabIndex = 25
        Me.LblFechaHasta.Text = "Fecha Hasta"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvIDCentro
        '
        Me.AdvIDCentro.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCentro", Me.ULblIDCentro)})
        Me.AdvIDCentro.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCentro.EntityName = "Centro"
        Me.AdvIDCentro.Location = New System.Drawing.Point(104, 96)
        Me.AdvIDCentro.Name = "AdvIDCentro"
        Me.AdvIDCentro.PrimaryDataFields = "IDCentro"
        Me.AdvIDCentro.SecondaryDataFields = "IDCentro"
        Me.AdvIDCentro.Size = New System.Drawing.Size(80, 23)
        Me.AdvIDCentro.TabIndex = 5
        Me.AdvIDCentro.ViewName = "tbMaestroCentro"
        '
        'LblIDCentro
        '
        Me.LblIDCentro.Location = New System.Drawing.Point(8, 96)
        Me.LblIDCentro.Name = "LblIDCentro"
        Me.LblIDCentro.Size = New System.Drawing.Size(46, 13)
        Me.LblIDCentro.TabIndex = 26
        Me.LblIDCentro.Text = "Centro"
        Me.LblIDCentro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIDCausaRechazo
        '
        Me.lblIDCausaRechazo.Location = New System.Drawing.Point(8, 144)
        Me.lblIDCausaRechazo.Name = "lblIDCausaRechazo"
        Me.lblIDCausaRechazo.Size = New System.Drawing.Size(43, 13)
        Me.lblIDCausaRechazo.TabIndex = 28
        Me.lblIDCausaRechazo.Text = "Causa"
        Me.lblIDCausaRechazo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblIDCausaRechazo
        '
        Me.ULblIDCausaRechazo.Location = New System.Drawing.Point(192, 144)
        Me.ULblIDCausaRechazo.Name = "ULblIDCausaRechazo"
        Me.ULblIDCausaRechazo.Size = New System.Drawing.Size(280, 21)
        Me.ULblIDCausaRechazo.TabIndex = 29
        '
        'AdvIDCausaRechazo
        '
        Me.AdvIDCausaRechazo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCausaRechazo", Me.ULblIDCausaRechazo)})
        Me.AdvIDCausaRechazo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCausaRechazo.EntityName = "CausaRechazo"
        Me.AdvIDCausaRechazo.Location = New System.Drawing.Point(104, 144)
        Me.AdvIDCausaRechazo.Name = "AdvIDCausaRechazo"
        Me.AdvIDCausaRechazo.PrimaryDataFields = "IDCausaRechazo"
        Me.AdvIDCausaRechazo.SecondaryDataFields = "IDCausaRechazo"
        Me.AdvIDCausaRechazo.Size = New System.Drawing.Size(80, 23)
        Me.AdvIDCausaRechazo.TabIndex = 30
        Me.AdvIDCausaRechazo.ViewName = "tbMaestroCausaRechazo"
        '
        'MntoCIPartesRechazo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "OFControl"
        Me.KeyField = "IDOFControl"
        Me.Name = "MntoCIPartesRechazo"
        Me.ViewName = "vCtlCIPartesRechazo"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbEstadoDif1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEstadoDif2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
