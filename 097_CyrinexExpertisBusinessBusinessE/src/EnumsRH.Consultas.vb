Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' The choices of the risk evaluations query's state filter (054 CIConsultaEvaluaciones): the
    ''' revisions open to changes, those approved, or every state (NoModificable, the default, adds
    ''' no filter).
    ''' </summary>
    Public Enum enumModificableCI
        Modificable = enumModificable.Modificable
        Aprobada = enumModificable.NoModificable
        NoModificable = 2
    End Enum

    ''' <summary>
    ''' The choices of the training actions query (054 CIAccionesFormativas): the planned actions
    ''' (Previsto), those carried out (Realizado), or both (no filter).
    ''' </summary>
    Public Enum enumPrevReal
        Prevision = 0
        Realizado = 1
        Todos = 2
    End Enum

End Namespace
