''' <summary>
''' A serializable year with the origin and destination exercise IDs.
''' </summary>
<Serializable()> _
Public Class DatosAño
    Public IDEjercioOrigen As String
    Public IDEjercioDestino As String
    Public Año As Integer

End Class
