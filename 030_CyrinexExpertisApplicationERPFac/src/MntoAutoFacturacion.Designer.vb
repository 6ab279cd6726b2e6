Partial Public Class MntoAutoFacturacion
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region " Código generado por el Diseñador de Windows Forms "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    Public WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cbxAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblContador As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAlbaranHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDAlbaranDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAlbaranDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDAlbaranHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtPendiente As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPendiente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents AdvCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
'Puede modificarse utilizando el Diseñador de Windows Forms.  
'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim cbxAño_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoAutoFacturacion))
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAlbaranHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDAlbaranDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAlbaranDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDAlbaranHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cbxAño = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtPendiente = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPendiente = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.Panel1.suspendlayout()
        CType(Me.cbxAño, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.AdvCentroGestion)
        Me.FilterPanel.Controls.Add(Me.LblCentroGestion)
        Me.FilterPanel.Controls.Add(Me.txtPendiente)
        Me.FilterPanel.Controls.Add(Me.lblPendiente)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Controls.Add(Me.lblObra)
        Me.FilterPanel.Controls.Add(Me.lblTrabajo)
        Me.FilterPanel.Controls.Add(Me.lblImporte)
        Me.FilterPanel.Controls.Add(Me.lblAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.lblAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.lblProveedor)
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvIDAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.AdvIDArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvIDObra)
        Me.FilterPanel.Controls.Add(Me.AdvIDTrabajo)
        Me.FilterPanel.Controls.Add(Me.txtImporte)
        Me.FilterPanel.Controls.Add(Me.AdvIDAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.AdvIDProveedor)
        Me.FilterPanel.Controls.Add(Me.cbxFechaHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 213)
        Me.FilterPanel.Size = New System.Drawing.Size(632, 128)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.Panel1)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(632, 213)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Panel1, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cantidad a Facturar", Cyrinex.Expertis.Engine.UI.CheckFieldType.Decimal, "QPendiente"), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca2", "Cantidad Int. a Facturar", Cyrinex.Expertis.Engine.UI.CheckFieldType.Decimal, "PendientexFactor")})
        Grid_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "AlbaranCompraLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.KeyField = "IDLineaAlbaran"
        Me.Grid.Location = New System.Drawing.Point(0, 40)
        Me.Grid.Size = New System.Drawing.Size(632, 173)
        Me.Grid.TabIndex = 11
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "VFrmMntoAutoFacturacionCompra"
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
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(632, 341)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(632, 341)
        '
        'AdvIDArticulo
        '
        Me.AdvIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.Location = New System.Drawing.Point(307, 24)
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDArticulo.TabIndex = 4
        Me.AdvIDArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(227, 24)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 0
        Me.lblArticulo.Text = "Artículo"
        '
        'AdvIDObra
        '
        Me.AdvIDObra.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDObra.DisplayField = "NObra"
        Me.AdvIDObra.EntityName = "ObraCabecera"
        Me.AdvIDObra.Location = New System.Drawing.Point(512, 24)
        Me.AdvIDObra.Name = "AdvIDObra"
        Me.AdvIDObra.SecondaryDataFields = "IDObra"
        Me.AdvIDObra.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDObra.TabIndex = 7
        Me.AdvIDObra.ViewName = "tbObraCabecera"
        '
        'lblObra
        '
        Me.lblObra.Location = New System.Drawing.Point(432, 24)
        Me.lblObra.Name = "lblObra"
        Me.lblObra.Size = New System.Drawing.Size(35, 13)
        Me.lblObra.TabIndex = 2
        Me.lblObra.Text = "Obra"
        '
        'AdvIDTrabajo
        '
        Me.AdvIDTrabajo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTrabajo.EntityName = "ObraTrabajo"
        Me.AdvIDTrabajo.Location = New System.Drawing.Point(512, 48)
        Me.AdvIDTrabajo.Name = "AdvIDTrabajo"
        Me.AdvIDTrabajo.SecondaryDataFields = "IDTrabajo"
        Me.AdvIDTrabajo.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDTrabajo.TabIndex = 8
        Me.AdvIDTrabajo.ViewName = "tbObraTrabajo"
        '
        'lblTrabajo
        '
        Me.lblTrabajo.Location = New System.Drawing.Point(432, 48)
        Me.lblTrabajo.Name = "lblTrabajo"
        Me.lblTrabajo.Size = New System.Drawing.Size(50, 13)
        Me.lblTrabajo.TabIndex = 7
        Me.lblTrabajo.Text = "Trabajo"
        '
        'txtImporte
        '
        Me.txtImporte.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporte.Location = New System.Drawing.Point(512, 72)
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtImporte.Size = New System.Drawing.Size(104, 21)
        Me.txtImporte.TabIndex = 9
        '
        'lblImporte
        '
        Me.lblImporte.Location = New System.Drawing.Point(432, 72)
        Me.lblImporte.Name = "lblImporte"
        Me.lblImporte.Size = New System.Drawing.Size(66, 13)
        Me.lblImporte.TabIndex = 9
        Me.lblImporte.Text = "Importe >"
        '
        'lblAlbaranHasta
        '
        Me.lblAlbaranHasta.Location = New System.Drawing.Point(16, 72)
        Me.lblAlbaranHasta.Name = "lblAlbaranHasta"
        Me.lblAlbaranHasta.Size = New System.Drawing.Size(87, 13)
        Me.lblAlbaranHasta.TabIndex = 12
        Me.lblAlbaranHasta.Text = "Albarán Hasta"
        '
        'AdvIDAlbaranDesde
        '
        Me.AdvIDAlbaranDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDAlbaranDesde.DisplayField = "NAlbaran"
        Me.AdvIDAlbaranDesde.EntityName = "AlbaranCompraCabecera"
        Me.AdvIDAlbaranDesde.Location = New System.Drawing.Point(104, 48)
        Me.AdvIDAlbaranDesde.Name = "AdvIDAlbaranDesde"
        Me.AdvIDAlbaranDesde.SecondaryDataFields = "IDAlbaran"
        Me.AdvIDAlbaranDesde.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDAlbaranDesde.TabIndex = 1
        Me.AdvIDAlbaranDesde.ViewName = "tbAlbaranCompraCabecera"
        '
        'lblAlbaranDesde
        '
        Me.lblAlbaranDesde.Location = New System.Drawing.Point(16, 48)
        Me.lblAlbaranDesde.Name = "lblAlbaranDesde"
        Me.lblAlbaranDesde.Size = New System.Drawing.Size(91, 13)
        Me.lblAlbaranDesde.TabIndex = 14
        Me.lblAlbaranDesde.Text = "Albarán Desde"
        '
        'AdvIDProveedor
        '
        Me.AdvIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDProveedor.EntityName = "Proveedor"
        Me.AdvIDProveedor.Location = New System.Drawing.Point(104, 24)
        Me.AdvIDProveedor.Name = "AdvIDProveedor"
        Me.AdvIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvIDProveedor.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDProveedor.TabIndex = 0
        Me.AdvIDProveedor.ViewName = "tbMaestroProveedor"
        '
        'lblProveedor
        '
        Me.lblProveedor.Location = New System.Drawing.Point(16, 24)
        Me.lblProveedor.Name = "lblProveedor"
        Me.lblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblProveedor.TabIndex = 16
        Me.lblProveedor.Text = "Proveedor"
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(307, 72)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaHasta.TabIndex = 6
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(227, 72)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblFechaHasta.TabIndex = 18
        Me.lblFechaHasta.Text = "Fecha Hasta"
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(307, 48)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaDesde.TabIndex = 5
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(227, 48)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaDesde.TabIndex = 19
        Me.lblFechaDesde.Text = "Fecha Desde"
        '
        'AdvIDAlbaranHasta
        '
        Me.AdvIDAlbaranHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDAlbaranHasta.DisplayField = "NAlbaran"
        Me.AdvIDAlbaranHasta.EntityName = "AlbaranCompraCabecera"
        Me.AdvIDAlbaranHasta.Location = New System.Drawing.Point(104, 72)
        Me.AdvIDAlbaranHasta.Name = "AdvIDAlbaranHasta"
        Me.AdvIDAlbaranHasta.SecondaryDataFields = "IDAlbaran"
        Me.AdvIDAlbaranHasta.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDAlbaranHasta.TabIndex = 2
        Me.AdvIDAlbaranHasta.ViewName = "tbAlbaranCompraCabecera"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cbxAño)
        Me.Panel1.Controls.Add(Me.lblAño)
        Me.Panel1.Controls.Add(Me.lblContador)
        Me.Panel1.Controls.Add(Me.AdvIDContador)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(632, 40)
        Me.Panel1.TabIndex = 5
        '
        'cbxAño
        '
        Me.cbxAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxAño_DesignTimeLayout.LayoutString = resources.GetString("cbxAño_DesignTimeLayout.LayoutString")
        Me.cbxAño.DesignTimeLayout = cbxAño_DesignTimeLayout
        Me.cbxAño.DisabledBackColor = System.Drawing.Color.White
        Me.cbxAño.DisplayMember = "Año"
        Me.cbxAño.Location = New System.Drawing.Point(535, 9)
        Me.cbxAño.MaxLength = 4
        Me.cbxAño.Name = "cbxAño"
        Me.cbxAño.SelectedIndex = -1
        Me.cbxAño.SelectedItem = Nothing
        Me.cbxAño.Size = New System.Drawing.Size(87, 21)
        Me.cbxAño.TabIndex = 10
        Me.cbxAño.ValueMember = "Año"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(496, 11)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 102
        Me.lblAño.Text = "Año"
        '
        'lblContador
        '
        Me.lblContador.Location = New System.Drawing.Point(8, 11)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(60, 13)
        Me.lblContador.TabIndex = 23
        Me.lblContador.Text = "Contador"
        '
        'AdvIDContador
        '
        Me.AdvIDContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDContador.EntityName = "EntidadContador"
        Me.AdvIDContador.Location = New System.Drawing.Point(72, 9)
        Me.AdvIDContador.Name = "AdvIDContador"
        Me.AdvIDContador.SecondaryDataFields = "IDContador"
        Me.AdvIDContador.Size = New System.Drawing.Size(87, 23)
        Me.AdvIDContador.TabIndex = 9
        Me.AdvIDContador.ViewName = "tbEntidadContador"
        '
        'txtPendiente
        '
        Me.txtPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.txtPendiente.Location = New System.Drawing.Point(512, 96)
        Me.txtPendiente.Name = "txtPendiente"
        Me.txtPendiente.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtPendiente.Size = New System.Drawing.Size(104, 21)
        Me.txtPendiente.TabIndex = 10
        '
        'lblPendiente
        '
        Me.lblPendiente.Location = New System.Drawing.Point(432, 96)
        Me.lblPendiente.Name = "lblPendiente"
        Me.lblPendiente.Size = New System.Drawing.Size(76, 13)
        Me.lblPendiente.TabIndex = 25
        Me.lblPendiente.Text = "Pendiente >"
        '
        'LblCentroGestion
        '
        Me.LblCentroGestion.Location = New System.Drawing.Point(16, 96)
        Me.LblCentroGestion.Name = "LblCentroGestion"
        Me.LblCentroGestion.Size = New System.Drawing.Size(80, 13)
        Me.LblCentroGestion.TabIndex = 26
        Me.LblCentroGestion.Text = "Centro Gest."
        Me.LblCentroGestion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCentroGestion
        '
        Me.AdvCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentroGestion.DisplayField = "IDCentroGestion"
        Me.AdvCentroGestion.EntityName = "CentroGestion"
        Me.AdvCentroGestion.Location = New System.Drawing.Point(104, 96)
        Me.AdvCentroGestion.Name = "AdvCentroGestion"
        Me.AdvCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.AdvCentroGestion.Size = New System.Drawing.Size(104, 23)
        Me.AdvCentroGestion.TabIndex = 3
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "scroll_warning.ico")
        '
        'MntoAutoFacturacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cantidad a Facturar", Cyrinex.Expertis.Engine.UI.CheckFieldType.Decimal, "QPendiente"), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca2", "Cantidad Int. a Facturar", Cyrinex.Expertis.Engine.UI.CheckFieldType.Decimal, "PendientexFactor")})
        Me.ClientSize = New System.Drawing.Size(640, 429)
        Me.EntityName = "AlbaranCompraLinea"
        Me.KeyField = "IDLineaAlbaran"
        Me.Name = "MntoAutoFacturacion"
        Me.UseCheck = True
        Me.ViewName = "VFrmMntoAutoFacturacionCompra"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cbxAño, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
