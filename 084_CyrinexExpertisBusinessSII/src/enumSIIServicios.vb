''' <summary>
''' Web services of the SII; SIIGeneral picks the service address from SIISettings by it and the
''' sending control (tbSIIControlEnvio) stores it. Names callers use for one service share its value.
''' </summary>
Public Enum enumSIIServicios
    FacturasEmitidas = 1
    SuministroFactEmitidas = 1
    SuministroInformacion_Emitidas = 1
    FacturasRecibidas = 2
    SuministroInformacion_Recibidas = 2
    BienesInversion = 3
    OperacionesIntracomunitarias = 4
    OpIntracomunitarias = 4
    ConsultaOpIntra = 4
    CobrosEmitidos = 5
    CobrosEmitidas = 5
    Cobros = 5
    CobrosMetalico = 6
    SIISuministroCobrosMetalico = 6
    PagosRecibidos = 7
    PagosRecibidas = 7
    OperacionesSeguros = 8
    OpTrascendenciaTributaria = 9
    OpTrascendeciaTributaria = 9
    SeguimientoComunicaciones = 10
End Enum
