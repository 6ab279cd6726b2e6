Partial Class BdgCIDepositos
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
    Friend WithEvents lblNOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advNOperacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDEstadoVino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxIDNave As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblNave As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxIDDepositoDesde As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblDepositoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDepositoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxIDDepositoHasta As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxTipoDeposito As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblTipoDeposito As Cyrinex.Expertis.Engine.UI.Label

    Friend WithEvents lblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEstadoVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOcupacion As Cyrinex.Expertis.Engine.UI.Label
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
    Friend WithEvents cbxOcupacion As Cyrinex.Expertis.Engine.UI.ComboBox
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim cbxOcupacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cbxActivo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cbxEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cbxIDNave_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cbxIDDepositoHasta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cbxIDDepositoDesde_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cbxTipoDeposito_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Grid_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cbxIDNave_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cbxIDDepositoDesde_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cbxIDDepositoHasta_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cbxTipoDeposito_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cbxOcupacion_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cbxActivo_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIDepositos))
        cbxEstado_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxIDNave = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblNave = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxIDDepositoDesde = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblDepositoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDepositoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxIDDepositoHasta = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxTipoDeposito = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoDeposito = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.advNOperacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDEstadoVino = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblEstadoVino = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblOcupacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxOcupacion = New Cyrinex.Expertis.Engine.UI.ComboBox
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
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxIDNave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDDepositoDesde, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDDepositoHasta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTipoDeposito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxOcupacion, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.FilterPanel.Controls.Add(Me.cbxOcupacion)
        Me.FilterPanel.Controls.Add(Me.lblOcupacion)
        Me.FilterPanel.Controls.Add(Me.lblLote)
        Me.FilterPanel.Controls.Add(Me.txtLote)
        Me.FilterPanel.Controls.Add(Me.lblEstadoVino)
        Me.FilterPanel.Controls.Add(Me.lblSubFamilia)
        Me.FilterPanel.Controls.Add(Me.lblFamilia)
        Me.FilterPanel.Controls.Add(Me.lblTipo)
        Me.FilterPanel.Controls.Add(Me.advSubFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
        Me.FilterPanel.Controls.Add(Me.advNOperacion)
        Me.FilterPanel.Controls.Add(Me.lblTipoDeposito)
        Me.FilterPanel.Controls.Add(Me.cbxTipoDeposito)
        Me.FilterPanel.Controls.Add(Me.AdvIDArticulo)
        Me.FilterPanel.Controls.Add(Me.lblDepositoHasta)
        Me.FilterPanel.Controls.Add(Me.cbxIDDepositoHasta)
        Me.FilterPanel.Controls.Add(Me.lblDepositoDesde)
        Me.FilterPanel.Controls.Add(Me.cbxIDDepositoDesde)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Controls.Add(Me.lblNave)
        Me.FilterPanel.Controls.Add(Me.cbxIDNave)
        Me.FilterPanel.Controls.Add(Me.lblNOperacion)
        Me.FilterPanel.Controls.Add(Me.advIDEstadoVino)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 222)
        Me.FilterPanel.Size = New System.Drawing.Size(763, 199)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(763, 222)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "BdgDeposito"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 3
        Me.Grid.KeyField = "IDDeposito"
        Me.Grid.Size = New System.Drawing.Size(763, 222)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "frmBdgCIDepositos"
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
        Me.MainPanel.Size = New System.Drawing.Size(763, 421)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(763, 421)
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(14, 73)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 0
        Me.lblArticulo.Text = "Artículo"
        '
        'cbxIDNave
        '
        cbxIDNave_DesignTimeLayout.LayoutString = resources.GetString("cbxIDNave_DesignTimeLayout.LayoutString")
        Me.cbxIDNave.DesignTimeLayout = cbxIDNave_DesignTimeLayout
        Me.cbxIDNave.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDNave.DisplayMember = "IDNave"
        Me.cbxIDNave.EntityName = "BdgNave"
        Me.cbxIDNave.Location = New System.Drawing.Point(101, 21)
        Me.cbxIDNave.Name = "cbxIDNave"
        Me.cbxIDNave.SecondaryDataFields = "IDNave"
        Me.cbxIDNave.SelectedIndex = -1
        Me.cbxIDNave.SelectedItem = Nothing
        Me.cbxIDNave.Size = New System.Drawing.Size(130, 21)
        Me.cbxIDNave.TabIndex = 0
        Me.cbxIDNave.ValueMember = "IDNave"
        '
        'lblNave
        '
        Me.lblNave.Location = New System.Drawing.Point(14, 25)
        Me.lblNave.Name = "lblNave"
        Me.lblNave.Size = New System.Drawing.Size(36, 13)
        Me.lblNave.TabIndex = 4
        Me.lblNave.Text = "Nave"
        '
        'cbxIDDepositoDesde
        '
        cbxIDDepositoDesde_DesignTimeLayout.LayoutString = resources.GetString("cbxIDDepositoDesde_DesignTimeLayout.LayoutString")
        Me.cbxIDDepositoDesde.DesignTimeLayout = cbxIDDepositoDesde_DesignTimeLayout
        Me.cbxIDDepositoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDDepositoDesde.DisplayMember = "IDDeposito"
        Me.cbxIDDepositoDesde.EntityName = "BdgDeposito"
        Me.cbxIDDepositoDesde.Location = New System.Drawing.Point(101, 45)
        Me.cbxIDDepositoDesde.Name = "cbxIDDepositoDesde"
        Me.cbxIDDepositoDesde.SecondaryDataFields = "IDDeposito"
        Me.cbxIDDepositoDesde.SelectedIndex = -1
        Me.cbxIDDepositoDesde.SelectedItem = Nothing
        Me.cbxIDDepositoDesde.Size = New System.Drawing.Size(130, 21)
        Me.cbxIDDepositoDesde.TabIndex = 3
        Me.cbxIDDepositoDesde.ValueMember = "IDDeposito"
        '
        'lblDepositoDesde
        '
        Me.lblDepositoDesde.Location = New System.Drawing.Point(14, 49)
        Me.lblDepositoDesde.Name = "lblDepositoDesde"
        Me.lblDepositoDesde.Size = New System.Drawing.Size(83, 13)
        Me.lblDepositoDesde.TabIndex = 6
        Me.lblDepositoDesde.Text = "Depósito > ="
        '
        'lblDepositoHasta
        '
        Me.lblDepositoHasta.Location = New System.Drawing.Point(255, 49)
        Me.lblDepositoHasta.Name = "lblDepositoHasta"
        Me.lblDepositoHasta.Size = New System.Drawing.Size(83, 13)
        Me.lblDepositoHasta.TabIndex = 8
        Me.lblDepositoHasta.Text = "Depósito < ="
        '
        'cbxIDDepositoHasta
        '
        cbxIDDepositoHasta_DesignTimeLayout.LayoutString = resources.GetString("cbxIDDepositoHasta_DesignTimeLayout.LayoutString")
        Me.cbxIDDepositoHasta.DesignTimeLayout = cbxIDDepositoHasta_DesignTimeLayout
        Me.cbxIDDepositoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDDepositoHasta.DisplayMember = "IDDeposito"
        Me.cbxIDDepositoHasta.EntityName = "BdgDeposito"
        Me.cbxIDDepositoHasta.Location = New System.Drawing.Point(359, 45)
        Me.cbxIDDepositoHasta.Name = "cbxIDDepositoHasta"
        Me.cbxIDDepositoHasta.SecondaryDataFields = "IDDeposito"
        Me.cbxIDDepositoHasta.SelectedIndex = -1
        Me.cbxIDDepositoHasta.SelectedItem = Nothing
        Me.cbxIDDepositoHasta.Size = New System.Drawing.Size(130, 21)
        Me.cbxIDDepositoHasta.TabIndex = 4
        Me.cbxIDDepositoHasta.ValueMember = "IDDeposito"
        '
        'AdvIDArticulo
        '
        Me.AdvIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.Location = New System.Drawing.Point(101, 68)
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(130, 23)
        Me.AdvIDArticulo.TabIndex = 6
        '
        'cbxTipoDeposito
        '
        cbxTipoDeposito_DesignTimeLayout.LayoutString = resources.GetString("cbxTipoDeposito_DesignTimeLayout.LayoutString")
        Me.cbxTipoDeposito.DesignTimeLayout = cbxTipoDeposito_DesignTimeLayout
        Me.cbxTipoDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoDeposito.Location = New System.Drawing.Point(359, 21)
        Me.cbxTipoDeposito.Name = "cbxTipoDeposito"
        Me.cbxTipoDeposito.SelectedIndex = -1
        Me.cbxTipoDeposito.SelectedItem = Nothing
        Me.cbxTipoDeposito.Size = New System.Drawing.Size(130, 21)
        Me.cbxTipoDeposito.TabIndex = 1
        '
        'lblTipoDeposito
        '
        Me.lblTipoDeposito.Location = New System.Drawing.Point(255, 25)
        Me.lblTipoDeposito.Name = "lblTipoDeposito"
        Me.lblTipoDeposito.Size = New System.Drawing.Size(85, 13)
        Me.lblTipoDeposito.TabIndex = 11
        Me.lblTipoDeposito.Text = "Tipo Depósito"
        '
        'lblNOperacion
        '
        Me.lblNOperacion.Location = New System.Drawing.Point(521, 25)
        Me.lblNOperacion.Name = "lblNOperacion"
        Me.lblNOperacion.Size = New System.Drawing.Size(65, 13)
        Me.lblNOperacion.TabIndex = 12
        Me.lblNOperacion.Text = "Operación"
        '
        'advNOperacion
        '
        Me.TryDataBinding(Me.advNOperacion, New System.Windows.Forms.Binding("Text", Me, "NOperacion", True))
        Me.advNOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.advNOperacion.EntityName = "BdgOperacion"
        Me.advNOperacion.Location = New System.Drawing.Point(625, 20)
        Me.advNOperacion.Name = "advNOperacion"
        Me.advNOperacion.SecondaryDataFields = "NOperacion"
        Me.advNOperacion.Size = New System.Drawing.Size(130, 23)
        Me.advNOperacion.TabIndex = 2
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(101, 93)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(130, 23)
        Me.AdvTipo.TabIndex = 9
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(359, 93)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(130, 23)
        Me.AdvFamilia.TabIndex = 10
        '
        'advSubFamilia
        '
        Me.advSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advSubFamilia.EntityName = "SubFamilia"
        Me.advSubFamilia.Location = New System.Drawing.Point(625, 93)
        Me.advSubFamilia.Name = "advSubFamilia"
        Me.advSubFamilia.SecondaryDataFields = "IdSubFamilia"
        Me.advSubFamilia.Size = New System.Drawing.Size(130, 23)
        Me.advSubFamilia.TabIndex = 11
        '
        'lblTipo
        '
        Me.lblTipo.Location = New System.Drawing.Point(14, 98)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblTipo.TabIndex = 17
        Me.lblTipo.Text = "Tipo"
        '
        'lblFamilia
        '
        Me.lblFamilia.Location = New System.Drawing.Point(255, 98)
        Me.lblFamilia.Name = "lblFamilia"
        Me.lblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFamilia.TabIndex = 18
        Me.lblFamilia.Text = "Familia"
        '
        'lblSubFamilia
        '
        Me.lblSubFamilia.Location = New System.Drawing.Point(521, 98)
        Me.lblSubFamilia.Name = "lblSubFamilia"
        Me.lblSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.lblSubFamilia.TabIndex = 19
        Me.lblSubFamilia.Text = "SubFamilia"
        '
        'advIDEstadoVino
        '
        Me.advIDEstadoVino.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEstadoVino.EntityName = "BdgEstadoVino"
        Me.advIDEstadoVino.Location = New System.Drawing.Point(625, 68)
        Me.advIDEstadoVino.Name = "advIDEstadoVino"
        Me.advIDEstadoVino.SecondaryDataFields = "IDEstadoVino"
        Me.advIDEstadoVino.Size = New System.Drawing.Size(130, 23)
        Me.advIDEstadoVino.TabIndex = 8
        '
        'lblEstadoVino
        '
        Me.lblEstadoVino.Location = New System.Drawing.Point(521, 73)
        Me.lblEstadoVino.Name = "lblEstadoVino"
        Me.lblEstadoVino.Size = New System.Drawing.Size(74, 13)
        Me.lblEstadoVino.TabIndex = 20
        Me.lblEstadoVino.Text = "Estado Vino"
        '
        'lblLote
        '
        Me.lblLote.Location = New System.Drawing.Point(255, 73)
        Me.lblLote.Name = "lblLote"
        Me.lblLote.Size = New System.Drawing.Size(31, 13)
        Me.lblLote.TabIndex = 86
        Me.lblLote.Text = "Lote"
        '
        'txtLote
        '
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Location = New System.Drawing.Point(359, 69)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(130, 21)
        Me.txtLote.TabIndex = 7
        '
        'lblOcupacion
        '
        Me.lblOcupacion.Location = New System.Drawing.Point(521, 49)
        Me.lblOcupacion.Name = "lblOcupacion"
        Me.lblOcupacion.Size = New System.Drawing.Size(66, 13)
        Me.lblOcupacion.TabIndex = 87
        Me.lblOcupacion.Text = "Ocupación"
        '
        'cbxOcupacion
        '
        cbxOcupacion_DesignTimeLayout.LayoutString = resources.GetString("cbxOcupacion_DesignTimeLayout.LayoutString")
        Me.cbxOcupacion.DesignTimeLayout = cbxOcupacion_DesignTimeLayout
        Me.cbxOcupacion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxOcupacion.Location = New System.Drawing.Point(625, 45)
        Me.cbxOcupacion.Name = "cbxOcupacion"
        Me.cbxOcupacion.SelectedIndex = -1
        Me.cbxOcupacion.SelectedItem = Nothing
        Me.cbxOcupacion.Size = New System.Drawing.Size(130, 21)
        Me.cbxOcupacion.TabIndex = 5
        '
        'advEmpresa
        '
        Me.advEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advEmpresa.EntityName = "RHEmpresa"
        Me.advEmpresa.Location = New System.Drawing.Point(625, 166)
        Me.advEmpresa.Name = "advEmpresa"
        Me.advEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advEmpresa.Size = New System.Drawing.Size(130, 23)
        Me.advEmpresa.TabIndex = 19
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(521, 171)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 129
        Me.lblEmpresa.Text = "Empresa"
        '
        'advFormato
        '
        Me.advFormato.DisabledBackColor = System.Drawing.Color.White
        Me.advFormato.EntityName = "BdgFormato"
        Me.advFormato.Location = New System.Drawing.Point(359, 166)
        Me.advFormato.Name = "advFormato"
        Me.advFormato.SecondaryDataFields = "IDFormato"
        Me.advFormato.Size = New System.Drawing.Size(130, 23)
        Me.advFormato.TabIndex = 18
        '
        'lblFormato
        '
        Me.lblFormato.Location = New System.Drawing.Point(255, 172)
        Me.lblFormato.Name = "lblFormato"
        Me.lblFormato.Size = New System.Drawing.Size(54, 13)
        Me.lblFormato.TabIndex = 128
        Me.lblFormato.Text = "Formato"
        '
        'advCategoria
        '
        Me.advCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.advCategoria.EntityName = "BdgCategoriaVino"
        Me.advCategoria.Location = New System.Drawing.Point(101, 166)
        Me.advCategoria.Name = "advCategoria"
        Me.advCategoria.SecondaryDataFields = "IDCategoriaVino"
        Me.advCategoria.Size = New System.Drawing.Size(130, 23)
        Me.advCategoria.TabIndex = 17
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(14, 172)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblCategoria.TabIndex = 127
        Me.lblCategoria.Text = "Categoría"
        '
        'advMarca
        '
        Me.advMarca.DisabledBackColor = System.Drawing.Color.White
        Me.advMarca.EntityName = "MarcaComercial"
        Me.advMarca.Location = New System.Drawing.Point(625, 141)
        Me.advMarca.Name = "advMarca"
        Me.advMarca.SecondaryDataFields = "IDMarcaComercial"
        Me.advMarca.Size = New System.Drawing.Size(130, 23)
        Me.advMarca.TabIndex = 16
        '
        'lblMarca
        '
        Me.lblMarca.Location = New System.Drawing.Point(521, 146)
        Me.lblMarca.Name = "lblMarca"
        Me.lblMarca.Size = New System.Drawing.Size(41, 13)
        Me.lblMarca.TabIndex = 126
        Me.lblMarca.Text = "Marca"
        '
        'advColor
        '
        Me.advColor.DisabledBackColor = System.Drawing.Color.White
        Me.advColor.EntityName = "BdgColorVino"
        Me.advColor.Location = New System.Drawing.Point(359, 141)
        Me.advColor.Name = "advColor"
        Me.advColor.SecondaryDataFields = "IDColorVino"
        Me.advColor.Size = New System.Drawing.Size(130, 23)
        Me.advColor.TabIndex = 15
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(255, 146)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(67, 13)
        Me.lblColor.TabIndex = 125
        Me.lblColor.Text = "Color Vino"
        '
        'advAnada
        '
        Me.advAnada.DisabledBackColor = System.Drawing.Color.White
        Me.advAnada.EntityName = "BdgAnada"
        Me.advAnada.Location = New System.Drawing.Point(101, 141)
        Me.advAnada.Name = "advAnada"
        Me.advAnada.SecondaryDataFields = "IDAnada"
        Me.advAnada.Size = New System.Drawing.Size(130, 23)
        Me.advAnada.TabIndex = 14
        '
        'lblAnada
        '
        Me.lblAnada.Location = New System.Drawing.Point(14, 146)
        Me.lblAnada.Name = "lblAnada"
        Me.lblAnada.Size = New System.Drawing.Size(43, 13)
        Me.lblAnada.TabIndex = 124
        Me.lblAnada.Text = "Añada"
        '
        'cbxActivo
        '
        cbxActivo_DesignTimeLayout.LayoutString = resources.GetString("cbxActivo_DesignTimeLayout.LayoutString")
        Me.cbxActivo.DesignTimeLayout = cbxActivo_DesignTimeLayout
        Me.cbxActivo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxActivo.Location = New System.Drawing.Point(359, 118)
        Me.cbxActivo.Name = "cbxActivo"
        Me.cbxActivo.SelectedIndex = -1
        Me.cbxActivo.SelectedItem = Nothing
        Me.cbxActivo.Size = New System.Drawing.Size(130, 21)
        Me.cbxActivo.TabIndex = 13
        '
        'cbxEstado
        '
        cbxEstado_DesignTimeLayout.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = cbxEstado_DesignTimeLayout
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.DisplayMember = "IDEstado"
        Me.cbxEstado.EntityName = "ArticuloEstado"
        Me.cbxEstado.Location = New System.Drawing.Point(101, 118)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.SecondaryDataFields = "IDEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(130, 21)
        Me.cbxEstado.TabIndex = 12
        Me.cbxEstado.ValueMember = "IDEstado"
        '
        'lblActivo
        '
        Me.lblActivo.Location = New System.Drawing.Point(255, 122)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblActivo.TabIndex = 123
        Me.lblActivo.Text = "Activo"
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(14, 122)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 122
        Me.lblEstado.Text = "Estado"
        '
        'BdgCIDepositos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(771, 509)
        Me.EntityName = "BdgDeposito"
        Me.KeyField = "IDDeposito"
        Me.Name = "BdgCIDepositos"
        Me.ViewName = "frmBdgCIDepositos"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxIDNave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDDepositoDesde, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDDepositoHasta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTipoDeposito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxOcupacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
