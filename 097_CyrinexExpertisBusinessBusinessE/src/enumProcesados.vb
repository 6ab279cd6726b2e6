Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' The bank reconciliation's filter of statement movements (023 MntoConciliacionBancaria): the
    ''' pending ones (Procesado false), the processed ones (Procesado true) or all of them.
    ''' </summary>
    Public Enum enumProcesados
        Pendientes = 0
        Procesados = 1
        enumTodos = -1
        SinFiltro = enumTodos
    End Enum
End Namespace
