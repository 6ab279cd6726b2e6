''' <summary>
''' Carries an array of AsientoSA1TyPe entries together with an array of Guid values, and the
''' constructor sets both through the public properties. The setters keep the caller's array
''' references without copying or checking them, so null arrays, unequal lengths and later edits to
''' either array all pass through unchanged.
''' </summary>
Public Class DataGetAsientosImpuestosAlcohol
    Private _asientosSilicie() As ImpuestosAlcoholSuministro.AsientoSA1TyPe
    Private _idAsientos() As Guid

    Public Sub New(ByVal asientosSilicie() As ImpuestosAlcoholSuministro.AsientoSA1TyPe, ByVal idAsientos() As Guid)
        Me.AsientosSilicie = asientosSilicie
        Me.IdAsientos = idAsientos
    End Sub

    Property AsientosSilicie() As ImpuestosAlcoholSuministro.AsientoSA1TyPe()
        Get
            Return _asientosSilicie
        End Get
        Set(ByVal Value As ImpuestosAlcoholSuministro.AsientoSA1TyPe())
            _asientosSilicie = Value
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

End Class
