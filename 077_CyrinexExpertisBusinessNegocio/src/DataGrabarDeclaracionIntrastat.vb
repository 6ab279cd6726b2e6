' Holds a Filter and two strings together in one serializable object; the constructor replaces the
' field's initial empty Filter with the argument.
Imports Cyrinex.Expertis.Engine

<Serializable()> _
Public Class DataGrabarDeclaracionIntrastat

    Public fFacturas As New Filter
    Public nDeclaracion As String
    Public añoDeclaracion As String

    Public Sub New(ByVal fFacturas As Filter, ByVal nDeclaracion As String, ByVal añoDeclaracion As String)
        Me.fFacturas = fFacturas
        Me.nDeclaracion = nDeclaracion
        Me.añoDeclaracion = añoDeclaracion
    End Sub
End Class
