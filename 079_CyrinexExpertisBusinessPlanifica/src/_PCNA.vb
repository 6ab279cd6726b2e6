' String constants for column names such as IDUsuario, Bruto, Neto and Comprar. Each value equals
' its constant's name, so callers can index DataRow columns without repeating literals.
Option Compare Text
Public Class _PCNA
    Public Const IDUsuario As String = "IDUsuario"
    Public Const IDGrupo As String = "IDGrupo"
    Public Const IDArticulo As String = "IDArticulo"
    Public Const Bruto As String = "Bruto"
    Public Const Neto As String = "Neto"
    Public Const EnCurso As String = "EnCurso"
    Public Const Stock As String = "Stock"
    Public Const StockFinal As String = "StockFinal"
    Public Const Necesidad As String = "Necesidad"
    Public Const Comprar As String = "Comprar"
    Public Const FechaNecesidad As String = "FechaNecesidad"
    Public Const FechaCompra As String = "FechaCompra"
    Public Const FechaFabrica As String = "FechaFabrica"
End Class
