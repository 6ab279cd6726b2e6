''' <summary>
''' SILICIE services. The first values name a message family (they share SilicieServicioTipo's values,
''' which name the log files); the others name each web service whose address the code list holds
''' (BdgSilicieGeneral.GetUrlService). Names callers use for one service share its value.
''' </summary>
Public Enum SilicieServicios
    Vacio = 0
    ImpuestosAlcohol = 1
    ImpuestosAlmacenes = 2
    SilicieHidrocarburos = 3
    ImpuestosTabaco = 4
    ConsultaExistencias = 5
    AnulacionAsiento = 6
    ImpuestosAlcoholSuministro = 11
    ImpuestosAlcoholConsulta = 12
    ImpuestosAlmacenesSuministro = 21
    ImpuestosAlmacenesConsulta = 22
    ConsultaImpuestosAlmacenes = 22
    ImpuestosHidrocarburosSuministro = 31
    ImpuestosHidrocarburosConsulta = 32
    SilicieConsultaSYNOLOR = 32
    ImpuestosTabacoSuministro = 41
    ImpuestosTabacoConsulta = 42
End Enum
