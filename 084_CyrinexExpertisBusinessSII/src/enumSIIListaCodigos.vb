''' <summary>
''' Code lists of the SII that the program reads (tbSIIListaCodigos.ExpertisEnum holds the value;
''' SIIGeneral.GetIDLista finds the list by it). Names that callers use for the same list share
''' its value.
''' </summary>
Public Enum enumSIIListaCodigos
    ' L1: period of the fiscal year (01..12, 0A)
    Periodo = 1
    Periodos = 1
    SIIPeriodo = 1
    TipoPeriodo = 1
    _1_Periodo = 1
    ' L2 (issued): invoice type F1..F6, R1..R5
    TipoFactura = 2
    TipoFacturaEmitida = 2
    _202_TipoFactura = 2
    enumLTC02_IDClaveTipoFactura = 2
    ' L2 (received): invoice type (the purchases' VAT screen reads it as ClaveTipoFactura)
    TipoFacturaRecibida = 3
    ClaveTipoFactura = 3
    ' L3: kind of corrective invoice (S, I)
    TipoFacturaRectificativa = 4
    ' L3.1: special regime key of issued invoices
    ClaveRegEspFacturasExpedidas = 5
    RegimenEspecialEmitidas = 5
    RegFacturasEmitidas = 5
    enumLTC06_IDClaveRegimenEspecial = 5
    ' L3.2: special regime key of received invoices (the purchases' VAT screen reads it as
    ' ClaveRegimenEspecial)
    RegimenEspecialRecibidas = 6
    ClaveRegimenEspecial = 6
    RegFacturasRecibidas = 6
    ' special regime key of operations of tax significance
    ClaveRegimenEspecialOtraAT = 7
    SIICodigoSIIClaveRegimenESPOTro = 7
    _302_ClaveRegimenEspecialOTrascendencia = 7
    ' L4: kind of identification document in the country of residence
    TipoIdentificacion = 8
    TipoDocIdentificacion = 8
    TipoDocumento = 8
    TpoDocumento = 8
    _4_TipoDeCodigoIdentificativo = 8
    saIDType = 8
    SIIidentificacionDetProveedor = 8
    ' L9: cause of exemption (E1..E6)
    CausaExencion = 9
    ' L7: qualification of the operation (S1, S2, S3, N1, N2)
    CalificacionTipoOperacion = 10
    ' intra-community operation type (A, B)
    TipoOperacionIntracomunitaria = 11
    SIITipoOperacion = 11
    ' intra-community key of the declared party (D, R)
    ClaveDeclaradoIntracomunitario = 12
    SIIClaveDeclarado = 12
    ' country codes (ISO 3166)
    CodigoPais = 13
    Paises = 13
    ' member states of the EU
    EstadoMiembro = 14
    SIIEstadoMiembro = 14
    ' situation of the property
    SituacionInmueble = 15
    ' issued by third parties (S, N)
    EmitidasPorTerceros = 16
    VariosDestinatarios = 17
    Cupones = 18
    ' state of the match with the counterpart
    EstadoCuadre = 19
    EstadoCuadreFactura = 19
    _23_EstadoCuadre = 19
    ' state of a registered invoice (Correcta, AceptadaConErrores, Anulada)
    EstadoRegistro = 20
    EstadosRegistro = 20
    EstadosRegistroSII = 20
    EstadoFacturaRegistrada = 20
    ' state of a sending (Correcto, ParcialmenteCorrecto, Incorrecto)
    EstadosEnvio = 21
    EstadosEnvioSII = 21
    ' means of payment or collection (01..05)
    MedioDePago = 22
    MedioPagoCobro = 22
    Ejercicios = 23
    Periodicidad = 24
    SiNoVerdadero = 25
    SIIValoresEnum = 26
    ' error codes the agency returns
    Devoluciones_Errores = 27
    Vencimientos_Registro_Estado = 28
    ' NIF check answers of the agency
    saNIFValIdEsclR02 = 29
End Enum
