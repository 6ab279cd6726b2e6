' Accumulates DataFicheroTextoInfo entries in insertion order; the constructor creates the list,
' so Add works on a new instance straight away.
Option Compare Text

<Serializable()> Public Class DataFicheroTextoLog
    'Constructor vacío
    Public Sub New()
        Me.List = New System.Collections.Generic.List(Of DataFicheroTextoInfo)
    End Sub
    Public List As System.Collections.Generic.List(Of DataFicheroTextoInfo)

    'Añadir datos
    Public Sub Add(ByVal data As DataFicheroTextoInfo)
        List.Add(data)
    End Sub
End Class
