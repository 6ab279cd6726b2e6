' Two classes that only hold fields; Option Compare Text makes string comparisons here ignore
' case.
Option Compare Text

Public Class ProcInfoSuministroCobrosEmitidos
    Public Anulacion As Boolean
End Class

Public Class ListaCobrosEnviados
    ''' <summary>
    ''' Starts as an empty array, not Nothing.
    ''' </summary>
    Public CobrosFactura() As Integer = {}
End Class
