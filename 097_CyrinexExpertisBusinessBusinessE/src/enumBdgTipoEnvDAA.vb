Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' The kinds of shipment of a DAA (071's BdgDAACabecera.TipoEnvioDAA) whose report 036's invoice
    ''' printing adds: export (BDGMODELO501) and intra-community (BDGMODELO525); the values of 071's
    ''' BdgDAACabecera.enumTipoEnvioDAA International and Intracomunitario.
    ''' </summary>
    Public Enum enumBdgTipoEnvDAA
        EnvioIntraComunitario = 4
        EnvioExportacion = 5
    End Enum

End Namespace
