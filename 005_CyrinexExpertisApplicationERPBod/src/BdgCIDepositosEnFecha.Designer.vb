Partial Class BdgCIDepositosEnFecha
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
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
    Friend WithEvents lblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaInventario As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaInventario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblValorado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxValorado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents PanelTotales As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ntbTotalImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalImporte As Cyrinex.Expertis.Engine.UI.Label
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
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents chkVerDetalleVinos As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ntbTotalLitros As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalLitros As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIDepositosEnFecha))
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxIDNave_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxIDDepositoDesde_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxIDDepositoHasta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxTipoDeposito_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxValorado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxActivo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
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
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chkVerDetalleVinos = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblValorado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxValorado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxFechaInventario = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaInventario = New Cyrinex.Expertis.Engine.UI.Label
        Me.PanelTotales = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ntbTotalLitros = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalLitros = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbTotalImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalImporte = New Cyrinex.Expertis.Engine.UI.Label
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
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.AdvIDAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxIDNave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDDepositoDesde, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDDepositoHasta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTipoDeposito, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        CType(Me.cbxValorado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTotales.SuspendLayout()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.AdvIDAlmacen)
        Me.FilterPanel.Controls.Add(Me.lblIDAlmacen)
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
        Me.FilterPanel.Controls.Add(Me.lblLote)
        Me.FilterPanel.Controls.Add(Me.txtLote)
        Me.FilterPanel.Controls.Add(Me.lblSubFamilia)
        Me.FilterPanel.Controls.Add(Me.lblFamilia)
        Me.FilterPanel.Controls.Add(Me.lblTipo)
        Me.FilterPanel.Controls.Add(Me.advSubFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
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
        Me.FilterPanel.Location = New System.Drawing.Point(0, 349)
        Me.FilterPanel.Size = New System.Drawing.Size(765, 190)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.PanelTotales)
        Me.CIMntoGridPanel.Controls.Add(Me.Panel1)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(765, 349)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Panel1, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.PanelTotales, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDVino"
        Me.Grid.Location = New System.Drawing.Point(0, 37)
        Me.Grid.Size = New System.Drawing.Size(765, 271)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = ""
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
        Me.MainPanel.Size = New System.Drawing.Size(765, 539)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(765, 539)
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(10, 67)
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
        Me.cbxIDNave.Location = New System.Drawing.Point(98, 16)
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
        Me.lblNave.Location = New System.Drawing.Point(10, 20)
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
        Me.cbxIDDepositoDesde.Location = New System.Drawing.Point(98, 39)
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
        Me.lblDepositoDesde.Location = New System.Drawing.Point(10, 43)
        Me.lblDepositoDesde.Name = "lblDepositoDesde"
        Me.lblDepositoDesde.Size = New System.Drawing.Size(83, 13)
        Me.lblDepositoDesde.TabIndex = 6
        Me.lblDepositoDesde.Text = "Depósito > ="
        '
        'lblDepositoHasta
        '
        Me.lblDepositoHasta.Location = New System.Drawing.Point(252, 43)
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
        Me.cbxIDDepositoHasta.Location = New System.Drawing.Point(356, 39)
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
        Me.AdvIDArticulo.Location = New System.Drawing.Point(98, 62)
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
        Me.cbxTipoDeposito.Location = New System.Drawing.Point(356, 16)
        Me.cbxTipoDeposito.Name = "cbxTipoDeposito"
        Me.cbxTipoDeposito.SelectedIndex = -1
        Me.cbxTipoDeposito.SelectedItem = Nothing
        Me.cbxTipoDeposito.Size = New System.Drawing.Size(130, 21)
        Me.cbxTipoDeposito.TabIndex = 1
        '
        'lblTipoDeposito
        '
        Me.lblTipoDeposito.Location = New System.Drawing.Point(252, 20)
        Me.lblTipoDeposito.Name = "lblTipoDeposito"
        Me.lblTipoDeposito.Size = New System.Drawing.Size(85, 13)
        Me.lblTipoDeposito.TabIndex = 11
        Me.lblTipoDeposito.Text = "Tipo Depósito"
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(98, 87)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(130, 23)
        Me.AdvTipo.TabIndex = 9
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(356, 87)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(130, 23)
        Me.AdvFamilia.TabIndex = 10
        '
        'advSubFamilia
        '
        Me.advSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advSubFamilia.EntityName = "SubFamilia"
        Me.advSubFamilia.Location = New System.Drawing.Point(622, 87)
        Me.advSubFamilia.Name = "advSubFamilia"
        Me.advSubFamilia.SecondaryDataFields = "IdSubFamilia"
        Me.advSubFamilia.Size = New System.Drawing.Size(130, 23)
        Me.advSubFamilia.TabIndex = 11
        '
        'lblTipo
        '
        Me.lblTipo.Location = New System.Drawing.Point(10, 92)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblTipo.TabIndex = 17
        Me.lblTipo.Text = "Tipo"
        '
        'lblFamilia
        '
        Me.lblFamilia.Location = New System.Drawing.Point(252, 92)
        Me.lblFamilia.Name = "lblFamilia"
        Me.lblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFamilia.TabIndex = 18
        Me.lblFamilia.Text = "Familia"
        '
        'lblSubFamilia
        '
        Me.lblSubFamilia.Location = New System.Drawing.Point(518, 92)
        Me.lblSubFamilia.Name = "lblSubFamilia"
        Me.lblSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.lblSubFamilia.TabIndex = 19
        Me.lblSubFamilia.Text = "SubFamilia"
        '
        'lblLote
        '
        Me.lblLote.Location = New System.Drawing.Point(252, 67)
        Me.lblLote.Name = "lblLote"
        Me.lblLote.Size = New System.Drawing.Size(31, 13)
        Me.lblLote.TabIndex = 86
        Me.lblLote.Text = "Lote"
        '
        'txtLote
        '
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Location = New System.Drawing.Point(356, 63)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(130, 21)
        Me.txtLote.TabIndex = 7
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkVerDetalleVinos)
        Me.Panel1.Controls.Add(Me.lblValorado)
        Me.Panel1.Controls.Add(Me.cbxValorado)
        Me.Panel1.Controls.Add(Me.cbxFechaInventario)
        Me.Panel1.Controls.Add(Me.lblFechaInventario)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(765, 37)
        Me.Panel1.TabIndex = 1
        '
        'chkVerDetalleVinos
        '
        Me.chkVerDetalleVinos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVerDetalleVinos.Location = New System.Drawing.Point(622, 6)
        Me.chkVerDetalleVinos.Name = "chkVerDetalleVinos"
        Me.chkVerDetalleVinos.Size = New System.Drawing.Size(130, 23)
        Me.chkVerDetalleVinos.TabIndex = 96
        Me.chkVerDetalleVinos.Text = "Ver Detalle Vinos"
        '
        'lblValorado
        '
        Me.lblValorado.Location = New System.Drawing.Point(353, 12)
        Me.lblValorado.Name = "lblValorado"
        Me.lblValorado.Size = New System.Drawing.Size(57, 13)
        Me.lblValorado.TabIndex = 95
        Me.lblValorado.Text = "Valorado"
        '
        'cbxValorado
        '
        cbxValorado_DesignTimeLayout.LayoutString = resources.GetString("cbxValorado_DesignTimeLayout.LayoutString")
        Me.cbxValorado.DesignTimeLayout = cbxValorado_DesignTimeLayout
        Me.cbxValorado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxValorado.Location = New System.Drawing.Point(420, 8)
        Me.cbxValorado.Name = "cbxValorado"
        Me.cbxValorado.SelectedIndex = -1
        Me.cbxValorado.SelectedItem = Nothing
        Me.cbxValorado.Size = New System.Drawing.Size(60, 21)
        Me.cbxValorado.TabIndex = 1
        '
        'cbxFechaInventario
        '
        Me.cbxFechaInventario.DateFormat = Janus.Windows.CalendarCombo.DateFormat.DateTime
        Me.cbxFechaInventario.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInventario.Location = New System.Drawing.Point(166, 8)
        Me.cbxFechaInventario.Name = "cbxFechaInventario"
        Me.cbxFechaInventario.Size = New System.Drawing.Size(164, 21)
        Me.cbxFechaInventario.TabIndex = 0
        '
        'lblFechaInventario
        '
        Me.lblFechaInventario.Location = New System.Drawing.Point(58, 12)
        Me.lblFechaInventario.Name = "lblFechaInventario"
        Me.lblFechaInventario.Size = New System.Drawing.Size(103, 13)
        Me.lblFechaInventario.TabIndex = 93
        Me.lblFechaInventario.Text = "Fecha Inventario"
        '
        'PanelTotales
        '
        Me.PanelTotales.Controls.Add(Me.ntbTotalLitros)
        Me.PanelTotales.Controls.Add(Me.lblTotalLitros)
        Me.PanelTotales.Controls.Add(Me.ntbTotalImporte)
        Me.PanelTotales.Controls.Add(Me.lblTotalImporte)
        Me.PanelTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelTotales.Location = New System.Drawing.Point(0, 308)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Size = New System.Drawing.Size(765, 41)
        Me.PanelTotales.TabIndex = 2
        Me.PanelTotales.TabStop = False
        Me.PanelTotales.Text = "Totales"
        '
        'ntbTotalLitros
        '
        Me.ntbTotalLitros.DisabledBackColor = System.Drawing.Color.White
        Me.ntbTotalLitros.Enabled = False
        Me.ntbTotalLitros.Location = New System.Drawing.Point(356, 14)
        Me.ntbTotalLitros.Name = "ntbTotalLitros"
        Me.ntbTotalLitros.Size = New System.Drawing.Size(130, 21)
        Me.ntbTotalLitros.TabIndex = 9
        '
        'lblTotalLitros
        '
        Me.lblTotalLitros.Location = New System.Drawing.Point(252, 18)
        Me.lblTotalLitros.Name = "lblTotalLitros"
        Me.lblTotalLitros.Size = New System.Drawing.Size(38, 13)
        Me.lblTotalLitros.TabIndex = 8
        Me.lblTotalLitros.Text = "Litros"
        '
        'ntbTotalImporte
        '
        Me.ntbTotalImporte.DisabledBackColor = System.Drawing.Color.White
        Me.ntbTotalImporte.Enabled = False
        Me.ntbTotalImporte.Location = New System.Drawing.Point(622, 14)
        Me.ntbTotalImporte.Name = "ntbTotalImporte"
        Me.ntbTotalImporte.Size = New System.Drawing.Size(130, 21)
        Me.ntbTotalImporte.TabIndex = 7
        '
        'lblTotalImporte
        '
        Me.lblTotalImporte.Location = New System.Drawing.Point(518, 18)
        Me.lblTotalImporte.Name = "lblTotalImporte"
        Me.lblTotalImporte.Size = New System.Drawing.Size(53, 13)
        Me.lblTotalImporte.TabIndex = 0
        Me.lblTotalImporte.Text = "Importe"
        '
        'advEmpresa
        '
        Me.advEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advEmpresa.EntityName = "RHEmpresa"
        Me.advEmpresa.Location = New System.Drawing.Point(622, 160)
        Me.advEmpresa.Name = "advEmpresa"
        Me.advEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advEmpresa.Size = New System.Drawing.Size(130, 23)
        Me.advEmpresa.TabIndex = 20
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(518, 165)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 129
        Me.lblEmpresa.Text = "Empresa"
        '
        'advFormato
        '
        Me.advFormato.DisabledBackColor = System.Drawing.Color.White
        Me.advFormato.EntityName = "BdgFormato"
        Me.advFormato.Location = New System.Drawing.Point(356, 160)
        Me.advFormato.Name = "advFormato"
        Me.advFormato.SecondaryDataFields = "IDFormato"
        Me.advFormato.Size = New System.Drawing.Size(130, 23)
        Me.advFormato.TabIndex = 19
        '
        'lblFormato
        '
        Me.lblFormato.Location = New System.Drawing.Point(252, 166)
        Me.lblFormato.Name = "lblFormato"
        Me.lblFormato.Size = New System.Drawing.Size(54, 13)
        Me.lblFormato.TabIndex = 128
        Me.lblFormato.Text = "Formato"
        '
        'advCategoria
        '
        Me.advCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.advCategoria.EntityName = "BdgCategoriaVino"
        Me.advCategoria.Location = New System.Drawing.Point(98, 160)
        Me.advCategoria.Name = "advCategoria"
        Me.advCategoria.SecondaryDataFields = "IDCategoriaVino"
        Me.advCategoria.Size = New System.Drawing.Size(130, 23)
        Me.advCategoria.TabIndex = 18
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(10, 166)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblCategoria.TabIndex = 127
        Me.lblCategoria.Text = "Categoría"
        '
        'advMarca
        '
        Me.advMarca.DisabledBackColor = System.Drawing.Color.White
        Me.advMarca.EntityName = "MarcaComercial"
        Me.advMarca.Location = New System.Drawing.Point(622, 135)
        Me.advMarca.Name = "advMarca"
        Me.advMarca.SecondaryDataFields = "IDMarcaComercial"
        Me.advMarca.Size = New System.Drawing.Size(130, 23)
        Me.advMarca.TabIndex = 17
        '
        'lblMarca
        '
        Me.lblMarca.Location = New System.Drawing.Point(518, 140)
        Me.lblMarca.Name = "lblMarca"
        Me.lblMarca.Size = New System.Drawing.Size(41, 13)
        Me.lblMarca.TabIndex = 126
        Me.lblMarca.Text = "Marca"
        '
        'advColor
        '
        Me.advColor.DisabledBackColor = System.Drawing.Color.White
        Me.advColor.EntityName = "BdgColorVino"
        Me.advColor.Location = New System.Drawing.Point(356, 135)
        Me.advColor.Name = "advColor"
        Me.advColor.SecondaryDataFields = "IDColorVino"
        Me.advColor.Size = New System.Drawing.Size(130, 23)
        Me.advColor.TabIndex = 16
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(252, 140)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(67, 13)
        Me.lblColor.TabIndex = 125
        Me.lblColor.Text = "Color Vino"
        '
        'advAnada
        '
        Me.advAnada.DisabledBackColor = System.Drawing.Color.White
        Me.advAnada.EntityName = "BdgAnada"
        Me.advAnada.Location = New System.Drawing.Point(98, 135)
        Me.advAnada.Name = "advAnada"
        Me.advAnada.SecondaryDataFields = "IDAnada"
        Me.advAnada.Size = New System.Drawing.Size(130, 23)
        Me.advAnada.TabIndex = 15
        '
        'lblAnada
        '
        Me.lblAnada.Location = New System.Drawing.Point(10, 140)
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
        Me.cbxActivo.Location = New System.Drawing.Point(356, 112)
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
        Me.cbxEstado.Location = New System.Drawing.Point(98, 112)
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
        Me.lblActivo.Location = New System.Drawing.Point(252, 116)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblActivo.TabIndex = 123
        Me.lblActivo.Text = "Activo"
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(10, 116)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 122
        Me.lblEstado.Text = "Estado"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "recycle.ico")
        '
        'AdvIDAlmacen
        '
        Me.AdvIDAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDAlmacen.EntityName = "Almacen"
        Me.AdvIDAlmacen.Location = New System.Drawing.Point(622, 15)
        Me.AdvIDAlmacen.Name = "AdvIDAlmacen"
        Me.AdvIDAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.AdvIDAlmacen.Size = New System.Drawing.Size(130, 23)
        Me.AdvIDAlmacen.TabIndex = 2
        '
        'lblIDAlmacen
        '
        Me.lblIDAlmacen.Location = New System.Drawing.Point(518, 20)
        Me.lblIDAlmacen.Name = "lblIDAlmacen"
        Me.lblIDAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.lblIDAlmacen.TabIndex = 130
        Me.lblIDAlmacen.Text = "Almacén"
        '
        'BdgCIDepositosEnFecha
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(773, 627)
        Me.EntityName = ""
        Me.KeyField = "IDVino"
        Me.Name = "BdgCIDepositosEnFecha"
        Me.UseCheck = True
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
        CType(Me.cbxIDNave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDDepositoDesde, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDDepositoHasta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTipoDeposito, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cbxValorado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTotales.ResumeLayout(False)
        Me.PanelTotales.PerformLayout()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
