<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIOperacionesPlan
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxIDDepositoDesde_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxIDDepositoHasta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxTipoDeposito_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxIDNave_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxOcupacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEstadoPlanDistinto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEstadoPlan_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxIDDepositoDesdeDest_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxIDDepositoHastaDest_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxTipoDepositoDest_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxOcupacionDest_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbNaveDest_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIOperacionesPlan))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cbxOcupacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblOcupacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEstadoVino = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoDeposito = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDepositoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDepositoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNave = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advNOperacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxTipoDeposito = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxIDDepositoHasta = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxIDDepositoDesde = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxIDNave = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.advIDEstadoVino = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFecha1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cmbEstadoPlan = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbEstadoPlanDistinto = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstadoDistinto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoDepositoDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDepositoHastaDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDepositoDesdeDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoDepositoDest = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxIDDepositoHastaDest = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxIDDepositoDesdeDest = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblLoteDest = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFamiliaDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoDest = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblArticuloDest = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtLoteDest = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.advFamiliaDest = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advTipoDest = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advArticuloDest = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxOcupacionDest = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbNaveDest = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxOcupacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTipoDeposito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDDepositoHasta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDDepositoDesde, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDNave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEstadoPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEstadoPlanDistinto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTipoDepositoDest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDDepositoHastaDest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDDepositoDesdeDest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxOcupacionDest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNaveDest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.cmbNaveDest)
        Me.FilterPanel.Controls.Add(Me.cbxOcupacionDest)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.lblLoteDest)
        Me.FilterPanel.Controls.Add(Me.lblFamiliaDestino)
        Me.FilterPanel.Controls.Add(Me.lblTipoDest)
        Me.FilterPanel.Controls.Add(Me.lblArticuloDest)
        Me.FilterPanel.Controls.Add(Me.txtLoteDest)
        Me.FilterPanel.Controls.Add(Me.advFamiliaDest)
        Me.FilterPanel.Controls.Add(Me.advTipoDest)
        Me.FilterPanel.Controls.Add(Me.advArticuloDest)
        Me.FilterPanel.Controls.Add(Me.lblTipoDepositoDestino)
        Me.FilterPanel.Controls.Add(Me.lblDepositoHastaDestino)
        Me.FilterPanel.Controls.Add(Me.lblDepositoDesdeDestino)
        Me.FilterPanel.Controls.Add(Me.cbxTipoDepositoDest)
        Me.FilterPanel.Controls.Add(Me.cbxIDDepositoHastaDest)
        Me.FilterPanel.Controls.Add(Me.cbxIDDepositoDesdeDest)
        Me.FilterPanel.Controls.Add(Me.cmbEstadoPlanDistinto)
        Me.FilterPanel.Controls.Add(Me.lblEstadoDistinto)
        Me.FilterPanel.Controls.Add(Me.cmbEstadoPlan)
        Me.FilterPanel.Controls.Add(Me.lblEstado)
        Me.FilterPanel.Controls.Add(Me.lblFecha)
        Me.FilterPanel.Controls.Add(Me.clbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFecha1)
        Me.FilterPanel.Controls.Add(Me.clbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.cbxOcupacion)
        Me.FilterPanel.Controls.Add(Me.lblOcupacion)
        Me.FilterPanel.Controls.Add(Me.lblLote)
        Me.FilterPanel.Controls.Add(Me.lblEstadoVino)
        Me.FilterPanel.Controls.Add(Me.lblFamilia)
        Me.FilterPanel.Controls.Add(Me.lblTipo)
        Me.FilterPanel.Controls.Add(Me.lblTipoDeposito)
        Me.FilterPanel.Controls.Add(Me.lblDepositoHasta)
        Me.FilterPanel.Controls.Add(Me.lblDepositoDesde)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Controls.Add(Me.lblNave)
        Me.FilterPanel.Controls.Add(Me.lblNOperacion)
        Me.FilterPanel.Controls.Add(Me.txtLote)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
        Me.FilterPanel.Controls.Add(Me.advNOperacion)
        Me.FilterPanel.Controls.Add(Me.cbxTipoDeposito)
        Me.FilterPanel.Controls.Add(Me.AdvIDArticulo)
        Me.FilterPanel.Controls.Add(Me.cbxIDDepositoHasta)
        Me.FilterPanel.Controls.Add(Me.cbxIDDepositoDesde)
        Me.FilterPanel.Controls.Add(Me.cbxIDNave)
        Me.FilterPanel.Controls.Add(Me.advIDEstadoVino)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 257)
        Me.FilterPanel.Size = New System.Drawing.Size(895, 169)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(895, 257)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "BdgOperacionPlan"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.KeyField = "NOperacionPlan"
        Me.Grid.Size = New System.Drawing.Size(895, 257)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "frmBdgCIOperacionesPlan"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(391, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(895, 426)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(895, 426)
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        Me.ImageList1.Images.SetKeyName(1, "delete2.ico")
        Me.ImageList1.Images.SetKeyName(2, "data_replace.ico")
        Me.ImageList1.Images.SetKeyName(3, "data_edit.ico")
        '
        'cbxOcupacion
        '
        cbxOcupacion_DesignTimeLayout.LayoutString = resources.GetString("cbxOcupacion_DesignTimeLayout.LayoutString")
        Me.cbxOcupacion.DesignTimeLayout = cbxOcupacion_DesignTimeLayout
        Me.cbxOcupacion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxOcupacion.Location = New System.Drawing.Point(79, 118)
        Me.cbxOcupacion.Name = "cbxOcupacion"
        Me.cbxOcupacion.SelectedIndex = -1
        Me.cbxOcupacion.SelectedItem = Nothing
        Me.cbxOcupacion.Size = New System.Drawing.Size(100, 21)
        Me.cbxOcupacion.TabIndex = 5
        '
        'lblOcupacion
        '
        Me.lblOcupacion.Location = New System.Drawing.Point(1, 122)
        Me.lblOcupacion.Name = "lblOcupacion"
        Me.lblOcupacion.Size = New System.Drawing.Size(66, 13)
        Me.lblOcupacion.TabIndex = 136
        Me.lblOcupacion.Text = "Ocupación"
        '
        'lblLote
        '
        Me.lblLote.Location = New System.Drawing.Point(1, 72)
        Me.lblLote.Name = "lblLote"
        Me.lblLote.Size = New System.Drawing.Size(31, 13)
        Me.lblLote.TabIndex = 135
        Me.lblLote.Text = "Lote"
        '
        'lblEstadoVino
        '
        Me.lblEstadoVino.Location = New System.Drawing.Point(1, 48)
        Me.lblEstadoVino.Name = "lblEstadoVino"
        Me.lblEstadoVino.Size = New System.Drawing.Size(74, 13)
        Me.lblEstadoVino.TabIndex = 134
        Me.lblEstadoVino.Text = "Estado Vino"
        '
        'lblFamilia
        '
        Me.lblFamilia.Location = New System.Drawing.Point(656, 72)
        Me.lblFamilia.Name = "lblFamilia"
        Me.lblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFamilia.TabIndex = 132
        Me.lblFamilia.Text = "Familia"
        '
        'lblTipo
        '
        Me.lblTipo.Location = New System.Drawing.Point(424, 72)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblTipo.TabIndex = 131
        Me.lblTipo.Text = "Tipo"
        '
        'lblTipoDeposito
        '
        Me.lblTipoDeposito.Location = New System.Drawing.Point(656, 24)
        Me.lblTipoDeposito.Name = "lblTipoDeposito"
        Me.lblTipoDeposito.Size = New System.Drawing.Size(85, 13)
        Me.lblTipoDeposito.TabIndex = 129
        Me.lblTipoDeposito.Text = "Tipo Depósito"
        '
        'lblDepositoHasta
        '
        Me.lblDepositoHasta.Location = New System.Drawing.Point(424, 24)
        Me.lblDepositoHasta.Name = "lblDepositoHasta"
        Me.lblDepositoHasta.Size = New System.Drawing.Size(83, 13)
        Me.lblDepositoHasta.TabIndex = 128
        Me.lblDepositoHasta.Text = "Deposito < ="
        '
        'lblDepositoDesde
        '
        Me.lblDepositoDesde.Location = New System.Drawing.Point(196, 24)
        Me.lblDepositoDesde.Name = "lblDepositoDesde"
        Me.lblDepositoDesde.Size = New System.Drawing.Size(79, 13)
        Me.lblDepositoDesde.TabIndex = 127
        Me.lblDepositoDesde.Text = "Deposito >="
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(196, 72)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 125
        Me.lblArticulo.Text = "Artículo"
        '
        'lblNave
        '
        Me.lblNave.Location = New System.Drawing.Point(424, 122)
        Me.lblNave.Name = "lblNave"
        Me.lblNave.Size = New System.Drawing.Size(36, 13)
        Me.lblNave.TabIndex = 126
        Me.lblNave.Text = "Nave"
        '
        'lblNOperacion
        '
        Me.lblNOperacion.Location = New System.Drawing.Point(1, 23)
        Me.lblNOperacion.Name = "lblNOperacion"
        Me.lblNOperacion.Size = New System.Drawing.Size(65, 13)
        Me.lblNOperacion.TabIndex = 130
        Me.lblNOperacion.Text = "Operación"
        '
        'txtLote
        '
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Location = New System.Drawing.Point(79, 69)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(100, 21)
        Me.txtLote.TabIndex = 3
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(783, 67)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(100, 23)
        Me.AdvFamilia.TabIndex = 21
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "tipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(546, 67)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IdTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(100, 23)
        Me.AdvTipo.TabIndex = 15
        '
        'advNOperacion
        '
        Me.advNOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.advNOperacion.DisplayField = "NOperacionPlan"
        Me.advNOperacion.EntityName = "BdgOperacionPlan"
        Me.advNOperacion.Location = New System.Drawing.Point(79, 18)
        Me.advNOperacion.Name = "advNOperacion"
        Me.advNOperacion.PrimaryDataFields = "NOperacionPlan"
        Me.advNOperacion.SecondaryDataFields = "NOperacionPlan"
        Me.advNOperacion.Size = New System.Drawing.Size(100, 23)
        Me.advNOperacion.TabIndex = 1
        '
        'cbxTipoDeposito
        '
        cbxTipoDeposito_DesignTimeLayout.LayoutString = resources.GetString("cbxTipoDeposito_DesignTimeLayout.LayoutString")
        Me.cbxTipoDeposito.DesignTimeLayout = cbxTipoDeposito_DesignTimeLayout
        Me.cbxTipoDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoDeposito.Location = New System.Drawing.Point(783, 20)
        Me.cbxTipoDeposito.Name = "cbxTipoDeposito"
        Me.cbxTipoDeposito.SelectedIndex = -1
        Me.cbxTipoDeposito.SelectedItem = Nothing
        Me.cbxTipoDeposito.Size = New System.Drawing.Size(100, 21)
        Me.cbxTipoDeposito.TabIndex = 19
        '
        'AdvIDArticulo
        '
        Me.AdvIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDArticulo.DisplayField = "IDArticulo"
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.Location = New System.Drawing.Point(315, 67)
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDArticulo.TabIndex = 9
        Me.AdvIDArticulo.Tag = ""
        '
        'cbxIDDepositoHasta
        '
        cbxIDDepositoHasta_DesignTimeLayout.LayoutString = resources.GetString("cbxIDDepositoHasta_DesignTimeLayout.LayoutString")
        Me.cbxIDDepositoHasta.DesignTimeLayout = cbxIDDepositoHasta_DesignTimeLayout
        Me.cbxIDDepositoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDDepositoHasta.DisplayMember = "IDDeposito"
        Me.cbxIDDepositoHasta.EntityName = "BdgDeposito"
        Me.cbxIDDepositoHasta.Location = New System.Drawing.Point(546, 20)
        Me.cbxIDDepositoHasta.Name = "cbxIDDepositoHasta"
        Me.cbxIDDepositoHasta.PrimaryDataFields = "IDDeposito"
        Me.cbxIDDepositoHasta.SecondaryDataFields = "IDDeposito"
        Me.cbxIDDepositoHasta.SelectedIndex = -1
        Me.cbxIDDepositoHasta.SelectedItem = Nothing
        Me.cbxIDDepositoHasta.Size = New System.Drawing.Size(100, 21)
        Me.cbxIDDepositoHasta.TabIndex = 13
        Me.cbxIDDepositoHasta.ValueMember = "IDDeposito"
        Me.cbxIDDepositoHasta.ViewName = "tbBdgdeposito"
        '
        'cbxIDDepositoDesde
        '
        cbxIDDepositoDesde_DesignTimeLayout.LayoutString = resources.GetString("cbxIDDepositoDesde_DesignTimeLayout.LayoutString")
        Me.cbxIDDepositoDesde.DesignTimeLayout = cbxIDDepositoDesde_DesignTimeLayout
        Me.cbxIDDepositoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDDepositoDesde.DisplayMember = "IDDeposito"
        Me.cbxIDDepositoDesde.EntityName = "BdgDeposito"
        Me.cbxIDDepositoDesde.Location = New System.Drawing.Point(315, 20)
        Me.cbxIDDepositoDesde.Name = "cbxIDDepositoDesde"
        Me.cbxIDDepositoDesde.PrimaryDataFields = "IDDeposito"
        Me.cbxIDDepositoDesde.SecondaryDataFields = "IDDeposito"
        Me.cbxIDDepositoDesde.SelectedIndex = -1
        Me.cbxIDDepositoDesde.SelectedItem = Nothing
        Me.cbxIDDepositoDesde.Size = New System.Drawing.Size(100, 21)
        Me.cbxIDDepositoDesde.TabIndex = 7
        Me.cbxIDDepositoDesde.ValueMember = "IDDeposito"
        Me.cbxIDDepositoDesde.ViewName = "tbBdgdeposito"
        '
        'cbxIDNave
        '
        cbxIDNave_DesignTimeLayout.LayoutString = resources.GetString("cbxIDNave_DesignTimeLayout.LayoutString")
        Me.cbxIDNave.DesignTimeLayout = cbxIDNave_DesignTimeLayout
        Me.cbxIDNave.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDNave.DisplayMember = "IDNave"
        Me.cbxIDNave.EntityName = "BdgNave"
        Me.cbxIDNave.Location = New System.Drawing.Point(546, 118)
        Me.cbxIDNave.Name = "cbxIDNave"
        Me.cbxIDNave.PrimaryDataFields = "IDNave"
        Me.cbxIDNave.SecondaryDataFields = "IDNave"
        Me.cbxIDNave.SelectedIndex = -1
        Me.cbxIDNave.SelectedItem = Nothing
        Me.cbxIDNave.Size = New System.Drawing.Size(100, 21)
        Me.cbxIDNave.TabIndex = 17
        Me.cbxIDNave.ValueMember = "IDNave"
        Me.cbxIDNave.ViewName = "tbBdgNave"
        '
        'advIDEstadoVino
        '
        Me.advIDEstadoVino.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEstadoVino.EntityName = "BdgEstadoVino"
        Me.advIDEstadoVino.Location = New System.Drawing.Point(79, 43)
        Me.advIDEstadoVino.Name = "advIDEstadoVino"
        Me.advIDEstadoVino.SecondaryDataFields = "IDEstadoVino"
        Me.advIDEstadoVino.Size = New System.Drawing.Size(100, 23)
        Me.advIDEstadoVino.TabIndex = 2
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(1, 146)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(78, 13)
        Me.lblFecha.TabIndex = 137
        Me.lblFecha.Text = "Fecha desde"
        '
        'clbFechaDesde
        '
        Me.clbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaDesde.Location = New System.Drawing.Point(79, 142)
        Me.clbFechaDesde.Name = "clbFechaDesde"
        Me.clbFechaDesde.Size = New System.Drawing.Size(100, 21)
        Me.clbFechaDesde.TabIndex = 6
        '
        'lblFecha1
        '
        Me.lblFecha1.Location = New System.Drawing.Point(196, 146)
        Me.lblFecha1.Name = "lblFecha1"
        Me.lblFecha1.Size = New System.Drawing.Size(75, 13)
        Me.lblFecha1.TabIndex = 139
        Me.lblFecha1.Text = "Fecha hasta"
        '
        'clbFechaHasta
        '
        Me.clbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaHasta.Location = New System.Drawing.Point(315, 142)
        Me.clbFechaHasta.Name = "clbFechaHasta"
        Me.clbFechaHasta.Size = New System.Drawing.Size(100, 21)
        Me.clbFechaHasta.TabIndex = 12
        '
        'cmbEstadoPlan
        '
        cmbEstadoPlan_DesignTimeLayout.LayoutString = resources.GetString("cmbEstadoPlan_DesignTimeLayout.LayoutString")
        Me.cmbEstadoPlan.DesignTimeLayout = cmbEstadoPlan_DesignTimeLayout
        Me.cmbEstadoPlan.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEstadoPlan.Location = New System.Drawing.Point(546, 142)
        Me.cmbEstadoPlan.Name = "cmbEstadoPlan"
        Me.cmbEstadoPlan.SelectedIndex = -1
        Me.cmbEstadoPlan.SelectedItem = Nothing
        Me.cmbEstadoPlan.Size = New System.Drawing.Size(100, 21)
        Me.cmbEstadoPlan.TabIndex = 18
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(424, 146)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 141
        Me.lblEstado.Text = "Estado"
        '
        'cmbEstadoPlanDistinto
        '
        cmbEstadoPlanDistinto_DesignTimeLayout.LayoutString = resources.GetString("cmbEstadoPlanDistinto_DesignTimeLayout.LayoutString")
        Me.cmbEstadoPlanDistinto.DesignTimeLayout = cmbEstadoPlanDistinto_DesignTimeLayout
        Me.cmbEstadoPlanDistinto.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEstadoPlanDistinto.Location = New System.Drawing.Point(783, 142)
        Me.cmbEstadoPlanDistinto.Name = "cmbEstadoPlanDistinto"
        Me.cmbEstadoPlanDistinto.SelectedIndex = -1
        Me.cmbEstadoPlanDistinto.SelectedItem = Nothing
        Me.cmbEstadoPlanDistinto.Size = New System.Drawing.Size(100, 21)
        Me.cmbEstadoPlanDistinto.TabIndex = 24
        '
        'lblEstadoDistinto
        '
        Me.lblEstadoDistinto.Location = New System.Drawing.Point(656, 146)
        Me.lblEstadoDistinto.Name = "lblEstadoDistinto"
        Me.lblEstadoDistinto.Size = New System.Drawing.Size(67, 13)
        Me.lblEstadoDistinto.TabIndex = 143
        Me.lblEstadoDistinto.Text = "Estado <>"
        '
        'lblTipoDepositoDestino
        '
        Me.lblTipoDepositoDestino.Location = New System.Drawing.Point(656, 48)
        Me.lblTipoDepositoDestino.Name = "lblTipoDepositoDestino"
        Me.lblTipoDepositoDestino.Size = New System.Drawing.Size(123, 13)
        Me.lblTipoDepositoDestino.TabIndex = 149
        Me.lblTipoDepositoDestino.Text = "Tipo Depósito Dest. "
        '
        'lblDepositoHastaDestino
        '
        Me.lblDepositoHastaDestino.Location = New System.Drawing.Point(424, 48)
        Me.lblDepositoHastaDestino.Name = "lblDepositoHastaDestino"
        Me.lblDepositoHastaDestino.Size = New System.Drawing.Size(121, 13)
        Me.lblDepositoHastaDestino.TabIndex = 148
        Me.lblDepositoHastaDestino.Text = "Deposito Dest.  < ="
        '
        'lblDepositoDesdeDestino
        '
        Me.lblDepositoDesdeDestino.Location = New System.Drawing.Point(196, 48)
        Me.lblDepositoDesdeDestino.Name = "lblDepositoDesdeDestino"
        Me.lblDepositoDesdeDestino.Size = New System.Drawing.Size(113, 13)
        Me.lblDepositoDesdeDestino.TabIndex = 147
        Me.lblDepositoDesdeDestino.Text = "Deposito Dest. >="
        '
        'cbxTipoDepositoDest
        '
        cbxTipoDepositoDest_DesignTimeLayout.LayoutString = resources.GetString("cbxTipoDepositoDest_DesignTimeLayout.LayoutString")
        Me.cbxTipoDepositoDest.DesignTimeLayout = cbxTipoDepositoDest_DesignTimeLayout
        Me.cbxTipoDepositoDest.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoDepositoDest.Location = New System.Drawing.Point(783, 44)
        Me.cbxTipoDepositoDest.Name = "cbxTipoDepositoDest"
        Me.cbxTipoDepositoDest.SelectedIndex = -1
        Me.cbxTipoDepositoDest.SelectedItem = Nothing
        Me.cbxTipoDepositoDest.Size = New System.Drawing.Size(100, 21)
        Me.cbxTipoDepositoDest.TabIndex = 20
        '
        'cbxIDDepositoHastaDest
        '
        cbxIDDepositoHastaDest_DesignTimeLayout.LayoutString = resources.GetString("cbxIDDepositoHastaDest_DesignTimeLayout.LayoutString")
        Me.cbxIDDepositoHastaDest.DesignTimeLayout = cbxIDDepositoHastaDest_DesignTimeLayout
        Me.cbxIDDepositoHastaDest.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDDepositoHastaDest.DisplayMember = "IDDeposito"
        Me.cbxIDDepositoHastaDest.EntityName = "BdgDeposito"
        Me.cbxIDDepositoHastaDest.Location = New System.Drawing.Point(546, 44)
        Me.cbxIDDepositoHastaDest.Name = "cbxIDDepositoHastaDest"
        Me.cbxIDDepositoHastaDest.PrimaryDataFields = "IDDeposito"
        Me.cbxIDDepositoHastaDest.SecondaryDataFields = "IDDeposito"
        Me.cbxIDDepositoHastaDest.SelectedIndex = -1
        Me.cbxIDDepositoHastaDest.SelectedItem = Nothing
        Me.cbxIDDepositoHastaDest.Size = New System.Drawing.Size(100, 21)
        Me.cbxIDDepositoHastaDest.TabIndex = 14
        Me.cbxIDDepositoHastaDest.ValueMember = "IDDeposito"
        Me.cbxIDDepositoHastaDest.ViewName = "tbBdgdeposito"
        '
        'cbxIDDepositoDesdeDest
        '
        cbxIDDepositoDesdeDest_DesignTimeLayout.LayoutString = resources.GetString("cbxIDDepositoDesdeDest_DesignTimeLayout.LayoutString")
        Me.cbxIDDepositoDesdeDest.DesignTimeLayout = cbxIDDepositoDesdeDest_DesignTimeLayout
        Me.cbxIDDepositoDesdeDest.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDDepositoDesdeDest.DisplayMember = "IDDeposito"
        Me.cbxIDDepositoDesdeDest.EntityName = "BdgDeposito"
        Me.cbxIDDepositoDesdeDest.Location = New System.Drawing.Point(315, 44)
        Me.cbxIDDepositoDesdeDest.Name = "cbxIDDepositoDesdeDest"
        Me.cbxIDDepositoDesdeDest.PrimaryDataFields = "IDDeposito"
        Me.cbxIDDepositoDesdeDest.SecondaryDataFields = "IDDeposito"
        Me.cbxIDDepositoDesdeDest.SelectedIndex = -1
        Me.cbxIDDepositoDesdeDest.SelectedItem = Nothing
        Me.cbxIDDepositoDesdeDest.Size = New System.Drawing.Size(100, 21)
        Me.cbxIDDepositoDesdeDest.TabIndex = 8
        Me.cbxIDDepositoDesdeDest.ValueMember = "IDDeposito"
        Me.cbxIDDepositoDesdeDest.ViewName = "tbBdgdeposito"
        '
        'lblLoteDest
        '
        Me.lblLoteDest.Location = New System.Drawing.Point(1, 95)
        Me.lblLoteDest.Name = "lblLoteDest"
        Me.lblLoteDest.Size = New System.Drawing.Size(65, 13)
        Me.lblLoteDest.TabIndex = 157
        Me.lblLoteDest.Text = "Lote Dest."
        '
        'lblFamiliaDestino
        '
        Me.lblFamiliaDestino.Location = New System.Drawing.Point(656, 97)
        Me.lblFamiliaDestino.Name = "lblFamiliaDestino"
        Me.lblFamiliaDestino.Size = New System.Drawing.Size(80, 13)
        Me.lblFamiliaDestino.TabIndex = 156
        Me.lblFamiliaDestino.Text = "Familia Dest."
        '
        'lblTipoDest
        '
        Me.lblTipoDest.Location = New System.Drawing.Point(424, 95)
        Me.lblTipoDest.Name = "lblTipoDest"
        Me.lblTipoDest.Size = New System.Drawing.Size(65, 13)
        Me.lblTipoDest.TabIndex = 155
        Me.lblTipoDest.Text = "Tipo Dest."
        '
        'lblArticuloDest
        '
        Me.lblArticuloDest.Location = New System.Drawing.Point(196, 97)
        Me.lblArticuloDest.Name = "lblArticuloDest"
        Me.lblArticuloDest.Size = New System.Drawing.Size(84, 13)
        Me.lblArticuloDest.TabIndex = 154
        Me.lblArticuloDest.Text = "Artículo Dest."
        '
        'txtLoteDest
        '
        Me.txtLoteDest.DisabledBackColor = System.Drawing.Color.White
        Me.txtLoteDest.Location = New System.Drawing.Point(79, 93)
        Me.txtLoteDest.Name = "txtLoteDest"
        Me.txtLoteDest.Size = New System.Drawing.Size(100, 21)
        Me.txtLoteDest.TabIndex = 4
        '
        'advFamiliaDest
        '
        Me.advFamiliaDest.DisabledBackColor = System.Drawing.Color.White
        Me.advFamiliaDest.EntityName = "Familia"
        Me.advFamiliaDest.Location = New System.Drawing.Point(783, 92)
        Me.advFamiliaDest.Name = "advFamiliaDest"
        Me.advFamiliaDest.SecondaryDataFields = "IDFamilia"
        Me.advFamiliaDest.Size = New System.Drawing.Size(100, 23)
        Me.advFamiliaDest.TabIndex = 22
        '
        'advTipoDest
        '
        Me.advTipoDest.DisabledBackColor = System.Drawing.Color.White
        Me.advTipoDest.EntityName = "tipoArticulo"
        Me.advTipoDest.Location = New System.Drawing.Point(546, 92)
        Me.advTipoDest.Name = "advTipoDest"
        Me.advTipoDest.SecondaryDataFields = "IdTipo"
        Me.advTipoDest.Size = New System.Drawing.Size(100, 23)
        Me.advTipoDest.TabIndex = 16
        '
        'advArticuloDest
        '
        Me.advArticuloDest.DisabledBackColor = System.Drawing.Color.White
        Me.advArticuloDest.DisplayField = "IDArticulo"
        Me.advArticuloDest.EntityName = "Articulo"
        Me.advArticuloDest.Location = New System.Drawing.Point(315, 92)
        Me.advArticuloDest.Name = "advArticuloDest"
        Me.advArticuloDest.Size = New System.Drawing.Size(100, 23)
        Me.advArticuloDest.TabIndex = 10
        '
        'cbxOcupacionDest
        '
        cbxOcupacionDest_DesignTimeLayout.LayoutString = resources.GetString("cbxOcupacionDest_DesignTimeLayout.LayoutString")
        Me.cbxOcupacionDest.DesignTimeLayout = cbxOcupacionDest_DesignTimeLayout
        Me.cbxOcupacionDest.DisabledBackColor = System.Drawing.Color.White
        Me.cbxOcupacionDest.Location = New System.Drawing.Point(315, 118)
        Me.cbxOcupacionDest.Name = "cbxOcupacionDest"
        Me.cbxOcupacionDest.SelectedIndex = -1
        Me.cbxOcupacionDest.SelectedItem = Nothing
        Me.cbxOcupacionDest.Size = New System.Drawing.Size(100, 21)
        Me.cbxOcupacionDest.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(196, 122)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 159
        Me.Label1.Text = "Ocupación Dest."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(656, 122)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 161
        Me.Label2.Text = "Nave Dest."
        '
        'cmbNaveDest
        '
        cmbNaveDest_DesignTimeLayout.LayoutString = resources.GetString("cmbNaveDest_DesignTimeLayout.LayoutString")
        Me.cmbNaveDest.DesignTimeLayout = cmbNaveDest_DesignTimeLayout
        Me.cmbNaveDest.DisabledBackColor = System.Drawing.Color.White
        Me.cmbNaveDest.DisplayMember = "IDNave"
        Me.cmbNaveDest.EntityName = "BdgNave"
        Me.cmbNaveDest.Location = New System.Drawing.Point(783, 118)
        Me.cmbNaveDest.Name = "cmbNaveDest"
        Me.cmbNaveDest.PrimaryDataFields = "IDNave"
        Me.cmbNaveDest.SecondaryDataFields = "IDNave"
        Me.cmbNaveDest.SelectedIndex = -1
        Me.cmbNaveDest.SelectedItem = Nothing
        Me.cmbNaveDest.Size = New System.Drawing.Size(100, 21)
        Me.cmbNaveDest.TabIndex = 23
        Me.cmbNaveDest.ValueMember = "IDNave"
        Me.cmbNaveDest.ViewName = "tbBdgNave"
        '
        'BdgCIOperacionesPlan
        '
        Me.AllowUpdate = True
        Me.ClientSize = New System.Drawing.Size(903, 514)
        Me.EntityName = "BdgOperacionPlan"
        Me.KeyField = "NOperacionPlan"
        Me.Name = "BdgCIOperacionesPlan"
        Me.Text = "BdgCIOperacionesPlan"
        Me.UseCheck = True
        Me.ViewName = "frmBdgCIOperacionesPlan"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxOcupacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTipoDeposito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDDepositoHasta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDDepositoDesde, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDNave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEstadoPlan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEstadoPlanDistinto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTipoDepositoDest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDDepositoHastaDest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxIDDepositoDesdeDest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxOcupacionDest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNaveDest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cbxOcupacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblOcupacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEstadoVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoDeposito As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDepositoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDepositoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNave As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advNOperacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxTipoDeposito As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxIDDepositoHasta As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxIDDepositoDesde As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxIDNave As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents advIDEstadoVino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFecha1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cmbEstadoPlan As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbEstadoPlanDistinto As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEstadoDistinto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoDepositoDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDepositoHastaDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDepositoDesdeDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTipoDepositoDest As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxIDDepositoHastaDest As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxIDDepositoDesdeDest As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblLoteDest As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFamiliaDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoDest As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblArticuloDest As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtLoteDest As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents advFamiliaDest As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advTipoDest As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advArticuloDest As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxOcupacionDest As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbNaveDest As Cyrinex.Expertis.Engine.UI.ComboBox
End Class
