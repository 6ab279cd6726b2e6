''' <summary>
''' Holds a movement type ID and a correction flag as public fields.
''' </summary>
Public Class ProcEntradasInfo

#Region " Atributos "

    ''' <summary>
    ''' Starts at -1 rather than zero until a caller assigns it.
    ''' </summary>
    Public IDTipoMovimiento As Integer = -1
    Public IntentarCorreccion As Boolean

#End Region

End Class
