Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' How the journal (023 CIDiarioContBase.AnaliticaTipo) opens a line's analytic split: only for
    ''' analytic accounts (caSinDesglose) or for every line (caConDesglose).
    ''' </summary>
    Public Enum enumcaAnaliticaCab
        caSinDesglose = 0
        caConDesglose = 1
    End Enum
End Namespace
