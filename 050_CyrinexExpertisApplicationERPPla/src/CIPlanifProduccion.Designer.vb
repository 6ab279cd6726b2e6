Partial Class CIPlanifProduccion
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Dispose invalida al método dispose de la clase base para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDocumento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblOrigen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblArticuloInicial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblNecesidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbOrigen As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvArticuloInicial As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents NtbNecesidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents GridAgrupFecha As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridSinAgrupar As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents AdvCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticuloAnterior As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblArticuloAnterior As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDocumento As Cyrinex.Expertis.Engine.UI.TextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEX1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEX2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridSinAgrupar_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIPlanifProduccion))
        Me.GridAgrupFecha = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.AdvArticuloAnterior = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblArticuloAnterior = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDocumento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.NtbNecesidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.AdvCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvArticuloInicial = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.CmbOrigen = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblNecesidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblArticuloInicial = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.GridSinAgrupar = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.GridAgrupFecha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraCriterios.SuspendLayout()
        CType(Me.CmbOrigen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridSinAgrupar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(298, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.GridSinAgrupar)
        Me.MainPanel.Controls.Add(Me.GridAgrupFecha)
        Me.MainPanel.Size = New System.Drawing.Size(752, 377)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(752, 377)
        '
        'GridAgrupFecha
        '
        Me.GridAgrupFecha.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridAgrupFecha.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridAgrupFecha.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEX1_DesignTimeLayout.LayoutString = resources.GetString("GridAgrupFecha_DesignTimeLayout.LayoutString")
        Me.GridAgrupFecha.DesignTimeLayout = GridEX1_DesignTimeLayout
        Me.GridAgrupFecha.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAgrupFecha.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridAgrupFecha.EntityName = Nothing
        Me.GridAgrupFecha.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridAgrupFecha.KeyField = "IDGrupo"
        Me.GridAgrupFecha.Location = New System.Drawing.Point(0, 0)
        Me.GridAgrupFecha.Name = "GridAgrupFecha"
        Me.GridAgrupFecha.PrimaryDataFields = Nothing
        Me.GridAgrupFecha.SecondaryDataFields = Nothing
        Me.GridAgrupFecha.Size = New System.Drawing.Size(752, 377)
        Me.GridAgrupFecha.TabIndex = 14
        Me.GridAgrupFecha.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridAgrupFecha.UseCheck = True
        Me.GridAgrupFecha.ViewName = Nothing
        '
        'FraCriterios
        '
        Me.FraCriterios.Controls.Add(Me.AdvArticuloAnterior)
        Me.FraCriterios.Controls.Add(Me.lblArticuloAnterior)
        Me.FraCriterios.Controls.Add(Me.TxtDocumento)
        Me.FraCriterios.Controls.Add(Me.NtbNecesidad)
        Me.FraCriterios.Controls.Add(Me.ClbFechaHasta)
        Me.FraCriterios.Controls.Add(Me.ClbFechaDesde)
        Me.FraCriterios.Controls.Add(Me.AdvCliente)
        Me.FraCriterios.Controls.Add(Me.AdvArticuloInicial)
        Me.FraCriterios.Controls.Add(Me.AdvSubFamilia)
        Me.FraCriterios.Controls.Add(Me.AdvFamilia)
        Me.FraCriterios.Controls.Add(Me.AdvTipo)
        Me.FraCriterios.Controls.Add(Me.AdvArticulo)
        Me.FraCriterios.Controls.Add(Me.CmbOrigen)
        Me.FraCriterios.Controls.Add(Me.LblCliente)
        Me.FraCriterios.Controls.Add(Me.LblNecesidad)
        Me.FraCriterios.Controls.Add(Me.LblArticuloInicial)
        Me.FraCriterios.Controls.Add(Me.LblOrigen)
        Me.FraCriterios.Controls.Add(Me.LblFechaHasta)
        Me.FraCriterios.Controls.Add(Me.LblDocumento)
        Me.FraCriterios.Controls.Add(Me.LblFechaDesde)
        Me.FraCriterios.Controls.Add(Me.LblSubFamilia)
        Me.FraCriterios.Controls.Add(Me.LblFamilia)
        Me.FraCriterios.Controls.Add(Me.LblTipo)
        Me.FraCriterios.Controls.Add(Me.LblArticulo)
        Me.FraCriterios.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraCriterios.Location = New System.Drawing.Point(0, 465)
        Me.FraCriterios.Name = "FraCriterios"
        Me.FraCriterios.Size = New System.Drawing.Size(760, 100)
        Me.FraCriterios.TabIndex = 13
        Me.FraCriterios.TabStop = False
        Me.FraCriterios.Text = "Criterios de Selección"
        '
        'AdvArticuloAnterior
        '
        Me.AdvArticuloAnterior.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticuloAnterior.DisplayField = "IDArticulo"
        Me.AdvArticuloAnterior.EntityName = "Articulo"
        Me.AdvArticuloAnterior.Location = New System.Drawing.Point(111, 70)
        Me.AdvArticuloAnterior.Name = "AdvArticuloAnterior"
        Me.AdvArticuloAnterior.SecondaryDataFields = "IDArticulo"
        Me.AdvArticuloAnterior.Size = New System.Drawing.Size(85, 23)
        Me.AdvArticuloAnterior.TabIndex = 2
        Me.AdvArticuloAnterior.ViewName = "tbMaestroArticulo"
        '
        'lblArticuloAnterior
        '
        Me.lblArticuloAnterior.Location = New System.Drawing.Point(6, 75)
        Me.lblArticuloAnterior.Name = "lblArticuloAnterior"
        Me.lblArticuloAnterior.Size = New System.Drawing.Size(100, 13)
        Me.lblArticuloAnterior.TabIndex = 12
        Me.lblArticuloAnterior.Text = "Artículo Anterior"
        Me.lblArticuloAnterior.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDocumento
        '
        Me.TxtDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDocumento.Location = New System.Drawing.Point(470, 45)
        Me.TxtDocumento.Name = "TxtDocumento"
        Me.TxtDocumento.Size = New System.Drawing.Size(85, 21)
        Me.TxtDocumento.TabIndex = 8
        '
        'NtbNecesidad
        '
        Me.NtbNecesidad.DecimalDigits = 0
        Me.NtbNecesidad.DisabledBackColor = System.Drawing.Color.White
        Me.NtbNecesidad.Location = New System.Drawing.Point(667, 19)
        Me.NtbNecesidad.Name = "NtbNecesidad"
        Me.NtbNecesidad.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Empty
        Me.NtbNecesidad.Size = New System.Drawing.Size(85, 21)
        Me.NtbNecesidad.TabIndex = 10
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(667, 71)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(85, 21)
        Me.ClbFechaHasta.TabIndex = 12
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(667, 45)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(85, 21)
        Me.ClbFechaDesde.TabIndex = 11
        '
        'AdvCliente
        '
        Me.AdvCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCliente.DisplayField = "IDCliente"
        Me.AdvCliente.EntityName = "Cliente"
        Me.AdvCliente.Location = New System.Drawing.Point(470, 70)
        Me.AdvCliente.Name = "AdvCliente"
        Me.AdvCliente.SecondaryDataFields = "IDCliente"
        Me.AdvCliente.Size = New System.Drawing.Size(85, 23)
        Me.AdvCliente.TabIndex = 9
        Me.AdvCliente.ViewName = "tbMaestroCliente"
        '
        'AdvArticuloInicial
        '
        Me.AdvArticuloInicial.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticuloInicial.DisplayField = "IDArticulo"
        Me.AdvArticuloInicial.EntityName = "Articulo"
        Me.AdvArticuloInicial.Location = New System.Drawing.Point(111, 44)
        Me.AdvArticuloInicial.Name = "AdvArticuloInicial"
        Me.AdvArticuloInicial.SecondaryDataFields = "IDArticulo"
        Me.AdvArticuloInicial.Size = New System.Drawing.Size(85, 23)
        Me.AdvArticuloInicial.TabIndex = 1
        Me.AdvArticuloInicial.ViewName = "tbMaestroArticulo"
        '
        'AdvSubFamilia
        '
        Me.AdvSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvSubFamilia.DisplayField = "IDSubFamilia"
        Me.AdvSubFamilia.EntityName = "SubFamilia"
        Me.AdvSubFamilia.Location = New System.Drawing.Point(284, 70)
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
        Me.AdvFamilia.Location = New System.Drawing.Point(284, 44)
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
        Me.AdvTipo.Location = New System.Drawing.Point(284, 18)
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
        Me.AdvArticulo.Location = New System.Drawing.Point(111, 18)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(85, 23)
        Me.AdvArticulo.TabIndex = 0
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'CmbOrigen
        '
        GridEX2_DesignTimeLayout.LayoutString = resources.GetString("CmbOrigen_DesignTimeLayout.LayoutString")
        Me.CmbOrigen.DesignTimeLayout = GridEX2_DesignTimeLayout
        Me.CmbOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.CmbOrigen.DisplayMember = "Text"
        Me.CmbOrigen.Location = New System.Drawing.Point(470, 19)
        Me.CmbOrigen.Name = "CmbOrigen"
        Me.CmbOrigen.SelectedIndex = -1
        Me.CmbOrigen.SelectedItem = Nothing
        Me.CmbOrigen.Size = New System.Drawing.Size(85, 21)
        Me.CmbOrigen.TabIndex = 7
        Me.CmbOrigen.ValueMember = "Value"
        '
        'LblCliente
        '
        Me.LblCliente.Location = New System.Drawing.Point(386, 75)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(47, 13)
        Me.LblCliente.TabIndex = 10
        Me.LblCliente.Text = "Cliente"
        Me.LblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblNecesidad
        '
        Me.LblNecesidad.Location = New System.Drawing.Point(570, 23)
        Me.LblNecesidad.Name = "LblNecesidad"
        Me.LblNecesidad.Size = New System.Drawing.Size(78, 13)
        Me.LblNecesidad.TabIndex = 9
        Me.LblNecesidad.Text = "Necesidad >"
        Me.LblNecesidad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblArticuloInicial
        '
        Me.LblArticuloInicial.Location = New System.Drawing.Point(6, 49)
        Me.LblArticuloInicial.Name = "LblArticuloInicial"
        Me.LblArticuloInicial.Size = New System.Drawing.Size(88, 13)
        Me.LblArticuloInicial.TabIndex = 8
        Me.LblArticuloInicial.Text = "Artículo Inicial"
        Me.LblArticuloInicial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblOrigen
        '
        Me.LblOrigen.Location = New System.Drawing.Point(386, 23)
        Me.LblOrigen.Name = "LblOrigen"
        Me.LblOrigen.Size = New System.Drawing.Size(45, 13)
        Me.LblOrigen.TabIndex = 7
        Me.LblOrigen.Text = "Origen"
        Me.LblOrigen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(570, 75)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(93, 13)
        Me.LblFechaHasta.TabIndex = 6
        Me.LblFechaHasta.Text = "F. Necesidad H."
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDocumento
        '
        Me.LblDocumento.Location = New System.Drawing.Point(386, 49)
        Me.LblDocumento.Name = "LblDocumento"
        Me.LblDocumento.Size = New System.Drawing.Size(80, 13)
        Me.LblDocumento.TabIndex = 5
        Me.LblDocumento.Text = "NDocumento"
        Me.LblDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(570, 49)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(94, 13)
        Me.LblFechaDesde.TabIndex = 4
        Me.LblFechaDesde.Text = "F. Necesidad D."
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSubFamilia
        '
        Me.LblSubFamilia.Location = New System.Drawing.Point(210, 75)
        Me.LblSubFamilia.Name = "LblSubFamilia"
        Me.LblSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.LblSubFamilia.TabIndex = 3
        Me.LblSubFamilia.Text = "SubFamilia"
        Me.LblSubFamilia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFamilia
        '
        Me.LblFamilia.Location = New System.Drawing.Point(210, 49)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.LblFamilia.TabIndex = 2
        Me.LblFamilia.Text = "Familia"
        Me.LblFamilia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(210, 23)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(31, 13)
        Me.LblTipo.TabIndex = 1
        Me.LblTipo.Text = "Tipo"
        Me.LblTipo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(6, 23)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 0
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GridSinAgrupar
        '
        Me.GridSinAgrupar.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridSinAgrupar.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridSinAgrupar.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridSinAgrupar_DesignTimeLayout.LayoutString = resources.GetString("GridSinAgrupar_DesignTimeLayout.LayoutString")
        Me.GridSinAgrupar.DesignTimeLayout = GridSinAgrupar_DesignTimeLayout
        Me.GridSinAgrupar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSinAgrupar.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridSinAgrupar.EntityName = Nothing
        Me.GridSinAgrupar.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridSinAgrupar.FrozenColumns = 1
        Me.GridSinAgrupar.KeyField = "IDNecesidad"
        Me.GridSinAgrupar.Location = New System.Drawing.Point(0, 0)
        Me.GridSinAgrupar.Name = "GridSinAgrupar"
        Me.GridSinAgrupar.PrimaryDataFields = Nothing
        Me.GridSinAgrupar.SecondaryDataFields = Nothing
        Me.GridSinAgrupar.Size = New System.Drawing.Size(752, 377)
        Me.GridSinAgrupar.TabIndex = 12
        Me.GridSinAgrupar.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridSinAgrupar.UseCheck = True
        Me.GridSinAgrupar.ViewName = Nothing
        '
        'CIPlanifProduccion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(760, 565)
        Me.Controls.Add(Me.FraCriterios)
        Me.Name = "CIPlanifProduccion"
        Me.Controls.SetChildIndex(Me.FraCriterios, 0)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.GridAgrupFecha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraCriterios.ResumeLayout(False)
        Me.FraCriterios.PerformLayout()
        CType(Me.CmbOrigen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridSinAgrupar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
