Imports Cyrinex.Expertis.Engine.UI.CommonClasses
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCICosteElaboracionHist
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblFechaCosteHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaCosteDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblEstadoVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblArticuloVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblArticuloCoste As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblOcupacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblNave As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDepositoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblVendimia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipoDeposito As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDepositoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaCosteHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaCosteDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents TxtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents AdvSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvEstadoVino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvArticuloVino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvArticuloCoste As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents CmbTipoDeposito As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbVendimia As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbOcupacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbNave As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbDepositoHasta As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbDepositoDesde As Cyrinex.Expertis.Engine.UI.ComboBox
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
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbDepositoDesde_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbDepositoHasta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbNave_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbOcupacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbVendimia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbTipoDeposito_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxActivo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCICosteElaboracionHist))
        Dim cbxEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.LblDepositoDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblTipoDeposito = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblVendimia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblArticuloCoste = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblOcupacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblNave = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblDepositoHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblFechaCosteDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblEstadoVino = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblLote = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblArticuloVino = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblFechaCosteHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbDepositoDesde = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.CmbDepositoHasta = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.CmbNave = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.CmbOcupacion = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.CmbVendimia = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.CmbTipoDeposito = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.AdvArticuloCoste = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvArticuloVino = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvEstadoVino = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.TxtLote = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.ClbFechaCosteDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.ClbFechaCosteHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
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
        CType(Me.CmbOcupacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbVendimia, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.FilterPanel.Controls.Add(Me.ClbFechaCosteHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaCosteDesde)
        Me.FilterPanel.Controls.Add(Me.TxtLote)
        Me.FilterPanel.Controls.Add(Me.AdvSubFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
        Me.FilterPanel.Controls.Add(Me.AdvEstadoVino)
        Me.FilterPanel.Controls.Add(Me.AdvArticuloVino)
        Me.FilterPanel.Controls.Add(Me.AdvArticuloCoste)
        Me.FilterPanel.Controls.Add(Me.CmbTipoDeposito)
        Me.FilterPanel.Controls.Add(Me.CmbVendimia)
        Me.FilterPanel.Controls.Add(Me.CmbOcupacion)
        Me.FilterPanel.Controls.Add(Me.CmbNave)
        Me.FilterPanel.Controls.Add(Me.CmbDepositoHasta)
        Me.FilterPanel.Controls.Add(Me.CmbDepositoDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaCosteHasta)
        Me.FilterPanel.Controls.Add(Me.LblSubFamilia)
        Me.FilterPanel.Controls.Add(Me.LblFamilia)
        Me.FilterPanel.Controls.Add(Me.LblTipo)
        Me.FilterPanel.Controls.Add(Me.LblFechaCosteDesde)
        Me.FilterPanel.Controls.Add(Me.LblEstadoVino)
        Me.FilterPanel.Controls.Add(Me.LblLote)
        Me.FilterPanel.Controls.Add(Me.LblArticuloVino)
        Me.FilterPanel.Controls.Add(Me.LblArticuloCoste)
        Me.FilterPanel.Controls.Add(Me.LblOcupacion)
        Me.FilterPanel.Controls.Add(Me.LblNave)
        Me.FilterPanel.Controls.Add(Me.LblDepositoHasta)
        Me.FilterPanel.Controls.Add(Me.LblVendimia)
        Me.FilterPanel.Controls.Add(Me.LblTipoDeposito)
        Me.FilterPanel.Controls.Add(Me.LblDepositoDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 213)
        Me.FilterPanel.Size = New System.Drawing.Size(764, 223)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(764, 213)
        '
        'Grid
        '
        DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = DesignTimeLayout
        Me.Grid.EntityName = "BdgDeposito"
        Me.Grid.KeyField = "ID"
        Me.Grid.Size = New System.Drawing.Size(764, 213)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "frmBdgCICosteElaboracionHist"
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
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(764, 436)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(764, 436)
        '
        'LblDepositoDesde
        '
        Me.LblDepositoDesde.Location = New System.Drawing.Point(9, 24)
        Me.LblDepositoDesde.Name = "LblDepositoDesde"
        Me.LblDepositoDesde.Size = New System.Drawing.Size(79, 13)
        Me.LblDepositoDesde.TabIndex = 0
        Me.LblDepositoDesde.Text = "Depósito >="
        '
        'LblTipoDeposito
        '
        Me.LblTipoDeposito.Location = New System.Drawing.Point(516, 24)
        Me.LblTipoDeposito.Name = "LblTipoDeposito"
        Me.LblTipoDeposito.Size = New System.Drawing.Size(85, 13)
        Me.LblTipoDeposito.TabIndex = 1
        Me.LblTipoDeposito.Text = "Tipo Depósito"
        '
        'LblVendimia
        '
        Me.LblVendimia.Location = New System.Drawing.Point(9, 73)
        Me.LblVendimia.Name = "LblVendimia"
        Me.LblVendimia.Size = New System.Drawing.Size(59, 13)
        Me.LblVendimia.TabIndex = 3
        Me.LblVendimia.Text = "Vendimia"
        '
        'LblArticuloCoste
        '
        Me.LblArticuloCoste.Location = New System.Drawing.Point(262, 73)
        Me.LblArticuloCoste.Name = "LblArticuloCoste"
        Me.LblArticuloCoste.Size = New System.Drawing.Size(87, 13)
        Me.LblArticuloCoste.TabIndex = 7
        Me.LblArticuloCoste.Text = "Artículo Coste"
        '
        'LblOcupacion
        '
        Me.LblOcupacion.Location = New System.Drawing.Point(516, 73)
        Me.LblOcupacion.Name = "LblOcupacion"
        Me.LblOcupacion.Size = New System.Drawing.Size(66, 13)
        Me.LblOcupacion.TabIndex = 6
        Me.LblOcupacion.Text = "Ocupación"
        '
        'LblNave
        '
        Me.LblNave.Location = New System.Drawing.Point(516, 48)
        Me.LblNave.Name = "LblNave"
        Me.LblNave.Size = New System.Drawing.Size(36, 13)
        Me.LblNave.TabIndex = 5
        Me.LblNave.Text = "Nave"
        '
        'LblDepositoHasta
        '
        Me.LblDepositoHasta.Location = New System.Drawing.Point(262, 24)
        Me.LblDepositoHasta.Name = "LblDepositoHasta"
        Me.LblDepositoHasta.Size = New System.Drawing.Size(79, 13)
        Me.LblDepositoHasta.TabIndex = 4
        Me.LblDepositoHasta.Text = "Depósito <="
        '
        'LblFechaCosteDesde
        '
        Me.LblFechaCosteDesde.Location = New System.Drawing.Point(9, 48)
        Me.LblFechaCosteDesde.Name = "LblFechaCosteDesde"
        Me.LblFechaCosteDesde.Size = New System.Drawing.Size(74, 13)
        Me.LblFechaCosteDesde.TabIndex = 11
        Me.LblFechaCosteDesde.Text = "F. Coste >="
        '
        'LblEstadoVino
        '
        Me.LblEstadoVino.Location = New System.Drawing.Point(516, 98)
        Me.LblEstadoVino.Name = "LblEstadoVino"
        Me.LblEstadoVino.Size = New System.Drawing.Size(74, 13)
        Me.LblEstadoVino.TabIndex = 10
        Me.LblEstadoVino.Text = "Estado Vino"
        '
        'LblLote
        '
        Me.LblLote.Location = New System.Drawing.Point(262, 98)
        Me.LblLote.Name = "LblLote"
        Me.LblLote.Size = New System.Drawing.Size(31, 13)
        Me.LblLote.TabIndex = 9
        Me.LblLote.Text = "Lote"
        '
        'LblArticuloVino
        '
        Me.LblArticuloVino.Location = New System.Drawing.Point(9, 98)
        Me.LblArticuloVino.Name = "LblArticuloVino"
        Me.LblArticuloVino.Size = New System.Drawing.Size(79, 13)
        Me.LblArticuloVino.TabIndex = 8
        Me.LblArticuloVino.Text = "Artículo Vino"
        '
        'LblFechaCosteHasta
        '
        Me.LblFechaCosteHasta.Location = New System.Drawing.Point(262, 48)
        Me.LblFechaCosteHasta.Name = "LblFechaCosteHasta"
        Me.LblFechaCosteHasta.Size = New System.Drawing.Size(74, 13)
        Me.LblFechaCosteHasta.TabIndex = 15
        Me.LblFechaCosteHasta.Text = "F. Coste <="
        '
        'LblSubFamilia
        '
        Me.LblSubFamilia.Location = New System.Drawing.Point(516, 124)
        Me.LblSubFamilia.Name = "LblSubFamilia"
        Me.LblSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.LblSubFamilia.TabIndex = 14
        Me.LblSubFamilia.Text = "SubFamilia"
        '
        'LblFamilia
        '
        Me.LblFamilia.Location = New System.Drawing.Point(262, 124)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.LblFamilia.TabIndex = 13
        Me.LblFamilia.Text = "Familia"
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(9, 124)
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
        Me.CmbDepositoDesde.Location = New System.Drawing.Point(125, 20)
        Me.CmbDepositoDesde.Name = "CmbDepositoDesde"
        Me.CmbDepositoDesde.SecondaryDataFields = "IDDeposito"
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
        Me.CmbDepositoHasta.Location = New System.Drawing.Point(379, 20)
        Me.CmbDepositoHasta.Name = "CmbDepositoHasta"
        Me.CmbDepositoHasta.SecondaryDataFields = "IDDeposito"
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
        Me.CmbNave.Location = New System.Drawing.Point(620, 44)
        Me.CmbNave.Name = "CmbNave"
        Me.CmbNave.SecondaryDataFields = "IDNave"
        Me.CmbNave.SelectedIndex = -1
        Me.CmbNave.SelectedItem = Nothing
        Me.CmbNave.Size = New System.Drawing.Size(130, 21)
        Me.CmbNave.TabIndex = 5
        '
        'CmbOcupacion
        '
        CmbOcupacion_DesignTimeLayout.LayoutString = resources.GetString("CmbOcupacion_DesignTimeLayout.LayoutString")
        Me.CmbOcupacion.DesignTimeLayout = CmbOcupacion_DesignTimeLayout
        Me.CmbOcupacion.DisabledBackColor = System.Drawing.Color.White
        Me.CmbOcupacion.Location = New System.Drawing.Point(620, 69)
        Me.CmbOcupacion.Name = "CmbOcupacion"
        Me.CmbOcupacion.SelectedIndex = -1
        Me.CmbOcupacion.SelectedItem = Nothing
        Me.CmbOcupacion.Size = New System.Drawing.Size(130, 21)
        Me.CmbOcupacion.TabIndex = 8
        '
        'CmbVendimia
        '
        CmbVendimia_DesignTimeLayout.LayoutString = resources.GetString("CmbVendimia_DesignTimeLayout.LayoutString")
        Me.CmbVendimia.DesignTimeLayout = CmbVendimia_DesignTimeLayout
        Me.CmbVendimia.DisabledBackColor = System.Drawing.Color.White
        Me.CmbVendimia.EntityName = "BdgVendimia"
        Me.CmbVendimia.Location = New System.Drawing.Point(125, 69)
        Me.CmbVendimia.Name = "CmbVendimia"
        Me.CmbVendimia.SecondaryDataFields = "Vendimia"
        Me.CmbVendimia.SelectedIndex = -1
        Me.CmbVendimia.SelectedItem = Nothing
        Me.CmbVendimia.Size = New System.Drawing.Size(130, 21)
        Me.CmbVendimia.TabIndex = 6
        '
        'CmbTipoDeposito
        '
        CmbTipoDeposito_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoDeposito_DesignTimeLayout.LayoutString")
        Me.CmbTipoDeposito.DesignTimeLayout = CmbTipoDeposito_DesignTimeLayout
        Me.CmbTipoDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoDeposito.Location = New System.Drawing.Point(620, 20)
        Me.CmbTipoDeposito.Name = "CmbTipoDeposito"
        Me.CmbTipoDeposito.SelectedIndex = -1
        Me.CmbTipoDeposito.SelectedItem = Nothing
        Me.CmbTipoDeposito.Size = New System.Drawing.Size(130, 21)
        Me.CmbTipoDeposito.TabIndex = 2
        '
        'AdvArticuloCoste
        '
        Me.AdvArticuloCoste.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticuloCoste.EntityName = "Articulo"
        Me.AdvArticuloCoste.Location = New System.Drawing.Point(379, 68)
        Me.AdvArticuloCoste.Name = "AdvArticuloCoste"
        Me.AdvArticuloCoste.SecondaryDataFields = "IDArticulo"
        Me.AdvArticuloCoste.Size = New System.Drawing.Size(130, 23)
        Me.AdvArticuloCoste.TabIndex = 7
        '
        'AdvArticuloVino
        '
        Me.AdvArticuloVino.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticuloVino.EntityName = "Articulo"
        Me.AdvArticuloVino.Location = New System.Drawing.Point(125, 93)
        Me.AdvArticuloVino.Name = "AdvArticuloVino"
        Me.AdvArticuloVino.SecondaryDataFields = "IDArticulo"
        Me.AdvArticuloVino.Size = New System.Drawing.Size(130, 23)
        Me.AdvArticuloVino.TabIndex = 9
        '
        'AdvEstadoVino
        '
        Me.AdvEstadoVino.DisabledBackColor = System.Drawing.Color.White
        Me.AdvEstadoVino.EntityName = "BdgEstadoVino"
        Me.AdvEstadoVino.Location = New System.Drawing.Point(620, 93)
        Me.AdvEstadoVino.Name = "AdvEstadoVino"
        Me.AdvEstadoVino.SecondaryDataFields = "IDEstadoVino"
        Me.AdvEstadoVino.Size = New System.Drawing.Size(130, 23)
        Me.AdvEstadoVino.TabIndex = 11
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(125, 119)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(130, 23)
        Me.AdvTipo.TabIndex = 12
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(379, 119)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(130, 23)
        Me.AdvFamilia.TabIndex = 13
        '
        'AdvSubFamilia
        '
        Me.AdvSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvSubFamilia.EntityName = "SubFamilia"
        Me.AdvSubFamilia.Location = New System.Drawing.Point(620, 119)
        Me.AdvSubFamilia.Name = "AdvSubFamilia"
        Me.AdvSubFamilia.SecondaryDataFields = "IDSubFamilia"
        Me.AdvSubFamilia.Size = New System.Drawing.Size(130, 23)
        Me.AdvSubFamilia.TabIndex = 14
        '
        'TxtLote
        '
        Me.TxtLote.DisabledBackColor = System.Drawing.Color.White
        Me.TxtLote.Location = New System.Drawing.Point(379, 94)
        Me.TxtLote.Name = "TxtLote"
        Me.TxtLote.Size = New System.Drawing.Size(130, 21)
        Me.TxtLote.TabIndex = 10
        '
        'ClbFechaCosteDesde
        '
        Me.ClbFechaCosteDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCosteDesde.Location = New System.Drawing.Point(125, 44)
        Me.ClbFechaCosteDesde.Name = "ClbFechaCosteDesde"
        Me.ClbFechaCosteDesde.Size = New System.Drawing.Size(130, 21)
        Me.ClbFechaCosteDesde.TabIndex = 3
        '
        'ClbFechaCosteHasta
        '
        Me.ClbFechaCosteHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCosteHasta.Location = New System.Drawing.Point(379, 44)
        Me.ClbFechaCosteHasta.Name = "ClbFechaCosteHasta"
        Me.ClbFechaCosteHasta.Size = New System.Drawing.Size(130, 21)
        Me.ClbFechaCosteHasta.TabIndex = 4
        '
        'advEmpresa
        '
        Me.advEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advEmpresa.EntityName = "RHEmpresa"
        Me.advEmpresa.Location = New System.Drawing.Point(620, 195)
        Me.advEmpresa.Name = "advEmpresa"
        Me.advEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advEmpresa.Size = New System.Drawing.Size(130, 23)
        Me.advEmpresa.TabIndex = 23
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(516, 200)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 173
        Me.lblEmpresa.Text = "Empresa"
        '
        'advFormato
        '
        Me.advFormato.DisabledBackColor = System.Drawing.Color.White
        Me.advFormato.EntityName = "BdgFormato"
        Me.advFormato.Location = New System.Drawing.Point(379, 195)
        Me.advFormato.Name = "advFormato"
        Me.advFormato.SecondaryDataFields = "IDFormato"
        Me.advFormato.Size = New System.Drawing.Size(130, 23)
        Me.advFormato.TabIndex = 22
        '
        'lblFormato
        '
        Me.lblFormato.Location = New System.Drawing.Point(262, 200)
        Me.lblFormato.Name = "lblFormato"
        Me.lblFormato.Size = New System.Drawing.Size(54, 13)
        Me.lblFormato.TabIndex = 172
        Me.lblFormato.Text = "Formato"
        '
        'advCategoria
        '
        Me.advCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.advCategoria.EntityName = "BdgCategoriaVino"
        Me.advCategoria.Location = New System.Drawing.Point(125, 195)
        Me.advCategoria.Name = "advCategoria"
        Me.advCategoria.SecondaryDataFields = "IDCategoriaVino"
        Me.advCategoria.Size = New System.Drawing.Size(130, 23)
        Me.advCategoria.TabIndex = 21
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(9, 200)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblCategoria.TabIndex = 171
        Me.lblCategoria.Text = "Categoría"
        '
        'advMarca
        '
        Me.advMarca.DisabledBackColor = System.Drawing.Color.White
        Me.advMarca.EntityName = "MarcaComercial"
        Me.advMarca.Location = New System.Drawing.Point(620, 169)
        Me.advMarca.Name = "advMarca"
        Me.advMarca.SecondaryDataFields = "IDMarcaComercial"
        Me.advMarca.Size = New System.Drawing.Size(130, 23)
        Me.advMarca.TabIndex = 20
        '
        'lblMarca
        '
        Me.lblMarca.Location = New System.Drawing.Point(516, 174)
        Me.lblMarca.Name = "lblMarca"
        Me.lblMarca.Size = New System.Drawing.Size(41, 13)
        Me.lblMarca.TabIndex = 170
        Me.lblMarca.Text = "Marca"
        '
        'advColor
        '
        Me.advColor.DisabledBackColor = System.Drawing.Color.White
        Me.advColor.EntityName = "BdgColorVino"
        Me.advColor.Location = New System.Drawing.Point(379, 169)
        Me.advColor.Name = "advColor"
        Me.advColor.SecondaryDataFields = "IDColorVino"
        Me.advColor.Size = New System.Drawing.Size(130, 23)
        Me.advColor.TabIndex = 19
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(262, 174)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(67, 13)
        Me.lblColor.TabIndex = 169
        Me.lblColor.Text = "Color Vino"
        '
        'advAnada
        '
        Me.advAnada.DisabledBackColor = System.Drawing.Color.White
        Me.advAnada.EntityName = "BdgAnada"
        Me.advAnada.Location = New System.Drawing.Point(125, 169)
        Me.advAnada.Name = "advAnada"
        Me.advAnada.SecondaryDataFields = "IDAnada"
        Me.advAnada.Size = New System.Drawing.Size(130, 23)
        Me.advAnada.TabIndex = 18
        '
        'lblAnada
        '
        Me.lblAnada.Location = New System.Drawing.Point(9, 174)
        Me.lblAnada.Name = "lblAnada"
        Me.lblAnada.Size = New System.Drawing.Size(43, 13)
        Me.lblAnada.TabIndex = 168
        Me.lblAnada.Text = "Añada"
        '
        'cbxActivo
        '
        cbxActivo_DesignTimeLayout.LayoutString = resources.GetString("cbxActivo_DesignTimeLayout.LayoutString")
        Me.cbxActivo.DesignTimeLayout = cbxActivo_DesignTimeLayout
        Me.cbxActivo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxActivo.Location = New System.Drawing.Point(379, 145)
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
        Me.cbxEstado.Location = New System.Drawing.Point(125, 145)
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
        Me.lblActivo.Location = New System.Drawing.Point(262, 149)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblActivo.TabIndex = 167
        Me.lblActivo.Text = "Activo"
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(9, 149)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 166
        Me.lblEstado.Text = "Estado"
        '
        'BdgCICosteElaboracionHist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 524)
        Me.EntityName = "BdgDeposito"
        Me.KeyField = "ID"
        Me.Name = "BdgCICosteElaboracionHist"
        Me.UseCheck = True
        Me.ViewName = "frmBdgCICosteElaboracionHist"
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
        CType(Me.CmbOcupacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbVendimia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoDeposito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
