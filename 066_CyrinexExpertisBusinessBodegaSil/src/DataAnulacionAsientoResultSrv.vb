' Serializable container tying a service URL to an array of DataAnulacionAsientoResult, one per
' cancellation message to send.
Option Compare Text

<System.Serializable()> _
Public Class DataAnulacionAsientoResultSrv

    ''' <summary>
    ''' Both properties are Nothing after construction and must be assigned before use.
    ''' </summary>
    Public Sub New()

    End Sub

    Private _urlServicio As String
    Public Property UrlServicio() As String
        Get
            Return _urlServicio
        End Get
        Set(ByVal Value As String)
            _urlServicio = Value
        End Set
    End Property

    Private _asientosEnvio() As DataAnulacionAsientoResult
    Public Property AsientosEnvio() As DataAnulacionAsientoResult()
        Get
            Return _asientosEnvio
        End Get
        Set(ByVal Value As DataAnulacionAsientoResult())
            _asientosEnvio = Value
        End Set
    End Property
End Class
