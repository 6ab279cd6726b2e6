Option Compare Text

Partial Public Class MntoFichaVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabFichaVenta = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.TabPageFichaVenta = New Janus.Windows.UI.Tab.UITabPage()
        Me.lblFechaEscritura = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaEscritura = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.ulDescClienteBanco = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.FraSuperficies = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblSuperficieTrasteroCubierta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtSuperficieTrasteroCubierta = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblSuperficieTrasteroUtil = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtSuperficieTrasteroUtil = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblSuperficieUtil = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtSuperficieUtil = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblSuperficieTrastero = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtSuperficieTrastero = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblSuperficieConstruida = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtSuperficieConstruida = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblSuperficieTrasteroCubiertaUtil = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtSuperficieTrasteroCubiertaUtil = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblSuperficieGarajeUtil = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtSuperficieGarajeUtil = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblSuperficieGaraje = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtSuperficieGaraje = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FraHipoteca = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblAnticipo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtImporteAnticipo = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblHipoteca = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtImporteHipoteca = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblHipotecaVivienda = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtImporteHipotecaVivienda = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblHipotecaGaraje = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtImporteHipotecaGaraje = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblComunidad = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtImporteComunidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblComunidadGaraje = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtImporteComunidadGaraje = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.chkPorInmobiliaria = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.ulDescRepresentante = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblPrecioTrasteroA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDRepresentante = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.txtPrecioTrasteroA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblPrecioGarajeA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtPrecioGarajeA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblPrecioViviendaA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtPrecioViviendaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblImpTotalEntregadoACuentaA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtImpTotalEntregadoACuentaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblNumeroContrato = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNumeroContrato = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblMetrosZonasComunes = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtMetrosZonasComunes = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblCuotaPartGaraje = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtCuotaPartGaraje = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblCuotaPartTrasteroSotano = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtCuotaPartTrasteroSotano = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblCuotaHipotecaria = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtCuotaHipotecaria = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblRespHipotecaria = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtRespHipotecaria = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblCuotaParticipacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtCuotaParticipacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblLibro = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtLibro = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblFolio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtFolio = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblFinca = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtFinca = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblInscripcion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtInscripcion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblIDTipoIVA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ulDescTipoIVA = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvIDTipoIVA = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblImpVentaA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtImpVentaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblImpIvaA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtImpIvaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblImpTotalA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtImpTotalA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblGaraje = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNumeroGaraje = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblTrastero = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNumeroTrastero = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblTrasteroCubierta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNumeroTrasteroCubierta = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblEdificio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtEdificio = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblPiso = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtPiso = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblLetra = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtLetra = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblIdFormaPago = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ulDescFormaPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvIDFormaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIdClienteBanco = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDClienteBanco = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.TabPageVencimientos = New Janus.Windows.UI.Tab.UITabPage()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.PnlCadenci = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.GridVtos = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlVencimientos = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblVencimientos = New Cyrinex.Expertis.Engine.UI.Label()
        Me.GridCadencia = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPageContratos = New Janus.Windows.UI.Tab.UITabPage()
        Me.FraDescripciones = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.pnlDescContrato = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.txtDescContrato = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.pnlLblDescContrato = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblDescContrato = New Cyrinex.Expertis.Engine.UI.Label()
        Me.pnlDescTop = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblDescripcion1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDescripcion1 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblDescripcion2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDescripcion2 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblDescripcion3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDescripcion3 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblDescripcion4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDescripcion4 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.pnlObservaciones = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblTexto = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.pnlUrl = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cmdContratoTipo = New Cyrinex.Expertis.Engine.UI.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblDocContratoLocal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDocContratoLocal = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.cmdContratoVentaWord = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmdContratoTipoWord = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmdContratoVenta = New Cyrinex.Expertis.Engine.UI.Button()
        Me.lblURLContratoTipo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtURLContratoTipo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.TabPageVinculos = New Janus.Windows.UI.Tab.UITabPage()
        Me.FraGarajes = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblLetraGaraje = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtLetraGaraje1 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtLetraGaraje2 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.AdvIDGaraje2 = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvIDGaraje1 = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblPisoGaraje = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblImpVtaGaraje = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblSupGaraje = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblSupUtilGaraje = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblEdificioGaraje = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIdGaraje1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ulDescGaraje1 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblIdGaraje2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ulDescGaraje2 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.txtPisoGaraje1 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtPisoGaraje2 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtImpVtaGaraje1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtImpVtaGaraje2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtSupGaraje1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtSupGarage2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtSupUtilGarage1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtSupUtilGarage2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtEdificioGaraje2 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtEdificioGaraje1 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.FraTrasteros = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblLetraTrastero = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtLetraTrastero1 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtLetraTrastero2 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.AdvIDTrastero2 = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvIDTrastero1 = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIdTrastero2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ulDescTrastero2 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblPisoTrastero = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtPisoTrastero1 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtPisoTrastero2 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblImpVtaTrastero = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtImpVtaTrastero1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtImpVtaTrastero2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblSupTrastero = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtSupTrastero1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtSupTrastero2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblSupUtilTrastero = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtSupUtilTrastero1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtSupUtilTrastero2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.txtEdificioTrastero2 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblEdificioTrastero = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtEdificioTrastero1 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblIdTrastero1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ulDescTrastero1 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.TabPageContratantes = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridContratantes = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPageIncidencias = New Janus.Windows.UI.Tab.UITabPage()
        Me.pnlTareas = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.GridTareas = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlLblTareas = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblTarea = New System.Windows.Forms.Label()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.pnlTrabajos = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.GridTrabajos = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlLabelTrabajos = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblTrabajo = New System.Windows.Forms.Label()
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtEdificioNoEdit = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtPisoNoEdit = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtLetraNoEdit = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ulDescCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvIdCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFechaVenta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaVenta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDescLocal = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.ulDescObra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblClaseLocal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtIDClaseLocal = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblNObra = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNObra = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.cmbEstado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblFwiDescContrato = New Cyrinex.Expertis.Engine.UI.Label()
        Me.OpenDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.lblIDTrastero11 = New Cyrinex.Expertis.Engine.UI.Label()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.TabFichaVenta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFichaVenta.SuspendLayout()
        Me.TabPageFichaVenta.SuspendLayout()
        Me.FraSuperficies.SuspendLayout()
        Me.FraHipoteca.SuspendLayout()
        Me.TabPageVencimientos.SuspendLayout()
        Me.PnlCadenci.SuspendLayout()
        CType(Me.GridVtos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlVencimientos.SuspendLayout()
        CType(Me.GridCadencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageContratos.SuspendLayout()
        Me.FraDescripciones.SuspendLayout()
        Me.pnlDescContrato.SuspendLayout()
        Me.pnlLblDescContrato.SuspendLayout()
        Me.pnlDescTop.SuspendLayout()
        Me.pnlObservaciones.SuspendLayout()
        Me.pnlUrl.SuspendLayout()
        Me.TabPageVinculos.SuspendLayout()
        Me.FraGarajes.SuspendLayout()
        Me.FraTrasteros.SuspendLayout()
        Me.TabPageContratantes.SuspendLayout()
        CType(Me.GridContratantes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageIncidencias.SuspendLayout()
        Me.pnlTareas.SuspendLayout()
        CType(Me.GridTareas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLblTareas.SuspendLayout()
        Me.pnlTrabajos.SuspendLayout()
        CType(Me.GridTrabajos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLabelTrabajos.SuspendLayout()
        Me.PicCabecera.SuspendLayout()
        CType(Me.cmbEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Duplicate
        '
        Me.Duplicate.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(695, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'NewRow
        '
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabFichaVenta)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Controls.Add(Me.lblIDTrastero11)
        Me.MainPanel.Size = New System.Drawing.Size(688, 472)
        '
        'TabFichaVenta
        '
        Me.TabFichaVenta.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabFichaVenta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabFichaVenta.Location = New System.Drawing.Point(0, 81)
        Me.TabFichaVenta.Name = "TabFichaVenta"
        Me.TabFichaVenta.Size = New System.Drawing.Size(688, 391)
        Me.TabFichaVenta.TabIndex = 6
        Me.TabFichaVenta.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageFichaVenta, Me.TabPageVencimientos, Me.TabPageContratos, Me.TabPageVinculos, Me.TabPageContratantes, Me.TabPageIncidencias})
        Me.TabFichaVenta.Text = "Trasteros/Garajes Vinculados"
        Me.TabFichaVenta.UseThemes = True
        '
        'TabPageFichaVenta
        '
        Me.TabPageFichaVenta.Controls.Add(Me.lblFechaEscritura)
        Me.TabPageFichaVenta.Controls.Add(Me.cbxFechaEscritura)
        Me.TabPageFichaVenta.Controls.Add(Me.ulDescClienteBanco)
        Me.TabPageFichaVenta.Controls.Add(Me.FraSuperficies)
        Me.TabPageFichaVenta.Controls.Add(Me.FraHipoteca)
        Me.TabPageFichaVenta.Controls.Add(Me.chkPorInmobiliaria)
        Me.TabPageFichaVenta.Controls.Add(Me.ulDescRepresentante)
        Me.TabPageFichaVenta.Controls.Add(Me.lblPrecioTrasteroA)
        Me.TabPageFichaVenta.Controls.Add(Me.AdvIDRepresentante)
        Me.TabPageFichaVenta.Controls.Add(Me.txtPrecioTrasteroA)
        Me.TabPageFichaVenta.Controls.Add(Me.lblPrecioGarajeA)
        Me.TabPageFichaVenta.Controls.Add(Me.txtPrecioGarajeA)
        Me.TabPageFichaVenta.Controls.Add(Me.lblPrecioViviendaA)
        Me.TabPageFichaVenta.Controls.Add(Me.txtPrecioViviendaA)
        Me.TabPageFichaVenta.Controls.Add(Me.lblImpTotalEntregadoACuentaA)
        Me.TabPageFichaVenta.Controls.Add(Me.txtImpTotalEntregadoACuentaA)
        Me.TabPageFichaVenta.Controls.Add(Me.lblNumeroContrato)
        Me.TabPageFichaVenta.Controls.Add(Me.txtNumeroContrato)
        Me.TabPageFichaVenta.Controls.Add(Me.lblMetrosZonasComunes)
        Me.TabPageFichaVenta.Controls.Add(Me.txtMetrosZonasComunes)
        Me.TabPageFichaVenta.Controls.Add(Me.lblCuotaPartGaraje)
        Me.TabPageFichaVenta.Controls.Add(Me.txtCuotaPartGaraje)
        Me.TabPageFichaVenta.Controls.Add(Me.lblCuotaPartTrasteroSotano)
        Me.TabPageFichaVenta.Controls.Add(Me.txtCuotaPartTrasteroSotano)
        Me.TabPageFichaVenta.Controls.Add(Me.lblCuotaHipotecaria)
        Me.TabPageFichaVenta.Controls.Add(Me.txtCuotaHipotecaria)
        Me.TabPageFichaVenta.Controls.Add(Me.lblRespHipotecaria)
        Me.TabPageFichaVenta.Controls.Add(Me.txtRespHipotecaria)
        Me.TabPageFichaVenta.Controls.Add(Me.lblCuotaParticipacion)
        Me.TabPageFichaVenta.Controls.Add(Me.txtCuotaParticipacion)
        Me.TabPageFichaVenta.Controls.Add(Me.lblLibro)
        Me.TabPageFichaVenta.Controls.Add(Me.txtLibro)
        Me.TabPageFichaVenta.Controls.Add(Me.lblFolio)
        Me.TabPageFichaVenta.Controls.Add(Me.txtFolio)
        Me.TabPageFichaVenta.Controls.Add(Me.lblFinca)
        Me.TabPageFichaVenta.Controls.Add(Me.txtFinca)
        Me.TabPageFichaVenta.Controls.Add(Me.lblInscripcion)
        Me.TabPageFichaVenta.Controls.Add(Me.txtInscripcion)
        Me.TabPageFichaVenta.Controls.Add(Me.lblIDTipoIVA)
        Me.TabPageFichaVenta.Controls.Add(Me.ulDescTipoIVA)
        Me.TabPageFichaVenta.Controls.Add(Me.AdvIDTipoIVA)
        Me.TabPageFichaVenta.Controls.Add(Me.lblImpVentaA)
        Me.TabPageFichaVenta.Controls.Add(Me.txtImpVentaA)
        Me.TabPageFichaVenta.Controls.Add(Me.lblImpIvaA)
        Me.TabPageFichaVenta.Controls.Add(Me.txtImpIvaA)
        Me.TabPageFichaVenta.Controls.Add(Me.lblImpTotalA)
        Me.TabPageFichaVenta.Controls.Add(Me.txtImpTotalA)
        Me.TabPageFichaVenta.Controls.Add(Me.lblGaraje)
        Me.TabPageFichaVenta.Controls.Add(Me.txtNumeroGaraje)
        Me.TabPageFichaVenta.Controls.Add(Me.lblTrastero)
        Me.TabPageFichaVenta.Controls.Add(Me.txtNumeroTrastero)
        Me.TabPageFichaVenta.Controls.Add(Me.lblTrasteroCubierta)
        Me.TabPageFichaVenta.Controls.Add(Me.txtNumeroTrasteroCubierta)
        Me.TabPageFichaVenta.Controls.Add(Me.lblEdificio)
        Me.TabPageFichaVenta.Controls.Add(Me.txtEdificio)
        Me.TabPageFichaVenta.Controls.Add(Me.lblPiso)
        Me.TabPageFichaVenta.Controls.Add(Me.txtPiso)
        Me.TabPageFichaVenta.Controls.Add(Me.lblLetra)
        Me.TabPageFichaVenta.Controls.Add(Me.txtLetra)
        Me.TabPageFichaVenta.Controls.Add(Me.lblIdFormaPago)
        Me.TabPageFichaVenta.Controls.Add(Me.ulDescFormaPago)
        Me.TabPageFichaVenta.Controls.Add(Me.AdvIDFormaPago)
        Me.TabPageFichaVenta.Controls.Add(Me.lblIdClienteBanco)
        Me.TabPageFichaVenta.Controls.Add(Me.AdvIDClienteBanco)
        Me.TabPageFichaVenta.Key = "FichaVenta"
        Me.TabPageFichaVenta.Location = New System.Drawing.Point(1, 21)
        Me.TabPageFichaVenta.Name = "TabPageFichaVenta"
        Me.TabPageFichaVenta.Size = New System.Drawing.Size(686, 369)
        Me.TabPageFichaVenta.TabStop = True
        Me.TabPageFichaVenta.Text = "Ficha Venta"
        '
        'lblFechaEscritura
        '
        Me.lblFechaEscritura.Location = New System.Drawing.Point(492, 7)
        Me.lblFechaEscritura.Name = "lblFechaEscritura"
        Me.lblFechaEscritura.Size = New System.Drawing.Size(94, 13)
        Me.lblFechaEscritura.TabIndex = 221
        Me.lblFechaEscritura.Text = "Fecha Escritura"
        '
        'cbxFechaEscritura
        '
        Me.TryDataBinding(Me.cbxFechaEscritura, New System.Windows.Forms.Binding("BindableValue", Me, "FechaEscritura", True))
        Me.cbxFechaEscritura.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaEscritura.Location = New System.Drawing.Point(589, 7)
        Me.cbxFechaEscritura.Name = "cbxFechaEscritura"
        Me.cbxFechaEscritura.Size = New System.Drawing.Size(91, 21)
        Me.cbxFechaEscritura.TabIndex = 9
        '
        'ulDescClienteBanco
        '
        Me.ulDescClienteBanco.Location = New System.Drawing.Point(148, 289)
        Me.ulDescClienteBanco.Name = "ulDescClienteBanco"
        Me.ulDescClienteBanco.Size = New System.Drawing.Size(225, 23)
        Me.ulDescClienteBanco.TabIndex = 218
        '
        'FraSuperficies
        '
        Me.FraSuperficies.Controls.Add(Me.lblSuperficieTrasteroCubierta)
        Me.FraSuperficies.Controls.Add(Me.txtSuperficieTrasteroCubierta)
        Me.FraSuperficies.Controls.Add(Me.lblSuperficieTrasteroUtil)
        Me.FraSuperficies.Controls.Add(Me.txtSuperficieTrasteroUtil)
        Me.FraSuperficies.Controls.Add(Me.lblSuperficieUtil)
        Me.FraSuperficies.Controls.Add(Me.txtSuperficieUtil)
        Me.FraSuperficies.Controls.Add(Me.lblSuperficieTrastero)
        Me.FraSuperficies.Controls.Add(Me.txtSuperficieTrastero)
        Me.FraSuperficies.Controls.Add(Me.lblSuperficieConstruida)
        Me.FraSuperficies.Controls.Add(Me.txtSuperficieConstruida)
        Me.FraSuperficies.Controls.Add(Me.lblSuperficieTrasteroCubiertaUtil)
        Me.FraSuperficies.Controls.Add(Me.txtSuperficieTrasteroCubiertaUtil)
        Me.FraSuperficies.Controls.Add(Me.lblSuperficieGarajeUtil)
        Me.FraSuperficies.Controls.Add(Me.txtSuperficieGarajeUtil)
        Me.FraSuperficies.Controls.Add(Me.lblSuperficieGaraje)
        Me.FraSuperficies.Controls.Add(Me.txtSuperficieGaraje)
        Me.FraSuperficies.Location = New System.Drawing.Point(2, 119)
        Me.FraSuperficies.Name = "FraSuperficies"
        Me.FraSuperficies.Size = New System.Drawing.Size(682, 68)
        Me.FraSuperficies.TabIndex = 24
        Me.FraSuperficies.TabStop = False
        Me.FraSuperficies.Text = "Superficies"
        '
        'lblSuperficieTrasteroCubierta
        '
        Me.lblSuperficieTrasteroCubierta.Location = New System.Drawing.Point(321, 21)
        Me.lblSuperficieTrasteroCubierta.Name = "lblSuperficieTrasteroCubierta"
        Me.lblSuperficieTrasteroCubierta.Size = New System.Drawing.Size(108, 13)
        Me.lblSuperficieTrasteroCubierta.TabIndex = 0
        Me.lblSuperficieTrasteroCubierta.Text = "Trastero Cubierta"
        '
        'txtSuperficieTrasteroCubierta
        '
        Me.TryDataBinding(Me.txtSuperficieTrasteroCubierta, New System.Windows.Forms.Binding("Value", Me, "SuperficieTrasteroCubierta", True))
        Me.txtSuperficieTrasteroCubierta.DisabledBackColor = System.Drawing.Color.White
        Me.txtSuperficieTrasteroCubierta.Location = New System.Drawing.Point(455, 17)
        Me.txtSuperficieTrasteroCubierta.Name = "txtSuperficieTrasteroCubierta"
        Me.txtSuperficieTrasteroCubierta.Size = New System.Drawing.Size(67, 21)
        Me.txtSuperficieTrasteroCubierta.TabIndex = 29
        '
        'lblSuperficieTrasteroUtil
        '
        Me.lblSuperficieTrasteroUtil.Location = New System.Drawing.Point(158, 44)
        Me.lblSuperficieTrasteroUtil.Name = "lblSuperficieTrasteroUtil"
        Me.lblSuperficieTrasteroUtil.Size = New System.Drawing.Size(77, 13)
        Me.lblSuperficieTrasteroUtil.TabIndex = 26
        Me.lblSuperficieTrasteroUtil.Text = "Trastero Util"
        '
        'txtSuperficieTrasteroUtil
        '
        Me.TryDataBinding(Me.txtSuperficieTrasteroUtil, New System.Windows.Forms.Binding("Value", Me, "SuperficieTrasteroUtil", True))
        Me.txtSuperficieTrasteroUtil.DisabledBackColor = System.Drawing.Color.White
        Me.txtSuperficieTrasteroUtil.Location = New System.Drawing.Point(237, 40)
        Me.txtSuperficieTrasteroUtil.Name = "txtSuperficieTrasteroUtil"
        Me.txtSuperficieTrasteroUtil.Size = New System.Drawing.Size(67, 21)
        Me.txtSuperficieTrasteroUtil.TabIndex = 28
        '
        'lblSuperficieUtil
        '
        Me.lblSuperficieUtil.Location = New System.Drawing.Point(7, 44)
        Me.lblSuperficieUtil.Name = "lblSuperficieUtil"
        Me.lblSuperficieUtil.Size = New System.Drawing.Size(52, 13)
        Me.lblSuperficieUtil.TabIndex = 27
        Me.lblSuperficieUtil.Text = "Piso Util"
        '
        'txtSuperficieUtil
        '
        Me.TryDataBinding(Me.txtSuperficieUtil, New System.Windows.Forms.Binding("Value", Me, "SuperficieUtil", True))
        Me.txtSuperficieUtil.DisabledBackColor = System.Drawing.Color.White
        Me.txtSuperficieUtil.Location = New System.Drawing.Point(74, 40)
        Me.txtSuperficieUtil.Name = "txtSuperficieUtil"
        Me.txtSuperficieUtil.Size = New System.Drawing.Size(67, 21)
        Me.txtSuperficieUtil.TabIndex = 26
        '
        'lblSuperficieTrastero
        '
        Me.lblSuperficieTrastero.Location = New System.Drawing.Point(158, 21)
        Me.lblSuperficieTrastero.Name = "lblSuperficieTrastero"
        Me.lblSuperficieTrastero.Size = New System.Drawing.Size(55, 13)
        Me.lblSuperficieTrastero.TabIndex = 28
        Me.lblSuperficieTrastero.Text = "Trastero"
        '
        'txtSuperficieTrastero
        '
        Me.TryDataBinding(Me.txtSuperficieTrastero, New System.Windows.Forms.Binding("Value", Me, "SuperficieTrastero", True))
        Me.txtSuperficieTrastero.DisabledBackColor = System.Drawing.Color.White
        Me.txtSuperficieTrastero.Location = New System.Drawing.Point(237, 17)
        Me.txtSuperficieTrastero.Name = "txtSuperficieTrastero"
        Me.txtSuperficieTrastero.Size = New System.Drawing.Size(67, 21)
        Me.txtSuperficieTrastero.TabIndex = 27
        '
        'lblSuperficieConstruida
        '
        Me.lblSuperficieConstruida.Location = New System.Drawing.Point(7, 21)
        Me.lblSuperficieConstruida.Name = "lblSuperficieConstruida"
        Me.lblSuperficieConstruida.Size = New System.Drawing.Size(30, 13)
        Me.lblSuperficieConstruida.TabIndex = 29
        Me.lblSuperficieConstruida.Text = "Piso"
        '
        'txtSuperficieConstruida
        '
        Me.TryDataBinding(Me.txtSuperficieConstruida, New System.Windows.Forms.Binding("Value", Me, "SuperficieConstruida", True))
        Me.txtSuperficieConstruida.DisabledBackColor = System.Drawing.Color.White
        Me.txtSuperficieConstruida.Location = New System.Drawing.Point(74, 17)
        Me.txtSuperficieConstruida.Name = "txtSuperficieConstruida"
        Me.txtSuperficieConstruida.Size = New System.Drawing.Size(67, 21)
        Me.txtSuperficieConstruida.TabIndex = 25
        '
        'lblSuperficieTrasteroCubiertaUtil
        '
        Me.lblSuperficieTrasteroCubiertaUtil.Location = New System.Drawing.Point(321, 44)
        Me.lblSuperficieTrasteroCubiertaUtil.Name = "lblSuperficieTrasteroCubiertaUtil"
        Me.lblSuperficieTrasteroCubiertaUtil.Size = New System.Drawing.Size(130, 13)
        Me.lblSuperficieTrasteroCubiertaUtil.TabIndex = 30
        Me.lblSuperficieTrasteroCubiertaUtil.Text = "Trastero Cubierta Util"
        '
        'txtSuperficieTrasteroCubiertaUtil
        '
        Me.TryDataBinding(Me.txtSuperficieTrasteroCubiertaUtil, New System.Windows.Forms.Binding("Value", Me, "SuperficieTrasteroCubiertaUtil", True))
        Me.txtSuperficieTrasteroCubiertaUtil.DisabledBackColor = System.Drawing.Color.White
        Me.txtSuperficieTrasteroCubiertaUtil.Location = New System.Drawing.Point(455, 40)
        Me.txtSuperficieTrasteroCubiertaUtil.Name = "txtSuperficieTrasteroCubiertaUtil"
        Me.txtSuperficieTrasteroCubiertaUtil.Size = New System.Drawing.Size(67, 21)
        Me.txtSuperficieTrasteroCubiertaUtil.TabIndex = 30
        '
        'lblSuperficieGarajeUtil
        '
        Me.lblSuperficieGarajeUtil.Location = New System.Drawing.Point(539, 44)
        Me.lblSuperficieGarajeUtil.Name = "lblSuperficieGarajeUtil"
        Me.lblSuperficieGarajeUtil.Size = New System.Drawing.Size(68, 13)
        Me.lblSuperficieGarajeUtil.TabIndex = 31
        Me.lblSuperficieGarajeUtil.Text = "Garaje Util"
        '
        'txtSuperficieGarajeUtil
        '
        Me.TryDataBinding(Me.txtSuperficieGarajeUtil, New System.Windows.Forms.Binding("Value", Me, "SuperficieGarageUtil", True))
        Me.txtSuperficieGarajeUtil.DisabledBackColor = System.Drawing.Color.White
        Me.txtSuperficieGarajeUtil.Location = New System.Drawing.Point(609, 40)
        Me.txtSuperficieGarajeUtil.Name = "txtSuperficieGarajeUtil"
        Me.txtSuperficieGarajeUtil.Size = New System.Drawing.Size(67, 21)
        Me.txtSuperficieGarajeUtil.TabIndex = 32
        '
        'lblSuperficieGaraje
        '
        Me.lblSuperficieGaraje.Location = New System.Drawing.Point(539, 21)
        Me.lblSuperficieGaraje.Name = "lblSuperficieGaraje"
        Me.lblSuperficieGaraje.Size = New System.Drawing.Size(46, 13)
        Me.lblSuperficieGaraje.TabIndex = 32
        Me.lblSuperficieGaraje.Text = "Garaje"
        '
        'txtSuperficieGaraje
        '
        Me.TryDataBinding(Me.txtSuperficieGaraje, New System.Windows.Forms.Binding("Value", Me, "SuperficieGarage", True))
        Me.txtSuperficieGaraje.DisabledBackColor = System.Drawing.Color.White
        Me.txtSuperficieGaraje.Location = New System.Drawing.Point(609, 17)
        Me.txtSuperficieGaraje.Name = "txtSuperficieGaraje"
        Me.txtSuperficieGaraje.Size = New System.Drawing.Size(67, 21)
        Me.txtSuperficieGaraje.TabIndex = 31
        '
        'FraHipoteca
        '
        Me.FraHipoteca.Controls.Add(Me.lblAnticipo)
        Me.FraHipoteca.Controls.Add(Me.txtImporteAnticipo)
        Me.FraHipoteca.Controls.Add(Me.lblHipoteca)
        Me.FraHipoteca.Controls.Add(Me.txtImporteHipoteca)
        Me.FraHipoteca.Controls.Add(Me.lblHipotecaVivienda)
        Me.FraHipoteca.Controls.Add(Me.txtImporteHipotecaVivienda)
        Me.FraHipoteca.Controls.Add(Me.lblHipotecaGaraje)
        Me.FraHipoteca.Controls.Add(Me.txtImporteHipotecaGaraje)
        Me.FraHipoteca.Controls.Add(Me.lblComunidad)
        Me.FraHipoteca.Controls.Add(Me.txtImporteComunidad)
        Me.FraHipoteca.Controls.Add(Me.lblComunidadGaraje)
        Me.FraHipoteca.Controls.Add(Me.txtImporteComunidadGaraje)
        Me.FraHipoteca.Location = New System.Drawing.Point(313, 28)
        Me.FraHipoteca.Name = "FraHipoteca"
        Me.FraHipoteca.Size = New System.Drawing.Size(371, 88)
        Me.FraHipoteca.TabIndex = 17
        Me.FraHipoteca.TabStop = False
        '
        'lblAnticipo
        '
        Me.lblAnticipo.Location = New System.Drawing.Point(186, 65)
        Me.lblAnticipo.Name = "lblAnticipo"
        Me.lblAnticipo.Size = New System.Drawing.Size(39, 13)
        Me.lblAnticipo.TabIndex = 0
        Me.lblAnticipo.Text = "Señal"
        '
        'txtImporteAnticipo
        '
        Me.TryDataBinding(Me.txtImporteAnticipo, New System.Windows.Forms.Binding("Value", Me, "ImporteAnticipo", True))
        Me.txtImporteAnticipo.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteAnticipo.Location = New System.Drawing.Point(279, 61)
        Me.txtImporteAnticipo.Name = "txtImporteAnticipo"
        Me.txtImporteAnticipo.Size = New System.Drawing.Size(86, 21)
        Me.txtImporteAnticipo.TabIndex = 23
        '
        'lblHipoteca
        '
        Me.lblHipoteca.Location = New System.Drawing.Point(8, 17)
        Me.lblHipoteca.Name = "lblHipoteca"
        Me.lblHipoteca.Size = New System.Drawing.Size(56, 13)
        Me.lblHipoteca.TabIndex = 21
        Me.lblHipoteca.Text = "Hipoteca"
        '
        'txtImporteHipoteca
        '
        Me.TryDataBinding(Me.txtImporteHipoteca, New System.Windows.Forms.Binding("Value", Me, "ImporteHipoteca", True))
        Me.txtImporteHipoteca.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteHipoteca.Location = New System.Drawing.Point(95, 13)
        Me.txtImporteHipoteca.Name = "txtImporteHipoteca"
        Me.txtImporteHipoteca.Size = New System.Drawing.Size(86, 21)
        Me.txtImporteHipoteca.TabIndex = 18
        '
        'lblHipotecaVivienda
        '
        Me.lblHipotecaVivienda.Location = New System.Drawing.Point(8, 41)
        Me.lblHipotecaVivienda.Name = "lblHipotecaVivienda"
        Me.lblHipotecaVivienda.Size = New System.Drawing.Size(82, 13)
        Me.lblHipotecaVivienda.TabIndex = 22
        Me.lblHipotecaVivienda.Text = "Hip. Vivienda"
        '
        'txtImporteHipotecaVivienda
        '
        Me.TryDataBinding(Me.txtImporteHipotecaVivienda, New System.Windows.Forms.Binding("Value", Me, "ImporteHipotecaVivienda", True))
        Me.txtImporteHipotecaVivienda.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteHipotecaVivienda.Location = New System.Drawing.Point(95, 37)
        Me.txtImporteHipotecaVivienda.Name = "txtImporteHipotecaVivienda"
        Me.txtImporteHipotecaVivienda.Size = New System.Drawing.Size(86, 21)
        Me.txtImporteHipotecaVivienda.TabIndex = 19
        '
        'lblHipotecaGaraje
        '
        Me.lblHipotecaGaraje.Location = New System.Drawing.Point(8, 65)
        Me.lblHipotecaGaraje.Name = "lblHipotecaGaraje"
        Me.lblHipotecaGaraje.Size = New System.Drawing.Size(72, 13)
        Me.lblHipotecaGaraje.TabIndex = 23
        Me.lblHipotecaGaraje.Text = "Hip. Garaje"
        '
        'txtImporteHipotecaGaraje
        '
        Me.TryDataBinding(Me.txtImporteHipotecaGaraje, New System.Windows.Forms.Binding("Value", Me, "ImporteHipotecaGaraje", True))
        Me.txtImporteHipotecaGaraje.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteHipotecaGaraje.Location = New System.Drawing.Point(95, 61)
        Me.txtImporteHipotecaGaraje.Name = "txtImporteHipotecaGaraje"
        Me.txtImporteHipotecaGaraje.Size = New System.Drawing.Size(86, 21)
        Me.txtImporteHipotecaGaraje.TabIndex = 20
        '
        'lblComunidad
        '
        Me.lblComunidad.Location = New System.Drawing.Point(186, 17)
        Me.lblComunidad.Name = "lblComunidad"
        Me.lblComunidad.Size = New System.Drawing.Size(72, 13)
        Me.lblComunidad.TabIndex = 24
        Me.lblComunidad.Text = "Comunidad"
        '
        'txtImporteComunidad
        '
        Me.TryDataBinding(Me.txtImporteComunidad, New System.Windows.Forms.Binding("Value", Me, "ImporteComunidad", True))
        Me.txtImporteComunidad.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteComunidad.Location = New System.Drawing.Point(279, 13)
        Me.txtImporteComunidad.Name = "txtImporteComunidad"
        Me.txtImporteComunidad.Size = New System.Drawing.Size(86, 21)
        Me.txtImporteComunidad.TabIndex = 21
        '
        'lblComunidadGaraje
        '
        Me.lblComunidadGaraje.Location = New System.Drawing.Point(186, 41)
        Me.lblComunidadGaraje.Name = "lblComunidadGaraje"
        Me.lblComunidadGaraje.Size = New System.Drawing.Size(81, 13)
        Me.lblComunidadGaraje.TabIndex = 25
        Me.lblComunidadGaraje.Text = "Com. Garaje"
        '
        'txtImporteComunidadGaraje
        '
        Me.TryDataBinding(Me.txtImporteComunidadGaraje, New System.Windows.Forms.Binding("Value", Me, "ImporteComunidadGaraje", True))
        Me.txtImporteComunidadGaraje.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteComunidadGaraje.Location = New System.Drawing.Point(279, 37)
        Me.txtImporteComunidadGaraje.Name = "txtImporteComunidadGaraje"
        Me.txtImporteComunidadGaraje.Size = New System.Drawing.Size(86, 21)
        Me.txtImporteComunidadGaraje.TabIndex = 22
        '
        'chkPorInmobiliaria
        '
        Me.TryDataBinding(Me.chkPorInmobiliaria, New System.Windows.Forms.Binding("BindableValue", Me, "PorInmobiliaria", True))
        Me.chkPorInmobiliaria.Location = New System.Drawing.Point(7, 4)
        Me.chkPorInmobiliaria.Name = "chkPorInmobiliaria"
        Me.chkPorInmobiliaria.Size = New System.Drawing.Size(159, 19)
        Me.chkPorInmobiliaria.TabIndex = 7
        Me.chkPorInmobiliaria.Text = "Vendido por Inmobiliaria"
        '
        'ulDescRepresentante
        '
        Me.TryDataBinding(Me.ulDescRepresentante, New System.Windows.Forms.Binding("Text", Me.AdvIDRepresentante, "DescRepresentante", True))
        Me.ulDescRepresentante.Location = New System.Drawing.Point(282, 4)
        Me.ulDescRepresentante.Name = "ulDescRepresentante"
        Me.ulDescRepresentante.Size = New System.Drawing.Size(210, 23)
        Me.ulDescRepresentante.TabIndex = 184
        Me.ulDescRepresentante.Visible = False
        '
        'lblPrecioTrasteroA
        '
        Me.lblPrecioTrasteroA.AutoSize = False
        Me.lblPrecioTrasteroA.Location = New System.Drawing.Point(199, 320)
        Me.lblPrecioTrasteroA.Name = "lblPrecioTrasteroA"
        Me.lblPrecioTrasteroA.Size = New System.Drawing.Size(93, 17)
        Me.lblPrecioTrasteroA.TabIndex = 185
        Me.lblPrecioTrasteroA.Text = "Precio Trastero"
        Me.lblPrecioTrasteroA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AdvIDRepresentante
        '
        Me.TryDataBinding(Me.AdvIDRepresentante, New System.Windows.Forms.Binding("Text", Me, "IDRepresentante", True))
        Me.AdvIDRepresentante.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDRepresentante.EntityName = "Representante"
        Me.AdvIDRepresentante.Location = New System.Drawing.Point(175, 4)
        Me.AdvIDRepresentante.Name = "AdvIDRepresentante"
        Me.AdvIDRepresentante.PrimaryDataFields = "IDRepresentante"
        Me.AdvIDRepresentante.SecondaryDataFields = "IDRepresentante"
        Me.AdvIDRepresentante.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDRepresentante.TabIndex = 8
        Me.AdvIDRepresentante.ViewName = "tbMaestroRepresentante"
        Me.AdvIDRepresentante.Visible = False
        '
        'txtPrecioTrasteroA
        '
        Me.TryDataBinding(Me.txtPrecioTrasteroA, New System.Windows.Forms.Binding("Value", Me, "PrecioTrasteroA", True))
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
