''' <summary>
''' Carries ImpuestosHidrocarburosSuministro.AsientoSH1TyPe entries alongside an array of Guid
''' identifiers as plain read-write properties, with no logic of its own beyond storing them.
''' </summary>
Public Class DataGetAsientosImpuestosHidrocarburos
    Private _asientosSilicie As ImpuestosHidrocarburosSuministro.AsientoSH1TyPe()
    Private _idAsientos As Guid()
    ''' <summary>
    ''' Stores both array references through the setters without copying them or checking their
    ''' lengths, so the caller and this object share the same arrays.
    ''' </summary>
    Public Sub New(ByVal asientosSilicie As ImpuestosHidrocarburosSuministro.AsientoSH1TyPe(), ByVal idAsientos() As Guid)
        Me.AsientosSilicie = asientosSilicie
        Me.IdAsientos = idAsientos
    End Sub

    Public Property AsientosSilicie() As ImpuestosHidrocarburosSuministro.AsientoSH1TyPe()
        Get
            Return _asientosSilicie
        End Get
        Set(ByVal value As ImpuestosHidrocarburosSuministro.AsientoSH1TyPe())
            _asientosSilicie = value
        End Set
    End Property

    Public Property IdAsientos() As Guid()
        Get
            Return _idAsientos
        End Get
        Set(ByVal value As Guid())
            _idAsientos = value
        End Set
    End Property
End Class
