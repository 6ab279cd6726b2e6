<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoSolicitudesTrans
    Inherits Engine.UI.SimpleMnto

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Public WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents clbFechaPrevistaNecesidad As Engine.UI.CalendarBox
    Friend WithEvents clbFechaSolicitud As Engine.UI.CalendarBox
    Friend WithEvents ulbDescOperario As Engine.UI.UnderLineLabel
    Friend WithEvents advUsuarioSolicitante As Engine.UI.AdvSearch
    Friend WithEvents ulbDescAlmacen1 As Engine.UI.UnderLineLabel
    Friend WithEvents advAlmacenDestino As Engine.UI.AdvSearch
    Friend WithEvents ulbDescAlmacen As Engine.UI.UnderLineLabel
    Friend WithEvents advAlmacenOrigen As Engine.UI.AdvSearch
    Friend WithEvents ulbDescCentroGestion1 As Engine.UI.UnderLineLabel
    Friend WithEvents advCentroGestionSolicitado As Engine.UI.AdvSearch
    Friend WithEvents ulbDescCentroGestion As Engine.UI.UnderLineLabel
    Friend WithEvents advCentroGestionSolicitante As Engine.UI.AdvSearch
    Friend WithEvents lblCentroGestionSolicitante As Engine.UI.Label
    Friend WithEvents lblAlmacenDestino As Engine.UI.Label
    Friend WithEvents lblCentroGestionSolicitado As Engine.UI.Label
    Friend WithEvents lblAlmacenOrigen As Engine.UI.Label
    Friend WithEvents lblUsuarioSolicitante As Engine.UI.Label
    Friend WithEvents lblNSolicitud As Engine.UI.Label
    Friend WithEvents lblFechaSolicitud As Engine.UI.Label
    Friend WithEvents lblFechaPrevistaNecesidad As Engine.UI.Label
    Public WithEvents PicCabecera As Engine.UI.Panel
    Friend WithEvents jngLineaTransf As Engine.UI.Grid
    Friend WithEvents cttNSolicitud As Engine.UI.CounterTextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim JngLineaTransf_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoSolicitudesTrans))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.jngLineaTransf = New Engine.UI.Grid()
        Me.PicCabecera = New Engine.UI.Panel()
        Me.cttNSolicitud = New Engine.UI.CounterTextBox()
        Me.clbFechaPrevistaNecesidad = New Engine.UI.CalendarBox()
        Me.clbFechaSolicitud = New Engine.UI.CalendarBox()
        Me.ulbDescOperario = New Engine.UI.UnderLineLabel()
        Me.ulbDescAlmacen1 = New Engine.UI.UnderLineLabel()
        Me.ulbDescAlmacen = New Engine.UI.UnderLineLabel()
        Me.ulbDescCentroGestion1 = New Engine.UI.UnderLineLabel()
        Me.ulbDescCentroGestion = New Engine.UI.UnderLineLabel()
        Me.advUsuarioSolicitante = New Engine.UI.AdvSearch()
        Me.advAlmacenOrigen = New Engine.UI.AdvSearch()
        Me.advCentroGestionSolicitado = New Engine.UI.AdvSearch()
        Me.advAlmacenDestino = New Engine.UI.AdvSearch()
        Me.advCentroGestionSolicitante = New Engine.UI.AdvSearch()
        Me.lblCentroGestionSolicitante = New Engine.UI.Label()
        Me.lblAlmacenDestino = New Engine.UI.Label()
        Me.lblCentroGestionSolicitado = New Engine.UI.Label()
        Me.lblAlmacenOrigen = New Engine.UI.Label()
        Me.lblUsuarioSolicitante = New Engine.UI.Label()
        Me.lblNSolicitud = New Engine.UI.Label()
        Me.lblFechaSolicitud = New Engine.UI.Label()
        Me.lblFechaPrevistaNecesidad = New Engine.UI.Label()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.Panel1.SuspendLayout()
        CType(Me.jngLineaTransf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PicCabecera.suspendlayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'GoFirst
        '
        Me.GoFirst.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoPrevious
        '
        Me.GoPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoNext
        '
        Me.GoNext.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'OK
        '
        Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Cancel
        '
        Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Print
        '
        Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Search
        '
        Me.Search.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoLast
        '
        Me.GoLast.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'FindText
        '
        Me.FindText.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Find
        '
        Me.Find.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Requery
        '
        Me.Requery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Size = New System.Drawing.Size(717, 346)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.jngLineaTransf)
        Me.Panel1.Controls.Add(Me.PicCabecera)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(717, 346)
        Me.Panel1.TabIndex = 33
        '
        'jngLineaTransf
        '
        Me.jngLineaTransf.AdvSearchColumns = New Engine.UI.AdvSearchColumns(New Engine.UI.AdvSearchColumn() {New Engine.UI.AdvSearchColumn("AlmacenDestino", "Almacen", "IDAlmacen", "tbMaestroAlmacen"), New Engine.UI.AdvSearchColumn("CentroGestionDestino", "CentroGestion", "IDCentroGestion", "tbMaestroCentroGestion"), New Engine.UI.AdvSearchColumn("AlmacenOrigen", "Almacen", "IDAlmacen", "tbMaestroAlmacen"), New Engine.UI.AdvSearchColumn("CentroGestionOrigen", "CentroGestion", "IDCentroGestion", "tbMaestroCentroGestion"), New Engine.UI.AdvSearchColumn("Articulo", "Articulo", "IDArticulo", New Engine.UI.ASSelectedColumns(New Engine.UI.ASSelectedColumn() {New Engine.UI.ASSelectedColumn("DescArticulo", "DescripcionArticulo")}), "AdvArticulo"), New Engine.UI.AdvSearchColumn("IDAlmacenDestino", "Almacen", "IDAlmacen", "tbMaestroAlmacen"), New Engine.UI.AdvSearchColumn("IDAlmacenOrigen", "Almacen", "IDAlmacen", "tbMaestroAlmacen"), New Engine.UI.AdvSearchColumn("IDCentroGestionOrigen", "CentroGestion", "IDCentroGestion", "tbMaestroCentroGestion"), New Engine.UI.AdvSearchColumn("IDCentroGestionDestino", "CentroGestion", "IDCentroGestion", "tbMaestroCentroGestion"), New Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Engine.UI.ASSelectedColumns(New Engine.UI.ASSelectedColumn() {New Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}), "tbMaestroArticulo")})
        Me.jngLineaTransf.AlternatingColors = True
        JngLineaTransf_DesignTimeLayout.LayoutString = resources.GetString("jngLineaTransf_DesignTimeLayout.LayoutString")
        Me.jngLineaTransf.DesignTimeLayout = JngLineaTransf_DesignTimeLayout
        Me.jngLineaTransf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngLineaTransf.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngLineaTransf.EntityName = "SolicitudTransferenciaLinea"
        Me.jngLineaTransf.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngLineaTransf.Location = New System.Drawing.Point(0, 142)
        Me.jngLineaTransf.Name = "jngLineaTransf"
        Me.jngLineaTransf.PrimaryDataFields = "IdSolicitud"
        Me.jngLineaTransf.SecondaryDataFields = "IdSolicitud"
        Me.jngLineaTransf.Size = New System.Drawing.Size(717, 204)
        Me.jngLineaTransf.TabIndex = 91
        Me.jngLineaTransf.ViewName = "vMntoSolicitudTransferenciaLinea"
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.cttNSolicitud)
        Me.PicCabecera.Controls.Add(Me.clbFechaPrevistaNecesidad)
        Me.PicCabecera.Controls.Add(Me.clbFechaSolicitud)
        Me.PicCabecera.Controls.Add(Me.ulbDescOperario)
        Me.PicCabecera.Controls.Add(Me.ulbDescAlmacen1)
        Me.PicCabecera.Controls.Add(Me.ulbDescAlmacen)
        Me.PicCabecera.Controls.Add(Me.ulbDescCentroGestion1)
        Me.PicCabecera.Controls.Add(Me.ulbDescCentroGestion)
        Me.PicCabecera.Controls.Add(Me.advUsuarioSolicitante)
        Me.PicCabecera.Controls.Add(Me.advAlmacenOrigen)
        Me.PicCabecera.Controls.Add(Me.advCentroGestionSolicitado)
        Me.PicCabecera.Controls.Add(Me.advAlmacenDestino)
        Me.PicCabecera.Controls.Add(Me.advCentroGestionSolicitante)
        Me.PicCabecera.Controls.Add(Me.lblCentroGestionSolicitante)
        Me.PicCabecera.Controls.Add(Me.lblAlmacenDestino)
        Me.PicCabecera.Controls.Add(Me.lblCentroGestionSolicitado)
        Me.PicCabecera.Controls.Add(Me.lblAlmacenOrigen)
        Me.PicCabecera.Controls.Add(Me.lblUsuarioSolicitante)
        Me.PicCabecera.Controls.Add(Me.lblNSolicitud)
        Me.PicCabecera.Controls.Add(Me.lblFechaSolicitud)
        Me.PicCabecera.Controls.Add(Me.lblFechaPrevistaNecesidad)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(717, 142)
        Me.PicCabecera.TabIndex = 54
        '
        'cttNSolicitud
        '
        Me.TryDataBinding(Me.cttNSolicitud, New System.Windows.Forms.Binding("Text", Me, "NSolicitud", True))
        Me.cttNSolicitud.DisabledBackColor = System.Drawing.Color.White
        Me.cttNSolicitud.Location = New System.Drawing.Point(150, 4)
        Me.cttNSolicitud.Name = "cttNSolicitud"
        Me.cttNSolicitud.Size = New System.Drawing.Size(80, 23)
        Me.cttNSolicitud.TabIndex = 1
        '
        'clbFechaPrevistaNecesidad
        '
        Me.TryDataBinding(Me.clbFechaPrevistaNecesidad, New System.Windows.Forms.Binding("BindableValue", Me, "FechaPrevistaNecesidad", True))
        Me.clbFechaPrevistaNecesidad.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaPrevistaNecesidad.Location = New System.Drawing.Point(513, 109)
        Me.clbFechaPrevistaNecesidad.Name = "clbFechaPrevistaNecesidad"
        Me.clbFechaPrevistaNecesidad.Size = New System.Drawing.Size(80, 21)
        Me.clbFechaPrevistaNecesidad.TabIndex = 8
        '
        'clbFechaSolicitud
        '
        Me.TryDataBinding(Me.clbFechaSolicitud, New System.Windows.Forms.Binding("BindableValue", Me, "FechaSolicitud", True))
        Me.clbFechaSolicitud.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaSolicitud.Location = New System.Drawing.Point(150, 109)
        Me.clbFechaSolicitud.Name = "clbFechaSolicitud"
        Me.clbFechaSolicitud.Size = New System.Drawing.Size(80, 21)
        Me.clbFechaSolicitud.TabIndex = 7
        '
        'ulbDescOperario
        '
        Me.TryDataBinding(Me.ulbDescOperario, New System.Windows.Forms.Binding("Text", Me.advUsuarioSolicitante, "DescOperario", True))
        Me.ulbDescOperario.Location = New System.Drawing.Point(238, 82)
        Me.ulbDescOperario.Name = "ulbDescOperario"
        Me.ulbDescOperario.Size = New System.Drawing.Size(467, 23)
        Me.ulbDescOperario.TabIndex = 139
        '
        'ulbDescAlmacen1
        '
        Me.TryDataBinding(Me.ulbDescAlmacen1, New System.Windows.Forms.Binding("Text", Me.advAlmacenDestino, "DescAlmacen", True))
        Me.ulbDescAlmacen1.Location = New System.Drawing.Point(601, 56)
        Me.ulbDescAlmacen1.Name = "ulbDescAlmacen1"
        Me.ulbDescAlmacen1.Size = New System.Drawing.Size(104, 23)
        Me.ulbDescAlmacen1.TabIndex = 138
        '
        'ulbDescAlmacen
        '
        Me.TryDataBinding(Me.ulbDescAlmacen, New System.Windows.Forms.Binding("Text", Me.advAlmacenOrigen, "DescAlmacen", True))
        Me.ulbDescAlmacen.Location = New System.Drawing.Point(238, 56)
        Me.ulbDescAlmacen.Name = "ulbDescAlmacen"
        Me.ulbDescAlmacen.Size = New System.Drawing.Size(104, 23)
        Me.ulbDescAlmacen.TabIndex = 137
        '
        'ulbDescCentroGestion1
        '
        Me.TryDataBinding(Me.ulbDescCentroGestion1, New System.Windows.Forms.Binding("Text", Me.advCentroGestionSolicitado, "DescCentroGestion", True))
        Me.ulbDescCentroGestion1.Location = New System.Drawing.Point(601, 29)
        Me.ulbDescCentroGestion1.Name = "ulbDescCentroGestion1"
        Me.ulbDescCentroGestion1.Size = New System.Drawing.Size(104, 23)
        Me.ulbDescCentroGestion1.TabIndex = 136
        '
        'ulbDescCentroGestion
        '
        Me.TryDataBinding(Me.ulbDescCentroGestion, New System.Windows.Forms.Binding("Text", Me.advCentroGestionSolicitante, "DescCentroGestion", True))
        Me.ulbDescCentroGestion.Location = New System.Drawing.Point(238, 30)
        Me.ulbDescCentroGestion.Name = "ulbDescCentroGestion"
        Me.ulbDescCentroGestion.Size = New System.Drawing.Size(104, 23)
        Me.ulbDescCentroGestion.TabIndex = 135
        '
        'advUsuarioSolicitante
        '
        Me.TryDataBinding(Me.advUsuarioSolicitante, New System.Windows.Forms.Binding("Text", Me, "IDOperario", True))
        Me.advUsuarioSolicitante.DisabledBackColor = System.Drawing.Color.White
        Me.advUsuarioSolicitante.EntityName = "Operario"
        Me.advUsuarioSolicitante.Location = New System.Drawing.Point(150, 82)
        Me.advUsuarioSolicitante.Name = "advUsuarioSolicitante"
        Me.advUsuarioSolicitante.PrimaryDataFields = "IDOperario"
        Me.advUsuarioSolicitante.SecondaryDataFields = "IDOperario"
        Me.advUsuarioSolicitante.Size = New System.Drawing.Size(80, 23)
        Me.advUsuarioSolicitante.TabIndex = 6
        Me.advUsuarioSolicitante.ViewName = "tbMaestroOperario"
        '
        'advAlmacenOrigen
        '
        Me.TryDataBinding(Me.advAlmacenOrigen, New System.Windows.Forms.Binding("Text", Me, "IDAlmacenOrigen", True))
        Me.advAlmacenOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.advAlmacenOrigen.EntityName = "Almacen"
        Me.advAlmacenOrigen.Location = New System.Drawing.Point(150, 56)
        Me.advAlmacenOrigen.Name = "advAlmacenOrigen"
        Me.advAlmacenOrigen.PrimaryDataFields = "IDAlmacenOrigen"
        Me.advAlmacenOrigen.SecondaryDataFields = "IDAlmacen"
        Me.advAlmacenOrigen.Size = New System.Drawing.Size(80, 23)
        Me.advAlmacenOrigen.TabIndex = 3
        Me.advAlmacenOrigen.ViewName = "tbMaestroAlmacen"
        '
        'advCentroGestionSolicitado
        '
        Me.TryDataBinding(Me.advCentroGestionSolicitado, New System.Windows.Forms.Binding("Text", Me, "IDCentroGestionSolicitado", True))
        Me.advCentroGestionSolicitado.DisabledBackColor = System.Drawing.Color.White
        Me.advCentroGestionSolicitado.EntityName = "CentroGestion"
        Me.advCentroGestionSolicitado.Location = New System.Drawing.Point(513, 30)
        Me.advCentroGestionSolicitado.Name = "advCentroGestionSolicitado"
        Me.advCentroGestionSolicitado.PrimaryDataFields = "IDCentroGestionSolicitado"
        Me.advCentroGestionSolicitado.SecondaryDataFields = "IDCentroGestion"
        Me.advCentroGestionSolicitado.Size = New System.Drawing.Size(80, 23)
        Me.advCentroGestionSolicitado.TabIndex = 4
        Me.advCentroGestionSolicitado.ViewName = "tbMaestroCentroGestion"
        '
        'advAlmacenDestino
        '
        Me.TryDataBinding(Me.advAlmacenDestino, New System.Windows.Forms.Binding("Text", Me, "IDAlmacenDestino", True))
        Me.advAlmacenDestino.DisabledBackColor = System.Drawing.Color.White
        Me.advAlmacenDestino.EntityName = "Almacen"
        Me.advAlmacenDestino.Location = New System.Drawing.Point(513, 56)
        Me.advAlmacenDestino.Name = "advAlmacenDestino"
        Me.advAlmacenDestino.PrimaryDataFields = "IDAlmacenDestino"
        Me.advAlmacenDestino.SecondaryDataFields = "IDAlmacen"
        Me.advAlmacenDestino.Size = New System.Drawing.Size(80, 23)
        Me.advAlmacenDestino.TabIndex = 5
        Me.advAlmacenDestino.ViewName = "tbMaestroAlmacen"
        '
        'advCentroGestionSolicitante
        '
        Me.TryDataBinding(Me.advCentroGestionSolicitante, New System.Windows.Forms.Binding("Text", Me, "IDCentroGestionSolicitante", True))
        Me.advCentroGestionSolicitante.DisabledBackColor = System.Drawing.Color.White
        Me.advCentroGestionSolicitante.EntityName = "CentroGestion"
        Me.advCentroGestionSolicitante.Location = New System.Drawing.Point(150, 30)
        Me.advCentroGestionSolicitante.Name = "advCentroGestionSolicitante"
        Me.advCentroGestionSolicitante.PrimaryDataFields = "IDCentroGestionSolicitante"
        Me.advCentroGestionSolicitante.SecondaryDataFields = "IDCentroGestion"
        Me.advCentroGestionSolicitante.Size = New System.Drawing.Size(80, 23)
        Me.advCentroGestionSolicitante.TabIndex = 2
        Me.advCentroGestionSolicitante.ViewName = "tbMaestroCentroGestion"
        '
        'lblCentroGestionSolicitante
        '
        Me.lblCentroGestionSolicitante.Location = New System.Drawing.Point(8, 40)
        Me.lblCentroGestionSolicitante.Name = "lblCentroGestionSolicitante"
        Me.lblCentroGestionSolicitante.Size = New System.Drawing.Size(135, 13)
        Me.lblCentroGestionSolicitante.TabIndex = 123
        Me.lblCentroGestionSolicitante.Text = "Centro Gestión Origen"
        '
        'lblAlmacenDestino
        '
        Me.lblAlmacenDestino.Location = New System.Drawing.Point(358, 66)
        Me.lblAlmacenDestino.Name = "lblAlmacenDestino"
        Me.lblAlmacenDestino.Size = New System.Drawing.Size(103, 13)
        Me.lblAlmacenDestino.TabIndex = 125
        Me.lblAlmacenDestino.Text = "Almacén Destino"
        '
        'lblCentroGestionSolicitado
        '
        Me.lblCentroGestionSolicitado.Location = New System.Drawing.Point(358, 40)
        Me.lblCentroGestionSolicitado.Name = "lblCentroGestionSolicitado"
        Me.lblCentroGestionSolicitado.Size = New System.Drawing.Size(140, 13)
        Me.lblCentroGestionSolicitado.TabIndex = 127
        Me.lblCentroGestionSolicitado.Text = "Centro Gestión Destino"
        '
        'lblAlmacenOrigen
        '
        Me.lblAlmacenOrigen.Location = New System.Drawing.Point(8, 66)
        Me.lblAlmacenOrigen.Name = "lblAlmacenOrigen"
        Me.lblAlmacenOrigen.Size = New System.Drawing.Size(98, 13)
        Me.lblAlmacenOrigen.TabIndex = 129
        Me.lblAlmacenOrigen.Text = "Almacén Origen"
        '
        'lblUsuarioSolicitante
        '
        Me.lblUsuarioSolicitante.Location = New System.Drawing.Point(8, 92)
        Me.lblUsuarioSolicitante.Name = "lblUsuarioSolicitante"
        Me.lblUsuarioSolicitante.Size = New System.Drawing.Size(113, 13)
        Me.lblUsuarioSolicitante.TabIndex = 131
        Me.lblUsuarioSolicitante.Text = "Usuario Solicitante"
        '
        'lblNSolicitud
        '
        Me.lblNSolicitud.Location = New System.Drawing.Point(8, 14)
        Me.lblNSolicitud.Name = "lblNSolicitud"
        Me.lblNSolicitud.Size = New System.Drawing.Size(55, 13)
        Me.lblNSolicitud.TabIndex = 133
        Me.lblNSolicitud.Text = "Solicitud"
        '
        'lblFechaSolicitud
        '
        Me.lblFechaSolicitud.Location = New System.Drawing.Point(8, 117)
        Me.lblFechaSolicitud.Name = "lblFechaSolicitud"
        Me.lblFechaSolicitud.Size = New System.Drawing.Size(92, 13)
        Me.lblFechaSolicitud.TabIndex = 140
        Me.lblFechaSolicitud.Text = "Fecha Solicitud"
        '
        'lblFechaPrevistaNecesidad
        '
        Me.lblFechaPrevistaNecesidad.Location = New System.Drawing.Point(358, 117)
        Me.lblFechaPrevistaNecesidad.Name = "lblFechaPrevistaNecesidad"
        Me.lblFechaPrevistaNecesidad.Size = New System.Drawing.Size(152, 13)
        Me.lblFechaPrevistaNecesidad.TabIndex = 142
        Me.lblFechaPrevistaNecesidad.Text = "Fecha Prevista Necesidad"
        '
        'MntoSolicitudesTrans
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(725, 419)
        Me.EntityName = "SolicitudTransferenciaCabecera"
        Me.Name = "MntoSolicitudesTrans"
        Me.NavigationFields = "NSolicitud"
        Me.NoEditableControls = New Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.cttNSolicitud})
        Me.Text = ""
        Me.ViewName = "vMntoSolicitudTransferenciaCabecera"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.jngLineaTransf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PicCabecera.ResumeLayout(False)
        Me.PicCabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
