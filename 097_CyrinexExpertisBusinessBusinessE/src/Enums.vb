Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Numbered by position from 0, SatisfaccionTrabajador to General as 0 to 5. Adding or moving a
    ''' member renumbers every member after it.
    ''' </summary>
    Public Enum enumRHTipoEncuesta
        SatisfaccionTrabajador
        SatisfaccionFormacion
        SatisfaccionCliente
        SatisfaccionProveedor
        SatisfaccionCuenta
        General
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumRHTipoFormacion
        Interno
        Externo
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumRHTipoIT
        Accidente
        Enfermedad
        Maternidad
        Otros
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumRHTipoParte
        Baja
        Confirmacion
        Alta
        Otros
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumRHTipoSancion
        Sancion
        Amonestacion
        Otros
        Retraso
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumRHTipoTurno
        Mañana
        Tarde
        Ambos
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Cancel is 0, so an unset enumRespuesta reads as Cancel. Ok is 1, not the -1 that a Boolean
    ''' True converts to in Visual Basic.
    ''' </summary>
    Public Enum enumRespuesta
        Ok = 1
        Cancel = 0
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' STLSolicitada is 0, STLRecibida is 2 and STLCerrada is 3, so the value 1 has no member.
    ''' </summary>
    Public Enum enumSTLEstadoLinea
        STLSolicitada
        STLRecibida = 2
        STLCerrada
        ' The POS transfer requests: a line still to collect, and one collected (the value 1).
        Pendiente = STLSolicitada
        Recogida = 1
        ' ... and the transfer requests screen (019 MntoSolicitudesTrans): a new line, and a line
        ' taken off the request (kept, no longer editable).
        Nueva = STLSolicitada
        Eliminada = 4
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumSexo
        Hombre
        Mujer
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' No is 0 and Si is 1. CInt(True) gives -1 in Visual Basic, not 1, so converting a Boolean to
    ''' a number does not give Si. Test the Boolean and pick the member instead.
    ''' </summary>
    Public Enum enumSiNo
        No
        Si
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Numbered by position, from Cobro as 0 to Promotoras as 13. Inserting or reordering members
    ''' renumbers the ones below.
    ''' </summary>
    Public Enum enumSimulacionTesoreria
        Cobro
        Pago
        FVNoContabilizada
        FCNoContabilizada
        AVNoFacturado
        ACNoFacturado
        PVPendiente
        PCPendiente
        OVNoFacturada
        OCNoFacturada
        BancoPropio
        CobroPeriodico
        PagoPeriodico
        Promotoras
        ' The treasury simulation screen's names for the same kinds of item.
        FacturaVenta = FVNoContabilizada
        FacturaCompra = FCNoContabilizada
        AlbaranVenta = AVNoFacturado
        AlbaranCompra = ACNoFacturado
        PedidoVenta = PVPendiente
        PedidoCompra = PCPendiente
        CobrosPeriodicos = CobroPeriodico
        PagosPeriodicos = PagoPeriodico
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Every value is set from 0 to 8 with none skipped. SinDefinir is 0, which is also the value
    ''' of an unset field.
    ''' </summary>
    Public Enum enumSituacionInmuebleCab
        SinDefinir = 0
        TerritorioEspañolNoComunidad = 1
        TerritorioComunidad = 2
        TerritorioSinReferencia = 3
        TerritorioExtranjero = 4
        Guipuzkoa = 5
        Alava = 6
        Bizkaia = 7
        Navarra = 8
        ' The files' buildings grid (034 GridInmuebles): a new building, its situation not yet set.
        Alta = SinDefinir
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTaxCode
        Exento
        Superreducido
        Reducido
        General
        Otros
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' This is the only member, and it is 0, so every unset value of this type reads as
    ''' AsignarCampo.
    ''' </summary>
    Public Enum enumTipoAccion
        AsignarCampo = 0
        ' The configurator's names: assigning a value, and (new) a calculation.
        tpAccionAsignar = AsignarCampo
        Calculo = 1
        ' The configurator screens' names (017): changing a field of a route operation (Cambiar) or adding a
        ' calculated amount to it (Anadir); changing the quantity or waste of a structure line (ModificarCampo,
        ' the structure actions' TipoAccion.ModificarCantidades that 140 applies).
        ModificarCampo = 3
        Cambiar = AsignarCampo
        Anadir = Calculo
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoAccionPreciosObras
        IncrementarDecrementarPrecio
        RecuperarPrecioCoste
        RecuperarPrecioVenta
        AplicarMargen
        ' The project price update's names: raising amounts, or setting margins.
        IncrementoImportes = IncrementarDecrementarPrecio
        IncrementoMargenes = AplicarMargen
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoActualizacion
        Corregir
        Eliminar
        ' The project's material control lots: deleting a control line takes its exit movement out.
        activar_mov = Eliminar
        ' The production part's name: undoing (deleting) a movement.
        actBorratMov = Eliminar
        ' The POS transfer receipts: a quantity change, and a movement re-dated to its receipt.
        Actualizar = Corregir
        ValidarMovimiento = 2
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoActualizacionPreciosObras
        PrecioCosteRecalcularPrecioVenta
        PrecioCosteRecalcularMargen
        PrecioVentaRecalcularMargen
        MargenRecalcularPrecioVenta
        ' The project price update's names. What is raised: the cost (the sale follows), the cost alone,
        ' the sale price, the margin; Importe raises the cost and clears the sale price so that the margin
        ' gives it again; MargenBeneficio raises the sale amount over an unchanged cost; the awarded and
        ' revised amounts of a budget follow the same split.
        Coste = PrecioCosteRecalcularPrecioVenta
        ImporteCoste = PrecioCosteRecalcularPrecioVenta
        ImporteAdjudicado = PrecioCosteRecalcularPrecioVenta
        costeSinRepercutir = PrecioCosteRecalcularMargen
        precio = PrecioVentaRecalcularMargen
        Venta = PrecioVentaRecalcularMargen
        ImporteVenta = PrecioVentaRecalcularMargen
        ImporteVentaRevision = PrecioVentaRecalcularMargen
        Margen = MargenRecalcularPrecioVenta
        ActualizacionPvP = MargenRecalcularPrecioVenta
        Importe = 4
        ImporteVentaAdjudicado = 4
        MargenBeneficio = 5
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Because NoEsDeSistema is -1, Desconocido is 0, the value an unset variable of this type
    ''' holds. Normal is then 1 and AbonoDistribuidor is 11.
    ''' </summary>
    Public Enum enumTipoAlbaran
        NoEsDeSistema = -1
        Desconocido
        Normal
        Servicio
        Deposito
        Consumo
        RetornoAlquiler
        DevolucionGeneral
        DevolucionPedido
        DevolucionCalidad
        Intercambio
        ExpedDistribuidor  '' Expedicion desde almacen/delegacion de distribuidor a almacen/delegacion de cliente
        AbonoDistribuidor
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoAsiento
        taProveedorConPagoNPyNC
        taProveedorConPagoPyNC
        taProveedorSinPago
        taBancoSinPago
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoAsientoFV
        taClienteConCobroNNyNC
        taClienteConCobroCyNC
        taClienteSinCobro
        taBancoSinCobro
        taClienteBancoCobroC
        VT_Exento = 5
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoAsientoRemesa
        Banco_a_Cliente
        Banco_a_EfectoDto
        Banco_a_EfectoDto_EfectoClte
        Banco_a_Desc_Efectos = 1
        Banco_a_Efectos_Clientes = 2
        POR_REMESA = 0
        AsientoUnicoRemesa = 0
        POR_EFECTOS = 1
        AsientoPorTipoEfecto = 1
        Negociacion = 1
        POR_FACTURAS = 2
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoCaracteristica
        Valor
        Formula
        ' The characteristic screen's name for a value entered.
        entrada = Valor
        ' The configurator's names: a characteristic asked of the user (explicit, plain) or worked out
        ' by a formula (implicit); and (new) a discrete one of a configuration family, an expert one
        ' set by the rules, a functional one.
        Explicita = Valor
        Caracteristica = Valor
        Implicita = Formula
        Discreta = 2
        Experto = 3
        Funcional = 4
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' ClienteProduccion is 0 and therefore also the unset value.
    ''' </summary>
    Public Enum enumTipoCertificacion
        ClienteProduccion = 0
        Cliente = 1
        Produccion = 2
        ' The certifications' names: none chosen (copy nothing), and both client and production.
        enCertNinguno = -1
        Ambos = ClienteProduccion
        ' The projects screen's (044) copy of a certification for the client or for production.
        ttcliente = Cliente
        ttProduccion = Produccion
        ' The projects screen's (044) certification done (client and production) when no tab chooses one.
        Realizada = ClienteProduccion
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Cliente and Produccion keep the numbers they have in enumTipoCertificacion, 1 and 2, so a
    ''' value converts between the two types by number. The value 0 names no member here.
    ''' </summary>
    Public Enum enumTipoCertificacionCP
        'Sólo la utilizo en FormEnvCert porque el tipo ClienteProduccion no está permitido
        Cliente = 1
        Produccion = 2
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoCertificacionCabecera
        tccTrabajo
        tccCapitulo
        ' A project certified by chapters.
        PorCapitulos = tccCapitulo
        CertificacionTrabajos = tccTrabajo ' the projects screen's (044) certification by works
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoChequeo
        tcCalidad
        tcImplantacion
        ' The procedures screen's names (011).
        Calidad = tcCalidad
        Implantacion = tcImplantacion
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoCodAutomatica
        Familia
        SubFamilia
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Declaration order is not numeric order. EfectosProveedor is pinned to 12 right after
    ''' Proveedor (5), and BancoPropio restarts the count at 6, so ClienteGrupo to
    ''' InmovilizadoLargoPlazo take 7 to 11. Each value from 0 to 13 is used once.
    ''' </summary>
    Public Enum enumTipoCodigo
        Articulo
        Cliente
        EfectosCliente
        EfectosGestionCobros
        Anticipos
        Proveedor
        ''' <summary>
        ''' A member added without a value just below this line would take 13 and share it with
        ''' EfectosCartera. Visual Basic accepts duplicate enum values without a warning.
        ''' </summary>
        EfectosProveedor = 12

        ''' <summary>
        ''' This line restarts the count, so moving or deleting it renumbers ClienteGrupo through
        ''' InmovilizadoLargoPlazo.
        ''' </summary>
        BancoPropio = 6
        ClienteGrupo
        ProveedorGrupo
        Acreedor
        InmovilizadoCortoPlazo
        InmovilizadoLargoPlazo
        EfectosCartera = 13
        ClienteEfectos = 2
        ClienteGestionCobros = 3
        ClienteAnticipo = 4
        Banco = 6
        ProveedorEfectos = 12
        ClienteCarteraImpagados = 13
        ProveedorRepartoAnticipo = 14
        ClienteRepartoAnticipo = 15
        BancoRepartoAnticipo = 16
        ART = Articulo
        CLI = Cliente
        CEC = EfectosCliente
        GCB = EfectosGestionCobros
        ANT = Anticipos
        CPR = Proveedor
        BAN = BancoPropio
        GCL = ClienteGrupo
        GPR = ProveedorGrupo
        CEP = EfectosProveedor
        ' The own banks' screen: an account in the banks' range (BancoPropio).
        DesglRangoBanco = BancoPropio
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Every member has an explicit value and the values are not consecutive. A new member needs
    ''' its own number: one left unnumbered takes the value above plus one, so after TipoOrigen it
    ''' would be 3 and collide with REgimenFiscal.
    ''' </summary>
    Public Enum enumTipoCodigoEMCS
        ''' <summary>
        ''' This is the only negative value, so a check or loop over the positive codes does not
        ''' include it.
        ''' </summary>
        ConfiguracionURL = -1
        ConfiguracionSistema = ConfiguracionURL
        TipoOrigen = 2
        REgimenFiscal = 3
        TipoDestino = 4
        TipoOrganizacionExenta = 5
        AutoridadCompetente = 6
        TipoCertificado = 7
        TipoFactura = 8
        CodigoAduana = 9
        UnidadFiscal = 10
        CodigosLenguaje = 12
        CodigoConclusionGlobalRecepcionInterno = 16
        AutoridadFiscal = 19
        TiposGarate = 29
        TiposOrigen = 30
        UnidadTransporte = 35
        CodigoProductoImpuestos = 36
        CategoriaProductoVino = 38
        ZonaDesarrolloVinicola = 40
        TiposEnvio = 71
        MediosTransporte = 97
        CodigoPais = 108
        CodigoConclusionGlobalRecepcion = 116
        TipoEmbalaje = 117
        CodigoCategoriaProductoVino = 138
        OperacionVino = 141
        CodigoRazonCancelacion = 143
        CodigoRazonInsatisfaccion = 146
        ModoTransporte = 167
        ResponsableTransporte = 170
        EpigrafeProducto = 201
        CodigoNomenclaturaCombinada = 202
        UnidadTransporteIntracomunitario = 350
        CodigosSYNOLORExpedidor = 400
        ' The SYNOLOR codes are one list: its companies and suppliers (the wine entries' sender, 005's
        ' BdgEntradaVino) and its carriers (the wine entries query's receiver).
        Empresa = CodigosSYNOLORExpedidor
        Transportista = CodigosSYNOLORExpedidor
        CodigoEnfermedad = 500
    End Enum
