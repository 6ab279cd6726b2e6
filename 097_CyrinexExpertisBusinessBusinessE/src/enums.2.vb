Option Strict On
Namespace Cyrinex.Expertis.Business.BusinessEnum

    Public Enum enumpaContadorFecha
       Contador
       Fecha
    End Enum

    Public Enum optaTipoDtos
        optaDtoGeneral
        optaDtoPorTipo
        optaDtoPorFamilia
    End Enum

    Public Enum otaTipoDtos
        otaDtoGeneral
        otaDtoPorTipo
        otaDtoPorTipoFamilia
        Condiciones = otaDtoGeneral
        Tipo = otaDtoPorTipo
        Familia = otaDtoPorTipoFamilia
        ' The rental screen's (003) discount line of every type and family (TODOS).
        TODOS = otaDtoGeneral
    End Enum

    Public Enum otaTipoSeguros
        otaSegGeneral
        otaSegArticulo
        otaSegPorTipo
        otaSegPorTipoFamilia
        Condiciones = otaSegGeneral
        Articulo = otaSegArticulo
        Tipo = otaSegPorTipo
        Familia = otaSegPorTipoFamilia
        ' The rental screen's (003) names: a line of one article (Cantidad), the general one (Default).
        Cantidad = otaSegArticulo
        [Default] = otaSegGeneral
    End Enum

    Public Enum optaTipo
        optaPrecioArticulo
        optaDescuentoPorFamilia
        optaPorcentajeSeguro
    End Enum

    Public Enum otaTipo
        otaPrecioArticulo
        otaDescuentoPorFamilia
        otaPorcentajeSeguro
        otaTarifa
        otaExcesoContadores
        ' The rental tariff lines' kinds under the names the tariff rules use.
        Articulo = otaPrecioArticulo
        Dtos = otaDescuentoPorFamilia
        Seguros = otaPorcentajeSeguro
        Tarifa = otaTarifa
        ExcesosContadores = otaExcesoContadores
    End Enum

    Public Enum otaTipoCalcSeg
        Porcentaje
        ImporteFijo
        PrecioUdFactAlquiler
        PorcentajeValor = Porcentaje
        ValorFijo = ImporteFijo
        ValorFactAlquiler = PrecioUdFactAlquiler
    End Enum

    Public Enum opccEstadoCivil
        opccSoltero
        opccSoltera
        opccCasado
        opccCasada
        opccSeparado
        opccSeparada
        opccDivorciado
        opccDivorciada
        opccViudo
        opccViuda
        opccOtros
    End Enum

    Public Enum opccRegimen
        opccGananciales
        opccSepBienes
        ''' <summary>
        ''' opccOtros is 2 here but 10 in opccEstadoCivil, so the two members share a name but not a
        ''' value.
        ''' </summary>
        opccOtros
    End Enum

    Public Enum enumpceEstado
        pcePresupuestado
        pceAceptado
        pceRechazado
    End Enum


    Public Enum enumpceTipoCoste
        pceSimulacion
        pcePresupuesto
        cReal = pceSimulacion : cTeórico = pcePresupuesto : Simulado = pceSimulacion : Estimado = pcePresupuesto
    End Enum

    Public Enum enumpceFuente
        pceArticulo
        pcePreSim
        Articulos = pceArticulo : PresupuestoSimulacion = pcePreSim
    End Enum

    Public Enum enumstdCriterioValoracion
        stdPrecioEstandar
        stdCritValArticulo
    End Enum

    Public Enum enumstdUdTiempo
        Dias
        Horas
        Minutos
        Segundos
        ' The operation screens' name for the hour.
        UDHora = Horas
        ' The production part's names (one unit each, as the routes' time units).
        Dia = Dias
        Hora = Horas
        Minuto = Minutos
        Segundo = Segundos
        odTMD = Dias
        odTMH = Horas
        odTMI = Minutos
        odTMS = Segundos
        ' The maintenance work reports' name for the hour (041).
        enumUDTiempoHora = Horas
    End Enum

    Public Enum enumplEstadoLinea
        plNoConfirmada
        plConfirmada
    End Enum

    Public Enum enumtoTipoOT
        Correctivo
        Preventivo
        PREVENTIVAS = 1
        Inversiones
        Control
        Resto
    End Enum

    Public Enum enumtcdiTipoCoste
        tcdiDirecto
        tcdiIndirecto
        enumCoste_Directo = tcdiDirecto ' the projects screen's (044) direct cost
    End Enum

    Public Enum enumtcfvTipoCoste
        tcfvFijo
        tcfvVariable
    End Enum

    Public Enum enumtfSexo
        tfHombre
        tfMujer
    End Enum

    Public Enum enumtfEstadoCivil
        tfSoltero
        tfCasado
        tfDivorciado
        tfViudo
    End Enum

    ''' <summary>
    ''' Values run -2, -1, 0, 1, so the two negative results sit below zero and an unset variable
    ''' reads as stkRCError (0) rather than as success.
    ''' </summary>
    Public Enum enumstkResultadoCierre
        stkRCPrecioCeroNegativo = -2
        stkRCStockNegativo
        stkRCError
        stkRCPasoTerminado
        ' The inventory closing screens' (014) names of the proposal's results.
        [Error] = stkRCError
        CorrectoPropuesta = stkRCPasoTerminado
        NegStockFisico = stkRCStockNegativo
        NegPrecio = stkRCPrecioCeroNegativo
    End Enum

    Public Enum enumpclEstado
        pclpedido
        pclparcservido
        pclservido
        pclCerrado
        ' The availability screen's name for a line closed before it was received in full.
        Anulado = pclCerrado
        ' The sales order screen's (047) names for its line states partly served and served (same values).
        enumpvlEstadoParcialmenteServido = pclparcservido
        enumpvlEstadoServido = pclservido
        ' The order receipt screen's (214) names: an order issued or sent (nothing received yet),
        ' partly received, and closed.
        Emitido = pclpedido
        Enviado = pclpedido
        Recibido = pclparcservido
        Cerrado = pclCerrado
        ' The purchase order screen's (046) names: a new line pending (PdPdte), a line received in full
        ' (lnpServido), a line still open to price updates, ordered with nothing received
        ' (pclActualizacionPrecio), and a line given up (pclPerdida), closed.
        PdPdte = pclpedido
        lnpServido = pclservido
        pclActualizacionPrecio = pclpedido
        pclPerdida = pclCerrado
        ' The subcontracting query's (058) name for a line being received (partly received).
        EstadoEnCurso = pclparcservido
    End Enum

    Public Enum enumpvlEstado
        pvlPedido
        pvlParcServido
        pvlServido
        pvlCerrado
        ' The scheduler viewer's names: an order line still to serve, and one still a quote.
        Pedido = pvlPedido
        Presupuesto = 4
        ' The availability screen's name for a line served in full.
        Servido = pvlServido
        ' The POS orders query's names: a line attended (served) and one cancelled (closed).
        Atendido = pvlServido
        Anulado = pvlCerrado
        ' The sales order screen's (047) names: a line partly served or served in full, and the lines still open (pending, not processed).
        pvlParcialmenteServido = pvlParcServido
        ParcialEntregado = pvlParcServido
        Finalizada = pvlServido
        enumpvlEstadoPendienteAprobación = pvlPedido
        enumpvlEstadoSinTramitar = pvlPedido
        PvlPendiente = pvlPedido
        Pendiente = pvlPedido ' the EDI order detail's (035) name of a line still open
    End Enum

    Public Enum enumpvcEstado
        pvcPrograma
        pvcPedido
    End Enum

    Public Enum enumpvcPrioridad
        pvcBaja
        pvcMedia
        pvcAlta
        ' The production planning's (079) name for the priority of the orders it creates: the
        ' normal one.
        Y = pvcMedia
        ' ... and the reorder point's (048).
        PrioridadNormal = pvcMedia
    End Enum

    Public Enum enumtaTipoAnalitica
        Diario
        AsientoPredeterminado
        AsientoNuevo
        Cabecera = 0
        CentrodeCoste = 0
        Lineas = 1
        Orden = 1
        CabeceraLineas = 2
        ' Names the journal screens (023) use for these members.
        taTipoAnalitica = AsientoPredeterminado
        Contabilidad = AsientoPredeterminado
        taEmpresa = Diario
        gntaAnaliticaCC = Diario
        Consolidacion = Diario
        tacFuturo = Diario
        daTodos = Diario
        Cta = Diario
        tacPPIngreso = Diario
        General = Diario
        Libre = AsientoNuevo
        CInventarioAnalitica = AsientoNuevo ' The stock regularisation's simulated entry (014).
        Analitica = AsientoNuevo
    End Enum

    Public Enum enumtbTipo
        AcumulaSaldo
        SumaSaldoDeIdentificador
        Texto
        AcumulaSaldoPositivo
        Interrogante
        AcumulaSaldoDebe
        AcumulaSaldoHaber
        MuestraDetalle
        AcumulaSaldoPatrimonio
        ImporteCambioPatrimonio
        SumaSaldoDeIdentificadorPatrim
        Ninguno = 0
        Cabecera = 2
        tbPas = 3
        tbDebe = 5
        tbHaber = 6
        tbSaldoCuentaPatrimonio = 8
        tpCuStrSaldos = 11
        tpCuenta = 12
        tpSubCuenta = 13
        tpSubGrupo = 14
        tpTextoDetalleTotalizado = 15
        tpSaldoTotalizado = 16
        tpSaldoReglas = 17
        tpTextoTotalizador = 18
        tpSumatoriaTotalizador = 19
    End Enum

    Public Enum enumstkValoracionFIFO
        stkVFOrdenarPorFecha
        stkVFOrdenarPorMvto
        ' The project price update's names: the entries ordered by date (the valued stock), or by
        ' movement (the last entries).
        ConValoracion = stkVFOrdenarPorFecha
        SinValoracion = stkVFOrdenarPorMvto
    End Enum

    Public Enum enumtaValoracion
        taPrecioEstandar
        taPrecioFIFOFecha
        taPrecioFIFOMvto
        taPrecioMedio
        taPrecioUltCompra
        ' The item type screen's names: the default criterion (Inventario, the standard price)
        ' and the frozen average value.
        Inventario = taPrecioEstandar
        Valor_medio__Congelado_ = taPrecioMedio
        ' The stock price update's name for the standard price.
        PrecioEstandar = taPrecioEstandar
        ' The inventory closing screens' (014) names: the closing grid, its movement detail and the new criterion dialog; None: no criterion chosen.
        ActualAvg = taPrecioEstandar
        StockFIFO = taPrecioFIFOFecha
        FIFO = taPrecioFIFOMvto
        PrecioMedio = taPrecioMedio
        UltimoPrecio = taPrecioUltCompra
        None = -1
        Estandar = taPrecioEstandar
        FIFOFecha = taPrecioFIFOFecha
        FIFOMvto = taPrecioFIFOMvto
        Ultimo = taPrecioUltCompra
        taCosteNormal = taPrecioEstandar
        taFIFO = taPrecioFIFOFecha
        taLIFO = taPrecioFIFOMvto
        taPrecioMedioPonderado = taPrecioMedio
        taManual = taPrecioUltCompra
    End Enum

    ''' <summary>
    ''' Numbering starts at 1, so the default value 0 of an unset variable matches no member.
    ''' </summary>
    Public Enum enumtaValoracionSalidas
        taRecalcular = 1
        taMantenerPrecio = 2
        ' No choice made (the item type screen).
        Ninguno = 0
        ' The quotes' article registration (200): valued again from the start.
        Inicio = taRecalcular
    End Enum

    ''' <summary>
    ''' Values here differ from enumtaValoracion for the same names (taPrecioFIFOFecha is 0 here and
    ''' 1 there), so convert between the two by name, not by integer.
    ''' </summary>
    Public Enum enumtaValoracionDetalle
        taPrecioFIFOFecha
        taPrecioFIFOMvto
        taPrecioMedio
        taPrecioStockFecha
        ' The inventory closing screens' (014) names of the detail views (Inventario: the stock at the date).
        FIFOFecha = taPrecioFIFOFecha
        FIFOMvto = taPrecioFIFOMvto
        PrecioMedio = taPrecioMedio
        StockFecha = taPrecioStockFecha
        Inventario = taPrecioStockFecha
    End Enum

    Public Enum enumpdTipoDireccion
        pdDireccionPedido
        pdDireccionFactura
        pdDireccionPago
        ' The purchase programme screen's (194) name of an order address.
        Direccion = pdDireccionPedido
    End Enum

    ''' <summary>
    ''' scNinguno is -1, so an unset variable defaults to scSolicitado (0), not to scNinguno.
    ''' </summary>
    Public Enum enumscEstado
        scNinguno = -1
        scSolicitado
        scSolicitaOferta
        scPedido
        scDenegada
        scCerrada
        ' The purchase processes also name a request line's states: pending (new), quoted or
        ' ordered in part or whole (Tramitada), cancelled (denied) and closed.
        scEstPendiente = 0
        Tramitada = 1
        enumscEstTramitado = 1
        Cancelada = 3
        Cerrada = 4
        ' The request screens' names: a line not yet dealt with (Sgestionar), a closed one
        ' (Finalizado), and every state (TODOS, no filter).
        Sgestionar = 0
        Finalizado = 4
        TODOS = scNinguno
    End Enum

    Public Enum enumprtTipoParametro
        prtBoolean
        prtString
        prtDate
        prtInteger
        prtDouble
        prtEnumerado
        prtEntidad
        ' The parameters screen's names: yes/no, text, a number typed as text (DateTime), a
        ' decimal, a date, an enumeration's member and an entity's value (Tablas)...
        BooleanValue = prtBoolean
        [String] = prtString
        DateTime = prtInteger
        [Double] = prtDouble
        DateValue = prtDate
        Enumerado = prtEnumerado
        Tablas = prtEntidad
        ' ... and the parameters query's (a yes/no list, one-line texts, a long text, an
        ' enumeration, an advanced search).
        ltxSiNo = prtBoolean
        lgcLogico = prtBoolean
        ltxTexto = prtDate
        ltxTextoCorto = prtInteger
        lmnNumerico = prtDouble
        ltxTextoLargo = prtString
        ltxEnumerado = prtEnumerado
        ltxBusqAvanzada = prtEntidad
        ' ... and the questionnaire's question types (tbMaestroCuestion.TipoCuestion): yes/no
        ' (Valores), text, date, amount, a defined enumeration (Valores_Definidos, Enumerados), an
        ' entity's value, and a long text that no check applies to (Memo).
        Valores = prtBoolean
        Texto = prtString
        Fecha = prtDate
        Importe = prtDouble
        Valores_Definidos = prtEnumerado
        Enumerados = prtEnumerado
        Entidad = prtEntidad
        Memo = 7
        ' ... and the chart screens' (161) filter field types: yes/no, text, date, a whole number,
        ' an amount, an entity's value (chosen through an advanced search), an enumeration, and an
        ' hour, for which no filter box is offered.
        prtTipoLogico = prtBoolean
        prtLogico = prtBoolean
        prtTipoTexto = prtString
        prtTexto = prtString
        prtTipoFecha = prtDate
        prtFecha = prtDate
        prtTipoNumerico = prtInteger
        prtEntero = prtInteger
        prtTipoImporte = prtDouble
        prtMoneda = prtDouble
        prtTipoFormularioIcono = prtEntidad
        prtId = prtEntidad
        tpPorEntidad = prtEntidad
        tpPorEnumerado = prtEnumerado
        prtTipoHora = 8
        ' ... and the SII parameters dialog's (055 frmParametrosSII): yes/no, a number, a long text.
        prtSiNo = prtBoolean
        prtNumero = prtDouble
        prtMemo = Memo
    End Enum

    Public Enum enumrControlProduccion
        rNo
        rSi
        ' The route screens' name for always controlled.
        CPSiempre = rSi
        ' The production reports' name (045) for an operation whose reports are still to be made.
        Pendiente = rSi
    End Enum


    ''' <summary>
    ''' The first five members and MuestraDetalle have the same values as in enumtbTipo (0 to 4, and
    ''' 7). Values 5 and 6 are left unused because enumtbTipo gives them to AcumulaSaldoDebe and
    ''' AcumulaSaldoHaber.
    ''' </summary>
    Public Enum enumtbTipoDeclaracion
        AcumulaSaldo
        SumaSaldoDeIdentificador
        Texto
        AcumulaSaldoPositivo
        Interrogante
        ''' <summary>
        ''' Every later member counts up from 7: DatosPresentacion is 8, and so on up to EncodingXML
        ''' at 29. Inserting a member shifts all later values.
        ''' </summary>
        MuestraDetalle = 7
        DatosPresentacion
        DatosTablaGeneral
        Funcion
        Bucle
        Definicion
        Totales
        TotalesVista
        BucleVista
        EncabezadoXML
        RaizXML
        SubBucle
        SubBucleVista
        BucleVistaAtributoDAA
        SubBucleVistaAtributoDAA
        EncabezadoXMLAtributoDAA
        RaizXMLContenido
        EncabezadoXMLContenido
        BucleDatosAnterior
        DefinicionAtributoDAA
        DefinicionAtributoXML
        BucleXMLInfinito
        EncodingXML
        ' The file models' row types (072 Ficheros) follow from 30 on, in this order; the seeded
        ' layouts store them by number (Contenido 52, Tabla 82, ValorBaseDatos 105).
        Alineacion
        BalContAnterior
        Bloque
        BucleEntidad
        BucleEstatico
        BucleEstaticoCalculado
        BucleFiltrado
        BucleRecordset
        BucleSQL
        BucleTabla
        BucleTablaFiltrado
        Cabecera
        Codigo
        CodigoActividad
        CodigoAuxiliar2
        CodigoAuxiliar3
        CodigoBalances
        CodigoBalancesSituacion
        CodigoMunicipio
        CodigoPresentacionModelo340
        Constante
        Consulta
        Contenido
        ContenidoXMLAtributo
        Dato
        DatoCalculado
        DatosIniciales
        DatosTablaGen
        Declaration
        Decode
        DefinicionEntidad
        Entidad
        ExpresionMatematica
        Fichero
        FicheroDinamico
        FicheroDinamicoEstructura
        Formato
        FormuladeConsulta
        Imagen
        Importe
        issConsultaSQL
        Longitud
        Modelo
        Nodo
        NodoDependiente
        NodoXML
        NumeroIdentificacionFiscal
        PeriodosLiquidacion
        Procedimiento
        ProcedimientoAlmacenado
        Relleno
        SQL
        Tabla
        TablaDinamica
        TablaDinamicaCascada
        TablaDinamicaEstructura
        TablaFija
        tbBucle
        tbBucleVista
        tbCodigoPostal
        tbCodigoProvincia
        tbDeclaracionExport
        tbDeclaracionImport
        tbDefinicionAtributoXML
        tbFichDefinición
        tbSubBucle
        tbSubBucleVista
        tbTipoBucleConsulta
        tbTipoCampoLiteral
        tbTipoFamilia
        tbTotales
        tbTotalesVista
        TextoEstatico
        TotalesCampo
        Validacion
        ValorBaseDatos
        ValorBaseDatosCodigoSQL
        ValorBucle
        ValorBucleModoEstructura
        Vista
        CampoExtra
        FileReceivers
        InvestmentLine
        Invoice
        LegalLiteral
        Linea
        LiteralesItems
        ReceiverSeq
        Selec
        TaxableAmount
    End Enum

    Public Enum enumtrTipoOperacion
        trInterna
        trExterna
        eOpeProduccionInterno = 0
        ' The route screens' names.
        Interna = trInterna
        Externa = trExterna
        ' The production part's names: an operation done in house, one subcontracted, and a
        ' machining operation, whose progress is what was sent (QEnviada).
        trOperacion = trInterna
        SubContratación = trExterna
        ' The work-order viewer's name (062) for a subcontracted operation.
        enumtrSubcontratada = trExterna
        Mecanizado = 2
        ' The work order screens' names (045): an operation done in house, and one made outside whose
        ' subcontracting can be followed (its follow-up icon and SEGSUB, 058).
        trInterno = trInterna
        Produccion = trExterna
        OPEscandallo = trExterna
    End Enum

    Public Enum enumtvcEstadoTransporte
        tvcEnCurso
        tvcCerrada
    End Enum

    Public Enum enumtrTiempo
        trtDias
        trtHoras
        trtMinutos
        trtSegundos
    End Enum

    Public Enum enumtpTipoPrevision
        tpPorArticulo
        tpPorCliente
        tpArticuloCliente
        tpZona
        tpClienteTipoFamiliaSubFamilia
        tpClienteTipoFamiliaSubFamiliaFormato
        ' The purchase planning's launch (048): forecasts by customer.
        tpTipoPrevisionCliente = tpPorCliente
        ' The production planning's launch (050): the finished items' forecasts, by item.
        Prevision = tpPorArticulo
        Terminados = tpPorArticulo
        ' The forecast screen's (051) names of these types.
        Articulo = tpPorArticulo
        Cliente = tpPorCliente
        ArticuloCliente = tpArticuloCliente
        ClienteArticulo = tpArticuloCliente
        Zona = tpZona
        ClienteTipoFamiliaSubFamilia = tpClienteTipoFamiliaSubFamilia
        DDiaClienteEspecifico = tpClienteTipoFamiliaSubFamilia
        DDiaTodosClientes = tpClienteTipoFamiliaSubFamiliaFormato
        ' The other forecast screen's (051 MntoPrevisionCTF) names, in the order of its cases.
        PrevDemandaClienteArtFam = tpPorArticulo
        PrevDemandaArticuloZona = tpPorCliente
        PrevDemandaTipoZona = tpArticuloCliente
        PrevDemandaTipoFam = tpZona
        PrevCliArtFormatoEnvase = tpClienteTipoFamiliaSubFamilia
        PrevDemandaCliFormatoEnvase = tpClienteTipoFamiliaSubFamiliaFormato
        Cliente_Articulo = tpArticuloCliente
        Cliente_Tipo_Familia_SubFamilia = tpClienteTipoFamiliaSubFamilia
        Formato_Envase = tpClienteTipoFamiliaSubFamiliaFormato
        FamiliaCliente = tpClienteTipoFamiliaSubFamilia
        FormatoEnvaseCliente = tpClienteTipoFamiliaSubFamiliaFormato
        ClienteSemana = tpPorCliente
        TotalSemanaArticulo = tpArticuloCliente
        ZonaSemana = tpZona
        TotalTipoArticuloCliente = tpClienteTipoFamiliaSubFamilia
        Previsionfam_cli = tpClienteTipoFamiliaSubFamiliaFormato
    End Enum

    Public Enum enumpcEstadoPrograma

        pcNoActivo
        pcActivo

    End Enum
    Public Enum enumtpmTipoMovimiento
        tpmInventario
        tpmOutput
        tpmInput
        Ajuste = 0
        Consumo = 1
        Entrada = 2
        TipoEntrada = 2
        ' The POS transfers: the exit from the source warehouse.
        Salida = tpmOutput
    End Enum

End Namespace
