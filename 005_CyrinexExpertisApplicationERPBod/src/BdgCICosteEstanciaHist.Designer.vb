<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCICosteEstanciaHist
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Requerido por el Diseñador de formularios Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de formularios de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de formularios de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Friend WithEvents LblFechaCosteHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaCosteDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblArticuloVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblNave As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDepositoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipoDeposito As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDepositoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaCosteHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaCosteDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents TxtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents AdvSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvArticuloVino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents CmbTipoDeposito As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbNave As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbDepositoHasta As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbDepositoDesde As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvIDCentro As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDCentro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtMesInicioHasta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblMesInicioHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtMesInicioDesde As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblMesInicioDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advFormato As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFormato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCategoria As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCategoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advMarca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblMarca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advColor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblColor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advAnada As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAnada As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxActivo As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblActivo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEstadoVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDEstadoVino As Cyrinex.Expertis.Engine.UI.AdvSearch

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbDepositoDesde_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbDepositoHasta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbNave_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbTipoDeposito_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxActivo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCICosteEstanciaHist))
        Dim cbxEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.LblDepositoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTipoDeposito = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblNave = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDepositoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaCosteDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblArticuloVino = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaCosteHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbDepositoDesde = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CmbDepositoHasta = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CmbNave = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CmbTipoDeposito = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.AdvArticuloVino = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TxtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ClbFechaCosteDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaCosteHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.AdvIDCentro = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDCentro = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtMesInicioDesde = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblMesInicioDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtMesInicioHasta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblMesInicioHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.advEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.advFormato = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFormato = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCategoria = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCategoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.advMarca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblMarca = New Cyrinex.Expertis.Engine.UI.Label
        Me.advColor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblColor = New Cyrinex.Expertis.Engine.UI.Label
        Me.advAnada = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAnada = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxActivo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEstadoVino = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDEstadoVino = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbDepositoDesde, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbDepositoHasta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbNave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTipoDeposito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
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
        Me.FilterPanel.Controls.Add(Me.lblEstadoVino)
        Me.FilterPanel.Controls.Add(Me.advIDEstadoVino)
        Me.FilterPanel.Controls.Add(Me.txtMesInicioHasta)
        Me.FilterPanel.Controls.Add(Me.lblMesInicioHasta)
        Me.FilterPanel.Controls.Add(Me.txtMesInicioDesde)
        Me.FilterPanel.Controls.Add(Me.lblMesInicioDesde)
        Me.FilterPanel.Controls.Add(Me.AdvIDCentro)
        Me.FilterPanel.Controls.Add(Me.lblIDCentro)
        Me.FilterPanel.Controls.Add(Me.ClbFechaCosteHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaCosteDesde)
        Me.FilterPanel.Controls.Add(Me.TxtLote)
        Me.FilterPanel.Controls.Add(Me.AdvSubFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
        Me.FilterPanel.Controls.Add(Me.AdvArticuloVino)
        Me.FilterPanel.Controls.Add(Me.CmbTipoDeposito)
        Me.FilterPanel.Controls.Add(Me.CmbNave)
        Me.FilterPanel.Controls.Add(Me.CmbDepositoHasta)
        Me.FilterPanel.Controls.Add(Me.CmbDepositoDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaCosteHasta)
        Me.FilterPanel.Controls.Add(Me.LblSubFamilia)
        Me.FilterPanel.Controls.Add(Me.LblFamilia)
        Me.FilterPanel.Controls.Add(Me.LblTipo)
        Me.FilterPanel.Controls.Add(Me.LblFechaCosteDesde)
        Me.FilterPanel.Controls.Add(Me.LblLote)
        Me.FilterPanel.Controls.Add(Me.LblArticuloVino)
        Me.FilterPanel.Controls.Add(Me.LblNave)
        Me.FilterPanel.Controls.Add(Me.LblDepositoHasta)
        Me.FilterPanel.Controls.Add(Me.LblTipoDeposito)
        Me.FilterPanel.Controls.Add(Me.LblDepositoDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 214)
        Me.FilterPanel.Size = New System.Drawing.Size(757, 222)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(757, 214)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "BdgVinoCentro"
        Me.Grid.KeyField = "IDVinoCentro"
        Me.Grid.Size = New System.Drawing.Size(757, 214)
        Me.Grid.ViewName = "frmBdgCICosteEstanciaHist"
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
        Me.MainPanel.Size = New System.Drawing.Size(757, 436)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(757, 436)
        '
        'LblDepositoDesde
        '
        Me.LblDepositoDesde.Location = New System.Drawing.Point(6, 24)
        Me.LblDepositoDesde.Name = "LblDepositoDesde"
        Me.LblDepositoDesde.Size = New System.Drawing.Size(79, 13)
        Me.LblDepositoDesde.TabIndex = 0
        Me.LblDepositoDesde.Text = "Depósito >="
        '
        'LblTipoDeposito
        '
        Me.LblTipoDeposito.Location = New System.Drawing.Point(513, 24)
        Me.LblTipoDeposito.Name = "LblTipoDeposito"
        Me.LblTipoDeposito.Size = New System.Drawing.Size(85, 13)
        Me.LblTipoDeposito.TabIndex = 1
        Me.LblTipoDeposito.Text = "Tipo Depósito"
        '
        'LblNave
        '
        Me.LblNave.Location = New System.Drawing.Point(513, 48)
        Me.LblNave.Name = "LblNave"
        Me.LblNave.Size = New System.Drawing.Size(36, 13)
        Me.LblNave.TabIndex = 5
        Me.LblNave.Text = "Nave"
        '
        'LblDepositoHasta
        '
        Me.LblDepositoHasta.Location = New System.Drawing.Point(259, 24)
        Me.LblDepositoHasta.Name = "LblDepositoHasta"
        Me.LblDepositoHasta.Size = New System.Drawing.Size(79, 13)
        Me.LblDepositoHasta.TabIndex = 4
        Me.LblDepositoHasta.Text = "Depósito <="
        '
        'LblFechaCosteDesde
        '
        Me.LblFechaCosteDesde.Location = New System.Drawing.Point(6, 48)
        Me.LblFechaCosteDesde.Name = "LblFechaCosteDesde"
        Me.LblFechaCosteDesde.Size = New System.Drawing.Size(109, 13)
        Me.LblFechaCosteDesde.TabIndex = 11
        Me.LblFechaCosteDesde.Text = "F. Inicio Coste >="
        '
        'LblLote
        '
        Me.LblLote.Location = New System.Drawing.Point(259, 99)
        Me.LblLote.Name = "LblLote"
        Me.LblLote.Size = New System.Drawing.Size(31, 13)
        Me.LblLote.TabIndex = 9
        Me.LblLote.Text = "Lote"
        '
        'LblArticuloVino
        '
        Me.LblArticuloVino.Location = New System.Drawing.Point(6, 99)
        Me.LblArticuloVino.Name = "LblArticuloVino"
        Me.LblArticuloVino.Size = New System.Drawing.Size(79, 13)
        Me.LblArticuloVino.TabIndex = 8
        Me.LblArticuloVino.Text = "Artículo Vino"
        '
        'LblFechaCosteHasta
        '
        Me.LblFechaCosteHasta.Location = New System.Drawing.Point(259, 48)
        Me.LblFechaCosteHasta.Name = "LblFechaCosteHasta"
        Me.LblFechaCosteHasta.Size = New System.Drawing.Size(109, 13)
        Me.LblFechaCosteHasta.TabIndex = 15
        Me.LblFechaCosteHasta.Text = "F. Inicio Coste <="
        '
        'LblSubFamilia
        '
        Me.LblSubFamilia.Location = New System.Drawing.Point(513, 124)
        Me.LblSubFamilia.Name = "LblSubFamilia"
        Me.LblSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.LblSubFamilia.TabIndex = 14
        Me.LblSubFamilia.Text = "SubFamilia"
        '
        'LblFamilia
        '
        Me.LblFamilia.Location = New System.Drawing.Point(259, 124)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.LblFamilia.TabIndex = 13
        Me.LblFamilia.Text = "Familia"
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(6, 124)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(31, 13)
        Me.LblTipo.TabIndex = 12
        Me.LblTipo.Text = "Tipo"
        '
        'CmbDepositoDesde
        '
        CmbDepositoDesde_DesignTimeLayout.LayoutString = resources.GetString("CmbDepositoDesde_DesignTimeLayout.LayoutString")
        Me.CmbDepositoDesde.DesignTimeLayout = CmbDepositoDesde_DesignTimeLayout
        Me.CmbDepositoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.CmbDepositoDesde.EntityName = "BdgDeposito"
        Me.CmbDepositoDesde.Location = New System.Drawing.Point(122, 20)
        Me.CmbDepositoDesde.Name = "CmbDepositoDesde"
        Me.CmbDepositoDesde.SelectedIndex = -1
        Me.CmbDepositoDesde.SelectedItem = Nothing
        Me.CmbDepositoDesde.Size = New System.Drawing.Size(130, 21)
        Me.CmbDepositoDesde.TabIndex = 0
        '
        'CmbDepositoHasta
        '
        CmbDepositoHasta_DesignTimeLayout.LayoutString = resources.GetString("CmbDepositoHasta_DesignTimeLayout.LayoutString")
        Me.CmbDepositoHasta.DesignTimeLayout = CmbDepositoHasta_DesignTimeLayout
        Me.CmbDepositoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.CmbDepositoHasta.EntityName = "BdgDeposito"
        Me.CmbDepositoHasta.Location = New System.Drawing.Point(376, 20)
        Me.CmbDepositoHasta.Name = "CmbDepositoHasta"
        Me.CmbDepositoHasta.SelectedIndex = -1
        Me.CmbDepositoHasta.SelectedItem = Nothing
        Me.CmbDepositoHasta.Size = New System.Drawing.Size(130, 21)
        Me.CmbDepositoHasta.TabIndex = 1
        '
        'CmbNave
        '
        CmbNave_DesignTimeLayout.LayoutString = resources.GetString("CmbNave_DesignTimeLayout.LayoutString")
        Me.CmbNave.DesignTimeLayout = CmbNave_DesignTimeLayout
        Me.CmbNave.DisabledBackColor = System.Drawing.Color.White
        Me.CmbNave.EntityName = "BdgNave"
        Me.CmbNave.Location = New System.Drawing.Point(617, 44)
        Me.CmbNave.Name = "CmbNave"
        Me.CmbNave.SelectedIndex = -1
        Me.CmbNave.SelectedItem = Nothing
        Me.CmbNave.Size = New System.Drawing.Size(130, 21)
        Me.CmbNave.TabIndex = 5
        '
        'CmbTipoDeposito
        '
        CmbTipoDeposito_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoDeposito_DesignTimeLayout.LayoutString")
        Me.CmbTipoDeposito.DesignTimeLayout = CmbTipoDeposito_DesignTimeLayout
        Me.CmbTipoDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoDeposito.Location = New System.Drawing.Point(617, 20)
        Me.CmbTipoDeposito.Name = "CmbTipoDeposito"
        Me.CmbTipoDeposito.SelectedIndex = -1
        Me.CmbTipoDeposito.SelectedItem = Nothing
        Me.CmbTipoDeposito.Size = New System.Drawing.Size(130, 21)
        Me.CmbTipoDeposito.TabIndex = 2
        '
        'AdvArticuloVino
        '
        Me.AdvArticuloVino.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticuloVino.EntityName = "Articulo"
        Me.AdvArticuloVino.Location = New System.Drawing.Point(122, 94)
        Me.AdvArticuloVino.Name = "AdvArticuloVino"
        Me.AdvArticuloVino.SecondaryDataFields = "IDArticulo"
        Me.AdvArticuloVino.Size = New System.Drawing.Size(130, 23)
        Me.AdvArticuloVino.TabIndex = 9
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(122, 119)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(130, 23)
        Me.AdvTipo.TabIndex = 12
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(376, 119)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(130, 23)
        Me.AdvFamilia.TabIndex = 13
        '
        'AdvSubFamilia
        '
        Me.AdvSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvSubFamilia.EntityName = "SubFamilia"
        Me.AdvSubFamilia.Location = New System.Drawing.Point(617, 119)
        Me.AdvSubFamilia.Name = "AdvSubFamilia"
        Me.AdvSubFamilia.SecondaryDataFields = "IDSubFamilia"
        Me.AdvSubFamilia.Size = New System.Drawing.Size(130, 23)
        Me.AdvSubFamilia.TabIndex = 14
        '
        'TxtLote
        '
        Me.TxtLote.DisabledBackColor = System.Drawing.Color.White
        Me.TxtLote.Location = New System.Drawing.Point(376, 95)
        Me.TxtLote.Name = "TxtLote"
        Me.TxtLote.Size = New System.Drawing.Size(130, 21)
        Me.TxtLote.TabIndex = 10
        '
        'ClbFechaCosteDesde
        '
        Me.ClbFechaCosteDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCosteDesde.Location = New System.Drawing.Point(122, 44)
        Me.ClbFechaCosteDesde.Name = "ClbFechaCosteDesde"
        Me.ClbFechaCosteDesde.Size = New System.Drawing.Size(130, 21)
        Me.ClbFechaCosteDesde.TabIndex = 3
        '
        'ClbFechaCosteHasta
        '
        Me.ClbFechaCosteHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCosteHasta.Location = New System.Drawing.Point(376, 44)
        Me.ClbFechaCosteHasta.Name = "ClbFechaCosteHasta"
        Me.ClbFechaCosteHasta.Size = New System.Drawing.Size(130, 21)
        Me.ClbFechaCosteHasta.TabIndex = 4
        '
        'AdvIDCentro
        '
        Me.AdvIDCentro.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCentro.EntityName = "Centro"
        Me.AdvIDCentro.Location = New System.Drawing.Point(617, 68)
        Me.AdvIDCentro.Name = "AdvIDCentro"
        Me.AdvIDCentro.SecondaryDataFields = "IDCentro"
        Me.AdvIDCentro.Size = New System.Drawing.Size(130, 23)
        Me.AdvIDCentro.TabIndex = 8
        '
        'lblIDCentro
        '
        Me.lblIDCentro.Location = New System.Drawing.Point(513, 73)
        Me.lblIDCentro.Name = "lblIDCentro"
        Me.lblIDCentro.Size = New System.Drawing.Size(46, 13)
        Me.lblIDCentro.TabIndex = 16
        Me.lblIDCentro.Text = "Centro"
        '
        'txtMesInicioDesde
        '
        Me.txtMesInicioDesde.DisabledBackColor = System.Drawing.Color.White
        Me.txtMesInicioDesde.Location = New System.Drawing.Point(122, 69)
        Me.txtMesInicioDesde.Name = "txtMesInicioDesde"
        Me.txtMesInicioDesde.Size = New System.Drawing.Size(130, 21)
        Me.txtMesInicioDesde.TabIndex = 6
        '
        'lblMesInicioDesde
        '
        Me.lblMesInicioDesde.Location = New System.Drawing.Point(6, 73)
        Me.lblMesInicioDesde.Name = "lblMesInicioDesde"
        Me.lblMesInicioDesde.Size = New System.Drawing.Size(104, 13)
        Me.lblMesInicioDesde.TabIndex = 18
        Me.lblMesInicioDesde.Text = "Mes Inicio Desde"
        '
        'txtMesInicioHasta
        '
        Me.txtMesInicioHasta.DisabledBackColor = System.Drawing.Color.White
        Me.txtMesInicioHasta.Location = New System.Drawing.Point(376, 69)
        Me.txtMesInicioHasta.Name = "txtMesInicioHasta"
        Me.txtMesInicioHasta.Size = New System.Drawing.Size(130, 21)
        Me.txtMesInicioHasta.TabIndex = 7
        '
        'lblMesInicioHasta
        '
        Me.lblMesInicioHasta.Location = New System.Drawing.Point(259, 73)
        Me.lblMesInicioHasta.Name = "lblMesInicioHasta"
        Me.lblMesInicioHasta.Size = New System.Drawing.Size(100, 13)
        Me.lblMesInicioHasta.TabIndex = 20
        Me.lblMesInicioHasta.Text = "Mes Inicio Hasta"
        '
        'advEmpresa
        '
        Me.advEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advEmpresa.EntityName = "RHEmpresa"
        Me.advEmpresa.Location = New System.Drawing.Point(617, 195)
        Me.advEmpresa.Name = "advEmpresa"
        Me.advEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advEmpresa.Size = New System.Drawing.Size(130, 23)
        Me.advEmpresa.TabIndex = 23
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(513, 200)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 157
        Me.lblEmpresa.Text = "Empresa"
        '
        'advFormato
        '
        Me.advFormato.DisabledBackColor = System.Drawing.Color.White
        Me.advFormato.EntityName = "BdgFormato"
        Me.advFormato.Location = New System.Drawing.Point(376, 195)
        Me.advFormato.Name = "advFormato"
        Me.advFormato.SecondaryDataFields = "IDFormato"
        Me.advFormato.Size = New System.Drawing.Size(130, 23)
        Me.advFormato.TabIndex = 22
        '
        'lblFormato
        '
        Me.lblFormato.Location = New System.Drawing.Point(259, 200)
        Me.lblFormato.Name = "lblFormato"
        Me.lblFormato.Size = New System.Drawing.Size(54, 13)
        Me.lblFormato.TabIndex = 156
        Me.lblFormato.Text = "Formato"
        '
        'advCategoria
        '
        Me.advCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.advCategoria.EntityName = "BdgCategoriaVino"
        Me.advCategoria.Location = New System.Drawing.Point(122, 195)
        Me.advCategoria.Name = "advCategoria"
        Me.advCategoria.SecondaryDataFields = "IDCategoriaVino"
        Me.advCategoria.Size = New System.Drawing.Size(130, 23)
        Me.advCategoria.TabIndex = 21
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(6, 200)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblCategoria.TabIndex = 155
        Me.lblCategoria.Text = "Categoría"
        '
        'advMarca
        '
        Me.advMarca.DisabledBackColor = System.Drawing.Color.White
        Me.advMarca.EntityName = "MarcaComercial"
        Me.advMarca.Location = New System.Drawing.Point(617, 169)
        Me.advMarca.Name = "advMarca"
        Me.advMarca.SecondaryDataFields = "IDMarcaComercial"
        Me.advMarca.Size = New System.Drawing.Size(130, 23)
        Me.advMarca.TabIndex = 20
        '
        'lblMarca
        '
        Me.lblMarca.Location = New System.Drawing.Point(513, 174)
        Me.lblMarca.Name = "lblMarca"
        Me.lblMarca.Size = New System.Drawing.Size(41, 13)
        Me.lblMarca.TabIndex = 154
        Me.lblMarca.Text = "Marca"
        '
        'advColor
        '
        Me.advColor.DisabledBackColor = System.Drawing.Color.White
        Me.advColor.EntityName = "BdgColorVino"
        Me.advColor.Location = New System.Drawing.Point(376, 169)
        Me.advColor.Name = "advColor"
        Me.advColor.SecondaryDataFields = "IDColorVino"
        Me.advColor.Size = New System.Drawing.Size(130, 23)
        Me.advColor.TabIndex = 19
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(259, 174)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(67, 13)
        Me.lblColor.TabIndex = 153
        Me.lblColor.Text = "Color Vino"
        '
        'advAnada
        '
        Me.advAnada.DisabledBackColor = System.Drawing.Color.White
        Me.advAnada.EntityName = "BdgAnada"
        Me.advAnada.Location = New System.Drawing.Point(122, 169)
        Me.advAnada.Name = "advAnada"
        Me.advAnada.SecondaryDataFields = "IDAnada"
        Me.advAnada.Size = New System.Drawing.Size(130, 23)
        Me.advAnada.TabIndex = 18
        '
        'lblAnada
        '
        Me.lblAnada.Location = New System.Drawing.Point(6, 174)
        Me.lblAnada.Name = "lblAnada"
        Me.lblAnada.Size = New System.Drawing.Size(43, 13)
        Me.lblAnada.TabIndex = 152
        Me.lblAnada.Text = "Añada"
        '
        'cbxActivo
        '
        cbxActivo_DesignTimeLayout.LayoutString = resources.GetString("cbxActivo_DesignTimeLayout.LayoutString")
        Me.cbxActivo.DesignTimeLayout = cbxActivo_DesignTimeLayout
        Me.cbxActivo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxActivo.Location = New System.Drawing.Point(376, 145)
        Me.cbxActivo.Name = "cbxActivo"
        Me.cbxActivo.SelectedIndex = -1
        Me.cbxActivo.SelectedItem = Nothing
        Me.cbxActivo.Size = New System.Drawing.Size(130, 21)
        Me.cbxActivo.TabIndex = 16
        '
        'cbxEstado
        '
        cbxEstado_DesignTimeLayout.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = cbxEstado_DesignTimeLayout
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.DisplayMember = "IDEstado"
        Me.cbxEstado.EntityName = "ArticuloEstado"
        Me.cbxEstado.Location = New System.Drawing.Point(122, 145)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.SecondaryDataFields = "IDEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(130, 21)
        Me.cbxEstado.TabIndex = 15
        Me.cbxEstado.ValueMember = "IDEstado"
        '
        'lblActivo
        '
        Me.lblActivo.Location = New System.Drawing.Point(259, 149)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblActivo.TabIndex = 151
        Me.lblActivo.Text = "Activo"
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(6, 149)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 150
        Me.lblEstado.Text = "Estado"
        '
        'lblEstadoVino
        '
        Me.lblEstadoVino.Location = New System.Drawing.Point(513, 99)
        Me.lblEstadoVino.Name = "lblEstadoVino"
        Me.lblEstadoVino.Size = New System.Drawing.Size(74, 13)
        Me.lblEstadoVino.TabIndex = 148
        Me.lblEstadoVino.Text = "Estado Vino"
        '
        'advIDEstadoVino
        '
        Me.advIDEstadoVino.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEstadoVino.EntityName = "BdgEstadoVino"
        Me.advIDEstadoVino.Location = New System.Drawing.Point(617, 94)
        Me.advIDEstadoVino.Name = "advIDEstadoVino"
        Me.advIDEstadoVino.SecondaryDataFields = "IDEstadoVino"
        Me.advIDEstadoVino.Size = New System.Drawing.Size(130, 23)
        Me.advIDEstadoVino.TabIndex = 11
        '
        'BdgCICosteEstanciaHist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(765, 524)
        Me.EntityName = "BdgVinoCentro"
        Me.KeyField = "IDVinoCentro"
        Me.Name = "BdgCICosteEstanciaHist"
        Me.ViewName = "frmBdgCICosteEstanciaHist"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbDepositoDesde, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbDepositoHasta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbNave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoDeposito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
