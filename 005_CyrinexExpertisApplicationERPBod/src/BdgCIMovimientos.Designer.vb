Partial Class BdgCIMovimientos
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblFwiMovimientoD As Engine.UI.Label
    Friend WithEvents lblFwiMovimientoH As Engine.UI.Label
    Friend WithEvents FwiFechaD As Engine.UI.CalendarBox
    Friend WithEvents lblFwiFechaD As Engine.UI.Label
    Friend WithEvents FwiFechaH As Engine.UI.CalendarBox
    Friend WithEvents lblFwiFechaH As Engine.UI.Label
    Friend WithEvents FwiTipoDestino As Engine.UI.ComboBox
    Friend WithEvents lblFwiTipoDestino As Engine.UI.Label
    Friend WithEvents FwiTipoOrigen As Engine.UI.ComboBox
    Friend WithEvents lblFwiTipoOrigen As Engine.UI.Label
    Friend WithEvents FwiNOperacionD As Engine.UI.TextBox
    Friend WithEvents FwiNOperacionH As Engine.UI.TextBox
    Friend WithEvents lblfwiDeposito As Engine.UI.Label
    Friend WithEvents fwiIDDeposito As Engine.UI.AdvSearch
    Friend WithEvents lblFwiDestino As Engine.UI.Label
    Friend WithEvents fwiDestino As Engine.UI.ComboBox
    Friend WithEvents lblIDTipoOperacion As Engine.UI.Label
    Friend WithEvents advIDTipoOperacion As Engine.UI.AdvSearch
    Friend WithEvents lblIDArticulo As Engine.UI.Label
    Friend WithEvents advIDArticulo As Engine.UI.AdvSearch
    Friend WithEvents LblIDEstadoVino As Engine.UI.Label
    Friend WithEvents advIDEstadoVino As Engine.UI.AdvSearch
    Friend WithEvents lblLote As Engine.UI.Label
    Friend WithEvents fwiMerma As Engine.UI.ComboBox
    Friend WithEvents lblMerma As Engine.UI.Label
    Friend WithEvents AdvTipoMerma As Engine.UI.AdvSearch
    Friend WithEvents LblTipoMerma As Engine.UI.Label
    Friend WithEvents fwiAcumulaCoste As Engine.UI.ComboBox
    Friend WithEvents lblAcumulaCoste As Engine.UI.Label
    Friend WithEvents advEmpresa As Engine.UI.AdvSearch
    Friend WithEvents lblEmpresa As Engine.UI.Label
    Friend WithEvents advFormato As Engine.UI.AdvSearch
    Friend WithEvents lblFormato As Engine.UI.Label
    Friend WithEvents advCategoria As Engine.UI.AdvSearch
    Friend WithEvents lblCategoria As Engine.UI.Label
    Friend WithEvents advMarca As Engine.UI.AdvSearch
    Friend WithEvents lblMarca As Engine.UI.Label
    Friend WithEvents advColor As Engine.UI.AdvSearch
    Friend WithEvents lblColor As Engine.UI.Label
    Friend WithEvents advAnada As Engine.UI.AdvSearch
    Friend WithEvents lblAnada As Engine.UI.Label
    Public WithEvents cbxActivo As Engine.UI.ComboBox
    Public WithEvents cbxEstado As Engine.UI.ComboBox
    Public WithEvents lblActivo As Engine.UI.Label
    Public WithEvents lblEstado As Engine.UI.Label
    Friend WithEvents lblSubFamilia As Engine.UI.Label
    Friend WithEvents lblFamilia As Engine.UI.Label
    Friend WithEvents lblTipo As Engine.UI.Label
    Friend WithEvents advSubFamilia As Engine.UI.AdvSearch
    Friend WithEvents AdvFamilia As Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Engine.UI.AdvSearch
    Friend WithEvents lblNave As Engine.UI.Label
    Friend WithEvents cbxIDNave As Engine.UI.ComboBox
    Friend WithEvents txtJaulon As Engine.UI.TextBox
    Friend WithEvents lblJaulon As Engine.UI.Label
    Friend WithEvents txtLote As Engine.UI.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim FwiTipoDestino_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim FwiTipoOrigen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiDestino_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiMerma_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiAcumulaCoste_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxActivo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxIDNave_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIMovimientos))
        Me.FwiNOperacionD = New Engine.UI.TextBox
        Me.lblFwiMovimientoD = New Engine.UI.Label
        Me.FwiNOperacionH = New Engine.UI.TextBox
        Me.lblFwiMovimientoH = New Engine.UI.Label
        Me.FwiFechaD = New Engine.UI.CalendarBox
        Me.lblFwiFechaD = New Engine.UI.Label
        Me.FwiFechaH = New Engine.UI.CalendarBox
        Me.lblFwiFechaH = New Engine.UI.Label
        Me.FwiTipoDestino = New Engine.UI.ComboBox
        Me.lblFwiTipoDestino = New Engine.UI.Label
        Me.FwiTipoOrigen = New Engine.UI.ComboBox
        Me.lblFwiTipoOrigen = New Engine.UI.Label
        Me.lblfwiDeposito = New Engine.UI.Label
        Me.fwiIDDeposito = New Engine.UI.AdvSearch
        Me.lblFwiDestino = New Engine.UI.Label
        Me.fwiDestino = New Engine.UI.ComboBox
        Me.lblIDTipoOperacion = New Engine.UI.Label
        Me.advIDTipoOperacion = New Engine.UI.AdvSearch
        Me.lblIDArticulo = New Engine.UI.Label
        Me.advIDArticulo = New Engine.UI.AdvSearch
        Me.LblIDEstadoVino = New Engine.UI.Label
        Me.advIDEstadoVino = New Engine.UI.AdvSearch
        Me.lblLote = New Engine.UI.Label
        Me.txtLote = New Engine.UI.TextBox
        Me.lblMerma = New Engine.UI.Label
        Me.fwiMerma = New Engine.UI.ComboBox
        Me.LblTipoMerma = New Engine.UI.Label
        Me.AdvTipoMerma = New Engine.UI.AdvSearch
        Me.fwiAcumulaCoste = New Engine.UI.ComboBox
        Me.lblAcumulaCoste = New Engine.UI.Label
        Me.advEmpresa = New Engine.UI.AdvSearch
        Me.lblEmpresa = New Engine.UI.Label
        Me.advFormato = New Engine.UI.AdvSearch
        Me.lblFormato = New Engine.UI.Label
        Me.advCategoria = New Engine.UI.AdvSearch
        Me.lblCategoria = New Engine.UI.Label
        Me.advMarca = New Engine.UI.AdvSearch
        Me.lblMarca = New Engine.UI.Label
        Me.advColor = New Engine.UI.AdvSearch
        Me.lblColor = New Engine.UI.Label
        Me.advAnada = New Engine.UI.AdvSearch
        Me.lblAnada = New Engine.UI.Label
        Me.cbxActivo = New Engine.UI.ComboBox
        Me.cbxEstado = New Engine.UI.ComboBox
        Me.lblActivo = New Engine.UI.Label
        Me.lblEstado = New Engine.UI.Label
        Me.lblSubFamilia = New Engine.UI.Label
        Me.lblFamilia = New Engine.UI.Label
        Me.lblTipo = New Engine.UI.Label
        Me.advSubFamilia = New Engine.UI.AdvSearch
        Me.AdvFamilia = New Engine.UI.AdvSearch
        Me.AdvTipo = New Engine.UI.AdvSearch
        Me.lblNave = New Engine.UI.Label
        Me.cbxIDNave = New Engine.UI.ComboBox
        Me.txtJaulon = New Engine.UI.TextBox
        Me.lblJaulon = New Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.FwiTipoDestino, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FwiTipoOrigen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiDestino, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiMerma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiAcumulaCoste, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDNave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.txtJaulon)
        Me.FilterPanel.Controls.Add(Me.lblJaulon)
        Me.FilterPanel.Controls.Add(Me.lblNave)
        Me.FilterPanel.Controls.Add(Me.cbxIDNave)
        Me.FilterPanel.Controls.Add(Me.advEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblEmpresa)
        Me.FilterPanel.Controls.Add(Me.advFormato)
        Me.FilterPanel.Controls.Add(Me.lblFormato)
        Me.FilterPanel.Controls.Add(Me.advCategoria)
        Me.FilterPanel.Controls.Add(Me.lblCategoria)
        Me.FilterPanel.Controls.Add(Me.advMarca)
        Me.FilterPanel.Controls.Add(Me.lblMarca)
        Me.FilterPanel.Controls.Add(Me.advColor)
        Me.FilterPanel.Controls.Add(Me.lblColor)
        Me.FilterPanel.Controls.Add(Me.advAnada)
        Me.FilterPanel.Controls.Add(Me.lblAnada)
        Me.FilterPanel.Controls.Add(Me.cbxActivo)
        Me.FilterPanel.Controls.Add(Me.cbxEstado)
        Me.FilterPanel.Controls.Add(Me.lblActivo)
        Me.FilterPanel.Controls.Add(Me.lblEstado)
        Me.FilterPanel.Controls.Add(Me.lblSubFamilia)
        Me.FilterPanel.Controls.Add(Me.lblFamilia)
        Me.FilterPanel.Controls.Add(Me.lblTipo)
        Me.FilterPanel.Controls.Add(Me.advSubFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
        Me.FilterPanel.Controls.Add(Me.fwiAcumulaCoste)
        Me.FilterPanel.Controls.Add(Me.lblAcumulaCoste)
        Me.FilterPanel.Controls.Add(Me.AdvTipoMerma)
        Me.FilterPanel.Controls.Add(Me.LblTipoMerma)
        Me.FilterPanel.Controls.Add(Me.fwiMerma)
        Me.FilterPanel.Controls.Add(Me.lblMerma)
        Me.FilterPanel.Controls.Add(Me.txtLote)
        Me.FilterPanel.Controls.Add(Me.lblLote)
        Me.FilterPanel.Controls.Add(Me.LblIDEstadoVino)
        Me.FilterPanel.Controls.Add(Me.lblFwiDestino)
        Me.FilterPanel.Controls.Add(Me.lblfwiDeposito)
        Me.FilterPanel.Controls.Add(Me.lblFwiMovimientoD)
        Me.FilterPanel.Controls.Add(Me.lblFwiMovimientoH)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaD)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaH)
        Me.FilterPanel.Controls.Add(Me.lblFwiTipoDestino)
        Me.FilterPanel.Controls.Add(Me.lblFwiTipoOrigen)
        Me.FilterPanel.Controls.Add(Me.lblIDTipoOperacion)
        Me.FilterPanel.Controls.Add(Me.lblIDArticulo)
        Me.FilterPanel.Controls.Add(Me.advIDEstadoVino)
        Me.FilterPanel.Controls.Add(Me.advIDArticulo)
        Me.FilterPanel.Controls.Add(Me.advIDTipoOperacion)
        Me.FilterPanel.Controls.Add(Me.fwiDestino)
        Me.FilterPanel.Controls.Add(Me.fwiIDDeposito)
        Me.FilterPanel.Controls.Add(Me.FwiNOperacionD)
        Me.FilterPanel.Controls.Add(Me.FwiNOperacionH)
        Me.FilterPanel.Controls.Add(Me.FwiFechaD)
        Me.FilterPanel.Controls.Add(Me.FwiFechaH)
        Me.FilterPanel.Controls.Add(Me.FwiTipoDestino)
        Me.FilterPanel.Controls.Add(Me.FwiTipoOrigen)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 177)
        Me.FilterPanel.Size = New System.Drawing.Size(768, 262)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(768, 177)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "BdgOperacion"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 1
        Me.Grid.KeyField = "NOperacion"
        Me.Grid.Size = New System.Drawing.Size(768, 177)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "frmBdgCIMovimientos"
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
        Me.MainPanel.Size = New System.Drawing.Size(768, 439)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(768, 439)
        '
        'FwiNOperacionD
        '
        Me.FwiNOperacionD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiNOperacionD.Location = New System.Drawing.Point(100, 19)
        Me.FwiNOperacionD.Name = "FwiNOperacionD"
        Me.FwiNOperacionD.Size = New System.Drawing.Size(130, 21)
        Me.FwiNOperacionD.TabIndex = 0
        '
        'lblFwiMovimientoD
        '
        Me.lblFwiMovimientoD.Location = New System.Drawing.Point(13, 23)
        Me.lblFwiMovimientoD.Name = "lblFwiMovimientoD"
        Me.lblFwiMovimientoD.Size = New System.Drawing.Size(67, 13)
        Me.lblFwiMovimientoD.TabIndex = 0
        Me.lblFwiMovimientoD.Text = "Nº Op. >="
        '
        'FwiNOperacionH
        '
        Me.FwiNOperacionH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiNOperacionH.Location = New System.Drawing.Point(358, 19)
        Me.FwiNOperacionH.Name = "FwiNOperacionH"
        Me.FwiNOperacionH.Size = New System.Drawing.Size(130, 21)
        Me.FwiNOperacionH.TabIndex = 1
        '
        'lblFwiMovimientoH
        '
        Me.lblFwiMovimientoH.Location = New System.Drawing.Point(254, 23)
        Me.lblFwiMovimientoH.Name = "lblFwiMovimientoH"
        Me.lblFwiMovimientoH.Size = New System.Drawing.Size(67, 13)
        Me.lblFwiMovimientoH.TabIndex = 2
        Me.lblFwiMovimientoH.Text = "Nº Op. <="
        '
        'FwiFechaD
        '
        Me.FwiFechaD.DateFormat = Janus.Windows.CalendarCombo.DateFormat.DateTime
        Me.FwiFechaD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaD.Location = New System.Drawing.Point(100, 42)
        Me.FwiFechaD.Name = "FwiFechaD"
        Me.FwiFechaD.Size = New System.Drawing.Size(130, 21)
        Me.FwiFechaD.TabIndex = 3
        '
        'lblFwiFechaD
        '
        Me.lblFwiFechaD.Location = New System.Drawing.Point(13, 46)
        Me.lblFwiFechaD.Name = "lblFwiFechaD"
        Me.lblFwiFechaD.Size = New System.Drawing.Size(62, 13)
        Me.lblFwiFechaD.TabIndex = 3
        Me.lblFwiFechaD.Text = "Fecha >="
        '
        'FwiFechaH
        '
        Me.FwiFechaH.DateFormat = Janus.Windows.CalendarCombo.DateFormat.DateTime
        Me.FwiFechaH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaH.Location = New System.Drawing.Point(358, 42)
        Me.FwiFechaH.Name = "FwiFechaH"
        Me.FwiFechaH.Size = New System.Drawing.Size(130, 21)
        Me.FwiFechaH.TabIndex = 4
        '
        'lblFwiFechaH
        '
        Me.lblFwiFechaH.Location = New System.Drawing.Point(254, 46)
        Me.lblFwiFechaH.Name = "lblFwiFechaH"
        Me.lblFwiFechaH.Size = New System.Drawing.Size(62, 13)
        Me.lblFwiFechaH.TabIndex = 4
        Me.lblFwiFechaH.Text = "Fecha <="
        '
        'FwiTipoDestino
        '
        FwiTipoDestino_DesignTimeLayout.LayoutString = resources.GetString("FwiTipoDestino_DesignTimeLayout.LayoutString")
        Me.FwiTipoDestino.DesignTimeLayout = FwiTipoDestino_DesignTimeLayout
        Me.FwiTipoDestino.DisabledBackColor = System.Drawing.Color.White
        Me.FwiTipoDestino.Location = New System.Drawing.Point(624, 65)
        Me.FwiTipoDestino.Name = "FwiTipoDestino"
        Me.FwiTipoDestino.SelectedIndex = -1
        Me.FwiTipoDestino.SelectedItem = Nothing
        Me.FwiTipoDestino.Size = New System.Drawing.Size(130, 21)
        Me.FwiTipoDestino.TabIndex = 7
        '
        'lblFwiTipoDestino
        '
        Me.lblFwiTipoDestino.Location = New System.Drawing.Point(520, 69)
        Me.lblFwiTipoDestino.Name = "lblFwiTipoDestino"
        Me.lblFwiTipoDestino.Size = New System.Drawing.Size(78, 13)
        Me.lblFwiTipoDestino.TabIndex = 11
        Me.lblFwiTipoDestino.Text = "Tipo Destino"
        '
        'FwiTipoOrigen
        '
        FwiTipoOrigen_DesignTimeLayout.LayoutString = resources.GetString("FwiTipoOrigen_DesignTimeLayout.LayoutString")
        Me.FwiTipoOrigen.DesignTimeLayout = FwiTipoOrigen_DesignTimeLayout
        Me.FwiTipoOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.FwiTipoOrigen.Location = New System.Drawing.Point(358, 65)
        Me.FwiTipoOrigen.Name = "FwiTipoOrigen"
        Me.FwiTipoOrigen.SelectedIndex = -1
        Me.FwiTipoOrigen.SelectedItem = Nothing
        Me.FwiTipoOrigen.Size = New System.Drawing.Size(130, 21)
        Me.FwiTipoOrigen.TabIndex = 6
        '
        'lblFwiTipoOrigen
        '
        Me.lblFwiTipoOrigen.Location = New System.Drawing.Point(254, 69)
        Me.lblFwiTipoOrigen.Name = "lblFwiTipoOrigen"
        Me.lblFwiTipoOrigen.Size = New System.Drawing.Size(73, 13)
        Me.lblFwiTipoOrigen.TabIndex = 12
        Me.lblFwiTipoOrigen.Text = "Tipo Origen"
        '
        'lblfwiDeposito
        '
        Me.lblfwiDeposito.Location = New System.Drawing.Point(13, 93)
        Me.lblfwiDeposito.Name = "lblfwiDeposito"
        Me.lblfwiDeposito.Size = New System.Drawing.Size(57, 13)
        Me.lblfwiDeposito.TabIndex = 14
        Me.lblfwiDeposito.Text = "Depósito"
        '
        'fwiIDDeposito
        '
        Me.fwiIDDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDDeposito.EntityName = "BdgDeposito"
        Me.fwiIDDeposito.Location = New System.Drawing.Point(100, 88)
        Me.fwiIDDeposito.Name = "fwiIDDeposito"
        Me.fwiIDDeposito.SecondaryDataFields = "IDDeposito"
        Me.fwiIDDeposito.Size = New System.Drawing.Size(130, 23)
        Me.fwiIDDeposito.TabIndex = 8
        '
        'lblFwiDestino
        '
        Me.lblFwiDestino.Location = New System.Drawing.Point(254, 93)
        Me.lblFwiDestino.Name = "lblFwiDestino"
        Me.lblFwiDestino.Size = New System.Drawing.Size(50, 13)
        Me.lblFwiDestino.TabIndex = 16
        Me.lblFwiDestino.Text = "Destino"
        '
        'fwiDestino
        '
        fwiDestino_DesignTimeLayout.LayoutString = resources.GetString("fwiDestino_DesignTimeLayout.LayoutString")
        Me.fwiDestino.DesignTimeLayout = fwiDestino_DesignTimeLayout
        Me.fwiDestino.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDestino.Location = New System.Drawing.Point(358, 89)
        Me.fwiDestino.Name = "fwiDestino"
        Me.fwiDestino.SelectedIndex = -1
        Me.fwiDestino.SelectedItem = Nothing
        Me.fwiDestino.Size = New System.Drawing.Size(130, 21)
        Me.fwiDestino.TabIndex = 9
        '
        'lblIDTipoOperacion
        '
        Me.lblIDTipoOperacion.Location = New System.Drawing.Point(520, 23)
        Me.lblIDTipoOperacion.Name = "lblIDTipoOperacion"
        Me.lblIDTipoOperacion.Size = New System.Drawing.Size(93, 13)
        Me.lblIDTipoOperacion.TabIndex = 18
        Me.lblIDTipoOperacion.Text = "Tipo Operación"
        '
        'advIDTipoOperacion
        '
        Me.advIDTipoOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipoOperacion.EntityName = "BdgTipoOperacion"
        Me.advIDTipoOperacion.Location = New System.Drawing.Point(624, 18)
        Me.advIDTipoOperacion.Name = "advIDTipoOperacion"
        Me.advIDTipoOperacion.SecondaryDataFields = "IDTipoOperacion"
        Me.advIDTipoOperacion.Size = New System.Drawing.Size(130, 23)
        Me.advIDTipoOperacion.TabIndex = 2
        '
        'lblIDArticulo
        '
        Me.lblIDArticulo.Location = New System.Drawing.Point(13, 118)
        Me.lblIDArticulo.Name = "lblIDArticulo"
        Me.lblIDArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblIDArticulo.TabIndex = 20
        Me.lblIDArticulo.Text = "Artículo"
        '
        'advIDArticulo
        '
        Me.TryDataBinding(Me.advIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.advIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDArticulo.EntityName = "Articulo"
        Me.advIDArticulo.Location = New System.Drawing.Point(100, 113)
        Me.advIDArticulo.Name = "advIDArticulo"
        Me.advIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIDArticulo.Size = New System.Drawing.Size(130, 23)
        Me.advIDArticulo.TabIndex = 11
        '
        'LblIDEstadoVino
        '
        Me.LblIDEstadoVino.Location = New System.Drawing.Point(520, 118)
        Me.LblIDEstadoVino.Name = "LblIDEstadoVino"
        Me.LblIDEstadoVino.Size = New System.Drawing.Size(74, 13)
        Me.LblIDEstadoVino.TabIndex = 23
        Me.LblIDEstadoVino.Text = "Estado Vino"
        '
        'advIDEstadoVino
        '
        Me.advIDEstadoVino.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEstadoVino.EntityName = "BdgEstadoVino"
        Me.advIDEstadoVino.Location = New System.Drawing.Point(624, 113)
        Me.advIDEstadoVino.Name = "advIDEstadoVino"
        Me.advIDEstadoVino.SecondaryDataFields = "IDEstadoVino"
        Me.advIDEstadoVino.Size = New System.Drawing.Size(130, 23)
        Me.advIDEstadoVino.TabIndex = 13
        '
        'lblLote
        '
        Me.lblLote.Location = New System.Drawing.Point(254, 118)
        Me.lblLote.Name = "lblLote"
        Me.lblLote.Size = New System.Drawing.Size(31, 13)
        Me.lblLote.TabIndex = 24
        Me.lblLote.Text = "Lote"
        '
        'txtLote
        '
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Location = New System.Drawing.Point(358, 114)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(130, 21)
        Me.txtLote.TabIndex = 12
        '
        'lblMerma
        '
        Me.lblMerma.Location = New System.Drawing.Point(13, 240)
        Me.lblMerma.Name = "lblMerma"
        Me.lblMerma.Size = New System.Drawing.Size(46, 13)
        Me.lblMerma.TabIndex = 25
        Me.lblMerma.Text = "Merma"
        '
        'fwiMerma
        '
        fwiMerma_DesignTimeLayout.LayoutString = resources.GetString("fwiMerma_DesignTimeLayout.LayoutString")
        Me.fwiMerma.DesignTimeLayout = fwiMerma_DesignTimeLayout
        Me.fwiMerma.DisabledBackColor = System.Drawing.Color.White
        Me.fwiMerma.Location = New System.Drawing.Point(100, 236)
        Me.fwiMerma.Name = "fwiMerma"
        Me.fwiMerma.SelectedIndex = -1
        Me.fwiMerma.SelectedItem = Nothing
        Me.fwiMerma.Size = New System.Drawing.Size(130, 21)
        Me.fwiMerma.TabIndex = 25
        '
        'LblTipoMerma
        '
        Me.LblTipoMerma.Location = New System.Drawing.Point(254, 240)
        Me.LblTipoMerma.Name = "LblTipoMerma"
        Me.LblTipoMerma.Size = New System.Drawing.Size(74, 13)
        Me.LblTipoMerma.TabIndex = 27
        Me.LblTipoMerma.Text = "Tipo Merma"
        '
        'AdvTipoMerma
        '
        Me.AdvTipoMerma.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoMerma.EntityName = "BdgTipoMermaVino"
        Me.AdvTipoMerma.Location = New System.Drawing.Point(358, 235)
        Me.AdvTipoMerma.Name = "AdvTipoMerma"
        Me.AdvTipoMerma.SecondaryDataFields = "IDTipoMermaVino"
        Me.AdvTipoMerma.Size = New System.Drawing.Size(130, 23)
        Me.AdvTipoMerma.TabIndex = 26
        '
        'fwiAcumulaCoste
        '
        fwiAcumulaCoste_DesignTimeLayout.LayoutString = resources.GetString("fwiAcumulaCoste_DesignTimeLayout.LayoutString")
        Me.fwiAcumulaCoste.DesignTimeLayout = fwiAcumulaCoste_DesignTimeLayout
        Me.fwiAcumulaCoste.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAcumulaCoste.Location = New System.Drawing.Point(624, 236)
        Me.fwiAcumulaCoste.Name = "fwiAcumulaCoste"
        Me.fwiAcumulaCoste.SelectedIndex = -1
        Me.fwiAcumulaCoste.SelectedItem = Nothing
        Me.fwiAcumulaCoste.Size = New System.Drawing.Size(130, 21)
        Me.fwiAcumulaCoste.TabIndex = 27
        '
        'lblAcumulaCoste
        '
        Me.lblAcumulaCoste.Location = New System.Drawing.Point(520, 240)
        Me.lblAcumulaCoste.Name = "lblAcumulaCoste"
        Me.lblAcumulaCoste.Size = New System.Drawing.Size(90, 13)
        Me.lblAcumulaCoste.TabIndex = 28
        Me.lblAcumulaCoste.Text = "Acumula coste"
        '
        'advEmpresa
        '
        Me.advEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advEmpresa.EntityName = "RHEmpresa"
        Me.advEmpresa.Location = New System.Drawing.Point(624, 211)
        Me.advEmpresa.Name = "advEmpresa"
        Me.advEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advEmpresa.Size = New System.Drawing.Size(130, 23)
        Me.advEmpresa.TabIndex = 24
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(520, 216)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 151
        Me.lblEmpresa.Text = "Empresa"
        '
        'advFormato
        '
        Me.advFormato.DisabledBackColor = System.Drawing.Color.White
        Me.advFormato.EntityName = "BdgFormato"
        Me.advFormato.Location = New System.Drawing.Point(358, 211)
        Me.advFormato.Name = "advFormato"
        Me.advFormato.SecondaryDataFields = "IDFormato"
        Me.advFormato.Size = New System.Drawing.Size(130, 23)
        Me.advFormato.TabIndex = 23
        '
        'lblFormato
        '
        Me.lblFormato.Location = New System.Drawing.Point(254, 216)
        Me.lblFormato.Name = "lblFormato"
        Me.lblFormato.Size = New System.Drawing.Size(54, 13)
        Me.lblFormato.TabIndex = 150
        Me.lblFormato.Text = "Formato"
        '
        'advCategoria
        '
        Me.advCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.advCategoria.EntityName = "BdgCategoriaVino"
        Me.advCategoria.Location = New System.Drawing.Point(100, 211)
        Me.advCategoria.Name = "advCategoria"
        Me.advCategoria.SecondaryDataFields = "IDCategoriaVino"
        Me.advCategoria.Size = New System.Drawing.Size(130, 23)
        Me.advCategoria.TabIndex = 22
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(13, 216)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblCategoria.TabIndex = 149
        Me.lblCategoria.Text = "Categoría"
        '
        'advMarca
        '
        Me.advMarca.DisabledBackColor = System.Drawing.Color.White
        Me.advMarca.EntityName = "MarcaComercial"
        Me.advMarca.Location = New System.Drawing.Point(624, 186)
        Me.advMarca.Name = "advMarca"
        Me.advMarca.SecondaryDataFields = "IDMarcaComercial"
        Me.advMarca.Size = New System.Drawing.Size(130, 23)
        Me.advMarca.TabIndex = 21
        '
        'lblMarca
        '
        Me.lblMarca.Location = New System.Drawing.Point(520, 191)
        Me.lblMarca.Name = "lblMarca"
        Me.lblMarca.Size = New System.Drawing.Size(41, 13)
        Me.lblMarca.TabIndex = 148
        Me.lblMarca.Text = "Marca"
        '
        'advColor
        '
        Me.advColor.DisabledBackColor = System.Drawing.Color.White
        Me.advColor.EntityName = "BdgColorVino"
        Me.advColor.Location = New System.Drawing.Point(358, 186)
        Me.advColor.Name = "advColor"
        Me.advColor.SecondaryDataFields = "IDColorVino"
        Me.advColor.Size = New System.Drawing.Size(130, 23)
        Me.advColor.TabIndex = 20
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(254, 191)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(67, 13)
        Me.lblColor.TabIndex = 147
        Me.lblColor.Text = "Color Vino"
        '
        'advAnada
        '
        Me.advAnada.DisabledBackColor = System.Drawing.Color.White
        Me.advAnada.EntityName = "BdgAnada"
        Me.advAnada.Location = New System.Drawing.Point(100, 186)
        Me.advAnada.Name = "advAnada"
        Me.advAnada.SecondaryDataFields = "IDAnada"
        Me.advAnada.Size = New System.Drawing.Size(130, 23)
        Me.advAnada.TabIndex = 19
        '
        'lblAnada
        '
        Me.lblAnada.Location = New System.Drawing.Point(13, 191)
        Me.lblAnada.Name = "lblAnada"
        Me.lblAnada.Size = New System.Drawing.Size(43, 13)
        Me.lblAnada.TabIndex = 146
        Me.lblAnada.Text = "Añada"
        '
        'cbxActivo
        '
        cbxActivo_DesignTimeLayout.LayoutString = resources.GetString("cbxActivo_DesignTimeLayout.LayoutString")
        Me.cbxActivo.DesignTimeLayout = cbxActivo_DesignTimeLayout
        Me.cbxActivo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxActivo.Location = New System.Drawing.Point(358, 163)
        Me.cbxActivo.Name = "cbxActivo"
        Me.cbxActivo.SelectedIndex = -1
        Me.cbxActivo.SelectedItem = Nothing
        Me.cbxActivo.Size = New System.Drawing.Size(130, 21)
        Me.cbxActivo.TabIndex = 18
        '
        'cbxEstado
        '
        cbxEstado_DesignTimeLayout.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = cbxEstado_DesignTimeLayout
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.DisplayMember = "IDEstado"
        Me.cbxEstado.EntityName = "ArticuloEstado"
        Me.cbxEstado.Location = New System.Drawing.Point(100, 163)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.SecondaryDataFields = "IDEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(130, 21)
        Me.cbxEstado.TabIndex = 17
        Me.cbxEstado.ValueMember = "IDEstado"
        '
        'lblActivo
        '
        Me.lblActivo.Location = New System.Drawing.Point(254, 167)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblActivo.TabIndex = 145
        Me.lblActivo.Text = "Activo"
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(13, 167)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 144
        Me.lblEstado.Text = "Estado"
        '
        'lblSubFamilia
        '
        Me.lblSubFamilia.Location = New System.Drawing.Point(520, 143)
        Me.lblSubFamilia.Name = "lblSubFamilia"
        Me.lblSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.lblSubFamilia.TabIndex = 142
        Me.lblSubFamilia.Text = "SubFamilia"
        '
        'lblFamilia
        '
        Me.lblFamilia.Location = New System.Drawing.Point(254, 143)
        Me.lblFamilia.Name = "lblFamilia"
        Me.lblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFamilia.TabIndex = 141
        Me.lblFamilia.Text = "Familia"
        '
        'lblTipo
        '
        Me.lblTipo.Location = New System.Drawing.Point(13, 143)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblTipo.TabIndex = 139
        Me.lblTipo.Text = "Tipo"
        '
        'advSubFamilia
        '
        Me.advSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advSubFamilia.EntityName = "SubFamilia"
        Me.advSubFamilia.Location = New System.Drawing.Point(624, 138)
        Me.advSubFamilia.Name = "advSubFamilia"
        Me.advSubFamilia.SecondaryDataFields = "IdSubFamilia"
        Me.advSubFamilia.Size = New System.Drawing.Size(130, 23)
        Me.advSubFamilia.TabIndex = 16
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(358, 138)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(130, 23)
        Me.AdvFamilia.TabIndex = 15
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(100, 138)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(130, 23)
        Me.AdvTipo.TabIndex = 14
        '
        'lblNave
        '
        Me.lblNave.Location = New System.Drawing.Point(13, 69)
        Me.lblNave.Name = "lblNave"
        Me.lblNave.Size = New System.Drawing.Size(36, 13)
        Me.lblNave.TabIndex = 153
        Me.lblNave.Text = "Nave"
        '
        'cbxIDNave
        '
        cbxIDNave_DesignTimeLayout.LayoutString = resources.GetString("cbxIDNave_DesignTimeLayout.LayoutString")
        Me.cbxIDNave.DesignTimeLayout = cbxIDNave_DesignTimeLayout
        Me.cbxIDNave.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDNave.DisplayMember = "IDNave"
        Me.cbxIDNave.EntityName = "BdgNave"
        Me.cbxIDNave.Location = New System.Drawing.Point(100, 65)
        Me.cbxIDNave.Name = "cbxIDNave"
        Me.cbxIDNave.SecondaryDataFields = "IDNave"
        Me.cbxIDNave.SelectedIndex = -1
        Me.cbxIDNave.SelectedItem = Nothing
        Me.cbxIDNave.Size = New System.Drawing.Size(130, 21)
        Me.cbxIDNave.TabIndex = 5
        Me.cbxIDNave.ValueMember = "IDNave"
        '
        'txtJaulon
        '
        Me.txtJaulon.DisabledBackColor = System.Drawing.Color.White
        Me.txtJaulon.Location = New System.Drawing.Point(624, 89)
        Me.txtJaulon.Name = "txtJaulon"
        Me.txtJaulon.Size = New System.Drawing.Size(130, 21)
        Me.txtJaulon.TabIndex = 10
        '
        'lblJaulon
        '
        Me.lblJaulon.Location = New System.Drawing.Point(520, 93)
        Me.lblJaulon.Name = "lblJaulon"
        Me.lblJaulon.Size = New System.Drawing.Size(43, 13)
        Me.lblJaulon.TabIndex = 155
        Me.lblJaulon.Text = "Jaulón"
        '
        'BdgCIMovimientos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(776, 527)
        Me.EntityName = "BdgOperacion"
        Me.KeyField = "NOperacion"
        Me.Name = "BdgCIMovimientos"
        Me.ViewName = "frmBdgCIMovimientos"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.FwiTipoDestino, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FwiTipoOrigen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiDestino, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiMerma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiAcumulaCoste, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDNave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
