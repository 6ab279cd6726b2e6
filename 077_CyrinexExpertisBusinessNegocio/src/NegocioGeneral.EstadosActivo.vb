Partial Public Class NegocioGeneral
    ''' <summary>The states (tbMaestroEstadoActivo) of a serial-numbered item: sold at the till, and back in stock after a return.</summary>
    Public Const ESTADOACTIVO_VENDIDO As String = "VENDIDO"
    Public Const ESTADOACTIVO_DISPONIBLE As String = "DISPONIBLE"
End Class
