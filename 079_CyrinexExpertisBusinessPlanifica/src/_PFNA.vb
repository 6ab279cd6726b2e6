' Column-name constants in the same style as _PCNA, with each value equal to its name. It has
' Fabricar, FechaFabricacion and Plazo in place of Comprar, FechaCompra and FechaFabrica.
Option Compare Text
Public Class _PFNA

    Public Const IDUsuario As String = "IDUsuario"
    Public Const IDGrupo As String = "IDGrupo"
    Public Const IDArticulo As String = "IDArticulo"
    Public Const Bruto As String = "Bruto"
    Public Const Neto As String = "Neto"
    Public Const EnCurso As String = "EnCurso"
    Public Const Stock As String = "Stock"
    Public Const StockFinal As String = "StockFinal"
    Public Const Necesidad As String = "Necesidad"
    Public Const Fabricar As String = "Fabricar"
    Public Const FechaNecesidad As String = "FechaNecesidad"
    Public Const FechaFabricacion As String = "FechaFabricacion"
    Public Const Plazo As String = "Plazo"

End Class
