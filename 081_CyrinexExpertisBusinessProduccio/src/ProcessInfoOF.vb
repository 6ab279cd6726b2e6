' Wraps one Boolean flag that the constructor sets; the field stays public and writable
' afterwards.
Option Explicit On
Option Strict On

Public Class ProcessInfoOF
    Public AgruparArticuloAlmacen As Boolean

    Public Sub New(ByVal AgruparArticuloAlmacen As Boolean)
        Me.AgruparArticuloAlmacen = AgruparArticuloAlmacen
    End Sub
End Class
