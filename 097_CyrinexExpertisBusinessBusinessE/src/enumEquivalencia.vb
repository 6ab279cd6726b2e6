Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' Whether a line of an EDI order has its article in Expertis (Equivalente, 1: it can become a
    ''' programme or order line) or not (SinEquivalencia, 0).
    ''' </summary>
    Public Enum enumEquivalencia
        SinEquivalencia = 0
        Equivalente = 1
    End Enum
End Namespace
