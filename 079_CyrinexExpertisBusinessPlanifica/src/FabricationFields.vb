' Holds the column names for fabrication planning rows as string constants. These strings match
' the columns that TempFechasFabricacion.FillDefaultValues writes, and Plazo is the one name here
' that PurchaseFields lacks.
Option Compare Text

Public Class FabricationFields
    Public Const ID As String = "ID"
    Public Const IDArticulo As String = "IDArticulo"
    Public Const FechaNecesidad As String = "FechaNecesidad"
    Public Const Cantidad As String = "Cantidad"
    Public Const CantidadNeta As String = "CantidadNeta"
    Public Const CantidadUnitaria As String = "CantidadUnitaria"
    Public Const IDOrigen As String = "IDOrigen"
    Public Const IDLineaPlan As String = "IDLineaPlan"
    Public Const IDLineaNecesidad As String = "IDLineaNecesidad"
    Public Const AporteStock As String = "AporteStock"
    ''' <summary>
    ''' Plazo is zeroed on new rows by both temporary-dates helpers.
    ''' </summary>
    Public Const Plazo As String = "Plazo"
    Public Const IDUsuario As String = "IDUsuario"
End Class
