''' <summary>
''' General EMCS parameters a task run reads once (services hold one instance): the counter that
''' numbers the DAAs received from the agency.
''' </summary>
Public Class EMCSParametrosGeneral
    Public EMCSContadorDAAsRecepcion As String

    Public Sub New()
        EMCSContadorDAAsRecepcion = New EMCSParametro().EMCSContadorDAAsRecepcion()
    End Sub
End Class
