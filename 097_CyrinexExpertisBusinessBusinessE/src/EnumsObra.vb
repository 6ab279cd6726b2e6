Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' Class of a project (tbObraCabecera.IDClase). A plain project is numbered by its counter; its
    ''' child projects take the parent's number with a suffix: C for the construction company's
    ''' control project (not billable), F for the fixed-price billing project. Contador is the model
    ''' project each project type keeps.
    ''' </summary>
    Public Enum enumClaseObra
        Proyecto = 0
        cConstructora = 1
        ProyectoHijoE3 = cConstructora
        cFijo = 2
        ProyectoHijoE2 = cFijo
        Contador = 4
        ' A vineyard's campaign project, copied from a model project (005 BdgFinca).
        Campaña = 3
        ' The projects screen's (044) copies: a control project, a billing one, a model (prototype).
        Control = cConstructora
        ParaControl = cConstructora
        FacturacionEmitida = cFijo
        FacturacionExterna = cFijo
        ObraPrototipo = Contador
    End Enum

    ''' <summary>
    ''' State of a certification (tbObraCertificacion.Estado): pending (open to changes and to
    ''' deletion) or accepted.
    ''' </summary>
    Public Enum enumEstadoCertificacion
        enCertPendiente = 0
        enCertAceptada = 1
        Abierta = enCertPendiente ' the projects screen's (044) open certification
        Anulada = enCertAceptada ' the projects screen's (044) certification closed to changes
    End Enum

    ''' <summary>
    ''' State a budget takes when a project is made from it: approved (the budget's accepted state).
    ''' </summary>
    Public Enum EnumObraPresupEstado
        Aprobado = enumopcEstado.opcAceptado
    End Enum

    ''' <summary>
    ''' Dates a predefined task's start and end are counted from: the project's or the job's start
    ''' or end.
    ''' </summary>
    Public Enum EnumFechasObraTrabajo
        cpInicioObra = 0
        cpFinObra = 1
        cpInicioTrabajo = 2
        cpFinTrabajo = 3
    End Enum

    ''' <summary>
    ''' What a budget's price update does: set the margin given, or act on the amounts (cells).
    ''' </summary>
    Public Enum enumActualizarPresupuesto
        eXCelulas = 0
        eMargen = 1
    End Enum

    ''' <summary>
    ''' What a project's price update of its lines acts on: the amounts, or the margin percentages.
    ''' </summary>
    Public Enum enumTipoAccionMargen
        importes = 0
        porcentajes = 1
    End Enum

    ''' <summary>
    ''' Where the price update of a material line takes the cost from: the budget of its material,
    ''' the budget given, the last purchase price, the average price, the FIFO value (its standard
    ''' or its last value), the supplier's tariff.
    ''' </summary>
    Public Enum enumOMPrecioCoste
        CosteDesdePresupuestoPorMaterial = 0
        CostePresupuesto = 1
        UltimoPrecioCompra = 2
        PrecioMedio = 3
        PrecioValorFIFO = 4
        PrecioValorUVFIFO = 5
        PrecioProveedor = 6
    End Enum

    ''' <summary>
    ''' Where the price update of a material line takes the sale price from: the client's
    ''' conditions, the tariff, the budget's sale price.
    ''' </summary>
    Public Enum enumOMPrecioVenta
        CondicionCliente = 0
        CondicionTarifa = 1
        PrecioVentaPresupuesto = 2
    End Enum

    ''' <summary>
    ''' Billing of a job whose amount is fixed, so that its own Facturable applies to its lines: the
    ''' jobs billed by due dates (enumotTipoFacturacion.otfPorVencimientos).
    ''' </summary>
    Public Enum enumObraTrabajoTipoFacturacion
        FijoSingular = enumotTipoFacturacion.otfPorVencimientos
    End Enum

    ''' <summary>
    ''' Level of a project representative's commission (tbObraRepresentante.Tipo): every article, one
    ''' article, an article type, a type and family, a type, family and subfamily.
    ''' </summary>
    Public Enum enumOrepComision
        [Global] = 0
        ArticuloTodos = 1
        Tipo = 2
        Familia = 3
        Subfamilia = 4
    End Enum

    ''' <summary>
    ''' Billing state of a maintenance work order billed from a project: every line billed (the
    ''' value 2, as the billing states of the delivery lines give it).
    ''' </summary>
    Public Enum enumOtEstadoFact
        enumTodasFact = 2
    End Enum

    ''' <summary>
    ''' How an insurance or counter excess line of a rental tariff prices (its TipoCalculoSeguro, the
    ''' values of otaTipoCalcSeg): a percentage over the price, a fixed amount, a price per billing
    ''' unit of the excess.
    ''' </summary>
    Public Enum otaCalcSeguroAlquiler
        Incremento = otaTipoCalcSeg.Porcentaje
        ImporteFijo = otaTipoCalcSeg.ImporteFijo
        PrecioSobreExceso = otaTipoCalcSeg.PrecioUdFactAlquiler
    End Enum

    ''' <summary>
    ''' Level of a rental tariff's insurance or counter excess line (its TipoDato, the values of
    ''' otaTipoSeguros): general, per article, per type, per type and family.
    ''' </summary>
    Public Enum otaTipoTarifaAlquiler
        General = otaTipoSeguros.otaSegGeneral
        Articulos = otaTipoSeguros.otaSegArticulo
        Tipo = otaTipoSeguros.otaSegPorTipo
        FamiliaTipos = otaTipoSeguros.otaSegPorTipoFamilia
    End Enum

    ''' <summary>
    ''' Rental billing types whose lines bill no counter excess (in enumTipoFacturacionAlquiler's
    ''' values): billed by the counter readings themselves, or one unit per lot.
    ''' </summary>
    Public Enum TiposFacturacion
        QRenta = enumTipoFacturacionAlquiler.enumTFAContador
        PorLote = enumTipoFacturacionAlquiler.Unitario
    End Enum

    ''' <summary>
    ''' Level of a rental tariff's counter excess line (its TipoDato, the values of otaTipoSeguros):
    ''' general (the conditions), per article, per type, per type and family.
    ''' </summary>
    Public Enum TipoExcesosContadores
        Condiciones = otaTipoSeguros.otaSegGeneral
        Articulo = otaTipoSeguros.otaSegArticulo
        Tipo = otaTipoSeguros.otaSegPorTipo
        Familia = otaTipoSeguros.otaSegPorTipoFamilia
    End Enum

    ''' <summary>
    ''' How a project supplier's taxes are withheld (tbObraProveedor.Impuestos): the residual tax,
    ''' the value a supplier line takes when none is given.
    ''' </summary>
    Public Enum TipoRetencionImpuestos
        ImpuestoResidual = 0
    End Enum

    ''' <summary>
    ''' State a budget takes once a project is made from it: closed (its accepted state,
    ''' enumopcEstado.opcAceptado).
    ''' </summary>
    Public Enum EstadoPresup
        cCerrado = enumopcEstado.opcAceptado
    End Enum

End Namespace
