' Holds the column names for order rows as string constants, including document, customer, date
' and quantity columns next to the plan-line links.
Option Compare Text

Public Class OrderFields
    ''' <summary>
    ''' IDLineaPlan, IDOrigen, IDArticulo, Cantidad and IDUsuario are spelled the same as the
    ''' matching constants in FabricationFields and PurchaseFields.
    ''' </summary>
    Public Const IDLineaPlan As String = "IDLineaPlan"
    Public Const IDOrigen As String = "IDOrigen"
    Public Const Identificador As String = "Identificador"
    Public Const IDDocumento As String = "IDDocumento"
    Public Const IDCliente As String = "IDCliente"
    Public Const IDArticulo As String = "IDArticulo"
    Public Const Cantidad As String = "Cantidad"
    Public Const Fecha As String = "Fecha"
    Public Const Tratado As String = "Tratado"
    Public Const CantidadOF As String = "CantidadOF"
    Public Const FechaFin As String = "FechaFin"
    Public Const IDUsuario As String = "IDUsuario"
    Public Const NDocumento As String = "NDocumento"
End Class