End Namespace

Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoConciliacionBancaria
        Automatico
        Manual
        NoInicializado = -1
        ' The bank extracts' name for either kind (no filter).
        Todos = NoInicializado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoCondicionAccion
        Estructura
        Ruta
        ' The evaluator screen's names (017).
        eCondicionEstructura = Estructura
        eCondicionRuta = Ruta
    End Enum
End Namespace

Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' An unnumbered member is one more than the member above it, and an explicit value restarts
    ''' the count. The values 13, 23, 24, 27, 34, 35 and 42 to 69 are unused. Inserting two members
    ''' above tcPagoConcesion would push tcTalon to 14 and make it collide.
    ''' </summary>
    Public Enum enumTipoContabilizacion
        tcFacturaVenta
        tcFacturaCompra
        tcCobro
        tcPago
        tcRemesa
        tcAmortizacion
        tcCierreIva
        tcGasto
        tcCobroCambioAutomatico
        tcCobroDevolucion
        tcBajaElemento
        tcVarios
        tcTalon
        tcPagoConcesion = 14
        tcCompensacion
        tcCSB43
        tcRevision
        tcRecalculoCortoPlazo
        tcLeasing
        tcCaja
        tcRemesaPago
        tcPasoInmaterial
        ''' <summary>
        ''' tcPlusvalia follows as 26, and tcReparto is pinned to 28, which leaves 27 free.
        ''' </summary>
        tcCobroEfectoRdo = 25
        tcPlusvalia
        tcReparto = 28
        tcAlbaranVenta
        tcAlbaranCompra
        tcMovtoInput
        tcMovtoOutput
        tcMovtosManuales
        tcAsientoPredeterminado = 36
        tcRegularizacionDivisa
        tcProductoEnCurso
        tcSalidaMaterial
        tcProductoTerminado
        tcACProvision
        ''' <summary>
        ''' The count jumps from tcACProvision (41) to 70.
        ''' </summary>
        tcProtestoCheque = 70
        tcCierreOF = 71
        AmortizacionInmovilizado = 5
        CierreIVA = 6
        Compensacion = 15
        CSB43 = 16
        COBRO = 2
        RECIBIDO_EFECTOS_CLIENTE = 25
        contaTipoApunteTesoreria = 3
        DocFacturaBajaElemento = 10
        TipoCajaEfectivo = 20
        contAsientoPredefinido = 36
        RegularizacionDivisas = 37
        trfPrcContabilizacionACProvision = 41
        eTipoContabLineaMovtoStock = 34
        eTipoContabLineaSalidaMP = 39
        eTipoContabLineaEntradaPT = 40
        eTipoContabOFControl = 38
        eTipoContabOFCierre = 71
        Simulacion = 72
        APLICACION_VALES_TICKET_ALBARAN = 73
        Remesa = 4
        ReciboDevuelto = 9
        ' The closing of a work order in the permanent inventory.
        tcInvPermanenteStock_CierreOrdFabricacion = 71
        ' The permanent inventory's posting screens (039): purchase and sales delivery notes, stock
        ' movements and work in progress.
        htcAlbaranCompra = tcAlbaranCompra
        AlbaranVenta = tcAlbaranVenta
        cnContabilizacionStocks = eTipoContabLineaMovtoStock
        eMovPersistentes = eTipoContabOFControl
        ' Names the journal screens (023) use for these members.
        PrcContabFV = tcFacturaVenta
        PrcContabFC = tcFacturaCompra
        PrcContabCobro = tcCobro
        PrcContabFPP = tcPago
        PrcContabRemesa = tcRemesa
        PrcContabAmortizacionContable = tcAmortizacion
        ProcesoCierreIVA = tcCierreIva
        PrcContabGasto = tcGasto
        PrcContabCobroAutomatico = tcCobroCambioAutomatico
        PrcContabCobroDevolucion = tcCobroDevolucion
        ProcesoBajaElemento = tcBajaElemento
        PrcContabVarios = tcVarios
        PrcContabFPCL = tcTalon
        PrcContabPagoConcesion = tcPagoConcesion
        PrcContabCompensacion = tcCompensacion
        PrcContabMovimiento = tcCSB43
        PrcContabRecalCP = tcRecalculoCortoPlazo
        PrcContabLeasing = tcLeasing
        PrcContabCaja = tcCaja
        PrcContabPagoEfecto = tcRemesaPago
        PrcContabCobroEfectoRdo = tcCobroEfectoRdo
        PrcContabPlusvalia = tcPlusvalia
        PrcContabRepartoFinanciacion = tcReparto
        Reparto = tcReparto
        PrcContabAV = tcAlbaranVenta
        PrcContabACompra = tcAlbaranCompra
        PrcContabStocks = eTipoContabLineaMovtoStock
        PrcContabAsientoPredefinido = tcAsientoPredeterminado
        AsientoPredefinido = tcAsientoPredeterminado
        PrcContabRegDivisas = tcRegularizacionDivisa
        enumTCAsientoRegularizacionDivisa = tcRegularizacionDivisa
        PrcContabOFControl = eTipoContabOFControl
        PrcContabACProvision = tcACProvision
        ' The sales delivery note screen's (002) name of its lines' posting.
        VentaAlbaran = tcAlbaranVenta
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoControlCuadroMando
        TipoGrid
        TipoGrafico
        TipoReportService
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoCuestionarioRM
        Normal
        Abreviado
        Pyme
        Mixto
        ' Names the journal screens (023) use for these members.
        Completo = Normal
        Completo_General = 4
        Completo_Informes_Gestion = 5
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoDaa
        UE
        OI
        EX
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoDato
        Alfanumerico
        Numerico
        ' The configurator's names: text, number, and (new) a yes/no value.
        [String] = Alfanumerico
        Number = Numerico
        Numero = Numerico
        NumericType = Numerico
        TDNumero = Numerico
        enumTipoDatoNumerico = Numerico
        TipoBoolean = 2
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Numbered 1 to 5, so an unset field holds 0, which names no member.
    ''' </summary>
    Public Enum enumTipoDetalle
        tpCobroAtrasado = 1
        tpPagoAtrasado = 2
        tpCobroPeriodo = 3
        tpPagoPeriodo = 4
        tpRemesa = 5
        ' The treasury-by-bank screen's names (Ninguno: no detail) and its detail dialog's: pending
        ' before the start date, due in the period (collections, payments) and remitted.
        Ninguno = 0
        CobrosAtrasado = tpCobroAtrasado
        edNumvtosPendientesAyerPantallaCacheFinanciero = tpCobroAtrasado
        PagosAtrasados = tpPagoAtrasado
        edNumvtosPendientesAyerPantallaCajas = tpPagoAtrasado
        CobrosPeriodo = tpCobroPeriodo
        edNumvtosVencidosHoyPantallaCacheFinanciero = tpCobroPeriodo
        PagosPeriodo = tpPagoPeriodo
        edNumvtosVencidosHoyPantallaCajas = tpPagoPeriodo
        Remesas = tpRemesa
        edResultadoListadoRemesa = tpRemesa
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Numbered 1 to 6. The value 0 is not a member.
    ''' </summary>
    Public Enum enumTipoDocIdent
        NIF = 1
        NIFOperadorIntra = 2
        Pasaporte = 3
        DocOficialPais = 4
        CertificiadoResiFiscal = 5
        OtroDoc = 6
        stDocNif = NIF
        stDocPas = Pasaporte
        stDocDni = DocOficialPais
        stDocCif = 7
        stDocNie = 8
        stDocPro = 9
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoDocumento
        tdTicket
        tdFactura
        ' The POS: a ticket (a simplified invoice), an invoice, a delivery note.
        Ticket = tdTicket
        factTicket = tdTicket
        FacturaSimplificada = tdTicket
        Factura = tdFactura
        Albaran = 2
        ' The EDI integration's log (035): the sales programmes and the sales orders it created.
        PedidoVenta = enumTipoDocumentoCreado.ProgramaVenta
        Pedidos = enumTipoDocumentoCreado.PedidoVenta
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoDocumentoCreado
        PedidoCompra
        PedidoVenta
        AlbaranCompra
        AlbaranVenta
        FacturaCompra
        FacturaVenta
        OrdenFabricacion
        OfertaCompra
        SolicitudCompra
        AlbaranVentaAlquiler
        ProgramaVenta
        Articulo
        ' The vintages' article copy (005) logs the articles it makes under this kind, which names none above.
        PedidoClienteWBC
        ' The EDI integration's (208) names of the sales programmes it creates.
        Programa = ProgramaVenta
        Programa_Venta = ProgramaVenta
        ' The purchase offers query's name for the purchase orders it creates, and the purchase
        ' invoicing's for the invoices it creates.
        Pedido = PedidoCompra
        Factura = FacturaCompra
        ' The purchase planning's (048) names of the requests and orders it creates.
        enumtdSolicitudCompra = SolicitudCompra
        enumtdPedidoCompra = PedidoCompra
        ' ... and the work orders' invoicing's name for the sales invoices it creates (041).
        FactureVenta = FacturaVenta
        ' ... and the promotions' invoicing (043).
        TipoFacturacion = FacturaVenta
        ' The distributors' credit notes (002) are sales delivery notes.
        AlbaranVentaAbono = AlbaranVenta
        ' ... and the components' work orders (045).
        OrdenDeFabricacion = OrdenFabricacion
        ' ... and no document to open (the subcontracting's purchase orders, 058, listed only in the log).
        Ninguno = -1
        ' The commercial quotes' (200) names of the orders they launch.
        PedidoDeVenta = PedidoVenta
        PedidoDeCompra = PedidoCompra
        ' The shipments' (156) name for the delivery notes they create.
        Albaran = AlbaranVenta

    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoEntrega
        Anticipo
        Fianza
        Retencion
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoEvaluacion
        Caracteristica
        CondicionEstructura
        CondicionRuta
        AccionEstructura
        AccionRuta
        ' The evaluator's names: a characteristic, a condition, an action, and (new) a conditioned
        ' action and a formula.
        teCaracteristica = Caracteristica
        teCondicion = CondicionEstructura
        teAccion = AccionEstructura
        Condicion = CondicionEstructura
        Accion = AccionEstructura
        AccionCondicionada = 5
        Formula = 6
        ' The evaluator screen's names (017).
        eCaracteristica = Caracteristica
        eCondicionEstructura = CondicionEstructura
        eCondicionRuta = CondicionRuta
        eAccionEstructura = AccionEstructura
        eAccionRuta = AccionRuta
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoExpedicion
        tePedido
        teObra
        teAlquiler
        teAlquilerCambioMaquina
        teAlquilerRetorno
        ' The shipments' (156) runs: orders shipped, and deposit consumptions.
        PedidoVenta = tePedido
        Consumo = 5
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoFactCompra
        tfcNormal
        tfcConcesion
        tfcLeasing
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoFactura
        tfNormal
        tfObra
        tfCertificacion
        tfPromocionObra
        tfPromocionObraFinal
        ' The work orders' invoicing's name for an ordinary invoice (041).
        Normal = tfNormal
        ' ... and the purchase invoicing's, for the invoices of its proposal (030).
        Facturación = tfNormal
        ' ... and the till's (019), for the invoices of its tickets.
        Facturas = tfNormal
        Venta = tfNormal
        ' ... and the promotions' invoicing (043): the invoices of their due dates and the units' final ones.
        FacturaObraPromocion = tfPromocionObra
        AnticipoFactObra = tfPromocionObraFinal
    End Enum
End Namespace


Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoFacturacionAlquiler
        enumTFASinAlquiler
        enumTFADiasNaturales
        enumTFADiasLaborables
        enumTFAMeses
        enumTFAMesesDiasLaborables
        enumTFAContador
        ' The rental invoicing's names (tbObraMaterial/tbArticulo TipoFactAlquiler): not billed as a rental,
        ' per natural day (the daily rental, the day's real quantity), per working day, per whole month, per
        ' month of working days, per counter reading; Unitario bills one unit whatever the time, and the
        ' fixed/variable daily types bill one unit a period and their counters' excess.
        omTFASinAlquiler = enumTFASinAlquiler
        NoFacturarAlquiler = enumTFASinAlquiler
        PorDias = enumTFADiasNaturales
        DiarioNatural = enumTFADiasNaturales
        enumDiaAlquiler = enumTFADiasNaturales
        CantidadDiaReal = enumTFADiasNaturales
        PorDiasLaborables = enumTFADiasLaborables
        PorMeses = enumTFAMeses
        PorMesesDiasLaborables = enumTFAMesesDiasLaborables
        Contadores = enumTFAContador
        Unitario = 6
        DiarioFijo = 7
        DiarioVariable = 8
        VariableFijo = 9
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoFacturacionPromociones
        PorLocal
        PorCliente
        ' ... or none: one invoice per due date (043).
        SinAgrupar
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoFicheroTrans
        tftPago
        tftGasto
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' tgInversion is pinned to 3, so 2 is unused and tgTodo is 4.
    ''' </summary>
    Public Enum enumTipoGasto
        tgGasto
        tgCompra
        tgInversion = 3
        tgTodo
        ' The VAT books' names for them.
        Gasto = tgGasto : Compra = tgCompra : Inversion = tgInversion : Inversión = tgInversion : Todo = tgTodo
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoGeneracionApunte
        Automatico
        NoAutomatico
        Manual = 1
        Modificacion = 2
        ' Names the journal screens (023) use for these members.
        Automatic = Automatico
        Asiento = Manual
        TpGApunteAsiento = Manual
    End Enum
