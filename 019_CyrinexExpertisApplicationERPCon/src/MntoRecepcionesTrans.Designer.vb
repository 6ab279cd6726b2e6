Partial Class MntoRecepcionesTrans

    'Overrides sub Dispose is used to clean up the component list.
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

    Friend WithEvents Icons As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents jngGenerarTrans As Cyrinex.Expertis.Engine.UI.Grid

#Region "Windows Forms Designer"
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    Friend WithEvents lblCentroGestionSolicitante As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCentroGestionSolicitante As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAlmacenDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advAlmacenDestino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCentroGestionSolicitado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCentroGestionSolicitado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAlmacenOrigen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advAlmacenOrigen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblUsuarioSolicitante As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advUsuarioSolicitante As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblNAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbCentroGestionSolicitante As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbAlmacenDestino As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbCentroGestionSolicitado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbAlmacenOrigen As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbUsuarioSolicitante As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblFechaAlbaran1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaAlbaran As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cttNAlbaranTransferencia As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents Panel4 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ChkRevisado As Cyrinex.Expertis.Engine.UI.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Layout_jngGenerarTrans As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoRecepcionesTrans))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel4 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ChkRevisado = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblAlmacenDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaAlbaran = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblCentroGestionSolicitado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAlmacenOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaAlbaran1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblUsuarioSolicitante = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.advAlmacenOrigen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advUsuarioSolicitante = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advCentroGestionSolicitado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbCentroGestionSolicitante = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbAlmacenDestino = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbCentroGestionSolicitado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbAlmacenOrigen = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbUsuarioSolicitante = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advAlmacenDestino = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cttNAlbaranTransferencia = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.advCentroGestionSolicitante = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCentroGestionSolicitante = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.jngGenerarTrans = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Icons = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.jngGenerarTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(656, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Panel2)
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Size = New System.Drawing.Size(648, 421)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(648, 144)
        Me.Panel1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.ChkRevisado)
        Me.Panel4.Controls.Add(Me.lblAlmacenDestino)
        Me.Panel4.Controls.Add(Me.clbFechaAlbaran)
        Me.Panel4.Controls.Add(Me.lblCentroGestionSolicitado)
        Me.Panel4.Controls.Add(Me.lblAlmacenOrigen)
        Me.Panel4.Controls.Add(Me.lblFechaAlbaran1)
        Me.Panel4.Controls.Add(Me.lblUsuarioSolicitante)
        Me.Panel4.Controls.Add(Me.lblNAlbaran)
        Me.Panel4.Controls.Add(Me.advAlmacenOrigen)
        Me.Panel4.Controls.Add(Me.advUsuarioSolicitante)
        Me.Panel4.Controls.Add(Me.advCentroGestionSolicitado)
        Me.Panel4.Controls.Add(Me.ulbCentroGestionSolicitante)
        Me.Panel4.Controls.Add(Me.ulbAlmacenDestino)
        Me.Panel4.Controls.Add(Me.ulbCentroGestionSolicitado)
        Me.Panel4.Controls.Add(Me.ulbAlmacenOrigen)
        Me.Panel4.Controls.Add(Me.ulbUsuarioSolicitante)
        Me.Panel4.Controls.Add(Me.advAlmacenDestino)
        Me.Panel4.Controls.Add(Me.cttNAlbaranTransferencia)
        Me.Panel4.Controls.Add(Me.advCentroGestionSolicitante)
        Me.Panel4.Controls.Add(Me.lblCentroGestionSolicitante)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(648, 144)
        Me.Panel4.TabIndex = 23
        '
        'ChkRevisado
        '
        Me.ChkRevisado.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkRevisado, New System.Windows.Forms.Binding("BindableValue", Me, "Revisado", True))
        Me.ChkRevisado.Location = New System.Drawing.Point(331, 107)
        Me.ChkRevisado.Name = "ChkRevisado"
        Me.ChkRevisado.Size = New System.Drawing.Size(124, 23)
        Me.ChkRevisado.TabIndex = 8
        Me.ChkRevisado.Text = "Revisado"
        '
        'lblAlmacenDestino
        '
        Me.lblAlmacenDestino.Location = New System.Drawing.Point(328, 67)
        Me.lblAlmacenDestino.Name = "lblAlmacenDestino"
        Me.lblAlmacenDestino.Size = New System.Drawing.Size(103, 13)
        Me.lblAlmacenDestino.TabIndex = 4
        Me.lblAlmacenDestino.Text = "Almacén Destino"
        '
        'clbFechaAlbaran
        '
        Me.TryDataBinding(Me.clbFechaAlbaran, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAlbaran", True))
        Me.clbFechaAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaAlbaran.Location = New System.Drawing.Point(136, 109)
        Me.clbFechaAlbaran.Name = "clbFechaAlbaran"
        Me.clbFechaAlbaran.Size = New System.Drawing.Size(72, 21)
        Me.clbFechaAlbaran.TabIndex = 7
        '
        'lblCentroGestionSolicitado
        '
        Me.lblCentroGestionSolicitado.Location = New System.Drawing.Point(328, 41)
        Me.lblCentroGestionSolicitado.Name = "lblCentroGestionSolicitado"
        Me.lblCentroGestionSolicitado.Size = New System.Drawing.Size(127, 13)
        Me.lblCentroGestionSolicitado.TabIndex = 6
        Me.lblCentroGestionSolicitado.Text = "Centro Gest. Destino"
        '
        'lblAlmacenOrigen
        '
        Me.lblAlmacenOrigen.Location = New System.Drawing.Point(8, 67)
        Me.lblAlmacenOrigen.Name = "lblAlmacenOrigen"
        Me.lblAlmacenOrigen.Size = New System.Drawing.Size(98, 13)
        Me.lblAlmacenOrigen.TabIndex = 8
        Me.lblAlmacenOrigen.Text = "Almacén Origen"
        '
        'lblFechaAlbaran1
        '
        Me.lblFechaAlbaran1.Location = New System.Drawing.Point(8, 117)
        Me.lblFechaAlbaran1.Name = "lblFechaAlbaran1"
        Me.lblFechaAlbaran1.Size = New System.Drawing.Size(122, 13)
        Me.lblFechaAlbaran1.TabIndex = 21
        Me.lblFechaAlbaran1.Text = "Fecha Transferencia"
        '
        'lblUsuarioSolicitante
        '
        Me.lblUsuarioSolicitante.Location = New System.Drawing.Point(8, 93)
        Me.lblUsuarioSolicitante.Name = "lblUsuarioSolicitante"
        Me.lblUsuarioSolicitante.Size = New System.Drawing.Size(113, 13)
        Me.lblUsuarioSolicitante.TabIndex = 12
        Me.lblUsuarioSolicitante.Text = "Usuario Solicitante"
        '
        'lblNAlbaran
        '
        Me.lblNAlbaran.Location = New System.Drawing.Point(8, 15)
        Me.lblNAlbaran.Name = "lblNAlbaran"
        Me.lblNAlbaran.Size = New System.Drawing.Size(103, 13)
        Me.lblNAlbaran.TabIndex = 14
        Me.lblNAlbaran.Text = "Nº Transferencia"
        '
        'advAlmacenOrigen
        '
        Me.TryDataBinding(Me.advAlmacenOrigen, New System.Windows.Forms.Binding("Text", Me, "IDAlmacenOrigen", True))
        Me.advAlmacenOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.advAlmacenOrigen.EntityName = "Almacen"
        Me.advAlmacenOrigen.Location = New System.Drawing.Point(136, 57)
        Me.advAlmacenOrigen.Name = "advAlmacenOrigen"
        Me.advAlmacenOrigen.PrimaryDataFields = "IDAlmacenOrigen"
        Me.advAlmacenOrigen.SecondaryDataFields = "IDAlmacen"
        Me.advAlmacenOrigen.Size = New System.Drawing.Size(72, 23)
        Me.advAlmacenOrigen.TabIndex = 3
        Me.advAlmacenOrigen.ViewName = "tbMaestroAlmacen"
        '
        'advUsuarioSolicitante
        '
        Me.TryDataBinding(Me.advUsuarioSolicitante, New System.Windows.Forms.Binding("Text", Me, "IDOperario", True))
        Me.advUsuarioSolicitante.DisabledBackColor = System.Drawing.Color.White
        Me.advUsuarioSolicitante.EntityName = "Operario"
        Me.advUsuarioSolicitante.Location = New System.Drawing.Point(136, 83)
        Me.advUsuarioSolicitante.Name = "advUsuarioSolicitante"
        Me.advUsuarioSolicitante.PrimaryDataFields = "IDOperario"
        Me.advUsuarioSolicitante.SecondaryDataFields = "IDOperario"
        Me.advUsuarioSolicitante.Size = New System.Drawing.Size(72, 23)
        Me.advUsuarioSolicitante.TabIndex = 6
        Me.advUsuarioSolicitante.ViewName = "tbMaestroOperario"
        '
        'advCentroGestionSolicitado
        '
        Me.TryDataBinding(Me.advCentroGestionSolicitado, New System.Windows.Forms.Binding("Text", Me, "IDCentroGestionSolicitado", True))
        Me.advCentroGestionSolicitado.DisabledBackColor = System.Drawing.Color.White
        Me.advCentroGestionSolicitado.EntityName = "CentroGestion"
        Me.advCentroGestionSolicitado.Location = New System.Drawing.Point(456, 31)
        Me.advCentroGestionSolicitado.Name = "advCentroGestionSolicitado"
        Me.advCentroGestionSolicitado.PrimaryDataFields = "IDCentroGestionSolicitado"
        Me.advCentroGestionSolicitado.SecondaryDataFields = "IDCentroGestion"
        Me.advCentroGestionSolicitado.Size = New System.Drawing.Size(72, 23)
        Me.advCentroGestionSolicitado.TabIndex = 4
        Me.advCentroGestionSolicitado.ViewName = "tbMaestroCentroGestion"
        '
        'ulbCentroGestionSolicitante
        '
        Me.TryDataBinding(Me.ulbCentroGestionSolicitante, New System.Windows.Forms.Binding("Text", Me.advCentroGestionSolicitante, "DescCentroGestion", True))
        Me.ulbCentroGestionSolicitante.Location = New System.Drawing.Point(216, 31)
        Me.ulbCentroGestionSolicitante.Name = "ulbCentroGestionSolicitante"
        Me.ulbCentroGestionSolicitante.Size = New System.Drawing.Size(96, 23)
        Me.ulbCentroGestionSolicitante.TabIndex = 16
        '
        'ulbAlmacenDestino
        '
        Me.TryDataBinding(Me.ulbAlmacenDestino, New System.Windows.Forms.Binding("Text", Me.advAlmacenDestino, "DescAlmacen", True))
        Me.ulbAlmacenDestino.Location = New System.Drawing.Point(536, 57)
        Me.ulbAlmacenDestino.Name = "ulbAlmacenDestino"
        Me.ulbAlmacenDestino.Size = New System.Drawing.Size(96, 23)
        Me.ulbAlmacenDestino.TabIndex = 17
        '
        'ulbCentroGestionSolicitado
        '
        Me.TryDataBinding(Me.ulbCentroGestionSolicitado, New System.Windows.Forms.Binding("Text", Me.advCentroGestionSolicitado, "DescCentroGestion", True))
        Me.ulbCentroGestionSolicitado.Location = New System.Drawing.Point(536, 31)
        Me.ulbCentroGestionSolicitado.Name = "ulbCentroGestionSolicitado"
        Me.ulbCentroGestionSolicitado.Size = New System.Drawing.Size(96, 23)
        Me.ulbCentroGestionSolicitado.TabIndex = 18
        '
        'ulbAlmacenOrigen
        '
        Me.TryDataBinding(Me.ulbAlmacenOrigen, New System.Windows.Forms.Binding("Text", Me.advAlmacenOrigen, "DescAlmacen", True))
        Me.ulbAlmacenOrigen.Location = New System.Drawing.Point(216, 57)
        Me.ulbAlmacenOrigen.Name = "ulbAlmacenOrigen"
        Me.ulbAlmacenOrigen.Size = New System.Drawing.Size(96, 23)
        Me.ulbAlmacenOrigen.TabIndex = 19
        '
        'ulbUsuarioSolicitante
        '
        Me.TryDataBinding(Me.ulbUsuarioSolicitante, New System.Windows.Forms.Binding("Text", Me.advUsuarioSolicitante, "DescOperario", True))
        Me.ulbUsuarioSolicitante.Location = New System.Drawing.Point(216, 83)
        Me.ulbUsuarioSolicitante.Name = "ulbUsuarioSolicitante"
        Me.ulbUsuarioSolicitante.Size = New System.Drawing.Size(416, 23)
        Me.ulbUsuarioSolicitante.TabIndex = 20
        '
        'advAlmacenDestino
        '
        Me.TryDataBinding(Me.advAlmacenDestino, New System.Windows.Forms.Binding("Text", Me, "IDAlmacenDestino", True))
        Me.advAlmacenDestino.DisabledBackColor = System.Drawing.Color.White
        Me.advAlmacenDestino.EntityName = "Almacen"
        Me.advAlmacenDestino.Location = New System.Drawing.Point(456, 57)
        Me.advAlmacenDestino.Name = "advAlmacenDestino"
        Me.advAlmacenDestino.PrimaryDataFields = "IDAlmacenDestino"
        Me.advAlmacenDestino.SecondaryDataFields = "IDAlmacen"
        Me.advAlmacenDestino.Size = New System.Drawing.Size(72, 23)
        Me.advAlmacenDestino.TabIndex = 5
        Me.advAlmacenDestino.ViewName = "tbMaestroAlmacen"
        '
        'cttNAlbaranTransferencia
        '
        Me.TryDataBinding(Me.cttNAlbaranTransferencia, New System.Windows.Forms.Binding("Text", Me, "NAlbaranTransferencia", True))
        Me.cttNAlbaranTransferencia.DisabledBackColor = System.Drawing.Color.White
        Me.cttNAlbaranTransferencia.Location = New System.Drawing.Point(136, 5)
        Me.cttNAlbaranTransferencia.Name = "cttNAlbaranTransferencia"
        Me.cttNAlbaranTransferencia.Size = New System.Drawing.Size(72, 23)
        Me.cttNAlbaranTransferencia.TabIndex = 1
        '
        'advCentroGestionSolicitante
        '
        Me.TryDataBinding(Me.advCentroGestionSolicitante, New System.Windows.Forms.Binding("Text", Me, "IDCentroGestionSolicitante", True))
        Me.advCentroGestionSolicitante.DisabledBackColor = System.Drawing.Color.White
        Me.advCentroGestionSolicitante.EntityName = "CentroGestion"
        Me.advCentroGestionSolicitante.Location = New System.Drawing.Point(136, 31)
        Me.advCentroGestionSolicitante.Name = "advCentroGestionSolicitante"
        Me.advCentroGestionSolicitante.PrimaryDataFields = "IDCentroGestionSolicitante"
        Me.advCentroGestionSolicitante.SecondaryDataFields = "IDCentroGestion"
        Me.advCentroGestionSolicitante.Size = New System.Drawing.Size(72, 23)
        Me.advCentroGestionSolicitante.TabIndex = 2
        Me.advCentroGestionSolicitante.ViewName = "tbMaestroCentroGestion"
        '
        'lblCentroGestionSolicitante
        '
        Me.lblCentroGestionSolicitante.Location = New System.Drawing.Point(8, 41)
        Me.lblCentroGestionSolicitante.Name = "lblCentroGestionSolicitante"
        Me.lblCentroGestionSolicitante.Size = New System.Drawing.Size(122, 13)
        Me.lblCentroGestionSolicitante.TabIndex = 2
        Me.lblCentroGestionSolicitante.Text = "Centro Gest. Origen"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.jngGenerarTrans)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 144)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(648, 277)
        Me.Panel2.TabIndex = 1
        '
        'jngGenerarTrans
        '
        Me.jngGenerarTrans.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("Articulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescripcionArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("PrecioEstandarA", "PrecioA"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("PrecioEstandarB", "PrecioB"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("GestionStockPorLotes", "GestionStockPorLotes"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("NSerieObligatorio", "NSerieObligatorio")}), "AdvArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CentroGestionOrigen", "CentroGestion", "IDCentroGestion", "tbMaestroCentroGestion"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("AlmacenOrigen", "Almacen", "IDAlmacen", "tbMaestroAlmacen"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CentroGestionDestino", "CentroGestion", "IDCentroGestion", "tbMaestroCentroGestion"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("AlmacenDestino", "Almacen", "IDAlmacen", "tbMaestroAlmacen"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}), "tbMaestroArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentroGestionOrigen", "CentroGestion", "IDCentroGestion", "tbMaestroCentroGestion"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAlmacenOrigen", "Almacen", "IDAlmacen", "tbMaestroAlmacen"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentroGestionDestino", "CentroGestion", "IDCentroGestion", "tbMaestroCentroGestion"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAlmacenDestino", "Almacen", "IDAlmacen", "tbMaestroAlmacen"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdSolicitudLinea", "SolicitudTransferenciaLinea", "IdSolicitudLinea", "tbSolicitudTransferenciaLinea")})
        Me.jngGenerarTrans.AlternatingColors = True
        Layout_jngGenerarTrans.LayoutString = resources.GetString("jngGenerarTrans_DesignTimeLayout.LayoutString")
        Me.jngGenerarTrans.DesignTimeLayout = Layout_jngGenerarTrans
        Me.jngGenerarTrans.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngGenerarTrans.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngGenerarTrans.EntityName = "RecepcionTransferenciaLinea"
        Me.jngGenerarTrans.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngGenerarTrans.Location = New System.Drawing.Point(0, 0)
        Me.jngGenerarTrans.Name = "jngGenerarTrans"
        Me.jngGenerarTrans.PrimaryDataFields = "IdAlbaranTransferencia"
        Me.jngGenerarTrans.SecondaryDataFields = "IdAlbaranTransferencia"
        Me.jngGenerarTrans.Size = New System.Drawing.Size(648, 277)
        Me.jngGenerarTrans.TabIndex = 0
        Me.jngGenerarTrans.ViewName = "vAlbaranTransferenciaLinea"
        '
        'Icons
        '
        Me.Icons.ImageStream = CType(resources.GetObject("Icons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Icons.TransparentColor = System.Drawing.Color.Transparent
        Me.Icons.Images.SetKeyName(0, "")
        Me.Icons.Images.SetKeyName(1, "")
        '
        'MntoRecepcionesTrans
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(656, 494)
        Me.EntityName = "RecepcionTransferenciaCabecera"
        Me.Name = "MntoRecepcionesTrans"
        Me.NavigationFields = "NAlbaranTransferencia"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.cttNAlbaranTransferencia})
        Me.Text = "frmMntoGenerarTransferencia"
        Me.ViewName = "vAlbaranTransferenciaCabecera"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.jngGenerarTrans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
