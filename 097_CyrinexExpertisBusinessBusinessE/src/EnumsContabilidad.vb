Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' Type of a journal entry (tbDiarioContable.IDTipoApunte, tbMaestroTipoApunte). Several
    ''' callers name one type differently; those names share its value. Collections are 2 and
    ''' payments 3 (the bank reconciliation screen filters them by number), closing entries 8 and
    ''' re-opening entries 10 (the journal's delete rule and the opening proposal read them by
    ''' number), purchase invoices 13, and 47 to 49 the closing and settlement types that the
    ''' journal never lets a user delete. The sales invoice posting names its type Normal, and the
    ''' VAT settlement's (the VAT close) Apunte.
    ''' </summary>
    Public Enum enumDiarioTipoApunte
        Manual = 0
        enDATManual = 0
        tbAsiento = 0
        FacturaVenta = 1
        Normal = 1
        Venta = 1
        enumDiarioTipoApunteFacturaVenta = 1
        Cobro = 2
        Cobros = 2
        DiarioCobro = 2
        adtCobro = 2
        Pago = 3
        Pagos = 3
        contaTipoApunteTesoreria = 3
        Remesa = 4
        RemesaPago = 5
        PagoEfecto = 5
        Efectos = 6
        diEfectosDescontados = 6
        ApunteAmortizacion = 7
        Cierre = 8
        AsientoCierre = 8
        ApteCierre = 8
        Regularizacion = 9
        AsientoDeRegularizacion = 9
        ApteRegularizacion = 9
        Apertura = 10
        AsientoApertura = 10
        ApteApertura = 10
        Gasto = 11
        Varios = 12
        PagoVarios = 12
        diarioFacturaCompra = 13
        Compra = 13
        DiaCompras = 13
        enumDiarioTipoApunteFacturaCompra = 13
        CompraContabilidadMultiple = 14
        Albaran_de_Venta = 15
        TipoApunteAlbaranVenta = 15
        enumDiarioTipoApunteAlbaranVenta = 15
        AlbaranCompra = 16
        TipoApunteAlbaranCompra = 16
        enumDiarioTipoApunteAlbaranCompra = 16
        Stock = 17
        AjustesStocks = 17
        enumDiarioTipoApunteMovimiento = 17
        AjustesStocksNegativos = 18
        DevolCompraStocks = 19
        ConsumoStocks = 20
        EntradaMercancia = 21
        SalidaMercancia = 22
        SalidaMaterial = 23
        DiarioTipoApunteSalidaConProducto = 23
        ProductoTerminado = 24
        DiarioTipoApunteEntradaConProducto = 24
        ElaboracionDeProductos = 25
        enumDiarioTipoApunteProduccion = 25
        OFcontrol = 26
        eOrdenFabricacion = 26
        DiarioTipoApunteOrdenFabricacion = 26
        Construccion = 27
        Compensacion = 28
        CobrosPagos = 28
        DiarioCompensacionDescontabilizacion = 29
        DiarioCompensacionDescuentoFactura = 30
        DiarioDescuentoSobreRemesa = 31
        CobroRemesaBanco = 32
        CobroRemesaBancoR = 33
        DevolucionRemesaCliente = 34
        CobroAnticipado = 35
        adtPago_Anticipo = 35
        CobroLiquidacion = 36
        ''' <summary>Collection of a received bill (its entry is undone on its own).</summary>
        tarpCobro = 37
        CobroFianzaAlq = 38
        Concesiones = 39
        contaTipoApunteFlujoCaja = 39
        PagoTalon = 40
        ApunteCaja = 41
        PrenotaCaja = 42
        Bajas = 43
        BajaParcialActivoFinanciero = 44
        AmortizacionActivoFinanciero = 45
        AmortizacionIFRS = 46
        AsientoDeRegularizacionDeGrupos8y9 = 47
        ApteCierreBalances = 48
        Liquidacion = 49
        Apunte = 49
        ApteConversion = 50
        Est_Apuntes = 51
        PasoAMaterial = 52
        InventarioInmaterial = 52
        trfAsientoCabACProvision = 53
        trfContraApunteACProvision = 54
        Abono = 55
        enDATRendicionCaja = 56
        enumDiarioTipoApunteMovimientoImportacion = 57
        enumDiarioTipoApunteProduccionNeta = 58
        enumDiarioTipoApunteProduccionPresupuesto = 59
    End Enum

    ''' <summary>
    ''' Posting state of a document (column Contabilizado and the like). With multiple
    ''' accounting a document may be posted in the general exercise (1), in the tax one (2) or in
    ''' both (Todas, 3); with one accounting, posted is 1. The state of a posting simulation
    ''' (Pendiente, Parcial, Complementario) shares the enum.
    ''' </summary>
    Public Enum enumContabilizado
        NoContabilizado = 0
        No = 0
        sinContabilizar = 0
        enNoContabilizado = 0
        No_Contabilizado = 0
        Ninguno = 0
        Pendiente = 0
        Registrado = 0
        Contabilizado = 1
        Si = 1
        SiContabilizado = 1
        CorrectamenteContabilizado = 1
        yacontabilizado = 1
        ContabilizadoContable = 1
        CorrectamenteContabilizadoContable = 1
        ContabGeneral = 1
        Parcial1 = 1
        NoContabilizadoTrib = 1
        ContabilizadoTributario = 2
        CorrectamenteContabilizadoFiscal = 2
        ContabTrib = 2
        SoloTributaria = 2
        Parcial2 = 2
        NoContabilizadoCont = 2
        Todas = 3
        Parcial = 4
        ParcialmenteContabilizado = 4
        Complementario = 5
        enFacturaGenerada = 6
        enContabilizadoSinEfectoRemesa = 7
        Descontabilizado = 8
        ContabilizadoEnOtroEjercicio = 9
        ContabilizadoEnOtroEjercicioTR = 10
        ComisionContabilizada = 11
        CobradoContabilizado = 12
        AsientoTalonPago = 13
        SoloCobro = 14
        SoloPago = 15
        LaLiquidacion = 16
        LaLegalizacionTributaria = 17
        Ing_OtraCuenta = 18
        Tri_OtraCuenta = 19
        EsContenedor = 20
        EsContenido = 21
        Hist = 22
        EcheqBorrador = 23
        ContabilizadoCB = 24
        ContabilizadoCBX = 25
        ContabilizadoSoloPrecio = 26
        ContabilizadoSoloProduccion = 27
        Históricos = 28
        ' Names the journal screens (023) use for these members.
        Sin = NoContabilizado
        ' The sales delivery note screen's (002) names.
        ssNo = 0
        ssSi = 1
    End Enum

    ''' <summary>Posting state of a collection (tbCobro.Contabilizado).</summary>
    Public Enum enumCobroContabilizado
        No = 0
        Si = 1
    End Enum

    ''' <summary>Posting state of a collection as the reconciliation reads it.</summary>
    Public Enum enumContabilizadoCobro
        No = 0
    End Enum

    ''' <summary>Posting state of a payment (tbPago.Contabilizado).</summary>
    Public Enum enumPagoContabilizado
        No = 0
    End Enum

    ''' <summary>
    ''' Where analytic (cost-centre) distribution applies (parameter of the analytic
    ''' accounting): 0 to every posted account, 1 only to accounts flagged analytic in the chart
    ''' of accounts. Callers name the two modes in several ways.
    ''' </summary>
    Public Enum enumGestionAnalitica
        [Global] = 0
        Completa = 0
        EnLineas = 0
        gaCentroCoste = 0
        Estrategica = 0
        SAP = 0
        CuentaAnalitica = 1
        EntreCuentas = 1
        Cuenta = 1
        Cabecera = 1
        Expertis = 1
        Aplicacion = 1
        GAIngreso = 1
        Tactica = 1
        SinCCentroGestion = 1
    End Enum

    ''' <summary>
    ''' Where a posting takes its analytic distribution from: the account's own distribution
    ''' (Directa) or the item's (Indirecta).
    ''' </summary>
    Public Enum enumAsignacionAnalitica
        Directa = 0
        PorCuenta = 0
        CuentaContable = 0
        Indirecta = 1
        PorCuentaArticulo = 1
        Articulo = 1
    End Enum

    ''' <summary>Three-valued flag: No, Si, or not set (both).</summary>
    Public Enum enumBoolean
        NoInicializado = -1
        No = 0
        [False] = 0
        Si = 1
        [True] = 1
        ' The item queries' name for either (no filter).
        Indiferente = NoInicializado
        NoDefinida = NoInicializado ' the SILICIE ledger's (010) filter left off
        SinEstablecer = NoInicializado ' the EDI delivery notes' (035) filter left off
        ' ... and the purchase offers query's (the yes/no filters left off).
        NoIndefinido = NoInicializado
        ' ... and the fixed-asset queries' (037: location, purchase invoice investments).
        Nulo = NoInicializado : Indeterminado = NoInicializado
        ' ... and the stock and shipment queries' names for it; their names for no and yes.
        Todos = NoInicializado
        enumBoolean_Todos = NoInicializado
        All = NoInicializado
        ' ... and the insured risk query's (no filter).
        NoCare = NoInicializado
        Ninguno = NoInicializado
        ' ... and the advanced companies query's (Robinson list not filtered).
        enumBNinguno = NoInicializado
        NotDefined = NoInicializado
        ' ... and the purchase statistics' (215: the group-company filter left off).
        NoDefined = NoInicializado
        Sin_Valor = NoInicializado
        ' ... and the winery's wine cost queries' (120: the active filter left off).
        SinValor = NoInicializado : NotSelected = NoInicializado
        ' ... and the vintages' article copy query's (005: the Correcto/Existe filters left off).
        enumBooleanNone = NoInicializado
        ' ... and the sales statistics' (142: no filter).
        Null = NoInicializado : NotSet = NoInicializado
        ' ... and the harvest management query's (005: the pending filters left off).
        enumNotSet = NoInicializado
        ' ... and the customers' risk and block query's (115: no filter).
        None = NoInicializado
        Falso = No
        Negativo = No
        Positivo = Si
        ' ... and the calibration equipment query's (202: active only).
        Verdadero = Si
        ' The POS tariff flag's name for not set.
        NotDefine = NoInicializado
        ' ... and the treasury screens' names: yes (siBool, Yes, One, uno, SiPrudencia), no (cero,
        ' NoPrudencia) and no filter (dos, booWhite: the blank choice).
        siBool = Si
        Yes = Si
        One = Si
        uno = Si
        SiPrudencia = Si
        cero = No
        NoPrudencia = No
        dos = NoInicializado
        booWhite = NoInicializado
        ' ... and the VAT books' names: yes (Siempre, Cierto), no (Nunca) and no filter (Ambos, Todo, NC).
        Siempre = Si : Cierto = Si : Nunca = No : Ambos = NoInicializado : Todo = NoInicializado : NC = NoInicializado
        ' ... and the maintenance queries' name for no filter (041).
        Both = NoInicializado
        ' ... and the quality queries' (011): yes, no and no filter.
        enumBTrue = Si : enumBFalse = No : enumBNone = NoInicializado : NoBool = No : BlankValue = NoInicializado : Indistinto = NoInicializado
        ' ... and the human resources queries' (054): yes (enumBAtrue), no filter (enumBAnull, DesConocido).
        enumBAtrue = Si : enumBAnull = NoInicializado : DesConocido = NoInicializado
        ' Names the journal screens (023) use for these members.
        SinFiltro = NoInicializado
        TodosRegistros = NoInicializado
        daTodos = NoInicializado
        enmAll = NoInicializado
        daNO = No
        enmNo = No
        daSI = Si
        enmYes = Si
        ' The sales screens' (002) names: Sí, and NoDefinido (either).
        Sí = Si
        NoDefinido = NoInicializado
    End Enum

    ''' <summary>Situation of a collection (tbCobro.Situacion).</summary>
    Public Enum enumCobroSituacion
        Pendiente = 0
        Cobrado = 1
        EfectosDescontados = 2
        Devuelto = 3
        Factoring = 4
        Exento = 5
        NoConciliado = 6
        Contabilizado = 7
        AnticipoOperacionDeCambioAceptado = 8
        LiquidadoNormal = 9
    End Enum

    ''' <summary>Situation of a payment (tbPago.Situacion).</summary>
    Public Enum enumPagoSituacion
        Pendiente = 0
        Normal = 0
        Pagado = 1
        NoConciliado = 6
        Contabilizado = 7
    End Enum

    ''' <summary>State of a collection's advance (EstadoAnticipo).</summary>
    Public Enum enumEstadoAnticipo
        Aceptado = 0
        Pagado = 1
        Contabilizada = 2
        Cancelado = 3
    End Enum

    ''' <summary>Result of checking an account against the chart of accounts.</summary>
    Public Enum enumCuenta
        CuentaOk = 0
        NoExiste = 1
        Invalida = 2
        Auxiliar = 3
        EsAuxiliar = 3
        SinCC = 4
        ErrorCC = 5
    End Enum

    ''' <summary>Balance code of a bank statement movement (CSB 43): 1 debit, 2 credit.</summary>
    Public Enum enumCodigoSaldo
        DiarioPagoCargo = 1
        DiarioCobroAbono = 2
    End Enum

    ''' <summary>Origin of an account's detail: journal, collections, payments or risk.</summary>
    Public Enum enumOrigenDetalle
        Ninguno = 0
        Contable = 1
        Contabilidad = 1
        Diario = 1
        ' The portfolio-against-ledger comparison's suppliers' side (190 CONSALDOP), which
        ' DiarioContable.RecuperarSaldo treats as Ninguno (the ledger balance's sign turned); the
        ' customers' side is Diario.
        Libro = Ninguno
        Cobro = 2
        edCobro = 2
        ORIGEN_COBRO = 2
        Clientes = 2
        Pago = 3
        edPago = 3
        ORIGEN_PAGO = 3
        Proveedores = 3
        RiesgoDeuda = 4
    End Enum

    ''' <summary>
    ''' Entry type of the VAT settlement's entry, which the VAT close looks for in a period and
    ''' removes when undone (enumDiarioTipoApunte.Liquidacion, the type the close posts it with).
    ''' </summary>
    Public Enum enumConEntryType
        enumConFAsiento = 49
    End Enum

    ''' <summary>Kind of a line of a balance template: C account, M ledger group.</summary>
    Public Enum enumbpTipoLineaBalance
        EheBalanceLineaC = 0
        EheBalanceLineaM = 1
    End Enum

    ''' <summary>How a remittance is negotiated with the bank.</summary>
    Public Enum enumTipoNegociacion
        enumTnRemesaEmitida = 0
    End Enum

    ''' <summary>Invoicing state of a delivery-note line, as posting reads it.</summary>
    Public Enum enumEstadoFactura
        Efa_Pendiente = 0
    End Enum

    ''' <summary>Invoicing state of a supplier delivery-note line.</summary>
    Public Enum enumAlbaranProveedorEstadoFactura
        NOFacturada = 0
    End Enum

End Namespace
