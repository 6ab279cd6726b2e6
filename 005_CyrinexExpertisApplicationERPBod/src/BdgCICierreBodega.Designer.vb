Partial Class BdgCICierreBodega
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

    Friend WithEvents lblNOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advNOperacion As Cyrinex.Expertis.Engine.UI.AdvSearch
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
    Friend WithEvents lblEstadoVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxOcupacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFechaCierre As Cyrinex.Expertis.Engine.UI.Label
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
    Public WithEvents advSubfamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblIDSubfamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PanelCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cbxFechaCierreBodega As Cyrinex.Expertis.Engine.UI.ComboBox

    'El Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout8 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout6 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout7 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout10 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout9 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCICierreBodega))
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxIDNave = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblNave = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxIDDepositoDesde = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblDepositoDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblDepositoHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxIDDepositoHasta = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.cbxTipoDeposito = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblTipoDeposito = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblNOperacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advNOperacion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.advIDEstadoVino = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblEstadoVino = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblLote = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblOcupacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxOcupacion = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblFechaCierre = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaCierreBodega = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.advEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advFormato = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFormato = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advCategoria = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblCategoria = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advMarca = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblMarca = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advColor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblColor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advAnada = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblAnada = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxActivo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblActivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advSubfamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.advFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.advTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIDSubfamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.PanelCabecera = New Cyrinex.Expertis.Engine.UI.Panel()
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
        CType(Me.cbxOcupacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxFechaCierreBodega, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCabecera.suspendlayout()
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
        Me.FilterPanel.Controls.Add(Me.advSubfamilia)
        Me.FilterPanel.Controls.Add(Me.advFamilia)
        Me.FilterPanel.Controls.Add(Me.advTipo)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.lblIDSubfamilia)
        Me.FilterPanel.Controls.Add(Me.cbxOcupacion)
        Me.FilterPanel.Controls.Add(Me.lblOcupacion)
        Me.FilterPanel.Controls.Add(Me.lblLote)
        Me.FilterPanel.Controls.Add(Me.txtLote)
        Me.FilterPanel.Controls.Add(Me.lblEstadoVino)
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
        Me.FilterPanel.Location = New System.Drawing.Point(0, 322)
        Me.FilterPanel.Size = New System.Drawing.Size(767, 196)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Location = New System.Drawing.Point(0, 36)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(767, 286)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "BdgCierreBodegaCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 3
        Me.Grid.KeyField = "IDCierreBodega"
        Me.Grid.Size = New System.Drawing.Size(767, 286)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.RowUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "frmBdgCICierreBodega"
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
        Me.MainPanel.Controls.Add(Me.PanelCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(767, 518)
        Me.MainPanel.Controls.SetChildIndex(Me.PanelCabecera, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.FilterPanel, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.CIMntoGridPanel, 0)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(767, 518)
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(8, 70)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 0
        Me.lblArticulo.Text = "Artículo"
        '
        'cbxIDNave
        '
        GridEXLayout8.LayoutString = resources.GetString("cbxIDNave_DesignTimeLayout.LayoutString")
        Me.cbxIDNave.DesignTimeLayout = GridEXLayout8
        Me.cbxIDNave.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDNave.DisplayMember = "IDNave"
        Me.cbxIDNave.EntityName = "BdgNave"
        Me.cbxIDNave.Location = New System.Drawing.Point(95, 19)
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
        Me.lblNave.Location = New System.Drawing.Point(8, 23)
        Me.lblNave.Name = "lblNave"
        Me.lblNave.Size = New System.Drawing.Size(36, 13)
        Me.lblNave.TabIndex = 4
        Me.lblNave.Text = "Nave"
        '
        'cbxIDDepositoDesde
        '
        GridEXLayout6.LayoutString = resources.GetString("cbxIDDepositoDesde_DesignTimeLayout.LayoutString")
        Me.cbxIDDepositoDesde.DesignTimeLayout = GridEXLayout6
        Me.cbxIDDepositoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDDepositoDesde.DisplayMember = "IDDeposito"
        Me.cbxIDDepositoDesde.EntityName = "BdgDeposito"
        Me.cbxIDDepositoDesde.Location = New System.Drawing.Point(95, 42)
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
        Me.lblDepositoDesde.Location = New System.Drawing.Point(8, 46)
        Me.lblDepositoDesde.Name = "lblDepositoDesde"
        Me.lblDepositoDesde.Size = New System.Drawing.Size(83, 13)
        Me.lblDepositoDesde.TabIndex = 6
        Me.lblDepositoDesde.Text = "Depósito > ="
        '
        'lblDepositoHasta
        '
        Me.lblDepositoHasta.Location = New System.Drawing.Point(249, 46)
        Me.lblDepositoHasta.Name = "lblDepositoHasta"
        Me.lblDepositoHasta.Size = New System.Drawing.Size(83, 13)
        Me.lblDepositoHasta.TabIndex = 8
        Me.lblDepositoHasta.Text = "Depósito < ="
        '
        'cbxIDDepositoHasta
        '
        GridEXLayout7.LayoutString = resources.GetString("cbxIDDepositoHasta_DesignTimeLayout.LayoutString")
        Me.cbxIDDepositoHasta.DesignTimeLayout = GridEXLayout7
        Me.cbxIDDepositoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDDepositoHasta.DisplayMember = "IDDeposito"
        Me.cbxIDDepositoHasta.EntityName = "BdgDeposito"
        Me.cbxIDDepositoHasta.Location = New System.Drawing.Point(353, 42)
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
        Me.AdvIDArticulo.Location = New System.Drawing.Point(95, 65)
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(130, 23)
        Me.AdvIDArticulo.TabIndex = 6
        '
        'cbxTipoDeposito
        '
        GridEXLayout10.LayoutString = resources.GetString("cbxTipoDeposito_DesignTimeLayout.LayoutString")
        Me.cbxTipoDeposito.DesignTimeLayout = GridEXLayout10
        Me.cbxTipoDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoDeposito.Location = New System.Drawing.Point(353, 19)
        Me.cbxTipoDeposito.Name = "cbxTipoDeposito"
        Me.cbxTipoDeposito.SelectedIndex = -1
        Me.cbxTipoDeposito.SelectedItem = Nothing
        Me.cbxTipoDeposito.Size = New System.Drawing.Size(130, 21)
        Me.cbxTipoDeposito.TabIndex = 1
        '
        'lblTipoDeposito
        '
        Me.lblTipoDeposito.Location = New System.Drawing.Point(249, 23)
        Me.lblTipoDeposito.Name = "lblTipoDeposito"
        Me.lblTipoDeposito.Size = New System.Drawing.Size(85, 13)
        Me.lblTipoDeposito.TabIndex = 11
        Me.lblTipoDeposito.Text = "Tipo Depósito"
        '
        'lblNOperacion
        '
        Me.lblNOperacion.Location = New System.Drawing.Point(515, 23)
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
        Me.advNOperacion.Location = New System.Drawing.Point(619, 18)
        Me.advNOperacion.Name = "advNOperacion"
        Me.advNOperacion.SecondaryDataFields = "NOperacion"
        Me.advNOperacion.Size = New System.Drawing.Size(130, 23)
        Me.advNOperacion.TabIndex = 2
        '
        'advIDEstadoVino
        '
        Me.advIDEstadoVino.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEstadoVino.EntityName = "BdgEstadoVino"
        Me.advIDEstadoVino.Location = New System.Drawing.Point(619, 65)
        Me.advIDEstadoVino.Name = "advIDEstadoVino"
        Me.advIDEstadoVino.SecondaryDataFields = "IDEstadoVino"
        Me.advIDEstadoVino.Size = New System.Drawing.Size(130, 23)
        Me.advIDEstadoVino.TabIndex = 8
        '
        'lblEstadoVino
        '
        Me.lblEstadoVino.Location = New System.Drawing.Point(515, 70)
        Me.lblEstadoVino.Name = "lblEstadoVino"
        Me.lblEstadoVino.Size = New System.Drawing.Size(74, 13)
        Me.lblEstadoVino.TabIndex = 20
        Me.lblEstadoVino.Text = "Estado Vino"
        '
        'lblLote
        '
        Me.lblLote.Location = New System.Drawing.Point(249, 70)
        Me.lblLote.Name = "lblLote"
        Me.lblLote.Size = New System.Drawing.Size(31, 13)
        Me.lblLote.TabIndex = 86
        Me.lblLote.Text = "Lote"
        '
        'txtLote
        '
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Location = New System.Drawing.Point(353, 66)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(130, 21)
        Me.txtLote.TabIndex = 7
        '
        'lblOcupacion
        '
        Me.lblOcupacion.Location = New System.Drawing.Point(515, 46)
        Me.lblOcupacion.Name = "lblOcupacion"
        Me.lblOcupacion.Size = New System.Drawing.Size(66, 13)
        Me.lblOcupacion.TabIndex = 87
        Me.lblOcupacion.Text = "Ocupación"
        '
        'cbxOcupacion
        '
        GridEXLayout9.LayoutString = resources.GetString("cbxOcupacion_DesignTimeLayout.LayoutString")
        Me.cbxOcupacion.DesignTimeLayout = GridEXLayout9
        Me.cbxOcupacion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxOcupacion.Location = New System.Drawing.Point(619, 42)
        Me.cbxOcupacion.Name = "cbxOcupacion"
        Me.cbxOcupacion.SelectedIndex = -1
        Me.cbxOcupacion.SelectedItem = Nothing
        Me.cbxOcupacion.Size = New System.Drawing.Size(130, 21)
        Me.cbxOcupacion.TabIndex = 5
        '
        'lblFechaCierre
        '
        Me.lblFechaCierre.Location = New System.Drawing.Point(7, 13)
        Me.lblFechaCierre.Name = "lblFechaCierre"
        Me.lblFechaCierre.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaCierre.TabIndex = 91
        Me.lblFechaCierre.Text = "Fecha Cierre"
        '
        'cbxFechaCierreBodega
        '
        GridEXLayout5.LayoutString = resources.GetString("cbxFechaCierreBodega_DesignTimeLayout.LayoutString")
        Me.cbxFechaCierreBodega.DesignTimeLayout = GridEXLayout5
        Me.cbxFechaCierreBodega.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaCierreBodega.EntityName = "BdgCierreBodegaCabecera"
        Me.cbxFechaCierreBodega.Location = New System.Drawing.Point(90, 9)
        Me.cbxFechaCierreBodega.Name = "cbxFechaCierreBodega"
        Me.cbxFechaCierreBodega.SecondaryDataFields = "FechaCierreBodega"
        Me.cbxFechaCierreBodega.SelectedIndex = -1
        Me.cbxFechaCierreBodega.SelectedItem = Nothing
        Me.cbxFechaCierreBodega.Size = New System.Drawing.Size(112, 21)
        Me.cbxFechaCierreBodega.TabIndex = 0
        '
        'advEmpresa
        '
        Me.advEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advEmpresa.EntityName = "RHEmpresa"
        Me.advEmpresa.Location = New System.Drawing.Point(619, 163)
        Me.advEmpresa.Name = "advEmpresa"
        Me.advEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advEmpresa.Size = New System.Drawing.Size(130, 23)
        Me.advEmpresa.TabIndex = 19
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(515, 168)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 113
        Me.lblEmpresa.Text = "Empresa"
        '
        'advFormato
        '
        Me.advFormato.DisabledBackColor = System.Drawing.Color.White
        Me.advFormato.EntityName = "BdgFormato"
        Me.advFormato.Location = New System.Drawing.Point(353, 163)
        Me.advFormato.Name = "advFormato"
        Me.advFormato.SecondaryDataFields = "IDFormato"
        Me.advFormato.Size = New System.Drawing.Size(130, 23)
        Me.advFormato.TabIndex = 18
        '
        'lblFormato
        '
        Me.lblFormato.Location = New System.Drawing.Point(249, 169)
        Me.lblFormato.Name = "lblFormato"
        Me.lblFormato.Size = New System.Drawing.Size(54, 13)
        Me.lblFormato.TabIndex = 112
        Me.lblFormato.Text = "Formato"
        '
        'advCategoria
        '
        Me.advCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.advCategoria.EntityName = "BdgCategoriaVino"
        Me.advCategoria.Location = New System.Drawing.Point(95, 163)
        Me.advCategoria.Name = "advCategoria"
        Me.advCategoria.SecondaryDataFields = "IDCategoriaVino"
        Me.advCategoria.Size = New System.Drawing.Size(130, 23)
        Me.advCategoria.TabIndex = 17
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(8, 169)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblCategoria.TabIndex = 111
        Me.lblCategoria.Text = "Categoría"
        '
        'advMarca
        '
        Me.advMarca.DisabledBackColor = System.Drawing.Color.White
        Me.advMarca.EntityName = "MarcaComercial"
        Me.advMarca.Location = New System.Drawing.Point(619, 138)
        Me.advMarca.Name = "advMarca"
        Me.advMarca.SecondaryDataFields = "IDMarcaComercial"
        Me.advMarca.Size = New System.Drawing.Size(130, 23)
        Me.advMarca.TabIndex = 16
        '
        'lblMarca
        '
        Me.lblMarca.Location = New System.Drawing.Point(515, 143)
        Me.lblMarca.Name = "lblMarca"
        Me.lblMarca.Size = New System.Drawing.Size(41, 13)
        Me.lblMarca.TabIndex = 110
        Me.lblMarca.Text = "Marca"
        '
        'advColor
        '
        Me.advColor.DisabledBackColor = System.Drawing.Color.White
        Me.advColor.EntityName = "BdgColorVino"
        Me.advColor.Location = New System.Drawing.Point(353, 138)
        Me.advColor.Name = "advColor"
        Me.advColor.SecondaryDataFields = "IDColorVino"
        Me.advColor.Size = New System.Drawing.Size(130, 23)
        Me.advColor.TabIndex = 15
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(249, 143)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(67, 13)
        Me.lblColor.TabIndex = 109
        Me.lblColor.Text = "Color Vino"
        '
        'advAnada
        '
        Me.advAnada.DisabledBackColor = System.Drawing.Color.White
        Me.advAnada.EntityName = "BdgAnada"
        Me.advAnada.Location = New System.Drawing.Point(95, 138)
        Me.advAnada.Name = "advAnada"
        Me.advAnada.SecondaryDataFields = "IDAnada"
        Me.advAnada.Size = New System.Drawing.Size(130, 23)
        Me.advAnada.TabIndex = 14
        '
        'lblAnada
        '
        Me.lblAnada.Location = New System.Drawing.Point(8, 143)
        Me.lblAnada.Name = "lblAnada"
        Me.lblAnada.Size = New System.Drawing.Size(43, 13)
        Me.lblAnada.TabIndex = 108
        Me.lblAnada.Text = "Añada"
        '
        'cbxActivo
        '
        GridEXLayout4.LayoutString = resources.GetString("cbxActivo_DesignTimeLayout.LayoutString")
        Me.cbxActivo.DesignTimeLayout = GridEXLayout4
        Me.cbxActivo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxActivo.Location = New System.Drawing.Point(353, 115)
        Me.cbxActivo.Name = "cbxActivo"
        Me.cbxActivo.SelectedIndex = -1
        Me.cbxActivo.SelectedItem = Nothing
        Me.cbxActivo.Size = New System.Drawing.Size(130, 21)
        Me.cbxActivo.TabIndex = 13
        '
        'cbxEstado
        '
        GridEXLayout3.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = GridEXLayout3
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.DisplayMember = "IDEstado"
        Me.cbxEstado.EntityName = "ArticuloEstado"
        Me.cbxEstado.Location = New System.Drawing.Point(95, 115)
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
        Me.lblActivo.Location = New System.Drawing.Point(249, 119)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblActivo.TabIndex = 107
        Me.lblActivo.Text = "Activo"
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(8, 119)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 106
        Me.lblEstado.Text = "Estado"
        '
        'advSubfamilia
        '
        Me.advSubfamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advSubfamilia.EntityName = "Subfamilia"
        Me.advSubfamilia.Location = New System.Drawing.Point(619, 90)
        Me.advSubfamilia.Name = "advSubfamilia"
        Me.advSubfamilia.SecondaryDataFields = "IDSubfamilia"
        Me.advSubfamilia.Size = New System.Drawing.Size(130, 23)
        Me.advSubfamilia.TabIndex = 11
        '
        'advFamilia
        '
        Me.advFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advFamilia.EntityName = "Familia"
        Me.advFamilia.Location = New System.Drawing.Point(353, 90)
        Me.advFamilia.Name = "advFamilia"
        Me.advFamilia.SecondaryDataFields = "IDFamilia"
        Me.advFamilia.Size = New System.Drawing.Size(130, 23)
        Me.advFamilia.TabIndex = 10
        '
        'advTipo
        '
        Me.advTipo.DisabledBackColor = System.Drawing.Color.White
        Me.advTipo.EntityName = "TipoArticulo"
        Me.advTipo.Location = New System.Drawing.Point(95, 90)
        Me.advTipo.Name = "advTipo"
        Me.advTipo.SecondaryDataFields = "IDTipo"
        Me.advTipo.Size = New System.Drawing.Size(130, 23)
        Me.advTipo.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(249, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 93
        Me.Label3.Text = "Familia"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "Tipo"
        '
        'lblIDSubfamilia
        '
        Me.lblIDSubfamilia.Location = New System.Drawing.Point(515, 95)
        Me.lblIDSubfamilia.Name = "lblIDSubfamilia"
        Me.lblIDSubfamilia.Size = New System.Drawing.Size(67, 13)
        Me.lblIDSubfamilia.TabIndex = 100
        Me.lblIDSubfamilia.Text = "Subfamilia"
        '
        'PanelCabecera
        '
        Me.PanelCabecera.Controls.Add(Me.lblFechaCierre)
        Me.PanelCabecera.Controls.Add(Me.cbxFechaCierreBodega)
        Me.PanelCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PanelCabecera.Name = "PanelCabecera"
        Me.PanelCabecera.Size = New System.Drawing.Size(767, 36)
        Me.PanelCabecera.TabIndex = 114
        '
        'BdgCICierreBodega
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(775, 606)
        Me.EntityName = "BdgCierreBodegaCabecera"
        Me.KeyField = "IDCierreBodega"
        Me.Name = "BdgCICierreBodega"
        Me.UseCheck = True
        Me.ViewName = "frmBdgCICierreBodega"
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
        CType(Me.cbxOcupacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxFechaCierreBodega, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCabecera.ResumeLayout(False)
        Me.PanelCabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
