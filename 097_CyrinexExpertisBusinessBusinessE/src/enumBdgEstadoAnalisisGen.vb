Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' The state of an analysis (tbBdgAnalisisCabecera.Estado): a new one is pending (0, as 007's
    ''' BdgAnalisis starts it), then done and then validated.
    ''' </summary>
    Public Enum enumBdgEstadoAnalisisGen
        Pendiente = 0
        Realizado = 1
        Validado = 2
    End Enum

End Namespace
