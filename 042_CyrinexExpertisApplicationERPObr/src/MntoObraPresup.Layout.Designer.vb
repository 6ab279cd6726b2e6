Partial Public Class MntoObraPresup

    ''' <summary>
    ''' The layout of the budget screen (plainest working form): the budget's number and state on
    ''' top; tabs for the header (dates, client and company, project, amounts, economic terms),
    ''' the works (the works tree beside the tabs of works, materials, labour, centres, expenses,
    ''' other costs and measurements, each with its view options, its work and its totals),
    ''' characteristics and follow-up. The grids' layouts are in the form's .resx.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoObraPresup))
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDCondicionPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDDiaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDFormaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDMoneda = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDTipoIVA = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDTipoObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvResponsable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvSubSubTipoTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvSubTipoTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipoTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.CmbUrlContrato = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraArbol = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraClienteEmpresa = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraCondEconomicas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraFechas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraFechasTrabajo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraImportes = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraImportesMedicionesPresup = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraImportesTrabajoFicha = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraImportesTrabajoGrid = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraLinea = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraSeguimiento = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraTotalesCentros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraTotalesGastos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraTotalesMOD = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraTotalesMat = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraTotalesVarios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridCaracteristicas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridCentros = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridGastos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridMOD = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridMateriales = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridMediciones = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridTrabajos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridVarios = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListTrabajoCompleto = New System.Windows.Forms.ImageList(Me.components)
        Me.LblResponsable = New Cyrinex.Expertis.Engine.UI.Label
        Me.Line1 = New Janus.Windows.EditControls.UIGroupBox
        Me.MenuPresupuestos = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.MnuADDIncremento = New Janus.Windows.UI.CommandBars.UICommand("MnuADDIncremento")
        Me.MnuADDIncremento1 = New Janus.Windows.UI.CommandBars.UICommand("MnuADDIncremento1")
        Me.MnuDeleteIncremento = New Janus.Windows.UI.CommandBars.UICommand("MnuDeleteIncremento")
        Me.MnuDeleteIncremento1 = New Janus.Windows.UI.CommandBars.UICommand("MnuDeleteIncremento1")
        Me.MnuDeleteTrabajo = New Janus.Windows.UI.CommandBars.UICommand("MnuDeleteTrabajo")
        Me.MnuDeleteTrabajo1 = New Janus.Windows.UI.CommandBars.UICommand("MnuDeleteTrabajo1")
        Me.MnuDesgloseTrabajo = New Janus.Windows.UI.CommandBars.UICommand("MnuDesgloseTrabajo")
        Me.MnuDesgloseTrabajo1 = New Janus.Windows.UI.CommandBars.UICommand("MnuDesgloseTrabajo1")
        Me.MnuGuion = New Janus.Windows.UI.CommandBars.UICommand("MnuGuion")
        Me.MnuGuion2 = New Janus.Windows.UI.CommandBars.UICommand("MnuGuion2")
        Me.MnuGuion3 = New Janus.Windows.UI.CommandBars.UICommand("MnuGuion3")
        Me.MnuGuion4 = New Janus.Windows.UI.CommandBars.UICommand("MnuGuion4")
        Me.MnuNuevoConcepto = New Janus.Windows.UI.CommandBars.UICommand("MnuNuevoConcepto")
        Me.MnuNuevoConcepto1 = New Janus.Windows.UI.CommandBars.UICommand("MnuNuevoConcepto1")
        Me.MnuNuevoTrabajo = New Janus.Windows.UI.CommandBars.UICommand("MnuNuevoTrabajo")
        Me.MnuNuevoTrabajo1 = New Janus.Windows.UI.CommandBars.UICommand("MnuNuevoTrabajo1")
        Me.MnuNuevoTrabajoIncremento = New Janus.Windows.UI.CommandBars.UICommand("MnuNuevoTrabajoIncremento")
        Me.MnuNuevoTrabajoIncremento1 = New Janus.Windows.UI.CommandBars.UICommand("MnuNuevoTrabajoIncremento1")
        Me.MnuVerFichaTrabajo = New Janus.Windows.UI.CommandBars.UICommand("MnuVerFichaTrabajo")
        Me.MnuVerFichaTrabajo1 = New Janus.Windows.UI.CommandBars.UICommand("MnuVerFichaTrabajo1")
        Me.OpenDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.TabPageCabeceraPresup = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageCaracteristicas = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageCentros = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageGastos = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageMOD = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageMateriales = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageMediciones = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageSeguimiento = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageTrabajo = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageTrabajos = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageVarios = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPresupuestos = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabTrabajos = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TvwObraCompleta = New System.Windows.Forms.TreeView
        Me.TvwTrabajos = New System.Windows.Forms.TreeView
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox
        Me.UiGroupBox3 = New Janus.Windows.EditControls.UIGroupBox
        Me.UlblDescResponsable = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cbxCentroGestion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxFechaCierre = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaEmision = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaFinTrabajo = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaInicioTrabajo = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaPeticion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaPresup = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaValidez = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxIDCentroGestion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxIDUDMedida = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxTipoCoste = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxTipoLinea = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.chkNoAcumular = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkVerPorcentajes = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fra = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblBarra = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblBeneficioIndustrial = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCentroGestionTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCentros = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCodPostal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCodTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCoefBaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCondicionPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCosteDirecto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCosteIndirecto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCostePresup = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDiaPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDuracionPresup = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaCierre = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaEmision = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFinTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaInicioTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaPeticion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaPresup = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaValidez = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFormaPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblGastos = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblGastosGenerales = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpPresupVenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpUnitario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpUnitarioVtaA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImporteIva = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIncremento = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMOD = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMargenPresup = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMateriales = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNivelTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNumPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNumPresup = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNumeroPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPorcVenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPresupTrabajoFicha = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPresupTrabajoGrid = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPresupTrabajoVentaFicha = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPresupTrabajoVentaGrid = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblQPresup = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblQPresupCentros = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblQPresupGastos = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblQPresupMat = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblQPresupMediciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblQPresupMod = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblQPresupVarios = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblQUnitaria = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSecuencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSolapeAnt = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSubSubTipoTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSubTipoTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTOTALPresupVenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTexto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTextoTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoCoste = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoIVA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoLinea = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalCentros = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalCentrosVenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalGastos = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalGastosVenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalMOD = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalMODVenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalMaterial = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalMaterialVenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalMedicion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalPresup = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalUnitario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalVarios = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalVariosVenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTrabajoCentro = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTrabajoCompleto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTrabajoGasto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTrabajoGrid = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTrabajoMat = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTrabajoMedicion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTrabajoMod = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTrabajoVarios = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblUDMedida = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblURLContrato = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblVarios = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblVerPresupCentros = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblVerPresupGastos = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblVerPresupMat = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblVerPresupMedicion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblVerPresupMod = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblVerPresupTrabajos = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblVerPresupVarios = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxQUnidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlConfigVerCentros = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlConfigVerGastos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlConfigVerGridTrabajo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlConfigVerMaterial = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlConfigVerMediciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlConfigVerMod = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlConfigVerVarios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlDatosEconomicos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlDatosGenerales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlFicha = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlFichaTrabajoFill = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlFichaTrabajoTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlGridTrabajo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlTrabajos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlTrabajosCompleto = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlVerCentros = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlVerGastos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlVerMOD = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlVerMaterial = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlVerMediciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlVerTrabajo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlVerTrabajosCompleto = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlVerVarios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.rbtMaximizarTree = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtMinimizarTree = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorMultinivelCentros = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorMultinivelGastos = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorMultinivelMat = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorMultinivelMedicion = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorMultinivelMod = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorMultinivelTrabajos = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorMultinivelVarios = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorNivelCentros = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorNivelGastos = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorNivelMat = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorNivelMedicion = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorNivelMod = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorNivelTrabajos = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorNivelVarios = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPresupCentros = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPresupGastos = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPresupMat = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPresupMedicion = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPresupMod = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPresupTrabajos = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPresupVarios = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtVerFicha = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtVerGrid = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtVerPresupuestoCompleto = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.txtBeneficioIndustrial = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtCodPostal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtCodTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtCoefBaja = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtDescPresup = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescTrabajoCentros = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescTrabajoCompleto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescTrabajoGastos = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescTrabajoGrid = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescTrabajoMat = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescTrabajoMediciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescTrabajoMod = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescTrabajoVarios = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDuracionPresup = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtGastosGenerales = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPresupA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPresupQCentrosA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPresupQCentrosVentaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPresupQGastosA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPresupQGastosVentaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPresupQMatA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPresupQMatVentaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPresupQModA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPresupQModVentaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPresupQTrabajoA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPresupQTrabajoVentaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPresupQVariosA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPresupQVariosVentaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPresupVentaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpPresupVentaABis = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpUnitario = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtImpUnitarioVta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtIncremento = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMargenCentro = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMargenGastos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMargenMat = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMargenMod = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMargenPresupTrabajo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMargenTrabajo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMargenTrabajoFicha = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtMargenVarios = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtNObra = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtNivelTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtNumPedido = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtNumPresup = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.txtNumeroPedido = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtPresupDirecto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPresupIndirecto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPresupTrabajo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPresupTrabajoGrid = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPresupVentaDirecto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPresupVentaIndirecto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPresupVentaTrabajo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPresupVentaTrabajoGrid = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtQPresup = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtQPresupTrabajoCentros = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtQPresupTrabajoGastos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtQPresupTrabajoMat = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtQPresupTrabajoMediciones = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtQPresupTrabajoMod = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtQPresupTrabajoVarios = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtRevPresup = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtSecuencia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtSolapeAnt = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTextoTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalBeneficioIndustrial = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalCentros = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalCentrosVenta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalCoefBaja = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalGastos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalGastosGenerales = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalGastosVenta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalIva = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalMOD = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalMODVenta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalMaterial = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalMaterialVenta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalMedicion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalVarios = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalVariosVenta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTrabajoCentros = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTrabajoCompleto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTrabajoGastos = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTrabajoGrid = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTrabajoMat = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTrabajoMedicion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTrabajoMod = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTrabajoVarios = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtURLContrato = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ulDescCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulDescMoneda = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulDescTipoObra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        CType(Me.GridCaracteristicas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridCentros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridGastos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMOD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMateriales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMediciones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridTrabajos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridVarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvIDCliente.Name = "AdvIDCliente"
        Me.AdvIDCliente.EntityName = "Cliente"
        Me.AdvIDCliente.SecondaryDataFields = "IDCliente"
        Me.AdvIDCliente.ViewName = "tbMaestroCliente"
        Me.AdvIDCliente.PrimaryDataFields = "IDCliente"
        Me.AdvIDCondicionPago.Name = "AdvIDCondicionPago"
        Me.AdvIDCondicionPago.EntityName = "CondicionPago"
        Me.AdvIDCondicionPago.SecondaryDataFields = "IDCondicionPago"
        Me.AdvIDCondicionPago.PrimaryDataFields = "IDCondicionPago"
        Me.AdvIDDiaPago.Name = "AdvIDDiaPago"
        Me.AdvIDDiaPago.EntityName = "DiaPago"
        Me.AdvIDDiaPago.SecondaryDataFields = "IDDiaPago"
        Me.AdvIDDiaPago.PrimaryDataFields = "IDDiaPago"
        Me.AdvIDEmpresa.Name = "AdvIDEmpresa"
        Me.AdvIDEmpresa.EntityName = "Empresa"
        Me.AdvIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.AdvIDEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.AdvIDFormaPago.Name = "AdvIDFormaPago"
        Me.AdvIDFormaPago.EntityName = "FormaPago"
        Me.AdvIDFormaPago.SecondaryDataFields = "IDFormaPago"
        Me.AdvIDFormaPago.PrimaryDataFields = "IDFormaPago"
        Me.AdvIDMoneda.Name = "AdvIDMoneda"
        Me.AdvIDMoneda.EntityName = "Moneda"
        Me.AdvIDMoneda.SecondaryDataFields = "IDMoneda"
        Me.AdvIDMoneda.PrimaryDataFields = "IDMoneda"
        Me.AdvIDTipoIVA.Name = "AdvIDTipoIVA"
        Me.AdvIDTipoIVA.EntityName = "TipoIva"
        Me.AdvIDTipoIVA.SecondaryDataFields = "IDTipoIva"
        Me.AdvIDTipoIVA.PrimaryDataFields = "IDTipoIva"
        Me.AdvIDTipoObra.Name = "AdvIDTipoObra"
        Me.AdvIDTipoObra.EntityName = "ObraTipo"
        Me.AdvIDTipoObra.SecondaryDataFields = "IDTipoObra"
        Me.AdvIDTipoObra.PrimaryDataFields = "IDTipoObra"
        Me.AdvResponsable.Name = "AdvResponsable"
        Me.AdvResponsable.EntityName = "Operario"
        Me.AdvResponsable.SecondaryDataFields = "IDOperario"
        Me.AdvResponsable.PrimaryDataFields = "Responsable"
        Me.AdvSubSubTipoTrabajo.Name = "AdvSubSubTipoTrabajo"
        Me.AdvSubTipoTrabajo.Name = "AdvSubTipoTrabajo"
        Me.AdvTipoTrabajo.Name = "AdvTipoTrabajo"
        Me.CmbUrlContrato.Name = "CmbUrlContrato"
        Me.CmbUrlContrato.Text = "UrlContrato"
        Me.FraArbol.Name = "FraArbol"
        Me.FraClienteEmpresa.Name = "FraClienteEmpresa"
        Me.FraCondEconomicas.Name = "FraCondEconomicas"
        Me.FraCriterios.Name = "FraCriterios"
        Me.FraFechas.Name = "FraFechas"
        Me.FraFechasTrabajo.Name = "FraFechasTrabajo"
        Me.FraImportes.Name = "FraImportes"
        Me.FraImportesMedicionesPresup.Name = "FraImportesMedicionesPresup"
        Me.FraImportesTrabajoFicha.Name = "FraImportesTrabajoFicha"
        Me.FraImportesTrabajoGrid.Name = "FraImportesTrabajoGrid"
        Me.FraLinea.Name = "FraLinea"
        Me.FraSeguimiento.Name = "FraSeguimiento"
        Me.FraTotalesCentros.Name = "FraTotalesCentros"
        Me.FraTotalesGastos.Name = "FraTotalesGastos"
        Me.FraTotalesMOD.Name = "FraTotalesMOD"
        Me.FraTotalesMat.Name = "FraTotalesMat"
        Me.FraTotalesVarios.Name = "FraTotalesVarios"
        Me.GridCaracteristicas.Name = "GridCaracteristicas"
        Me.GridCaracteristicas.EntityName = "ObraPresupCaracteristica"
        Me.GridCaracteristicas.ViewName = "tbObraPresupCaracteristica"
        Me.GridCaracteristicas.PrimaryDataFields = "IDPresup"
        Me.GridCaracteristicas.SecondaryDataFields = "IDPresup"
        Dim GridCaracteristicas_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridCaracteristicas_Layout.LayoutString = resources.GetString("GridCaracteristicas_DesignTimeLayout.LayoutString")
        Me.GridCaracteristicas.DesignTimeLayout = GridCaracteristicas_Layout
        Me.GridCentros.Name = "GridCentros"
        Me.GridCentros.EntityName = "ObraPresupCentro"
        Me.GridCentros.ViewName = "vFrmObraPresupCentro"
        Me.GridCentros.PrimaryDataFields = "IDPresup"
        Me.GridCentros.SecondaryDataFields = "IDPresup"
        Dim GridCentros_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridCentros_Layout.LayoutString = resources.GetString("GridCentros_DesignTimeLayout.LayoutString")
        Me.GridCentros.DesignTimeLayout = GridCentros_Layout
        Me.GridGastos.Name = "GridGastos"
        Me.GridGastos.EntityName = "ObraPresupGasto"
        Me.GridGastos.ViewName = "vFrmObraPresupGasto"
        Me.GridGastos.PrimaryDataFields = "IDPresup"
        Me.GridGastos.SecondaryDataFields = "IDPresup"
        Dim GridGastos_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridGastos_Layout.LayoutString = resources.GetString("GridGastos_DesignTimeLayout.LayoutString")
        Me.GridGastos.DesignTimeLayout = GridGastos_Layout
        Me.GridMOD.Name = "GridMOD"
        Me.GridMOD.EntityName = "ObraPresupMOD"
        Me.GridMOD.ViewName = "vFrmObraPresupMOD"
        Me.GridMOD.PrimaryDataFields = "IDPresup"
        Me.GridMOD.SecondaryDataFields = "IDPresup"
        Dim GridMOD_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridMOD_Layout.LayoutString = resources.GetString("GridMOD_DesignTimeLayout.LayoutString")
        Me.GridMOD.DesignTimeLayout = GridMOD_Layout
        Me.GridMateriales.Name = "GridMateriales"
        Me.GridMateriales.EntityName = "ObraPresupMaterial"
        Me.GridMateriales.ViewName = "vFrmObraPresupMateriales"
        Me.GridMateriales.PrimaryDataFields = "IDPresup"
        Me.GridMateriales.SecondaryDataFields = "IDPresup"
        Dim GridMateriales_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridMateriales_Layout.LayoutString = resources.GetString("GridMateriales_DesignTimeLayout.LayoutString")
        Me.GridMateriales.DesignTimeLayout = GridMateriales_Layout
        Me.GridMediciones.Name = "GridMediciones"
        Me.GridMediciones.EntityName = "ObraPresupMedicion"
        Me.GridMediciones.ViewName = "vFrmObraPresupMedicion"
        Me.GridMediciones.PrimaryDataFields = "IDPresup"
        Me.GridMediciones.SecondaryDataFields = "IDPresup"
        Dim GridMediciones_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridMediciones_Layout.LayoutString = resources.GetString("GridMediciones_DesignTimeLayout.LayoutString")
        Me.GridMediciones.DesignTimeLayout = GridMediciones_Layout
        Me.GridTrabajos.Name = "GridTrabajos"
        Me.GridTrabajos.EntityName = "ObraTrabajoPresup"
        Me.GridTrabajos.ViewName = "vFrmObraPresupTrabajos"
        Me.GridTrabajos.PrimaryDataFields = "IDPresup"
        Me.GridTrabajos.SecondaryDataFields = "IDPresup"
        Dim GridTrabajos_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridTrabajos_Layout.LayoutString = resources.GetString("GridTrabajos_DesignTimeLayout.LayoutString")
        Me.GridTrabajos.DesignTimeLayout = GridTrabajos_Layout
        Me.GridVarios.Name = "GridVarios"
        Me.GridVarios.EntityName = "ObraPresupVarios"
        Me.GridVarios.ViewName = "vFrmObraPresupVarios"
        Me.GridVarios.PrimaryDataFields = "IDPresup"
        Me.GridVarios.SecondaryDataFields = "IDPresup"
        Dim GridVarios_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridVarios_Layout.LayoutString = resources.GetString("GridVarios_DesignTimeLayout.LayoutString")
        Me.GridVarios.DesignTimeLayout = GridVarios_Layout
        Me.LblResponsable.Name = "LblResponsable"
        Me.LblResponsable.Text = "Responsable"
        Me.Line1.Name = "Line1"
        Me.Splitter1.Name = "Splitter1"
        Me.TabPageCabeceraPresup.Name = "TabPageCabeceraPresup"
        Me.TabPageCaracteristicas.Name = "TabPageCaracteristicas"
        Me.TabPageCentros.Name = "TabPageCentros"
        Me.TabPageGastos.Name = "TabPageGastos"
        Me.TabPageMOD.Name = "TabPageMOD"
        Me.TabPageMateriales.Name = "TabPageMateriales"
        Me.TabPageMediciones.Name = "TabPageMediciones"
        Me.TabPageSeguimiento.Name = "TabPageSeguimiento"
        Me.TabPageTrabajo.Name = "TabPageTrabajo"
        Me.TabPageTrabajos.Name = "TabPageTrabajos"
        Me.TabPageVarios.Name = "TabPageVarios"
        Me.TabPresupuestos.Name = "TabPresupuestos"
        Me.TabTrabajos.Name = "TabTrabajos"
        Me.TvwObraCompleta.Name = "TvwObraCompleta"
        Me.TvwTrabajos.Name = "TvwTrabajos"
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox3.Name = "UiGroupBox3"
        Me.UlblDescResponsable.Name = "UlblDescResponsable"
        Me.cbxCentroGestion.Name = "cbxCentroGestion"
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxFechaCierre.Name = "cbxFechaCierre"
        Me.cbxFechaEmision.Name = "cbxFechaEmision"
        Me.cbxFechaFinTrabajo.Name = "cbxFechaFinTrabajo"
        Me.cbxFechaInicioTrabajo.Name = "cbxFechaInicioTrabajo"
        Me.cbxFechaPeticion.Name = "cbxFechaPeticion"
        Me.cbxFechaPresup.Name = "cbxFechaPresup"
        Me.cbxFechaValidez.Name = "cbxFechaValidez"
        Me.cbxIDCentroGestion.Name = "cbxIDCentroGestion"
        Me.cbxIDUDMedida.Name = "cbxIDUDMedida"
        Me.cbxTipoCoste.Name = "cbxTipoCoste"
        Me.cbxTipoLinea.Name = "cbxTipoLinea"
        Me.chkNoAcumular.Name = "chkNoAcumular"
        Me.chkNoAcumular.Text = "NoAcumular"
        Me.chkVerPorcentajes.Name = "chkVerPorcentajes"
        Me.chkVerPorcentajes.Text = "VerPorcentajes"
        Me.fra.Name = "fra"
        Me.lblBarra.Name = "lblBarra"
        Me.lblBarra.Text = "Barra"
        Me.lblBeneficioIndustrial.Name = "lblBeneficioIndustrial"
        Me.lblBeneficioIndustrial.Text = "BeneficioIndustrial"
        Me.lblCentroGestion.Name = "lblCentroGestion"
        Me.lblCentroGestion.Text = "CentroGestion"
        Me.lblCentroGestionTrabajo.Name = "lblCentroGestionTrabajo"
        Me.lblCentroGestionTrabajo.Text = "CentroGestionTrabajo"
        Me.lblCentros.Name = "lblCentros"
        Me.lblCentros.Text = "Centros"
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Text = "Cliente"
        Me.lblCodPostal.Name = "lblCodPostal"
        Me.lblCodPostal.Text = "CodPostal"
        Me.lblCodTrabajo.Name = "lblCodTrabajo"
        Me.lblCodTrabajo.Text = "CodTrabajo"
        Me.lblCoefBaja.Name = "lblCoefBaja"
        Me.lblCoefBaja.Text = "CoefBaja"
        Me.lblCondicionPago.Name = "lblCondicionPago"
        Me.lblCondicionPago.Text = "CondicionPago"
        Me.lblCosteDirecto.Name = "lblCosteDirecto"
        Me.lblCosteDirecto.Text = "CosteDirecto"
        Me.lblCosteIndirecto.Name = "lblCosteIndirecto"
        Me.lblCosteIndirecto.Text = "CosteIndirecto"
        Me.lblCostePresup.Name = "lblCostePresup"
        Me.lblCostePresup.Text = "CostePresup"
        Me.lblDiaPago.Name = "lblDiaPago"
        Me.lblDiaPago.Text = "DiaPago"
        Me.lblDireccion.Name = "lblDireccion"
        Me.lblDireccion.Text = "Direccion"
        Me.lblDuracionPresup.Name = "lblDuracionPresup"
        Me.lblDuracionPresup.Text = "DuracionPresup"
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Text = "Empresa"
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Text = "Estado"
        Me.lblFechaCierre.Name = "lblFechaCierre"
        Me.lblFechaCierre.Text = "FechaCierre"
        Me.lblFechaEmision.Name = "lblFechaEmision"
        Me.lblFechaEmision.Text = "FechaEmision"
        Me.lblFechaFinTrabajo.Name = "lblFechaFinTrabajo"
        Me.lblFechaFinTrabajo.Text = "FechaFinTrabajo"
        Me.lblFechaInicioTrabajo.Name = "lblFechaInicioTrabajo"
        Me.lblFechaInicioTrabajo.Text = "FechaInicioTrabajo"
        Me.lblFechaPeticion.Name = "lblFechaPeticion"
        Me.lblFechaPeticion.Text = "FechaPeticion"
        Me.lblFechaPresup.Name = "lblFechaPresup"
        Me.lblFechaPresup.Text = "FechaPresup"
        Me.lblFechaValidez.Name = "lblFechaValidez"
        Me.lblFechaValidez.Text = "FechaValidez"
        Me.lblFormaPago.Name = "lblFormaPago"
        Me.lblFormaPago.Text = "FormaPago"
        Me.lblGastos.Name = "lblGastos"
        Me.lblGastos.Text = "Gastos"
        Me.lblGastosGenerales.Name = "lblGastosGenerales"
        Me.lblGastosGenerales.Text = "GastosGenerales"
        Me.lblIDArticulo.Name = "lblIDArticulo"
        Me.lblIDArticulo.Text = "IDArticulo"
        Me.lblImpPresupVenta.Name = "lblImpPresupVenta"
        Me.lblImpPresupVenta.Text = "ImpPresupVenta"
        Me.lblImpUnitario.Name = "lblImpUnitario"
        Me.lblImpUnitario.Text = "ImpUnitario"
        Me.lblImpUnitarioVtaA.Name = "lblImpUnitarioVtaA"
        Me.lblImpUnitarioVtaA.Text = "ImpUnitarioVtaA"
        Me.lblImporteIva.Name = "lblImporteIva"
        Me.lblImporteIva.Text = "ImporteIva"
        Me.lblIncremento.Name = "lblIncremento"
        Me.lblIncremento.Text = "Incremento"
        Me.lblMOD.Name = "lblMOD"
        Me.lblMOD.Text = "MOD"
        Me.lblMargenPresup.Name = "lblMargenPresup"
        Me.lblMargenPresup.Text = "MargenPresup"
        Me.lblMateriales.Name = "lblMateriales"
        Me.lblMateriales.Text = "Materiales"
        Me.lblMoneda.Name = "lblMoneda"
        Me.lblMoneda.Text = "Moneda"
        Me.lblNivelTrabajo.Name = "lblNivelTrabajo"
        Me.lblNivelTrabajo.Text = "NivelTrabajo"
        Me.lblNumPedido.Name = "lblNumPedido"
        Me.lblNumPedido.Text = "NumPedido"
        Me.lblNumPresup.Name = "lblNumPresup"
        Me.lblNumPresup.Text = "NumPresup"
        Me.lblNumeroPedido.Name = "lblNumeroPedido"
        Me.lblNumeroPedido.Text = "NumeroPedido"
        Me.lblObra.Name = "lblObra"
        Me.lblObra.Text = "Obra"
        Me.lblPoblacion.Name = "lblPoblacion"
        Me.lblPoblacion.Text = "Poblacion"
        Me.lblPorcVenta.Name = "lblPorcVenta"
        Me.lblPorcVenta.Text = "PorcVenta"
        Me.lblPresupTrabajoFicha.Name = "lblPresupTrabajoFicha"
        Me.lblPresupTrabajoFicha.Text = "PresupTrabajoFicha"
        Me.lblPresupTrabajoGrid.Name = "lblPresupTrabajoGrid"
        Me.lblPresupTrabajoGrid.Text = "PresupTrabajoGrid"
        Me.lblPresupTrabajoVentaFicha.Name = "lblPresupTrabajoVentaFicha"
        Me.lblPresupTrabajoVentaFicha.Text = "PresupTrabajoVentaFicha"
        Me.lblPresupTrabajoVentaGrid.Name = "lblPresupTrabajoVentaGrid"
        Me.lblPresupTrabajoVentaGrid.Text = "PresupTrabajoVentaGrid"
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Text = "Provincia"
        Me.lblQPresup.Name = "lblQPresup"
        Me.lblQPresup.Text = "QPresup"
        Me.lblQPresupCentros.Name = "lblQPresupCentros"
        Me.lblQPresupCentros.Text = "QPresupCentros"
        Me.lblQPresupGastos.Name = "lblQPresupGastos"
        Me.lblQPresupGastos.Text = "QPresupGastos"
        Me.lblQPresupMat.Name = "lblQPresupMat"
        Me.lblQPresupMat.Text = "QPresupMat"
        Me.lblQPresupMediciones.Name = "lblQPresupMediciones"
        Me.lblQPresupMediciones.Text = "QPresupMediciones"
        Me.lblQPresupMod.Name = "lblQPresupMod"
        Me.lblQPresupMod.Text = "QPresupMod"
        Me.lblQPresupVarios.Name = "lblQPresupVarios"
        Me.lblQPresupVarios.Text = "QPresupVarios"
        Me.lblQUnitaria.Name = "lblQUnitaria"
        Me.lblQUnitaria.Text = "QUnitaria"
        Me.lblSecuencia.Name = "lblSecuencia"
        Me.lblSecuencia.Text = "Secuencia"
        Me.lblSolapeAnt.Name = "lblSolapeAnt"
        Me.lblSolapeAnt.Text = "SolapeAnt"
        Me.lblSubSubTipoTrabajo.Name = "lblSubSubTipoTrabajo"
        Me.lblSubSubTipoTrabajo.Text = "SubSubTipoTrabajo"
        Me.lblSubTipoTrabajo.Name = "lblSubTipoTrabajo"
        Me.lblSubTipoTrabajo.Text = "SubTipoTrabajo"
        Me.lblTOTALPresupVenta.Name = "lblTOTALPresupVenta"
        Me.lblTOTALPresupVenta.Text = "TOTALPresupVenta"
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Text = "Texto"
        Me.lblTextoTrabajo.Name = "lblTextoTrabajo"
        Me.lblTextoTrabajo.Text = "TextoTrabajo"
        Me.lblTipoCoste.Name = "lblTipoCoste"
        Me.lblTipoCoste.Text = "TipoCoste"
        Me.lblTipoIVA.Name = "lblTipoIVA"
        Me.lblTipoIVA.Text = "TipoIVA"
        Me.lblTipoLinea.Name = "lblTipoLinea"
        Me.lblTipoLinea.Text = "TipoLinea"
        Me.lblTipoObra.Name = "lblTipoObra"
        Me.lblTipoObra.Text = "TipoObra"
        Me.lblTipoTrabajo.Name = "lblTipoTrabajo"
        Me.lblTipoTrabajo.Text = "TipoTrabajo"
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Text = "Total"
        Me.lblTotalCentros.Name = "lblTotalCentros"
        Me.lblTotalCentros.Text = "TotalCentros"
        Me.lblTotalCentrosVenta.Name = "lblTotalCentrosVenta"
        Me.lblTotalCentrosVenta.Text = "TotalCentrosVenta"
        Me.lblTotalGastos.Name = "lblTotalGastos"
        Me.lblTotalGastos.Text = "TotalGastos"
        Me.lblTotalGastosVenta.Name = "lblTotalGastosVenta"
        Me.lblTotalGastosVenta.Text = "TotalGastosVenta"
        Me.lblTotalMOD.Name = "lblTotalMOD"
        Me.lblTotalMOD.Text = "TotalMOD"
        Me.lblTotalMODVenta.Name = "lblTotalMODVenta"
        Me.lblTotalMODVenta.Text = "TotalMODVenta"
        Me.lblTotalMaterial.Name = "lblTotalMaterial"
        Me.lblTotalMaterial.Text = "TotalMaterial"
        Me.lblTotalMaterialVenta.Name = "lblTotalMaterialVenta"
        Me.lblTotalMaterialVenta.Text = "TotalMaterialVenta"
        Me.lblTotalMedicion.Name = "lblTotalMedicion"
        Me.lblTotalMedicion.Text = "TotalMedicion"
        Me.lblTotalPresup.Name = "lblTotalPresup"
        Me.lblTotalPresup.Text = "TotalPresup"
        Me.lblTotalUnitario.Name = "lblTotalUnitario"
        Me.lblTotalUnitario.Text = "TotalUnitario"
        Me.lblTotalVarios.Name = "lblTotalVarios"
        Me.lblTotalVarios.Text = "TotalVarios"
        Me.lblTotalVariosVenta.Name = "lblTotalVariosVenta"
        Me.lblTotalVariosVenta.Text = "TotalVariosVenta"
        Me.lblTrabajoCentro.Name = "lblTrabajoCentro"
        Me.lblTrabajoCentro.Text = "TrabajoCentro"
        Me.lblTrabajoCompleto.Name = "lblTrabajoCompleto"
        Me.lblTrabajoCompleto.Text = "TrabajoCompleto"
        Me.lblTrabajoGasto.Name = "lblTrabajoGasto"
        Me.lblTrabajoGasto.Text = "TrabajoGasto"
        Me.lblTrabajoGrid.Name = "lblTrabajoGrid"
        Me.lblTrabajoGrid.Text = "TrabajoGrid"
        Me.lblTrabajoMat.Name = "lblTrabajoMat"
        Me.lblTrabajoMat.Text = "TrabajoMat"
        Me.lblTrabajoMedicion.Name = "lblTrabajoMedicion"
        Me.lblTrabajoMedicion.Text = "TrabajoMedicion"
        Me.lblTrabajoMod.Name = "lblTrabajoMod"
        Me.lblTrabajoMod.Text = "TrabajoMod"
        Me.lblTrabajoVarios.Name = "lblTrabajoVarios"
        Me.lblTrabajoVarios.Text = "TrabajoVarios"
        Me.lblUDMedida.Name = "lblUDMedida"
        Me.lblUDMedida.Text = "UDMedida"
        Me.lblURLContrato.Name = "lblURLContrato"
        Me.lblURLContrato.Text = "URLContrato"
        Me.lblVarios.Name = "lblVarios"
        Me.lblVarios.Text = "Varios"
        Me.lblVerPresupCentros.Name = "lblVerPresupCentros"
        Me.lblVerPresupCentros.Text = "VerPresupCentros"
        Me.lblVerPresupGastos.Name = "lblVerPresupGastos"
        Me.lblVerPresupGastos.Text = "VerPresupGastos"
        Me.lblVerPresupMat.Name = "lblVerPresupMat"
        Me.lblVerPresupMat.Text = "VerPresupMat"
        Me.lblVerPresupMedicion.Name = "lblVerPresupMedicion"
        Me.lblVerPresupMedicion.Text = "VerPresupMedicion"
        Me.lblVerPresupMod.Name = "lblVerPresupMod"
        Me.lblVerPresupMod.Text = "VerPresupMod"
        Me.lblVerPresupTrabajos.Name = "lblVerPresupTrabajos"
        Me.lblVerPresupTrabajos.Text = "VerPresupTrabajos"
        Me.lblVerPresupVarios.Name = "lblVerPresupVarios"
        Me.lblVerPresupVarios.Text = "VerPresupVarios"
        Me.ntxQUnidad.Name = "ntxQUnidad"
        Me.ntxQUnidad.Value = 0
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlConfigVerCentros.Name = "pnlConfigVerCentros"
        Me.pnlConfigVerGastos.Name = "pnlConfigVerGastos"
        Me.pnlConfigVerGridTrabajo.Name = "pnlConfigVerGridTrabajo"
        Me.pnlConfigVerMaterial.Name = "pnlConfigVerMaterial"
        Me.pnlConfigVerMediciones.Name = "pnlConfigVerMediciones"
        Me.pnlConfigVerMod.Name = "pnlConfigVerMod"
        Me.pnlConfigVerVarios.Name = "pnlConfigVerVarios"
        Me.pnlDatosEconomicos.Name = "pnlDatosEconomicos"
        Me.pnlDatosGenerales.Name = "pnlDatosGenerales"
        Me.pnlFicha.Name = "pnlFicha"
        Me.pnlFichaTrabajoFill.Name = "pnlFichaTrabajoFill"
        Me.pnlFichaTrabajoTop.Name = "pnlFichaTrabajoTop"
        Me.pnlGridTrabajo.Name = "pnlGridTrabajo"
        Me.pnlTrabajos.Name = "pnlTrabajos"
        Me.pnlTrabajosCompleto.Name = "pnlTrabajosCompleto"
        Me.pnlVerCentros.Name = "pnlVerCentros"
        Me.pnlVerGastos.Name = "pnlVerGastos"
        Me.pnlVerMOD.Name = "pnlVerMOD"
        Me.pnlVerMaterial.Name = "pnlVerMaterial"
        Me.pnlVerMediciones.Name = "pnlVerMediciones"
        Me.pnlVerTrabajo.Name = "pnlVerTrabajo"
        Me.pnlVerTrabajosCompleto.Name = "pnlVerTrabajosCompleto"
        Me.pnlVerVarios.Name = "pnlVerVarios"
        Me.rbtMaximizarTree.Name = "rbtMaximizarTree"
        Me.rbtMaximizarTree.Text = "MaximizarTree"
        Me.rbtMinimizarTree.Name = "rbtMinimizarTree"
        Me.rbtMinimizarTree.Text = "MinimizarTree"
        Me.rbtPorMultinivelCentros.Name = "rbtPorMultinivelCentros"
        Me.rbtPorMultinivelCentros.Text = "PorMultinivelCentros"
        Me.rbtPorMultinivelGastos.Name = "rbtPorMultinivelGastos"
        Me.rbtPorMultinivelGastos.Text = "PorMultinivelGastos"
        Me.rbtPorMultinivelMat.Name = "rbtPorMultinivelMat"
        Me.rbtPorMultinivelMat.Text = "PorMultinivelMat"
        Me.rbtPorMultinivelMedicion.Name = "rbtPorMultinivelMedicion"
        Me.rbtPorMultinivelMedicion.Text = "PorMultinivelMedicion"
        Me.rbtPorMultinivelMod.Name = "rbtPorMultinivelMod"
        Me.rbtPorMultinivelMod.Text = "PorMultinivelMod"
        Me.rbtPorMultinivelTrabajos.Name = "rbtPorMultinivelTrabajos"
        Me.rbtPorMultinivelTrabajos.Text = "PorMultinivelTrabajos"
        Me.rbtPorMultinivelVarios.Name = "rbtPorMultinivelVarios"
        Me.rbtPorMultinivelVarios.Text = "PorMultinivelVarios"
        Me.rbtPorNivelCentros.Name = "rbtPorNivelCentros"
        Me.rbtPorNivelCentros.Text = "PorNivelCentros"
        Me.rbtPorNivelGastos.Name = "rbtPorNivelGastos"
        Me.rbtPorNivelGastos.Text = "PorNivelGastos"
        Me.rbtPorNivelMat.Name = "rbtPorNivelMat"
        Me.rbtPorNivelMat.Text = "PorNivelMat"
        Me.rbtPorNivelMedicion.Name = "rbtPorNivelMedicion"
        Me.rbtPorNivelMedicion.Text = "PorNivelMedicion"
        Me.rbtPorNivelMod.Name = "rbtPorNivelMod"
        Me.rbtPorNivelMod.Text = "PorNivelMod"
        Me.rbtPorNivelTrabajos.Name = "rbtPorNivelTrabajos"
        Me.rbtPorNivelTrabajos.Text = "PorNivelTrabajos"
        Me.rbtPorNivelVarios.Name = "rbtPorNivelVarios"
        Me.rbtPorNivelVarios.Text = "PorNivelVarios"
        Me.rbtPresupCentros.Name = "rbtPresupCentros"
        Me.rbtPresupCentros.Text = "PresupCentros"
        Me.rbtPresupGastos.Name = "rbtPresupGastos"
        Me.rbtPresupGastos.Text = "PresupGastos"
        Me.rbtPresupMat.Name = "rbtPresupMat"
        Me.rbtPresupMat.Text = "PresupMat"
        Me.rbtPresupMedicion.Name = "rbtPresupMedicion"
        Me.rbtPresupMedicion.Text = "PresupMedicion"
        Me.rbtPresupMod.Name = "rbtPresupMod"
        Me.rbtPresupMod.Text = "PresupMod"
        Me.rbtPresupTrabajos.Name = "rbtPresupTrabajos"
        Me.rbtPresupTrabajos.Text = "PresupTrabajos"
        Me.rbtPresupVarios.Name = "rbtPresupVarios"
        Me.rbtPresupVarios.Text = "PresupVarios"
        Me.rbtVerFicha.Name = "rbtVerFicha"
        Me.rbtVerFicha.Text = "VerFicha"
        Me.rbtVerGrid.Name = "rbtVerGrid"
        Me.rbtVerGrid.Text = "VerGrid"
        Me.rbtVerPresupuestoCompleto.Name = "rbtVerPresupuestoCompleto"
        Me.rbtVerPresupuestoCompleto.Text = "VerPresupuestoCompleto"
        Me.txtBeneficioIndustrial.Name = "txtBeneficioIndustrial"
        Me.txtBeneficioIndustrial.Value = 0
        Me.txtCodPostal.Name = "txtCodPostal"
        Me.txtCodTrabajo.Name = "txtCodTrabajo"
        Me.txtCoefBaja.Name = "txtCoefBaja"
        Me.txtCoefBaja.Value = 0
        Me.txtDescPresup.Name = "txtDescPresup"
        Me.txtDescTrabajo.Name = "txtDescTrabajo"
        Me.txtDescTrabajoCentros.Name = "txtDescTrabajoCentros"
        Me.txtDescTrabajoCompleto.Name = "txtDescTrabajoCompleto"
        Me.txtDescTrabajoGastos.Name = "txtDescTrabajoGastos"
        Me.txtDescTrabajoGrid.Name = "txtDescTrabajoGrid"
        Me.txtDescTrabajoMat.Name = "txtDescTrabajoMat"
        Me.txtDescTrabajoMediciones.Name = "txtDescTrabajoMediciones"
        Me.txtDescTrabajoMod.Name = "txtDescTrabajoMod"
        Me.txtDescTrabajoVarios.Name = "txtDescTrabajoVarios"
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDuracionPresup.Name = "txtDuracionPresup"
        Me.txtDuracionPresup.Value = 0
        Me.txtGastosGenerales.Name = "txtGastosGenerales"
        Me.txtGastosGenerales.Value = 0
        Me.txtImpPresupA.Name = "txtImpPresupA"
        Me.txtImpPresupA.Value = 0
        Me.txtImpPresupQCentrosA.Name = "txtImpPresupQCentrosA"
        Me.txtImpPresupQCentrosA.Value = 0
        Me.txtImpPresupQCentrosVentaA.Name = "txtImpPresupQCentrosVentaA"
        Me.txtImpPresupQCentrosVentaA.Value = 0
        Me.txtImpPresupQGastosA.Name = "txtImpPresupQGastosA"
        Me.txtImpPresupQGastosA.Value = 0
        Me.txtImpPresupQGastosVentaA.Name = "txtImpPresupQGastosVentaA"
        Me.txtImpPresupQGastosVentaA.Value = 0
        Me.txtImpPresupQMatA.Name = "txtImpPresupQMatA"
        Me.txtImpPresupQMatA.Value = 0
        Me.txtImpPresupQMatVentaA.Name = "txtImpPresupQMatVentaA"
        Me.txtImpPresupQMatVentaA.Value = 0
        Me.txtImpPresupQModA.Name = "txtImpPresupQModA"
        Me.txtImpPresupQModA.Value = 0
        Me.txtImpPresupQModVentaA.Name = "txtImpPresupQModVentaA"
        Me.txtImpPresupQModVentaA.Value = 0
        Me.txtImpPresupQTrabajoA.Name = "txtImpPresupQTrabajoA"
        Me.txtImpPresupQTrabajoA.Value = 0
        Me.txtImpPresupQTrabajoVentaA.Name = "txtImpPresupQTrabajoVentaA"
        Me.txtImpPresupQTrabajoVentaA.Value = 0
        Me.txtImpPresupQVariosA.Name = "txtImpPresupQVariosA"
        Me.txtImpPresupQVariosA.Value = 0
        Me.txtImpPresupQVariosVentaA.Name = "txtImpPresupQVariosVentaA"
        Me.txtImpPresupQVariosVentaA.Value = 0
        Me.txtImpPresupVentaA.Name = "txtImpPresupVentaA"
        Me.txtImpPresupVentaA.Value = 0
        Me.txtImpPresupVentaABis.Name = "txtImpPresupVentaABis"
        Me.txtImpPresupVentaABis.Value = 0
        Me.txtImpUnitario.Name = "txtImpUnitario"
        Me.txtImpUnitario.Value = 0
        Me.txtImpUnitarioVta.Name = "txtImpUnitarioVta"
        Me.txtImpUnitarioVta.Value = 0
        Me.txtIncremento.Name = "txtIncremento"
        Me.txtIncremento.Value = 0
        Me.txtMargenCentro.Name = "txtMargenCentro"
        Me.txtMargenCentro.Value = 0
        Me.txtMargenGastos.Name = "txtMargenGastos"
        Me.txtMargenGastos.Value = 0
        Me.txtMargenMat.Name = "txtMargenMat"
        Me.txtMargenMat.Value = 0
        Me.txtMargenMod.Name = "txtMargenMod"
        Me.txtMargenMod.Value = 0
        Me.txtMargenPresupTrabajo.Name = "txtMargenPresupTrabajo"
        Me.txtMargenPresupTrabajo.Value = 0
        Me.txtMargenTrabajo.Name = "txtMargenTrabajo"
        Me.txtMargenTrabajo.Value = 0
        Me.txtMargenTrabajoFicha.Name = "txtMargenTrabajoFicha"
        Me.txtMargenTrabajoFicha.Value = 0
        Me.txtMargenVarios.Name = "txtMargenVarios"
        Me.txtMargenVarios.Value = 0
        Me.txtNObra.Name = "txtNObra"
        Me.txtNivelTrabajo.Name = "txtNivelTrabajo"
        Me.txtNumPedido.Name = "txtNumPedido"
        Me.txtNumPresup.Name = "txtNumPresup"
        Me.txtNumeroPedido.Name = "txtNumeroPedido"
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPresupDirecto.Name = "txtPresupDirecto"
        Me.txtPresupDirecto.Value = 0
        Me.txtPresupIndirecto.Name = "txtPresupIndirecto"
        Me.txtPresupIndirecto.Value = 0
        Me.txtPresupTrabajo.Name = "txtPresupTrabajo"
        Me.txtPresupTrabajo.Value = 0
        Me.txtPresupTrabajoGrid.Name = "txtPresupTrabajoGrid"
        Me.txtPresupTrabajoGrid.Value = 0
        Me.txtPresupVentaDirecto.Name = "txtPresupVentaDirecto"
        Me.txtPresupVentaDirecto.Value = 0
        Me.txtPresupVentaIndirecto.Name = "txtPresupVentaIndirecto"
        Me.txtPresupVentaIndirecto.Value = 0
        Me.txtPresupVentaTrabajo.Name = "txtPresupVentaTrabajo"
        Me.txtPresupVentaTrabajo.Value = 0
        Me.txtPresupVentaTrabajoGrid.Name = "txtPresupVentaTrabajoGrid"
        Me.txtPresupVentaTrabajoGrid.Value = 0
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtQPresup.Name = "txtQPresup"
        Me.txtQPresup.Value = 0
        Me.txtQPresupTrabajoCentros.Name = "txtQPresupTrabajoCentros"
        Me.txtQPresupTrabajoCentros.Value = 0
        Me.txtQPresupTrabajoGastos.Name = "txtQPresupTrabajoGastos"
        Me.txtQPresupTrabajoGastos.Value = 0
        Me.txtQPresupTrabajoMat.Name = "txtQPresupTrabajoMat"
        Me.txtQPresupTrabajoMat.Value = 0
        Me.txtQPresupTrabajoMediciones.Name = "txtQPresupTrabajoMediciones"
        Me.txtQPresupTrabajoMediciones.Value = 0
        Me.txtQPresupTrabajoMod.Name = "txtQPresupTrabajoMod"
        Me.txtQPresupTrabajoMod.Value = 0
        Me.txtQPresupTrabajoVarios.Name = "txtQPresupTrabajoVarios"
        Me.txtQPresupTrabajoVarios.Value = 0
        Me.txtRevPresup.Name = "txtRevPresup"
        Me.txtSecuencia.Name = "txtSecuencia"
        Me.txtSolapeAnt.Name = "txtSolapeAnt"
        Me.txtTexto.Name = "txtTexto"
        Me.txtTextoTrabajo.Name = "txtTextoTrabajo"
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Value = 0
        Me.txtTotalBeneficioIndustrial.Name = "txtTotalBeneficioIndustrial"
        Me.txtTotalBeneficioIndustrial.Value = 0
        Me.txtTotalCentros.Name = "txtTotalCentros"
        Me.txtTotalCentros.Value = 0
        Me.txtTotalCentrosVenta.Name = "txtTotalCentrosVenta"
        Me.txtTotalCentrosVenta.Value = 0
        Me.txtTotalCoefBaja.Name = "txtTotalCoefBaja"
        Me.txtTotalCoefBaja.Value = 0
        Me.txtTotalGastos.Name = "txtTotalGastos"
        Me.txtTotalGastos.Value = 0
        Me.txtTotalGastosGenerales.Name = "txtTotalGastosGenerales"
        Me.txtTotalGastosGenerales.Value = 0
        Me.txtTotalGastosVenta.Name = "txtTotalGastosVenta"
        Me.txtTotalGastosVenta.Value = 0
        Me.txtTotalIva.Name = "txtTotalIva"
        Me.txtTotalIva.Value = 0
        Me.txtTotalMOD.Name = "txtTotalMOD"
        Me.txtTotalMOD.Value = 0
        Me.txtTotalMODVenta.Name = "txtTotalMODVenta"
        Me.txtTotalMODVenta.Value = 0
        Me.txtTotalMaterial.Name = "txtTotalMaterial"
        Me.txtTotalMaterial.Value = 0
        Me.txtTotalMaterialVenta.Name = "txtTotalMaterialVenta"
        Me.txtTotalMaterialVenta.Value = 0
        Me.txtTotalMedicion.Name = "txtTotalMedicion"
        Me.txtTotalMedicion.Value = 0
        Me.txtTotalVarios.Name = "txtTotalVarios"
        Me.txtTotalVarios.Value = 0
        Me.txtTotalVariosVenta.Name = "txtTotalVariosVenta"
        Me.txtTotalVariosVenta.Value = 0
        Me.txtTrabajoCentros.Name = "txtTrabajoCentros"
        Me.txtTrabajoCompleto.Name = "txtTrabajoCompleto"
        Me.txtTrabajoGastos.Name = "txtTrabajoGastos"
        Me.txtTrabajoGrid.Name = "txtTrabajoGrid"
        Me.txtTrabajoMat.Name = "txtTrabajoMat"
        Me.txtTrabajoMedicion.Name = "txtTrabajoMedicion"
        Me.txtTrabajoMod.Name = "txtTrabajoMod"
        Me.txtTrabajoVarios.Name = "txtTrabajoVarios"
        Me.txtURLContrato.Name = "txtURLContrato"
        Me.ulDescCliente.Name = "ulDescCliente"
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescMoneda.Name = "ulDescMoneda"
        Me.ulDescTipoObra.Name = "ulDescTipoObra"
        Me.TabPresupuestos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Size = New System.Drawing.Size(800, 56)
        Me.MainPanel.Controls.Add(Me.TabPresupuestos)
        Me.MainPanel.Controls.Add(Me.pnlCabecera)
        Me.TabPageCabeceraPresup.Key = "Cabecera"
        Me.TabPageCabeceraPresup.Text = "Cabecera"
        Me.TabPageTrabajo.Key = "Trabajos"
        Me.TabPageTrabajo.Text = "Trabajos"
        Me.TabPageCaracteristicas.Key = "Caracteristicas"
        Me.TabPageCaracteristicas.Text = "Caracteristicas"
        Me.TabPageSeguimiento.Key = "Seguimiento"
        Me.TabPageSeguimiento.Text = "Seguimiento"
        Me.TabPresupuestos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageCabeceraPresup, Me.TabPageTrabajo, Me.TabPageCaracteristicas, Me.TabPageSeguimiento})
        Me.pnlDatosEconomicos.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDatosEconomicos.Size = New System.Drawing.Size(800, 230)
        Me.pnlDatosGenerales.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDatosGenerales.Size = New System.Drawing.Size(800, 230)
        Me.TabPageCabeceraPresup.Controls.Add(Me.pnlDatosEconomicos)
        Me.TabPageCabeceraPresup.Controls.Add(Me.pnlDatosGenerales)
        Me.FraImportes.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraImportes.Size = New System.Drawing.Size(800, 300)
        Me.FraCondEconomicas.Dock = System.Windows.Forms.DockStyle.Left
        Me.FraCondEconomicas.Size = New System.Drawing.Size(420, 200)
        Me.fra.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDatosEconomicos.Controls.Add(Me.FraImportes)
        Me.pnlDatosEconomicos.Controls.Add(Me.FraCondEconomicas)
        Me.pnlDatosEconomicos.Controls.Add(Me.fra)
        Me.FraSeguimiento.Location = New System.Drawing.Point(8, 20)
        Me.FraSeguimiento.Size = New System.Drawing.Size(160, 23)
        Me.lblImpPresupVenta.Location = New System.Drawing.Point(174, 20)
        Me.lblImpPresupVenta.Size = New System.Drawing.Size(90, 23)
        Me.lblPorcVenta.Location = New System.Drawing.Point(270, 20)
        Me.lblPorcVenta.Size = New System.Drawing.Size(90, 23)
        Me.lblMateriales.Location = New System.Drawing.Point(366, 20)
        Me.lblMateriales.Size = New System.Drawing.Size(90, 23)
        Me.Line1.Location = New System.Drawing.Point(462, 20)
        Me.Line1.Size = New System.Drawing.Size(160, 23)
        Me.lblVarios.Location = New System.Drawing.Point(628, 20)
        Me.lblVarios.Size = New System.Drawing.Size(90, 23)
        Me.lblGastos.Location = New System.Drawing.Point(8, 48)
        Me.lblGastos.Size = New System.Drawing.Size(90, 23)
        Me.lblCentros.Location = New System.Drawing.Point(104, 48)
        Me.lblCentros.Size = New System.Drawing.Size(90, 23)
        Me.lblMOD.Location = New System.Drawing.Point(200, 48)
        Me.lblMOD.Size = New System.Drawing.Size(90, 23)
        Me.lblCostePresup.Location = New System.Drawing.Point(296, 48)
        Me.lblCostePresup.Size = New System.Drawing.Size(90, 23)
        Me.lblTotalUnitario.Location = New System.Drawing.Point(392, 48)
        Me.lblTotalUnitario.Size = New System.Drawing.Size(90, 23)
        Me.UiGroupBox1.Location = New System.Drawing.Point(488, 48)
        Me.UiGroupBox1.Size = New System.Drawing.Size(160, 23)
        Me.lblCosteDirecto.Location = New System.Drawing.Point(654, 48)
        Me.lblCosteDirecto.Size = New System.Drawing.Size(90, 23)
        Me.lblCosteIndirecto.Location = New System.Drawing.Point(8, 76)
        Me.lblCosteIndirecto.Size = New System.Drawing.Size(90, 23)
        Me.UiGroupBox2.Location = New System.Drawing.Point(104, 76)
        Me.UiGroupBox2.Size = New System.Drawing.Size(160, 23)
        Me.txtPresupDirecto.Location = New System.Drawing.Point(270, 76)
        Me.txtPresupDirecto.Size = New System.Drawing.Size(160, 23)
        Me.txtPresupVentaDirecto.Location = New System.Drawing.Point(436, 76)
        Me.txtPresupVentaDirecto.Size = New System.Drawing.Size(160, 23)
        Me.txtPresupIndirecto.Location = New System.Drawing.Point(602, 76)
        Me.txtPresupIndirecto.Size = New System.Drawing.Size(160, 23)
        Me.txtPresupVentaIndirecto.Location = New System.Drawing.Point(8, 104)
        Me.txtPresupVentaIndirecto.Size = New System.Drawing.Size(160, 23)
        Me.txtMargenMat.Location = New System.Drawing.Point(174, 104)
        Me.txtMargenMat.Size = New System.Drawing.Size(160, 23)
        Me.txtMargenMod.Location = New System.Drawing.Point(340, 104)
        Me.txtMargenMod.Size = New System.Drawing.Size(160, 23)
        Me.txtMargenCentro.Location = New System.Drawing.Point(506, 104)
        Me.txtMargenCentro.Size = New System.Drawing.Size(160, 23)
        Me.txtMargenGastos.Location = New System.Drawing.Point(8, 132)
        Me.txtMargenGastos.Size = New System.Drawing.Size(160, 23)
        Me.txtMargenVarios.Location = New System.Drawing.Point(174, 132)
        Me.txtMargenVarios.Size = New System.Drawing.Size(160, 23)
        Me.txtImpPresupQTrabajoA.Location = New System.Drawing.Point(340, 132)
        Me.txtImpPresupQTrabajoA.Size = New System.Drawing.Size(160, 23)
        Me.txtImpPresupQTrabajoVentaA.Location = New System.Drawing.Point(506, 132)
        Me.txtImpPresupQTrabajoVentaA.Size = New System.Drawing.Size(160, 23)
        Me.txtImpPresupQModVentaA.Location = New System.Drawing.Point(8, 160)
        Me.txtImpPresupQModVentaA.Size = New System.Drawing.Size(160, 23)
        Me.txtImpPresupQCentrosVentaA.Location = New System.Drawing.Point(174, 160)
        Me.txtImpPresupQCentrosVentaA.Size = New System.Drawing.Size(160, 23)
        Me.txtImpPresupQGastosVentaA.Location = New System.Drawing.Point(340, 160)
        Me.txtImpPresupQGastosVentaA.Size = New System.Drawing.Size(160, 23)
        Me.txtImpPresupQVariosVentaA.Location = New System.Drawing.Point(506, 160)
        Me.txtImpPresupQVariosVentaA.Size = New System.Drawing.Size(160, 23)
        Me.txtImpPresupQMatVentaA.Location = New System.Drawing.Point(8, 188)
        Me.txtImpPresupQMatVentaA.Size = New System.Drawing.Size(160, 23)
        Me.txtImpPresupQMatA.Location = New System.Drawing.Point(174, 188)
        Me.txtImpPresupQMatA.Size = New System.Drawing.Size(160, 23)
        Me.txtImpPresupQVariosA.Location = New System.Drawing.Point(340, 188)
        Me.txtImpPresupQVariosA.Size = New System.Drawing.Size(160, 23)
        Me.txtImpPresupQGastosA.Location = New System.Drawing.Point(506, 188)
        Me.txtImpPresupQGastosA.Size = New System.Drawing.Size(160, 23)
        Me.txtImpPresupQCentrosA.Location = New System.Drawing.Point(8, 216)
        Me.txtImpPresupQCentrosA.Size = New System.Drawing.Size(160, 23)
        Me.txtImpPresupQModA.Location = New System.Drawing.Point(174, 216)
        Me.txtImpPresupQModA.Size = New System.Drawing.Size(160, 23)
        Me.txtImpPresupA.Location = New System.Drawing.Point(340, 216)
        Me.txtImpPresupA.Size = New System.Drawing.Size(160, 23)
        Me.txtImpPresupVentaA.Location = New System.Drawing.Point(506, 216)
        Me.txtImpPresupVentaA.Size = New System.Drawing.Size(160, 23)
        Me.lblTotalPresup.Location = New System.Drawing.Point(672, 216)
        Me.lblTotalPresup.Size = New System.Drawing.Size(90, 23)
        Me.txtMargenTrabajo.Location = New System.Drawing.Point(8, 244)
        Me.txtMargenTrabajo.Size = New System.Drawing.Size(160, 23)
        Me.FraImportes.Controls.Add(Me.FraSeguimiento)
        Me.FraImportes.Controls.Add(Me.lblImpPresupVenta)
        Me.FraImportes.Controls.Add(Me.lblPorcVenta)
        Me.FraImportes.Controls.Add(Me.lblMateriales)
        Me.FraImportes.Controls.Add(Me.Line1)
        Me.FraImportes.Controls.Add(Me.lblVarios)
        Me.FraImportes.Controls.Add(Me.lblGastos)
        Me.FraImportes.Controls.Add(Me.lblCentros)
        Me.FraImportes.Controls.Add(Me.lblMOD)
        Me.FraImportes.Controls.Add(Me.lblCostePresup)
        Me.FraImportes.Controls.Add(Me.lblTotalUnitario)
        Me.FraImportes.Controls.Add(Me.UiGroupBox1)
        Me.FraImportes.Controls.Add(Me.lblCosteDirecto)
        Me.FraImportes.Controls.Add(Me.lblCosteIndirecto)
        Me.FraImportes.Controls.Add(Me.UiGroupBox2)
        Me.FraImportes.Controls.Add(Me.txtPresupDirecto)
        Me.FraImportes.Controls.Add(Me.txtPresupVentaDirecto)
        Me.FraImportes.Controls.Add(Me.txtPresupIndirecto)
        Me.FraImportes.Controls.Add(Me.txtPresupVentaIndirecto)
        Me.FraImportes.Controls.Add(Me.txtMargenMat)
        Me.FraImportes.Controls.Add(Me.txtMargenMod)
        Me.FraImportes.Controls.Add(Me.txtMargenCentro)
        Me.FraImportes.Controls.Add(Me.txtMargenGastos)
        Me.FraImportes.Controls.Add(Me.txtMargenVarios)
        Me.FraImportes.Controls.Add(Me.txtImpPresupQTrabajoA)
        Me.FraImportes.Controls.Add(Me.txtImpPresupQTrabajoVentaA)
        Me.FraImportes.Controls.Add(Me.txtImpPresupQModVentaA)
        Me.FraImportes.Controls.Add(Me.txtImpPresupQCentrosVentaA)
        Me.FraImportes.Controls.Add(Me.txtImpPresupQGastosVentaA)
        Me.FraImportes.Controls.Add(Me.txtImpPresupQVariosVentaA)
        Me.FraImportes.Controls.Add(Me.txtImpPresupQMatVentaA)
        Me.FraImportes.Controls.Add(Me.txtImpPresupQMatA)
        Me.FraImportes.Controls.Add(Me.txtImpPresupQVariosA)
        Me.FraImportes.Controls.Add(Me.txtImpPresupQGastosA)
        Me.FraImportes.Controls.Add(Me.txtImpPresupQCentrosA)
        Me.FraImportes.Controls.Add(Me.txtImpPresupQModA)
        Me.FraImportes.Controls.Add(Me.txtImpPresupA)
        Me.FraImportes.Controls.Add(Me.txtImpPresupVentaA)
        Me.FraImportes.Controls.Add(Me.lblTotalPresup)
        Me.FraImportes.Controls.Add(Me.txtMargenTrabajo)
        Me.lblMoneda.Location = New System.Drawing.Point(8, 20)
        Me.lblMoneda.Size = New System.Drawing.Size(90, 23)
        Me.AdvIDMoneda.Location = New System.Drawing.Point(104, 20)
        Me.AdvIDMoneda.Size = New System.Drawing.Size(160, 23)
        Me.ulDescMoneda.Location = New System.Drawing.Point(270, 20)
        Me.ulDescMoneda.Size = New System.Drawing.Size(160, 23)
        Me.lblFormaPago.Location = New System.Drawing.Point(436, 20)
        Me.lblFormaPago.Size = New System.Drawing.Size(90, 23)
        Me.AdvIDFormaPago.Location = New System.Drawing.Point(532, 20)
        Me.AdvIDFormaPago.Size = New System.Drawing.Size(160, 23)
        Me.lblCondicionPago.Location = New System.Drawing.Point(8, 48)
        Me.lblCondicionPago.Size = New System.Drawing.Size(90, 23)
        Me.AdvIDCondicionPago.Location = New System.Drawing.Point(104, 48)
        Me.AdvIDCondicionPago.Size = New System.Drawing.Size(160, 23)
        Me.lblDiaPago.Location = New System.Drawing.Point(270, 48)
        Me.lblDiaPago.Size = New System.Drawing.Size(90, 23)
        Me.AdvIDDiaPago.Location = New System.Drawing.Point(366, 48)
        Me.AdvIDDiaPago.Size = New System.Drawing.Size(160, 23)
        Me.lblTipoIVA.Location = New System.Drawing.Point(532, 48)
        Me.lblTipoIVA.Size = New System.Drawing.Size(90, 23)
        Me.AdvIDTipoIVA.Location = New System.Drawing.Point(8, 76)
        Me.AdvIDTipoIVA.Size = New System.Drawing.Size(160, 23)
        Me.FraCondEconomicas.Controls.Add(Me.lblMoneda)
        Me.FraCondEconomicas.Controls.Add(Me.AdvIDMoneda)
        Me.FraCondEconomicas.Controls.Add(Me.ulDescMoneda)
        Me.FraCondEconomicas.Controls.Add(Me.lblFormaPago)
        Me.FraCondEconomicas.Controls.Add(Me.AdvIDFormaPago)
        Me.FraCondEconomicas.Controls.Add(Me.lblCondicionPago)
        Me.FraCondEconomicas.Controls.Add(Me.AdvIDCondicionPago)
        Me.FraCondEconomicas.Controls.Add(Me.lblDiaPago)
        Me.FraCondEconomicas.Controls.Add(Me.AdvIDDiaPago)
        Me.FraCondEconomicas.Controls.Add(Me.lblTipoIVA)
        Me.FraCondEconomicas.Controls.Add(Me.AdvIDTipoIVA)
        Me.lblGastosGenerales.Location = New System.Drawing.Point(8, 20)
        Me.lblGastosGenerales.Size = New System.Drawing.Size(90, 23)
        Me.txtGastosGenerales.Location = New System.Drawing.Point(104, 20)
        Me.txtGastosGenerales.Size = New System.Drawing.Size(160, 23)
        Me.txtTotalGastosGenerales.Location = New System.Drawing.Point(270, 20)
        Me.txtTotalGastosGenerales.Size = New System.Drawing.Size(160, 23)
        Me.lblBeneficioIndustrial.Location = New System.Drawing.Point(436, 20)
        Me.lblBeneficioIndustrial.Size = New System.Drawing.Size(90, 23)
        Me.txtBeneficioIndustrial.Location = New System.Drawing.Point(532, 20)
        Me.txtBeneficioIndustrial.Size = New System.Drawing.Size(160, 23)
        Me.txtTotalBeneficioIndustrial.Location = New System.Drawing.Point(8, 48)
        Me.txtTotalBeneficioIndustrial.Size = New System.Drawing.Size(160, 23)
        Me.lblCoefBaja.Location = New System.Drawing.Point(174, 48)
        Me.lblCoefBaja.Size = New System.Drawing.Size(90, 23)
        Me.txtCoefBaja.Location = New System.Drawing.Point(270, 48)
        Me.txtCoefBaja.Size = New System.Drawing.Size(160, 23)
        Me.txtTotalCoefBaja.Location = New System.Drawing.Point(436, 48)
        Me.txtTotalCoefBaja.Size = New System.Drawing.Size(160, 23)
        Me.lblImporteIva.Location = New System.Drawing.Point(602, 48)
        Me.lblImporteIva.Size = New System.Drawing.Size(90, 23)
        Me.txtTotalIva.Location = New System.Drawing.Point(8, 76)
        Me.txtTotalIva.Size = New System.Drawing.Size(160, 23)
        Me.lblTotal.Location = New System.Drawing.Point(174, 76)
        Me.lblTotal.Size = New System.Drawing.Size(90, 23)
        Me.txtTotal.Location = New System.Drawing.Point(270, 76)
        Me.txtTotal.Size = New System.Drawing.Size(160, 23)
        Me.lblTOTALPresupVenta.Location = New System.Drawing.Point(436, 76)
        Me.lblTOTALPresupVenta.Size = New System.Drawing.Size(90, 23)
        Me.txtImpPresupVentaABis.Location = New System.Drawing.Point(532, 76)
        Me.txtImpPresupVentaABis.Size = New System.Drawing.Size(160, 23)
        Me.UiGroupBox3.Location = New System.Drawing.Point(8, 104)
        Me.UiGroupBox3.Size = New System.Drawing.Size(160, 23)
        Me.fra.Controls.Add(Me.lblGastosGenerales)
        Me.fra.Controls.Add(Me.txtGastosGenerales)
        Me.fra.Controls.Add(Me.txtTotalGastosGenerales)
        Me.fra.Controls.Add(Me.lblBeneficioIndustrial)
        Me.fra.Controls.Add(Me.txtBeneficioIndustrial)
        Me.fra.Controls.Add(Me.txtTotalBeneficioIndustrial)
        Me.fra.Controls.Add(Me.lblCoefBaja)
        Me.fra.Controls.Add(Me.txtCoefBaja)
        Me.fra.Controls.Add(Me.txtTotalCoefBaja)
        Me.fra.Controls.Add(Me.lblImporteIva)
        Me.fra.Controls.Add(Me.txtTotalIva)
        Me.fra.Controls.Add(Me.lblTotal)
        Me.fra.Controls.Add(Me.txtTotal)
        Me.fra.Controls.Add(Me.lblTOTALPresupVenta)
        Me.fra.Controls.Add(Me.txtImpPresupVentaABis)
        Me.fra.Controls.Add(Me.UiGroupBox3)
        Me.FraFechas.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraFechas.Size = New System.Drawing.Size(800, 60)
        Me.FraClienteEmpresa.Dock = System.Windows.Forms.DockStyle.Left
        Me.FraClienteEmpresa.Size = New System.Drawing.Size(420, 200)
        Me.FraLinea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDatosGenerales.Controls.Add(Me.FraFechas)
        Me.pnlDatosGenerales.Controls.Add(Me.FraClienteEmpresa)
        Me.pnlDatosGenerales.Controls.Add(Me.FraLinea)
        Me.lblFechaPresup.Location = New System.Drawing.Point(8, 20)
        Me.lblFechaPresup.Size = New System.Drawing.Size(90, 23)
        Me.cbxFechaPresup.Location = New System.Drawing.Point(104, 20)
        Me.cbxFechaPresup.Size = New System.Drawing.Size(160, 23)
        Me.lblFechaValidez.Location = New System.Drawing.Point(270, 20)
        Me.lblFechaValidez.Size = New System.Drawing.Size(90, 23)
        Me.cbxFechaValidez.Location = New System.Drawing.Point(366, 20)
        Me.cbxFechaValidez.Size = New System.Drawing.Size(160, 23)
        Me.lblFechaCierre.Location = New System.Drawing.Point(532, 20)
        Me.lblFechaCierre.Size = New System.Drawing.Size(90, 23)
        Me.cbxFechaCierre.Location = New System.Drawing.Point(8, 48)
        Me.cbxFechaCierre.Size = New System.Drawing.Size(160, 23)
        Me.FraFechas.Controls.Add(Me.lblFechaPresup)
        Me.FraFechas.Controls.Add(Me.cbxFechaPresup)
        Me.FraFechas.Controls.Add(Me.lblFechaValidez)
        Me.FraFechas.Controls.Add(Me.cbxFechaValidez)
        Me.FraFechas.Controls.Add(Me.lblFechaCierre)
        Me.FraFechas.Controls.Add(Me.cbxFechaCierre)
        Me.lblEmpresa.Location = New System.Drawing.Point(8, 20)
        Me.lblEmpresa.Size = New System.Drawing.Size(90, 23)
        Me.AdvIDEmpresa.Location = New System.Drawing.Point(104, 20)
        Me.AdvIDEmpresa.Size = New System.Drawing.Size(160, 23)
        Me.ulDescEmpresa.Location = New System.Drawing.Point(270, 20)
        Me.ulDescEmpresa.Size = New System.Drawing.Size(160, 23)
        Me.lblCliente.Location = New System.Drawing.Point(436, 20)
        Me.lblCliente.Size = New System.Drawing.Size(90, 23)
        Me.AdvIDCliente.Location = New System.Drawing.Point(532, 20)
        Me.AdvIDCliente.Size = New System.Drawing.Size(160, 23)
        Me.ulDescCliente.Location = New System.Drawing.Point(8, 48)
        Me.ulDescCliente.Size = New System.Drawing.Size(160, 23)
        Me.lblDireccion.Location = New System.Drawing.Point(174, 48)
        Me.lblDireccion.Size = New System.Drawing.Size(90, 23)
        Me.txtDireccion.Location = New System.Drawing.Point(270, 48)
        Me.txtDireccion.Size = New System.Drawing.Size(160, 23)
        Me.lblCodPostal.Location = New System.Drawing.Point(436, 48)
        Me.lblCodPostal.Size = New System.Drawing.Size(90, 23)
        Me.txtCodPostal.Location = New System.Drawing.Point(532, 48)
        Me.txtCodPostal.Size = New System.Drawing.Size(160, 23)
        Me.lblPoblacion.Location = New System.Drawing.Point(8, 76)
        Me.lblPoblacion.Size = New System.Drawing.Size(90, 23)
        Me.txtPoblacion.Location = New System.Drawing.Point(104, 76)
        Me.txtPoblacion.Size = New System.Drawing.Size(160, 23)
        Me.lblProvincia.Location = New System.Drawing.Point(270, 76)
        Me.lblProvincia.Size = New System.Drawing.Size(90, 23)
        Me.txtProvincia.Location = New System.Drawing.Point(366, 76)
        Me.txtProvincia.Size = New System.Drawing.Size(160, 23)
        Me.LblResponsable.Location = New System.Drawing.Point(532, 76)
        Me.LblResponsable.Size = New System.Drawing.Size(90, 23)
        Me.AdvResponsable.Location = New System.Drawing.Point(8, 104)
        Me.AdvResponsable.Size = New System.Drawing.Size(160, 23)
        Me.UlblDescResponsable.Location = New System.Drawing.Point(174, 104)
        Me.UlblDescResponsable.Size = New System.Drawing.Size(160, 23)
        Me.FraClienteEmpresa.Controls.Add(Me.lblEmpresa)
        Me.FraClienteEmpresa.Controls.Add(Me.AdvIDEmpresa)
        Me.FraClienteEmpresa.Controls.Add(Me.ulDescEmpresa)
        Me.FraClienteEmpresa.Controls.Add(Me.lblCliente)
        Me.FraClienteEmpresa.Controls.Add(Me.AdvIDCliente)
        Me.FraClienteEmpresa.Controls.Add(Me.ulDescCliente)
        Me.FraClienteEmpresa.Controls.Add(Me.lblDireccion)
        Me.FraClienteEmpresa.Controls.Add(Me.txtDireccion)
        Me.FraClienteEmpresa.Controls.Add(Me.lblCodPostal)
        Me.FraClienteEmpresa.Controls.Add(Me.txtCodPostal)
        Me.FraClienteEmpresa.Controls.Add(Me.lblPoblacion)
        Me.FraClienteEmpresa.Controls.Add(Me.txtPoblacion)
        Me.FraClienteEmpresa.Controls.Add(Me.lblProvincia)
        Me.FraClienteEmpresa.Controls.Add(Me.txtProvincia)
        Me.FraClienteEmpresa.Controls.Add(Me.LblResponsable)
        Me.FraClienteEmpresa.Controls.Add(Me.AdvResponsable)
        Me.FraClienteEmpresa.Controls.Add(Me.UlblDescResponsable)
        Me.lblObra.Location = New System.Drawing.Point(8, 20)
        Me.lblObra.Size = New System.Drawing.Size(90, 23)
        Me.txtNObra.Location = New System.Drawing.Point(104, 20)
        Me.txtNObra.Size = New System.Drawing.Size(160, 23)
        Me.lblTipoObra.Location = New System.Drawing.Point(270, 20)
        Me.lblTipoObra.Size = New System.Drawing.Size(90, 23)
        Me.AdvIDTipoObra.Location = New System.Drawing.Point(366, 20)
        Me.AdvIDTipoObra.Size = New System.Drawing.Size(160, 23)
        Me.ulDescTipoObra.Location = New System.Drawing.Point(532, 20)
        Me.ulDescTipoObra.Size = New System.Drawing.Size(160, 23)
        Me.lblCentroGestion.Location = New System.Drawing.Point(8, 48)
        Me.lblCentroGestion.Size = New System.Drawing.Size(90, 23)
        Me.cbxCentroGestion.Location = New System.Drawing.Point(104, 48)
        Me.cbxCentroGestion.Size = New System.Drawing.Size(160, 23)
        Me.FraLinea.Controls.Add(Me.lblObra)
        Me.FraLinea.Controls.Add(Me.txtNObra)
        Me.FraLinea.Controls.Add(Me.lblTipoObra)
        Me.FraLinea.Controls.Add(Me.AdvIDTipoObra)
        Me.FraLinea.Controls.Add(Me.ulDescTipoObra)
        Me.FraLinea.Controls.Add(Me.lblCentroGestion)
        Me.FraLinea.Controls.Add(Me.cbxCentroGestion)
        Me.pnlTrabajos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageTrabajo.Controls.Add(Me.pnlTrabajos)
        Me.TabTrabajos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Left
        Me.FraArbol.Dock = System.Windows.Forms.DockStyle.Left
        Me.FraArbol.Size = New System.Drawing.Size(280, 100)
        Me.pnlTrabajos.Controls.Add(Me.TabTrabajos)
        Me.pnlTrabajos.Controls.Add(Me.Splitter1)
        Me.pnlTrabajos.Controls.Add(Me.FraArbol)
        Me.TabPageTrabajos.Key = "Trabajos"
        Me.TabPageTrabajos.Text = "Trabajos"
        Me.TabPageMateriales.Key = "Materiales"
        Me.TabPageMateriales.Text = "Materiales"
        Me.TabPageMOD.Key = "Mod"
        Me.TabPageMOD.Text = "Mod"
        Me.TabPageCentros.Key = "Centros"
        Me.TabPageCentros.Text = "Centros"
        Me.TabPageGastos.Key = "Gastos"
        Me.TabPageGastos.Text = "Gastos"
        Me.TabPageVarios.Key = "Varios"
        Me.TabPageVarios.Text = "Varios"
        Me.TabPageMediciones.Key = "Mediciones"
        Me.TabPageMediciones.Text = "Mediciones"
        Me.TabTrabajos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageTrabajos, Me.TabPageMateriales, Me.TabPageMOD, Me.TabPageCentros, Me.TabPageGastos, Me.TabPageVarios, Me.TabPageMediciones})
        Me.pnlGridTrabajo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFicha.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTrabajosCompleto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVerTrabajo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVerTrabajo.Size = New System.Drawing.Size(800, 30)
        Me.pnlConfigVerGridTrabajo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfigVerGridTrabajo.Size = New System.Drawing.Size(800, 64)
        Me.TabPageTrabajos.Controls.Add(Me.pnlGridTrabajo)
        Me.TabPageTrabajos.Controls.Add(Me.pnlFicha)
        Me.TabPageTrabajos.Controls.Add(Me.pnlTrabajosCompleto)
        Me.TabPageTrabajos.Controls.Add(Me.pnlVerTrabajo)
        Me.TabPageTrabajos.Controls.Add(Me.pnlConfigVerGridTrabajo)
        Me.GridTrabajos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraImportesTrabajoGrid.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraImportesTrabajoGrid.Size = New System.Drawing.Size(800, 60)
        Me.pnlGridTrabajo.Controls.Add(Me.GridTrabajos)
        Me.pnlGridTrabajo.Controls.Add(Me.FraImportesTrabajoGrid)
        Me.lblPresupTrabajoGrid.Location = New System.Drawing.Point(8, 20)
        Me.lblPresupTrabajoGrid.Size = New System.Drawing.Size(90, 23)
        Me.txtPresupTrabajoGrid.Location = New System.Drawing.Point(104, 20)
        Me.txtPresupTrabajoGrid.Size = New System.Drawing.Size(160, 23)
        Me.lblPresupTrabajoVentaGrid.Location = New System.Drawing.Point(270, 20)
        Me.lblPresupTrabajoVentaGrid.Size = New System.Drawing.Size(90, 23)
        Me.txtPresupVentaTrabajoGrid.Location = New System.Drawing.Point(366, 20)
        Me.txtPresupVentaTrabajoGrid.Size = New System.Drawing.Size(160, 23)
        Me.lblMargenPresup.Location = New System.Drawing.Point(532, 20)
        Me.lblMargenPresup.Size = New System.Drawing.Size(90, 23)
        Me.txtMargenPresupTrabajo.Location = New System.Drawing.Point(8, 48)
        Me.txtMargenPresupTrabajo.Size = New System.Drawing.Size(160, 23)
        Me.FraImportesTrabajoGrid.Controls.Add(Me.lblPresupTrabajoGrid)
        Me.FraImportesTrabajoGrid.Controls.Add(Me.txtPresupTrabajoGrid)
        Me.FraImportesTrabajoGrid.Controls.Add(Me.lblPresupTrabajoVentaGrid)
        Me.FraImportesTrabajoGrid.Controls.Add(Me.txtPresupVentaTrabajoGrid)
        Me.FraImportesTrabajoGrid.Controls.Add(Me.lblMargenPresup)
        Me.FraImportesTrabajoGrid.Controls.Add(Me.txtMargenPresupTrabajo)
        Me.pnlFichaTrabajoFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraImportesTrabajoFicha.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraImportesTrabajoFicha.Size = New System.Drawing.Size(800, 60)
        Me.pnlFicha.Controls.Add(Me.pnlFichaTrabajoFill)
        Me.pnlFicha.Controls.Add(Me.FraImportesTrabajoFicha)
        Me.pnlFichaTrabajoTop.Location = New System.Drawing.Point(8, 8)
        Me.pnlFichaTrabajoTop.Size = New System.Drawing.Size(160, 23)
        Me.AdvSubTipoTrabajo.Location = New System.Drawing.Point(174, 8)
        Me.AdvSubTipoTrabajo.Size = New System.Drawing.Size(160, 23)
        Me.AdvTipoTrabajo.Location = New System.Drawing.Point(340, 8)
        Me.AdvTipoTrabajo.Size = New System.Drawing.Size(160, 23)
        Me.txtNivelTrabajo.Location = New System.Drawing.Point(506, 8)
        Me.txtNivelTrabajo.Size = New System.Drawing.Size(160, 23)
        Me.lblNivelTrabajo.Location = New System.Drawing.Point(672, 8)
        Me.lblNivelTrabajo.Size = New System.Drawing.Size(90, 23)
        Me.FraFechasTrabajo.Location = New System.Drawing.Point(8, 36)
        Me.FraFechasTrabajo.Size = New System.Drawing.Size(160, 23)
        Me.lblFechaFinTrabajo.Location = New System.Drawing.Point(174, 36)
        Me.lblFechaFinTrabajo.Size = New System.Drawing.Size(90, 23)
        Me.cbxFechaFinTrabajo.Location = New System.Drawing.Point(270, 36)
        Me.cbxFechaFinTrabajo.Size = New System.Drawing.Size(160, 23)
        Me.lblFechaInicioTrabajo.Location = New System.Drawing.Point(436, 36)
        Me.lblFechaInicioTrabajo.Size = New System.Drawing.Size(90, 23)
        Me.cbxFechaInicioTrabajo.Location = New System.Drawing.Point(532, 36)
        Me.cbxFechaInicioTrabajo.Size = New System.Drawing.Size(160, 23)
        Me.lblCentroGestionTrabajo.Location = New System.Drawing.Point(8, 64)
        Me.lblCentroGestionTrabajo.Size = New System.Drawing.Size(90, 23)
        Me.cbxIDCentroGestion.Location = New System.Drawing.Point(104, 64)
        Me.cbxIDCentroGestion.Size = New System.Drawing.Size(160, 23)
        Me.lblNumPedido.Location = New System.Drawing.Point(270, 64)
        Me.lblNumPedido.Size = New System.Drawing.Size(90, 23)
        Me.txtNumPedido.Location = New System.Drawing.Point(366, 64)
        Me.txtNumPedido.Size = New System.Drawing.Size(160, 23)
        Me.lblSolapeAnt.Location = New System.Drawing.Point(532, 64)
        Me.lblSolapeAnt.Size = New System.Drawing.Size(90, 23)
        Me.txtSolapeAnt.Location = New System.Drawing.Point(8, 92)
        Me.txtSolapeAnt.Size = New System.Drawing.Size(160, 23)
        Me.lblSecuencia.Location = New System.Drawing.Point(174, 92)
        Me.lblSecuencia.Size = New System.Drawing.Size(90, 23)
        Me.txtSecuencia.Location = New System.Drawing.Point(270, 92)
        Me.txtSecuencia.Size = New System.Drawing.Size(160, 23)
        Me.lblIDArticulo.Location = New System.Drawing.Point(436, 92)
        Me.lblIDArticulo.Size = New System.Drawing.Size(90, 23)
        Me.AdvIDArticulo.Location = New System.Drawing.Point(532, 92)
        Me.AdvIDArticulo.Size = New System.Drawing.Size(160, 23)
        Me.chkNoAcumular.Location = New System.Drawing.Point(8, 120)
        Me.chkNoAcumular.Size = New System.Drawing.Size(120, 23)
        Me.lblUDMedida.Location = New System.Drawing.Point(134, 120)
        Me.lblUDMedida.Size = New System.Drawing.Size(90, 23)
        Me.lblCodTrabajo.Location = New System.Drawing.Point(230, 120)
        Me.lblCodTrabajo.Size = New System.Drawing.Size(90, 23)
        Me.cbxIDUDMedida.Location = New System.Drawing.Point(326, 120)
        Me.cbxIDUDMedida.Size = New System.Drawing.Size(160, 23)
        Me.lblImpUnitario.Location = New System.Drawing.Point(492, 120)
        Me.lblImpUnitario.Size = New System.Drawing.Size(90, 23)
        Me.txtImpUnitario.Location = New System.Drawing.Point(588, 120)
        Me.txtImpUnitario.Size = New System.Drawing.Size(160, 23)
        Me.txtDescTrabajo.Location = New System.Drawing.Point(8, 148)
        Me.txtDescTrabajo.Size = New System.Drawing.Size(160, 23)
        Me.lblTipoTrabajo.Location = New System.Drawing.Point(174, 148)
        Me.lblTipoTrabajo.Size = New System.Drawing.Size(90, 23)
        Me.lblSubTipoTrabajo.Location = New System.Drawing.Point(270, 148)
        Me.lblSubTipoTrabajo.Size = New System.Drawing.Size(90, 23)
        Me.txtCodTrabajo.Location = New System.Drawing.Point(366, 148)
        Me.txtCodTrabajo.Size = New System.Drawing.Size(160, 23)
        Me.lblQPresup.Location = New System.Drawing.Point(532, 148)
        Me.lblQPresup.Size = New System.Drawing.Size(90, 23)
        Me.txtQPresup.Location = New System.Drawing.Point(8, 176)
        Me.txtQPresup.Size = New System.Drawing.Size(160, 23)
        Me.txtDuracionPresup.Location = New System.Drawing.Point(174, 176)
        Me.txtDuracionPresup.Size = New System.Drawing.Size(160, 23)
        Me.lblDuracionPresup.Location = New System.Drawing.Point(340, 176)
        Me.lblDuracionPresup.Size = New System.Drawing.Size(90, 23)
        Me.cbxTipoCoste.Location = New System.Drawing.Point(436, 176)
        Me.cbxTipoCoste.Size = New System.Drawing.Size(160, 23)
        Me.txtTextoTrabajo.Location = New System.Drawing.Point(602, 176)
        Me.txtTextoTrabajo.Size = New System.Drawing.Size(160, 23)
        Me.lblTextoTrabajo.Location = New System.Drawing.Point(8, 204)
        Me.lblTextoTrabajo.Size = New System.Drawing.Size(90, 23)
        Me.cbxTipoLinea.Location = New System.Drawing.Point(104, 204)
        Me.cbxTipoLinea.Size = New System.Drawing.Size(160, 23)
        Me.lblTipoLinea.Location = New System.Drawing.Point(270, 204)
        Me.lblTipoLinea.Size = New System.Drawing.Size(90, 23)
        Me.AdvSubSubTipoTrabajo.Location = New System.Drawing.Point(366, 204)
        Me.AdvSubSubTipoTrabajo.Size = New System.Drawing.Size(160, 23)
        Me.lblSubSubTipoTrabajo.Location = New System.Drawing.Point(532, 204)
        Me.lblSubSubTipoTrabajo.Size = New System.Drawing.Size(90, 23)
        Me.txtMargenTrabajoFicha.Location = New System.Drawing.Point(8, 232)
        Me.txtMargenTrabajoFicha.Size = New System.Drawing.Size(160, 23)
        Me.lblImpUnitarioVtaA.Location = New System.Drawing.Point(174, 232)
        Me.lblImpUnitarioVtaA.Size = New System.Drawing.Size(90, 23)
        Me.txtImpUnitarioVta.Location = New System.Drawing.Point(270, 232)
        Me.txtImpUnitarioVta.Size = New System.Drawing.Size(160, 23)
        Me.lblQUnitaria.Location = New System.Drawing.Point(436, 232)
        Me.lblQUnitaria.Size = New System.Drawing.Size(90, 23)
        Me.ntxQUnidad.Location = New System.Drawing.Point(532, 232)
        Me.ntxQUnidad.Size = New System.Drawing.Size(160, 23)
        Me.lblTipoCoste.Location = New System.Drawing.Point(8, 260)
        Me.lblTipoCoste.Size = New System.Drawing.Size(90, 23)
        Me.lblIncremento.Location = New System.Drawing.Point(104, 260)
        Me.lblIncremento.Size = New System.Drawing.Size(90, 23)
        Me.txtIncremento.Location = New System.Drawing.Point(200, 260)
        Me.txtIncremento.Size = New System.Drawing.Size(160, 23)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.pnlFichaTrabajoTop)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.AdvSubTipoTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.AdvTipoTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.txtNivelTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblNivelTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.FraFechasTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblFechaFinTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.cbxFechaFinTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblFechaInicioTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.cbxFechaInicioTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblCentroGestionTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.cbxIDCentroGestion)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblNumPedido)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.txtNumPedido)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblSolapeAnt)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.txtSolapeAnt)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblSecuencia)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.txtSecuencia)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblIDArticulo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.AdvIDArticulo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.chkNoAcumular)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblUDMedida)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblCodTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.cbxIDUDMedida)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblImpUnitario)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.txtImpUnitario)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.txtDescTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblTipoTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblSubTipoTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.txtCodTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblQPresup)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.txtQPresup)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.txtDuracionPresup)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblDuracionPresup)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.cbxTipoCoste)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.txtTextoTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblTextoTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.cbxTipoLinea)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblTipoLinea)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.AdvSubSubTipoTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblSubSubTipoTrabajo)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.txtMargenTrabajoFicha)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblImpUnitarioVtaA)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.txtImpUnitarioVta)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblQUnitaria)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.ntxQUnidad)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblTipoCoste)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblIncremento)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.txtIncremento)
        Me.lblPresupTrabajoFicha.Location = New System.Drawing.Point(8, 20)
        Me.lblPresupTrabajoFicha.Size = New System.Drawing.Size(90, 23)
        Me.txtPresupTrabajo.Location = New System.Drawing.Point(104, 20)
        Me.txtPresupTrabajo.Size = New System.Drawing.Size(160, 23)
        Me.lblPresupTrabajoVentaFicha.Location = New System.Drawing.Point(270, 20)
        Me.lblPresupTrabajoVentaFicha.Size = New System.Drawing.Size(90, 23)
        Me.txtPresupVentaTrabajo.Location = New System.Drawing.Point(366, 20)
        Me.txtPresupVentaTrabajo.Size = New System.Drawing.Size(160, 23)
        Me.FraImportesTrabajoFicha.Controls.Add(Me.lblPresupTrabajoFicha)
        Me.FraImportesTrabajoFicha.Controls.Add(Me.txtPresupTrabajo)
        Me.FraImportesTrabajoFicha.Controls.Add(Me.lblPresupTrabajoVentaFicha)
        Me.FraImportesTrabajoFicha.Controls.Add(Me.txtPresupVentaTrabajo)
        Me.TvwObraCompleta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVerTrabajosCompleto.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVerTrabajosCompleto.Size = New System.Drawing.Size(800, 30)
        Me.pnlTrabajosCompleto.Controls.Add(Me.TvwObraCompleta)
        Me.pnlTrabajosCompleto.Controls.Add(Me.pnlVerTrabajosCompleto)
        Me.lblTrabajoCompleto.Location = New System.Drawing.Point(8, 8)
        Me.lblTrabajoCompleto.Size = New System.Drawing.Size(90, 23)
        Me.txtTrabajoCompleto.Location = New System.Drawing.Point(104, 8)
        Me.txtTrabajoCompleto.Size = New System.Drawing.Size(160, 23)
        Me.txtDescTrabajoCompleto.Location = New System.Drawing.Point(270, 8)
        Me.txtDescTrabajoCompleto.Size = New System.Drawing.Size(160, 23)
        Me.pnlVerTrabajosCompleto.Controls.Add(Me.lblTrabajoCompleto)
        Me.pnlVerTrabajosCompleto.Controls.Add(Me.txtTrabajoCompleto)
        Me.pnlVerTrabajosCompleto.Controls.Add(Me.txtDescTrabajoCompleto)
        Me.lblTrabajoGrid.Location = New System.Drawing.Point(8, 8)
        Me.lblTrabajoGrid.Size = New System.Drawing.Size(90, 23)
        Me.txtTrabajoGrid.Location = New System.Drawing.Point(104, 8)
        Me.txtTrabajoGrid.Size = New System.Drawing.Size(160, 23)
        Me.txtDescTrabajoGrid.Location = New System.Drawing.Point(270, 8)
        Me.txtDescTrabajoGrid.Size = New System.Drawing.Size(160, 23)
        Me.pnlVerTrabajo.Controls.Add(Me.lblTrabajoGrid)
        Me.pnlVerTrabajo.Controls.Add(Me.txtTrabajoGrid)
        Me.pnlVerTrabajo.Controls.Add(Me.txtDescTrabajoGrid)
        Me.lblVerPresupTrabajos.Location = New System.Drawing.Point(8, 8)
        Me.lblVerPresupTrabajos.Size = New System.Drawing.Size(90, 23)
        Me.rbtPresupTrabajos.Location = New System.Drawing.Point(104, 8)
        Me.rbtPresupTrabajos.Size = New System.Drawing.Size(120, 23)
        Me.rbtPorNivelTrabajos.Location = New System.Drawing.Point(230, 8)
        Me.rbtPorNivelTrabajos.Size = New System.Drawing.Size(120, 23)
        Me.rbtPorMultinivelTrabajos.Location = New System.Drawing.Point(356, 8)
        Me.rbtPorMultinivelTrabajos.Size = New System.Drawing.Size(120, 23)
        Me.chkVerPorcentajes.Location = New System.Drawing.Point(482, 8)
        Me.chkVerPorcentajes.Size = New System.Drawing.Size(120, 23)
        Me.FraCriterios.Location = New System.Drawing.Point(608, 8)
        Me.FraCriterios.Size = New System.Drawing.Size(160, 23)
        Me.pnlConfigVerGridTrabajo.Controls.Add(Me.lblVerPresupTrabajos)
        Me.pnlConfigVerGridTrabajo.Controls.Add(Me.rbtPresupTrabajos)
        Me.pnlConfigVerGridTrabajo.Controls.Add(Me.rbtPorNivelTrabajos)
        Me.pnlConfigVerGridTrabajo.Controls.Add(Me.rbtPorMultinivelTrabajos)
        Me.pnlConfigVerGridTrabajo.Controls.Add(Me.chkVerPorcentajes)
        Me.pnlConfigVerGridTrabajo.Controls.Add(Me.FraCriterios)
        Me.rbtVerGrid.Location = New System.Drawing.Point(8, 20)
        Me.rbtVerGrid.Size = New System.Drawing.Size(120, 23)
        Me.rbtVerFicha.Location = New System.Drawing.Point(134, 20)
        Me.rbtVerFicha.Size = New System.Drawing.Size(120, 23)
        Me.rbtVerPresupuestoCompleto.Location = New System.Drawing.Point(260, 20)
        Me.rbtVerPresupuestoCompleto.Size = New System.Drawing.Size(120, 23)
        Me.FraCriterios.Controls.Add(Me.rbtVerGrid)
        Me.FraCriterios.Controls.Add(Me.rbtVerFicha)
        Me.FraCriterios.Controls.Add(Me.rbtVerPresupuestoCompleto)
        Me.GridMateriales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraTotalesMat.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraTotalesMat.Size = New System.Drawing.Size(800, 64)
        Me.pnlVerMaterial.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVerMaterial.Size = New System.Drawing.Size(800, 32)
        Me.pnlConfigVerMaterial.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfigVerMaterial.Size = New System.Drawing.Size(800, 64)
        Me.TabPageMateriales.Controls.Add(Me.GridMateriales)
        Me.TabPageMateriales.Controls.Add(Me.FraTotalesMat)
        Me.TabPageMateriales.Controls.Add(Me.pnlVerMaterial)
        Me.TabPageMateriales.Controls.Add(Me.pnlConfigVerMaterial)
        Me.lblTotalMaterial.Location = New System.Drawing.Point(8, 20)
        Me.lblTotalMaterial.Size = New System.Drawing.Size(90, 23)
        Me.txtTotalMaterial.Location = New System.Drawing.Point(104, 20)
        Me.txtTotalMaterial.Size = New System.Drawing.Size(160, 23)
        Me.lblTotalMaterialVenta.Location = New System.Drawing.Point(270, 20)
        Me.lblTotalMaterialVenta.Size = New System.Drawing.Size(90, 23)
        Me.txtTotalMaterialVenta.Location = New System.Drawing.Point(366, 20)
        Me.txtTotalMaterialVenta.Size = New System.Drawing.Size(160, 23)
        Me.FraTotalesMat.Controls.Add(Me.lblTotalMaterial)
        Me.FraTotalesMat.Controls.Add(Me.txtTotalMaterial)
        Me.FraTotalesMat.Controls.Add(Me.lblTotalMaterialVenta)
        Me.FraTotalesMat.Controls.Add(Me.txtTotalMaterialVenta)
        Me.lblTrabajoMat.Location = New System.Drawing.Point(8, 8)
        Me.lblTrabajoMat.Size = New System.Drawing.Size(90, 23)
        Me.txtTrabajoMat.Location = New System.Drawing.Point(104, 8)
        Me.txtTrabajoMat.Size = New System.Drawing.Size(160, 23)
        Me.txtDescTrabajoMat.Location = New System.Drawing.Point(270, 8)
        Me.txtDescTrabajoMat.Size = New System.Drawing.Size(160, 23)
        Me.lblQPresupMat.Location = New System.Drawing.Point(436, 8)
        Me.lblQPresupMat.Size = New System.Drawing.Size(90, 23)
        Me.txtQPresupTrabajoMat.Location = New System.Drawing.Point(532, 8)
        Me.txtQPresupTrabajoMat.Size = New System.Drawing.Size(160, 23)
        Me.pnlVerMaterial.Controls.Add(Me.lblTrabajoMat)
        Me.pnlVerMaterial.Controls.Add(Me.txtTrabajoMat)
        Me.pnlVerMaterial.Controls.Add(Me.txtDescTrabajoMat)
        Me.pnlVerMaterial.Controls.Add(Me.lblQPresupMat)
        Me.pnlVerMaterial.Controls.Add(Me.txtQPresupTrabajoMat)
        Me.lblVerPresupMat.Location = New System.Drawing.Point(8, 8)
        Me.lblVerPresupMat.Size = New System.Drawing.Size(90, 23)
        Me.rbtPresupMat.Location = New System.Drawing.Point(104, 8)
        Me.rbtPresupMat.Size = New System.Drawing.Size(120, 23)
        Me.rbtPorNivelMat.Location = New System.Drawing.Point(230, 8)
        Me.rbtPorNivelMat.Size = New System.Drawing.Size(120, 23)
        Me.rbtPorMultinivelMat.Location = New System.Drawing.Point(356, 8)
        Me.rbtPorMultinivelMat.Size = New System.Drawing.Size(120, 23)
        Me.pnlConfigVerMaterial.Controls.Add(Me.lblVerPresupMat)
        Me.pnlConfigVerMaterial.Controls.Add(Me.rbtPresupMat)
        Me.pnlConfigVerMaterial.Controls.Add(Me.rbtPorNivelMat)
        Me.pnlConfigVerMaterial.Controls.Add(Me.rbtPorMultinivelMat)
        Me.GridMOD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraTotalesMOD.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraTotalesMOD.Size = New System.Drawing.Size(800, 64)
        Me.pnlVerMOD.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVerMOD.Size = New System.Drawing.Size(800, 32)
        Me.pnlConfigVerMod.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfigVerMod.Size = New System.Drawing.Size(800, 64)
        Me.TabPageMOD.Controls.Add(Me.GridMOD)
        Me.TabPageMOD.Controls.Add(Me.FraTotalesMOD)
        Me.TabPageMOD.Controls.Add(Me.pnlVerMOD)
        Me.TabPageMOD.Controls.Add(Me.pnlConfigVerMod)
        Me.lblTotalMOD.Location = New System.Drawing.Point(8, 20)
        Me.lblTotalMOD.Size = New System.Drawing.Size(90, 23)
        Me.txtTotalMOD.Location = New System.Drawing.Point(104, 20)
        Me.txtTotalMOD.Size = New System.Drawing.Size(160, 23)
        Me.lblTotalMODVenta.Location = New System.Drawing.Point(270, 20)
        Me.lblTotalMODVenta.Size = New System.Drawing.Size(90, 23)
        Me.txtTotalMODVenta.Location = New System.Drawing.Point(366, 20)
        Me.txtTotalMODVenta.Size = New System.Drawing.Size(160, 23)
        Me.FraTotalesMOD.Controls.Add(Me.lblTotalMOD)
        Me.FraTotalesMOD.Controls.Add(Me.txtTotalMOD)
        Me.FraTotalesMOD.Controls.Add(Me.lblTotalMODVenta)
        Me.FraTotalesMOD.Controls.Add(Me.txtTotalMODVenta)
        Me.lblTrabajoMod.Location = New System.Drawing.Point(8, 8)
        Me.lblTrabajoMod.Size = New System.Drawing.Size(90, 23)
        Me.txtTrabajoMod.Location = New System.Drawing.Point(104, 8)
        Me.txtTrabajoMod.Size = New System.Drawing.Size(160, 23)
        Me.txtDescTrabajoMod.Location = New System.Drawing.Point(270, 8)
        Me.txtDescTrabajoMod.Size = New System.Drawing.Size(160, 23)
        Me.lblQPresupMod.Location = New System.Drawing.Point(436, 8)
        Me.lblQPresupMod.Size = New System.Drawing.Size(90, 23)
        Me.txtQPresupTrabajoMod.Location = New System.Drawing.Point(532, 8)
        Me.txtQPresupTrabajoMod.Size = New System.Drawing.Size(160, 23)
        Me.pnlVerMOD.Controls.Add(Me.lblTrabajoMod)
        Me.pnlVerMOD.Controls.Add(Me.txtTrabajoMod)
        Me.pnlVerMOD.Controls.Add(Me.txtDescTrabajoMod)
        Me.pnlVerMOD.Controls.Add(Me.lblQPresupMod)
        Me.pnlVerMOD.Controls.Add(Me.txtQPresupTrabajoMod)
        Me.lblVerPresupMod.Location = New System.Drawing.Point(8, 8)
        Me.lblVerPresupMod.Size = New System.Drawing.Size(90, 23)
        Me.rbtPresupMod.Location = New System.Drawing.Point(104, 8)
        Me.rbtPresupMod.Size = New System.Drawing.Size(120, 23)
        Me.rbtPorNivelMod.Location = New System.Drawing.Point(230, 8)
        Me.rbtPorNivelMod.Size = New System.Drawing.Size(120, 23)
        Me.rbtPorMultinivelMod.Location = New System.Drawing.Point(356, 8)
        Me.rbtPorMultinivelMod.Size = New System.Drawing.Size(120, 23)
        Me.pnlConfigVerMod.Controls.Add(Me.lblVerPresupMod)
        Me.pnlConfigVerMod.Controls.Add(Me.rbtPresupMod)
        Me.pnlConfigVerMod.Controls.Add(Me.rbtPorNivelMod)
        Me.pnlConfigVerMod.Controls.Add(Me.rbtPorMultinivelMod)
        Me.GridCentros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraTotalesCentros.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraTotalesCentros.Size = New System.Drawing.Size(800, 64)
        Me.pnlVerCentros.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVerCentros.Size = New System.Drawing.Size(800, 32)
        Me.pnlConfigVerCentros.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfigVerCentros.Size = New System.Drawing.Size(800, 64)
        Me.TabPageCentros.Controls.Add(Me.GridCentros)
        Me.TabPageCentros.Controls.Add(Me.FraTotalesCentros)
        Me.TabPageCentros.Controls.Add(Me.pnlVerCentros)
        Me.TabPageCentros.Controls.Add(Me.pnlConfigVerCentros)
        Me.lblTotalCentros.Location = New System.Drawing.Point(8, 20)
        Me.lblTotalCentros.Size = New System.Drawing.Size(90, 23)
        Me.txtTotalCentros.Location = New System.Drawing.Point(104, 20)
        Me.txtTotalCentros.Size = New System.Drawing.Size(160, 23)
        Me.lblTotalCentrosVenta.Location = New System.Drawing.Point(270, 20)
        Me.lblTotalCentrosVenta.Size = New System.Drawing.Size(90, 23)
        Me.txtTotalCentrosVenta.Location = New System.Drawing.Point(366, 20)
        Me.txtTotalCentrosVenta.Size = New System.Drawing.Size(160, 23)
        Me.FraTotalesCentros.Controls.Add(Me.lblTotalCentros)
        Me.FraTotalesCentros.Controls.Add(Me.txtTotalCentros)
        Me.FraTotalesCentros.Controls.Add(Me.lblTotalCentrosVenta)
        Me.FraTotalesCentros.Controls.Add(Me.txtTotalCentrosVenta)
        Me.lblTrabajoCentro.Location = New System.Drawing.Point(8, 8)
        Me.lblTrabajoCentro.Size = New System.Drawing.Size(90, 23)
        Me.txtTrabajoCentros.Location = New System.Drawing.Point(104, 8)
        Me.txtTrabajoCentros.Size = New System.Drawing.Size(160, 23)
        Me.txtDescTrabajoCentros.Location = New System.Drawing.Point(270, 8)
        Me.txtDescTrabajoCentros.Size = New System.Drawing.Size(160, 23)
        Me.lblQPresupCentros.Location = New System.Drawing.Point(436, 8)
        Me.lblQPresupCentros.Size = New System.Drawing.Size(90, 23)
        Me.txtQPresupTrabajoCentros.Location = New System.Drawing.Point(532, 8)
        Me.txtQPresupTrabajoCentros.Size = New System.Drawing.Size(160, 23)
        Me.pnlVerCentros.Controls.Add(Me.lblTrabajoCentro)
        Me.pnlVerCentros.Controls.Add(Me.txtTrabajoCentros)
        Me.pnlVerCentros.Controls.Add(Me.txtDescTrabajoCentros)
        Me.pnlVerCentros.Controls.Add(Me.lblQPresupCentros)
        Me.pnlVerCentros.Controls.Add(Me.txtQPresupTrabajoCentros)
        Me.lblVerPresupCentros.Location = New System.Drawing.Point(8, 8)
        Me.lblVerPresupCentros.Size = New System.Drawing.Size(90, 23)
        Me.rbtPresupCentros.Location = New System.Drawing.Point(104, 8)
        Me.rbtPresupCentros.Size = New System.Drawing.Size(120, 23)
        Me.rbtPorNivelCentros.Location = New System.Drawing.Point(230, 8)
        Me.rbtPorNivelCentros.Size = New System.Drawing.Size(120, 23)
        Me.rbtPorMultinivelCentros.Location = New System.Drawing.Point(356, 8)
        Me.rbtPorMultinivelCentros.Size = New System.Drawing.Size(120, 23)
        Me.pnlConfigVerCentros.Controls.Add(Me.lblVerPresupCentros)
        Me.pnlConfigVerCentros.Controls.Add(Me.rbtPresupCentros)
        Me.pnlConfigVerCentros.Controls.Add(Me.rbtPorNivelCentros)
        Me.pnlConfigVerCentros.Controls.Add(Me.rbtPorMultinivelCentros)
        Me.GridGastos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraTotalesGastos.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraTotalesGastos.Size = New System.Drawing.Size(800, 64)
        Me.pnlVerGastos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVerGastos.Size = New System.Drawing.Size(800, 32)
        Me.pnlConfigVerGastos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfigVerGastos.Size = New System.Drawing.Size(800, 64)
        Me.TabPageGastos.Controls.Add(Me.GridGastos)
        Me.TabPageGastos.Controls.Add(Me.FraTotalesGastos)
        Me.TabPageGastos.Controls.Add(Me.pnlVerGastos)
        Me.TabPageGastos.Controls.Add(Me.pnlConfigVerGastos)
        Me.lblTotalGastos.Location = New System.Drawing.Point(8, 20)
        Me.lblTotalGastos.Size = New System.Drawing.Size(90, 23)
        Me.txtTotalGastos.Location = New System.Drawing.Point(104, 20)
        Me.txtTotalGastos.Size = New System.Drawing.Size(160, 23)
        Me.lblTotalGastosVenta.Location = New System.Drawing.Point(270, 20)
        Me.lblTotalGastosVenta.Size = New System.Drawing.Size(90, 23)
        Me.txtTotalGastosVenta.Location = New System.Drawing.Point(366, 20)
        Me.txtTotalGastosVenta.Size = New System.Drawing.Size(160, 23)
        Me.FraTotalesGastos.Controls.Add(Me.lblTotalGastos)
        Me.FraTotalesGastos.Controls.Add(Me.txtTotalGastos)
        Me.FraTotalesGastos.Controls.Add(Me.lblTotalGastosVenta)
        Me.FraTotalesGastos.Controls.Add(Me.txtTotalGastosVenta)
        Me.lblTrabajoGasto.Location = New System.Drawing.Point(8, 8)
        Me.lblTrabajoGasto.Size = New System.Drawing.Size(90, 23)
        Me.txtTrabajoGastos.Location = New System.Drawing.Point(104, 8)
        Me.txtTrabajoGastos.Size = New System.Drawing.Size(160, 23)
        Me.txtDescTrabajoGastos.Location = New System.Drawing.Point(270, 8)
        Me.txtDescTrabajoGastos.Size = New System.Drawing.Size(160, 23)
        Me.lblQPresupGastos.Location = New System.Drawing.Point(436, 8)
        Me.lblQPresupGastos.Size = New System.Drawing.Size(90, 23)
        Me.txtQPresupTrabajoGastos.Location = New System.Drawing.Point(532, 8)
        Me.txtQPresupTrabajoGastos.Size = New System.Drawing.Size(160, 23)
        Me.pnlVerGastos.Controls.Add(Me.lblTrabajoGasto)
        Me.pnlVerGastos.Controls.Add(Me.txtTrabajoGastos)
        Me.pnlVerGastos.Controls.Add(Me.txtDescTrabajoGastos)
        Me.pnlVerGastos.Controls.Add(Me.lblQPresupGastos)
        Me.pnlVerGastos.Controls.Add(Me.txtQPresupTrabajoGastos)
        Me.lblVerPresupGastos.Location = New System.Drawing.Point(8, 8)
        Me.lblVerPresupGastos.Size = New System.Drawing.Size(90, 23)
        Me.rbtPresupGastos.Location = New System.Drawing.Point(104, 8)
        Me.rbtPresupGastos.Size = New System.Drawing.Size(120, 23)
        Me.rbtPorNivelGastos.Location = New System.Drawing.Point(230, 8)
        Me.rbtPorNivelGastos.Size = New System.Drawing.Size(120, 23)
        Me.rbtPorMultinivelGastos.Location = New System.Drawing.Point(356, 8)
        Me.rbtPorMultinivelGastos.Size = New System.Drawing.Size(120, 23)
        Me.pnlConfigVerGastos.Controls.Add(Me.lblVerPresupGastos)
        Me.pnlConfigVerGastos.Controls.Add(Me.rbtPresupGastos)
        Me.pnlConfigVerGastos.Controls.Add(Me.rbtPorNivelGastos)
        Me.pnlConfigVerGastos.Controls.Add(Me.rbtPorMultinivelGastos)
        Me.GridVarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraTotalesVarios.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraTotalesVarios.Size = New System.Drawing.Size(800, 64)
        Me.pnlVerVarios.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVerVarios.Size = New System.Drawing.Size(800, 32)
        Me.pnlConfigVerVarios.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfigVerVarios.Size = New System.Drawing.Size(800, 64)
        Me.TabPageVarios.Controls.Add(Me.GridVarios)
        Me.TabPageVarios.Controls.Add(Me.FraTotalesVarios)
        Me.TabPageVarios.Controls.Add(Me.pnlVerVarios)
        Me.TabPageVarios.Controls.Add(Me.pnlConfigVerVarios)
        Me.lblTotalVarios.Location = New System.Drawing.Point(8, 20)
        Me.lblTotalVarios.Size = New System.Drawing.Size(90, 23)
        Me.txtTotalVarios.Location = New System.Drawing.Point(104, 20)
        Me.txtTotalVarios.Size = New System.Drawing.Size(160, 23)
        Me.lblTotalVariosVenta.Location = New System.Drawing.Point(270, 20)
        Me.lblTotalVariosVenta.Size = New System.Drawing.Size(90, 23)
        Me.txtTotalVariosVenta.Location = New System.Drawing.Point(366, 20)
        Me.txtTotalVariosVenta.Size = New System.Drawing.Size(160, 23)
        Me.FraTotalesVarios.Controls.Add(Me.lblTotalVarios)
        Me.FraTotalesVarios.Controls.Add(Me.txtTotalVarios)
        Me.FraTotalesVarios.Controls.Add(Me.lblTotalVariosVenta)
        Me.FraTotalesVarios.Controls.Add(Me.txtTotalVariosVenta)
        Me.lblTrabajoVarios.Location = New System.Drawing.Point(8, 8)
        Me.lblTrabajoVarios.Size = New System.Drawing.Size(90, 23)
        Me.txtTrabajoVarios.Location = New System.Drawing.Point(104, 8)
        Me.txtTrabajoVarios.Size = New System.Drawing.Size(160, 23)
        Me.txtDescTrabajoVarios.Location = New System.Drawing.Point(270, 8)
        Me.txtDescTrabajoVarios.Size = New System.Drawing.Size(160, 23)
        Me.lblQPresupVarios.Location = New System.Drawing.Point(436, 8)
        Me.lblQPresupVarios.Size = New System.Drawing.Size(90, 23)
        Me.txtQPresupTrabajoVarios.Location = New System.Drawing.Point(532, 8)
        Me.txtQPresupTrabajoVarios.Size = New System.Drawing.Size(160, 23)
        Me.pnlVerVarios.Controls.Add(Me.lblTrabajoVarios)
        Me.pnlVerVarios.Controls.Add(Me.txtTrabajoVarios)
        Me.pnlVerVarios.Controls.Add(Me.txtDescTrabajoVarios)
        Me.pnlVerVarios.Controls.Add(Me.lblQPresupVarios)
        Me.pnlVerVarios.Controls.Add(Me.txtQPresupTrabajoVarios)
        Me.lblVerPresupVarios.Location = New System.Drawing.Point(8, 8)
        Me.lblVerPresupVarios.Size = New System.Drawing.Size(90, 23)
        Me.rbtPresupVarios.Location = New System.Drawing.Point(104, 8)
        Me.rbtPresupVarios.Size = New System.Drawing.Size(120, 23)
        Me.rbtPorNivelVarios.Location = New System.Drawing.Point(230, 8)
        Me.rbtPorNivelVarios.Size = New System.Drawing.Size(120, 23)
        Me.rbtPorMultinivelVarios.Location = New System.Drawing.Point(356, 8)
        Me.rbtPorMultinivelVarios.Size = New System.Drawing.Size(120, 23)
        Me.pnlConfigVerVarios.Controls.Add(Me.lblVerPresupVarios)
        Me.pnlConfigVerVarios.Controls.Add(Me.rbtPresupVarios)
        Me.pnlConfigVerVarios.Controls.Add(Me.rbtPorNivelVarios)
        Me.pnlConfigVerVarios.Controls.Add(Me.rbtPorMultinivelVarios)
        Me.GridMediciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraImportesMedicionesPresup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraImportesMedicionesPresup.Size = New System.Drawing.Size(800, 64)
        Me.pnlVerMediciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVerMediciones.Size = New System.Drawing.Size(800, 32)
        Me.pnlConfigVerMediciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfigVerMediciones.Size = New System.Drawing.Size(800, 64)
        Me.TabPageMediciones.Controls.Add(Me.GridMediciones)
        Me.TabPageMediciones.Controls.Add(Me.FraImportesMedicionesPresup)
        Me.TabPageMediciones.Controls.Add(Me.pnlVerMediciones)
        Me.TabPageMediciones.Controls.Add(Me.pnlConfigVerMediciones)
        Me.lblTotalMedicion.Location = New System.Drawing.Point(8, 20)
        Me.lblTotalMedicion.Size = New System.Drawing.Size(90, 23)
        Me.txtTotalMedicion.Location = New System.Drawing.Point(104, 20)
        Me.txtTotalMedicion.Size = New System.Drawing.Size(160, 23)
        Me.FraImportesMedicionesPresup.Controls.Add(Me.lblTotalMedicion)
        Me.FraImportesMedicionesPresup.Controls.Add(Me.txtTotalMedicion)
        Me.lblTrabajoMedicion.Location = New System.Drawing.Point(8, 8)
        Me.lblTrabajoMedicion.Size = New System.Drawing.Size(90, 23)
        Me.txtTrabajoMedicion.Location = New System.Drawing.Point(104, 8)
        Me.txtTrabajoMedicion.Size = New System.Drawing.Size(160, 23)
        Me.txtDescTrabajoMediciones.Location = New System.Drawing.Point(270, 8)
        Me.txtDescTrabajoMediciones.Size = New System.Drawing.Size(160, 23)
        Me.lblQPresupMediciones.Location = New System.Drawing.Point(436, 8)
        Me.lblQPresupMediciones.Size = New System.Drawing.Size(90, 23)
        Me.txtQPresupTrabajoMediciones.Location = New System.Drawing.Point(532, 8)
        Me.txtQPresupTrabajoMediciones.Size = New System.Drawing.Size(160, 23)
        Me.pnlVerMediciones.Controls.Add(Me.lblTrabajoMedicion)
        Me.pnlVerMediciones.Controls.Add(Me.txtTrabajoMedicion)
        Me.pnlVerMediciones.Controls.Add(Me.txtDescTrabajoMediciones)
        Me.pnlVerMediciones.Controls.Add(Me.lblQPresupMediciones)
        Me.pnlVerMediciones.Controls.Add(Me.txtQPresupTrabajoMediciones)
        Me.lblVerPresupMedicion.Location = New System.Drawing.Point(8, 8)
        Me.lblVerPresupMedicion.Size = New System.Drawing.Size(90, 23)
        Me.rbtPresupMedicion.Location = New System.Drawing.Point(104, 8)
        Me.rbtPresupMedicion.Size = New System.Drawing.Size(120, 23)
        Me.rbtPorNivelMedicion.Location = New System.Drawing.Point(230, 8)
        Me.rbtPorNivelMedicion.Size = New System.Drawing.Size(120, 23)
        Me.rbtPorMultinivelMedicion.Location = New System.Drawing.Point(356, 8)
        Me.rbtPorMultinivelMedicion.Size = New System.Drawing.Size(120, 23)
        Me.pnlConfigVerMediciones.Controls.Add(Me.lblVerPresupMedicion)
        Me.pnlConfigVerMediciones.Controls.Add(Me.rbtPresupMedicion)
        Me.pnlConfigVerMediciones.Controls.Add(Me.rbtPorNivelMedicion)
        Me.pnlConfigVerMediciones.Controls.Add(Me.rbtPorMultinivelMedicion)
        Me.TvwTrabajos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbtMinimizarTree.Location = New System.Drawing.Point(8, 20)
        Me.rbtMinimizarTree.Size = New System.Drawing.Size(120, 23)
        Me.rbtMaximizarTree.Location = New System.Drawing.Point(134, 20)
        Me.rbtMaximizarTree.Size = New System.Drawing.Size(120, 23)
        Me.FraArbol.Controls.Add(Me.TvwTrabajos)
        Me.FraArbol.Controls.Add(Me.rbtMinimizarTree)
        Me.FraArbol.Controls.Add(Me.rbtMaximizarTree)
        Me.GridCaracteristicas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageCaracteristicas.Controls.Add(Me.GridCaracteristicas)
        Me.lblTexto.Location = New System.Drawing.Point(8, 8)
        Me.lblTexto.Size = New System.Drawing.Size(90, 23)
        Me.txtTexto.Location = New System.Drawing.Point(104, 8)
        Me.txtTexto.Size = New System.Drawing.Size(160, 23)
        Me.lblNumeroPedido.Location = New System.Drawing.Point(270, 8)
        Me.lblNumeroPedido.Size = New System.Drawing.Size(90, 23)
        Me.txtNumeroPedido.Location = New System.Drawing.Point(366, 8)
        Me.txtNumeroPedido.Size = New System.Drawing.Size(160, 23)
        Me.lblURLContrato.Location = New System.Drawing.Point(532, 8)
        Me.lblURLContrato.Size = New System.Drawing.Size(90, 23)
        Me.txtURLContrato.Location = New System.Drawing.Point(8, 36)
        Me.txtURLContrato.Size = New System.Drawing.Size(160, 23)
        Me.CmbUrlContrato.Location = New System.Drawing.Point(174, 36)
        Me.CmbUrlContrato.Size = New System.Drawing.Size(160, 23)
        Me.lblFechaPeticion.Location = New System.Drawing.Point(340, 36)
        Me.lblFechaPeticion.Size = New System.Drawing.Size(90, 23)
        Me.cbxFechaPeticion.Location = New System.Drawing.Point(436, 36)
        Me.cbxFechaPeticion.Size = New System.Drawing.Size(160, 23)
        Me.lblFechaEmision.Location = New System.Drawing.Point(602, 36)
        Me.lblFechaEmision.Size = New System.Drawing.Size(90, 23)
        Me.cbxFechaEmision.Location = New System.Drawing.Point(8, 64)
        Me.cbxFechaEmision.Size = New System.Drawing.Size(160, 23)
        Me.TabPageSeguimiento.Controls.Add(Me.lblTexto)
        Me.TabPageSeguimiento.Controls.Add(Me.txtTexto)
        Me.TabPageSeguimiento.Controls.Add(Me.lblNumeroPedido)
        Me.TabPageSeguimiento.Controls.Add(Me.txtNumeroPedido)
        Me.TabPageSeguimiento.Controls.Add(Me.lblURLContrato)
        Me.TabPageSeguimiento.Controls.Add(Me.txtURLContrato)
        Me.TabPageSeguimiento.Controls.Add(Me.CmbUrlContrato)
        Me.TabPageSeguimiento.Controls.Add(Me.lblFechaPeticion)
        Me.TabPageSeguimiento.Controls.Add(Me.cbxFechaPeticion)
        Me.TabPageSeguimiento.Controls.Add(Me.lblFechaEmision)
        Me.TabPageSeguimiento.Controls.Add(Me.cbxFechaEmision)
        Me.lblNumPresup.Location = New System.Drawing.Point(8, 8)
        Me.lblNumPresup.Size = New System.Drawing.Size(90, 23)
        Me.txtNumPresup.Location = New System.Drawing.Point(104, 8)
        Me.txtNumPresup.Size = New System.Drawing.Size(160, 23)
        Me.txtRevPresup.Location = New System.Drawing.Point(270, 8)
        Me.txtRevPresup.Size = New System.Drawing.Size(160, 23)
        Me.txtDescPresup.Location = New System.Drawing.Point(436, 8)
        Me.txtDescPresup.Size = New System.Drawing.Size(160, 23)
        Me.lblEstado.Location = New System.Drawing.Point(602, 8)
        Me.lblEstado.Size = New System.Drawing.Size(90, 23)
        Me.cbxEstado.Location = New System.Drawing.Point(8, 36)
        Me.cbxEstado.Size = New System.Drawing.Size(160, 23)
        Me.lblBarra.Location = New System.Drawing.Point(174, 36)
        Me.lblBarra.Size = New System.Drawing.Size(90, 23)
        Me.pnlCabecera.Controls.Add(Me.lblNumPresup)
        Me.pnlCabecera.Controls.Add(Me.txtNumPresup)
        Me.pnlCabecera.Controls.Add(Me.txtRevPresup)
        Me.pnlCabecera.Controls.Add(Me.txtDescPresup)
        Me.pnlCabecera.Controls.Add(Me.lblEstado)
        Me.pnlCabecera.Controls.Add(Me.cbxEstado)
        Me.pnlCabecera.Controls.Add(Me.lblBarra)
        Me.TvwTrabajos.ImageList = Me.ImageList1
        Me.TvwObraCompleta.ImageList = Me.ImageListTrabajoCompleto
        Me.cbxEstado.DataSource = New EnumData("enumopcEstado")
        Me.TabTrabajos.TabPages("Trabajos").Selected = True
        Me.TryDataBinding(Me.AdvIDCliente, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        Me.TryDataBinding(Me.AdvIDCondicionPago, New System.Windows.Forms.Binding("Text", Me, "IDCondicionPago", True))
        Me.TryDataBinding(Me.AdvIDDiaPago, New System.Windows.Forms.Binding("Text", Me, "IDDiaPago", True))
        Me.TryDataBinding(Me.AdvIDEmpresa, New System.Windows.Forms.Binding("Text", Me, "IDEmpresa", True))
        Me.TryDataBinding(Me.AdvIDFormaPago, New System.Windows.Forms.Binding("Text", Me, "IDFormaPago", True))
        Me.TryDataBinding(Me.AdvIDMoneda, New System.Windows.Forms.Binding("Text", Me, "IDMoneda", True))
        Me.TryDataBinding(Me.AdvIDTipoIVA, New System.Windows.Forms.Binding("Text", Me, "IDTipoIva", True))
        Me.TryDataBinding(Me.AdvIDTipoObra, New System.Windows.Forms.Binding("Text", Me, "IDTipoObra", True))
        Me.TryDataBinding(Me.AdvResponsable, New System.Windows.Forms.Binding("Text", Me, "Responsable", True))
        Me.TryDataBinding(Me.cbxCentroGestion, New System.Windows.Forms.Binding("Value", Me, "IDCentroGestion", True))
        Me.TryDataBinding(Me.cbxEstado, New System.Windows.Forms.Binding("Value", Me, "Estado", True))
        Me.TryDataBinding(Me.cbxFechaCierre, New System.Windows.Forms.Binding("BindableValue", Me, "FechaCierre", True))
        Me.TryDataBinding(Me.cbxFechaEmision, New System.Windows.Forms.Binding("BindableValue", Me, "FechaEmision", True))
        Me.TryDataBinding(Me.cbxFechaPeticion, New System.Windows.Forms.Binding("BindableValue", Me, "FechaPeticion", True))
        Me.TryDataBinding(Me.cbxFechaPresup, New System.Windows.Forms.Binding("BindableValue", Me, "FechaPresup", True))
        Me.TryDataBinding(Me.cbxFechaValidez, New System.Windows.Forms.Binding("BindableValue", Me, "FechaValidez", True))
        Me.TryDataBinding(Me.txtBeneficioIndustrial, New System.Windows.Forms.Binding("Value", Me, "BeneficioIndustrial", True))
        Me.TryDataBinding(Me.txtCodPostal, New System.Windows.Forms.Binding("Text", Me, "CodPostal", True))
        Me.TryDataBinding(Me.txtCoefBaja, New System.Windows.Forms.Binding("Value", Me, "CoefBaja", True))
        Me.TryDataBinding(Me.txtDescPresup, New System.Windows.Forms.Binding("Text", Me, "DescPresup", True))
        Me.TryDataBinding(Me.txtDireccion, New System.Windows.Forms.Binding("Text", Me, "Direccion", True))
        Me.TryDataBinding(Me.txtGastosGenerales, New System.Windows.Forms.Binding("Value", Me, "GastosGenerales", True))
        Me.TryDataBinding(Me.txtImpPresupA, New System.Windows.Forms.Binding("Value", Me, "ImpPresupA", True))
        Me.TryDataBinding(Me.txtImpPresupVentaA, New System.Windows.Forms.Binding("Value", Me, "ImpPresupVentaA", True))
        Me.TryDataBinding(Me.txtImpPresupVentaABis, New System.Windows.Forms.Binding("Value", Me, "ImpPresupVentaA", True))
        Me.TryDataBinding(Me.txtMargenPresupTrabajo, New System.Windows.Forms.Binding("Value", Me, "MargenPresupTrabajo", True))
        Me.TryDataBinding(Me.txtNObra, New System.Windows.Forms.Binding("Text", Me, "NObra", True))
        Me.TryDataBinding(Me.txtNumPresup, New System.Windows.Forms.Binding("Text", Me, "NumPresup", True))
        Me.TryDataBinding(Me.txtNumeroPedido, New System.Windows.Forms.Binding("Text", Me, "NumeroPedido", True))
        Me.TryDataBinding(Me.txtPoblacion, New System.Windows.Forms.Binding("Text", Me, "Poblacion", True))
        Me.TryDataBinding(Me.txtProvincia, New System.Windows.Forms.Binding("Text", Me, "Provincia", True))
        Me.TryDataBinding(Me.txtRevPresup, New System.Windows.Forms.Binding("Text", Me, "RevPresup", True))
        Me.TryDataBinding(Me.txtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.TryDataBinding(Me.txtTotal, New System.Windows.Forms.Binding("Value", Me, "Total", True))
        Me.TryDataBinding(Me.txtTotalIva, New System.Windows.Forms.Binding("Value", Me, "Iva", True))
        Me.TryDataBinding(Me.txtURLContrato, New System.Windows.Forms.Binding("Text", Me, "URLContrato", True))
        Me.TryDataBinding(Me.ulDescCliente, New System.Windows.Forms.Binding("Text", Me, "DescCliente", True))
        Me.TryDataBinding(Me.ulDescEmpresa, New System.Windows.Forms.Binding("Text", Me, "DescEmpresa", True))
        Me.ClientSize = New System.Drawing.Size(820, 640)
        Me.EntityName = "ObraPresupCabecera"
        Me.ViewName = "vFrmMntoObraPresup"
        Me.NavigationFields = "NumPresup"
        Me.Name = "MntoObraPresup"
        Me.Text = "Presupuestos de proyecto"
        CType(Me.GridCaracteristicas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridCentros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridGastos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMOD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMateriales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMediciones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTrabajos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridVarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
    End Sub

End Class
