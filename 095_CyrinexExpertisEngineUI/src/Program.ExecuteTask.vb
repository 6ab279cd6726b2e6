Partial Public Class ExpertisApp

    ''' <summary>
    ''' A task that takes no data and returns a value (the journal's entry screen, 023:
    ''' ExecuteTask(Of String)(AddressOf Operario.ObtenerDescOperarioUsuario)).
    ''' </summary>
    Shared Function ExecuteTask(Of TOut)(ByVal task As BusinessProcesses.Task(Of Object, TOut)) As TOut
        Return ExecuteTask(Of Object, TOut)(task, Nothing)
    End Function

End Class
