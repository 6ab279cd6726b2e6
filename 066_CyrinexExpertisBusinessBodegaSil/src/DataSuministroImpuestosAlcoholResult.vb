' Groups data in two serializable holders. DataSuministroImpuestosAlcoholResult pairs one
' IESA1V1Ent value with an array of Guid ids and an optional log.
' DataSuministroImpuestosAlcoholResultSrv collects several such results together with a service
' URL string. Every member is a plain read-write property backed by a private field.
Imports System.Xml.Serialization

<Serializable()> Public Class DataSuministroImpuestosAlcoholResult
    Private _asientos As ImpuestosAlcoholSuministro.IESA1V1Ent
    Private _idAsientos() As Guid
    Private _log As General.LogProcess

    ''' <summary>
    ''' The constructor fills only Asientos and IdAsientos; Log stays Nothing until it is assigned
    ''' through its property.
    ''' </summary>
    Sub New(ByVal asientos As ImpuestosAlcoholSuministro.IESA1V1Ent, ByVal idAsientos() As Guid)
        Me.Asientos = asientos
        Me.IdAsientos = idAsientos
    End Sub

    Property Asientos() As ImpuestosAlcoholSuministro.IESA1V1Ent
        Get
            Return _asientos
        End Get
        Set(ByVal Value As ImpuestosAlcoholSuministro.IESA1V1Ent)
            _asientos = Value
        End Set
    End Property

    Property IdAsientos() As Guid()
        Get
            Return _idAsientos
        End Get
        Set(ByVal Value As Guid())
            _idAsientos = Value
        End Set
    End Property

    Property Log() As General.LogProcess
        Get
            Return _log
        End Get
        Set(ByVal Value As General.LogProcess)
            _log = Value
        End Set
    End Property

End Class

''' <summary>
''' Has no explicit constructor, so UrlServicio and AsientosEnvio start as Nothing until they are
''' assigned; the array holds references to the result objects, not copies.
''' </summary>
<Serializable()> Public Class DataSuministroImpuestosAlcoholResultSrv

    Private _urlServicio As String
    Private _asientosEnvio() As DataSuministroImpuestosAlcoholResult

    Property UrlServicio() As String
        Get
            Return _urlServicio
        End Get
        Set(ByVal Value As String)
            _urlServicio = Value
        End Set
    End Property

    Property AsientosEnvio() As DataSuministroImpuestosAlcoholResult()
        Get
            Return _asientosEnvio
        End Get
        Set(ByVal Value As DataSuministroImpuestosAlcoholResult())
            _asientosEnvio = Value
        End Set
    End Property


End Class
