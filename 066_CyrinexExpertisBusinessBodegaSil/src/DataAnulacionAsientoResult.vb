' Pairs an IESX4V1Ent cancellation message with the GUIDs of the entries it concerns, plus a log
' slot for the outcome; it is serializable so it can be passed as a whole.
Option Compare Text

Imports Cyrinex.Expertis.Business.BodegaSilicie.AnulacionAsiento

<System.Serializable()> _
Public Class DataAnulacionAsientoResult

    Private _asientos As IESX4V1Ent
    Private _idAsientos() As Guid
    Private _log As General.LogProcess

    ''' <summary>
    ''' Only the message and the ids are set here; Log starts as Nothing until assigned.
    ''' </summary>
    Public Sub New(ByVal asientos As IESX4V1Ent, ByVal idAsientos() As Guid)
        Me.Asientos = asientos
        Me.IdAsientos = idAsientos
    End Sub

    Public Property Asientos() As IESX4V1Ent
        Get
            Return _asientos
        End Get
        Set(ByVal Value As IESX4V1Ent)
            _asientos = Value
        End Set
    End Property

    Public Property IdAsientos() As Guid()
        Get
            Return _idAsientos
        End Get
        Set(ByVal Value As Guid())
            _idAsientos = Value
        End Set
    End Property

    Public Property Log() As General.LogProcess
        Get
            Return _log
        End Get
        Set(ByVal Value As General.LogProcess)
            _log = Value
        End Set
    End Property

End Class
