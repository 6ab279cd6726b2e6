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
End Enum
