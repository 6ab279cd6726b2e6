' Holds the column names for purchase planning rows. They are the same as FabricationFields except
' that there is no Plazo.
Option Compare Text

Public Class PurchaseFields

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
    ''' There is no constant for Origen, although TempFechasCompras zeroes that column on new rows.
    ''' </summary>
    Public Const IDUsuario As String = "IDUsuario"

End Class
