' Holds an array of AsientoSM1TyPe records and an array of Guid identifiers, both set by the
' constructor.
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlmacenesSuministro

Public Class DataGetAsientosImpuestosAlmacenes
    ''' <summary>
    ''' Neither array is checked for Nothing or for matching length.
    ''' </summary>
    Public Sub New(ByVal asientosSilicie() As AsientoSM1TyPe, ByVal idAsientos() As Guid)
        Me.AsientosSilicie = asientosSilicie
        Me.IdAsientos = idAsientos
    End Sub
    Public Property AsientosSilicie As AsientoSM1TyPe()
    Public Property IdAsientos As Guid()
End Class
