Partial Class BdgSilicieAsientoDetalle
    Inherits System.Windows.Forms.UserControl

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim cboRegimen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgSilicieAsientoDetalle))
        Dim cboDiferenciaMenos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboTipoMovimiento_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboTipoOperacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboTipoJustificante_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboTipoDocumentoIdentificativo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboRepercusionTipoDocumentoIdentificativo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboTipoEnvaseALC_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboUnidadMedida1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboClave1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboUnidadMedida2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboCodigoEpigrafe2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboEpigrafe2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboDescripcionUnidadVenta3_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboUnidadMedida3_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboCodigoEpigrafe3_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboEpigrafe3_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboTipoEnvaseALCTAB_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboDescripcionUnidadVenta4_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboUnidadMedida4_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboCodigoEpigrafe4_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboEpigrafe4_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.fraDatosEstablecimiento = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.advIDModelo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDModelo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtSynolorEstablecimiento = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblSynolorEstablecimiento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNifEstablecimiento = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblNifEstablecimiento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fraDatosFecha = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.clbFechaRegistroContable = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaRegistroContable = New Cyrinex.Expertis.Engine.UI.Label()
        Me.clbFechaMovimiento = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaMovimiento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fraDatosIdentificativoAsiento = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.txtNumeroAsientoPrevio = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblNumeroAsientoPrevio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNumeroReferenciaInterno = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblNumeroReferenciaInterno = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fraDatosMovimiento = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.cboRegimen = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblRegimen = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboDiferenciaMenos = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblDiferenciaMenos = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboTipoMovimiento = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblTipoMovimiento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fraDatosFabricacion = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.txtCodigoUnidadFabricacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblCodigoUnidadFabricacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDescripcionUnidadFabricacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblDescripcionUnidadFabricacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNumeroOperacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblNumeroOperacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboTipoOperacion = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblTipoOperacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fraDatosJustificante = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.txtNumeroJustificante = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblNumeroJustificante = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboTipoJustificante = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblTipoJustificante = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fraOrigenDestino = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.txtNumeroSeed = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblNumeroSeed = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblRazonSocial = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNumeroDocumentoIdentificativo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblNumeroDocumentoIdentificativo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboTipoDocumentoIdentificativo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblTipoDocumentoIdentificativo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fraDatosImpuestosEspeciales = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.txtRepercusionRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblRepercusionRazonSocial = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtRepercusionNumeroDocumentoIdentificativo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblRepercusionNumeroDocumentoIdentificativo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboRepercusionTipoDocumentoIdentificativo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblRepercusionTipoDocumentoIdentificativo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.tabDatosProducto = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.tabPageAlcohol = New Janus.Windows.UI.Tab.UITabPage()
        Me.fraDatosEnvaseAlcohol = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ntbNumeroEnvases1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblNumeroEnvases1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntbCapacidadEnvase1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblCapacidadEnvase1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboTipoEnvaseALC = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblTipoEnvase1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fraDatosVinagreAlcohol = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ntbGradoAcetico1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblGradoAcetico1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fraDatosCervezaAlcohol = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ntbGradoPlatoMedio1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblGradoPlatoMedio1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntbKgExtracto1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblKgExtracto1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntbPorcentajeExtracto1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblPorcentajeExtracto1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fraDatosProdutoAlcohol = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.TxtEpigrafe1 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.AdvCodigoEpigrafe1 = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.advCodigoNC = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ntbCantidadAlcoholPuro1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblCantidadAlcoholPuro1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntbGradoAlcoholico1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblGradoAlcoholico1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntbDensidad1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblDensidad1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtReferenciaProducto1 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblReferenciaProducto1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDescripcionProducto1 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblDescripcionProducto1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboUnidadMedida1 = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblUnidadMedida1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntbCantidad1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblCantidad1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboClave1 = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblClave1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblCodigoNC1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblCodigoEpigrafe1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblEpigrafe1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.tabPageHidrocarburos = New Janus.Windows.UI.Tab.UITabPage()
        Me.fraDatosProductoHidrocarburos = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ntbCantidad2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.ntbPoderCalorífico = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblPoderCalorifico = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntbDensidad2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblDensidad2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtReferenciaProducto2 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblReferenciaProducto2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDescipcionProducto2 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblDescripcionProducto2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboUnidadMedida2 = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblUnidadMedida2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblCantidad2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtCodigoNC2 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblCodigoNC2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboCodigoEpigrafe2 = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblCodigoEpigrafe2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboEpigrafe2 = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblEpigrafe2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.tabPageTabaco = New Janus.Windows.UI.Tab.UITabPage()
        Me.fraDatosProductoTabaco = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ntbCantidad3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.cboDescripcionUnidadVenta3 = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblDescripcionUnidadVenta3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntbContenidoUnidadVenta3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblContenidoUnidadVenta3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntbPrecioVentaPublico3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblPrecioVentaPublico3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntbValorGlobalTabaco3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblValorGlobalTabaco3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntbPesoBruto3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblPesoBruto3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtReferenciaProducto3 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblReferenciaProducto3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDescripcionProducto3 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblDescripcionProducto3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboUnidadMedida3 = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblUnidadMedida3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblCantidad3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtCodigoNC3 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblCodigoNC3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboCodigoEpigrafe3 = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblCodigoEpigrafe3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboEpigrafe3 = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblEpigrafe3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.tabPageAlmacenes = New Janus.Windows.UI.Tab.UITabPage()
        Me.fraDatosEnvaseAlmacenes = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ntbNumeroEnvases4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblNumeroEnvases4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntbCapacidadEnvase4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblCapacidadEnvase4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboTipoEnvaseALCTAB = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblTipoEnvase4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fraDatosAlcoholAlmacenes = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ntbGradoPlatoMedio4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblGradoPlatoMedio4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntbCantidadAlcoholPuro4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblCantidadAlcoholPuro4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntbGradoAlcoholico4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblGradoAlcoholico4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fraDatosTabacoAlmacenes = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.cboDescripcionUnidadVenta4 = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblDescripcionUnidadVenta4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntbContenidoUnidadVenta4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblContenidoUnidadVenta4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntbPrecioVentaPublico4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblPrecioVentaPublico4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntbValorGlobalTabaco4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblValorGlobalTabaco4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fraDatosProductoAlmacenes = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ntbCantidad4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.ntbDensidad4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblDensidad4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtReferenciaProducto4 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblReferenciaProducto4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDescripcionProducto4 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblDescripcionProducto4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboUnidadMedida4 = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblUnidadMedida4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblCantidad4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtCodigoNC4 = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblCodigoNC4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboCodigoEpigrafe4 = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblCodigoEpigrafe4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboEpigrafe4 = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblEpigrafe4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TabPageObservaciones = New Janus.Windows.UI.Tab.UITabPage()
        Me.txtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.UiCommandBar1 = New Janus.Windows.UI.CommandBars.UICommandBar()
        Me.AddAsiento1 = New Janus.Windows.UI.CommandBars.UICommand("AddAsiento")
        Me.DeleteAsiento1 = New Janus.Windows.UI.CommandBars.UICommand("DeleteAsiento")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Ok1 = New Janus.Windows.UI.CommandBars.UICommand("Ok")
        Me.Cancel1 = New Janus.Windows.UI.CommandBars.UICommand("Cancel")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.AddAsiento = New Janus.Windows.UI.CommandBars.UICommand("AddAsiento")
        Me.Ok = New Janus.Windows.UI.CommandBars.UICommand("Ok")
        Me.Cancel = New Janus.Windows.UI.CommandBars.UICommand("Cancel")
        Me.DeleteAsiento = New Janus.Windows.UI.CommandBars.UICommand("DeleteAsiento")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.pnlMain = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.fraDatosEstablecimiento.SuspendLayout()
        Me.fraDatosFecha.SuspendLayout()
        Me.fraDatosIdentificativoAsiento.SuspendLayout()
        Me.fraDatosMovimiento.SuspendLayout()
        CType(Me.cboRegimen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDiferenciaMenos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTipoMovimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraDatosFabricacion.SuspendLayout()
        CType(Me.cboTipoOperacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraDatosJustificante.SuspendLayout()
        CType(Me.cboTipoJustificante, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraOrigenDestino.SuspendLayout()
        CType(Me.cboTipoDocumentoIdentificativo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraDatosImpuestosEspeciales.SuspendLayout()
        CType(Me.cboRepercusionTipoDocumentoIdentificativo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabDatosProducto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDatosProducto.SuspendLayout()
        Me.tabPageAlcohol.SuspendLayout()
        Me.fraDatosEnvaseAlcohol.SuspendLayout()
        CType(Me.cboTipoEnvaseALC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraDatosVinagreAlcohol.SuspendLayout()
        Me.fraDatosCervezaAlcohol.SuspendLayout()
        Me.fraDatosProdutoAlcohol.SuspendLayout()
        CType(Me.cboUnidadMedida1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboClave1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPageHidrocarburos.SuspendLayout()
        Me.fraDatosProductoHidrocarburos.SuspendLayout()
        CType(Me.cboUnidadMedida2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCodigoEpigrafe2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEpigrafe2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPageTabaco.SuspendLayout()
        Me.fraDatosProductoTabaco.SuspendLayout()
        CType(Me.cboDescripcionUnidadVenta3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboUnidadMedida3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCodigoEpigrafe3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEpigrafe3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPageAlmacenes.SuspendLayout()
        Me.fraDatosEnvaseAlmacenes.SuspendLayout()
        CType(Me.cboTipoEnvaseALCTAB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraDatosAlcoholAlmacenes.SuspendLayout()
        Me.fraDatosTabacoAlmacenes.SuspendLayout()
        CType(Me.cboDescripcionUnidadVenta4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraDatosProductoAlmacenes.SuspendLayout()
        CType(Me.cboUnidadMedida4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCodigoEpigrafe4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEpigrafe4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageObservaciones.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraDatosEstablecimiento
        '
        Me.fraDatosEstablecimiento.Controls.Add(Me.advIDModelo)
        Me.fraDatosEstablecimiento.Controls.Add(Me.lblIDModelo)
        Me.fraDatosEstablecimiento.Controls.Add(Me.txtSynolorEstablecimiento)
        Me.fraDatosEstablecimiento.Controls.Add(Me.lblSynolorEstablecimiento)
        Me.fraDatosEstablecimiento.Controls.Add(Me.txtNifEstablecimiento)
        Me.fraDatosEstablecimiento.Controls.Add(Me.lblNifEstablecimiento)
        Me.fraDatosEstablecimiento.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosEstablecimiento.Location = New System.Drawing.Point(0, 0)
        Me.fraDatosEstablecimiento.Name = "fraDatosEstablecimiento"
        Me.fraDatosEstablecimiento.Size = New System.Drawing.Size(661, 36)
        Me.fraDatosEstablecimiento.TabIndex = 0
        Me.fraDatosEstablecimiento.TabStop = False
        Me.fraDatosEstablecimiento.Text = "Establecimiento"
        '
        'advIDModelo
        '
        Me.advIDModelo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDModelo.Enabled = False
        Me.advIDModelo.EntityName = "BdgModelo"
        Me.advIDModelo.Location = New System.Drawing.Point(530, 10)
        Me.advIDModelo.Name = "advIDModelo"
        Me.advIDModelo.PrimaryDataFields = "IDModelo"
        Me.advIDModelo.ReadOnly = True
        Me.advIDModelo.SecondaryDataFields = "IDModelo"
        Me.advIDModelo.Size = New System.Drawing.Size(125, 23)
        Me.advIDModelo.TabIndex = 2
        '
        'lblIDModelo
        '
        Me.lblIDModelo.Location = New System.Drawing.Point(477, 17)
        Me.lblIDModelo.Name = "lblIDModelo"
        Me.lblIDModelo.Size = New System.Drawing.Size(47, 13)
        Me.lblIDModelo.TabIndex = 35
        Me.lblIDModelo.Text = "Modelo"
        '
        'txtSynolorEstablecimiento
        '
        Me.txtSynolorEstablecimiento.DisabledBackColor = System.Drawing.Color.White
        Me.txtSynolorEstablecimiento.Location = New System.Drawing.Point(321, 11)
        Me.txtSynolorEstablecimiento.Name = "txtSynolorEstablecimiento"
        Me.txtSynolorEstablecimiento.ReadOnly = True
        Me.txtSynolorEstablecimiento.Size = New System.Drawing.Size(145, 21)
        Me.txtSynolorEstablecimiento.TabIndex = 1
        '
        'lblSynolorEstablecimiento
        '
        Me.lblSynolorEstablecimiento.Location = New System.Drawing.Point(266, 17)
        Me.lblSynolorEstablecimiento.Name = "lblSynolorEstablecimiento"
        Me.lblSynolorEstablecimiento.Size = New System.Drawing.Size(38, 13)
        Me.lblSynolorEstablecimiento.TabIndex = 2
        Me.lblSynolorEstablecimiento.Text = "*SYNOLOR"
        '
        'txtNifEstablecimiento
        '
        Me.txtNifEstablecimiento.DisabledBackColor = System.Drawing.Color.White
        Me.txtNifEstablecimiento.Location = New System.Drawing.Point(134, 11)
        Me.txtNifEstablecimiento.Name = "txtNifEstablecimiento"
        Me.txtNifEstablecimiento.ReadOnly = True
        Me.txtNifEstablecimiento.Size = New System.Drawing.Size(126, 21)
        Me.txtNifEstablecimiento.TabIndex = 0
        '
        'lblNifEstablecimiento
        '
        Me.lblNifEstablecimiento.Location = New System.Drawing.Point(21, 15)
        Me.lblNifEstablecimiento.Name = "lblNifEstablecimiento"
        Me.lblNifEstablecimiento.Size = New System.Drawing.Size(33, 13)
        Me.lblNifEstablecimiento.TabIndex = 0
        Me.lblNifEstablecimiento.Text = "*NIF"
        '
        'fraDatosFecha
        '
        Me.fraDatosFecha.Controls.Add(Me.clbFechaRegistroContable)
        Me.fraDatosFecha.Controls.Add(Me.lblFechaRegistroContable)
        Me.fraDatosFecha.Controls.Add(Me.clbFechaMovimiento)
        Me.fraDatosFecha.Controls.Add(Me.lblFechaMovimiento)
        Me.fraDatosFecha.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosFecha.Location = New System.Drawing.Point(0, 71)
        Me.fraDatosFecha.Name = "fraDatosFecha"
        Me.fraDatosFecha.Size = New System.Drawing.Size(661, 36)
        Me.fraDatosFecha.TabIndex = 2
        Me.fraDatosFecha.TabStop = False
        Me.fraDatosFecha.Text = "Datos Fecha"
        '
        'clbFechaRegistroContable
        '
        Me.clbFechaRegistroContable.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaRegistroContable.Location = New System.Drawing.Point(379, 11)
        Me.clbFechaRegistroContable.Name = "clbFechaRegistroContable"
        Me.clbFechaRegistroContable.Size = New System.Drawing.Size(126, 21)
        Me.clbFechaRegistroContable.TabIndex = 1
        '
        'lblFechaRegistroContable
        '
        Me.lblFechaRegistroContable.Location = New System.Drawing.Point(266, 15)
        Me.lblFechaRegistroContable.Name = "lblFechaRegistroContable"
        Me.lblFechaRegistroContable.Size = New System.Drawing.Size(100, 13)
        Me.lblFechaRegistroContable.TabIndex = 2
        Me.lblFechaRegistroContable.Text = "F. Reg. Contable"
        '
        'clbFechaMovimiento
        '
        Me.clbFechaMovimiento.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaMovimiento.Location = New System.Drawing.Point(134, 11)
        Me.clbFechaMovimiento.Name = "clbFechaMovimiento"
        Me.clbFechaMovimiento.Size = New System.Drawing.Size(126, 21)
        Me.clbFechaMovimiento.TabIndex = 0
        '
        'lblFechaMovimiento
        '
        Me.lblFechaMovimiento.Location = New System.Drawing.Point(21, 15)
        Me.lblFechaMovimiento.Name = "lblFechaMovimiento"
        Me.lblFechaMovimiento.Size = New System.Drawing.Size(91, 13)
        Me.lblFechaMovimiento.TabIndex = 0
        Me.lblFechaMovimiento.Text = "*F. Movimiento"
        '
        'fraDatosIdentificativoAsiento
        '
        Me.fraDatosIdentificativoAsiento.Controls.Add(Me.txtNumeroAsientoPrevio)
        Me.fraDatosIdentificativoAsiento.Controls.Add(Me.lblNumeroAsientoPrevio)
        Me.fraDatosIdentificativoAsiento.Controls.Add(Me.txtNumeroReferenciaInterno)
        Me.fraDatosIdentificativoAsiento.Controls.Add(Me.lblNumeroReferenciaInterno)
        Me.fraDatosIdentificativoAsiento.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosIdentificativoAsiento.Location = New System.Drawing.Point(0, 36)
        Me.fraDatosIdentificativoAsiento.Name = "fraDatosIdentificativoAsiento"
        Me.fraDatosIdentificativoAsiento.Size = New System.Drawing.Size(661, 35)
        Me.fraDatosIdentificativoAsiento.TabIndex = 1
        Me.fraDatosIdentificativoAsiento.TabStop = False
        Me.fraDatosIdentificativoAsiento.Text = "Asiento Contable"
        '
        'txtNumeroAsientoPrevio
        '
        Me.txtNumeroAsientoPrevio.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumeroAsientoPrevio.Location = New System.Drawing.Point(379, 11)
        Me.txtNumeroAsientoPrevio.Name = "txtNumeroAsientoPrevio"
        Me.txtNumeroAsientoPrevio.Size = New System.Drawing.Size(276, 21)
        Me.txtNumeroAsientoPrevio.TabIndex = 1
        '
        'lblNumeroAsientoPrevio
        '
        Me.lblNumeroAsientoPrevio.Location = New System.Drawing.Point(266, 15)
        Me.lblNumeroAsientoPrevio.Name = "lblNumeroAsientoPrevio"
        Me.lblNumeroAsientoPrevio.Size = New System.Drawing.Size(107, 13)
        Me.lblNumeroAsientoPrevio.TabIndex = 3
        Me.lblNumeroAsientoPrevio.Text = "Nº Asiento Previo"
        '
        'txtNumeroReferenciaInterno
        '
        Me.txtNumeroReferenciaInterno.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumeroReferenciaInterno.Location = New System.Drawing.Point(134, 11)
        Me.txtNumeroReferenciaInterno.Name = "txtNumeroReferenciaInterno"
        Me.txtNumeroReferenciaInterno.Size = New System.Drawing.Size(126, 21)
        Me.txtNumeroReferenciaInterno.TabIndex = 0
        '
        'lblNumeroReferenciaInterno
        '
        Me.lblNumeroReferenciaInterno.Location = New System.Drawing.Point(21, 15)
        Me.lblNumeroReferenciaInterno.Name = "lblNumeroReferenciaInterno"
        Me.lblNumeroReferenciaInterno.Size = New System.Drawing.Size(93, 13)
        Me.lblNumeroReferenciaInterno.TabIndex = 1
        Me.lblNumeroReferenciaInterno.Text = "Nº Ref. Interno"
        '
        'fraDatosMovimiento
        '
        Me.fraDatosMovimiento.Controls.Add(Me.cboRegimen)
        Me.fraDatosMovimiento.Controls.Add(Me.lblRegimen)
        Me.fraDatosMovimiento.Controls.Add(Me.cboDiferenciaMenos)
        Me.fraDatosMovimiento.Controls.Add(Me.lblDiferenciaMenos)
        Me.fraDatosMovimiento.Controls.Add(Me.cboTipoMovimiento)
        Me.fraDatosMovimiento.Controls.Add(Me.lblTipoMovimiento)
        Me.fraDatosMovimiento.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosMovimiento.Location = New System.Drawing.Point(0, 107)
        Me.fraDatosMovimiento.Name = "fraDatosMovimiento"
        Me.fraDatosMovimiento.Size = New System.Drawing.Size(661, 35)
        Me.fraDatosMovimiento.TabIndex = 3
        Me.fraDatosMovimiento.TabStop = False
        Me.fraDatosMovimiento.Text = "Datos Movimiento"
        '
        'cboRegimen
        '
        cboRegimen_DesignTimeLayout.LayoutString = resources.GetString("cboRegimen_DesignTimeLayout.LayoutString")
        Me.cboRegimen.DesignTimeLayout = cboRegimen_DesignTimeLayout
        Me.cboRegimen.DisabledBackColor = System.Drawing.Color.White
        Me.cboRegimen.DisplayMember = "DescCodigo"
        Me.cboRegimen.Location = New System.Drawing.Point(540, 11)
        Me.cboRegimen.Name = "cboRegimen"
        Me.cboRegimen.SelectedIndex = -1
        Me.cboRegimen.SelectedItem = Nothing
        Me.cboRegimen.Size = New System.Drawing.Size(115, 21)
        Me.cboRegimen.TabIndex = 2
        Me.cboRegimen.ValueMember = "IDCodigo"
        '
        'lblRegimen
        '
        Me.lblRegimen.Location = New System.Drawing.Point(473, 15)
        Me.lblRegimen.Name = "lblRegimen"
        Me.lblRegimen.Size = New System.Drawing.Size(64, 13)
        Me.lblRegimen.TabIndex = 5
        Me.lblRegimen.Text = "*Régimen"
        '
        'cboDiferenciaMenos
        '
        cboDiferenciaMenos_DesignTimeLayout.LayoutString = resources.GetString("cboDiferenciaMenos_DesignTimeLayout.LayoutString")
        Me.cboDiferenciaMenos.DesignTimeLayout = cboDiferenciaMenos_DesignTimeLayout
        Me.cboDiferenciaMenos.DisabledBackColor = System.Drawing.Color.White
        Me.cboDiferenciaMenos.Location = New System.Drawing.Point(379, 11)
        Me.cboDiferenciaMenos.Name = "cboDiferenciaMenos"
        Me.cboDiferenciaMenos.SelectedIndex = -1
        Me.cboDiferenciaMenos.SelectedItem = Nothing
        Me.cboDiferenciaMenos.Size = New System.Drawing.Size(87, 21)
        Me.cboDiferenciaMenos.TabIndex = 1
        Me.cboDiferenciaMenos.ValueMember = "IDCodigo"
        '
        'lblDiferenciaMenos
        '
        Me.lblDiferenciaMenos.Location = New System.Drawing.Point(266, 15)
        Me.lblDiferenciaMenos.Name = "lblDiferenciaMenos"
        Me.lblDiferenciaMenos.Size = New System.Drawing.Size(107, 13)
        Me.lblDiferenciaMenos.TabIndex = 3
        Me.lblDiferenciaMenos.Text = "Diferencia menos"
        '
        'cboTipoMovimiento
        '
        cboTipoMovimiento_DesignTimeLayout.LayoutString = resources.GetString("cboTipoMovimiento_DesignTimeLayout.LayoutString")
        Me.cboTipoMovimiento.DesignTimeLayout = cboTipoMovimiento_DesignTimeLayout
        Me.cboTipoMovimiento.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoMovimiento.Location = New System.Drawing.Point(134, 11)
        Me.cboTipoMovimiento.Name = "cboTipoMovimiento"
        Me.cboTipoMovimiento.SelectedIndex = -1
        Me.cboTipoMovimiento.SelectedItem = Nothing
        Me.cboTipoMovimiento.Size = New System.Drawing.Size(126, 21)
        Me.cboTipoMovimiento.TabIndex = 0
        Me.cboTipoMovimiento.ValueMember = "IDCodigo"
        '
        'lblTipoMovimiento
        '
        Me.lblTipoMovimiento.Location = New System.Drawing.Point(21, 15)
        Me.lblTipoMovimiento.Name = "lblTipoMovimiento"
        Me.lblTipoMovimiento.Size = New System.Drawing.Size(107, 13)
        Me.lblTipoMovimiento.TabIndex = 1
        Me.lblTipoMovimiento.Text = "*Tipo Movimiento"
        '
        'fraDatosFabricacion
        '
        Me.fraDatosFabricacion.Controls.Add(Me.txtCodigoUnidadFabricacion)
        Me.fraDatosFabricacion.Controls.Add(Me.lblCodigoUnidadFabricacion)
        Me.fraDatosFabricacion.Controls.Add(Me.txtDescripcionUnidadFabricacion)
        Me.fraDatosFabricacion.Controls.Add(Me.lblDescripcionUnidadFabricacion)
        Me.fraDatosFabricacion.Controls.Add(Me.txtNumeroOperacion)
        Me.fraDatosFabricacion.Controls.Add(Me.lblNumeroOperacion)
        Me.fraDatosFabricacion.Controls.Add(Me.cboTipoOperacion)
        Me.fraDatosFabricacion.Controls.Add(Me.lblTipoOperacion)
        Me.fraDatosFabricacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosFabricacion.Location = New System.Drawing.Point(0, 142)
        Me.fraDatosFabricacion.Name = "fraDatosFabricacion"
        Me.fraDatosFabricacion.Size = New System.Drawing.Size(661, 60)
        Me.fraDatosFabricacion.TabIndex = 4
        Me.fraDatosFabricacion.TabStop = False
        Me.fraDatosFabricacion.Text = "Operaciones de Fabricación/Obtención"
        '
        'txtCodigoUnidadFabricacion
        '
        Me.txtCodigoUnidadFabricacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodigoUnidadFabricacion.Location = New System.Drawing.Point(400, 36)
        Me.txtCodigoUnidadFabricacion.Name = "txtCodigoUnidadFabricacion"
        Me.txtCodigoUnidadFabricacion.Size = New System.Drawing.Size(255, 21)
        Me.txtCodigoUnidadFabricacion.TabIndex = 3
        '
        'lblCodigoUnidadFabricacion
        '
        Me.lblCodigoUnidadFabricacion.Location = New System.Drawing.Point(266, 40)
        Me.lblCodigoUnidadFabricacion.Name = "lblCodigoUnidadFabricacion"
        Me.lblCodigoUnidadFabricacion.Size = New System.Drawing.Size(124, 13)
        Me.lblCodigoUnidadFabricacion.TabIndex = 8
        Me.lblCodigoUnidadFabricacion.Text = "Cód. Ud. Fabricación"
        '
        'txtDescripcionUnidadFabricacion
        '
        Me.txtDescripcionUnidadFabricacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescripcionUnidadFabricacion.Location = New System.Drawing.Point(400, 13)
        Me.txtDescripcionUnidadFabricacion.Name = "txtDescripcionUnidadFabricacion"
        Me.txtDescripcionUnidadFabricacion.Size = New System.Drawing.Size(255, 21)
        Me.txtDescripcionUnidadFabricacion.TabIndex = 2
        '
        'lblDescripcionUnidadFabricacion
        '
        Me.lblDescripcionUnidadFabricacion.Location = New System.Drawing.Point(266, 17)
        Me.lblDescripcionUnidadFabricacion.Name = "lblDescripcionUnidadFabricacion"
        Me.lblDescripcionUnidadFabricacion.Size = New System.Drawing.Size(129, 13)
        Me.lblDescripcionUnidadFabricacion.TabIndex = 6
        Me.lblDescripcionUnidadFabricacion.Text = "Desc. Ud. Fabricación"
        '
        'txtNumeroOperacion
        '
        Me.txtNumeroOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumeroOperacion.Location = New System.Drawing.Point(134, 36)
        Me.txtNumeroOperacion.Name = "txtNumeroOperacion"
        Me.txtNumeroOperacion.Size = New System.Drawing.Size(126, 21)
        Me.txtNumeroOperacion.TabIndex = 1
        '
        'lblNumeroOperacion
        '
        Me.lblNumeroOperacion.Location = New System.Drawing.Point(21, 40)
        Me.lblNumeroOperacion.Name = "lblNumeroOperacion"
        Me.lblNumeroOperacion.Size = New System.Drawing.Size(114, 13)
        Me.lblNumeroOperacion.TabIndex = 4
        Me.lblNumeroOperacion.Text = "Número Operacion"
        '
        'cboTipoOperacion
        '
        cboTipoOperacion_DesignTimeLayout.LayoutString = resources.GetString("cboTipoOperacion_DesignTimeLayout.LayoutString")
        Me.cboTipoOperacion.DesignTimeLayout = cboTipoOperacion_DesignTimeLayout
        Me.cboTipoOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoOperacion.DisplayMember = "DescCodigo"
        Me.cboTipoOperacion.Location = New System.Drawing.Point(134, 13)
        Me.cboTipoOperacion.Name = "cboTipoOperacion"
        Me.cboTipoOperacion.SelectedIndex = -1
        Me.cboTipoOperacion.SelectedItem = Nothing
        Me.cboTipoOperacion.Size = New System.Drawing.Size(126, 21)
        Me.cboTipoOperacion.TabIndex = 0
        Me.cboTipoOperacion.ValueMember = "IDCodigo"
        '
        'lblTipoOperacion
        '
        Me.lblTipoOperacion.Location = New System.Drawing.Point(21, 17)
        Me.lblTipoOperacion.Name = "lblTipoOperacion"
        Me.lblTipoOperacion.Size = New System.Drawing.Size(111, 13)
        Me.lblTipoOperacion.TabIndex = 2
        Me.lblTipoOperacion.Text = "Tipo de Operación"
        '
        'fraDatosJustificante
        '
        Me.fraDatosJustificante.Controls.Add(Me.txtNumeroJustificante)
        Me.fraDatosJustificante.Controls.Add(Me.lblNumeroJustificante)
        Me.fraDatosJustificante.Controls.Add(Me.cboTipoJustificante)
        Me.fraDatosJustificante.Controls.Add(Me.lblTipoJustificante)
        Me.fraDatosJustificante.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosJustificante.Location = New System.Drawing.Point(0, 202)
        Me.fraDatosJustificante.Name = "fraDatosJustificante"
        Me.fraDatosJustificante.Size = New System.Drawing.Size(661, 35)
        Me.fraDatosJustificante.TabIndex = 5
        Me.fraDatosJustificante.TabStop = False
        Me.fraDatosJustificante.Text = "Datos Justificante"
        '
        'txtNumeroJustificante
        '
        Me.txtNumeroJustificante.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumeroJustificante.Location = New System.Drawing.Point(366, 11)
        Me.txtNumeroJustificante.Name = "txtNumeroJustificante"
        Me.txtNumeroJustificante.Size = New System.Drawing.Size(289, 21)
        Me.txtNumeroJustificante.TabIndex = 1
        '
        'lblNumeroJustificante
        '
        Me.lblNumeroJustificante.Location = New System.Drawing.Point(266, 15)
        Me.lblNumeroJustificante.Name = "lblNumeroJustificante"
        Me.lblNumeroJustificante.Size = New System.Drawing.Size(88, 13)
        Me.lblNumeroJustificante.TabIndex = 11
        Me.lblNumeroJustificante.Text = "Nº Justificante"
        '
        'cboTipoJustificante
        '
        cboTipoJustificante_DesignTimeLayout.LayoutString = resources.GetString("cboTipoJustificante_DesignTimeLayout.LayoutString")
        Me.cboTipoJustificante.DesignTimeLayout = cboTipoJustificante_DesignTimeLayout
        Me.cboTipoJustificante.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoJustificante.DisplayMember = "DescCodigo"
        Me.cboTipoJustificante.Location = New System.Drawing.Point(134, 11)
        Me.cboTipoJustificante.Name = "cboTipoJustificante"
        Me.cboTipoJustificante.SelectedIndex = -1
        Me.cboTipoJustificante.SelectedItem = Nothing
        Me.cboTipoJustificante.Size = New System.Drawing.Size(126, 21)
        Me.cboTipoJustificante.TabIndex = 0
        Me.cboTipoJustificante.ValueMember = "IDCodigo"
        '
        'lblTipoJustificante
        '
        Me.lblTipoJustificante.Location = New System.Drawing.Point(21, 15)
        Me.lblTipoJustificante.Name = "lblTipoJustificante"
        Me.lblTipoJustificante.Size = New System.Drawing.Size(98, 13)
        Me.lblTipoJustificante.TabIndex = 3
        Me.lblTipoJustificante.Text = "Tipo Justificante"
        '
        'fraOrigenDestino
        '
        Me.fraOrigenDestino.Controls.Add(Me.txtNumeroSeed)
        Me.fraOrigenDestino.Controls.Add(Me.lblNumeroSeed)
        Me.fraOrigenDestino.Controls.Add(Me.txtRazonSocial)
        Me.fraOrigenDestino.Controls.Add(Me.lblRazonSocial)
        Me.fraOrigenDestino.Controls.Add(Me.txtNumeroDocumentoIdentificativo)
        Me.fraOrigenDestino.Controls.Add(Me.lblNumeroDocumentoIdentificativo)
        Me.fraOrigenDestino.Controls.Add(Me.cboTipoDocumentoIdentificativo)
        Me.fraOrigenDestino.Controls.Add(Me.lblTipoDocumentoIdentificativo)
        Me.fraOrigenDestino.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraOrigenDestino.Location = New System.Drawing.Point(0, 237)
        Me.fraOrigenDestino.Name = "fraOrigenDestino"
        Me.fraOrigenDestino.Size = New System.Drawing.Size(661, 58)
        Me.fraOrigenDestino.TabIndex = 6
        Me.fraOrigenDestino.TabStop = False
        Me.fraOrigenDestino.Text = "Origen/Destino"
        '
        'txtNumeroSeed
        '
        Me.txtNumeroSeed.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumeroSeed.Location = New System.Drawing.Point(540, 11)
        Me.txtNumeroSeed.Name = "txtNumeroSeed"
        Me.txtNumeroSeed.Size = New System.Drawing.Size(115, 21)
        Me.txtNumeroSeed.TabIndex = 2
        '
        'lblNumeroSeed
        '
        Me.lblNumeroSeed.Location = New System.Drawing.Point(498, 15)
        Me.lblNumeroSeed.Name = "lblNumeroSeed"
        Me.lblNumeroSeed.Size = New System.Drawing.Size(36, 13)
        Me.lblNumeroSeed.TabIndex = 16
        Me.lblNumeroSeed.Text = "Seed"
        '
        'txtRazonSocial
        '
        Me.txtRazonSocial.DisabledBackColor = System.Drawing.Color.White
        Me.txtRazonSocial.Location = New System.Drawing.Point(134, 34)
        Me.txtRazonSocial.Name = "txtRazonSocial"
        Me.txtRazonSocial.Size = New System.Drawing.Size(521, 21)
        Me.txtRazonSocial.TabIndex = 3
        '
        'lblRazonSocial
        '
        Me.lblRazonSocial.Location = New System.Drawing.Point(21, 38)
        Me.lblRazonSocial.Name = "lblRazonSocial"
        Me.lblRazonSocial.Size = New System.Drawing.Size(80, 13)
        Me.lblRazonSocial.TabIndex = 14
        Me.lblRazonSocial.Text = "Razón Social"
        '
        'txtNumeroDocumentoIdentificativo
        '
        Me.txtNumeroDocumentoIdentificativo.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumeroDocumentoIdentificativo.Location = New System.Drawing.Point(366, 11)
        Me.txtNumeroDocumentoIdentificativo.Name = "txtNumeroDocumentoIdentificativo"
        Me.txtNumeroDocumentoIdentificativo.Size = New System.Drawing.Size(117, 21)
        Me.txtNumeroDocumentoIdentificativo.TabIndex = 1
        '
        'lblNumeroDocumentoIdentificativo
        '
        Me.lblNumeroDocumentoIdentificativo.Location = New System.Drawing.Point(266, 15)
        Me.lblNumeroDocumentoIdentificativo.Name = "lblNumeroDocumentoIdentificativo"
        Me.lblNumeroDocumentoIdentificativo.Size = New System.Drawing.Size(90, 13)
        Me.lblNumeroDocumentoIdentificativo.TabIndex = 12
        Me.lblNumeroDocumentoIdentificativo.Text = "Nº Documento"
        '
        'cboTipoDocumentoIdentificativo
        '
        cboTipoDocumentoIdentificativo_DesignTimeLayout.LayoutString = resources.GetString("cboTipoDocumentoIdentificativo_DesignTimeLayout.LayoutString")
        Me.cboTipoDocumentoIdentificativo.DesignTimeLayout = cboTipoDocumentoIdentificativo_DesignTimeLayout
        Me.cboTipoDocumentoIdentificativo.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoDocumentoIdentificativo.DisplayMember = "DescCodigo"
        Me.cboTipoDocumentoIdentificativo.Location = New System.Drawing.Point(134, 11)
        Me.cboTipoDocumentoIdentificativo.Name = "cboTipoDocumentoIdentificativo"
        Me.cboTipoDocumentoIdentificativo.SelectedIndex = -1
        Me.cboTipoDocumentoIdentificativo.SelectedItem = Nothing
        Me.cboTipoDocumentoIdentificativo.Size = New System.Drawing.Size(126, 21)
        Me.cboTipoDocumentoIdentificativo.TabIndex = 0
        Me.cboTipoDocumentoIdentificativo.ValueMember = "IDCodigo"
        '
        'lblTipoDocumentoIdentificativo
        '
        Me.lblTipoDocumentoIdentificativo.Location = New System.Drawing.Point(21, 15)
        Me.lblTipoDocumentoIdentificativo.Name = "lblTipoDocumentoIdentificativo"
        Me.lblTipoDocumentoIdentificativo.Size = New System.Drawing.Size(100, 13)
        Me.lblTipoDocumentoIdentificativo.TabIndex = 4
        Me.lblTipoDocumentoIdentificativo.Text = "Tipo Documento"
        '
        'fraDatosImpuestosEspeciales
        '
        Me.fraDatosImpuestosEspeciales.Controls.Add(Me.txtRepercusionRazonSocial)
        Me.fraDatosImpuestosEspeciales.Controls.Add(Me.lblRepercusionRazonSocial)
        Me.fraDatosImpuestosEspeciales.Controls.Add(Me.txtRepercusionNumeroDocumentoIdentificativo)
        Me.fraDatosImpuestosEspeciales.Controls.Add(Me.lblRepercusionNumeroDocumentoIdentificativo)
        Me.fraDatosImpuestosEspeciales.Controls.Add(Me.cboRepercusionTipoDocumentoIdentificativo)
        Me.fraDatosImpuestosEspeciales.Controls.Add(Me.lblRepercusionTipoDocumentoIdentificativo)
        Me.fraDatosImpuestosEspeciales.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosImpuestosEspeciales.Location = New System.Drawing.Point(0, 295)
        Me.fraDatosImpuestosEspeciales.Name = "fraDatosImpuestosEspeciales"
        Me.fraDatosImpuestosEspeciales.Size = New System.Drawing.Size(661, 60)
        Me.fraDatosImpuestosEspeciales.TabIndex = 7
        Me.fraDatosImpuestosEspeciales.TabStop = False
        Me.fraDatosImpuestosEspeciales.Text = "Repercusión Impuesto Especial"
        '
        'txtRepercusionRazonSocial
        '
        Me.txtRepercusionRazonSocial.DisabledBackColor = System.Drawing.Color.White
        Me.txtRepercusionRazonSocial.Location = New System.Drawing.Point(134, 36)
        Me.txtRepercusionRazonSocial.Name = "txtRepercusionRazonSocial"
        Me.txtRepercusionRazonSocial.Size = New System.Drawing.Size(521, 21)
        Me.txtRepercusionRazonSocial.TabIndex = 2
        '
        'lblRepercusionRazonSocial
        '
        Me.lblRepercusionRazonSocial.Location = New System.Drawing.Point(21, 40)
        Me.lblRepercusionRazonSocial.Name = "lblRepercusionRazonSocial"
        Me.lblRepercusionRazonSocial.Size = New System.Drawing.Size(80, 13)
        Me.lblRepercusionRazonSocial.TabIndex = 15
        Me.lblRepercusionRazonSocial.Text = "Razón Social"
        '
        'txtRepercusionNumeroDocumentoIdentificativo
        '
        Me.txtRepercusionNumeroDocumentoIdentificativo.DisabledBackColor = System.Drawing.Color.White
        Me.txtRepercusionNumeroDocumentoIdentificativo.Location = New System.Drawing.Point(366, 13)
        Me.txtRepercusionNumeroDocumentoIdentificativo.Name = "txtRepercusionNumeroDocumentoIdentificativo"
        Me.txtRepercusionNumeroDocumentoIdentificativo.Size = New System.Drawing.Size(289, 21)
        Me.txtRepercusionNumeroDocumentoIdentificativo.TabIndex = 1
        '
        'lblRepercusionNumeroDocumentoIdentificativo
        '
        Me.lblRepercusionNumeroDocumentoIdentificativo.Location = New System.Drawing.Point(266, 17)
        Me.lblRepercusionNumeroDocumentoIdentificativo.Name = "lblRepercusionNumeroDocumentoIdentificativo"
        Me.lblRepercusionNumeroDocumentoIdentificativo.Size = New System.Drawing.Size(90, 13)
        Me.lblRepercusionNumeroDocumentoIdentificativo.TabIndex = 13
        Me.lblRepercusionNumeroDocumentoIdentificativo.Text = "Nº Documento"
        '
        'cboRepercusionTipoDocumentoIdentificativo
        '
        cboRepercusionTipoDocumentoIdentificativo_DesignTimeLayout.LayoutString = resources.GetString("cboRepercusionTipoDocumentoIdentificativo_DesignTimeLayout.LayoutString")
        Me.cboRepercusionTipoDocumentoIdentificativo.DesignTimeLayout = cboRepercusionTipoDocumentoIdentificativo_DesignTimeLayout
        Me.cboRepercusionTipoDocumentoIdentificativo.DisabledBackColor = System.Drawing.Color.White
        Me.cboRepercusionTipoDocumentoIdentificativo.DisplayMember = "DescCodigo"
        Me.cboRepercusionTipoDocumentoIdentificativo.Location = New System.Drawing.Point(134, 13)
        Me.cboRepercusionTipoDocumentoIdentificativo.Name = "cboRepercusionTipoDocumentoIdentificativo"
        Me.cboRepercusionTipoDocumentoIdentificativo.SelectedIndex = -1
        Me.cboRepercusionTipoDocumentoIdentificativo.SelectedItem = Nothing
        Me.cboRepercusionTipoDocumentoIdentificativo.Size = New System.Drawing.Size(126, 21)
        Me.cboRepercusionTipoDocumentoIdentificativo.TabIndex = 0
        Me.cboRepercusionTipoDocumentoIdentificativo.ValueMember = "IDCodigo"
        '
        'lblRepercusionTipoDocumentoIdentificativo
        '
        Me.lblRepercusionTipoDocumentoIdentificativo.Location = New System.Drawing.Point(21, 17)
        Me.lblRepercusionTipoDocumentoIdentificativo.Name = "lblRepercusionTipoDocumentoIdentificativo"
        Me.lblRepercusionTipoDocumentoIdentificativo.Size = New System.Drawing.Size(100, 13)
        Me.lblRepercusionTipoDocumentoIdentificativo.TabIndex = 5
        Me.lblRepercusionTipoDocumentoIdentificativo.Text = "Tipo Documento"
        '
        'tabDatosProducto
        '
        Me.tabDatosProducto.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.tabDatosProducto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabDatosProducto.Location = New System.Drawing.Point(0, 355)
        Me.tabDatosProducto.Name = "tabDatosProducto"
        Me.tabDatosProducto.Size = New System.Drawing.Size(661, 211)
        Me.tabDatosProducto.TabIndex = 8
        Me.tabDatosProducto.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.tabPageAlcohol, Me.tabPageHidrocarburos, Me.tabPageTabaco, Me.tabPageAlmacenes, Me.TabPageObservaciones})
        Me.tabDatosProducto.UseThemes = True
        '
        'tabPageAlcohol
        '
        Me.tabPageAlcohol.Controls.Add(Me.fraDatosEnvaseAlcohol)
        Me.tabPageAlcohol.Controls.Add(Me.fraDatosVinagreAlcohol)
        Me.tabPageAlcohol.Controls.Add(Me.fraDatosCervezaAlcohol)
        Me.tabPageAlcohol.Controls.Add(Me.fraDatosProdutoAlcohol)
        Me.tabPageAlcohol.Key = "tabPageAlcohol"
        Me.tabPageAlcohol.Location = New System.Drawing.Point(1, 21)
        Me.tabPageAlcohol.Name = "tabPageAlcohol"
        Me.tabPageAlcohol.Size = New System.Drawing.Size(659, 189)
        Me.tabPageAlcohol.TabStop = True
        Me.tabPageAlcohol.Text = "Grupo Alcohol y Bebidas Alcoholicas"
        '
        'fraDatosEnvaseAlcohol
        '
        Me.fraDatosEnvaseAlcohol.Controls.Add(Me.ntbNumeroEnvases1)
        Me.fraDatosEnvaseAlcohol.Controls.Add(Me.lblNumeroEnvases1)
        Me.fraDatosEnvaseAlcohol.Controls.Add(Me.ntbCapacidadEnvase1)
        Me.fraDatosEnvaseAlcohol.Controls.Add(Me.lblCapacidadEnvase1)
        Me.fraDatosEnvaseAlcohol.Controls.Add(Me.cboTipoEnvaseALC)
        Me.fraDatosEnvaseAlcohol.Controls.Add(Me.lblTipoEnvase1)
        Me.fraDatosEnvaseAlcohol.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosEnvaseAlcohol.Location = New System.Drawing.Point(0, 153)
        Me.fraDatosEnvaseAlcohol.Name = "fraDatosEnvaseAlcohol"
        Me.fraDatosEnvaseAlcohol.Size = New System.Drawing.Size(659, 35)
        Me.fraDatosEnvaseAlcohol.TabIndex = 3
        Me.fraDatosEnvaseAlcohol.TabStop = False
        Me.fraDatosEnvaseAlcohol.Text = "Datos Envase"
        '
        'ntbNumeroEnvases1
        '
        Me.ntbNumeroEnvases1.DisabledBackColor = System.Drawing.Color.White
        Me.ntbNumeroEnvases1.Location = New System.Drawing.Point(572, 11)
        Me.ntbNumeroEnvases1.Name = "ntbNumeroEnvases1"
        Me.ntbNumeroEnvases1.Size = New System.Drawing.Size(83, 21)
        Me.ntbNumeroEnvases1.TabIndex = 2
        '
        'lblNumeroEnvases1
        '
        Me.lblNumeroEnvases1.Location = New System.Drawing.Point(458, 15)
        Me.lblNumeroEnvases1.Name = "lblNumeroEnvases1"
        Me.lblNumeroEnvases1.Size = New System.Drawing.Size(90, 13)
        Me.lblNumeroEnvases1.TabIndex = 4
        Me.lblNumeroEnvases1.Text = "Nº de Envases"
        '
        'ntbCapacidadEnvase1
        '
        Me.ntbCapacidadEnvase1.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCapacidadEnvase1.Location = New System.Drawing.Point(356, 11)
        Me.ntbCapacidadEnvase1.Name = "ntbCapacidadEnvase1"
        Me.ntbCapacidadEnvase1.Size = New System.Drawing.Size(80, 21)
        Me.ntbCapacidadEnvase1.TabIndex = 1
        '
        'lblCapacidadEnvase1
        '
        Me.lblCapacidadEnvase1.Location = New System.Drawing.Point(238, 15)
        Me.lblCapacidadEnvase1.Name = "lblCapacidadEnvase1"
        Me.lblCapacidadEnvase1.Size = New System.Drawing.Size(112, 13)
        Me.lblCapacidadEnvase1.TabIndex = 2
        Me.lblCapacidadEnvase1.Text = "Capacidad Envase"
        '
        'cboTipoEnvaseALC
        '
        cboTipoEnvaseALC_DesignTimeLayout.LayoutString = resources.GetString("cboTipoEnvaseALC_DesignTimeLayout.LayoutString")
        Me.cboTipoEnvaseALC.DesignTimeLayout = cboTipoEnvaseALC_DesignTimeLayout
        Me.cboTipoEnvaseALC.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoEnvaseALC.Location = New System.Drawing.Point(145, 11)
        Me.cboTipoEnvaseALC.Name = "cboTipoEnvaseALC"
        Me.cboTipoEnvaseALC.SelectedIndex = -1
        Me.cboTipoEnvaseALC.SelectedItem = Nothing
        Me.cboTipoEnvaseALC.Size = New System.Drawing.Size(80, 21)
        Me.cboTipoEnvaseALC.TabIndex = 0
        Me.cboTipoEnvaseALC.ValueMember = "IDCodigo"
        '
        'lblTipoEnvase1
        '
        Me.lblTipoEnvase1.Location = New System.Drawing.Point(6, 15)
        Me.lblTipoEnvase1.Name = "lblTipoEnvase1"
        Me.lblTipoEnvase1.Size = New System.Drawing.Size(76, 13)
        Me.lblTipoEnvase1.TabIndex = 0
        Me.lblTipoEnvase1.Text = "Tipo Envase"
        '
        'fraDatosVinagreAlcohol
        '
        Me.fraDatosVinagreAlcohol.Controls.Add(Me.ntbGradoAcetico1)
        Me.fraDatosVinagreAlcohol.Controls.Add(Me.lblGradoAcetico1)
        Me.fraDatosVinagreAlcohol.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosVinagreAlcohol.Location = New System.Drawing.Point(0, 118)
        Me.fraDatosVinagreAlcohol.Name = "fraDatosVinagreAlcohol"
        Me.fraDatosVinagreAlcohol.Size = New System.Drawing.Size(659, 35)
        Me.fraDatosVinagreAlcohol.TabIndex = 2
        Me.fraDatosVinagreAlcohol.TabStop = False
        Me.fraDatosVinagreAlcohol.Text = "Datos Vinagre"
        '
        'ntbGradoAcetico1
        '
        Me.ntbGradoAcetico1.DisabledBackColor = System.Drawing.Color.White
        Me.ntbGradoAcetico1.Location = New System.Drawing.Point(145, 11)
        Me.ntbGradoAcetico1.Name = "ntbGradoAcetico1"
        Me.ntbGradoAcetico1.Size = New System.Drawing.Size(80, 21)
        Me.ntbGradoAcetico1.TabIndex = 0
        '
        'lblGradoAcetico1
        '
        Me.lblGradoAcetico1.Location = New System.Drawing.Point(6, 15)
        Me.lblGradoAcetico1.Name = "lblGradoAcetico1"
        Me.lblGradoAcetico1.Size = New System.Drawing.Size(87, 13)
        Me.lblGradoAcetico1.TabIndex = 0
        Me.lblGradoAcetico1.Text = "Grado Acético"
        '
        'fraDatosCervezaAlcohol
        '
        Me.fraDatosCervezaAlcohol.Controls.Add(Me.ntbGradoPlatoMedio1)
        Me.fraDatosCervezaAlcohol.Controls.Add(Me.lblGradoPlatoMedio1)
        Me.fraDatosCervezaAlcohol.Controls.Add(Me.ntbKgExtracto1)
        Me.fraDatosCervezaAlcohol.Controls.Add(Me.lblKgExtracto1)
        Me.fraDatosCervezaAlcohol.Controls.Add(Me.ntbPorcentajeExtracto1)
        Me.fraDatosCervezaAlcohol.Controls.Add(Me.lblPorcentajeExtracto1)
        Me.fraDatosCervezaAlcohol.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosCervezaAlcohol.Location = New System.Drawing.Point(0, 82)
        Me.fraDatosCervezaAlcohol.Name = "fraDatosCervezaAlcohol"
        Me.fraDatosCervezaAlcohol.Size = New System.Drawing.Size(659, 36)
        Me.fraDatosCervezaAlcohol.TabIndex = 1
        Me.fraDatosCervezaAlcohol.TabStop = False
        Me.fraDatosCervezaAlcohol.Text = "Datos Cerveza"
        '
        'ntbGradoPlatoMedio1
        '
        Me.ntbGradoPlatoMedio1.DisabledBackColor = System.Drawing.Color.White
        Me.ntbGradoPlatoMedio1.Location = New System.Drawing.Point(572, 11)
        Me.ntbGradoPlatoMedio1.Name = "ntbGradoPlatoMedio1"
        Me.ntbGradoPlatoMedio1.Size = New System.Drawing.Size(83, 21)
        Me.ntbGradoPlatoMedio1.TabIndex = 2
        '
        'lblGradoPlatoMedio1
        '
        Me.lblGradoPlatoMedio1.Location = New System.Drawing.Point(458, 15)
        Me.lblGradoPlatoMedio1.Name = "lblGradoPlatoMedio1"
        Me.lblGradoPlatoMedio1.Size = New System.Drawing.Size(111, 13)
        Me.lblGradoPlatoMedio1.TabIndex = 4
        Me.lblGradoPlatoMedio1.Text = "Grado Plato Medio"
        '
        'ntbKgExtracto1
        '
        Me.ntbKgExtracto1.DisabledBackColor = System.Drawing.Color.White
        Me.ntbKgExtracto1.Location = New System.Drawing.Point(356, 11)
        Me.ntbKgExtracto1.Name = "ntbKgExtracto1"
        Me.ntbKgExtracto1.Size = New System.Drawing.Size(80, 21)
        Me.ntbKgExtracto1.TabIndex = 1
        '
        'lblKgExtracto1
        '
        Me.lblKgExtracto1.Location = New System.Drawing.Point(238, 15)
        Me.lblKgExtracto1.Name = "lblKgExtracto1"
        Me.lblKgExtracto1.Size = New System.Drawing.Size(86, 13)
        Me.lblKgExtracto1.TabIndex = 2
        Me.lblKgExtracto1.Text = "Kg. - Extracto"
        '
        'ntbPorcentajeExtracto1
        '
        Me.ntbPorcentajeExtracto1.DisabledBackColor = System.Drawing.Color.White
        Me.ntbPorcentajeExtracto1.Location = New System.Drawing.Point(145, 11)
        Me.ntbPorcentajeExtracto1.Name = "ntbPorcentajeExtracto1"
        Me.ntbPorcentajeExtracto1.Size = New System.Drawing.Size(80, 21)
        Me.ntbPorcentajeExtracto1.TabIndex = 0
        '
        'lblPorcentajeExtracto1
        '
        Me.lblPorcentajeExtracto1.Location = New System.Drawing.Point(6, 15)
        Me.lblPorcentajeExtracto1.Name = "lblPorcentajeExtracto1"
        Me.lblPorcentajeExtracto1.Size = New System.Drawing.Size(119, 13)
        Me.lblPorcentajeExtracto1.TabIndex = 0
        Me.lblPorcentajeExtracto1.Text = "Porcentaje Extracto"
        '
        'fraDatosProdutoAlcohol
        '
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.lblArticulo)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.advArticulo)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.TxtEpigrafe1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.AdvCodigoEpigrafe1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.advCodigoNC)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.ntbCantidadAlcoholPuro1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.lblCantidadAlcoholPuro1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.ntbGradoAlcoholico1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.lblGradoAlcoholico1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.ntbDensidad1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.lblDensidad1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.txtReferenciaProducto1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.lblReferenciaProducto1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.txtDescripcionProducto1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.lblDescripcionProducto1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.cboUnidadMedida1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.lblUnidadMedida1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.ntbCantidad1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.lblCantidad1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.cboClave1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.lblClave1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.lblCodigoNC1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.lblCodigoEpigrafe1)
        Me.fraDatosProdutoAlcohol.Controls.Add(Me.lblEpigrafe1)
        Me.fraDatosProdutoAlcohol.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosProdutoAlcohol.Location = New System.Drawing.Point(0, 0)
        Me.fraDatosProdutoAlcohol.Name = "fraDatosProdutoAlcohol"
        Me.fraDatosProdutoAlcohol.Size = New System.Drawing.Size(659, 82)
        Me.fraDatosProdutoAlcohol.TabIndex = 0
        Me.fraDatosProdutoAlcohol.TabStop = False
        Me.fraDatosProdutoAlcohol.Text = "Producto"
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(516, 62)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 20
        Me.lblArticulo.Text = "Artículo"
        '
        'advArticulo
        '
        Me.advArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advArticulo.EntityName = "Articulo"
        Me.advArticulo.Location = New System.Drawing.Point(572, 57)
        Me.advArticulo.Name = "advArticulo"
        Me.advArticulo.PrimaryDataFields = "IdArticulo"
        Me.advArticulo.SecondaryDataFields = "IdArticulo"
        Me.advArticulo.Size = New System.Drawing.Size(83, 23)
        Me.advArticulo.TabIndex = 0
        Me.advArticulo.ViewName = "advArticulo"
        '
        'TxtEpigrafe1
        '
        Me.TxtEpigrafe1.DisabledBackColor = System.Drawing.Color.White
        Me.TxtEpigrafe1.Location = New System.Drawing.Point(66, 11)
        Me.TxtEpigrafe1.Name = "TxtEpigrafe1"
        Me.TxtEpigrafe1.Size = New System.Drawing.Size(80, 21)
        Me.TxtEpigrafe1.TabIndex = 1
        '
        'AdvCodigoEpigrafe1
        '
        Me.AdvCodigoEpigrafe1.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCodigoEpigrafe1.EntityName = "BdgClaveDeclaracion"
        Me.AdvCodigoEpigrafe1.Location = New System.Drawing.Point(239, 10)
        Me.AdvCodigoEpigrafe1.Name = "AdvCodigoEpigrafe1"
        Me.AdvCodigoEpigrafe1.PrimaryDataFields = "ClaveDeclaracion"
        Me.AdvCodigoEpigrafe1.SecondaryDataFields = "ClaveDeclaracion"
        Me.AdvCodigoEpigrafe1.Size = New System.Drawing.Size(54, 23)
        Me.AdvCodigoEpigrafe1.TabIndex = 2
        '
        'advCodigoNC
        '
        Me.advCodigoNC.DisabledBackColor = System.Drawing.Color.White
        Me.advCodigoNC.EntityName = "PartidaEstadistica"
        Me.advCodigoNC.Location = New System.Drawing.Point(399, 10)
        Me.advCodigoNC.Name = "advCodigoNC"
        Me.advCodigoNC.PrimaryDataFields = "CodigoNC"
        Me.advCodigoNC.SecondaryDataFields = "CodigoNC"
        Me.advCodigoNC.Size = New System.Drawing.Size(113, 23)
        Me.advCodigoNC.TabIndex = 3
        '
        'ntbCantidadAlcoholPuro1
        '
        Me.ntbCantidadAlcoholPuro1.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCantidadAlcoholPuro1.Enabled = False
        Me.ntbCantidadAlcoholPuro1.Location = New System.Drawing.Point(399, 58)
        Me.ntbCantidadAlcoholPuro1.Name = "ntbCantidadAlcoholPuro1"
        Me.ntbCantidadAlcoholPuro1.Size = New System.Drawing.Size(83, 21)
        Me.ntbCantidadAlcoholPuro1.TabIndex = 11
        '
        'lblCantidadAlcoholPuro1
        '
        Me.lblCantidadAlcoholPuro1.Location = New System.Drawing.Point(297, 62)
        Me.lblCantidadAlcoholPuro1.Name = "lblCantidadAlcoholPuro1"
        Me.lblCantidadAlcoholPuro1.Size = New System.Drawing.Size(113, 13)
        Me.lblCantidadAlcoholPuro1.TabIndex = 20
        Me.lblCantidadAlcoholPuro1.Text = "Cant. Alcohol Puro"
        '
        'ntbGradoAlcoholico1
        '
        Me.ntbGradoAlcoholico1.DisabledBackColor = System.Drawing.Color.White
        Me.ntbGradoAlcoholico1.Location = New System.Drawing.Point(239, 58)
        Me.ntbGradoAlcoholico1.Name = "ntbGradoAlcoholico1"
        Me.ntbGradoAlcoholico1.Size = New System.Drawing.Size(54, 21)
        Me.ntbGradoAlcoholico1.TabIndex = 10
        '
        'lblGradoAlcoholico1
        '
        Me.lblGradoAlcoholico1.Location = New System.Drawing.Point(150, 62)
        Me.lblGradoAlcoholico1.Name = "lblGradoAlcoholico1"
        Me.lblGradoAlcoholico1.Size = New System.Drawing.Size(103, 13)
        Me.lblGradoAlcoholico1.TabIndex = 18
        Me.lblGradoAlcoholico1.Text = "Grado Alcohólico"
        '
        'ntbDensidad1
        '
        Me.ntbDensidad1.DisabledBackColor = System.Drawing.Color.White
        Me.ntbDensidad1.Location = New System.Drawing.Point(66, 58)
        Me.ntbDensidad1.Name = "ntbDensidad1"
        Me.ntbDensidad1.Size = New System.Drawing.Size(80, 21)
        Me.ntbDensidad1.TabIndex = 9
        '
        'lblDensidad1
        '
        Me.lblDensidad1.Location = New System.Drawing.Point(6, 62)
        Me.lblDensidad1.Name = "lblDensidad1"
        Me.lblDensidad1.Size = New System.Drawing.Size(60, 13)
        Me.lblDensidad1.TabIndex = 16
        Me.lblDensidad1.Text = "Densidad"
        '
        'txtReferenciaProducto1
        '
        Me.txtReferenciaProducto1.DisabledBackColor = System.Drawing.Color.White
        Me.txtReferenciaProducto1.Location = New System.Drawing.Point(572, 35)
        Me.txtReferenciaProducto1.Name = "txtReferenciaProducto1"
        Me.txtReferenciaProducto1.Size = New System.Drawing.Size(83, 21)
        Me.txtReferenciaProducto1.TabIndex = 8
        '
        'lblReferenciaProducto1
        '
        Me.lblReferenciaProducto1.Location = New System.Drawing.Point(516, 39)
        Me.lblReferenciaProducto1.Name = "lblReferenciaProducto1"
        Me.lblReferenciaProducto1.Size = New System.Drawing.Size(83, 13)
        Me.lblReferenciaProducto1.TabIndex = 14
        Me.lblReferenciaProducto1.Text = "Ref. Producto"
        '
        'txtDescripcionProducto1
        '
        Me.txtDescripcionProducto1.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescripcionProducto1.Location = New System.Drawing.Point(399, 35)
        Me.txtDescripcionProducto1.Name = "txtDescripcionProducto1"
        Me.txtDescripcionProducto1.Size = New System.Drawing.Size(113, 21)
        Me.txtDescripcionProducto1.TabIndex = 7
        '
        'lblDescripcionProducto1
        '
        Me.lblDescripcionProducto1.Location = New System.Drawing.Point(297, 39)
        Me.lblDescripcionProducto1.Name = "lblDescripcionProducto1"
        Me.lblDescripcionProducto1.Size = New System.Drawing.Size(100, 13)
        Me.lblDescripcionProducto1.TabIndex = 12
        Me.lblDescripcionProducto1.Text = "*Desc. Producto"
        '
        'cboUnidadMedida1
        '
        cboUnidadMedida1_DesignTimeLayout.LayoutString = resources.GetString("cboUnidadMedida1_DesignTimeLayout.LayoutString")
        Me.cboUnidadMedida1.DesignTimeLayout = cboUnidadMedida1_DesignTimeLayout
        Me.cboUnidadMedida1.DisabledBackColor = System.Drawing.Color.White
        Me.cboUnidadMedida1.Location = New System.Drawing.Point(239, 35)
        Me.cboUnidadMedida1.Name = "cboUnidadMedida1"
        Me.cboUnidadMedida1.SelectedIndex = -1
        Me.cboUnidadMedida1.SelectedItem = Nothing
        Me.cboUnidadMedida1.Size = New System.Drawing.Size(54, 21)
        Me.cboUnidadMedida1.TabIndex = 6
        Me.cboUnidadMedida1.ValueMember = "IDCodigo"
        '
        'lblUnidadMedida1
        '
        Me.lblUnidadMedida1.Location = New System.Drawing.Point(150, 39)
        Me.lblUnidadMedida1.Name = "lblUnidadMedida1"
        Me.lblUnidadMedida1.Size = New System.Drawing.Size(77, 13)
        Me.lblUnidadMedida1.TabIndex = 10
        Me.lblUnidadMedida1.Text = "*Ud. Medida"
        '
        'ntbCantidad1
        '
        Me.ntbCantidad1.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCantidad1.Location = New System.Drawing.Point(66, 35)
        Me.ntbCantidad1.Name = "ntbCantidad1"
        Me.ntbCantidad1.Size = New System.Drawing.Size(80, 21)
        Me.ntbCantidad1.TabIndex = 5
        '
        'lblCantidad1
        '
        Me.lblCantidad1.Location = New System.Drawing.Point(6, 39)
        Me.lblCantidad1.Name = "lblCantidad1"
        Me.lblCantidad1.Size = New System.Drawing.Size(65, 13)
        Me.lblCantidad1.TabIndex = 8
        Me.lblCantidad1.Text = "*Cantidad"
        '
        'cboClave1
        '
        cboClave1_DesignTimeLayout.LayoutString = resources.GetString("cboClave1_DesignTimeLayout.LayoutString")
        Me.cboClave1.DesignTimeLayout = cboClave1_DesignTimeLayout
        Me.cboClave1.DisabledBackColor = System.Drawing.Color.White
        Me.cboClave1.Location = New System.Drawing.Point(572, 11)
        Me.cboClave1.Name = "cboClave1"
        Me.cboClave1.SelectedIndex = -1
        Me.cboClave1.SelectedItem = Nothing
        Me.cboClave1.Size = New System.Drawing.Size(83, 21)
        Me.cboClave1.TabIndex = 4
        Me.cboClave1.ValueMember = "IDCodigo"
        '
        'lblClave1
        '
        Me.lblClave1.Location = New System.Drawing.Point(516, 15)
        Me.lblClave1.Name = "lblClave1"
        Me.lblClave1.Size = New System.Drawing.Size(40, 13)
        Me.lblClave1.TabIndex = 6
        Me.lblClave1.Text = "Clave"
        '
        'lblCodigoNC1
        '
        Me.lblCodigoNC1.Location = New System.Drawing.Point(297, 15)
        Me.lblCodigoNC1.Name = "lblCodigoNC1"
        Me.lblCodigoNC1.Size = New System.Drawing.Size(75, 13)
        Me.lblCodigoNC1.TabIndex = 4
        Me.lblCodigoNC1.Text = "*Código NC"
        '
        'lblCodigoEpigrafe1
        '
        Me.lblCodigoEpigrafe1.Location = New System.Drawing.Point(150, 15)
        Me.lblCodigoEpigrafe1.Name = "lblCodigoEpigrafe1"
        Me.lblCodigoEpigrafe1.Size = New System.Drawing.Size(85, 13)
        Me.lblCodigoEpigrafe1.TabIndex = 2
        Me.lblCodigoEpigrafe1.Text = "Cód. Epígrafe"
        '
        'lblEpigrafe1
        '
        Me.lblEpigrafe1.Location = New System.Drawing.Point(6, 15)
        Me.lblEpigrafe1.Name = "lblEpigrafe1"
        Me.lblEpigrafe1.Size = New System.Drawing.Size(54, 13)
        Me.lblEpigrafe1.TabIndex = 0
        Me.lblEpigrafe1.Text = "Epígrafe"
        '
        'tabPageHidrocarburos
        '
        Me.tabPageHidrocarburos.Controls.Add(Me.fraDatosProductoHidrocarburos)
        Me.tabPageHidrocarburos.Key = "tabPageHidrocarburos"
        Me.tabPageHidrocarburos.Location = New System.Drawing.Point(1, 21)
        Me.tabPageHidrocarburos.Name = "tabPageHidrocarburos"
        Me.tabPageHidrocarburos.Size = New System.Drawing.Size(659, 189)
        Me.tabPageHidrocarburos.TabStop = True
        Me.tabPageHidrocarburos.Text = "Grupo de Hidrocarburos"
        '
        'fraDatosProductoHidrocarburos
        '
        Me.fraDatosProductoHidrocarburos.Controls.Add(Me.ntbCantidad2)
        Me.fraDatosProductoHidrocarburos.Controls.Add(Me.ntbPoderCalorífico)
        Me.fraDatosProductoHidrocarburos.Controls.Add(Me.lblPoderCalorifico)
        Me.fraDatosProductoHidrocarburos.Controls.Add(Me.ntbDensidad2)
        Me.fraDatosProductoHidrocarburos.Controls.Add(Me.lblDensidad2)
        Me.fraDatosProductoHidrocarburos.Controls.Add(Me.txtReferenciaProducto2)
        Me.fraDatosProductoHidrocarburos.Controls.Add(Me.lblReferenciaProducto2)
        Me.fraDatosProductoHidrocarburos.Controls.Add(Me.txtDescipcionProducto2)
        Me.fraDatosProductoHidrocarburos.Controls.Add(Me.lblDescripcionProducto2)
        Me.fraDatosProductoHidrocarburos.Controls.Add(Me.cboUnidadMedida2)
        Me.fraDatosProductoHidrocarburos.Controls.Add(Me.lblUnidadMedida2)
        Me.fraDatosProductoHidrocarburos.Controls.Add(Me.lblCantidad2)
        Me.fraDatosProductoHidrocarburos.Controls.Add(Me.txtCodigoNC2)
        Me.fraDatosProductoHidrocarburos.Controls.Add(Me.lblCodigoNC2)
        Me.fraDatosProductoHidrocarburos.Controls.Add(Me.cboCodigoEpigrafe2)
        Me.fraDatosProductoHidrocarburos.Controls.Add(Me.lblCodigoEpigrafe2)
        Me.fraDatosProductoHidrocarburos.Controls.Add(Me.cboEpigrafe2)
        Me.fraDatosProductoHidrocarburos.Controls.Add(Me.lblEpigrafe2)
        Me.fraDatosProductoHidrocarburos.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosProductoHidrocarburos.Location = New System.Drawing.Point(0, 0)
        Me.fraDatosProductoHidrocarburos.Name = "fraDatosProductoHidrocarburos"
        Me.fraDatosProductoHidrocarburos.Size = New System.Drawing.Size(659, 120)
        Me.fraDatosProductoHidrocarburos.TabIndex = 0
        Me.fraDatosProductoHidrocarburos.TabStop = False
        Me.fraDatosProductoHidrocarburos.Text = "DatosProducto"
        '
        'ntbCantidad2
        '
        Me.ntbCantidad2.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCantidad2.Location = New System.Drawing.Point(544, 20)
        Me.ntbCantidad2.Name = "ntbCantidad2"
        Me.ntbCantidad2.Size = New System.Drawing.Size(100, 21)
        Me.ntbCantidad2.TabIndex = 28
        '
        'ntbPoderCalorífico
        '
        Me.ntbPoderCalorífico.DisabledBackColor = System.Drawing.Color.White
        Me.ntbPoderCalorífico.Location = New System.Drawing.Point(110, 86)
        Me.ntbPoderCalorífico.Name = "ntbPoderCalorífico"
        Me.ntbPoderCalorífico.Size = New System.Drawing.Size(100, 21)
        Me.ntbPoderCalorífico.TabIndex = 27
        '
        'lblPoderCalorifico
        '
        Me.lblPoderCalorifico.Location = New System.Drawing.Point(6, 90)
        Me.lblPoderCalorifico.Name = "lblPoderCalorifico"
        Me.lblPoderCalorifico.Size = New System.Drawing.Size(98, 13)
        Me.lblPoderCalorifico.TabIndex = 26
        Me.lblPoderCalorifico.Text = "Poder Calorífico"
        '
        'ntbDensidad2
        '
        Me.ntbDensidad2.DisabledBackColor = System.Drawing.Color.White
        Me.ntbDensidad2.Location = New System.Drawing.Point(544, 50)
        Me.ntbDensidad2.Name = "ntbDensidad2"
        Me.ntbDensidad2.Size = New System.Drawing.Size(100, 21)
        Me.ntbDensidad2.TabIndex = 25
        '
        'lblDensidad2
        '
        Me.lblDensidad2.Location = New System.Drawing.Point(503, 58)
        Me.lblDensidad2.Name = "lblDensidad2"
        Me.lblDensidad2.Size = New System.Drawing.Size(60, 13)
        Me.lblDensidad2.TabIndex = 24
        Me.lblDensidad2.Text = "Densidad"
        '
        'txtReferenciaProducto2
        '
        Me.txtReferenciaProducto2.DisabledBackColor = System.Drawing.Color.White
        Me.txtReferenciaProducto2.Location = New System.Drawing.Point(363, 51)
        Me.txtReferenciaProducto2.Name = "txtReferenciaProducto2"
        Me.txtReferenciaProducto2.Size = New System.Drawing.Size(100, 21)
        Me.txtReferenciaProducto2.TabIndex = 23
        '
        'lblReferenciaProducto2
        '
        Me.lblReferenciaProducto2.Location = New System.Drawing.Point(315, 55)
        Me.lblReferenciaProducto2.Name = "lblReferenciaProducto2"
        Me.lblReferenciaProducto2.Size = New System.Drawing.Size(122, 13)
        Me.lblReferenciaProducto2.TabIndex = 22
        Me.lblReferenciaProducto2.Text = "Referencia Producto"
        '
        'txtDescipcionProducto2
        '
        Me.txtDescipcionProducto2.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescipcionProducto2.Location = New System.Drawing.Point(222, 47)
        Me.txtDescipcionProducto2.Name = "txtDescipcionProducto2"
        Me.txtDescipcionProducto2.Size = New System.Drawing.Size(117, 21)
        Me.txtDescipcionProducto2.TabIndex = 21
        '
        'lblDescripcionProducto2
        '
        Me.lblDescripcionProducto2.Location = New System.Drawing.Point(159, 55)
        Me.lblDescripcionProducto2.Name = "lblDescripcionProducto2"
        Me.lblDescripcionProducto2.Size = New System.Drawing.Size(127, 13)
        Me.lblDescripcionProducto2.TabIndex = 20
        Me.lblDescripcionProducto2.Text = "Descripción Producto"
        '
        'cboUnidadMedida2
        '
        cboUnidadMedida2_DesignTimeLayout.LayoutString = resources.GetString("cboUnidadMedida2_DesignTimeLayout.LayoutString")
        Me.cboUnidadMedida2.DesignTimeLayout = cboUnidadMedida2_DesignTimeLayout
        Me.cboUnidadMedida2.DisabledBackColor = System.Drawing.Color.White
        Me.cboUnidadMedida2.Location = New System.Drawing.Point(37, 50)
        Me.cboUnidadMedida2.Name = "cboUnidadMedida2"
        Me.cboUnidadMedida2.SelectedIndex = -1
        Me.cboUnidadMedida2.SelectedItem = Nothing
        Me.cboUnidadMedida2.Size = New System.Drawing.Size(100, 21)
        Me.cboUnidadMedida2.TabIndex = 19
        '
        'lblUnidadMedida2
        '
        Me.lblUnidadMedida2.Location = New System.Drawing.Point(-10, 54)
        Me.lblUnidadMedida2.Name = "lblUnidadMedida2"
        Me.lblUnidadMedida2.Size = New System.Drawing.Size(108, 13)
        Me.lblUnidadMedida2.TabIndex = 18
        Me.lblUnidadMedida2.Text = "Unidad de Medida"
        '
        'lblCantidad2
        '
        Me.lblCantidad2.Location = New System.Drawing.Point(506, 24)
        Me.lblCantidad2.Name = "lblCantidad2"
        Me.lblCantidad2.Size = New System.Drawing.Size(58, 13)
        Me.lblCantidad2.TabIndex = 14
        Me.lblCantidad2.Text = "Cantidad"
        '
        'txtCodigoNC2
        '
        Me.txtCodigoNC2.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodigoNC2.Location = New System.Drawing.Point(394, 20)
        Me.txtCodigoNC2.Name = "txtCodigoNC2"
        Me.txtCodigoNC2.Size = New System.Drawing.Size(100, 21)
        Me.txtCodigoNC2.TabIndex = 13
        '
        'lblCodigoNC2
        '
        Me.lblCodigoNC2.Location = New System.Drawing.Point(357, 24)
        Me.lblCodigoNC2.Name = "lblCodigoNC2"
        Me.lblCodigoNC2.Size = New System.Drawing.Size(68, 13)
        Me.lblCodigoNC2.TabIndex = 12
        Me.lblCodigoNC2.Text = "Código NC"
        '
        'cboCodigoEpigrafe2
        '
        cboCodigoEpigrafe2_DesignTimeLayout.LayoutString = resources.GetString("cboCodigoEpigrafe2_DesignTimeLayout.LayoutString")
        Me.cboCodigoEpigrafe2.DesignTimeLayout = cboCodigoEpigrafe2_DesignTimeLayout
        Me.cboCodigoEpigrafe2.DisabledBackColor = System.Drawing.Color.White
        Me.cboCodigoEpigrafe2.Location = New System.Drawing.Point(222, 20)
        Me.cboCodigoEpigrafe2.Name = "cboCodigoEpigrafe2"
        Me.cboCodigoEpigrafe2.SelectedIndex = -1
        Me.cboCodigoEpigrafe2.SelectedItem = Nothing
        Me.cboCodigoEpigrafe2.Size = New System.Drawing.Size(100, 21)
        Me.cboCodigoEpigrafe2.TabIndex = 11
        '
        'lblCodigoEpigrafe2
        '
        Me.lblCodigoEpigrafe2.Location = New System.Drawing.Point(172, 24)
        Me.lblCodigoEpigrafe2.Name = "lblCodigoEpigrafe2"
        Me.lblCodigoEpigrafe2.Size = New System.Drawing.Size(98, 13)
        Me.lblCodigoEpigrafe2.TabIndex = 10
        Me.lblCodigoEpigrafe2.Text = "Código Epígrafe"
        '
        'cboEpigrafe2
        '
        cboEpigrafe2_DesignTimeLayout.LayoutString = resources.GetString("cboEpigrafe2_DesignTimeLayout.LayoutString")
        Me.cboEpigrafe2.DesignTimeLayout = cboEpigrafe2_DesignTimeLayout
        Me.cboEpigrafe2.DisabledBackColor = System.Drawing.Color.White
        Me.cboEpigrafe2.Location = New System.Drawing.Point(55, 20)
        Me.cboEpigrafe2.Name = "cboEpigrafe2"
        Me.cboEpigrafe2.SelectedIndex = -1
        Me.cboEpigrafe2.SelectedItem = Nothing
        Me.cboEpigrafe2.Size = New System.Drawing.Size(100, 21)
        Me.cboEpigrafe2.TabIndex = 9
        '
        'lblEpigrafe2
        '
        Me.lblEpigrafe2.Location = New System.Drawing.Point(14, 24)
        Me.lblEpigrafe2.Name = "lblEpigrafe2"
        Me.lblEpigrafe2.Size = New System.Drawing.Size(54, 13)
        Me.lblEpigrafe2.TabIndex = 8
        Me.lblEpigrafe2.Text = "Epígrafe"
        '
        'tabPageTabaco
        '
        Me.tabPageTabaco.Controls.Add(Me.fraDatosProductoTabaco)
        Me.tabPageTabaco.Key = "tabPageTabaco"
        Me.tabPageTabaco.Location = New System.Drawing.Point(1, 21)
        Me.tabPageTabaco.Name = "tabPageTabaco"
        Me.tabPageTabaco.Size = New System.Drawing.Size(659, 189)
        Me.tabPageTabaco.TabStop = True
        Me.tabPageTabaco.Text = "Grupo de Labores del Tabaco"
        '
        'fraDatosProductoTabaco
        '
        Me.fraDatosProductoTabaco.Controls.Add(Me.ntbCantidad3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.cboDescripcionUnidadVenta3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.lblDescripcionUnidadVenta3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.ntbContenidoUnidadVenta3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.lblContenidoUnidadVenta3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.ntbPrecioVentaPublico3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.lblPrecioVentaPublico3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.ntbValorGlobalTabaco3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.lblValorGlobalTabaco3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.ntbPesoBruto3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.lblPesoBruto3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.txtReferenciaProducto3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.lblReferenciaProducto3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.txtDescripcionProducto3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.lblDescripcionProducto3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.cboUnidadMedida3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.lblUnidadMedida3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.lblCantidad3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.txtCodigoNC3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.lblCodigoNC3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.cboCodigoEpigrafe3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.lblCodigoEpigrafe3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.cboEpigrafe3)
        Me.fraDatosProductoTabaco.Controls.Add(Me.lblEpigrafe3)
        Me.fraDatosProductoTabaco.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosProductoTabaco.Location = New System.Drawing.Point(0, 0)
        Me.fraDatosProductoTabaco.Name = "fraDatosProductoTabaco"
        Me.fraDatosProductoTabaco.Size = New System.Drawing.Size(659, 100)
        Me.fraDatosProductoTabaco.TabIndex = 0
        Me.fraDatosProductoTabaco.TabStop = False
        Me.fraDatosProductoTabaco.Text = "DatosProducto"
        '
        'ntbCantidad3
        '
        Me.ntbCantidad3.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCantidad3.Location = New System.Drawing.Point(539, 20)
        Me.ntbCantidad3.Name = "ntbCantidad3"
        Me.ntbCantidad3.Size = New System.Drawing.Size(100, 21)
        Me.ntbCantidad3.TabIndex = 40
        '
        'cboDescripcionUnidadVenta3
        '
        cboDescripcionUnidadVenta3_DesignTimeLayout.LayoutString = resources.GetString("cboDescripcionUnidadVenta3_DesignTimeLayout.LayoutString")
        Me.cboDescripcionUnidadVenta3.DesignTimeLayout = cboDescripcionUnidadVenta3_DesignTimeLayout
        Me.cboDescripcionUnidadVenta3.DisabledBackColor = System.Drawing.Color.White
        Me.cboDescripcionUnidadVenta3.Location = New System.Drawing.Point(540, 68)
        Me.cboDescripcionUnidadVenta3.Name = "cboDescripcionUnidadVenta3"
        Me.cboDescripcionUnidadVenta3.SelectedIndex = -1
        Me.cboDescripcionUnidadVenta3.SelectedItem = Nothing
        Me.cboDescripcionUnidadVenta3.Size = New System.Drawing.Size(100, 21)
        Me.cboDescripcionUnidadVenta3.TabIndex = 39
        '
        'lblDescripcionUnidadVenta3
        '
        Me.lblDescripcionUnidadVenta3.Location = New System.Drawing.Point(490, 72)
        Me.lblDescripcionUnidadVenta3.Name = "lblDescripcionUnidadVenta3"
        Me.lblDescripcionUnidadVenta3.Size = New System.Drawing.Size(152, 13)
        Me.lblDescripcionUnidadVenta3.TabIndex = 38
        Me.lblDescripcionUnidadVenta3.Text = "Descripcion Unidad Venta"
        '
        'ntbContenidoUnidadVenta3
        '
        Me.ntbContenidoUnidadVenta3.DisabledBackColor = System.Drawing.Color.White
        Me.ntbContenidoUnidadVenta3.Location = New System.Drawing.Point(381, 73)
        Me.ntbContenidoUnidadVenta3.Name = "ntbContenidoUnidadVenta3"
        Me.ntbContenidoUnidadVenta3.Size = New System.Drawing.Size(100, 21)
        Me.ntbContenidoUnidadVenta3.TabIndex = 37
        '
        'lblContenidoUnidadVenta3
        '
        Me.lblContenidoUnidadVenta3.Location = New System.Drawing.Point(344, 76)
        Me.lblContenidoUnidadVenta3.Name = "lblContenidoUnidadVenta3"
        Me.lblContenidoUnidadVenta3.Size = New System.Drawing.Size(144, 13)
        Me.lblContenidoUnidadVenta3.TabIndex = 36
        Me.lblContenidoUnidadVenta3.Text = "Contenido Unidad Venta"
        '
        'ntbPrecioVentaPublico3
        '
        Me.ntbPrecioVentaPublico3.DisabledBackColor = System.Drawing.Color.White
        Me.ntbPrecioVentaPublico3.Location = New System.Drawing.Point(218, 71)
        Me.ntbPrecioVentaPublico3.Name = "ntbPrecioVentaPublico3"
        Me.ntbPrecioVentaPublico3.Size = New System.Drawing.Size(100, 21)
        Me.ntbPrecioVentaPublico3.TabIndex = 35
        '
        'lblPrecioVentaPublico3
        '
        Me.lblPrecioVentaPublico3.Location = New System.Drawing.Point(181, 74)
        Me.lblPrecioVentaPublico3.Name = "lblPrecioVentaPublico3"
        Me.lblPrecioVentaPublico3.Size = New System.Drawing.Size(122, 13)
        Me.lblPrecioVentaPublico3.TabIndex = 34
        Me.lblPrecioVentaPublico3.Text = "Precio Venta Público"
        '
        'ntbValorGlobalTabaco3
        '
        Me.ntbValorGlobalTabaco3.DisabledBackColor = System.Drawing.Color.White
        Me.ntbValorGlobalTabaco3.Location = New System.Drawing.Point(51, 74)
        Me.ntbValorGlobalTabaco3.Name = "ntbValorGlobalTabaco3"
        Me.ntbValorGlobalTabaco3.Size = New System.Drawing.Size(100, 21)
        Me.ntbValorGlobalTabaco3.TabIndex = 33
        '
        'lblValorGlobalTabaco3
        '
        Me.lblValorGlobalTabaco3.Location = New System.Drawing.Point(14, 77)
        Me.lblValorGlobalTabaco3.Name = "lblValorGlobalTabaco3"
        Me.lblValorGlobalTabaco3.Size = New System.Drawing.Size(120, 13)
        Me.lblValorGlobalTabaco3.TabIndex = 32
        Me.lblValorGlobalTabaco3.Text = "Valor Global Tabaco"
        '
        'ntbPesoBruto3
        '
        Me.ntbPesoBruto3.DisabledBackColor = System.Drawing.Color.White
        Me.ntbPesoBruto3.Location = New System.Drawing.Point(539, 48)
        Me.ntbPesoBruto3.Name = "ntbPesoBruto3"
        Me.ntbPesoBruto3.Size = New System.Drawing.Size(100, 21)
        Me.ntbPesoBruto3.TabIndex = 31
        '
        'lblPesoBruto3
        '
        Me.lblPesoBruto3.Location = New System.Drawing.Point(502, 51)
        Me.lblPesoBruto3.Name = "lblPesoBruto3"
        Me.lblPesoBruto3.Size = New System.Drawing.Size(69, 13)
        Me.lblPesoBruto3.TabIndex = 30
        Me.lblPesoBruto3.Text = "Peso Bruto"
        '
        'txtReferenciaProducto3
        '
        Me.txtReferenciaProducto3.DisabledBackColor = System.Drawing.Color.White
        Me.txtReferenciaProducto3.Location = New System.Drawing.Point(381, 48)
        Me.txtReferenciaProducto3.Name = "txtReferenciaProducto3"
        Me.txtReferenciaProducto3.Size = New System.Drawing.Size(100, 21)
        Me.txtReferenciaProducto3.TabIndex = 29
        '
        'lblReferenciaProducto3
        '
        Me.lblReferenciaProducto3.Location = New System.Drawing.Point(333, 52)
        Me.lblReferenciaProducto3.Name = "lblReferenciaProducto3"
        Me.lblReferenciaProducto3.Size = New System.Drawing.Size(122, 13)
        Me.lblReferenciaProducto3.TabIndex = 28
        Me.lblReferenciaProducto3.Text = "Referencia Producto"
        '
        'txtDescripcionProducto3
        '
        Me.txtDescripcionProducto3.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescripcionProducto3.Location = New System.Drawing.Point(240, 44)
        Me.txtDescripcionProducto3.Name = "txtDescripcionProducto3"
        Me.txtDescripcionProducto3.Size = New System.Drawing.Size(117, 21)
        Me.txtDescripcionProducto3.TabIndex = 27
        '
        'lblDescripcionProducto3
        '
        Me.lblDescripcionProducto3.Location = New System.Drawing.Point(177, 52)
        Me.lblDescripcionProducto3.Name = "lblDescripcionProducto3"
        Me.lblDescripcionProducto3.Size = New System.Drawing.Size(127, 13)
        Me.lblDescripcionProducto3.TabIndex = 26
        Me.lblDescripcionProducto3.Text = "Descripción Producto"
        '
        'cboUnidadMedida3
        '
        cboUnidadMedida3_DesignTimeLayout.LayoutString = resources.GetString("cboUnidadMedida3_DesignTimeLayout.LayoutString")
        Me.cboUnidadMedida3.DesignTimeLayout = cboUnidadMedida3_DesignTimeLayout
        Me.cboUnidadMedida3.DisabledBackColor = System.Drawing.Color.White
        Me.cboUnidadMedida3.Location = New System.Drawing.Point(55, 47)
        Me.cboUnidadMedida3.Name = "cboUnidadMedida3"
        Me.cboUnidadMedida3.SelectedIndex = -1
        Me.cboUnidadMedida3.SelectedItem = Nothing
        Me.cboUnidadMedida3.Size = New System.Drawing.Size(100, 21)
        Me.cboUnidadMedida3.TabIndex = 25
        '
        'lblUnidadMedida3
        '
        Me.lblUnidadMedida3.Location = New System.Drawing.Point(8, 51)
        Me.lblUnidadMedida3.Name = "lblUnidadMedida3"
        Me.lblUnidadMedida3.Size = New System.Drawing.Size(108, 13)
        Me.lblUnidadMedida3.TabIndex = 24
        Me.lblUnidadMedida3.Text = "Unidad de Medida"
        '
        'lblCantidad3
        '
        Me.lblCantidad3.Location = New System.Drawing.Point(502, 24)
        Me.lblCantidad3.Name = "lblCantidad3"
        Me.lblCantidad3.Size = New System.Drawing.Size(58, 13)
        Me.lblCantidad3.TabIndex = 22
        Me.lblCantidad3.Text = "Cantidad"
        '
        'txtCodigoNC3
        '
        Me.txtCodigoNC3.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodigoNC3.Location = New System.Drawing.Point(390, 20)
        Me.txtCodigoNC3.Name = "txtCodigoNC3"
        Me.txtCodigoNC3.Size = New System.Drawing.Size(100, 21)
        Me.txtCodigoNC3.TabIndex = 21
        '
        'lblCodigoNC3
        '
        Me.lblCodigoNC3.Location = New System.Drawing.Point(353, 24)
        Me.lblCodigoNC3.Name = "lblCodigoNC3"
        Me.lblCodigoNC3.Size = New System.Drawing.Size(68, 13)
        Me.lblCodigoNC3.TabIndex = 20
        Me.lblCodigoNC3.Text = "Código NC"
        '
        'cboCodigoEpigrafe3
        '
        cboCodigoEpigrafe3_DesignTimeLayout.LayoutString = resources.GetString("cboCodigoEpigrafe3_DesignTimeLayout.LayoutString")
        Me.cboCodigoEpigrafe3.DesignTimeLayout = cboCodigoEpigrafe3_DesignTimeLayout
        Me.cboCodigoEpigrafe3.DisabledBackColor = System.Drawing.Color.White
        Me.cboCodigoEpigrafe3.Location = New System.Drawing.Point(218, 20)
        Me.cboCodigoEpigrafe3.Name = "cboCodigoEpigrafe3"
        Me.cboCodigoEpigrafe3.SelectedIndex = -1
        Me.cboCodigoEpigrafe3.SelectedItem = Nothing
        Me.cboCodigoEpigrafe3.Size = New System.Drawing.Size(100, 21)
        Me.cboCodigoEpigrafe3.TabIndex = 19
        '
        'lblCodigoEpigrafe3
        '
        Me.lblCodigoEpigrafe3.Location = New System.Drawing.Point(168, 24)
        Me.lblCodigoEpigrafe3.Name = "lblCodigoEpigrafe3"
        Me.lblCodigoEpigrafe3.Size = New System.Drawing.Size(98, 13)
        Me.lblCodigoEpigrafe3.TabIndex = 18
        Me.lblCodigoEpigrafe3.Text = "Código Epígrafe"
        '
        'cboEpigrafe3
        '
        cboEpigrafe3_DesignTimeLayout.LayoutString = resources.GetString("cboEpigrafe3_DesignTimeLayout.LayoutString")
        Me.cboEpigrafe3.DesignTimeLayout = cboEpigrafe3_DesignTimeLayout
        Me.cboEpigrafe3.DisabledBackColor = System.Drawing.Color.White
        Me.cboEpigrafe3.Location = New System.Drawing.Point(51, 20)
        Me.cboEpigrafe3.Name = "cboEpigrafe3"
        Me.cboEpigrafe3.SelectedIndex = -1
        Me.cboEpigrafe3.SelectedItem = Nothing
        Me.cboEpigrafe3.Size = New System.Drawing.Size(100, 21)
        Me.cboEpigrafe3.TabIndex = 17
        '
        'lblEpigrafe3
        '
        Me.lblEpigrafe3.Location = New System.Drawing.Point(10, 24)
        Me.lblEpigrafe3.Name = "lblEpigrafe3"
        Me.lblEpigrafe3.Size = New System.Drawing.Size(54, 13)
        Me.lblEpigrafe3.TabIndex = 16
        Me.lblEpigrafe3.Text = "Epígrafe"
        '
        'tabPageAlmacenes
        '
        Me.tabPageAlmacenes.Controls.Add(Me.fraDatosEnvaseAlmacenes)
        Me.tabPageAlmacenes.Controls.Add(Me.fraDatosAlcoholAlmacenes)
        Me.tabPageAlmacenes.Controls.Add(Me.fraDatosTabacoAlmacenes)
        Me.tabPageAlmacenes.Controls.Add(Me.fraDatosProductoAlmacenes)
        Me.tabPageAlmacenes.Key = "tabPageAlmacenes"
        Me.tabPageAlmacenes.Location = New System.Drawing.Point(1, 21)
        Me.tabPageAlmacenes.Name = "tabPageAlmacenes"
        Me.tabPageAlmacenes.Size = New System.Drawing.Size(659, 189)
        Me.tabPageAlmacenes.TabStop = True
        Me.tabPageAlmacenes.Text = "Grupo de Alcohol, Bebidas Alcohólicas y Labores del Tabaco"
        '
        'fraDatosEnvaseAlmacenes
        '
        Me.fraDatosEnvaseAlmacenes.Controls.Add(Me.ntbNumeroEnvases4)
        Me.fraDatosEnvaseAlmacenes.Controls.Add(Me.lblNumeroEnvases4)
        Me.fraDatosEnvaseAlmacenes.Controls.Add(Me.ntbCapacidadEnvase4)
        Me.fraDatosEnvaseAlmacenes.Controls.Add(Me.lblCapacidadEnvase4)
        Me.fraDatosEnvaseAlmacenes.Controls.Add(Me.cboTipoEnvaseALCTAB)
        Me.fraDatosEnvaseAlmacenes.Controls.Add(Me.lblTipoEnvase4)
        Me.fraDatosEnvaseAlmacenes.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosEnvaseAlmacenes.Location = New System.Drawing.Point(0, 128)
        Me.fraDatosEnvaseAlmacenes.Name = "fraDatosEnvaseAlmacenes"
        Me.fraDatosEnvaseAlmacenes.Size = New System.Drawing.Size(659, 36)
        Me.fraDatosEnvaseAlmacenes.TabIndex = 7
        Me.fraDatosEnvaseAlmacenes.TabStop = False
        Me.fraDatosEnvaseAlmacenes.Text = "Datos Envase"
        '
        'ntbNumeroEnvases4
        '
        Me.ntbNumeroEnvases4.DisabledBackColor = System.Drawing.Color.White
        Me.ntbNumeroEnvases4.Location = New System.Drawing.Point(531, 12)
        Me.ntbNumeroEnvases4.Name = "ntbNumeroEnvases4"
        Me.ntbNumeroEnvases4.Size = New System.Drawing.Size(100, 21)
        Me.ntbNumeroEnvases4.TabIndex = 11
        '
        'lblNumeroEnvases4
        '
        Me.lblNumeroEnvases4.Location = New System.Drawing.Point(449, 16)
        Me.lblNumeroEnvases4.Name = "lblNumeroEnvases4"
        Me.lblNumeroEnvases4.Size = New System.Drawing.Size(121, 13)
        Me.lblNumeroEnvases4.TabIndex = 10
        Me.lblNumeroEnvases4.Text = "Numero de Envases"
        '
        'ntbCapacidadEnvase4
        '
        Me.ntbCapacidadEnvase4.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCapacidadEnvase4.Location = New System.Drawing.Point(288, 12)
        Me.ntbCapacidadEnvase4.Name = "ntbCapacidadEnvase4"
        Me.ntbCapacidadEnvase4.Size = New System.Drawing.Size(100, 21)
        Me.ntbCapacidadEnvase4.TabIndex = 9
        '
        'lblCapacidadEnvase4
        '
        Me.lblCapacidadEnvase4.Location = New System.Drawing.Point(225, 16)
        Me.lblCapacidadEnvase4.Name = "lblCapacidadEnvase4"
        Me.lblCapacidadEnvase4.Size = New System.Drawing.Size(130, 13)
        Me.lblCapacidadEnvase4.TabIndex = 8
        Me.lblCapacidadEnvase4.Text = "Capacidad de Envase"
        '
        'cboTipoEnvaseALCTAB
        '
        cboTipoEnvaseALCTAB_DesignTimeLayout.LayoutString = resources.GetString("cboTipoEnvaseALCTAB_DesignTimeLayout.LayoutString")
        Me.cboTipoEnvaseALCTAB.DesignTimeLayout = cboTipoEnvaseALCTAB_DesignTimeLayout
        Me.cboTipoEnvaseALCTAB.DisabledBackColor = System.Drawing.Color.White
        Me.cboTipoEnvaseALCTAB.Location = New System.Drawing.Point(95, 12)
        Me.cboTipoEnvaseALCTAB.Name = "cboTipoEnvaseALCTAB"
        Me.cboTipoEnvaseALCTAB.SelectedIndex = -1
        Me.cboTipoEnvaseALCTAB.SelectedItem = Nothing
        Me.cboTipoEnvaseALCTAB.Size = New System.Drawing.Size(100, 21)
        Me.cboTipoEnvaseALCTAB.TabIndex = 7
        '
        'lblTipoEnvase4
        '
        Me.lblTipoEnvase4.Location = New System.Drawing.Point(27, 16)
        Me.lblTipoEnvase4.Name = "lblTipoEnvase4"
        Me.lblTipoEnvase4.Size = New System.Drawing.Size(94, 13)
        Me.lblTipoEnvase4.TabIndex = 6
        Me.lblTipoEnvase4.Text = "Tipo de Envase"
        '
        'fraDatosAlcoholAlmacenes
        '
        Me.fraDatosAlcoholAlmacenes.Controls.Add(Me.ntbGradoPlatoMedio4)
        Me.fraDatosAlcoholAlmacenes.Controls.Add(Me.lblGradoPlatoMedio4)
        Me.fraDatosAlcoholAlmacenes.Controls.Add(Me.ntbCantidadAlcoholPuro4)
        Me.fraDatosAlcoholAlmacenes.Controls.Add(Me.lblCantidadAlcoholPuro4)
        Me.fraDatosAlcoholAlmacenes.Controls.Add(Me.ntbGradoAlcoholico4)
        Me.fraDatosAlcoholAlmacenes.Controls.Add(Me.lblGradoAlcoholico4)
        Me.fraDatosAlcoholAlmacenes.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosAlcoholAlmacenes.Location = New System.Drawing.Point(0, 97)
        Me.fraDatosAlcoholAlmacenes.Name = "fraDatosAlcoholAlmacenes"
        Me.fraDatosAlcoholAlmacenes.Size = New System.Drawing.Size(659, 31)
        Me.fraDatosAlcoholAlmacenes.TabIndex = 6
        Me.fraDatosAlcoholAlmacenes.TabStop = False
        Me.fraDatosAlcoholAlmacenes.Text = "Datos Alcohol"
        '
        'ntbGradoPlatoMedio4
        '
        Me.ntbGradoPlatoMedio4.DisabledBackColor = System.Drawing.Color.White
        Me.ntbGradoPlatoMedio4.Location = New System.Drawing.Point(479, 6)
        Me.ntbGradoPlatoMedio4.Name = "ntbGradoPlatoMedio4"
        Me.ntbGradoPlatoMedio4.Size = New System.Drawing.Size(100, 21)
        Me.ntbGradoPlatoMedio4.TabIndex = 27
        '
        'lblGradoPlatoMedio4
        '
        Me.lblGradoPlatoMedio4.Location = New System.Drawing.Point(429, 10)
        Me.lblGradoPlatoMedio4.Name = "lblGradoPlatoMedio4"
        Me.lblGradoPlatoMedio4.Size = New System.Drawing.Size(111, 13)
        Me.lblGradoPlatoMedio4.TabIndex = 26
        Me.lblGradoPlatoMedio4.Text = "Grado Plato Medio"
        '
        'ntbCantidadAlcoholPuro4
        '
        Me.ntbCantidadAlcoholPuro4.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCantidadAlcoholPuro4.Location = New System.Drawing.Point(286, 6)
        Me.ntbCantidadAlcoholPuro4.Name = "ntbCantidadAlcoholPuro4"
        Me.ntbCantidadAlcoholPuro4.Size = New System.Drawing.Size(100, 21)
        Me.ntbCantidadAlcoholPuro4.TabIndex = 25
        '
        'lblCantidadAlcoholPuro4
        '
        Me.lblCantidadAlcoholPuro4.Location = New System.Drawing.Point(178, 10)
        Me.lblCantidadAlcoholPuro4.Name = "lblCantidadAlcoholPuro4"
        Me.lblCantidadAlcoholPuro4.Size = New System.Drawing.Size(151, 13)
        Me.lblCantidadAlcoholPuro4.TabIndex = 24
        Me.lblCantidadAlcoholPuro4.Text = "Cantidad de Alcohol Puro"
        '
        'ntbGradoAlcoholico4
        '
        Me.ntbGradoAlcoholico4.DisabledBackColor = System.Drawing.Color.White
        Me.ntbGradoAlcoholico4.Location = New System.Drawing.Point(64, 6)
        Me.ntbGradoAlcoholico4.Name = "ntbGradoAlcoholico4"
        Me.ntbGradoAlcoholico4.Size = New System.Drawing.Size(100, 21)
        Me.ntbGradoAlcoholico4.TabIndex = 23
        '
        'lblGradoAlcoholico4
        '
        Me.lblGradoAlcoholico4.Location = New System.Drawing.Point(19, 10)
        Me.lblGradoAlcoholico4.Name = "lblGradoAlcoholico4"
        Me.lblGradoAlcoholico4.Size = New System.Drawing.Size(103, 13)
        Me.lblGradoAlcoholico4.TabIndex = 22
        Me.lblGradoAlcoholico4.Text = "Grado Alcohólico"
        '
        'fraDatosTabacoAlmacenes
        '
        Me.fraDatosTabacoAlmacenes.Controls.Add(Me.cboDescripcionUnidadVenta4)
        Me.fraDatosTabacoAlmacenes.Controls.Add(Me.lblDescripcionUnidadVenta4)
        Me.fraDatosTabacoAlmacenes.Controls.Add(Me.ntbContenidoUnidadVenta4)
        Me.fraDatosTabacoAlmacenes.Controls.Add(Me.lblContenidoUnidadVenta4)
        Me.fraDatosTabacoAlmacenes.Controls.Add(Me.ntbPrecioVentaPublico4)
        Me.fraDatosTabacoAlmacenes.Controls.Add(Me.lblPrecioVentaPublico4)
        Me.fraDatosTabacoAlmacenes.Controls.Add(Me.ntbValorGlobalTabaco4)
        Me.fraDatosTabacoAlmacenes.Controls.Add(Me.lblValorGlobalTabaco4)
        Me.fraDatosTabacoAlmacenes.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosTabacoAlmacenes.Location = New System.Drawing.Point(0, 62)
        Me.fraDatosTabacoAlmacenes.Name = "fraDatosTabacoAlmacenes"
        Me.fraDatosTabacoAlmacenes.Size = New System.Drawing.Size(659, 35)
        Me.fraDatosTabacoAlmacenes.TabIndex = 5
        Me.fraDatosTabacoAlmacenes.TabStop = False
        Me.fraDatosTabacoAlmacenes.Text = "Datos Tabaco"
        '
        'cboDescripcionUnidadVenta4
        '
        cboDescripcionUnidadVenta4_DesignTimeLayout.LayoutString = resources.GetString("cboDescripcionUnidadVenta4_DesignTimeLayout.LayoutString")
        Me.cboDescripcionUnidadVenta4.DesignTimeLayout = cboDescripcionUnidadVenta4_DesignTimeLayout
        Me.cboDescripcionUnidadVenta4.DisabledBackColor = System.Drawing.Color.White
        Me.cboDescripcionUnidadVenta4.Location = New System.Drawing.Point(541, 11)
        Me.cboDescripcionUnidadVenta4.Name = "cboDescripcionUnidadVenta4"
        Me.cboDescripcionUnidadVenta4.SelectedIndex = -1
        Me.cboDescripcionUnidadVenta4.SelectedItem = Nothing
        Me.cboDescripcionUnidadVenta4.Size = New System.Drawing.Size(100, 21)
        Me.cboDescripcionUnidadVenta4.TabIndex = 47
        '
        'lblDescripcionUnidadVenta4
        '
        Me.lblDescripcionUnidadVenta4.Location = New System.Drawing.Point(491, 15)
        Me.lblDescripcionUnidadVenta4.Name = "lblDescripcionUnidadVenta4"
        Me.lblDescripcionUnidadVenta4.Size = New System.Drawing.Size(152, 13)
        Me.lblDescripcionUnidadVenta4.TabIndex = 46
        Me.lblDescripcionUnidadVenta4.Text = "Descripcion Unidad Venta"
        '
        'ntbContenidoUnidadVenta4
        '
        Me.ntbContenidoUnidadVenta4.DisabledBackColor = System.Drawing.Color.White
        Me.ntbContenidoUnidadVenta4.Location = New System.Drawing.Point(382, 11)
        Me.ntbContenidoUnidadVenta4.Name = "ntbContenidoUnidadVenta4"
        Me.ntbContenidoUnidadVenta4.Size = New System.Drawing.Size(100, 21)
        Me.ntbContenidoUnidadVenta4.TabIndex = 45
        '
        'lblContenidoUnidadVenta4
        '
        Me.lblContenidoUnidadVenta4.Location = New System.Drawing.Point(345, 15)
        Me.lblContenidoUnidadVenta4.Name = "lblContenidoUnidadVenta4"
        Me.lblContenidoUnidadVenta4.Size = New System.Drawing.Size(144, 13)
        Me.lblContenidoUnidadVenta4.TabIndex = 44
        Me.lblContenidoUnidadVenta4.Text = "Contenido Unidad Venta"
        '
        'ntbPrecioVentaPublico4
        '
        Me.ntbPrecioVentaPublico4.DisabledBackColor = System.Drawing.Color.White
        Me.ntbPrecioVentaPublico4.Location = New System.Drawing.Point(219, 11)
        Me.ntbPrecioVentaPublico4.Name = "ntbPrecioVentaPublico4"
        Me.ntbPrecioVentaPublico4.Size = New System.Drawing.Size(100, 21)
        Me.ntbPrecioVentaPublico4.TabIndex = 43
        '
        'lblPrecioVentaPublico4
        '
        Me.lblPrecioVentaPublico4.Location = New System.Drawing.Point(182, 15)
        Me.lblPrecioVentaPublico4.Name = "lblPrecioVentaPublico4"
        Me.lblPrecioVentaPublico4.Size = New System.Drawing.Size(122, 13)
        Me.lblPrecioVentaPublico4.TabIndex = 42
        Me.lblPrecioVentaPublico4.Text = "Precio Venta Público"
        '
        'ntbValorGlobalTabaco4
        '
        Me.ntbValorGlobalTabaco4.DisabledBackColor = System.Drawing.Color.White
        Me.ntbValorGlobalTabaco4.Location = New System.Drawing.Point(52, 11)
        Me.ntbValorGlobalTabaco4.Name = "ntbValorGlobalTabaco4"
        Me.ntbValorGlobalTabaco4.Size = New System.Drawing.Size(100, 21)
        Me.ntbValorGlobalTabaco4.TabIndex = 41
        '
        'lblValorGlobalTabaco4
        '
        Me.lblValorGlobalTabaco4.Location = New System.Drawing.Point(15, 15)
        Me.lblValorGlobalTabaco4.Name = "lblValorGlobalTabaco4"
        Me.lblValorGlobalTabaco4.Size = New System.Drawing.Size(120, 13)
        Me.lblValorGlobalTabaco4.TabIndex = 40
        Me.lblValorGlobalTabaco4.Text = "Valor Global Tabaco"
        '
        'fraDatosProductoAlmacenes
        '
        Me.fraDatosProductoAlmacenes.Controls.Add(Me.ntbCantidad4)
        Me.fraDatosProductoAlmacenes.Controls.Add(Me.ntbDensidad4)
        Me.fraDatosProductoAlmacenes.Controls.Add(Me.lblDensidad4)
        Me.fraDatosProductoAlmacenes.Controls.Add(Me.txtReferenciaProducto4)
        Me.fraDatosProductoAlmacenes.Controls.Add(Me.lblReferenciaProducto4)
        Me.fraDatosProductoAlmacenes.Controls.Add(Me.txtDescripcionProducto4)
        Me.fraDatosProductoAlmacenes.Controls.Add(Me.lblDescripcionProducto4)
        Me.fraDatosProductoAlmacenes.Controls.Add(Me.cboUnidadMedida4)
        Me.fraDatosProductoAlmacenes.Controls.Add(Me.lblUnidadMedida4)
        Me.fraDatosProductoAlmacenes.Controls.Add(Me.lblCantidad4)
        Me.fraDatosProductoAlmacenes.Controls.Add(Me.txtCodigoNC4)
        Me.fraDatosProductoAlmacenes.Controls.Add(Me.lblCodigoNC4)
        Me.fraDatosProductoAlmacenes.Controls.Add(Me.cboCodigoEpigrafe4)
        Me.fraDatosProductoAlmacenes.Controls.Add(Me.lblCodigoEpigrafe4)
        Me.fraDatosProductoAlmacenes.Controls.Add(Me.cboEpigrafe4)
        Me.fraDatosProductoAlmacenes.Controls.Add(Me.lblEpigrafe4)
        Me.fraDatosProductoAlmacenes.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraDatosProductoAlmacenes.Location = New System.Drawing.Point(0, 0)
        Me.fraDatosProductoAlmacenes.Name = "fraDatosProductoAlmacenes"
        Me.fraDatosProductoAlmacenes.Size = New System.Drawing.Size(659, 62)
        Me.fraDatosProductoAlmacenes.TabIndex = 4
        Me.fraDatosProductoAlmacenes.TabStop = False
        Me.fraDatosProductoAlmacenes.Text = "Datos Producto"
        '
        'ntbCantidad4
        '
        Me.ntbCantidad4.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCantidad4.Location = New System.Drawing.Point(553, 9)
        Me.ntbCantidad4.Name = "ntbCantidad4"
        Me.ntbCantidad4.Size = New System.Drawing.Size(100, 21)
        Me.ntbCantidad4.TabIndex = 32
        '
        'ntbDensidad4
        '
        Me.ntbDensidad4.DisabledBackColor = System.Drawing.Color.White
        Me.ntbDensidad4.Location = New System.Drawing.Point(553, 36)
        Me.ntbDensidad4.Name = "ntbDensidad4"
        Me.ntbDensidad4.Size = New System.Drawing.Size(100, 21)
        Me.ntbDensidad4.TabIndex = 31
        '
        'lblDensidad4
        '
        Me.lblDensidad4.Location = New System.Drawing.Point(512, 44)
        Me.lblDensidad4.Name = "lblDensidad4"
        Me.lblDensidad4.Size = New System.Drawing.Size(60, 13)
        Me.lblDensidad4.TabIndex = 30
        Me.lblDensidad4.Text = "Densidad"
        '
        'txtReferenciaProducto4
        '
        Me.txtReferenciaProducto4.DisabledBackColor = System.Drawing.Color.White
        Me.txtReferenciaProducto4.Location = New System.Drawing.Point(394, 36)
        Me.txtReferenciaProducto4.Name = "txtReferenciaProducto4"
        Me.txtReferenciaProducto4.Size = New System.Drawing.Size(100, 21)
        Me.txtReferenciaProducto4.TabIndex = 29
        '
        'lblReferenciaProducto4
        '
        Me.lblReferenciaProducto4.Location = New System.Drawing.Point(350, 37)
        Me.lblReferenciaProducto4.Name = "lblReferenciaProducto4"
        Me.lblReferenciaProducto4.Size = New System.Drawing.Size(122, 13)
        Me.lblReferenciaProducto4.TabIndex = 28
        Me.lblReferenciaProducto4.Text = "Referencia Producto"
        '
        'txtDescripcionProducto4
        '
        Me.txtDescripcionProducto4.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescripcionProducto4.Location = New System.Drawing.Point(257, 29)
        Me.txtDescripcionProducto4.Name = "txtDescripcionProducto4"
        Me.txtDescripcionProducto4.Size = New System.Drawing.Size(117, 21)
        Me.txtDescripcionProducto4.TabIndex = 27
        '
        'lblDescripcionProducto4
        '
        Me.lblDescripcionProducto4.Location = New System.Drawing.Point(194, 37)
        Me.lblDescripcionProducto4.Name = "lblDescripcionProducto4"
        Me.lblDescripcionProducto4.Size = New System.Drawing.Size(127, 13)
        Me.lblDescripcionProducto4.TabIndex = 26
        Me.lblDescripcionProducto4.Text = "Descripción Producto"
        '
        'cboUnidadMedida4
        '
        cboUnidadMedida4_DesignTimeLayout.LayoutString = resources.GetString("cboUnidadMedida4_DesignTimeLayout.LayoutString")
        Me.cboUnidadMedida4.DesignTimeLayout = cboUnidadMedida4_DesignTimeLayout
        Me.cboUnidadMedida4.DisabledBackColor = System.Drawing.Color.White
        Me.cboUnidadMedida4.Location = New System.Drawing.Point(72, 32)
        Me.cboUnidadMedida4.Name = "cboUnidadMedida4"
        Me.cboUnidadMedida4.SelectedIndex = -1
        Me.cboUnidadMedida4.SelectedItem = Nothing
        Me.cboUnidadMedida4.Size = New System.Drawing.Size(100, 21)
        Me.cboUnidadMedida4.TabIndex = 25
        '
        'lblUnidadMedida4
        '
        Me.lblUnidadMedida4.Location = New System.Drawing.Point(25, 36)
        Me.lblUnidadMedida4.Name = "lblUnidadMedida4"
        Me.lblUnidadMedida4.Size = New System.Drawing.Size(108, 13)
        Me.lblUnidadMedida4.TabIndex = 24
        Me.lblUnidadMedida4.Text = "Unidad de Medida"
        '
        'lblCantidad4
        '
        Me.lblCantidad4.Location = New System.Drawing.Point(506, 13)
        Me.lblCantidad4.Name = "lblCantidad4"
        Me.lblCantidad4.Size = New System.Drawing.Size(58, 13)
        Me.lblCantidad4.TabIndex = 22
        Me.lblCantidad4.Text = "Cantidad"
        '
        'txtCodigoNC4
        '
        Me.txtCodigoNC4.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodigoNC4.Location = New System.Drawing.Point(394, 9)
        Me.txtCodigoNC4.Name = "txtCodigoNC4"
        Me.txtCodigoNC4.Size = New System.Drawing.Size(100, 21)
        Me.txtCodigoNC4.TabIndex = 21
        '
        'lblCodigoNC4
        '
        Me.lblCodigoNC4.Location = New System.Drawing.Point(357, 13)
        Me.lblCodigoNC4.Name = "lblCodigoNC4"
        Me.lblCodigoNC4.Size = New System.Drawing.Size(68, 13)
        Me.lblCodigoNC4.TabIndex = 20
        Me.lblCodigoNC4.Text = "Código NC"
        '
        'cboCodigoEpigrafe4
        '
        cboCodigoEpigrafe4_DesignTimeLayout.LayoutString = resources.GetString("cboCodigoEpigrafe4_DesignTimeLayout.LayoutString")
        Me.cboCodigoEpigrafe4.DesignTimeLayout = cboCodigoEpigrafe4_DesignTimeLayout
        Me.cboCodigoEpigrafe4.DisabledBackColor = System.Drawing.Color.White
        Me.cboCodigoEpigrafe4.Location = New System.Drawing.Point(222, 9)
        Me.cboCodigoEpigrafe4.Name = "cboCodigoEpigrafe4"
        Me.cboCodigoEpigrafe4.SelectedIndex = -1
        Me.cboCodigoEpigrafe4.SelectedItem = Nothing
        Me.cboCodigoEpigrafe4.Size = New System.Drawing.Size(100, 21)
        Me.cboCodigoEpigrafe4.TabIndex = 19
        '
        'lblCodigoEpigrafe4
        '
        Me.lblCodigoEpigrafe4.Location = New System.Drawing.Point(172, 13)
        Me.lblCodigoEpigrafe4.Name = "lblCodigoEpigrafe4"
        Me.lblCodigoEpigrafe4.Size = New System.Drawing.Size(98, 13)
        Me.lblCodigoEpigrafe4.TabIndex = 18
        Me.lblCodigoEpigrafe4.Text = "Código Epígrafe"
        '
        'cboEpigrafe4
        '
        cboEpigrafe4_DesignTimeLayout.LayoutString = resources.GetString("cboEpigrafe4_DesignTimeLayout.LayoutString")
        Me.cboEpigrafe4.DesignTimeLayout = cboEpigrafe4_DesignTimeLayout
        Me.cboEpigrafe4.DisabledBackColor = System.Drawing.Color.White
        Me.cboEpigrafe4.Location = New System.Drawing.Point(55, 9)
        Me.cboEpigrafe4.Name = "cboEpigrafe4"
        Me.cboEpigrafe4.SelectedIndex = -1
        Me.cboEpigrafe4.SelectedItem = Nothing
        Me.cboEpigrafe4.Size = New System.Drawing.Size(100, 21)
        Me.cboEpigrafe4.TabIndex = 17
        '
        'lblEpigrafe4
        '
        Me.lblEpigrafe4.Location = New System.Drawing.Point(14, 13)
        Me.lblEpigrafe4.Name = "lblEpigrafe4"
        Me.lblEpigrafe4.Size = New System.Drawing.Size(54, 13)
        Me.lblEpigrafe4.TabIndex = 16
        Me.lblEpigrafe4.Text = "Epígrafe"
        '
        'TabPageObservaciones
        '
        Me.TabPageObservaciones.Controls.Add(Me.txtObservaciones)
        Me.TabPageObservaciones.Key = "TabPageObservaciones"
        Me.TabPageObservaciones.Location = New System.Drawing.Point(1, 21)
        Me.TabPageObservaciones.Name = "TabPageObservaciones"
        Me.TabPageObservaciones.Size = New System.Drawing.Size(659, 229)
        Me.TabPageObservaciones.TabStop = True
        Me.TabPageObservaciones.Text = "Observaciones"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.txtObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtObservaciones.Location = New System.Drawing.Point(0, 0)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(659, 229)
        Me.txtObservaciones.TabIndex = 1
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.AllowCustomize = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UiCommandBar1})
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.AddAsiento, Me.Ok, Me.Cancel, Me.DeleteAsiento})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.Id = New System.Guid("63aec59d-41a0-48b8-a7e0-20c06a9b87fc")
        Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
        Me.UiCommandManager1.RightRebar = Me.RightRebar1
        Me.UiCommandManager1.ShowCustomizeButton = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UiCommandManager1.ShowShortcutInToolTips = True
        Me.UiCommandManager1.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UiCommandManager1
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 0)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'UiCommandBar1
        '
        Me.UiCommandBar1.CommandManager = Me.UiCommandManager1
        Me.UiCommandBar1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.AddAsiento1, Me.DeleteAsiento1, Me.Separator1, Me.Ok1, Me.Cancel1, Me.Separator2})
        Me.UiCommandBar1.Key = "CommandBar1"
        Me.UiCommandBar1.Location = New System.Drawing.Point(0, 0)
        Me.UiCommandBar1.Name = "UiCommandBar1"
        Me.UiCommandBar1.RowIndex = 0
        Me.UiCommandBar1.Size = New System.Drawing.Size(114, 28)
        Me.UiCommandBar1.Text = "CommandBar1"
        '
        'AddAsiento1
        '
        Me.AddAsiento1.Key = "AddAsiento"
        Me.AddAsiento1.Name = "AddAsiento1"
        '
        'DeleteAsiento1
        '
        Me.DeleteAsiento1.Key = "DeleteAsiento"
        Me.DeleteAsiento1.Name = "DeleteAsiento1"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'Ok1
        '
        Me.Ok1.Key = "Ok"
        Me.Ok1.Name = "Ok1"
        '
        'Cancel1
        '
        Me.Cancel1.Key = "Cancel"
        Me.Cancel1.Name = "Cancel1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'AddAsiento
        '
        Me.AddAsiento.Icon = CType(resources.GetObject("AddAsiento.Icon"), System.Drawing.Icon)
        Me.AddAsiento.Key = "AddAsiento"
        Me.AddAsiento.Name = "AddAsiento"
        '
        'Ok
        '
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Key = "Ok"
        Me.Ok.Name = "Ok"
        '
        'Cancel
        '
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Key = "Cancel"
        Me.Cancel.Name = "Cancel"
        '
        'DeleteAsiento
        '
        Me.DeleteAsiento.Icon = CType(resources.GetObject("DeleteAsiento.Icon"), System.Drawing.Icon)
        Me.DeleteAsiento.Key = "DeleteAsiento"
        Me.DeleteAsiento.Name = "DeleteAsiento"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UiCommandManager1
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UiCommandBar1})
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Controls.Add(Me.UiCommandBar1)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(661, 28)
        '
        'pnlMain
        '
        Me.pnlMain.AutoScroll = True
        Me.pnlMain.Controls.Add(Me.tabDatosProducto)
        Me.pnlMain.Controls.Add(Me.fraDatosImpuestosEspeciales)
        Me.pnlMain.Controls.Add(Me.fraOrigenDestino)
        Me.pnlMain.Controls.Add(Me.fraDatosJustificante)
        Me.pnlMain.Controls.Add(Me.fraDatosFabricacion)
        Me.pnlMain.Controls.Add(Me.fraDatosMovimiento)
        Me.pnlMain.Controls.Add(Me.fraDatosFecha)
        Me.pnlMain.Controls.Add(Me.fraDatosIdentificativoAsiento)
        Me.pnlMain.Controls.Add(Me.fraDatosEstablecimiento)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 28)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(661, 566)
        Me.pnlMain.TabIndex = 4
        '
        'BdgSilicieAsientoDetalle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.TopRebar1)
        Me.Name = "BdgSilicieAsientoDetalle"
        Me.Size = New System.Drawing.Size(661, 594)
        Me.fraDatosEstablecimiento.ResumeLayout(False)
        Me.fraDatosEstablecimiento.PerformLayout()
        Me.fraDatosFecha.ResumeLayout(False)
        Me.fraDatosFecha.PerformLayout()
        Me.fraDatosIdentificativoAsiento.ResumeLayout(False)
        Me.fraDatosIdentificativoAsiento.PerformLayout()
        Me.fraDatosMovimiento.ResumeLayout(False)
        Me.fraDatosMovimiento.PerformLayout()
        CType(Me.cboRegimen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDiferenciaMenos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTipoMovimiento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraDatosFabricacion.ResumeLayout(False)
        Me.fraDatosFabricacion.PerformLayout()
        CType(Me.cboTipoOperacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraDatosJustificante.ResumeLayout(False)
        Me.fraDatosJustificante.PerformLayout()
        CType(Me.cboTipoJustificante, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraOrigenDestino.ResumeLayout(False)
        Me.fraOrigenDestino.PerformLayout()
        CType(Me.cboTipoDocumentoIdentificativo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraDatosImpuestosEspeciales.ResumeLayout(False)
        Me.fraDatosImpuestosEspeciales.PerformLayout()
        CType(Me.cboRepercusionTipoDocumentoIdentificativo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabDatosProducto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDatosProducto.ResumeLayout(False)
        Me.tabPageAlcohol.ResumeLayout(False)
        Me.fraDatosEnvaseAlcohol.ResumeLayout(False)
        Me.fraDatosEnvaseAlcohol.PerformLayout()
        CType(Me.cboTipoEnvaseALC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraDatosVinagreAlcohol.ResumeLayout(False)
        Me.fraDatosVinagreAlcohol.PerformLayout()
        Me.fraDatosCervezaAlcohol.ResumeLayout(False)
        Me.fraDatosCervezaAlcohol.PerformLayout()
        Me.fraDatosProdutoAlcohol.ResumeLayout(False)
        Me.fraDatosProdutoAlcohol.PerformLayout()
        CType(Me.cboUnidadMedida1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboClave1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPageHidrocarburos.ResumeLayout(False)
        Me.fraDatosProductoHidrocarburos.ResumeLayout(False)
        Me.fraDatosProductoHidrocarburos.PerformLayout()
        CType(Me.cboUnidadMedida2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCodigoEpigrafe2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEpigrafe2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPageTabaco.ResumeLayout(False)
        Me.fraDatosProductoTabaco.ResumeLayout(False)
        Me.fraDatosProductoTabaco.PerformLayout()
        CType(Me.cboDescripcionUnidadVenta3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUnidadMedida3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCodigoEpigrafe3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEpigrafe3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPageAlmacenes.ResumeLayout(False)
        Me.fraDatosEnvaseAlmacenes.ResumeLayout(False)
        Me.fraDatosEnvaseAlmacenes.PerformLayout()
        CType(Me.cboTipoEnvaseALCTAB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraDatosAlcoholAlmacenes.ResumeLayout(False)
        Me.fraDatosAlcoholAlmacenes.PerformLayout()
        Me.fraDatosTabacoAlmacenes.ResumeLayout(False)
        Me.fraDatosTabacoAlmacenes.PerformLayout()
        CType(Me.cboDescripcionUnidadVenta4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraDatosProductoAlmacenes.ResumeLayout(False)
        Me.fraDatosProductoAlmacenes.PerformLayout()
        CType(Me.cboUnidadMedida4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCodigoEpigrafe4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEpigrafe4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageObservaciones.ResumeLayout(False)
        Me.TabPageObservaciones.PerformLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
