''' <summary>
''' Classification of a winery model (tbBdgModelo.IDClasificacionModelo). The SILICIE models are of four
''' kinds, one per excise ledger the agency keeps: alcohol products, warehouses, hydrocarbons and tobacco
''' (the SILICIE screens pick the message family by it). Names the screens use for one classification
''' share its value.
''' </summary>
Public Enum enumBdgClasificacionModelo
    Alcohol = 10
    Productos0752 = 10
    UMC = 10
    DemandaIndependiente = 10
    Almacenes = 11
    AlmacenesPrimarios = 11
    UPS = 11
    DescargaForzosa = 11
    Hidrocarburos = 12
    PRVPEA_1 = 12
    Variable = 12
    Tabaco = 13
    PRVPEA_2 = 13
    VariableVigencia = 13
    ' The declaration models (009 BodegaModelos), each under the names its screens use.
    Venta = 1
    Modelos55X = 2
    Modelo_55X = 2
    ModeloRegistroActividades = 2
    Modelo548 = 3
    Modelo_548 = 3
    ModeloReceptosDestiladores = 3
    INFOVI = 4
    ModeloInfovi = 4
    Log_Modelo_348_Infovino_Eload = 4
    RegistroEntradasSalidasVino = 5
    Modelo_Entradas_Salidas = 5
    EntradasSalidas = 5
    RegistroEmbotellado = 6
    Modelo_Registro_Embotellado = 6
    ProcesoElaboracion = 7
    ProcesosElaboracion = 7
    Modelo_Proceso_Elaboracion = 7
    RegistroMovimientos = 8
    MovimientoProductosTratados = 8
    Modelo_Movimientos_Productos = 8
    PracticasEnologicas = 9
    Modelo_Practicas_Enologicas = 9
End Enum
