Partial Class CIGestionDeSolicitud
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayoutData2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIGestionDeSolicitud))
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.lbladvIDSolicitudDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcadvIDProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lbladvIDProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcadvIdArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lbladvIdArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lbladvIDOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcadvIDOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lbladvIDSolicitudHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblcbxFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblcbxFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.advContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lbladvContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcboEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lbladvCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboObservaciones = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcboObservaciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboEstadoDif = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.nbxQPendiente = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblnbxQPendiente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcboEstadoDif = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdSolicitudDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIdSolicitudHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboObservaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEstadoDif, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.AdvIDOperario)
        Me.FilterPanel.Controls.Add(Me.advIdSolicitudHasta)
        Me.FilterPanel.Controls.Add(Me.lblcboEstadoDif)
        Me.FilterPanel.Controls.Add(Me.lbladvIDSolicitudDesde)
        Me.FilterPanel.Controls.Add(Me.lbladvIDProveedor)
        Me.FilterPanel.Controls.Add(Me.lbladvIdArticulo)
        Me.FilterPanel.Controls.Add(Me.lbladvIDOperario)
        Me.FilterPanel.Controls.Add(Me.lbladvIDSolicitudHasta)
        Me.FilterPanel.Controls.Add(Me.lblcbxFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblcbxFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lbladvContador)
        Me.FilterPanel.Controls.Add(Me.lblcboEstado)
        Me.FilterPanel.Controls.Add(Me.lbladvCentroGestion)
        Me.FilterPanel.Controls.Add(Me.lblcboObservaciones)
        Me.FilterPanel.Controls.Add(Me.lblnbxQPendiente)
        Me.FilterPanel.Controls.Add(Me.lblcadvIDProveedor)
        Me.FilterPanel.Controls.Add(Me.advIDProveedor)
        Me.FilterPanel.Controls.Add(Me.lblcadvIdArticulo)
        Me.FilterPanel.Controls.Add(Me.advIdArticulo)
        Me.FilterPanel.Controls.Add(Me.lblcadvIDOperario)
        Me.FilterPanel.Controls.Add(Me.cbxFechaDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaHasta)
        Me.FilterPanel.Controls.Add(Me.advContador)
        Me.FilterPanel.Controls.Add(Me.cboEstado)
        Me.FilterPanel.Controls.Add(Me.advCentroGestion)
        Me.FilterPanel.Controls.Add(Me.cboObservaciones)
        Me.FilterPanel.Controls.Add(Me.cboEstadoDif)
        Me.FilterPanel.Controls.Add(Me.nbxQPendiente)
        Me.FilterPanel.Controls.Add(Me.advIdSolicitudDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 301)
        Me.FilterPanel.Size = New System.Drawing.Size(760, 120)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(760, 301)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedor", "Proveedor", "IDProveedor")})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cantidad", 0, "QPendiente")})
        GridEXLayoutData2.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout4.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEXLayoutData2})
        GridEXLayout4.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout4
        Me.Grid.EntityName = "SolicitudCompraLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.ImageList = Me.ImgList
        Me.Grid.KeyField = "IdLineaSolicitud"
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(760, 301)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCIGestionDeSolicitudes"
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
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
        Me.MainPanel.Size = New System.Drawing.Size(760, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(760, 421)
        '
        'lbladvIDSolicitudDesde
        '
        Me.lbladvIDSolicitudDesde.Location = New System.Drawing.Point(560, 20)
        Me.lbladvIDSolicitudDesde.Name = "lbladvIDSolicitudDesde"
        Me.lbladvIDSolicitudDesde.Size = New System.Drawing.Size(77, 13)
        Me.lbladvIDSolicitudDesde.TabIndex = 0
        Me.lbladvIDSolicitudDesde.Tag = "IdRec=10197;"
        Me.lbladvIDSolicitudDesde.Text = "Solicitud >="
        '
        'advIDProveedor
        '
        Me.advIDProveedor.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescProveedor", Me.lblcadvIDProveedor)})
        Me.advIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.advIDProveedor.EntityName = "Proveedor"
        Me.advIDProveedor.Location = New System.Drawing.Point(80, 43)
        Me.advIDProveedor.Name = "advIDProveedor"
        Me.advIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.advIDProveedor.Size = New System.Drawing.Size(80, 23)
        Me.advIDProveedor.TabIndex = 1
        '
        'lblcadvIDProveedor
        '
        Me.TryDataBinding(Me.lblcadvIDProveedor, New System.Windows.Forms.Binding("Text", Me.advIDProveedor, "DescProveedor", True))
        Me.lblcadvIDProveedor.Location = New System.Drawing.Point(168, 43)
        Me.lblcadvIDProveedor.Name = "lblcadvIDProveedor"
        Me.lblcadvIDProveedor.Size = New System.Drawing.Size(154, 21)
        Me.lblcadvIDProveedor.TabIndex = 16
        '
        'lbladvIDProveedor
        '
        Me.lbladvIDProveedor.Location = New System.Drawing.Point(7, 45)
        Me.lbladvIDProveedor.Name = "lbladvIDProveedor"
        Me.lbladvIDProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lbladvIDProveedor.TabIndex = 15
        Me.lbladvIDProveedor.Tag = "IdRec=4352;"
        Me.lbladvIDProveedor.Text = "Proveedor"
        '
        'advIdArticulo
        '
        Me.advIdArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.lblcadvIdArticulo)})
        Me.advIdArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIdArticulo.EntityName = "Articulo"
        Me.advIdArticulo.Location = New System.Drawing.Point(80, 20)
        Me.advIdArticulo.Name = "advIdArticulo"
        Me.advIdArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIdArticulo.Size = New System.Drawing.Size(80, 23)
        Me.advIdArticulo.TabIndex = 0
        '
        'lblcadvIdArticulo
        '
        Me.TryDataBinding(Me.lblcadvIdArticulo, New System.Windows.Forms.Binding("Text", Me.advIdArticulo, "DescArticulo", True))
        Me.lblcadvIdArticulo.Location = New System.Drawing.Point(168, 20)
        Me.lblcadvIdArticulo.Name = "lblcadvIdArticulo"
        Me.lblcadvIdArticulo.Size = New System.Drawing.Size(154, 21)
        Me.lblcadvIdArticulo.TabIndex = 18
        '
        'lbladvIdArticulo
        '
        Me.lbladvIdArticulo.Location = New System.Drawing.Point(7, 22)
        Me.lbladvIdArticulo.Name = "lbladvIdArticulo"
        Me.lbladvIdArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lbladvIdArticulo.TabIndex = 17
        Me.lbladvIdArticulo.Tag = "IdRec=4377;"
        Me.lbladvIdArticulo.Text = "Artículo"
        '
        'lbladvIDOperario
        '
        Me.lbladvIDOperario.Location = New System.Drawing.Point(7, 68)
        Me.lbladvIDOperario.Name = "lbladvIDOperario"
        Me.lbladvIDOperario.Size = New System.Drawing.Size(66, 13)
        Me.lbladvIDOperario.TabIndex = 19
        Me.lbladvIDOperario.Tag = "IdRec=10196;"
        Me.lbladvIDOperario.Text = "Solicitante"
        '
        'lblcadvIDOperario
        '
        Me.lblcadvIDOperario.Location = New System.Drawing.Point(168, 66)
        Me.lblcadvIDOperario.Name = "lblcadvIDOperario"
        Me.lblcadvIDOperario.Size = New System.Drawing.Size(154, 21)
        Me.lblcadvIDOperario.TabIndex = 20
        '
        'lbladvIDSolicitudHasta
        '
        Me.lbladvIDSolicitudHasta.Location = New System.Drawing.Point(560, 43)
        Me.lbladvIDSolicitudHasta.Name = "lbladvIDSolicitudHasta"
        Me.lbladvIDSolicitudHasta.Size = New System.Drawing.Size(77, 13)
        Me.lbladvIDSolicitudHasta.TabIndex = 21
        Me.lbladvIDSolicitudHasta.Tag = "IdRec=10195;"
        Me.lbladvIDSolicitudHasta.Text = "Solicitud <="
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(472, 20)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(80, 21)
        Me.cbxFechaDesde.TabIndex = 5
        '
        'lblcbxFechaDesde
        '
        Me.lblcbxFechaDesde.Location = New System.Drawing.Point(336, 20)
        Me.lblcbxFechaDesde.Name = "lblcbxFechaDesde"
        Me.lblcbxFechaDesde.Size = New System.Drawing.Size(132, 13)
        Me.lblcbxFechaDesde.TabIndex = 22
        Me.lblcbxFechaDesde.Tag = ""
        Me.lblcbxFechaDesde.Text = "Fecha Solicitud Desde"
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(472, 43)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(80, 21)
        Me.cbxFechaHasta.TabIndex = 6
        '
        'lblcbxFechaHasta
        '
        Me.lblcbxFechaHasta.Location = New System.Drawing.Point(336, 43)
        Me.lblcbxFechaHasta.Name = "lblcbxFechaHasta"
        Me.lblcbxFechaHasta.Size = New System.Drawing.Size(128, 13)
        Me.lblcbxFechaHasta.TabIndex = 23
        Me.lblcbxFechaHasta.Tag = ""
        Me.lblcbxFechaHasta.Text = "Fecha Solicitud Hasta"
        '
        'advContador
        '
        Me.advContador.DisabledBackColor = System.Drawing.Color.White
        Me.advContador.EntityName = "EntidadContador"
        Me.advContador.Location = New System.Drawing.Point(656, 89)
        Me.advContador.Name = "advContador"
        Me.advContador.SecondaryDataFields = "IDContador"
        Me.advContador.Size = New System.Drawing.Size(95, 23)
        Me.advContador.TabIndex = 12
        '
        'lbladvContador
        '
        Me.lbladvContador.Location = New System.Drawing.Point(560, 91)
        Me.lbladvContador.Name = "lbladvContador"
        Me.lbladvContador.Size = New System.Drawing.Size(60, 13)
        Me.lbladvContador.TabIndex = 24
        Me.lbladvContador.Tag = "IdRec=4809;"
        Me.lbladvContador.Text = "Contador"
        '
        'cboEstado
        '
        Me.cboEstado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout1.LayoutString = resources.GetString("cboEstado_DesignTimeLayout.LayoutString")
        Me.cboEstado.DesignTimeLayout = GridEXLayout1
        Me.cboEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cboEstado.DisplayMember = "Text"
        Me.cboEstado.Location = New System.Drawing.Point(80, 89)
        Me.cboEstado.Name = "cboEstado"
        Me.cboEstado.SelectedIndex = -1
        Me.cboEstado.SelectedItem = Nothing
        Me.cboEstado.Size = New System.Drawing.Size(81, 21)
        Me.cboEstado.TabIndex = 3
        Me.cboEstado.ValueMember = "Value"
        '
        'lblcboEstado
        '
        Me.lblcboEstado.Location = New System.Drawing.Point(7, 91)
        Me.lblcboEstado.Name = "lblcboEstado"
        Me.lblcboEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblcboEstado.TabIndex = 26
        Me.lblcboEstado.Tag = "IdRec=4405;"
        Me.lblcboEstado.Text = "Estado"
        '
        'advCentroGestion
        '
        Me.advCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.advCentroGestion.EntityName = "CentroGestion"
        Me.advCentroGestion.Location = New System.Drawing.Point(472, 66)
        Me.advCentroGestion.Name = "advCentroGestion"
        Me.advCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.advCentroGestion.Size = New System.Drawing.Size(80, 23)
        Me.advCentroGestion.TabIndex = 7
        '
        'lbladvCentroGestion
        '
        Me.lbladvCentroGestion.Location = New System.Drawing.Point(336, 66)
        Me.lbladvCentroGestion.Name = "lbladvCentroGestion"
        Me.lbladvCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.lbladvCentroGestion.TabIndex = 27
        Me.lbladvCentroGestion.Tag = "IdRec=4409;"
        Me.lbladvCentroGestion.Text = "Centro Gestión"
        '
        'cboObservaciones
        '
        Me.cboObservaciones.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout3.LayoutString = resources.GetString("cboObservaciones_DesignTimeLayout.LayoutString")
        Me.cboObservaciones.DesignTimeLayout = GridEXLayout3
        Me.cboObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.cboObservaciones.DisplayMember = "Text"
        Me.cboObservaciones.Location = New System.Drawing.Point(656, 66)
        Me.cboObservaciones.Name = "cboObservaciones"
        Me.cboObservaciones.SelectedIndex = -1
        Me.cboObservaciones.SelectedItem = Nothing
        Me.cboObservaciones.Size = New System.Drawing.Size(95, 21)
        Me.cboObservaciones.TabIndex = 11
        Me.cboObservaciones.ValueMember = "Value"
        '
        'lblcboObservaciones
        '
        Me.lblcboObservaciones.Location = New System.Drawing.Point(560, 66)
        Me.lblcboObservaciones.Name = "lblcboObservaciones"
        Me.lblcboObservaciones.Size = New System.Drawing.Size(91, 13)
        Me.lblcboObservaciones.TabIndex = 29
        Me.lblcboObservaciones.Tag = "IdRec=5286;"
        Me.lblcboObservaciones.Text = "Observaciones"
        '
        'cboEstadoDif
        '
        Me.cboEstadoDif.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout2.LayoutString = resources.GetString("cboEstadoDif_DesignTimeLayout.LayoutString")
        Me.cboEstadoDif.DesignTimeLayout = GridEXLayout2
        Me.cboEstadoDif.DisabledBackColor = System.Drawing.Color.White
        Me.cboEstadoDif.DisplayMember = "Text"
        Me.cboEstadoDif.Location = New System.Drawing.Point(256, 89)
        Me.cboEstadoDif.Name = "cboEstadoDif"
        Me.cboEstadoDif.SelectedIndex = -1
        Me.cboEstadoDif.SelectedItem = Nothing
        Me.cboEstadoDif.Size = New System.Drawing.Size(65, 21)
        Me.cboEstadoDif.TabIndex = 4
        Me.cboEstadoDif.ValueMember = "Value"
        '
        'nbxQPendiente
        '
        Me.nbxQPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.nbxQPendiente.Location = New System.Drawing.Point(472, 89)
        Me.nbxQPendiente.Name = "nbxQPendiente"
        Me.nbxQPendiente.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.nbxQPendiente.Size = New System.Drawing.Size(80, 21)
        Me.nbxQPendiente.TabIndex = 8
        '
        'lblnbxQPendiente
        '
        Me.lblnbxQPendiente.Location = New System.Drawing.Point(336, 91)
        Me.lblnbxQPendiente.Name = "lblnbxQPendiente"
        Me.lblnbxQPendiente.Size = New System.Drawing.Size(89, 13)
        Me.lblnbxQPendiente.TabIndex = 31
        Me.lblnbxQPendiente.Tag = ""
        Me.lblnbxQPendiente.Text = "C.Pendiente >"
        '
        'lblcboEstadoDif
        '
        Me.lblcboEstadoDif.Location = New System.Drawing.Point(168, 91)
        Me.lblcboEstadoDif.Name = "lblcboEstadoDif"
        Me.lblcboEstadoDif.Size = New System.Drawing.Size(87, 13)
        Me.lblcboEstadoDif.TabIndex = 32
        Me.lblcboEstadoDif.Tag = "IdRec=4405;"
        Me.lblcboEstadoDif.Text = "Estado Dif <>"
        '
        'advIdSolicitudDesde
        '
        Me.TryDataBinding(Me.advIdSolicitudDesde, New System.Windows.Forms.Binding("Text", Me, "IdSolicitud", True))
        Me.advIdSolicitudDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advIdSolicitudDesde.EntityName = "SolicitudCompraCabecera"
        Me.advIdSolicitudDesde.Location = New System.Drawing.Point(656, 20)
        Me.advIdSolicitudDesde.Name = "advIdSolicitudDesde"
        Me.advIdSolicitudDesde.SecondaryDataFields = "IdSolicitud"
        Me.advIdSolicitudDesde.Size = New System.Drawing.Size(95, 23)
        Me.advIdSolicitudDesde.TabIndex = 9
        '
        'advIdSolicitudHasta
        '
        Me.TryDataBinding(Me.advIdSolicitudHasta, New System.Windows.Forms.Binding("Text", Me, "IdSolicitud", True))
        Me.advIdSolicitudHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advIdSolicitudHasta.EntityName = "SolicitudCompraCabecera"
        Me.advIdSolicitudHasta.Location = New System.Drawing.Point(656, 43)
        Me.advIdSolicitudHasta.Name = "advIdSolicitudHasta"
        Me.advIdSolicitudHasta.SecondaryDataFields = "IdSolicitud"
        Me.advIdSolicitudHasta.Size = New System.Drawing.Size(95, 23)
        Me.advIdSolicitudHasta.TabIndex = 10
        '
        'AdvIDOperario
        '
        Me.AdvIDOperario.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOperario", Me.lblcadvIDOperario)})
        Me.AdvIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOperario.EntityName = "Operario"
        Me.AdvIDOperario.Location = New System.Drawing.Point(80, 66)
        Me.AdvIDOperario.Name = "AdvIDOperario"
        Me.AdvIDOperario.SecondaryDataFields = "IDOperario"
        Me.AdvIDOperario.Size = New System.Drawing.Size(80, 23)
        Me.AdvIDOperario.TabIndex = 2
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "index.ico")
        Me.ImgList.Images.SetKeyName(1, "folder_edit.ico")
        '
        'AllowUpdate
        '
        Me.AllowUpdate = True
        '
        'CIGestionDeSolicitud
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cantidad", 0, "QPendiente")})
        Me.ClientSize = New System.Drawing.Size(768, 509)
        Me.EntityName = "SolicitudCompraLinea"
        Me.KeyField = "IdLineaSolicitud"
        Me.Name = "CIGestionDeSolicitud"
        Me.UseCheck = True
        Me.ViewName = "vCIGestionDeSolicitudes"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboObservaciones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEstadoDif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblFwIEstadoDif As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdSolicitudDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIdSolicitudHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblcadvIDOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblcadvIDProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lbladvIDProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblcadvIdArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lbladvIdArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbladvIDOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblcboEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboEstadoDif As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblcboEstadoDif As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbladvIDSolicitudDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbladvIDSolicitudHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblcbxFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblcbxFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lbladvContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lbladvCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboObservaciones As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblcboObservaciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxQPendiente As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents lblnbxQPendiente As Cyrinex.Expertis.Engine.UI.Label
End Class
