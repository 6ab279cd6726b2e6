<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIPlanifCompra
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FrmFiltros As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridSinAgrupar As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridAgrupFecha As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents AdvSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents NtbNecesidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents CmbOrigen As Cyrinex.Expertis.Engine.UI.ComboBox

    Friend WithEvents AdvArticuloInicial As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblNecesidadMayor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDocumento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblArticuloInicial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblOrigen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticuloAnterior As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblArticuloAnterior As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDocumento As Cyrinex.Expertis.Engine.UI.TextBox

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIPlanifCompra))
        Dim CmbOrigen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridSinAgrupar_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridAgrupFecha_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FrmFiltros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.AdvArticuloAnterior = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblArticuloAnterior = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDocumento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.NtbNecesidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.CmbOrigen = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.AdvArticuloInicial = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblNecesidadMayor = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblArticuloInicial = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.GridSinAgrupar = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridAgrupFecha = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FrmFiltros.SuspendLayout()
        CType(Me.CmbOrigen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridSinAgrupar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridAgrupFecha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckAll
        '
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(382, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.GridSinAgrupar)
        Me.MainPanel.Controls.Add(Me.GridAgrupFecha)
        Me.MainPanel.Controls.Add(Me.FrmFiltros)
        Me.MainPanel.Size = New System.Drawing.Size(752, 477)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(752, 477)
        '
        'FrmFiltros
        '
        Me.FrmFiltros.Controls.Add(Me.AdvArticuloAnterior)
        Me.FrmFiltros.Controls.Add(Me.lblArticuloAnterior)
        Me.FrmFiltros.Controls.Add(Me.TxtDocumento)
        Me.FrmFiltros.Controls.Add(Me.NtbNecesidad)
        Me.FrmFiltros.Controls.Add(Me.ClbFechaHasta)
        Me.FrmFiltros.Controls.Add(Me.ClbFechaDesde)
        Me.FrmFiltros.Controls.Add(Me.CmbOrigen)
        Me.FrmFiltros.Controls.Add(Me.AdvArticuloInicial)
        Me.FrmFiltros.Controls.Add(Me.AdvProveedor)
        Me.FrmFiltros.Controls.Add(Me.AdvSubFamilia)
        Me.FrmFiltros.Controls.Add(Me.AdvFamilia)
        Me.FrmFiltros.Controls.Add(Me.AdvTipo)
        Me.FrmFiltros.Controls.Add(Me.AdvArticulo)
        Me.FrmFiltros.Controls.Add(Me.LblNecesidadMayor)
        Me.FrmFiltros.Controls.Add(Me.LblDocumento)
        Me.FrmFiltros.Controls.Add(Me.LblArticuloInicial)
        Me.FrmFiltros.Controls.Add(Me.LblProveedor)
        Me.FrmFiltros.Controls.Add(Me.LblOrigen)
        Me.FrmFiltros.Controls.Add(Me.LblSubFamilia)
        Me.FrmFiltros.Controls.Add(Me.LblFamilia)
        Me.FrmFiltros.Controls.Add(Me.LblFechaHasta)
        Me.FrmFiltros.Controls.Add(Me.LblFechaDesde)
        Me.FrmFiltros.Controls.Add(Me.LblTipo)
        Me.FrmFiltros.Controls.Add(Me.LblArticulo)
        Me.FrmFiltros.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrmFiltros.Location = New System.Drawing.Point(0, 380)
        Me.FrmFiltros.Name = "FrmFiltros"
        Me.FrmFiltros.Size = New System.Drawing.Size(752, 97)
        Me.FrmFiltros.TabIndex = 0
        Me.FrmFiltros.TabStop = False
        Me.FrmFiltros.Text = "Criterios de Seleccion"
        '
        'AdvArticuloAnterior
        '
        Me.AdvArticuloAnterior.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticuloAnterior.DisplayField = "IDArticulo"
        Me.AdvArticuloAnterior.EntityName = "Articulo"
        Me.AdvArticuloAnterior.Location = New System.Drawing.Point(112, 69)
        Me.AdvArticuloAnterior.Name = "AdvArticuloAnterior"
        Me.AdvArticuloAnterior.SecondaryDataFields = "IDArticulo"
        Me.AdvArticuloAnterior.Size = New System.Drawing.Size(85, 23)
        Me.AdvArticuloAnterior.TabIndex = 2
        Me.AdvArticuloAnterior.ViewName = "tbMaestroArticulo"
        '
        'lblArticuloAnterior
        '
        Me.lblArticuloAnterior.Location = New System.Drawing.Point(5, 74)
        Me.lblArticuloAnterior.Name = "lblArticuloAnterior"
        Me.lblArticuloAnterior.Size = New System.Drawing.Size(100, 13)
        Me.lblArticuloAnterior.TabIndex = 35
        Me.lblArticuloAnterior.Text = "Artículo Anterior"
        Me.lblArticuloAnterior.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDocumento
        '
        Me.TxtDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDocumento.Location = New System.Drawing.Point(466, 44)
        Me.TxtDocumento.Name = "TxtDocumento"
        Me.TxtDocumento.Size = New System.Drawing.Size(85, 21)
        Me.TxtDocumento.TabIndex = 7
        Me.TxtDocumento.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'NtbNecesidad
        '
        Me.NtbNecesidad.DecimalDigits = 0
        Me.NtbNecesidad.DisabledBackColor = System.Drawing.Color.White
        Me.NtbNecesidad.Location = New System.Drawing.Point(659, 18)
        Me.NtbNecesidad.Name = "NtbNecesidad"
        Me.NtbNecesidad.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbNecesidad.Size = New System.Drawing.Size(85, 21)
        Me.NtbNecesidad.TabIndex = 9
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(659, 70)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(85, 21)
        Me.ClbFechaHasta.TabIndex = 11
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(659, 44)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(85, 21)
        Me.ClbFechaDesde.TabIndex = 10
        '
        'CmbOrigen
        '
        CmbOrigen_DesignTimeLayout.LayoutString = resources.GetString("CmbOrigen_DesignTimeLayout.LayoutString")
        Me.CmbOrigen.DesignTimeLayout = CmbOrigen_DesignTimeLayout
        Me.CmbOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.CmbOrigen.DisplayMember = "Text"
        Me.CmbOrigen.Location = New System.Drawing.Point(466, 18)
        Me.CmbOrigen.Name = "CmbOrigen"
        Me.CmbOrigen.SelectedIndex = -1
        Me.CmbOrigen.SelectedItem = Nothing
        Me.CmbOrigen.Size = New System.Drawing.Size(85, 21)
        Me.CmbOrigen.TabIndex = 6
        Me.CmbOrigen.ValueMember = "Value"
        '
        'AdvArticuloInicial
        '
        Me.AdvArticuloInicial.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticuloInicial.DisplayField = "IDArticulo"
        Me.AdvArticuloInicial.EntityName = "Articulo"
        Me.AdvArticuloInicial.Location = New System.Drawing.Point(112, 43)
        Me.AdvArticuloInicial.Name = "AdvArticuloInicial"
        Me.AdvArticuloInicial.SecondaryDataFields = "IDArticulo"
        Me.AdvArticuloInicial.Size = New System.Drawing.Size(85, 23)
        Me.AdvArticuloInicial.TabIndex = 1
        Me.AdvArticuloInicial.ViewName = "tbMaestroArticulo"
        '
        'AdvProveedor
        '
        Me.AdvProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvProveedor.DisplayField = "IDProveedor"
        Me.AdvProveedor.EntityName = "Proveedor"
        Me.AdvProveedor.Location = New System.Drawing.Point(466, 69)
        Me.AdvProveedor.Name = "AdvProveedor"
        Me.AdvProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvProveedor.Size = New System.Drawing.Size(85, 23)
        Me.AdvProveedor.TabIndex = 8
        Me.AdvProveedor.ViewName = "tbMaestroProveedor"
        '
        'AdvSubFamilia
        '
        Me.AdvSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvSubFamilia.DisplayField = "IDSubFamilia"
        Me.AdvSubFamilia.EntityName = "SubFamilia"
        Me.AdvSubFamilia.Location = New System.Drawing.Point(281, 69)
        Me.AdvSubFamilia.Name = "AdvSubFamilia"
        Me.AdvSubFamilia.SecondaryDataFields = "IDSubFamilia"
        Me.AdvSubFamilia.Size = New System.Drawing.Size(85, 23)
        Me.AdvSubFamilia.TabIndex = 5
        Me.AdvSubFamilia.ViewName = "tbMaestroSubFamilia"
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.DisplayField = "IDFamilia"
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(281, 43)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(85, 23)
        Me.AdvFamilia.TabIndex = 4
        Me.AdvFamilia.ViewName = "tbMaestroFamilia"
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.DisplayField = "IDTipo"
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(281, 17)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(85, 23)
        Me.AdvTipo.TabIndex = 3
        Me.AdvTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.DisplayField = "IDArticulo"
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(112, 17)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(85, 23)
        Me.AdvArticulo.TabIndex = 0
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'LblNecesidadMayor
        '
        Me.LblNecesidadMayor.Location = New System.Drawing.Point(560, 22)
        Me.LblNecesidadMayor.Name = "LblNecesidadMayor"
        Me.LblNecesidadMayor.Size = New System.Drawing.Size(78, 13)
        Me.LblNecesidadMayor.TabIndex = 33
        Me.LblNecesidadMayor.Text = "Necesidad >"
        Me.LblNecesidadMayor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDocumento
        '
        Me.LblDocumento.Location = New System.Drawing.Point(378, 48)
        Me.LblDocumento.Name = "LblDocumento"
        Me.LblDocumento.Size = New System.Drawing.Size(80, 13)
        Me.LblDocumento.TabIndex = 31
        Me.LblDocumento.Text = "NDocumento"
        Me.LblDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblArticuloInicial
        '
        Me.LblArticuloInicial.Location = New System.Drawing.Point(5, 48)
        Me.LblArticuloInicial.Name = "LblArticuloInicial"
        Me.LblArticuloInicial.Size = New System.Drawing.Size(88, 13)
        Me.LblArticuloInicial.TabIndex = 29
        Me.LblArticuloInicial.Text = "Artículo Inicial"
        Me.LblArticuloInicial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProveedor
        '
        Me.LblProveedor.Location = New System.Drawing.Point(378, 74)
        Me.LblProveedor.Name = "LblProveedor"
        Me.LblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.LblProveedor.TabIndex = 26
        Me.LblProveedor.Text = "Proveedor"
        Me.LblProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblOrigen
        '
        Me.LblOrigen.Location = New System.Drawing.Point(378, 22)
        Me.LblOrigen.Name = "LblOrigen"
        Me.LblOrigen.Size = New System.Drawing.Size(45, 13)
        Me.LblOrigen.TabIndex = 24
        Me.LblOrigen.Text = "Origen"
        Me.LblOrigen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSubFamilia
        '
        Me.LblSubFamilia.Location = New System.Drawing.Point(210, 74)
        Me.LblSubFamilia.Name = "LblSubFamilia"
        Me.LblSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.LblSubFamilia.TabIndex = 23
        Me.LblSubFamilia.Text = "SubFamilia"
        Me.LblSubFamilia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFamilia
        '
        Me.LblFamilia.Location = New System.Drawing.Point(210, 48)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.LblFamilia.TabIndex = 20
        Me.LblFamilia.Text = "Familia"
        Me.LblFamilia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(560, 74)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(93, 13)
        Me.LblFechaHasta.TabIndex = 18
        Me.LblFechaHasta.Text = "F. Necesidad H."
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(560, 48)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(94, 13)
        Me.LblFechaDesde.TabIndex = 17
        Me.LblFechaDesde.Text = "F. Necesidad D."
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(210, 22)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(31, 13)
        Me.LblTipo.TabIndex = 15
        Me.LblTipo.Text = "Tipo"
        Me.LblTipo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(5, 22)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 13
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GridSinAgrupar
        '
        Me.GridSinAgrupar.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridSinAgrupar.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridSinAgrupar.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridSinAgrupar_DesignTimeLayout.LayoutString = resources.GetString("GridSinAgrupar_DesignTimeLayout.LayoutString")
        Me.GridSinAgrupar.DesignTimeLayout = GridSinAgrupar_DesignTimeLayout
        Me.GridSinAgrupar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSinAgrupar.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridSinAgrupar.EntityName = Nothing
        Me.GridSinAgrupar.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridSinAgrupar.KeyField = "IDNecesidad"
        Me.GridSinAgrupar.Location = New System.Drawing.Point(0, 0)
        Me.GridSinAgrupar.Name = "GridSinAgrupar"
        Me.GridSinAgrupar.PrimaryDataFields = Nothing
        Me.GridSinAgrupar.SecondaryDataFields = Nothing
        Me.GridSinAgrupar.Size = New System.Drawing.Size(752, 380)
        Me.GridSinAgrupar.TabIndex = 1
        Me.GridSinAgrupar.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridSinAgrupar.UseCheck = True
        Me.GridSinAgrupar.ViewName = ""
        '
        'GridAgrupFecha
        '
        Me.GridAgrupFecha.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridAgrupFecha.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridAgrupFecha.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridAgrupFecha_DesignTimeLayout.LayoutString = resources.GetString("GridAgrupFecha_DesignTimeLayout.LayoutString")
        Me.GridAgrupFecha.DesignTimeLayout = GridAgrupFecha_DesignTimeLayout
        Me.GridAgrupFecha.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAgrupFecha.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridAgrupFecha.EntityName = Nothing
        Me.GridAgrupFecha.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridAgrupFecha.KeyField = "IDGrupo"
        Me.GridAgrupFecha.Location = New System.Drawing.Point(0, 0)
        Me.GridAgrupFecha.Name = "GridAgrupFecha"
        Me.GridAgrupFecha.PrimaryDataFields = Nothing
        Me.GridAgrupFecha.SecondaryDataFields = Nothing
        Me.GridAgrupFecha.Size = New System.Drawing.Size(752, 477)
        Me.GridAgrupFecha.TabIndex = 2
        Me.GridAgrupFecha.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridAgrupFecha.UseCheck = True
        Me.GridAgrupFecha.ViewName = ""
        Me.GridAgrupFecha.Visible = False
        '
        'CIPlanifCompra
        '
        Me.AllowDynamicFilter = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(760, 565)
        Me.Name = "CIPlanifCompra"
        Me.UseCheck = True
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FrmFiltros.ResumeLayout(False)
        Me.FrmFiltros.PerformLayout()
        CType(Me.CmbOrigen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridSinAgrupar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridAgrupFecha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
