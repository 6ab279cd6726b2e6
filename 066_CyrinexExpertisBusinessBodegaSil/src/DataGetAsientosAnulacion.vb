' Carries an array of AsientoAnularType cancellation entries together with an array of entry
' GUIDs, both supplied at construction.
Option Compare Text

Imports Cyrinex.Expertis.Business.BodegaSilicie.AnulacionAsiento
Imports Cyrinex.Expertis.Engine.DSTyped

Public Class DataGetAsientosAnulacion

    ''' <summary>
    ''' Both arrays are stored exactly as passed in; their lengths are not compared and Nothing is
    ''' accepted for either.
    ''' </summary>
    Public Sub New(ByVal asientosSilicie() As AsientoAnularType, ByVal idAsientos() As Guid)
        Me.AsientosSilicie = asientosSilicie
        Me.IdAsientos = idAsientos
    End Sub

    Private _asientosSilicie() As AsientoAnularType
    Public Property AsientosSilicie() As AsientoAnularType()
        Get
            Return _asientosSilicie
        End Get
        Set(ByVal Value As AsientoAnularType())
            _asientosSilicie = Value
        End Set
    End Property

    Private _idAsientos() As Guid
    Public Property IdAsientos() As Guid()
        Get
            Return _idAsientos
        End Get
        Set(ByVal Value As Guid())
            _idAsientos = Value
        End Set
    End Property

End Class
