' Serializable data holder grouping a time, a rate amount, identifier strings, a date, an external
' flag and a table of lines, with no behavior.
Option Strict Off

#Region " Nuevas clases "

<Serializable()> _
Public Class AltaPartesInfo
    Public Tiempo As Double
    Public ImporteTasa As Double
    Public IDHora As String
    Public IDProveedor As String
    Public IDOperario As String
    Public IDCategoria As String
    Public IDOficio As String
    Public FechaParte As Date
    Public Externo As Boolean
    Public dtLineasPartes As DataTable
End Class

#End Region
