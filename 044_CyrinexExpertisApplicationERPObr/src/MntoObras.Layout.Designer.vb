<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoObras

    '' The projects screen's layout: the project's tabs (header, works with their tree and their planned,
    '' control, milestone, task, worker and progress tabs, structure, costs, follow-up, certifications,
    '' characteristics and resources), the works' context menus, and the data each control and grid shows.
    Friend WithEvents TabPageCertificacionObra As Janus.Windows.UI.Tab.UITabPage

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoObras))
        Me.chkSeguroCambio = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.rbtNivelControl = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtVerProyectoCompleto = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.pnlTrabajosCompleto = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtImpUnitarioVta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TvwObraCompleta = New System.Windows.Forms.TreeView
        Me.ImageListTrabajoCompleto = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlTimeObras = New Cyrinex.Expertis.Engine.UI.Panel
        Me.RdTimeObras = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.CtrlTimeLineObras1 = New Cyrinex.Expertis.Application.ERP.CommonClasses.CtrlTimeLineObras
        Me.ntxPorcIncrDecrPerido = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.chkVerPorcentajes = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.GridAvanceTrabajo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.optCertificacionPorCapitulos = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtMonedaCliente = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.GridProveedores = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridCostes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.AdvIDObraPadre = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtURLContrato = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.MnuVerObras = New Janus.Windows.UI.CommandBars.UICommand("MnuVerObras")
        Me.MenuEstructura = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.GridMediciones = New Cyrinex.Expertis.Engine.UI.Grid
        Me.lblTotalMedicion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalMedicion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TabPageControlMediciones = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageMediciones = New Janus.Windows.UI.Tab.UITabPage
        Me.FraImportesMedicionesPrev = New Cyrinex.Expertis.Engine.UI.Frame
        Me.pnlCertificacionTrabajo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlLabelCertificacionTrabajo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblCertificacionTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pnlLabelObraCertificacion = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblCertificacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlCertificacion = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblQPrevPrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtQPrevTrabajo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblClaseObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxIDClase = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.TabPageProveedor = New Janus.Windows.UI.Tab.UITabPage
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraRetencion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFechaRetencion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaRetencion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblRetencion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtRetencion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTipoRetencion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoRetencion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblGridCostes = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNivel = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNivel = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblObraPadre = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNumeroPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNumeroPedido = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFechaObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaObra = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblURLContrato = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNumPresup = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNumPresup = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.PnlCabecera = New System.Windows.Forms.Panel
        Me.txtDescObra = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtNObra = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabObras = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageCabeceraObra = New Janus.Windows.UI.Tab.UITabPage
        Me.FraCondEconom = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblDiaPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCondicionPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFormaPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraClientes = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCodPostal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FraFechas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFin = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescTipoObra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDDiaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDCondicionPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDFormaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtCodPostal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.AdvIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaFin = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.pnlCliente = New System.Windows.Forms.Panel
        Me.txtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.AdvIDTipoObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TabPageTrabajos = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageCaracteristicas = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageRecursos = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageSeguimiento = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageEstructura = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageCoste = New Janus.Windows.UI.Tab.UITabPage
        Me.FraDireccion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GridRecursos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlTrabajos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.TabPageDetalleTrabajos = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPagePrevistos = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageControl = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageTareas = New Janus.Windows.UI.Tab.UITabPage
        Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.pnlVerPrevistos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraTotalesPrev = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblTotalPrevVenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalPrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraTotalesReal = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblTotalFacturado = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalFacturado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalPrevVenta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalReal = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalControl = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.GridCaracteristicas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlTotalesHitos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtRevPresup = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.CmbUrlContrato = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblBarra = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraTotalesObra = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtImpFactA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpRealA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalObrasA = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraImportes = New Cyrinex.Expertis.Engine.UI.Frame
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.lblCosteIndirecto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCosteDirecto = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtMargenRealVarios = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMargenRealGastos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMargenRealCentros = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMargenRealMod = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMargenRealMat = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPorcReal = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImpFactTrabajoA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpFact = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImpFactModA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpFactCentrosA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpFactGastosA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpFactVariosA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpFactMatA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpRealMatA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpRealVariosA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpRealGastosA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpRealCentrosA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpRealModA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpReal = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImpRealTrabajoA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPrevQTrabajoVentaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpVentaPrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImpPrevQModVentaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPrevQCentrosVentaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPrevQGastosVentaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPrevQVariosVentaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPrevQMatVentaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPorcPrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtMargenPrevMat = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMargenPrevMod = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMargenPrevCentro = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMargenPrevGastos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMargenPrevVarios = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblMaterialesA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImpPrevQMatA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Linea = New Janus.Windows.EditControls.UIGroupBox
        Me.lblVariosA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImpPrevQVariosA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblGastosA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImpPrevQGastosA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCentrosA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImpPrevQCentrosA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblModA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImpPrevQModA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCostePrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtMargenTrabajoPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalTrabajosA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImpPrevQTrabajoA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMargenRealTrabajo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpVencimientoA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblVencimientosA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtVencimientosA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoCoste = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtPrevVentaIndirecto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPrevDirecto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPrevIndirecto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPrevVentaDirecto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblQPrevResponsable = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblQReal = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtQReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtQPrevResponsable = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalVtoA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalVtoA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblDireccionObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDireccionObra = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblProvinciaObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtProvinciaObra = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCodPostalObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCodPostalObra = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPoblacionObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPoblacionObra = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabTrabajos = New Cyrinex.Expertis.Engine.UI.Tab
        Me.OpenDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.txtDescTrabajoPrev = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTrabajoPrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTrabajoPrev = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FraTotalObraPadre = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFwTotalObraPresup = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalObraReal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalObraPresupVta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalObraFacturado = New Cyrinex.Expertis.Engine.UI.Label
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblTotalObraHijaFacturado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalObraHijaReal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalObraHijaPresupVta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalObraHijaPresup = New Cyrinex.Expertis.Engine.UI.Label
        Me.tvwCostes = New System.Windows.Forms.TreeView
        Me.txtTotalCostePrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalCosteReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalCostePrevVta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalCosteFact = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.rbtVerGrid = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtVerFicha = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.TabPageHitos = New Janus.Windows.UI.Tab.UITabPage
        Me.AdvSubTipoTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipoTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FraSeguimiento = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtNivelTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNivelTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraFechasTrabajo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFechaFinTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaFinTrabajo = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaInicioTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaInicioTrabajo = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxIDCentroGestion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblNumPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNumPedido = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblSolapeAnt = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSolapeAnt = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblSecuencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSecuencia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDuracionPrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraAvance = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblAvanceCalculado = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAvanceCalculado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAvanceEstimado = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAvanceEstimado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblQCertificada = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtQCertificada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.chkNoAcumular = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkFacturable = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblTipoIVA = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDTipoIVA = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCambioA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCambioA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ulDescMoneda = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.rbtPorNivelTrabajos = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorTrabajosObra = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorNivelPrev = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorMultinivelTrabajos = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorMultinivelPrev = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtMultinivelControl = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.txtImpPrevVentaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPrevA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FraArbol = New Cyrinex.Expertis.Engine.UI.Frame
        Me.rbtMinimizarTree = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtMaximizarTree = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.lblEstadoDistintoDE = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEstadoDistintoDE = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.TvwTrabajos = New System.Windows.Forms.TreeView
        Me.cboTipoRetencionImpuestos = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoLinea = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoLinea = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblPeriodo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoPeriodo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtPeriodo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.GridCertificacionMedicion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.AdvSubSubTipoTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblSubSubTipoTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtMargenTrabajoFicha = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpUnitarioVta = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabCobrosPagos = New Cyrinex.Expertis.Engine.UI.Tab
        Me.pnlVerCertificacion = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblNumCertificacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.chkVerUltimaCertificacion = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.AdvSearchCertificacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TabTiposCertificacion = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UiTabCliente = New Janus.Windows.UI.Tab.UITabPage
        Me.UiTabProduccion = New Janus.Windows.UI.Tab.UITabPage
        Me.GridCertificacion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabClienteProduccion = New Janus.Windows.UI.Tab.UITabPage
        Me.cbxTipoCertificacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblVerCertificacionPor = New Cyrinex.Expertis.Engine.UI.Label
        Me.optCertificacionPorTrabajo = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.lblTipoFacturacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoFacturacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblUDMedida = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblQPrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCodTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxIDUDMedida = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblImpUnitario = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImpUnitario = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtQPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtDescTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTipoTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSubTipoTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCodTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlGridTrabajo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlFichaTrabajo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlFichaTrabajoTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtFacturadoTrabajo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtRealTrabajo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPrevistoVentaTrabajo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPrevistoTrabajo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPrevTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPrevVentaTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRealTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFactTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlFichaTrabajoFill = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtTextoTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTextoTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraImportesTrabajoFicha = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraImportesTrabajoGrid = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtFacturadoTrabajoGrid = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtRealTrabajoGrid = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPrevistoVentaTrabajoGrid = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPrevistoTrabajoGrid = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPrevTrabajoGrid = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPrevVentaTrabajoGrid = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRealTrabajoGrid = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFactTrabajoGrid = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCosteFacturado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtCosteReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtCostePrevVenta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtCostePrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtDuracionPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.rbtPrevObra = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.TabPrevistos = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageMaterialesPrev = New Janus.Windows.UI.Tab.UITabPage
        Me.GridMaterialPrev = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageModPrev = New Janus.Windows.UI.Tab.UITabPage
        Me.GridMODPrev = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageCentrosPrev = New Janus.Windows.UI.Tab.UITabPage
        Me.MnuGuion7 = New Janus.Windows.UI.CommandBars.UICommand("MnuGuion")
        Me.TabPageOficios = New Janus.Windows.UI.Tab.UITabPage
        Me.FraTotalObraPadreEstructura = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblTotalPrevEstructura = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalEstructuraPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalPrevEstructuraReal = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalEstructuraReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalPrevEstructuraVta = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalEstructuraPrevVta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalPrevEstructuraFacturado = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalEstructuraFact = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FraTotalSeleccionObra = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblTotalFacturadoTree = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalFacturadoTree = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalRealTree = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalRealTree = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalPrevVentaTree = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalPrevVentaTree = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalPrevTree = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalPrevTree = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.pnlTopEstructura = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbObraPadre = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblNivel2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblObraPadre2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNivelObra = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtCodTrabajoPadre = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.chkVerTrabajos = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.tvwEstructura = New System.Windows.Forms.TreeView
        Me.fra = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtTotalBeneficioIndustrial = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalCoefBaja = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalGastosGenerales = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.UiGroupBox3 = New Janus.Windows.EditControls.UIGroupBox
        Me.lblImporteIva = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalIva = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblBeneficioIndustrial = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtBeneficioIndustrial = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCoefBaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCoefBaja = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblGastosGenerales = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtGastosGenerales = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.pnlObservaciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTexto = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTOTALObraVenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImpPrevVentaABis = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TabPageAvance = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlVerAvance = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtDescTrabajoAvance = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTrabajoAvance = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTrabajoAvance = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.mnuAvanceTrabajo = New Janus.Windows.UI.CommandBars.UICommand("mnuAvanceTrabajo")
        Me.mnuADDPeriodosAvance = New Janus.Windows.UI.CommandBars.UICommand("mnuADDPeriodosAvance")
        Me.mnuActualizarAvanceReal = New Janus.Windows.UI.CommandBars.UICommand("mnuActualizarAvanceReal")
        Me.mnuRehacerPeriodos = New Janus.Windows.UI.CommandBars.UICommand("mnuRehacerPeriodos")
        Me.mnuADDPeriodosAvance1 = New Janus.Windows.UI.CommandBars.UICommand("mnuADDPeriodosAvance")
        Me.mnuActualizarAvanceReal1 = New Janus.Windows.UI.CommandBars.UICommand("mnuActualizarAvanceReal")
        Me.mnuRehacerPeriodos1 = New Janus.Windows.UI.CommandBars.UICommand("mnuRehacerPeriodos")
        Me.MnuGuion9 = New Janus.Windows.UI.CommandBars.UICommand("MnuGuion")
        Me.mnuAvanceTrabajo1 = New Janus.Windows.UI.CommandBars.UICommand("mnuAvanceTrabajo")
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaFinTrabajoAvance = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.GridCentrosPrev = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageGastosPrev = New Janus.Windows.UI.Tab.UITabPage
        Me.GridGastosPrev = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageVariosPrev = New Janus.Windows.UI.Tab.UITabPage
        Me.GridVariosPrev = New Cyrinex.Expertis.Engine.UI.Grid
        Me.rbtControlObra = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.pnlVerControl = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtDescTrabajoControl = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTrabajoControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTrabajoControl = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabControl = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageMaterialesControl = New Janus.Windows.UI.Tab.UITabPage
        Me.GridMaterialControl = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageModControl = New Janus.Windows.UI.Tab.UITabPage
        Me.GridMODControl = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageCentrosControl = New Janus.Windows.UI.Tab.UITabPage
        Me.GridCentroControl = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageGastosControl = New Janus.Windows.UI.Tab.UITabPage
        Me.GridGastosControl = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageVariosControl = New Janus.Windows.UI.Tab.UITabPage
        Me.GridTrabajos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridCertificacionTrabajo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.rbtMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.GridVariosControl = New Cyrinex.Expertis.Engine.UI.Grid
        Me.rbtHitosTrabajo = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtHitosObra = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.pnlVerHitos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtDescTrabajoHitos = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTrabajoHitos = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTrabajoHitos = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.GridVencimientos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.rbtTareasTrabajo = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtTareasObra = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.pnlVerTareas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtDescTrabajoTareas = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTrabajoTareas = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTrabajoTareas = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.GridTareas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.rbtOperariosTrabajo = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtOperariosObra = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.pnlVerOperarios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtDescTrabajoOperarios = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTrabajoOperarios = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTrabajoOperarios = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.GridOperariosTrabajo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.lblVerPrevistos = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblVerControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblVerHitos = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblVerTareas = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblVerOperarios = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlConfigVerPrevistos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlConfigVerControl = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlConfigVerHitos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlConfigVerTareas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlConfigVerOperarios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlVerTrabajosGrid = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtDescTrabajoGrid = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTrabajoGrid = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTrabajoGrid = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlConfigVerTrabajos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblVerTrabajos = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCentroGestionTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxCentroGestion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtMargenReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMargenPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblEstadoTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEstadoTrabajo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTrabajoPresup = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvTrabajoPresup = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIncremento = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIncremento = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.MnuNuevoTrabajo = New Janus.Windows.UI.CommandBars.UICommand("MnuNuevoTrabajo")
        Me.MenuObras = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.MnuNuevoTrabajoIncremento = New Janus.Windows.UI.CommandBars.UICommand("MnuNuevoTrabajoIncremento")
        Me.MnuGeneraVtos = New Janus.Windows.UI.CommandBars.UICommand("MnuGeneraVtos")
        Me.mnuNuevaTarea = New Janus.Windows.UI.CommandBars.UICommand("mnuNuevaTarea")
        Me.MnuDeleteTrabajo = New Janus.Windows.UI.CommandBars.UICommand("MnuDeleteTrabajo")
        Me.MnuDeleteIncremento = New Janus.Windows.UI.CommandBars.UICommand("MnuDeleteIncremento")
        Me.MnuAnalitica = New Janus.Windows.UI.CommandBars.UICommand("MnuAnalitica")
        Me.MnuADDIncremento = New Janus.Windows.UI.CommandBars.UICommand("MnuADDIncremento")
        Me.MnuNuevoConcepto = New Janus.Windows.UI.CommandBars.UICommand("MnuNuevoConcepto")
        Me.MnuDesgloseTrabajo = New Janus.Windows.UI.CommandBars.UICommand("MnuDesgloseTrabajo")
        Me.MnuVerFichaTrabajo = New Janus.Windows.UI.CommandBars.UICommand("MnuVerFichaTrabajo")
        Me.MnuTareasPred = New Janus.Windows.UI.CommandBars.UICommand("MnuTareasPred")
        Me.mnuGenerarCompras = New Janus.Windows.UI.CommandBars.UICommand("mnuGenerarCompras")
        Me.mnuExpedir = New Janus.Windows.UI.CommandBars.UICommand("mnuExpedir")
        Me.mnuFacturacion = New Janus.Windows.UI.CommandBars.UICommand("mnuFacturacion")
        Me.MnuNuevoTrabajo2 = New Janus.Windows.UI.CommandBars.UICommand("MnuNuevoTrabajo")
        Me.MnuNuevoTrabajoIncremento2 = New Janus.Windows.UI.CommandBars.UICommand("MnuNuevoTrabajoIncremento")
        Me.MnuGeneraVtos2 = New Janus.Windows.UI.CommandBars.UICommand("MnuGeneraVtos")
        Me.mnuNuevaTarea2 = New Janus.Windows.UI.CommandBars.UICommand("mnuNuevaTarea")
        Me.MnuDeleteTrabajo2 = New Janus.Windows.UI.CommandBars.UICommand("MnuDeleteTrabajo")
        Me.MnuDeleteIncremento2 = New Janus.Windows.UI.CommandBars.UICommand("MnuDeleteIncremento")
        Me.MnuADDIncremento2 = New Janus.Windows.UI.CommandBars.UICommand("MnuADDIncremento")
        Me.MnuDesgloseTrabajo2 = New Janus.Windows.UI.CommandBars.UICommand("MnuDesgloseTrabajo")
        Me.MnuVerFichaTrabajo2 = New Janus.Windows.UI.CommandBars.UICommand("MnuVerFichaTrabajo")
        Me.MnuTareasPred2 = New Janus.Windows.UI.CommandBars.UICommand("MnuTareasPred")
        Me.mnuGenerarCompras2 = New Janus.Windows.UI.CommandBars.UICommand("mnuGenerarCompras")
        Me.mnuExpedir2 = New Janus.Windows.UI.CommandBars.UICommand("mnuExpedir")
        Me.mnuFacturacion2 = New Janus.Windows.UI.CommandBars.UICommand("mnuFacturacion")
        Me.MnuGuion = New Janus.Windows.UI.CommandBars.UICommand("MnuGuion")
        Me.MnuGuion1 = New Janus.Windows.UI.CommandBars.UICommand("MnuGuion")
        Me.MnuGuion3 = New Janus.Windows.UI.CommandBars.UICommand("MnuGuion")
        Me.MnuGuion5 = New Janus.Windows.UI.CommandBars.UICommand("MnuGuion")
        Me.MnuGuion6 = New Janus.Windows.UI.CommandBars.UICommand("MnuGuion")
        Me.MnuNuevoConcepto1 = New Janus.Windows.UI.CommandBars.UICommand("MnuNuevoConcepto")
        Me.MnuGuion4 = New Janus.Windows.UI.CommandBars.UICommand("MnuGuion")
        Me.MnuVerObras1 = New Janus.Windows.UI.CommandBars.UICommand("MnuVerObras")
        Me.mnuPlanificador = New Janus.Windows.UI.CommandBars.UICommand("mnuPlanificador")
        Me.mnuPlanificador1 = New Janus.Windows.UI.CommandBars.UICommand("mnuPlanificador")
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaInicioTrabajoAvance = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.mnuVerDesviaciones = New Janus.Windows.UI.CommandBars.UICommand("mnuVerDesviaciones")
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.pnlVerTrabajosCompleto = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtDescTrabajoCompleto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTrabajoCompleto = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTrabajoCompleto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ImageListGrids = New System.Windows.Forms.ImageList(Me.components)
        Me.Separator6 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.pnlLeyendaAvance = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblPeriodosRecalculados = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlPeriodosRecalculados = New System.Windows.Forms.Panel
        Me.AdvIDMoneda = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.MnuGuion2 = New Janus.Windows.UI.CommandBars.UICommand("MnuGuion")
        Me.MnuAnalitica1 = New Janus.Windows.UI.CommandBars.UICommand("MnuAnalitica")
        Me.ImageListAvance = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuAltaDocumentos = New Janus.Windows.UI.CommandBars.UICommand("mnuAltaDocumentos")
        Me.mnuVincularDocumentos = New Janus.Windows.UI.CommandBars.UICommand("mnuVincularDocumentos")
        Me.mnuDocumentosRel = New Janus.Windows.UI.CommandBars.UICommand("mnuDocumentosRel")
        Me.mnuAltaDocumentos1 = New Janus.Windows.UI.CommandBars.UICommand("mnuAltaDocumentos")
        Me.mnuVincularDocumentos1 = New Janus.Windows.UI.CommandBars.UICommand("mnuVincularDocumentos")
        Me.mnuDocumentosRel1 = New Janus.Windows.UI.CommandBars.UICommand("mnuDocumentosRel")
        Me.chkPlanificarRecursosPorTareas = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.mnuArbolTrabajos = New Janus.Windows.UI.CommandBars.UICommand("mnuArbolTrabajos")
        Me.mnuArbolTrabajos1 = New Janus.Windows.UI.CommandBars.UICommand("mnuArbolTrabajos")
        Me.lblQUnitaria = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxQUnidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtCambioB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCambioB = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlConfigTipoMonedaHitos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblGestionMonedaHitos = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraPeriodificacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkPeriodificable = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblPeridoPeriodificacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoPeriodoPeriodificacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxPeriodoPeriodificacion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cbxTipoPeriodoPeriodificacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.chkAplicarSobreUltimo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblPorcIncrDecrPerido = New Cyrinex.Expertis.Engine.UI.Label
        Me.MnuGeneraVtosPeriodificados = New Janus.Windows.UI.CommandBars.UICommand("MnuGeneraVtosPeriodificados")
        Me.MnuGenerarTrabajosPeriodificados = New Janus.Windows.UI.CommandBars.UICommand("MnuGenerarTrabajosPeriodificados")
        Me.MnuPeriodificaciones = New Janus.Windows.UI.CommandBars.UICommand("MnuPeriodificaciones")
        Me.MnuGenerarTrabajosPeriodificados1 = New Janus.Windows.UI.CommandBars.UICommand("MnuGenerarTrabajosPeriodificados")
        Me.MnuGeneraVtosPeriodificados1 = New Janus.Windows.UI.CommandBars.UICommand("MnuGeneraVtosPeriodificados")
        Me.MnuGuion8 = New Janus.Windows.UI.CommandBars.UICommand("MnuGuion")
        Me.MnuPeriodificaciones1 = New Janus.Windows.UI.CommandBars.UICommand("MnuPeriodificaciones")
        Me.mnuVerDesviaciones1 = New Janus.Windows.UI.CommandBars.UICommand("mnuVerDesviaciones")
        Me.TabPageCertificacionObra = New Janus.Windows.UI.Tab.UITabPage
        Dim pnlTabPageCabeceraObra As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageTrabajos As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageEstructura As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageCoste As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageSeguimiento As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageCertificacionObra As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageCaracteristicas As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageRecursos As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageDetalleTrabajos As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPagePrevistos As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageControl As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageHitos As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageTareas As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageOficios As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageAvance As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageMaterialesPrev As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageModPrev As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageCentrosPrev As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageGastosPrev As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageVariosPrev As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageMediciones As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageMaterialesControl As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageModControl As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageCentrosControl As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageGastosControl As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageVariosControl As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageControlMediciones As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlUiTabCliente As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlUiTabProduccion As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlUiTabClienteProduccion As New System.Windows.Forms.FlowLayoutPanel
        Dim pnlTabPageProveedor As New System.Windows.Forms.FlowLayoutPanel
        Dim grpVer As New System.Windows.Forms.FlowLayoutPanel With {.Name = "grpVer", .AutoSize = True}
        Dim grpArbol As New System.Windows.Forms.FlowLayoutPanel With {.Name = "grpArbol", .AutoSize = True}
        Dim grpTrabajos As New System.Windows.Forms.FlowLayoutPanel With {.Name = "grpTrabajos", .AutoSize = True}
        Dim grpPrev As New System.Windows.Forms.FlowLayoutPanel With {.Name = "grpPrev", .AutoSize = True}
        Dim grpControl As New System.Windows.Forms.FlowLayoutPanel With {.Name = "grpControl", .AutoSize = True}
        Dim grpHitos As New System.Windows.Forms.FlowLayoutPanel With {.Name = "grpHitos", .AutoSize = True}
        Dim grpTareas As New System.Windows.Forms.FlowLayoutPanel With {.Name = "grpTareas", .AutoSize = True}
        Dim grpOperarios As New System.Windows.Forms.FlowLayoutPanel With {.Name = "grpOperarios", .AutoSize = True}
        Dim grpMoneda As New System.Windows.Forms.FlowLayoutPanel With {.Name = "grpMoneda", .AutoSize = True}
        Dim grpCertificacion As New System.Windows.Forms.FlowLayoutPanel With {.Name = "grpCertificacion", .AutoSize = True}
        Me.MainPanel.SuspendLayout()
        Me.SuspendLayout()
        Me.TabObras.Name = "TabObras"
        Me.TabObras.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabObras.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageCabeceraObra, Me.TabPageTrabajos, Me.TabPageEstructura, Me.TabPageCoste, Me.TabPageSeguimiento, Me.TabPageCertificacionObra, Me.TabPageCaracteristicas, Me.TabPageRecursos})
        Me.TabPageCabeceraObra.Key = "Cabecera"
        Me.TabPageCabeceraObra.Name = "TabPageCabeceraObra"
        Me.TabPageCabeceraObra.Text = "Cabecera"
        Me.TabPageTrabajos.Key = "Trabajos"
        Me.TabPageTrabajos.Name = "TabPageTrabajos"
        Me.TabPageTrabajos.Text = "Trabajos"
        Me.TabPageEstructura.Key = "Estructura"
        Me.TabPageEstructura.Name = "TabPageEstructura"
        Me.TabPageEstructura.Text = "Estructura"
        Me.TabPageCoste.Key = "Coste"
        Me.TabPageCoste.Name = "TabPageCoste"
        Me.TabPageCoste.Text = "Costes"
        Me.TabPageSeguimiento.Key = "Seguimiento"
        Me.TabPageSeguimiento.Name = "TabPageSeguimiento"
        Me.TabPageSeguimiento.Text = "Seguimiento"
        Me.TabPageCertificacionObra.Key = "Certificacion"
        Me.TabPageCertificacionObra.Name = "TabPageCertificacionObra"
        Me.TabPageCertificacionObra.Text = "Certificaciones"
        Me.TabPageCaracteristicas.Key = "Caracteristicas"
        Me.TabPageCaracteristicas.Name = "TabPageCaracteristicas"
        Me.TabPageCaracteristicas.Text = "Características"
        Me.TabPageRecursos.Key = "Recursos"
        Me.TabPageRecursos.Name = "TabPageRecursos"
        Me.TabPageRecursos.Text = "Recursos"
        Me.TabTrabajos.Name = "TabTrabajos"
        Me.TabTrabajos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabTrabajos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageDetalleTrabajos, Me.TabPagePrevistos, Me.TabPageControl, Me.TabPageHitos, Me.TabPageTareas, Me.TabPageOficios, Me.TabPageAvance})
        Me.TabPageDetalleTrabajos.Key = "Trabajos"
        Me.TabPageDetalleTrabajos.Name = "TabPageDetalleTrabajos"
        Me.TabPageDetalleTrabajos.Text = "Trabajos"
        Me.TabPagePrevistos.Key = "Previstos"
        Me.TabPagePrevistos.Name = "TabPagePrevistos"
        Me.TabPagePrevistos.Text = "Previstos"
        Me.TabPageControl.Key = "Control"
        Me.TabPageControl.Name = "TabPageControl"
        Me.TabPageControl.Text = "Control"
        Me.TabPageHitos.Key = "Hitos"
        Me.TabPageHitos.Name = "TabPageHitos"
        Me.TabPageHitos.Text = "Hitos"
        Me.TabPageTareas.Key = "Tareas"
        Me.TabPageTareas.Name = "TabPageTareas"
        Me.TabPageTareas.Text = "Tareas"
        Me.TabPageOficios.Key = "Oficios"
        Me.TabPageOficios.Name = "TabPageOficios"
        Me.TabPageOficios.Text = "Operarios"
        Me.TabPageAvance.Key = "Avance"
        Me.TabPageAvance.Name = "TabPageAvance"
        Me.TabPageAvance.Text = "Avance"
        Me.TabPrevistos.Name = "TabPrevistos"
        Me.TabPrevistos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPrevistos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageMaterialesPrev, Me.TabPageModPrev, Me.TabPageCentrosPrev, Me.TabPageGastosPrev, Me.TabPageVariosPrev, Me.TabPageMediciones})
        Me.TabPageMaterialesPrev.Key = "MaterialesPrev"
        Me.TabPageMaterialesPrev.Name = "TabPageMaterialesPrev"
        Me.TabPageMaterialesPrev.Text = "Materiales"
        Me.TabPageModPrev.Key = "ModPrev"
        Me.TabPageModPrev.Name = "TabPageModPrev"
        Me.TabPageModPrev.Text = "Mano de obra"
        Me.TabPageCentrosPrev.Key = "CentrosPrev"
        Me.TabPageCentrosPrev.Name = "TabPageCentrosPrev"
        Me.TabPageCentrosPrev.Text = "Centros"
        Me.TabPageGastosPrev.Key = "GastosPrev"
        Me.TabPageGastosPrev.Name = "TabPageGastosPrev"
        Me.TabPageGastosPrev.Text = "Gastos"
        Me.TabPageVariosPrev.Key = "VariosPrev"
        Me.TabPageVariosPrev.Name = "TabPageVariosPrev"
        Me.TabPageVariosPrev.Text = "Varios"
        Me.TabPageMediciones.Key = "Mediciones"
        Me.TabPageMediciones.Name = "TabPageMediciones"
        Me.TabPageMediciones.Text = "Mediciones"
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageMaterialesControl, Me.TabPageModControl, Me.TabPageCentrosControl, Me.TabPageGastosControl, Me.TabPageVariosControl, Me.TabPageControlMediciones})
        Me.TabPageMaterialesControl.Key = "MaterialesControl"
        Me.TabPageMaterialesControl.Name = "TabPageMaterialesControl"
        Me.TabPageMaterialesControl.Text = "Materiales"
        Me.TabPageModControl.Key = "ModControl"
        Me.TabPageModControl.Name = "TabPageModControl"
        Me.TabPageModControl.Text = "Mano de obra"
        Me.TabPageCentrosControl.Key = "CentrosControl"
        Me.TabPageCentrosControl.Name = "TabPageCentrosControl"
        Me.TabPageCentrosControl.Text = "Centros"
        Me.TabPageGastosControl.Key = "GastosControl"
        Me.TabPageGastosControl.Name = "TabPageGastosControl"
        Me.TabPageGastosControl.Text = "Gastos"
        Me.TabPageVariosControl.Key = "VariosControl"
        Me.TabPageVariosControl.Name = "TabPageVariosControl"
        Me.TabPageVariosControl.Text = "Varios"
        Me.TabPageControlMediciones.Key = "MedicionesCertificacion"
        Me.TabPageControlMediciones.Name = "TabPageControlMediciones"
        Me.TabPageControlMediciones.Text = "Mediciones"
        Me.TabTiposCertificacion.Name = "TabTiposCertificacion"
        Me.TabTiposCertificacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabTiposCertificacion.Height = 28
        Me.TabTiposCertificacion.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabCliente, Me.UiTabProduccion, Me.UiTabClienteProduccion})
        Me.UiTabCliente.Key = "Cliente"
        Me.UiTabCliente.Name = "UiTabCliente"
        Me.UiTabCliente.Text = "Cliente"
        Me.UiTabProduccion.Key = "Produccion"
        Me.UiTabProduccion.Name = "UiTabProduccion"
        Me.UiTabProduccion.Text = "Producción"
        Me.UiTabClienteProduccion.Key = "ClienteProduccion"
        Me.UiTabClienteProduccion.Name = "UiTabClienteProduccion"
        Me.UiTabClienteProduccion.Text = "Realizada"
        Me.TabCobrosPagos.Name = "TabCobrosPagos"
        Me.TabCobrosPagos.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TabCobrosPagos.Height = 200
        Me.TabCobrosPagos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageProveedor})
        Me.TabPageProveedor.Key = "Proveedor"
        Me.TabPageProveedor.Name = "TabPageProveedor"
        Me.TabPageProveedor.Text = "Proveedores"
        Me.GridTrabajos.Name = "GridTrabajos"
        Me.GridTrabajos.Dock = System.Windows.Forms.DockStyle.Fill
        Dim GridTrabajos_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridTrabajos_Layout.LayoutString = resources.GetString("GridTrabajos_Layout.LayoutString")
        Me.GridTrabajos.DesignTimeLayout = GridTrabajos_Layout
        Me.GridMaterialPrev.Name = "GridMaterialPrev"
        Me.GridMaterialPrev.Dock = System.Windows.Forms.DockStyle.Fill
        Dim GridMaterialPrev_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridMaterialPrev_Layout.LayoutString = resources.GetString("GridMaterialPrev_Layout.LayoutString")
        Me.GridMaterialPrev.DesignTimeLayout = GridMaterialPrev_Layout
        Me.GridMODPrev.Name = "GridMODPrev"
        Me.GridMODPrev.Dock = System.Windows.Forms.DockStyle.Fill
        Dim GridMODPrev_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridMODPrev_Layout.LayoutString = resources.GetString("GridMODPrev_Layout.LayoutString")
        Me.GridMODPrev.DesignTimeLayout = GridMODPrev_Layout
        Me.GridCentrosPrev.Name = "GridCentrosPrev"
        Me.GridCentrosPrev.Dock = System.Windows.Forms.DockStyle.Fill
        Dim GridCentrosPrev_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridCentrosPrev_Layout.LayoutString = resources.GetString("GridCentrosPrev_Layout.LayoutString")
        Me.GridCentrosPrev.DesignTimeLayout = GridCentrosPrev_Layout
        Me.GridGastosPrev.Name = "GridGastosPrev"
        Me.GridGastosPrev.Dock = System.Windows.Forms.DockStyle.Fill
        Dim GridGastosPrev_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridGastosPrev_Layout.LayoutString = resources.GetString("GridGastosPrev_Layout.LayoutString")
        Me.GridGastosPrev.DesignTimeLayout = GridGastosPrev_Layout
        Me.GridVariosPrev.Name = "GridVariosPrev"
        Me.GridVariosPrev.Dock = System.Windows.Forms.DockStyle.Fill
        Dim GridVariosPrev_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridVariosPrev_Layout.LayoutString = resources.GetString("GridVariosPrev_Layout.LayoutString")
        Me.GridVariosPrev.DesignTimeLayout = GridVariosPrev_Layout
        Me.GridMediciones.Name = "GridMediciones"
        Me.GridMediciones.Dock = System.Windows.Forms.DockStyle.Fill
        Dim GridMediciones_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridMediciones_Layout.LayoutString = resources.GetString("GridMediciones_Layout.LayoutString")
        Me.GridMediciones.DesignTimeLayout = GridMediciones_Layout
        Me.GridOperariosTrabajo.Name = "GridOperariosTrabajo"
        Me.GridOperariosTrabajo.Dock = System.Windows.Forms.DockStyle.Fill
        Dim GridOperariosTrabajo_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridOperariosTrabajo_Layout.LayoutString = resources.GetString("GridOperariosTrabajo_Layout.LayoutString")
        Me.GridOperariosTrabajo.DesignTimeLayout = GridOperariosTrabajo_Layout
        Me.GridAvanceTrabajo.Name = "GridAvanceTrabajo"
        Me.GridAvanceTrabajo.Dock = System.Windows.Forms.DockStyle.Fill
        Dim GridAvanceTrabajo_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridAvanceTrabajo_Layout.LayoutString = resources.GetString("GridAvanceTrabajo_Layout.LayoutString")
        Me.GridAvanceTrabajo.DesignTimeLayout = GridAvanceTrabajo_Layout
        Me.GridMaterialControl.Name = "GridMaterialControl"
        Me.GridMaterialControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMaterialControl.EntityName = "ObraMaterialControl"
        Me.GridMaterialControl.ViewName = "vFrmObraMaterialControl"
        Me.GridMaterialControl.PrimaryDataFields = "IDObra"
        Me.GridMaterialControl.SecondaryDataFields = "IDObra"
        Dim GridMaterialControl_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridMaterialControl_Layout.LayoutString = resources.GetString("GridMaterialControl_Layout.LayoutString")
        Me.GridMaterialControl.DesignTimeLayout = GridMaterialControl_Layout
        Me.GridMODControl.Name = "GridMODControl"
        Me.GridMODControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMODControl.EntityName = "ObraMODControl"
        Me.GridMODControl.ViewName = "vFrmObraMODControl"
        Me.GridMODControl.PrimaryDataFields = "IDObra"
        Me.GridMODControl.SecondaryDataFields = "IDObra"
        Dim GridMODControl_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridMODControl_Layout.LayoutString = resources.GetString("GridMODControl_Layout.LayoutString")
        Me.GridMODControl.DesignTimeLayout = GridMODControl_Layout
        Me.GridCentroControl.Name = "GridCentroControl"
        Me.GridCentroControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCentroControl.EntityName = "ObraCentroControl"
        Me.GridCentroControl.ViewName = "vFrmObraCentroControl"
        Me.GridCentroControl.PrimaryDataFields = "IDObra"
        Me.GridCentroControl.SecondaryDataFields = "IDObra"
        Dim GridCentroControl_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridCentroControl_Layout.LayoutString = resources.GetString("GridCentroControl_Layout.LayoutString")
        Me.GridCentroControl.DesignTimeLayout = GridCentroControl_Layout
        Me.GridGastosControl.Name = "GridGastosControl"
        Me.GridGastosControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridGastosControl.EntityName = "ObraGastoControl"
        Me.GridGastosControl.ViewName = "vFrmObraGastoControl"
        Me.GridGastosControl.PrimaryDataFields = "IDObra"
        Me.GridGastosControl.SecondaryDataFields = "IDObra"
        Dim GridGastosControl_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridGastosControl_Layout.LayoutString = resources.GetString("GridGastosControl_Layout.LayoutString")
        Me.GridGastosControl.DesignTimeLayout = GridGastosControl_Layout
        Me.GridVariosControl.Name = "GridVariosControl"
        Me.GridVariosControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVariosControl.EntityName = "ObraVariosControl"
        Me.GridVariosControl.ViewName = "vFrmObraVariosControl"
        Me.GridVariosControl.PrimaryDataFields = "IDObra"
        Me.GridVariosControl.SecondaryDataFields = "IDObra"
        Dim GridVariosControl_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridVariosControl_Layout.LayoutString = resources.GetString("GridVariosControl_Layout.LayoutString")
        Me.GridVariosControl.DesignTimeLayout = GridVariosControl_Layout
        Me.GridCertificacionMedicion.Name = "GridCertificacionMedicion"
        Me.GridCertificacionMedicion.Dock = System.Windows.Forms.DockStyle.Fill
        Dim GridCertificacionMedicion_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridCertificacionMedicion_Layout.LayoutString = resources.GetString("GridCertificacionMedicion_Layout.LayoutString")
        Me.GridCertificacionMedicion.DesignTimeLayout = GridCertificacionMedicion_Layout
        Me.GridVencimientos.Name = "GridVencimientos"
        Me.GridVencimientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVencimientos.EntityName = "ObraTrabajoFacturacion"
        Me.GridVencimientos.ViewName = "vFrmObraTrabajoFacturacion"
        Me.GridVencimientos.PrimaryDataFields = "IDObra"
        Me.GridVencimientos.SecondaryDataFields = "IDObra"
        Dim GridVencimientos_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridVencimientos_Layout.LayoutString = resources.GetString("GridVencimientos_Layout.LayoutString")
        Me.GridVencimientos.DesignTimeLayout = GridVencimientos_Layout
        Me.GridTareas.Name = "GridTareas"
        Me.GridTareas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridTareas.EntityName = "ObraTarea"
        Me.GridTareas.ViewName = "vFrmObraTareas"
        Me.GridTareas.PrimaryDataFields = "IDObra"
        Me.GridTareas.SecondaryDataFields = "IDObra"
        Dim GridTareas_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridTareas_Layout.LayoutString = resources.GetString("GridTareas_Layout.LayoutString")
        Me.GridTareas.DesignTimeLayout = GridTareas_Layout
        Me.GridCertificacion.Name = "GridCertificacion"
        Me.GridCertificacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCertificacion.EntityName = "ObraCertificacion"
        Me.GridCertificacion.ViewName = "vFrmObraCertificacion"
        Me.GridCertificacion.PrimaryDataFields = "IDObra"
        Me.GridCertificacion.SecondaryDataFields = "IDObra"
        Dim GridCertificacion_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridCertificacion_Layout.LayoutString = resources.GetString("GridCertificacion_Layout.LayoutString")
        Me.GridCertificacion.DesignTimeLayout = GridCertificacion_Layout
        Me.GridCertificacionTrabajo.Name = "GridCertificacionTrabajo"
        Me.GridCertificacionTrabajo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GridCertificacionTrabajo.Height = 180
        Dim GridCertificacionTrabajo_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridCertificacionTrabajo_Layout.LayoutString = resources.GetString("GridCertificacionTrabajo_Layout.LayoutString")
        Me.GridCertificacionTrabajo.DesignTimeLayout = GridCertificacionTrabajo_Layout
        Me.GridCaracteristicas.Name = "GridCaracteristicas"
        Me.GridCaracteristicas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCaracteristicas.EntityName = "ObraCaracteristica"
        Me.GridCaracteristicas.ViewName = "tbObraCaracteristica"
        Me.GridCaracteristicas.PrimaryDataFields = "IDObra"
        Me.GridCaracteristicas.SecondaryDataFields = "IDObra"
        Dim GridCaracteristicas_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridCaracteristicas_Layout.LayoutString = resources.GetString("GridCaracteristicas_Layout.LayoutString")
        Me.GridCaracteristicas.DesignTimeLayout = GridCaracteristicas_Layout
        Me.GridRecursos.Name = "GridRecursos"
        Me.GridRecursos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridRecursos.EntityName = "ObraOperario"
        Me.GridRecursos.ViewName = "vFrmObraOperario"
        Me.GridRecursos.PrimaryDataFields = "IDObra"
        Me.GridRecursos.SecondaryDataFields = "IDObra"
        Dim GridRecursos_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridRecursos_Layout.LayoutString = resources.GetString("GridRecursos_Layout.LayoutString")
        Me.GridRecursos.DesignTimeLayout = GridRecursos_Layout
        Me.GridProveedores.Name = "GridProveedores"
        Me.GridProveedores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridProveedores.EntityName = "ObraProveedor"
        Me.GridProveedores.ViewName = "tbObraProveedor"
        Me.GridProveedores.PrimaryDataFields = "IDObra"
        Me.GridProveedores.SecondaryDataFields = "IDObra"
        Dim GridProveedores_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridProveedores_Layout.LayoutString = resources.GetString("GridProveedores_Layout.LayoutString")
        Me.GridProveedores.DesignTimeLayout = GridProveedores_Layout
        Me.GridCostes.Name = "GridCostes"
        Me.GridCostes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GridCostes.Height = 180
        Dim GridCostes_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridCostes_Layout.LayoutString = resources.GetString("GridCostes_Layout.LayoutString")
        Me.GridCostes.DesignTimeLayout = GridCostes_Layout
        Me.TvwTrabajos.Name = "TvwTrabajos"
        Me.TvwTrabajos.Dock = System.Windows.Forms.DockStyle.Left
        Me.TvwTrabajos.Width = 260
        Me.tvwEstructura.Name = "tvwEstructura"
        Me.tvwEstructura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwCostes.Name = "tvwCostes"
        Me.tvwCostes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TvwObraCompleta.Name = "TvwObraCompleta"
        Me.TvwObraCompleta.Dock = System.Windows.Forms.DockStyle.Right
        Me.TvwObraCompleta.Width = 260
        Me.chkSeguroCambio.Name = "chkSeguroCambio"
        Me.chkSeguroCambio.Text = "Seguro Cambio"
        Me.chkSeguroCambio.Size = New System.Drawing.Size(150, 21)
        Me.rbtNivelControl.Name = "rbtNivelControl"
        Me.rbtNivelControl.Text = "Nivel Control"
        Me.rbtNivelControl.Size = New System.Drawing.Size(150, 21)
        Me.rbtVerProyectoCompleto.Name = "rbtVerProyectoCompleto"
        Me.rbtVerProyectoCompleto.Text = "Ver Proyecto Completo"
        Me.rbtVerProyectoCompleto.Size = New System.Drawing.Size(150, 21)
        Me.pnlTrabajosCompleto.Name = "pnlTrabajosCompleto"
        Me.pnlTrabajosCompleto.Size = New System.Drawing.Size(200, 24)
        Me.txtImpUnitarioVta.Name = "txtImpUnitarioVta"
        Me.txtImpUnitarioVta.Size = New System.Drawing.Size(150, 21)
        Me.txtImpUnitarioVta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.PnlTimeObras.Name = "PnlTimeObras"
        Me.PnlTimeObras.Size = New System.Drawing.Size(200, 24)
        Me.RdTimeObras.Name = "RdTimeObras"
        Me.RdTimeObras.Text = "Rd Time Obras"
        Me.RdTimeObras.Size = New System.Drawing.Size(150, 21)
        Me.CtrlTimeLineObras1.Name = "CtrlTimeLineObras1"
        Me.CtrlTimeLineObras1.Size = New System.Drawing.Size(200, 24)
        Me.ntxPorcIncrDecrPerido.Name = "ntxPorcIncrDecrPerido"
        Me.ntxPorcIncrDecrPerido.Size = New System.Drawing.Size(150, 21)
        Me.ntxPorcIncrDecrPerido.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.chkVerPorcentajes.Name = "chkVerPorcentajes"
        Me.chkVerPorcentajes.Text = "Ver Porcentajes"
        Me.chkVerPorcentajes.Size = New System.Drawing.Size(150, 21)
        Me.optCertificacionPorCapitulos.Name = "optCertificacionPorCapitulos"
        Me.optCertificacionPorCapitulos.Text = "Certificacion Por Capitulos"
        Me.optCertificacionPorCapitulos.Size = New System.Drawing.Size(150, 21)
        Me.rbtMonedaCliente.Name = "rbtMonedaCliente"
        Me.rbtMonedaCliente.Text = "Moneda Cliente"
        Me.rbtMonedaCliente.Size = New System.Drawing.Size(150, 21)
        Me.AdvIDObraPadre.Name = "AdvIDObraPadre"
        Me.AdvIDObraPadre.Size = New System.Drawing.Size(150, 21)
        Me.txtURLContrato.Name = "txtURLContrato"
        Me.txtURLContrato.Size = New System.Drawing.Size(150, 21)
        Me.lblTotalMedicion.Name = "lblTotalMedicion"
        Me.lblTotalMedicion.Text = "Total Medicion"
        Me.lblTotalMedicion.Size = New System.Drawing.Size(110, 21)
        Me.txtTotalMedicion.Name = "txtTotalMedicion"
        Me.txtTotalMedicion.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalMedicion.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.FraImportesMedicionesPrev.Name = "FraImportesMedicionesPrev"
        Me.FraImportesMedicionesPrev.Text = "Importes Mediciones Prev"
        Me.FraImportesMedicionesPrev.Size = New System.Drawing.Size(200, 24)
        Me.pnlCertificacionTrabajo.Name = "pnlCertificacionTrabajo"
        Me.pnlCertificacionTrabajo.Size = New System.Drawing.Size(200, 24)
        Me.pnlLabelCertificacionTrabajo.Name = "pnlLabelCertificacionTrabajo"
        Me.pnlLabelCertificacionTrabajo.Size = New System.Drawing.Size(200, 24)
        Me.lblCertificacionTrabajo.Name = "lblCertificacionTrabajo"
        Me.lblCertificacionTrabajo.Text = "Certificacion Trabajo"
        Me.lblCertificacionTrabajo.Size = New System.Drawing.Size(110, 21)
        Me.Splitter2.Name = "Splitter2"
        Me.pnlLabelObraCertificacion.Name = "pnlLabelObraCertificacion"
        Me.pnlLabelObraCertificacion.Size = New System.Drawing.Size(200, 24)
        Me.lblCertificacion.Name = "lblCertificacion"
        Me.lblCertificacion.Text = "Certificacion"
        Me.lblCertificacion.Size = New System.Drawing.Size(110, 21)
        Me.pnlCertificacion.Name = "pnlCertificacion"
        Me.pnlCertificacion.Size = New System.Drawing.Size(200, 24)
        Me.lblQPrevPrev.Name = "lblQPrevPrev"
        Me.lblQPrevPrev.Text = "QPrev Prev"
        Me.lblQPrevPrev.Size = New System.Drawing.Size(110, 21)
        Me.txtQPrevTrabajo.Name = "txtQPrevTrabajo"
        Me.txtQPrevTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.txtQPrevTrabajo.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblClaseObra.Name = "lblClaseObra"
        Me.lblClaseObra.Text = "Clase Obra"
        Me.lblClaseObra.Size = New System.Drawing.Size(110, 21)
        Me.cbxIDClase.Name = "cbxIDClase"
        Me.cbxIDClase.Size = New System.Drawing.Size(150, 21)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 24)
        Me.FraRetencion.Name = "FraRetencion"
        Me.FraRetencion.Text = "Retencion"
        Me.FraRetencion.Size = New System.Drawing.Size(200, 24)
        Me.lblFechaRetencion.Name = "lblFechaRetencion"
        Me.lblFechaRetencion.Text = "Fecha Retencion"
        Me.lblFechaRetencion.Size = New System.Drawing.Size(110, 21)
        Me.cbxFechaRetencion.Name = "cbxFechaRetencion"
        Me.cbxFechaRetencion.Size = New System.Drawing.Size(150, 21)
        Me.lblRetencion.Name = "lblRetencion"
        Me.lblRetencion.Text = "Retencion"
        Me.lblRetencion.Size = New System.Drawing.Size(110, 21)
        Me.txtRetencion.Name = "txtRetencion"
        Me.txtRetencion.Size = New System.Drawing.Size(150, 21)
        Me.txtRetencion.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblTipoRetencion.Name = "lblTipoRetencion"
        Me.lblTipoRetencion.Text = "Tipo Retencion"
        Me.lblTipoRetencion.Size = New System.Drawing.Size(110, 21)
        Me.cbxTipoRetencion.Name = "cbxTipoRetencion"
        Me.cbxTipoRetencion.Size = New System.Drawing.Size(150, 21)
        Me.lblGridCostes.Name = "lblGridCostes"
        Me.lblGridCostes.Text = "Grid Costes"
        Me.lblGridCostes.Size = New System.Drawing.Size(110, 21)
        Me.lblNivel.Name = "lblNivel"
        Me.lblNivel.Text = "Nivel"
        Me.lblNivel.Size = New System.Drawing.Size(110, 21)
        Me.txtNivel.Name = "txtNivel"
        Me.txtNivel.Size = New System.Drawing.Size(150, 21)
        Me.lblObraPadre.Name = "lblObraPadre"
        Me.lblObraPadre.Text = "Obra Padre"
        Me.lblObraPadre.Size = New System.Drawing.Size(110, 21)
        Me.lblNumeroPedido.Name = "lblNumeroPedido"
        Me.lblNumeroPedido.Text = "Numero Pedido"
        Me.lblNumeroPedido.Size = New System.Drawing.Size(110, 21)
        Me.txtNumeroPedido.Name = "txtNumeroPedido"
        Me.txtNumeroPedido.Size = New System.Drawing.Size(150, 21)
        Me.lblFechaObra.Name = "lblFechaObra"
        Me.lblFechaObra.Text = "Fecha Obra"
        Me.lblFechaObra.Size = New System.Drawing.Size(110, 21)
        Me.cbxFechaObra.Name = "cbxFechaObra"
        Me.cbxFechaObra.Size = New System.Drawing.Size(150, 21)
        Me.lblURLContrato.Name = "lblURLContrato"
        Me.lblURLContrato.Text = "URLContrato"
        Me.lblURLContrato.Size = New System.Drawing.Size(110, 21)
        Me.lblNumPresup.Name = "lblNumPresup"
        Me.lblNumPresup.Text = "Num Presup"
        Me.lblNumPresup.Size = New System.Drawing.Size(110, 21)
        Me.txtNumPresup.Name = "txtNumPresup"
        Me.txtNumPresup.Size = New System.Drawing.Size(150, 21)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(200, 24)
        Me.txtDescObra.Name = "txtDescObra"
        Me.txtDescObra.Size = New System.Drawing.Size(150, 21)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.Size = New System.Drawing.Size(150, 21)
        Me.txtNObra.Name = "txtNObra"
        Me.txtNObra.Size = New System.Drawing.Size(150, 21)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Text = "Estado"
        Me.lblEstado.Size = New System.Drawing.Size(110, 21)
        Me.lblObra.Name = "lblObra"
        Me.lblObra.Text = "Obra"
        Me.lblObra.Size = New System.Drawing.Size(110, 21)
        Me.FraCondEconom.Name = "FraCondEconom"
        Me.FraCondEconom.Text = "Cond Econom"
        Me.FraCondEconom.Size = New System.Drawing.Size(200, 24)
        Me.lblDiaPago.Name = "lblDiaPago"
        Me.lblDiaPago.Text = "Dia Pago"
        Me.lblDiaPago.Size = New System.Drawing.Size(110, 21)
        Me.lblCondicionPago.Name = "lblCondicionPago"
        Me.lblCondicionPago.Text = "Condicion Pago"
        Me.lblCondicionPago.Size = New System.Drawing.Size(110, 21)
        Me.lblFormaPago.Name = "lblFormaPago"
        Me.lblFormaPago.Text = "Forma Pago"
        Me.lblFormaPago.Size = New System.Drawing.Size(110, 21)
        Me.lblMoneda.Name = "lblMoneda"
        Me.lblMoneda.Text = "Moneda"
        Me.lblMoneda.Size = New System.Drawing.Size(110, 21)
        Me.FraClientes.Name = "FraClientes"
        Me.FraClientes.Text = "Clientes"
        Me.FraClientes.Size = New System.Drawing.Size(200, 24)
        Me.lblPoblacion.Name = "lblPoblacion"
        Me.lblPoblacion.Text = "Poblacion"
        Me.lblPoblacion.Size = New System.Drawing.Size(110, 21)
        Me.lblCodPostal.Name = "lblCodPostal"
        Me.lblCodPostal.Text = "Cod Postal"
        Me.lblCodPostal.Size = New System.Drawing.Size(110, 21)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Text = "Provincia"
        Me.lblProvincia.Size = New System.Drawing.Size(110, 21)
        Me.lblDireccion.Name = "lblDireccion"
        Me.lblDireccion.Text = "Direccion"
        Me.lblDireccion.Size = New System.Drawing.Size(110, 21)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Text = "Cliente"
        Me.lblCliente.Size = New System.Drawing.Size(110, 21)
        Me.ulDescCliente.Name = "ulDescCliente"
        Me.ulDescCliente.Text = "Desc Cliente"
        Me.ulDescCliente.Size = New System.Drawing.Size(110, 21)
        Me.FraFechas.Name = "FraFechas"
        Me.FraFechas.Text = "Fechas"
        Me.FraFechas.Size = New System.Drawing.Size(200, 24)
        Me.lblFechaInicio.Name = "lblFechaInicio"
        Me.lblFechaInicio.Text = "Fecha Inicio"
        Me.lblFechaInicio.Size = New System.Drawing.Size(110, 21)
        Me.lblFechaFin.Name = "lblFechaFin"
        Me.lblFechaFin.Text = "Fecha Fin"
        Me.lblFechaFin.Size = New System.Drawing.Size(110, 21)
        Me.lblTipoObra.Name = "lblTipoObra"
        Me.lblTipoObra.Text = "Tipo Obra"
        Me.lblTipoObra.Size = New System.Drawing.Size(110, 21)
        Me.ulDescTipoObra.Name = "ulDescTipoObra"
        Me.ulDescTipoObra.Text = "Desc Tipo Obra"
        Me.ulDescTipoObra.Size = New System.Drawing.Size(110, 21)
        Me.AdvIDDiaPago.Name = "AdvIDDiaPago"
        Me.AdvIDDiaPago.Size = New System.Drawing.Size(150, 21)
        Me.AdvIDCondicionPago.Name = "AdvIDCondicionPago"
        Me.AdvIDCondicionPago.Size = New System.Drawing.Size(150, 21)
        Me.AdvIDFormaPago.Name = "AdvIDFormaPago"
        Me.AdvIDFormaPago.Size = New System.Drawing.Size(150, 21)
        Me.txtCodPostal.Name = "txtCodPostal"
        Me.txtCodPostal.Size = New System.Drawing.Size(150, 21)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(150, 21)
        Me.AdvIDCliente.Name = "AdvIDCliente"
        Me.AdvIDCliente.Size = New System.Drawing.Size(150, 21)
        Me.cbxFechaInicio.Name = "cbxFechaInicio"
        Me.cbxFechaInicio.Size = New System.Drawing.Size(150, 21)
        Me.cbxFechaFin.Name = "cbxFechaFin"
        Me.cbxFechaFin.Size = New System.Drawing.Size(150, 21)
        Me.pnlCliente.Name = "pnlCliente"
        Me.pnlCliente.Size = New System.Drawing.Size(200, 24)
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.Size = New System.Drawing.Size(150, 21)
        Me.AdvIDTipoObra.Name = "AdvIDTipoObra"
        Me.AdvIDTipoObra.Size = New System.Drawing.Size(150, 21)
        Me.FraDireccion.Name = "FraDireccion"
        Me.FraDireccion.Text = "Direccion"
        Me.FraDireccion.Size = New System.Drawing.Size(200, 24)
        Me.pnlTrabajos.Name = "pnlTrabajos"
        Me.pnlTrabajos.Size = New System.Drawing.Size(200, 24)
        Me.Splitter1.Name = "Splitter1"
        Me.FraCriterios.Name = "FraCriterios"
        Me.FraCriterios.Text = "Criterios"
        Me.FraCriterios.Size = New System.Drawing.Size(200, 24)
        Me.pnlVerPrevistos.Name = "pnlVerPrevistos"
        Me.pnlVerPrevistos.Size = New System.Drawing.Size(200, 24)
        Me.FraTotalesPrev.Name = "FraTotalesPrev"
        Me.FraTotalesPrev.Text = "Totales Prev"
        Me.FraTotalesPrev.Size = New System.Drawing.Size(200, 24)
        Me.lblTotalPrevVenta.Name = "lblTotalPrevVenta"
        Me.lblTotalPrevVenta.Text = "Total Prev Venta"
        Me.lblTotalPrevVenta.Size = New System.Drawing.Size(110, 21)
        Me.lblTotalPrev.Name = "lblTotalPrev"
        Me.lblTotalPrev.Text = "Total Prev"
        Me.lblTotalPrev.Size = New System.Drawing.Size(110, 21)
        Me.FraTotalesReal.Name = "FraTotalesReal"
        Me.FraTotalesReal.Text = "Totales Real"
        Me.FraTotalesReal.Size = New System.Drawing.Size(200, 24)
        Me.lblTotalFacturado.Name = "lblTotalFacturado"
        Me.lblTotalFacturado.Text = "Total Facturado"
        Me.lblTotalFacturado.Size = New System.Drawing.Size(110, 21)
        Me.txtTotalFacturado.Name = "txtTotalFacturado"
        Me.txtTotalFacturado.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalFacturado.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtTotalPrevVenta.Name = "txtTotalPrevVenta"
        Me.txtTotalPrevVenta.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalPrevVenta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblTotalReal.Name = "lblTotalReal"
        Me.lblTotalReal.Text = "Total Real"
        Me.lblTotalReal.Size = New System.Drawing.Size(110, 21)
        Me.txtTotalReal.Name = "txtTotalReal"
        Me.txtTotalReal.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalReal.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtTotalPrev.Name = "txtTotalPrev"
        Me.txtTotalPrev.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalPrev.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblTotalControl.Name = "lblTotalControl"
        Me.lblTotalControl.Text = "Total Control"
        Me.lblTotalControl.Size = New System.Drawing.Size(110, 21)
        Me.txtTotalControl.Name = "txtTotalControl"
        Me.txtTotalControl.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalControl.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.pnlTotalesHitos.Name = "pnlTotalesHitos"
        Me.pnlTotalesHitos.Size = New System.Drawing.Size(200, 24)
        Me.txtRevPresup.Name = "txtRevPresup"
        Me.txtRevPresup.Size = New System.Drawing.Size(150, 21)
        Me.CmbUrlContrato.Name = "CmbUrlContrato"
        Me.CmbUrlContrato.Text = "Cmb Url Contrato"
        Me.CmbUrlContrato.Size = New System.Drawing.Size(150, 21)
        Me.LblBarra.Name = "LblBarra"
        Me.LblBarra.Text = "Lbl Barra"
        Me.LblBarra.Size = New System.Drawing.Size(110, 21)
        Me.FraTotalesObra.Name = "FraTotalesObra"
        Me.FraTotalesObra.Text = "Totales Obra"
        Me.FraTotalesObra.Size = New System.Drawing.Size(200, 24)
        Me.txtImpFactA.Name = "txtImpFactA"
        Me.txtImpFactA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpFactA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtImpRealA.Name = "txtImpRealA"
        Me.txtImpRealA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpRealA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblTotalObrasA.Name = "lblTotalObrasA"
        Me.lblTotalObrasA.Text = "Total Obras A"
        Me.lblTotalObrasA.Size = New System.Drawing.Size(110, 21)
        Me.FraImportes.Name = "FraImportes"
        Me.FraImportes.Text = "Importes"
        Me.FraImportes.Size = New System.Drawing.Size(200, 24)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Text = "Group Box1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(200, 24)
        Me.lblCosteIndirecto.Name = "lblCosteIndirecto"
        Me.lblCosteIndirecto.Text = "Coste Indirecto"
        Me.lblCosteIndirecto.Size = New System.Drawing.Size(110, 21)
        Me.lblCosteDirecto.Name = "lblCosteDirecto"
        Me.lblCosteDirecto.Text = "Coste Directo"
        Me.lblCosteDirecto.Size = New System.Drawing.Size(110, 21)
        Me.txtMargenRealVarios.Name = "txtMargenRealVarios"
        Me.txtMargenRealVarios.Size = New System.Drawing.Size(150, 21)
        Me.txtMargenRealVarios.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtMargenRealGastos.Name = "txtMargenRealGastos"
        Me.txtMargenRealGastos.Size = New System.Drawing.Size(150, 21)
        Me.txtMargenRealGastos.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtMargenRealCentros.Name = "txtMargenRealCentros"
        Me.txtMargenRealCentros.Size = New System.Drawing.Size(150, 21)
        Me.txtMargenRealCentros.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtMargenRealMod.Name = "txtMargenRealMod"
        Me.txtMargenRealMod.Size = New System.Drawing.Size(150, 21)
        Me.txtMargenRealMod.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtMargenRealMat.Name = "txtMargenRealMat"
        Me.txtMargenRealMat.Size = New System.Drawing.Size(150, 21)
        Me.txtMargenRealMat.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblPorcReal.Name = "lblPorcReal"
        Me.lblPorcReal.Text = "Porc Real"
        Me.lblPorcReal.Size = New System.Drawing.Size(110, 21)
        Me.txtImpFactTrabajoA.Name = "txtImpFactTrabajoA"
        Me.txtImpFactTrabajoA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpFactTrabajoA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblImpFact.Name = "lblImpFact"
        Me.lblImpFact.Text = "Imp Fact"
        Me.lblImpFact.Size = New System.Drawing.Size(110, 21)
        Me.txtImpFactModA.Name = "txtImpFactModA"
        Me.txtImpFactModA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpFactModA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtImpFactCentrosA.Name = "txtImpFactCentrosA"
        Me.txtImpFactCentrosA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpFactCentrosA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtImpFactGastosA.Name = "txtImpFactGastosA"
        Me.txtImpFactGastosA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpFactGastosA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtImpFactVariosA.Name = "txtImpFactVariosA"
        Me.txtImpFactVariosA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpFactVariosA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtImpFactMatA.Name = "txtImpFactMatA"
        Me.txtImpFactMatA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpFactMatA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtImpRealMatA.Name = "txtImpRealMatA"
        Me.txtImpRealMatA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpRealMatA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtImpRealVariosA.Name = "txtImpRealVariosA"
        Me.txtImpRealVariosA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpRealVariosA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtImpRealGastosA.Name = "txtImpRealGastosA"
        Me.txtImpRealGastosA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpRealGastosA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtImpRealCentrosA.Name = "txtImpRealCentrosA"
        Me.txtImpRealCentrosA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpRealCentrosA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtImpRealModA.Name = "txtImpRealModA"
        Me.txtImpRealModA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpRealModA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblImpReal.Name = "lblImpReal"
        Me.lblImpReal.Text = "Imp Real"
        Me.lblImpReal.Size = New System.Drawing.Size(110, 21)
        Me.txtImpRealTrabajoA.Name = "txtImpRealTrabajoA"
        Me.txtImpRealTrabajoA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpRealTrabajoA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtImpPrevQTrabajoVentaA.Name = "txtImpPrevQTrabajoVentaA"
        Me.txtImpPrevQTrabajoVentaA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpPrevQTrabajoVentaA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblImpVentaPrev.Name = "lblImpVentaPrev"
        Me.lblImpVentaPrev.Text = "Imp Venta Prev"
        Me.lblImpVentaPrev.Size = New System.Drawing.Size(110, 21)
        Me.txtImpPrevQModVentaA.Name = "txtImpPrevQModVentaA"
        Me.txtImpPrevQModVentaA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpPrevQModVentaA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtImpPrevQCentrosVentaA.Name = "txtImpPrevQCentrosVentaA"
        Me.txtImpPrevQCentrosVentaA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpPrevQCentrosVentaA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtImpPrevQGastosVentaA.Name = "txtImpPrevQGastosVentaA"
        Me.txtImpPrevQGastosVentaA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpPrevQGastosVentaA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtImpPrevQVariosVentaA.Name = "txtImpPrevQVariosVentaA"
        Me.txtImpPrevQVariosVentaA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpPrevQVariosVentaA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtImpPrevQMatVentaA.Name = "txtImpPrevQMatVentaA"
        Me.txtImpPrevQMatVentaA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpPrevQMatVentaA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblPorcPrev.Name = "lblPorcPrev"
        Me.lblPorcPrev.Text = "Porc Prev"
        Me.lblPorcPrev.Size = New System.Drawing.Size(110, 21)
        Me.txtMargenPrevMat.Name = "txtMargenPrevMat"
        Me.txtMargenPrevMat.Size = New System.Drawing.Size(150, 21)
        Me.txtMargenPrevMat.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtMargenPrevMod.Name = "txtMargenPrevMod"
        Me.txtMargenPrevMod.Size = New System.Drawing.Size(150, 21)
        Me.txtMargenPrevMod.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtMargenPrevCentro.Name = "txtMargenPrevCentro"
        Me.txtMargenPrevCentro.Size = New System.Drawing.Size(150, 21)
        Me.txtMargenPrevCentro.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtMargenPrevGastos.Name = "txtMargenPrevGastos"
        Me.txtMargenPrevGastos.Size = New System.Drawing.Size(150, 21)
        Me.txtMargenPrevGastos.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtMargenPrevVarios.Name = "txtMargenPrevVarios"
        Me.txtMargenPrevVarios.Size = New System.Drawing.Size(150, 21)
        Me.txtMargenPrevVarios.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblMaterialesA.Name = "lblMaterialesA"
        Me.lblMaterialesA.Text = "Materiales A"
        Me.lblMaterialesA.Size = New System.Drawing.Size(110, 21)
        Me.txtImpPrevQMatA.Name = "txtImpPrevQMatA"
        Me.txtImpPrevQMatA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpPrevQMatA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.Linea.Name = "Linea"
        Me.Linea.Text = "Linea"
        Me.Linea.Size = New System.Drawing.Size(200, 24)
        Me.lblVariosA.Name = "lblVariosA"
        Me.lblVariosA.Text = "Varios A"
        Me.lblVariosA.Size = New System.Drawing.Size(110, 21)
        Me.txtImpPrevQVariosA.Name = "txtImpPrevQVariosA"
        Me.txtImpPrevQVariosA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpPrevQVariosA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblGastosA.Name = "lblGastosA"
        Me.lblGastosA.Text = "Gastos A"
        Me.lblGastosA.Size = New System.Drawing.Size(110, 21)
        Me.txtImpPrevQGastosA.Name = "txtImpPrevQGastosA"
        Me.txtImpPrevQGastosA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpPrevQGastosA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblCentrosA.Name = "lblCentrosA"
        Me.lblCentrosA.Text = "Centros A"
        Me.lblCentrosA.Size = New System.Drawing.Size(110, 21)
        Me.txtImpPrevQCentrosA.Name = "txtImpPrevQCentrosA"
        Me.txtImpPrevQCentrosA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpPrevQCentrosA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblModA.Name = "lblModA"
        Me.lblModA.Text = "Mod A"
        Me.lblModA.Size = New System.Drawing.Size(110, 21)
        Me.txtImpPrevQModA.Name = "txtImpPrevQModA"
        Me.txtImpPrevQModA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpPrevQModA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblCostePrev.Name = "lblCostePrev"
        Me.lblCostePrev.Text = "Coste Prev"
        Me.lblCostePrev.Size = New System.Drawing.Size(110, 21)
        Me.txtMargenTrabajoPrev.Name = "txtMargenTrabajoPrev"
        Me.txtMargenTrabajoPrev.Size = New System.Drawing.Size(150, 21)
        Me.txtMargenTrabajoPrev.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblTotalTrabajosA.Name = "lblTotalTrabajosA"
        Me.lblTotalTrabajosA.Text = "Total Trabajos A"
        Me.lblTotalTrabajosA.Size = New System.Drawing.Size(110, 21)
        Me.txtImpPrevQTrabajoA.Name = "txtImpPrevQTrabajoA"
        Me.txtImpPrevQTrabajoA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpPrevQTrabajoA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtMargenRealTrabajo.Name = "txtMargenRealTrabajo"
        Me.txtMargenRealTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.txtMargenRealTrabajo.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtImpVencimientoA.Name = "txtImpVencimientoA"
        Me.txtImpVencimientoA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpVencimientoA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblVencimientosA.Name = "lblVencimientosA"
        Me.lblVencimientosA.Text = "Vencimientos A"
        Me.lblVencimientosA.Size = New System.Drawing.Size(110, 21)
        Me.txtVencimientosA.Name = "txtVencimientosA"
        Me.txtVencimientosA.Size = New System.Drawing.Size(150, 21)
        Me.txtVencimientosA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 21)
        Me.cbxTipoCoste.Name = "cbxTipoCoste"
        Me.cbxTipoCoste.Size = New System.Drawing.Size(150, 21)
        Me.txtPrevVentaIndirecto.Name = "txtPrevVentaIndirecto"
        Me.txtPrevVentaIndirecto.Size = New System.Drawing.Size(150, 21)
        Me.txtPrevVentaIndirecto.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtPrevDirecto.Name = "txtPrevDirecto"
        Me.txtPrevDirecto.Size = New System.Drawing.Size(150, 21)
        Me.txtPrevDirecto.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtPrevIndirecto.Name = "txtPrevIndirecto"
        Me.txtPrevIndirecto.Size = New System.Drawing.Size(150, 21)
        Me.txtPrevIndirecto.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtPrevVentaDirecto.Name = "txtPrevVentaDirecto"
        Me.txtPrevVentaDirecto.Size = New System.Drawing.Size(150, 21)
        Me.txtPrevVentaDirecto.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblQPrevResponsable.Name = "lblQPrevResponsable"
        Me.lblQPrevResponsable.Text = "QPrev Responsable"
        Me.lblQPrevResponsable.Size = New System.Drawing.Size(110, 21)
        Me.lblQReal.Name = "lblQReal"
        Me.lblQReal.Text = "QReal"
        Me.lblQReal.Size = New System.Drawing.Size(110, 21)
        Me.txtQReal.Name = "txtQReal"
        Me.txtQReal.Size = New System.Drawing.Size(150, 21)
        Me.txtQReal.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtQPrevResponsable.Name = "txtQPrevResponsable"
        Me.txtQPrevResponsable.Size = New System.Drawing.Size(150, 21)
        Me.txtQPrevResponsable.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblTotalVtoA.Name = "lblTotalVtoA"
        Me.lblTotalVtoA.Text = "Total Vto A"
        Me.lblTotalVtoA.Size = New System.Drawing.Size(110, 21)
        Me.txtTotalVtoA.Name = "txtTotalVtoA"
        Me.txtTotalVtoA.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalVtoA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblTotalA.Name = "lblTotalA"
        Me.lblTotalA.Text = "Total A"
        Me.lblTotalA.Size = New System.Drawing.Size(110, 21)
        Me.txtTotalA.Name = "txtTotalA"
        Me.txtTotalA.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblDireccionObra.Name = "lblDireccionObra"
        Me.lblDireccionObra.Text = "Direccion Obra"
        Me.lblDireccionObra.Size = New System.Drawing.Size(110, 21)
        Me.txtDireccionObra.Name = "txtDireccionObra"
        Me.txtDireccionObra.Size = New System.Drawing.Size(150, 21)
        Me.lblProvinciaObra.Name = "lblProvinciaObra"
        Me.lblProvinciaObra.Text = "Provincia Obra"
        Me.lblProvinciaObra.Size = New System.Drawing.Size(110, 21)
        Me.txtProvinciaObra.Name = "txtProvinciaObra"
        Me.txtProvinciaObra.Size = New System.Drawing.Size(150, 21)
        Me.lblCodPostalObra.Name = "lblCodPostalObra"
        Me.lblCodPostalObra.Text = "Cod Postal Obra"
        Me.lblCodPostalObra.Size = New System.Drawing.Size(110, 21)
        Me.txtCodPostalObra.Name = "txtCodPostalObra"
        Me.txtCodPostalObra.Size = New System.Drawing.Size(150, 21)
        Me.lblPoblacionObra.Name = "lblPoblacionObra"
        Me.lblPoblacionObra.Text = "Poblacion Obra"
        Me.lblPoblacionObra.Size = New System.Drawing.Size(110, 21)
        Me.txtPoblacionObra.Name = "txtPoblacionObra"
        Me.txtPoblacionObra.Size = New System.Drawing.Size(150, 21)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(150, 21)
        Me.txtDescTrabajoPrev.Name = "txtDescTrabajoPrev"
        Me.txtDescTrabajoPrev.Size = New System.Drawing.Size(150, 21)
        Me.lblTrabajoPrev.Name = "lblTrabajoPrev"
        Me.lblTrabajoPrev.Text = "Trabajo Prev"
        Me.lblTrabajoPrev.Size = New System.Drawing.Size(110, 21)
        Me.txtTrabajoPrev.Name = "txtTrabajoPrev"
        Me.txtTrabajoPrev.Size = New System.Drawing.Size(150, 21)
        Me.FraTotalObraPadre.Name = "FraTotalObraPadre"
        Me.FraTotalObraPadre.Text = "Total Obra Padre"
        Me.FraTotalObraPadre.Size = New System.Drawing.Size(200, 24)
        Me.lblFwTotalObraPresup.Name = "lblFwTotalObraPresup"
        Me.lblFwTotalObraPresup.Text = "Fw Total Obra Presup"
        Me.lblFwTotalObraPresup.Size = New System.Drawing.Size(110, 21)
        Me.lblTotalObraReal.Name = "lblTotalObraReal"
        Me.lblTotalObraReal.Text = "Total Obra Real"
        Me.lblTotalObraReal.Size = New System.Drawing.Size(110, 21)
        Me.lblTotalObraPresupVta.Name = "lblTotalObraPresupVta"
        Me.lblTotalObraPresupVta.Text = "Total Obra Presup Vta"
        Me.lblTotalObraPresupVta.Size = New System.Drawing.Size(110, 21)
        Me.lblTotalObraFacturado.Name = "lblTotalObraFacturado"
        Me.lblTotalObraFacturado.Text = "Total Obra Facturado"
        Me.lblTotalObraFacturado.Size = New System.Drawing.Size(110, 21)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Text = "me1"
        Me.Frame1.Size = New System.Drawing.Size(200, 24)
        Me.lblTotalObraHijaFacturado.Name = "lblTotalObraHijaFacturado"
        Me.lblTotalObraHijaFacturado.Text = "Total Obra Hija Facturado"
        Me.lblTotalObraHijaFacturado.Size = New System.Drawing.Size(110, 21)
        Me.lblTotalObraHijaReal.Name = "lblTotalObraHijaReal"
        Me.lblTotalObraHijaReal.Text = "Total Obra Hija Real"
        Me.lblTotalObraHijaReal.Size = New System.Drawing.Size(110, 21)
        Me.lblTotalObraHijaPresupVta.Name = "lblTotalObraHijaPresupVta"
        Me.lblTotalObraHijaPresupVta.Text = "Total Obra Hija Presup Vta"
        Me.lblTotalObraHijaPresupVta.Size = New System.Drawing.Size(110, 21)
        Me.lblTotalObraHijaPresup.Name = "lblTotalObraHijaPresup"
        Me.lblTotalObraHijaPresup.Text = "Total Obra Hija Presup"
        Me.lblTotalObraHijaPresup.Size = New System.Drawing.Size(110, 21)
        Me.txtTotalCostePrev.Name = "txtTotalCostePrev"
        Me.txtTotalCostePrev.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalCostePrev.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtTotalCosteReal.Name = "txtTotalCosteReal"
        Me.txtTotalCosteReal.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalCosteReal.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtTotalCostePrevVta.Name = "txtTotalCostePrevVta"
        Me.txtTotalCostePrevVta.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalCostePrevVta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtTotalCosteFact.Name = "txtTotalCosteFact"
        Me.txtTotalCosteFact.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalCosteFact.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.rbtVerGrid.Name = "rbtVerGrid"
        Me.rbtVerGrid.Text = "Ver Grid"
        Me.rbtVerGrid.Size = New System.Drawing.Size(150, 21)
        Me.rbtVerFicha.Name = "rbtVerFicha"
        Me.rbtVerFicha.Text = "Ver Ficha"
        Me.rbtVerFicha.Size = New System.Drawing.Size(150, 21)
        Me.AdvSubTipoTrabajo.Name = "AdvSubTipoTrabajo"
        Me.AdvSubTipoTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.AdvTipoTrabajo.Name = "AdvTipoTrabajo"
        Me.AdvTipoTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.FraSeguimiento.Name = "FraSeguimiento"
        Me.FraSeguimiento.Text = "Seguimiento"
        Me.FraSeguimiento.Size = New System.Drawing.Size(200, 24)
        Me.txtNivelTrabajo.Name = "txtNivelTrabajo"
        Me.txtNivelTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.lblNivelTrabajo.Name = "lblNivelTrabajo"
        Me.lblNivelTrabajo.Text = "Nivel Trabajo"
        Me.lblNivelTrabajo.Size = New System.Drawing.Size(110, 21)
        Me.FraFechasTrabajo.Name = "FraFechasTrabajo"
        Me.FraFechasTrabajo.Text = "Fechas Trabajo"
        Me.FraFechasTrabajo.Size = New System.Drawing.Size(200, 24)
        Me.lblFechaFinTrabajo.Name = "lblFechaFinTrabajo"
        Me.lblFechaFinTrabajo.Text = "Fecha Fin Trabajo"
        Me.lblFechaFinTrabajo.Size = New System.Drawing.Size(110, 21)
        Me.cbxFechaFinTrabajo.Name = "cbxFechaFinTrabajo"
        Me.cbxFechaFinTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.lblFechaInicioTrabajo.Name = "lblFechaInicioTrabajo"
        Me.lblFechaInicioTrabajo.Text = "Fecha Inicio Trabajo"
        Me.lblFechaInicioTrabajo.Size = New System.Drawing.Size(110, 21)
        Me.cbxFechaInicioTrabajo.Name = "cbxFechaInicioTrabajo"
        Me.cbxFechaInicioTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.cbxIDCentroGestion.Name = "cbxIDCentroGestion"
        Me.cbxIDCentroGestion.Size = New System.Drawing.Size(150, 21)
        Me.lblNumPedido.Name = "lblNumPedido"
        Me.lblNumPedido.Text = "Num Pedido"
        Me.lblNumPedido.Size = New System.Drawing.Size(110, 21)
        Me.txtNumPedido.Name = "txtNumPedido"
        Me.txtNumPedido.Size = New System.Drawing.Size(150, 21)
        Me.lblSolapeAnt.Name = "lblSolapeAnt"
        Me.lblSolapeAnt.Text = "Solape Ant"
        Me.lblSolapeAnt.Size = New System.Drawing.Size(110, 21)
        Me.txtSolapeAnt.Name = "txtSolapeAnt"
        Me.txtSolapeAnt.Size = New System.Drawing.Size(150, 21)
        Me.lblSecuencia.Name = "lblSecuencia"
        Me.lblSecuencia.Text = "Secuencia"
        Me.lblSecuencia.Size = New System.Drawing.Size(110, 21)
        Me.txtSecuencia.Name = "txtSecuencia"
        Me.txtSecuencia.Size = New System.Drawing.Size(150, 21)
        Me.lblDuracionPrev.Name = "lblDuracionPrev"
        Me.lblDuracionPrev.Text = "Duracion Prev"
        Me.lblDuracionPrev.Size = New System.Drawing.Size(110, 21)
        Me.FraAvance.Name = "FraAvance"
        Me.FraAvance.Text = "Avance"
        Me.FraAvance.Size = New System.Drawing.Size(200, 24)
        Me.lblAvanceCalculado.Name = "lblAvanceCalculado"
        Me.lblAvanceCalculado.Text = "Avance Calculado"
        Me.lblAvanceCalculado.Size = New System.Drawing.Size(110, 21)
        Me.txtAvanceCalculado.Name = "txtAvanceCalculado"
        Me.txtAvanceCalculado.Size = New System.Drawing.Size(150, 21)
        Me.txtAvanceCalculado.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblAvanceEstimado.Name = "lblAvanceEstimado"
        Me.lblAvanceEstimado.Text = "Avance Estimado"
        Me.lblAvanceEstimado.Size = New System.Drawing.Size(110, 21)
        Me.txtAvanceEstimado.Name = "txtAvanceEstimado"
        Me.txtAvanceEstimado.Size = New System.Drawing.Size(150, 21)
        Me.txtAvanceEstimado.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblIDArticulo.Name = "lblIDArticulo"
        Me.lblIDArticulo.Text = "IDArticulo"
        Me.lblIDArticulo.Size = New System.Drawing.Size(110, 21)
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(150, 21)
        Me.lblQCertificada.Name = "lblQCertificada"
        Me.lblQCertificada.Text = "QCertificada"
        Me.lblQCertificada.Size = New System.Drawing.Size(110, 21)
        Me.txtQCertificada.Name = "txtQCertificada"
        Me.txtQCertificada.Size = New System.Drawing.Size(150, 21)
        Me.txtQCertificada.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.chkNoAcumular.Name = "chkNoAcumular"
        Me.chkNoAcumular.Text = "No Acumular"
        Me.chkNoAcumular.Size = New System.Drawing.Size(150, 21)
        Me.chkFacturable.Name = "chkFacturable"
        Me.chkFacturable.Text = "Facturable"
        Me.chkFacturable.Size = New System.Drawing.Size(150, 21)
        Me.lblTipoIVA.Name = "lblTipoIVA"
        Me.lblTipoIVA.Text = "Tipo IVA"
        Me.lblTipoIVA.Size = New System.Drawing.Size(110, 21)
        Me.AdvIDTipoIVA.Name = "AdvIDTipoIVA"
        Me.AdvIDTipoIVA.Size = New System.Drawing.Size(150, 21)
        Me.lblCambioA.Name = "lblCambioA"
        Me.lblCambioA.Text = "Cambio A"
        Me.lblCambioA.Size = New System.Drawing.Size(110, 21)
        Me.txtCambioA.Name = "txtCambioA"
        Me.txtCambioA.Size = New System.Drawing.Size(150, 21)
        Me.txtCambioA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.ulDescMoneda.Name = "ulDescMoneda"
        Me.ulDescMoneda.Text = "Desc Moneda"
        Me.ulDescMoneda.Size = New System.Drawing.Size(110, 21)
        Me.rbtPorNivelTrabajos.Name = "rbtPorNivelTrabajos"
        Me.rbtPorNivelTrabajos.Text = "Por Nivel Trabajos"
        Me.rbtPorNivelTrabajos.Size = New System.Drawing.Size(150, 21)
        Me.rbtPorTrabajosObra.Name = "rbtPorTrabajosObra"
        Me.rbtPorTrabajosObra.Text = "Por Trabajos Obra"
        Me.rbtPorTrabajosObra.Size = New System.Drawing.Size(150, 21)
        Me.rbtPorNivelPrev.Name = "rbtPorNivelPrev"
        Me.rbtPorNivelPrev.Text = "Por Nivel Prev"
        Me.rbtPorNivelPrev.Size = New System.Drawing.Size(150, 21)
        Me.rbtPorMultinivelTrabajos.Name = "rbtPorMultinivelTrabajos"
        Me.rbtPorMultinivelTrabajos.Text = "Por Multinivel Trabajos"
        Me.rbtPorMultinivelTrabajos.Size = New System.Drawing.Size(150, 21)
        Me.rbtPorMultinivelPrev.Name = "rbtPorMultinivelPrev"
        Me.rbtPorMultinivelPrev.Text = "Por Multinivel Prev"
        Me.rbtPorMultinivelPrev.Size = New System.Drawing.Size(150, 21)
        Me.rbtMultinivelControl.Name = "rbtMultinivelControl"
        Me.rbtMultinivelControl.Text = "Multinivel Control"
        Me.rbtMultinivelControl.Size = New System.Drawing.Size(150, 21)
        Me.txtImpPrevVentaA.Name = "txtImpPrevVentaA"
        Me.txtImpPrevVentaA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpPrevVentaA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtImpPrevA.Name = "txtImpPrevA"
        Me.txtImpPrevA.Size = New System.Drawing.Size(150, 21)
        Me.txtImpPrevA.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.FraArbol.Name = "FraArbol"
        Me.FraArbol.Text = "Arbol"
        Me.FraArbol.Size = New System.Drawing.Size(200, 24)
        Me.rbtMinimizarTree.Name = "rbtMinimizarTree"
        Me.rbtMinimizarTree.Text = "Minimizar Tree"
        Me.rbtMinimizarTree.Size = New System.Drawing.Size(150, 21)
        Me.rbtMaximizarTree.Name = "rbtMaximizarTree"
        Me.rbtMaximizarTree.Text = "Maximizar Tree"
        Me.rbtMaximizarTree.Size = New System.Drawing.Size(150, 21)
        Me.lblEstadoDistintoDE.Name = "lblEstadoDistintoDE"
        Me.lblEstadoDistintoDE.Text = "Estado Distinto DE"
        Me.lblEstadoDistintoDE.Size = New System.Drawing.Size(110, 21)
        Me.cbxEstadoDistintoDE.Name = "cbxEstadoDistintoDE"
        Me.cbxEstadoDistintoDE.Size = New System.Drawing.Size(150, 21)
        Me.cboTipoRetencionImpuestos.Name = "cboTipoRetencionImpuestos"
        Me.cboTipoRetencionImpuestos.Size = New System.Drawing.Size(150, 21)
        Me.lblTipoLinea.Name = "lblTipoLinea"
        Me.lblTipoLinea.Text = "Tipo Linea"
        Me.lblTipoLinea.Size = New System.Drawing.Size(110, 21)
        Me.cbxTipoLinea.Name = "cbxTipoLinea"
        Me.cbxTipoLinea.Size = New System.Drawing.Size(150, 21)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Text = "Periodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(110, 21)
        Me.cbxTipoPeriodo.Name = "cbxTipoPeriodo"
        Me.cbxTipoPeriodo.Size = New System.Drawing.Size(150, 21)
        Me.txtPeriodo.Name = "txtPeriodo"
        Me.txtPeriodo.Size = New System.Drawing.Size(150, 21)
        Me.AdvSubSubTipoTrabajo.Name = "AdvSubSubTipoTrabajo"
        Me.AdvSubSubTipoTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.lblSubSubTipoTrabajo.Name = "lblSubSubTipoTrabajo"
        Me.lblSubSubTipoTrabajo.Text = "Sub Sub Tipo Trabajo"
        Me.lblSubSubTipoTrabajo.Size = New System.Drawing.Size(110, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 21)
        Me.txtMargenTrabajoFicha.Name = "txtMargenTrabajoFicha"
        Me.txtMargenTrabajoFicha.Size = New System.Drawing.Size(150, 21)
        Me.txtMargenTrabajoFicha.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblImpUnitarioVta.Name = "lblImpUnitarioVta"
        Me.lblImpUnitarioVta.Text = "Imp Unitario Vta"
        Me.lblImpUnitarioVta.Size = New System.Drawing.Size(110, 21)
        Me.pnlVerCertificacion.Name = "pnlVerCertificacion"
        Me.pnlVerCertificacion.Size = New System.Drawing.Size(200, 24)
        Me.lblNumCertificacion.Name = "lblNumCertificacion"
        Me.lblNumCertificacion.Text = "Num Certificacion"
        Me.lblNumCertificacion.Size = New System.Drawing.Size(110, 21)
        Me.chkVerUltimaCertificacion.Name = "chkVerUltimaCertificacion"
        Me.chkVerUltimaCertificacion.Text = "Ver Ultima Certificacion"
        Me.chkVerUltimaCertificacion.Size = New System.Drawing.Size(150, 21)
        Me.AdvSearchCertificacion.Name = "AdvSearchCertificacion"
        Me.AdvSearchCertificacion.Size = New System.Drawing.Size(150, 21)
        Me.cbxTipoCertificacion.Name = "cbxTipoCertificacion"
        Me.cbxTipoCertificacion.Size = New System.Drawing.Size(150, 21)
        Me.lblVerCertificacionPor.Name = "lblVerCertificacionPor"
        Me.lblVerCertificacionPor.Text = "Ver Certificacion Por"
        Me.lblVerCertificacionPor.Size = New System.Drawing.Size(110, 21)
        Me.optCertificacionPorTrabajo.Name = "optCertificacionPorTrabajo"
        Me.optCertificacionPorTrabajo.Text = "Certificacion Por Trabajo"
        Me.optCertificacionPorTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.lblTipoFacturacion.Name = "lblTipoFacturacion"
        Me.lblTipoFacturacion.Text = "Tipo Facturacion"
        Me.lblTipoFacturacion.Size = New System.Drawing.Size(110, 21)
        Me.cbxTipoFacturacion.Name = "cbxTipoFacturacion"
        Me.cbxTipoFacturacion.Size = New System.Drawing.Size(150, 21)
        Me.lblUDMedida.Name = "lblUDMedida"
        Me.lblUDMedida.Text = "UDMedida"
        Me.lblUDMedida.Size = New System.Drawing.Size(110, 21)
        Me.lblQPrev.Name = "lblQPrev"
        Me.lblQPrev.Text = "QPrev"
        Me.lblQPrev.Size = New System.Drawing.Size(110, 21)
        Me.lblCodTrabajo.Name = "lblCodTrabajo"
        Me.lblCodTrabajo.Text = "Cod Trabajo"
        Me.lblCodTrabajo.Size = New System.Drawing.Size(110, 21)
        Me.cbxIDUDMedida.Name = "cbxIDUDMedida"
        Me.cbxIDUDMedida.Size = New System.Drawing.Size(150, 21)
        Me.lblImpUnitario.Name = "lblImpUnitario"
        Me.lblImpUnitario.Text = "Imp Unitario"
        Me.lblImpUnitario.Size = New System.Drawing.Size(110, 21)
        Me.txtImpUnitario.Name = "txtImpUnitario"
        Me.txtImpUnitario.Size = New System.Drawing.Size(150, 21)
        Me.txtImpUnitario.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtQPrev.Name = "txtQPrev"
        Me.txtQPrev.Size = New System.Drawing.Size(150, 21)
        Me.txtQPrev.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtDescTrabajo.Name = "txtDescTrabajo"
        Me.txtDescTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.lblTipoTrabajo.Name = "lblTipoTrabajo"
        Me.lblTipoTrabajo.Text = "Tipo Trabajo"
        Me.lblTipoTrabajo.Size = New System.Drawing.Size(110, 21)
        Me.lblSubTipoTrabajo.Name = "lblSubTipoTrabajo"
        Me.lblSubTipoTrabajo.Text = "Sub Tipo Trabajo"
        Me.lblSubTipoTrabajo.Size = New System.Drawing.Size(110, 21)
        Me.txtCodTrabajo.Name = "txtCodTrabajo"
        Me.txtCodTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.pnlGridTrabajo.Name = "pnlGridTrabajo"
        Me.pnlGridTrabajo.Size = New System.Drawing.Size(200, 24)
        Me.pnlFichaTrabajo.Name = "pnlFichaTrabajo"
        Me.pnlFichaTrabajo.Size = New System.Drawing.Size(200, 24)
        Me.pnlFichaTrabajoTop.Name = "pnlFichaTrabajoTop"
        Me.pnlFichaTrabajoTop.Size = New System.Drawing.Size(200, 24)
        Me.txtFacturadoTrabajo.Name = "txtFacturadoTrabajo"
        Me.txtFacturadoTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.txtFacturadoTrabajo.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtRealTrabajo.Name = "txtRealTrabajo"
        Me.txtRealTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.txtRealTrabajo.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtPrevistoVentaTrabajo.Name = "txtPrevistoVentaTrabajo"
        Me.txtPrevistoVentaTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.txtPrevistoVentaTrabajo.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtPrevistoTrabajo.Name = "txtPrevistoTrabajo"
        Me.txtPrevistoTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.txtPrevistoTrabajo.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblPrevTrabajo.Name = "lblPrevTrabajo"
        Me.lblPrevTrabajo.Text = "Prev Trabajo"
        Me.lblPrevTrabajo.Size = New System.Drawing.Size(110, 21)
        Me.lblPrevVentaTrabajo.Name = "lblPrevVentaTrabajo"
        Me.lblPrevVentaTrabajo.Text = "Prev Venta Trabajo"
        Me.lblPrevVentaTrabajo.Size = New System.Drawing.Size(110, 21)
        Me.lblRealTrabajo.Name = "lblRealTrabajo"
        Me.lblRealTrabajo.Text = "Real Trabajo"
        Me.lblRealTrabajo.Size = New System.Drawing.Size(110, 21)
        Me.lblFactTrabajo.Name = "lblFactTrabajo"
        Me.lblFactTrabajo.Text = "Fact Trabajo"
        Me.lblFactTrabajo.Size = New System.Drawing.Size(110, 21)
        Me.pnlFichaTrabajoFill.Name = "pnlFichaTrabajoFill"
        Me.pnlFichaTrabajoFill.Size = New System.Drawing.Size(200, 24)
        Me.txtTextoTrabajo.Name = "txtTextoTrabajo"
        Me.txtTextoTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.lblTextoTrabajo.Name = "lblTextoTrabajo"
        Me.lblTextoTrabajo.Text = "Texto Trabajo"
        Me.lblTextoTrabajo.Size = New System.Drawing.Size(110, 21)
        Me.FraImportesTrabajoFicha.Name = "FraImportesTrabajoFicha"
        Me.FraImportesTrabajoFicha.Text = "Importes Trabajo Ficha"
        Me.FraImportesTrabajoFicha.Size = New System.Drawing.Size(200, 24)
        Me.FraImportesTrabajoGrid.Name = "FraImportesTrabajoGrid"
        Me.FraImportesTrabajoGrid.Text = "Importes Trabajo Grid"
        Me.FraImportesTrabajoGrid.Size = New System.Drawing.Size(200, 24)
        Me.txtFacturadoTrabajoGrid.Name = "txtFacturadoTrabajoGrid"
        Me.txtFacturadoTrabajoGrid.Size = New System.Drawing.Size(150, 21)
        Me.txtFacturadoTrabajoGrid.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtRealTrabajoGrid.Name = "txtRealTrabajoGrid"
        Me.txtRealTrabajoGrid.Size = New System.Drawing.Size(150, 21)
        Me.txtRealTrabajoGrid.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtPrevistoVentaTrabajoGrid.Name = "txtPrevistoVentaTrabajoGrid"
        Me.txtPrevistoVentaTrabajoGrid.Size = New System.Drawing.Size(150, 21)
        Me.txtPrevistoVentaTrabajoGrid.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtPrevistoTrabajoGrid.Name = "txtPrevistoTrabajoGrid"
        Me.txtPrevistoTrabajoGrid.Size = New System.Drawing.Size(150, 21)
        Me.txtPrevistoTrabajoGrid.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblPrevTrabajoGrid.Name = "lblPrevTrabajoGrid"
        Me.lblPrevTrabajoGrid.Text = "Prev Trabajo Grid"
        Me.lblPrevTrabajoGrid.Size = New System.Drawing.Size(110, 21)
        Me.lblPrevVentaTrabajoGrid.Name = "lblPrevVentaTrabajoGrid"
        Me.lblPrevVentaTrabajoGrid.Text = "Prev Venta Trabajo Grid"
        Me.lblPrevVentaTrabajoGrid.Size = New System.Drawing.Size(110, 21)
        Me.lblRealTrabajoGrid.Name = "lblRealTrabajoGrid"
        Me.lblRealTrabajoGrid.Text = "Real Trabajo Grid"
        Me.lblRealTrabajoGrid.Size = New System.Drawing.Size(110, 21)
        Me.lblFactTrabajoGrid.Name = "lblFactTrabajoGrid"
        Me.lblFactTrabajoGrid.Text = "Fact Trabajo Grid"
        Me.lblFactTrabajoGrid.Size = New System.Drawing.Size(110, 21)
        Me.txtCosteFacturado.Name = "txtCosteFacturado"
        Me.txtCosteFacturado.Size = New System.Drawing.Size(150, 21)
        Me.txtCosteFacturado.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtCosteReal.Name = "txtCosteReal"
        Me.txtCosteReal.Size = New System.Drawing.Size(150, 21)
        Me.txtCosteReal.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtCostePrevVenta.Name = "txtCostePrevVenta"
        Me.txtCostePrevVenta.Size = New System.Drawing.Size(150, 21)
        Me.txtCostePrevVenta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtCostePrev.Name = "txtCostePrev"
        Me.txtCostePrev.Size = New System.Drawing.Size(150, 21)
        Me.txtCostePrev.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtDuracionPrev.Name = "txtDuracionPrev"
        Me.txtDuracionPrev.Size = New System.Drawing.Size(150, 21)
        Me.txtDuracionPrev.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.rbtPrevObra.Name = "rbtPrevObra"
        Me.rbtPrevObra.Text = "Prev Obra"
        Me.rbtPrevObra.Size = New System.Drawing.Size(150, 21)
        Me.FraTotalObraPadreEstructura.Name = "FraTotalObraPadreEstructura"
        Me.FraTotalObraPadreEstructura.Text = "Total Obra Padre Estructura"
        Me.FraTotalObraPadreEstructura.Size = New System.Drawing.Size(200, 24)
        Me.lblTotalPrevEstructura.Name = "lblTotalPrevEstructura"
        Me.lblTotalPrevEstructura.Text = "Total Prev Estructura"
        Me.lblTotalPrevEstructura.Size = New System.Drawing.Size(110, 21)
        Me.txtTotalEstructuraPrev.Name = "txtTotalEstructuraPrev"
        Me.txtTotalEstructuraPrev.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalEstructuraPrev.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblTotalPrevEstructuraReal.Name = "lblTotalPrevEstructuraReal"
        Me.lblTotalPrevEstructuraReal.Text = "Total Prev Estructura Real"
        Me.lblTotalPrevEstructuraReal.Size = New System.Drawing.Size(110, 21)
        Me.txtTotalEstructuraReal.Name = "txtTotalEstructuraReal"
        Me.txtTotalEstructuraReal.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalEstructuraReal.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblTotalPrevEstructuraVta.Name = "lblTotalPrevEstructuraVta"
        Me.lblTotalPrevEstructuraVta.Text = "Total Prev Estructura Vta"
        Me.lblTotalPrevEstructuraVta.Size = New System.Drawing.Size(110, 21)
        Me.txtTotalEstructuraPrevVta.Name = "txtTotalEstructuraPrevVta"
        Me.txtTotalEstructuraPrevVta.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalEstructuraPrevVta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblTotalPrevEstructuraFacturado.Name = "lblTotalPrevEstructuraFacturado"
        Me.lblTotalPrevEstructuraFacturado.Text = "Total Prev Estructura Facturado"
        Me.lblTotalPrevEstructuraFacturado.Size = New System.Drawing.Size(110, 21)
        Me.txtTotalEstructuraFact.Name = "txtTotalEstructuraFact"
        Me.txtTotalEstructuraFact.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalEstructuraFact.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.FraTotalSeleccionObra.Name = "FraTotalSeleccionObra"
        Me.FraTotalSeleccionObra.Text = "Total Seleccion Obra"
        Me.FraTotalSeleccionObra.Size = New System.Drawing.Size(200, 24)
        Me.lblTotalFacturadoTree.Name = "lblTotalFacturadoTree"
        Me.lblTotalFacturadoTree.Text = "Total Facturado Tree"
        Me.lblTotalFacturadoTree.Size = New System.Drawing.Size(110, 21)
        Me.txtTotalFacturadoTree.Name = "txtTotalFacturadoTree"
        Me.txtTotalFacturadoTree.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalFacturadoTree.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblTotalRealTree.Name = "lblTotalRealTree"
        Me.lblTotalRealTree.Text = "Total Real Tree"
        Me.lblTotalRealTree.Size = New System.Drawing.Size(110, 21)
        Me.txtTotalRealTree.Name = "txtTotalRealTree"
        Me.txtTotalRealTree.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalRealTree.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblTotalPrevVentaTree.Name = "lblTotalPrevVentaTree"
        Me.lblTotalPrevVentaTree.Text = "Total Prev Venta Tree"
        Me.lblTotalPrevVentaTree.Size = New System.Drawing.Size(110, 21)
        Me.txtTotalPrevVentaTree.Name = "txtTotalPrevVentaTree"
        Me.txtTotalPrevVentaTree.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalPrevVentaTree.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblTotalPrevTree.Name = "lblTotalPrevTree"
        Me.lblTotalPrevTree.Text = "Total Prev Tree"
        Me.lblTotalPrevTree.Size = New System.Drawing.Size(110, 21)
        Me.txtTotalPrevTree.Name = "txtTotalPrevTree"
        Me.txtTotalPrevTree.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalPrevTree.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.pnlTopEstructura.Name = "pnlTopEstructura"
        Me.pnlTopEstructura.Size = New System.Drawing.Size(200, 24)
        Me.cmbObraPadre.Name = "cmbObraPadre"
        Me.cmbObraPadre.Text = "cmb Obra Padre"
        Me.cmbObraPadre.Size = New System.Drawing.Size(150, 21)
        Me.lblNivel2.Name = "lblNivel2"
        Me.lblNivel2.Text = "Nivel2"
        Me.lblNivel2.Size = New System.Drawing.Size(110, 21)
        Me.lblObraPadre2.Name = "lblObraPadre2"
        Me.lblObraPadre2.Text = "Obra Padre2"
        Me.lblObraPadre2.Size = New System.Drawing.Size(110, 21)
        Me.txtNivelObra.Name = "txtNivelObra"
        Me.txtNivelObra.Size = New System.Drawing.Size(150, 21)
        Me.txtCodTrabajoPadre.Name = "txtCodTrabajoPadre"
        Me.txtCodTrabajoPadre.Size = New System.Drawing.Size(150, 21)
        Me.chkVerTrabajos.Name = "chkVerTrabajos"
        Me.chkVerTrabajos.Text = "Ver Trabajos"
        Me.chkVerTrabajos.Size = New System.Drawing.Size(150, 21)
        Me.fra.Name = "fra"
        Me.fra.Text = ""
        Me.fra.Size = New System.Drawing.Size(200, 24)
        Me.txtTotalBeneficioIndustrial.Name = "txtTotalBeneficioIndustrial"
        Me.txtTotalBeneficioIndustrial.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalBeneficioIndustrial.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtTotalCoefBaja.Name = "txtTotalCoefBaja"
        Me.txtTotalCoefBaja.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalCoefBaja.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtTotalGastosGenerales.Name = "txtTotalGastosGenerales"
        Me.txtTotalGastosGenerales.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalGastosGenerales.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.UiGroupBox3.Name = "UiGroupBox3"
        Me.UiGroupBox3.Text = "Group Box3"
        Me.UiGroupBox3.Size = New System.Drawing.Size(200, 24)
        Me.lblImporteIva.Name = "lblImporteIva"
        Me.lblImporteIva.Text = "Importe Iva"
        Me.lblImporteIva.Size = New System.Drawing.Size(110, 21)
        Me.txtTotalIva.Name = "txtTotalIva"
        Me.txtTotalIva.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalIva.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Text = "Total"
        Me.lblTotal.Size = New System.Drawing.Size(110, 21)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(150, 21)
        Me.txtTotal.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblBeneficioIndustrial.Name = "lblBeneficioIndustrial"
        Me.lblBeneficioIndustrial.Text = "Beneficio Industrial"
        Me.lblBeneficioIndustrial.Size = New System.Drawing.Size(110, 21)
        Me.txtBeneficioIndustrial.Name = "txtBeneficioIndustrial"
        Me.txtBeneficioIndustrial.Size = New System.Drawing.Size(150, 21)
        Me.txtBeneficioIndustrial.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblCoefBaja.Name = "lblCoefBaja"
        Me.lblCoefBaja.Text = "Coef Baja"
        Me.lblCoefBaja.Size = New System.Drawing.Size(110, 21)
        Me.txtCoefBaja.Name = "txtCoefBaja"
        Me.txtCoefBaja.Size = New System.Drawing.Size(150, 21)
        Me.txtCoefBaja.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblGastosGenerales.Name = "lblGastosGenerales"
        Me.lblGastosGenerales.Text = "Gastos Generales"
        Me.lblGastosGenerales.Size = New System.Drawing.Size(110, 21)
        Me.txtGastosGenerales.Name = "txtGastosGenerales"
        Me.txtGastosGenerales.Size = New System.Drawing.Size(150, 21)
        Me.txtGastosGenerales.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.pnlObservaciones.Name = "pnlObservaciones"
        Me.pnlObservaciones.Size = New System.Drawing.Size(200, 24)
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Text = "Texto"
        Me.lblTexto.Size = New System.Drawing.Size(110, 21)
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Size = New System.Drawing.Size(150, 21)
        Me.lblTOTALObraVenta.Name = "lblTOTALObraVenta"
        Me.lblTOTALObraVenta.Text = "TOTALObra Venta"
        Me.lblTOTALObraVenta.Size = New System.Drawing.Size(110, 21)
        Me.txtImpPrevVentaABis.Name = "txtImpPrevVentaABis"
        Me.txtImpPrevVentaABis.Size = New System.Drawing.Size(150, 21)
        Me.txtImpPrevVentaABis.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.pnlVerAvance.Name = "pnlVerAvance"
        Me.pnlVerAvance.Size = New System.Drawing.Size(200, 24)
        Me.txtDescTrabajoAvance.Name = "txtDescTrabajoAvance"
        Me.txtDescTrabajoAvance.Size = New System.Drawing.Size(150, 21)
        Me.lblTrabajoAvance.Name = "lblTrabajoAvance"
        Me.lblTrabajoAvance.Text = "Trabajo Avance"
        Me.lblTrabajoAvance.Size = New System.Drawing.Size(110, 21)
        Me.txtTrabajoAvance.Name = "txtTrabajoAvance"
        Me.txtTrabajoAvance.Size = New System.Drawing.Size(150, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 21)
        Me.cbxFechaFinTrabajoAvance.Name = "cbxFechaFinTrabajoAvance"
        Me.cbxFechaFinTrabajoAvance.Size = New System.Drawing.Size(150, 21)
        Me.rbtControlObra.Name = "rbtControlObra"
        Me.rbtControlObra.Text = "Control Obra"
        Me.rbtControlObra.Size = New System.Drawing.Size(150, 21)
        Me.pnlVerControl.Name = "pnlVerControl"
        Me.pnlVerControl.Size = New System.Drawing.Size(200, 24)
        Me.txtDescTrabajoControl.Name = "txtDescTrabajoControl"
        Me.txtDescTrabajoControl.Size = New System.Drawing.Size(150, 21)
        Me.lblTrabajoControl.Name = "lblTrabajoControl"
        Me.lblTrabajoControl.Text = "Trabajo Control"
        Me.lblTrabajoControl.Size = New System.Drawing.Size(110, 21)
        Me.txtTrabajoControl.Name = "txtTrabajoControl"
        Me.txtTrabajoControl.Size = New System.Drawing.Size(150, 21)
        Me.rbtMonedaA.Name = "rbtMonedaA"
        Me.rbtMonedaA.Text = "Moneda A"
        Me.rbtMonedaA.Size = New System.Drawing.Size(150, 21)
        Me.rbtHitosTrabajo.Name = "rbtHitosTrabajo"
        Me.rbtHitosTrabajo.Text = "Hitos Trabajo"
        Me.rbtHitosTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.rbtHitosObra.Name = "rbtHitosObra"
        Me.rbtHitosObra.Text = "Hitos Obra"
        Me.rbtHitosObra.Size = New System.Drawing.Size(150, 21)
        Me.pnlVerHitos.Name = "pnlVerHitos"
        Me.pnlVerHitos.Size = New System.Drawing.Size(200, 24)
        Me.txtDescTrabajoHitos.Name = "txtDescTrabajoHitos"
        Me.txtDescTrabajoHitos.Size = New System.Drawing.Size(150, 21)
        Me.lblTrabajoHitos.Name = "lblTrabajoHitos"
        Me.lblTrabajoHitos.Text = "Trabajo Hitos"
        Me.lblTrabajoHitos.Size = New System.Drawing.Size(110, 21)
        Me.txtTrabajoHitos.Name = "txtTrabajoHitos"
        Me.txtTrabajoHitos.Size = New System.Drawing.Size(150, 21)
        Me.rbtTareasTrabajo.Name = "rbtTareasTrabajo"
        Me.rbtTareasTrabajo.Text = "Tareas Trabajo"
        Me.rbtTareasTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.rbtTareasObra.Name = "rbtTareasObra"
        Me.rbtTareasObra.Text = "Tareas Obra"
        Me.rbtTareasObra.Size = New System.Drawing.Size(150, 21)
        Me.pnlVerTareas.Name = "pnlVerTareas"
        Me.pnlVerTareas.Size = New System.Drawing.Size(200, 24)
        Me.txtDescTrabajoTareas.Name = "txtDescTrabajoTareas"
        Me.txtDescTrabajoTareas.Size = New System.Drawing.Size(150, 21)
        Me.lblTrabajoTareas.Name = "lblTrabajoTareas"
        Me.lblTrabajoTareas.Text = "Trabajo Tareas"
        Me.lblTrabajoTareas.Size = New System.Drawing.Size(110, 21)
        Me.txtTrabajoTareas.Name = "txtTrabajoTareas"
        Me.txtTrabajoTareas.Size = New System.Drawing.Size(150, 21)
        Me.rbtOperariosTrabajo.Name = "rbtOperariosTrabajo"
        Me.rbtOperariosTrabajo.Text = "Operarios Trabajo"
        Me.rbtOperariosTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.rbtOperariosObra.Name = "rbtOperariosObra"
        Me.rbtOperariosObra.Text = "Operarios Obra"
        Me.rbtOperariosObra.Size = New System.Drawing.Size(150, 21)
        Me.pnlVerOperarios.Name = "pnlVerOperarios"
        Me.pnlVerOperarios.Size = New System.Drawing.Size(200, 24)
        Me.txtDescTrabajoOperarios.Name = "txtDescTrabajoOperarios"
        Me.txtDescTrabajoOperarios.Size = New System.Drawing.Size(150, 21)
        Me.lblTrabajoOperarios.Name = "lblTrabajoOperarios"
        Me.lblTrabajoOperarios.Text = "Trabajo Operarios"
        Me.lblTrabajoOperarios.Size = New System.Drawing.Size(110, 21)
        Me.txtTrabajoOperarios.Name = "txtTrabajoOperarios"
        Me.txtTrabajoOperarios.Size = New System.Drawing.Size(150, 21)
        Me.lblVerPrevistos.Name = "lblVerPrevistos"
        Me.lblVerPrevistos.Text = "Ver Previstos"
        Me.lblVerPrevistos.Size = New System.Drawing.Size(110, 21)
        Me.lblVerControl.Name = "lblVerControl"
        Me.lblVerControl.Text = "Ver Control"
        Me.lblVerControl.Size = New System.Drawing.Size(110, 21)
        Me.lblVerHitos.Name = "lblVerHitos"
        Me.lblVerHitos.Text = "Ver Hitos"
        Me.lblVerHitos.Size = New System.Drawing.Size(110, 21)
        Me.lblVerTareas.Name = "lblVerTareas"
        Me.lblVerTareas.Text = "Ver Tareas"
        Me.lblVerTareas.Size = New System.Drawing.Size(110, 21)
        Me.lblVerOperarios.Name = "lblVerOperarios"
        Me.lblVerOperarios.Text = "Ver Operarios"
        Me.lblVerOperarios.Size = New System.Drawing.Size(110, 21)
        Me.pnlConfigVerPrevistos.Name = "pnlConfigVerPrevistos"
        Me.pnlConfigVerPrevistos.Size = New System.Drawing.Size(200, 24)
        Me.pnlConfigVerControl.Name = "pnlConfigVerControl"
        Me.pnlConfigVerControl.Size = New System.Drawing.Size(200, 24)
        Me.pnlConfigVerHitos.Name = "pnlConfigVerHitos"
        Me.pnlConfigVerHitos.Size = New System.Drawing.Size(200, 24)
        Me.pnlConfigVerTareas.Name = "pnlConfigVerTareas"
        Me.pnlConfigVerTareas.Size = New System.Drawing.Size(200, 24)
        Me.pnlConfigVerOperarios.Name = "pnlConfigVerOperarios"
        Me.pnlConfigVerOperarios.Size = New System.Drawing.Size(200, 24)
        Me.pnlVerTrabajosGrid.Name = "pnlVerTrabajosGrid"
        Me.pnlVerTrabajosGrid.Size = New System.Drawing.Size(200, 24)
        Me.txtDescTrabajoGrid.Name = "txtDescTrabajoGrid"
        Me.txtDescTrabajoGrid.Size = New System.Drawing.Size(150, 21)
        Me.lblTrabajoGrid.Name = "lblTrabajoGrid"
        Me.lblTrabajoGrid.Text = "Trabajo Grid"
        Me.lblTrabajoGrid.Size = New System.Drawing.Size(110, 21)
        Me.txtTrabajoGrid.Name = "txtTrabajoGrid"
        Me.txtTrabajoGrid.Size = New System.Drawing.Size(150, 21)
        Me.pnlConfigVerTrabajos.Name = "pnlConfigVerTrabajos"
        Me.pnlConfigVerTrabajos.Size = New System.Drawing.Size(200, 24)
        Me.lblVerTrabajos.Name = "lblVerTrabajos"
        Me.lblVerTrabajos.Text = "Ver Trabajos"
        Me.lblVerTrabajos.Size = New System.Drawing.Size(110, 21)
        Me.lblCentroGestionTrabajo.Name = "lblCentroGestionTrabajo"
        Me.lblCentroGestionTrabajo.Text = "Centro Gestion Trabajo"
        Me.lblCentroGestionTrabajo.Size = New System.Drawing.Size(110, 21)
        Me.lblCentroGestion.Name = "lblCentroGestion"
        Me.lblCentroGestion.Text = "Centro Gestion"
        Me.lblCentroGestion.Size = New System.Drawing.Size(110, 21)
        Me.cbxCentroGestion.Name = "cbxCentroGestion"
        Me.cbxCentroGestion.Size = New System.Drawing.Size(150, 21)
        Me.txtMargenReal.Name = "txtMargenReal"
        Me.txtMargenReal.Size = New System.Drawing.Size(150, 21)
        Me.txtMargenReal.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtMargenPrev.Name = "txtMargenPrev"
        Me.txtMargenPrev.Size = New System.Drawing.Size(150, 21)
        Me.txtMargenPrev.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblEstadoTrabajo.Name = "lblEstadoTrabajo"
        Me.lblEstadoTrabajo.Text = "Estado Trabajo"
        Me.lblEstadoTrabajo.Size = New System.Drawing.Size(110, 21)
        Me.cbxEstadoTrabajo.Name = "cbxEstadoTrabajo"
        Me.cbxEstadoTrabajo.Size = New System.Drawing.Size(150, 21)
        Me.lblTrabajoPresup.Name = "lblTrabajoPresup"
        Me.lblTrabajoPresup.Text = "Trabajo Presup"
        Me.lblTrabajoPresup.Size = New System.Drawing.Size(110, 21)
        Me.AdvTrabajoPresup.Name = "AdvTrabajoPresup"
        Me.AdvTrabajoPresup.Size = New System.Drawing.Size(150, 21)
        Me.lblIncremento.Name = "lblIncremento"
        Me.lblIncremento.Text = "Incremento"
        Me.lblIncremento.Size = New System.Drawing.Size(110, 21)
        Me.txtIncremento.Name = "txtIncremento"
        Me.txtIncremento.Size = New System.Drawing.Size(150, 21)
        Me.txtIncremento.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.Splitter3.Name = "Splitter3"
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 21)
        Me.cbxFechaInicioTrabajoAvance.Name = "cbxFechaInicioTrabajoAvance"
        Me.cbxFechaInicioTrabajoAvance.Size = New System.Drawing.Size(150, 21)
        Me.pnlVerTrabajosCompleto.Name = "pnlVerTrabajosCompleto"
        Me.pnlVerTrabajosCompleto.Size = New System.Drawing.Size(200, 24)
        Me.txtDescTrabajoCompleto.Name = "txtDescTrabajoCompleto"
        Me.txtDescTrabajoCompleto.Size = New System.Drawing.Size(150, 21)
        Me.lblTrabajoCompleto.Name = "lblTrabajoCompleto"
        Me.lblTrabajoCompleto.Text = "Trabajo Completo"
        Me.lblTrabajoCompleto.Size = New System.Drawing.Size(110, 21)
        Me.txtTrabajoCompleto.Name = "txtTrabajoCompleto"
        Me.txtTrabajoCompleto.Size = New System.Drawing.Size(150, 21)
        Me.pnlLeyendaAvance.Name = "pnlLeyendaAvance"
        Me.pnlLeyendaAvance.Size = New System.Drawing.Size(200, 24)
        Me.lblPeriodosRecalculados.Name = "lblPeriodosRecalculados"
        Me.lblPeriodosRecalculados.Text = "Periodos Recalculados"
        Me.lblPeriodosRecalculados.Size = New System.Drawing.Size(110, 21)
        Me.pnlPeriodosRecalculados.Name = "pnlPeriodosRecalculados"
        Me.pnlPeriodosRecalculados.Size = New System.Drawing.Size(200, 24)
        Me.AdvIDMoneda.Name = "AdvIDMoneda"
        Me.AdvIDMoneda.Size = New System.Drawing.Size(150, 21)
        Me.chkPlanificarRecursosPorTareas.Name = "chkPlanificarRecursosPorTareas"
        Me.chkPlanificarRecursosPorTareas.Text = "Planificar Recursos Por Tareas"
        Me.chkPlanificarRecursosPorTareas.Size = New System.Drawing.Size(150, 21)
        Me.lblQUnitaria.Name = "lblQUnitaria"
        Me.lblQUnitaria.Text = "QUnitaria"
        Me.lblQUnitaria.Size = New System.Drawing.Size(110, 21)
        Me.ntxQUnidad.Name = "ntxQUnidad"
        Me.ntxQUnidad.Size = New System.Drawing.Size(150, 21)
        Me.ntxQUnidad.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtCambioB.Name = "txtCambioB"
        Me.txtCambioB.Size = New System.Drawing.Size(150, 21)
        Me.txtCambioB.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.lblCambioB.Name = "lblCambioB"
        Me.lblCambioB.Text = "Cambio B"
        Me.lblCambioB.Size = New System.Drawing.Size(110, 21)
        Me.pnlConfigTipoMonedaHitos.Name = "pnlConfigTipoMonedaHitos"
        Me.pnlConfigTipoMonedaHitos.Size = New System.Drawing.Size(200, 24)
        Me.lblGestionMonedaHitos.Name = "lblGestionMonedaHitos"
        Me.lblGestionMonedaHitos.Text = "Gestion Moneda Hitos"
        Me.lblGestionMonedaHitos.Size = New System.Drawing.Size(110, 21)
        Me.FraPeriodificacion.Name = "FraPeriodificacion"
        Me.FraPeriodificacion.Text = "Periodificacion"
        Me.FraPeriodificacion.Size = New System.Drawing.Size(200, 24)
        Me.chkPeriodificable.Name = "chkPeriodificable"
        Me.chkPeriodificable.Text = "Periodificable"
        Me.chkPeriodificable.Size = New System.Drawing.Size(150, 21)
        Me.lblPeridoPeriodificacion.Name = "lblPeridoPeriodificacion"
        Me.lblPeridoPeriodificacion.Text = "Perido Periodificacion"
        Me.lblPeridoPeriodificacion.Size = New System.Drawing.Size(110, 21)
        Me.lblTipoPeriodoPeriodificacion.Name = "lblTipoPeriodoPeriodificacion"
        Me.lblTipoPeriodoPeriodificacion.Text = "Tipo Periodo Periodificacion"
        Me.lblTipoPeriodoPeriodificacion.Size = New System.Drawing.Size(110, 21)
        Me.ntxPeriodoPeriodificacion.Name = "ntxPeriodoPeriodificacion"
        Me.ntxPeriodoPeriodificacion.Size = New System.Drawing.Size(150, 21)
        Me.ntxPeriodoPeriodificacion.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.cbxTipoPeriodoPeriodificacion.Name = "cbxTipoPeriodoPeriodificacion"
        Me.cbxTipoPeriodoPeriodificacion.Size = New System.Drawing.Size(150, 21)
        Me.chkAplicarSobreUltimo.Name = "chkAplicarSobreUltimo"
        Me.chkAplicarSobreUltimo.Text = "Aplicar Sobre Ultimo"
        Me.chkAplicarSobreUltimo.Size = New System.Drawing.Size(150, 21)
        Me.lblPorcIncrDecrPerido.Name = "lblPorcIncrDecrPerido"
        Me.lblPorcIncrDecrPerido.Text = "Porc Incr Decr Perido"
        Me.lblPorcIncrDecrPerido.Size = New System.Drawing.Size(110, 21)
        pnlTabPageCabeceraObra.Name = "pnlCamposTabPageCabeceraObra"
        pnlTabPageCabeceraObra.AutoScroll = True
        pnlTabPageCabeceraObra.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageCabeceraObra.Height = 120
        pnlTabPageCabeceraObra.Controls.Add(Me.chkSeguroCambio)
        grpVer.Controls.Add(Me.rbtVerProyectoCompleto)
        pnlTabPageCabeceraObra.Controls.Add(grpVer)
        pnlTabPageCabeceraObra.Controls.Add(Me.PnlTimeObras)
        grpVer.Controls.Add(Me.RdTimeObras)
        pnlTabPageCabeceraObra.Controls.Add(Me.CtrlTimeLineObras1)
        pnlTabPageCabeceraObra.Controls.Add(Me.ntxPorcIncrDecrPerido)
        pnlTabPageCabeceraObra.Controls.Add(Me.chkVerPorcentajes)
        grpMoneda.Controls.Add(Me.rbtMonedaCliente)
        pnlTabPageCabeceraObra.Controls.Add(grpMoneda)
        pnlTabPageCabeceraObra.Controls.Add(Me.AdvIDObraPadre)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtURLContrato)
        pnlTabPageCabeceraObra.Controls.Add(Me.Splitter2)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblClaseObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.cbxIDClase)
        pnlTabPageCabeceraObra.Controls.Add(Me.Panel1)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblNivel)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtNivel)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblObraPadre)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblNumeroPedido)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtNumeroPedido)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblFechaObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.cbxFechaObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblURLContrato)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblNumPresup)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtNumPresup)
        pnlTabPageCabeceraObra.Controls.Add(Me.PnlCabecera)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtDescObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.cbxEstado)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtNObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblEstado)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.FraCondEconom)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblDiaPago)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblCondicionPago)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblFormaPago)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblMoneda)
        pnlTabPageCabeceraObra.Controls.Add(Me.FraClientes)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblPoblacion)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblCodPostal)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblProvincia)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblDireccion)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblCliente)
        pnlTabPageCabeceraObra.Controls.Add(Me.ulDescCliente)
        pnlTabPageCabeceraObra.Controls.Add(Me.FraFechas)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblFechaInicio)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblFechaFin)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblTipoObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.ulDescTipoObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.AdvIDDiaPago)
        pnlTabPageCabeceraObra.Controls.Add(Me.AdvIDCondicionPago)
        pnlTabPageCabeceraObra.Controls.Add(Me.AdvIDFormaPago)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtCodPostal)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtDireccion)
        pnlTabPageCabeceraObra.Controls.Add(Me.AdvIDCliente)
        pnlTabPageCabeceraObra.Controls.Add(Me.cbxFechaInicio)
        pnlTabPageCabeceraObra.Controls.Add(Me.cbxFechaFin)
        pnlTabPageCabeceraObra.Controls.Add(Me.pnlCliente)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtPoblacion)
        pnlTabPageCabeceraObra.Controls.Add(Me.AdvIDTipoObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.FraDireccion)
        pnlTabPageCabeceraObra.Controls.Add(Me.Splitter1)
        pnlTabPageCabeceraObra.Controls.Add(Me.FraCriterios)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblTotalFacturado)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtTotalFacturado)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtRevPresup)
        pnlTabPageCabeceraObra.Controls.Add(Me.CmbUrlContrato)
        pnlTabPageCabeceraObra.Controls.Add(Me.LblBarra)
        pnlTabPageCabeceraObra.Controls.Add(Me.FraTotalesObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtImpFactA)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblTotalObrasA)
        pnlTabPageCabeceraObra.Controls.Add(Me.FraImportes)
        pnlTabPageCabeceraObra.Controls.Add(Me.UiGroupBox1)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblImpFact)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtImpFactModA)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtImpFactCentrosA)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtImpFactGastosA)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtImpFactVariosA)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtImpFactMatA)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblMaterialesA)
        pnlTabPageCabeceraObra.Controls.Add(Me.Linea)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblVariosA)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblGastosA)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblCentrosA)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblModA)
        pnlTabPageCabeceraObra.Controls.Add(Me.Label1)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblTotalVtoA)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtTotalVtoA)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblTotalA)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtTotalA)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblDireccionObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtDireccionObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblProvinciaObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtProvinciaObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblCodPostalObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtCodPostalObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblPoblacionObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtPoblacionObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtProvincia)
        pnlTabPageCabeceraObra.Controls.Add(Me.FraTotalObraPadre)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblFwTotalObraPresup)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblTotalObraPresupVta)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblTotalObraFacturado)
        pnlTabPageCabeceraObra.Controls.Add(Me.Frame1)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblTotalObraHijaFacturado)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblTotalObraHijaPresupVta)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblTotalObraHijaPresup)
        grpVer.Controls.Add(Me.rbtVerGrid)
        grpVer.Controls.Add(Me.rbtVerFicha)
        pnlTabPageCabeceraObra.Controls.Add(Me.FraSeguimiento)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblNumPedido)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblSolapeAnt)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblSecuencia)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblIDArticulo)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblTipoIVA)
        pnlTabPageCabeceraObra.Controls.Add(Me.AdvIDTipoIVA)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblCambioA)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtCambioA)
        pnlTabPageCabeceraObra.Controls.Add(Me.ulDescMoneda)
        pnlTabPageCabeceraObra.Controls.Add(Me.FraArbol)
        grpArbol.Controls.Add(Me.rbtMinimizarTree)
        pnlTabPageCabeceraObra.Controls.Add(grpArbol)
        grpArbol.Controls.Add(Me.rbtMaximizarTree)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblEstadoDistintoDE)
        pnlTabPageCabeceraObra.Controls.Add(Me.cbxEstadoDistintoDE)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblTipoLinea)
        pnlTabPageCabeceraObra.Controls.Add(Me.Label7)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblImpUnitarioVta)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblTipoFacturacion)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblUDMedida)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblImpUnitario)
        pnlTabPageCabeceraObra.Controls.Add(Me.FraTotalSeleccionObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblTotalFacturadoTree)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtTotalFacturadoTree)
        pnlTabPageCabeceraObra.Controls.Add(Me.cmbObraPadre)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblNivel2)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblObraPadre2)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtNivelObra)
        pnlTabPageCabeceraObra.Controls.Add(Me.fra)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtTotalBeneficioIndustrial)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtTotalCoefBaja)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtTotalGastosGenerales)
        pnlTabPageCabeceraObra.Controls.Add(Me.UiGroupBox3)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblImporteIva)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtTotalIva)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblTotal)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtTotal)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblBeneficioIndustrial)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtBeneficioIndustrial)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblCoefBaja)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtCoefBaja)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblGastosGenerales)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtGastosGenerales)
        pnlTabPageCabeceraObra.Controls.Add(Me.pnlObservaciones)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblTexto)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtTexto)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblTOTALObraVenta)
        pnlTabPageCabeceraObra.Controls.Add(Me.Label3)
        grpMoneda.Controls.Add(Me.rbtMonedaA)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblCentroGestion)
        pnlTabPageCabeceraObra.Controls.Add(Me.cbxCentroGestion)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblIncremento)
        pnlTabPageCabeceraObra.Controls.Add(Me.Splitter3)
        pnlTabPageCabeceraObra.Controls.Add(Me.Label4)
        pnlTabPageCabeceraObra.Controls.Add(Me.AdvIDMoneda)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblQUnitaria)
        pnlTabPageCabeceraObra.Controls.Add(Me.txtCambioB)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblCambioB)
        pnlTabPageCabeceraObra.Controls.Add(Me.FraPeriodificacion)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblPeridoPeriodificacion)
        pnlTabPageCabeceraObra.Controls.Add(Me.lblPorcIncrDecrPerido)
        pnlTabPageTrabajos.Name = "pnlCamposTabPageTrabajos"
        pnlTabPageTrabajos.AutoScroll = True
        pnlTabPageTrabajos.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageTrabajos.Height = 0
        pnlTabPageEstructura.Name = "pnlCamposTabPageEstructura"
        pnlTabPageEstructura.AutoScroll = True
        pnlTabPageEstructura.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageEstructura.Height = 120
        pnlTabPageEstructura.Controls.Add(Me.FraTotalObraPadreEstructura)
        pnlTabPageEstructura.Controls.Add(Me.txtTotalEstructuraFact)
        pnlTabPageEstructura.Controls.Add(Me.pnlTopEstructura)
        pnlTabPageCoste.Name = "pnlCamposTabPageCoste"
        pnlTabPageCoste.AutoScroll = True
        pnlTabPageCoste.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageCoste.Height = 120
        pnlTabPageCoste.Controls.Add(Me.lblGridCostes)
        pnlTabPageCoste.Controls.Add(Me.lblCosteIndirecto)
        pnlTabPageCoste.Controls.Add(Me.lblCosteDirecto)
        pnlTabPageCoste.Controls.Add(Me.cbxTipoCoste)
        pnlTabPageCoste.Controls.Add(Me.txtTotalCosteFact)
        pnlTabPageCoste.Controls.Add(Me.txtCosteFacturado)
        pnlTabPageSeguimiento.Name = "pnlCamposTabPageSeguimiento"
        pnlTabPageSeguimiento.AutoScroll = True
        pnlTabPageSeguimiento.Dock = System.Windows.Forms.DockStyle.Fill
        pnlTabPageCertificacionObra.Name = "pnlCamposTabPageCertificacionObra"
        pnlTabPageCertificacionObra.AutoScroll = True
        pnlTabPageCertificacionObra.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageCertificacionObra.Height = 120
        grpCertificacion.Controls.Add(Me.optCertificacionPorCapitulos)
        pnlTabPageCertificacionObra.Controls.Add(grpCertificacion)
        pnlTabPageCertificacionObra.Controls.Add(Me.pnlCertificacionTrabajo)
        pnlTabPageCertificacionObra.Controls.Add(Me.pnlLabelCertificacionTrabajo)
        pnlTabPageCertificacionObra.Controls.Add(Me.lblCertificacionTrabajo)
        pnlTabPageCertificacionObra.Controls.Add(Me.pnlLabelObraCertificacion)
        pnlTabPageCertificacionObra.Controls.Add(Me.lblCertificacion)
        pnlTabPageCertificacionObra.Controls.Add(Me.pnlCertificacion)
        pnlTabPageCertificacionObra.Controls.Add(Me.lblQCertificada)
        pnlTabPageCertificacionObra.Controls.Add(Me.txtQCertificada)
        pnlTabPageCertificacionObra.Controls.Add(Me.pnlVerCertificacion)
        pnlTabPageCertificacionObra.Controls.Add(Me.lblNumCertificacion)
        pnlTabPageCertificacionObra.Controls.Add(Me.chkVerUltimaCertificacion)
        pnlTabPageCertificacionObra.Controls.Add(Me.AdvSearchCertificacion)
        pnlTabPageCertificacionObra.Controls.Add(Me.cbxTipoCertificacion)
        pnlTabPageCertificacionObra.Controls.Add(Me.lblVerCertificacionPor)
        grpCertificacion.Controls.Add(Me.optCertificacionPorTrabajo)
        pnlTabPageCaracteristicas.Name = "pnlCamposTabPageCaracteristicas"
        pnlTabPageCaracteristicas.AutoScroll = True
        pnlTabPageCaracteristicas.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageCaracteristicas.Height = 0
        pnlTabPageRecursos.Name = "pnlCamposTabPageRecursos"
        pnlTabPageRecursos.AutoScroll = True
        pnlTabPageRecursos.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageRecursos.Height = 0
        pnlTabPageDetalleTrabajos.Name = "pnlCamposTabPageDetalleTrabajos"
        pnlTabPageDetalleTrabajos.AutoScroll = True
        pnlTabPageDetalleTrabajos.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageDetalleTrabajos.Height = 120
        pnlTabPageDetalleTrabajos.Controls.Add(Me.pnlTrabajosCompleto)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.txtImpUnitarioVta)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.pnlTrabajos)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.txtImpFactTrabajoA)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.lblTotalTrabajosA)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.AdvSubTipoTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.AdvTipoTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.txtNivelTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.lblNivelTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.FraFechasTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.lblFechaFinTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.cbxFechaFinTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.lblFechaInicioTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.cbxFechaInicioTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.cbxIDCentroGestion)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.txtNumPedido)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.txtSolapeAnt)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.txtSecuencia)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.AdvIDArticulo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.chkNoAcumular)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.chkFacturable)
        grpTrabajos.Controls.Add(Me.rbtPorNivelTrabajos)
        pnlTabPageDetalleTrabajos.Controls.Add(grpTrabajos)
        grpTrabajos.Controls.Add(Me.rbtPorTrabajosObra)
        grpTrabajos.Controls.Add(Me.rbtPorMultinivelTrabajos)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.cbxTipoLinea)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.AdvSubSubTipoTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.lblSubSubTipoTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.txtMargenTrabajoFicha)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.cbxTipoFacturacion)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.lblCodTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.cbxIDUDMedida)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.txtImpUnitario)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.txtDescTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.lblTipoTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.lblSubTipoTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.txtCodTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.pnlGridTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.pnlFichaTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.pnlFichaTrabajoTop)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.txtFacturadoTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.lblFactTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.pnlFichaTrabajoFill)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.txtTextoTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.lblTextoTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.FraImportesTrabajoFicha)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.FraImportesTrabajoGrid)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.txtFacturadoTrabajoGrid)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.lblFactTrabajoGrid)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.txtCodTrabajoPadre)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.chkVerTrabajos)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.pnlVerTrabajosGrid)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.txtDescTrabajoGrid)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.lblTrabajoGrid)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.txtTrabajoGrid)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.pnlConfigVerTrabajos)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.lblVerTrabajos)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.lblCentroGestionTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.lblEstadoTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.cbxEstadoTrabajo)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.lblTrabajoPresup)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.AdvTrabajoPresup)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.txtIncremento)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.pnlVerTrabajosCompleto)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.txtDescTrabajoCompleto)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.lblTrabajoCompleto)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.txtTrabajoCompleto)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.ntxQUnidad)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.chkPeriodificable)
        pnlTabPageDetalleTrabajos.Controls.Add(Me.chkAplicarSobreUltimo)
        pnlTabPagePrevistos.Name = "pnlCamposTabPagePrevistos"
        pnlTabPagePrevistos.AutoScroll = True
        pnlTabPagePrevistos.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPagePrevistos.Height = 120
        pnlTabPagePrevistos.Controls.Add(Me.lblQPrevPrev)
        pnlTabPagePrevistos.Controls.Add(Me.txtQPrevTrabajo)
        pnlTabPagePrevistos.Controls.Add(Me.pnlVerPrevistos)
        pnlTabPagePrevistos.Controls.Add(Me.FraTotalesPrev)
        pnlTabPagePrevistos.Controls.Add(Me.lblTotalPrevVenta)
        pnlTabPagePrevistos.Controls.Add(Me.lblTotalPrev)
        pnlTabPagePrevistos.Controls.Add(Me.txtTotalPrevVenta)
        pnlTabPagePrevistos.Controls.Add(Me.txtTotalPrev)
        pnlTabPagePrevistos.Controls.Add(Me.txtImpPrevQTrabajoVentaA)
        pnlTabPagePrevistos.Controls.Add(Me.lblImpVentaPrev)
        pnlTabPagePrevistos.Controls.Add(Me.txtImpPrevQModVentaA)
        pnlTabPagePrevistos.Controls.Add(Me.txtImpPrevQCentrosVentaA)
        pnlTabPagePrevistos.Controls.Add(Me.txtImpPrevQGastosVentaA)
        pnlTabPagePrevistos.Controls.Add(Me.txtImpPrevQVariosVentaA)
        pnlTabPagePrevistos.Controls.Add(Me.txtImpPrevQMatVentaA)
        pnlTabPagePrevistos.Controls.Add(Me.lblPorcPrev)
        pnlTabPagePrevistos.Controls.Add(Me.txtMargenPrevMat)
        pnlTabPagePrevistos.Controls.Add(Me.txtMargenPrevMod)
        pnlTabPagePrevistos.Controls.Add(Me.txtMargenPrevCentro)
        pnlTabPagePrevistos.Controls.Add(Me.txtMargenPrevGastos)
        pnlTabPagePrevistos.Controls.Add(Me.txtMargenPrevVarios)
        pnlTabPagePrevistos.Controls.Add(Me.txtImpPrevQMatA)
        pnlTabPagePrevistos.Controls.Add(Me.txtImpPrevQVariosA)
        pnlTabPagePrevistos.Controls.Add(Me.txtImpPrevQGastosA)
        pnlTabPagePrevistos.Controls.Add(Me.txtImpPrevQCentrosA)
        pnlTabPagePrevistos.Controls.Add(Me.txtImpPrevQModA)
        pnlTabPagePrevistos.Controls.Add(Me.lblCostePrev)
        pnlTabPagePrevistos.Controls.Add(Me.txtMargenTrabajoPrev)
        pnlTabPagePrevistos.Controls.Add(Me.txtImpPrevQTrabajoA)
        pnlTabPagePrevistos.Controls.Add(Me.txtPrevVentaIndirecto)
        pnlTabPagePrevistos.Controls.Add(Me.txtPrevDirecto)
        pnlTabPagePrevistos.Controls.Add(Me.txtPrevIndirecto)
        pnlTabPagePrevistos.Controls.Add(Me.txtPrevVentaDirecto)
        pnlTabPagePrevistos.Controls.Add(Me.lblQPrevResponsable)
        pnlTabPagePrevistos.Controls.Add(Me.txtQPrevResponsable)
        pnlTabPagePrevistos.Controls.Add(Me.txtDescTrabajoPrev)
        pnlTabPagePrevistos.Controls.Add(Me.lblTrabajoPrev)
        pnlTabPagePrevistos.Controls.Add(Me.txtTrabajoPrev)
        pnlTabPagePrevistos.Controls.Add(Me.txtTotalCostePrev)
        pnlTabPagePrevistos.Controls.Add(Me.txtTotalCostePrevVta)
        pnlTabPagePrevistos.Controls.Add(Me.lblDuracionPrev)
        grpPrev.Controls.Add(Me.rbtPorNivelPrev)
        pnlTabPagePrevistos.Controls.Add(grpPrev)
        grpPrev.Controls.Add(Me.rbtPorMultinivelPrev)
        pnlTabPagePrevistos.Controls.Add(Me.txtImpPrevVentaA)
        pnlTabPagePrevistos.Controls.Add(Me.txtImpPrevA)
        pnlTabPagePrevistos.Controls.Add(Me.lblQPrev)
        pnlTabPagePrevistos.Controls.Add(Me.txtQPrev)
        pnlTabPagePrevistos.Controls.Add(Me.txtPrevistoVentaTrabajo)
        pnlTabPagePrevistos.Controls.Add(Me.txtPrevistoTrabajo)
        pnlTabPagePrevistos.Controls.Add(Me.lblPrevTrabajo)
        pnlTabPagePrevistos.Controls.Add(Me.lblPrevVentaTrabajo)
        pnlTabPagePrevistos.Controls.Add(Me.txtPrevistoVentaTrabajoGrid)
        pnlTabPagePrevistos.Controls.Add(Me.txtPrevistoTrabajoGrid)
        pnlTabPagePrevistos.Controls.Add(Me.lblPrevTrabajoGrid)
        pnlTabPagePrevistos.Controls.Add(Me.lblPrevVentaTrabajoGrid)
        pnlTabPagePrevistos.Controls.Add(Me.txtCostePrevVenta)
        pnlTabPagePrevistos.Controls.Add(Me.txtCostePrev)
        pnlTabPagePrevistos.Controls.Add(Me.txtDuracionPrev)
        grpPrev.Controls.Add(Me.rbtPrevObra)
        pnlTabPagePrevistos.Controls.Add(Me.lblTotalPrevEstructura)
        pnlTabPagePrevistos.Controls.Add(Me.txtTotalEstructuraPrev)
        pnlTabPagePrevistos.Controls.Add(Me.lblTotalPrevEstructuraReal)
        pnlTabPagePrevistos.Controls.Add(Me.lblTotalPrevEstructuraVta)
        pnlTabPagePrevistos.Controls.Add(Me.txtTotalEstructuraPrevVta)
        pnlTabPagePrevistos.Controls.Add(Me.lblTotalPrevEstructuraFacturado)
        pnlTabPagePrevistos.Controls.Add(Me.lblTotalPrevVentaTree)
        pnlTabPagePrevistos.Controls.Add(Me.txtTotalPrevVentaTree)
        pnlTabPagePrevistos.Controls.Add(Me.lblTotalPrevTree)
        pnlTabPagePrevistos.Controls.Add(Me.txtTotalPrevTree)
        pnlTabPagePrevistos.Controls.Add(Me.txtImpPrevVentaABis)
        pnlTabPagePrevistos.Controls.Add(Me.lblVerPrevistos)
        pnlTabPagePrevistos.Controls.Add(Me.pnlConfigVerPrevistos)
        pnlTabPagePrevistos.Controls.Add(Me.txtMargenPrev)
        pnlTabPageControl.Name = "pnlCamposTabPageControl"
        pnlTabPageControl.AutoScroll = True
        pnlTabPageControl.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageControl.Height = 120
        grpControl.Controls.Add(Me.rbtNivelControl)
        pnlTabPageControl.Controls.Add(grpControl)
        pnlTabPageControl.Controls.Add(Me.FraTotalesReal)
        pnlTabPageControl.Controls.Add(Me.lblTotalReal)
        pnlTabPageControl.Controls.Add(Me.txtTotalReal)
        pnlTabPageControl.Controls.Add(Me.lblTotalControl)
        pnlTabPageControl.Controls.Add(Me.txtTotalControl)
        pnlTabPageControl.Controls.Add(Me.txtImpRealA)
        pnlTabPageControl.Controls.Add(Me.txtMargenRealVarios)
        pnlTabPageControl.Controls.Add(Me.txtMargenRealGastos)
        pnlTabPageControl.Controls.Add(Me.txtMargenRealCentros)
        pnlTabPageControl.Controls.Add(Me.txtMargenRealMod)
        pnlTabPageControl.Controls.Add(Me.txtMargenRealMat)
        pnlTabPageControl.Controls.Add(Me.lblPorcReal)
        pnlTabPageControl.Controls.Add(Me.txtImpRealMatA)
        pnlTabPageControl.Controls.Add(Me.txtImpRealVariosA)
        pnlTabPageControl.Controls.Add(Me.txtImpRealGastosA)
        pnlTabPageControl.Controls.Add(Me.txtImpRealCentrosA)
        pnlTabPageControl.Controls.Add(Me.txtImpRealModA)
        pnlTabPageControl.Controls.Add(Me.lblImpReal)
        pnlTabPageControl.Controls.Add(Me.txtImpRealTrabajoA)
        pnlTabPageControl.Controls.Add(Me.txtMargenRealTrabajo)
        pnlTabPageControl.Controls.Add(Me.lblQReal)
        pnlTabPageControl.Controls.Add(Me.txtQReal)
        pnlTabPageControl.Controls.Add(Me.lblTotalObraReal)
        pnlTabPageControl.Controls.Add(Me.lblTotalObraHijaReal)
        pnlTabPageControl.Controls.Add(Me.txtTotalCosteReal)
        grpControl.Controls.Add(Me.rbtMultinivelControl)
        pnlTabPageControl.Controls.Add(Me.txtRealTrabajo)
        pnlTabPageControl.Controls.Add(Me.lblRealTrabajo)
        pnlTabPageControl.Controls.Add(Me.txtRealTrabajoGrid)
        pnlTabPageControl.Controls.Add(Me.lblRealTrabajoGrid)
        pnlTabPageControl.Controls.Add(Me.txtCosteReal)
        pnlTabPageControl.Controls.Add(Me.txtTotalEstructuraReal)
        pnlTabPageControl.Controls.Add(Me.lblTotalRealTree)
        pnlTabPageControl.Controls.Add(Me.txtTotalRealTree)
        grpControl.Controls.Add(Me.rbtControlObra)
        pnlTabPageControl.Controls.Add(Me.pnlVerControl)
        pnlTabPageControl.Controls.Add(Me.txtDescTrabajoControl)
        pnlTabPageControl.Controls.Add(Me.lblTrabajoControl)
        pnlTabPageControl.Controls.Add(Me.txtTrabajoControl)
        pnlTabPageControl.Controls.Add(Me.lblVerControl)
        pnlTabPageControl.Controls.Add(Me.pnlConfigVerControl)
        pnlTabPageControl.Controls.Add(Me.txtMargenReal)
        pnlTabPageHitos.Name = "pnlCamposTabPageHitos"
        pnlTabPageHitos.AutoScroll = True
        pnlTabPageHitos.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageHitos.Height = 120
        pnlTabPageHitos.Controls.Add(Me.pnlTotalesHitos)
        pnlTabPageHitos.Controls.Add(Me.txtImpVencimientoA)
        pnlTabPageHitos.Controls.Add(Me.lblVencimientosA)
        pnlTabPageHitos.Controls.Add(Me.txtVencimientosA)
        grpHitos.Controls.Add(Me.rbtHitosTrabajo)
        pnlTabPageHitos.Controls.Add(grpHitos)
        grpHitos.Controls.Add(Me.rbtHitosObra)
        pnlTabPageHitos.Controls.Add(Me.pnlVerHitos)
        pnlTabPageHitos.Controls.Add(Me.txtDescTrabajoHitos)
        pnlTabPageHitos.Controls.Add(Me.lblTrabajoHitos)
        pnlTabPageHitos.Controls.Add(Me.txtTrabajoHitos)
        pnlTabPageHitos.Controls.Add(Me.lblVerHitos)
        pnlTabPageHitos.Controls.Add(Me.pnlConfigVerHitos)
        pnlTabPageHitos.Controls.Add(Me.pnlConfigTipoMonedaHitos)
        pnlTabPageHitos.Controls.Add(Me.lblGestionMonedaHitos)
        pnlTabPageTareas.Name = "pnlCamposTabPageTareas"
        pnlTabPageTareas.AutoScroll = True
        pnlTabPageTareas.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageTareas.Height = 120
        grpTareas.Controls.Add(Me.rbtTareasTrabajo)
        pnlTabPageTareas.Controls.Add(grpTareas)
        grpTareas.Controls.Add(Me.rbtTareasObra)
        pnlTabPageTareas.Controls.Add(Me.pnlVerTareas)
        pnlTabPageTareas.Controls.Add(Me.txtDescTrabajoTareas)
        pnlTabPageTareas.Controls.Add(Me.lblTrabajoTareas)
        pnlTabPageTareas.Controls.Add(Me.txtTrabajoTareas)
        pnlTabPageTareas.Controls.Add(Me.lblVerTareas)
        pnlTabPageTareas.Controls.Add(Me.pnlConfigVerTareas)
        pnlTabPageTareas.Controls.Add(Me.chkPlanificarRecursosPorTareas)
        pnlTabPageOficios.Name = "pnlCamposTabPageOficios"
        pnlTabPageOficios.AutoScroll = True
        pnlTabPageOficios.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageOficios.Height = 120
        grpOperarios.Controls.Add(Me.rbtOperariosTrabajo)
        pnlTabPageOficios.Controls.Add(grpOperarios)
        grpOperarios.Controls.Add(Me.rbtOperariosObra)
        pnlTabPageOficios.Controls.Add(Me.pnlVerOperarios)
        pnlTabPageOficios.Controls.Add(Me.txtDescTrabajoOperarios)
        pnlTabPageOficios.Controls.Add(Me.lblTrabajoOperarios)
        pnlTabPageOficios.Controls.Add(Me.txtTrabajoOperarios)
        pnlTabPageOficios.Controls.Add(Me.lblVerOperarios)
        pnlTabPageOficios.Controls.Add(Me.pnlConfigVerOperarios)
        pnlTabPageAvance.Name = "pnlCamposTabPageAvance"
        pnlTabPageAvance.AutoScroll = True
        pnlTabPageAvance.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageAvance.Height = 120
        pnlTabPageAvance.Controls.Add(Me.FraAvance)
        pnlTabPageAvance.Controls.Add(Me.lblAvanceCalculado)
        pnlTabPageAvance.Controls.Add(Me.txtAvanceCalculado)
        pnlTabPageAvance.Controls.Add(Me.lblAvanceEstimado)
        pnlTabPageAvance.Controls.Add(Me.txtAvanceEstimado)
        pnlTabPageAvance.Controls.Add(Me.lblPeriodo)
        pnlTabPageAvance.Controls.Add(Me.cbxTipoPeriodo)
        pnlTabPageAvance.Controls.Add(Me.txtPeriodo)
        pnlTabPageAvance.Controls.Add(Me.pnlVerAvance)
        pnlTabPageAvance.Controls.Add(Me.txtDescTrabajoAvance)
        pnlTabPageAvance.Controls.Add(Me.lblTrabajoAvance)
        pnlTabPageAvance.Controls.Add(Me.txtTrabajoAvance)
        pnlTabPageAvance.Controls.Add(Me.cbxFechaFinTrabajoAvance)
        pnlTabPageAvance.Controls.Add(Me.cbxFechaInicioTrabajoAvance)
        pnlTabPageAvance.Controls.Add(Me.pnlLeyendaAvance)
        pnlTabPageAvance.Controls.Add(Me.lblPeriodosRecalculados)
        pnlTabPageAvance.Controls.Add(Me.pnlPeriodosRecalculados)
        pnlTabPageAvance.Controls.Add(Me.lblTipoPeriodoPeriodificacion)
        pnlTabPageAvance.Controls.Add(Me.ntxPeriodoPeriodificacion)
        pnlTabPageAvance.Controls.Add(Me.cbxTipoPeriodoPeriodificacion)
        pnlTabPageMaterialesPrev.Name = "pnlCamposTabPageMaterialesPrev"
        pnlTabPageMaterialesPrev.AutoScroll = True
        pnlTabPageMaterialesPrev.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageMaterialesPrev.Height = 0
        pnlTabPageModPrev.Name = "pnlCamposTabPageModPrev"
        pnlTabPageModPrev.AutoScroll = True
        pnlTabPageModPrev.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageModPrev.Height = 0
        pnlTabPageCentrosPrev.Name = "pnlCamposTabPageCentrosPrev"
        pnlTabPageCentrosPrev.AutoScroll = True
        pnlTabPageCentrosPrev.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageCentrosPrev.Height = 0
        pnlTabPageGastosPrev.Name = "pnlCamposTabPageGastosPrev"
        pnlTabPageGastosPrev.AutoScroll = True
        pnlTabPageGastosPrev.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageGastosPrev.Height = 0
        pnlTabPageVariosPrev.Name = "pnlCamposTabPageVariosPrev"
        pnlTabPageVariosPrev.AutoScroll = True
        pnlTabPageVariosPrev.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageVariosPrev.Height = 0
        pnlTabPageMediciones.Name = "pnlCamposTabPageMediciones"
        pnlTabPageMediciones.AutoScroll = True
        pnlTabPageMediciones.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageMediciones.Height = 120
        pnlTabPageMediciones.Controls.Add(Me.lblTotalMedicion)
        pnlTabPageMediciones.Controls.Add(Me.txtTotalMedicion)
        pnlTabPageMediciones.Controls.Add(Me.FraImportesMedicionesPrev)
        pnlTabPageMaterialesControl.Name = "pnlCamposTabPageMaterialesControl"
        pnlTabPageMaterialesControl.AutoScroll = True
        pnlTabPageMaterialesControl.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageMaterialesControl.Height = 0
        pnlTabPageModControl.Name = "pnlCamposTabPageModControl"
        pnlTabPageModControl.AutoScroll = True
        pnlTabPageModControl.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageModControl.Height = 0
        pnlTabPageCentrosControl.Name = "pnlCamposTabPageCentrosControl"
        pnlTabPageCentrosControl.AutoScroll = True
        pnlTabPageCentrosControl.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageCentrosControl.Height = 0
        pnlTabPageGastosControl.Name = "pnlCamposTabPageGastosControl"
        pnlTabPageGastosControl.AutoScroll = True
        pnlTabPageGastosControl.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageGastosControl.Height = 0
        pnlTabPageVariosControl.Name = "pnlCamposTabPageVariosControl"
        pnlTabPageVariosControl.AutoScroll = True
        pnlTabPageVariosControl.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageVariosControl.Height = 0
        pnlTabPageControlMediciones.Name = "pnlCamposTabPageControlMediciones"
        pnlTabPageControlMediciones.AutoScroll = True
        pnlTabPageControlMediciones.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageControlMediciones.Height = 0
        pnlUiTabCliente.Name = "pnlCamposUiTabCliente"
        pnlUiTabCliente.AutoScroll = True
        pnlUiTabCliente.Dock = System.Windows.Forms.DockStyle.Fill
        pnlUiTabProduccion.Name = "pnlCamposUiTabProduccion"
        pnlUiTabProduccion.AutoScroll = True
        pnlUiTabProduccion.Dock = System.Windows.Forms.DockStyle.Fill
        pnlUiTabClienteProduccion.Name = "pnlCamposUiTabClienteProduccion"
        pnlUiTabClienteProduccion.AutoScroll = True
        pnlUiTabClienteProduccion.Dock = System.Windows.Forms.DockStyle.Fill
        pnlTabPageProveedor.Name = "pnlCamposTabPageProveedor"
        pnlTabPageProveedor.AutoScroll = True
        pnlTabPageProveedor.Dock = System.Windows.Forms.DockStyle.Top
        pnlTabPageProveedor.Height = 120
        pnlTabPageProveedor.Controls.Add(Me.FraRetencion)
        pnlTabPageProveedor.Controls.Add(Me.lblFechaRetencion)
        pnlTabPageProveedor.Controls.Add(Me.cbxFechaRetencion)
        pnlTabPageProveedor.Controls.Add(Me.lblRetencion)
        pnlTabPageProveedor.Controls.Add(Me.txtRetencion)
        pnlTabPageProveedor.Controls.Add(Me.lblTipoRetencion)
        pnlTabPageProveedor.Controls.Add(Me.cbxTipoRetencion)
        pnlTabPageProveedor.Controls.Add(Me.cboTipoRetencionImpuestos)
        Me.TabPageCabeceraObra.Controls.Add(Me.TabCobrosPagos)
        Me.TabPageCabeceraObra.Controls.Add(pnlTabPageCabeceraObra)
        Me.TabPageTrabajos.Controls.Add(Me.TvwTrabajos)
        Me.TabPageTrabajos.Controls.Add(Me.TabTrabajos)
        Me.TabPageTrabajos.Controls.Add(pnlTabPageTrabajos)
        Me.TabPageEstructura.Controls.Add(Me.tvwEstructura)
        Me.TabPageEstructura.Controls.Add(pnlTabPageEstructura)
        Me.TabPageCoste.Controls.Add(Me.GridCostes)
        Me.TabPageCoste.Controls.Add(Me.tvwCostes)
        Me.TabPageCoste.Controls.Add(pnlTabPageCoste)
        Me.TabPageSeguimiento.Controls.Add(pnlTabPageSeguimiento)
        Me.TabPageCertificacionObra.Controls.Add(Me.GridCertificacion)
        Me.TabPageCertificacionObra.Controls.Add(Me.GridCertificacionTrabajo)
        Me.TabPageCertificacionObra.Controls.Add(Me.TabTiposCertificacion)
        Me.TabPageCertificacionObra.Controls.Add(pnlTabPageCertificacionObra)
        Me.TabPageCaracteristicas.Controls.Add(Me.GridCaracteristicas)
        Me.TabPageCaracteristicas.Controls.Add(pnlTabPageCaracteristicas)
        Me.TabPageRecursos.Controls.Add(Me.GridRecursos)
        Me.TabPageRecursos.Controls.Add(pnlTabPageRecursos)
        Me.TabPageDetalleTrabajos.Controls.Add(Me.GridTrabajos)
        Me.TabPageDetalleTrabajos.Controls.Add(Me.TvwObraCompleta)
        Me.TabPageDetalleTrabajos.Controls.Add(pnlTabPageDetalleTrabajos)
        Me.TabPagePrevistos.Controls.Add(Me.TabPrevistos)
        Me.TabPagePrevistos.Controls.Add(pnlTabPagePrevistos)
        Me.TabPageControl.Controls.Add(Me.TabControl)
        Me.TabPageControl.Controls.Add(pnlTabPageControl)
        Me.TabPageHitos.Controls.Add(Me.GridVencimientos)
        Me.TabPageHitos.Controls.Add(pnlTabPageHitos)
        Me.TabPageTareas.Controls.Add(Me.GridTareas)
        Me.TabPageTareas.Controls.Add(pnlTabPageTareas)
        Me.TabPageOficios.Controls.Add(Me.GridOperariosTrabajo)
        Me.TabPageOficios.Controls.Add(pnlTabPageOficios)
        Me.TabPageAvance.Controls.Add(Me.GridAvanceTrabajo)
        Me.TabPageAvance.Controls.Add(pnlTabPageAvance)
        Me.TabPageMaterialesPrev.Controls.Add(Me.GridMaterialPrev)
        Me.TabPageMaterialesPrev.Controls.Add(pnlTabPageMaterialesPrev)
        Me.TabPageModPrev.Controls.Add(Me.GridMODPrev)
        Me.TabPageModPrev.Controls.Add(pnlTabPageModPrev)
        Me.TabPageCentrosPrev.Controls.Add(Me.GridCentrosPrev)
        Me.TabPageCentrosPrev.Controls.Add(pnlTabPageCentrosPrev)
        Me.TabPageGastosPrev.Controls.Add(Me.GridGastosPrev)
        Me.TabPageGastosPrev.Controls.Add(pnlTabPageGastosPrev)
        Me.TabPageVariosPrev.Controls.Add(Me.GridVariosPrev)
        Me.TabPageVariosPrev.Controls.Add(pnlTabPageVariosPrev)
        Me.TabPageMediciones.Controls.Add(Me.GridMediciones)
        Me.TabPageMediciones.Controls.Add(pnlTabPageMediciones)
        Me.TabPageMaterialesControl.Controls.Add(Me.GridMaterialControl)
        Me.TabPageMaterialesControl.Controls.Add(pnlTabPageMaterialesControl)
        Me.TabPageModControl.Controls.Add(Me.GridMODControl)
        Me.TabPageModControl.Controls.Add(pnlTabPageModControl)
        Me.TabPageCentrosControl.Controls.Add(Me.GridCentroControl)
        Me.TabPageCentrosControl.Controls.Add(pnlTabPageCentrosControl)
        Me.TabPageGastosControl.Controls.Add(Me.GridGastosControl)
        Me.TabPageGastosControl.Controls.Add(pnlTabPageGastosControl)
        Me.TabPageVariosControl.Controls.Add(Me.GridVariosControl)
        Me.TabPageVariosControl.Controls.Add(pnlTabPageVariosControl)
        Me.TabPageControlMediciones.Controls.Add(Me.GridCertificacionMedicion)
        Me.TabPageControlMediciones.Controls.Add(pnlTabPageControlMediciones)
        Me.UiTabCliente.Controls.Add(pnlUiTabCliente)
        Me.UiTabProduccion.Controls.Add(pnlUiTabProduccion)
        Me.UiTabClienteProduccion.Controls.Add(pnlUiTabClienteProduccion)
        Me.TabPageProveedor.Controls.Add(Me.GridProveedores)
        Me.TabPageProveedor.Controls.Add(pnlTabPageProveedor)
        Me.MainPanel.Controls.Add(Me.TabObras)
        Me.MnuVerObras.Key = "MnuVerObras"
        Me.MnuVerObras.Text = "Ver Obras"
        Me.MnuGuion7.Key = "MnuGuion"
        Me.MnuGuion7.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.mnuAvanceTrabajo.Key = "mnuAvanceTrabajo"
        Me.mnuAvanceTrabajo.Text = "Avance Trabajo"
        Me.mnuADDPeriodosAvance.Key = "mnuADDPeriodosAvance"
        Me.mnuADDPeriodosAvance.Text = "ADDPeriodos Avance"
        Me.mnuActualizarAvanceReal.Key = "mnuActualizarAvanceReal"
        Me.mnuActualizarAvanceReal.Text = "Actualizar Avance Real"
        Me.mnuRehacerPeriodos.Key = "mnuRehacerPeriodos"
        Me.mnuRehacerPeriodos.Text = "Rehacer Periodos"
        Me.mnuADDPeriodosAvance1.Key = "mnuADDPeriodosAvance"
        Me.mnuADDPeriodosAvance1.Text = "ADDPeriodos Avance"
        Me.mnuActualizarAvanceReal1.Key = "mnuActualizarAvanceReal"
        Me.mnuActualizarAvanceReal1.Text = "Actualizar Avance Real"
        Me.mnuRehacerPeriodos1.Key = "mnuRehacerPeriodos"
        Me.mnuRehacerPeriodos1.Text = "Rehacer Periodos"
        Me.MnuGuion9.Key = "MnuGuion"
        Me.MnuGuion9.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.mnuAvanceTrabajo1.Key = "mnuAvanceTrabajo"
        Me.mnuAvanceTrabajo1.Text = "Avance Trabajo"
        Me.MnuNuevoTrabajo.Key = "MnuNuevoTrabajo"
        Me.MnuNuevoTrabajo.Text = "Nuevo Trabajo"
        Me.MnuNuevoTrabajoIncremento.Key = "MnuNuevoTrabajoIncremento"
        Me.MnuNuevoTrabajoIncremento.Text = "Nuevo Trabajo Incremento"
        Me.MnuGeneraVtos.Key = "MnuGeneraVtos"
        Me.MnuGeneraVtos.Text = "Genera Vtos"
        Me.mnuNuevaTarea.Key = "mnuNuevaTarea"
        Me.mnuNuevaTarea.Text = "Nueva Tarea"
        Me.MnuDeleteTrabajo.Key = "MnuDeleteTrabajo"
        Me.MnuDeleteTrabajo.Text = "Delete Trabajo"
        Me.MnuDeleteIncremento.Key = "MnuDeleteIncremento"
        Me.MnuDeleteIncremento.Text = "Delete Incremento"
        Me.MnuAnalitica.Key = "MnuAnalitica"
        Me.MnuAnalitica.Text = "Analitica"
        Me.MnuADDIncremento.Key = "MnuADDIncremento"
        Me.MnuADDIncremento.Text = "ADDIncremento"
        Me.MnuNuevoConcepto.Key = "MnuNuevoConcepto"
        Me.MnuNuevoConcepto.Text = "Nuevo Concepto"
        Me.MnuDesgloseTrabajo.Key = "MnuDesgloseTrabajo"
        Me.MnuDesgloseTrabajo.Text = "Desglose Trabajo"
        Me.MnuVerFichaTrabajo.Key = "MnuVerFichaTrabajo"
        Me.MnuVerFichaTrabajo.Text = "Ver Ficha Trabajo"
        Me.MnuTareasPred.Key = "MnuTareasPred"
        Me.MnuTareasPred.Text = "Tareas Pred"
        Me.mnuGenerarCompras.Key = "mnuGenerarCompras"
        Me.mnuGenerarCompras.Text = "Generar Compras"
        Me.mnuExpedir.Key = "mnuExpedir"
        Me.mnuExpedir.Text = "Expedir"
        Me.mnuFacturacion.Key = "mnuFacturacion"
        Me.mnuFacturacion.Text = "Facturacion"
        Me.MnuNuevoTrabajo2.Key = "MnuNuevoTrabajo"
        Me.MnuNuevoTrabajo2.Text = "Nuevo Trabajo"
        Me.MnuNuevoTrabajoIncremento2.Key = "MnuNuevoTrabajoIncremento"
        Me.MnuNuevoTrabajoIncremento2.Text = "Nuevo Trabajo Incremento"
        Me.MnuGeneraVtos2.Key = "MnuGeneraVtos"
        Me.MnuGeneraVtos2.Text = "Genera Vtos"
        Me.mnuNuevaTarea2.Key = "mnuNuevaTarea"
        Me.mnuNuevaTarea2.Text = "Nueva Tarea"
        Me.MnuDeleteTrabajo2.Key = "MnuDeleteTrabajo"
        Me.MnuDeleteTrabajo2.Text = "Delete Trabajo"
        Me.MnuDeleteIncremento2.Key = "MnuDeleteIncremento"
        Me.MnuDeleteIncremento2.Text = "Delete Incremento"
        Me.MnuADDIncremento2.Key = "MnuADDIncremento"
        Me.MnuADDIncremento2.Text = "ADDIncremento"
        Me.MnuDesgloseTrabajo2.Key = "MnuDesgloseTrabajo"
        Me.MnuDesgloseTrabajo2.Text = "Desglose Trabajo"
        Me.MnuVerFichaTrabajo2.Key = "MnuVerFichaTrabajo"
        Me.MnuVerFichaTrabajo2.Text = "Ver Ficha Trabajo"
        Me.MnuTareasPred2.Key = "MnuTareasPred"
        Me.MnuTareasPred2.Text = "Tareas Pred"
        Me.mnuGenerarCompras2.Key = "mnuGenerarCompras"
        Me.mnuGenerarCompras2.Text = "Generar Compras"
        Me.mnuExpedir2.Key = "mnuExpedir"
        Me.mnuExpedir2.Text = "Expedir"
        Me.mnuFacturacion2.Key = "mnuFacturacion"
        Me.mnuFacturacion2.Text = "Facturacion"
        Me.MnuGuion.Key = "MnuGuion"
        Me.MnuGuion.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.MnuGuion1.Key = "MnuGuion"
        Me.MnuGuion1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.MnuGuion3.Key = "MnuGuion"
        Me.MnuGuion3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.MnuGuion5.Key = "MnuGuion"
        Me.MnuGuion5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.MnuGuion6.Key = "MnuGuion"
        Me.MnuGuion6.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.MnuNuevoConcepto1.Key = "MnuNuevoConcepto"
        Me.MnuNuevoConcepto1.Text = "Nuevo Concepto"
        Me.MnuGuion4.Key = "MnuGuion"
        Me.MnuGuion4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.MnuVerObras1.Key = "MnuVerObras"
        Me.MnuVerObras1.Text = "Ver Obras"
        Me.mnuPlanificador.Key = "mnuPlanificador"
        Me.mnuPlanificador.Text = "Planificador"
        Me.mnuPlanificador1.Key = "mnuPlanificador"
        Me.mnuPlanificador1.Text = "Planificador"
        Me.mnuVerDesviaciones.Key = "mnuVerDesviaciones"
        Me.mnuVerDesviaciones.Text = "Ver Desviaciones"
        Me.Separator5.Key = "Separator"
        Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator6.Key = "Separator"
        Me.Separator6.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.MnuGuion2.Key = "MnuGuion"
        Me.MnuGuion2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.MnuAnalitica1.Key = "MnuAnalitica"
        Me.MnuAnalitica1.Text = "Analitica"
        Me.mnuAltaDocumentos.Key = "mnuAltaDocumentos"
        Me.mnuAltaDocumentos.Text = "Alta Documentos"
        Me.mnuVincularDocumentos.Key = "mnuVincularDocumentos"
        Me.mnuVincularDocumentos.Text = "Vincular Documentos"
        Me.mnuDocumentosRel.Key = "mnuDocumentosRel"
        Me.mnuDocumentosRel.Text = "Documentos Rel"
        Me.mnuAltaDocumentos1.Key = "mnuAltaDocumentos"
        Me.mnuAltaDocumentos1.Text = "Alta Documentos"
        Me.mnuVincularDocumentos1.Key = "mnuVincularDocumentos"
        Me.mnuVincularDocumentos1.Text = "Vincular Documentos"
        Me.mnuDocumentosRel1.Key = "mnuDocumentosRel"
        Me.mnuDocumentosRel1.Text = "Documentos Rel"
        Me.mnuArbolTrabajos.Key = "mnuArbolTrabajos"
        Me.mnuArbolTrabajos.Text = "Arbol Trabajos"
        Me.mnuArbolTrabajos1.Key = "mnuArbolTrabajos"
        Me.mnuArbolTrabajos1.Text = "Arbol Trabajos"
        Me.MnuGeneraVtosPeriodificados.Key = "MnuGeneraVtosPeriodificados"
        Me.MnuGeneraVtosPeriodificados.Text = "Genera Vtos Periodificados"
        Me.MnuGenerarTrabajosPeriodificados.Key = "MnuGenerarTrabajosPeriodificados"
        Me.MnuGenerarTrabajosPeriodificados.Text = "Generar Trabajos Periodificados"
        Me.MnuPeriodificaciones.Key = "MnuPeriodificaciones"
        Me.MnuPeriodificaciones.Text = "Periodificaciones"
        Me.MnuGenerarTrabajosPeriodificados1.Key = "MnuGenerarTrabajosPeriodificados"
        Me.MnuGenerarTrabajosPeriodificados1.Text = "Generar Trabajos Periodificados"
        Me.MnuGeneraVtosPeriodificados1.Key = "MnuGeneraVtosPeriodificados"
        Me.MnuGeneraVtosPeriodificados1.Text = "Genera Vtos Periodificados"
        Me.MnuGuion8.Key = "MnuGuion"
        Me.MnuGuion8.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.MnuPeriodificaciones1.Key = "MnuPeriodificaciones"
        Me.MnuPeriodificaciones1.Text = "Periodificaciones"
        Me.mnuVerDesviaciones1.Key = "mnuVerDesviaciones"
        Me.mnuVerDesviaciones1.Text = "Ver Desviaciones"
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.MnuVerObras, Me.mnuAvanceTrabajo, Me.mnuADDPeriodosAvance, Me.mnuActualizarAvanceReal, Me.mnuRehacerPeriodos, Me.MnuNuevoTrabajo, Me.MnuNuevoTrabajoIncremento, Me.MnuGeneraVtos, Me.mnuNuevaTarea, Me.MnuDeleteTrabajo, Me.MnuDeleteIncremento, Me.MnuAnalitica, Me.MnuADDIncremento, Me.MnuNuevoConcepto, Me.MnuDesgloseTrabajo, Me.MnuVerFichaTrabajo, Me.MnuTareasPred, Me.mnuGenerarCompras, Me.mnuExpedir, Me.mnuFacturacion, Me.MnuGuion, Me.mnuPlanificador, Me.mnuVerDesviaciones, Me.mnuAltaDocumentos, Me.mnuVincularDocumentos, Me.mnuDocumentosRel, Me.mnuArbolTrabajos, Me.MnuGeneraVtosPeriodificados, Me.MnuGenerarTrabajosPeriodificados, Me.MnuPeriodificaciones})
        Me.MenuEstructura.Key = "MenuEstructura"
        Me.MenuEstructura.CommandManager = Me.UiCommandManager1
        Me.MenuObras.Key = "MenuObras"
        Me.MenuObras.CommandManager = Me.UiCommandManager1
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.MenuEstructura, Me.MenuObras})
        Me.MenuObras.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.MnuGuion7, Me.mnuADDPeriodosAvance1, Me.mnuActualizarAvanceReal1, Me.mnuRehacerPeriodos1, Me.MnuGuion9, Me.mnuAvanceTrabajo1, Me.MnuNuevoTrabajo2, Me.MnuNuevoTrabajoIncremento2, Me.MnuGeneraVtos2, Me.mnuNuevaTarea2, Me.MnuDeleteTrabajo2, Me.MnuDeleteIncremento2, Me.MnuADDIncremento2, Me.MnuDesgloseTrabajo2, Me.MnuVerFichaTrabajo2, Me.MnuTareasPred2, Me.mnuGenerarCompras2, Me.mnuExpedir2, Me.mnuFacturacion2, Me.MnuGuion1, Me.MnuGuion3, Me.MnuGuion5, Me.MnuGuion6, Me.MnuNuevoConcepto1, Me.MnuGuion4, Me.MnuVerObras1, Me.mnuPlanificador1, Me.MnuGuion2, Me.MnuAnalitica1, Me.mnuAltaDocumentos1, Me.mnuVincularDocumentos1, Me.mnuDocumentosRel1, Me.mnuArbolTrabajos1, Me.MnuGenerarTrabajosPeriodificados1, Me.MnuGeneraVtosPeriodificados1, Me.MnuGuion8, Me.MnuPeriodificaciones1, Me.mnuVerDesviaciones1})
        Me.UiCommandManager1.SetContextMenu(Me.TvwTrabajos, Me.MenuObras)
        Me.UiCommandManager1.SetContextMenu(Me.tvwEstructura, Me.MenuEstructura)
        Me.TryDataBinding(Me.chkSeguroCambio, New System.Windows.Forms.Binding("BindableValue", Me, "SeguroCambio", True))
        Me.TryDataBinding(Me.AdvIDObraPadre, New System.Windows.Forms.Binding("Text", Me, "IDObraPadre", True))
        Me.TryDataBinding(Me.cbxIDClase, New System.Windows.Forms.Binding("Value", Me, "IDClase", True))
        Me.TryDataBinding(Me.cbxFechaRetencion, New System.Windows.Forms.Binding("BindableValue", Me, "FechaRetencion", True))
        Me.TryDataBinding(Me.txtRetencion, New System.Windows.Forms.Binding("Value", Me, "Retencion", True))
        Me.TryDataBinding(Me.txtNivel, New System.Windows.Forms.Binding("Text", Me, "Nivel", True))
        Me.TryDataBinding(Me.txtNumeroPedido, New System.Windows.Forms.Binding("Text", Me, "NumeroPedido", True))
        Me.TryDataBinding(Me.cbxFechaObra, New System.Windows.Forms.Binding("BindableValue", Me, "FechaObra", True))
        Me.TryDataBinding(Me.txtDescObra, New System.Windows.Forms.Binding("Text", Me, "DescObra", True))
        Me.TryDataBinding(Me.cbxEstado, New System.Windows.Forms.Binding("Value", Me, "Estado", True))
        Me.TryDataBinding(Me.txtNObra, New System.Windows.Forms.Binding("Text", Me, "NObra", True))
        Me.TryDataBinding(Me.AdvIDDiaPago, New System.Windows.Forms.Binding("Text", Me, "IDDiaPago", True))
        Me.TryDataBinding(Me.AdvIDCondicionPago, New System.Windows.Forms.Binding("Text", Me, "IDCondicionPago", True))
        Me.TryDataBinding(Me.AdvIDFormaPago, New System.Windows.Forms.Binding("Text", Me, "IDFormaPago", True))
        Me.TryDataBinding(Me.txtCodPostal, New System.Windows.Forms.Binding("Text", Me, "CodPostal", True))
        Me.TryDataBinding(Me.txtDireccion, New System.Windows.Forms.Binding("Text", Me, "Direccion", True))
        Me.TryDataBinding(Me.AdvIDCliente, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        Me.TryDataBinding(Me.cbxFechaInicio, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicio", True))
        Me.TryDataBinding(Me.cbxFechaFin, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFin", True))
        Me.TryDataBinding(Me.txtPoblacion, New System.Windows.Forms.Binding("Text", Me, "Poblacion", True))
        Me.TryDataBinding(Me.AdvIDTipoObra, New System.Windows.Forms.Binding("Text", Me, "IDTipoObra", True))
        Me.TryDataBinding(Me.txtImpFactA, New System.Windows.Forms.Binding("Value", Me, "ImpFactA", True))
        Me.TryDataBinding(Me.txtImpRealA, New System.Windows.Forms.Binding("Value", Me, "ImpRealA", True))
        Me.TryDataBinding(Me.txtImpPrevQTrabajoVentaA, New System.Windows.Forms.Binding("Value", Me, "ImpPrevQTrabajoVentaA", True))
        Me.TryDataBinding(Me.txtImpPrevQTrabajoA, New System.Windows.Forms.Binding("Value", Me, "ImpPrevQTrabajoA", True))
        Me.TryDataBinding(Me.txtProvincia, New System.Windows.Forms.Binding("Text", Me, "Provincia", True))
        Me.TryDataBinding(Me.AdvIDTipoIVA, New System.Windows.Forms.Binding("Text", Me, "IDTipoIVA", True))
        Me.TryDataBinding(Me.txtCambioA, New System.Windows.Forms.Binding("Value", Me, "CambioA", True))
        Me.TryDataBinding(Me.txtImpPrevVentaA, New System.Windows.Forms.Binding("Value", Me, "ImpPrevVentaA", True))
        Me.TryDataBinding(Me.txtImpPrevA, New System.Windows.Forms.Binding("Value", Me, "ImpPrevA", True))
        Me.TryDataBinding(Me.cbxTipoPeriodo, New System.Windows.Forms.Binding("Value", Me, "TipoPeriodo", True))
        Me.TryDataBinding(Me.txtPeriodo, New System.Windows.Forms.Binding("Text", Me, "Periodo", True))
        Me.TryDataBinding(Me.cbxTipoCertificacion, New System.Windows.Forms.Binding("Value", Me, "TipoCertificacion", True))
        Me.TryDataBinding(Me.txtTotal, New System.Windows.Forms.Binding("Value", Me, "Total", True))
        Me.TryDataBinding(Me.txtBeneficioIndustrial, New System.Windows.Forms.Binding("Value", Me, "BeneficioIndustrial", True))
        Me.TryDataBinding(Me.txtCoefBaja, New System.Windows.Forms.Binding("Value", Me, "CoefBaja", True))
        Me.TryDataBinding(Me.txtGastosGenerales, New System.Windows.Forms.Binding("Value", Me, "GastosGenerales", True))
        Me.TryDataBinding(Me.txtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.TryDataBinding(Me.AdvIDMoneda, New System.Windows.Forms.Binding("Text", Me, "IDMoneda", True))
        Me.TryDataBinding(Me.txtCambioB, New System.Windows.Forms.Binding("Value", Me, "CambioB", True))
        Me.EntityName = "ObraCabecera"
        Me.ViewName = "vFrmMntoObras"
        Me.Name = "MntoObras"
        Me.Text = "Proyectos"
        Me.MainPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

End Class
