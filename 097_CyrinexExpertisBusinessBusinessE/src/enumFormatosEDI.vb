Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' The layout of the EDI order files that a format (tbEDIFormatoLineas.TipoFormato) reads: the
    ''' program's own fixed-width layout, or another (an external, standard one). The readers name
    ''' the external layout Externo and ExternoEstandar too.
    ''' </summary>
    Public Enum enumFormatosEDI
        Expertis = 0
        Otro = 1
        Externo = Otro
        ExternoEstandar = Otro
    End Enum
End Namespace
