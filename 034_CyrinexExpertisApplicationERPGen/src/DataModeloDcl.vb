''' <summary>
''' Holds one declaration's identifiers, file path, year and number fields, date range, form text
''' and read-only flag as public fields.
''' </summary>
Public Class DataModeloDcl

    Public textoFormulario As String

    Public IDDeclaracion As Integer
    Public IDModelo As String
    Public RutaFichero As String
    Public ADeclaracion As String
    Public NDeclaracion As String
    Public FechaDesde As Date
    Public FechaHasta As Date
    Public soloLectura As Boolean


End Class
