Partial Class BdgObraFinca

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgObraFinca))
        Me.PnlCabecera = New System.Windows.Forms.Panel()
        Me.txtDescObra = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.txtNObra = New Cyrinex.Expertis.Engine.UI.CounterTextBox()
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblObra = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TabObras = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.TabPageCabeceraObra = New Janus.Windows.UI.Tab.UITabPage()
        Me.FraFechas = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFechaFin = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.cbxFechaFin = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.pnlCliente = New System.Windows.Forms.Panel()
        Me.TabPageTrabajos = New Janus.Windows.UI.Tab.UITabPage()
        Me.pnlTrabajos = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.TabPageDetalleTrabajos = New Janus.Windows.UI.Tab.UITabPage()
        Me.TabPagePrevistos = New Janus.Windows.UI.Tab.UITabPage()
        Me.TabPageControl = New Janus.Windows.UI.Tab.UITabPage()
        Me.TabPageTareas = New Janus.Windows.UI.Tab.UITabPage()
        Me.pnlVerPrevistos = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FraTotalesPrev = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblTotalPrevVenta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTotalPrev = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FraTotalesReal = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblTotalFacturado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTotalFacturado = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtTotalPrevVenta = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblTotalReal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTotalReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtTotalPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblTotalControl = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTotalControl = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.pnlTotalesHitos = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblTotalVtoA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTotalVtoA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblTotalA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTotalA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.TabTrabajos = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.OpenDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.txtDescTrabajoPrev = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblTrabajoPrev = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTrabajoPrev = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.TabPageHitos = New Janus.Windows.UI.Tab.UITabPage()
        Me.AdvSubTipoTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvTipoTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FraSeguimiento = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.txtNivelTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblNivelTrabajo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FraFechasTrabajo = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblFechaFinTrabajo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaFinTrabajo = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaInicioTrabajo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaInicioTrabajo = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.cbxIDCentroGestion = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblNumPedido = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNumPedido = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblSolapeAnt = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtSolapeAnt = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblSecuencia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtSecuencia = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblDuracionPrev = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FraAvance = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblAvanceCalculado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtAvanceCalculado = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblAvanceEstimado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtAvanceEstimado = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.GridVariosControl = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.rbtHitosTrabajo = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.rbtHitosObra = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.pnlVerHitos = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.txtDescTrabajoHitos = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblTrabajoHitos = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTrabajoHitos = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.GridVencimientos = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.rbtTareasTrabajo = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.rbtTareasObra = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.pnlVerTareas = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.txtDescTrabajoTareas = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblTrabajoTareas = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTrabajoTareas = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.GridTareas = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.rbtOperariosTrabajo = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.rbtOperariosObra = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.pnlVerOperarios = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.txtDescTrabajoOperarios = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblTrabajoOperarios = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTrabajoOperarios = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.GridOperariosTrabajo = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.lblVerPrevistos = New System.Windows.Forms.Label()
        Me.lblVerControl = New System.Windows.Forms.Label()
        Me.lblVerHitos = New System.Windows.Forms.Label()
        Me.lblVerTareas = New System.Windows.Forms.Label()
        Me.lblVerOperarios = New System.Windows.Forms.Label()
        Me.pnlConfigVerPrevistos = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.pnlConfigVerControl = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.pnlConfigVerHitos = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.pnlConfigVerTareas = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.pnlConfigVerOperarios = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.pnlVerTrabajosGrid = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.txtDescTrabajoGrid = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblTrabajoGrid = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTrabajoGrid = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.pnlConfigVerTrabajos = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblVerTrabajos = New System.Windows.Forms.Label()
        Me.GridTrabajos = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.lblQPrevPrev = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtQPrevTrabajo = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxTipoCoste = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblQPrevResponsable = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblQReal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtQReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtQPrevResponsable = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.rbtPorNivelTrabajos = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.rbtPorTrabajosObra = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.rbtPorNivelPrev = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.rbtNivelControl = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.rbtPorMultinivelTrabajos = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.rbtPorMultinivelPrev = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.rbtMultinivelControl = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.FraArbol = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.rbtMinimizarTree = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.rbtMaximizarTree = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.lblEstadoDistintoDE = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxEstadoDistintoDE = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.TvwTrabajos = New System.Windows.Forms.TreeView()
        Me.lblTipoLinea = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxTipoLinea = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.AdvSubSubTipoTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblSubSubTipoTrabajo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtMargenTrabajoFicha = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblImpUnitarioVta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtImpUnitarioVta = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblCentroGestionTrabajo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblEstadoTrabajo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxEstadoTrabajo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblEstadoFacturaTrabajo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxEstadoFacturaTrabajo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblTrabajoPresup = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvTrabajoPresup = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIncremento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtIncremento = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.MnuNuevoTrabajo = New Janus.Windows.UI.CommandBars.UICommand()
        Me.MnuDeleteTrabajo = New Janus.Windows.UI.CommandBars.UICommand()
        Me.TabPageOficios = New Janus.Windows.UI.Tab.UITabPage()
        Me.lblNivel = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNivel = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblObraPadre = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDObraPadre = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.pnlObservacines = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblTexto = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuObras = New Janus.Windows.UI.CommandBars.UIContextMenu()
        Me.MnuNuevoTrabajo1 = New Janus.Windows.UI.CommandBars.UICommand()
        Me.Separator = New Janus.Windows.UI.CommandBars.UICommand()
        Me.MnuDeleteTrabajo1 = New Janus.Windows.UI.CommandBars.UICommand()
        Me.MnuGenSub = New Janus.Windows.UI.CommandBars.UICommand()
        Me.MnuGenSub1 = New Janus.Windows.UI.CommandBars.UICommand()
        Me.mnuDetalleTrabajo = New Janus.Windows.UI.CommandBars.UICommand()
        Me.mnuDetalleTrabajo1 = New Janus.Windows.UI.CommandBars.UICommand()
        Me.MnuGuion2 = New Janus.Windows.UI.CommandBars.UICommand()
        Me.MnuGuion1 = New Janus.Windows.UI.CommandBars.UICommand()
        Me.lblTipoObra = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ulDescTipoObra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvIDTipoObra = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblQCertificada = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtQCertificada = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.chkNoAcumular = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkFacturable = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.lblTipoFacturacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxTipoFacturacion = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblUDMedida = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblQPrev = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblCodTrabajo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxIDUDMedida = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblImpUnitario = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtImpUnitario = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtQPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtDescTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblTipoTrabajo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblSubTipoTrabajo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtCodTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.pnlGridTrabajo = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.pnlFichaTrabajo = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.pnlFichaTrabajoTop = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.txtFacturadoTrabajo = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtRealTrabajo = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtPrevistoVentaTrabajo = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtPrevistoTrabajo = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblPrevTrabajo = New System.Windows.Forms.Label()
        Me.lblPrevVentaTrabajo = New System.Windows.Forms.Label()
        Me.lblRealTrabajo = New System.Windows.Forms.Label()
        Me.lblFactTrabajo = New System.Windows.Forms.Label()
        Me.pnlFichaTrabajoFill = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.txtTextoTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblTextoTrabajo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FraImportesTrabajoFicha = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.FraImportesTrabajoGrid = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.txtFacturadoTrabajoGrid = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtRealTrabajoGrid = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtPrevistoVentaTrabajoGrid = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtPrevistoTrabajoGrid = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblPrevTrabajoGird = New System.Windows.Forms.Label()
        Me.lblPrevVentaTrabajoGrid = New System.Windows.Forms.Label()
        Me.lblRealTrabajoGrid = New System.Windows.Forms.Label()
        Me.lblFactTrabajoGrid = New System.Windows.Forms.Label()
        Me.txtDuracionPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.rbtPrevObra = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.TabPrevistos = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.TabPageMaterialesPrev = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridMaterialPrev = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPageModPrev = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridMODPrev = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPageCentrosPrev = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridCentrosPrev = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPageGastosPrev = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridGastosPrev = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPageVariosPrev = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridVariosPrev = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.rbtControlObra = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.pnlVerControl = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.txtDescTrabajoControl = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblTrabajoControl = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTrabajoControl = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.TabControl = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.TabPageMaterialesControl = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridMaterialControl = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPageModControl = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridMODControl = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPageCentrosControl = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridCentroControl = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPageGastosControl = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridGastosControl = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPageVariosControl = New Janus.Windows.UI.Tab.UITabPage()
        Me.chkInversion = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.PnlCabecera.SuspendLayout()
        Me.TabObras.SuspendLayout()
        Me.TabPageCabeceraObra.SuspendLayout()
        Me.FraFechas.SuspendLayout()
        Me.TabPageTrabajos.SuspendLayout()
        Me.pnlTrabajos.SuspendLayout()
        Me.TabTrabajos.SuspendLayout()
        Me.TabPagePrevistos.SuspendLayout()
        Me.FraTotalesPrev.SuspendLayout()
        Me.TabPageControl.SuspendLayout()
        Me.FraTotalesReal.SuspendLayout()
        Me.TabPageHitos.SuspendLayout()
        Me.pnlTotalesHitos.SuspendLayout()
        Me.pnlVerPrevistos.SuspendLayout()
        Me.pnlFichaTrabajoTop.SuspendLayout()
        Me.FraFechasTrabajo.SuspendLayout()
        Me.FraAvance.SuspendLayout()
        Me.TabPageVariosControl.SuspendLayout()
        Me.pnlConfigVerHitos.SuspendLayout()
        Me.pnlVerHitos.SuspendLayout()
        Me.pnlConfigVerTareas.SuspendLayout()
        Me.TabPageTareas.SuspendLayout()
        Me.pnlVerTareas.SuspendLayout()
        Me.pnlConfigVerOperarios.SuspendLayout()
        Me.TabPageOficios.SuspendLayout()
        Me.pnlVerOperarios.SuspendLayout()
        Me.pnlConfigVerPrevistos.SuspendLayout()
        Me.pnlConfigVerControl.SuspendLayout()
        Me.pnlVerControl.SuspendLayout()
        Me.pnlGridTrabajo.SuspendLayout()
        Me.pnlVerTrabajosGrid.SuspendLayout()
        Me.pnlConfigVerTrabajos.SuspendLayout()
        Me.pnlCliente.SuspendLayout()
        Me.FraArbol.SuspendLayout()
        Me.FraImportesTrabajoFicha.SuspendLayout()
        Me.pnlObservacines.SuspendLayout()
        Me.TabPageDetalleTrabajos.SuspendLayout()
        Me.pnlFichaTrabajo.SuspendLayout()
        Me.pnlFichaTrabajoFill.SuspendLayout()
        Me.FraImportesTrabajoGrid.SuspendLayout()
        Me.TabPrevistos.SuspendLayout()
        Me.TabPageMaterialesPrev.SuspendLayout()
        Me.TabPageModPrev.SuspendLayout()
        Me.TabPageCentrosPrev.SuspendLayout()
        Me.TabPageGastosPrev.SuspendLayout()
        Me.TabPageVariosPrev.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPageMaterialesControl.SuspendLayout()
        Me.TabPageModControl.SuspendLayout()
        Me.TabPageCentrosControl.SuspendLayout()
        Me.TabPageGastosControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuObras
        '
        Me.MenuObras.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.MnuNuevoTrabajo1, Me.mnuDetalleTrabajo1, Me.MnuGuion1, Me.MnuGenSub1, Me.MnuGuion2, Me.MnuDeleteTrabajo1})
        Me.MnuNuevoTrabajo.Key = "MnuNuevoTrabajo"
        Me.MnuNuevoTrabajo.Text = "Nuevo trabajo"
        Me.MnuDeleteTrabajo.Key = "MnuDeleteTrabajo"
        Me.MnuDeleteTrabajo.Text = "Eliminar trabajo"
        Me.MnuNuevoTrabajo1.Key = "MnuNuevoTrabajo"
        Me.MnuNuevoTrabajo1.Text = "Nuevo trabajo"
        Me.Separator.Key = "Separator"
        Me.Separator.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.MnuDeleteTrabajo1.Key = "MnuDeleteTrabajo"
        Me.MnuDeleteTrabajo1.Text = "Eliminar trabajo"
        Me.MnuGenSub.Key = "MnuGenSub"
        Me.MnuGenSub.Text = "Generar subtrabajos"
        Me.MnuGenSub1.Key = "MnuGenSub"
        Me.MnuGenSub1.Text = "Generar subtrabajos"
        Me.mnuDetalleTrabajo.Key = "mnuDetalleTrabajo"
        Me.mnuDetalleTrabajo.Text = "Detalle del trabajo"
        Me.mnuDetalleTrabajo1.Key = "mnuDetalleTrabajo"
        Me.mnuDetalleTrabajo1.Text = "Detalle del trabajo"
        Me.MnuGuion2.Key = "MnuGuion2"
        Me.MnuGuion2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.MnuGuion1.Key = "MnuGuion"
        Me.MnuGuion1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.TvwTrabajos.ImageList = Me.ImageList1
        '
        'txtDescObra
        '
        Me.txtDescObra.Name = "txtDescObra"
        Me.txtDescObra.Location = New System.Drawing.Point(8, 8)
        Me.txtDescObra.Size = New System.Drawing.Size(140, 21)
        '
        'cbxEstado
        '
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.Location = New System.Drawing.Point(154, 8)
        Me.cbxEstado.Size = New System.Drawing.Size(140, 21)
        '
        'txtNObra
        '
        Me.txtNObra.Name = "txtNObra"
        Me.txtNObra.Location = New System.Drawing.Point(300, 8)
        Me.txtNObra.Size = New System.Drawing.Size(140, 21)
        '
        'lblEstado
        '
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Location = New System.Drawing.Point(446, 8)
        Me.lblEstado.Size = New System.Drawing.Size(120, 21)
        Me.lblEstado.Text = "Estado"
        '
        'lblObra
        '
        Me.lblObra.Name = "lblObra"
        Me.lblObra.Location = New System.Drawing.Point(572, 8)
        Me.lblObra.Size = New System.Drawing.Size(120, 21)
        Me.lblObra.Text = "Obra"
        Me.PnlCabecera.Controls.Add(Me.txtDescObra)
        Me.PnlCabecera.Controls.Add(Me.cbxEstado)
        Me.PnlCabecera.Controls.Add(Me.txtNObra)
        Me.PnlCabecera.Controls.Add(Me.lblEstado)
        Me.PnlCabecera.Controls.Add(Me.lblObra)
        '
        'TabPageCabeceraObra
        '
        '
        'TabPageTrabajos
        '
        Me.TabObras.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageCabeceraObra, Me.TabPageTrabajos})
        '
        'FraFechas
        '
        Me.FraFechas.Name = "FraFechas"
        Me.FraFechas.Location = New System.Drawing.Point(8, 8)
        Me.FraFechas.Size = New System.Drawing.Size(200, 120)
        '
        'pnlCliente
        '
        Me.pnlCliente.Name = "pnlCliente"
        Me.pnlCliente.Location = New System.Drawing.Point(8, 134)
        Me.pnlCliente.Size = New System.Drawing.Size(200, 120)
        '
        'FraSeguimiento
        '
        Me.FraSeguimiento.Name = "FraSeguimiento"
        Me.FraSeguimiento.Location = New System.Drawing.Point(8, 260)
        Me.FraSeguimiento.Size = New System.Drawing.Size(140, 21)
        '
        'FraAvance
        '
        Me.FraAvance.Name = "FraAvance"
        Me.FraAvance.Location = New System.Drawing.Point(154, 260)
        Me.FraAvance.Size = New System.Drawing.Size(200, 120)
        '
        'pnlObservacines
        '
        Me.pnlObservacines.Name = "pnlObservacines"
        Me.pnlObservacines.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageCabeceraObra.Controls.Add(Me.pnlObservacines)
        Me.TabPageCabeceraObra.Controls.Add(Me.FraFechas)
        Me.TabPageCabeceraObra.Controls.Add(Me.pnlCliente)
        Me.TabPageCabeceraObra.Controls.Add(Me.FraSeguimiento)
        Me.TabPageCabeceraObra.Controls.Add(Me.FraAvance)
        Me.TabPageCabeceraObra.Name = "TabPageCabeceraObra"
        Me.TabPageCabeceraObra.Key = "Cabecera"
        Me.TabPageCabeceraObra.Text = "Obra"
        '
        'lblFechaInicio
        '
        Me.lblFechaInicio.Name = "lblFechaInicio"
        Me.lblFechaInicio.Location = New System.Drawing.Point(8, 8)
        Me.lblFechaInicio.Size = New System.Drawing.Size(120, 21)
        Me.lblFechaInicio.Text = "FechaInicio"
        '
        'lblFechaFin
        '
        Me.lblFechaFin.Name = "lblFechaFin"
        Me.lblFechaFin.Location = New System.Drawing.Point(134, 8)
        Me.lblFechaFin.Size = New System.Drawing.Size(120, 21)
        Me.lblFechaFin.Text = "FechaFin"
        '
        'cbxFechaInicio
        '
        Me.cbxFechaInicio.Name = "cbxFechaInicio"
        Me.cbxFechaInicio.Location = New System.Drawing.Point(260, 8)
        Me.cbxFechaInicio.Size = New System.Drawing.Size(140, 21)
        '
        'cbxFechaFin
        '
        Me.cbxFechaFin.Name = "cbxFechaFin"
        Me.cbxFechaFin.Location = New System.Drawing.Point(406, 8)
        Me.cbxFechaFin.Size = New System.Drawing.Size(140, 21)
        Me.FraFechas.Controls.Add(Me.lblFechaInicio)
        Me.FraFechas.Controls.Add(Me.lblFechaFin)
        Me.FraFechas.Controls.Add(Me.cbxFechaInicio)
        Me.FraFechas.Controls.Add(Me.cbxFechaFin)
        '
        'pnlTrabajos
        '
        Me.pnlTrabajos.Name = "pnlTrabajos"
        Me.pnlTrabajos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageTrabajos.Controls.Add(Me.pnlTrabajos)
        Me.TabPageTrabajos.Name = "TabPageTrabajos"
        Me.TabPageTrabajos.Key = "Trabajos"
        Me.TabPageTrabajos.Text = "Trabajos"
        '
        'Splitter1
        '
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Left
        '
        'TabTrabajos
        '
        Me.TabTrabajos.Name = "TabTrabajos"
        Me.TabTrabajos.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'FraArbol
        '
        Me.FraArbol.Name = "FraArbol"
        Me.FraArbol.Dock = System.Windows.Forms.DockStyle.Left
        Me.FraArbol.Width = 260
        Me.pnlTrabajos.Controls.Add(Me.TabTrabajos)
        Me.pnlTrabajos.Controls.Add(Me.Splitter1)
        Me.pnlTrabajos.Controls.Add(Me.FraArbol)
        '
        'TabPageDetalleTrabajos
        '
        '
        'TabPagePrevistos
        '
        '
        'TabPageControl
        '
        '
        'TabPageTareas
        '
        '
        'TabPageHitos
        '
        '
        'TabPageOficios
        '
        Me.TabTrabajos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageDetalleTrabajos, Me.TabPagePrevistos, Me.TabPageControl, Me.TabPageHitos, Me.TabPageTareas, Me.TabPageOficios})
        '
        'pnlVerPrevistos
        '
        Me.pnlVerPrevistos.Name = "pnlVerPrevistos"
        Me.pnlVerPrevistos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVerPrevistos.Height = 32
        '
        'FraTotalesPrev
        '
        Me.FraTotalesPrev.Name = "FraTotalesPrev"
        Me.FraTotalesPrev.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraTotalesPrev.Height = 60
        '
        'TabPrevistos
        '
        Me.TabPrevistos.Name = "TabPrevistos"
        Me.TabPrevistos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPagePrevistos.Controls.Add(Me.TabPrevistos)
        Me.TabPagePrevistos.Controls.Add(Me.pnlVerPrevistos)
        Me.TabPagePrevistos.Controls.Add(Me.FraTotalesPrev)
        Me.TabPagePrevistos.Name = "TabPagePrevistos"
        Me.TabPagePrevistos.Key = "Previstos"
        Me.TabPagePrevistos.Text = "Previstos"
        '
        'lblTotalPrevVenta
        '
        Me.lblTotalPrevVenta.Name = "lblTotalPrevVenta"
        Me.lblTotalPrevVenta.Location = New System.Drawing.Point(8, 8)
        Me.lblTotalPrevVenta.Size = New System.Drawing.Size(120, 21)
        Me.lblTotalPrevVenta.Text = "TotalPrevVenta"
        '
        'lblTotalPrev
        '
        Me.lblTotalPrev.Name = "lblTotalPrev"
        Me.lblTotalPrev.Location = New System.Drawing.Point(134, 8)
        Me.lblTotalPrev.Size = New System.Drawing.Size(120, 21)
        Me.lblTotalPrev.Text = "TotalPrev"
        '
        'txtTotalPrevVenta
        '
        Me.txtTotalPrevVenta.Name = "txtTotalPrevVenta"
        Me.txtTotalPrevVenta.Location = New System.Drawing.Point(260, 8)
        Me.txtTotalPrevVenta.Size = New System.Drawing.Size(140, 21)
        '
        'txtTotalPrev
        '
        Me.txtTotalPrev.Name = "txtTotalPrev"
        Me.txtTotalPrev.Location = New System.Drawing.Point(406, 8)
        Me.txtTotalPrev.Size = New System.Drawing.Size(140, 21)
        Me.FraTotalesPrev.Controls.Add(Me.lblTotalPrevVenta)
        Me.FraTotalesPrev.Controls.Add(Me.lblTotalPrev)
        Me.FraTotalesPrev.Controls.Add(Me.txtTotalPrevVenta)
        Me.FraTotalesPrev.Controls.Add(Me.txtTotalPrev)
        '
        'FraTotalesReal
        '
        Me.FraTotalesReal.Name = "FraTotalesReal"
        Me.FraTotalesReal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraTotalesReal.Height = 60
        '
        'pnlVerControl
        '
        Me.pnlVerControl.Name = "pnlVerControl"
        Me.pnlVerControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVerControl.Height = 32
        '
        'TabControl
        '
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageControl.Controls.Add(Me.TabControl)
        Me.TabPageControl.Controls.Add(Me.FraTotalesReal)
        Me.TabPageControl.Controls.Add(Me.pnlVerControl)
        Me.TabPageControl.Name = "TabPageControl"
        Me.TabPageControl.Key = "Control"
        Me.TabPageControl.Text = "Control"
        '
        'lblTotalFacturado
        '
        Me.lblTotalFacturado.Name = "lblTotalFacturado"
        Me.lblTotalFacturado.Location = New System.Drawing.Point(8, 8)
        Me.lblTotalFacturado.Size = New System.Drawing.Size(120, 21)
        Me.lblTotalFacturado.Text = "TotalFacturado"
        '
        'txtTotalFacturado
        '
        Me.txtTotalFacturado.Name = "txtTotalFacturado"
        Me.txtTotalFacturado.Location = New System.Drawing.Point(134, 8)
        Me.txtTotalFacturado.Size = New System.Drawing.Size(140, 21)
        '
        'lblTotalReal
        '
        Me.lblTotalReal.Name = "lblTotalReal"
        Me.lblTotalReal.Location = New System.Drawing.Point(280, 8)
        Me.lblTotalReal.Size = New System.Drawing.Size(120, 21)
        Me.lblTotalReal.Text = "TotalReal"
        '
        'txtTotalReal
        '
        Me.txtTotalReal.Name = "txtTotalReal"
        Me.txtTotalReal.Location = New System.Drawing.Point(406, 8)
        Me.txtTotalReal.Size = New System.Drawing.Size(140, 21)
        '
        'lblTotalControl
        '
        Me.lblTotalControl.Name = "lblTotalControl"
        Me.lblTotalControl.Location = New System.Drawing.Point(552, 8)
        Me.lblTotalControl.Size = New System.Drawing.Size(120, 21)
        Me.lblTotalControl.Text = "TotalControl"
        '
        'txtTotalControl
        '
        Me.txtTotalControl.Name = "txtTotalControl"
        Me.txtTotalControl.Location = New System.Drawing.Point(8, 34)
        Me.txtTotalControl.Size = New System.Drawing.Size(140, 21)
        Me.FraTotalesReal.Controls.Add(Me.lblTotalFacturado)
        Me.FraTotalesReal.Controls.Add(Me.txtTotalFacturado)
        Me.FraTotalesReal.Controls.Add(Me.lblTotalReal)
        Me.FraTotalesReal.Controls.Add(Me.txtTotalReal)
        Me.FraTotalesReal.Controls.Add(Me.lblTotalControl)
        Me.FraTotalesReal.Controls.Add(Me.txtTotalControl)
        '
        'pnlTotalesHitos
        '
        Me.pnlTotalesHitos.Name = "pnlTotalesHitos"
        Me.pnlTotalesHitos.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotalesHitos.Height = 60
        '
        'pnlVerHitos
        '
        Me.pnlVerHitos.Name = "pnlVerHitos"
        Me.pnlVerHitos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVerHitos.Height = 32
        '
        'GridVencimientos
        '
        Me.GridVencimientos.Name = "GridVencimientos"
        Me.GridVencimientos.EntityName = "ObraTrabajoFacturacion"
        Me.GridVencimientos.ViewName = "vFrmObraTrabajoFacturacion"
        Me.GridVencimientos.PrimaryDataFields = "IDObra"
        Me.GridVencimientos.SecondaryDataFields = "IDObra"
        Dim GridVencimientos_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridVencimientos_Layout.LayoutString = resources.GetString("GridVencimientos_Layout.LayoutString")
        Me.GridVencimientos.DesignTimeLayout = GridVencimientos_Layout
        Me.GridVencimientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageHitos.Controls.Add(Me.GridVencimientos)
        Me.TabPageHitos.Controls.Add(Me.pnlTotalesHitos)
        Me.TabPageHitos.Controls.Add(Me.pnlVerHitos)
        Me.TabPageHitos.Name = "TabPageHitos"
        Me.TabPageHitos.Key = "Hitos"
        Me.TabPageHitos.Text = "Hitos"
        '
        'lblTotalVtoA
        '
        Me.lblTotalVtoA.Name = "lblTotalVtoA"
        Me.lblTotalVtoA.Location = New System.Drawing.Point(8, 8)
        Me.lblTotalVtoA.Size = New System.Drawing.Size(120, 21)
        Me.lblTotalVtoA.Text = "TotalVtoA"
        '
        'txtTotalVtoA
        '
        Me.txtTotalVtoA.Name = "txtTotalVtoA"
        Me.txtTotalVtoA.Location = New System.Drawing.Point(134, 8)
        Me.txtTotalVtoA.Size = New System.Drawing.Size(140, 21)
        '
        'lblTotalA
        '
        Me.lblTotalA.Name = "lblTotalA"
        Me.lblTotalA.Location = New System.Drawing.Point(280, 8)
        Me.lblTotalA.Size = New System.Drawing.Size(120, 21)
        Me.lblTotalA.Text = "TotalA"
        '
        'txtTotalA
        '
        Me.txtTotalA.Name = "txtTotalA"
        Me.txtTotalA.Location = New System.Drawing.Point(406, 8)
        Me.txtTotalA.Size = New System.Drawing.Size(140, 21)
        Me.pnlTotalesHitos.Controls.Add(Me.lblTotalVtoA)
        Me.pnlTotalesHitos.Controls.Add(Me.txtTotalVtoA)
        Me.pnlTotalesHitos.Controls.Add(Me.lblTotalA)
        Me.pnlTotalesHitos.Controls.Add(Me.txtTotalA)
        '
        'txtDescTrabajoPrev
        '
        Me.txtDescTrabajoPrev.Name = "txtDescTrabajoPrev"
        Me.txtDescTrabajoPrev.Location = New System.Drawing.Point(8, 8)
        Me.txtDescTrabajoPrev.Size = New System.Drawing.Size(140, 21)
        '
        'lblTrabajoPrev
        '
        Me.lblTrabajoPrev.Name = "lblTrabajoPrev"
        Me.lblTrabajoPrev.Location = New System.Drawing.Point(154, 8)
        Me.lblTrabajoPrev.Size = New System.Drawing.Size(120, 21)
        Me.lblTrabajoPrev.Text = "TrabajoPrev"
        '
        'txtTrabajoPrev
        '
        Me.txtTrabajoPrev.Name = "txtTrabajoPrev"
        Me.txtTrabajoPrev.Location = New System.Drawing.Point(280, 8)
        Me.txtTrabajoPrev.Size = New System.Drawing.Size(140, 21)
        '
        'pnlConfigVerPrevistos
        '
        Me.pnlConfigVerPrevistos.Name = "pnlConfigVerPrevistos"
        Me.pnlConfigVerPrevistos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfigVerPrevistos.Height = 32
        Me.pnlVerPrevistos.Controls.Add(Me.txtDescTrabajoPrev)
        Me.pnlVerPrevistos.Controls.Add(Me.lblTrabajoPrev)
        Me.pnlVerPrevistos.Controls.Add(Me.txtTrabajoPrev)
        Me.pnlVerPrevistos.Controls.Add(Me.pnlConfigVerPrevistos)
        '
        'AdvSubTipoTrabajo
        '
        Me.AdvSubTipoTrabajo.Name = "AdvSubTipoTrabajo"
        Me.AdvSubTipoTrabajo.Location = New System.Drawing.Point(8, 8)
        Me.AdvSubTipoTrabajo.Size = New System.Drawing.Size(140, 21)
        '
        'AdvTipoTrabajo
        '
        Me.AdvTipoTrabajo.Name = "AdvTipoTrabajo"
        Me.AdvTipoTrabajo.Location = New System.Drawing.Point(154, 8)
        Me.AdvTipoTrabajo.Size = New System.Drawing.Size(140, 21)
        '
        'txtNivelTrabajo
        '
        Me.txtNivelTrabajo.Name = "txtNivelTrabajo"
        Me.txtNivelTrabajo.Location = New System.Drawing.Point(300, 8)
        Me.txtNivelTrabajo.Size = New System.Drawing.Size(140, 21)
        '
        'lblNivelTrabajo
        '
        Me.lblNivelTrabajo.Name = "lblNivelTrabajo"
        Me.lblNivelTrabajo.Location = New System.Drawing.Point(446, 8)
        Me.lblNivelTrabajo.Size = New System.Drawing.Size(120, 21)
        Me.lblNivelTrabajo.Text = "NivelTrabajo"
        '
        'FraFechasTrabajo
        '
        Me.FraFechasTrabajo.Name = "FraFechasTrabajo"
        Me.FraFechasTrabajo.Location = New System.Drawing.Point(8, 128)
        Me.FraFechasTrabajo.Size = New System.Drawing.Size(200, 120)
        '
        'cbxIDCentroGestion
        '
        Me.cbxIDCentroGestion.Name = "cbxIDCentroGestion"
        Me.cbxIDCentroGestion.Location = New System.Drawing.Point(8, 254)
        Me.cbxIDCentroGestion.Size = New System.Drawing.Size(140, 21)
        '
        'lblNumPedido
        '
        Me.lblNumPedido.Name = "lblNumPedido"
        Me.lblNumPedido.Location = New System.Drawing.Point(154, 254)
        Me.lblNumPedido.Size = New System.Drawing.Size(120, 21)
        Me.lblNumPedido.Text = "NumPedido"
        '
        'txtNumPedido
        '
        Me.txtNumPedido.Name = "txtNumPedido"
        Me.txtNumPedido.Location = New System.Drawing.Point(280, 254)
        Me.txtNumPedido.Size = New System.Drawing.Size(140, 21)
        '
        'lblSolapeAnt
        '
        Me.lblSolapeAnt.Name = "lblSolapeAnt"
        Me.lblSolapeAnt.Location = New System.Drawing.Point(426, 254)
        Me.lblSolapeAnt.Size = New System.Drawing.Size(120, 21)
        Me.lblSolapeAnt.Text = "SolapeAnt"
        '
        'txtSolapeAnt
        '
        Me.txtSolapeAnt.Name = "txtSolapeAnt"
        Me.txtSolapeAnt.Location = New System.Drawing.Point(552, 254)
        Me.txtSolapeAnt.Size = New System.Drawing.Size(140, 21)
        '
        'lblSecuencia
        '
        Me.lblSecuencia.Name = "lblSecuencia"
        Me.lblSecuencia.Location = New System.Drawing.Point(8, 280)
        Me.lblSecuencia.Size = New System.Drawing.Size(120, 21)
        Me.lblSecuencia.Text = "Secuencia"
        '
        'txtSecuencia
        '
        Me.txtSecuencia.Name = "txtSecuencia"
        Me.txtSecuencia.Location = New System.Drawing.Point(134, 280)
        Me.txtSecuencia.Size = New System.Drawing.Size(140, 21)
        '
        'lblDuracionPrev
        '
        Me.lblDuracionPrev.Name = "lblDuracionPrev"
        Me.lblDuracionPrev.Location = New System.Drawing.Point(280, 280)
        Me.lblDuracionPrev.Size = New System.Drawing.Size(120, 21)
        Me.lblDuracionPrev.Text = "DuracionPrev"
        '
        'lblQPrevPrev
        '
        Me.lblQPrevPrev.Name = "lblQPrevPrev"
        Me.lblQPrevPrev.Location = New System.Drawing.Point(406, 280)
        Me.lblQPrevPrev.Size = New System.Drawing.Size(120, 21)
        Me.lblQPrevPrev.Text = "QPrevPrev"
        '
        'txtQPrevTrabajo
        '
        Me.txtQPrevTrabajo.Name = "txtQPrevTrabajo"
        Me.txtQPrevTrabajo.Location = New System.Drawing.Point(532, 280)
        Me.txtQPrevTrabajo.Size = New System.Drawing.Size(140, 21)
        '
        'cbxTipoCoste
        '
        Me.cbxTipoCoste.Name = "cbxTipoCoste"
        Me.cbxTipoCoste.Location = New System.Drawing.Point(8, 306)
        Me.cbxTipoCoste.Size = New System.Drawing.Size(140, 21)
        '
        'lblQPrevResponsable
        '
        Me.lblQPrevResponsable.Name = "lblQPrevResponsable"
        Me.lblQPrevResponsable.Location = New System.Drawing.Point(154, 306)
        Me.lblQPrevResponsable.Size = New System.Drawing.Size(120, 21)
        Me.lblQPrevResponsable.Text = "QPrevResponsable"
        '
        'lblQReal
        '
        Me.lblQReal.Name = "lblQReal"
        Me.lblQReal.Location = New System.Drawing.Point(280, 306)
        Me.lblQReal.Size = New System.Drawing.Size(120, 21)
        Me.lblQReal.Text = "QReal"
        '
        'txtQReal
        '
        Me.txtQReal.Name = "txtQReal"
        Me.txtQReal.Location = New System.Drawing.Point(406, 306)
        Me.txtQReal.Size = New System.Drawing.Size(140, 21)
        '
        'txtQPrevResponsable
        '
        Me.txtQPrevResponsable.Name = "txtQPrevResponsable"
        Me.txtQPrevResponsable.Location = New System.Drawing.Point(552, 306)
        Me.txtQPrevResponsable.Size = New System.Drawing.Size(140, 21)
        '
        'lblTipoLinea
        '
        Me.lblTipoLinea.Name = "lblTipoLinea"
        Me.lblTipoLinea.Location = New System.Drawing.Point(8, 332)
        Me.lblTipoLinea.Size = New System.Drawing.Size(120, 21)
        Me.lblTipoLinea.Text = "TipoLinea"
        '
        'cbxTipoLinea
        '
        Me.cbxTipoLinea.Name = "cbxTipoLinea"
        Me.cbxTipoLinea.Location = New System.Drawing.Point(134, 332)
        Me.cbxTipoLinea.Size = New System.Drawing.Size(140, 21)
        '
        'AdvSubSubTipoTrabajo
        '
        Me.AdvSubSubTipoTrabajo.Name = "AdvSubSubTipoTrabajo"
        Me.AdvSubSubTipoTrabajo.Location = New System.Drawing.Point(280, 332)
        Me.AdvSubSubTipoTrabajo.Size = New System.Drawing.Size(140, 21)
        '
        'lblSubSubTipoTrabajo
        '
        Me.lblSubSubTipoTrabajo.Name = "lblSubSubTipoTrabajo"
        Me.lblSubSubTipoTrabajo.Location = New System.Drawing.Point(426, 332)
        Me.lblSubSubTipoTrabajo.Size = New System.Drawing.Size(120, 21)
        Me.lblSubSubTipoTrabajo.Text = "SubSubTipoTrabajo"
        '
        'lblImpUnitarioVta
        '
        Me.lblImpUnitarioVta.Name = "lblImpUnitarioVta"
        Me.lblImpUnitarioVta.Location = New System.Drawing.Point(552, 332)
        Me.lblImpUnitarioVta.Size = New System.Drawing.Size(120, 21)
        Me.lblImpUnitarioVta.Text = "ImpUnitarioVta"
        '
        'txtImpUnitarioVta
        '
        Me.txtImpUnitarioVta.Name = "txtImpUnitarioVta"
        Me.txtImpUnitarioVta.Location = New System.Drawing.Point(8, 358)
        Me.txtImpUnitarioVta.Size = New System.Drawing.Size(140, 21)
        '
        'lblCentroGestionTrabajo
        '
        Me.lblCentroGestionTrabajo.Name = "lblCentroGestionTrabajo"
        Me.lblCentroGestionTrabajo.Location = New System.Drawing.Point(154, 358)
        Me.lblCentroGestionTrabajo.Size = New System.Drawing.Size(120, 21)
        Me.lblCentroGestionTrabajo.Text = "CentroGestionTrabajo"
        '
        'lblEstadoTrabajo
        '
        Me.lblEstadoTrabajo.Name = "lblEstadoTrabajo"
        Me.lblEstadoTrabajo.Location = New System.Drawing.Point(280, 358)
        Me.lblEstadoTrabajo.Size = New System.Drawing.Size(120, 21)
        Me.lblEstadoTrabajo.Text = "EstadoTrabajo"
        '
        'cbxEstadoTrabajo
        '
        Me.cbxEstadoTrabajo.Name = "cbxEstadoTrabajo"
        Me.cbxEstadoTrabajo.Location = New System.Drawing.Point(406, 358)
        Me.cbxEstadoTrabajo.Size = New System.Drawing.Size(140, 21)
        '
        'lblEstadoFacturaTrabajo
        '
        Me.lblEstadoFacturaTrabajo.Name = "lblEstadoFacturaTrabajo"
        Me.lblEstadoFacturaTrabajo.Location = New System.Drawing.Point(552, 358)
        Me.lblEstadoFacturaTrabajo.Size = New System.Drawing.Size(120, 21)
        Me.lblEstadoFacturaTrabajo.Text = "EstadoFacturaTrabajo"
        '
        'cbxEstadoFacturaTrabajo
        '
        Me.cbxEstadoFacturaTrabajo.Name = "cbxEstadoFacturaTrabajo"
        Me.cbxEstadoFacturaTrabajo.Location = New System.Drawing.Point(8, 384)
        Me.cbxEstadoFacturaTrabajo.Size = New System.Drawing.Size(140, 21)
        '
        'lblTrabajoPresup
        '
        Me.lblTrabajoPresup.Name = "lblTrabajoPresup"
        Me.lblTrabajoPresup.Location = New System.Drawing.Point(154, 384)
        Me.lblTrabajoPresup.Size = New System.Drawing.Size(120, 21)
        Me.lblTrabajoPresup.Text = "TrabajoPresup"
        '
        'AdvTrabajoPresup
        '
        Me.AdvTrabajoPresup.Name = "AdvTrabajoPresup"
        Me.AdvTrabajoPresup.Location = New System.Drawing.Point(280, 384)
        Me.AdvTrabajoPresup.Size = New System.Drawing.Size(140, 21)
        '
        'lblIncremento
        '
        Me.lblIncremento.Name = "lblIncremento"
        Me.lblIncremento.Location = New System.Drawing.Point(426, 384)
        Me.lblIncremento.Size = New System.Drawing.Size(120, 21)
        Me.lblIncremento.Text = "Incremento"
        '
        'txtIncremento
        '
        Me.txtIncremento.Name = "txtIncremento"
        Me.txtIncremento.Location = New System.Drawing.Point(552, 384)
        Me.txtIncremento.Size = New System.Drawing.Size(140, 21)
        '
        'lblIDArticulo
        '
        Me.lblIDArticulo.Name = "lblIDArticulo"
        Me.lblIDArticulo.Location = New System.Drawing.Point(8, 410)
        Me.lblIDArticulo.Size = New System.Drawing.Size(120, 21)
        Me.lblIDArticulo.Text = "IDArticulo"
        '
        'lblDescArticulo
        '
        Me.lblDescArticulo.Name = "lblDescArticulo"
        Me.lblDescArticulo.Location = New System.Drawing.Point(134, 410)
        Me.lblDescArticulo.Size = New System.Drawing.Size(120, 21)
        '
        'AdvIDArticulo
        '
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.Location = New System.Drawing.Point(260, 410)
        Me.AdvIDArticulo.Size = New System.Drawing.Size(140, 21)
        '
        'lblQCertificada
        '
        Me.lblQCertificada.Name = "lblQCertificada"
        Me.lblQCertificada.Location = New System.Drawing.Point(406, 410)
        Me.lblQCertificada.Size = New System.Drawing.Size(120, 21)
        Me.lblQCertificada.Text = "QCertificada"
        '
        'txtQCertificada
        '
        Me.txtQCertificada.Name = "txtQCertificada"
        Me.txtQCertificada.Location = New System.Drawing.Point(532, 410)
        Me.txtQCertificada.Size = New System.Drawing.Size(140, 21)
        '
        'chkNoAcumular
        '
        Me.chkNoAcumular.Name = "chkNoAcumular"
        Me.chkNoAcumular.Location = New System.Drawing.Point(8, 436)
        Me.chkNoAcumular.Size = New System.Drawing.Size(140, 21)
        '
        'chkFacturable
        '
        Me.chkFacturable.Name = "chkFacturable"
        Me.chkFacturable.Location = New System.Drawing.Point(154, 436)
        Me.chkFacturable.Size = New System.Drawing.Size(140, 21)
        '
        'lblTipoFacturacion
        '
        Me.lblTipoFacturacion.Name = "lblTipoFacturacion"
        Me.lblTipoFacturacion.Location = New System.Drawing.Point(300, 436)
        Me.lblTipoFacturacion.Size = New System.Drawing.Size(120, 21)
        Me.lblTipoFacturacion.Text = "TipoFacturacion"
        '
        'cbxTipoFacturacion
        '
        Me.cbxTipoFacturacion.Name = "cbxTipoFacturacion"
        Me.cbxTipoFacturacion.Location = New System.Drawing.Point(426, 436)
        Me.cbxTipoFacturacion.Size = New System.Drawing.Size(140, 21)
        '
        'lblUDMedida
        '
        Me.lblUDMedida.Name = "lblUDMedida"
        Me.lblUDMedida.Location = New System.Drawing.Point(572, 436)
        Me.lblUDMedida.Size = New System.Drawing.Size(120, 21)
        Me.lblUDMedida.Text = "UDMedida"
        '
        'lblQPrev
        '
        Me.lblQPrev.Name = "lblQPrev"
        Me.lblQPrev.Location = New System.Drawing.Point(8, 462)
        Me.lblQPrev.Size = New System.Drawing.Size(120, 21)
        Me.lblQPrev.Text = "QPrev"
        '
        'lblCodTrabajo
        '
        Me.lblCodTrabajo.Name = "lblCodTrabajo"
        Me.lblCodTrabajo.Location = New System.Drawing.Point(134, 462)
        Me.lblCodTrabajo.Size = New System.Drawing.Size(120, 21)
        Me.lblCodTrabajo.Text = "CodTrabajo"
        '
        'cbxIDUDMedida
        '
        Me.cbxIDUDMedida.Name = "cbxIDUDMedida"
        Me.cbxIDUDMedida.Location = New System.Drawing.Point(260, 462)
        Me.cbxIDUDMedida.Size = New System.Drawing.Size(140, 21)
        '
        'lblImpUnitario
        '
        Me.lblImpUnitario.Name = "lblImpUnitario"
        Me.lblImpUnitario.Location = New System.Drawing.Point(406, 462)
        Me.lblImpUnitario.Size = New System.Drawing.Size(120, 21)
        Me.lblImpUnitario.Text = "ImpUnitario"
        '
        'txtImpUnitario
        '
        Me.txtImpUnitario.Name = "txtImpUnitario"
        Me.txtImpUnitario.Location = New System.Drawing.Point(532, 462)
        Me.txtImpUnitario.Size = New System.Drawing.Size(140, 21)
        '
        'txtQPrev
        '
        Me.txtQPrev.Name = "txtQPrev"
        Me.txtQPrev.Location = New System.Drawing.Point(8, 488)
        Me.txtQPrev.Size = New System.Drawing.Size(140, 21)
        '
        'txtDescTrabajo
        '
        Me.txtDescTrabajo.Name = "txtDescTrabajo"
        Me.txtDescTrabajo.Location = New System.Drawing.Point(154, 488)
        Me.txtDescTrabajo.Size = New System.Drawing.Size(140, 21)
        '
        'lblTipoTrabajo
        '
        Me.lblTipoTrabajo.Name = "lblTipoTrabajo"
        Me.lblTipoTrabajo.Location = New System.Drawing.Point(300, 488)
        Me.lblTipoTrabajo.Size = New System.Drawing.Size(120, 21)
        Me.lblTipoTrabajo.Text = "TipoTrabajo"
        '
        'lblSubTipoTrabajo
        '
        Me.lblSubTipoTrabajo.Name = "lblSubTipoTrabajo"
        Me.lblSubTipoTrabajo.Location = New System.Drawing.Point(426, 488)
        Me.lblSubTipoTrabajo.Size = New System.Drawing.Size(120, 21)
        Me.lblSubTipoTrabajo.Text = "SubTipoTrabajo"
        '
        'txtCodTrabajo
        '
        Me.txtCodTrabajo.Name = "txtCodTrabajo"
        Me.txtCodTrabajo.Location = New System.Drawing.Point(552, 488)
        Me.txtCodTrabajo.Size = New System.Drawing.Size(140, 21)
        '
        'FraImportesTrabajoFicha
        '
        Me.FraImportesTrabajoFicha.Name = "FraImportesTrabajoFicha"
        Me.FraImportesTrabajoFicha.Location = New System.Drawing.Point(8, 608)
        Me.FraImportesTrabajoFicha.Size = New System.Drawing.Size(200, 120)
        '
        'txtDuracionPrev
        '
        Me.txtDuracionPrev.Name = "txtDuracionPrev"
        Me.txtDuracionPrev.Location = New System.Drawing.Point(8, 734)
        Me.txtDuracionPrev.Size = New System.Drawing.Size(140, 21)
        '
        'chkInversion
        '
        Me.chkInversion.Name = "chkInversion"
        Me.chkInversion.Location = New System.Drawing.Point(154, 734)
        Me.chkInversion.Size = New System.Drawing.Size(140, 21)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.AdvSubTipoTrabajo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.AdvTipoTrabajo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.txtNivelTrabajo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblNivelTrabajo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.FraFechasTrabajo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.cbxIDCentroGestion)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblNumPedido)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.txtNumPedido)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblSolapeAnt)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.txtSolapeAnt)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblSecuencia)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.txtSecuencia)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblDuracionPrev)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblQPrevPrev)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.txtQPrevTrabajo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.cbxTipoCoste)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblQPrevResponsable)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblQReal)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.txtQReal)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.txtQPrevResponsable)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblTipoLinea)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.cbxTipoLinea)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.AdvSubSubTipoTrabajo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblSubSubTipoTrabajo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblImpUnitarioVta)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.txtImpUnitarioVta)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblCentroGestionTrabajo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblEstadoTrabajo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.cbxEstadoTrabajo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblEstadoFacturaTrabajo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.cbxEstadoFacturaTrabajo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblTrabajoPresup)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.AdvTrabajoPresup)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblIncremento)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.txtIncremento)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblIDArticulo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblDescArticulo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.AdvIDArticulo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblQCertificada)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.txtQCertificada)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.chkNoAcumular)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.chkFacturable)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblTipoFacturacion)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.cbxTipoFacturacion)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblUDMedida)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblQPrev)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblCodTrabajo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.cbxIDUDMedida)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblImpUnitario)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.txtImpUnitario)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.txtQPrev)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.txtDescTrabajo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblTipoTrabajo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblSubTipoTrabajo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.txtCodTrabajo)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.FraImportesTrabajoFicha)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.txtDuracionPrev)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.chkInversion)
        '
        'lblFechaFinTrabajo
        '
        Me.lblFechaFinTrabajo.Name = "lblFechaFinTrabajo"
        Me.lblFechaFinTrabajo.Location = New System.Drawing.Point(8, 8)
        Me.lblFechaFinTrabajo.Size = New System.Drawing.Size(120, 21)
        Me.lblFechaFinTrabajo.Text = "FechaFinTrabajo"
        '
        'cbxFechaFinTrabajo
        '
        Me.cbxFechaFinTrabajo.Name = "cbxFechaFinTrabajo"
        Me.cbxFechaFinTrabajo.Location = New System.Drawing.Point(134, 8)
        Me.cbxFechaFinTrabajo.Size = New System.Drawing.Size(140, 21)
        '
        'lblFechaInicioTrabajo
        '
        Me.lblFechaInicioTrabajo.Name = "lblFechaInicioTrabajo"
        Me.lblFechaInicioTrabajo.Location = New System.Drawing.Point(280, 8)
        Me.lblFechaInicioTrabajo.Size = New System.Drawing.Size(120, 21)
        Me.lblFechaInicioTrabajo.Text = "FechaInicioTrabajo"
        '
        'cbxFechaInicioTrabajo
        '
        Me.cbxFechaInicioTrabajo.Name = "cbxFechaInicioTrabajo"
        Me.cbxFechaInicioTrabajo.Location = New System.Drawing.Point(406, 8)
        Me.cbxFechaInicioTrabajo.Size = New System.Drawing.Size(140, 21)
        Me.FraFechasTrabajo.Controls.Add(Me.lblFechaFinTrabajo)
        Me.FraFechasTrabajo.Controls.Add(Me.cbxFechaFinTrabajo)
        Me.FraFechasTrabajo.Controls.Add(Me.lblFechaInicioTrabajo)
        Me.FraFechasTrabajo.Controls.Add(Me.cbxFechaInicioTrabajo)
        '
        'lblAvanceCalculado
        '
        Me.lblAvanceCalculado.Name = "lblAvanceCalculado"
        Me.lblAvanceCalculado.Location = New System.Drawing.Point(8, 8)
        Me.lblAvanceCalculado.Size = New System.Drawing.Size(120, 21)
        Me.lblAvanceCalculado.Text = "AvanceCalculado"
        '
        'txtAvanceCalculado
        '
        Me.txtAvanceCalculado.Name = "txtAvanceCalculado"
        Me.txtAvanceCalculado.Location = New System.Drawing.Point(134, 8)
        Me.txtAvanceCalculado.Size = New System.Drawing.Size(140, 21)
        '
        'lblAvanceEstimado
        '
        Me.lblAvanceEstimado.Name = "lblAvanceEstimado"
        Me.lblAvanceEstimado.Location = New System.Drawing.Point(280, 8)
        Me.lblAvanceEstimado.Size = New System.Drawing.Size(120, 21)
        Me.lblAvanceEstimado.Text = "AvanceEstimado"
        '
        'txtAvanceEstimado
        '
        Me.txtAvanceEstimado.Name = "txtAvanceEstimado"
        Me.txtAvanceEstimado.Location = New System.Drawing.Point(406, 8)
        Me.txtAvanceEstimado.Size = New System.Drawing.Size(140, 21)
        Me.FraAvance.Controls.Add(Me.lblAvanceCalculado)
        Me.FraAvance.Controls.Add(Me.txtAvanceCalculado)
        Me.FraAvance.Controls.Add(Me.lblAvanceEstimado)
        Me.FraAvance.Controls.Add(Me.txtAvanceEstimado)
        '
        'GridVariosControl
        '
        Me.GridVariosControl.Name = "GridVariosControl"
        Me.GridVariosControl.EntityName = "ObraVariosControl"
        Me.GridVariosControl.ViewName = "vFrmObraVariosControl"
        Me.GridVariosControl.PrimaryDataFields = "IDObra"
        Me.GridVariosControl.SecondaryDataFields = "IDObra"
        Dim GridVariosControl_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridVariosControl_Layout.LayoutString = resources.GetString("GridVariosControl_Layout.LayoutString")
        Me.GridVariosControl.DesignTimeLayout = GridVariosControl_Layout
        Me.GridVariosControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageVariosControl.Controls.Add(Me.GridVariosControl)
        Me.TabPageVariosControl.Name = "TabPageVariosControl"
        Me.TabPageVariosControl.Key = "VariosControl"
        Me.TabPageVariosControl.Text = "Varios"
        '
        'rbtHitosTrabajo
        '
        Me.rbtHitosTrabajo.Name = "rbtHitosTrabajo"
        Me.rbtHitosTrabajo.Location = New System.Drawing.Point(8, 8)
        Me.rbtHitosTrabajo.Size = New System.Drawing.Size(140, 21)
        '
        'rbtHitosObra
        '
        Me.rbtHitosObra.Name = "rbtHitosObra"
        Me.rbtHitosObra.Location = New System.Drawing.Point(154, 8)
        Me.rbtHitosObra.Size = New System.Drawing.Size(140, 21)
        '
        'lblVerHitos
        '
        Me.lblVerHitos.Name = "lblVerHitos"
        Me.lblVerHitos.Location = New System.Drawing.Point(300, 8)
        Me.lblVerHitos.Size = New System.Drawing.Size(120, 21)
        Me.lblVerHitos.Text = "VerHitos"
        Me.pnlConfigVerHitos.Controls.Add(Me.rbtHitosTrabajo)
        Me.pnlConfigVerHitos.Controls.Add(Me.rbtHitosObra)
        Me.pnlConfigVerHitos.Controls.Add(Me.lblVerHitos)
        '
        'txtDescTrabajoHitos
        '
        Me.txtDescTrabajoHitos.Name = "txtDescTrabajoHitos"
        Me.txtDescTrabajoHitos.Location = New System.Drawing.Point(8, 8)
        Me.txtDescTrabajoHitos.Size = New System.Drawing.Size(140, 21)
        '
        'lblTrabajoHitos
        '
        Me.lblTrabajoHitos.Name = "lblTrabajoHitos"
        Me.lblTrabajoHitos.Location = New System.Drawing.Point(154, 8)
        Me.lblTrabajoHitos.Size = New System.Drawing.Size(120, 21)
        Me.lblTrabajoHitos.Text = "TrabajoHitos"
        '
        'txtTrabajoHitos
        '
        Me.txtTrabajoHitos.Name = "txtTrabajoHitos"
        Me.txtTrabajoHitos.Location = New System.Drawing.Point(280, 8)
        Me.txtTrabajoHitos.Size = New System.Drawing.Size(140, 21)
        '
        'pnlConfigVerHitos
        '
        Me.pnlConfigVerHitos.Name = "pnlConfigVerHitos"
        Me.pnlConfigVerHitos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfigVerHitos.Height = 32
        Me.pnlVerHitos.Controls.Add(Me.txtDescTrabajoHitos)
        Me.pnlVerHitos.Controls.Add(Me.lblTrabajoHitos)
        Me.pnlVerHitos.Controls.Add(Me.txtTrabajoHitos)
        Me.pnlVerHitos.Controls.Add(Me.pnlConfigVerHitos)
        '
        'rbtTareasTrabajo
        '
        Me.rbtTareasTrabajo.Name = "rbtTareasTrabajo"
        Me.rbtTareasTrabajo.Location = New System.Drawing.Point(8, 8)
        Me.rbtTareasTrabajo.Size = New System.Drawing.Size(140, 21)
        '
        'rbtTareasObra
        '
        Me.rbtTareasObra.Name = "rbtTareasObra"
        Me.rbtTareasObra.Location = New System.Drawing.Point(154, 8)
        Me.rbtTareasObra.Size = New System.Drawing.Size(140, 21)
        '
        'lblVerTareas
        '
        Me.lblVerTareas.Name = "lblVerTareas"
        Me.lblVerTareas.Location = New System.Drawing.Point(300, 8)
        Me.lblVerTareas.Size = New System.Drawing.Size(120, 21)
        Me.lblVerTareas.Text = "VerTareas"
        Me.pnlConfigVerTareas.Controls.Add(Me.rbtTareasTrabajo)
        Me.pnlConfigVerTareas.Controls.Add(Me.rbtTareasObra)
        Me.pnlConfigVerTareas.Controls.Add(Me.lblVerTareas)
        '
        'pnlVerTareas
        '
        Me.pnlVerTareas.Name = "pnlVerTareas"
        Me.pnlVerTareas.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVerTareas.Height = 32
        '
        'GridTareas
        '
        Me.GridTareas.Name = "GridTareas"
        Me.GridTareas.EntityName = "ObraTarea"
        Me.GridTareas.ViewName = "vFrmObraTareas"
        Me.GridTareas.PrimaryDataFields = "IDObra"
        Me.GridTareas.SecondaryDataFields = "IDObra"
        Dim GridTareas_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridTareas_Layout.LayoutString = resources.GetString("GridTareas_Layout.LayoutString")
        Me.GridTareas.DesignTimeLayout = GridTareas_Layout
        Me.GridTareas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageTareas.Controls.Add(Me.GridTareas)
        Me.TabPageTareas.Controls.Add(Me.pnlVerTareas)
        Me.TabPageTareas.Name = "TabPageTareas"
        Me.TabPageTareas.Key = "Tareas"
        Me.TabPageTareas.Text = "Tareas"
        '
        'txtDescTrabajoTareas
        '
        Me.txtDescTrabajoTareas.Name = "txtDescTrabajoTareas"
        Me.txtDescTrabajoTareas.Location = New System.Drawing.Point(8, 8)
        Me.txtDescTrabajoTareas.Size = New System.Drawing.Size(140, 21)
        '
        'lblTrabajoTareas
        '
        Me.lblTrabajoTareas.Name = "lblTrabajoTareas"
        Me.lblTrabajoTareas.Location = New System.Drawing.Point(154, 8)
        Me.lblTrabajoTareas.Size = New System.Drawing.Size(120, 21)
        Me.lblTrabajoTareas.Text = "TrabajoTareas"
        '
        'txtTrabajoTareas
        '
        Me.txtTrabajoTareas.Name = "txtTrabajoTareas"
        Me.txtTrabajoTareas.Location = New System.Drawing.Point(280, 8)
        Me.txtTrabajoTareas.Size = New System.Drawing.Size(140, 21)
        '
        'pnlConfigVerTareas
        '
        Me.pnlConfigVerTareas.Name = "pnlConfigVerTareas"
        Me.pnlConfigVerTareas.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfigVerTareas.Height = 32
        Me.pnlVerTareas.Controls.Add(Me.txtDescTrabajoTareas)
        Me.pnlVerTareas.Controls.Add(Me.lblTrabajoTareas)
        Me.pnlVerTareas.Controls.Add(Me.txtTrabajoTareas)
        Me.pnlVerTareas.Controls.Add(Me.pnlConfigVerTareas)
        '
        'rbtOperariosTrabajo
        '
        Me.rbtOperariosTrabajo.Name = "rbtOperariosTrabajo"
        Me.rbtOperariosTrabajo.Location = New System.Drawing.Point(8, 8)
        Me.rbtOperariosTrabajo.Size = New System.Drawing.Size(140, 21)
        '
        'rbtOperariosObra
        '
        Me.rbtOperariosObra.Name = "rbtOperariosObra"
        Me.rbtOperariosObra.Location = New System.Drawing.Point(154, 8)
        Me.rbtOperariosObra.Size = New System.Drawing.Size(140, 21)
        '
        'lblVerOperarios
        '
        Me.lblVerOperarios.Name = "lblVerOperarios"
        Me.lblVerOperarios.Location = New System.Drawing.Point(300, 8)
        Me.lblVerOperarios.Size = New System.Drawing.Size(120, 21)
        Me.lblVerOperarios.Text = "VerOperarios"
        Me.pnlConfigVerOperarios.Controls.Add(Me.rbtOperariosTrabajo)
        Me.pnlConfigVerOperarios.Controls.Add(Me.rbtOperariosObra)
        Me.pnlConfigVerOperarios.Controls.Add(Me.lblVerOperarios)
        '
        'pnlVerOperarios
        '
        Me.pnlVerOperarios.Name = "pnlVerOperarios"
        Me.pnlVerOperarios.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVerOperarios.Height = 32
        '
        'GridOperariosTrabajo
        '
        Me.GridOperariosTrabajo.Name = "GridOperariosTrabajo"
        Dim GridOperariosTrabajo_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridOperariosTrabajo_Layout.LayoutString = resources.GetString("GridOperariosTrabajo_Layout.LayoutString")
        Me.GridOperariosTrabajo.DesignTimeLayout = GridOperariosTrabajo_Layout
        Me.GridOperariosTrabajo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageOficios.Controls.Add(Me.GridOperariosTrabajo)
        Me.TabPageOficios.Controls.Add(Me.pnlVerOperarios)
        Me.TabPageOficios.Name = "TabPageOficios"
        Me.TabPageOficios.Key = "Oficios"
        Me.TabPageOficios.Text = "Oficios"
        '
        'txtDescTrabajoOperarios
        '
        Me.txtDescTrabajoOperarios.Name = "txtDescTrabajoOperarios"
        Me.txtDescTrabajoOperarios.Location = New System.Drawing.Point(8, 8)
        Me.txtDescTrabajoOperarios.Size = New System.Drawing.Size(140, 21)
        '
        'lblTrabajoOperarios
        '
        Me.lblTrabajoOperarios.Name = "lblTrabajoOperarios"
        Me.lblTrabajoOperarios.Location = New System.Drawing.Point(154, 8)
        Me.lblTrabajoOperarios.Size = New System.Drawing.Size(120, 21)
        Me.lblTrabajoOperarios.Text = "TrabajoOperarios"
        '
        'txtTrabajoOperarios
        '
        Me.txtTrabajoOperarios.Name = "txtTrabajoOperarios"
        Me.txtTrabajoOperarios.Location = New System.Drawing.Point(280, 8)
        Me.txtTrabajoOperarios.Size = New System.Drawing.Size(140, 21)
        '
        'pnlConfigVerOperarios
        '
        Me.pnlConfigVerOperarios.Name = "pnlConfigVerOperarios"
        Me.pnlConfigVerOperarios.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfigVerOperarios.Height = 32
        Me.pnlVerOperarios.Controls.Add(Me.txtDescTrabajoOperarios)
        Me.pnlVerOperarios.Controls.Add(Me.lblTrabajoOperarios)
        Me.pnlVerOperarios.Controls.Add(Me.txtTrabajoOperarios)
        Me.pnlVerOperarios.Controls.Add(Me.pnlConfigVerOperarios)
        '
        'lblVerPrevistos
        '
        Me.lblVerPrevistos.Name = "lblVerPrevistos"
        Me.lblVerPrevistos.Location = New System.Drawing.Point(8, 8)
        Me.lblVerPrevistos.Size = New System.Drawing.Size(120, 21)
        Me.lblVerPrevistos.Text = "VerPrevistos"
        '
        'rbtPorNivelPrev
        '
        Me.rbtPorNivelPrev.Name = "rbtPorNivelPrev"
        Me.rbtPorNivelPrev.Location = New System.Drawing.Point(134, 8)
        Me.rbtPorNivelPrev.Size = New System.Drawing.Size(140, 21)
        '
        'rbtPorMultinivelPrev
        '
        Me.rbtPorMultinivelPrev.Name = "rbtPorMultinivelPrev"
        Me.rbtPorMultinivelPrev.Location = New System.Drawing.Point(280, 8)
        Me.rbtPorMultinivelPrev.Size = New System.Drawing.Size(140, 21)
        '
        'rbtPrevObra
        '
        Me.rbtPrevObra.Name = "rbtPrevObra"
        Me.rbtPrevObra.Location = New System.Drawing.Point(426, 8)
        Me.rbtPrevObra.Size = New System.Drawing.Size(140, 21)
        Me.pnlConfigVerPrevistos.Controls.Add(Me.lblVerPrevistos)
        Me.pnlConfigVerPrevistos.Controls.Add(Me.rbtPorNivelPrev)
        Me.pnlConfigVerPrevistos.Controls.Add(Me.rbtPorMultinivelPrev)
        Me.pnlConfigVerPrevistos.Controls.Add(Me.rbtPrevObra)
        '
        'lblVerControl
        '
        Me.lblVerControl.Name = "lblVerControl"
        Me.lblVerControl.Location = New System.Drawing.Point(8, 8)
        Me.lblVerControl.Size = New System.Drawing.Size(120, 21)
        Me.lblVerControl.Text = "VerControl"
        '
        'rbtNivelControl
        '
        Me.rbtNivelControl.Name = "rbtNivelControl"
        Me.rbtNivelControl.Location = New System.Drawing.Point(134, 8)
        Me.rbtNivelControl.Size = New System.Drawing.Size(140, 21)
        '
        'rbtMultinivelControl
        '
        Me.rbtMultinivelControl.Name = "rbtMultinivelControl"
        Me.rbtMultinivelControl.Location = New System.Drawing.Point(280, 8)
        Me.rbtMultinivelControl.Size = New System.Drawing.Size(140, 21)
        '
        'rbtControlObra
        '
        Me.rbtControlObra.Name = "rbtControlObra"
        Me.rbtControlObra.Location = New System.Drawing.Point(426, 8)
        Me.rbtControlObra.Size = New System.Drawing.Size(140, 21)
        Me.pnlConfigVerControl.Controls.Add(Me.lblVerControl)
        Me.pnlConfigVerControl.Controls.Add(Me.rbtNivelControl)
        Me.pnlConfigVerControl.Controls.Add(Me.rbtMultinivelControl)
        Me.pnlConfigVerControl.Controls.Add(Me.rbtControlObra)
        '
        'pnlConfigVerControl
        '
        Me.pnlConfigVerControl.Name = "pnlConfigVerControl"
        Me.pnlConfigVerControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfigVerControl.Height = 32
        '
        'txtDescTrabajoControl
        '
        Me.txtDescTrabajoControl.Name = "txtDescTrabajoControl"
        Me.txtDescTrabajoControl.Location = New System.Drawing.Point(8, 8)
        Me.txtDescTrabajoControl.Size = New System.Drawing.Size(140, 21)
        '
        'lblTrabajoControl
        '
        Me.lblTrabajoControl.Name = "lblTrabajoControl"
        Me.lblTrabajoControl.Location = New System.Drawing.Point(154, 8)
        Me.lblTrabajoControl.Size = New System.Drawing.Size(120, 21)
        Me.lblTrabajoControl.Text = "TrabajoControl"
        '
        'txtTrabajoControl
        '
        Me.txtTrabajoControl.Name = "txtTrabajoControl"
        Me.txtTrabajoControl.Location = New System.Drawing.Point(280, 8)
        Me.txtTrabajoControl.Size = New System.Drawing.Size(140, 21)
        Me.pnlVerControl.Controls.Add(Me.pnlConfigVerControl)
        Me.pnlVerControl.Controls.Add(Me.txtDescTrabajoControl)
        Me.pnlVerControl.Controls.Add(Me.lblTrabajoControl)
        Me.pnlVerControl.Controls.Add(Me.txtTrabajoControl)
        '
        'pnlVerTrabajosGrid
        '
        Me.pnlVerTrabajosGrid.Name = "pnlVerTrabajosGrid"
        Me.pnlVerTrabajosGrid.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVerTrabajosGrid.Height = 32
        '
        'GridTrabajos
        '
        Me.GridTrabajos.Name = "GridTrabajos"
        Dim GridTrabajos_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridTrabajos_Layout.LayoutString = resources.GetString("GridTrabajos_Layout.LayoutString")
        Me.GridTrabajos.DesignTimeLayout = GridTrabajos_Layout
        Me.GridTrabajos.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'FraImportesTrabajoGrid
        '
        Me.FraImportesTrabajoGrid.Name = "FraImportesTrabajoGrid"
        Me.FraImportesTrabajoGrid.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraImportesTrabajoGrid.Height = 60
        Me.pnlGridTrabajo.Controls.Add(Me.GridTrabajos)
        Me.pnlGridTrabajo.Controls.Add(Me.pnlVerTrabajosGrid)
        Me.pnlGridTrabajo.Controls.Add(Me.FraImportesTrabajoGrid)
        '
        'txtDescTrabajoGrid
        '
        Me.txtDescTrabajoGrid.Name = "txtDescTrabajoGrid"
        Me.txtDescTrabajoGrid.Location = New System.Drawing.Point(8, 8)
        Me.txtDescTrabajoGrid.Size = New System.Drawing.Size(140, 21)
        '
        'lblTrabajoGrid
        '
        Me.lblTrabajoGrid.Name = "lblTrabajoGrid"
        Me.lblTrabajoGrid.Location = New System.Drawing.Point(154, 8)
        Me.lblTrabajoGrid.Size = New System.Drawing.Size(120, 21)
        Me.lblTrabajoGrid.Text = "TrabajoGrid"
        '
        'txtTrabajoGrid
        '
        Me.txtTrabajoGrid.Name = "txtTrabajoGrid"
        Me.txtTrabajoGrid.Location = New System.Drawing.Point(280, 8)
        Me.txtTrabajoGrid.Size = New System.Drawing.Size(140, 21)
        '
        'pnlConfigVerTrabajos
        '
        Me.pnlConfigVerTrabajos.Name = "pnlConfigVerTrabajos"
        Me.pnlConfigVerTrabajos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfigVerTrabajos.Height = 32
        Me.pnlVerTrabajosGrid.Controls.Add(Me.txtDescTrabajoGrid)
        Me.pnlVerTrabajosGrid.Controls.Add(Me.lblTrabajoGrid)
        Me.pnlVerTrabajosGrid.Controls.Add(Me.txtTrabajoGrid)
        Me.pnlVerTrabajosGrid.Controls.Add(Me.pnlConfigVerTrabajos)
        '
        'lblVerTrabajos
        '
        Me.lblVerTrabajos.Name = "lblVerTrabajos"
        Me.lblVerTrabajos.Location = New System.Drawing.Point(8, 8)
        Me.lblVerTrabajos.Size = New System.Drawing.Size(120, 21)
        Me.lblVerTrabajos.Text = "VerTrabajos"
        '
        'rbtPorNivelTrabajos
        '
        Me.rbtPorNivelTrabajos.Name = "rbtPorNivelTrabajos"
        Me.rbtPorNivelTrabajos.Location = New System.Drawing.Point(134, 8)
        Me.rbtPorNivelTrabajos.Size = New System.Drawing.Size(140, 21)
        '
        'rbtPorTrabajosObra
        '
        Me.rbtPorTrabajosObra.Name = "rbtPorTrabajosObra"
        Me.rbtPorTrabajosObra.Location = New System.Drawing.Point(280, 8)
        Me.rbtPorTrabajosObra.Size = New System.Drawing.Size(140, 21)
        '
        'rbtPorMultinivelTrabajos
        '
        Me.rbtPorMultinivelTrabajos.Name = "rbtPorMultinivelTrabajos"
        Me.rbtPorMultinivelTrabajos.Location = New System.Drawing.Point(426, 8)
        Me.rbtPorMultinivelTrabajos.Size = New System.Drawing.Size(140, 21)
        '
        'lblEstadoDistintoDE
        '
        Me.lblEstadoDistintoDE.Name = "lblEstadoDistintoDE"
        Me.lblEstadoDistintoDE.Location = New System.Drawing.Point(572, 8)
        Me.lblEstadoDistintoDE.Size = New System.Drawing.Size(120, 21)
        Me.lblEstadoDistintoDE.Text = "EstadoDistintoDE"
        '
        'cbxEstadoDistintoDE
        '
        Me.cbxEstadoDistintoDE.Name = "cbxEstadoDistintoDE"
        Me.cbxEstadoDistintoDE.Location = New System.Drawing.Point(8, 34)
        Me.cbxEstadoDistintoDE.Size = New System.Drawing.Size(140, 21)
        Me.pnlConfigVerTrabajos.Controls.Add(Me.lblVerTrabajos)
        Me.pnlConfigVerTrabajos.Controls.Add(Me.rbtPorNivelTrabajos)
        Me.pnlConfigVerTrabajos.Controls.Add(Me.rbtPorTrabajosObra)
        Me.pnlConfigVerTrabajos.Controls.Add(Me.rbtPorMultinivelTrabajos)
        Me.pnlConfigVerTrabajos.Controls.Add(Me.lblEstadoDistintoDE)
        Me.pnlConfigVerTrabajos.Controls.Add(Me.cbxEstadoDistintoDE)
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Size = New System.Drawing.Size(120, 21)
        Me.Label1.Text = "1"
        '
        'Label7
        '
        Me.Label7.Name = "Label7"
        Me.Label7.Location = New System.Drawing.Point(134, 8)
        Me.Label7.Size = New System.Drawing.Size(120, 21)
        Me.Label7.Text = "7"
        '
        'lblNivel
        '
        Me.lblNivel.Name = "lblNivel"
        Me.lblNivel.Location = New System.Drawing.Point(260, 8)
        Me.lblNivel.Size = New System.Drawing.Size(120, 21)
        Me.lblNivel.Text = "Nivel"
        '
        'txtNivel
        '
        Me.txtNivel.Name = "txtNivel"
        Me.txtNivel.Location = New System.Drawing.Point(386, 8)
        Me.txtNivel.Size = New System.Drawing.Size(140, 21)
        '
        'lblObraPadre
        '
        Me.lblObraPadre.Name = "lblObraPadre"
        Me.lblObraPadre.Location = New System.Drawing.Point(532, 8)
        Me.lblObraPadre.Size = New System.Drawing.Size(120, 21)
        Me.lblObraPadre.Text = "ObraPadre"
        '
        'AdvIDObraPadre
        '
        Me.AdvIDObraPadre.Name = "AdvIDObraPadre"
        Me.AdvIDObraPadre.Location = New System.Drawing.Point(8, 34)
        Me.AdvIDObraPadre.Size = New System.Drawing.Size(140, 21)
        '
        'lblTipoObra
        '
        Me.lblTipoObra.Name = "lblTipoObra"
        Me.lblTipoObra.Location = New System.Drawing.Point(154, 34)
        Me.lblTipoObra.Size = New System.Drawing.Size(120, 21)
        Me.lblTipoObra.Text = "TipoObra"
        '
        'ulDescTipoObra
        '
        Me.ulDescTipoObra.Name = "ulDescTipoObra"
        Me.ulDescTipoObra.Location = New System.Drawing.Point(280, 34)
        Me.ulDescTipoObra.Size = New System.Drawing.Size(120, 21)
        '
        'AdvIDTipoObra
        '
        Me.AdvIDTipoObra.Name = "AdvIDTipoObra"
        Me.AdvIDTipoObra.Location = New System.Drawing.Point(406, 34)
        Me.AdvIDTipoObra.Size = New System.Drawing.Size(140, 21)
        Me.pnlCliente.Controls.Add(Me.Label1)
        Me.pnlCliente.Controls.Add(Me.Label7)
        Me.pnlCliente.Controls.Add(Me.lblNivel)
        Me.pnlCliente.Controls.Add(Me.txtNivel)
        Me.pnlCliente.Controls.Add(Me.lblObraPadre)
        Me.pnlCliente.Controls.Add(Me.AdvIDObraPadre)
        Me.pnlCliente.Controls.Add(Me.lblTipoObra)
        Me.pnlCliente.Controls.Add(Me.ulDescTipoObra)
        Me.pnlCliente.Controls.Add(Me.AdvIDTipoObra)
        '
        'rbtMinimizarTree
        '
        Me.rbtMinimizarTree.Name = "rbtMinimizarTree"
        Me.rbtMinimizarTree.Location = New System.Drawing.Point(8, 8)
        Me.rbtMinimizarTree.Size = New System.Drawing.Size(140, 21)
        '
        'rbtMaximizarTree
        '
        Me.rbtMaximizarTree.Name = "rbtMaximizarTree"
        Me.rbtMaximizarTree.Location = New System.Drawing.Point(154, 8)
        Me.rbtMaximizarTree.Size = New System.Drawing.Size(140, 21)
        '
        'TvwTrabajos
        '
        Me.TvwTrabajos.Name = "TvwTrabajos"
        Me.TvwTrabajos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraArbol.Controls.Add(Me.TvwTrabajos)
        Me.FraArbol.Controls.Add(Me.rbtMinimizarTree)
        Me.FraArbol.Controls.Add(Me.rbtMaximizarTree)
        '
        'txtMargenTrabajoFicha
        '
        Me.txtMargenTrabajoFicha.Name = "txtMargenTrabajoFicha"
        Me.txtMargenTrabajoFicha.Location = New System.Drawing.Point(8, 8)
        Me.txtMargenTrabajoFicha.Size = New System.Drawing.Size(140, 21)
        '
        'txtFacturadoTrabajo
        '
        Me.txtFacturadoTrabajo.Name = "txtFacturadoTrabajo"
        Me.txtFacturadoTrabajo.Location = New System.Drawing.Point(154, 8)
        Me.txtFacturadoTrabajo.Size = New System.Drawing.Size(140, 21)
        '
        'txtRealTrabajo
        '
        Me.txtRealTrabajo.Name = "txtRealTrabajo"
        Me.txtRealTrabajo.Location = New System.Drawing.Point(300, 8)
        Me.txtRealTrabajo.Size = New System.Drawing.Size(140, 21)
        '
        'txtPrevistoVentaTrabajo
        '
        Me.txtPrevistoVentaTrabajo.Name = "txtPrevistoVentaTrabajo"
        Me.txtPrevistoVentaTrabajo.Location = New System.Drawing.Point(446, 8)
        Me.txtPrevistoVentaTrabajo.Size = New System.Drawing.Size(140, 21)
        '
        'txtPrevistoTrabajo
        '
        Me.txtPrevistoTrabajo.Name = "txtPrevistoTrabajo"
        Me.txtPrevistoTrabajo.Location = New System.Drawing.Point(592, 8)
        Me.txtPrevistoTrabajo.Size = New System.Drawing.Size(140, 21)
        '
        'lblPrevTrabajo
        '
        Me.lblPrevTrabajo.Name = "lblPrevTrabajo"
        Me.lblPrevTrabajo.Location = New System.Drawing.Point(8, 34)
        Me.lblPrevTrabajo.Size = New System.Drawing.Size(120, 21)
        Me.lblPrevTrabajo.Text = "PrevTrabajo"
        '
        'lblPrevVentaTrabajo
        '
        Me.lblPrevVentaTrabajo.Name = "lblPrevVentaTrabajo"
        Me.lblPrevVentaTrabajo.Location = New System.Drawing.Point(134, 34)
        Me.lblPrevVentaTrabajo.Size = New System.Drawing.Size(120, 21)
        Me.lblPrevVentaTrabajo.Text = "PrevVentaTrabajo"
        '
        'lblRealTrabajo
        '
        Me.lblRealTrabajo.Name = "lblRealTrabajo"
        Me.lblRealTrabajo.Location = New System.Drawing.Point(260, 34)
        Me.lblRealTrabajo.Size = New System.Drawing.Size(120, 21)
        Me.lblRealTrabajo.Text = "RealTrabajo"
        '
        'lblFactTrabajo
        '
        Me.lblFactTrabajo.Name = "lblFactTrabajo"
        Me.lblFactTrabajo.Location = New System.Drawing.Point(386, 34)
        Me.lblFactTrabajo.Size = New System.Drawing.Size(120, 21)
        Me.lblFactTrabajo.Text = "FactTrabajo"
        Me.FraImportesTrabajoFicha.Controls.Add(Me.txtMargenTrabajoFicha)
        Me.FraImportesTrabajoFicha.Controls.Add(Me.txtFacturadoTrabajo)
        Me.FraImportesTrabajoFicha.Controls.Add(Me.txtRealTrabajo)
        Me.FraImportesTrabajoFicha.Controls.Add(Me.txtPrevistoVentaTrabajo)
        Me.FraImportesTrabajoFicha.Controls.Add(Me.txtPrevistoTrabajo)
        Me.FraImportesTrabajoFicha.Controls.Add(Me.lblPrevTrabajo)
        Me.FraImportesTrabajoFicha.Controls.Add(Me.lblPrevVentaTrabajo)
        Me.FraImportesTrabajoFicha.Controls.Add(Me.lblRealTrabajo)
        Me.FraImportesTrabajoFicha.Controls.Add(Me.lblFactTrabajo)
        '
        'lblTexto
        '
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Location = New System.Drawing.Point(8, 8)
        Me.lblTexto.Size = New System.Drawing.Size(120, 21)
        Me.lblTexto.Text = "Texto"
        '
        'txtTexto
        '
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Location = New System.Drawing.Point(134, 8)
        Me.txtTexto.Size = New System.Drawing.Size(140, 21)
        Me.pnlObservacines.Controls.Add(Me.lblTexto)
        Me.pnlObservacines.Controls.Add(Me.txtTexto)
        '
        'pnlGridTrabajo
        '
        Me.pnlGridTrabajo.Name = "pnlGridTrabajo"
        Me.pnlGridTrabajo.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'pnlFichaTrabajo
        '
        Me.pnlFichaTrabajo.Name = "pnlFichaTrabajo"
        Me.pnlFichaTrabajo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageDetalleTrabajos.Controls.Add(Me.pnlGridTrabajo)
        Me.TabPageDetalleTrabajos.Controls.Add(Me.pnlFichaTrabajo)
        Me.TabPageDetalleTrabajos.Name = "TabPageDetalleTrabajos"
        Me.TabPageDetalleTrabajos.Key = "Trabajos"
        Me.TabPageDetalleTrabajos.Text = "Trabajos"
        '
        'pnlFichaTrabajoTop
        '
        Me.pnlFichaTrabajoTop.Name = "pnlFichaTrabajoTop"
        Me.pnlFichaTrabajoTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFichaTrabajoTop.Height = 180
        '
        'pnlFichaTrabajoFill
        '
        Me.pnlFichaTrabajoFill.Name = "pnlFichaTrabajoFill"
        Me.pnlFichaTrabajoFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFichaTrabajo.Controls.Add(Me.pnlFichaTrabajoFill)
        Me.pnlFichaTrabajo.Controls.Add(Me.pnlFichaTrabajoTop)
        '
        'txtTextoTrabajo
        '
        Me.txtTextoTrabajo.Name = "txtTextoTrabajo"
        Me.txtTextoTrabajo.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'lblTextoTrabajo
        '
        Me.lblTextoTrabajo.Name = "lblTextoTrabajo"
        Me.lblTextoTrabajo.Location = New System.Drawing.Point(8, 8)
        Me.lblTextoTrabajo.Size = New System.Drawing.Size(120, 21)
        Me.lblTextoTrabajo.Text = "TextoTrabajo"
        Me.pnlFichaTrabajoFill.Controls.Add(Me.txtTextoTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblTextoTrabajo)
        '
        'txtFacturadoTrabajoGrid
        '
        Me.txtFacturadoTrabajoGrid.Name = "txtFacturadoTrabajoGrid"
        Me.txtFacturadoTrabajoGrid.Location = New System.Drawing.Point(8, 8)
        Me.txtFacturadoTrabajoGrid.Size = New System.Drawing.Size(140, 21)
        '
        'txtRealTrabajoGrid
        '
        Me.txtRealTrabajoGrid.Name = "txtRealTrabajoGrid"
        Me.txtRealTrabajoGrid.Location = New System.Drawing.Point(154, 8)
        Me.txtRealTrabajoGrid.Size = New System.Drawing.Size(140, 21)
        '
        'txtPrevistoVentaTrabajoGrid
        '
        Me.txtPrevistoVentaTrabajoGrid.Name = "txtPrevistoVentaTrabajoGrid"
        Me.txtPrevistoVentaTrabajoGrid.Location = New System.Drawing.Point(300, 8)
        Me.txtPrevistoVentaTrabajoGrid.Size = New System.Drawing.Size(140, 21)
        '
        'txtPrevistoTrabajoGrid
        '
        Me.txtPrevistoTrabajoGrid.Name = "txtPrevistoTrabajoGrid"
        Me.txtPrevistoTrabajoGrid.Location = New System.Drawing.Point(446, 8)
        Me.txtPrevistoTrabajoGrid.Size = New System.Drawing.Size(140, 21)
        '
        'lblPrevTrabajoGird
        '
        Me.lblPrevTrabajoGird.Name = "lblPrevTrabajoGird"
        Me.lblPrevTrabajoGird.Location = New System.Drawing.Point(592, 8)
        Me.lblPrevTrabajoGird.Size = New System.Drawing.Size(120, 21)
        Me.lblPrevTrabajoGird.Text = "PrevTrabajoGird"
        '
        'lblPrevVentaTrabajoGrid
        '
        Me.lblPrevVentaTrabajoGrid.Name = "lblPrevVentaTrabajoGrid"
        Me.lblPrevVentaTrabajoGrid.Location = New System.Drawing.Point(8, 34)
        Me.lblPrevVentaTrabajoGrid.Size = New System.Drawing.Size(120, 21)
        Me.lblPrevVentaTrabajoGrid.Text = "PrevVentaTrabajoGrid"
        '
        'lblRealTrabajoGrid
        '
        Me.lblRealTrabajoGrid.Name = "lblRealTrabajoGrid"
        Me.lblRealTrabajoGrid.Location = New System.Drawing.Point(134, 34)
        Me.lblRealTrabajoGrid.Size = New System.Drawing.Size(120, 21)
        Me.lblRealTrabajoGrid.Text = "RealTrabajoGrid"
        '
        'lblFactTrabajoGrid
        '
        Me.lblFactTrabajoGrid.Name = "lblFactTrabajoGrid"
        Me.lblFactTrabajoGrid.Location = New System.Drawing.Point(260, 34)
        Me.lblFactTrabajoGrid.Size = New System.Drawing.Size(120, 21)
        Me.lblFactTrabajoGrid.Text = "FactTrabajoGrid"
        Me.FraImportesTrabajoGrid.Controls.Add(Me.txtFacturadoTrabajoGrid)
        Me.FraImportesTrabajoGrid.Controls.Add(Me.txtRealTrabajoGrid)
        Me.FraImportesTrabajoGrid.Controls.Add(Me.txtPrevistoVentaTrabajoGrid)
        Me.FraImportesTrabajoGrid.Controls.Add(Me.txtPrevistoTrabajoGrid)
        Me.FraImportesTrabajoGrid.Controls.Add(Me.lblPrevTrabajoGird)
        Me.FraImportesTrabajoGrid.Controls.Add(Me.lblPrevVentaTrabajoGrid)
        Me.FraImportesTrabajoGrid.Controls.Add(Me.lblRealTrabajoGrid)
        Me.FraImportesTrabajoGrid.Controls.Add(Me.lblFactTrabajoGrid)
        '
        'TabPageMaterialesPrev
        '
        '
        'TabPageModPrev
        '
        '
        'TabPageCentrosPrev
        '
        '
        'TabPageGastosPrev
        '
        '
        'TabPageVariosPrev
        '
        Me.TabPrevistos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageMaterialesPrev, Me.TabPageModPrev, Me.TabPageCentrosPrev, Me.TabPageGastosPrev, Me.TabPageVariosPrev})
        '
        'GridMaterialPrev
        '
        Me.GridMaterialPrev.Name = "GridMaterialPrev"
        Dim GridMaterialPrev_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridMaterialPrev_Layout.LayoutString = resources.GetString("GridMaterialPrev_Layout.LayoutString")
        Me.GridMaterialPrev.DesignTimeLayout = GridMaterialPrev_Layout
        Me.GridMaterialPrev.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageMaterialesPrev.Controls.Add(Me.GridMaterialPrev)
        Me.TabPageMaterialesPrev.Name = "TabPageMaterialesPrev"
        Me.TabPageMaterialesPrev.Key = "MaterialesPrev"
        Me.TabPageMaterialesPrev.Text = "Materiales"
        '
        'GridMODPrev
        '
        Me.GridMODPrev.Name = "GridMODPrev"
        Dim GridMODPrev_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridMODPrev_Layout.LayoutString = resources.GetString("GridMODPrev_Layout.LayoutString")
        Me.GridMODPrev.DesignTimeLayout = GridMODPrev_Layout
        Me.GridMODPrev.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageModPrev.Controls.Add(Me.GridMODPrev)
        Me.TabPageModPrev.Name = "TabPageModPrev"
        Me.TabPageModPrev.Key = "ModPrev"
        Me.TabPageModPrev.Text = "MOD"
        '
        'GridCentrosPrev
        '
        Me.GridCentrosPrev.Name = "GridCentrosPrev"
        Dim GridCentrosPrev_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridCentrosPrev_Layout.LayoutString = resources.GetString("GridCentrosPrev_Layout.LayoutString")
        Me.GridCentrosPrev.DesignTimeLayout = GridCentrosPrev_Layout
        Me.GridCentrosPrev.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageCentrosPrev.Controls.Add(Me.GridCentrosPrev)
        Me.TabPageCentrosPrev.Name = "TabPageCentrosPrev"
        Me.TabPageCentrosPrev.Key = "CentrosPrev"
        Me.TabPageCentrosPrev.Text = "Centros"
        '
        'GridGastosPrev
        '
        Me.GridGastosPrev.Name = "GridGastosPrev"
        Dim GridGastosPrev_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridGastosPrev_Layout.LayoutString = resources.GetString("GridGastosPrev_Layout.LayoutString")
        Me.GridGastosPrev.DesignTimeLayout = GridGastosPrev_Layout
        Me.GridGastosPrev.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageGastosPrev.Controls.Add(Me.GridGastosPrev)
        Me.TabPageGastosPrev.Name = "TabPageGastosPrev"
        Me.TabPageGastosPrev.Key = "GastosPrev"
        Me.TabPageGastosPrev.Text = "Gastos"
        '
        'GridVariosPrev
        '
        Me.GridVariosPrev.Name = "GridVariosPrev"
        Dim GridVariosPrev_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridVariosPrev_Layout.LayoutString = resources.GetString("GridVariosPrev_Layout.LayoutString")
        Me.GridVariosPrev.DesignTimeLayout = GridVariosPrev_Layout
        Me.GridVariosPrev.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageVariosPrev.Controls.Add(Me.GridVariosPrev)
        Me.TabPageVariosPrev.Name = "TabPageVariosPrev"
        Me.TabPageVariosPrev.Key = "VariosPrev"
        Me.TabPageVariosPrev.Text = "Varios"
        '
        'TabPageMaterialesControl
        '
        '
        'TabPageModControl
        '
        '
        'TabPageCentrosControl
        '
        '
        'TabPageGastosControl
        '
        '
        'TabPageVariosControl
        '
        Me.TabControl.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageMaterialesControl, Me.TabPageModControl, Me.TabPageCentrosControl, Me.TabPageGastosControl, Me.TabPageVariosControl})
        '
        'GridMaterialControl
        '
        Me.GridMaterialControl.Name = "GridMaterialControl"
        Me.GridMaterialControl.EntityName = "ObraMaterialControl"
        Me.GridMaterialControl.ViewName = "vFrmObraMaterialControl"
        Me.GridMaterialControl.PrimaryDataFields = "IDObra"
        Me.GridMaterialControl.SecondaryDataFields = "IDObra"
        Dim GridMaterialControl_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridMaterialControl_Layout.LayoutString = resources.GetString("GridMaterialControl_Layout.LayoutString")
        Me.GridMaterialControl.DesignTimeLayout = GridMaterialControl_Layout
        Me.GridMaterialControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageMaterialesControl.Controls.Add(Me.GridMaterialControl)
        Me.TabPageMaterialesControl.Name = "TabPageMaterialesControl"
        Me.TabPageMaterialesControl.Key = "MaterialesControl"
        Me.TabPageMaterialesControl.Text = "Materiales"
        '
        'GridMODControl
        '
        Me.GridMODControl.Name = "GridMODControl"
        Me.GridMODControl.EntityName = "ObraMODControl"
        Me.GridMODControl.ViewName = "vFrmObraMODControl"
        Me.GridMODControl.PrimaryDataFields = "IDObra"
        Me.GridMODControl.SecondaryDataFields = "IDObra"
        Dim GridMODControl_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridMODControl_Layout.LayoutString = resources.GetString("GridMODControl_Layout.LayoutString")
        Me.GridMODControl.DesignTimeLayout = GridMODControl_Layout
        Me.GridMODControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageModControl.Controls.Add(Me.GridMODControl)
        Me.TabPageModControl.Name = "TabPageModControl"
        Me.TabPageModControl.Key = "ModControl"
        Me.TabPageModControl.Text = "MOD"
        '
        'GridCentroControl
        '
        Me.GridCentroControl.Name = "GridCentroControl"
        Me.GridCentroControl.EntityName = "ObraCentroControl"
        Me.GridCentroControl.ViewName = "vFrmObraCentroControl"
        Me.GridCentroControl.PrimaryDataFields = "IDObra"
        Me.GridCentroControl.SecondaryDataFields = "IDObra"
        Dim GridCentroControl_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridCentroControl_Layout.LayoutString = resources.GetString("GridCentroControl_Layout.LayoutString")
        Me.GridCentroControl.DesignTimeLayout = GridCentroControl_Layout
        Me.GridCentroControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageCentrosControl.Controls.Add(Me.GridCentroControl)
        Me.TabPageCentrosControl.Name = "TabPageCentrosControl"
        Me.TabPageCentrosControl.Key = "CentrosControl"
        Me.TabPageCentrosControl.Text = "Centros"
        '
        'GridGastosControl
        '
        Me.GridGastosControl.Name = "GridGastosControl"
        Me.GridGastosControl.EntityName = "ObraGastoControl"
        Me.GridGastosControl.ViewName = "vFrmObraGastoControl"
        Me.GridGastosControl.PrimaryDataFields = "IDObra"
        Me.GridGastosControl.SecondaryDataFields = "IDObra"
        Dim GridGastosControl_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridGastosControl_Layout.LayoutString = resources.GetString("GridGastosControl_Layout.LayoutString")
        Me.GridGastosControl.DesignTimeLayout = GridGastosControl_Layout
        Me.GridGastosControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageGastosControl.Controls.Add(Me.GridGastosControl)
        Me.TabPageGastosControl.Name = "TabPageGastosControl"
        Me.TabPageGastosControl.Key = "GastosControl"
        Me.TabPageGastosControl.Text = "Gastos"
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Height = 70
        '
        'TabObras
        '
        Me.TabObras.Name = "TabObras"
        Me.TabObras.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'BdgObraFinca
        '
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.TabObras)
        Me.Controls.Add(Me.PnlCabecera)
        Me.TryDataBinding(Me.txtNObra, New System.Windows.Forms.Binding("Text", Me, "NObra", True))
        Me.TryDataBinding(Me.txtDescObra, New System.Windows.Forms.Binding("Text", Me, "DescObra", True))
        Me.TryDataBinding(Me.cbxEstado, New System.Windows.Forms.Binding("Value", Me, "Estado", True))
        Me.TryDataBinding(Me.cbxFechaInicio, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicio", True))
        Me.TryDataBinding(Me.cbxFechaFin, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFin", True))
        Me.TryDataBinding(Me.AdvIDTipoObra, New System.Windows.Forms.Binding("Text", Me, "IDTipoObra", True))
        Me.TryDataBinding(Me.AdvIDObraPadre, New System.Windows.Forms.Binding("Value", Me, "IDObraPadre", True))
        Me.TryDataBinding(Me.txtNivel, New System.Windows.Forms.Binding("Text", Me, "Nivel", True))
        Me.TryDataBinding(Me.txtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.EntityName = "ObraCabecera"
        Me.ViewName = "vFrmMntoObras"
        Me.Name = "BdgObraFinca"
        Me.Text = "Obras de fincas"
        Me.PnlCabecera.ResumeLayout(False)
        Me.TabObras.ResumeLayout(False)
        Me.TabPageCabeceraObra.ResumeLayout(False)
        Me.FraFechas.ResumeLayout(False)
        Me.TabPageTrabajos.ResumeLayout(False)
        Me.pnlTrabajos.ResumeLayout(False)
        Me.TabTrabajos.ResumeLayout(False)
        Me.TabPagePrevistos.ResumeLayout(False)
        Me.FraTotalesPrev.ResumeLayout(False)
        Me.TabPageControl.ResumeLayout(False)
        Me.FraTotalesReal.ResumeLayout(False)
        Me.TabPageHitos.ResumeLayout(False)
        Me.pnlTotalesHitos.ResumeLayout(False)
        Me.pnlVerPrevistos.ResumeLayout(False)
        Me.pnlFichaTrabajoTop.ResumeLayout(False)
        Me.FraFechasTrabajo.ResumeLayout(False)
        Me.FraAvance.ResumeLayout(False)
        Me.TabPageVariosControl.ResumeLayout(False)
        Me.pnlConfigVerHitos.ResumeLayout(False)
        Me.pnlVerHitos.ResumeLayout(False)
        Me.pnlConfigVerTareas.ResumeLayout(False)
        Me.TabPageTareas.ResumeLayout(False)
        Me.pnlVerTareas.ResumeLayout(False)
        Me.pnlConfigVerOperarios.ResumeLayout(False)
        Me.TabPageOficios.ResumeLayout(False)
        Me.pnlVerOperarios.ResumeLayout(False)
        Me.pnlConfigVerPrevistos.ResumeLayout(False)
        Me.pnlConfigVerControl.ResumeLayout(False)
        Me.pnlVerControl.ResumeLayout(False)
        Me.pnlGridTrabajo.ResumeLayout(False)
        Me.pnlVerTrabajosGrid.ResumeLayout(False)
        Me.pnlConfigVerTrabajos.ResumeLayout(False)
        Me.pnlCliente.ResumeLayout(False)
        Me.FraArbol.ResumeLayout(False)
        Me.FraImportesTrabajoFicha.ResumeLayout(False)
        Me.pnlObservacines.ResumeLayout(False)
        Me.TabPageDetalleTrabajos.ResumeLayout(False)
        Me.pnlFichaTrabajo.ResumeLayout(False)
        Me.pnlFichaTrabajoFill.ResumeLayout(False)
        Me.FraImportesTrabajoGrid.ResumeLayout(False)
        Me.TabPrevistos.ResumeLayout(False)
        Me.TabPageMaterialesPrev.ResumeLayout(False)
        Me.TabPageModPrev.ResumeLayout(False)
        Me.TabPageCentrosPrev.ResumeLayout(False)
        Me.TabPageGastosPrev.ResumeLayout(False)
        Me.TabPageVariosPrev.ResumeLayout(False)
        Me.TabControl.ResumeLayout(False)
        Me.TabPageMaterialesControl.ResumeLayout(False)
        Me.TabPageModControl.ResumeLayout(False)
        Me.TabPageCentrosControl.ResumeLayout(False)
        Me.TabPageGastosControl.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

End Class
