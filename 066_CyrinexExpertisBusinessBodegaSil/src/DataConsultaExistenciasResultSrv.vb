' Serializable container pairing a service URL with the IESX3V1Ent stock-query message to send
' there.
Option Compare Text

Imports Cyrinex.Expertis.Business.BodegaSilicie.ConsultaExistencias

<System.Serializable()> _
Public Class DataConsultaExistenciasResultSrv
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

    ''' <summary>
    ''' The same message type that PrepararMensajeConsultaExistencias returns.
    ''' </summary>
    Private _datosConsulta As IESX3V1Ent
    Public Property DatosConsulta() As IESX3V1Ent
        Get
            Return _datosConsulta
        End Get
        Set(ByVal Value As IESX3V1Ent)
            _datosConsulta = Value
        End Set
    End Property
End Class
