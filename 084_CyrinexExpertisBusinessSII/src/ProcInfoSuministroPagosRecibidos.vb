' Two plain data holders: one Boolean flag and one integer array.
Option Compare Text
Imports System

Public Class ProcInfoSuministroPagosRecibidos
    Public Anulacion As Boolean
End Class
Public Class ListaPagosRecibidos
    ''' <summary>
    ''' Starts as an empty array, not Nothing.
    ''' </summary>
    Public PagosFactura As Integer() = New Integer() {}
End Class
