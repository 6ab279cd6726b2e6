Partial Public Class NegocioGeneral

    ''' <summary>
    ''' The default fiscal year of a date (the vineyard projects' screen reads it from the
    ''' project's start date): the book A year whose dates hold it; empty if none.
    ''' </summary>
    <Task()> Public Shared Function EjercicioPredeterminado(ByVal data As Date, ByVal services As ServiceProvider) As String
        Return BancoPropio.EjercicioDeFecha(data)
    End Function

End Class
