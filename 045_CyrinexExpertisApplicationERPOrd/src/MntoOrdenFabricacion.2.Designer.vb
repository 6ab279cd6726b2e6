Option Strict Off
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoOrdenFabricacion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim cboEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cboPrioridad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim CmbOFOrigen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim GridAvance_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim GridOpPlanificadas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim GridOpReales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim grxMateriales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim grxOperaciones_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim grxOperaciones_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim grxOrigenes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim grxUtillaje_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoOrdenFabricacion))
        grxOperaciones_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        grxOperaciones_DesignTimeLayout_Reference_0 = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        grxUtillaje_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        GridAvance_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        grxOrigenes_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        GridOpPlanificadas_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        GridOpReales_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        CmbOFOrigen_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        cboPrioridad_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        cboEstado_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.TabOFs = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.TabPagePicListaMateriales = New Janus.Windows.UI.Tab.UITabPage()
        Me.grxMateriales = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPagePicOperaciones = New Janus.Windows.UI.Tab.UITabPage()
        Me.grxOperaciones = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPagepicUtillaje = New Janus.Windows.UI.Tab.UITabPage()
        Me.grxUtillaje = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPagePicAvance = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridAvance = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPagePicOrdenesOrigenes = New Janus.Windows.UI.Tab.UITabPage()
        Me.grxOrigenes = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPagePicObservaciones = New Janus.Windows.UI.Tab.UITabPage()
        Me.FrmObservaciones = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.TxtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.FrmTexto = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.TxtTexto = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.TabPageOperacionesBdg = New Janus.Windows.UI.Tab.UITabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.FraOperacionesPlanificadas = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.GridOpPlanificadas = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.FraOperacionesReales = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.GridOpReales = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.picCabecera = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.txtIDUbicacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.TxtLote = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.CmbOFOrigen = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.AdvIDTipoEstructura = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvIDEstructura = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvIDRuta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvIDTipoRuta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvIDAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.TxtNivel = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.AdvIDCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.cboPrioridad = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblUbicacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblLote = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblOFOrigen = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fraCantidades = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblFwIDudosas = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbDudosas = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblFwiQFabricar = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbQFabricar = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblFwiQRechazada = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbQRechazada = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblFwiQFabricada = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbQFabricada = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblfwiQIniciada = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbQIniciada = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.fraFechas = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.TxtFechaInicioReal = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFwiFechaFinReal = New System.Windows.Forms.Label()
        Me.lblFwiFechaInicioReal = New System.Windows.Forms.Label()
        Me.TxtFechaFinProg = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.TxtFechaInicioProg = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFwiFechaFinProg = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiFechaInicioProg = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Line2 = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblFwiFechaCreacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaCreacion = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.TxtFechaFinReal = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFwiFechaFin = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaFin = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFwiFechaInicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.ChkReproceso = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.lblFwiNivel = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Line1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblFwiNOrden = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ctbNOrden = New Cyrinex.Expertis.Engine.UI.CounterTextBox()
        Me.lblFwiIDArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ulDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.advArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiEstado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboEstado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblFwiIDAlmacen = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblfwiIdRuta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblfwiIdEstructura = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiTipoEstructura = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiTipoRuta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiIDCentroGestion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblfwiPrioridad = New Cyrinex.Expertis.Engine.UI.Label()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.TabOFs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabOFs.SuspendLayout()
        Me.TabPagePicListaMateriales.SuspendLayout()
        CType(Me.grxMateriales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePicOperaciones.SuspendLayout()
        CType(Me.grxOperaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagepicUtillaje.SuspendLayout()
        CType(Me.grxUtillaje, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePicAvance.SuspendLayout()
        CType(Me.GridAvance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePicOrdenesOrigenes.SuspendLayout()
        CType(Me.grxOrigenes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePicObservaciones.SuspendLayout()
        Me.FrmObservaciones.SuspendLayout()
        Me.FrmTexto.SuspendLayout()
        Me.TabPageOperacionesBdg.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.FraOperacionesPlanificadas.SuspendLayout()
        CType(Me.GridOpPlanificadas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraOperacionesReales.SuspendLayout()
        CType(Me.GridOpReales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picCabecera.SuspendLayout()
        CType(Me.CmbOFOrigen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPrioridad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraCantidades.SuspendLayout()
        Me.fraFechas.SuspendLayout()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabOFs)
        Me.MainPanel.Controls.Add(Me.picCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(892, 556)
        '
        'TabOFs
        '
        Me.TabOFs.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabOFs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabOFs.Location = New System.Drawing.Point(0, 200)
        Me.TabOFs.Name = "TabOFs"
        Me.TabOFs.Size = New System.Drawing.Size(892, 356)
        Me.TabOFs.TabIndex = 17
        Me.TabOFs.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagePicListaMateriales, Me.TabPagePicOperaciones, Me.TabPagepicUtillaje, Me.TabPagePicAvance, Me.TabPagePicOrdenesOrigenes, Me.TabPagePicObservaciones, Me.TabPageOperacionesBdg})
        Me.TabOFs.Text = "Observaciones"
        Me.TabOFs.UseThemes = True
        '
        'TabPagePicListaMateriales
        '
        Me.TabPagePicListaMateriales.Controls.Add(Me.grxMateriales)
        Me.TabPagePicListaMateriales.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicListaMateriales.Name = "TabPagePicListaMateriales"
        Me.TabPagePicListaMateriales.Size = New System.Drawing.Size(890, 334)
        Me.TabPagePicListaMateriales.TabStop = True
        Me.TabPagePicListaMateriales.Text = "Materiales"
        '
        'grxMateriales
        '
        Me.grxMateriales.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDComponente", "Articulo", "IdArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}), "tbMaestroArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAlmacen", "ArticuloAlmacen", "IDAlmacen", "advArticuloAlmacen"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUdMedidaProduccion", "UdMedida", "IDUdMedida", "tbMaestroUdMedida"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("Lote", "ArticuloAlmacenLote", "Lote")})
        grxMateriales_DesignTimeLayout.LayoutString = resources.GetString("grxMateriales_DesignTimeLayout.LayoutString")
        Me.grxMateriales.DesignTimeLayout = grxMateriales_DesignTimeLayout
        Me.grxMateriales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxMateriales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grxMateriales.EntityName = "OrdenEstructura"
        Me.grxMateriales.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxMateriales.FrozenColumns = 3
        Me.grxMateriales.ImageList = Me.ImageList1
        Me.grxMateriales.Location = New System.Drawing.Point(0, 0)
        Me.grxMateriales.Name = "grxMateriales"
        Me.grxMateriales.PrimaryDataFields = "IDOrden"
        Me.grxMateriales.SecondaryDataFields = "IDOrden"
        Me.grxMateriales.Size = New System.Drawing.Size(890, 334)
        Me.grxMateriales.TabIndex = 17
        Me.grxMateriales.ViewName = "vFrmOrdenFabricacionListaMateriales"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "branch_element_new.ico")
        Me.ImageList1.Images.SetKeyName(1, "clock.ico")
        Me.ImageList1.Images.SetKeyName(2, "branch_element.ico")
        Me.ImageList1.Images.SetKeyName(3, "xMenuProduccion.ico")
        Me.ImageList1.Images.SetKeyName(4, "atom.ico")
        Me.ImageList1.Images.SetKeyName(5, "cubes_yellow.ico")
        '
        'TabPagePicOperaciones
        '
        Me.TabPagePicOperaciones.Controls.Add(Me.grxOperaciones)
        Me.TabPagePicOperaciones.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicOperaciones.Name = "TabPagePicOperaciones"
        Me.TabPagePicOperaciones.Size = New System.Drawing.Size(846, 334)
        Me.TabPagePicOperaciones.TabStop = True
        Me.TabPagePicOperaciones.Text = "Operaciones"
        '
        'grxOperaciones
        '
        Me.grxOperaciones.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentro", "Centro", "IDCentro", "vCentroRutayRutaAlternativo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperacion", "Operacion", "IDOperacion", "tbMaestroOperacion"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCausa", "CausaNoCalidad", "IDCausa", "tbMaestroCausaNoCalidad"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCuenta", "CuentaNoCalidad", "IDCuenta", "tbMaestroCuentaNoCalidad"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdDocumentoEspecificacion", "DcmMaestroDocumento", "IdDocumento"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUbicacion", "AlmacenUbicacion", "IDUbicacion")})
        grxOperaciones_DesignTimeLayout_Reference_0.Instance = resources.GetObject("grxOperaciones_DesignTimeLayout_Reference_0.Instance")
        grxOperaciones_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {grxOperaciones_DesignTimeLayout_Reference_0})
        grxOperaciones_DesignTimeLayout.LayoutString = resources.GetString("grxOperaciones_DesignTimeLayout.LayoutString")
        Me.grxOperaciones.DesignTimeLayout = grxOperaciones_DesignTimeLayout
        Me.grxOperaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxOperaciones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grxOperaciones.EntityName = "OrdenRuta"
        Me.grxOperaciones.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxOperaciones.ImageList = Me.ImageList1
        Me.grxOperaciones.Location = New System.Drawing.Point(0, 0)
        Me.grxOperaciones.Name = "grxOperaciones"
        Me.grxOperaciones.PrimaryDataFields = "IDOrden"
        Me.grxOperaciones.SecondaryDataFields = "IDOrden"
        Me.grxOperaciones.Size = New System.Drawing.Size(846, 334)
        Me.grxOperaciones.TabIndex = 18
        Me.grxOperaciones.ViewName = "VFrmOrdenFabricacionOperaciones"
        '
        'TabPagepicUtillaje
        '
        Me.TabPagepicUtillaje.Controls.Add(Me.grxUtillaje)
        Me.TabPagepicUtillaje.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicUtillaje.Name = "TabPagepicUtillaje"
        Me.TabPagepicUtillaje.Size = New System.Drawing.Size(846, 334)
        Me.TabPagepicUtillaje.TabStop = True
        Me.TabPagepicUtillaje.Text = "Utillajes"
        '
        'grxUtillaje
        '
        Me.grxUtillaje.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdUtillaje", "Articulo", "IdArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescUtillaje")}), "advArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAlmacen", "Almacen", "IDAlmacen", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescAlmacen", "DescAlmacen")}), "tbMaestroAlmacen")})
        grxUtillaje_DesignTimeLayout.LayoutString = resources.GetString("grxUtillaje_DesignTimeLayout.LayoutString")
        Me.grxUtillaje.DesignTimeLayout = grxUtillaje_DesignTimeLayout
        Me.grxUtillaje.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxUtillaje.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grxUtillaje.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grxUtillaje.EntityName = "OrdenUtillaje"
        Me.grxUtillaje.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxUtillaje.Location = New System.Drawing.Point(0, 0)
        Me.grxUtillaje.Name = "grxUtillaje"
        Me.grxUtillaje.PrimaryDataFields = "IDOrden"
        Me.grxUtillaje.SecondaryDataFields = "IDOrden"
        Me.grxUtillaje.Size = New System.Drawing.Size(846, 334)
        Me.grxUtillaje.TabIndex = 38
        Me.grxUtillaje.ViewName = "vFrmOFUtillaje"
        '
        'TabPagePicAvance
        '
        Me.TabPagePicAvance.Controls.Add(Me.GridAvance)
        Me.TabPagePicAvance.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicAvance.Name = "TabPagePicAvance"
        Me.TabPagePicAvance.Size = New System.Drawing.Size(846, 334)
        Me.TabPagePicAvance.TabStop = True
        Me.TabPagePicAvance.Text = "Avance"
        '
        'GridAvance
        '
        Me.GridAvance.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridAvance.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridAvance.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridAvance_DesignTimeLayout.LayoutString = resources.GetString("GridAvance_DesignTimeLayout.LayoutString")
        Me.GridAvance.DesignTimeLayout = GridAvance_DesignTimeLayout
        Me.GridAvance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAvance.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridAvance.EntityName = "OrdenRuta"
        Me.GridAvance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridAvance.Location = New System.Drawing.Point(0, 0)
        Me.GridAvance.Name = "GridAvance"
        Me.GridAvance.PrimaryDataFields = "IDOrden"
        Me.GridAvance.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridAvance.SecondaryDataFields = "IDOrden"
        Me.GridAvance.Size = New System.Drawing.Size(846, 334)
        Me.GridAvance.TabIndex = 19
        Me.GridAvance.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridAvance.ViewName = "VFrmOrdenFabricacionOperacionesAvance"
        '
        'TabPagePicOrdenesOrigenes
        '
        Me.TabPagePicOrdenesOrigenes.Controls.Add(Me.grxOrigenes)
        Me.TabPagePicOrdenesOrigenes.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicOrdenesOrigenes.Name = "TabPagePicOrdenesOrigenes"
        Me.TabPagePicOrdenesOrigenes.Size = New System.Drawing.Size(846, 334)
        Me.TabPagePicOrdenesOrigenes.TabStop = True
        Me.TabPagePicOrdenesOrigenes.Text = "Orígenes"
        '
        'grxOrigenes
        '
        Me.grxOrigenes.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NOrigen", "OrdenFabricacion", "NOrden"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOrigen", "OrdenFabricacion", "IDOrden")})
        grxOrigenes_DesignTimeLayout.LayoutString = resources.GetString("grxOrigenes_DesignTimeLayout.LayoutString")
        Me.grxOrigenes.DesignTimeLayout = grxOrigenes_DesignTimeLayout
        Me.grxOrigenes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxOrigenes.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grxOrigenes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grxOrigenes.EntityName = "OrdenFabricacionOrigen"
        Me.grxOrigenes.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grxOrigenes.Location = New System.Drawing.Point(0, 0)
        Me.grxOrigenes.Name = "grxOrigenes"
        Me.grxOrigenes.PrimaryDataFields = "IDOrden"
        Me.grxOrigenes.SecondaryDataFields = "IDOrden"
        Me.grxOrigenes.Size = New System.Drawing.Size(846, 334)
        Me.grxOrigenes.TabIndex = 20
        Me.grxOrigenes.ViewName = "tbOrdenFabricacionOrigen"
        '
        'TabPagePicObservaciones
        '
        Me.TabPagePicObservaciones.Controls.Add(Me.FrmObservaciones)
        Me.TabPagePicObservaciones.Controls.Add(Me.FrmTexto)
        Me.TabPagePicObservaciones.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicObservaciones.Name = "TabPagePicObservaciones"
        Me.TabPagePicObservaciones.Size = New System.Drawing.Size(890, 334)
        Me.TabPagePicObservaciones.TabStop = True
        Me.TabPagePicObservaciones.Text = "Observaciones"
        '
        'FrmObservaciones
        '
        Me.FrmObservaciones.AutoSize = True
        Me.FrmObservaciones.Controls.Add(Me.TxtObservaciones)
        Me.FrmObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmObservaciones.Location = New System.Drawing.Point(0, 334)
        Me.FrmObservaciones.Name = "FrmObservaciones"
        Me.FrmObservaciones.Size = New System.Drawing.Size(890, 0)
        Me.FrmObservaciones.TabIndex = 26
        Me.FrmObservaciones.TabStop = False
        Me.FrmObservaciones.Text = "Observaciones"
        '
        'TxtObservaciones
        '
        Me.TryDataBinding(Me.TxtObservaciones, New System.Windows.Forms.Binding("Text", Me, "Observaciones", True))
        Me.TxtObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.TxtObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtObservaciones.Location = New System.Drawing.Point(3, 17)
        Me.TxtObservaciones.Multiline = True
        Me.TxtObservaciones.Name = "TxtObservaciones"
        Me.TxtObservaciones.Size = New System.Drawing.Size(884, 0)
        Me.TxtObservaciones.TabIndex = 24
        '
        'FrmTexto
        '
        Me.FrmTexto.Controls.Add(Me.TxtTexto)
        Me.FrmTexto.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmTexto.Location = New System.Drawing.Point(0, 0)
        Me.FrmTexto.Name = "FrmTexto"
        Me.FrmTexto.Size = New System.Drawing.Size(890, 334)
        Me.FrmTexto.TabIndex = 25
        Me.FrmTexto.TabStop = False
        Me.FrmTexto.Text = "Texto"
        '
        'TxtTexto
        '
        Me.TryDataBinding(Me.TxtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.TxtTexto.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTexto.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtTexto.Location = New System.Drawing.Point(3, 17)
        Me.TxtTexto.Multiline = True
        Me.TxtTexto.Name = "TxtTexto"
        Me.TxtTexto.Size = New System.Drawing.Size(884, 314)
        Me.TxtTexto.TabIndex = 24
        '
        'TabPageOperacionesBdg
        '
        Me.TabPageOperacionesBdg.Controls.Add(Me.SplitContainer1)
        Me.TabPageOperacionesBdg.Key = "UITabPageOperacionesBdg"
        Me.TabPageOperacionesBdg.Location = New System.Drawing.Point(1, 21)
        Me.TabPageOperacionesBdg.Name = "TabPageOperacionesBdg"
        Me.TabPageOperacionesBdg.Size = New System.Drawing.Size(846, 334)
        Me.TabPageOperacionesBdg.TabStop = True
        Me.TabPageOperacionesBdg.Text = "Operaciones de Bodega"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.FraOperacionesPlanificadas)
        Me.SplitContainer1.Panel1Collapsed = True
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.FraOperacionesReales)
        Me.SplitContainer1.Size = New System.Drawing.Size(846, 334)
        Me.SplitContainer1.SplitterDistance = 282
        Me.SplitContainer1.TabIndex = 0
        '
        'FraOperacionesPlanificadas
        '
        Me.FraOperacionesPlanificadas.Controls.Add(Me.GridOpPlanificadas)
        Me.FraOperacionesPlanificadas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraOperacionesPlanificadas.Location = New System.Drawing.Point(0, 0)
        Me.FraOperacionesPlanificadas.Name = "FraOperacionesPlanificadas"
        Me.FraOperacionesPlanificadas.Size = New System.Drawing.Size(282, 100)
        Me.FraOperacionesPlanificadas.TabIndex = 0
        Me.FraOperacionesPlanificadas.TabStop = False
        Me.FraOperacionesPlanificadas.Text = "Operaciones de Bodega Planificadas"
        '
        'GridOpPlanificadas
        '
        Me.GridOpPlanificadas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridOpPlanificadas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridOpPlanificadas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridOpPlanificadas_DesignTimeLayout.LayoutString = resources.GetString("GridOpPlanificadas_DesignTimeLayout.LayoutString")
        Me.GridOpPlanificadas.DesignTimeLayout = GridOpPlanificadas_DesignTimeLayout
        Me.GridOpPlanificadas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOpPlanificadas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridOpPlanificadas.EntityName = Nothing
        Me.GridOpPlanificadas.Location = New System.Drawing.Point(3, 17)
        Me.GridOpPlanificadas.Name = "GridOpPlanificadas"
        Me.GridOpPlanificadas.PrimaryDataFields = Nothing
        Me.GridOpPlanificadas.SecondaryDataFields = Nothing
        Me.GridOpPlanificadas.Size = New System.Drawing.Size(276, 80)
        Me.GridOpPlanificadas.TabIndex = 0
        Me.GridOpPlanificadas.ViewName = Nothing
        '
        'FraOperacionesReales
        '
        Me.FraOperacionesReales.Controls.Add(Me.GridOpReales)
        Me.FraOperacionesReales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraOperacionesReales.Location = New System.Drawing.Point(0, 0)
        Me.FraOperacionesReales.Name = "FraOperacionesReales"
        Me.FraOperacionesReales.Size = New System.Drawing.Size(846, 334)
        Me.FraOperacionesReales.TabIndex = 0
        Me.FraOperacionesReales.TabStop = False
        Me.FraOperacionesReales.Text = "Operaciones de Bodega"
        '
        'GridOpReales
        '
        Me.GridOpReales.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridOpReales.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridOpReales.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridOpReales_DesignTimeLayout.LayoutString = resources.GetString("GridOpReales_DesignTimeLayout.LayoutString")
        Me.GridOpReales.DesignTimeLayout = GridOpReales_DesignTimeLayout
        Me.GridOpReales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOpReales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridOpReales.EntityName = "BdgOperacion"
        Me.GridOpReales.Location = New System.Drawing.Point(3, 17)
        Me.GridOpReales.Name = "GridOpReales"
        Me.GridOpReales.PrimaryDataFields = "IDOrden"
        Me.GridOpReales.SecondaryDataFields = "IDOrden"
        Me.GridOpReales.Size = New System.Drawing.Size(840, 314)
        Me.GridOpReales.TabIndex = 1
        Me.GridOpReales.ViewName = "tbBdgOperacion"
        '
        'picCabecera
        '
        Me.picCabecera.Controls.Add(Me.txtIDUbicacion)
        Me.picCabecera.Controls.Add(Me.TxtLote)
        Me.picCabecera.Controls.Add(Me.CmbOFOrigen)
        Me.picCabecera.Controls.Add(Me.AdvIDTipoEstructura)
        Me.picCabecera.Controls.Add(Me.AdvIDEstructura)
        Me.picCabecera.Controls.Add(Me.AdvIDRuta)
        Me.picCabecera.Controls.Add(Me.AdvIDTipoRuta)
        Me.picCabecera.Controls.Add(Me.AdvIDAlmacen)
        Me.picCabecera.Controls.Add(Me.TxtNivel)
        Me.picCabecera.Controls.Add(Me.AdvIDCentroGestion)
        Me.picCabecera.Controls.Add(Me.cboPrioridad)
        Me.picCabecera.Controls.Add(Me.LblUbicacion)
        Me.picCabecera.Controls.Add(Me.LblLote)
        Me.picCabecera.Controls.Add(Me.LblOFOrigen)
        Me.picCabecera.Controls.Add(Me.fraCantidades)
        Me.picCabecera.Controls.Add(Me.fraFechas)
        Me.picCabecera.Controls.Add(Me.ChkReproceso)
        Me.picCabecera.Controls.Add(Me.lblFwiNivel)
        Me.picCabecera.Controls.Add(Me.Line1)
        Me.picCabecera.Controls.Add(Me.lblFwiNOrden)
        Me.picCabecera.Controls.Add(Me.ctbNOrden)
        Me.picCabecera.Controls.Add(Me.lblFwiIDArticulo)
        Me.picCabecera.Controls.Add(Me.ulDescArticulo)
        Me.picCabecera.Controls.Add(Me.advArticulo)
        Me.picCabecera.Controls.Add(Me.lblFwiEstado)
        Me.picCabecera.Controls.Add(Me.cboEstado)
        Me.picCabecera.Controls.Add(Me.lblFwiIDAlmacen)
        Me.picCabecera.Controls.Add(Me.lblfwiIdRuta)
        Me.picCabecera.Controls.Add(Me.lblfwiIdEstructura)
        Me.picCabecera.Controls.Add(Me.lblFwiTipoEstructura)
        Me.picCabecera.Controls.Add(Me.lblFwiTipoRuta)
        Me.picCabecera.Controls.Add(Me.lblFwiIDCentroGestion)
        Me.picCabecera.Controls.Add(Me.lblfwiPrioridad)
        Me.picCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.picCabecera.Location = New System.Drawing.Point(0, 0)
        Me.picCabecera.Name = "picCabecera"
        Me.picCabecera.Size = New System.Drawing.Size(892, 200)
        Me.picCabecera.TabIndex = 1
        '
        'txtIDUbicacion
        '
        Me.txtIDUbicacion.ButtonImage = CType(resources.GetObject("txtIDUbicacion.ButtonImage"), System.Drawing.Image)
        Me.txtIDUbicacion.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.Combo
        Me.TryDataBinding(Me.txtIDUbicacion, New System.Windows.Forms.Binding("Text", Me, "IDUbicacion", True))
        Me.txtIDUbicacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDUbicacion.Location = New System.Drawing.Point(280, 118)
        Me.txtIDUbicacion.Name = "txtIDUbicacion"
        Me.txtIDUbicacion.Size = New System.Drawing.Size(88, 24)
        Me.txtIDUbicacion.TabIndex = 67
        '
        'TxtLote
        '
        Me.TryDataBinding(Me.TxtLote, New System.Windows.Forms.Binding("Text", Me, "Lote", True))
        Me.TxtLote.DisabledBackColor = System.Drawing.Color.White
        Me.TxtLote.Location = New System.Drawing.Point(280, 93)
        Me.TxtLote.Name = "TxtLote"
        Me.TxtLote.Size = New System.Drawing.Size(88, 21)
        Me.TxtLote.TabIndex = 11
        '
        'CmbOFOrigen
        '
        Me.CmbOFOrigen.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbOFOrigen_DesignTimeLayout.LayoutString = resources.GetString("CmbOFOrigen_DesignTimeLayout.LayoutString")
        Me.CmbOFOrigen.DesignTimeLayout = CmbOFOrigen_DesignTimeLayout
        Me.CmbOFOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.CmbOFOrigen.DisplayMember = "NOrden"
        Me.CmbOFOrigen.Enabled = False
        Me.CmbOFOrigen.Location = New System.Drawing.Point(280, 145)
        Me.CmbOFOrigen.Name = "CmbOFOrigen"
        Me.CmbOFOrigen.SelectedIndex = -1
        Me.CmbOFOrigen.SelectedItem = Nothing
        Me.CmbOFOrigen.Size = New System.Drawing.Size(88, 21)
        Me.CmbOFOrigen.TabIndex = 12
        Me.CmbOFOrigen.ValueMember = "IDOrden"
        '
        'AdvIDTipoEstructura
        '
        Me.TryDataBinding(Me.AdvIDTipoEstructura, New System.Windows.Forms.Binding("Text", Me, "IDTipoEstructura", True))
        Me.AdvIDTipoEstructura.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoEstructura.DisplayField = "IDTipoEstructura"
        Me.AdvIDTipoEstructura.EntityName = "TipoEstructura"
        Me.AdvIDTipoEstructura.Location = New System.Drawing.Point(86, 118)
        Me.AdvIDTipoEstructura.Name = "AdvIDTipoEstructura"
        Me.AdvIDTipoEstructura.PrimaryDataFields = "IDTipoEstructura"
        Me.AdvIDTipoEstructura.SecondaryDataFields = "IDTipoEstructura"
        Me.AdvIDTipoEstructura.Size = New System.Drawing.Size(131, 23)
        Me.AdvIDTipoEstructura.TabIndex = 6
        Me.AdvIDTipoEstructura.ViewName = "tbTipoEstructura"
        '
        'AdvIDEstructura
        '
        Me.TryDataBinding(Me.AdvIDEstructura, New System.Windows.Forms.Binding("Text", Me, "IDEstructura", True))
        Me.AdvIDEstructura.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDEstructura.DisplayField = "IDEstructura"
        Me.AdvIDEstructura.EntityName = "ArticuloEstructura"
        Me.AdvIDEstructura.Location = New System.Drawing.Point(86, 92)
        Me.AdvIDEstructura.Name = "AdvIDEstructura"
        Me.AdvIDEstructura.PrimaryDataFields = "IDArticulo; IDEstructura"
        Me.AdvIDEstructura.SecondaryDataFields = "IDArticulo; IDEstructura"
        Me.AdvIDEstructura.Size = New System.Drawing.Size(131, 23)
        Me.AdvIDEstructura.TabIndex = 5
        Me.AdvIDEstructura.ViewName = "tbArticuloEstructura"
        '
        'AdvIDRuta
        '
        Me.TryDataBinding(Me.AdvIDRuta, New System.Windows.Forms.Binding("Text", Me, "IDRuta", True))
        Me.AdvIDRuta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDRuta.DisplayField = "IDRuta"
        Me.AdvIDRuta.EntityName = "ArticuloRuta"
        Me.AdvIDRuta.Location = New System.Drawing.Point(86, 40)
        Me.AdvIDRuta.Name = "AdvIDRuta"
        Me.AdvIDRuta.PrimaryDataFields = "IDArticulo; IDRuta"
        Me.AdvIDRuta.SecondaryDataFields = "IDArticulo; IDRuta"
        Me.AdvIDRuta.Size = New System.Drawing.Size(131, 23)
        Me.AdvIDRuta.TabIndex = 3
        Me.AdvIDRuta.ViewName = "tbArticuloRuta"
        '
        'AdvIDTipoRuta
        '
        Me.TryDataBinding(Me.AdvIDTipoRuta, New System.Windows.Forms.Binding("Text", Me, "IDTipoRuta", True))
        Me.AdvIDTipoRuta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoRuta.DisplayField = "IDTipoRuta"
        Me.AdvIDTipoRuta.EntityName = "TipoRuta"
        Me.AdvIDTipoRuta.Location = New System.Drawing.Point(86, 66)
        Me.AdvIDTipoRuta.Name = "AdvIDTipoRuta"
        Me.AdvIDTipoRuta.PrimaryDataFields = "IDTipoRuta"
        Me.AdvIDTipoRuta.SecondaryDataFields = "IDTipoRuta"
        Me.AdvIDTipoRuta.Size = New System.Drawing.Size(131, 23)
        Me.AdvIDTipoRuta.TabIndex = 4
        Me.AdvIDTipoRuta.ViewName = "tbTipoRuta"
        '
        'AdvIDAlmacen
        '
        Me.TryDataBinding(Me.AdvIDAlmacen, New System.Windows.Forms.Binding("Text", Me, "IDAlmacen", True))
        Me.AdvIDAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDAlmacen.DisplayField = "IDAlmacen"
        Me.AdvIDAlmacen.EntityName = "ArticuloAlmacen"
        Me.AdvIDAlmacen.Location = New System.Drawing.Point(86, 144)
        Me.AdvIDAlmacen.Name = "AdvIDAlmacen"
        Me.AdvIDAlmacen.PrimaryDataFields = "IDArticulo; IDAlmacen"
        Me.AdvIDAlmacen.SecondaryDataFields = "IDArticulo; IDAlmacen"
        Me.AdvIDAlmacen.Size = New System.Drawing.Size(131, 23)
        Me.AdvIDAlmacen.TabIndex = 7
        '
        'TxtNivel
        '
        Me.TryDataBinding(Me.TxtNivel, New System.Windows.Forms.Binding("Text", Me, "NivelPlano", True))
        Me.TxtNivel.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNivel.Location = New System.Drawing.Point(280, 67)
        Me.TxtNivel.Name = "TxtNivel"
        Me.TxtNivel.Size = New System.Drawing.Size(88, 21)
        Me.TxtNivel.TabIndex = 10
        '
        'AdvIDCentroGestion
        '
        Me.TryDataBinding(Me.AdvIDCentroGestion, New System.Windows.Forms.Binding("Text", Me, "IDCentroGestion", True))
        Me.AdvIDCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCentroGestion.EntityName = "CentroGestion"
        Me.AdvIDCentroGestion.Location = New System.Drawing.Point(86, 170)
        Me.AdvIDCentroGestion.Name = "AdvIDCentroGestion"
        Me.AdvIDCentroGestion.PrimaryDataFields = "IDCentroGestion"
        Me.AdvIDCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.AdvIDCentroGestion.Size = New System.Drawing.Size(131, 23)
        Me.AdvIDCentroGestion.TabIndex = 8
        Me.AdvIDCentroGestion.ViewName = "tbMaestroCentroGestion"
        '
        'cboPrioridad
        '
        Me.TryDataBinding(Me.cboPrioridad, New System.Windows.Forms.Binding("Value", Me, "Prioridad", True))
        cboPrioridad_DesignTimeLayout.LayoutString = resources.GetString("cboPrioridad_DesignTimeLayout.LayoutString")
        Me.cboPrioridad.DesignTimeLayout = cboPrioridad_DesignTimeLayout
        Me.cboPrioridad.DisabledBackColor = System.Drawing.Color.White
        Me.cboPrioridad.DisplayMember = "Value"
        Me.cboPrioridad.Location = New System.Drawing.Point(280, 41)
        Me.cboPrioridad.Name = "cboPrioridad"
        Me.cboPrioridad.PrimaryDataFields = "Prioridad"
        Me.cboPrioridad.SecondaryDataFields = "Value"
        Me.cboPrioridad.SelectedIndex = -1
        Me.cboPrioridad.SelectedItem = Nothing
        Me.cboPrioridad.Size = New System.Drawing.Size(88, 21)
        Me.cboPrioridad.TabIndex = 9
        '
        'LblUbicacion
        '
        Me.LblUbicacion.Location = New System.Drawing.Point(223, 123)
        Me.LblUbicacion.Name = "LblUbicacion"
        Me.LblUbicacion.Size = New System.Drawing.Size(61, 13)
        Me.LblUbicacion.TabIndex = 66
        Me.LblUbicacion.Text = "Ubicación"
        Me.LblUbicacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblLote
        '
        Me.LblLote.Location = New System.Drawing.Point(223, 97)
        Me.LblLote.Name = "LblLote"
        Me.LblLote.Size = New System.Drawing.Size(31, 13)
        Me.LblLote.TabIndex = 65
        Me.LblLote.Text = "Lote"
        Me.LblLote.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblOFOrigen
        '
        Me.LblOFOrigen.Location = New System.Drawing.Point(223, 149)
        Me.LblOFOrigen.Name = "LblOFOrigen"
        Me.LblOFOrigen.Size = New System.Drawing.Size(70, 13)
        Me.LblOFOrigen.TabIndex = 61
        Me.LblOFOrigen.Text = "O.F. Origen"
        '
        'fraCantidades
        '
        Me.fraCantidades.Controls.Add(Me.lblFwIDudosas)
        Me.fraCantidades.Controls.Add(Me.NtbDudosas)
        Me.fraCantidades.Controls.Add(Me.lblFwiQFabricar)
        Me.fraCantidades.Controls.Add(Me.NtbQFabricar)
        Me.fraCantidades.Controls.Add(Me.lblFwiQRechazada)
        Me.fraCantidades.Controls.Add(Me.NtbQRechazada)
        Me.fraCantidades.Controls.Add(Me.lblFwiQFabricada)
        Me.fraCantidades.Controls.Add(Me.NtbQFabricada)
        Me.fraCantidades.Controls.Add(Me.lblfwiQIniciada)
        Me.fraCantidades.Controls.Add(Me.NtbQIniciada)
        Me.fraCantidades.Location = New System.Drawing.Point(376, 40)
        Me.fraCantidades.Name = "fraCantidades"
        Me.fraCantidades.Size = New System.Drawing.Size(208, 152)
        Me.fraCantidades.TabIndex = 12
        Me.fraCantidades.TabStop = False
        Me.fraCantidades.Text = "Cantidades"
        '
        'lblFwIDudosas
        '
        Me.lblFwIDudosas.Location = New System.Drawing.Point(8, 124)
        Me.lblFwIDudosas.Name = "lblFwIDudosas"
        Me.lblFwIDudosas.Size = New System.Drawing.Size(56, 13)
        Me.lblFwIDudosas.TabIndex = 0
        Me.lblFwIDudosas.Text = "Dudosas"
        Me.lblFwIDudosas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbDudosas
        '
        Me.TryDataBinding(Me.NtbDudosas, New System.Windows.Forms.Binding("Value", Me, "QDudosa", True))
        Me.NtbDudosas.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDudosas.Location = New System.Drawing.Point(88, 120)
        Me.NtbDudosas.Name = "NtbDudosas"
        Me.NtbDudosas.ReadOnly = True
        Me.NtbDudosas.Size = New System.Drawing.Size(112, 21)
        Me.NtbDudosas.TabIndex = 39
        Me.NtbDudosas.TabStop = False
        '
        'lblFwiQFabricar
        '
        Me.lblFwiQFabricar.Location = New System.Drawing.Point(8, 28)
        Me.lblFwiQFabricar.Name = "lblFwiQFabricar"
        Me.lblFwiQFabricar.Size = New System.Drawing.Size(64, 13)
        Me.lblFwiQFabricar.TabIndex = 40
        Me.lblFwiQFabricar.Text = "A Fabricar"
        Me.lblFwiQFabricar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbQFabricar
        '
        Me.TryDataBinding(Me.NtbQFabricar, New System.Windows.Forms.Binding("Value", Me, "QFabricar", True))
        Me.NtbQFabricar.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQFabricar.Location = New System.Drawing.Point(88, 24)
        Me.NtbQFabricar.Name = "NtbQFabricar"
        Me.NtbQFabricar.Size = New System.Drawing.Size(112, 21)
        Me.NtbQFabricar.TabIndex = 12
        '
        'lblFwiQRechazada
        '
        Me.lblFwiQRechazada.Location = New System.Drawing.Point(8, 100)
        Me.lblFwiQRechazada.Name = "lblFwiQRechazada"
        Me.lblFwiQRechazada.Size = New System.Drawing.Size(75, 13)
        Me.lblFwiQRechazada.TabIndex = 41
        Me.lblFwiQRechazada.Text = "Rechazadas"
        Me.lblFwiQRechazada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbQRechazada
        '
        Me.TryDataBinding(Me.NtbQRechazada, New System.Windows.Forms.Binding("Value", Me, "QRechazada", True))
        Me.NtbQRechazada.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQRechazada.Location = New System.Drawing.Point(88, 96)
        Me.NtbQRechazada.Name = "NtbQRechazada"
        Me.NtbQRechazada.ReadOnly = True
        Me.NtbQRechazada.Size = New System.Drawing.Size(112, 21)
        Me.NtbQRechazada.TabIndex = 34
        Me.NtbQRechazada.TabStop = False
        '
        'lblFwiQFabricada
        '
        Me.lblFwiQFabricada.Location = New System.Drawing.Point(8, 76)
        Me.lblFwiQFabricada.Name = "lblFwiQFabricada"
        Me.lblFwiQFabricada.Size = New System.Drawing.Size(61, 13)
        Me.lblFwiQFabricada.TabIndex = 42
        Me.lblFwiQFabricada.Text = "Fabricada"
        Me.lblFwiQFabricada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbQFabricada
        '
        Me.TryDataBinding(Me.NtbQFabricada, New System.Windows.Forms.Binding("Value", Me, "QFabricada", True))
        Me.NtbQFabricada.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQFabricada.Location = New System.Drawing.Point(88, 72)
        Me.NtbQFabricada.Name = "NtbQFabricada"
        Me.NtbQFabricada.ReadOnly = True
        Me.NtbQFabricada.Size = New System.Drawing.Size(112, 21)
        Me.NtbQFabricada.TabIndex = 33
        Me.NtbQFabricada.TabStop = False
        '
        'lblfwiQIniciada
        '
        Me.lblfwiQIniciada.Location = New System.Drawing.Point(8, 52)
        Me.lblfwiQIniciada.Name = "lblfwiQIniciada"
        Me.lblfwiQIniciada.Size = New System.Drawing.Size(52, 13)
        Me.lblfwiQIniciada.TabIndex = 43
        Me.lblfwiQIniciada.Text = "Iniciada"
        Me.lblfwiQIniciada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbQIniciada
        '
        Me.TryDataBinding(Me.NtbQIniciada, New System.Windows.Forms.Binding("Value", Me, "QIniciada", True))
        Me.NtbQIniciada.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQIniciada.Location = New System.Drawing.Point(88, 48)
        Me.NtbQIniciada.Name = "NtbQIniciada"
        Me.NtbQIniciada.ReadOnly = True
        Me.NtbQIniciada.Size = New System.Drawing.Size(112, 21)
        Me.NtbQIniciada.TabIndex = 32
        Me.NtbQIniciada.TabStop = False
        '
        'fraFechas
        '
        Me.fraFechas.Controls.Add(Me.TxtFechaInicioReal)
        Me.fraFechas.Controls.Add(Me.lblFwiFechaFinReal)
        Me.fraFechas.Controls.Add(Me.lblFwiFechaInicioReal)
        Me.fraFechas.Controls.Add(Me.TxtFechaFinProg)
        Me.fraFechas.Controls.Add(Me.TxtFechaInicioProg)
        Me.fraFechas.Controls.Add(Me.lblFwiFechaFinProg)
        Me.fraFechas.Controls.Add(Me.lblFwiFechaInicioProg)
        Me.fraFechas.Controls.Add(Me.Line2)
        Me.fraFechas.Controls.Add(Me.lblFwiFechaCreacion)
        Me.fraFechas.Controls.Add(Me.ClbFechaCreacion)
        Me.fraFechas.Controls.Add(Me.TxtFechaFinReal)
        Me.fraFechas.Controls.Add(Me.lblFwiFechaFin)
        Me.fraFechas.Controls.Add(Me.ClbFechaFin)
        Me.fraFechas.Controls.Add(Me.lblFwiFechaInicio)
        Me.fraFechas.Controls.Add(Me.ClbFechaInicio)
        Me.fraFechas.Location = New System.Drawing.Point(592, 40)
        Me.fraFechas.Name = "fraFechas"
        Me.fraFechas.Size = New System.Drawing.Size(298, 152)
        Me.fraFechas.TabIndex = 13
        Me.fraFechas.TabStop = False
        Me.fraFechas.Text = "Fechas"
        '
        'TxtFechaInicioReal
        '
        Me.TryDataBinding(Me.TxtFechaInicioReal, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicioReal", True))
        Me.TxtFechaInicioReal.DisabledBackColor = System.Drawing.Color.White
        Me.TxtFechaInicioReal.Enabled = False
        Me.TxtFechaInicioReal.Location = New System.Drawing.Point(239, 98)
        Me.TxtFechaInicioReal.Name = "TxtFechaInicioReal"
        Me.TxtFechaInicioReal.Size = New System.Drawing.Size(51, 21)
        Me.TxtFechaInicioReal.TabIndex = 51
        '
        'lblFwiFechaFinReal
        '
        Me.lblFwiFechaFinReal.AutoSize = True
        Me.lblFwiFechaFinReal.Location = New System.Drawing.Point(154, 128)
        Me.lblFwiFechaFinReal.Name = "lblFwiFechaFinReal"
        Me.lblFwiFechaFinReal.Size = New System.Drawing.Size(89, 13)
        Me.lblFwiFechaFinReal.TabIndex = 55
        Me.lblFwiFechaFinReal.Text = "Fecha Fin Real"
        '
        'lblFwiFechaInicioReal
        '
        Me.lblFwiFechaInicioReal.AutoSize = True
        Me.lblFwiFechaInicioReal.Location = New System.Drawing.Point(154, 100)
        Me.lblFwiFechaInicioReal.Name = "lblFwiFechaInicioReal"
        Me.lblFwiFechaInicioReal.Size = New System.Drawing.Size(104, 13)
        Me.lblFwiFechaInicioReal.TabIndex = 54
        Me.lblFwiFechaInicioReal.Text = "Fecha Inicio Real"
        '
        'TxtFechaFinProg
        '
        Me.TryDataBinding(Me.TxtFechaFinProg, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFinProg", True))
        Me.TxtFechaFinProg.DisabledBackColor = System.Drawing.Color.White
        Me.TxtFechaFinProg.Enabled = False
        Me.TxtFechaFinProg.Location = New System.Drawing.Point(91, 123)
        Me.TxtFechaFinProg.Name = "TxtFechaFinProg"
        Me.TxtFechaFinProg.Size = New System.Drawing.Size(57, 21)
        Me.TxtFechaFinProg.TabIndex = 53
        '
        'TxtFechaInicioProg
        '
        Me.TryDataBinding(Me.TxtFechaInicioProg, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicioProg", True))
        Me.TxtFechaInicioProg.DisabledBackColor = System.Drawing.Color.White
        Me.TxtFechaInicioProg.Enabled = False
        Me.TxtFechaInicioProg.Location = New System.Drawing.Point(91, 98)
        Me.TxtFechaInicioProg.Name = "TxtFechaInicioProg"
        Me.TxtFechaInicioProg.Size = New System.Drawing.Size(57, 21)
        Me.TxtFechaInicioProg.TabIndex = 50
        '
        'lblFwiFechaFinProg
        '
        Me.lblFwiFechaFinProg.Location = New System.Drawing.Point(9, 128)
        Me.lblFwiFechaFinProg.Name = "lblFwiFechaFinProg"
        Me.lblFwiFechaFinProg.Size = New System.Drawing.Size(90, 13)
        Me.lblFwiFechaFinProg.TabIndex = 0
        Me.lblFwiFechaFinProg.Text = "Fecha Fin Prog"
        '
        'lblFwiFechaInicioProg
        '
        Me.lblFwiFechaInicioProg.Location = New System.Drawing.Point(9, 100)
        Me.lblFwiFechaInicioProg.Name = "lblFwiFechaInicioProg"
        Me.lblFwiFechaInicioProg.Size = New System.Drawing.Size(105, 13)
        Me.lblFwiFechaInicioProg.TabIndex = 43
        Me.lblFwiFechaInicioProg.Text = "Fecha Inicio Prog"
        '
        'Line2
        '
        Me.Line2.Location = New System.Drawing.Point(0, 87)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(352, 10)
        Me.Line2.TabIndex = 44
        '
        'lblFwiFechaCreacion
        '
        Me.lblFwiFechaCreacion.Location = New System.Drawing.Point(9, 20)
        Me.lblFwiFechaCreacion.Name = "lblFwiFechaCreacion"
        Me.lblFwiFechaCreacion.Size = New System.Drawing.Size(95, 13)
        Me.lblFwiFechaCreacion.TabIndex = 45
        Me.lblFwiFechaCreacion.Text = "Fecha Creación"
        '
        'ClbFechaCreacion
        '
        Me.TryDataBinding(Me.ClbFechaCreacion, New System.Windows.Forms.Binding("BindableValue", Me, "FechaCreacion", True))
        Me.ClbFechaCreacion.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCreacion.Location = New System.Drawing.Point(178, 12)
        Me.ClbFechaCreacion.Name = "ClbFechaCreacion"
        Me.ClbFechaCreacion.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaCreacion.TabIndex = 13
        '
        'TxtFechaFinReal
        '
        Me.TryDataBinding(Me.TxtFechaFinReal, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFinReal", True))
        Me.TxtFechaFinReal.DisabledBackColor = System.Drawing.Color.White
        Me.TxtFechaFinReal.Enabled = False
        Me.TxtFechaFinReal.Location = New System.Drawing.Point(239, 123)
        Me.TxtFechaFinReal.Name = "TxtFechaFinReal"
        Me.TxtFechaFinReal.Size = New System.Drawing.Size(51, 21)
        Me.TxtFechaFinReal.TabIndex = 52
        '
        'lblFwiFechaFin
        '
        Me.lblFwiFechaFin.Location = New System.Drawing.Point(9, 68)
        Me.lblFwiFechaFin.Name = "lblFwiFechaFin"
        Me.lblFwiFechaFin.Size = New System.Drawing.Size(60, 13)
        Me.lblFwiFechaFin.TabIndex = 46
        Me.lblFwiFechaFin.Text = "Fecha Fin"
        '
        'ClbFechaFin
        '
        Me.TryDataBinding(Me.ClbFechaFin, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFin", True))
        Me.ClbFechaFin.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaFin.Location = New System.Drawing.Point(178, 60)
        Me.ClbFechaFin.Name = "ClbFechaFin"
        Me.ClbFechaFin.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaFin.TabIndex = 15
        '
        'lblFwiFechaInicio
        '
        Me.lblFwiFechaInicio.Location = New System.Drawing.Point(9, 43)
        Me.lblFwiFechaInicio.Name = "lblFwiFechaInicio"
        Me.lblFwiFechaInicio.Size = New System.Drawing.Size(75, 13)
        Me.lblFwiFechaInicio.TabIndex = 47
        Me.lblFwiFechaInicio.Text = "Fecha Inicio"
        '
        'ClbFechaInicio
        '
        Me.TryDataBinding(Me.ClbFechaInicio, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicio", True))
        Me.ClbFechaInicio.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaInicio.Location = New System.Drawing.Point(178, 35)
        Me.ClbFechaInicio.Name = "ClbFechaInicio"
        Me.ClbFechaInicio.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaInicio.TabIndex = 14
        '
        'ChkReproceso
        '
        Me.ChkReproceso.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkReproceso, New System.Windows.Forms.Binding("BindableValue", Me, "Reproceso", True))
        Me.ChkReproceso.Location = New System.Drawing.Point(223, 168)
        Me.ChkReproceso.Name = "ChkReproceso"
        Me.ChkReproceso.Size = New System.Drawing.Size(96, 25)
        Me.ChkReproceso.TabIndex = 13
        Me.ChkReproceso.Text = "Reproceso"
        '
        'lblFwiNivel
        '
        Me.lblFwiNivel.Location = New System.Drawing.Point(223, 71)
        Me.lblFwiNivel.Name = "lblFwiNivel"
        Me.lblFwiNivel.Size = New System.Drawing.Size(35, 13)
        Me.lblFwiNivel.TabIndex = 45
        Me.lblFwiNivel.Text = "Nivel"
        Me.lblFwiNivel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Line1
        '
        Me.Line1.Location = New System.Drawing.Point(0, 32)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(848, 3)
        Me.Line1.TabIndex = 48
        '
        'lblFwiNOrden
        '
        Me.lblFwiNOrden.Location = New System.Drawing.Point(8, 13)
        Me.lblFwiNOrden.Name = "lblFwiNOrden"
        Me.lblFwiNOrden.Size = New System.Drawing.Size(76, 13)
        Me.lblFwiNOrden.TabIndex = 49
        Me.lblFwiNOrden.Text = "Núm. Orden"
        Me.lblFwiNOrden.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctbNOrden
        '
        Me.TryDataBinding(Me.ctbNOrden, New System.Windows.Forms.Binding("Text", Me, "NOrden", True))
        Me.ctbNOrden.DisabledBackColor = System.Drawing.Color.White
        Me.ctbNOrden.Location = New System.Drawing.Point(86, 8)
        Me.ctbNOrden.Name = "ctbNOrden"
        Me.ctbNOrden.Size = New System.Drawing.Size(131, 23)
        Me.ctbNOrden.TabIndex = 0
        '
        'lblFwiIDArticulo
        '
        Me.lblFwiIDArticulo.Location = New System.Drawing.Point(224, 14)
        Me.lblFwiIDArticulo.Name = "lblFwiIDArticulo"
        Me.lblFwiIDArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblFwiIDArticulo.TabIndex = 50
        Me.lblFwiIDArticulo.Text = "Artículo"
        Me.lblFwiIDArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ulDescArticulo
        '
        Me.TryDataBinding(Me.ulDescArticulo, New System.Windows.Forms.Binding("Text", Me.advArticulo, "DescArticulo", True))
        Me.ulDescArticulo.Location = New System.Drawing.Point(405, 8)
        Me.ulDescArticulo.Name = "ulDescArticulo"
        Me.ulDescArticulo.Size = New System.Drawing.Size(264, 23)
        Me.ulDescArticulo.TabIndex = 51
        Me.ulDescArticulo.UseMnemonic = False
        '
        'advArticulo
        '
        Me.TryDataBinding(Me.advArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.advArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advArticulo.EntityName = "Articulo"
        Me.advArticulo.Location = New System.Drawing.Point(280, 8)
        Me.advArticulo.Name = "advArticulo"
        Me.advArticulo.PrimaryDataFields = "IDArticulo"
        Me.advArticulo.SecondaryDataFields = "IDArticulo"
        Me.advArticulo.Size = New System.Drawing.Size(120, 23)
        Me.advArticulo.TabIndex = 1
        Me.advArticulo.ViewName = "VFrmOrdenFabricacionArticulosFabrica"
        '
        'lblFwiEstado
        '
        Me.lblFwiEstado.Location = New System.Drawing.Point(680, 12)
        Me.lblFwiEstado.Name = "lblFwiEstado"
        Me.lblFwiEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblFwiEstado.TabIndex = 52
        Me.lblFwiEstado.Text = "Estado"
        Me.lblFwiEstado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboEstado
        '
        Me.TryDataBinding(Me.cboEstado, New System.Windows.Forms.Binding("Value", Me, "Estado", True))
        cboEstado_DesignTimeLayout.LayoutString = resources.GetString("cboEstado_DesignTimeLayout.LayoutString")
        Me.cboEstado.DesignTimeLayout = cboEstado_DesignTimeLayout
        Me.cboEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cboEstado.DisplayMember = "Text"
        Me.cboEstado.Location = New System.Drawing.Point(728, 8)
        Me.cboEstado.Name = "cboEstado"
        Me.cboEstado.SelectedIndex = -1
        Me.cboEstado.SelectedItem = Nothing
        Me.cboEstado.Size = New System.Drawing.Size(112, 21)
        Me.cboEstado.TabIndex = 2
        Me.cboEstado.ValueMember = "Value"
        '
        'lblFwiIDAlmacen
        '
        Me.lblFwiIDAlmacen.Location = New System.Drawing.Point(8, 149)
        Me.lblFwiIDAlmacen.Name = "lblFwiIDAlmacen"
        Me.lblFwiIDAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.lblFwiIDAlmacen.TabIndex = 53
        Me.lblFwiIDAlmacen.Text = "Almacén"
        Me.lblFwiIDAlmacen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblfwiIdRuta
        '
        Me.lblfwiIdRuta.Location = New System.Drawing.Point(8, 45)
        Me.lblfwiIdRuta.Name = "lblfwiIdRuta"
        Me.lblfwiIdRuta.Size = New System.Drawing.Size(33, 13)
        Me.lblfwiIdRuta.TabIndex = 54
        Me.lblfwiIdRuta.Text = "Ruta"
        Me.lblfwiIdRuta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblfwiIdEstructura
        '
        Me.lblfwiIdEstructura.Location = New System.Drawing.Point(8, 97)
        Me.lblfwiIdEstructura.Name = "lblfwiIdEstructura"
        Me.lblfwiIdEstructura.Size = New System.Drawing.Size(65, 13)
        Me.lblfwiIdEstructura.TabIndex = 55
        Me.lblfwiIdEstructura.Text = "Estructura"
        Me.lblfwiIdEstructura.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFwiTipoEstructura
        '
        Me.lblFwiTipoEstructura.Location = New System.Drawing.Point(8, 123)
        Me.lblFwiTipoEstructura.Name = "lblFwiTipoEstructura"
        Me.lblFwiTipoEstructura.Size = New System.Drawing.Size(93, 13)
        Me.lblFwiTipoEstructura.TabIndex = 56
        Me.lblFwiTipoEstructura.Text = "Tipo Estructura"
        Me.lblFwiTipoEstructura.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFwiTipoRuta
        '
        Me.lblFwiTipoRuta.Location = New System.Drawing.Point(8, 71)
        Me.lblFwiTipoRuta.Name = "lblFwiTipoRuta"
        Me.lblFwiTipoRuta.Size = New System.Drawing.Size(61, 13)
        Me.lblFwiTipoRuta.TabIndex = 57
        Me.lblFwiTipoRuta.Text = "Tipo Ruta"
        Me.lblFwiTipoRuta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFwiIDCentroGestion
        '
        Me.lblFwiIDCentroGestion.Location = New System.Drawing.Point(8, 175)
        Me.lblFwiIDCentroGestion.Name = "lblFwiIDCentroGestion"
        Me.lblFwiIDCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.lblFwiIDCentroGestion.TabIndex = 58
        Me.lblFwiIDCentroGestion.Text = "Centro Gestión"
        Me.lblFwiIDCentroGestion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblfwiPrioridad
        '
        Me.lblfwiPrioridad.Location = New System.Drawing.Point(223, 46)
        Me.lblfwiPrioridad.Name = "lblfwiPrioridad"
        Me.lblfwiPrioridad.Size = New System.Drawing.Size(58, 13)
        Me.lblfwiPrioridad.TabIndex = 60
        Me.lblfwiPrioridad.Text = "Prioridad"
        Me.lblfwiPrioridad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MntoOrdenFabricacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(900, 629)
        Me.EntityName = "OrdenFabricacion"
        Me.Name = "MntoOrdenFabricacion"
        Me.NavigationFields = "NOrden"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.ctbNOrden})
        Me.ViewName = "frmMntoOrdenFabricacion"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TabOFs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabOFs.ResumeLayout(False)
        Me.TabPagePicListaMateriales.ResumeLayout(False)
        CType(Me.grxMateriales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePicOperaciones.ResumeLayout(False)
        CType(Me.grxOperaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagepicUtillaje.ResumeLayout(False)
        CType(Me.grxUtillaje, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePicAvance.ResumeLayout(False)
        CType(Me.GridAvance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePicOrdenesOrigenes.ResumeLayout(False)
        CType(Me.grxOrigenes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePicObservaciones.ResumeLayout(False)
        Me.TabPagePicObservaciones.PerformLayout()
        Me.FrmObservaciones.ResumeLayout(False)
        Me.FrmObservaciones.PerformLayout()
        Me.FrmTexto.ResumeLayout(False)
        Me.FrmTexto.PerformLayout()
        Me.TabPageOperacionesBdg.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.FraOperacionesPlanificadas.ResumeLayout(False)
        CType(Me.GridOpPlanificadas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraOperacionesReales.ResumeLayout(False)
        CType(Me.GridOpReales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picCabecera.ResumeLayout(False)
        Me.picCabecera.PerformLayout()
        CType(Me.CmbOFOrigen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPrioridad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraCantidades.ResumeLayout(False)
        Me.fraCantidades.PerformLayout()
        Me.fraFechas.ResumeLayout(False)
        Me.fraFechas.PerformLayout()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
