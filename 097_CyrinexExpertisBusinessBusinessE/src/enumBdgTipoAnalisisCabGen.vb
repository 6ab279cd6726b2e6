Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' What an analysis (tbBdgAnalisisCabecera.TipoAnalisis) is made on: a vineyard, an observation
    ''' point or a deposit, as 007's analysis screens generate and list them (0 vineyard, 1 observation
    ''' point, as BdgAnalisis compares them).
    ''' </summary>
    Public Enum enumBdgTipoAnalisisCabGen
        Finca = 0
        Observatorio = 1
        Deposito = 2
    End Enum

End Namespace
