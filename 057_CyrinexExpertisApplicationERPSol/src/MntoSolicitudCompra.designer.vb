<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoSolicitudCompra
#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()

        'Agregue c๓digo de inicializaciѓn despuประ de llamar a InitializeComponent

    End Sub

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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents TabSolicitud As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents FraPedidosGenerados As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraOfertasGeneradas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents pnlMiPanel As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Line2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Line1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents lstOfertasGeneradas As Cyrinex.Expertis.Engine.UI.ListBox
    Friend WithEvents TvPedidosGenerados As System.Windows.Forms.TreeView
    Friend WithEvents TabPageSolicitud As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridSolicitudLinea As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageSeguimiento As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageObservaciones As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents txtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblSolicitud As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDSolicitud As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents lblFechaSolicitud As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaSolicitud As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescCentroGestion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFechaTopeResp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents cbxFechaTopeResp As Cyrinex.Expertis.Engine.UI.CalendarBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridSolicitudLinea_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridSolicitudLinea_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoSolicitudCompra))
        Me.TabSolicitud = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageSolicitud = New Janus.Windows.UI.Tab.UITabPage
        Me.GridSolicitudLinea = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPageSeguimiento = New Janus.Windows.UI.Tab.UITabPage
        Me.FraPedidosGenerados = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TvPedidosGenerados = New System.Windows.Forms.TreeView
        Me.FraOfertasGeneradas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lstOfertasGeneradas = New Cyrinex.Expertis.Engine.UI.ListBox
        Me.TabPageObservaciones = New Janus.Windows.UI.Tab.UITabPage
        Me.txtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlMiPanel = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Line1 = New Janus.Windows.EditControls.UIGroupBox
        Me.Line2 = New Janus.Windows.EditControls.UIGroupBox
        Me.lblSolicitud = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDSolicitud = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.lblFechaSolicitud = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaSolicitud = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescCentroGestion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFechaTopeResp = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaTopeResp = New Cyrinex.Expertis.Engine.UI.CalendarBox
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.TabSolicitud, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSolicitud.SuspendLayout()
        Me.TabPageSolicitud.SuspendLayout()
        CType(Me.GridSolicitudLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageSeguimiento.SuspendLayout()
        Me.FraPedidosGenerados.SuspendLayout()
        Me.FraOfertasGeneradas.SuspendLayout()
        Me.TabPageObservaciones.SuspendLayout()
        Me.pnlMiPanel.SuspendLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(696, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabSolicitud)
        Me.MainPanel.Controls.Add(Me.pnlMiPanel)
        Me.MainPanel.Size = New System.Drawing.Size(688, 436)
        '
        'TabSolicitud
        '
        Me.TabSolicitud.BackColor = System.Drawing.Color.FromArgb(238, 238, 238)
        Me.TabSolicitud.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabSolicitud.Location = New System.Drawing.Point(0, 100)
        Me.TabSolicitud.Name = "TabSolicitud"
        Me.TabSolicitud.Size = New System.Drawing.Size(688, 336)
        Me.TabSolicitud.TabIndex = 5
        Me.TabSolicitud.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageSolicitud, Me.TabPageSeguimiento, Me.TabPageObservaciones})
        Me.TabSolicitud.Text = "Observaciones"
        Me.TabSolicitud.UseThemes = True
        '
        'TabPageSolicitud
        '
        Me.TabPageSolicitud.Controls.Add(Me.GridSolicitudLinea)
        Me.TabPageSolicitud.Location = New System.Drawing.Point(1, 21)
        Me.TabPageSolicitud.Name = "TabPageSolicitud"
        Me.TabPageSolicitud.Size = New System.Drawing.Size(686, 314)
        Me.TabPageSolicitud.TabStop = True
        Me.TabPageSolicitud.Text = "Solicitud"
        '
        'GridSolicitudLinea
        '
        Me.GridSolicitudLinea.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() { _
            New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")})), _
            New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAlmacen", "Almacen", "IDAlmacen"), _
            New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdUdCompra", "UDMedida", "IdUdMedida"), _
            New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedor", "Proveedor", "IDProveedor"), _
            New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CodTrabajo", "ObraTrabajo", "CodTrabajo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDTrabajo", "IDTrabajo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDObra", "IDObra")})), _
            New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NObra", "ObraCabecera", "NObra", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDObra", "IDObra")})), _
            New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NROT", "MntoOTPrevLinea", "NROT", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOT", "IDOT"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDMntoOTPrev", "IDMntoOTPrev")}), "advMntoPrev")})
        GridSolicitudLinea_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridSolicitudLinea_DesignTimeLayout_Reference_0.Instance"), Object)
        GridSolicitudLinea_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridSolicitudLinea_DesignTimeLayout_Reference_0})
        GridSolicitudLinea_DesignTimeLayout.LayoutString = resources.GetString("GridSolicitudLinea_DesignTimeLayout.LayoutString")
        Me.GridSolicitudLinea.DesignTimeLayout = GridSolicitudLinea_DesignTimeLayout
        Me.GridSolicitudLinea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSolicitudLinea.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridSolicitudLinea.EntityName = "SolicitudCompraLinea"
        Me.GridSolicitudLinea.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridSolicitudLinea.FrozenColumns = 5
        Me.GridSolicitudLinea.ImageList = Me.ImgList
        Me.GridSolicitudLinea.Location = New System.Drawing.Point(0, 0)
        Me.GridSolicitudLinea.Name = "GridSolicitudLinea"
        Me.GridSolicitudLinea.PrimaryDataFields = "IdSolicitud"
        Me.GridSolicitudLinea.SecondaryDataFields = "IdSolicitud"
        Me.GridSolicitudLinea.Size = New System.Drawing.Size(686, 314)
        Me.GridSolicitudLinea.TabIndex = 6
        Me.GridSolicitudLinea.ViewName = "vFrmMntoSolicitudCompraLinea"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "index.ico")
        Me.ImgList.Images.SetKeyName(1, "folder_edit.ico")
        '
        'TabPageSeguimiento
        '
        Me.TabPageSeguimiento.Controls.Add(Me.FraPedidosGenerados)
        Me.TabPageSeguimiento.Controls.Add(Me.FraOfertasGeneradas)
        Me.TabPageSeguimiento.Location = New System.Drawing.Point(1, 21)
        Me.TabPageSeguimiento.Name = "TabPageSeguimiento"
        Me.TabPageSeguimiento.Size = New System.Drawing.Size(686, 314)
        Me.TabPageSeguimiento.TabStop = True
        Me.TabPageSeguimiento.Text = "Seguimiento"
        '
        'FraPedidosGenerados
        '
        Me.FraPedidosGenerados.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FraPedidosGenerados.Controls.Add(Me.TvPedidosGenerados)
        Me.FraPedidosGenerados.Location = New System.Drawing.Point(345, 10)
        Me.FraPedidosGenerados.Name = "FraPedidosGenerados"
        Me.FraPedidosGenerados.Size = New System.Drawing.Size(336, 296)
        Me.FraPedidosGenerados.TabIndex = 5
        Me.FraPedidosGenerados.TabStop = False
        Me.FraPedidosGenerados.Text = "Pedidos Generados"
        '
        'TvPedidosGenerados
        '
        Me.TvPedidosGenerados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TvPedidosGenerados.Location = New System.Drawing.Point(16, 24)
        Me.TvPedidosGenerados.Name = "TvPedidosGenerados"
        Me.TvPedidosGenerados.Size = New System.Drawing.Size(312, 252)
        Me.TvPedidosGenerados.TabIndex = 0
        '
        'FraOfertasGeneradas
        '
        Me.FraOfertasGeneradas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FraOfertasGeneradas.Controls.Add(Me.lstOfertasGeneradas)
        Me.FraOfertasGeneradas.Location = New System.Drawing.Point(5, 10)
        Me.FraOfertasGeneradas.Name = "FraOfertasGeneradas"
        Me.FraOfertasGeneradas.Size = New System.Drawing.Size(336, 296)
        Me.FraOfertasGeneradas.TabIndex = 4
        Me.FraOfertasGeneradas.TabStop = False
        Me.FraOfertasGeneradas.Text = "Ofertas Generadas"
        '
        'lstOfertasGeneradas
        '
        Me.lstOfertasGeneradas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstOfertasGeneradas.Location = New System.Drawing.Point(19, 24)
        Me.lstOfertasGeneradas.Name = "lstOfertasGeneradas"
        Me.lstOfertasGeneradas.Size = New System.Drawing.Size(298, 251)
        Me.lstOfertasGeneradas.TabIndex = 7
        '
        'TabPageObservaciones
        '
        Me.TabPageObservaciones.Controls.Add(Me.txtObservaciones)
        Me.TabPageObservaciones.Location = New System.Drawing.Point(1, 21)
        Me.TabPageObservaciones.Name = "TabPageObservaciones"
        Me.TabPageObservaciones.Size = New System.Drawing.Size(686, 314)
        Me.TabPageObservaciones.TabStop = True
        Me.TabPageObservaciones.Text = "Observaciones"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.txtObservaciones, New System.Windows.Forms.Binding("Text", Me, "Observaciones", True))
        Me.txtObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.txtObservaciones.Location = New System.Drawing.Point(8, 8)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(672, 300)
        Me.txtObservaciones.TabIndex = 9
        '
        'pnlMiPanel
        '
        Me.pnlMiPanel.Controls.Add(Me.Line1)
        Me.pnlMiPanel.Controls.Add(Me.Line2)
        Me.pnlMiPanel.Controls.Add(Me.lblSolicitud)
        Me.pnlMiPanel.Controls.Add(Me.txtIDSolicitud)
        Me.pnlMiPanel.Controls.Add(Me.lblFechaSolicitud)
        Me.pnlMiPanel.Controls.Add(Me.cbxFechaSolicitud)
        Me.pnlMiPanel.Controls.Add(Me.lblOperario)
        Me.pnlMiPanel.Controls.Add(Me.ulDescOperario)
        Me.pnlMiPanel.Controls.Add(Me.AdvIDOperario)
        Me.pnlMiPanel.Controls.Add(Me.lblCentroGestion)
        Me.pnlMiPanel.Controls.Add(Me.ulDescCentroGestion)
        Me.pnlMiPanel.Controls.Add(Me.AdvIDCentroGestion)
        Me.pnlMiPanel.Controls.Add(Me.lblFechaTopeResp)
        Me.pnlMiPanel.Controls.Add(Me.cbxFechaTopeResp)
        Me.pnlMiPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMiPanel.Location = New System.Drawing.Point(0, 0)
        Me.pnlMiPanel.Name = "pnlMiPanel"
        Me.pnlMiPanel.Size = New System.Drawing.Size(688, 100)
        Me.pnlMiPanel.TabIndex = 1
        '
        'Line1
        '
        Me.Line1.Location = New System.Drawing.Point(230, -8)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(1, 104)
        Me.Line1.TabIndex = 23
        '
        'Line2
        '
        Me.Line2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Line2.Location = New System.Drawing.Point(-23, 92)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(703, 3)
        Me.Line2.TabIndex = 22
        '
        'lblSolicitud
        '
        Me.lblSolicitud.Location = New System.Drawing.Point(8, 18)
        Me.lblSolicitud.Name = "lblSolicitud"
        Me.lblSolicitud.Size = New System.Drawing.Size(77, 13)
        Me.lblSolicitud.TabIndex = 24
        Me.lblSolicitud.Text = "Nº. Solicitud"
        '
        'txtIDSolicitud
        '
        Me.TryDataBinding(Me.txtIDSolicitud, New System.Windows.Forms.Binding("Text", Me, "IdSolicitud", True))
        Me.txtIDSolicitud.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDSolicitud.Location = New System.Drawing.Point(119, 16)
        Me.txtIDSolicitud.MaxLength = 10
        Me.txtIDSolicitud.Name = "txtIDSolicitud"
        Me.txtIDSolicitud.Size = New System.Drawing.Size(105, 23)
        Me.txtIDSolicitud.TabIndex = 0
        '
        'lblFechaSolicitud
        '
        Me.lblFechaSolicitud.Location = New System.Drawing.Point(8, 42)
        Me.lblFechaSolicitud.Name = "lblFechaSolicitud"
        Me.lblFechaSolicitud.Size = New System.Drawing.Size(92, 13)
        Me.lblFechaSolicitud.TabIndex = 30
        Me.lblFechaSolicitud.Text = "Fecha Solicitud"
        '
        'cbxFechaSolicitud
        '
        Me.TryDataBinding(Me.cbxFechaSolicitud, New System.Windows.Forms.Binding("BindableValue", Me, "FechaSolicitud", True))
        Me.cbxFechaSolicitud.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaSolicitud.Location = New System.Drawing.Point(119, 40)
        Me.cbxFechaSolicitud.Name = "cbxFechaSolicitud"
        Me.cbxFechaSolicitud.Size = New System.Drawing.Size(105, 21)
        Me.cbxFechaSolicitud.TabIndex = 1
        '
        'lblOperario
        '
        Me.lblOperario.Location = New System.Drawing.Point(233, 31)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(85, 13)
        Me.lblOperario.TabIndex = 31
        Me.lblOperario.Text = "Solicitado por"
        '
        'ulDescOperario
        '
        Me.TryDataBinding(Me.ulDescOperario, New System.Windows.Forms.Binding("Text", Me.AdvIDOperario, "DescOperario", True))
        Me.ulDescOperario.Location = New System.Drawing.Point(419, 29)
        Me.ulDescOperario.Name = "ulDescOperario"
        Me.ulDescOperario.Size = New System.Drawing.Size(261, 21)
        Me.ulDescOperario.TabIndex = 32
        '
        'AdvIDOperario
        '
        Me.AdvIDOperario.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOperario", Me.ulDescOperario)})
        Me.TryDataBinding(Me.AdvIDOperario, New System.Windows.Forms.Binding("Text", Me, "IDOperario", True))
        Me.AdvIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOperario.EntityName = "Operario"
        Me.AdvIDOperario.Location = New System.Drawing.Point(328, 29)
        Me.AdvIDOperario.MaxLength = 10
        Me.AdvIDOperario.Name = "AdvIDOperario"
        Me.AdvIDOperario.PrimaryDataFields = "IDOperario"
        Me.AdvIDOperario.SecondaryDataFields = "IDOperario"
        Me.AdvIDOperario.Size = New System.Drawing.Size(88, 23)
        Me.AdvIDOperario.TabIndex = 3
        Me.AdvIDOperario.ViewName = "tbMaestroOperario"
        '
        'lblCentroGestion
        '
        Me.lblCentroGestion.Location = New System.Drawing.Point(233, 55)
        Me.lblCentroGestion.Name = "lblCentroGestion"
        Me.lblCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.lblCentroGestion.TabIndex = 33
        Me.lblCentroGestion.Text = "Centro Gestion"
        '
        'ulDescCentroGestion
        '
        Me.TryDataBinding(Me.ulDescCentroGestion, New System.Windows.Forms.Binding("Text", Me.AdvIDCentroGestion, "DescCentroGestion", True))
        Me.ulDescCentroGestion.Location = New System.Drawing.Point(419, 53)
        Me.ulDescCentroGestion.Name = "ulDescCentroGestion"
        Me.ulDescCentroGestion.Size = New System.Drawing.Size(261, 21)
        Me.ulDescCentroGestion.TabIndex = 34
        '
        'AdvIDCentroGestion
        '
        Me.AdvIDCentroGestion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCentroGestion", Me.ulDescCentroGestion)})
        Me.TryDataBinding(Me.AdvIDCentroGestion, New System.Windows.Forms.Binding("Text", Me, "IDCentroGestion", True))
        Me.AdvIDCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCentroGestion.EntityName = "CentroGestion"
        Me.AdvIDCentroGestion.Location = New System.Drawing.Point(328, 53)
        Me.AdvIDCentroGestion.MaxLength = 10
        Me.AdvIDCentroGestion.Name = "AdvIDCentroGestion"
        Me.AdvIDCentroGestion.PrimaryDataFields = "IDCentroGestion"
        Me.AdvIDCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.AdvIDCentroGestion.Size = New System.Drawing.Size(88, 23)
        Me.AdvIDCentroGestion.TabIndex = 4
        Me.AdvIDCentroGestion.ViewName = "tbMaestroCentroGestion"
        '
        'lblFechaTopeResp
        '
        Me.lblFechaTopeResp.Location = New System.Drawing.Point(8, 66)
        Me.lblFechaTopeResp.Name = "lblFechaTopeResp"
        Me.lblFechaTopeResp.Size = New System.Drawing.Size(108, 13)
        Me.lblFechaTopeResp.TabIndex = 35
        Me.lblFechaTopeResp.Text = "Fecha Tope Resp."
        '
        'cbxFechaTopeResp
        '
        Me.TryDataBinding(Me.cbxFechaTopeResp, New System.Windows.Forms.Binding("BindableValue", Me, "FechaTopeResp", True))
        Me.cbxFechaTopeResp.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaTopeResp.Location = New System.Drawing.Point(119, 64)
        Me.cbxFechaTopeResp.Name = "cbxFechaTopeResp"
        Me.cbxFechaTopeResp.Size = New System.Drawing.Size(105, 21)
        Me.cbxFechaTopeResp.TabIndex = 2
        '
        'MntoSolicitudCompra
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.CreateTransaction = True
        Me.EntityName = "SolicitudCompraCabecera"
        Me.Name = "MntoSolicitudCompra"
        Me.NavigationFields = "IdSolicitud"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtIDSolicitud})
        Me.ViewName = "frmMntoSolicitudCompra"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TabSolicitud, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSolicitud.ResumeLayout(False)
        Me.TabPageSolicitud.ResumeLayout(False)
        CType(Me.GridSolicitudLinea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageSeguimiento.ResumeLayout(False)
        Me.FraPedidosGenerados.ResumeLayout(False)
        Me.FraOfertasGeneradas.ResumeLayout(False)
        Me.TabPageObservaciones.ResumeLayout(False)
        Me.TabPageObservaciones.PerformLayout()
        Me.pnlMiPanel.ResumeLayout(False)
        Me.pnlMiPanel.PerformLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
