<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIContaMovtos
#Region " Código generado por el Diseñador de Windows Forms "

  Inherits Cyrinex.Expertis.Engine.UI.CIMnto

  Public Sub New()
    MyBase.New()

    Call InitializeComponent()

  End Sub

  'Form reemplaza a Dispose para limpiar la lista de componentes.
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing Then
        If Not (components Is Nothing) Then
          components.Dispose()
        End If
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Requerido por el Diseñador de Windows Forms
  Private components As System.ComponentModel.IContainer

  'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
  'Puede modificarse utilizando el Diseñador de Windows Forms.  
  'No lo modifique con el editor de código.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIContaMovtos))
    Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Me.advIDArticuloPadre = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.lblArticuloPadre = New Cyrinex.Expertis.Engine.UI.Label
    Me.lblNSerie = New Cyrinex.Expertis.Engine.UI.Label
    Me.lblIDObra = New Cyrinex.Expertis.Engine.UI.Label
    Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
    Me.lblFamilia = New Cyrinex.Expertis.Engine.UI.Label
    Me.lblTipoArticulo = New Cyrinex.Expertis.Engine.UI.Label
    Me.lblSubfamilia = New Cyrinex.Expertis.Engine.UI.Label
    Me.lblAlmacen = New Cyrinex.Expertis.Engine.UI.Label
    Me.lblFDocumentoDesde = New Cyrinex.Expertis.Engine.UI.Label
    Me.lblTipoMov = New Cyrinex.Expertis.Engine.UI.Label
    Me.lblFDocumentoHasta = New Cyrinex.Expertis.Engine.UI.Label
    Me.lblNDocumento = New Cyrinex.Expertis.Engine.UI.Label
    Me.lblLote = New Cyrinex.Expertis.Engine.UI.Label
    Me.lblUbicacion = New Cyrinex.Expertis.Engine.UI.Label
    Me.NSerie = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.IDObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.Articulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.Familia = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.TipoArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.Subfamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.Almacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.FechaDocumentoDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.TipoMovimiento = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.FechaDocumentoHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.Documento = New Cyrinex.Expertis.Engine.UI.TextBox
    Me.Lote = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.Ubicacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.lblContabilizado = New Cyrinex.Expertis.Engine.UI.Label
    Me.cboContabilizado = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.chkPrecioDistinto0 = New Cyrinex.Expertis.Engine.UI.CheckBox
    Me.FilterPanel.SuspendLayout()
    Me.CIMntoGridPanel.suspendlayout()
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainPanel.SuspendLayout()
    Me.MainPanelCIMntoContainer.SuspendLayout()
    CType(Me.TipoMovimiento, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboContabilizado, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'FilterPanel
    '
    Me.FilterPanel.Controls.Add(Me.chkPrecioDistinto0)
    Me.FilterPanel.Controls.Add(Me.lblContabilizado)
    Me.FilterPanel.Controls.Add(Me.cboContabilizado)
    Me.FilterPanel.Controls.Add(Me.advIDArticuloPadre)
    Me.FilterPanel.Controls.Add(Me.lblArticuloPadre)
    Me.FilterPanel.Controls.Add(Me.lblNSerie)
    Me.FilterPanel.Controls.Add(Me.lblIDObra)
    Me.FilterPanel.Controls.Add(Me.lblArticulo)
    Me.FilterPanel.Controls.Add(Me.lblFamilia)
    Me.FilterPanel.Controls.Add(Me.lblTipoArticulo)
    Me.FilterPanel.Controls.Add(Me.lblSubfamilia)
    Me.FilterPanel.Controls.Add(Me.lblAlmacen)
    Me.FilterPanel.Controls.Add(Me.lblFDocumentoDesde)
    Me.FilterPanel.Controls.Add(Me.lblTipoMov)
    Me.FilterPanel.Controls.Add(Me.lblFDocumentoHasta)
    Me.FilterPanel.Controls.Add(Me.lblNDocumento)
    Me.FilterPanel.Controls.Add(Me.lblLote)
    Me.FilterPanel.Controls.Add(Me.lblUbicacion)
    Me.FilterPanel.Controls.Add(Me.NSerie)
    Me.FilterPanel.Controls.Add(Me.IDObra)
    Me.FilterPanel.Controls.Add(Me.Articulo)
    Me.FilterPanel.Controls.Add(Me.Familia)
    Me.FilterPanel.Controls.Add(Me.TipoArticulo)
    Me.FilterPanel.Controls.Add(Me.Subfamilia)
    Me.FilterPanel.Controls.Add(Me.Almacen)
    Me.FilterPanel.Controls.Add(Me.FechaDocumentoDesde)
    Me.FilterPanel.Controls.Add(Me.TipoMovimiento)
    Me.FilterPanel.Controls.Add(Me.FechaDocumentoHasta)
    Me.FilterPanel.Controls.Add(Me.Documento)
    Me.FilterPanel.Controls.Add(Me.Lote)
    Me.FilterPanel.Controls.Add(Me.Ubicacion)
    Me.FilterPanel.Location = New System.Drawing.Point(0, 327)
    Me.FilterPanel.Size = New System.Drawing.Size(787, 128)
    '
    'CIMntoGridPanel
    '
    Me.CIMntoGridPanel.Size = New System.Drawing.Size(787, 327)
    '
    'Grid
    '
    grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
    Me.Grid.DesignTimeLayout = grid_DesignTimeLayout
    Me.Grid.EntityName = "Stock"
    Me.Grid.KeyField = "IDLineaMovimiento"
    Me.Grid.PrimaryDataFields = "IDLineaMovimiento"
    Me.Grid.SecondaryDataFields = "IDLineaMovimiento"
    Me.Grid.Size = New System.Drawing.Size(787, 327)
    Me.Grid.UseCheck = True
    Me.Grid.ViewName = "vCIContabilizacionMovtos"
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
    Me.MainPanel.Size = New System.Drawing.Size(787, 455)
    '
    'MainPanelCIMntoContainer
    '
    Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(787, 455)
    '
    'advIDArticuloPadre
    '
    Me.advIDArticuloPadre.DisabledBackColor = System.Drawing.Color.White
    Me.advIDArticuloPadre.EntityName = "Articulo"
    Me.advIDArticuloPadre.Location = New System.Drawing.Point(96, 95)
    Me.advIDArticuloPadre.Name = "advIDArticuloPadre"
    Me.advIDArticuloPadre.SecondaryDataFields = "IDArticulo"
    Me.advIDArticuloPadre.Size = New System.Drawing.Size(108, 23)
    Me.advIDArticuloPadre.TabIndex = 94
    Me.advIDArticuloPadre.ViewName = "tbMaestroArticulo"
    '
    'lblArticuloPadre
    '
    Me.lblArticuloPadre.Location = New System.Drawing.Point(4, 100)
    Me.lblArticuloPadre.Name = "lblArticuloPadre"
    Me.lblArticuloPadre.Size = New System.Drawing.Size(87, 13)
    Me.lblArticuloPadre.TabIndex = 119
    Me.lblArticuloPadre.Tag = ""
    Me.lblArticuloPadre.Text = "Artículo Padre"
    '
    'lblNSerie
    '
    Me.lblNSerie.Location = New System.Drawing.Point(390, 47)
    Me.lblNSerie.Name = "lblNSerie"
    Me.lblNSerie.Size = New System.Drawing.Size(55, 13)
    Me.lblNSerie.TabIndex = 106
    Me.lblNSerie.Tag = ""
    Me.lblNSerie.Text = "Nº Serie"
    '
    'lblIDObra
    '
    Me.lblIDObra.Location = New System.Drawing.Point(210, 100)
    Me.lblIDObra.Name = "lblIDObra"
    Me.lblIDObra.Size = New System.Drawing.Size(57, 13)
    Me.lblIDObra.TabIndex = 107
    Me.lblIDObra.Tag = ""
    Me.lblIDObra.Text = "Proyecto"
    '
    'lblArticulo
    '
    Me.lblArticulo.Location = New System.Drawing.Point(4, 21)
    Me.lblArticulo.Name = "lblArticulo"
    Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
    Me.lblArticulo.TabIndex = 108
    Me.lblArticulo.Tag = ""
    Me.lblArticulo.Text = "Artículo"
    '
    'lblFamilia
    '
    Me.lblFamilia.Location = New System.Drawing.Point(210, 48)
    Me.lblFamilia.Name = "lblFamilia"
    Me.lblFamilia.Size = New System.Drawing.Size(47, 13)
    Me.lblFamilia.TabIndex = 109
    Me.lblFamilia.Tag = ""
    Me.lblFamilia.Text = "Familia"
    '
    'lblTipoArticulo
    '
    Me.lblTipoArticulo.Location = New System.Drawing.Point(210, 22)
    Me.lblTipoArticulo.Name = "lblTipoArticulo"
    Me.lblTipoArticulo.Size = New System.Drawing.Size(31, 13)
    Me.lblTipoArticulo.TabIndex = 110
    Me.lblTipoArticulo.Tag = ""
    Me.lblTipoArticulo.Text = "Tipo"
    '
    'lblSubfamilia
    '
    Me.lblSubfamilia.Location = New System.Drawing.Point(210, 74)
    Me.lblSubfamilia.Name = "lblSubfamilia"
    Me.lblSubfamilia.Size = New System.Drawing.Size(67, 13)
    Me.lblSubfamilia.TabIndex = 111
    Me.lblSubfamilia.Tag = ""
    Me.lblSubfamilia.Text = "Subfamilia"
    '
    'lblAlmacen
    '
    Me.lblAlmacen.Location = New System.Drawing.Point(4, 47)
    Me.lblAlmacen.Name = "lblAlmacen"
    Me.lblAlmacen.Size = New System.Drawing.Size(56, 13)
    Me.lblAlmacen.TabIndex = 112
    Me.lblAlmacen.Tag = ""
    Me.lblAlmacen.Text = "Almacén"
    '
    'lblFDocumentoDesde
    '
    Me.lblFDocumentoDesde.Location = New System.Drawing.Point(390, 73)
    Me.lblFDocumentoDesde.Name = "lblFDocumentoDesde"
    Me.lblFDocumentoDesde.Size = New System.Drawing.Size(92, 13)
    Me.lblFDocumentoDesde.TabIndex = 113
    Me.lblFDocumentoDesde.Tag = ""
    Me.lblFDocumentoDesde.Text = "Fecha Doc. >="
    '
    'lblTipoMov
    '
    Me.lblTipoMov.Location = New System.Drawing.Point(593, 21)
    Me.lblTipoMov.Name = "lblTipoMov"
    Me.lblTipoMov.Size = New System.Drawing.Size(100, 13)
    Me.lblTipoMov.TabIndex = 114
    Me.lblTipoMov.Tag = ""
    Me.lblTipoMov.Text = "Tipo Movimiento"
    '
    'lblFDocumentoHasta
    '
    Me.lblFDocumentoHasta.Location = New System.Drawing.Point(390, 99)
    Me.lblFDocumentoHasta.Name = "lblFDocumentoHasta"
    Me.lblFDocumentoHasta.Size = New System.Drawing.Size(92, 13)
    Me.lblFDocumentoHasta.TabIndex = 115
    Me.lblFDocumentoHasta.Tag = ""
    Me.lblFDocumentoHasta.Text = "Fecha Doc. <="
    '
    'lblNDocumento
    '
    Me.lblNDocumento.Location = New System.Drawing.Point(593, 46)
    Me.lblNDocumento.Name = "lblNDocumento"
    Me.lblNDocumento.Size = New System.Drawing.Size(90, 13)
    Me.lblNDocumento.TabIndex = 116
    Me.lblNDocumento.Tag = ""
    Me.lblNDocumento.Text = "Nº Documento"
    '
    'lblLote
    '
    Me.lblLote.Location = New System.Drawing.Point(390, 22)
    Me.lblLote.Name = "lblLote"
    Me.lblLote.Size = New System.Drawing.Size(31, 13)
    Me.lblLote.TabIndex = 117
    Me.lblLote.Tag = ""
    Me.lblLote.Text = "Lote"
    '
    'lblUbicacion
    '
    Me.lblUbicacion.Location = New System.Drawing.Point(4, 74)
    Me.lblUbicacion.Name = "lblUbicacion"
    Me.lblUbicacion.Size = New System.Drawing.Size(61, 13)
    Me.lblUbicacion.TabIndex = 118
    Me.lblUbicacion.Tag = ""
    Me.lblUbicacion.Text = "Ubicación"
    '
    'NSerie
    '
    Me.NSerie.DisabledBackColor = System.Drawing.Color.White
    Me.NSerie.EntityName = "ArticuloNSerie"
    Me.NSerie.Location = New System.Drawing.Point(484, 43)
    Me.NSerie.Name = "NSerie"
    Me.NSerie.PrimaryDataFields = "NSerie"
    Me.NSerie.SecondaryDataFields = "NSerie"
    Me.NSerie.Size = New System.Drawing.Size(100, 23)
    Me.NSerie.TabIndex = 100
    Me.NSerie.ViewName = "tbArticuloNSerie"
    '
    'IDObra
    '
    Me.IDObra.DisabledBackColor = System.Drawing.Color.White
    Me.IDObra.DisplayField = "NObra"
    Me.IDObra.EntityName = "ObraCabecera"
    Me.IDObra.Location = New System.Drawing.Point(282, 95)
    Me.IDObra.Name = "IDObra"
    Me.IDObra.PrimaryDataFields = "IDObra"
    Me.IDObra.SecondaryDataFields = "IDObra"
    Me.IDObra.Size = New System.Drawing.Size(100, 23)
    Me.IDObra.TabIndex = 98
    Me.IDObra.ViewName = "tbObraCabecera"
    '
    'Articulo
    '
    Me.Articulo.DisabledBackColor = System.Drawing.Color.White
    Me.Articulo.EntityName = "Articulo"
    Me.Articulo.Location = New System.Drawing.Point(96, 17)
    Me.Articulo.Name = "Articulo"
    Me.Articulo.PrimaryDataFields = "IDArticulo"
    Me.Articulo.SecondaryDataFields = "IDArticulo"
    Me.Articulo.Size = New System.Drawing.Size(108, 23)
    Me.Articulo.TabIndex = 91
    Me.Articulo.ViewName = "tbMaestroArticulo"
    '
    'Familia
    '
    Me.Familia.DisabledBackColor = System.Drawing.Color.White
    Me.Familia.EntityName = "Familia"
    Me.Familia.Location = New System.Drawing.Point(282, 43)
    Me.Familia.Name = "Familia"
    Me.Familia.PrimaryDataFields = "IDFamilia"
    Me.Familia.SecondaryDataFields = "IDFamilia"
    Me.Familia.Size = New System.Drawing.Size(100, 23)
    Me.Familia.TabIndex = 96
    Me.Familia.ViewName = "tbMaestroFamilia"
    '
    'TipoArticulo
    '
    Me.TipoArticulo.DisabledBackColor = System.Drawing.Color.White
    Me.TipoArticulo.EntityName = "TipoArticulo"
    Me.TipoArticulo.Location = New System.Drawing.Point(282, 17)
    Me.TipoArticulo.Name = "TipoArticulo"
    Me.TipoArticulo.PrimaryDataFields = "IDTipo"
    Me.TipoArticulo.SecondaryDataFields = "IDTipo"
    Me.TipoArticulo.Size = New System.Drawing.Size(100, 23)
    Me.TipoArticulo.TabIndex = 95
    Me.TipoArticulo.ViewName = "tbMaestroTipoArticulo"
    '
    'Subfamilia
    '
    Me.Subfamilia.DisabledBackColor = System.Drawing.Color.White
    Me.Subfamilia.EntityName = "Subfamilia"
    Me.Subfamilia.Location = New System.Drawing.Point(282, 69)
    Me.Subfamilia.Name = "Subfamilia"
    Me.Subfamilia.PrimaryDataFields = "IDSubfamilia"
    Me.Subfamilia.SecondaryDataFields = "IDSubfamilia"
    Me.Subfamilia.Size = New System.Drawing.Size(100, 23)
    Me.Subfamilia.TabIndex = 97
    Me.Subfamilia.ViewName = "tbMaestroSubfamilia"
    '
    'Almacen
    '
    Me.Almacen.DisabledBackColor = System.Drawing.Color.White
    Me.Almacen.EntityName = "Almacen"
    Me.Almacen.Location = New System.Drawing.Point(96, 43)
    Me.Almacen.Name = "Almacen"
    Me.Almacen.PrimaryDataFields = "IDAlmacen"
    Me.Almacen.SecondaryDataFields = "IDAlmacen"
    Me.Almacen.Size = New System.Drawing.Size(108, 23)
    Me.Almacen.TabIndex = 92
    Me.Almacen.ViewName = "tbMaestroAlmacen"
    '
    'FechaDocumentoDesde
    '
    Me.FechaDocumentoDesde.DisabledBackColor = System.Drawing.Color.White
    Me.FechaDocumentoDesde.Location = New System.Drawing.Point(484, 69)
    Me.FechaDocumentoDesde.Name = "FechaDocumentoDesde"
    Me.FechaDocumentoDesde.Size = New System.Drawing.Size(100, 21)
    Me.FechaDocumentoDesde.TabIndex = 101
    '
    'TipoMovimiento
    '
    GridEXLayout1.LayoutString = resources.GetString("TipoMovimiento_DesignTimeLayout.LayoutString")
    Me.TipoMovimiento.DesignTimeLayout = GridEXLayout1
    Me.TipoMovimiento.DisabledBackColor = System.Drawing.Color.White
    Me.TipoMovimiento.DisplayMember = "CodTipoMovimiento"
    Me.TipoMovimiento.EntityName = "TipoMovimiento"
    Me.TipoMovimiento.Location = New System.Drawing.Point(696, 17)
    Me.TipoMovimiento.Name = "TipoMovimiento"
    Me.TipoMovimiento.PrimaryDataFields = "IDTipoMovimiento"
    Me.TipoMovimiento.SecondaryDataFields = "IDTipoMovimiento"
    Me.TipoMovimiento.SelectedIndex = -1
    Me.TipoMovimiento.SelectedItem = Nothing
    Me.TipoMovimiento.Size = New System.Drawing.Size(80, 21)
    Me.TipoMovimiento.TabIndex = 103
    Me.TipoMovimiento.ValueMember = "IDTipoMovimiento"
    Me.TipoMovimiento.ViewName = "tbMaestroTipoMovimiento"
    '
    'FechaDocumentoHasta
    '
    Me.FechaDocumentoHasta.DisabledBackColor = System.Drawing.Color.White
    Me.FechaDocumentoHasta.Location = New System.Drawing.Point(484, 94)
    Me.FechaDocumentoHasta.Name = "FechaDocumentoHasta"
    Me.FechaDocumentoHasta.Size = New System.Drawing.Size(100, 21)
    Me.FechaDocumentoHasta.TabIndex = 102
    '
    'Documento
    '
    Me.Documento.DisabledBackColor = System.Drawing.Color.White
    Me.Documento.Location = New System.Drawing.Point(696, 42)
    Me.Documento.Name = "Documento"
    Me.Documento.Size = New System.Drawing.Size(80, 21)
    Me.Documento.TabIndex = 105
    '
    'Lote
    '
    Me.Lote.DisabledBackColor = System.Drawing.Color.White
    Me.Lote.EntityName = "ArticuloAlmacenLote"
    Me.Lote.Location = New System.Drawing.Point(484, 17)
    Me.Lote.Name = "Lote"
    Me.Lote.PrimaryDataFields = "Lote"
    Me.Lote.SecondaryDataFields = "Lote"
    Me.Lote.Size = New System.Drawing.Size(100, 23)
    Me.Lote.TabIndex = 99
    Me.Lote.ViewName = "tbArticuloAlmacenLote"
    '
    'Ubicacion
    '
    Me.Ubicacion.DisabledBackColor = System.Drawing.Color.White
    Me.Ubicacion.EntityName = "ArticuloAlmacenLote"
    Me.Ubicacion.Location = New System.Drawing.Point(96, 69)
    Me.Ubicacion.Name = "Ubicacion"
    Me.Ubicacion.PrimaryDataFields = "Ubicacion"
    Me.Ubicacion.SecondaryDataFields = "Ubicacion"
    Me.Ubicacion.Size = New System.Drawing.Size(108, 23)
    Me.Ubicacion.TabIndex = 93
    Me.Ubicacion.ViewName = "tbArticuloAlmacenLote"
    '
    'lblContabilizado
    '
    Me.lblContabilizado.Location = New System.Drawing.Point(593, 70)
    Me.lblContabilizado.Name = "lblContabilizado"
    Me.lblContabilizado.Size = New System.Drawing.Size(84, 13)
    Me.lblContabilizado.TabIndex = 121
    Me.lblContabilizado.Tag = ""
    Me.lblContabilizado.Text = "Contabilizado"
    '
    'cboContabilizado
    '
    GridEXLayout2.LayoutString = resources.GetString("cboContabilizado_DesignTimeLayout.LayoutString")
    Me.cboContabilizado.DesignTimeLayout = GridEXLayout2
    Me.cboContabilizado.DisabledBackColor = System.Drawing.Color.White
    Me.cboContabilizado.DisplayMember = "Text"
    Me.cboContabilizado.Location = New System.Drawing.Point(696, 66)
    Me.cboContabilizado.Name = "cboContabilizado"
    Me.cboContabilizado.SelectedIndex = -1
    Me.cboContabilizado.SelectedItem = Nothing
    Me.cboContabilizado.Size = New System.Drawing.Size(80, 21)
    Me.cboContabilizado.TabIndex = 120
    Me.cboContabilizado.ValueMember = "Value"
    '
    'chkPrecioDistinto0
    '
    Me.chkPrecioDistinto0.Location = New System.Drawing.Point(596, 94)
    Me.chkPrecioDistinto0.Name = "chkPrecioDistinto0"
    Me.chkPrecioDistinto0.Size = New System.Drawing.Size(180, 21)
    Me.chkPrecioDistinto0.TabIndex = 122
    Me.chkPrecioDistinto0.Text = "Precio <> 0"
    '
    'CIContaMovtos
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(795, 543)
    Me.EntityName = "Stock"
    Me.KeyField = "IDLineaMovimiento"
    Me.Name = "CIContaMovtos"
    Me.Text = "Contabilización Movimientos Stock"
    Me.UseCheck = True
    Me.ViewName = "vCIContabilizacionMovtos"
    Me.FilterPanel.ResumeLayout(False)
    Me.FilterPanel.PerformLayout()
    Me.CIMntoGridPanel.ResumeLayout(False)
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainPanel.ResumeLayout(False)
    Me.MainPanelCIMntoContainer.ResumeLayout(False)
    CType(Me.TipoMovimiento, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cboContabilizado, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Public WithEvents advIDArticuloPadre As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents lblArticuloPadre As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents lblNSerie As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents lblIDObra As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents lblFamilia As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents lblTipoArticulo As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents lblSubfamilia As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents lblAlmacen As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents lblFDocumentoDesde As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents lblTipoMov As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents lblFDocumentoHasta As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents lblNDocumento As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents lblLote As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents lblUbicacion As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents NSerie As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents IDObra As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents Articulo As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents Familia As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents TipoArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents Subfamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents Almacen As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents FechaDocumentoDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
  Public WithEvents TipoMovimiento As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents FechaDocumentoHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
  Public WithEvents Documento As Cyrinex.Expertis.Engine.UI.TextBox
  Public WithEvents Lote As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents Ubicacion As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents lblContabilizado As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents cboContabilizado As Cyrinex.Expertis.Engine.UI.ComboBox
  Friend WithEvents chkPrecioDistinto0 As Cyrinex.Expertis.Engine.UI.CheckBox

#End Region

End Class
