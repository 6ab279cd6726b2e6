<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCICosteElaboracion
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never)> _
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxOcupacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCICosteElaboracion))
        Dim cbxTipoDeposito_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxIDDepositoHasta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxIDDepositoDesde_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxIDNave_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.cbxOcupacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblOcupacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblEstadoVino = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advNOperacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipoDeposito = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoDeposito = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDepositoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxIDDepositoHasta = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblDepositoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxIDDepositoDesde = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNave = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxIDNave = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblNOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDEstadoVino = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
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
        Me.SuspendLayout()
        '
        'FilterPanel
        '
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
        Me.FilterPanel.Location = New System.Drawing.Point(0, 310)
        Me.FilterPanel.Size = New System.Drawing.Size(880, 120)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(880, 310)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "BdgDeposito"
        Me.Grid.KeyField = "ID"
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(880, 310)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "frmBdgCICosteElaboracion"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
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
        Me.MainPanel.Size = New System.Drawing.Size(880, 430)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(880, 430)
        '
        'cbxOcupacion
        '
        cbxOcupacion_DesignTimeLayout.LayoutString = resources.GetString("cbxOcupacion_DesignTimeLayout.LayoutString")
        Me.cbxOcupacion.DesignTimeLayout = cbxOcupacion_DesignTimeLayout
        Me.cbxOcupacion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxOcupacion.Location = New System.Drawing.Point(744, 85)
        Me.cbxOcupacion.Name = "cbxOcupacion"
        Me.cbxOcupacion.SelectedIndex = -1
        Me.cbxOcupacion.SelectedItem = Nothing
        Me.cbxOcupacion.Size = New System.Drawing.Size(112, 21)
        Me.cbxOcupacion.TabIndex = 113
        '
        'lblOcupacion
        '
        Me.lblOcupacion.Location = New System.Drawing.Point(656, 88)
        Me.lblOcupacion.Name = "lblOcupacion"
        Me.lblOcupacion.Size = New System.Drawing.Size(66, 13)
        Me.lblOcupacion.TabIndex = 112
        Me.lblOcupacion.Text = "Ocupación"
        '
        'lblLote
        '
        Me.lblLote.Location = New System.Drawing.Point(440, 88)
        Me.lblLote.Name = "lblLote"
        Me.lblLote.Size = New System.Drawing.Size(31, 13)
        Me.lblLote.TabIndex = 111
        Me.lblLote.Text = "Lote"
        '
        'txtLote
        '
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Location = New System.Drawing.Point(528, 85)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(112, 21)
        Me.txtLote.TabIndex = 110
        '
        'lblEstadoVino
        '
        Me.lblEstadoVino.Location = New System.Drawing.Point(224, 88)
        Me.lblEstadoVino.Name = "lblEstadoVino"
        Me.lblEstadoVino.Size = New System.Drawing.Size(74, 13)
        Me.lblEstadoVino.TabIndex = 109
        Me.lblEstadoVino.Text = "Estado Vino"
        '
        'lblSubFamilia
        '
        Me.lblSubFamilia.Location = New System.Drawing.Point(24, 88)
        Me.lblSubFamilia.Name = "lblSubFamilia"
        Me.lblSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.lblSubFamilia.TabIndex = 108
        Me.lblSubFamilia.Text = "SubFamilia"
        '
        'lblFamilia
        '
        Me.lblFamilia.Location = New System.Drawing.Point(656, 59)
        Me.lblFamilia.Name = "lblFamilia"
        Me.lblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFamilia.TabIndex = 107
        Me.lblFamilia.Text = "Familia"
        '
        'lblTipo
        '
        Me.lblTipo.Location = New System.Drawing.Point(440, 59)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblTipo.TabIndex = 106
        Me.lblTipo.Text = "Tipo"
        '
        'advSubFamilia
        '
        Me.advSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advSubFamilia.EntityName = "SubFamilia"
        Me.advSubFamilia.Location = New System.Drawing.Point(96, 85)
        Me.advSubFamilia.Name = "advSubFamilia"
        Me.advSubFamilia.SecondaryDataFields = "IdSubFamilia"
        Me.advSubFamilia.Size = New System.Drawing.Size(112, 23)
        Me.advSubFamilia.TabIndex = 102
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(744, 56)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(112, 23)
        Me.AdvFamilia.TabIndex = 101
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "tipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(528, 56)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IdTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(112, 23)
        Me.AdvTipo.TabIndex = 99
        '
        'advNOperacion
        '
        Me.TryDataBinding(Me.advNOperacion, New System.Windows.Forms.Binding("Text", Me, "NOperacion", True))
        Me.advNOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.advNOperacion.DisplayField = "NOperacion"
        Me.advNOperacion.EntityName = "bdgOperacion"
        Me.advNOperacion.Location = New System.Drawing.Point(96, 56)
        Me.advNOperacion.Name = "advNOperacion"
        Me.advNOperacion.PrimaryDataFields = "NOperacion"
        Me.advNOperacion.SecondaryDataFields = "NOperacion"
        Me.advNOperacion.Size = New System.Drawing.Size(112, 23)
        Me.advNOperacion.TabIndex = 96
        '
        'lblTipoDeposito
        '
        Me.lblTipoDeposito.Location = New System.Drawing.Point(656, 32)
        Me.lblTipoDeposito.Name = "lblTipoDeposito"
        Me.lblTipoDeposito.Size = New System.Drawing.Size(85, 13)
        Me.lblTipoDeposito.TabIndex = 104
        Me.lblTipoDeposito.Text = "Tipo Depósito"
        '
        'cbxTipoDeposito
        '
        cbxTipoDeposito_DesignTimeLayout.LayoutString = resources.GetString("cbxTipoDeposito_DesignTimeLayout.LayoutString")
        Me.cbxTipoDeposito.DesignTimeLayout = cbxTipoDeposito_DesignTimeLayout
        Me.cbxTipoDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoDeposito.Location = New System.Drawing.Point(744, 30)
        Me.cbxTipoDeposito.Name = "cbxTipoDeposito"
        Me.cbxTipoDeposito.SelectedIndex = -1
        Me.cbxTipoDeposito.SelectedItem = Nothing
        Me.cbxTipoDeposito.Size = New System.Drawing.Size(112, 21)
        Me.cbxTipoDeposito.TabIndex = 94
        '
        'AdvIDArticulo
        '
        Me.AdvIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDArticulo.DisplayField = "IDArticulo"
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.Location = New System.Drawing.Point(312, 56)
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(112, 23)
        Me.AdvIDArticulo.TabIndex = 97
        '
        'lblDepositoHasta
        '
        Me.lblDepositoHasta.Location = New System.Drawing.Point(440, 32)
        Me.lblDepositoHasta.Name = "lblDepositoHasta"
        Me.lblDepositoHasta.Size = New System.Drawing.Size(83, 13)
        Me.lblDepositoHasta.TabIndex = 100
        Me.lblDepositoHasta.Text = "Deposito < ="
        '
        'cbxIDDepositoHasta
        '
        cbxIDDepositoHasta_DesignTimeLayout.LayoutString = resources.GetString("cbxIDDepositoHasta_DesignTimeLayout.LayoutString")
        Me.cbxIDDepositoHasta.DesignTimeLayout = cbxIDDepositoHasta_DesignTimeLayout
        Me.cbxIDDepositoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDDepositoHasta.DisplayMember = "IDDeposito"
        Me.cbxIDDepositoHasta.EntityName = "BdgDeposito"
        Me.cbxIDDepositoHasta.Location = New System.Drawing.Point(528, 30)
        Me.cbxIDDepositoHasta.Name = "cbxIDDepositoHasta"
        Me.cbxIDDepositoHasta.PrimaryDataFields = "IDDeposito"
        Me.cbxIDDepositoHasta.SecondaryDataFields = "IDDeposito"
        Me.cbxIDDepositoHasta.SelectedIndex = -1
        Me.cbxIDDepositoHasta.SelectedItem = Nothing
        Me.cbxIDDepositoHasta.Size = New System.Drawing.Size(113, 21)
        Me.cbxIDDepositoHasta.TabIndex = 93
        Me.cbxIDDepositoHasta.ValueMember = "IDDeposito"
        Me.cbxIDDepositoHasta.ViewName = "tbBdgdeposito"
        '
        'lblDepositoDesde
        '
        Me.lblDepositoDesde.Location = New System.Drawing.Point(224, 32)
        Me.lblDepositoDesde.Name = "lblDepositoDesde"
        Me.lblDepositoDesde.Size = New System.Drawing.Size(83, 13)
        Me.lblDepositoDesde.TabIndex = 98
        Me.lblDepositoDesde.Text = "Deposito > ="
        '
        'cbxIDDepositoDesde
        '
        cbxIDDepositoDesde_DesignTimeLayout.LayoutString = resources.GetString("cbxIDDepositoDesde_DesignTimeLayout.LayoutString")
        Me.cbxIDDepositoDesde.DesignTimeLayout = cbxIDDepositoDesde_DesignTimeLayout
        Me.cbxIDDepositoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDDepositoDesde.DisplayMember = "IDDeposito"
        Me.cbxIDDepositoDesde.EntityName = "BdgDeposito"
        Me.cbxIDDepositoDesde.Location = New System.Drawing.Point(312, 30)
        Me.cbxIDDepositoDesde.Name = "cbxIDDepositoDesde"
        Me.cbxIDDepositoDesde.PrimaryDataFields = "IDDeposito"
        Me.cbxIDDepositoDesde.SecondaryDataFields = "IDDeposito"
        Me.cbxIDDepositoDesde.SelectedIndex = -1
        Me.cbxIDDepositoDesde.SelectedItem = Nothing
        Me.cbxIDDepositoDesde.Size = New System.Drawing.Size(113, 21)
        Me.cbxIDDepositoDesde.TabIndex = 92
        Me.cbxIDDepositoDesde.ValueMember = "IDDeposito"
        Me.cbxIDDepositoDesde.ViewName = "tbBdgdeposito"
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(224, 59)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 90
        Me.lblArticulo.Text = "Artículo"
        '
        'lblNave
        '
        Me.lblNave.Location = New System.Drawing.Point(24, 32)
        Me.lblNave.Name = "lblNave"
        Me.lblNave.Size = New System.Drawing.Size(36, 13)
        Me.lblNave.TabIndex = 95
        Me.lblNave.Text = "Nave"
        '
        'cbxIDNave
        '
        cbxIDNave_DesignTimeLayout.LayoutString = resources.GetString("cbxIDNave_DesignTimeLayout.LayoutString")
        Me.cbxIDNave.DesignTimeLayout = cbxIDNave_DesignTimeLayout
        Me.cbxIDNave.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDNave.DisplayMember = "IDNave"
        Me.cbxIDNave.EntityName = "BdgNave"
        Me.cbxIDNave.Location = New System.Drawing.Point(96, 30)
        Me.cbxIDNave.Name = "cbxIDNave"
        Me.cbxIDNave.PrimaryDataFields = "IDNave"
        Me.cbxIDNave.SecondaryDataFields = "IDNave"
        Me.cbxIDNave.SelectedIndex = -1
        Me.cbxIDNave.SelectedItem = Nothing
        Me.cbxIDNave.Size = New System.Drawing.Size(111, 21)
        Me.cbxIDNave.TabIndex = 91
        Me.cbxIDNave.ValueMember = "IDNave"
        Me.cbxIDNave.ViewName = "tbBdgNave"
        '
        'lblNOperacion
        '
        Me.lblNOperacion.Location = New System.Drawing.Point(24, 59)
        Me.lblNOperacion.Name = "lblNOperacion"
        Me.lblNOperacion.Size = New System.Drawing.Size(65, 13)
        Me.lblNOperacion.TabIndex = 105
        Me.lblNOperacion.Text = "Operación"
        '
        'advIDEstadoVino
        '
        Me.advIDEstadoVino.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEstadoVino.EntityName = "BdgEstadoVino"
        Me.advIDEstadoVino.Location = New System.Drawing.Point(312, 85)
        Me.advIDEstadoVino.Name = "advIDEstadoVino"
        Me.advIDEstadoVino.SecondaryDataFields = "IDEstadoVino"
        Me.advIDEstadoVino.Size = New System.Drawing.Size(112, 23)
        Me.advIDEstadoVino.TabIndex = 103
        '
        'BdgCICosteElaboracion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(888, 518)
        Me.EntityName = "BdgDeposito"
        Me.KeyField = "ID"
        Me.Name = "BdgCICosteElaboracion"
        Me.Text = "BdgCICosteElaboracion"
        Me.UseCheck = True
        Me.ViewName = "frmBdgCICosteElaboracion"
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
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cbxOcupacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblOcupacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblEstadoVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advNOperacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTipoDeposito As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTipoDeposito As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDepositoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxIDDepositoHasta As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblDepositoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxIDDepositoDesde As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNave As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxIDNave As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblNOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDEstadoVino As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
