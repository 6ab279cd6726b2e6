<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoAlquiler

    '' The rental screen's layout: the contract's header above its tabs (header, work orders with their
    '' tree and tabs, rental conditions, representatives, activities and resources), the work orders'
    '' context menu, and the data each control and grid shows.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.OpenDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.pnlTrabajos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.rbtVerGrid = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtVerFicha = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.FraArbol = New Cyrinex.Expertis.Engine.UI.Frame
        Me.rbtMinimizarTree = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtMaximizarTree = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.lblEstadoDistintoDE = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEstadoDistintoDE = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.TabAlquiler = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageCabeceraAlquiler = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageOrdenes = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageCondiciones = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageRepresentantes = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageActividades = New Janus.Windows.UI.Tab.UITabPage
        Me.lblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxIDCentroGestion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.advIDClasificacionObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDObraCalendario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FraClientes = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ntbDtoComercial = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtCifCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCodPostal = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCodPostal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblCifCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDtoComercial = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescTipoObra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FraFechas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFechaAlquiler = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaAlquiler = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaFin = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaFin = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.AdvIDTipoObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAlbaranValorado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblClienteGenerico = New Cyrinex.Expertis.Engine.UI.Label
        Me.GridRepresentantes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridActividades = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageRecursos = New Janus.Windows.UI.Tab.UITabPage
        Me.GridRecursos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel3 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridSegurosTarifas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.lblTarifas = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlSeguros = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridSegurosExcesoContadores = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnLabellSeguros = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblFianzaObligatoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOServicioFind = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter5 = New System.Windows.Forms.Splitter
        Me.TabTrabajos = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageDetalleOrdenes = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlFichaTrabajo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlFichaTrabajoFill = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtTextoTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTextoTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlFichaTrabajoTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chkTraspasada = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FraFianzas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraDatosCliente = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmbSearchIDDireccion = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraCRM = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblAtendidoPor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTextoContacto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPersonaContacto = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraFacturacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblTipoFacturacionAlquiler = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoFactAlquiler = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoFacturacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoFacturacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cmbVerPedidoCliente = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblPedidoCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNivelTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNivelTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCentroGestionTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxCentroGestionTrabajo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FraFechasTrabajo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFechaOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaOrdenTrabajo = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaFinTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaFinTrabajo = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaInicioTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaInicioTrabajo = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblEstadoTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEstadoTrabajo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.mnuGeneraHitos = New Janus.Windows.UI.CommandBars.UICommand("mnuGeneraHitos")
        Me.mnuIncidencias = New Janus.Windows.UI.CommandBars.UICommand("mnuIncidencias")
        Me.mnuSeguimiento = New Janus.Windows.UI.CommandBars.UICommand("mnuSeguimiento")
        Me.mnuAlbaran = New Janus.Windows.UI.CommandBars.UICommand("mnuAlbaran")
        Me.mnuSalidaRetorno = New Janus.Windows.UI.CommandBars.UICommand("mnuSalidaRetorno")
        Me.MnuNuevaOrden2 = New Janus.Windows.UI.CommandBars.UICommand("MnuNuevaOrden")
        Me.MnuDeleteOrden2 = New Janus.Windows.UI.CommandBars.UICommand("MnuDeleteOrden")
        Me.mnuRetornoAvisos2 = New Janus.Windows.UI.CommandBars.UICommand("mnuRetornoAvisos")
        Me.mnuRetornoMaterial2 = New Janus.Windows.UI.CommandBars.UICommand("mnuRetornoMaterial")
        Me.mnuPrefacturacion2 = New Janus.Windows.UI.CommandBars.UICommand("mnuPrefacturacion")
        Me.mnuFacturacion2 = New Janus.Windows.UI.CommandBars.UICommand("mnuFacturacion")
        Me.mnuADDFianza2 = New Janus.Windows.UI.CommandBars.UICommand("mnuADDFianza")
        Me.mnuDeleteFianza2 = New Janus.Windows.UI.CommandBars.UICommand("mnuDeleteFianza")
        Me.mnuGeneraHitos2 = New Janus.Windows.UI.CommandBars.UICommand("mnuGeneraHitos")
        Me.mnuIncidencias2 = New Janus.Windows.UI.CommandBars.UICommand("mnuIncidencias")
        Me.mnuSeguimiento2 = New Janus.Windows.UI.CommandBars.UICommand("mnuSeguimiento")
        Me.mnuAlbaran2 = New Janus.Windows.UI.CommandBars.UICommand("mnuAlbaran")
        Me.mnuSalidaRetorno2 = New Janus.Windows.UI.CommandBars.UICommand("mnuSalidaRetorno")
        Me.MnuGuion = New Janus.Windows.UI.CommandBars.UICommand("MnuGuion")
        Me.MnuGuion2 = New Janus.Windows.UI.CommandBars.UICommand("MnuGuion")
        Me.MnuGuion3 = New Janus.Windows.UI.CommandBars.UICommand("MnuGuion3")
        Me.MnuGuion4 = New Janus.Windows.UI.CommandBars.UICommand("MnuGuion4")
        Me.MnuGuion5 = New Janus.Windows.UI.CommandBars.UICommand("MnuGuion5")
        Me.pnlFianzaObligatoria = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TvwTrabajos = New System.Windows.Forms.TreeView
        Me.txtIDEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.MenuAlquiler = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.lblIDObraCalendario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDClasificacionObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraCondEconom = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraBanco = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblIdClienteBanco = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDClienteBanco = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtDiaFacturacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.advIDCondicionEnvio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDMoneda = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDiaPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDDiaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCondicionPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDCondicionPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFormaPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDFormaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDCondicionEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDiaFacturacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFacturarDiasMinimos = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFacturarTasaResiduos = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNoFacturaPortes = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFacturarPlusPorContadores = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescClienteBanco = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.pnlTopCabeceraAlquiler = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chkClienteGenerico = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkAlbaranValorado = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkFacturarDiasMinimos = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkFacturarTasaResiduos = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkNoFacturaPortes = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkFacturarPlusPorContadores = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.pnlPortes = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtPedidoClienteAbierto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlBottomCabeceraAlquiler = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlTexto = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlTopTexto = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTexto = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescObra = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlCondicionesArticuloTarifasDtos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlExcesoContadores = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pnllblSeguros = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblSeguros = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlTarifasDtos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.pnlArticulos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlLabelArticulos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.Panel5 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblArticulos = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDtos = New Cyrinex.Expertis.Engine.UI.Label
        Me.GridSegurosArticulos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridSeguros = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridSegurosDtos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.lblUDMedida = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblQPrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCodTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxIDUDMedida = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtQPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtCodTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlGridTrabajo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridTrabajos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlConfigVerTrabajos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblVerTrabajos = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlVerTrabajosGrid = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtDescTrabajoGrid = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTrabajoGrid = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTrabajoGrid = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlCliente = New System.Windows.Forms.Panel
        Me.txtCifClienteOT = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblClienteOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescClienteOT = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvClienteOT = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCIFClienteOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageArticulos = New Janus.Windows.UI.Tab.UITabPage
        Me.FraPortesArticulos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.pnlFillPortesArticulos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Panel8 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblCondicionesEspPortesBloq = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlLeftPortesArticulos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chkPortesEspRetornosBloq = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkPortesEspSalidasBloq = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblPortesEspSalidasBloq = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPortesEspRetornosBloq = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageHitos = New Janus.Windows.UI.Tab.UITabPage
        Me.GridVencimientos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlTotalesHitos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTotalVtoA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalVtoA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.pnlConfigVerHitos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblVerHitos = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlVerHitos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtDescTrabajoHitos = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTrabajoHitos = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTrabajoHitos = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabPagePersonal = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlConfigVerOperarios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblVerOperarios = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlVerOperarios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtDescTrabajoOperarios = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTrabajoOperarios = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTrabajoOperarios = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.chkFianzaContabilizada = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkFianzaCompensada = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblFechaContabilizacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaContabilizacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFianza = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtFianza = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtDtoClienteTrabajo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtDireccionTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtPoblacionClienteTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtCPClienteTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtProvinciaTrabajoCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTextoContacto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTipoActividad = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescActividad = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTipoActividad = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAsterisco = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTextoInfo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSucursal = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSucursal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDC = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDC = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNCuenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNCuenta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPoblacionClienteTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCPClienteTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblProvinciaTrabajoCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDireccionTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDtoClienteTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaActividad = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaActividad = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.txtTextoActividad = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtHoraActividad = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblHoraActividad = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTextoExternoTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTextoExternoTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOperarioTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipoSeguroImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoSeguroImporte = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.chkTrabajoFacturable = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.txtPedidoCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFechaPrevEntregaTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaPrevEntregaTrabajo = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.rbtOperariosOServicio = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtHitosOServicio = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtOperariosAlquiler = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtHitosAlquiler = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorOServicio = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtMaterialAlquiler = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtMaterialOServicio = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorAlquiler = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.TabPageIncidencias = New Janus.Windows.UI.Tab.UITabPage
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.GridIncidencias = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlVerArticulos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlConfigVerArticulos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblVerMateriales = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMaterial = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvMaterial = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.pnlConfigVerIncidencias = New Cyrinex.Expertis.Engine.UI.Panel
        Me.rbtIncidenciasOServicio = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.lblVerIncidencias = New Cyrinex.Expertis.Engine.UI.Label
        Me.rbtIncidenciasAlquiler = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.GridMaterial = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridOperariosOrdenServicio = New Cyrinex.Expertis.Engine.UI.Grid
        Me.txtDescTrabajoMateriales = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTrabajoMateriales = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTrabajoMateriales = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlVerIncidencias = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chkFiltrarPorMaterial = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.pnlFiltrarPorMaterial = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbVerTextoContacto = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbDocumentacion = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblExcesoContadores = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescTrabajoIncidencias = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cmbSearchActividad = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmbPrint = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmdMasiva = New Cyrinex.Expertis.Engine.UI.Button
        Me.txtDescSituacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.chkPedidoClienteAbierto = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblPedidoClienteAbierto = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtOServicioFind = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.AdvPersonaContacto = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.pnlLabelTarifas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlLabelDtos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtTrabajoIncidencias = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNumAlquiler = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlImporteFacturado = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraPortes = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblImporteFacturado = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlPortesTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chbPortesEspRetornos = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chbPortesEspSalidas = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblPortesEspSalidas = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPortesEspRetornos = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlPortesBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblImprimibleCondPortes = New Cyrinex.Expertis.Engine.UI.Label
        Me.chbImprimibleCondPortes = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblCondicionesEspPortes = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCondicionesEspPortes = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtImpQFactA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.AdvIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtCondicionesEspPortesBloq = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblBloqueado = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNObra = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.MnuNuevaOrden = New Janus.Windows.UI.CommandBars.UICommand("MnuNuevaOrden")
        Me.MnuDeleteOrden = New Janus.Windows.UI.CommandBars.UICommand("MnuDeleteOrden")
        Me.mnuRetornoAvisos = New Janus.Windows.UI.CommandBars.UICommand("mnuRetornoAvisos")
        Me.mnuRetornoMaterial = New Janus.Windows.UI.CommandBars.UICommand("mnuRetornoMaterial")
        Me.mnuPrefacturacion = New Janus.Windows.UI.CommandBars.UICommand("mnuPrefacturacion")
        Me.mnuFacturacion = New Janus.Windows.UI.CommandBars.UICommand("mnuFacturacion")
        Me.mnuADDFianza = New Janus.Windows.UI.CommandBars.UICommand("mnuADDFianza")
        Me.mnuDeleteFianza = New Janus.Windows.UI.CommandBars.UICommand("mnuDeleteFianza")
        Me.MainPanel.SuspendLayout()
        Me.SuspendLayout()
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuGeneraHitos, Me.mnuIncidencias, Me.mnuSeguimiento, Me.mnuAlbaran, Me.mnuSalidaRetorno, Me.MnuNuevaOrden, Me.MnuDeleteOrden, Me.mnuRetornoAvisos, Me.mnuRetornoMaterial, Me.mnuPrefacturacion, Me.mnuFacturacion, Me.mnuADDFianza, Me.mnuDeleteFianza})
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.MenuAlquiler})
        Me.mnuGeneraHitos.Key = "mnuGeneraHitos"
        Me.mnuGeneraHitos.Name = "mnuGeneraHitos"
        Me.mnuGeneraHitos.Text = "Generar Hitos"
        Me.mnuGeneraHitos2.Key = "mnuGeneraHitos"
        Me.mnuGeneraHitos2.Name = "mnuGeneraHitos2"
        Me.mnuGeneraHitos2.Text = "Generar Hitos"
        Me.mnuIncidencias.Key = "mnuIncidencias"
        Me.mnuIncidencias.Name = "mnuIncidencias"
        Me.mnuIncidencias.Text = "Incidencias"
        Me.mnuIncidencias2.Key = "mnuIncidencias"
        Me.mnuIncidencias2.Name = "mnuIncidencias2"
        Me.mnuIncidencias2.Text = "Incidencias"
        Me.mnuSeguimiento.Key = "mnuSeguimiento"
        Me.mnuSeguimiento.Name = "mnuSeguimiento"
        Me.mnuSeguimiento.Text = "Seguimiento"
        Me.mnuSeguimiento2.Key = "mnuSeguimiento"
        Me.mnuSeguimiento2.Name = "mnuSeguimiento2"
        Me.mnuSeguimiento2.Text = "Seguimiento"
        Me.mnuAlbaran.Key = "mnuAlbaran"
        Me.mnuAlbaran.Name = "mnuAlbaran"
        Me.mnuAlbaran.Text = "Albarán"
        Me.mnuAlbaran2.Key = "mnuAlbaran"
        Me.mnuAlbaran2.Name = "mnuAlbaran2"
        Me.mnuAlbaran2.Text = "Albarán"
        Me.mnuSalidaRetorno.Key = "mnuSalidaRetorno"
        Me.mnuSalidaRetorno.Name = "mnuSalidaRetorno"
        Me.mnuSalidaRetorno.Text = "Albarán de Salida/Retorno"
        Me.mnuSalidaRetorno2.Key = "mnuSalidaRetorno"
        Me.mnuSalidaRetorno2.Name = "mnuSalidaRetorno2"
        Me.mnuSalidaRetorno2.Text = "Albarán de Salida/Retorno"
        Me.MnuNuevaOrden.Key = "MnuNuevaOrden"
        Me.MnuNuevaOrden.Name = "MnuNuevaOrden"
        Me.MnuNuevaOrden.Text = "Nueva Orden"
        Me.MnuNuevaOrden2.Key = "MnuNuevaOrden"
        Me.MnuNuevaOrden2.Name = "MnuNuevaOrden2"
        Me.MnuNuevaOrden2.Text = "Nueva Orden"
        Me.MnuDeleteOrden.Key = "MnuDeleteOrden"
        Me.MnuDeleteOrden.Name = "MnuDeleteOrden"
        Me.MnuDeleteOrden.Text = "Borrar Orden"
        Me.MnuDeleteOrden2.Key = "MnuDeleteOrden"
        Me.MnuDeleteOrden2.Name = "MnuDeleteOrden2"
        Me.MnuDeleteOrden2.Text = "Borrar Orden"
        Me.mnuRetornoAvisos.Key = "mnuRetornoAvisos"
        Me.mnuRetornoAvisos.Name = "mnuRetornoAvisos"
        Me.mnuRetornoAvisos.Text = "Avisos de Retorno"
        Me.mnuRetornoAvisos2.Key = "mnuRetornoAvisos"
        Me.mnuRetornoAvisos2.Name = "mnuRetornoAvisos2"
        Me.mnuRetornoAvisos2.Text = "Avisos de Retorno"
        Me.mnuRetornoMaterial.Key = "mnuRetornoMaterial"
        Me.mnuRetornoMaterial.Name = "mnuRetornoMaterial"
        Me.mnuRetornoMaterial.Text = "Retornos de Material"
        Me.mnuRetornoMaterial2.Key = "mnuRetornoMaterial"
        Me.mnuRetornoMaterial2.Name = "mnuRetornoMaterial2"
        Me.mnuRetornoMaterial2.Text = "Retornos de Material"
        Me.mnuPrefacturacion.Key = "mnuPrefacturacion"
        Me.mnuPrefacturacion.Name = "mnuPrefacturacion"
        Me.mnuPrefacturacion.Text = "Prefacturación"
        Me.mnuPrefacturacion2.Key = "mnuPrefacturacion"
        Me.mnuPrefacturacion2.Name = "mnuPrefacturacion2"
        Me.mnuPrefacturacion2.Text = "Prefacturación"
        Me.mnuFacturacion.Key = "mnuFacturacion"
        Me.mnuFacturacion.Name = "mnuFacturacion"
        Me.mnuFacturacion.Text = "Facturación"
        Me.mnuFacturacion2.Key = "mnuFacturacion"
        Me.mnuFacturacion2.Name = "mnuFacturacion2"
        Me.mnuFacturacion2.Text = "Facturación"
        Me.mnuADDFianza.Key = "mnuADDFianza"
        Me.mnuADDFianza.Name = "mnuADDFianza"
        Me.mnuADDFianza.Text = "Añadir Fianza"
        Me.mnuADDFianza2.Key = "mnuADDFianza"
        Me.mnuADDFianza2.Name = "mnuADDFianza2"
        Me.mnuADDFianza2.Text = "Añadir Fianza"
        Me.mnuDeleteFianza.Key = "mnuDeleteFianza"
        Me.mnuDeleteFianza.Name = "mnuDeleteFianza"
        Me.mnuDeleteFianza.Text = "Borrar Fianza"
        Me.mnuDeleteFianza2.Key = "mnuDeleteFianza"
        Me.mnuDeleteFianza2.Name = "mnuDeleteFianza2"
        Me.mnuDeleteFianza2.Text = "Borrar Fianza"
        Me.MnuGuion.Key = "MnuGuion"
        Me.MnuGuion.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.MnuGuion2.Key = "MnuGuion2"
        Me.MnuGuion2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.MnuGuion3.Key = "MnuGuion3"
        Me.MnuGuion3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.MnuGuion4.Key = "MnuGuion4"
        Me.MnuGuion4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.MnuGuion5.Key = "MnuGuion5"
        Me.MnuGuion5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.MenuAlquiler.CommandManager = Me.UiCommandManager1
        Me.MenuAlquiler.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.MnuNuevaOrden2, Me.MnuDeleteOrden2, Me.MnuGuion, Me.mnuRetornoAvisos2, Me.mnuRetornoMaterial2, Me.MnuGuion2, Me.mnuPrefacturacion2, Me.mnuFacturacion2, Me.MnuGuion3, Me.mnuADDFianza2, Me.mnuDeleteFianza2, Me.MnuGuion4, Me.mnuGeneraHitos2, Me.mnuIncidencias2, Me.mnuSeguimiento2, Me.MnuGuion5, Me.mnuAlbaran2, Me.mnuSalidaRetorno2})
        Me.MenuAlquiler.Key = "MenuAlquiler"
        Me.UiCommandManager1.SetContextMenu(Me.TvwTrabajos, Me.MenuAlquiler)
        Me.MainPanel.Controls.Add(Me.TabAlquiler)
        Me.MainPanel.Controls.Add(Me.pnlCabecera)
        Me.TabAlquiler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabAlquiler.Name = "TabAlquiler"
        Me.TabAlquiler.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageCabeceraAlquiler, Me.TabPageOrdenes, Me.TabPageCondiciones, Me.TabPageRepresentantes, Me.TabPageActividades, Me.TabPageRecursos})
        Me.TabPageCabeceraAlquiler.Key = "CabeceraAlquiler"
        Me.TabPageCabeceraAlquiler.Name = "TabPageCabeceraAlquiler"
        Me.TabPageCabeceraAlquiler.Text = "Cabecera"
        Me.TabPageOrdenes.Key = "Ordenes"
        Me.TabPageOrdenes.Name = "TabPageOrdenes"
        Me.TabPageOrdenes.Text = "Órdenes de Servicio"
        Me.TabPageCondiciones.Key = "Condiciones"
        Me.TabPageCondiciones.Name = "TabPageCondiciones"
        Me.TabPageCondiciones.Text = "Condiciones"
        Me.TabPageRepresentantes.Key = "Representantes"
        Me.TabPageRepresentantes.Name = "TabPageRepresentantes"
        Me.TabPageRepresentantes.Text = "Representantes"
        Me.TabPageActividades.Key = "Actividades"
        Me.TabPageActividades.Name = "TabPageActividades"
        Me.TabPageActividades.Text = "Actividades"
        Me.TabPageRecursos.Key = "Recursos"
        Me.TabPageRecursos.Name = "TabPageRecursos"
        Me.TabPageRecursos.Text = "Recursos"
        Me.TabTrabajos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabTrabajos.Name = "TabTrabajos"
        Me.TabTrabajos.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageDetalleOrdenes, Me.TabPageArticulos, Me.TabPageIncidencias, Me.TabPageHitos, Me.TabPagePersonal})
        Me.TabPageDetalleOrdenes.Key = "Trabajos"
        Me.TabPageDetalleOrdenes.Name = "TabPageDetalleOrdenes"
        Me.TabPageDetalleOrdenes.Text = "Órdenes"
        Me.TabPageArticulos.Key = "Articulos"
        Me.TabPageArticulos.Name = "TabPageArticulos"
        Me.TabPageArticulos.Text = "Material"
        Me.TabPageIncidencias.Key = "Incidencias"
        Me.TabPageIncidencias.Name = "TabPageIncidencias"
        Me.TabPageIncidencias.Text = "Incidencias"
        Me.TabPageHitos.Key = "Hitos"
        Me.TabPageHitos.Name = "TabPageHitos"
        Me.TabPageHitos.Text = "Hitos"
        Me.TabPagePersonal.Key = "Personal"
        Me.TabPagePersonal.Name = "TabPagePersonal"
        Me.TabPagePersonal.Text = "Personal"
        Me.pnlCabecera.Controls.Add(Me.lblNumAlquiler)
        Me.lblNumAlquiler.Location = New System.Drawing.Point(8, 18)
        Me.lblNumAlquiler.Size = New System.Drawing.Size(160, 21)
        Me.pnlCabecera.Controls.Add(Me.txtNObra)
        Me.txtNObra.Location = New System.Drawing.Point(198, 18)
        Me.txtNObra.Size = New System.Drawing.Size(180, 21)
        Me.pnlCabecera.Controls.Add(Me.txtDescObra)
        Me.txtDescObra.Location = New System.Drawing.Point(388, 18)
        Me.txtDescObra.Size = New System.Drawing.Size(180, 21)
        Me.pnlCabecera.Controls.Add(Me.lblEstado)
        Me.lblEstado.Location = New System.Drawing.Point(578, 18)
        Me.lblEstado.Size = New System.Drawing.Size(160, 21)
        Me.pnlCabecera.Controls.Add(Me.cbxEstado)
        Me.cbxEstado.Location = New System.Drawing.Point(8, 44)
        Me.cbxEstado.Size = New System.Drawing.Size(180, 21)
        Me.pnlCabecera.Controls.Add(Me.lblBloqueado)
        Me.lblBloqueado.Location = New System.Drawing.Point(198, 44)
        Me.lblBloqueado.Size = New System.Drawing.Size(160, 21)
        Me.pnlCabecera.Controls.Add(Me.lblFianzaObligatoria)
        Me.lblFianzaObligatoria.Location = New System.Drawing.Point(388, 44)
        Me.lblFianzaObligatoria.Size = New System.Drawing.Size(160, 21)
        Me.pnlCabecera.Controls.Add(Me.lblTextoInfo)
        Me.lblTextoInfo.Location = New System.Drawing.Point(578, 44)
        Me.lblTextoInfo.Size = New System.Drawing.Size(160, 21)
        Me.pnlCabecera.Controls.Add(Me.lblAsterisco)
        Me.lblAsterisco.Location = New System.Drawing.Point(8, 70)
        Me.lblAsterisco.Size = New System.Drawing.Size(160, 21)
        Me.pnlCabecera.Controls.Add(Me.txtIDEmpresa)
        Me.txtIDEmpresa.Location = New System.Drawing.Point(198, 70)
        Me.txtIDEmpresa.Size = New System.Drawing.Size(180, 21)
        Me.TabPageCabeceraAlquiler.Controls.Add(Me.pnlBottomCabeceraAlquiler)
        Me.pnlBottomCabeceraAlquiler.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomCabeceraAlquiler.Size = New System.Drawing.Size(780, 52)
        Me.TabPageCabeceraAlquiler.Controls.Add(Me.pnlTexto)
        Me.pnlTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageCabeceraAlquiler.Controls.Add(Me.pnlTopCabeceraAlquiler)
        Me.pnlTopCabeceraAlquiler.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopCabeceraAlquiler.Size = New System.Drawing.Size(780, 80)
        Me.pnlTopCabeceraAlquiler.Controls.Add(Me.FraClientes)
        Me.FraClientes.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraClientes.Size = New System.Drawing.Size(780, 248)
        Me.pnlTopCabeceraAlquiler.Controls.Add(Me.FraFechas)
        Me.FraFechas.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraFechas.Size = New System.Drawing.Size(780, 108)
        Me.pnlTopCabeceraAlquiler.Controls.Add(Me.FraCondEconom)
        Me.FraCondEconom.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraCondEconom.Size = New System.Drawing.Size(780, 192)
        Me.pnlTopCabeceraAlquiler.Controls.Add(Me.FraBanco)
        Me.FraBanco.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraBanco.Size = New System.Drawing.Size(780, 108)
        Me.pnlTopCabeceraAlquiler.Controls.Add(Me.FraPortes)
        Me.FraPortes.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraPortes.Size = New System.Drawing.Size(780, 52)
        Me.pnlTopCabeceraAlquiler.Controls.Add(Me.pnlImporteFacturado)
        Me.pnlImporteFacturado.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlImporteFacturado.Size = New System.Drawing.Size(780, 52)
        Me.FraClientes.Controls.Add(Me.lblCliente)
        Me.lblCliente.Location = New System.Drawing.Point(8, 18)
        Me.lblCliente.Size = New System.Drawing.Size(160, 21)
        Me.FraClientes.Controls.Add(Me.AdvIDCliente)
        Me.AdvIDCliente.Location = New System.Drawing.Point(198, 18)
        Me.AdvIDCliente.Size = New System.Drawing.Size(180, 21)
        Me.FraClientes.Controls.Add(Me.ulDescCliente)
        Me.ulDescCliente.Location = New System.Drawing.Point(388, 18)
        Me.ulDescCliente.Size = New System.Drawing.Size(180, 21)
        Me.FraClientes.Controls.Add(Me.lblCifCliente)
        Me.lblCifCliente.Location = New System.Drawing.Point(578, 18)
        Me.lblCifCliente.Size = New System.Drawing.Size(160, 21)
        Me.FraClientes.Controls.Add(Me.txtCifCliente)
        Me.txtCifCliente.Location = New System.Drawing.Point(8, 44)
        Me.txtCifCliente.Size = New System.Drawing.Size(180, 21)
        Me.FraClientes.Controls.Add(Me.lblDtoComercial)
        Me.lblDtoComercial.Location = New System.Drawing.Point(198, 44)
        Me.lblDtoComercial.Size = New System.Drawing.Size(160, 21)
        Me.FraClientes.Controls.Add(Me.ntbDtoComercial)
        Me.ntbDtoComercial.Location = New System.Drawing.Point(388, 44)
        Me.ntbDtoComercial.Size = New System.Drawing.Size(180, 21)
        Me.FraClientes.Controls.Add(Me.lblDireccion)
        Me.lblDireccion.Location = New System.Drawing.Point(578, 44)
        Me.lblDireccion.Size = New System.Drawing.Size(160, 21)
        Me.FraClientes.Controls.Add(Me.txtDireccion)
        Me.txtDireccion.Location = New System.Drawing.Point(8, 70)
        Me.txtDireccion.Size = New System.Drawing.Size(180, 21)
        Me.FraClientes.Controls.Add(Me.cmbSearchIDDireccion)
        Me.cmbSearchIDDireccion.Location = New System.Drawing.Point(198, 70)
        Me.cmbSearchIDDireccion.Size = New System.Drawing.Size(160, 21)
        Me.FraClientes.Controls.Add(Me.lblCodPostal)
        Me.lblCodPostal.Location = New System.Drawing.Point(388, 70)
        Me.lblCodPostal.Size = New System.Drawing.Size(160, 21)
        Me.FraClientes.Controls.Add(Me.txtCodPostal)
        Me.txtCodPostal.Location = New System.Drawing.Point(578, 70)
        Me.txtCodPostal.Size = New System.Drawing.Size(180, 21)
        Me.FraClientes.Controls.Add(Me.lblPoblacion)
        Me.lblPoblacion.Location = New System.Drawing.Point(8, 96)
        Me.lblPoblacion.Size = New System.Drawing.Size(160, 21)
        Me.FraClientes.Controls.Add(Me.txtPoblacion)
        Me.txtPoblacion.Location = New System.Drawing.Point(198, 96)
        Me.txtPoblacion.Size = New System.Drawing.Size(180, 21)
        Me.FraClientes.Controls.Add(Me.lblProvincia)
        Me.lblProvincia.Location = New System.Drawing.Point(388, 96)
        Me.lblProvincia.Size = New System.Drawing.Size(160, 21)
        Me.FraClientes.Controls.Add(Me.txtProvincia)
        Me.txtProvincia.Location = New System.Drawing.Point(578, 96)
        Me.txtProvincia.Size = New System.Drawing.Size(180, 21)
        Me.FraClientes.Controls.Add(Me.lblClienteGenerico)
        Me.lblClienteGenerico.Location = New System.Drawing.Point(8, 122)
        Me.lblClienteGenerico.Size = New System.Drawing.Size(160, 21)
        Me.FraClientes.Controls.Add(Me.chkClienteGenerico)
        Me.chkClienteGenerico.Location = New System.Drawing.Point(198, 122)
        Me.chkClienteGenerico.Size = New System.Drawing.Size(160, 21)
        Me.FraClientes.Controls.Add(Me.lblTipoObra)
        Me.lblTipoObra.Location = New System.Drawing.Point(388, 122)
        Me.lblTipoObra.Size = New System.Drawing.Size(160, 21)
        Me.FraClientes.Controls.Add(Me.AdvIDTipoObra)
        Me.AdvIDTipoObra.Location = New System.Drawing.Point(578, 122)
        Me.AdvIDTipoObra.Size = New System.Drawing.Size(180, 21)
        Me.FraClientes.Controls.Add(Me.ulDescTipoObra)
        Me.ulDescTipoObra.Location = New System.Drawing.Point(8, 148)
        Me.ulDescTipoObra.Size = New System.Drawing.Size(180, 21)
        Me.FraClientes.Controls.Add(Me.lblCentroGestion)
        Me.lblCentroGestion.Location = New System.Drawing.Point(198, 148)
        Me.lblCentroGestion.Size = New System.Drawing.Size(160, 21)
        Me.FraClientes.Controls.Add(Me.cbxIDCentroGestion)
        Me.cbxIDCentroGestion.Location = New System.Drawing.Point(388, 148)
        Me.cbxIDCentroGestion.Size = New System.Drawing.Size(180, 21)
        Me.FraClientes.Controls.Add(Me.lblIDClasificacionObra)
        Me.lblIDClasificacionObra.Location = New System.Drawing.Point(578, 148)
        Me.lblIDClasificacionObra.Size = New System.Drawing.Size(160, 21)
        Me.FraClientes.Controls.Add(Me.advIDClasificacionObra)
        Me.advIDClasificacionObra.Location = New System.Drawing.Point(8, 174)
        Me.advIDClasificacionObra.Size = New System.Drawing.Size(180, 21)
        Me.FraClientes.Controls.Add(Me.lblIDAlmacen)
        Me.lblIDAlmacen.Location = New System.Drawing.Point(198, 174)
        Me.lblIDAlmacen.Size = New System.Drawing.Size(160, 21)
        Me.FraClientes.Controls.Add(Me.advIDAlmacen)
        Me.advIDAlmacen.Location = New System.Drawing.Point(388, 174)
        Me.advIDAlmacen.Size = New System.Drawing.Size(180, 21)
        Me.FraClientes.Controls.Add(Me.lblIDObraCalendario)
        Me.lblIDObraCalendario.Location = New System.Drawing.Point(578, 174)
        Me.lblIDObraCalendario.Size = New System.Drawing.Size(160, 21)
        Me.FraClientes.Controls.Add(Me.advIDObraCalendario)
        Me.advIDObraCalendario.Location = New System.Drawing.Point(8, 200)
        Me.advIDObraCalendario.Size = New System.Drawing.Size(180, 21)
        Me.FraClientes.Controls.Add(Me.cmbDocumentacion)
        Me.cmbDocumentacion.Location = New System.Drawing.Point(198, 200)
        Me.cmbDocumentacion.Size = New System.Drawing.Size(160, 21)
        Me.FraFechas.Controls.Add(Me.lblFechaAlquiler)
        Me.lblFechaAlquiler.Location = New System.Drawing.Point(8, 18)
        Me.lblFechaAlquiler.Size = New System.Drawing.Size(160, 21)
        Me.FraFechas.Controls.Add(Me.cbxFechaAlquiler)
        Me.cbxFechaAlquiler.Location = New System.Drawing.Point(198, 18)
        Me.cbxFechaAlquiler.Size = New System.Drawing.Size(180, 21)
        Me.FraFechas.Controls.Add(Me.lblFechaInicio)
        Me.lblFechaInicio.Location = New System.Drawing.Point(388, 18)
        Me.lblFechaInicio.Size = New System.Drawing.Size(160, 21)
        Me.FraFechas.Controls.Add(Me.cbxFechaInicio)
        Me.cbxFechaInicio.Location = New System.Drawing.Point(578, 18)
        Me.cbxFechaInicio.Size = New System.Drawing.Size(180, 21)
        Me.FraFechas.Controls.Add(Me.lblFechaFin)
        Me.lblFechaFin.Location = New System.Drawing.Point(8, 44)
        Me.lblFechaFin.Size = New System.Drawing.Size(160, 21)
        Me.FraFechas.Controls.Add(Me.cbxFechaFin)
        Me.cbxFechaFin.Location = New System.Drawing.Point(198, 44)
        Me.cbxFechaFin.Size = New System.Drawing.Size(180, 21)
        Me.FraFechas.Controls.Add(Me.lblPedidoClienteAbierto)
        Me.lblPedidoClienteAbierto.Location = New System.Drawing.Point(388, 44)
        Me.lblPedidoClienteAbierto.Size = New System.Drawing.Size(160, 21)
        Me.FraFechas.Controls.Add(Me.chkPedidoClienteAbierto)
        Me.chkPedidoClienteAbierto.Location = New System.Drawing.Point(578, 44)
        Me.chkPedidoClienteAbierto.Size = New System.Drawing.Size(160, 21)
        Me.FraFechas.Controls.Add(Me.txtPedidoClienteAbierto)
        Me.txtPedidoClienteAbierto.Location = New System.Drawing.Point(8, 70)
        Me.txtPedidoClienteAbierto.Size = New System.Drawing.Size(180, 21)
        Me.FraCondEconom.Controls.Add(Me.lblFormaPago)
        Me.lblFormaPago.Location = New System.Drawing.Point(8, 18)
        Me.lblFormaPago.Size = New System.Drawing.Size(160, 21)
        Me.FraCondEconom.Controls.Add(Me.AdvIDFormaPago)
        Me.AdvIDFormaPago.Location = New System.Drawing.Point(198, 18)
        Me.AdvIDFormaPago.Size = New System.Drawing.Size(180, 21)
        Me.FraCondEconom.Controls.Add(Me.lblCondicionPago)
        Me.lblCondicionPago.Location = New System.Drawing.Point(388, 18)
        Me.lblCondicionPago.Size = New System.Drawing.Size(160, 21)
        Me.FraCondEconom.Controls.Add(Me.AdvIDCondicionPago)
        Me.AdvIDCondicionPago.Location = New System.Drawing.Point(578, 18)
        Me.AdvIDCondicionPago.Size = New System.Drawing.Size(180, 21)
        Me.FraCondEconom.Controls.Add(Me.lblDiaPago)
        Me.lblDiaPago.Location = New System.Drawing.Point(8, 44)
        Me.lblDiaPago.Size = New System.Drawing.Size(160, 21)
        Me.FraCondEconom.Controls.Add(Me.AdvIDDiaPago)
        Me.AdvIDDiaPago.Location = New System.Drawing.Point(198, 44)
        Me.AdvIDDiaPago.Size = New System.Drawing.Size(180, 21)
        Me.FraCondEconom.Controls.Add(Me.lblIDMoneda)
        Me.lblIDMoneda.Location = New System.Drawing.Point(388, 44)
        Me.lblIDMoneda.Size = New System.Drawing.Size(160, 21)
        Me.FraCondEconom.Controls.Add(Me.advIDMoneda)
        Me.advIDMoneda.Location = New System.Drawing.Point(578, 44)
        Me.advIDMoneda.Size = New System.Drawing.Size(180, 21)
        Me.FraCondEconom.Controls.Add(Me.lblIDCondicionEnvio)
        Me.lblIDCondicionEnvio.Location = New System.Drawing.Point(8, 70)
        Me.lblIDCondicionEnvio.Size = New System.Drawing.Size(160, 21)
        Me.FraCondEconom.Controls.Add(Me.advIDCondicionEnvio)
        Me.advIDCondicionEnvio.Location = New System.Drawing.Point(198, 70)
        Me.advIDCondicionEnvio.Size = New System.Drawing.Size(180, 21)
        Me.FraCondEconom.Controls.Add(Me.lblDiaFacturacion)
        Me.lblDiaFacturacion.Location = New System.Drawing.Point(388, 70)
        Me.lblDiaFacturacion.Size = New System.Drawing.Size(160, 21)
        Me.FraCondEconom.Controls.Add(Me.txtDiaFacturacion)
        Me.txtDiaFacturacion.Location = New System.Drawing.Point(578, 70)
        Me.txtDiaFacturacion.Size = New System.Drawing.Size(180, 21)
        Me.FraCondEconom.Controls.Add(Me.lblAlbaranValorado)
        Me.lblAlbaranValorado.Location = New System.Drawing.Point(8, 96)
        Me.lblAlbaranValorado.Size = New System.Drawing.Size(160, 21)
        Me.FraCondEconom.Controls.Add(Me.chkAlbaranValorado)
        Me.chkAlbaranValorado.Location = New System.Drawing.Point(198, 96)
        Me.chkAlbaranValorado.Size = New System.Drawing.Size(160, 21)
        Me.FraCondEconom.Controls.Add(Me.lblFacturarDiasMinimos)
        Me.lblFacturarDiasMinimos.Location = New System.Drawing.Point(388, 96)
        Me.lblFacturarDiasMinimos.Size = New System.Drawing.Size(160, 21)
        Me.FraCondEconom.Controls.Add(Me.chkFacturarDiasMinimos)
        Me.chkFacturarDiasMinimos.Location = New System.Drawing.Point(578, 96)
        Me.chkFacturarDiasMinimos.Size = New System.Drawing.Size(160, 21)
        Me.FraCondEconom.Controls.Add(Me.lblFacturarTasaResiduos)
        Me.lblFacturarTasaResiduos.Location = New System.Drawing.Point(8, 122)
        Me.lblFacturarTasaResiduos.Size = New System.Drawing.Size(160, 21)
        Me.FraCondEconom.Controls.Add(Me.chkFacturarTasaResiduos)
        Me.chkFacturarTasaResiduos.Location = New System.Drawing.Point(198, 122)
        Me.chkFacturarTasaResiduos.Size = New System.Drawing.Size(160, 21)
        Me.FraCondEconom.Controls.Add(Me.lblNoFacturaPortes)
        Me.lblNoFacturaPortes.Location = New System.Drawing.Point(388, 122)
        Me.lblNoFacturaPortes.Size = New System.Drawing.Size(160, 21)
        Me.FraCondEconom.Controls.Add(Me.chkNoFacturaPortes)
        Me.chkNoFacturaPortes.Location = New System.Drawing.Point(578, 122)
        Me.chkNoFacturaPortes.Size = New System.Drawing.Size(160, 21)
        Me.FraCondEconom.Controls.Add(Me.lblFacturarPlusPorContadores)
        Me.lblFacturarPlusPorContadores.Location = New System.Drawing.Point(8, 148)
        Me.lblFacturarPlusPorContadores.Size = New System.Drawing.Size(160, 21)
        Me.FraCondEconom.Controls.Add(Me.chkFacturarPlusPorContadores)
        Me.chkFacturarPlusPorContadores.Location = New System.Drawing.Point(198, 148)
        Me.chkFacturarPlusPorContadores.Size = New System.Drawing.Size(160, 21)
        Me.FraBanco.Controls.Add(Me.lblIdClienteBanco)
        Me.lblIdClienteBanco.Location = New System.Drawing.Point(8, 18)
        Me.lblIdClienteBanco.Size = New System.Drawing.Size(160, 21)
        Me.FraBanco.Controls.Add(Me.AdvIDClienteBanco)
        Me.AdvIDClienteBanco.Location = New System.Drawing.Point(198, 18)
        Me.AdvIDClienteBanco.Size = New System.Drawing.Size(180, 21)
        Me.FraBanco.Controls.Add(Me.ulDescClienteBanco)
        Me.ulDescClienteBanco.Location = New System.Drawing.Point(388, 18)
        Me.ulDescClienteBanco.Size = New System.Drawing.Size(180, 21)
        Me.FraBanco.Controls.Add(Me.lblSucursal)
        Me.lblSucursal.Location = New System.Drawing.Point(578, 18)
        Me.lblSucursal.Size = New System.Drawing.Size(160, 21)
        Me.FraBanco.Controls.Add(Me.txtSucursal)
        Me.txtSucursal.Location = New System.Drawing.Point(8, 44)
        Me.txtSucursal.Size = New System.Drawing.Size(180, 21)
        Me.FraBanco.Controls.Add(Me.lblDC)
        Me.lblDC.Location = New System.Drawing.Point(198, 44)
        Me.lblDC.Size = New System.Drawing.Size(160, 21)
        Me.FraBanco.Controls.Add(Me.txtDC)
        Me.txtDC.Location = New System.Drawing.Point(388, 44)
        Me.txtDC.Size = New System.Drawing.Size(180, 21)
        Me.FraBanco.Controls.Add(Me.lblNCuenta)
        Me.lblNCuenta.Location = New System.Drawing.Point(578, 44)
        Me.lblNCuenta.Size = New System.Drawing.Size(160, 21)
        Me.FraBanco.Controls.Add(Me.txtNCuenta)
        Me.txtNCuenta.Location = New System.Drawing.Point(8, 70)
        Me.txtNCuenta.Size = New System.Drawing.Size(180, 21)
        Me.FraPortes.Controls.Add(Me.pnlPortesTop)
        Me.pnlPortesTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPortesTop.Size = New System.Drawing.Size(780, 80)
        Me.FraPortes.Controls.Add(Me.pnlPortesBottom)
        Me.pnlPortesBottom.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPortesBottom.Size = New System.Drawing.Size(780, 52)
        Me.pnlPortesTop.Controls.Add(Me.lblPortesEspSalidas)
        Me.lblPortesEspSalidas.Location = New System.Drawing.Point(8, 18)
        Me.lblPortesEspSalidas.Size = New System.Drawing.Size(160, 21)
        Me.pnlPortesTop.Controls.Add(Me.chbPortesEspSalidas)
        Me.chbPortesEspSalidas.Location = New System.Drawing.Point(198, 18)
        Me.chbPortesEspSalidas.Size = New System.Drawing.Size(160, 21)
        Me.pnlPortesTop.Controls.Add(Me.lblPortesEspRetornos)
        Me.lblPortesEspRetornos.Location = New System.Drawing.Point(388, 18)
        Me.lblPortesEspRetornos.Size = New System.Drawing.Size(160, 21)
        Me.pnlPortesTop.Controls.Add(Me.chbPortesEspRetornos)
        Me.chbPortesEspRetornos.Location = New System.Drawing.Point(578, 18)
        Me.chbPortesEspRetornos.Size = New System.Drawing.Size(160, 21)
        Me.pnlPortesTop.Controls.Add(Me.lblImprimibleCondPortes)
        Me.lblImprimibleCondPortes.Location = New System.Drawing.Point(8, 44)
        Me.lblImprimibleCondPortes.Size = New System.Drawing.Size(160, 21)
        Me.pnlPortesTop.Controls.Add(Me.chbImprimibleCondPortes)
        Me.chbImprimibleCondPortes.Location = New System.Drawing.Point(198, 44)
        Me.chbImprimibleCondPortes.Size = New System.Drawing.Size(160, 21)
        Me.pnlPortesBottom.Controls.Add(Me.lblCondicionesEspPortes)
        Me.lblCondicionesEspPortes.Location = New System.Drawing.Point(8, 18)
        Me.lblCondicionesEspPortes.Size = New System.Drawing.Size(160, 21)
        Me.pnlPortesBottom.Controls.Add(Me.txtCondicionesEspPortes)
        Me.txtCondicionesEspPortes.Location = New System.Drawing.Point(198, 18)
        Me.txtCondicionesEspPortes.Size = New System.Drawing.Size(180, 21)
        Me.pnlPortesBottom.Controls.Add(Me.pnlPortes)
        Me.pnlPortes.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPortes.Size = New System.Drawing.Size(780, 30)
        Me.pnlImporteFacturado.Controls.Add(Me.lblImporteFacturado)
        Me.lblImporteFacturado.Location = New System.Drawing.Point(8, 18)
        Me.lblImporteFacturado.Size = New System.Drawing.Size(160, 21)
        Me.pnlImporteFacturado.Controls.Add(Me.txtImpQFactA)
        Me.txtImpQFactA.Location = New System.Drawing.Point(198, 18)
        Me.txtImpQFactA.Size = New System.Drawing.Size(180, 21)
        Me.pnlTexto.Controls.Add(Me.txtTexto)
        Me.txtTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTexto.Controls.Add(Me.pnlTopTexto)
        Me.pnlTopTexto.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopTexto.Size = New System.Drawing.Size(780, 52)
        Me.pnlTopTexto.Controls.Add(Me.lblTexto)
        Me.lblTexto.Location = New System.Drawing.Point(8, 18)
        Me.lblTexto.Size = New System.Drawing.Size(160, 21)
        Me.pnlBottomCabeceraAlquiler.Controls.Add(Me.Panel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Size = New System.Drawing.Size(260, 300)
        Me.pnlBottomCabeceraAlquiler.Controls.Add(Me.Panel2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageCondiciones.Controls.Add(Me.pnlCondicionesArticuloTarifasDtos)
        Me.pnlCondicionesArticuloTarifasDtos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCondicionesArticuloTarifasDtos.Size = New System.Drawing.Size(780, 52)
        Me.TabPageCondiciones.Controls.Add(Me.Splitter4)
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Size = New System.Drawing.Size(780, 120)
        Me.TabPageCondiciones.Controls.Add(Me.pnlSeguros)
        Me.pnlSeguros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCondicionesArticuloTarifasDtos.Controls.Add(Me.pnlTarifasDtos)
        Me.pnlTarifasDtos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCondicionesArticuloTarifasDtos.Controls.Add(Me.Splitter1)
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Splitter1.Size = New System.Drawing.Size(4, 300)
        Me.pnlCondicionesArticuloTarifasDtos.Controls.Add(Me.pnlArticulos)
        Me.pnlArticulos.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlArticulos.Size = New System.Drawing.Size(260, 300)
        Me.pnlArticulos.Controls.Add(Me.GridSegurosArticulos)
        Me.GridSegurosArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlArticulos.Controls.Add(Me.pnlLabelArticulos)
        Me.pnlLabelArticulos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLabelArticulos.Size = New System.Drawing.Size(780, 52)
        Me.pnlLabelArticulos.Controls.Add(Me.lblArticulos)
        Me.lblArticulos.Location = New System.Drawing.Point(8, 18)
        Me.lblArticulos.Size = New System.Drawing.Size(160, 21)
        Me.pnlTarifasDtos.Controls.Add(Me.Panel5)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTarifasDtos.Controls.Add(Me.Splitter2)
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Splitter2.Size = New System.Drawing.Size(4, 300)
        Me.pnlTarifasDtos.Controls.Add(Me.Panel3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Size = New System.Drawing.Size(260, 300)
        Me.Panel3.Controls.Add(Me.GridSegurosTarifas)
        Me.GridSegurosTarifas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Controls.Add(Me.pnlLabelTarifas)
        Me.pnlLabelTarifas.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLabelTarifas.Size = New System.Drawing.Size(780, 52)
        Me.pnlLabelTarifas.Controls.Add(Me.lblTarifas)
        Me.lblTarifas.Location = New System.Drawing.Point(8, 18)
        Me.lblTarifas.Size = New System.Drawing.Size(160, 21)
        Me.Panel5.Controls.Add(Me.GridSegurosDtos)
        Me.GridSegurosDtos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Controls.Add(Me.pnlLabelDtos)
        Me.pnlLabelDtos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLabelDtos.Size = New System.Drawing.Size(780, 52)
        Me.pnlLabelDtos.Controls.Add(Me.lblDtos)
        Me.lblDtos.Location = New System.Drawing.Point(8, 18)
        Me.lblDtos.Size = New System.Drawing.Size(160, 21)
        Me.pnlSeguros.Controls.Add(Me.pnlExcesoContadores)
        Me.pnlExcesoContadores.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlExcesoContadores.Size = New System.Drawing.Size(780, 52)
        Me.pnlSeguros.Controls.Add(Me.Splitter3)
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter3.Size = New System.Drawing.Size(780, 120)
        Me.pnlSeguros.Controls.Add(Me.GridSeguros)
        Me.GridSeguros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSeguros.Controls.Add(Me.pnllblSeguros)
        Me.pnllblSeguros.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnllblSeguros.Size = New System.Drawing.Size(780, 52)
        Me.pnlSeguros.Controls.Add(Me.pnLabellSeguros)
        Me.pnLabellSeguros.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnLabellSeguros.Size = New System.Drawing.Size(780, 52)
        Me.pnllblSeguros.Controls.Add(Me.lblSeguros)
        Me.lblSeguros.Location = New System.Drawing.Point(8, 18)
        Me.lblSeguros.Size = New System.Drawing.Size(160, 21)
        Me.pnLabellSeguros.Controls.Add(Me.pnlFianzaObligatoria)
        Me.pnlFianzaObligatoria.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFianzaObligatoria.Size = New System.Drawing.Size(780, 30)
        Me.pnlExcesoContadores.Controls.Add(Me.GridSegurosExcesoContadores)
        Me.GridSegurosExcesoContadores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlExcesoContadores.Controls.Add(Me.lblExcesoContadores)
        Me.lblExcesoContadores.Location = New System.Drawing.Point(8, 18)
        Me.lblExcesoContadores.Size = New System.Drawing.Size(160, 21)
        Me.TabPageRepresentantes.Controls.Add(Me.GridRepresentantes)
        Me.GridRepresentantes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageActividades.Controls.Add(Me.GridActividades)
        Me.GridActividades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageRecursos.Controls.Add(Me.GridRecursos)
        Me.GridRecursos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageOrdenes.Controls.Add(Me.TabTrabajos)
        Me.TabTrabajos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageOrdenes.Controls.Add(Me.Splitter5)
        Me.Splitter5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Splitter5.Size = New System.Drawing.Size(4, 300)
        Me.TabPageOrdenes.Controls.Add(Me.pnlTrabajos)
        Me.pnlTrabajos.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlTrabajos.Size = New System.Drawing.Size(280, 300)
        Me.pnlTrabajos.Controls.Add(Me.TvwTrabajos)
        Me.TvwTrabajos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTrabajos.Controls.Add(Me.FraCriterios)
        Me.FraCriterios.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraCriterios.Size = New System.Drawing.Size(780, 80)
        Me.pnlTrabajos.Controls.Add(Me.FraArbol)
        Me.FraArbol.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraArbol.Size = New System.Drawing.Size(780, 52)
        Me.pnlTrabajos.Controls.Add(Me.pnlConfigVerTrabajos)
        Me.pnlConfigVerTrabajos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfigVerTrabajos.Size = New System.Drawing.Size(780, 52)
        Me.FraCriterios.Controls.Add(Me.rbtVerFicha)
        Me.rbtVerFicha.Location = New System.Drawing.Point(8, 18)
        Me.rbtVerFicha.Size = New System.Drawing.Size(160, 21)
        Me.FraCriterios.Controls.Add(Me.rbtVerGrid)
        Me.rbtVerGrid.Location = New System.Drawing.Point(198, 18)
        Me.rbtVerGrid.Size = New System.Drawing.Size(160, 21)
        Me.FraCriterios.Controls.Add(Me.lblEstadoDistintoDE)
        Me.lblEstadoDistintoDE.Location = New System.Drawing.Point(388, 18)
        Me.lblEstadoDistintoDE.Size = New System.Drawing.Size(160, 21)
        Me.FraCriterios.Controls.Add(Me.cbxEstadoDistintoDE)
        Me.cbxEstadoDistintoDE.Location = New System.Drawing.Point(578, 18)
        Me.cbxEstadoDistintoDE.Size = New System.Drawing.Size(180, 21)
        Me.FraCriterios.Controls.Add(Me.lblOServicioFind)
        Me.lblOServicioFind.Location = New System.Drawing.Point(8, 44)
        Me.lblOServicioFind.Size = New System.Drawing.Size(160, 21)
        Me.FraCriterios.Controls.Add(Me.txtOServicioFind)
        Me.txtOServicioFind.Location = New System.Drawing.Point(198, 44)
        Me.txtOServicioFind.Size = New System.Drawing.Size(180, 21)
        Me.FraArbol.Controls.Add(Me.rbtMaximizarTree)
        Me.rbtMaximizarTree.Location = New System.Drawing.Point(8, 18)
        Me.rbtMaximizarTree.Size = New System.Drawing.Size(160, 21)
        Me.FraArbol.Controls.Add(Me.rbtMinimizarTree)
        Me.rbtMinimizarTree.Location = New System.Drawing.Point(198, 18)
        Me.rbtMinimizarTree.Size = New System.Drawing.Size(160, 21)
        Me.pnlConfigVerTrabajos.Controls.Add(Me.lblVerTrabajos)
        Me.lblVerTrabajos.Location = New System.Drawing.Point(8, 18)
        Me.lblVerTrabajos.Size = New System.Drawing.Size(160, 21)
        Me.pnlConfigVerTrabajos.Controls.Add(Me.rbtPorOServicio)
        Me.rbtPorOServicio.Location = New System.Drawing.Point(198, 18)
        Me.rbtPorOServicio.Size = New System.Drawing.Size(160, 21)
        Me.pnlConfigVerTrabajos.Controls.Add(Me.rbtPorAlquiler)
        Me.rbtPorAlquiler.Location = New System.Drawing.Point(388, 18)
        Me.rbtPorAlquiler.Size = New System.Drawing.Size(160, 21)
        Me.TabPageDetalleOrdenes.Controls.Add(Me.pnlGridTrabajo)
        Me.pnlGridTrabajo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageDetalleOrdenes.Controls.Add(Me.pnlFichaTrabajo)
        Me.pnlFichaTrabajo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFichaTrabajo.Size = New System.Drawing.Size(780, 520)
        Me.TabPageDetalleOrdenes.Controls.Add(Me.pnlVerTrabajosGrid)
        Me.pnlVerTrabajosGrid.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVerTrabajosGrid.Size = New System.Drawing.Size(780, 52)
        Me.pnlVerTrabajosGrid.Controls.Add(Me.lblTrabajoGrid)
        Me.lblTrabajoGrid.Location = New System.Drawing.Point(8, 18)
        Me.lblTrabajoGrid.Size = New System.Drawing.Size(160, 21)
        Me.pnlVerTrabajosGrid.Controls.Add(Me.txtTrabajoGrid)
        Me.txtTrabajoGrid.Location = New System.Drawing.Point(198, 18)
        Me.txtTrabajoGrid.Size = New System.Drawing.Size(180, 21)
        Me.pnlVerTrabajosGrid.Controls.Add(Me.txtDescTrabajoGrid)
        Me.txtDescTrabajoGrid.Location = New System.Drawing.Point(388, 18)
        Me.txtDescTrabajoGrid.Size = New System.Drawing.Size(180, 21)
        Me.pnlGridTrabajo.Controls.Add(Me.GridTrabajos)
        Me.GridTrabajos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFichaTrabajo.Controls.Add(Me.pnlFichaTrabajoFill)
        Me.pnlFichaTrabajoFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFichaTrabajo.Controls.Add(Me.pnlFichaTrabajoTop)
        Me.pnlFichaTrabajoTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFichaTrabajoTop.Size = New System.Drawing.Size(780, 136)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblCodTrabajo)
        Me.lblCodTrabajo.Location = New System.Drawing.Point(8, 18)
        Me.lblCodTrabajo.Size = New System.Drawing.Size(160, 21)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.txtCodTrabajo)
        Me.txtCodTrabajo.Location = New System.Drawing.Point(198, 18)
        Me.txtCodTrabajo.Size = New System.Drawing.Size(180, 21)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblNivelTrabajo)
        Me.lblNivelTrabajo.Location = New System.Drawing.Point(388, 18)
        Me.lblNivelTrabajo.Size = New System.Drawing.Size(160, 21)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.txtNivelTrabajo)
        Me.txtNivelTrabajo.Location = New System.Drawing.Point(578, 18)
        Me.txtNivelTrabajo.Size = New System.Drawing.Size(180, 21)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblEstadoTrabajo)
        Me.lblEstadoTrabajo.Location = New System.Drawing.Point(8, 44)
        Me.lblEstadoTrabajo.Size = New System.Drawing.Size(160, 21)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.cbxEstadoTrabajo)
        Me.cbxEstadoTrabajo.Location = New System.Drawing.Point(198, 44)
        Me.cbxEstadoTrabajo.Size = New System.Drawing.Size(180, 21)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblCentroGestionTrabajo)
        Me.lblCentroGestionTrabajo.Location = New System.Drawing.Point(388, 44)
        Me.lblCentroGestionTrabajo.Size = New System.Drawing.Size(160, 21)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.cbxCentroGestionTrabajo)
        Me.cbxCentroGestionTrabajo.Location = New System.Drawing.Point(578, 44)
        Me.cbxCentroGestionTrabajo.Size = New System.Drawing.Size(180, 21)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.chkTraspasada)
        Me.chkTraspasada.Location = New System.Drawing.Point(8, 70)
        Me.chkTraspasada.Size = New System.Drawing.Size(160, 21)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.lblPedidoCliente)
        Me.lblPedidoCliente.Location = New System.Drawing.Point(198, 70)
        Me.lblPedidoCliente.Size = New System.Drawing.Size(160, 21)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.txtPedidoCliente)
        Me.txtPedidoCliente.Location = New System.Drawing.Point(388, 70)
        Me.txtPedidoCliente.Size = New System.Drawing.Size(180, 21)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.cmbVerPedidoCliente)
        Me.cmbVerPedidoCliente.Location = New System.Drawing.Point(578, 70)
        Me.cmbVerPedidoCliente.Size = New System.Drawing.Size(160, 21)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.cmbPrint)
        Me.cmbPrint.Location = New System.Drawing.Point(8, 96)
        Me.cmbPrint.Size = New System.Drawing.Size(160, 21)
        Me.pnlFichaTrabajoTop.Controls.Add(Me.CmdMasiva)
        Me.CmdMasiva.Location = New System.Drawing.Point(198, 96)
        Me.CmdMasiva.Size = New System.Drawing.Size(160, 21)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.FraFechasTrabajo)
        Me.FraFechasTrabajo.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraFechasTrabajo.Size = New System.Drawing.Size(780, 80)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.FraFacturacion)
        Me.FraFacturacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraFacturacion.Size = New System.Drawing.Size(780, 136)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.FraDatosCliente)
        Me.FraDatosCliente.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraDatosCliente.Size = New System.Drawing.Size(780, 108)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.FraCRM)
        Me.FraCRM.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraCRM.Size = New System.Drawing.Size(780, 164)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.FraFianzas)
        Me.FraFianzas.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraFianzas.Size = New System.Drawing.Size(780, 80)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblTextoTrabajo)
        Me.lblTextoTrabajo.Location = New System.Drawing.Point(8, 18)
        Me.lblTextoTrabajo.Size = New System.Drawing.Size(160, 21)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.txtTextoTrabajo)
        Me.txtTextoTrabajo.Location = New System.Drawing.Point(198, 18)
        Me.txtTextoTrabajo.Size = New System.Drawing.Size(180, 21)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.lblTextoExternoTrabajo)
        Me.lblTextoExternoTrabajo.Location = New System.Drawing.Point(388, 18)
        Me.lblTextoExternoTrabajo.Size = New System.Drawing.Size(160, 21)
        Me.pnlFichaTrabajoFill.Controls.Add(Me.txtTextoExternoTrabajo)
        Me.txtTextoExternoTrabajo.Location = New System.Drawing.Point(578, 18)
        Me.txtTextoExternoTrabajo.Size = New System.Drawing.Size(180, 21)
        Me.FraFechasTrabajo.Controls.Add(Me.lblFechaOrden)
        Me.lblFechaOrden.Location = New System.Drawing.Point(8, 18)
        Me.lblFechaOrden.Size = New System.Drawing.Size(160, 21)
        Me.FraFechasTrabajo.Controls.Add(Me.cbxFechaOrdenTrabajo)
        Me.cbxFechaOrdenTrabajo.Location = New System.Drawing.Point(198, 18)
        Me.cbxFechaOrdenTrabajo.Size = New System.Drawing.Size(180, 21)
        Me.FraFechasTrabajo.Controls.Add(Me.lblFechaInicioTrabajo)
        Me.lblFechaInicioTrabajo.Location = New System.Drawing.Point(388, 18)
        Me.lblFechaInicioTrabajo.Size = New System.Drawing.Size(160, 21)
        Me.FraFechasTrabajo.Controls.Add(Me.cbxFechaInicioTrabajo)
        Me.cbxFechaInicioTrabajo.Location = New System.Drawing.Point(578, 18)
        Me.cbxFechaInicioTrabajo.Size = New System.Drawing.Size(180, 21)
        Me.FraFechasTrabajo.Controls.Add(Me.lblFechaPrevEntregaTrabajo)
        Me.lblFechaPrevEntregaTrabajo.Location = New System.Drawing.Point(8, 44)
        Me.lblFechaPrevEntregaTrabajo.Size = New System.Drawing.Size(160, 21)
        Me.FraFechasTrabajo.Controls.Add(Me.cbxFechaPrevEntregaTrabajo)
        Me.cbxFechaPrevEntregaTrabajo.Location = New System.Drawing.Point(198, 44)
        Me.cbxFechaPrevEntregaTrabajo.Size = New System.Drawing.Size(180, 21)
        Me.FraFechasTrabajo.Controls.Add(Me.lblFechaFinTrabajo)
        Me.lblFechaFinTrabajo.Location = New System.Drawing.Point(388, 44)
        Me.lblFechaFinTrabajo.Size = New System.Drawing.Size(160, 21)
        Me.FraFechasTrabajo.Controls.Add(Me.cbxFechaFinTrabajo)
        Me.cbxFechaFinTrabajo.Location = New System.Drawing.Point(578, 44)
        Me.cbxFechaFinTrabajo.Size = New System.Drawing.Size(180, 21)
        Me.FraFacturacion.Controls.Add(Me.lblIDArticulo)
        Me.lblIDArticulo.Location = New System.Drawing.Point(8, 18)
        Me.lblIDArticulo.Size = New System.Drawing.Size(160, 21)
        Me.FraFacturacion.Controls.Add(Me.AdvIDArticulo)
        Me.AdvIDArticulo.Location = New System.Drawing.Point(198, 18)
        Me.AdvIDArticulo.Size = New System.Drawing.Size(180, 21)
        Me.FraFacturacion.Controls.Add(Me.lblDescArticulo)
        Me.lblDescArticulo.Location = New System.Drawing.Point(388, 18)
        Me.lblDescArticulo.Size = New System.Drawing.Size(180, 21)
        Me.FraFacturacion.Controls.Add(Me.lblQPrev)
        Me.lblQPrev.Location = New System.Drawing.Point(578, 18)
        Me.lblQPrev.Size = New System.Drawing.Size(160, 21)
        Me.FraFacturacion.Controls.Add(Me.txtQPrev)
        Me.txtQPrev.Location = New System.Drawing.Point(8, 44)
        Me.txtQPrev.Size = New System.Drawing.Size(180, 21)
        Me.FraFacturacion.Controls.Add(Me.lblUDMedida)
        Me.lblUDMedida.Location = New System.Drawing.Point(198, 44)
        Me.lblUDMedida.Size = New System.Drawing.Size(160, 21)
        Me.FraFacturacion.Controls.Add(Me.cbxIDUDMedida)
        Me.cbxIDUDMedida.Location = New System.Drawing.Point(388, 44)
        Me.cbxIDUDMedida.Size = New System.Drawing.Size(180, 21)
        Me.FraFacturacion.Controls.Add(Me.lblTipoFacturacion)
        Me.lblTipoFacturacion.Location = New System.Drawing.Point(578, 44)
        Me.lblTipoFacturacion.Size = New System.Drawing.Size(160, 21)
        Me.FraFacturacion.Controls.Add(Me.cbxTipoFacturacion)
        Me.cbxTipoFacturacion.Location = New System.Drawing.Point(8, 70)
        Me.cbxTipoFacturacion.Size = New System.Drawing.Size(180, 21)
        Me.FraFacturacion.Controls.Add(Me.chkTrabajoFacturable)
        Me.chkTrabajoFacturable.Location = New System.Drawing.Point(198, 70)
        Me.chkTrabajoFacturable.Size = New System.Drawing.Size(160, 21)
        Me.FraFacturacion.Controls.Add(Me.lblTipoFacturacionAlquiler)
        Me.lblTipoFacturacionAlquiler.Location = New System.Drawing.Point(388, 70)
        Me.lblTipoFacturacionAlquiler.Size = New System.Drawing.Size(160, 21)
        Me.FraFacturacion.Controls.Add(Me.cbxTipoFactAlquiler)
        Me.cbxTipoFactAlquiler.Location = New System.Drawing.Point(578, 70)
        Me.cbxTipoFactAlquiler.Size = New System.Drawing.Size(180, 21)
        Me.FraFacturacion.Controls.Add(Me.lblTipoSeguroImporte)
        Me.lblTipoSeguroImporte.Location = New System.Drawing.Point(8, 96)
        Me.lblTipoSeguroImporte.Size = New System.Drawing.Size(160, 21)
        Me.FraFacturacion.Controls.Add(Me.cbxTipoSeguroImporte)
        Me.cbxTipoSeguroImporte.Location = New System.Drawing.Point(198, 96)
        Me.cbxTipoSeguroImporte.Size = New System.Drawing.Size(180, 21)
        Me.FraFacturacion.Controls.Add(Me.lblImporte)
        Me.lblImporte.Location = New System.Drawing.Point(388, 96)
        Me.lblImporte.Size = New System.Drawing.Size(160, 21)
        Me.FraFacturacion.Controls.Add(Me.txtImporte)
        Me.txtImporte.Location = New System.Drawing.Point(578, 96)
        Me.txtImporte.Size = New System.Drawing.Size(180, 21)
        Me.FraDatosCliente.Controls.Add(Me.pnlCliente)
        Me.pnlCliente.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCliente.Size = New System.Drawing.Size(780, 80)
        Me.FraDatosCliente.Controls.Add(Me.lblDireccionTrabajo)
        Me.lblDireccionTrabajo.Location = New System.Drawing.Point(8, 18)
        Me.lblDireccionTrabajo.Size = New System.Drawing.Size(160, 21)
        Me.FraDatosCliente.Controls.Add(Me.txtDireccionTrabajo)
        Me.txtDireccionTrabajo.Location = New System.Drawing.Point(198, 18)
        Me.txtDireccionTrabajo.Size = New System.Drawing.Size(180, 21)
        Me.FraDatosCliente.Controls.Add(Me.lblCPClienteTrabajo)
        Me.lblCPClienteTrabajo.Location = New System.Drawing.Point(388, 18)
        Me.lblCPClienteTrabajo.Size = New System.Drawing.Size(160, 21)
        Me.FraDatosCliente.Controls.Add(Me.txtCPClienteTrabajo)
        Me.txtCPClienteTrabajo.Location = New System.Drawing.Point(578, 18)
        Me.txtCPClienteTrabajo.Size = New System.Drawing.Size(180, 21)
        Me.FraDatosCliente.Controls.Add(Me.lblPoblacionClienteTrabajo)
        Me.lblPoblacionClienteTrabajo.Location = New System.Drawing.Point(8, 44)
        Me.lblPoblacionClienteTrabajo.Size = New System.Drawing.Size(160, 21)
        Me.FraDatosCliente.Controls.Add(Me.txtPoblacionClienteTrabajo)
        Me.txtPoblacionClienteTrabajo.Location = New System.Drawing.Point(198, 44)
        Me.txtPoblacionClienteTrabajo.Size = New System.Drawing.Size(180, 21)
        Me.FraDatosCliente.Controls.Add(Me.lblProvinciaTrabajoCliente)
        Me.lblProvinciaTrabajoCliente.Location = New System.Drawing.Point(388, 44)
        Me.lblProvinciaTrabajoCliente.Size = New System.Drawing.Size(160, 21)
        Me.FraDatosCliente.Controls.Add(Me.txtProvinciaTrabajoCliente)
        Me.txtProvinciaTrabajoCliente.Location = New System.Drawing.Point(578, 44)
        Me.txtProvinciaTrabajoCliente.Size = New System.Drawing.Size(180, 21)
        Me.FraDatosCliente.Controls.Add(Me.lblDtoClienteTrabajo)
        Me.lblDtoClienteTrabajo.Location = New System.Drawing.Point(8, 70)
        Me.lblDtoClienteTrabajo.Size = New System.Drawing.Size(160, 21)
        Me.FraDatosCliente.Controls.Add(Me.txtDtoClienteTrabajo)
        Me.txtDtoClienteTrabajo.Location = New System.Drawing.Point(198, 70)
        Me.txtDtoClienteTrabajo.Size = New System.Drawing.Size(180, 21)
        Me.pnlCliente.Controls.Add(Me.lblClienteOT)
        Me.lblClienteOT.Location = New System.Drawing.Point(8, 18)
        Me.lblClienteOT.Size = New System.Drawing.Size(160, 21)
        Me.pnlCliente.Controls.Add(Me.AdvClienteOT)
        Me.AdvClienteOT.Location = New System.Drawing.Point(198, 18)
        Me.AdvClienteOT.Size = New System.Drawing.Size(180, 21)
        Me.pnlCliente.Controls.Add(Me.ulDescClienteOT)
        Me.ulDescClienteOT.Location = New System.Drawing.Point(388, 18)
        Me.ulDescClienteOT.Size = New System.Drawing.Size(180, 21)
        Me.pnlCliente.Controls.Add(Me.lblCIFClienteOT)
        Me.lblCIFClienteOT.Location = New System.Drawing.Point(578, 18)
        Me.lblCIFClienteOT.Size = New System.Drawing.Size(160, 21)
        Me.pnlCliente.Controls.Add(Me.txtCifClienteOT)
        Me.txtCifClienteOT.Location = New System.Drawing.Point(8, 44)
        Me.txtCifClienteOT.Size = New System.Drawing.Size(180, 21)
        Me.FraCRM.Controls.Add(Me.lblPersonaContacto)
        Me.lblPersonaContacto.Location = New System.Drawing.Point(8, 18)
        Me.lblPersonaContacto.Size = New System.Drawing.Size(160, 21)
        Me.FraCRM.Controls.Add(Me.AdvPersonaContacto)
        Me.AdvPersonaContacto.Location = New System.Drawing.Point(198, 18)
        Me.AdvPersonaContacto.Size = New System.Drawing.Size(180, 21)
        Me.FraCRM.Controls.Add(Me.lblTextoContacto)
        Me.lblTextoContacto.Location = New System.Drawing.Point(388, 18)
        Me.lblTextoContacto.Size = New System.Drawing.Size(160, 21)
        Me.FraCRM.Controls.Add(Me.txtTextoContacto)
        Me.txtTextoContacto.Location = New System.Drawing.Point(578, 18)
        Me.txtTextoContacto.Size = New System.Drawing.Size(180, 21)
        Me.FraCRM.Controls.Add(Me.cmbVerTextoContacto)
        Me.cmbVerTextoContacto.Location = New System.Drawing.Point(8, 44)
        Me.cmbVerTextoContacto.Size = New System.Drawing.Size(160, 21)
        Me.FraCRM.Controls.Add(Me.lblAtendidoPor)
        Me.lblAtendidoPor.Location = New System.Drawing.Point(198, 44)
        Me.lblAtendidoPor.Size = New System.Drawing.Size(160, 21)
        Me.FraCRM.Controls.Add(Me.AdvOperarioTrabajo)
        Me.AdvOperarioTrabajo.Location = New System.Drawing.Point(388, 44)
        Me.AdvOperarioTrabajo.Size = New System.Drawing.Size(180, 21)
        Me.FraCRM.Controls.Add(Me.lblTipoActividad)
        Me.lblTipoActividad.Location = New System.Drawing.Point(578, 44)
        Me.lblTipoActividad.Size = New System.Drawing.Size(160, 21)
        Me.FraCRM.Controls.Add(Me.txtTipoActividad)
        Me.txtTipoActividad.Location = New System.Drawing.Point(8, 70)
        Me.txtTipoActividad.Size = New System.Drawing.Size(180, 21)
        Me.FraCRM.Controls.Add(Me.txtDescActividad)
        Me.txtDescActividad.Location = New System.Drawing.Point(198, 70)
        Me.txtDescActividad.Size = New System.Drawing.Size(160, 21)
        Me.FraCRM.Controls.Add(Me.cmbSearchActividad)
        Me.cmbSearchActividad.Location = New System.Drawing.Point(388, 70)
        Me.cmbSearchActividad.Size = New System.Drawing.Size(160, 21)
        Me.FraCRM.Controls.Add(Me.lblFechaActividad)
        Me.lblFechaActividad.Location = New System.Drawing.Point(578, 70)
        Me.lblFechaActividad.Size = New System.Drawing.Size(160, 21)
        Me.FraCRM.Controls.Add(Me.cbxFechaActividad)
        Me.cbxFechaActividad.Location = New System.Drawing.Point(8, 96)
        Me.cbxFechaActividad.Size = New System.Drawing.Size(180, 21)
        Me.FraCRM.Controls.Add(Me.lblHoraActividad)
        Me.lblHoraActividad.Location = New System.Drawing.Point(198, 96)
        Me.lblHoraActividad.Size = New System.Drawing.Size(160, 21)
        Me.FraCRM.Controls.Add(Me.txtHoraActividad)
        Me.txtHoraActividad.Location = New System.Drawing.Point(388, 96)
        Me.txtHoraActividad.Size = New System.Drawing.Size(180, 21)
        Me.FraCRM.Controls.Add(Me.txtDescSituacion)
        Me.txtDescSituacion.Location = New System.Drawing.Point(578, 96)
        Me.txtDescSituacion.Size = New System.Drawing.Size(180, 21)
        Me.FraCRM.Controls.Add(Me.txtTextoActividad)
        Me.txtTextoActividad.Location = New System.Drawing.Point(8, 122)
        Me.txtTextoActividad.Size = New System.Drawing.Size(180, 21)
        Me.FraFianzas.Controls.Add(Me.lblFianza)
        Me.lblFianza.Location = New System.Drawing.Point(8, 18)
        Me.lblFianza.Size = New System.Drawing.Size(160, 21)
        Me.FraFianzas.Controls.Add(Me.txtFianza)
        Me.txtFianza.Location = New System.Drawing.Point(198, 18)
        Me.txtFianza.Size = New System.Drawing.Size(180, 21)
        Me.FraFianzas.Controls.Add(Me.chkFianzaContabilizada)
        Me.chkFianzaContabilizada.Location = New System.Drawing.Point(388, 18)
        Me.chkFianzaContabilizada.Size = New System.Drawing.Size(160, 21)
        Me.FraFianzas.Controls.Add(Me.chkFianzaCompensada)
        Me.chkFianzaCompensada.Location = New System.Drawing.Point(578, 18)
        Me.chkFianzaCompensada.Size = New System.Drawing.Size(160, 21)
        Me.FraFianzas.Controls.Add(Me.lblFechaContabilizacion)
        Me.lblFechaContabilizacion.Location = New System.Drawing.Point(8, 44)
        Me.lblFechaContabilizacion.Size = New System.Drawing.Size(160, 21)
        Me.FraFianzas.Controls.Add(Me.cbxFechaContabilizacion)
        Me.cbxFechaContabilizacion.Location = New System.Drawing.Point(198, 44)
        Me.cbxFechaContabilizacion.Size = New System.Drawing.Size(180, 21)
        Me.TabPageArticulos.Controls.Add(Me.GridMaterial)
        Me.GridMaterial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageArticulos.Controls.Add(Me.FraPortesArticulos)
        Me.FraPortesArticulos.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraPortesArticulos.Size = New System.Drawing.Size(780, 52)
        Me.TabPageArticulos.Controls.Add(Me.pnlVerArticulos)
        Me.pnlVerArticulos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVerArticulos.Size = New System.Drawing.Size(780, 52)
        Me.TabPageArticulos.Controls.Add(Me.pnlConfigVerArticulos)
        Me.pnlConfigVerArticulos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfigVerArticulos.Size = New System.Drawing.Size(780, 52)
        Me.pnlConfigVerArticulos.Controls.Add(Me.lblVerMateriales)
        Me.lblVerMateriales.Location = New System.Drawing.Point(8, 18)
        Me.lblVerMateriales.Size = New System.Drawing.Size(160, 21)
        Me.pnlConfigVerArticulos.Controls.Add(Me.rbtMaterialOServicio)
        Me.rbtMaterialOServicio.Location = New System.Drawing.Point(198, 18)
        Me.rbtMaterialOServicio.Size = New System.Drawing.Size(160, 21)
        Me.pnlConfigVerArticulos.Controls.Add(Me.rbtMaterialAlquiler)
        Me.rbtMaterialAlquiler.Location = New System.Drawing.Point(388, 18)
        Me.rbtMaterialAlquiler.Size = New System.Drawing.Size(160, 21)
        Me.pnlConfigVerArticulos.Controls.Add(Me.pnlFiltrarPorMaterial)
        Me.pnlFiltrarPorMaterial.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFiltrarPorMaterial.Size = New System.Drawing.Size(780, 52)
        Me.pnlFiltrarPorMaterial.Controls.Add(Me.chkFiltrarPorMaterial)
        Me.chkFiltrarPorMaterial.Location = New System.Drawing.Point(8, 18)
        Me.chkFiltrarPorMaterial.Size = New System.Drawing.Size(160, 21)
        Me.pnlFiltrarPorMaterial.Controls.Add(Me.lblMaterial)
        Me.lblMaterial.Location = New System.Drawing.Point(198, 18)
        Me.lblMaterial.Size = New System.Drawing.Size(160, 21)
        Me.pnlFiltrarPorMaterial.Controls.Add(Me.AdvMaterial)
        Me.AdvMaterial.Location = New System.Drawing.Point(388, 18)
        Me.AdvMaterial.Size = New System.Drawing.Size(180, 21)
        Me.pnlVerArticulos.Controls.Add(Me.lblTrabajoMateriales)
        Me.lblTrabajoMateriales.Location = New System.Drawing.Point(8, 18)
        Me.lblTrabajoMateriales.Size = New System.Drawing.Size(160, 21)
        Me.pnlVerArticulos.Controls.Add(Me.txtTrabajoMateriales)
        Me.txtTrabajoMateriales.Location = New System.Drawing.Point(198, 18)
        Me.txtTrabajoMateriales.Size = New System.Drawing.Size(180, 21)
        Me.pnlVerArticulos.Controls.Add(Me.txtDescTrabajoMateriales)
        Me.txtDescTrabajoMateriales.Location = New System.Drawing.Point(388, 18)
        Me.txtDescTrabajoMateriales.Size = New System.Drawing.Size(180, 21)
        Me.FraPortesArticulos.Controls.Add(Me.pnlFillPortesArticulos)
        Me.pnlFillPortesArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraPortesArticulos.Controls.Add(Me.pnlLeftPortesArticulos)
        Me.pnlLeftPortesArticulos.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeftPortesArticulos.Size = New System.Drawing.Size(260, 300)
        Me.pnlLeftPortesArticulos.Controls.Add(Me.lblPortesEspSalidasBloq)
        Me.lblPortesEspSalidasBloq.Location = New System.Drawing.Point(8, 18)
        Me.lblPortesEspSalidasBloq.Size = New System.Drawing.Size(160, 21)
        Me.pnlLeftPortesArticulos.Controls.Add(Me.chkPortesEspSalidasBloq)
        Me.chkPortesEspSalidasBloq.Location = New System.Drawing.Point(198, 18)
        Me.chkPortesEspSalidasBloq.Size = New System.Drawing.Size(160, 21)
        Me.pnlLeftPortesArticulos.Controls.Add(Me.lblPortesEspRetornosBloq)
        Me.lblPortesEspRetornosBloq.Location = New System.Drawing.Point(388, 18)
        Me.lblPortesEspRetornosBloq.Size = New System.Drawing.Size(160, 21)
        Me.pnlLeftPortesArticulos.Controls.Add(Me.chkPortesEspRetornosBloq)
        Me.chkPortesEspRetornosBloq.Location = New System.Drawing.Point(578, 18)
        Me.chkPortesEspRetornosBloq.Size = New System.Drawing.Size(160, 21)
        Me.pnlFillPortesArticulos.Controls.Add(Me.txtCondicionesEspPortesBloq)
        Me.txtCondicionesEspPortesBloq.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFillPortesArticulos.Controls.Add(Me.Panel8)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Size = New System.Drawing.Size(780, 52)
        Me.Panel8.Controls.Add(Me.lblCondicionesEspPortesBloq)
        Me.lblCondicionesEspPortesBloq.Location = New System.Drawing.Point(8, 18)
        Me.lblCondicionesEspPortesBloq.Size = New System.Drawing.Size(160, 21)
        Me.TabPageIncidencias.Controls.Add(Me.GridIncidencias)
        Me.GridIncidencias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageIncidencias.Controls.Add(Me.pnlVerIncidencias)
        Me.pnlVerIncidencias.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVerIncidencias.Size = New System.Drawing.Size(780, 52)
        Me.TabPageIncidencias.Controls.Add(Me.pnlConfigVerIncidencias)
        Me.pnlConfigVerIncidencias.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfigVerIncidencias.Size = New System.Drawing.Size(780, 52)
        Me.pnlConfigVerIncidencias.Controls.Add(Me.lblVerIncidencias)
        Me.lblVerIncidencias.Location = New System.Drawing.Point(8, 18)
        Me.lblVerIncidencias.Size = New System.Drawing.Size(160, 21)
        Me.pnlConfigVerIncidencias.Controls.Add(Me.rbtIncidenciasOServicio)
        Me.rbtIncidenciasOServicio.Location = New System.Drawing.Point(198, 18)
        Me.rbtIncidenciasOServicio.Size = New System.Drawing.Size(160, 21)
        Me.pnlConfigVerIncidencias.Controls.Add(Me.rbtIncidenciasAlquiler)
        Me.rbtIncidenciasAlquiler.Location = New System.Drawing.Point(388, 18)
        Me.rbtIncidenciasAlquiler.Size = New System.Drawing.Size(160, 21)
        Me.pnlVerIncidencias.Controls.Add(Me.Label1)
        Me.Label1.Location = New System.Drawing.Point(8, 18)
        Me.Label1.Size = New System.Drawing.Size(160, 21)
        Me.pnlVerIncidencias.Controls.Add(Me.txtTrabajoIncidencias)
        Me.txtTrabajoIncidencias.Location = New System.Drawing.Point(198, 18)
        Me.txtTrabajoIncidencias.Size = New System.Drawing.Size(180, 21)
        Me.pnlVerIncidencias.Controls.Add(Me.txtDescTrabajoIncidencias)
        Me.txtDescTrabajoIncidencias.Location = New System.Drawing.Point(388, 18)
        Me.txtDescTrabajoIncidencias.Size = New System.Drawing.Size(180, 21)
        Me.TabPageHitos.Controls.Add(Me.GridVencimientos)
        Me.GridVencimientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPageHitos.Controls.Add(Me.pnlTotalesHitos)
        Me.pnlTotalesHitos.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotalesHitos.Size = New System.Drawing.Size(780, 52)
        Me.TabPageHitos.Controls.Add(Me.pnlVerHitos)
        Me.pnlVerHitos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVerHitos.Size = New System.Drawing.Size(780, 52)
        Me.TabPageHitos.Controls.Add(Me.pnlConfigVerHitos)
        Me.pnlConfigVerHitos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfigVerHitos.Size = New System.Drawing.Size(780, 52)
        Me.pnlConfigVerHitos.Controls.Add(Me.lblVerHitos)
        Me.lblVerHitos.Location = New System.Drawing.Point(8, 18)
        Me.lblVerHitos.Size = New System.Drawing.Size(160, 21)
        Me.pnlConfigVerHitos.Controls.Add(Me.rbtHitosOServicio)
        Me.rbtHitosOServicio.Location = New System.Drawing.Point(198, 18)
        Me.rbtHitosOServicio.Size = New System.Drawing.Size(160, 21)
        Me.pnlConfigVerHitos.Controls.Add(Me.rbtHitosAlquiler)
        Me.rbtHitosAlquiler.Location = New System.Drawing.Point(388, 18)
        Me.rbtHitosAlquiler.Size = New System.Drawing.Size(160, 21)
        Me.pnlVerHitos.Controls.Add(Me.lblTrabajoHitos)
        Me.lblTrabajoHitos.Location = New System.Drawing.Point(8, 18)
        Me.lblTrabajoHitos.Size = New System.Drawing.Size(160, 21)
        Me.pnlVerHitos.Controls.Add(Me.txtTrabajoHitos)
        Me.txtTrabajoHitos.Location = New System.Drawing.Point(198, 18)
        Me.txtTrabajoHitos.Size = New System.Drawing.Size(180, 21)
        Me.pnlVerHitos.Controls.Add(Me.txtDescTrabajoHitos)
        Me.txtDescTrabajoHitos.Location = New System.Drawing.Point(388, 18)
        Me.txtDescTrabajoHitos.Size = New System.Drawing.Size(180, 21)
        Me.pnlTotalesHitos.Controls.Add(Me.lblTotalVtoA)
        Me.lblTotalVtoA.Location = New System.Drawing.Point(8, 18)
        Me.lblTotalVtoA.Size = New System.Drawing.Size(160, 21)
        Me.pnlTotalesHitos.Controls.Add(Me.txtTotalVtoA)
        Me.txtTotalVtoA.Location = New System.Drawing.Point(198, 18)
        Me.txtTotalVtoA.Size = New System.Drawing.Size(180, 21)
        Me.pnlTotalesHitos.Controls.Add(Me.lblTotalA)
        Me.lblTotalA.Location = New System.Drawing.Point(388, 18)
        Me.lblTotalA.Size = New System.Drawing.Size(160, 21)
        Me.pnlTotalesHitos.Controls.Add(Me.txtTotalA)
        Me.txtTotalA.Location = New System.Drawing.Point(578, 18)
        Me.txtTotalA.Size = New System.Drawing.Size(180, 21)
        Me.TabPagePersonal.Controls.Add(Me.GridOperariosOrdenServicio)
        Me.GridOperariosOrdenServicio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPagePersonal.Controls.Add(Me.pnlVerOperarios)
        Me.pnlVerOperarios.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVerOperarios.Size = New System.Drawing.Size(780, 52)
        Me.TabPagePersonal.Controls.Add(Me.pnlConfigVerOperarios)
        Me.pnlConfigVerOperarios.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlConfigVerOperarios.Size = New System.Drawing.Size(780, 52)
        Me.pnlConfigVerOperarios.Controls.Add(Me.lblVerOperarios)
        Me.lblVerOperarios.Location = New System.Drawing.Point(8, 18)
        Me.lblVerOperarios.Size = New System.Drawing.Size(160, 21)
        Me.pnlConfigVerOperarios.Controls.Add(Me.rbtOperariosOServicio)
        Me.rbtOperariosOServicio.Location = New System.Drawing.Point(198, 18)
        Me.rbtOperariosOServicio.Size = New System.Drawing.Size(160, 21)
        Me.pnlConfigVerOperarios.Controls.Add(Me.rbtOperariosAlquiler)
        Me.rbtOperariosAlquiler.Location = New System.Drawing.Point(388, 18)
        Me.rbtOperariosAlquiler.Size = New System.Drawing.Size(160, 21)
        Me.pnlVerOperarios.Controls.Add(Me.lblTrabajoOperarios)
        Me.lblTrabajoOperarios.Location = New System.Drawing.Point(8, 18)
        Me.lblTrabajoOperarios.Size = New System.Drawing.Size(160, 21)
        Me.pnlVerOperarios.Controls.Add(Me.txtTrabajoOperarios)
        Me.txtTrabajoOperarios.Location = New System.Drawing.Point(198, 18)
        Me.txtTrabajoOperarios.Size = New System.Drawing.Size(180, 21)
        Me.pnlVerOperarios.Controls.Add(Me.txtDescTrabajoOperarios)
        Me.txtDescTrabajoOperarios.Location = New System.Drawing.Point(388, 18)
        Me.txtDescTrabajoOperarios.Size = New System.Drawing.Size(180, 21)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Text = "Estado"
        Me.cbxEstado.Name = "cbxEstado"
        Me.TryDataBinding(Me.cbxEstado, New System.Windows.Forms.Binding("Value", Me, "Estado", True))
        Me.pnlTrabajos.Name = "pnlTrabajos"
        Me.FraCriterios.Name = "FraCriterios"
        Me.FraCriterios.Text = "Criterios"
        Me.rbtVerGrid.Name = "rbtVerGrid"
        Me.rbtVerGrid.Text = "Ver Grid"
        Me.rbtVerFicha.Name = "rbtVerFicha"
        Me.rbtVerFicha.Text = "Ver Ficha"
        Me.FraArbol.Name = "FraArbol"
        Me.FraArbol.Text = "Arbol"
        Me.rbtMinimizarTree.Name = "rbtMinimizarTree"
        Me.rbtMinimizarTree.Text = "Contraer"
        Me.rbtMaximizarTree.Name = "rbtMaximizarTree"
        Me.rbtMaximizarTree.Text = "Expandir"
        Me.lblEstadoDistintoDE.Name = "lblEstadoDistintoDE"
        Me.lblEstadoDistintoDE.Text = "Estado Distinto DE"
        Me.cbxEstadoDistintoDE.Name = "cbxEstadoDistintoDE"
        Me.TabAlquiler.Name = "TabAlquiler"
        Me.lblCentroGestion.Name = "lblCentroGestion"
        Me.lblCentroGestion.Text = "Centro Gestion"
        Me.cbxIDCentroGestion.Name = "cbxIDCentroGestion"
        Me.TryDataBinding(Me.cbxIDCentroGestion, New System.Windows.Forms.Binding("Value", Me, "IDCentroGestion", True))
        Me.advIDClasificacionObra.Name = "advIDClasificacionObra"
        Me.TryDataBinding(Me.advIDClasificacionObra, New System.Windows.Forms.Binding("Text", Me, "IDClasificacionObra", True))
        Me.advIDClasificacionObra.EntityName = "ClasificacionObra"
        Me.advIDClasificacionObra.ViewName = "tbMaestroClasificacionObra"
        Me.advIDClasificacionObra.PrimaryDataFields = "IDClasificacionObra"
        Me.advIDClasificacionObra.SecondaryDataFields = "IDClasificacionObra"
        Me.advIDAlmacen.Name = "advIDAlmacen"
        Me.TryDataBinding(Me.advIDAlmacen, New System.Windows.Forms.Binding("Text", Me, "IDAlmacen", True))
        Me.advIDAlmacen.EntityName = "Almacen"
        Me.advIDAlmacen.ViewName = "tbMaestroAlmacen"
        Me.advIDAlmacen.PrimaryDataFields = "IDAlmacen"
        Me.advIDAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.advIDObraCalendario.Name = "advIDObraCalendario"
        Me.TryDataBinding(Me.advIDObraCalendario, New System.Windows.Forms.Binding("Text", Me, "IDObraCalendario", True))
        Me.advIDObraCalendario.EntityName = "ObraCabecera"
        Me.advIDObraCalendario.ViewName = "tbObraCabecera"
        Me.advIDObraCalendario.PrimaryDataFields = "IDObraCalendario"
        Me.advIDObraCalendario.SecondaryDataFields = "IDObra"
        Me.FraClientes.Name = "FraClientes"
        Me.FraClientes.Text = "Clientes"
        Me.ntbDtoComercial.Name = "ntbDtoComercial"
        Me.txtCifCliente.Name = "txtCifCliente"
        Me.TryDataBinding(Me.txtCifCliente, New System.Windows.Forms.Binding("Text", Me, "CifCliente", True))
        Me.lblPoblacion.Name = "lblPoblacion"
        Me.lblPoblacion.Text = "Poblacion"
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.TryDataBinding(Me.txtPoblacion, New System.Windows.Forms.Binding("Text", Me, "Poblacion", True))
        Me.lblCodPostal.Name = "lblCodPostal"
        Me.lblCodPostal.Text = "Cod Postal"
        Me.txtCodPostal.Name = "txtCodPostal"
        Me.TryDataBinding(Me.txtCodPostal, New System.Windows.Forms.Binding("Text", Me, "CodPostal", True))
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Text = "Provincia"
        Me.txtProvincia.Name = "txtProvincia"
        Me.TryDataBinding(Me.txtProvincia, New System.Windows.Forms.Binding("Text", Me, "Provincia", True))
        Me.lblDireccion.Name = "lblDireccion"
        Me.lblDireccion.Text = "Direccion"
        Me.txtDireccion.Name = "txtDireccion"
        Me.TryDataBinding(Me.txtDireccion, New System.Windows.Forms.Binding("Text", Me, "Direccion", True))
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Text = "Cliente"
        Me.ulDescCliente.Name = "ulDescCliente"
        Me.TryDataBinding(Me.ulDescCliente, New System.Windows.Forms.Binding("Text", Me.AdvIDCliente, "DescCliente", True))
        Me.lblCifCliente.Name = "lblCifCliente"
        Me.lblCifCliente.Text = "Cif Cliente"
        Me.lblDtoComercial.Name = "lblDtoComercial"
        Me.lblDtoComercial.Text = "Dto Comercial"
        Me.lblTipoObra.Name = "lblTipoObra"
        Me.lblTipoObra.Text = "Tipo Obra"
        Me.ulDescTipoObra.Name = "ulDescTipoObra"
        Me.TryDataBinding(Me.ulDescTipoObra, New System.Windows.Forms.Binding("Text", Me.AdvIDTipoObra, "DescTipoObra", True))
        Me.FraFechas.Name = "FraFechas"
        Me.FraFechas.Text = "Fechas"
        Me.lblFechaAlquiler.Name = "lblFechaAlquiler"
        Me.lblFechaAlquiler.Text = "Fecha Alquiler"
        Me.cbxFechaAlquiler.Name = "cbxFechaAlquiler"
        Me.TryDataBinding(Me.cbxFechaAlquiler, New System.Windows.Forms.Binding("BindableValue", Me, "FechaObra", True))
        Me.lblFechaInicio.Name = "lblFechaInicio"
        Me.lblFechaInicio.Text = "Fecha Inicio"
        Me.cbxFechaInicio.Name = "cbxFechaInicio"
        Me.TryDataBinding(Me.cbxFechaInicio, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicio", True))
        Me.lblFechaFin.Name = "lblFechaFin"
        Me.lblFechaFin.Text = "Fecha Fin"
        Me.cbxFechaFin.Name = "cbxFechaFin"
        Me.TryDataBinding(Me.cbxFechaFin, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFin", True))
        Me.AdvIDTipoObra.Name = "AdvIDTipoObra"
        Me.TryDataBinding(Me.AdvIDTipoObra, New System.Windows.Forms.Binding("Text", Me, "IDTipoObra", True))
        Me.AdvIDTipoObra.EntityName = "ObraTipo"
        Me.AdvIDTipoObra.ViewName = "tbObraTipo"
        Me.AdvIDTipoObra.PrimaryDataFields = "IDTipoObra"
        Me.AdvIDTipoObra.SecondaryDataFields = "IDTipoObra"
        Me.lblAlbaranValorado.Name = "lblAlbaranValorado"
        Me.lblAlbaranValorado.Text = "Albaran Valorado"
        Me.lblClienteGenerico.Name = "lblClienteGenerico"
        Me.lblClienteGenerico.Text = "Cliente Generico"
        Me.GridRepresentantes.Name = "GridRepresentantes"
        Me.GridRepresentantes.EntityName = "ObraRepresentante"
        Me.GridRepresentantes.ViewName = "tbObraRepresentante"
        Me.GridRepresentantes.PrimaryDataFields = "IDObra"
        Me.GridRepresentantes.SecondaryDataFields = "IDObra"
        Me.GridRepresentantes.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridRepresentantes.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridRepresentantes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridRepresentantes.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridActividades.Name = "GridActividades"
        Me.GridActividades.EntityName = "EmpresaActividad"
        Me.GridActividades.ViewName = "tbEmpresaActividad"
        Me.GridActividades.PrimaryDataFields = "IDEmpresa"
        Me.GridActividades.SecondaryDataFields = "IDEmpresa"
        Me.GridActividades.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridActividades.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridActividades.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridActividades.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridRecursos.Name = "GridRecursos"
        Me.GridRecursos.EntityName = "ObraOperario"
        Me.GridRecursos.ViewName = "tbObraOperario"
        Me.GridRecursos.PrimaryDataFields = "IDObra"
        Me.GridRecursos.SecondaryDataFields = "IDObra"
        Me.GridRecursos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridRecursos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridRecursos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridRecursos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Panel3.Name = "Panel3"
        Me.GridSegurosTarifas.Name = "GridSegurosTarifas"
        Me.GridSegurosTarifas.EntityName = "ObraTarifaAlquiler"
        Me.GridSegurosTarifas.ViewName = "vFrmAlquilerCondTarifas"
        Me.GridSegurosTarifas.PrimaryDataFields = "IDObra"
        Me.GridSegurosTarifas.SecondaryDataFields = "IDObra"
        Me.GridSegurosTarifas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridSegurosTarifas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridSegurosTarifas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridSegurosTarifas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.lblTarifas.Name = "lblTarifas"
        Me.lblTarifas.Text = "Tarifas"
        Me.pnlSeguros.Name = "pnlSeguros"
        Me.GridSegurosExcesoContadores.Name = "GridSegurosExcesoContadores"
        Me.GridSegurosExcesoContadores.EntityName = "ObraTarifaAlquiler"
        Me.GridSegurosExcesoContadores.ViewName = "vFrmAlquilerCondExcesoContadores"
        Me.GridSegurosExcesoContadores.PrimaryDataFields = "IDObra"
        Me.GridSegurosExcesoContadores.SecondaryDataFields = "IDObra"
        Me.GridSegurosExcesoContadores.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridSegurosExcesoContadores.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridSegurosExcesoContadores.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridSegurosExcesoContadores.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.pnLabellSeguros.Name = "pnLabellSeguros"
        Me.lblFianzaObligatoria.Name = "lblFianzaObligatoria"
        Me.lblFianzaObligatoria.Text = "Fianza Obligatoria"
        Me.lblOServicioFind.Name = "lblOServicioFind"
        Me.lblOServicioFind.Text = "OServicio Find"
        Me.Splitter5.Name = "Splitter5"
        Me.TabTrabajos.Name = "TabTrabajos"
        Me.pnlFichaTrabajo.Name = "pnlFichaTrabajo"
        Me.pnlFichaTrabajoFill.Name = "pnlFichaTrabajoFill"
        Me.txtTextoTrabajo.Name = "txtTextoTrabajo"
        Me.lblTextoTrabajo.Name = "lblTextoTrabajo"
        Me.lblTextoTrabajo.Text = "Texto Trabajo"
        Me.pnlFichaTrabajoTop.Name = "pnlFichaTrabajoTop"
        Me.chkTraspasada.Name = "chkTraspasada"
        Me.chkTraspasada.Text = "Traspasada"
        Me.FraFianzas.Name = "FraFianzas"
        Me.FraFianzas.Text = "Fianzas"
        Me.FraDatosCliente.Name = "FraDatosCliente"
        Me.FraDatosCliente.Text = "Datos Cliente"
        Me.cmbSearchIDDireccion.Name = "cmbSearchIDDireccion"
        Me.cmbSearchIDDireccion.Text = "..."
        Me.FraCRM.Name = "FraCRM"
        Me.FraCRM.Text = "CRM"
        Me.lblAtendidoPor.Name = "lblAtendidoPor"
        Me.lblAtendidoPor.Text = "Atendido Por"
        Me.lblTextoContacto.Name = "lblTextoContacto"
        Me.lblTextoContacto.Text = "Texto Contacto"
        Me.lblPersonaContacto.Name = "lblPersonaContacto"
        Me.lblPersonaContacto.Text = "Persona Contacto"
        Me.FraFacturacion.Name = "FraFacturacion"
        Me.FraFacturacion.Text = "Facturacion"
        Me.lblTipoFacturacionAlquiler.Name = "lblTipoFacturacionAlquiler"
        Me.lblTipoFacturacionAlquiler.Text = "Tipo Facturacion Alquiler"
        Me.cbxTipoFactAlquiler.Name = "cbxTipoFactAlquiler"
        Me.lblTipoFacturacion.Name = "lblTipoFacturacion"
        Me.lblTipoFacturacion.Text = "Tipo Facturacion"
        Me.cbxTipoFacturacion.Name = "cbxTipoFacturacion"
        Me.lblImporte.Name = "lblImporte"
        Me.lblImporte.Text = "Importe"
        Me.txtImporte.Name = "txtImporte"
        Me.cmbVerPedidoCliente.Name = "cmbVerPedidoCliente"
        Me.cmbVerPedidoCliente.Text = "..."
        Me.lblPedidoCliente.Name = "lblPedidoCliente"
        Me.lblPedidoCliente.Text = "Pedido Cliente"
        Me.txtNivelTrabajo.Name = "txtNivelTrabajo"
        Me.lblNivelTrabajo.Name = "lblNivelTrabajo"
        Me.lblNivelTrabajo.Text = "Nivel Trabajo"
        Me.lblCentroGestionTrabajo.Name = "lblCentroGestionTrabajo"
        Me.lblCentroGestionTrabajo.Text = "Centro Gestion Trabajo"
        Me.cbxCentroGestionTrabajo.Name = "cbxCentroGestionTrabajo"
        Me.FraFechasTrabajo.Name = "FraFechasTrabajo"
        Me.FraFechasTrabajo.Text = "Fechas Trabajo"
        Me.lblFechaOrden.Name = "lblFechaOrden"
        Me.lblFechaOrden.Text = "Fecha Orden"
        Me.cbxFechaOrdenTrabajo.Name = "cbxFechaOrdenTrabajo"
        Me.lblFechaFinTrabajo.Name = "lblFechaFinTrabajo"
        Me.lblFechaFinTrabajo.Text = "Fecha Fin Trabajo"
        Me.cbxFechaFinTrabajo.Name = "cbxFechaFinTrabajo"
        Me.lblFechaInicioTrabajo.Name = "lblFechaInicioTrabajo"
        Me.lblFechaInicioTrabajo.Text = "Fecha Inicio Trabajo"
        Me.cbxFechaInicioTrabajo.Name = "cbxFechaInicioTrabajo"
        Me.lblEstadoTrabajo.Name = "lblEstadoTrabajo"
        Me.lblEstadoTrabajo.Text = "Estado Trabajo"
        Me.cbxEstadoTrabajo.Name = "cbxEstadoTrabajo"
        Me.lblIDArticulo.Name = "lblIDArticulo"
        Me.lblIDArticulo.Text = "IDArticulo"
        Me.lblDescArticulo.Name = "lblDescArticulo"
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.ViewName = "tbMaestroArticulo"
        Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.pnlFianzaObligatoria.Name = "pnlFianzaObligatoria"
        Me.TvwTrabajos.Name = "TvwTrabajos"
        Me.txtIDEmpresa.Name = "txtIDEmpresa"
        Me.TryDataBinding(Me.txtIDEmpresa, New System.Windows.Forms.Binding("Text", Me, "IDEmpresa", True))
        Me.lblIDObraCalendario.Name = "lblIDObraCalendario"
        Me.lblIDObraCalendario.Text = "IDObra Calendario"
        Me.lblIDAlmacen.Name = "lblIDAlmacen"
        Me.lblIDAlmacen.Text = "IDAlmacen"
        Me.lblIDClasificacionObra.Name = "lblIDClasificacionObra"
        Me.lblIDClasificacionObra.Text = "IDClasificacion Obra"
        Me.FraCondEconom.Name = "FraCondEconom"
        Me.FraCondEconom.Text = "Cond Econom"
        Me.FraBanco.Name = "FraBanco"
        Me.FraBanco.Text = "Banco"
        Me.lblIdClienteBanco.Name = "lblIdClienteBanco"
        Me.lblIdClienteBanco.Text = "Id Cliente Banco"
        Me.AdvIDClienteBanco.Name = "AdvIDClienteBanco"
        Me.TryDataBinding(Me.AdvIDClienteBanco, New System.Windows.Forms.Binding("Text", Me, "IDClienteBanco", True))
        Me.AdvIDClienteBanco.EntityName = "ClienteBanco"
        Me.AdvIDClienteBanco.ViewName = "tbClienteBanco"
        Me.AdvIDClienteBanco.PrimaryDataFields = "IDClienteBanco"
        Me.AdvIDClienteBanco.SecondaryDataFields = "IDClienteBanco"
        Me.txtDiaFacturacion.Name = "txtDiaFacturacion"
        Me.TryDataBinding(Me.txtDiaFacturacion, New System.Windows.Forms.Binding("Text", Me, "DiaFacturacion", True))
        Me.advIDCondicionEnvio.Name = "advIDCondicionEnvio"
        Me.TryDataBinding(Me.advIDCondicionEnvio, New System.Windows.Forms.Binding("Text", Me, "IDCondicionEnvio", True))
        Me.advIDCondicionEnvio.EntityName = "CondicionEnvio"
        Me.advIDCondicionEnvio.ViewName = "tbMaestroCondicionEnvio"
        Me.advIDCondicionEnvio.PrimaryDataFields = "IDCondicionEnvio"
        Me.advIDCondicionEnvio.SecondaryDataFields = "IDCondicionEnvio"
        Me.advIDMoneda.Name = "advIDMoneda"
        Me.TryDataBinding(Me.advIDMoneda, New System.Windows.Forms.Binding("Text", Me, "IDMoneda", True))
        Me.advIDMoneda.EntityName = "Moneda"
        Me.advIDMoneda.ViewName = "tbMaestroMoneda"
        Me.advIDMoneda.PrimaryDataFields = "IDMoneda"
        Me.advIDMoneda.SecondaryDataFields = "IDMoneda"
        Me.lblDiaPago.Name = "lblDiaPago"
        Me.lblDiaPago.Text = "Dia Pago"
        Me.AdvIDDiaPago.Name = "AdvIDDiaPago"
        Me.TryDataBinding(Me.AdvIDDiaPago, New System.Windows.Forms.Binding("Text", Me, "IDDiaPago", True))
        Me.AdvIDDiaPago.EntityName = "DiaPago"
        Me.AdvIDDiaPago.ViewName = "tbMaestroDiaPago"
        Me.AdvIDDiaPago.PrimaryDataFields = "IDDiaPago"
        Me.AdvIDDiaPago.SecondaryDataFields = "IDDiaPago"
        Me.lblCondicionPago.Name = "lblCondicionPago"
        Me.lblCondicionPago.Text = "Condicion Pago"
        Me.AdvIDCondicionPago.Name = "AdvIDCondicionPago"
        Me.TryDataBinding(Me.AdvIDCondicionPago, New System.Windows.Forms.Binding("Text", Me, "IDCondicionPago", True))
        Me.AdvIDCondicionPago.EntityName = "CondicionPago"
        Me.AdvIDCondicionPago.ViewName = "tbMaestroCondicionPago"
        Me.AdvIDCondicionPago.PrimaryDataFields = "IDCondicionPago"
        Me.AdvIDCondicionPago.SecondaryDataFields = "IDCondicionPago"
        Me.lblFormaPago.Name = "lblFormaPago"
        Me.lblFormaPago.Text = "Forma Pago"
        Me.AdvIDFormaPago.Name = "AdvIDFormaPago"
        Me.TryDataBinding(Me.AdvIDFormaPago, New System.Windows.Forms.Binding("Text", Me, "IDFormaPago", True))
        Me.AdvIDFormaPago.EntityName = "FormaPago"
        Me.AdvIDFormaPago.ViewName = "tbMaestroFormaPago"
        Me.AdvIDFormaPago.PrimaryDataFields = "IDFormaPago"
        Me.AdvIDFormaPago.SecondaryDataFields = "IDFormaPago"
        Me.lblIDMoneda.Name = "lblIDMoneda"
        Me.lblIDMoneda.Text = "IDMoneda"
        Me.lblIDCondicionEnvio.Name = "lblIDCondicionEnvio"
        Me.lblIDCondicionEnvio.Text = "IDCondicion Envio"
        Me.lblDiaFacturacion.Name = "lblDiaFacturacion"
        Me.lblDiaFacturacion.Text = "Dia Facturacion"
        Me.lblFacturarDiasMinimos.Name = "lblFacturarDiasMinimos"
        Me.lblFacturarDiasMinimos.Text = "Facturar Dias Minimos"
        Me.lblFacturarTasaResiduos.Name = "lblFacturarTasaResiduos"
        Me.lblFacturarTasaResiduos.Text = "Facturar Tasa Residuos"
        Me.lblNoFacturaPortes.Name = "lblNoFacturaPortes"
        Me.lblNoFacturaPortes.Text = "No Factura Portes"
        Me.lblFacturarPlusPorContadores.Name = "lblFacturarPlusPorContadores"
        Me.lblFacturarPlusPorContadores.Text = "Facturar Plus Por Contadores"
        Me.ulDescClienteBanco.Name = "ulDescClienteBanco"
        Me.TryDataBinding(Me.ulDescClienteBanco, New System.Windows.Forms.Binding("Text", Me, "DescBanco", True))
        Me.pnlTopCabeceraAlquiler.Name = "pnlTopCabeceraAlquiler"
        Me.chkClienteGenerico.Name = "chkClienteGenerico"
        Me.chkClienteGenerico.Text = "Cliente Generico"
        Me.chkAlbaranValorado.Name = "chkAlbaranValorado"
        Me.chkAlbaranValorado.Text = "Albaran Valorado"
        Me.TryDataBinding(Me.chkAlbaranValorado, New System.Windows.Forms.Binding("BindableValue", Me, "AlbaranValorado", True))
        Me.chkFacturarDiasMinimos.Name = "chkFacturarDiasMinimos"
        Me.chkFacturarDiasMinimos.Text = "Facturar Dias Minimos"
        Me.TryDataBinding(Me.chkFacturarDiasMinimos, New System.Windows.Forms.Binding("BindableValue", Me, "FacturarDiasMinimos", True))
        Me.chkFacturarTasaResiduos.Name = "chkFacturarTasaResiduos"
        Me.chkFacturarTasaResiduos.Text = "Facturar Tasa Residuos"
        Me.TryDataBinding(Me.chkFacturarTasaResiduos, New System.Windows.Forms.Binding("BindableValue", Me, "FacturarTasaResiduos", True))
        Me.chkNoFacturaPortes.Name = "chkNoFacturaPortes"
        Me.chkNoFacturaPortes.Text = "No Factura Portes"
        Me.chkFacturarPlusPorContadores.Name = "chkFacturarPlusPorContadores"
        Me.chkFacturarPlusPorContadores.Text = "Facturar Plus Por Contadores"
        Me.pnlPortes.Name = "pnlPortes"
        Me.txtPedidoClienteAbierto.Name = "txtPedidoClienteAbierto"
        Me.TryDataBinding(Me.txtPedidoClienteAbierto, New System.Windows.Forms.Binding("Text", Me, "NumeroPedido", True))
        Me.pnlBottomCabeceraAlquiler.Name = "pnlBottomCabeceraAlquiler"
        Me.pnlTexto.Name = "pnlTexto"
        Me.pnlTopTexto.Name = "pnlTopTexto"
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Text = "Texto"
        Me.Panel1.Name = "Panel1"
        Me.Panel2.Name = "Panel2"
        Me.txtTexto.Name = "txtTexto"
        Me.TryDataBinding(Me.txtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.txtDescObra.Name = "txtDescObra"
        Me.TryDataBinding(Me.txtDescObra, New System.Windows.Forms.Binding("Text", Me, "DescObra", True))
        Me.pnlCondicionesArticuloTarifasDtos.Name = "pnlCondicionesArticuloTarifasDtos"
        Me.pnlExcesoContadores.Name = "pnlExcesoContadores"
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter2.Name = "Splitter2"
        Me.pnllblSeguros.Name = "pnllblSeguros"
        Me.lblSeguros.Name = "lblSeguros"
        Me.lblSeguros.Text = "Seguros"
        Me.pnlTarifasDtos.Name = "pnlTarifasDtos"
        Me.Splitter3.Name = "Splitter3"
        Me.pnlArticulos.Name = "pnlArticulos"
        Me.pnlLabelArticulos.Name = "pnlLabelArticulos"
        Me.Splitter4.Name = "Splitter4"
        Me.Panel5.Name = "Panel5"
        Me.lblArticulos.Name = "lblArticulos"
        Me.lblArticulos.Text = "Articulos"
        Me.lblDtos.Name = "lblDtos"
        Me.lblDtos.Text = "Dtos"
        Me.GridSegurosArticulos.Name = "GridSegurosArticulos"
        Me.GridSegurosArticulos.EntityName = "ObraTarifaAlquiler"
        Me.GridSegurosArticulos.ViewName = "vFrmAlquilerCondArticulos"
        Me.GridSegurosArticulos.PrimaryDataFields = "IDObra"
        Me.GridSegurosArticulos.SecondaryDataFields = "IDObra"
        Me.GridSegurosArticulos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridSegurosArticulos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridSegurosArticulos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridSegurosArticulos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridSeguros.Name = "GridSeguros"
        Me.GridSeguros.EntityName = "ObraTarifaAlquiler"
        Me.GridSeguros.ViewName = "vFrmAlquilerCondSeguros"
        Me.GridSeguros.PrimaryDataFields = "IDObra"
        Me.GridSeguros.SecondaryDataFields = "IDObra"
        Me.GridSeguros.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridSeguros.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridSeguros.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridSeguros.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridSegurosDtos.Name = "GridSegurosDtos"
        Me.GridSegurosDtos.EntityName = "ObraTarifaAlquiler"
        Me.GridSegurosDtos.ViewName = "vFrmAlquilerCondDtos"
        Me.GridSegurosDtos.PrimaryDataFields = "IDObra"
        Me.GridSegurosDtos.SecondaryDataFields = "IDObra"
        Me.GridSegurosDtos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridSegurosDtos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridSegurosDtos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridSegurosDtos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.lblUDMedida.Name = "lblUDMedida"
        Me.lblUDMedida.Text = "UDMedida"
        Me.lblQPrev.Name = "lblQPrev"
        Me.lblQPrev.Text = "QPrev"
        Me.lblCodTrabajo.Name = "lblCodTrabajo"
        Me.lblCodTrabajo.Text = "Cod Trabajo"
        Me.cbxIDUDMedida.Name = "cbxIDUDMedida"
        Me.txtQPrev.Name = "txtQPrev"
        Me.txtCodTrabajo.Name = "txtCodTrabajo"
        Me.pnlGridTrabajo.Name = "pnlGridTrabajo"
        Me.GridTrabajos.Name = "GridTrabajos"
        Me.GridTrabajos.EntityName = "ObraTrabajo"
        Me.GridTrabajos.ViewName = "VFrmAlquilerTrabajos"
        Me.GridTrabajos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridTrabajos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.pnlConfigVerTrabajos.Name = "pnlConfigVerTrabajos"
        Me.lblVerTrabajos.Name = "lblVerTrabajos"
        Me.lblVerTrabajos.Text = "Ver Trabajos"
        Me.pnlVerTrabajosGrid.Name = "pnlVerTrabajosGrid"
        Me.txtDescTrabajoGrid.Name = "txtDescTrabajoGrid"
        Me.lblTrabajoGrid.Name = "lblTrabajoGrid"
        Me.lblTrabajoGrid.Text = "Trabajo Grid"
        Me.txtTrabajoGrid.Name = "txtTrabajoGrid"
        Me.pnlCliente.Name = "pnlCliente"
        Me.txtCifClienteOT.Name = "txtCifClienteOT"
        Me.lblClienteOT.Name = "lblClienteOT"
        Me.lblClienteOT.Text = "Cliente OT"
        Me.ulDescClienteOT.Name = "ulDescClienteOT"
        Me.AdvClienteOT.Name = "AdvClienteOT"
        Me.AdvClienteOT.EntityName = "Cliente"
        Me.AdvClienteOT.ViewName = "tbMaestroCliente"
        Me.AdvClienteOT.SecondaryDataFields = "IDCliente"
        Me.lblCIFClienteOT.Name = "lblCIFClienteOT"
        Me.lblCIFClienteOT.Text = "CIFCliente OT"
        Me.FraPortesArticulos.Name = "FraPortesArticulos"
        Me.FraPortesArticulos.Text = "Portes Articulos"
        Me.pnlFillPortesArticulos.Name = "pnlFillPortesArticulos"
        Me.Panel8.Name = "Panel8"
        Me.lblCondicionesEspPortesBloq.Name = "lblCondicionesEspPortesBloq"
        Me.lblCondicionesEspPortesBloq.Text = "Condiciones Esp Portes Bloq"
        Me.pnlLeftPortesArticulos.Name = "pnlLeftPortesArticulos"
        Me.chkPortesEspRetornosBloq.Name = "chkPortesEspRetornosBloq"
        Me.chkPortesEspRetornosBloq.Text = "Portes Esp Retornos Bloq"
        Me.TryDataBinding(Me.chkPortesEspRetornosBloq, New System.Windows.Forms.Binding("BindableValue", Me, "PortesEspRetornos", True))
        Me.chkPortesEspSalidasBloq.Name = "chkPortesEspSalidasBloq"
        Me.chkPortesEspSalidasBloq.Text = "Portes Esp Salidas Bloq"
        Me.TryDataBinding(Me.chkPortesEspSalidasBloq, New System.Windows.Forms.Binding("BindableValue", Me, "PortesEspSalidas", True))
        Me.lblPortesEspSalidasBloq.Name = "lblPortesEspSalidasBloq"
        Me.lblPortesEspSalidasBloq.Text = "Portes Esp Salidas Bloq"
        Me.lblPortesEspRetornosBloq.Name = "lblPortesEspRetornosBloq"
        Me.lblPortesEspRetornosBloq.Text = "Portes Esp Retornos Bloq"
        Me.GridVencimientos.Name = "GridVencimientos"
        Me.GridVencimientos.EntityName = "ObraTrabajoFacturacion"
        Me.GridVencimientos.ViewName = "tbObraTrabajoFacturacion"
        Me.GridVencimientos.PrimaryDataFields = "IDObra"
        Me.GridVencimientos.SecondaryDataFields = "IDObra"
        Me.GridVencimientos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridVencimientos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridVencimientos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridVencimientos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.pnlTotalesHitos.Name = "pnlTotalesHitos"
        Me.lblTotalVtoA.Name = "lblTotalVtoA"
        Me.lblTotalVtoA.Text = "Total Vto A"
        Me.txtTotalVtoA.Name = "txtTotalVtoA"
        Me.lblTotalA.Name = "lblTotalA"
        Me.lblTotalA.Text = "Total A"
        Me.txtTotalA.Name = "txtTotalA"
        Me.pnlConfigVerHitos.Name = "pnlConfigVerHitos"
        Me.lblVerHitos.Name = "lblVerHitos"
        Me.lblVerHitos.Text = "Ver Hitos"
        Me.pnlVerHitos.Name = "pnlVerHitos"
        Me.txtDescTrabajoHitos.Name = "txtDescTrabajoHitos"
        Me.lblTrabajoHitos.Name = "lblTrabajoHitos"
        Me.lblTrabajoHitos.Text = "Trabajo Hitos"
        Me.txtTrabajoHitos.Name = "txtTrabajoHitos"
        Me.pnlConfigVerOperarios.Name = "pnlConfigVerOperarios"
        Me.lblVerOperarios.Name = "lblVerOperarios"
        Me.lblVerOperarios.Text = "Ver Operarios"
        Me.pnlVerOperarios.Name = "pnlVerOperarios"
        Me.txtDescTrabajoOperarios.Name = "txtDescTrabajoOperarios"
        Me.lblTrabajoOperarios.Name = "lblTrabajoOperarios"
        Me.lblTrabajoOperarios.Text = "Trabajo Operarios"
        Me.txtTrabajoOperarios.Name = "txtTrabajoOperarios"
        Me.chkFianzaContabilizada.Name = "chkFianzaContabilizada"
        Me.chkFianzaContabilizada.Text = "Fianza Contabilizada"
        Me.chkFianzaCompensada.Name = "chkFianzaCompensada"
        Me.chkFianzaCompensada.Text = "Fianza Compensada"
        Me.lblFechaContabilizacion.Name = "lblFechaContabilizacion"
        Me.lblFechaContabilizacion.Text = "Fecha Contabilizacion"
        Me.cbxFechaContabilizacion.Name = "cbxFechaContabilizacion"
        Me.lblFianza.Name = "lblFianza"
        Me.lblFianza.Text = "Fianza"
        Me.txtFianza.Name = "txtFianza"
        Me.txtDtoClienteTrabajo.Name = "txtDtoClienteTrabajo"
        Me.txtDireccionTrabajo.Name = "txtDireccionTrabajo"
        Me.txtPoblacionClienteTrabajo.Name = "txtPoblacionClienteTrabajo"
        Me.txtCPClienteTrabajo.Name = "txtCPClienteTrabajo"
        Me.txtProvinciaTrabajoCliente.Name = "txtProvinciaTrabajoCliente"
        Me.txtTextoContacto.Name = "txtTextoContacto"
        Me.lblTipoActividad.Name = "lblTipoActividad"
        Me.lblTipoActividad.Text = "Tipo Actividad"
        Me.txtDescActividad.Name = "txtDescActividad"
        Me.txtTipoActividad.Name = "txtTipoActividad"
        Me.lblAsterisco.Name = "lblAsterisco"
        Me.lblAsterisco.Text = "*"
        Me.lblTextoInfo.Name = "lblTextoInfo"
        Me.lblTextoInfo.Text = "Texto Info"
        Me.lblSucursal.Name = "lblSucursal"
        Me.lblSucursal.Text = "Sucursal"
        Me.txtSucursal.Name = "txtSucursal"
        Me.lblDC.Name = "lblDC"
        Me.lblDC.Text = "DC"
        Me.txtDC.Name = "txtDC"
        Me.lblNCuenta.Name = "lblNCuenta"
        Me.lblNCuenta.Text = "NCuenta"
        Me.txtNCuenta.Name = "txtNCuenta"
        Me.lblPoblacionClienteTrabajo.Name = "lblPoblacionClienteTrabajo"
        Me.lblPoblacionClienteTrabajo.Text = "Poblacion Cliente Trabajo"
        Me.lblCPClienteTrabajo.Name = "lblCPClienteTrabajo"
        Me.lblCPClienteTrabajo.Text = "CPCliente Trabajo"
        Me.lblProvinciaTrabajoCliente.Name = "lblProvinciaTrabajoCliente"
        Me.lblProvinciaTrabajoCliente.Text = "Provincia Trabajo Cliente"
        Me.lblDireccionTrabajo.Name = "lblDireccionTrabajo"
        Me.lblDireccionTrabajo.Text = "Direccion Trabajo"
        Me.lblDtoClienteTrabajo.Name = "lblDtoClienteTrabajo"
        Me.lblDtoClienteTrabajo.Text = "Dto Cliente Trabajo"
        Me.lblFechaActividad.Name = "lblFechaActividad"
        Me.lblFechaActividad.Text = "Fecha Actividad"
        Me.cbxFechaActividad.Name = "cbxFechaActividad"
        Me.txtTextoActividad.Name = "txtTextoActividad"
        Me.txtHoraActividad.Name = "txtHoraActividad"
        Me.lblHoraActividad.Name = "lblHoraActividad"
        Me.lblHoraActividad.Text = "Hora Actividad"
        Me.txtTextoExternoTrabajo.Name = "txtTextoExternoTrabajo"
        Me.lblTextoExternoTrabajo.Name = "lblTextoExternoTrabajo"
        Me.lblTextoExternoTrabajo.Text = "Texto Externo Trabajo"
        Me.AdvOperarioTrabajo.Name = "AdvOperarioTrabajo"
        Me.AdvOperarioTrabajo.EntityName = "RHOperario"
        Me.AdvOperarioTrabajo.ViewName = "tbMaestroOperario"
        Me.AdvOperarioTrabajo.SecondaryDataFields = "IDOperario"
        Me.lblTipoSeguroImporte.Name = "lblTipoSeguroImporte"
        Me.lblTipoSeguroImporte.Text = "Tipo Seguro Importe"
        Me.cbxTipoSeguroImporte.Name = "cbxTipoSeguroImporte"
        Me.chkTrabajoFacturable.Name = "chkTrabajoFacturable"
        Me.chkTrabajoFacturable.Text = "Trabajo Facturable"
        Me.txtPedidoCliente.Name = "txtPedidoCliente"
        Me.lblFechaPrevEntregaTrabajo.Name = "lblFechaPrevEntregaTrabajo"
        Me.lblFechaPrevEntregaTrabajo.Text = "Fecha Prev Entrega Trabajo"
        Me.cbxFechaPrevEntregaTrabajo.Name = "cbxFechaPrevEntregaTrabajo"
        Me.rbtOperariosOServicio.Name = "rbtOperariosOServicio"
        Me.rbtOperariosOServicio.Text = "Por O. Servicio"
        Me.rbtHitosOServicio.Name = "rbtHitosOServicio"
        Me.rbtHitosOServicio.Text = "Por O. Servicio"
        Me.rbtOperariosAlquiler.Name = "rbtOperariosAlquiler"
        Me.rbtOperariosAlquiler.Text = "Por Alquiler"
        Me.rbtHitosAlquiler.Name = "rbtHitosAlquiler"
        Me.rbtHitosAlquiler.Text = "Por Alquiler"
        Me.rbtPorOServicio.Name = "rbtPorOServicio"
        Me.rbtPorOServicio.Text = "Por O. Servicio"
        Me.rbtMaterialAlquiler.Name = "rbtMaterialAlquiler"
        Me.rbtMaterialAlquiler.Text = "Por Alquiler"
        Me.rbtMaterialOServicio.Name = "rbtMaterialOServicio"
        Me.rbtMaterialOServicio.Text = "Por O. Servicio"
        Me.rbtPorAlquiler.Name = "rbtPorAlquiler"
        Me.rbtPorAlquiler.Text = "Por Alquiler"
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Orden"
        Me.GridIncidencias.Name = "GridIncidencias"
        Me.GridIncidencias.EntityName = "ObraTrabajoIncidenciasAlq"
        Me.GridIncidencias.ViewName = "tbObraTrabajoIncidenciasAlq"
        Me.GridIncidencias.PrimaryDataFields = "IDObra"
        Me.GridIncidencias.SecondaryDataFields = "IDObra"
        Me.GridIncidencias.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridIncidencias.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridIncidencias.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridIncidencias.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.pnlVerArticulos.Name = "pnlVerArticulos"
        Me.pnlConfigVerArticulos.Name = "pnlConfigVerArticulos"
        Me.lblVerMateriales.Name = "lblVerMateriales"
        Me.lblVerMateriales.Text = "Ver Materiales"
        Me.lblMaterial.Name = "lblMaterial"
        Me.lblMaterial.Text = "Material"
        Me.AdvMaterial.Name = "AdvMaterial"
        Me.AdvMaterial.EntityName = "Articulo"
        Me.AdvMaterial.ViewName = "tbMaestroArticulo"
        Me.AdvMaterial.SecondaryDataFields = "IDArticulo"
        Me.pnlConfigVerIncidencias.Name = "pnlConfigVerIncidencias"
        Me.rbtIncidenciasOServicio.Name = "rbtIncidenciasOServicio"
        Me.rbtIncidenciasOServicio.Text = "Por O. Servicio"
        Me.lblVerIncidencias.Name = "lblVerIncidencias"
        Me.lblVerIncidencias.Text = "Ver Incidencias"
        Me.rbtIncidenciasAlquiler.Name = "rbtIncidenciasAlquiler"
        Me.rbtIncidenciasAlquiler.Text = "Por Alquiler"
        Me.GridMaterial.Name = "GridMaterial"
        Me.GridMaterial.EntityName = "ObraMaterial"
        Me.GridMaterial.ViewName = "vFrmAlquilerMaterial"
        Me.GridMaterial.PrimaryDataFields = "IDObra"
        Me.GridMaterial.SecondaryDataFields = "IDObra"
        Me.GridMaterial.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridMaterial.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridMaterial.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridMaterial.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridOperariosOrdenServicio.Name = "GridOperariosOrdenServicio"
        Me.GridOperariosOrdenServicio.EntityName = "ObraTrabajoOperario"
        Me.GridOperariosOrdenServicio.ViewName = "tbObraTrabajoOperario"
        Me.GridOperariosOrdenServicio.PrimaryDataFields = "IDObra"
        Me.GridOperariosOrdenServicio.SecondaryDataFields = "IDObra"
        Me.GridOperariosOrdenServicio.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridOperariosOrdenServicio.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridOperariosOrdenServicio.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridOperariosOrdenServicio.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.txtDescTrabajoMateriales.Name = "txtDescTrabajoMateriales"
        Me.lblTrabajoMateriales.Name = "lblTrabajoMateriales"
        Me.lblTrabajoMateriales.Text = "Trabajo Materiales"
        Me.txtTrabajoMateriales.Name = "txtTrabajoMateriales"
        Me.pnlVerIncidencias.Name = "pnlVerIncidencias"
        Me.chkFiltrarPorMaterial.Name = "chkFiltrarPorMaterial"
        Me.chkFiltrarPorMaterial.Text = "Filtrar Por Material"
        Me.pnlFiltrarPorMaterial.Name = "pnlFiltrarPorMaterial"
        Me.cmbVerTextoContacto.Name = "cmbVerTextoContacto"
        Me.cmbVerTextoContacto.Text = "..."
        Me.cmbDocumentacion.Name = "cmbDocumentacion"
        Me.cmbDocumentacion.Text = "Documentación"
        Me.lblExcesoContadores.Name = "lblExcesoContadores"
        Me.lblExcesoContadores.Text = "Exceso Contadores"
        Me.txtDescTrabajoIncidencias.Name = "txtDescTrabajoIncidencias"
        Me.cmbSearchActividad.Name = "cmbSearchActividad"
        Me.cmbSearchActividad.Text = "..."
        Me.cmbPrint.Name = "cmbPrint"
        Me.cmbPrint.Text = "Imprimir"
        Me.CmdMasiva.Name = "CmdMasiva"
        Me.CmdMasiva.Text = "Masiva"
        Me.txtDescSituacion.Name = "txtDescSituacion"
        Me.chkPedidoClienteAbierto.Name = "chkPedidoClienteAbierto"
        Me.chkPedidoClienteAbierto.Text = "Pedido Cliente Abierto"
        Me.TryDataBinding(Me.chkPedidoClienteAbierto, New System.Windows.Forms.Binding("BindableValue", Me, "PedidoClienteAbierto", True))
        Me.lblPedidoClienteAbierto.Name = "lblPedidoClienteAbierto"
        Me.lblPedidoClienteAbierto.Text = "Pedido Cliente Abierto"
        Me.txtOServicioFind.Name = "txtOServicioFind"
        Me.AdvPersonaContacto.Name = "AdvPersonaContacto"
        Me.AdvPersonaContacto.EntityName = "ObraPersonaContacto"
        Me.AdvPersonaContacto.ViewName = "tbObraPersonaContacto"
        Me.AdvPersonaContacto.SecondaryDataFields = "IDPersona"
        Me.pnlLabelTarifas.Name = "pnlLabelTarifas"
        Me.pnlLabelDtos.Name = "pnlLabelDtos"
        Me.txtTrabajoIncidencias.Name = "txtTrabajoIncidencias"
        Me.lblNumAlquiler.Name = "lblNumAlquiler"
        Me.lblNumAlquiler.Text = "Nº Alquiler"
        Me.pnlImporteFacturado.Name = "pnlImporteFacturado"
        Me.FraPortes.Name = "FraPortes"
        Me.FraPortes.Text = "Portes"
        Me.lblImporteFacturado.Name = "lblImporteFacturado"
        Me.lblImporteFacturado.Text = "Importe Facturado"
        Me.pnlPortesTop.Name = "pnlPortesTop"
        Me.chbPortesEspRetornos.Name = "chbPortesEspRetornos"
        Me.chbPortesEspRetornos.Text = "Portes Esp Retornos"
        Me.TryDataBinding(Me.chbPortesEspRetornos, New System.Windows.Forms.Binding("BindableValue", Me, "PortesEspRetornos", True))
        Me.chbPortesEspSalidas.Name = "chbPortesEspSalidas"
        Me.chbPortesEspSalidas.Text = "Portes Esp Salidas"
        Me.TryDataBinding(Me.chbPortesEspSalidas, New System.Windows.Forms.Binding("BindableValue", Me, "PortesEspSalidas", True))
        Me.lblPortesEspSalidas.Name = "lblPortesEspSalidas"
        Me.lblPortesEspSalidas.Text = "Portes Esp Salidas"
        Me.lblPortesEspRetornos.Name = "lblPortesEspRetornos"
        Me.lblPortesEspRetornos.Text = "Portes Esp Retornos"
        Me.pnlPortesBottom.Name = "pnlPortesBottom"
        Me.lblImprimibleCondPortes.Name = "lblImprimibleCondPortes"
        Me.lblImprimibleCondPortes.Text = "Imprimible Cond Portes"
        Me.chbImprimibleCondPortes.Name = "chbImprimibleCondPortes"
        Me.chbImprimibleCondPortes.Text = "Imprimible Cond Portes"
        Me.lblCondicionesEspPortes.Name = "lblCondicionesEspPortes"
        Me.lblCondicionesEspPortes.Text = "Condiciones Esp Portes"
        Me.txtCondicionesEspPortes.Name = "txtCondicionesEspPortes"
        Me.TryDataBinding(Me.txtCondicionesEspPortes, New System.Windows.Forms.Binding("Text", Me, "CondicionesEspPortes", True))
        Me.txtImpQFactA.Name = "txtImpQFactA"
        Me.TryDataBinding(Me.txtImpQFactA, New System.Windows.Forms.Binding("Value", Me, "ImpFactA", True))
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.AdvIDCliente.Name = "AdvIDCliente"
        Me.TryDataBinding(Me.AdvIDCliente, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        Me.AdvIDCliente.EntityName = "Cliente"
        Me.AdvIDCliente.ViewName = "tbMaestroCliente"
        Me.AdvIDCliente.PrimaryDataFields = "IDCliente"
        Me.AdvIDCliente.SecondaryDataFields = "IDCliente"
        Me.txtCondicionesEspPortesBloq.Name = "txtCondicionesEspPortesBloq"
        Me.TryDataBinding(Me.txtCondicionesEspPortesBloq, New System.Windows.Forms.Binding("Text", Me, "CondicionesEspPortes", True))
        Me.lblBloqueado.Name = "lblBloqueado"
        Me.lblBloqueado.Text = "BLOQUEADO"
        Me.txtNObra.Name = "txtNObra"
        Me.TryDataBinding(Me.txtNObra, New System.Windows.Forms.Binding("Text", Me, "NObra", True))
        Dim GridTrabajos_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridTrabajos_Layout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""CodTrabajo""><Caption>Cod Trabajo</Caption><DataMember>CodTrabajo</DataMember><Key>CodTrabajo</Key><Position>0</Position></Column0><Column1 ID=""DescTrabajo""><Caption>Desc Trabajo</Caption><DataMember>DescTrabajo</DataMember><Key>DescTrabajo</Key><Position>1</Position></Column1><Column2 ID=""PedidoCliente""><Caption>Pedido Cliente</Caption><DataMember>PedidoCliente</DataMember><Key>PedidoCliente</Key><Position>2</Position></Column2><Column3 ID=""Estado""><Caption>Estado</Caption><DataMember>Estado</DataMember><Key>Estado</Key><Position>3</Position></Column3><Column4 ID=""TipoFacturacion""><Caption>Tipo Facturacion</Caption><DataMember>TipoFacturacion</DataMember><Key>TipoFacturacion</Key><Position>4</Position></Column4><Column5 ID=""FechaInicio""><Caption>Fecha Inicio</Caption><DataMember>FechaInicio</DataMember><Key>FechaInicio</Key><Position>5</Position></Column5><Column6 ID=""FechaFin""><Caption>Fecha Fin</Caption><DataMember>FechaFin</DataMember><Key>FechaFin</Key><Position>6</Position></Column6><Column7 ID=""Facturable""><Caption>Facturable</Caption><DataMember>Facturable</DataMember><Key>Facturable</Key><Position>7</Position></Column7><Column8 ID=""IDTrabajo""><Caption>IDTrabajo</Caption><DataMember>IDTrabajo</DataMember><Key>IDTrabajo</Key><Position>8</Position><Visible>False</Visible></Column8><Column9 ID=""IDObra""><Caption>IDObra</Caption><DataMember>IDObra</DataMember><Key>IDObra</Key><Position>9</Position><Visible>False</Visible></Column9></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridTrabajos.DesignTimeLayout = GridTrabajos_Layout
        Dim GridMaterial_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridMaterial_Layout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""CodTrabajo""><Caption>Cod Trabajo</Caption><DataMember>CodTrabajo</DataMember><Key>CodTrabajo</Key><Position>0</Position></Column0><Column1 ID=""IDMaterial""><Caption>IDMaterial</Caption><DataMember>IDMaterial</DataMember><Key>IDMaterial</Key><Position>1</Position></Column1><Column2 ID=""DescMaterial""><Caption>Desc Material</Caption><DataMember>DescMaterial</DataMember><Key>DescMaterial</Key><Position>2</Position></Column2><Column3 ID=""Lote""><Caption>Lote</Caption><DataMember>Lote</DataMember><Key>Lote</Key><Position>3</Position></Column3><Column4 ID=""IDAlmacen""><Caption>IDAlmacen</Caption><DataMember>IDAlmacen</DataMember><Key>IDAlmacen</Key><Position>4</Position></Column4><Column5 ID=""QPrev""><Caption>QPrev</Caption><DataMember>QPrev</DataMember><Key>QPrev</Key><Position>5</Position></Column5><Column6 ID=""QUnidad""><Caption>QUnidad</Caption><DataMember>QUnidad</DataMember><Key>QUnidad</Key><Position>6</Position></Column6><Column7 ID=""Estado""><Caption>Estado</Caption><DataMember>Estado</DataMember><Key>Estado</Key><Position>7</Position></Column7><Column8 ID=""EstadoFactura""><Caption>Estado Factura</Caption><DataMember>EstadoFactura</DataMember><Key>EstadoFactura</Key><Position>8</Position></Column8><Column9 ID=""TipoFacturacion""><Caption>Tipo Facturacion</Caption><DataMember>TipoFacturacion</DataMember><Key>TipoFacturacion</Key><Position>9</Position></Column9><Column10 ID=""TipoFactAlquiler""><Caption>Tipo Fact Alquiler</Caption><DataMember>TipoFactAlquiler</DataMember><Key>TipoFactAlquiler</Key><Position>10</Position></Column10><Column11 ID=""Facturable""><Caption>Facturable</Caption><DataMember>Facturable</DataMember><Key>Facturable</Key><Position>11</Position></Column11><Column12 ID=""NoFacturarDiasMinimos""><Caption>No Facturar Dias Minimos</Caption><DataMember>NoFacturarDiasMinimos</DataMember><Key>NoFacturarDiasMinimos</Key><Position>12</Position></Column12><Column13 ID=""SeguimientoTarifa""><Caption>Seguimiento Tarifa</Caption><DataMember>SeguimientoTarifa</DataMember><Key>SeguimientoTarifa</Key><Position>13</Position></Column13><Column14 ID=""Texto""><Caption>Texto</Caption><DataMember>Texto</DataMember><Key>Texto</Key><Position>14</Position></Column14><Column15 ID=""DescArticulo""><Caption>Desc Articulo</Caption><DataMember>DescArticulo</DataMember><Key>DescArticulo</Key><Position>15</Position></Column15><Column16 ID=""IDUDInterna""><Caption>IDUDInterna</Caption><DataMember>IDUDInterna</DataMember><Key>IDUDInterna</Key><Position>16</Position></Column16><Column17 ID=""CCVenta""><Caption>CCVenta</Caption><DataMember>CCVenta</DataMember><Key>CCVenta</Key><Position>17</Position></Column17><Column18 ID=""CCCompra""><Caption>CCCompra</Caption><DataMember>CCCompra</DataMember><Key>CCCompra</Key><Position>18</Position></Column18><Column19 ID=""QPrevTrabajo""><Caption>QPrev Trabajo</Caption><DataMember>QPrevTrabajo</DataMember><Key>QPrevTrabajo</Key><Position>19</Position></Column19><Column20 ID=""Expedible""><Caption>Expedible</Caption><DataMember>Expedible</DataMember><Key>Expedible</Key><Position>20</Position></Column20><Column21 ID=""IDLineaMaterial""><Caption>IDLinea Material</Caption><DataMember>IDLineaMaterial</DataMember><Key>IDLineaMaterial</Key><Position>21</Position><Visible>False</Visible></Column21><Column22 ID=""IDLineaMaterialPadre""><Caption>IDLinea Material Padre</Caption><DataMember>IDLineaMaterialPadre</DataMember><Key>IDLineaMaterialPadre</Key><Position>22</Position><Visible>False</Visible></Column22><Column23 ID=""IDTrabajo""><Caption>IDTrabajo</Caption><DataMember>IDTrabajo</DataMember><Key>IDTrabajo</Key><Position>23</Position><Visible>False</Visible></Column23><Column24 ID=""IDObra""><Caption>IDObra</Caption><DataMember>IDObra</DataMember><Key>IDObra</Key><Position>24</Position><Visible>False</Visible></Column24></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridMaterial.DesignTimeLayout = GridMaterial_Layout
        Dim GridIncidencias_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridIncidencias_Layout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""CodTrabajo""><Caption>Cod Trabajo</Caption><DataMember>CodTrabajo</DataMember><Key>CodTrabajo</Key><Position>0</Position></Column0><Column1 ID=""IDIncidenciasAlquiler""><Caption>IDIncidencias Alquiler</Caption><DataMember>IDIncidenciasAlquiler</DataMember><Key>IDIncidenciasAlquiler</Key><Position>1</Position></Column1><Column2 ID=""DescIncidenciasAlquiler""><Caption>Desc Incidencias Alquiler</Caption><DataMember>DescIncidenciasAlquiler</DataMember><Key>DescIncidenciasAlquiler</Key><Position>2</Position></Column2><Column3 ID=""FechaIncidencia""><Caption>Fecha Incidencia</Caption><DataMember>FechaIncidencia</DataMember><Key>FechaIncidencia</Key><Position>3</Position></Column3><Column4 ID=""AfectaFactura""><Caption>Afecta Factura</Caption><DataMember>AfectaFactura</DataMember><Key>AfectaFactura</Key><Position>4</Position></Column4><Column5 ID=""PorcentajeFact""><Caption>Porcentaje Fact</Caption><DataMember>PorcentajeFact</DataMember><Key>PorcentajeFact</Key><Position>5</Position></Column5><Column6 ID=""Imprimible""><Caption>Imprimible</Caption><DataMember>Imprimible</DataMember><Key>Imprimible</Key><Position>6</Position></Column6><Column7 ID=""Texto""><Caption>Texto</Caption><DataMember>Texto</DataMember><Key>Texto</Key><Position>7</Position></Column7><Column8 ID=""IDTrabajo""><Caption>IDTrabajo</Caption><DataMember>IDTrabajo</DataMember><Key>IDTrabajo</Key><Position>8</Position><Visible>False</Visible></Column8><Column9 ID=""IDObra""><Caption>IDObra</Caption><DataMember>IDObra</DataMember><Key>IDObra</Key><Position>9</Position><Visible>False</Visible></Column9></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridIncidencias.DesignTimeLayout = GridIncidencias_Layout
        Dim GridVencimientos_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridVencimientos_Layout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDTrabajo""><Caption>IDTrabajo</Caption><DataMember>IDTrabajo</DataMember><Key>IDTrabajo</Key><Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""FechaVencimiento""><Caption>Fecha Vencimiento</Caption><DataMember>FechaVencimiento</DataMember><Key>FechaVencimiento</Key><Position>1</Position></Column1><Column2 ID=""DescVencimiento""><Caption>Desc Vencimiento</Caption><DataMember>DescVencimiento</DataMember><Key>DescVencimiento</Key><Position>2</Position></Column2><Column3 ID=""ImpVencimientoA""><Caption>Imp Vencimiento A</Caption><DataMember>ImpVencimientoA</DataMember><Key>ImpVencimientoA</Key><Position>3</Position></Column3><Column4 ID=""TipoFactura""><Caption>Tipo Factura</Caption><DataMember>TipoFactura</DataMember><Key>TipoFactura</Key><Position>4</Position></Column4><Column5 ID=""Facturado""><Caption>Facturado</Caption><DataMember>Facturado</DataMember><Key>Facturado</Key><Position>5</Position></Column5><Column6 ID=""IDFactura""><Caption>IDFactura</Caption><DataMember>IDFactura</DataMember><Key>IDFactura</Key><Position>6</Position></Column6><Column7 ID=""IDCliente""><Caption>IDCliente</Caption><DataMember>IDCliente</DataMember><Key>IDCliente</Key><Position>7</Position></Column7><Column8 ID=""IDMoneda""><Caption>IDMoneda</Caption><DataMember>IDMoneda</DataMember><Key>IDMoneda</Key><Position>8</Position></Column8><Column9 ID=""CambioA""><Caption>Cambio A</Caption><DataMember>CambioA</DataMember><Key>CambioA</Key><Position>9</Position></Column9><Column10 ID=""CambioB""><Caption>Cambio B</Caption><DataMember>CambioB</DataMember><Key>CambioB</Key><Position>10</Position></Column10><Column11 ID=""IDFormaPago""><Caption>IDForma Pago</Caption><DataMember>IDFormaPago</DataMember><Key>IDFormaPago</Key><Position>11</Position></Column11><Column12 ID=""IDCondicionPago""><Caption>IDCondicion Pago</Caption><DataMember>IDCondicionPago</DataMember><Key>IDCondicionPago</Key><Position>12</Position></Column12><Column13 ID=""IDObra""><Caption>IDObra</Caption><DataMember>IDObra</DataMember><Key>IDObra</Key><Position>13</Position><Visible>False</Visible></Column13></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridVencimientos.DesignTimeLayout = GridVencimientos_Layout
        Dim GridOperariosOrdenServicio_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridOperariosOrdenServicio_Layout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDTrabajo""><Caption>IDTrabajo</Caption><DataMember>IDTrabajo</DataMember><Key>IDTrabajo</Key><Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""IDOperario""><Caption>IDOperario</Caption><DataMember>IDOperario</DataMember><Key>IDOperario</Key><Position>1</Position></Column1><Column2 ID=""DescOperario""><Caption>Desc Operario</Caption><DataMember>DescOperario</DataMember><Key>DescOperario</Key><Position>2</Position></Column2><Column3 ID=""IDOficio""><Caption>IDOficio</Caption><DataMember>IDOficio</DataMember><Key>IDOficio</Key><Position>3</Position></Column3><Column4 ID=""DescOficio""><Caption>Desc Oficio</Caption><DataMember>DescOficio</DataMember><Key>DescOficio</Key><Position>4</Position></Column4><Column5 ID=""HorasPrev""><Caption>Horas Prev</Caption><DataMember>HorasPrev</DataMember><Key>HorasPrev</Key><Position>5</Position></Column5><Column6 ID=""IDObra""><Caption>IDObra</Caption><DataMember>IDObra</DataMember><Key>IDObra</Key><Position>6</Position><Visible>False</Visible></Column6></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridOperariosOrdenServicio.DesignTimeLayout = GridOperariosOrdenServicio_Layout
        Dim GridRepresentantes_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridRepresentantes_Layout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDRepresentante""><Caption>IDRepresentante</Caption><DataMember>IDRepresentante</DataMember><Key>IDRepresentante</Key><Position>0</Position></Column0><Column1 ID=""DescRepresentante""><Caption>Desc Representante</Caption><DataMember>DescRepresentante</DataMember><Key>DescRepresentante</Key><Position>1</Position></Column1><Column2 ID=""Tipo""><Caption>Tipo</Caption><DataMember>Tipo</DataMember><Key>Tipo</Key><Position>2</Position><Visible>False</Visible></Column2><Column3 ID=""IDTipo""><Caption>IDTipo</Caption><DataMember>IDTipo</DataMember><Key>IDTipo</Key><Position>3</Position></Column3><Column4 ID=""IDFamilia""><Caption>IDFamilia</Caption><DataMember>IDFamilia</DataMember><Key>IDFamilia</Key><Position>4</Position></Column4><Column5 ID=""IDSubFamilia""><Caption>IDSub Familia</Caption><DataMember>IDSubFamilia</DataMember><Key>IDSubFamilia</Key><Position>5</Position></Column5><Column6 ID=""IDArticulo""><Caption>IDArticulo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>6</Position></Column6><Column7 ID=""Comision""><Caption>Comision</Caption><DataMember>Comision</DataMember><Key>Comision</Key><Position>7</Position></Column7><Column8 ID=""IDObra""><Caption>IDObra</Caption><DataMember>IDObra</DataMember><Key>IDObra</Key><Position>8</Position><Visible>False</Visible></Column8></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridRepresentantes.DesignTimeLayout = GridRepresentantes_Layout
        Dim GridActividades_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridActividades_Layout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDActividad""><Caption>IDActividad</Caption><DataMember>IDActividad</DataMember><Key>IDActividad</Key><Position>0</Position></Column0><Column1 ID=""Fecha""><Caption>Fecha</Caption><DataMember>Fecha</DataMember><Key>Fecha</Key><Position>1</Position></Column1><Column2 ID=""Hora""><Caption>Hora</Caption><DataMember>Hora</DataMember><Key>Hora</Key><Position>2</Position></Column2><Column3 ID=""IDTipoActividad""><Caption>IDTipo Actividad</Caption><DataMember>IDTipoActividad</DataMember><Key>IDTipoActividad</Key><Position>3</Position></Column3><Column4 ID=""IDSituacionActividad""><Caption>IDSituacion Actividad</Caption><DataMember>IDSituacionActividad</DataMember><Key>IDSituacionActividad</Key><Position>4</Position></Column4><Column5 ID=""Texto""><Caption>Texto</Caption><DataMember>Texto</DataMember><Key>Texto</Key><Position>5</Position></Column5><Column6 ID=""IDEmpresa""><Caption>IDEmpresa</Caption><DataMember>IDEmpresa</DataMember><Key>IDEmpresa</Key><Position>6</Position><Visible>False</Visible></Column6></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridActividades.DesignTimeLayout = GridActividades_Layout
        Dim GridRecursos_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridRecursos_Layout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDOperario""><Caption>IDOperario</Caption><DataMember>IDOperario</DataMember><Key>IDOperario</Key><Position>0</Position></Column0><Column1 ID=""DescOperario""><Caption>Desc Operario</Caption><DataMember>DescOperario</DataMember><Key>DescOperario</Key><Position>1</Position></Column1><Column2 ID=""Telefono""><Caption>Telefono</Caption><DataMember>Telefono</DataMember><Key>Telefono</Key><Position>2</Position></Column2><Column3 ID=""HorasReal""><Caption>Horas Real</Caption><DataMember>HorasReal</DataMember><Key>HorasReal</Key><Position>3</Position></Column3><Column4 ID=""IDObra""><Caption>IDObra</Caption><DataMember>IDObra</DataMember><Key>IDObra</Key><Position>4</Position><Visible>False</Visible></Column4></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridRecursos.DesignTimeLayout = GridRecursos_Layout
        Dim GridSegurosArticulos_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridSegurosArticulos_Layout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Tipo""><Caption>Tipo</Caption><DataMember>Tipo</DataMember><Key>Tipo</Key><Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""IDArticulo""><Caption>IDArticulo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>1</Position></Column1><Column2 ID=""DescArticulo""><Caption>Desc Articulo</Caption><DataMember>DescArticulo</DataMember><Key>DescArticulo</Key><Position>2</Position></Column2><Column3 ID=""TipoFactAlquiler""><Caption>Tipo Fact Alquiler</Caption><DataMember>TipoFactAlquiler</DataMember><Key>TipoFactAlquiler</Key><Position>3</Position></Column3><Column4 ID=""Precio""><Caption>Precio</Caption><DataMember>Precio</DataMember><Key>Precio</Key><Position>4</Position></Column4><Column5 ID=""Dto1""><Caption>Dto1</Caption><DataMember>Dto1</DataMember><Key>Dto1</Key><Position>5</Position></Column5><Column6 ID=""Dto2""><Caption>Dto2</Caption><DataMember>Dto2</DataMember><Key>Dto2</Key><Position>6</Position></Column6><Column7 ID=""Dto3""><Caption>Dto3</Caption><DataMember>Dto3</DataMember><Key>Dto3</Key><Position>7</Position></Column7><Column8 ID=""UDValoracion""><Caption>UDValoracion</Caption><DataMember>UDValoracion</DataMember><Key>UDValoracion</Key><Position>8</Position></Column8><Column9 ID=""Orden""><Caption>Orden</Caption><DataMember>Orden</DataMember><Key>Orden</Key><Position>9</Position></Column9><Column10 ID=""SinDtoEnAlquiler""><Caption>Sin Dto En Alquiler</Caption><DataMember>SinDtoEnAlquiler</DataMember><Key>SinDtoEnAlquiler</Key><Position>10</Position></Column10><Column11 ID=""Especial""><Caption>Especial</Caption><DataMember>Especial</DataMember><Key>Especial</Key><Position>11</Position></Column11><Column12 ID=""IDObra""><Caption>IDObra</Caption><DataMember>IDObra</DataMember><Key>IDObra</Key><Position>12</Position><Visible>False</Visible></Column12></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridSegurosArticulos.DesignTimeLayout = GridSegurosArticulos_Layout
        Dim GridSegurosDtos_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridSegurosDtos_Layout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Tipo""><Caption>Tipo</Caption><DataMember>Tipo</DataMember><Key>Tipo</Key><Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""TipoDato""><Caption>Tipo Dato</Caption><DataMember>TipoDato</DataMember><Key>TipoDato</Key><Position>1</Position></Column1><Column2 ID=""IDTipo""><Caption>IDTipo</Caption><DataMember>IDTipo</DataMember><Key>IDTipo</Key><Position>2</Position></Column2><Column3 ID=""DescTipo""><Caption>Desc Tipo</Caption><DataMember>DescTipo</DataMember><Key>DescTipo</Key><Position>3</Position></Column3><Column4 ID=""IDFamilia""><Caption>IDFamilia</Caption><DataMember>IDFamilia</DataMember><Key>IDFamilia</Key><Position>4</Position></Column4><Column5 ID=""DescFamilia""><Caption>Desc Familia</Caption><DataMember>DescFamilia</DataMember><Key>DescFamilia</Key><Position>5</Position></Column5><Column6 ID=""Dto1""><Caption>Dto1</Caption><DataMember>Dto1</DataMember><Key>Dto1</Key><Position>6</Position></Column6><Column7 ID=""Dto2""><Caption>Dto2</Caption><DataMember>Dto2</DataMember><Key>Dto2</Key><Position>7</Position></Column7><Column8 ID=""Dto3""><Caption>Dto3</Caption><DataMember>Dto3</DataMember><Key>Dto3</Key><Position>8</Position></Column8><Column9 ID=""Orden""><Caption>Orden</Caption><DataMember>Orden</DataMember><Key>Orden</Key><Position>9</Position></Column9><Column10 ID=""IDObra""><Caption>IDObra</Caption><DataMember>IDObra</DataMember><Key>IDObra</Key><Position>10</Position><Visible>False</Visible></Column10></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridSegurosDtos.DesignTimeLayout = GridSegurosDtos_Layout
        Dim GridSeguros_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridSeguros_Layout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Tipo""><Caption>Tipo</Caption><DataMember>Tipo</DataMember><Key>Tipo</Key><Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""TipoDato""><Caption>Tipo Dato</Caption><DataMember>TipoDato</DataMember><Key>TipoDato</Key><Position>1</Position></Column1><Column2 ID=""IDArticulo""><Caption>IDArticulo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>2</Position></Column2><Column3 ID=""IDTipo""><Caption>IDTipo</Caption><DataMember>IDTipo</DataMember><Key>IDTipo</Key><Position>3</Position></Column3><Column4 ID=""IDFamilia""><Caption>IDFamilia</Caption><DataMember>IDFamilia</DataMember><Key>IDFamilia</Key><Position>4</Position></Column4><Column5 ID=""IDArticuloFactura""><Caption>IDArticulo Factura</Caption><DataMember>IDArticuloFactura</DataMember><Key>IDArticuloFactura</Key><Position>5</Position></Column5><Column6 ID=""PorcentajeSeguro""><Caption>Porcentaje Seguro</Caption><DataMember>PorcentajeSeguro</DataMember><Key>PorcentajeSeguro</Key><Position>6</Position></Column6><Column7 ID=""ImporteFijo""><Caption>Importe Fijo</Caption><DataMember>ImporteFijo</DataMember><Key>ImporteFijo</Key><Position>7</Position></Column7><Column8 ID=""PrecioSeguroFactAlquiler""><Caption>Precio Seguro Fact Alquiler</Caption><DataMember>PrecioSeguroFactAlquiler</DataMember><Key>PrecioSeguroFactAlquiler</Key><Position>8</Position></Column8><Column9 ID=""TipoCalculoSeguro""><Caption>Tipo Calculo Seguro</Caption><DataMember>TipoCalculoSeguro</DataMember><Key>TipoCalculoSeguro</Key><Position>9</Position></Column9><Column10 ID=""Orden""><Caption>Orden</Caption><DataMember>Orden</DataMember><Key>Orden</Key><Position>10</Position></Column10><Column11 ID=""IDObra""><Caption>IDObra</Caption><DataMember>IDObra</DataMember><Key>IDObra</Key><Position>11</Position><Visible>False</Visible></Column11></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridSeguros.DesignTimeLayout = GridSeguros_Layout
        Dim GridSegurosTarifas_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridSegurosTarifas_Layout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Tipo""><Caption>Tipo</Caption><DataMember>Tipo</DataMember><Key>Tipo</Key><Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""IDTarifa""><Caption>IDTarifa</Caption><DataMember>IDTarifa</DataMember><Key>IDTarifa</Key><Position>1</Position></Column1><Column2 ID=""DescTarifa""><Caption>Desc Tarifa</Caption><DataMember>DescTarifa</DataMember><Key>DescTarifa</Key><Position>2</Position></Column2><Column3 ID=""Orden""><Caption>Orden</Caption><DataMember>Orden</DataMember><Key>Orden</Key><Position>3</Position></Column3><Column4 ID=""IDObra""><Caption>IDObra</Caption><DataMember>IDObra</DataMember><Key>IDObra</Key><Position>4</Position><Visible>False</Visible></Column4></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridSegurosTarifas.DesignTimeLayout = GridSegurosTarifas_Layout
        Dim GridSegurosExcesoContadores_Layout As New Janus.Windows.GridEX.GridEXLayout
        GridSegurosExcesoContadores_Layout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Tipo""><Caption>Tipo</Caption><DataMember>Tipo</DataMember><Key>Tipo</Key><Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""TipoDato""><Caption>Tipo Dato</Caption><DataMember>TipoDato</DataMember><Key>TipoDato</Key><Position>1</Position></Column1><Column2 ID=""IDArticulo""><Caption>IDArticulo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>2</Position></Column2><Column3 ID=""IDTipo""><Caption>IDTipo</Caption><DataMember>IDTipo</DataMember><Key>IDTipo</Key><Position>3</Position></Column3><Column4 ID=""IDFamilia""><Caption>IDFamilia</Caption><DataMember>IDFamilia</DataMember><Key>IDFamilia</Key><Position>4</Position></Column4><Column5 ID=""PorcentajeSeguro""><Caption>Porcentaje Seguro</Caption><DataMember>PorcentajeSeguro</DataMember><Key>PorcentajeSeguro</Key><Position>5</Position></Column5><Column6 ID=""ImporteFijo""><Caption>Importe Fijo</Caption><DataMember>ImporteFijo</DataMember><Key>ImporteFijo</Key><Position>6</Position></Column6><Column7 ID=""PrecioSeguroFactAlquiler""><Caption>Precio Seguro Fact Alquiler</Caption><DataMember>PrecioSeguroFactAlquiler</DataMember><Key>PrecioSeguroFactAlquiler</Key><Position>7</Position></Column7><Column8 ID=""TipoCalculoSeguro""><Caption>Tipo Calculo Seguro</Caption><DataMember>TipoCalculoSeguro</DataMember><Key>TipoCalculoSeguro</Key><Position>8</Position></Column8><Column9 ID=""Orden""><Caption>Orden</Caption><DataMember>Orden</DataMember><Key>Orden</Key><Position>9</Position></Column9><Column10 ID=""IDObra""><Caption>IDObra</Caption><DataMember>IDObra</DataMember><Key>IDObra</Key><Position>10</Position><Visible>False</Visible></Column10></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridSegurosExcesoContadores.DesignTimeLayout = GridSegurosExcesoContadores_Layout
        Me.lblBloqueado.Visible = False
        Me.txtIDEmpresa.Visible = False
        Me.pnlVerTrabajosGrid.Visible = False
        Me.txtPedidoClienteAbierto.Visible = False
        Me.TvwTrabajos.HideSelection = False
        Me.OpenDialog1.DefaultExt = "*.*"
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(800, 640)
        Me.EntityName = "ObraCabecera"
        Me.Name = "MntoAlquiler"
        Me.NavigationFields = "NObra"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtNObra})
        Me.Text = "Alquileres"
        Me.ViewName = "vFrmMntoAlquiler"
        Me.MainPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

End Class
