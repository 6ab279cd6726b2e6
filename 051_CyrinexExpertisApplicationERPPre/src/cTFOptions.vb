' Public-field holder for two flags and twelve doubles.
Option Compare Text

Public Class CTFOptions
    Public lineal As Boolean
    ''' <summary>
    ''' Indices 0 through 11.
    ''' </summary>
    Public m(11) As Double
    Public Proporcional As Boolean = True
End Class
