''' <summary>
''' What the evaluation structure screens (MntoEvalAgrup) share.
''' </summary>
Friend Module ModEstructura

    ''' <summary>
    ''' The key a factor type or factor may keep editable once typed: none, so a key, once given,
    ''' stays as it is (the rows that hang on it are found by it) and only a new row's key is typed.
    ''' </summary>
    Public ReadOnly sValTipoEvaluador As String = String.Empty

End Module