End Namespace

Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Numbered by position from 0 to 10. Adding a member anywhere but the end changes the meaning
    ''' of stored numbers.
    ''' </summary>
    Public Enum enumTipoIVA
        OperacionesInterioresCorrientes
        OperacionesInterioresBienesInversion
        OperacionesImportacionesCorrientes
        OperacionesImportacionesBienesInversion
        OperacionesIntracomunitariasCorrientes
        OperacionesIntracomunitariasInversion
        OperacionesInversionSujetoPasivo
        OperacionesNoDeducibles
        OperacionesCompensacionesAGP
        OperacionesExportacion
        OperacionesInversionSujetoPasivoInversion
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoImporte
        fvlImporteBruto
        FvlImporteNeto
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoImpresoPago
        tipDomiciliacion
        tipChequePorBanco
        tipCheque
        tipPagare
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoIncidencia
        tcIncidencia
        tcRechazo
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' tltPorcentajeConcepto is 2 and tltTrabajoConcepto is 4, so 3 is unused. The two enums below
    ''' reuse these numbers, so a value converts between the three by number only while all their
    ''' numbers stay in step.
    ''' </summary>
    Public Enum enumTipoLineaTrabajo
        tltTrabajo
        tltCapitulo
        tltPorcentajeConcepto
        tltTrabajoConcepto = 4
        ' The project and budget rules' names: a budget (work) line, a cost (chapter) line, a
        ' percentage surcharge line, a concept below its parent (whose quantity follows the parent's).
        Presupuesto = tltTrabajo
        Coste = tltCapitulo
        Incremento = tltPorcentajeConcepto
        Concepto = tltTrabajoConcepto
        Importe_Nivel = tltTrabajoConcepto
        Acumulador = tltTrabajoConcepto
        BajarPrevisionesADirectivo = tltTrabajoConcepto
        ' The projects screens' (044) names: a work line (plain, traditional, a free cell, a contract),
        ' a chapter or sub-chapter, a percentage line, a component, mixed or know-how line (a concept
        ' below its parent); text, subtotal, delivery-note, untranslated and totals lines are kinds of
        ' their own.
        Trabajo = tltTrabajo
        Trabajos = tltTrabajo
        TrabajoNormal = tltTrabajo
        LineaTrabajo = tltTrabajo
        Normal = tltTrabajo
        Tradicional = tltTrabajo
        TipoTrabajo = tltTrabajo
        CeldaLibre = tltTrabajo
        Contrato = tltTrabajo
        Covenio = tltTrabajo
        Capitulo = tltCapitulo
        Subcapitulo = tltCapitulo
        TrabajoPorcentaje = tltPorcentajeConcepto
        Componente = tltTrabajoConcepto
        Mixto = tltTrabajoConcepto
        know_how = tltTrabajoConcepto
        Texto = 5
        Subtotal = 6
        Albarán = 7
        SinTraducir = 8
        ttTotalesTrabajo = 9
        ' The project budgets screen's (042) names: a work line (plain, of the project, heading
        ' "Partida"), a chapter (cost work, grouped budget work), a percentage or surcharge line
        ' (increment, repeated work with its increment, "Mayorizacion"), a concept below its parent
        ' (measurement, elemental work, adjustment, obsolete line).
        enumTLTrabajo = tltTrabajo
        TrabajoObra = tltTrabajo
        Partida = tltTrabajo
        TrabajoDeCoste = tltCapitulo
        TrabPresupuestoConjunto = tltCapitulo
        Mayorizacion = tltPorcentajeConcepto
        IncrementoPorcentual = tltPorcentajeConcepto
        LineaIncremento = tltPorcentajeConcepto
        enumTLRepTrabajo = tltPorcentajeConcepto
        Medicion = tltTrabajoConcepto
        TrabajoElemental = tltTrabajoConcepto
        AjusteTrabajo = tltTrabajoConcepto
        Obsoleto = tltTrabajoConcepto
        ' The vineyard projects' screen (005 BdgObraFinca): a heading with its breakdown (the works
        ' its resources hang from), a cost line, a revision and an adjustment line.
        TituloDescompuesto = tltTrabajo
        LineaCosto = tltCapitulo
        Revision = tltPorcentajeConcepto
        Regularizacion = tltTrabajoConcepto
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Uses the numbers of enumTipoLineaTrabajo without 2.
    ''' </summary>
    Public Enum enumTipoLineaTrabajoSinPorcentajes
        tltTrabajo
        tltCapitulo
        tltTrabajoConcepto = 4
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoLineaTrabajoSoloPorcentajes
        ''' <summary>
        ''' Pinned to 2 so that it matches tltPorcentajeConcepto in enumTipoLineaTrabajo.
        ''' </summary>
        tltPorcentajeConcepto = 2
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoMarca
        MarcaNumerica
        MarcaTexto
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' tmInventario to tmSalRealquiler are 0 to 13 by position. tmSalContraProyecto jumps to 31, so
    ''' 14 to 30 are unused, and an unnumbered member added at the end would become 33.
    ''' </summary>
    Public Enum enumTipoMovimiento
        tmInventario
        tmEntAlbaranCompra
        tmSalAlbaranVenta
        tmEntFabrica
        tmSalFabrica
        tmEntTransferencia
        tmSalTransferencia
        tmEntAjuste
        tmSalAjuste
        tmEntSubcontratacion
        tmSalSubcontratacion
        tmCorreccion
        tmSalContraActivos
        tmSalRealquiler
        tmSalContraProyecto = 31
        tmActualizacionPrecioMedio = 32
        Inventario = 0
        AjusteInventarioAlza = 7
        AjustePositivo = 7
        AjusteInventarioBaja = 8
        AjusteNegativo = 8
        Entrada = 33
        Salida = 34
        DevolucionAlmacen = 35
        DevolucionProveedor = 36
        ' The production part's names: a work order's output (finished goods) and consumption, and the
        ' two halves of a transfer between warehouses.
        MovimientoProduccion = tmEntFabrica
        MovimientoConsumo = tmSalFabrica
        TransferenciaEntrada = tmEntTransferencia
        TransferenciaSalida = tmSalTransferencia
        ' The lot traceability's names: the delivery notes in and out, and the start (consumption)
        ' and end (output) of a production phase.
        AlbaranCompra = tmEntAlbaranCompra
        AlbaranVenta = tmSalAlbaranVenta
        InicioFase = tmSalFabrica
        FinalFase = tmEntFabrica
        ' The warehouse terminal's name for a movement whose kind it leaves to the process (the inventory
        ' posts it as Inventario).
        NoIndefinido = -1
        ' The permanent inventory's names (039): the delivery notes in and out, the inventory taken at
        ' a stock close, and the shift change, which moves no stock and is left out of its filter.
        EntradaCompra = tmEntAlbaranCompra
        SalidaVenta = tmSalAlbaranVenta
        InventarioCierre = 14
        CambioTurno = 15
        ' The work order screens' names (045): material issued to an order (as a sale leaves stock) or
        ' returned from it (as a purchase enters it), consumed by a report, and its output.
        VENTA = tmSalAlbaranVenta
        COMPRA = tmEntAlbaranCompra
        Consumo_LoteFabricacion = tmSalFabrica
        ImputarOrden = tmSalFabrica
        Entrada_Produccion = tmEntFabrica
        ' The closing's movement detail (014): corrections and stock adjustments.
        Correccion = tmCorreccion
        AjusteStock = tmEntAjuste
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoMovimientoCaja
        tmcSalida
        tmcEntrada
        Compra = 0
        Venta = 1
        ' The POS till: money paid out (Pago, Egreso) and taken in (Cobro, Ingreso).
        Pago = tmcSalida
        Egreso = tmcSalida
        Cobro = tmcEntrada
        Ingreso = tmcEntrada
        Gasto = tmcSalida
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoObra
        tpObra
        tpalquiler
        tpObraPromo
        Manual = tpObra
        ' The project part's names: a project (a specific one, one from a budget, a type's model), a
        ' rental, a real-estate promotion.
        Obra = tpObra
        enumTipoObraObra = tpObra
        enumTipoEspecifico = tpObra
        cMontaje = tpObra
        Replanteable = tpObra
        Alquiler = tpalquiler
        ' The purchase planning's (048) name of a rental work.
        ObraAlquiler = tpalquiler
        enumTipoObraAlq = tpalquiler
        omtmAlquiler = tpalquiler
        toAlquiler = tpalquiler
        Promocion = tpObraPromo
        ' The promotions screen's (043) names: the promotion itself (OProForma) and the works made for
        ' its units (OParaLocales), which its search leaves out.
        OProForma = tpObraPromo
        OParaLocales = 3
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoOperacionIntra
        enumTipoOperIntraA
        enumTipoOperIntraB
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Numbered by position from 0 to 19. An Exp member is not a fixed distance from its base
    ''' member (Ordenes 0 and ExpOrdenes 10, Pedidos 3 and ExpPedidos 11), so one cannot be computed
    ''' from the other by adding a constant.
    ''' </summary>
    Public Enum enumTipoOrigenPlanif
        Ordenes
        ComprasenCurso
        ProgramasCompras
        Pedidos
        Almacen
        Previsiones
        Programas
        SolicitudCompra
        Obras
        Mnto
        ExpOrdenes
        ExpPedidos
        ExpPrevisiones
        ExpProgramas
        ExpObras
        ExpMnto
        PuntoPedido
        ExpAlmacen
        SolicitudTransferencia
        ExpSolicitudTransferencia
        ' The planning processes' (079) names for the plan's origins.
        OrdenFabricacion = Ordenes
        PedidoCompra = ComprasenCurso
        ProgramacionCompras = ProgramasCompras
        PedidoVenta = Pedidos
        pvcPedido = Pedidos
        ProgramaVenta = Programas
        ' The purchase planning screens' (048) names: a reorder point row (tplBaseDatos), the
        ' material of a project or a maintenance work (tprFabricacionEnCurso, tprFabricacionOF, OBA,
        ' MNT, OT, NecesidadOT), a sales order (tprPedidoCliente, PedidoLinea, NecesidadPed), a
        ' purchase order in progress (PedVentaLinea), a manufacturing order's need (NeceProd), a
        ' purchase request (SolCliente), a forecast, a programme and a transfer request.
        tplBaseDatos = PuntoPedido
        tprFabricacionEnCurso = Obras
        tprFabricacionOF = Mnto
        tprPedidoCliente = Pedidos
        OBA = Obras
        MNT = Mnto
        OT = ExpMnto
        NecesidadOT = ExpMnto
        PedVentaLinea = ComprasenCurso
        NeceProd = ExpOrdenes
        PedidoLinea = Pedidos
        NecesidadPed = ExpPedidos
        SolCliente = SolicitudCompra
        Prevision = Previsiones
        PrevCliente = ExpPrevisiones
        CampaniaCab = ProgramasCompras
        CampaniaCliente = ExpProgramas
        SCTRANS = SolicitudTransferencia
        NecesidadTrans = ExpSolicitudTransferencia
        ' The production planning screens' (050) names: a document of the origin and its lines
        ' (works, manufacturing and work orders, sales orders, forecasts, programmes, transfer
        ' requests), and the planned origins of the MRP adjustments (planned and planned-total).
        ObraMantenimiento = Obras
        LineaObraAutomatica = ExpObras
        LineaOrdenFabricacionAutomatica = ExpOrdenes
        OrdenTrabajo = Mnto
        LineaOrdenTrabajo = ExpMnto
        Pedido = Pedidos
        LineaPedido = ExpPedidos
        LineaPrevisiones = ExpPrevisiones
        Programacion = Programas
        LineaProgramacion = ExpProgramas
        SolicitudDeTraslado = SolicitudTransferencia
        LineaSolicitudDeTraslado = ExpSolicitudTransferencia
        PlanificadoPRMO = Obras
        PlanificadoTotalRealPRMO = ExpObras
        PlanificadoPedido = ComprasenCurso
        PlanificadoPRRT = Ordenes
        PlanificadoTotalRealPRRT = ExpOrdenes
        OrdenTrabajoPlanificadoPRCO = Mnto
        OrdenTrabajoPlanificadoTotalRealPRCO = ExpMnto
        PlanificadoInformeColocacion = Pedidos
        PlanificadoTotalRealInformeColocacion = ExpPedidos
        PlanificadoSolicitud = SolicitudCompra
        PlanificadoPrevision = Previsiones
        PlanificadoTotalRealPrevision = ExpPrevisiones
        PlanificadoProgramacion = Programas
        PlanificadoTotalRealProgramacion = ExpProgramas
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoPantallaAsiento
        AsientoPredefinido
        ModificarAsiento
        AsientoNuevo
        ModificarSimulacion
        AsientoReparto
        CopiarAsiento
        ' Names the journal screens (023) use for these members.
        Insert = AsientoNuevo
        Edit = ModificarAsiento
        Modificacion = ModificarAsiento
        CopyLines = CopiarAsiento
        Predefinido = AsientoPredefinido
        topeEdicion = ModificarSimulacion
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoPautaCalidad
        tpcRecepcion
        tpcProceso
        tpcControlFinal
        ' The quality part's names: receipt (of supplies, and of a subcontracted operation, which is
        ' checked by its operation's process plan), process control and final control.
        Recepcion = tpcRecepcion
        RecepcionASalidaAprovisionamientos = tpcRecepcion
        Proceso = tpcProceso
        ControlProceso = tpcProceso
        PautaProceso = tpcProceso
        ControlPautaProceso = tpcProceso
        RecepcionEnProduccion = tpcProceso
        ControlFinal = tpcControlFinal
        ProductoFinal = tpcControlFinal
        ' ... and the copy of plans (011): an inspection plan of a route operation (a process plan),
        ' an audit's plan and a cycle's plan.
        PautaInspeccion = tpcProceso
        PautaAuditoriaPauta = 3
        PautaCiclo = 4
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoPlantilla
        dcmdWord
        dcmdExcel
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoPrecio
        PrecioConfigurado
        PrecioEstandar
        ' The configurator's names: a price calculated from the configuration, or the article's fixed one.
        enumTipoCalculado = PrecioConfigurado
        enumTipoFijo = PrecioEstandar
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoPresup
        PorCuenta
        PorCentro
        PorAgrupacion
        Contable = 0
        PlanContable = 0
        PresupSinAgrupacion = 0
        CentroCoste = 1
        Analitica = 0
        Agrupacion = 2
        SoloAgrupacion = 2
        CentroCosteYAgrupacion = 3
        PresupConAgrupacion = 3
        AnaliticaAgrupada = 2
        Comercial = 4
        todos = -1
        ' Names the budget report dialog (023 frmInforme) uses.
        Ambos = CentroCosteYAgrupacion
        [Agrupación] = Agrupacion
        ' ... and the budget entry forms and screens (023): by account (rows per centre), by centre
        ' (rows of accounts or groupings: account lines CPElemImputable, group lines CPAgrupacion)
        ' and by grouping.
        ByCuentaCentro = PlanContable
        ByAgrupacionCentro = CentroCosteYAgrupacion
        ByGrupo = Agrupacion
        PresupByCuenta = PlanContable
        ConCPCuenta = CentroCosteYAgrupacion
        CPElemImputable = PlanContable
        CPAgrupacion = Agrupacion
        PresupCta = PlanContable
        PresupCen = CentroCoste
        PresupuestoCentro = CentroCoste
        PresupAgr = Agrupacion
        Ninguno = PlanContable
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoRemesa
        RemesaAlCobro
        RemesaAlDescuento
        RemesaAnticipo
        Cobro = 0
        Descuento = 1
        Anticipos = 2
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoRemesaConsulta
        RemesaAlCobro
        RemesaAlDescuento
        RemesaAnticipo
        Todo
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoRetencion
        troSobreBI
        troSobreTotal
        ' The projects screen's (044) retention on every supplier line: over the taxable base.
        ProTodos = troSobreBI
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoRevision
        Puntual
        Permanente
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoSalidaFicheroDeclaracion
        FicheroPlanoFijo
        FicheroXML
        FicheroPlanoDelimitado
        Ficherotexto = FicheroPlanoFijo
        XML = FicheroXML
        Delimitado = FicheroPlanoDelimitado
        Impresion = 3
        ' The files' screens (034): a fixed-width file (NoXML, Posicional), a delimited one of data
        ' alone, with no positions or lengths (XMLOnlyData), and an XML file (XMLCompleto, Electronico).
        NoXML = FicheroPlanoFijo
        Posicional = FicheroPlanoFijo
        XMLOnlyData = FicheroPlanoDelimitado
        XMLCompleto = FicheroXML
        Electronico = FicheroXML
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoTarifa
        TarifaVenta
        TarifaCompra
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoValor
        Discreto
        Continuo
        ' The characteristic screen's names: a list of values (defecto) or a range (rango).
        defecto = Discreto
        rango = Continuo
        ' The configurator's names: values from a list (enumerated, fixed) or in a range (min-max); an
        ' action's literal or formula value; and (new) a yes/no (logical) characteristic.
        Enumerado = Discreto
        enumValorDiscreto = Discreto
        Fijo = Discreto
        NoEnumerado = Continuo
        MinMax = Continuo
        ValorLiteral = 0
        Formula = 1
        SolLogic = 2
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumTipoValorAccion
        ValorFijo
        Formula
        ' The configurator's names of a given value and a formula.
        tvAccionDato = ValorFijo
        Valor = ValorFijo
        tvAccionFormula = Formula
        ' The structure and route screens' names (017) of a value typed in, not a formula.
        Literal = ValorFijo
        No = ValorFijo
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Each value is how many units one step of the scale holds, so an amount is divided by it
    ''' directly: 3,500,000 / Millones = 3.5, and 2,500 / Millares = 2.5. An unset field holds 0,
    ''' which is not a member.
    ''' </summary>
    Public Enum enumUDMedidaNums
        Unidades = 1
        Millares = 1000
        Millones = 1000000
        ' The chart screens' (161) name for thousands.
        Miles = Millares
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumUnidadPerioricidadReparto
        Dia
        Semana
        Mes
        Año
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumVerificarEDI
        vediSinVerificar
        vediUltimoAlb
        vediCantidad
        vediAcumula
        vediAmbas
        ' The EDI screens' (035) and the integration's (208) names: no check, the last delivery note,
        ' the quantity, the accumulated quantity (checked by its quantity), both.
        NoVerificar = vediSinVerificar
        Ultimo_Albaran = vediUltimoAlb
        Total_acumulado = vediCantidad
        Total_acumulado_retrasado = vediAcumula
        Ambos_Criterios = vediAmbas
        VerificarAlbaran = vediUltimoAlb
        VerificarCantidad = vediCantidad
        VerificarFecha = vediAcumula
        Actualizar = vediAmbas
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' aFabricados is 0, so it is the unset value. aComprado is 1 and aTodos is 2, so the numbers
    ''' do not follow the declaration order.
    ''' </summary>
    Public Enum enumaFabricadoComprado
        aComprado = 1
        aFabricados = 0
        aTodos = 2
        ' The reorder point screen's (048) names.
        Comprado = aComprado
        Fabricado = aFabricados
        Todos = aTodos
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumacDevolucionRealquiler
        acdPendienteDevolucion
        acdParcialmenteDevuelto
        acdDevuelto
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumaccEstado
        accNoFacturado
        accParcFacturado
        accFacturado
        Aprobado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Here aclFacturado is 2 and aclParcFacturado is 1, the reverse of
    ''' enumaclEstadoFacturaAuxiliar. Converting between the two by number turns a fully invoiced
    ''' value into a partly invoiced one, so map them by name.
    ''' </summary>
    Public Enum enumaclEstadoFactura
        aclNoFacturado
        aclFacturado = 2
        aclParcFacturado = 1
        NoFacturado = aclNoFacturado
        ' The permanent inventory's purchase posting (039): a line invoiced through several invoices.
        FacturadoVarios = 3
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Numbered by position, so aclauxFacturado is 1 and aclauxParcFacturado is 2, unlike
    ''' enumaclEstadoFactura.
    ''' </summary>
    Public Enum enumaclEstadoFacturaAuxiliar
        aclauxNoFacturado
        aclauxFacturado
        aclauxParcFacturado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumaclEstadoStock
        aclNoActualizado
        aclActualizado
        aclSinGestion
        ' The permanent inventory's purchase posting (039): the line received into stock, or its stock
        ' movement cancelled.
        Recibido = aclActualizado
        Anulado = 3
        ' The purchase delivery note stock update's (111) names for a line not yet in stock.
        NoActualizado = aclNoActualizado
        SinActualizar = aclNoActualizado
        ' The structure control query's names (045): a line in stock, one not yet, one whose item
        ' keeps no stock.
        Ubicada = aclActualizado
        NoUbicada = aclNoActualizado
        SinGestionDeStock = aclSinGestion
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumaclTipoLineaAlbaran
        aclNormal
        aclKit
        aclComponente
        aclSubcontratacion
        aclRealquiler
        ' A subcontracted operation's line, whose material is discounted from the supplier's stock.
        LineaADescontar = aclSubcontratacion
        ' The receipt and stock update screens' (214, 111) names.
        Kit = aclKit
        Componente = aclComponente
        Subcontratacion = aclSubcontratacion
        ' The purchase programme screen's (194) names: a product line and a component line.
        Producto = aclNormal
        clAlbaranTipoComponente = aclComponente
        ' The purchase self-invoicing's mask (FilterOperator.BitwiseAnd) of the types of line whose
        ' quantity goes into stock: normal lines (no bits), components and rentals; not kits (their
        ' components do) nor subcontracted operations.
        EnStock = aclComponente Or aclRealquiler
        ' The purchase order screen's (046) names: a material line and any other line are plain lines;
        ' a line of a document (kept, not edited) and a concept line (no warehouse) are kinds of
        ' line this data model does not make.
        aclTipoMateria = aclNormal
        aclTipoOtro = aclNormal
        TipoLineaDocumento = 5
        TipoLineaConcepto = 6
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumacsTipoArticulo
        acsCompra
        acsFabrica
        ' The lead-time update screen's names.
        Compra = acsCompra
        Fabricación = acsFabrica
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumavcEstadoFactura
        avcNoFacturado
        avcParcFacturado
        avcFacturado
        avcNoFacturable
        ' The POS: an invoiced ticket, a parked ticket, a note reversed against an advance.
        Facturado = avcFacturado
        Aparcado = 4
        RevAnticipo = 5
        ' The sales delivery note screen's (002) names: invoiced (Factura), partly invoiced, a service note.
        Factura = avcFacturado
        ParcialFacturado = avcParcFacturado
        Servicio = 6
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumavlEstadoFactura
        avlNoFacturado
        avlParcFacturado
        avlFacturado
        NO = 0
        ' A rental delivery line: still to be billed (its returns pending), or billed in full.
        enumavlEstadoSinFacturarConduces = avlNoFacturado
        enumavlEstadoCompletamenteFacturado = avlFacturado
        ' The permanent inventory's sales posting (039): a line not yet invoiced.
        Pendiente = avlNoFacturado
        ' The sales delivery note screen's (002) names: invoiced, partly invoiced, a POS note and one pending in the POS.
        Facturado = avlFacturado
        Parcial = avlParcFacturado
        ParcialFacturado = avlParcFacturado
        enumAvlTPV = 3
        enumAvlPendienteTPV = 4
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumavlEstadoStock
        avlNoActualizado
        avlActualizado
        avlSinGestion
        Pendiente = 0
        stkEstadoPdte = 0
        stkEstadoVendido = 1
        ' Maintenance lines' name for a line without stock management.
        NoGestionadoStock = avlSinGestion
        ' The permanent inventory's sales posting (039): the line's stock delivered.
        StockEntregado = avlActualizado
        ' The purchase delivery note stock update's (111) name for a line not yet in stock.
        SinActualizar = avlNoActualizado
        ' The sales delivery note stock update's (001) name for a line whose stock is still to update.
        Definitivo = avlNoActualizado
        ' The POS: a line posted, one to post, one whose location went negative, a returned
        ' (cancelled) line; the pending transfers' firm (posted) and forecast (unposted) stock.
        Actualizado = avlActualizado
        Actualizar = avlNoActualizado
        UbicacioNegativa = 3
        Anulada = 4
        esFirme = avlActualizado
        esPrevision = avlNoActualizado
        ' The maintenance material lines' stock situations (041): the stock moved out (sold), returned
        ' (as the POS's returned line), the company's own, received, and broken (averiados).
        Vendido = stkEstadoVendido
        Devuelto = Anulada
        Propio = 5
        Recibido = 6
        Averiados = 7
        ' The sales delivery note screen's (002) names: a line whose stock has moved (Preparado, EnAlmacen),
        ' one still to move (Reservado: its serials are picked then), pending the deposit's confirmation,
        ' and an inventory difference pending or regularized.
        Preparado = avlActualizado
        EnAlmacen = avlActualizado
        Reservado = avlNoActualizado
        Pendte_Conf = 8
        DiferenciaInventarioPendiente = 9
        DiferenciaInventarioRegularizada = 10
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumavlTipoLineaAlbaran
        avlNormal
        avlKit
        avlComponente
        avlFantasma
        ' The purchase programme screen's (194) name of a component line.
        Componente = avlComponente
        ' The till's (019) names: an item line (Articulo), a text or comment line (AlbaranLineaTexto,
        ' Comentario), a line of the customer's tariff (Tarifa) and a fee (Tasa).
        Articulo = avlNormal
        AlbaranLineaTexto = 4
        Comentario = AlbaranLineaTexto
        Mensaje = AlbaranLineaTexto
        Tarifa = 5
        Tasa = 6
        ' ... and a line of an order brought to the ticket already paid for (LineaPagoTPV).
        LineaPagoTPV = 7
        ' The purchase order screen's (046) child line of an order's history (shown in its own style).
        LineaHistoricoPedidosAlbaran = 8
        ' The sales delivery note screen's (002) names: the child lines of a kit (Total, KitTotal), a
        ' grouping line and a shipping line.
        Total = avlComponente
        KitTotal = avlKit
        Agrupacion = 9
        Expediciones = 10
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumbpTipoBalance
        PorCuenta
        PorCentroGestion
        PorAgrupacion
        PorPatrimonio
        General = 0
        Agrupado = 2
        Trial = 4
        ' Names the journal screens (023) use for these members.
        Analitico = PorCentroGestion
        Patrimonio = PorPatrimonio
        tbTipoBalance_Normal = General
        pyl = 5
        FlujoEfectivo = 6
        SinDefinir = -1
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Numbered 1 to 10 with none skipped. The value 0 is not a member.
    ''' </summary>
    Public Enum enumbpTipoColumna
        Real = 1
        Porcentaje = 2
        VariacionRealAñoAnterior = 3
        Acumulado = 4
        VariacionRealAcumulado = 5
        Presupuesto = 6
        VariacionRealPresupuesto = 7
        RealTributario = 8
        VariacionRealTributario = 9
        NotasMemoria = 10
        Notas = 10
        VariacionesAcumuladas = 5
        VariacionesPresupuestos = 7
        RealConIVA = 11
        VariacionRealConIva = 12
        VariacionesPorcentaje = 13
        ' Names the journal screens (023) use for these members.
        Saldo = Real
        SaldoTotalAcumulado = Acumulado
        Total = 14
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumbpTipoFecha
        FechaApunte
        FechaCierre
        FechaContable = 0
        ' Names the journal screens (023) use for these members.
        Contable = FechaContable
        Devengo = 2
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumbpTipoInforme
        PorMeses
        Acumulado
        Patrimonio
        Periodos = 0
        bpInfNormal = 0
        bpInfDetallado = 1
        Patrimonial = 2
        EstadoBalance = 3
        ' Names the journal screens (023) use for these members.
        Agrupado = bpInfNormal
        Detallado = bpInfDetallado
        Acumulativo = Acumulado
        InformeAcumulado = Acumulado
        BalanceSituacion = EstadoBalance
        balanceMensual = PorMeses
        Analitico = 4
        InformeMV = 5
        balancePersonalizado = 6
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumbpTipoMoneda
        MonedaA
        MonedaB
        ' Names the journal screens (023) use for these members.
        Euros = MonedaA
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumbpTipoPeriodo
        PorPeriodo
        PorFecha
        PorMeses = 0
        PorRangoFechas = 1
        Anual = 2
        ' Names the journal screens (023) use for these members.
        Mensual = PorMeses
        SinComparativo = PorPeriodo
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Starts at 1, so each value equals the month number that DateTime.Month returns: caMarzo is 3
    ''' and caDiciembre is 12. The value 0 names no month.
    ''' </summary>
    Public Enum enumcaMesAño
        caEnero = 1
        caFebrero
        caMarzo
        caAbril
        caMayo
        caJunio
        caJulio
        caAgosto
        caSeptiembre
        caOctubre
        caNoviembre
        caDiciembre
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumcdTipoDireccion
        cdDireccionEnvio
        cdDireccionFactura
        cdDireccionGiro
        Envio = cdDireccionEnvio
        ' The shipping address under the names the projects and budgets use.
        cdEnvio = cdDireccionEnvio
        DireccionDeEnvio = cdDireccionEnvio
        cdDireccionClienteEnvioObra = cdDireccionEnvio
        ' The sales order screen's (047) names: the shipping (At, DirEnvio) and invoicing addresses.
        At = cdDireccionEnvio
        DirEnvio = cdDireccionEnvio
        DirFactura = cdDireccionFactura
        ' The sales delivery note screen's (002) names of the invoice address.
        Facturacion = cdDireccionFactura
        Facturación = cdDireccionFactura
        ' The rental screen's (003) customer's shipping address.
        ClienteEnvio = cdDireccionEnvio
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumcentroTipoCentro
        centroInterno
        centroExterno
        ' The centre screen's name for an external (subcontracted) centre.
        cenenuTCSubcontratista = centroExterno
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumcpPeriodo
        cpDia
        cpSemana
        cpMes
        cpAño
        ' The progress periods' names: Semanal counts days (one period a day or per Periodo days).
        Semanal = cpDia
        Semana = cpSemana
        Mensual = cpMes
        Anual = cpAño
        cpAnyo = cpAño
        ' A preventive's asset planned by its component's durability (041), not by a date period.
        ComponenteDurabilidad = 4
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Numbered 1 to 5, so an unset field holds 0, which names no member.
    ''' </summary>
    Public Enum enumcvTipoVencimiento
        cvFirma = 1
        cvRecibo
        cvLlaves
        cvAnulacion
        cvTrabajos
        ' A cancellation, a maintenance fee (printed as a receipt), an amount retained of a unit.
        cvtAnulacion = cvAnulacion
        cvtMantenimiento = cvRecibo
        Retenido = 6
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumdTipoDiario
        Contable
        Analitico
        Consolidacion
        Exportacion
        Borrado
        ConsolidacionAnalitico
        Eliminacion
        ' Names the journal screens (023) use for these members.
        enumdTipoDiarioContable = Contable
        gnddtdGeneral = Contable
        enumdTipoDiarioAnalitica = Analitico
        daTipoDiarioAnalitica = Analitico
        enumdTipoDiarioConsolidacion = Consolidacion
        tdExportacion = Exportacion
        TypeConsolidacionAnalitico = ConsolidacionAnalitico
        dTipoDiarioEliminacion = Eliminacion
        enumdTipoDiarioEliminacion = Eliminacion
        enumdTipoDiarioAperturaCierre = 7
        enumdTipoDiarioPresupuestario = 8
        enumBloqueados = 9
        enumPrevias = 10
        enumVarias = 11
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumfcbiOrigen
        Compra
        Venta
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumfccEstado
        fccNoContabilizado
        fccContabilizado
        Pendiente = fccNoContabilizado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumfccTipoFactura
        fccNormal
        fccGasto
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumfclTipoGastoObra
        enumfclMaterial
        enumfclGastos
        enumfclVarios
        Material = enumfclMaterial
        OtroGasto = enumfclGastos
        Varios = enumfclVarios
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumfvcEstado
        fvcNoContabilizado
        fvcContabilizado
        enumfvcEstContabilizado = fvcContabilizado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumfvcFechaAlbaran
        fvcUltima
        fvcPrimera
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumfvcFechaOperacion
        Ninguno
        PrimerAlbaran
        UltimoAlbaran
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumfvcTipoFactura
        fvcNormal
        fvcAnticipo
        fvcFinal
        Rectificativa = 3
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumfvlEstadoComision
        fvlNoLiquidado
        fvlLiquidado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' ogcFacturado is 1 and ogcNoFacturado is 0, so an unset field reads as not invoiced. A
    ''' Boolean True converts to -1, not 1.
    ''' </summary>
    Public Enum enumgcFacturado
        ogcFacturado = 1
        ogcNoFacturado = 0
        enumgcFacturado = ogcFacturado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' ogcPagado is 1 and ogcNoPagado is 0, so an unset field reads as not paid. A Boolean True
    ''' converts to -1, not 1.
    ''' </summary>
    Public Enum enumgcPagado
        ogcPagado = 1
        ogcNoPagado = 0
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumiaAfectaFactura
        iaNegativo
        iaPositivo
        iaNoAfecta
        ' A rental incident that takes from or adds to the invoice.
        AfectaFactura_Restar = iaNegativo
        AfectaFactura_Sumar = iaPositivo
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enummcAgrupAlbaran
        mcCliente
        mcPedido
        Cliente = mcCliente
        Pedido = mcPedido
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enummcAgrupAlbaranObra
        mcCliente
        mcObra
        mcObraTrabajo
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enummcAgrupFactura
        mcCliente
        mcAlbaran
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enummcAgrupFacturaObra
        mcSinAgrupar
        mcCliente
        mcObra
        mcObraTrabajo
        mcObraPedidoClte
        SinAgrupar = mcSinAgrupar
        Cliente = mcCliente
        Obra = mcObra
        Trabajo = mcObraTrabajo
        PedidoCliente = mcObraPedidoClte
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enummcAgrupOT
        Cliente
        OT
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enummcAgrupOTObra
        mcCliente
        mcObra
        mcOrdenTrabajo
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enummcAgrupPedido
        mcCliente
        mcPrograma
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' omcFacturado is 1 and omcNoFacturado is 0, so the unset value is omcNoFacturado.
    ''' </summary>
    Public Enum enummcFacturado
        omcFacturado = 1
        omcNoFacturado = 0
        enummcFacturado = omcFacturado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enummcPeriodoFacturacion
        mcDiaria
        mcSemanal
        mcQuincenal
        mcMensual
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enummcTipoFacturacion
        mcGeneral
        mcAutoFacturacion
        ' The till's (019) name for the ordinary invoicing.
        General = mcGeneral
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enummcoAgrupFacturaVto
        mcoSinAgrupar
        mcoClienteFechaVto
        mcoObraCliente
        mcoObraTrabajo
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enummpAgrupAlbaran
        mpProveedor
        mpPedido
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enummpAgrupFactura
        mpProveedor
        mpAlbaran
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enummpTipoFacturacion
        mpGeneral
        mpAutoFacturacion
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumoOplvEstadoVto
        OplvNoFacturado
        OplvFacturado
        OplvTodos
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumocEstado
        ocProyectado
        ocComenzado
        ocTerminado
        ' A project being drawn up (a draft, a model), and a closed one.
        Presupuesto = ocProyectado
        ocBorrador = ocProyectado
        enumClosed = ocTerminado
        ' The projects screen's (044) closed project.
        ocEstadoCerrado = ocTerminado
        ocEstadoCerrada = ocTerminado
        ' The projects screens' (044) inactive project or task: no state of these is inactive (a project
        ' takes hours from its first state on), so the value lies below them all.
        Inactivo = -1
        ' The rental screen's (003) names: a contract pending (not started), closed, finished, and one whose income is expected (closed to changes).
        Pendiente = ocProyectado
        Cerrado = ocTerminado
        ocEstadoTerminado = ocTerminado
        IngresoPrevisto = ocTerminado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumocEstadoFactura
        ocNoFacturado
        ocParcFacturado
        ocFacturado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumocFilterOptions
        ocMyProjects
        ocAllProjects
        ' The weekly work bonuses' (044) names: only my projects, all of them.
        SoloMis = ocMyProjects
        Todos = ocAllProjects
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumocSegurosTipoImporte
        ocImporteNeto
        ocImporteBruto
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumocdEstadoCliente
        ecPendiente
        ecActualizado
        Pendiente = ecPendiente
        SinActualizar = ecPendiente
        Actualizado = ecActualizado
        ActualizadoCorrectamente = ecActualizado
        EstaActualizado = ecActualizado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumocdEstadoCompraVenta
        ecvPendiente
        ecvLanzado
        SinGestion = ecvPendiente
        Pendiente = ecvLanzado
        Completado = 2
        ActualizadoCorrectamente = Completado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumocenEstado
        ocenPendiente
        ocenTerminado
        Pendiente = ocenPendiente ' the projects screen's (044) name
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumocenEstadoFactura
        ocenNoFacturado
        ocenFacturado
        NoFacturada = ocenNoFacturado ' the projects screen's (044) name
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumofEstado
        ofePlanificada
        ofeProgramada
        ofeLanzada
        ofeIniciada
        ofeTerminada
        ofeOfAnulada
        ' The production part's names (081): a new or planned order, then released, started, ended,
        ' cancelled (0 to 5); an order left pending by a change of its route, reserved (its first report
        ' not yet dated), revised, suspended, made, regularised and closed follow.
        Planificada = ofePlanificada
        Planificado = ofePlanificada
        Programada = ofeProgramada
        Lanzada = ofeLanzada
        Iniciada = ofeIniciada
        Terminada = ofeTerminada
        Anulada = ofeOfAnulada
        Pendiente = 6
        Reservada = 7
        Revisada = 8
        Suspendida = 9
        Fabricada = 10
        Regularizada = 11
        Cerrada = 12
        ' The work order screens' names (045): a new order (PorEmpezar, Propuesta), the state lists of
        ' the factory situation queries, one started and partly made, one made or ended, one stopped.
        PorEmpezar = ofePlanificada
        Propuesta = ofePlanificada
        EnumOFPlanificada = ofePlanificada
        EnumOFNoIniciada = ofeProgramada
        EnumOFLanzada = ofeLanzada
        EnumOFEnProceso = ofeIniciada
        EnCurso = ofeIniciada
        ParcialmenteTerminada = ofeIniciada
        Terminado = ofeTerminada
        Finalizada = ofeTerminada
        enumOFFinalizada = ofeTerminada
        enumfabCancelado = ofeOfAnulada
        Parada = Suspendida
        OFFabricada = Fabricada
        ' The work-order viewer's names (062): an order ended, one in progress, one whose dates wait to be planned again.
        enumofTerminado = ofeTerminada
        EnEjecucion = ofeIniciada
        Pendiente_Planificar = Pendiente
        ' The winery's factory situation (005 CISituacionFabrica): an order started, one released to
        ' production, one whose series are assigned (made, so no longer active).
        EnProceso = ofeIniciada
        EnProduccion = ofeLanzada
        SeriesAsignadas = ofeTerminada
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumofOrigen
        orManual
        orSolicitud
        orObras
        orMantenimiento
        ' The purchase offer processes also name the origins: a manual offer (of unknown origin),
        ' one from requests, one from maintenance, and one copied from other offers.
        Manual = 0
        Desconocido = 0
        Solicitudes = 1
        Mantenimiento = 3
        OfertaCompras = 4
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Numbered 1 and 2. The value 0 is not a member.
    ''' </summary>
    Public Enum enumofParametrosEntrada
        ofeUltimaOperacion = 1
        ofeOfCompleta = 2
        ' The production part's names: finished goods enter with each report of the last operation
        ' (1), or once the order is complete (2); an article with a second unit or serial numbers
        ' enters only with its quantities defined (3).
        EntradaPorParte = ofeUltimaOperacion
        EntradaPorOF = ofeOfCompleta
        ObligatorioDefinirCantidades = 3
        pEntUnidUdFab = 3
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Numbered 1 to 5. The value 0 is not a member.
    ''' </summary>
    Public Enum enumofParametrosSalida
        ofsPrimeraOperacion = 1
        ofsUltimaOperacion = 2
        ofsOperacionEstructura = 3
        ofsValeMaterial = 4
        ofsOfCompleta = 5
        ' The production part's names: material leaves with the first operation, the last one, each
        ' report, or the first operation of a complete order.
        SalidaPrimeraOperacion = ofsPrimeraOperacion
        SalidaUltimaOperacion = ofsUltimaOperacion
        SalidaMaterialConParteControl = ofsOperacionEstructura
        SalidaPrimeraOperacionConLoteCompleto = ofsOfCompleta
        ' The material voucher's name (045) for components issued through a voucher.
        Material = ofsValeMaterial
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumofTipoControlEstructura
        ofTodos
        ofDescuentoMateriales
        ofProductoTerminado
        ' The structure control query's names (045): every line, those with a stock movement, those
        ' still without one.
        All = ofTodos
        Movimientos = ofDescuentoMateriales
        PendienteMovimentar = ofProductoTerminado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumofoTipoOrigen
        ofoPedidoVenta
        ofoStockPuntoPedido
        ofoExplosionOrden
        ofoPrevisionVenta
        ofoObra
        ofoMantenimiento
        ofoPrograma
        ofoSolicitudTransferencia
        ' The production part's names of a work order's origin: a sales order, the planning (MRP), a
        ' project, maintenance, and (new) a commercial campaign, a consumption query, a direct order,
        ' a budget.
        ofPedido = ofoPedidoVenta
        ' The reorder point's orders (048): made from the stock below its reorder point.
        Planificador = ofoStockPuntoPedido
        ofPreviaMRP = ofoExplosionOrden
        ofObra = ofoObra
        ofMantenimiento = ofoMantenimiento
        ofCampaniaComercial = 8
        ofConsultaConsumo = 9
        ofDirecta = 10
        ofPresupuesto = 11
        ' The work order screens' names (045) of an origin: a sales order, another order (its
        ' components), the stock (a warehouse), a forecast, a project, a work order of maintenance,
        ' a programme and a transfer request.
        Pedido = ofoPedidoVenta
        ofoPedido = ofoPedidoVenta
        ofoAlmacen = ofoStockPuntoPedido
        Orden = ofoExplosionOrden
        ofoOrden = ofoExplosionOrden
        Componentes = ofoExplosionOrden
        Prevision = ofoPrevisionVenta
        ofoPrevision = ofoPrevisionVenta
        Obra = ofoObra
        OT = ofoMantenimiento
        ofoOT = ofoMantenimiento
        Programa = ofoPrograma
        ofoProgramaFabricacion = ofoPrograma
        SolicitudTransferencia = ofoSolicitudTransferencia
        ofoSolicitudTrabajo = ofoSolicitudTransferencia
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumogEstadoFactura
        ogNoFacturado
        ogFacturado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Starts at 1, so ogPorPartes is 2 and an unset field holds 0, which names no member.
    ''' </summary>
    Public Enum enumogTipoFacturacion
        ogPorVencimientos = 1
        ogPorPartes
        ' An expense billed against its delivery notes (by parts).
        FacturarContraAlbaran = ogPorPartes
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Numbered 1 to 3. The value 0 is not a member.
    ''' </summary>
    Public Enum enumomACalculoRiesgoCliente
        omANoCalculoRiesgo = 1
        omACalculoRiesgoPorObra
        omACalculoRiesgoPorCliente
        ' The rental invoicing's risk check: none, per client, per project (a job's project).
        Desactivado = omANoCalculoRiesgo
        PorOT = omACalculoRiesgoPorObra
        Trabajo = omACalculoRiesgoPorObra
        PorCliente = omACalculoRiesgoPorCliente
        ' ... and the customers' risk query's (115) recalculation: the risk analysis of each
        ' customer, in the layout of tbClienteAnalisisRiesgo.
        TodosClientes = omACalculoRiesgoPorObra
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Numbered 1 to 3. The value 0 is not a member.
    ''' </summary>
    Public Enum enumomATipoFacturacionAlquiler
        omAPorVencimientos = 1
        omAPorExpedicion
        omAPorAlquiler
        omTFAExpedicion = omAPorExpedicion
        omTFAAlquiler = omAPorAlquiler
        ' The rental screen's (003) names: billed per work (its due dates), billed by periods (the rental).
        PorTrabajos = omAPorVencimientos
        PorPeriodos = omAPorAlquiler
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumomEstado
        omPendiente
        omServido
        omParcServido
        ' A material line just entered (nothing served), consumed, in progress.
        omIntroducido = omPendiente
        omEstadoNoConsumido = omPendiente
        omEstadoConsumido = omServido
        omEstadoEnProceso = omParcServido
        ' The projects screen's (044) material line not yet committed (pending).
        Sincomprometer = omPendiente
        ' The rental screen's (003) material line in process.
        EnProceso = omParcServido
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' omFacturado is 1 and omParcFacturado is 2. enumocEstadoFactura, enumavlEstadoFactura and
    ''' enumotEstadoFactura use 1 for partly and 2 for fully invoiced, so convert between them by
    ''' name, not by number.
    ''' </summary>
    Public Enum enumomEstadoFactura
        omNoFacturado
        omFacturado
        omParcFacturado
        sinFacturar = omNoFacturado ' the projects screen's (044) name
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumomTipoFacturacion
        omPorCantidad
        omPorVencimientos
        omPorExpedicion
        ' Material billed as it is shipped (also a consignment once its job is accepted).
        omExpedible = omPorExpedicion
        Consignacion_Trabajo_Aceptado = omPorExpedicion
        ' The projects screen's (044) material billed by milestones (due dates).
        HitosdeFacturacion = omPorVencimientos
        Hitos_de_Facturacion = omPorVencimientos
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumomcActualizado
        omcNoActualizado
        omcActualizado
        omcSinGestion
        omcParcActualizado
        NoActualizado = omcNoActualizado
        Actualizado = omcActualizado
        NoGestionaStock = omcSinGestion
        Parcial = omcParcActualizado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumomcTipoMaterial
        omcAlmacen
        omcPedidoCompra
        omcMaterial = omcAlmacen
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumomodEstado
        omodPendiente
        omodTerminado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumomodEstadoFactura
        omodNoFacturado
        omodFacturado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Starts at 1, so omodPorHoras is 2 and 0 names no member.
    ''' </summary>
    Public Enum enumomodTipoFacturacion
        omodPorVencimientos = 1
        omodPorHoras
        Hora = omodPorHoras
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumopcEstado
        opcPresupuestado
        opcAceptado
        opcRechazado
        ' A budget's states under the names the budget rules use.
        Presupuesto = opcPresupuestado
        EstadoPendiente = opcPresupuestado
        EstadoAceptado = opcAceptado
        ObraPresupCabeceraACEPTADO = opcAceptado
        EstadoRechazado = opcRechazado
        ' The project budgets screen's (042) names for the two closed states, on which it locks the
        ' budget, its grids and its actions: accepted (closed, confirmed, approved, done, validated,
        ' final, invoiced) and rejected (cancelled, obsolete, provisional, sent).
        Cerrado = opcAceptado
        Aceptado = opcAceptado
        Confirmado = opcAceptado
        enumEstAprobado = opcAceptado
        enumEstRealizado = opcAceptado
        Validado = opcAceptado
        Definitivo = opcAceptado
        cteFacturado = opcAceptado
        Cancelado = opcRechazado
        Obsoleto = opcRechazado
        Provisional = opcRechazado
        cteEnviado = opcRechazado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumoplEstado
        oplNoVendido
        oplReservado
        oplVendido
        oplVinculado
        ' A promotion's unit free to sell, or held back.
        oplDisponible = oplNoVendido
        oplbloqueado = oplReservado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Uses the same member names and numbers, 0 to 3, as enumottfCadencia.
    ''' </summary>
    Public Enum enumoptvCadencia
        ottfDia
        ottfSemana
        ottfMes
        ottfAño
        cad_Dias = ottfDia
        cad_Semana = ottfSemana
        cad_Meses = ottfMes
        cad_Years = ottfAño
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumoptvTipoFactura
        optvNormal
        optvAnticipo
        optvFinal
        ' The promotions' names (043): an ordinary invoice of a due date (Factura, Venta), an advance
        ' invoiced on account of the unit (AnticipoFactObra) and the unit's final invoice, which takes
        ' its advances (Final, Anticipos).
        Factura = optvNormal
        Venta = optvNormal
        AnticipoFactObra = optvAnticipo
        Final = optvFinal
        Anticipos = optvFinal
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' The values put red in the low byte (255 = &amp;HFF) and blue in the third byte (16711680 =
    ''' &amp;HFF0000), the OLE/Win32 colour order. ColorTranslator.FromOle reads them in this order.
    ''' Color.FromArgb would swap red and blue and leave the alpha at 0.
    ''' </summary>
    Public Enum enumorColor
        orBlanco = 16777215
        orRojo = 255
        orAzul = 16711680
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumorTiempo
        ortDias
        ortHoras
        ortMinutos
        ortSegundos
        ' The operation screens' names.
        Dias = ortDias
        Horas = ortHoras
        Minutos = ortMinutos
        Segundos = ortSegundos
        ' The maintenance part's names; Unidades prices planned lines per unit rather than per time.
        Dia = ortDias
        Hora = ortHoras
        Minuto = ortMinutos
        Segundo = ortSegundos
        Unidades = 4
        ' The production part's name of the day.
        orDia = ortDias
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumotEstado
        otPendiente
        otPlanificado
        otComenzado
        otTerminado
        ' A job's states under the names the project rules use: pending (an offer or order of a
        ' rental), estimated (from a budget), in force (a model), executed.
        Pendiente = otPendiente
        EstadoPendiente = otPendiente
        Oferta_Pedido = otPendiente
        Estimado = otPlanificado
        Vigente = otComenzado
        Estado_Ejecutado = otTerminado
        ' The projects screen's (044) names: a planned work, a finished (closed) one.
        Planificada = otPlanificado
        Finalizada = otTerminado
        otEstadoCerrado = otTerminado
        ocEstadoCerrado = otTerminado
        ' The projects screens' (044) inactive work (no state of a work is: the value lies below them
        ' all), a definitive one and one in processing (finished: its analytics read-only).
        Inactivo = -1
        otDefinitivo = otTerminado
        otEstadoEnTramitacion = otTerminado
        ' The rental screen's (003) finished work order (Fresado: its material read-only), and a finished one.
        Fresado = otTerminado
        otEstadoTerminado = otTerminado
        ' The vineyards' works query's (005) finished work.
        Terminado = otTerminado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumotEstadoFactura
        otNoFacturado
        otParcFacturado
        otFacturado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumotFacturable
        otNoFacturable
        otFacturable
        NoFacturable = otNoFacturable
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Numbered 1 to 4. The value 0 is not a member.
    ''' </summary>
    Public Enum enumotTipoFacturacion
        otfPorVencimientos = 1
        otfPorConceptos
        otfPorUdsObra
        otfPorAlquiler
        ' A job's billing under the names the project rules use: not billed (nothing to bill), billed
        ' through its criteria (concepts), a construction company's work units, a rental's prices and
        ' material; against tasks and hours, billable by its own lines, and an amount worked out
        ' automatically from the approved amounts.
        SinFacturar = 0
        enumotNoHayQueFacturar = 0
        enumotImpDesdeCriterios = otfPorConceptos
        GestionConstructora = otfPorUdsObra
        PreciosYMaterialesAlquiler = otfPorAlquiler
        Hora = 5
        tfContraTareasHoras = 5
        Facturable = 6
        enumotImpAutomatico = 7
        ' The projects screen's (044) names: not billable, billed by its concepts, by milestones (due dates).
        NoFacturable = SinFacturar
        porConcepto = otfPorConceptos
        FacturaPorconceptos = otfPorConceptos
        HitosdeFacturacion = otfPorVencimientos
        ' The projects screen's (044) closed-price work (billed by its due dates), a work budgeted by its
        ' concepts, and one billed through certifications (a construction company's work units).
        Precio_cerrado = otfPorVencimientos
        Presupuestable = otfPorConceptos
        E7_Certificacion = otfPorUdsObra
        ' The rental screen's (003) work billed by its material (the rental's prices and material).
        TipoMaterial = otfPorAlquiler
        ' The vineyard projects' screen (005): a job billed by its milestones (due dates).
        PorHitosFacturacion = otfPorVencimientos
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumotTipoObra
        otInterna
        otExterna
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumotaEstado
        otaPlanificada
        otaComenzada
        otaTerminada
        ' A task not started (no state), pending, carried out.
        sinEstado = otaPlanificada
        Pendiente = otaPlanificada
        Realizada = otaTerminada
        Finalizada = otaTerminada
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumotaPrioridad
        otaBaja
        otaMedia
        otaAlta
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' otfFacturado is 1 and otfNoFacturado is 0, declared in that order. The unset value is
    ''' otfNoFacturado.
    ''' </summary>
    Public Enum enumotfEstado
        otfFacturado = 1
        otfNoFacturado = 0
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumotfEstadoCIVtos
        otfvNoFacturado
        otfvFacturado
        otfvTodos
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumotfTipoFactura
        otfVencimientos
        otfHorasMOD
        otfGastos
        otfAlquiler
        otfMateriales
        otfOrdenesTrabajo
        otfAlbaranes
        enumotfMOD = otfHorasMOD
        enumotfGastos = otfGastos
        enumotfAlquiler = otfAlquiler
        enumotfMaterial = otfMateriales
        enumotfTaller = otfOrdenesTrabajo
        enumotfVentas = otfAlbaranes
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumotoTipoVer
        tpVerHoras
        tpVerOperarios
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' otpComenzado is 1 and otpPlanificado is 2, the reverse of enumotEstado, where otPlanificado
    ''' is 1 and otComenzado is 2. Compare or convert these two by name.
    ''' </summary>
    Public Enum enumotpEstado
        otpPendiente
        otpComenzado
        otpPlanificado
        otpTerminado
        Terminado = otpTerminado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumottfCadencia
        ottfDia
        ottfSemana
        ottfMes
        ottfAño
        ' The promotion model's (043) default cadence: days counted from the start date.
        Fecha = ottfDia
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumottfClaseVencimiento
        ottfMaterial
        ottfMod
        ottfCentro
        ottfGasto
        ottfVarios
        ottfTrabajo
        ' The line a billing entry comes from, under the entity names and the short names.
        ObraMaterial = ottfMaterial
        ObraMOD = ottfMod
        ObraCentro = ottfCentro
        ObraGasto = ottfGasto
        ObraVarios = ottfVarios
        ObraTrabajo = ottfTrabajo
        enumMaterial = ottfMaterial
        enumMOD = ottfMod
        enumCentro = ottfCentro
        enumGasto = ottfGasto
        enummfVarios = ottfVarios
        enumInterno = ottfTrabajo
        ' The projects screen's (044) names of the due dates' classes.
        Materiales = ottfMaterial
        ManoObra = ottfMod
        Centros = ottfCentro
        GastosViaje = ottfGasto
        Varios = ottfVarios
        ' The rental screen's (003) due dates of a rented material line.
        Alquiler = ottfMaterial
        ' ... and the vineyard projects' screen (005): labour and expenses.
        [MOD] = ottfMod
        Gastos = ottfGasto
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' ImporteTrabajo is 0 and SobreUltimoImporteGenerado is 2, so the value 1 has no member.
    ''' </summary>
    Public Enum enumottfCriterioGeneracion
        ImporteTrabajo
        SobreUltimoImporteGenerado = 2
        ' Put the job's amount in the due date, or what is left after the last one generated.
        NoGenerarVtoFue = ImporteTrabajo
        GenerarVtoPostCierre = SobreUltimoImporteGenerado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumovEstadoFactura
        ovNoFacturado
        ovFacturado
    End Enum
End Namespace
Namespace Cyrinex.Expertis.Business.BusinessEnum
    Public Enum enumpaBaseCalculoLeasing
        EnumpaBaseBCNoNominal
        EnumpaBCNominal
    End Enum
End Namespace
