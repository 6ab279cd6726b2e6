Option Compare Text

Partial Class MntoFichaTrabajador
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim cmbTipoDocIdentidad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIDEstadoCivil_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoFichaTrabajador))
        Me.ulDescPaisNcto = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulDescPais = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtIDOperario = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.lblApellidos = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtApellidos = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNombre = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNombre = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDNI2 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIDoperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDocumento2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabOperario = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageCabecera = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlDatosGeneralesTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraDatosPersonales = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtDNI = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbTipoDocIdentidad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblTipoDocIdent = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPorcentaje2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbGrado1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblIDDiscapacidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescDiscapacidad = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDDiscapacidad = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblGrado1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbNHijos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cmbIDEstadoCivil = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblIDEstadoCivil = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNHijos = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdPaisNacimiento = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtSufijoNSS = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtNSS = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtPrefijoNSS = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNSS = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbSexo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEdad = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulEdad = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.clbFechaNacimiento = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.txtLugarNacimiento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblLugarNacimiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaNacimiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSexo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIdPaisNacimiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraSituacionActual = New Cyrinex.Expertis.Engine.UI.Frame
        Me.clbFechaAlta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxCalendarioRef = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblCalendarioRef = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbDescOficio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdOficio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescSituacionDetalle = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdSituacionDetalle = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescSituacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdSituacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdSituacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIdSituacionDetalle = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOficio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescSeccion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDSeccion1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDEmpresa1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaAlta = New Cyrinex.Expertis.Engine.UI.Label
        Me.PicFoto = New System.Windows.Forms.PictureBox
        Me.lblInfoTrabajador = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblInfoOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraCarnet = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmbIDCarnet = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.chbVehiculoAdaptado = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chbVehiculoPropio = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chbCarnetConducir = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblIDCarnet = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraDatosContacto = New Cyrinex.Expertis.Engine.UI.Frame
        Me.advPoblacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advCodPostal = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCP = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDPais = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtEmail = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTelefono3 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTelefono2 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTelefono = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTelefono = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEmail = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCandidato = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCandidato1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCandidato2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageDiscapacidad = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlDatosDiscapacidad = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbIDColectivo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblIDColectivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.chbCertificado = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblPorcentaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDiscapacidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblGrado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaCertificado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaRenovacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDiagnostico = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescDiscapacidad2 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cbxFechaRenovacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaCertificado = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ntbGrado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.advIdDiscapacidad2 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtDiagnosticoDiscapacidad = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCertificado = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPagePersonaContacto = New Janus.Windows.UI.Tab.UITabPage
        Me.GridPersContacto = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagePerfil = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPerfilProfesional = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageIdiomas = New Janus.Windows.UI.Tab.UITabPage
        Me.GridPerfilIdiomas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPageNivelAcademico = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlEstudios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridEstudios = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnllblEstudios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblEstudios = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pnlFormacionNR = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridFormacionNR = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnllblFormacionNR = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblFormacionNoReglada = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageExperiencia = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlExperiencia = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridExperiencia = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnllblExperiencia = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblExperiencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageFormacion = New Janus.Windows.UI.Tab.UITabPage
        Me.GridFormacion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageContratos = New Janus.Windows.UI.Tab.UITabPage
        Me.TabDatosContrato = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageDetalleContrato = New Janus.Windows.UI.Tab.UITabPage
        Me.TabDetallesContrato = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageSustituye = New Janus.Windows.UI.Tab.UITabPage
        Me.lblInformacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblInfoITAbierta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescOperarioSustituye = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdOperarioSustituye = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDatosSituacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulDescCategoriaLaboral = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblCategoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxCausa = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblCausa = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSustituyeA = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageSubvencion = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlSubvencionTexto = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtTextoSubvencion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlSubvencionTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTextoSubvencion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescSubvencion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdSubvencion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdSubvencion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFinSubvencion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFinSubvencion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxInicioSubvencion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblInicioSubvencion = New Cyrinex.Expertis.Engine.UI.Label
        Me.chkVigenteSubvencion = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.TabPageSS = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlOtrosDatos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chbImprimido = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chbTramitadoSS = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chbEnviadoSS = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.pnlSituacionContrato = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulDescSituacionDetalle2 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdSituacionDetalle2 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescSituacion2 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdSituacion2 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdSituacion2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIdSituacionDetalle2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSalario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDCategoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.chbBajoRendimiento = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ulDescCategoria = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDCategoria = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ntbSalario = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.pnlFichaContrato = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chkContratoActivo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblNumDiasContrato = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDiasContrato = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblPorcReduccionJornada = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbReduccionJornada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblReduccionJornada = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescOficioContrato = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDOficioContrato = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblOficioContrato = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaFinContrato = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaInicioContrato = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFin = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescContratoInem = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdContratoInem = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdContratoInem = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaIngresoContrato = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaIngreso = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescSeccionContrato = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDSeccionContrato = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescEmpresaContrato = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDEmpresaContrato = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescEstado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.chbSubvencionado = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkSustitucion = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FraBajaContrato = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxIDTipoBaja = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoBaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTextoBaja = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTextoBaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxCausaBaja = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblCausaBaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaBajaContrato = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaBajaContrato = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDuracionContrato = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ulDescContratoSS = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDContratoSS = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDContratoSS = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRazonContrato = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDuracionContrato = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDEstado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtRazonContrato = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabPageExcedencias = New Janus.Windows.UI.Tab.UITabPage
        Me.GridExcedencias = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageContratoAnotaciones = New Janus.Windows.UI.Tab.UITabPage
        Me.GridAnotacionesContrato = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageHistorial = New Janus.Windows.UI.Tab.UITabPage
        Me.GridHistorial = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.GridContratos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageAbsentismo = New Janus.Windows.UI.Tab.UITabPage
        Me.TabAbsentismo = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageIT = New Janus.Windows.UI.Tab.UITabPage
        Me.GridIT = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageSanciones = New Janus.Windows.UI.Tab.UITabPage
        Me.GridSanciones = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageReconocimientos = New Janus.Windows.UI.Tab.UITabPage
        Me.GridReconocimientos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageSeguimiento = New Janus.Windows.UI.Tab.UITabPage
        Me.GridSeguimiento = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageSatisfaccion = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlResultadoEncuesta = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridResultadoEncuesta = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnllblResultadoEncuesta = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblResultadoEncuesta = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pnlDimensiones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridDimension = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnllblDimensiones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblDimensiones = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.pnlEncuesta = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridEncuesta = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnllblEncuesta = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblEncuesta = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPagePanelesAux = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlResumenContrato = New Cyrinex.Expertis.Engine.UI.Panel
        Me.CtlContrato2 = New Cyrinex.Expertis.Application.ERP.RH.ctlContrato
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
        Me.btnFiltro = New Janus.Windows.UI.CommandBars.UICommand("btnFiltro")
        Me.btnTrabajadores1 = New Janus.Windows.UI.CommandBars.UICommand("btnTrabajadores")
        Me.btnCandidatos1 = New Janus.Windows.UI.CommandBars.UICommand("btnCandidatos")
        Me.btnTodos1 = New Janus.Windows.UI.CommandBars.UICommand("btnTodos")
        Me.Separator6 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.btnFilterPanelContratos1 = New Janus.Windows.UI.CommandBars.UICommand("btnFilterPanelContratos")
        Me.btnClearFilterPanelContratos1 = New Janus.Windows.UI.CommandBars.UICommand("btnClearFilterPanelContratos")
        Me.btnTrabajadores = New Janus.Windows.UI.CommandBars.UICommand("btnTrabajadores")
        Me.btnCandidatos = New Janus.Windows.UI.CommandBars.UICommand("btnCandidatos")
        Me.btnTodos = New Janus.Windows.UI.CommandBars.UICommand("btnTodos")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.TipoFiltro = New Janus.Windows.UI.CommandBars.UICommand("TipoFiltro")
        Me.btnFilterPanelContratos = New Janus.Windows.UI.CommandBars.UICommand("btnFilterPanelContratos")
        Me.btnClearFilterPanelContratos = New Janus.Windows.UI.CommandBars.UICommand("btnClearFilterPanelContratos")
        Me.btnFiltro1 = New Janus.Windows.UI.CommandBars.UICommand("btnFiltro")
        Me.TipoFiltro1 = New Janus.Windows.UI.CommandBars.UICommand("TipoFiltro")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        CType(Me.TabOperario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabOperario.SuspendLayout()
        Me.TabPageCabecera.SuspendLayout()
        Me.pnlDatosGeneralesTop.SuspendLayout()
        Me.FraDatosPersonales.SuspendLayout()
        CType(Me.cmbTipoDocIdentidad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDEstadoCivil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSexo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraSituacionActual.SuspendLayout()
        CType(Me.cbxCalendarioRef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraCarnet.SuspendLayout()
        CType(Me.cmbIDCarnet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraDatosContacto.SuspendLayout()
        Me.TabPageDiscapacidad.SuspendLayout()
        Me.pnlDatosDiscapacidad.SuspendLayout()
        CType(Me.cmbIDColectivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePersonaContacto.SuspendLayout()
        CType(Me.GridPersContacto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePerfil.SuspendLayout()
        CType(Me.TabPerfilProfesional, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPerfilProfesional.SuspendLayout()
        Me.TabPageIdiomas.SuspendLayout()
        CType(Me.GridPerfilIdiomas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageNivelAcademico.SuspendLayout()
        Me.pnlEstudios.SuspendLayout()
        CType(Me.GridEstudios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnllblEstudios.SuspendLayout()
        Me.pnlFormacionNR.SuspendLayout()
        CType(Me.GridFormacionNR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnllblFormacionNR.SuspendLayout()
        Me.TabPageExperiencia.SuspendLayout()
        Me.pnlExperiencia.SuspendLayout()
        CType(Me.GridExperiencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnllblExperiencia.SuspendLayout()
        Me.TabPageFormacion.SuspendLayout()
        CType(Me.GridFormacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageContratos.SuspendLayout()
        CType(Me.TabDatosContrato, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDatosContrato.SuspendLayout()
        Me.TabPageDetalleContrato.SuspendLayout()
        CType(Me.TabDetallesContrato, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDetallesContrato.SuspendLayout()
        Me.TabPageSustituye.SuspendLayout()
        CType(Me.cbxCausa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageSubvencion.SuspendLayout()
        Me.pnlSubvencionTexto.SuspendLayout()
        Me.pnlSubvencionTop.SuspendLayout()
        Me.TabPageSS.SuspendLayout()
        Me.pnlOtrosDatos.SuspendLayout()
        Me.pnlSituacionContrato.SuspendLayout()
        Me.pnlFichaContrato.SuspendLayout()
        Me.FraBajaContrato.SuspendLayout()
        CType(Me.cbxIDTipoBaja, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxCausaBaja, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageExcedencias.SuspendLayout()
        CType(Me.GridExcedencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageContratoAnotaciones.SuspendLayout()
        CType(Me.GridAnotacionesContrato, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageHistorial.SuspendLayout()
        CType(Me.GridHistorial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridContratos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageAbsentismo.SuspendLayout()
        CType(Me.TabAbsentismo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAbsentismo.SuspendLayout()
        Me.TabPageIT.SuspendLayout()
        CType(Me.GridIT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageSanciones.SuspendLayout()
        CType(Me.GridSanciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageReconocimientos.SuspendLayout()
        CType(Me.GridReconocimientos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageSeguimiento.SuspendLayout()
        CType(Me.GridSeguimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageSatisfaccion.SuspendLayout()
        Me.pnlResultadoEncuesta.SuspendLayout()
        CType(Me.GridResultadoEncuesta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnllblResultadoEncuesta.SuspendLayout()
        Me.pnlDimensiones.SuspendLayout()
        CType(Me.GridDimension, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnllblDimensiones.SuspendLayout()
        Me.pnlEncuesta.SuspendLayout()
        CType(Me.GridEncuesta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnllblEncuesta.SuspendLayout()
        Me.TabPagePanelesAux.SuspendLayout()
        Me.pnlResumenContrato.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator4, Me.btnFiltro1, Me.TipoFiltro1})
        Me.ToolBar.Size = New System.Drawing.Size(752, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.btnFiltro, Me.btnTrabajadores, Me.btnCandidatos, Me.btnTodos, Me.TipoFiltro, Me.btnFilterPanelContratos, Me.btnClearFilterPanelContratos})
        '
        'GoFirst
        '
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        '
        'GoPrevious
        '
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        '
        'GoNext
        '
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        '
        'Delete
        '
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        '
        'Ok
        '
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        '
        'Print
        '
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Search
        '
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        '
        'Find
        '
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        '
        'Requery
        '
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabOperario)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Size = New System.Drawing.Size(744, 594)
        '
        'ulDescPaisNcto
        '
        Me.TryDataBinding(Me.ulDescPaisNcto, New System.Windows.Forms.Binding("Text", Me.advIdPaisNacimiento, "DescPais", True))
        Me.ulDescPaisNcto.Location = New System.Drawing.Point(552, 63)
        Me.ulDescPaisNcto.Name = "ulDescPaisNcto"
        Me.ulDescPaisNcto.Size = New System.Drawing.Size(168, 23)
        Me.ulDescPaisNcto.TabIndex = 91
        '
        'ulDescPais
        '
        Me.TryDataBinding(Me.ulDescPais, New System.Windows.Forms.Binding("Text", Me.advIDPais, "DescPais", True))
        Me.ulDescPais.Location = New System.Drawing.Point(588, 21)
        Me.ulDescPais.Name = "ulDescPais"
        Me.ulDescPais.Size = New System.Drawing.Size(134, 24)
        Me.ulDescPais.TabIndex = 25
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.txtIDOperario)
        Me.pnlTop.Controls.Add(Me.lblApellidos)
        Me.pnlTop.Controls.Add(Me.txtApellidos)
        Me.pnlTop.Controls.Add(Me.lblNombre)
        Me.pnlTop.Controls.Add(Me.txtNombre)
        Me.pnlTop.Controls.Add(Me.txtDNI2)
        Me.pnlTop.Controls.Add(Me.lblIDoperario)
        Me.pnlTop.Controls.Add(Me.lblDocumento2)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(744, 32)
        Me.pnlTop.TabIndex = 0
        '
        'txtIDOperario
        '
        Me.TryDataBinding(Me.txtIDOperario, New System.Windows.Forms.Binding("Text", Me, "IDOperario", True))
        Me.txtIDOperario.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDOperario.Location = New System.Drawing.Point(68, 4)
        Me.txtIDOperario.Name = "txtIDOperario"
        Me.txtIDOperario.ReadOnly = True
        Me.txtIDOperario.Size = New System.Drawing.Size(88, 23)
        Me.txtIDOperario.TabIndex = 0
        '
        'lblApellidos
        '
        Me.lblApellidos.Location = New System.Drawing.Point(343, 10)
        Me.lblApellidos.Name = "lblApellidos"
        Me.lblApellidos.Size = New System.Drawing.Size(58, 13)
        Me.lblApellidos.TabIndex = 9
        Me.lblApellidos.Text = "Apellidos"
        '
        'txtApellidos
        '
        Me.TryDataBinding(Me.txtApellidos, New System.Windows.Forms.Binding("Text", Me, "Apellidos", True))
        Me.txtApellidos.DisabledBackColor = System.Drawing.Color.White
        Me.txtApellidos.Location = New System.Drawing.Point(407, 6)
        Me.txtApellidos.Name = "txtApellidos"
        Me.txtApellidos.Size = New System.Drawing.Size(185, 21)
        Me.txtApellidos.TabIndex = 2
        '
        'lblNombre
        '
        Me.lblNombre.Location = New System.Drawing.Point(159, 9)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(52, 13)
        Me.lblNombre.TabIndex = 10
        Me.lblNombre.Text = "Nombre"
        '
        'txtNombre
        '
        Me.TryDataBinding(Me.txtNombre, New System.Windows.Forms.Binding("Text", Me, "Nombre", True))
        Me.txtNombre.DisabledBackColor = System.Drawing.Color.White
        Me.txtNombre.Location = New System.Drawing.Point(215, 6)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(121, 21)
        Me.txtNombre.TabIndex = 1
        '
        'txtDNI2
        '
        Me.TryDataBinding(Me.txtDNI2, New System.Windows.Forms.Binding("Text", Me, "DNI", True))
        Me.txtDNI2.DisabledBackColor = System.Drawing.Color.White
        Me.txtDNI2.Location = New System.Drawing.Point(627, 5)
        Me.txtDNI2.Name = "txtDNI2"
        Me.txtDNI2.Size = New System.Drawing.Size(112, 21)
        Me.txtDNI2.TabIndex = 3
        '
        'lblIDoperario
        '
        Me.lblIDoperario.Location = New System.Drawing.Point(8, 9)
        Me.lblIDoperario.Name = "lblIDoperario"
        Me.lblIDoperario.Size = New System.Drawing.Size(57, 13)
        Me.lblIDoperario.TabIndex = 0
        Me.lblIDoperario.Text = "Operario"
        '
        'lblDocumento2
        '
        Me.lblDocumento2.Location = New System.Drawing.Point(596, 9)
        Me.lblDocumento2.Name = "lblDocumento2"
        Me.lblDocumento2.Size = New System.Drawing.Size(33, 13)
        Me.lblDocumento2.TabIndex = 2
        Me.lblDocumento2.Text = "Doc."
        '
        'TabOperario
        '
        Me.TabOperario.BackColor = System.Drawing.Color.White
        Me.TabOperario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabOperario.Location = New System.Drawing.Point(0, 32)
        Me.TabOperario.Name = "TabOperario"
        Me.TabOperario.Size = New System.Drawing.Size(744, 562)
        Me.TabOperario.TabIndex = 4
        Me.TabOperario.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageCabecera, Me.TabPageDiscapacidad, Me.TabPagePersonaContacto, Me.TabPagePerfil, Me.TabPageFormacion, Me.TabPageContratos, Me.TabPageAbsentismo, Me.TabPageReconocimientos, Me.TabPageSeguimiento, Me.TabPageSatisfaccion, Me.TabPagePanelesAux})
        Me.TabOperario.UseThemes = True
        '
        'TabPageCabecera
        '
        Me.TabPageCabecera.Controls.Add(Me.pnlDatosGeneralesTop)
        Me.TabPageCabecera.Controls.Add(Me.lblCandidato)
        Me.TabPageCabecera.Controls.Add(Me.lblCandidato1)
        Me.TabPageCabecera.Controls.Add(Me.lblCandidato2)
        Me.TabPageCabecera.Key = "DatosGenerales"
        Me.TabPageCabecera.Location = New System.Drawing.Point(1, 21)
        Me.TabPageCabecera.Name = "TabPageCabecera"
        Me.TabPageCabecera.Size = New System.Drawing.Size(742, 540)
        Me.TabPageCabecera.TabStop = True
        Me.TabPageCabecera.Text = "Datos Generales"
        '
        'pnlDatosGeneralesTop
        '
        Me.pnlDatosGeneralesTop.Controls.Add(Me.FraDatosPersonales)
        Me.pnlDatosGeneralesTop.Controls.Add(Me.FraSituacionActual)
        Me.pnlDatosGeneralesTop.Controls.Add(Me.PicFoto)
        Me.pnlDatosGeneralesTop.Controls.Add(Me.lblInfoTrabajador)
        Me.pnlDatosGeneralesTop.Controls.Add(Me.lblInfoOperario)
        Me.pnlDatosGeneralesTop.Controls.Add(Me.FraCarnet)
        Me.pnlDatosGeneralesTop.Controls.Add(Me.FraDatosContacto)
        Me.pnlDatosGeneralesTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDatosGeneralesTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlDatosGeneralesTop.Name = "pnlDatosGeneralesTop"
        Me.pnlDatosGeneralesTop.Size = New System.Drawing.Size(742, 538)
        Me.pnlDatosGeneralesTop.TabIndex = 5
        '
        'FraDatosPersonales
        '
        Me.FraDatosPersonales.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FraDatosPersonales.Controls.Add(Me.txtDNI)
        Me.FraDatosPersonales.Controls.Add(Me.lblDocumento)
        Me.FraDatosPersonales.Controls.Add(Me.cmbTipoDocIdentidad)
        Me.FraDatosPersonales.Controls.Add(Me.LblTipoDocIdent)
        Me.FraDatosPersonales.Controls.Add(Me.lblPorcentaje2)
        Me.FraDatosPersonales.Controls.Add(Me.ntbGrado1)
        Me.FraDatosPersonales.Controls.Add(Me.lblIDDiscapacidad)
        Me.FraDatosPersonales.Controls.Add(Me.ulDescDiscapacidad)
        Me.FraDatosPersonales.Controls.Add(Me.advIDDiscapacidad)
        Me.FraDatosPersonales.Controls.Add(Me.lblGrado1)
        Me.FraDatosPersonales.Controls.Add(Me.ntbNHijos)
        Me.FraDatosPersonales.Controls.Add(Me.cmbIDEstadoCivil)
        Me.FraDatosPersonales.Controls.Add(Me.lblIDEstadoCivil)
        Me.FraDatosPersonales.Controls.Add(Me.lblNHijos)
        Me.FraDatosPersonales.Controls.Add(Me.ulDescPaisNcto)
        Me.FraDatosPersonales.Controls.Add(Me.advIdPaisNacimiento)
        Me.FraDatosPersonales.Controls.Add(Me.txtSufijoNSS)
        Me.FraDatosPersonales.Controls.Add(Me.txtNSS)
        Me.FraDatosPersonales.Controls.Add(Me.txtPrefijoNSS)
        Me.FraDatosPersonales.Controls.Add(Me.lblNSS)
        Me.FraDatosPersonales.Controls.Add(Me.cmbSexo)
        Me.FraDatosPersonales.Controls.Add(Me.lblEdad)
        Me.FraDatosPersonales.Controls.Add(Me.ulEdad)
        Me.FraDatosPersonales.Controls.Add(Me.clbFechaNacimiento)
        Me.FraDatosPersonales.Controls.Add(Me.txtLugarNacimiento)
        Me.FraDatosPersonales.Controls.Add(Me.lblLugarNacimiento)
        Me.FraDatosPersonales.Controls.Add(Me.lblFechaNacimiento)
        Me.FraDatosPersonales.Controls.Add(Me.lblSexo)
        Me.FraDatosPersonales.Controls.Add(Me.lblIdPaisNacimiento)
        Me.FraDatosPersonales.Location = New System.Drawing.Point(6, 161)
        Me.FraDatosPersonales.Name = "FraDatosPersonales"
        Me.FraDatosPersonales.Size = New System.Drawing.Size(732, 146)
        Me.FraDatosPersonales.TabIndex = 15
        Me.FraDatosPersonales.TabStop = False
        Me.FraDatosPersonales.Text = "Datos Personales"
        '
        'txtDNI
        '
        Me.TryDataBinding(Me.txtDNI, New System.Windows.Forms.Binding("Text", Me, "DNI", True))
        Me.txtDNI.DisabledBackColor = System.Drawing.Color.White
        Me.txtDNI.Location = New System.Drawing.Point(480, 16)
        Me.txtDNI.Name = "txtDNI"
        Me.txtDNI.Size = New System.Drawing.Size(112, 21)
        Me.txtDNI.TabIndex = 1
        '
        'lblDocumento
        '
        Me.lblDocumento.Location = New System.Drawing.Point(368, 20)
        Me.lblDocumento.Name = "lblDocumento"
        Me.lblDocumento.Size = New System.Drawing.Size(72, 13)
        Me.lblDocumento.TabIndex = 184
        Me.lblDocumento.Text = "Documento"
        '
        'cmbTipoDocIdentidad
        '
        Me.cmbTipoDocIdentidad.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.cmbTipoDocIdentidad, New System.Windows.Forms.Binding("Value", Me, "TipoDocIdentidad", True))
        cmbTipoDocIdentidad_DesignTimeLayout.LayoutString = resources.GetString("cmbTipoDocIdentidad_DesignTimeLayout.LayoutString")
        Me.cmbTipoDocIdentidad.DesignTimeLayout = cmbTipoDocIdentidad_DesignTimeLayout
        Me.cmbTipoDocIdentidad.DisabledBackColor = System.Drawing.Color.White
        Me.cmbTipoDocIdentidad.DisplayMember = "Text"
        Me.cmbTipoDocIdentidad.Location = New System.Drawing.Point(118, 17)
        Me.cmbTipoDocIdentidad.Name = "cmbTipoDocIdentidad"
        Me.cmbTipoDocIdentidad.SelectedIndex = -1
        Me.cmbTipoDocIdentidad.SelectedItem = Nothing
        Me.cmbTipoDocIdentidad.Size = New System.Drawing.Size(176, 21)
        Me.cmbTipoDocIdentidad.TabIndex = 0
        Me.cmbTipoDocIdentidad.ValueMember = "Value"
        '
        'LblTipoDocIdent
        '
        Me.LblTipoDocIdent.Location = New System.Drawing.Point(8, 21)
        Me.LblTipoDocIdent.Name = "LblTipoDocIdent"
        Me.LblTipoDocIdent.Size = New System.Drawing.Size(100, 13)
        Me.LblTipoDocIdent.TabIndex = 183
        Me.LblTipoDocIdent.Text = "Tipo Documento"
        Me.LblTipoDocIdent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPorcentaje2
        '
        Me.lblPorcentaje2.Location = New System.Drawing.Point(710, 117)
        Me.lblPorcentaje2.Name = "lblPorcentaje2"
        Me.lblPorcentaje2.Size = New System.Drawing.Size(19, 13)
        Me.lblPorcentaje2.TabIndex = 103
        Me.lblPorcentaje2.Text = "%"
        '
        'ntbGrado1
        '
        Me.TryDataBinding(Me.ntbGrado1, New System.Windows.Forms.Binding("Value", Me, "Grado", True))
        Me.ntbGrado1.DisabledBackColor = System.Drawing.Color.White
        Me.ntbGrado1.Location = New System.Drawing.Point(626, 113)
        Me.ntbGrado1.Name = "ntbGrado1"
        Me.ntbGrado1.Size = New System.Drawing.Size(80, 21)
        Me.ntbGrado1.TabIndex = 13
        '
        'lblIDDiscapacidad
        '
        Me.lblIDDiscapacidad.Location = New System.Drawing.Point(8, 118)
        Me.lblIDDiscapacidad.Name = "lblIDDiscapacidad"
        Me.lblIDDiscapacidad.Size = New System.Drawing.Size(82, 13)
        Me.lblIDDiscapacidad.TabIndex = 101
        Me.lblIDDiscapacidad.Text = "Discapacidad"
        '
        'ulDescDiscapacidad
        '
        Me.TryDataBinding(Me.ulDescDiscapacidad, New System.Windows.Forms.Binding("Text", Me.advIDDiscapacidad, "DescDiscapacidad", True))
        Me.ulDescDiscapacidad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.ulDescDiscapacidad.Location = New System.Drawing.Point(194, 113)
        Me.ulDescDiscapacidad.Name = "ulDescDiscapacidad"
        Me.ulDescDiscapacidad.Size = New System.Drawing.Size(368, 23)
        Me.ulDescDiscapacidad.TabIndex = 99
        '
        'advIDDiscapacidad
        '
        Me.TryDataBinding(Me.advIDDiscapacidad, New System.Windows.Forms.Binding("Text", Me, "IDDiscapacidad", True))
        Me.advIDDiscapacidad.DisabledBackColor = System.Drawing.Color.White
        Me.advIDDiscapacidad.EntityName = "RHTipoDiscapacidad"
        Me.advIDDiscapacidad.Location = New System.Drawing.Point(118, 113)
        Me.advIDDiscapacidad.Name = "advIDDiscapacidad"
        Me.advIDDiscapacidad.PrimaryDataFields = "IDDiscapacidad"
        Me.advIDDiscapacidad.SecondaryDataFields = "IDDiscapacidad"
        Me.advIDDiscapacidad.Size = New System.Drawing.Size(70, 23)
        Me.advIDDiscapacidad.TabIndex = 12
        '
        'lblGrado1
        '
        Me.lblGrado1.Location = New System.Drawing.Point(578, 117)
        Me.lblGrado1.Name = "lblGrado1"
        Me.lblGrado1.Size = New System.Drawing.Size(42, 13)
        Me.lblGrado1.TabIndex = 102
        Me.lblGrado1.Text = "Grado"
        '
        'ntbNHijos
        '
        Me.TryDataBinding(Me.ntbNHijos, New System.Windows.Forms.Binding("Value", Me, "NHijos", True))
        Me.ntbNHijos.DecimalDigits = 0
        Me.ntbNHijos.DisabledBackColor = System.Drawing.Color.White
        Me.ntbNHijos.Location = New System.Drawing.Point(309, 89)
        Me.ntbNHijos.Name = "ntbNHijos"
        Me.ntbNHijos.Size = New System.Drawing.Size(32, 21)
        Me.ntbNHijos.TabIndex = 9
        '
        'cmbIDEstadoCivil
        '
        Me.TryDataBinding(Me.cmbIDEstadoCivil, New System.Windows.Forms.Binding("Value", Me, "IDEstadoCivil", True))
        cmbIDEstadoCivil_DesignTimeLayout.LayoutString = resources.GetString("cmbIDEstadoCivil_DesignTimeLayout.LayoutString")
        Me.cmbIDEstadoCivil.DesignTimeLayout = cmbIDEstadoCivil_DesignTimeLayout
        Me.cmbIDEstadoCivil.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDEstadoCivil.DisplayMember = "DescEstadoCivil"
        Me.cmbIDEstadoCivil.EntityName = "RHEstadoCivil"
        Me.cmbIDEstadoCivil.Location = New System.Drawing.Point(118, 89)
        Me.cmbIDEstadoCivil.Name = "cmbIDEstadoCivil"
        Me.cmbIDEstadoCivil.PrimaryDataFields = "IdEstadoCivil"
        Me.cmbIDEstadoCivil.SecondaryDataFields = "IdEstadoCivil"
        Me.cmbIDEstadoCivil.SelectedIndex = -1
        Me.cmbIDEstadoCivil.SelectedItem = Nothing
        Me.cmbIDEstadoCivil.Size = New System.Drawing.Size(105, 21)
        Me.cmbIDEstadoCivil.TabIndex = 8
        '
        'lblIDEstadoCivil
        '
        Me.lblIDEstadoCivil.Location = New System.Drawing.Point(8, 93)
        Me.lblIDEstadoCivil.Name = "lblIDEstadoCivil"
        Me.lblIDEstadoCivil.Size = New System.Drawing.Size(74, 13)
        Me.lblIDEstadoCivil.TabIndex = 94
        Me.lblIDEstadoCivil.Text = "Estado Civil"
        '
        'lblNHijos
        '
        Me.lblNHijos.Location = New System.Drawing.Point(245, 93)
        Me.lblNHijos.Name = "lblNHijos"
        Me.lblNHijos.Size = New System.Drawing.Size(57, 13)
        Me.lblNHijos.TabIndex = 96
        Me.lblNHijos.Text = "Nº. Hijos"
        '
        'advIdPaisNacimiento
        '
        Me.advIdPaisNacimiento.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescPais", Me.ulDescPaisNcto)})
        Me.TryDataBinding(Me.advIdPaisNacimiento, New System.Windows.Forms.Binding("Text", Me, "IdPaisNacimiento", True))
        Me.advIdPaisNacimiento.DisabledBackColor = System.Drawing.Color.White
        Me.advIdPaisNacimiento.EntityName = "Pais"
        Me.advIdPaisNacimiento.Location = New System.Drawing.Point(480, 63)
        Me.advIdPaisNacimiento.Name = "advIdPaisNacimiento"
        Me.advIdPaisNacimiento.PrimaryDataFields = "IdPaisNacimiento"
        Me.advIdPaisNacimiento.SecondaryDataFields = "IdPais"
        Me.advIdPaisNacimiento.Size = New System.Drawing.Size(66, 23)
        Me.advIdPaisNacimiento.TabIndex = 7
        '
        'txtSufijoNSS
        '
        Me.TryDataBinding(Me.txtSufijoNSS, New System.Windows.Forms.Binding("Text", Me, "SufijoNSS", True))
        Me.txtSufijoNSS.DisabledBackColor = System.Drawing.Color.White
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
