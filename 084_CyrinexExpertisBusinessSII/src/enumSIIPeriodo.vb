''' <summary>
''' Periods of the SII code list L1 as its lines hold them (tbSIIListaCodigosLinea.SIIValorEnum): the months
''' 01..12 are 0..11 and the whole year (0A) is 12. The SII queries screen (055 CIConsultasSII) preselects Q3,
''' the whole year, on the investment goods and cash collections tabs (yearly records), and Q14, the first
''' period of the year, on the others.
''' </summary>
Public Enum enumSIIPeriodo
    Enero = 0
    Febrero = 1
    Marzo = 2
    Abril = 3
    Mayo = 4
    Junio = 5
    Julio = 6
    Agosto = 7
    Septiembre = 8
    Octubre = 9
    Noviembre = 10
    Diciembre = 11
    Anual = 12
    Q3 = Anual
    Q14 = Enero
End Enum
