''' <summary>
''' Holds a request header: a response deadline read from the row's FechaEntrega column, an origin
''' kind and number, and an array of lines.
''' </summary>
Public Class SolCabCompra
    Public FechaTopeResp As Date

    Public Origen As enumOrigenSolicitudCompra
    Public NOrigen As String

    Public LineasOrigen() As SolLinCompra

    Public Sub New(ByVal oRow As DataRow)
        ReDim LineasOrigen(-1)

        FechaTopeResp = oRow("FechaEntrega")
    End Sub

    Public Sub Add(ByVal lin As SolLinCompra)
        ' Grows the array by one on each call, so appending n lines copies it n times.
        ReDim Preserve LineasOrigen(LineasOrigen.Length)
        LineasOrigen(LineasOrigen.Length - 1) = lin
    End Sub

End Class
