Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>Whether the wines' detailed analyses query lists only the last analysis of each deposit and
    ''' article (Si) or all of them (No) (enum rows EsUltimoAnalisis).</summary>
    Public Enum EsUltimoAnalisis
        No = 0
        Si = 1
    End Enum

    ''' <summary>How the grape intakes' detailed analyses query lists the intakes (enum rows enumDetalleEntradaUva):
    ''' one row per intake, per grower part of an intake, or per vineyard declared in an intake.</summary>
    Public Enum enumDetalleEntradaUva
        PorEntrada = 0
        PartesCartillista = 1
        DeclaradoEnFinca = 2
    End Enum

End Namespace
