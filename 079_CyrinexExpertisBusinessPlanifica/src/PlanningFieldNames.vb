''' <summary>
''' Holds string constants whose values equal their own identifiers, so other code can name fields
''' or columns through compile-checked members instead of literal strings; changing a value changes
''' the key every caller uses.
''' </summary>
Public Class PlanningFieldNames
    Public Const IDLineaPlan As String = "IDLineaPlan"
    Public Const IDOrigen As String = "IDOrigen"
    Public Const Identificador As String = "Identificador"
    Public Const IDDocumento As String = "IDDocumento"
    Public Const IDCliente As String = "IDCliente"
    Public Const IDArticulo As String = "IDArticulo"
    Public Const Cantidad As String = "Cantidad"
    Public Const Fecha As String = "Fecha"
    Public Const FechaFin As String = "FechaFin"
    Public Const Tratado As String = "Tratado"
    Public Const CantidadOF As String = "CantidadOF"
    Public Const IDUsuario As String = "IDUsuario"
    Public Const NDocumento As String = "NDocumento"
End Class
