Partial Public Class ProcesoAddApuntes

    ''' <summary>States of an entry as the posting of compensations reads them: Generado, the entry was saved (see ResultadoADDApuntes).</summary>
    Public Enum EstadoApuntes
        Generado = ResultadoADDApuntes.Correcto
    End Enum

End Class
